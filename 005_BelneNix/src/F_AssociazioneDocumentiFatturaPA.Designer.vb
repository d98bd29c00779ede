<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_AssociazioneDocumentiFatturaPA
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
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_AssociazioneDocumentiFatturaPA))
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Griglia = New System.Windows.Forms.DataGridView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Qta = New System.Windows.Forms.TextBox()
        Me.Articolo = New System.Windows.Forms.TextBox()
        Me.NumeroLinea = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.AssociaAutomaticamente = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PulsantePerImmagine = New System.Windows.Forms.Button()
        Me.Inserisci = New System.Windows.Forms.Button()
        Me.Numero = New System.Windows.Forms.ComboBox()
        Me.Tipo = New System.Windows.Forms.ComboBox()
        Me.Documenti = New System.Windows.Forms.ComboBox()
        Me.CancellaTutto = New System.Windows.Forms.Button()
        Me.GrigliaDocumentiCollegati = New System.Windows.Forms.DataGridView()
        Me.InfoAssociazioneAutomatica = New System.Windows.Forms.Button()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.GrigliaDocumentiCollegati, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Griglia
        '
        Me.Griglia.AllowUserToAddRows = False
        Me.Griglia.AllowUserToDeleteRows = False
        Me.Griglia.AllowUserToResizeColumns = False
        Me.Griglia.AllowUserToResizeRows = False
        Me.Griglia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Griglia.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Griglia.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Griglia.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Griglia.DefaultCellStyle = DataGridViewCellStyle1
        Me.Griglia.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Griglia.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Griglia.Location = New System.Drawing.Point(2, 26)
        Me.Griglia.MultiSelect = False
        Me.Griglia.Name = "Griglia"
        Me.Griglia.RowHeadersVisible = False
        Me.Griglia.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Griglia.Size = New System.Drawing.Size(524, 259)
        Me.Griglia.TabIndex = 4
        Me.Griglia.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Qta)
        Me.GroupBox1.Controls.Add(Me.Articolo)
        Me.GroupBox1.Controls.Add(Me.NumeroLinea)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Griglia)
        Me.GroupBox1.Location = New System.Drawing.Point(3, -3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(528, 288)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        '
        'Qta
        '
        Me.Qta.Location = New System.Drawing.Point(207, 126)
        Me.Qta.Name = "Qta"
        Me.Qta.Size = New System.Drawing.Size(81, 21)
        Me.Qta.TabIndex = 151
        Me.Qta.Visible = False
        '
        'Articolo
        '
        Me.Articolo.Location = New System.Drawing.Point(120, 126)
        Me.Articolo.Name = "Articolo"
        Me.Articolo.Size = New System.Drawing.Size(81, 21)
        Me.Articolo.TabIndex = 150
        Me.Articolo.Visible = False
        '
        'NumeroLinea
        '
        Me.NumeroLinea.Location = New System.Drawing.Point(33, 126)
        Me.NumeroLinea.Name = "NumeroLinea"
        Me.NumeroLinea.Size = New System.Drawing.Size(81, 21)
        Me.NumeroLinea.TabIndex = 149
        Me.NumeroLinea.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(2, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(524, 16)
        Me.Label1.TabIndex = 148
        Me.Label1.Text = "Righe Documento"
        '
        'AssociaAutomaticamente
        '
        Me.AssociaAutomaticamente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AssociaAutomaticamente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AssociaAutomaticamente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AssociaAutomaticamente.Location = New System.Drawing.Point(3, 564)
        Me.AssociaAutomaticamente.Name = "AssociaAutomaticamente"
        Me.AssociaAutomaticamente.Size = New System.Drawing.Size(482, 40)
        Me.AssociaAutomaticamente.TabIndex = 152
        Me.AssociaAutomaticamente.TabStop = False
        Me.AssociaAutomaticamente.Text = "« Effettua le Associazioni Automaticamente »"
        Me.AssociaAutomaticamente.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.PulsantePerImmagine)
        Me.GroupBox2.Controls.Add(Me.Inserisci)
        Me.GroupBox2.Controls.Add(Me.Numero)
        Me.GroupBox2.Controls.Add(Me.Tipo)
        Me.GroupBox2.Controls.Add(Me.Documenti)
        Me.GroupBox2.Enabled = False
        Me.GroupBox2.Location = New System.Drawing.Point(3, 282)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(528, 281)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Location = New System.Drawing.Point(2, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(524, 16)
        Me.Label3.TabIndex = 155
        Me.Label3.Text = "Collega documenti alla riga selezionata ..."
        '
        'PulsantePerImmagine
        '
        Me.PulsantePerImmagine.Image = CType(resources.GetObject("PulsantePerImmagine.Image"), System.Drawing.Image)
        Me.PulsantePerImmagine.Location = New System.Drawing.Point(295, 201)
        Me.PulsantePerImmagine.Name = "PulsantePerImmagine"
        Me.PulsantePerImmagine.Size = New System.Drawing.Size(33, 19)
        Me.PulsantePerImmagine.TabIndex = 154
        Me.PulsantePerImmagine.UseVisualStyleBackColor = True
        Me.PulsantePerImmagine.Visible = False
        '
        'Inserisci
        '
        Me.Inserisci.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Inserisci.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Inserisci.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Inserisci.Location = New System.Drawing.Point(436, 25)
        Me.Inserisci.Name = "Inserisci"
        Me.Inserisci.Size = New System.Drawing.Size(63, 25)
        Me.Inserisci.TabIndex = 153
        Me.Inserisci.TabStop = False
        Me.Inserisci.Text = "Collega"
        Me.Inserisci.UseVisualStyleBackColor = True
        '
        'Numero
        '
        Me.Numero.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Numero.FormattingEnabled = True
        Me.Numero.Location = New System.Drawing.Point(420, 200)
        Me.Numero.Name = "Numero"
        Me.Numero.Size = New System.Drawing.Size(80, 23)
        Me.Numero.TabIndex = 151
        Me.Numero.Visible = False
        '
        'Tipo
        '
        Me.Tipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Tipo.FormattingEnabled = True
        Me.Tipo.Location = New System.Drawing.Point(334, 200)
        Me.Tipo.Name = "Tipo"
        Me.Tipo.Size = New System.Drawing.Size(80, 23)
        Me.Tipo.TabIndex = 150
        Me.Tipo.Visible = False
        '
        'Documenti
        '
        Me.Documenti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Documenti.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Documenti.FormattingEnabled = True
        Me.Documenti.IntegralHeight = False
        Me.Documenti.Location = New System.Drawing.Point(2, 26)
        Me.Documenti.Name = "Documenti"
        Me.Documenti.Size = New System.Drawing.Size(434, 23)
        Me.Documenti.TabIndex = 149
        '
        'CancellaTutto
        '
        Me.CancellaTutto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CancellaTutto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CancellaTutto.Image = CType(resources.GetObject("CancellaTutto.Image"), System.Drawing.Image)
        Me.CancellaTutto.Location = New System.Drawing.Point(501, 307)
        Me.CancellaTutto.Name = "CancellaTutto"
        Me.CancellaTutto.Size = New System.Drawing.Size(29, 25)
        Me.CancellaTutto.TabIndex = 152
        Me.CancellaTutto.TabStop = False
        Me.CancellaTutto.UseVisualStyleBackColor = True
        '
        'GrigliaDocumentiCollegati
        '
        Me.GrigliaDocumentiCollegati.AllowUserToAddRows = False
        Me.GrigliaDocumentiCollegati.AllowUserToDeleteRows = False
        Me.GrigliaDocumentiCollegati.AllowUserToResizeColumns = False
        Me.GrigliaDocumentiCollegati.AllowUserToResizeRows = False
        Me.GrigliaDocumentiCollegati.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaDocumentiCollegati.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GrigliaDocumentiCollegati.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GrigliaDocumentiCollegati.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaDocumentiCollegati.DefaultCellStyle = DataGridViewCellStyle2
        Me.GrigliaDocumentiCollegati.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaDocumentiCollegati.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GrigliaDocumentiCollegati.Location = New System.Drawing.Point(5, 332)
        Me.GrigliaDocumentiCollegati.MultiSelect = False
        Me.GrigliaDocumentiCollegati.Name = "GrigliaDocumentiCollegati"
        Me.GrigliaDocumentiCollegati.RowHeadersVisible = False
        Me.GrigliaDocumentiCollegati.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaDocumentiCollegati.Size = New System.Drawing.Size(524, 228)
        Me.GrigliaDocumentiCollegati.TabIndex = 4
        Me.GrigliaDocumentiCollegati.TabStop = False
        '
        'InfoAssociazioneAutomatica
        '
        Me.InfoAssociazioneAutomatica.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InfoAssociazioneAutomatica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.InfoAssociazioneAutomatica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InfoAssociazioneAutomatica.Image = CType(resources.GetObject("InfoAssociazioneAutomatica.Image"), System.Drawing.Image)
        Me.InfoAssociazioneAutomatica.Location = New System.Drawing.Point(484, 564)
        Me.InfoAssociazioneAutomatica.Name = "InfoAssociazioneAutomatica"
        Me.InfoAssociazioneAutomatica.Size = New System.Drawing.Size(47, 40)
        Me.InfoAssociazioneAutomatica.TabIndex = 153
        Me.InfoAssociazioneAutomatica.TabStop = False
        Me.InfoAssociazioneAutomatica.UseVisualStyleBackColor = True
        '
        'F_AssociazioneDocumentiFatturaPA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(534, 608)
        Me.Controls.Add(Me.InfoAssociazioneAutomatica)
        Me.Controls.Add(Me.AssociaAutomaticamente)
        Me.Controls.Add(Me.CancellaTutto)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GrigliaDocumentiCollegati)
        Me.Controls.Add(Me.GroupBox2)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(550, 647)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(550, 647)
        Me.Name = "F_AssociazioneDocumentiFatturaPA"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Associazione Documenti"
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.GrigliaDocumentiCollegati, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Griglia As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Documenti As System.Windows.Forms.ComboBox
    Friend WithEvents GrigliaDocumentiCollegati As System.Windows.Forms.DataGridView
    Friend WithEvents Numero As System.Windows.Forms.ComboBox
    Friend WithEvents Tipo As System.Windows.Forms.ComboBox
    Friend WithEvents CancellaTutto As System.Windows.Forms.Button
    Friend WithEvents Inserisci As System.Windows.Forms.Button
    Friend WithEvents Qta As System.Windows.Forms.TextBox
    Friend WithEvents Articolo As System.Windows.Forms.TextBox
    Friend WithEvents NumeroLinea As System.Windows.Forms.TextBox
    Friend WithEvents PulsantePerImmagine As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents AssociaAutomaticamente As System.Windows.Forms.Button
    Friend WithEvents InfoAssociazioneAutomatica As System.Windows.Forms.Button
End Class
