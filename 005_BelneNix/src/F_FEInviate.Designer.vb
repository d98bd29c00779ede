Partial Class F_FEInviate
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_FEInviate))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ProgressBarMenu = New System.Windows.Forms.ProgressBar()
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip()
        Me.Chiudi = New System.Windows.Forms.ToolStripMenuItem()
        Me.EsportaInZip = New System.Windows.Forms.ToolStripMenuItem()
        Me.ManutenzioneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResetCacheFEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResetCSSDiVisualizzazioneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LabelMenuTitolo = New System.Windows.Forms.Label()
        Me.LanvaNix_Hub1 = New BelneNix.com.welretec.LanvaNix_Hub()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ImmagineInviaEmail = New System.Windows.Forms.PictureBox()
        Me.SelezionaTutte = New System.Windows.Forms.Button()
        Me.DeselezionaTutte = New System.Windows.Forms.Button()
        Me.ImmagineXML = New System.Windows.Forms.PictureBox()
        Me.ImmagineVuota = New System.Windows.Forms.PictureBox()
        Me.GrigliaTemp = New System.Windows.Forms.DataGridView()
        Me.Griglia = New System.Windows.Forms.DataGridView()
        Me.TimerProgressBarEsportazione = New System.Windows.Forms.Timer(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.InformazioneEsportazione = New System.Windows.Forms.PictureBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.DelimitatorePuntoeVirgola = New System.Windows.Forms.RadioButton()
        Me.DelimitatoreTab = New System.Windows.Forms.RadioButton()
        Me.Esporta = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DataFattura = New System.Windows.Forms.RadioButton()
        Me.DataInvio = New System.Windows.Forms.RadioButton()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.LabelAl = New System.Windows.Forms.Label()
        Me.LabelDal = New System.Windows.Forms.Label()
        Me.ResetDalAl = New System.Windows.Forms.Button()
        Me.Mese = New System.Windows.Forms.ComboBox()
        Me.Dal = New System.Windows.Forms.TextBox()
        Me.Anno = New System.Windows.Forms.ComboBox()
        Me.MeseCorrente = New System.Windows.Forms.Button()
        Me.Al = New System.Windows.Forms.TextBox()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.LabelNumeroDocumenti = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TuttiEsiti = New System.Windows.Forms.CheckBox()
        Me.DecorrenzaTermini = New System.Windows.Forms.CheckBox()
        Me.MancataConsegna = New System.Windows.Forms.CheckBox()
        Me.Consegnata = New System.Windows.Forms.CheckBox()
        Me.InAttesaDiEsito = New System.Windows.Forms.CheckBox()
        Me.Accettata = New System.Windows.Forms.CheckBox()
        Me.Scartata = New System.Windows.Forms.CheckBox()
        Me.InfoEsiti = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Formato = New System.Windows.Forms.ComboBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.CercaNumeroDoc = New System.Windows.Forms.Button()
        Me.LabelNumeroSerie = New System.Windows.Forms.Label()
        Me.NumeroSerie = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.EsportaFileEsito = New System.Windows.Forms.CheckBox()
        Me.EsportaFatturaFirmata = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TimerDownloadDati = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.VersioneOriginale = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.EsportaExcel = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.ImmagineInviaEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmagineXML, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmagineVuota, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrigliaTemp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        CType(Me.InformazioneEsportazione, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.InfoEsiti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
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
        Me.ProgressBarMenu.TabIndex = 304
        '
        'MenuStrip2
        '
        Me.MenuStrip2.AutoSize = False
        Me.MenuStrip2.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MenuStrip2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.MenuStrip2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Chiudi, Me.EsportaExcel, Me.EsportaInZip, Me.ManutenzioneToolStripMenuItem})
        Me.MenuStrip2.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Size = New System.Drawing.Size(1264, 50)
        Me.MenuStrip2.TabIndex = 303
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
        'EsportaInZip
        '
        Me.EsportaInZip.AutoSize = False
        Me.EsportaInZip.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EsportaInZip.ForeColor = System.Drawing.Color.Black
        Me.EsportaInZip.Image = CType(resources.GetObject("EsportaInZip.Image"), System.Drawing.Image)
        Me.EsportaInZip.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.EsportaInZip.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.EsportaInZip.Name = "EsportaInZip"
        Me.EsportaInZip.Size = New System.Drawing.Size(100, 50)
        Me.EsportaInZip.Text = "Esporta"
        Me.EsportaInZip.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.EsportaInZip.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ManutenzioneToolStripMenuItem
        '
        Me.ManutenzioneToolStripMenuItem.AutoSize = False
        Me.ManutenzioneToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ResetCacheFEToolStripMenuItem, Me.ResetCSSDiVisualizzazioneToolStripMenuItem})
        Me.ManutenzioneToolStripMenuItem.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ManutenzioneToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.ManutenzioneToolStripMenuItem.Image = CType(resources.GetObject("ManutenzioneToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ManutenzioneToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ManutenzioneToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ManutenzioneToolStripMenuItem.Name = "ManutenzioneToolStripMenuItem"
        Me.ManutenzioneToolStripMenuItem.Size = New System.Drawing.Size(100, 50)
        Me.ManutenzioneToolStripMenuItem.Text = "Manutenzione"
        Me.ManutenzioneToolStripMenuItem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ManutenzioneToolStripMenuItem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ResetCacheFEToolStripMenuItem
        '
        Me.ResetCacheFEToolStripMenuItem.Name = "ResetCacheFEToolStripMenuItem"
        Me.ResetCacheFEToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.ResetCacheFEToolStripMenuItem.Text = "Reset Cache FE"
        '
        'ResetCSSDiVisualizzazioneToolStripMenuItem
        '
        Me.ResetCSSDiVisualizzazioneToolStripMenuItem.Name = "ResetCSSDiVisualizzazioneToolStripMenuItem"
        Me.ResetCSSDiVisualizzazioneToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.ResetCSSDiVisualizzazioneToolStripMenuItem.Text = "Reset CSS di Visualizzazione"
        '
        'LabelMenuTitolo
        '
        Me.LabelMenuTitolo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelMenuTitolo.AutoSize = True
        Me.LabelMenuTitolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.LabelMenuTitolo.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMenuTitolo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LabelMenuTitolo.Location = New System.Drawing.Point(945, 3)
        Me.LabelMenuTitolo.Name = "LabelMenuTitolo"
        Me.LabelMenuTitolo.Size = New System.Drawing.Size(256, 43)
        Me.LabelMenuTitolo.TabIndex = 305
        Me.LabelMenuTitolo.Text = "» FE inviate ..."
        '
        'LanvaNix_Hub1
        '
        Me.LanvaNix_Hub1.Credentials = Nothing
        Me.LanvaNix_Hub1.Url = "https://testfe.welretec.com/lanvanix_hub.asmx"
        Me.LanvaNix_Hub1.UseDefaultCredentials = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.ImmagineInviaEmail)
        Me.GroupBox1.Controls.Add(Me.SelezionaTutte)
        Me.GroupBox1.Controls.Add(Me.DeselezionaTutte)
        Me.GroupBox1.Controls.Add(Me.ImmagineXML)
        Me.GroupBox1.Controls.Add(Me.ImmagineVuota)
        Me.GroupBox1.Controls.Add(Me.GrigliaTemp)
        Me.GroupBox1.Controls.Add(Me.Griglia)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox1.Location = New System.Drawing.Point(174, 54)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1085, 627)
        Me.GroupBox1.TabIndex = 307
        Me.GroupBox1.TabStop = False
        '
        'ImmagineInviaEmail
        '
        Me.ImmagineInviaEmail.Image = CType(resources.GetObject("ImmagineInviaEmail.Image"), System.Drawing.Image)
        Me.ImmagineInviaEmail.Location = New System.Drawing.Point(890, 63)
        Me.ImmagineInviaEmail.Name = "ImmagineInviaEmail"
        Me.ImmagineInviaEmail.Size = New System.Drawing.Size(26, 13)
        Me.ImmagineInviaEmail.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineInviaEmail.TabIndex = 293
        Me.ImmagineInviaEmail.TabStop = False
        Me.ImmagineInviaEmail.Visible = False
        '
        'SelezionaTutte
        '
        Me.SelezionaTutte.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SelezionaTutte.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelezionaTutte.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelezionaTutte.ForeColor = System.Drawing.Color.Black
        Me.SelezionaTutte.Image = CType(resources.GetObject("SelezionaTutte.Image"), System.Drawing.Image)
        Me.SelezionaTutte.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SelezionaTutte.Location = New System.Drawing.Point(1022, 9)
        Me.SelezionaTutte.Name = "SelezionaTutte"
        Me.SelezionaTutte.Size = New System.Drawing.Size(21, 21)
        Me.SelezionaTutte.TabIndex = 291
        Me.SelezionaTutte.TabStop = False
        Me.SelezionaTutte.UseVisualStyleBackColor = True
        '
        'DeselezionaTutte
        '
        Me.DeselezionaTutte.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DeselezionaTutte.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DeselezionaTutte.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeselezionaTutte.ForeColor = System.Drawing.Color.Black
        Me.DeselezionaTutte.Image = CType(resources.GetObject("DeselezionaTutte.Image"), System.Drawing.Image)
        Me.DeselezionaTutte.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.DeselezionaTutte.Location = New System.Drawing.Point(1042, 9)
        Me.DeselezionaTutte.Name = "DeselezionaTutte"
        Me.DeselezionaTutte.Size = New System.Drawing.Size(21, 21)
        Me.DeselezionaTutte.TabIndex = 292
        Me.DeselezionaTutte.TabStop = False
        Me.DeselezionaTutte.UseVisualStyleBackColor = True
        '
        'ImmagineXML
        '
        Me.ImmagineXML.Image = CType(resources.GetObject("ImmagineXML.Image"), System.Drawing.Image)
        Me.ImmagineXML.Location = New System.Drawing.Point(966, 77)
        Me.ImmagineXML.Name = "ImmagineXML"
        Me.ImmagineXML.Size = New System.Drawing.Size(14, 18)
        Me.ImmagineXML.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineXML.TabIndex = 290
        Me.ImmagineXML.TabStop = False
        Me.ImmagineXML.Visible = False
        '
        'ImmagineVuota
        '
        Me.ImmagineVuota.Image = CType(resources.GetObject("ImmagineVuota.Image"), System.Drawing.Image)
        Me.ImmagineVuota.Location = New System.Drawing.Point(992, 77)
        Me.ImmagineVuota.Name = "ImmagineVuota"
        Me.ImmagineVuota.Size = New System.Drawing.Size(20, 20)
        Me.ImmagineVuota.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineVuota.TabIndex = 289
        Me.ImmagineVuota.TabStop = False
        Me.ImmagineVuota.Visible = False
        '
        'GrigliaTemp
        '
        Me.GrigliaTemp.AllowUserToAddRows = False
        Me.GrigliaTemp.AllowUserToDeleteRows = False
        Me.GrigliaTemp.AllowUserToResizeRows = False
        Me.GrigliaTemp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GrigliaTemp.BackgroundColor = System.Drawing.Color.White
        Me.GrigliaTemp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GrigliaTemp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrigliaTemp.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaTemp.GridColor = System.Drawing.Color.Gainsboro
        Me.GrigliaTemp.Location = New System.Drawing.Point(27, 407)
        Me.GrigliaTemp.Name = "GrigliaTemp"
        Me.GrigliaTemp.RowHeadersVisible = False
        Me.GrigliaTemp.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaTemp.Size = New System.Drawing.Size(1036, 199)
        Me.GrigliaTemp.TabIndex = 148
        Me.GrigliaTemp.TabStop = False
        Me.GrigliaTemp.Visible = False
        '
        'Griglia
        '
        Me.Griglia.AllowUserToAddRows = False
        Me.Griglia.AllowUserToDeleteRows = False
        Me.Griglia.AllowUserToResizeColumns = False
        Me.Griglia.AllowUserToResizeRows = False
        Me.Griglia.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Griglia.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Griglia.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Griglia.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Griglia.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Griglia.DefaultCellStyle = DataGridViewCellStyle2
        Me.Griglia.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Griglia.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Griglia.Location = New System.Drawing.Point(2, 9)
        Me.Griglia.MultiSelect = False
        Me.Griglia.Name = "Griglia"
        Me.Griglia.RowHeadersVisible = False
        Me.Griglia.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Griglia.Size = New System.Drawing.Size(1081, 615)
        Me.Griglia.TabIndex = 158
        Me.Griglia.TabStop = False
        '
        'TimerProgressBarEsportazione
        '
        Me.TimerProgressBarEsportazione.Interval = 1000
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.InformazioneEsportazione)
        Me.GroupBox8.Controls.Add(Me.Label30)
        Me.GroupBox8.Controls.Add(Me.Label29)
        Me.GroupBox8.Controls.Add(Me.DelimitatorePuntoeVirgola)
        Me.GroupBox8.Controls.Add(Me.DelimitatoreTab)
        Me.GroupBox8.Controls.Add(Me.Esporta)
        Me.GroupBox8.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.ForeColor = System.Drawing.Color.Gray
        Me.GroupBox8.Location = New System.Drawing.Point(62, 708)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(389, 47)
        Me.GroupBox8.TabIndex = 308
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Visible = False
        '
        'InformazioneEsportazione
        '
        Me.InformazioneEsportazione.BackColor = System.Drawing.SystemColors.Control
        Me.InformazioneEsportazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.InformazioneEsportazione.Image = CType(resources.GetObject("InformazioneEsportazione.Image"), System.Drawing.Image)
        Me.InformazioneEsportazione.Location = New System.Drawing.Point(367, 12)
        Me.InformazioneEsportazione.Name = "InformazioneEsportazione"
        Me.InformazioneEsportazione.Size = New System.Drawing.Size(18, 18)
        Me.InformazioneEsportazione.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.InformazioneEsportazione.TabIndex = 207
        Me.InformazioneEsportazione.TabStop = False
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label30.Location = New System.Drawing.Point(2, 14)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(80, 13)
        Me.Label30.TabIndex = 206
        Me.Label30.Text = "Delimitatore:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.SystemColors.Control
        Me.Label29.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label29.Location = New System.Drawing.Point(123, 14)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(10, 15)
        Me.Label29.TabIndex = 205
        Me.Label29.Text = "/"
        '
        'DelimitatorePuntoeVirgola
        '
        Me.DelimitatorePuntoeVirgola.AutoSize = True
        Me.DelimitatorePuntoeVirgola.BackColor = System.Drawing.SystemColors.Control
        Me.DelimitatorePuntoeVirgola.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DelimitatorePuntoeVirgola.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DelimitatorePuntoeVirgola.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.DelimitatorePuntoeVirgola.Location = New System.Drawing.Point(138, 13)
        Me.DelimitatorePuntoeVirgola.Name = "DelimitatorePuntoeVirgola"
        Me.DelimitatorePuntoeVirgola.Size = New System.Drawing.Size(98, 18)
        Me.DelimitatorePuntoeVirgola.TabIndex = 169
        Me.DelimitatorePuntoeVirgola.Text = "Punto e Virgola"
        Me.DelimitatorePuntoeVirgola.UseVisualStyleBackColor = False
        '
        'DelimitatoreTab
        '
        Me.DelimitatoreTab.AutoSize = True
        Me.DelimitatoreTab.BackColor = System.Drawing.SystemColors.Control
        Me.DelimitatoreTab.Checked = True
        Me.DelimitatoreTab.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DelimitatoreTab.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DelimitatoreTab.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.DelimitatoreTab.Location = New System.Drawing.Point(83, 13)
        Me.DelimitatoreTab.Name = "DelimitatoreTab"
        Me.DelimitatoreTab.Size = New System.Drawing.Size(42, 18)
        Me.DelimitatoreTab.TabIndex = 168
        Me.DelimitatoreTab.TabStop = True
        Me.DelimitatoreTab.Text = "Tab"
        Me.DelimitatoreTab.UseVisualStyleBackColor = False
        '
        'Esporta
        '
        Me.Esporta.BackColor = System.Drawing.SystemColors.Control
        Me.Esporta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Esporta.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Esporta.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Esporta.Image = CType(resources.GetObject("Esporta.Image"), System.Drawing.Image)
        Me.Esporta.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Esporta.Location = New System.Drawing.Point(240, 9)
        Me.Esporta.Name = "Esporta"
        Me.Esporta.Size = New System.Drawing.Size(126, 24)
        Me.Esporta.TabIndex = 166
        Me.Esporta.TabStop = False
        Me.Esporta.Text = "Esporta in "".txt"""
        Me.Esporta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Esporta.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.DataFattura)
        Me.GroupBox2.Controls.Add(Me.DataInvio)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.LabelAl)
        Me.GroupBox2.Controls.Add(Me.LabelDal)
        Me.GroupBox2.Controls.Add(Me.ResetDalAl)
        Me.GroupBox2.Controls.Add(Me.Mese)
        Me.GroupBox2.Controls.Add(Me.Dal)
        Me.GroupBox2.Controls.Add(Me.Anno)
        Me.GroupBox2.Controls.Add(Me.MeseCorrente)
        Me.GroupBox2.Controls.Add(Me.Al)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(4, 54)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(167, 141)
        Me.GroupBox2.TabIndex = 267
        Me.GroupBox2.TabStop = False
        '
        'DataFattura
        '
        Me.DataFattura.AutoSize = True
        Me.DataFattura.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DataFattura.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataFattura.ForeColor = System.Drawing.Color.Black
        Me.DataFattura.Location = New System.Drawing.Point(5, 118)
        Me.DataFattura.Name = "DataFattura"
        Me.DataFattura.Size = New System.Drawing.Size(88, 19)
        Me.DataFattura.TabIndex = 553
        Me.DataFattura.Text = "Data fattura"
        Me.DataFattura.UseVisualStyleBackColor = True
        '
        'DataInvio
        '
        Me.DataInvio.AutoSize = True
        Me.DataInvio.Checked = True
        Me.DataInvio.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DataInvio.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataInvio.ForeColor = System.Drawing.Color.Black
        Me.DataInvio.Location = New System.Drawing.Point(5, 101)
        Me.DataInvio.Name = "DataInvio"
        Me.DataInvio.Size = New System.Drawing.Size(80, 19)
        Me.DataInvio.TabIndex = 552
        Me.DataInvio.TabStop = True
        Me.DataInvio.Text = "Data invio"
        Me.DataInvio.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Gray
        Me.Label11.Location = New System.Drawing.Point(2, 9)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(163, 16)
        Me.Label11.TabIndex = 550
        Me.Label11.Text = "Periodo"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelAl
        '
        Me.LabelAl.BackColor = System.Drawing.Color.White
        Me.LabelAl.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelAl.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAl.ForeColor = System.Drawing.Color.Silver
        Me.LabelAl.Location = New System.Drawing.Point(85, 28)
        Me.LabelAl.Name = "LabelAl"
        Me.LabelAl.Size = New System.Drawing.Size(77, 18)
        Me.LabelAl.TabIndex = 549
        Me.LabelAl.Text = "Al ..."
        Me.LabelAl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelDal
        '
        Me.LabelDal.BackColor = System.Drawing.Color.White
        Me.LabelDal.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelDal.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDal.ForeColor = System.Drawing.Color.Silver
        Me.LabelDal.Location = New System.Drawing.Point(3, 28)
        Me.LabelDal.Name = "LabelDal"
        Me.LabelDal.Size = New System.Drawing.Size(78, 18)
        Me.LabelDal.TabIndex = 548
        Me.LabelDal.Text = "Dal ..."
        Me.LabelDal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ResetDalAl
        '
        Me.ResetDalAl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ResetDalAl.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetDalAl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ResetDalAl.Image = CType(resources.GetObject("ResetDalAl.Image"), System.Drawing.Image)
        Me.ResetDalAl.Location = New System.Drawing.Point(141, 73)
        Me.ResetDalAl.Name = "ResetDalAl"
        Me.ResetDalAl.Size = New System.Drawing.Size(25, 25)
        Me.ResetDalAl.TabIndex = 174
        Me.ResetDalAl.TabStop = False
        Me.ResetDalAl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ResetDalAl.UseVisualStyleBackColor = True
        '
        'Mese
        '
        Me.Mese.BackColor = System.Drawing.Color.White
        Me.Mese.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Mese.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Mese.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mese.FormattingEnabled = True
        Me.Mese.IntegralHeight = False
        Me.Mese.Items.AddRange(New Object() {"", "Gennaio", "Febbraio", "Marzo", "Aprile", "Maggio", "Giugno", "Luglio", "Agosto", "Settembre", "Ottobre", "Novembre", "Dicembre"})
        Me.Mese.Location = New System.Drawing.Point(2, 50)
        Me.Mese.Name = "Mese"
        Me.Mese.Size = New System.Drawing.Size(163, 23)
        Me.Mese.TabIndex = 173
        Me.Mese.TabStop = False
        '
        'Dal
        '
        Me.Dal.BackColor = System.Drawing.Color.White
        Me.Dal.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dal.Location = New System.Drawing.Point(2, 26)
        Me.Dal.Multiline = True
        Me.Dal.Name = "Dal"
        Me.Dal.Size = New System.Drawing.Size(81, 23)
        Me.Dal.TabIndex = 547
        Me.Dal.TabStop = False
        Me.Dal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Anno
        '
        Me.Anno.BackColor = System.Drawing.Color.White
        Me.Anno.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Anno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Anno.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Anno.FormattingEnabled = True
        Me.Anno.IntegralHeight = False
        Me.Anno.Location = New System.Drawing.Point(2, 74)
        Me.Anno.Name = "Anno"
        Me.Anno.Size = New System.Drawing.Size(78, 23)
        Me.Anno.TabIndex = 2
        Me.Anno.TabStop = False
        '
        'MeseCorrente
        '
        Me.MeseCorrente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MeseCorrente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MeseCorrente.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.MeseCorrente.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MeseCorrente.Location = New System.Drawing.Point(80, 73)
        Me.MeseCorrente.Name = "MeseCorrente"
        Me.MeseCorrente.Size = New System.Drawing.Size(62, 25)
        Me.MeseCorrente.TabIndex = 173
        Me.MeseCorrente.TabStop = False
        Me.MeseCorrente.Text = "Mese"
        Me.MeseCorrente.UseVisualStyleBackColor = True
        '
        'Al
        '
        Me.Al.BackColor = System.Drawing.Color.White
        Me.Al.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Al.Location = New System.Drawing.Point(84, 26)
        Me.Al.Multiline = True
        Me.Al.Name = "Al"
        Me.Al.Size = New System.Drawing.Size(81, 23)
        Me.Al.TabIndex = 1
        Me.Al.TabStop = False
        Me.Al.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LabelNumeroDocumenti
        '
        Me.LabelNumeroDocumenti.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelNumeroDocumenti.BackColor = System.Drawing.Color.White
        Me.LabelNumeroDocumenti.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumeroDocumenti.ForeColor = System.Drawing.Color.Gray
        Me.LabelNumeroDocumenti.Location = New System.Drawing.Point(7, 170)
        Me.LabelNumeroDocumenti.Name = "LabelNumeroDocumenti"
        Me.LabelNumeroDocumenti.Size = New System.Drawing.Size(155, 15)
        Me.LabelNumeroDocumenti.TabIndex = 180
        Me.LabelNumeroDocumenti.Text = "Numero documenti"
        Me.LabelNumeroDocumenti.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Panel1)
        Me.GroupBox4.Controls.Add(Me.DecorrenzaTermini)
        Me.GroupBox4.Controls.Add(Me.MancataConsegna)
        Me.GroupBox4.Controls.Add(Me.Consegnata)
        Me.GroupBox4.Controls.Add(Me.InAttesaDiEsito)
        Me.GroupBox4.Controls.Add(Me.Accettata)
        Me.GroupBox4.Controls.Add(Me.Scartata)
        Me.GroupBox4.Controls.Add(Me.InfoEsiti)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox4.Location = New System.Drawing.Point(4, 239)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(167, 158)
        Me.GroupBox4.TabIndex = 311
        Me.GroupBox4.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel1.Controls.Add(Me.TuttiEsiti)
        Me.Panel1.Location = New System.Drawing.Point(3, 130)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(157, 23)
        Me.Panel1.TabIndex = 560
        '
        'TuttiEsiti
        '
        Me.TuttiEsiti.AutoSize = True
        Me.TuttiEsiti.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TuttiEsiti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TuttiEsiti.ForeColor = System.Drawing.Color.Gray
        Me.TuttiEsiti.Location = New System.Drawing.Point(4, 3)
        Me.TuttiEsiti.Name = "TuttiEsiti"
        Me.TuttiEsiti.Size = New System.Drawing.Size(50, 19)
        Me.TuttiEsiti.TabIndex = 560
        Me.TuttiEsiti.TabStop = False
        Me.TuttiEsiti.Text = "Tutti"
        Me.TuttiEsiti.UseVisualStyleBackColor = False
        '
        'DecorrenzaTermini
        '
        Me.DecorrenzaTermini.AutoSize = True
        Me.DecorrenzaTermini.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DecorrenzaTermini.ForeColor = System.Drawing.Color.Gray
        Me.DecorrenzaTermini.Location = New System.Drawing.Point(6, 112)
        Me.DecorrenzaTermini.Name = "DecorrenzaTermini"
        Me.DecorrenzaTermini.Size = New System.Drawing.Size(137, 19)
        Me.DecorrenzaTermini.TabIndex = 559
        Me.DecorrenzaTermini.TabStop = False
        Me.DecorrenzaTermini.Text = "Decorrenza Termini"
        Me.DecorrenzaTermini.UseVisualStyleBackColor = True
        '
        'MancataConsegna
        '
        Me.MancataConsegna.AutoSize = True
        Me.MancataConsegna.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MancataConsegna.ForeColor = System.Drawing.Color.Gray
        Me.MancataConsegna.Location = New System.Drawing.Point(6, 95)
        Me.MancataConsegna.Name = "MancataConsegna"
        Me.MancataConsegna.Size = New System.Drawing.Size(135, 19)
        Me.MancataConsegna.TabIndex = 558
        Me.MancataConsegna.TabStop = False
        Me.MancataConsegna.Text = "Mancata Consegna"
        Me.MancataConsegna.UseVisualStyleBackColor = True
        '
        'Consegnata
        '
        Me.Consegnata.AutoSize = True
        Me.Consegnata.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Consegnata.ForeColor = System.Drawing.Color.Gray
        Me.Consegnata.Location = New System.Drawing.Point(6, 61)
        Me.Consegnata.Name = "Consegnata"
        Me.Consegnata.Size = New System.Drawing.Size(94, 19)
        Me.Consegnata.TabIndex = 557
        Me.Consegnata.TabStop = False
        Me.Consegnata.Text = "Consegnata"
        Me.Consegnata.UseVisualStyleBackColor = True
        '
        'InAttesaDiEsito
        '
        Me.InAttesaDiEsito.AutoSize = True
        Me.InAttesaDiEsito.Cursor = System.Windows.Forms.Cursors.Hand
        Me.InAttesaDiEsito.ForeColor = System.Drawing.Color.Gray
        Me.InAttesaDiEsito.Location = New System.Drawing.Point(6, 27)
        Me.InAttesaDiEsito.Name = "InAttesaDiEsito"
        Me.InAttesaDiEsito.Size = New System.Drawing.Size(120, 19)
        Me.InAttesaDiEsito.TabIndex = 556
        Me.InAttesaDiEsito.TabStop = False
        Me.InAttesaDiEsito.Text = "In Attesa di Esito"
        Me.InAttesaDiEsito.UseVisualStyleBackColor = True
        '
        'Accettata
        '
        Me.Accettata.AutoSize = True
        Me.Accettata.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Accettata.ForeColor = System.Drawing.Color.Gray
        Me.Accettata.Location = New System.Drawing.Point(6, 44)
        Me.Accettata.Name = "Accettata"
        Me.Accettata.Size = New System.Drawing.Size(81, 19)
        Me.Accettata.TabIndex = 555
        Me.Accettata.TabStop = False
        Me.Accettata.Text = "Accettata"
        Me.Accettata.UseVisualStyleBackColor = True
        '
        'Scartata
        '
        Me.Scartata.AutoSize = True
        Me.Scartata.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Scartata.ForeColor = System.Drawing.Color.Gray
        Me.Scartata.Location = New System.Drawing.Point(6, 78)
        Me.Scartata.Name = "Scartata"
        Me.Scartata.Size = New System.Drawing.Size(75, 19)
        Me.Scartata.TabIndex = 554
        Me.Scartata.TabStop = False
        Me.Scartata.Text = "Scartata"
        Me.Scartata.UseVisualStyleBackColor = True
        '
        'InfoEsiti
        '
        Me.InfoEsiti.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.InfoEsiti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.InfoEsiti.Image = CType(resources.GetObject("InfoEsiti.Image"), System.Drawing.Image)
        Me.InfoEsiti.Location = New System.Drawing.Point(150, 10)
        Me.InfoEsiti.Name = "InfoEsiti"
        Me.InfoEsiti.Size = New System.Drawing.Size(14, 14)
        Me.InfoEsiti.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.InfoEsiti.TabIndex = 553
        Me.InfoEsiti.TabStop = False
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
        Me.Label1.Size = New System.Drawing.Size(163, 16)
        Me.Label1.TabIndex = 551
        Me.Label1.Text = "Esiti Invio"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label3)
        Me.GroupBox6.Controls.Add(Me.Formato)
        Me.GroupBox6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox6.Location = New System.Drawing.Point(4, 392)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(167, 52)
        Me.GroupBox6.TabIndex = 313
        Me.GroupBox6.TabStop = False
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Location = New System.Drawing.Point(2, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(163, 16)
        Me.Label3.TabIndex = 551
        Me.Label3.Text = "Formato"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Formato
        '
        Me.Formato.BackColor = System.Drawing.Color.White
        Me.Formato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Formato.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Formato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Formato.FormattingEnabled = True
        Me.Formato.IntegralHeight = False
        Me.Formato.Items.AddRange(New Object() {"", "FPR12", "FPA12", "SDI11", "FSM10"})
        Me.Formato.Location = New System.Drawing.Point(2, 26)
        Me.Formato.Name = "Formato"
        Me.Formato.Size = New System.Drawing.Size(163, 23)
        Me.Formato.TabIndex = 296
        Me.Formato.TabStop = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.CercaNumeroDoc)
        Me.GroupBox7.Controls.Add(Me.LabelNumeroSerie)
        Me.GroupBox7.Controls.Add(Me.NumeroSerie)
        Me.GroupBox7.Controls.Add(Me.Label4)
        Me.GroupBox7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox7.Location = New System.Drawing.Point(4, 191)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(167, 52)
        Me.GroupBox7.TabIndex = 314
        Me.GroupBox7.TabStop = False
        '
        'CercaNumeroDoc
        '
        Me.CercaNumeroDoc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CercaNumeroDoc.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CercaNumeroDoc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CercaNumeroDoc.Image = CType(resources.GetObject("CercaNumeroDoc.Image"), System.Drawing.Image)
        Me.CercaNumeroDoc.Location = New System.Drawing.Point(141, 25)
        Me.CercaNumeroDoc.Name = "CercaNumeroDoc"
        Me.CercaNumeroDoc.Size = New System.Drawing.Size(25, 25)
        Me.CercaNumeroDoc.TabIndex = 555
        Me.CercaNumeroDoc.TabStop = False
        Me.CercaNumeroDoc.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CercaNumeroDoc.UseVisualStyleBackColor = True
        '
        'LabelNumeroSerie
        '
        Me.LabelNumeroSerie.BackColor = System.Drawing.Color.White
        Me.LabelNumeroSerie.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelNumeroSerie.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumeroSerie.ForeColor = System.Drawing.Color.Silver
        Me.LabelNumeroSerie.Location = New System.Drawing.Point(3, 28)
        Me.LabelNumeroSerie.Name = "LabelNumeroSerie"
        Me.LabelNumeroSerie.Size = New System.Drawing.Size(136, 18)
        Me.LabelNumeroSerie.TabIndex = 553
        Me.LabelNumeroSerie.Text = "Numero / serie ..."
        Me.LabelNumeroSerie.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NumeroSerie
        '
        Me.NumeroSerie.BackColor = System.Drawing.Color.White
        Me.NumeroSerie.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumeroSerie.Location = New System.Drawing.Point(2, 26)
        Me.NumeroSerie.Multiline = True
        Me.NumeroSerie.Name = "NumeroSerie"
        Me.NumeroSerie.Size = New System.Drawing.Size(139, 23)
        Me.NumeroSerie.TabIndex = 552
        Me.NumeroSerie.TabStop = False
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Gray
        Me.Label4.Location = New System.Drawing.Point(2, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(163, 16)
        Me.Label4.TabIndex = 551
        Me.Label4.Text = "N° / Serie"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox9
        '
        Me.GroupBox9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox9.Controls.Add(Me.EsportaFileEsito)
        Me.GroupBox9.Controls.Add(Me.LabelNumeroDocumenti)
        Me.GroupBox9.Controls.Add(Me.EsportaFatturaFirmata)
        Me.GroupBox9.Controls.Add(Me.Label5)
        Me.GroupBox9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox9.Location = New System.Drawing.Point(4, 489)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(167, 192)
        Me.GroupBox9.TabIndex = 321
        Me.GroupBox9.TabStop = False
        '
        'EsportaFileEsito
        '
        Me.EsportaFileEsito.AutoSize = True
        Me.EsportaFileEsito.Cursor = System.Windows.Forms.Cursors.Hand
        Me.EsportaFileEsito.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EsportaFileEsito.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.EsportaFileEsito.Location = New System.Drawing.Point(6, 51)
        Me.EsportaFileEsito.Name = "EsportaFileEsito"
        Me.EsportaFileEsito.Size = New System.Drawing.Size(76, 19)
        Me.EsportaFileEsito.TabIndex = 555
        Me.EsportaFileEsito.TabStop = False
        Me.EsportaFileEsito.Text = "File esito"
        Me.EsportaFileEsito.UseVisualStyleBackColor = True
        '
        'EsportaFatturaFirmata
        '
        Me.EsportaFatturaFirmata.AutoSize = True
        Me.EsportaFatturaFirmata.Cursor = System.Windows.Forms.Cursors.Hand
        Me.EsportaFatturaFirmata.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EsportaFatturaFirmata.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.EsportaFatturaFirmata.Location = New System.Drawing.Point(6, 31)
        Me.EsportaFatturaFirmata.Name = "EsportaFatturaFirmata"
        Me.EsportaFatturaFirmata.Size = New System.Drawing.Size(141, 19)
        Me.EsportaFatturaFirmata.TabIndex = 554
        Me.EsportaFatturaFirmata.TabStop = False
        Me.EsportaFatturaFirmata.Text = "Fattura firmata (p7m)"
        Me.EsportaFatturaFirmata.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Gray
        Me.Label5.Location = New System.Drawing.Point(2, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(163, 16)
        Me.Label5.TabIndex = 551
        Me.Label5.Text = "Opzioni di Esportazione"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TimerDownloadDati
        '
        Me.TimerDownloadDati.Interval = 300
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.VersioneOriginale)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox3.Location = New System.Drawing.Point(4, 440)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(167, 53)
        Me.GroupBox3.TabIndex = 322
        Me.GroupBox3.TabStop = False
        '
        'VersioneOriginale
        '
        Me.VersioneOriginale.AutoSize = True
        Me.VersioneOriginale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.VersioneOriginale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VersioneOriginale.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.VersioneOriginale.Location = New System.Drawing.Point(5, 29)
        Me.VersioneOriginale.Name = "VersioneOriginale"
        Me.VersioneOriginale.Size = New System.Drawing.Size(160, 19)
        Me.VersioneOriginale.TabIndex = 554
        Me.VersioneOriginale.TabStop = False
        Me.VersioneOriginale.Text = "Versione Originale (AdE)"
        Me.VersioneOriginale.UseVisualStyleBackColor = True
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
        Me.Label6.Size = New System.Drawing.Size(163, 16)
        Me.Label6.TabIndex = 551
        Me.Label6.Text = "Opzioni di apertura"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'EsportaExcel
        '
        Me.EsportaExcel.AutoSize = False
        Me.EsportaExcel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EsportaExcel.ForeColor = System.Drawing.Color.Black
        Me.EsportaExcel.Image = CType(resources.GetObject("EsportaExcel.Image"), System.Drawing.Image)
        Me.EsportaExcel.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.EsportaExcel.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.EsportaExcel.Name = "EsportaExcel"
        Me.EsportaExcel.Size = New System.Drawing.Size(70, 50)
        Me.EsportaExcel.Text = "Esporta"
        Me.EsportaExcel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.EsportaExcel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'F_FEInviate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1264, 686)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.LabelMenuTitolo)
        Me.Controls.Add(Me.ProgressBarMenu)
        Me.Controls.Add(Me.MenuStrip2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox9)
        Me.MinimumSize = New System.Drawing.Size(1280, 725)
        Me.Name = "F_FEInviate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fatture Inviate"
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.ImmagineInviaEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmagineXML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmagineVuota, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrigliaTemp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        CType(Me.InformazioneEsportazione, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.InfoEsiti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
