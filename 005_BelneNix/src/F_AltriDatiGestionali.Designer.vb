<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_AltriDatiGestionali
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_AltriDatiGestionali))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.RiferimentoNumero = New System.Windows.Forms.TextBox()
        Me.RiferimentoData = New System.Windows.Forms.TextBox()
        Me.RiferimentoTesto = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.RigaDocumento = New System.Windows.Forms.TextBox()
        Me.TipoDato = New System.Windows.Forms.ComboBox()
        Me.RigaSelezionata = New System.Windows.Forms.TextBox()
        Me.CancellaTutto = New System.Windows.Forms.Button()
        Me.PulsantePerImmagine = New System.Windows.Forms.Button()
        Me.Inserisci = New System.Windows.Forms.Button()
        Me.GrigliaAltriDati = New System.Windows.Forms.DataGridView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox4.SuspendLayout()
        CType(Me.GrigliaAltriDati, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label43
        '
        Me.Label43.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label43.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label43.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.Gray
        Me.Label43.Location = New System.Drawing.Point(2, 9)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(669, 16)
        Me.Label43.TabIndex = 339
        Me.Label43.Text = "Altri Dati Gestionali"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RiferimentoNumero
        '
        Me.RiferimentoNumero.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RiferimentoNumero.Location = New System.Drawing.Point(331, 27)
        Me.RiferimentoNumero.MaxLength = 21
        Me.RiferimentoNumero.Multiline = True
        Me.RiferimentoNumero.Name = "RiferimentoNumero"
        Me.RiferimentoNumero.Size = New System.Drawing.Size(160, 23)
        Me.RiferimentoNumero.TabIndex = 2
        '
        'RiferimentoData
        '
        Me.RiferimentoData.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RiferimentoData.Location = New System.Drawing.Point(492, 27)
        Me.RiferimentoData.MaxLength = 10
        Me.RiferimentoData.Multiline = True
        Me.RiferimentoData.Name = "RiferimentoData"
        Me.RiferimentoData.Size = New System.Drawing.Size(80, 23)
        Me.RiferimentoData.TabIndex = 3
        Me.RiferimentoData.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'RiferimentoTesto
        '
        Me.RiferimentoTesto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RiferimentoTesto.Location = New System.Drawing.Point(110, 27)
        Me.RiferimentoTesto.MaxLength = 60
        Me.RiferimentoTesto.Multiline = True
        Me.RiferimentoTesto.Name = "RiferimentoTesto"
        Me.RiferimentoTesto.Size = New System.Drawing.Size(220, 23)
        Me.RiferimentoTesto.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(121, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 15)
        Me.Label1.TabIndex = 347
        Me.Label1.Text = "(2.2.1.16)"
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.RigaDocumento)
        Me.GroupBox4.Controls.Add(Me.TipoDato)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.RigaSelezionata)
        Me.GroupBox4.Controls.Add(Me.CancellaTutto)
        Me.GroupBox4.Controls.Add(Me.Label43)
        Me.GroupBox4.Controls.Add(Me.PulsantePerImmagine)
        Me.GroupBox4.Controls.Add(Me.Inserisci)
        Me.GroupBox4.Controls.Add(Me.GrigliaAltriDati)
        Me.GroupBox4.Controls.Add(Me.RiferimentoData)
        Me.GroupBox4.Controls.Add(Me.RiferimentoNumero)
        Me.GroupBox4.Controls.Add(Me.RiferimentoTesto)
        Me.GroupBox4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox4.Location = New System.Drawing.Point(4, -3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(673, 285)
        Me.GroupBox4.TabIndex = 568
        Me.GroupBox4.TabStop = False
        '
        'RigaDocumento
        '
        Me.RigaDocumento.BackColor = System.Drawing.Color.White
        Me.RigaDocumento.Location = New System.Drawing.Point(93, 77)
        Me.RigaDocumento.Name = "RigaDocumento"
        Me.RigaDocumento.Size = New System.Drawing.Size(80, 21)
        Me.RigaDocumento.TabIndex = 348
        Me.RigaDocumento.Visible = False
        '
        'TipoDato
        '
        Me.TipoDato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TipoDato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoDato.FormattingEnabled = True
        Me.TipoDato.Location = New System.Drawing.Point(3, 27)
        Me.TipoDato.Name = "TipoDato"
        Me.TipoDato.Size = New System.Drawing.Size(106, 23)
        Me.TipoDato.TabIndex = 0
        '
        'RigaSelezionata
        '
        Me.RigaSelezionata.BackColor = System.Drawing.Color.White
        Me.RigaSelezionata.Location = New System.Drawing.Point(7, 77)
        Me.RigaSelezionata.Name = "RigaSelezionata"
        Me.RigaSelezionata.Size = New System.Drawing.Size(80, 21)
        Me.RigaSelezionata.TabIndex = 15
        Me.RigaSelezionata.Visible = False
        '
        'CancellaTutto
        '
        Me.CancellaTutto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CancellaTutto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CancellaTutto.Image = CType(resources.GetObject("CancellaTutto.Image"), System.Drawing.Image)
        Me.CancellaTutto.Location = New System.Drawing.Point(572, 26)
        Me.CancellaTutto.Name = "CancellaTutto"
        Me.CancellaTutto.Size = New System.Drawing.Size(31, 25)
        Me.CancellaTutto.TabIndex = 5
        Me.CancellaTutto.TabStop = False
        Me.CancellaTutto.UseVisualStyleBackColor = True
        '
        'PulsantePerImmagine
        '
        Me.PulsantePerImmagine.Image = CType(resources.GetObject("PulsantePerImmagine.Image"), System.Drawing.Image)
        Me.PulsantePerImmagine.Location = New System.Drawing.Point(522, 77)
        Me.PulsantePerImmagine.Name = "PulsantePerImmagine"
        Me.PulsantePerImmagine.Size = New System.Drawing.Size(33, 27)
        Me.PulsantePerImmagine.TabIndex = 144
        Me.PulsantePerImmagine.UseVisualStyleBackColor = True
        Me.PulsantePerImmagine.Visible = False
        '
        'Inserisci
        '
        Me.Inserisci.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Inserisci.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Inserisci.ForeColor = System.Drawing.Color.Black
        Me.Inserisci.Location = New System.Drawing.Point(602, 26)
        Me.Inserisci.Name = "Inserisci"
        Me.Inserisci.Size = New System.Drawing.Size(69, 25)
        Me.Inserisci.TabIndex = 5
        Me.Inserisci.TabStop = False
        Me.Inserisci.Text = "Inserisci"
        Me.Inserisci.UseVisualStyleBackColor = True
        '
        'GrigliaAltriDati
        '
        Me.GrigliaAltriDati.AllowUserToAddRows = False
        Me.GrigliaAltriDati.AllowUserToDeleteRows = False
        Me.GrigliaAltriDati.AllowUserToResizeColumns = False
        Me.GrigliaAltriDati.AllowUserToResizeRows = False
        Me.GrigliaAltriDati.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaAltriDati.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GrigliaAltriDati.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GrigliaAltriDati.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaAltriDati.DefaultCellStyle = DataGridViewCellStyle1
        Me.GrigliaAltriDati.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaAltriDati.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GrigliaAltriDati.Location = New System.Drawing.Point(3, 52)
        Me.GrigliaAltriDati.MultiSelect = False
        Me.GrigliaAltriDati.Name = "GrigliaAltriDati"
        Me.GrigliaAltriDati.RowHeadersVisible = False
        Me.GrigliaAltriDati.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaAltriDati.Size = New System.Drawing.Size(667, 229)
        Me.GrigliaAltriDati.TabIndex = 1
        Me.GrigliaAltriDati.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 279)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(673, 96)
        Me.GroupBox1.TabIndex = 570
        Me.GroupBox1.TabStop = False
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Location = New System.Drawing.Point(2, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(669, 16)
        Me.Label3.TabIndex = 340
        Me.Label3.Text = "Corrispondenza Campi in Fattura Elettronica"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(191, 60)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Tipo Dato - (2.2.1.16.1)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Riferimento Testo - (2.2.1.16.2)   " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Riferimento Nu" & _
            "mero - (2.2.1.16.3)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Riferimento" & _
            "Data - (2.2.1.16.4)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'F_AltriDatiGestionali
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(681, 378)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox1)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(697, 417)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(697, 417)
        Me.Name = "F_AltriDatiGestionali"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Altri Dati Gestionali"
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.GrigliaAltriDati, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents RiferimentoNumero As System.Windows.Forms.TextBox
    Friend WithEvents RiferimentoData As System.Windows.Forms.TextBox
    Friend WithEvents RiferimentoTesto As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents CancellaTutto As System.Windows.Forms.Button
    Friend WithEvents PulsantePerImmagine As System.Windows.Forms.Button
    Friend WithEvents Inserisci As System.Windows.Forms.Button
    Friend WithEvents RigaSelezionata As System.Windows.Forms.TextBox
    Friend WithEvents GrigliaAltriDati As System.Windows.Forms.DataGridView
    Friend WithEvents TipoDato As System.Windows.Forms.ComboBox
    Friend WithEvents RigaDocumento As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
