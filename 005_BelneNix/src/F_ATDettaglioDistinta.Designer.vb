<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class F_ATDettaglioDistinta
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_ATDettaglioDistinta))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ProgressBarMenu = New System.Windows.Forms.ProgressBar()
        Me.LabelMenuTitolo = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.Chiudi = New System.Windows.Forms.ToolStripMenuItem()
        Me.Esporta = New System.Windows.Forms.ToolStripMenuItem()
        Me.EsportaDBP = New System.Windows.Forms.ToolStripMenuItem()
        Me.EsportaDBV = New System.Windows.Forms.ToolStripMenuItem()
        Me.Elabora = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBoxTotale = New System.Windows.Forms.GroupBox()
        Me.Ricerca = New System.Windows.Forms.Button()
        Me.ResetCampi = New System.Windows.Forms.Button()
        Me.TrovaArticolo = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.CodiceArticolo = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.IndiceArticolo = New System.Windows.Forms.ComboBox()
        Me.LabelDescrizioneArticolo = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.IndiceDisponibilitaComponenteSelezionato = New System.Windows.Forms.TextBox()
        Me.GrigliaComponenti = New System.Windows.Forms.DataGridView()
        Me.GroupBoxDatiArticolo = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.QuantitaArticolo = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.IndiceValoreComponenteSelezionato = New System.Windows.Forms.TextBox()
        Me.GrigliaValoreComponenti = New System.Windows.Forms.DataGridView()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Tempo = New System.Windows.Forms.Label()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.TimerProgressBarEsportazione = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBoxTotale.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.GrigliaComponenti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxDatiArticolo.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.GrigliaValoreComponenti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ProgressBarMenu
        '
        Me.ProgressBarMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarMenu.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBarMenu.Location = New System.Drawing.Point(-6, 50)
        Me.ProgressBarMenu.Name = "ProgressBarMenu"
        Me.ProgressBarMenu.Size = New System.Drawing.Size(1276, 6)
        Me.ProgressBarMenu.TabIndex = 296
        '
        'LabelMenuTitolo
        '
        Me.LabelMenuTitolo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelMenuTitolo.AutoSize = True
        Me.LabelMenuTitolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.LabelMenuTitolo.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMenuTitolo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LabelMenuTitolo.Location = New System.Drawing.Point(748, 4)
        Me.LabelMenuTitolo.Name = "LabelMenuTitolo"
        Me.LabelMenuTitolo.Size = New System.Drawing.Size(451, 43)
        Me.LabelMenuTitolo.TabIndex = 295
        Me.LabelMenuTitolo.Text = "» dettaglio distinta base ..."
        '
        'MenuStrip1
        '
        Me.MenuStrip1.AutoSize = False
        Me.MenuStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MenuStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.MenuStrip1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Chiudi, Me.Esporta, Me.Elabora})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1264, 50)
        Me.MenuStrip1.TabIndex = 294
        Me.MenuStrip1.Text = "MenuStrip2"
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
        Me.Esporta.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EsportaDBP, Me.EsportaDBV})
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
        'EsportaDBP
        '
        Me.EsportaDBP.Name = "EsportaDBP"
        Me.EsportaDBP.Size = New System.Drawing.Size(99, 22)
        Me.EsportaDBP.Text = "DBP"
        '
        'EsportaDBV
        '
        Me.EsportaDBV.Name = "EsportaDBV"
        Me.EsportaDBV.Size = New System.Drawing.Size(99, 22)
        Me.EsportaDBV.Text = "DBV"
        '
        'Elabora
        '
        Me.Elabora.AutoSize = False
        Me.Elabora.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Elabora.ForeColor = System.Drawing.Color.Black
        Me.Elabora.Image = CType(resources.GetObject("Elabora.Image"), System.Drawing.Image)
        Me.Elabora.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Elabora.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Elabora.Name = "Elabora"
        Me.Elabora.Size = New System.Drawing.Size(70, 50)
        Me.Elabora.Text = "Elabora"
        Me.Elabora.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Elabora.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'GroupBoxTotale
        '
        Me.GroupBoxTotale.Controls.Add(Me.Ricerca)
        Me.GroupBoxTotale.Controls.Add(Me.ResetCampi)
        Me.GroupBoxTotale.Controls.Add(Me.TrovaArticolo)
        Me.GroupBoxTotale.Controls.Add(Me.Label7)
        Me.GroupBoxTotale.Controls.Add(Me.CodiceArticolo)
        Me.GroupBoxTotale.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxTotale.Location = New System.Drawing.Point(5, 55)
        Me.GroupBoxTotale.Name = "GroupBoxTotale"
        Me.GroupBoxTotale.Size = New System.Drawing.Size(247, 50)
        Me.GroupBoxTotale.TabIndex = 297
        Me.GroupBoxTotale.TabStop = False
        '
        'Ricerca
        '
        Me.Ricerca.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Ricerca.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ricerca.Image = CType(resources.GetObject("Ricerca.Image"), System.Drawing.Image)
        Me.Ricerca.Location = New System.Drawing.Point(168, 25)
        Me.Ricerca.Name = "Ricerca"
        Me.Ricerca.Size = New System.Drawing.Size(30, 23)
        Me.Ricerca.TabIndex = 237
        Me.Ricerca.TabStop = False
        Me.Ricerca.UseVisualStyleBackColor = True
        '
        'ResetCampi
        '
        Me.ResetCampi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ResetCampi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ResetCampi.Image = CType(resources.GetObject("ResetCampi.Image"), System.Drawing.Image)
        Me.ResetCampi.Location = New System.Drawing.Point(221, 25)
        Me.ResetCampi.Name = "ResetCampi"
        Me.ResetCampi.Size = New System.Drawing.Size(25, 23)
        Me.ResetCampi.TabIndex = 236
        Me.ResetCampi.TabStop = False
        Me.ResetCampi.UseVisualStyleBackColor = True
        '
        'TrovaArticolo
        '
        Me.TrovaArticolo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TrovaArticolo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TrovaArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrovaArticolo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TrovaArticolo.Image = CType(resources.GetObject("TrovaArticolo.Image"), System.Drawing.Image)
        Me.TrovaArticolo.Location = New System.Drawing.Point(197, 25)
        Me.TrovaArticolo.Name = "TrovaArticolo"
        Me.TrovaArticolo.Size = New System.Drawing.Size(25, 23)
        Me.TrovaArticolo.TabIndex = 235
        Me.TrovaArticolo.TabStop = False
        Me.TrovaArticolo.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Gray
        Me.Label7.Location = New System.Drawing.Point(2, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(243, 16)
        Me.Label7.TabIndex = 234
        Me.Label7.Text = "Codice Articolo Composto"
        '
        'CodiceArticolo
        '
        Me.CodiceArticolo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CodiceArticolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.CodiceArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceArticolo.ForeColor = System.Drawing.Color.Black
        Me.CodiceArticolo.Location = New System.Drawing.Point(2, 26)
        Me.CodiceArticolo.MaxLength = 255
        Me.CodiceArticolo.Name = "CodiceArticolo"
        Me.CodiceArticolo.Size = New System.Drawing.Size(166, 21)
        Me.CodiceArticolo.TabIndex = 205
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.IndiceArticolo)
        Me.GroupBox1.Controls.Add(Me.LabelDescrizioneArticolo)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox1.Location = New System.Drawing.Point(255, 55)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(907, 50)
        Me.GroupBox1.TabIndex = 298
        Me.GroupBox1.TabStop = False
        '
        'IndiceArticolo
        '
        Me.IndiceArticolo.BackColor = System.Drawing.Color.Red
        Me.IndiceArticolo.FormattingEnabled = True
        Me.IndiceArticolo.Location = New System.Drawing.Point(497, 14)
        Me.IndiceArticolo.Name = "IndiceArticolo"
        Me.IndiceArticolo.Size = New System.Drawing.Size(51, 23)
        Me.IndiceArticolo.TabIndex = 236
        Me.IndiceArticolo.Visible = False
        '
        'LabelDescrizioneArticolo
        '
        Me.LabelDescrizioneArticolo.AutoSize = True
        Me.LabelDescrizioneArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDescrizioneArticolo.ForeColor = System.Drawing.Color.Black
        Me.LabelDescrizioneArticolo.Location = New System.Drawing.Point(3, 30)
        Me.LabelDescrizioneArticolo.Name = "LabelDescrizioneArticolo"
        Me.LabelDescrizioneArticolo.Size = New System.Drawing.Size(16, 15)
        Me.LabelDescrizioneArticolo.TabIndex = 235
        Me.LabelDescrizioneArticolo.Text = "..."
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(2, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(903, 16)
        Me.Label1.TabIndex = 234
        Me.Label1.Text = "Descrizione Articolo Composto"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.IndiceDisponibilitaComponenteSelezionato)
        Me.GroupBox3.Controls.Add(Me.GrigliaComponenti)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(1, -4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(1243, 548)
        Me.GroupBox3.TabIndex = 299
        Me.GroupBox3.TabStop = False
        '
        'IndiceDisponibilitaComponenteSelezionato
        '
        Me.IndiceDisponibilitaComponenteSelezionato.BackColor = System.Drawing.Color.Red
        Me.IndiceDisponibilitaComponenteSelezionato.Location = New System.Drawing.Point(598, 130)
        Me.IndiceDisponibilitaComponenteSelezionato.Name = "IndiceDisponibilitaComponenteSelezionato"
        Me.IndiceDisponibilitaComponenteSelezionato.Size = New System.Drawing.Size(56, 21)
        Me.IndiceDisponibilitaComponenteSelezionato.TabIndex = 268
        Me.IndiceDisponibilitaComponenteSelezionato.Visible = False
        '
        'GrigliaComponenti
        '
        Me.GrigliaComponenti.AllowUserToAddRows = False
        Me.GrigliaComponenti.AllowUserToDeleteRows = False
        Me.GrigliaComponenti.AllowUserToResizeColumns = False
        Me.GrigliaComponenti.AllowUserToResizeRows = False
        Me.GrigliaComponenti.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaComponenti.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GrigliaComponenti.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GrigliaComponenti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaComponenti.DefaultCellStyle = DataGridViewCellStyle1
        Me.GrigliaComponenti.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaComponenti.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GrigliaComponenti.Location = New System.Drawing.Point(2, 9)
        Me.GrigliaComponenti.MultiSelect = False
        Me.GrigliaComponenti.Name = "GrigliaComponenti"
        Me.GrigliaComponenti.RowHeadersVisible = False
        Me.GrigliaComponenti.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaComponenti.Size = New System.Drawing.Size(1239, 537)
        Me.GrigliaComponenti.TabIndex = 267
        Me.GrigliaComponenti.TabStop = False
        '
        'GroupBoxDatiArticolo
        '
        Me.GroupBoxDatiArticolo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxDatiArticolo.Controls.Add(Me.Label6)
        Me.GroupBoxDatiArticolo.Controls.Add(Me.QuantitaArticolo)
        Me.GroupBoxDatiArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxDatiArticolo.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBoxDatiArticolo.Location = New System.Drawing.Point(1166, 55)
        Me.GroupBoxDatiArticolo.Name = "GroupBoxDatiArticolo"
        Me.GroupBoxDatiArticolo.Size = New System.Drawing.Size(92, 50)
        Me.GroupBoxDatiArticolo.TabIndex = 300
        Me.GroupBoxDatiArticolo.TabStop = False
        '
        'Label6
        '
        Me.Label6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Gray
        Me.Label6.Location = New System.Drawing.Point(2, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 16)
        Me.Label6.TabIndex = 267
        Me.Label6.Text = "Q.tà"
        '
        'QuantitaArticolo
        '
        Me.QuantitaArticolo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.QuantitaArticolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.QuantitaArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QuantitaArticolo.Location = New System.Drawing.Point(2, 26)
        Me.QuantitaArticolo.Name = "QuantitaArticolo"
        Me.QuantitaArticolo.Size = New System.Drawing.Size(88, 21)
        Me.QuantitaArticolo.TabIndex = 2
        Me.QuantitaArticolo.Text = "1"
        Me.QuantitaArticolo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.IndiceValoreComponenteSelezionato)
        Me.GroupBox2.Controls.Add(Me.GrigliaValoreComponenti)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(1, -4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1243, 548)
        Me.GroupBox2.TabIndex = 301
        Me.GroupBox2.TabStop = False
        '
        'IndiceValoreComponenteSelezionato
        '
        Me.IndiceValoreComponenteSelezionato.BackColor = System.Drawing.Color.Red
        Me.IndiceValoreComponenteSelezionato.Location = New System.Drawing.Point(598, 130)
        Me.IndiceValoreComponenteSelezionato.Name = "IndiceValoreComponenteSelezionato"
        Me.IndiceValoreComponenteSelezionato.Size = New System.Drawing.Size(56, 21)
        Me.IndiceValoreComponenteSelezionato.TabIndex = 268
        Me.IndiceValoreComponenteSelezionato.Visible = False
        '
        'GrigliaValoreComponenti
        '
        Me.GrigliaValoreComponenti.AllowUserToAddRows = False
        Me.GrigliaValoreComponenti.AllowUserToDeleteRows = False
        Me.GrigliaValoreComponenti.AllowUserToResizeColumns = False
        Me.GrigliaValoreComponenti.AllowUserToResizeRows = False
        Me.GrigliaValoreComponenti.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaValoreComponenti.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GrigliaValoreComponenti.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GrigliaValoreComponenti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaValoreComponenti.DefaultCellStyle = DataGridViewCellStyle2
        Me.GrigliaValoreComponenti.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaValoreComponenti.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GrigliaValoreComponenti.Location = New System.Drawing.Point(2, 9)
        Me.GrigliaValoreComponenti.MultiSelect = False
        Me.GrigliaValoreComponenti.Name = "GrigliaValoreComponenti"
        Me.GrigliaValoreComponenti.RowHeadersVisible = False
        Me.GrigliaValoreComponenti.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaValoreComponenti.Size = New System.Drawing.Size(1239, 537)
        Me.GrigliaValoreComponenti.TabIndex = 267
        Me.GrigliaValoreComponenti.TabStop = False
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(5, 108)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1255, 573)
        Me.TabControl1.TabIndex = 302
        Me.TabControl1.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1247, 545)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "DBP - Distinta Base Produzione"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1247, 545)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "DBV - Distinta Base Valorizzazione"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Tempo
        '
        Me.Tempo.ForeColor = System.Drawing.Color.Gray
        Me.Tempo.Location = New System.Drawing.Point(1014, 109)
        Me.Tempo.Name = "Tempo"
        Me.Tempo.Size = New System.Drawing.Size(242, 15)
        Me.Tempo.TabIndex = 300
        Me.Tempo.Text = "..."
        Me.Tempo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TimerProgressBarEsportazione
        '
        Me.TimerProgressBarEsportazione.Interval = 1000
        '
        'F_ATDettaglioDistinta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1264, 686)
        Me.Controls.Add(Me.Tempo)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ProgressBarMenu)
        Me.Controls.Add(Me.LabelMenuTitolo)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.GroupBoxTotale)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBoxDatiArticolo)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "F_ATDettaglioDistinta"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dettaglio Distinta"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBoxTotale.ResumeLayout(False)
        Me.GroupBoxTotale.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.GrigliaComponenti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxDatiArticolo.ResumeLayout(False)
        Me.GroupBoxDatiArticolo.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.GrigliaValoreComponenti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ProgressBarMenu As System.Windows.Forms.ProgressBar
    Friend WithEvents LabelMenuTitolo As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents Chiudi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Esporta As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBoxTotale As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CodiceArticolo As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabelDescrizioneArticolo As System.Windows.Forms.Label
    Friend WithEvents TrovaArticolo As System.Windows.Forms.Button
    Friend WithEvents IndiceArticolo As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ResetCampi As System.Windows.Forms.Button
    Friend WithEvents GrigliaComponenti As System.Windows.Forms.DataGridView
    Friend WithEvents Elabora As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBoxDatiArticolo As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents QuantitaArticolo As System.Windows.Forms.TextBox
    Friend WithEvents IndiceDisponibilitaComponenteSelezionato As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents IndiceValoreComponenteSelezionato As System.Windows.Forms.TextBox
    Friend WithEvents GrigliaValoreComponenti As System.Windows.Forms.DataGridView
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Tempo As System.Windows.Forms.Label
    Friend WithEvents EsportaDBP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EsportaDBV As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents TimerProgressBarEsportazione As System.Windows.Forms.Timer
    Friend WithEvents Ricerca As System.Windows.Forms.Button
End Class
