Partial Class F_FERicevute
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla con l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_FERicevute))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.LabelMenuTitolo = New System.Windows.Forms.Label()
        Me.ProgressBarMenu = New System.Windows.Forms.ProgressBar()
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip()
        Me.Chiudi = New System.Windows.Forms.ToolStripMenuItem()
        Me.EsportaInZip = New System.Windows.Forms.ToolStripMenuItem()
        Me.EsportaInPDF = New System.Windows.Forms.ToolStripMenuItem()
        Me.ManutenzioneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResetCacheFEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResetCSSDiVisualizzazioneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FatturaPassivaPA1 = New BelneNix.com.welretec.testfppa.FatturaPassivaPA()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DataFattura = New System.Windows.Forms.RadioButton()
        Me.DataRicezione = New System.Windows.Forms.RadioButton()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.LabelAl = New System.Windows.Forms.Label()
        Me.LabelDal = New System.Windows.Forms.Label()
        Me.ResetDalAl = New System.Windows.Forms.Button()
        Me.Mese = New System.Windows.Forms.ComboBox()
        Me.Dal = New System.Windows.Forms.TextBox()
        Me.Anno = New System.Windows.Forms.ComboBox()
        Me.MeseCorrente = New System.Windows.Forms.Button()
        Me.Al = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.LabelNumeroDocumenti = New System.Windows.Forms.Label()
        Me.ImmagineXML = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GrigliaEsiti = New System.Windows.Forms.DataGridView()
        Me.GrigliaTemp2 = New System.Windows.Forms.DataGridView()
        Me.GrigliaTemp = New System.Windows.Forms.DataGridView()
        Me.ImpostaComeArchiviate = New System.Windows.Forms.Button()
        Me.ImpostaComeNuove = New System.Windows.Forms.Button()
        Me.SelezionaTutte2 = New System.Windows.Forms.Button()
        Me.DeselezionaTutte2 = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Griglia2 = New System.Windows.Forms.DataGridView()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.SelezionaTutte = New System.Windows.Forms.Button()
        Me.DeselezionaTutte = New System.Windows.Forms.Button()
        Me.Griglia = New System.Windows.Forms.DataGridView()
        Me.TimerProgressBarEsportazione = New System.Windows.Forms.Timer(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.InformazioneEsportazione = New System.Windows.Forms.PictureBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.DelimitatorePuntoeVirgola = New System.Windows.Forms.RadioButton()
        Me.DelimitatoreTab = New System.Windows.Forms.RadioButton()
        Me.Esporta = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.CercaMittenteDoc = New System.Windows.Forms.Button()
        Me.LabelMittente = New System.Windows.Forms.Label()
        Me.Mittente = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.EsportaFatturaFirmata = New System.Windows.Forms.CheckBox()
        Me.EsportaMetaDati = New System.Windows.Forms.CheckBox()
        Me.DataRicezioneInNomeFile = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.OmettiCodiceArticolo = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TimerDownloadDati = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.ImmagineXML, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.GrigliaEsiti, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrigliaTemp2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrigliaTemp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Griglia2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        CType(Me.InformazioneEsportazione, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.SuspendLayout()
        '
        'LabelMenuTitolo
        '
        Me.LabelMenuTitolo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelMenuTitolo.AutoSize = True
        Me.LabelMenuTitolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.LabelMenuTitolo.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMenuTitolo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LabelMenuTitolo.Location = New System.Drawing.Point(921, 3)
        Me.LabelMenuTitolo.Name = "LabelMenuTitolo"
        Me.LabelMenuTitolo.Size = New System.Drawing.Size(279, 43)
        Me.LabelMenuTitolo.TabIndex = 302
        Me.LabelMenuTitolo.Text = "» FE ricevute ..."
        '
        'ProgressBarMenu
        '
        Me.ProgressBarMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarMenu.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBarMenu.Location = New System.Drawing.Point(-6, 50)
        Me.ProgressBarMenu.Name = "ProgressBarMenu"
        Me.ProgressBarMenu.Size = New System.Drawing.Size(1276, 6)
        Me.ProgressBarMenu.TabIndex = 301
        '
        'MenuStrip2
        '
        Me.MenuStrip2.AutoSize = False
        Me.MenuStrip2.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MenuStrip2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.MenuStrip2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Chiudi, Me.EsportaInZip, Me.EsportaInPDF, Me.ManutenzioneToolStripMenuItem})
        Me.MenuStrip2.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Size = New System.Drawing.Size(1264, 50)
        Me.MenuStrip2.TabIndex = 300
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
        Me.EsportaInZip.Text = "Esporta XML"
        Me.EsportaInZip.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.EsportaInZip.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'EsportaInPDF
        '
        Me.EsportaInPDF.AutoSize = False
        Me.EsportaInPDF.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EsportaInPDF.ForeColor = System.Drawing.Color.Black
        Me.EsportaInPDF.Image = CType(resources.GetObject("EsportaInPDF.Image"), System.Drawing.Image)
        Me.EsportaInPDF.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.EsportaInPDF.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.EsportaInPDF.Name = "EsportaInPDF"
        Me.EsportaInPDF.Size = New System.Drawing.Size(100, 50)
        Me.EsportaInPDF.Text = "Esporta PDF"
        Me.EsportaInPDF.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.EsportaInPDF.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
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
        Me.ResetCSSDiVisualizzazioneToolStripMenuItem.Visible = False
        '
        'FatturaPassivaPA1
        '
        Me.FatturaPassivaPA1.Credentials = Nothing
        Me.FatturaPassivaPA1.Url = "https://testfppa.welretec.com/CustomerTest/FatturaPassivaPA.svc"
        Me.FatturaPassivaPA1.UseDefaultCredentials = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.DataFattura)
        Me.GroupBox2.Controls.Add(Me.DataRicezione)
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
        Me.GroupBox2.TabIndex = 311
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
        Me.DataFattura.TabIndex = 555
        Me.DataFattura.Text = "Data fattura"
        Me.DataFattura.UseVisualStyleBackColor = True
        '
        'DataRicezione
        '
        Me.DataRicezione.AutoSize = True
        Me.DataRicezione.Checked = True
        Me.DataRicezione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DataRicezione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataRicezione.ForeColor = System.Drawing.Color.Black
        Me.DataRicezione.Location = New System.Drawing.Point(5, 100)
        Me.DataRicezione.Name = "DataRicezione"
        Me.DataRicezione.Size = New System.Drawing.Size(106, 19)
        Me.DataRicezione.TabIndex = 554
        Me.DataRicezione.TabStop = True
        Me.DataRicezione.Text = "Data ricezione"
        Me.DataRicezione.UseVisualStyleBackColor = True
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
        Me.LabelAl.Size = New System.Drawing.Size(79, 18)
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
        Me.LabelDal.Size = New System.Drawing.Size(79, 18)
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
        Me.ResetDalAl.Location = New System.Drawing.Point(141, 74)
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
        Me.Mese.Location = New System.Drawing.Point(2, 51)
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
        Me.Anno.Location = New System.Drawing.Point(2, 75)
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
        Me.MeseCorrente.Location = New System.Drawing.Point(80, 74)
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
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.LabelNumeroDocumenti)
        Me.GroupBox3.Controls.Add(Me.ImmagineXML)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox3.Location = New System.Drawing.Point(4, 375)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(167, 306)
        Me.GroupBox3.TabIndex = 312
        Me.GroupBox3.TabStop = False
        '
        'LabelNumeroDocumenti
        '
        Me.LabelNumeroDocumenti.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelNumeroDocumenti.BackColor = System.Drawing.Color.White
        Me.LabelNumeroDocumenti.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumeroDocumenti.ForeColor = System.Drawing.Color.Gray
        Me.LabelNumeroDocumenti.Location = New System.Drawing.Point(6, 286)
        Me.LabelNumeroDocumenti.Name = "LabelNumeroDocumenti"
        Me.LabelNumeroDocumenti.Size = New System.Drawing.Size(155, 15)
        Me.LabelNumeroDocumenti.TabIndex = 180
        Me.LabelNumeroDocumenti.Text = "Numero documenti"
        Me.LabelNumeroDocumenti.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ImmagineXML
        '
        Me.ImmagineXML.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ImmagineXML.Image = CType(resources.GetObject("ImmagineXML.Image"), System.Drawing.Image)
        Me.ImmagineXML.Location = New System.Drawing.Point(57, 117)
        Me.ImmagineXML.Name = "ImmagineXML"
        Me.ImmagineXML.Size = New System.Drawing.Size(14, 18)
        Me.ImmagineXML.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineXML.TabIndex = 290
        Me.ImmagineXML.TabStop = False
        Me.ImmagineXML.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.GrigliaEsiti)
        Me.GroupBox1.Controls.Add(Me.GrigliaTemp2)
        Me.GroupBox1.Controls.Add(Me.GrigliaTemp)
        Me.GroupBox1.Controls.Add(Me.ImpostaComeArchiviate)
        Me.GroupBox1.Controls.Add(Me.ImpostaComeNuove)
        Me.GroupBox1.Controls.Add(Me.SelezionaTutte2)
        Me.GroupBox1.Controls.Add(Me.DeselezionaTutte2)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Griglia2)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.SelezionaTutte)
        Me.GroupBox1.Controls.Add(Me.DeselezionaTutte)
        Me.GroupBox1.Controls.Add(Me.Griglia)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox1.Location = New System.Drawing.Point(174, 54)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1085, 627)
        Me.GroupBox1.TabIndex = 313
        Me.GroupBox1.TabStop = False
        '
        'GrigliaEsiti
        '
        Me.GrigliaEsiti.AllowUserToAddRows = False
        Me.GrigliaEsiti.AllowUserToDeleteRows = False
        Me.GrigliaEsiti.AllowUserToResizeRows = False
        Me.GrigliaEsiti.BackgroundColor = System.Drawing.Color.White
        Me.GrigliaEsiti.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GrigliaEsiti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrigliaEsiti.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaEsiti.GridColor = System.Drawing.Color.Gainsboro
        Me.GrigliaEsiti.Location = New System.Drawing.Point(27, 536)
        Me.GrigliaEsiti.Name = "GrigliaEsiti"
        Me.GrigliaEsiti.RowHeadersVisible = False
        Me.GrigliaEsiti.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaEsiti.Size = New System.Drawing.Size(411, 75)
        Me.GrigliaEsiti.TabIndex = 560
        Me.GrigliaEsiti.TabStop = False
        Me.GrigliaEsiti.Visible = False
        '
        'GrigliaTemp2
        '
        Me.GrigliaTemp2.AllowUserToAddRows = False
        Me.GrigliaTemp2.AllowUserToDeleteRows = False
        Me.GrigliaTemp2.AllowUserToResizeRows = False
        Me.GrigliaTemp2.BackgroundColor = System.Drawing.Color.White
        Me.GrigliaTemp2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GrigliaTemp2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrigliaTemp2.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaTemp2.GridColor = System.Drawing.Color.Gainsboro
        Me.GrigliaTemp2.Location = New System.Drawing.Point(25, 410)
        Me.GrigliaTemp2.Name = "GrigliaTemp2"
        Me.GrigliaTemp2.RowHeadersVisible = False
        Me.GrigliaTemp2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaTemp2.Size = New System.Drawing.Size(411, 117)
        Me.GrigliaTemp2.TabIndex = 293
        Me.GrigliaTemp2.TabStop = False
        Me.GrigliaTemp2.Visible = False
        '
        'GrigliaTemp
        '
        Me.GrigliaTemp.AllowUserToAddRows = False
        Me.GrigliaTemp.AllowUserToDeleteRows = False
        Me.GrigliaTemp.AllowUserToResizeRows = False
        Me.GrigliaTemp.BackgroundColor = System.Drawing.Color.White
        Me.GrigliaTemp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GrigliaTemp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrigliaTemp.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaTemp.GridColor = System.Drawing.Color.Gainsboro
        Me.GrigliaTemp.Location = New System.Drawing.Point(25, 279)
        Me.GrigliaTemp.Name = "GrigliaTemp"
        Me.GrigliaTemp.RowHeadersVisible = False
        Me.GrigliaTemp.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaTemp.Size = New System.Drawing.Size(411, 125)
        Me.GrigliaTemp.TabIndex = 148
        Me.GrigliaTemp.TabStop = False
        Me.GrigliaTemp.Visible = False
        '
        'ImpostaComeArchiviate
        '
        Me.ImpostaComeArchiviate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ImpostaComeArchiviate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImpostaComeArchiviate.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImpostaComeArchiviate.ForeColor = System.Drawing.Color.Black
        Me.ImpostaComeArchiviate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ImpostaComeArchiviate.Location = New System.Drawing.Point(876, 27)
        Me.ImpostaComeArchiviate.Name = "ImpostaComeArchiviate"
        Me.ImpostaComeArchiviate.Size = New System.Drawing.Size(74, 21)
        Me.ImpostaComeArchiviate.TabIndex = 559
        Me.ImpostaComeArchiviate.TabStop = False
        Me.ImpostaComeArchiviate.Text = "Archiv. ▼"
        Me.ImpostaComeArchiviate.UseVisualStyleBackColor = True
        '
        'ImpostaComeNuove
        '
        Me.ImpostaComeNuove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ImpostaComeNuove.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImpostaComeNuove.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImpostaComeNuove.ForeColor = System.Drawing.Color.Black
        Me.ImpostaComeNuove.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ImpostaComeNuove.Location = New System.Drawing.Point(876, 268)
        Me.ImpostaComeNuove.Name = "ImpostaComeNuove"
        Me.ImpostaComeNuove.Size = New System.Drawing.Size(74, 21)
        Me.ImpostaComeNuove.TabIndex = 558
        Me.ImpostaComeNuove.TabStop = False
        Me.ImpostaComeNuove.Text = "Nuovo ▲"
        Me.ImpostaComeNuove.UseVisualStyleBackColor = True
        '
        'SelezionaTutte2
        '
        Me.SelezionaTutte2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SelezionaTutte2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelezionaTutte2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelezionaTutte2.ForeColor = System.Drawing.Color.Black
        Me.SelezionaTutte2.Image = CType(resources.GetObject("SelezionaTutte2.Image"), System.Drawing.Image)
        Me.SelezionaTutte2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SelezionaTutte2.Location = New System.Drawing.Point(949, 268)
        Me.SelezionaTutte2.Name = "SelezionaTutte2"
        Me.SelezionaTutte2.Size = New System.Drawing.Size(21, 21)
        Me.SelezionaTutte2.TabIndex = 556
        Me.SelezionaTutte2.TabStop = False
        Me.SelezionaTutte2.UseVisualStyleBackColor = True
        '
        'DeselezionaTutte2
        '
        Me.DeselezionaTutte2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DeselezionaTutte2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DeselezionaTutte2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeselezionaTutte2.ForeColor = System.Drawing.Color.Black
        Me.DeselezionaTutte2.Image = CType(resources.GetObject("DeselezionaTutte2.Image"), System.Drawing.Image)
        Me.DeselezionaTutte2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.DeselezionaTutte2.Location = New System.Drawing.Point(969, 268)
        Me.DeselezionaTutte2.Name = "DeselezionaTutte2"
        Me.DeselezionaTutte2.Size = New System.Drawing.Size(21, 21)
        Me.DeselezionaTutte2.TabIndex = 557
        Me.DeselezionaTutte2.TabStop = False
        Me.DeselezionaTutte2.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.BackColor = System.Drawing.Color.DarkGray
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(2, 249)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(1081, 16)
        Me.Label6.TabIndex = 553
        Me.Label6.Text = "Documenti Archiviati ..."
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Griglia2
        '
        Me.Griglia2.AllowUserToAddRows = False
        Me.Griglia2.AllowUserToDeleteRows = False
        Me.Griglia2.AllowUserToResizeColumns = False
        Me.Griglia2.AllowUserToResizeRows = False
        Me.Griglia2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Griglia2.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Griglia2.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Griglia2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Griglia2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Griglia2.DefaultCellStyle = DataGridViewCellStyle2
        Me.Griglia2.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Griglia2.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Griglia2.Location = New System.Drawing.Point(2, 266)
        Me.Griglia2.MultiSelect = False
        Me.Griglia2.Name = "Griglia2"
        Me.Griglia2.RowHeadersVisible = False
        Me.Griglia2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Griglia2.Size = New System.Drawing.Size(1081, 358)
        Me.Griglia2.TabIndex = 552
        Me.Griglia2.TabStop = False
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(2, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(1081, 16)
        Me.Label5.TabIndex = 551
        Me.Label5.Text = "Documenti Nuovi ..."
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SelezionaTutte
        '
        Me.SelezionaTutte.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SelezionaTutte.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelezionaTutte.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelezionaTutte.ForeColor = System.Drawing.Color.Black
        Me.SelezionaTutte.Image = CType(resources.GetObject("SelezionaTutte.Image"), System.Drawing.Image)
        Me.SelezionaTutte.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SelezionaTutte.Location = New System.Drawing.Point(949, 27)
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
        Me.DeselezionaTutte.Location = New System.Drawing.Point(969, 27)
        Me.DeselezionaTutte.Name = "DeselezionaTutte"
        Me.DeselezionaTutte.Size = New System.Drawing.Size(21, 21)
        Me.DeselezionaTutte.TabIndex = 292
        Me.DeselezionaTutte.TabStop = False
        Me.DeselezionaTutte.UseVisualStyleBackColor = True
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
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Griglia.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.Griglia.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Griglia.DefaultCellStyle = DataGridViewCellStyle4
        Me.Griglia.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Griglia.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Griglia.Location = New System.Drawing.Point(2, 26)
        Me.Griglia.MultiSelect = False
        Me.Griglia.Name = "Griglia"
        Me.Griglia.RowHeadersVisible = False
        Me.Griglia.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Griglia.Size = New System.Drawing.Size(1081, 222)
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
        Me.GroupBox8.Location = New System.Drawing.Point(200, 700)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(389, 47)
        Me.GroupBox8.TabIndex = 315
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
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.CercaMittenteDoc)
        Me.GroupBox6.Controls.Add(Me.LabelMittente)
        Me.GroupBox6.Controls.Add(Me.Mittente)
        Me.GroupBox6.Controls.Add(Me.Label7)
        Me.GroupBox6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox6.Location = New System.Drawing.Point(4, 191)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(167, 52)
        Me.GroupBox6.TabIndex = 319
        Me.GroupBox6.TabStop = False
        '
        'CercaMittenteDoc
        '
        Me.CercaMittenteDoc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CercaMittenteDoc.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CercaMittenteDoc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CercaMittenteDoc.Image = CType(resources.GetObject("CercaMittenteDoc.Image"), System.Drawing.Image)
        Me.CercaMittenteDoc.Location = New System.Drawing.Point(142, 25)
        Me.CercaMittenteDoc.Name = "CercaMittenteDoc"
        Me.CercaMittenteDoc.Size = New System.Drawing.Size(25, 25)
        Me.CercaMittenteDoc.TabIndex = 556
        Me.CercaMittenteDoc.TabStop = False
        Me.CercaMittenteDoc.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CercaMittenteDoc.UseVisualStyleBackColor = True
        '
        'LabelMittente
        '
        Me.LabelMittente.BackColor = System.Drawing.Color.White
        Me.LabelMittente.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelMittente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMittente.ForeColor = System.Drawing.Color.Silver
        Me.LabelMittente.Location = New System.Drawing.Point(3, 28)
        Me.LabelMittente.Name = "LabelMittente"
        Me.LabelMittente.Size = New System.Drawing.Size(138, 18)
        Me.LabelMittente.TabIndex = 553
        Me.LabelMittente.Text = "Rag. sociale / P.iva ..."
        Me.LabelMittente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Mittente
        '
        Me.Mittente.BackColor = System.Drawing.Color.White
        Me.Mittente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mittente.Location = New System.Drawing.Point(2, 26)
        Me.Mittente.Multiline = True
        Me.Mittente.Name = "Mittente"
        Me.Mittente.Size = New System.Drawing.Size(140, 23)
        Me.Mittente.TabIndex = 552
        Me.Mittente.TabStop = False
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
        Me.Label7.Size = New System.Drawing.Size(163, 16)
        Me.Label7.TabIndex = 551
        Me.Label7.Text = "Mittente"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.EsportaFatturaFirmata)
        Me.GroupBox4.Controls.Add(Me.EsportaMetaDati)
        Me.GroupBox4.Controls.Add(Me.DataRicezioneInNomeFile)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox4.Location = New System.Drawing.Point(4, 239)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(167, 90)
        Me.GroupBox4.TabIndex = 320
        Me.GroupBox4.TabStop = False
        '
        'EsportaFatturaFirmata
        '
        Me.EsportaFatturaFirmata.AutoSize = True
        Me.EsportaFatturaFirmata.Cursor = System.Windows.Forms.Cursors.Hand
        Me.EsportaFatturaFirmata.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EsportaFatturaFirmata.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.EsportaFatturaFirmata.Location = New System.Drawing.Point(6, 66)
        Me.EsportaFatturaFirmata.Name = "EsportaFatturaFirmata"
        Me.EsportaFatturaFirmata.Size = New System.Drawing.Size(141, 19)
        Me.EsportaFatturaFirmata.TabIndex = 554
        Me.EsportaFatturaFirmata.TabStop = False
        Me.EsportaFatturaFirmata.Text = "Fattura firmata (p7m)"
        Me.EsportaFatturaFirmata.UseVisualStyleBackColor = True
        '
        'EsportaMetaDati
        '
        Me.EsportaMetaDati.AutoSize = True
        Me.EsportaMetaDati.Cursor = System.Windows.Forms.Cursors.Hand
        Me.EsportaMetaDati.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EsportaMetaDati.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.EsportaMetaDati.Location = New System.Drawing.Point(6, 47)
        Me.EsportaMetaDati.Name = "EsportaMetaDati"
        Me.EsportaMetaDati.Size = New System.Drawing.Size(145, 19)
        Me.EsportaMetaDati.TabIndex = 553
        Me.EsportaMetaDati.TabStop = False
        Me.EsportaMetaDati.Text = "Esporta file ""Metadati"""
        Me.EsportaMetaDati.UseVisualStyleBackColor = True
        '
        'DataRicezioneInNomeFile
        '
        Me.DataRicezioneInNomeFile.AutoSize = True
        Me.DataRicezioneInNomeFile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DataRicezioneInNomeFile.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataRicezioneInNomeFile.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.DataRicezioneInNomeFile.Location = New System.Drawing.Point(6, 29)
        Me.DataRicezioneInNomeFile.Name = "DataRicezioneInNomeFile"
        Me.DataRicezioneInNomeFile.Size = New System.Drawing.Size(152, 19)
        Me.DataRicezioneInNomeFile.TabIndex = 552
        Me.DataRicezioneInNomeFile.TabStop = False
        Me.DataRicezioneInNomeFile.Text = "Nome file con Data Sdi"
        Me.DataRicezioneInNomeFile.UseVisualStyleBackColor = True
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
        Me.Label1.Text = "Opzioni di Esportazione"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.OmettiCodiceArticolo)
        Me.GroupBox7.Controls.Add(Me.Label3)
        Me.GroupBox7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox7.Location = New System.Drawing.Point(4, 326)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(167, 52)
        Me.GroupBox7.TabIndex = 321
        Me.GroupBox7.TabStop = False
        '
        'OmettiCodiceArticolo
        '
        Me.OmettiCodiceArticolo.AutoSize = True
        Me.OmettiCodiceArticolo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OmettiCodiceArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OmettiCodiceArticolo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.OmettiCodiceArticolo.Location = New System.Drawing.Point(5, 29)
        Me.OmettiCodiceArticolo.Name = "OmettiCodiceArticolo"
        Me.OmettiCodiceArticolo.Size = New System.Drawing.Size(133, 19)
        Me.OmettiCodiceArticolo.TabIndex = 552
        Me.OmettiCodiceArticolo.TabStop = False
        Me.OmettiCodiceArticolo.Text = "Ometti Cod. Articolo"
        Me.OmettiCodiceArticolo.UseVisualStyleBackColor = True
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
        Me.Label3.Text = "Visualizzazione Compatta"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TimerDownloadDati
        '
        Me.TimerDownloadDati.Interval = 300
        '
        'F_FERicevute
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1264, 686)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.LabelMenuTitolo)
        Me.Controls.Add(Me.ProgressBarMenu)
        Me.Controls.Add(Me.MenuStrip2)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox3)
        Me.MinimumSize = New System.Drawing.Size(1280, 725)
        Me.Name = "F_FERicevute"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fatture Ricevute"
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.ImmagineXML, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.GrigliaEsiti, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrigliaTemp2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrigliaTemp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Griglia2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        CType(Me.InformazioneEsportazione, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
