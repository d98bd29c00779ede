<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_MovimentiArticolo
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_MovimentiArticolo))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Indice = New System.Windows.Forms.TextBox()
        Me.CodiceArticolo = New System.Windows.Forms.TextBox()
        Me.ImmagineBianca = New System.Windows.Forms.Button()
        Me.PulsantePerImmagine = New System.Windows.Forms.Button()
        Me.Titolo = New System.Windows.Forms.Label()
        Me.IndiceDocumento = New System.Windows.Forms.TextBox()
        Me.GrigliaMovimentiArticolo = New System.Windows.Forms.DataGridView()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TotaleImpegnati = New System.Windows.Forms.TextBox()
        Me.TotaleOrdinaAFornitore = New System.Windows.Forms.TextBox()
        Me.TotaleOrdinaPerCliente = New System.Windows.Forms.TextBox()
        Me.TotaleCarica = New System.Windows.Forms.TextBox()
        Me.TotaleScarica = New System.Windows.Forms.TextBox()
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip()
        Me.Chiudi = New System.Windows.Forms.ToolStripMenuItem()
        Me.Esporta = New System.Windows.Forms.ToolStripMenuItem()
        Me.LabelMenuTitolo = New System.Windows.Forms.Label()
        Me.ProgressBarMenu = New System.Windows.Forms.ProgressBar()
        Me.TimerProgressBarEsportazione = New System.Windows.Forms.Timer(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.VisualizzaTutti = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        CType(Me.GrigliaMovimentiArticolo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.MenuStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Indice)
        Me.GroupBox1.Controls.Add(Me.CodiceArticolo)
        Me.GroupBox1.Controls.Add(Me.ImmagineBianca)
        Me.GroupBox1.Controls.Add(Me.PulsantePerImmagine)
        Me.GroupBox1.Controls.Add(Me.Titolo)
        Me.GroupBox1.Controls.Add(Me.IndiceDocumento)
        Me.GroupBox1.Controls.Add(Me.GrigliaMovimentiArticolo)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 54)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1256, 596)
        Me.GroupBox1.TabIndex = 167
        Me.GroupBox1.TabStop = False
        '
        'Indice
        '
        Me.Indice.BackColor = System.Drawing.Color.Red
        Me.Indice.Location = New System.Drawing.Point(12, 114)
        Me.Indice.Name = "Indice"
        Me.Indice.Size = New System.Drawing.Size(30, 21)
        Me.Indice.TabIndex = 148
        Me.Indice.Visible = False
        '
        'CodiceArticolo
        '
        Me.CodiceArticolo.BackColor = System.Drawing.Color.White
        Me.CodiceArticolo.Location = New System.Drawing.Point(54, 44)
        Me.CodiceArticolo.Name = "CodiceArticolo"
        Me.CodiceArticolo.Size = New System.Drawing.Size(294, 21)
        Me.CodiceArticolo.TabIndex = 147
        Me.CodiceArticolo.Visible = False
        '
        'ImmagineBianca
        '
        Me.ImmagineBianca.Image = CType(resources.GetObject("ImmagineBianca.Image"), System.Drawing.Image)
        Me.ImmagineBianca.Location = New System.Drawing.Point(51, 71)
        Me.ImmagineBianca.Name = "ImmagineBianca"
        Me.ImmagineBianca.Size = New System.Drawing.Size(33, 27)
        Me.ImmagineBianca.TabIndex = 146
        Me.ImmagineBianca.UseVisualStyleBackColor = True
        Me.ImmagineBianca.Visible = False
        '
        'PulsantePerImmagine
        '
        Me.PulsantePerImmagine.Image = CType(resources.GetObject("PulsantePerImmagine.Image"), System.Drawing.Image)
        Me.PulsantePerImmagine.Location = New System.Drawing.Point(12, 71)
        Me.PulsantePerImmagine.Name = "PulsantePerImmagine"
        Me.PulsantePerImmagine.Size = New System.Drawing.Size(33, 27)
        Me.PulsantePerImmagine.TabIndex = 145
        Me.PulsantePerImmagine.UseVisualStyleBackColor = True
        Me.PulsantePerImmagine.Visible = False
        '
        'Titolo
        '
        Me.Titolo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Titolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Titolo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Titolo.ForeColor = System.Drawing.Color.Gray
        Me.Titolo.Location = New System.Drawing.Point(2, 9)
        Me.Titolo.Name = "Titolo"
        Me.Titolo.Size = New System.Drawing.Size(1252, 18)
        Me.Titolo.TabIndex = 16
        Me.Titolo.Text = "Articolo"
        '
        'IndiceDocumento
        '
        Me.IndiceDocumento.BackColor = System.Drawing.Color.Red
        Me.IndiceDocumento.Location = New System.Drawing.Point(12, 44)
        Me.IndiceDocumento.Name = "IndiceDocumento"
        Me.IndiceDocumento.Size = New System.Drawing.Size(30, 21)
        Me.IndiceDocumento.TabIndex = 11
        Me.IndiceDocumento.Visible = False
        '
        'GrigliaMovimentiArticolo
        '
        Me.GrigliaMovimentiArticolo.AllowUserToAddRows = False
        Me.GrigliaMovimentiArticolo.AllowUserToDeleteRows = False
        Me.GrigliaMovimentiArticolo.AllowUserToResizeColumns = False
        Me.GrigliaMovimentiArticolo.AllowUserToResizeRows = False
        Me.GrigliaMovimentiArticolo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaMovimentiArticolo.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GrigliaMovimentiArticolo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GrigliaMovimentiArticolo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaMovimentiArticolo.DefaultCellStyle = DataGridViewCellStyle4
        Me.GrigliaMovimentiArticolo.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaMovimentiArticolo.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GrigliaMovimentiArticolo.Location = New System.Drawing.Point(2, 28)
        Me.GrigliaMovimentiArticolo.MultiSelect = False
        Me.GrigliaMovimentiArticolo.Name = "GrigliaMovimentiArticolo"
        Me.GrigliaMovimentiArticolo.RowHeadersVisible = False
        Me.GrigliaMovimentiArticolo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaMovimentiArticolo.Size = New System.Drawing.Size(1252, 565)
        Me.GrigliaMovimentiArticolo.TabIndex = 10
        Me.GrigliaMovimentiArticolo.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.VisualizzaTutti)
        Me.GroupBox2.Controls.Add(Me.TotaleImpegnati)
        Me.GroupBox2.Controls.Add(Me.TotaleOrdinaAFornitore)
        Me.GroupBox2.Controls.Add(Me.TotaleOrdinaPerCliente)
        Me.GroupBox2.Controls.Add(Me.TotaleCarica)
        Me.GroupBox2.Controls.Add(Me.TotaleScarica)
        Me.GroupBox2.Location = New System.Drawing.Point(4, 646)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1256, 35)
        Me.GroupBox2.TabIndex = 260
        Me.GroupBox2.TabStop = False
        '
        'TotaleImpegnati
        '
        Me.TotaleImpegnati.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TotaleImpegnati.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TotaleImpegnati.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotaleImpegnati.Location = New System.Drawing.Point(1153, 10)
        Me.TotaleImpegnati.Name = "TotaleImpegnati"
        Me.TotaleImpegnati.ReadOnly = True
        Me.TotaleImpegnati.Size = New System.Drawing.Size(79, 21)
        Me.TotaleImpegnati.TabIndex = 8
        Me.TotaleImpegnati.TabStop = False
        Me.TotaleImpegnati.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TotaleOrdinaAFornitore
        '
        Me.TotaleOrdinaAFornitore.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TotaleOrdinaAFornitore.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TotaleOrdinaAFornitore.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotaleOrdinaAFornitore.Location = New System.Drawing.Point(1073, 10)
        Me.TotaleOrdinaAFornitore.Name = "TotaleOrdinaAFornitore"
        Me.TotaleOrdinaAFornitore.ReadOnly = True
        Me.TotaleOrdinaAFornitore.Size = New System.Drawing.Size(79, 21)
        Me.TotaleOrdinaAFornitore.TabIndex = 7
        Me.TotaleOrdinaAFornitore.TabStop = False
        Me.TotaleOrdinaAFornitore.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TotaleOrdinaPerCliente
        '
        Me.TotaleOrdinaPerCliente.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TotaleOrdinaPerCliente.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TotaleOrdinaPerCliente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotaleOrdinaPerCliente.Location = New System.Drawing.Point(993, 10)
        Me.TotaleOrdinaPerCliente.Name = "TotaleOrdinaPerCliente"
        Me.TotaleOrdinaPerCliente.ReadOnly = True
        Me.TotaleOrdinaPerCliente.Size = New System.Drawing.Size(79, 21)
        Me.TotaleOrdinaPerCliente.TabIndex = 6
        Me.TotaleOrdinaPerCliente.TabStop = False
        Me.TotaleOrdinaPerCliente.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TotaleCarica
        '
        Me.TotaleCarica.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TotaleCarica.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TotaleCarica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotaleCarica.Location = New System.Drawing.Point(912, 10)
        Me.TotaleCarica.Name = "TotaleCarica"
        Me.TotaleCarica.ReadOnly = True
        Me.TotaleCarica.Size = New System.Drawing.Size(80, 21)
        Me.TotaleCarica.TabIndex = 5
        Me.TotaleCarica.TabStop = False
        Me.TotaleCarica.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TotaleScarica
        '
        Me.TotaleScarica.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TotaleScarica.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TotaleScarica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotaleScarica.Location = New System.Drawing.Point(831, 10)
        Me.TotaleScarica.Name = "TotaleScarica"
        Me.TotaleScarica.ReadOnly = True
        Me.TotaleScarica.Size = New System.Drawing.Size(80, 21)
        Me.TotaleScarica.TabIndex = 4
        Me.TotaleScarica.TabStop = False
        Me.TotaleScarica.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'MenuStrip2
        '
        Me.MenuStrip2.AutoSize = False
        Me.MenuStrip2.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MenuStrip2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.MenuStrip2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Chiudi, Me.Esporta})
        Me.MenuStrip2.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Size = New System.Drawing.Size(1264, 50)
        Me.MenuStrip2.TabIndex = 283
        Me.MenuStrip2.Text = "MenuStrip2"
        '
        'Chiudi
        '
        Me.Chiudi.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Chiudi.AutoSize = False
        Me.Chiudi.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chiudi.ForeColor = System.Drawing.Color.Black
        Me.Chiudi.Image = CType(resources.GetObject("Chiudi.Image"), System.Drawing.Image)
        Me.Chiudi.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Chiudi.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Chiudi.Name = "Chiudi"
        Me.Chiudi.Size = New System.Drawing.Size(60, 50)
        Me.Chiudi.Text = "Chiudi"
        Me.Chiudi.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Chiudi.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Esporta
        '
        Me.Esporta.AutoSize = False
        Me.Esporta.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Esporta.ForeColor = System.Drawing.Color.Black
        Me.Esporta.Image = CType(resources.GetObject("Esporta.Image"), System.Drawing.Image)
        Me.Esporta.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Esporta.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Esporta.Name = "Esporta"
        Me.Esporta.Size = New System.Drawing.Size(70, 50)
        Me.Esporta.Text = "Esporta"
        Me.Esporta.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Esporta.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'LabelMenuTitolo
        '
        Me.LabelMenuTitolo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelMenuTitolo.AutoSize = True
        Me.LabelMenuTitolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.LabelMenuTitolo.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMenuTitolo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LabelMenuTitolo.Location = New System.Drawing.Point(813, 3)
        Me.LabelMenuTitolo.Name = "LabelMenuTitolo"
        Me.LabelMenuTitolo.Size = New System.Drawing.Size(388, 43)
        Me.LabelMenuTitolo.TabIndex = 298
        Me.LabelMenuTitolo.Text = "» movimenti articolo ..."
        '
        'ProgressBarMenu
        '
        Me.ProgressBarMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarMenu.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBarMenu.Location = New System.Drawing.Point(-1, 50)
        Me.ProgressBarMenu.Name = "ProgressBarMenu"
        Me.ProgressBarMenu.Size = New System.Drawing.Size(1276, 6)
        Me.ProgressBarMenu.TabIndex = 299
        '
        'TimerProgressBarEsportazione
        '
        Me.TimerProgressBarEsportazione.Interval = 1000
        '
        'VisualizzaTutti
        '
        Me.VisualizzaTutti.AutoSize = True
        Me.VisualizzaTutti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.VisualizzaTutti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VisualizzaTutti.Location = New System.Drawing.Point(5, 12)
        Me.VisualizzaTutti.Name = "VisualizzaTutti"
        Me.VisualizzaTutti.Size = New System.Drawing.Size(120, 19)
        Me.VisualizzaTutti.TabIndex = 9
        Me.VisualizzaTutti.Text = "Visualizza tutti ..."
        Me.VisualizzaTutti.UseVisualStyleBackColor = True
        '
        'F_MovimentiArticolo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1264, 686)
        Me.Controls.Add(Me.ProgressBarMenu)
        Me.Controls.Add(Me.LabelMenuTitolo)
        Me.Controls.Add(Me.MenuStrip2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinimumSize = New System.Drawing.Size(1280, 725)
        Me.Name = "F_MovimentiArticolo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Movimenti Articolo"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.GrigliaMovimentiArticolo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents IndiceDocumento As System.Windows.Forms.TextBox
    Friend WithEvents GrigliaMovimentiArticolo As System.Windows.Forms.DataGridView
    Friend WithEvents Titolo As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TotaleCarica As System.Windows.Forms.TextBox
    Friend WithEvents TotaleScarica As System.Windows.Forms.TextBox
    Friend WithEvents TotaleOrdinaAFornitore As System.Windows.Forms.TextBox
    Friend WithEvents TotaleOrdinaPerCliente As System.Windows.Forms.TextBox
    Friend WithEvents PulsantePerImmagine As System.Windows.Forms.Button
    Friend WithEvents ImmagineBianca As System.Windows.Forms.Button
    Friend WithEvents CodiceArticolo As System.Windows.Forms.TextBox
    Friend WithEvents Indice As System.Windows.Forms.TextBox
    Friend WithEvents MenuStrip2 As System.Windows.Forms.MenuStrip
    Friend WithEvents Chiudi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LabelMenuTitolo As System.Windows.Forms.Label
    Friend WithEvents ProgressBarMenu As System.Windows.Forms.ProgressBar
    Friend WithEvents TimerProgressBarEsportazione As System.Windows.Forms.Timer
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents TotaleImpegnati As System.Windows.Forms.TextBox
    Friend WithEvents Esporta As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VisualizzaTutti As CheckBox
End Class
