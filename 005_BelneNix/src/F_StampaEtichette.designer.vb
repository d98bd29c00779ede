Partial Class F_StampaEtichette
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mai nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_StampaEtichette))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CreaBarcodeATuttiGliArticoli = New System.Windows.Forms.Button()
        Me.LabelTestoLibero = New System.Windows.Forms.Label()
        Me.TestoLibero = New System.Windows.Forms.TextBox()
        Me.PulsantePerImmagine = New System.Windows.Forms.Button()
        Me.GrigliaStampaEtichette = New BelneNix.DataGridViewEnterChangeCellAndNotRow()
        Me.Listino = New System.Windows.Forms.ComboBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.SoloArticoliCheMovimentanoIlMagazzino = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.LabelArticoliSelezionati = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.ArticoliConQtaMaggioreDi = New System.Windows.Forms.TextBox()
        Me.AbilitaArticoliConQtaMaggioreDi = New System.Windows.Forms.CheckBox()
        Me.LabelEtichetteDaStampare = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.GroupBoxSalvaConfigurazione = New System.Windows.Forms.GroupBox()
        Me.ReimpostaConfigurazioniDefault = New System.Windows.Forms.LinkLabel()
        Me.IndiceConfigurazione = New System.Windows.Forms.ComboBox()
        Me.NuovaConfigurazione = New System.Windows.Forms.Button()
        Me.CancellaConfigurazione = New System.Windows.Forms.Button()
        Me.SalvaConfigurazione = New System.Windows.Forms.Button()
        Me.NomeConfigurazione = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.GBarcodeNumerico = New System.Windows.Forms.CheckBox()
        Me.CBarcode = New System.Windows.Forms.TextBox()
        Me.DBarcode = New System.Windows.Forms.TextBox()
        Me.HBarcode = New System.Windows.Forms.TextBox()
        Me.LBarcode = New System.Windows.Forms.TextBox()
        Me.YBarcode = New System.Windows.Forms.TextBox()
        Me.XBarcode = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.VisualizzaBarcode = New System.Windows.Forms.CheckBox()
        Me.VisualizzaBarcodeNumerico = New System.Windows.Forms.CheckBox()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.MargineSinistro = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.MargineSuperiore = New System.Windows.Forms.TextBox()
        Me.DistanzaTraRighe = New System.Windows.Forms.TextBox()
        Me.NumeroRighe = New System.Windows.Forms.TextBox()
        Me.DistanzaTraColonne = New System.Windows.Forms.TextBox()
        Me.NumeroColonne = New System.Windows.Forms.TextBox()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.GPrezzo = New System.Windows.Forms.CheckBox()
        Me.GDescrizioneLibera = New System.Windows.Forms.CheckBox()
        Me.GDescrizioneArticolo = New System.Windows.Forms.CheckBox()
        Me.GCodiceArticolo = New System.Windows.Forms.CheckBox()
        Me.CPrezzo = New System.Windows.Forms.TextBox()
        Me.DPrezzo = New System.Windows.Forms.TextBox()
        Me.YPrezzo = New System.Windows.Forms.TextBox()
        Me.XPrezzo = New System.Windows.Forms.TextBox()
        Me.CDescrizioneLibera = New System.Windows.Forms.TextBox()
        Me.DDescrizioneLibera = New System.Windows.Forms.TextBox()
        Me.YDescrizioneLibera = New System.Windows.Forms.TextBox()
        Me.XDescrizioneLibera = New System.Windows.Forms.TextBox()
        Me.CDescrizioneArticolo = New System.Windows.Forms.TextBox()
        Me.DDescrizioneArticolo = New System.Windows.Forms.TextBox()
        Me.YDescrizioneArticolo = New System.Windows.Forms.TextBox()
        Me.XDescrizioneArticolo = New System.Windows.Forms.TextBox()
        Me.CCodiceArticolo = New System.Windows.Forms.TextBox()
        Me.DCodiceArticolo = New System.Windows.Forms.TextBox()
        Me.YCodiceArticolo = New System.Windows.Forms.TextBox()
        Me.XCodiceArticolo = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.VisualizzaPrezzo = New System.Windows.Forms.CheckBox()
        Me.VisualizzaDescrizioneLibera = New System.Windows.Forms.CheckBox()
        Me.VisualizzaDescrizioneArticolo = New System.Windows.Forms.CheckBox()
        Me.VisualizzaCodiceArticolo = New System.Windows.Forms.CheckBox()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.PanelCopriAnteprima = New System.Windows.Forms.Panel()
        Me.ImmagineAnimata = New System.Windows.Forms.PictureBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Viewer1 = New DataDynamics.ActiveReports.Viewer.Viewer()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.PdfExport1 = New DataDynamics.ActiveReports.Export.Pdf.PdfExport()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.NumeroRigaPrimaEtichetta = New System.Windows.Forms.TextBox()
        Me.NumeroColonnaPrimaEtichetta = New System.Windows.Forms.TextBox()
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip()
        Me.Chiudi = New System.Windows.Forms.ToolStripMenuItem()
        Me.Inserisci = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResetElenco = New System.Windows.Forms.ToolStripMenuItem()
        Me.AggiornaAnteprima = New System.Windows.Forms.ToolStripMenuItem()
        Me.Stampa = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProgressBarMenu = New System.Windows.Forms.ProgressBar()
        Me.LabelMenuTitolo = New System.Windows.Forms.Label()
        Me.ComponentiElenco = New System.Windows.Forms.GroupBox()
        Me.GroupBoxMagazzino = New System.Windows.Forms.GroupBox()
        Me.LabelMagazzino = New System.Windows.Forms.Label()
        Me.CodiceMagazzino = New System.Windows.Forms.ComboBox()
        Me.Magazzino = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LabelDescrizione = New System.Windows.Forms.Label()
        Me.LabelCodice = New System.Windows.Forms.Label()
        Me.CercaIniziali = New System.Windows.Forms.RadioButton()
        Me.Descrizione = New System.Windows.Forms.TextBox()
        Me.Codice = New System.Windows.Forms.TextBox()
        Me.CercaEsatta = New System.Windows.Forms.RadioButton()
        Me.CercaInQualunqueParte = New System.Windows.Forms.RadioButton()
        Me.GroupBoxCampiRinominabili = New System.Windows.Forms.GroupBox()
        Me.LabelPrezzoA = New System.Windows.Forms.Label()
        Me.LabelCampo5 = New System.Windows.Forms.Label()
        Me.Campo5 = New System.Windows.Forms.ComboBox()
        Me.LabelPrezzoDa = New System.Windows.Forms.Label()
        Me.PrezzoDa = New System.Windows.Forms.TextBox()
        Me.LabelCampo4 = New System.Windows.Forms.Label()
        Me.Campo4 = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LabelCampo3 = New System.Windows.Forms.Label()
        Me.LabelCampo2 = New System.Windows.Forms.Label()
        Me.PrezzoA = New System.Windows.Forms.TextBox()
        Me.LabelCampo1 = New System.Windows.Forms.Label()
        Me.Campo3 = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Campo2 = New System.Windows.Forms.ComboBox()
        Me.Campo1 = New System.Windows.Forms.ComboBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Tutti = New System.Windows.Forms.RadioButton()
        Me.SoloArticoli = New System.Windows.Forms.RadioButton()
        Me.SoloArticoliComposti = New System.Windows.Forms.RadioButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ComponentiStampa = New System.Windows.Forms.GroupBox()
        Me.TimerFocusGriglia = New System.Windows.Forms.Timer(Me.components)
        Me.TimerProgressBarEsportazione = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox2.SuspendLayout()
        CType(Me.GrigliaStampaEtichette, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBoxSalvaConfigurazione.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.PanelCopriAnteprima.SuspendLayout()
        CType(Me.ImmagineAnimata, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.MenuStrip2.SuspendLayout()
        Me.ComponentiElenco.SuspendLayout()
        Me.GroupBoxMagazzino.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBoxCampiRinominabili.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.ComponentiStampa.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.CreaBarcodeATuttiGliArticoli)
        Me.GroupBox2.Controls.Add(Me.LabelTestoLibero)
        Me.GroupBox2.Controls.Add(Me.TestoLibero)
        Me.GroupBox2.Controls.Add(Me.PulsantePerImmagine)
        Me.GroupBox2.Controls.Add(Me.GrigliaStampaEtichette)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(0, -5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1033, 599)
        Me.GroupBox2.TabIndex = 279
        Me.GroupBox2.TabStop = False
        '
        'CreaBarcodeATuttiGliArticoli
        '
        Me.CreaBarcodeATuttiGliArticoli.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CreaBarcodeATuttiGliArticoli.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CreaBarcodeATuttiGliArticoli.Location = New System.Drawing.Point(892, 13)
        Me.CreaBarcodeATuttiGliArticoli.Name = "CreaBarcodeATuttiGliArticoli"
        Me.CreaBarcodeATuttiGliArticoli.Size = New System.Drawing.Size(119, 21)
        Me.CreaBarcodeATuttiGliArticoli.TabIndex = 281
        Me.CreaBarcodeATuttiGliArticoli.TabStop = False
        Me.CreaBarcodeATuttiGliArticoli.Text = "Crea EAN13"
        Me.CreaBarcodeATuttiGliArticoli.UseVisualStyleBackColor = True
        '
        'LabelTestoLibero
        '
        Me.LabelTestoLibero.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.LabelTestoLibero.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelTestoLibero.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTestoLibero.ForeColor = System.Drawing.Color.Gray
        Me.LabelTestoLibero.Location = New System.Drawing.Point(384, 14)
        Me.LabelTestoLibero.Name = "LabelTestoLibero"
        Me.LabelTestoLibero.Size = New System.Drawing.Size(258, 18)
        Me.LabelTestoLibero.TabIndex = 174
        Me.LabelTestoLibero.Text = "Descrizione libera ..."
        Me.LabelTestoLibero.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TestoLibero
        '
        Me.TestoLibero.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TestoLibero.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TestoLibero.Location = New System.Drawing.Point(381, 12)
        Me.TestoLibero.MaxLength = 255
        Me.TestoLibero.Multiline = True
        Me.TestoLibero.Name = "TestoLibero"
        Me.TestoLibero.Size = New System.Drawing.Size(262, 23)
        Me.TestoLibero.TabIndex = 152
        Me.TestoLibero.TabStop = False
        '
        'PulsantePerImmagine
        '
        Me.PulsantePerImmagine.Image = CType(resources.GetObject("PulsantePerImmagine.Image"), System.Drawing.Image)
        Me.PulsantePerImmagine.Location = New System.Drawing.Point(21, 33)
        Me.PulsantePerImmagine.Name = "PulsantePerImmagine"
        Me.PulsantePerImmagine.Size = New System.Drawing.Size(33, 27)
        Me.PulsantePerImmagine.TabIndex = 147
        Me.PulsantePerImmagine.UseVisualStyleBackColor = True
        Me.PulsantePerImmagine.Visible = False
        '
        'GrigliaStampaEtichette
        '
        Me.GrigliaStampaEtichette.AllowUserToDeleteRows = False
        Me.GrigliaStampaEtichette.AllowUserToResizeRows = False
        Me.GrigliaStampaEtichette.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaStampaEtichette.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.GrigliaStampaEtichette.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.GrigliaStampaEtichette.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GrigliaStampaEtichette.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrigliaStampaEtichette.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.GrigliaStampaEtichette.GridColor = System.Drawing.Color.Gainsboro
        Me.GrigliaStampaEtichette.Location = New System.Drawing.Point(4, 11)
        Me.GrigliaStampaEtichette.Name = "GrigliaStampaEtichette"
        Me.GrigliaStampaEtichette.RowHeadersVisible = False
        Me.GrigliaStampaEtichette.Size = New System.Drawing.Size(1025, 584)
        Me.GrigliaStampaEtichette.TabIndex = 148
        '
        'Listino
        '
        Me.Listino.BackColor = System.Drawing.SystemColors.Menu
        Me.Listino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Listino.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Listino.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Listino.FormattingEnabled = True
        Me.Listino.Items.AddRange(New Object() {"Acquisto", "Acquisto i.i.", "Vendita 1", "Vendita 1 i.i.", "Vendita 2", "Vendita 2 i.i.", "Vendita 3", "Vendita 3 i.i.", "Vendita 4", "Vendita 4 i.i.", "Vendita 5", "Vendita 5 i.i."})
        Me.Listino.Location = New System.Drawing.Point(4, 29)
        Me.Listino.Name = "Listino"
        Me.Listino.Size = New System.Drawing.Size(188, 23)
        Me.Listino.TabIndex = 150
        Me.Listino.TabStop = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.SoloArticoliCheMovimentanoIlMagazzino)
        Me.GroupBox6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox6.Location = New System.Drawing.Point(6, 433)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(196, 34)
        Me.GroupBox6.TabIndex = 278
        Me.GroupBox6.TabStop = False
        '
        'SoloArticoliCheMovimentanoIlMagazzino
        '
        Me.SoloArticoliCheMovimentanoIlMagazzino.AutoSize = True
        Me.SoloArticoliCheMovimentanoIlMagazzino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SoloArticoliCheMovimentanoIlMagazzino.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SoloArticoliCheMovimentanoIlMagazzino.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.SoloArticoliCheMovimentanoIlMagazzino.Location = New System.Drawing.Point(6, 11)
        Me.SoloArticoliCheMovimentanoIlMagazzino.Name = "SoloArticoliCheMovimentanoIlMagazzino"
        Me.SoloArticoliCheMovimentanoIlMagazzino.Size = New System.Drawing.Size(189, 19)
        Me.SoloArticoliCheMovimentanoIlMagazzino.TabIndex = 266
        Me.SoloArticoliCheMovimentanoIlMagazzino.TabStop = False
        Me.SoloArticoliCheMovimentanoIlMagazzino.Text = "Non movimentano magazzino"
        Me.SoloArticoliCheMovimentanoIlMagazzino.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.LabelArticoliSelezionati)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox3.Location = New System.Drawing.Point(6, 592)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(196, 30)
        Me.GroupBox3.TabIndex = 280
        Me.GroupBox3.TabStop = False
        '
        'LabelArticoliSelezionati
        '
        Me.LabelArticoliSelezionati.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelArticoliSelezionati.BackColor = System.Drawing.Color.White
        Me.LabelArticoliSelezionati.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelArticoliSelezionati.ForeColor = System.Drawing.Color.DimGray
        Me.LabelArticoliSelezionati.Location = New System.Drawing.Point(3, 10)
        Me.LabelArticoliSelezionati.Name = "LabelArticoliSelezionati"
        Me.LabelArticoliSelezionati.Size = New System.Drawing.Size(189, 15)
        Me.LabelArticoliSelezionati.TabIndex = 41
        Me.LabelArticoliSelezionati.Text = "0 articoli selezionati"
        Me.LabelArticoliSelezionati.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.ArticoliConQtaMaggioreDi)
        Me.GroupBox4.Controls.Add(Me.AbilitaArticoliConQtaMaggioreDi)
        Me.GroupBox4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox4.Location = New System.Drawing.Point(6, 465)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(196, 37)
        Me.GroupBox4.TabIndex = 274
        Me.GroupBox4.TabStop = False
        '
        'ArticoliConQtaMaggioreDi
        '
        Me.ArticoliConQtaMaggioreDi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ArticoliConQtaMaggioreDi.BackColor = System.Drawing.Color.White
        Me.ArticoliConQtaMaggioreDi.Enabled = False
        Me.ArticoliConQtaMaggioreDi.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ArticoliConQtaMaggioreDi.Location = New System.Drawing.Point(152, 11)
        Me.ArticoliConQtaMaggioreDi.Name = "ArticoliConQtaMaggioreDi"
        Me.ArticoliConQtaMaggioreDi.Size = New System.Drawing.Size(40, 21)
        Me.ArticoliConQtaMaggioreDi.TabIndex = 267
        Me.ArticoliConQtaMaggioreDi.TabStop = False
        Me.ArticoliConQtaMaggioreDi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'AbilitaArticoliConQtaMaggioreDi
        '
        Me.AbilitaArticoliConQtaMaggioreDi.AutoSize = True
        Me.AbilitaArticoliConQtaMaggioreDi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AbilitaArticoliConQtaMaggioreDi.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AbilitaArticoliConQtaMaggioreDi.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.AbilitaArticoliConQtaMaggioreDi.Location = New System.Drawing.Point(6, 12)
        Me.AbilitaArticoliConQtaMaggioreDi.Name = "AbilitaArticoliConQtaMaggioreDi"
        Me.AbilitaArticoliConQtaMaggioreDi.Size = New System.Drawing.Size(149, 19)
        Me.AbilitaArticoliConQtaMaggioreDi.TabIndex = 266
        Me.AbilitaArticoliConQtaMaggioreDi.TabStop = False
        Me.AbilitaArticoliConQtaMaggioreDi.Text = "Giacenza maggiore di:"
        Me.AbilitaArticoliConQtaMaggioreDi.UseVisualStyleBackColor = True
        '
        'LabelEtichetteDaStampare
        '
        Me.LabelEtichetteDaStampare.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelEtichetteDaStampare.BackColor = System.Drawing.Color.Gray
        Me.LabelEtichetteDaStampare.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelEtichetteDaStampare.ForeColor = System.Drawing.Color.White
        Me.LabelEtichetteDaStampare.Location = New System.Drawing.Point(834, 11)
        Me.LabelEtichetteDaStampare.Name = "LabelEtichetteDaStampare"
        Me.LabelEtichetteDaStampare.Size = New System.Drawing.Size(193, 15)
        Me.LabelEtichetteDaStampare.TabIndex = 41
        Me.LabelEtichetteDaStampare.Text = "0 Etichette da stampare"
        Me.LabelEtichetteDaStampare.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Gray
        Me.Label24.Location = New System.Drawing.Point(8, 609)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(182, 15)
        Me.Label24.TabIndex = 314
        Me.Label24.Text = "N.B. Valori espressi in millimetri"
        '
        'GroupBoxSalvaConfigurazione
        '
        Me.GroupBoxSalvaConfigurazione.Controls.Add(Me.ReimpostaConfigurazioniDefault)
        Me.GroupBoxSalvaConfigurazione.Controls.Add(Me.IndiceConfigurazione)
        Me.GroupBoxSalvaConfigurazione.Controls.Add(Me.NuovaConfigurazione)
        Me.GroupBoxSalvaConfigurazione.Controls.Add(Me.CancellaConfigurazione)
        Me.GroupBoxSalvaConfigurazione.Controls.Add(Me.SalvaConfigurazione)
        Me.GroupBoxSalvaConfigurazione.Controls.Add(Me.NomeConfigurazione)
        Me.GroupBoxSalvaConfigurazione.Controls.Add(Me.Label1)
        Me.GroupBoxSalvaConfigurazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxSalvaConfigurazione.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBoxSalvaConfigurazione.Location = New System.Drawing.Point(6, 7)
        Me.GroupBoxSalvaConfigurazione.Name = "GroupBoxSalvaConfigurazione"
        Me.GroupBoxSalvaConfigurazione.Size = New System.Drawing.Size(195, 82)
        Me.GroupBoxSalvaConfigurazione.TabIndex = 315
        Me.GroupBoxSalvaConfigurazione.TabStop = False
        '
        'ReimpostaConfigurazioniDefault
        '
        Me.ReimpostaConfigurazioniDefault.AutoSize = True
        Me.ReimpostaConfigurazioniDefault.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ReimpostaConfigurazioniDefault.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ReimpostaConfigurazioniDefault.Location = New System.Drawing.Point(169, 11)
        Me.ReimpostaConfigurazioniDefault.Name = "ReimpostaConfigurazioniDefault"
        Me.ReimpostaConfigurazioniDefault.Size = New System.Drawing.Size(21, 15)
        Me.ReimpostaConfigurazioniDefault.TabIndex = 5
        Me.ReimpostaConfigurazioniDefault.TabStop = True
        Me.ReimpostaConfigurazioniDefault.Text = "«»"
        Me.ReimpostaConfigurazioniDefault.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'IndiceConfigurazione
        '
        Me.IndiceConfigurazione.BackColor = System.Drawing.Color.Red
        Me.IndiceConfigurazione.FormattingEnabled = True
        Me.IndiceConfigurazione.Location = New System.Drawing.Point(15, 29)
        Me.IndiceConfigurazione.Name = "IndiceConfigurazione"
        Me.IndiceConfigurazione.Size = New System.Drawing.Size(45, 23)
        Me.IndiceConfigurazione.TabIndex = 4
        Me.IndiceConfigurazione.Visible = False
        '
        'NuovaConfigurazione
        '
        Me.NuovaConfigurazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NuovaConfigurazione.Image = CType(resources.GetObject("NuovaConfigurazione.Image"), System.Drawing.Image)
        Me.NuovaConfigurazione.Location = New System.Drawing.Point(142, 52)
        Me.NuovaConfigurazione.Name = "NuovaConfigurazione"
        Me.NuovaConfigurazione.Size = New System.Drawing.Size(25, 25)
        Me.NuovaConfigurazione.TabIndex = 3
        Me.NuovaConfigurazione.UseVisualStyleBackColor = True
        '
        'CancellaConfigurazione
        '
        Me.CancellaConfigurazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CancellaConfigurazione.Image = CType(resources.GetObject("CancellaConfigurazione.Image"), System.Drawing.Image)
        Me.CancellaConfigurazione.Location = New System.Drawing.Point(166, 52)
        Me.CancellaConfigurazione.Name = "CancellaConfigurazione"
        Me.CancellaConfigurazione.Size = New System.Drawing.Size(25, 25)
        Me.CancellaConfigurazione.TabIndex = 2
        Me.CancellaConfigurazione.UseVisualStyleBackColor = True
        '
        'SalvaConfigurazione
        '
        Me.SalvaConfigurazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SalvaConfigurazione.Location = New System.Drawing.Point(4, 52)
        Me.SalvaConfigurazione.Name = "SalvaConfigurazione"
        Me.SalvaConfigurazione.Size = New System.Drawing.Size(139, 25)
        Me.SalvaConfigurazione.TabIndex = 1
        Me.SalvaConfigurazione.Text = "Salva Configurazione"
        Me.SalvaConfigurazione.UseVisualStyleBackColor = True
        '
        'NomeConfigurazione
        '
        Me.NomeConfigurazione.FormattingEnabled = True
        Me.NomeConfigurazione.Location = New System.Drawing.Point(5, 29)
        Me.NomeConfigurazione.Name = "NomeConfigurazione"
        Me.NomeConfigurazione.Size = New System.Drawing.Size(185, 23)
        Me.NomeConfigurazione.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(4, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(187, 16)
        Me.Label1.TabIndex = 297
        Me.Label1.Text = "Nome Configurazione"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.GBarcodeNumerico)
        Me.GroupBox14.Controls.Add(Me.CBarcode)
        Me.GroupBox14.Controls.Add(Me.DBarcode)
        Me.GroupBox14.Controls.Add(Me.HBarcode)
        Me.GroupBox14.Controls.Add(Me.LBarcode)
        Me.GroupBox14.Controls.Add(Me.YBarcode)
        Me.GroupBox14.Controls.Add(Me.XBarcode)
        Me.GroupBox14.Controls.Add(Me.Label15)
        Me.GroupBox14.Controls.Add(Me.VisualizzaBarcode)
        Me.GroupBox14.Controls.Add(Me.VisualizzaBarcodeNumerico)
        Me.GroupBox14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox14.Location = New System.Drawing.Point(6, 289)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(195, 109)
        Me.GroupBox14.TabIndex = 1
        Me.GroupBox14.TabStop = False
        '
        'GBarcodeNumerico
        '
        Me.GBarcodeNumerico.AutoSize = True
        Me.GBarcodeNumerico.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GBarcodeNumerico.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBarcodeNumerico.Location = New System.Drawing.Point(6, 70)
        Me.GBarcodeNumerico.Name = "GBarcodeNumerico"
        Me.GBarcodeNumerico.Size = New System.Drawing.Size(102, 19)
        Me.GBarcodeNumerico.TabIndex = 301
        Me.GBarcodeNumerico.TabStop = False
        Me.GBarcodeNumerico.Text = "< Grassetto >"
        Me.GBarcodeNumerico.UseVisualStyleBackColor = True
        '
        'CBarcode
        '
        Me.CBarcode.BackColor = System.Drawing.Color.White
        Me.CBarcode.Enabled = False
        Me.CBarcode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBarcode.Location = New System.Drawing.Point(99, 28)
        Me.CBarcode.MaxLength = 3
        Me.CBarcode.Name = "CBarcode"
        Me.CBarcode.Size = New System.Drawing.Size(28, 21)
        Me.CBarcode.TabIndex = 299
        '
        'DBarcode
        '
        Me.DBarcode.BackColor = System.Drawing.Color.White
        Me.DBarcode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DBarcode.Location = New System.Drawing.Point(69, 28)
        Me.DBarcode.MaxLength = 3
        Me.DBarcode.Name = "DBarcode"
        Me.DBarcode.Size = New System.Drawing.Size(28, 21)
        Me.DBarcode.TabIndex = 298
        '
        'HBarcode
        '
        Me.HBarcode.BackColor = System.Drawing.Color.White
        Me.HBarcode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HBarcode.Location = New System.Drawing.Point(162, 28)
        Me.HBarcode.MaxLength = 3
        Me.HBarcode.Name = "HBarcode"
        Me.HBarcode.Size = New System.Drawing.Size(28, 21)
        Me.HBarcode.TabIndex = 3
        '
        'LBarcode
        '
        Me.LBarcode.BackColor = System.Drawing.Color.White
        Me.LBarcode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBarcode.Location = New System.Drawing.Point(132, 28)
        Me.LBarcode.MaxLength = 3
        Me.LBarcode.Name = "LBarcode"
        Me.LBarcode.Size = New System.Drawing.Size(28, 21)
        Me.LBarcode.TabIndex = 2
        '
        'YBarcode
        '
        Me.YBarcode.BackColor = System.Drawing.Color.White
        Me.YBarcode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.YBarcode.Location = New System.Drawing.Point(35, 28)
        Me.YBarcode.MaxLength = 3
        Me.YBarcode.Name = "YBarcode"
        Me.YBarcode.Size = New System.Drawing.Size(28, 21)
        Me.YBarcode.TabIndex = 1
        '
        'XBarcode
        '
        Me.XBarcode.BackColor = System.Drawing.Color.White
        Me.XBarcode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XBarcode.Location = New System.Drawing.Point(5, 28)
        Me.XBarcode.MaxLength = 3
        Me.XBarcode.Name = "XBarcode"
        Me.XBarcode.Size = New System.Drawing.Size(28, 21)
        Me.XBarcode.TabIndex = 0
        '
        'Label15
        '
        Me.Label15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Gray
        Me.Label15.Location = New System.Drawing.Point(4, 10)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(187, 16)
        Me.Label15.TabIndex = 297
        Me.Label15.Text = "  X        Y         D       C         L       H                "
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'VisualizzaBarcode
        '
        Me.VisualizzaBarcode.AutoSize = True
        Me.VisualizzaBarcode.Cursor = System.Windows.Forms.Cursors.Hand
        Me.VisualizzaBarcode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VisualizzaBarcode.Location = New System.Drawing.Point(6, 52)
        Me.VisualizzaBarcode.Name = "VisualizzaBarcode"
        Me.VisualizzaBarcode.Size = New System.Drawing.Size(92, 19)
        Me.VisualizzaBarcode.TabIndex = 288
        Me.VisualizzaBarcode.TabStop = False
        Me.VisualizzaBarcode.Text = "< Barcode >"
        Me.VisualizzaBarcode.UseVisualStyleBackColor = True
        '
        'VisualizzaBarcodeNumerico
        '
        Me.VisualizzaBarcodeNumerico.AutoSize = True
        Me.VisualizzaBarcodeNumerico.Cursor = System.Windows.Forms.Cursors.Hand
        Me.VisualizzaBarcodeNumerico.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VisualizzaBarcodeNumerico.Location = New System.Drawing.Point(6, 88)
        Me.VisualizzaBarcodeNumerico.Name = "VisualizzaBarcodeNumerico"
        Me.VisualizzaBarcodeNumerico.Size = New System.Drawing.Size(100, 19)
        Me.VisualizzaBarcodeNumerico.TabIndex = 293
        Me.VisualizzaBarcodeNumerico.TabStop = False
        Me.VisualizzaBarcodeNumerico.Text = "< Numerico >"
        Me.VisualizzaBarcodeNumerico.UseVisualStyleBackColor = True
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.Label23)
        Me.GroupBox13.Controls.Add(Me.MargineSinistro)
        Me.GroupBox13.Controls.Add(Me.Label22)
        Me.GroupBox13.Controls.Add(Me.Label21)
        Me.GroupBox13.Controls.Add(Me.Label20)
        Me.GroupBox13.Controls.Add(Me.Label19)
        Me.GroupBox13.Controls.Add(Me.Label18)
        Me.GroupBox13.Controls.Add(Me.MargineSuperiore)
        Me.GroupBox13.Controls.Add(Me.DistanzaTraRighe)
        Me.GroupBox13.Controls.Add(Me.NumeroRighe)
        Me.GroupBox13.Controls.Add(Me.DistanzaTraColonne)
        Me.GroupBox13.Controls.Add(Me.NumeroColonne)
        Me.GroupBox13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox13.Location = New System.Drawing.Point(6, 143)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(195, 148)
        Me.GroupBox13.TabIndex = 0
        Me.GroupBox13.TabStop = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(35, 125)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(95, 15)
        Me.Label23.TabIndex = 316
        Me.Label23.Text = "Margine sinistro"
        '
        'MargineSinistro
        '
        Me.MargineSinistro.BackColor = System.Drawing.Color.White
        Me.MargineSinistro.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MargineSinistro.Location = New System.Drawing.Point(5, 122)
        Me.MargineSinistro.MaxLength = 3
        Me.MargineSinistro.Name = "MargineSinistro"
        Me.MargineSinistro.Size = New System.Drawing.Size(28, 21)
        Me.MargineSinistro.TabIndex = 5
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(35, 103)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(107, 15)
        Me.Label22.TabIndex = 314
        Me.Label22.Text = "Margine superiore"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(35, 81)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(103, 15)
        Me.Label21.TabIndex = 313
        Me.Label21.Text = "Distanza tra righe"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(35, 59)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(52, 15)
        Me.Label20.TabIndex = 312
        Me.Label20.Text = "N° righe"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(35, 37)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(119, 15)
        Me.Label19.TabIndex = 311
        Me.Label19.Text = "Distanza tra colonne"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(35, 14)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(68, 15)
        Me.Label18.TabIndex = 310
        Me.Label18.Text = "N° colonne"
        '
        'MargineSuperiore
        '
        Me.MargineSuperiore.BackColor = System.Drawing.Color.White
        Me.MargineSuperiore.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MargineSuperiore.Location = New System.Drawing.Point(5, 100)
        Me.MargineSuperiore.MaxLength = 3
        Me.MargineSuperiore.Name = "MargineSuperiore"
        Me.MargineSuperiore.Size = New System.Drawing.Size(28, 21)
        Me.MargineSuperiore.TabIndex = 4
        '
        'DistanzaTraRighe
        '
        Me.DistanzaTraRighe.BackColor = System.Drawing.Color.White
        Me.DistanzaTraRighe.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DistanzaTraRighe.Location = New System.Drawing.Point(5, 78)
        Me.DistanzaTraRighe.MaxLength = 3
        Me.DistanzaTraRighe.Name = "DistanzaTraRighe"
        Me.DistanzaTraRighe.Size = New System.Drawing.Size(28, 21)
        Me.DistanzaTraRighe.TabIndex = 3
        '
        'NumeroRighe
        '
        Me.NumeroRighe.BackColor = System.Drawing.Color.White
        Me.NumeroRighe.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumeroRighe.Location = New System.Drawing.Point(5, 56)
        Me.NumeroRighe.MaxLength = 3
        Me.NumeroRighe.Name = "NumeroRighe"
        Me.NumeroRighe.Size = New System.Drawing.Size(28, 21)
        Me.NumeroRighe.TabIndex = 2
        '
        'DistanzaTraColonne
        '
        Me.DistanzaTraColonne.BackColor = System.Drawing.Color.White
        Me.DistanzaTraColonne.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DistanzaTraColonne.Location = New System.Drawing.Point(5, 34)
        Me.DistanzaTraColonne.MaxLength = 3
        Me.DistanzaTraColonne.Name = "DistanzaTraColonne"
        Me.DistanzaTraColonne.Size = New System.Drawing.Size(28, 21)
        Me.DistanzaTraColonne.TabIndex = 1
        '
        'NumeroColonne
        '
        Me.NumeroColonne.BackColor = System.Drawing.Color.White
        Me.NumeroColonne.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumeroColonne.Location = New System.Drawing.Point(5, 12)
        Me.NumeroColonne.MaxLength = 3
        Me.NumeroColonne.Name = "NumeroColonne"
        Me.NumeroColonne.Size = New System.Drawing.Size(28, 21)
        Me.NumeroColonne.TabIndex = 0
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.GPrezzo)
        Me.GroupBox15.Controls.Add(Me.GDescrizioneLibera)
        Me.GroupBox15.Controls.Add(Me.GDescrizioneArticolo)
        Me.GroupBox15.Controls.Add(Me.GCodiceArticolo)
        Me.GroupBox15.Controls.Add(Me.CPrezzo)
        Me.GroupBox15.Controls.Add(Me.DPrezzo)
        Me.GroupBox15.Controls.Add(Me.YPrezzo)
        Me.GroupBox15.Controls.Add(Me.XPrezzo)
        Me.GroupBox15.Controls.Add(Me.CDescrizioneLibera)
        Me.GroupBox15.Controls.Add(Me.DDescrizioneLibera)
        Me.GroupBox15.Controls.Add(Me.YDescrizioneLibera)
        Me.GroupBox15.Controls.Add(Me.XDescrizioneLibera)
        Me.GroupBox15.Controls.Add(Me.CDescrizioneArticolo)
        Me.GroupBox15.Controls.Add(Me.DDescrizioneArticolo)
        Me.GroupBox15.Controls.Add(Me.YDescrizioneArticolo)
        Me.GroupBox15.Controls.Add(Me.XDescrizioneArticolo)
        Me.GroupBox15.Controls.Add(Me.CCodiceArticolo)
        Me.GroupBox15.Controls.Add(Me.DCodiceArticolo)
        Me.GroupBox15.Controls.Add(Me.YCodiceArticolo)
        Me.GroupBox15.Controls.Add(Me.XCodiceArticolo)
        Me.GroupBox15.Controls.Add(Me.Label10)
        Me.GroupBox15.Controls.Add(Me.VisualizzaPrezzo)
        Me.GroupBox15.Controls.Add(Me.VisualizzaDescrizioneLibera)
        Me.GroupBox15.Controls.Add(Me.VisualizzaDescrizioneArticolo)
        Me.GroupBox15.Controls.Add(Me.VisualizzaCodiceArticolo)
        Me.GroupBox15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox15.Location = New System.Drawing.Point(6, 396)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(195, 210)
        Me.GroupBox15.TabIndex = 2
        Me.GroupBox15.TabStop = False
        '
        'GPrezzo
        '
        Me.GPrezzo.AutoSize = True
        Me.GPrezzo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GPrezzo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GPrezzo.Location = New System.Drawing.Point(135, 167)
        Me.GPrezzo.Name = "GPrezzo"
        Me.GPrezzo.Size = New System.Drawing.Size(54, 19)
        Me.GPrezzo.TabIndex = 300
        Me.GPrezzo.TabStop = False
        Me.GPrezzo.Text = "< G >"
        Me.GPrezzo.UseVisualStyleBackColor = True
        '
        'GDescrizioneLibera
        '
        Me.GDescrizioneLibera.AutoSize = True
        Me.GDescrizioneLibera.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GDescrizioneLibera.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GDescrizioneLibera.Location = New System.Drawing.Point(135, 122)
        Me.GDescrizioneLibera.Name = "GDescrizioneLibera"
        Me.GDescrizioneLibera.Size = New System.Drawing.Size(54, 19)
        Me.GDescrizioneLibera.TabIndex = 299
        Me.GDescrizioneLibera.TabStop = False
        Me.GDescrizioneLibera.Text = "< G >"
        Me.GDescrizioneLibera.UseVisualStyleBackColor = True
        '
        'GDescrizioneArticolo
        '
        Me.GDescrizioneArticolo.AutoSize = True
        Me.GDescrizioneArticolo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GDescrizioneArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GDescrizioneArticolo.Location = New System.Drawing.Point(135, 77)
        Me.GDescrizioneArticolo.Name = "GDescrizioneArticolo"
        Me.GDescrizioneArticolo.Size = New System.Drawing.Size(54, 19)
        Me.GDescrizioneArticolo.TabIndex = 298
        Me.GDescrizioneArticolo.TabStop = False
        Me.GDescrizioneArticolo.Text = "< G >"
        Me.GDescrizioneArticolo.UseVisualStyleBackColor = True
        '
        'GCodiceArticolo
        '
        Me.GCodiceArticolo.AutoSize = True
        Me.GCodiceArticolo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GCodiceArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GCodiceArticolo.Location = New System.Drawing.Point(135, 31)
        Me.GCodiceArticolo.Name = "GCodiceArticolo"
        Me.GCodiceArticolo.Size = New System.Drawing.Size(54, 19)
        Me.GCodiceArticolo.TabIndex = 297
        Me.GCodiceArticolo.TabStop = False
        Me.GCodiceArticolo.Text = "< G >"
        Me.GCodiceArticolo.UseVisualStyleBackColor = True
        '
        'CPrezzo
        '
        Me.CPrezzo.BackColor = System.Drawing.Color.White
        Me.CPrezzo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CPrezzo.Location = New System.Drawing.Point(99, 165)
        Me.CPrezzo.MaxLength = 3
        Me.CPrezzo.Name = "CPrezzo"
        Me.CPrezzo.Size = New System.Drawing.Size(28, 21)
        Me.CPrezzo.TabIndex = 19
        '
        'DPrezzo
        '
        Me.DPrezzo.BackColor = System.Drawing.Color.White
        Me.DPrezzo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DPrezzo.Location = New System.Drawing.Point(69, 165)
        Me.DPrezzo.MaxLength = 3
        Me.DPrezzo.Name = "DPrezzo"
        Me.DPrezzo.Size = New System.Drawing.Size(28, 21)
        Me.DPrezzo.TabIndex = 18
        '
        'YPrezzo
        '
        Me.YPrezzo.BackColor = System.Drawing.Color.White
        Me.YPrezzo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.YPrezzo.Location = New System.Drawing.Point(34, 165)
        Me.YPrezzo.MaxLength = 3
        Me.YPrezzo.Name = "YPrezzo"
        Me.YPrezzo.Size = New System.Drawing.Size(28, 21)
        Me.YPrezzo.TabIndex = 17
        '
        'XPrezzo
        '
        Me.XPrezzo.BackColor = System.Drawing.Color.White
        Me.XPrezzo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XPrezzo.Location = New System.Drawing.Point(4, 165)
        Me.XPrezzo.MaxLength = 3
        Me.XPrezzo.Name = "XPrezzo"
        Me.XPrezzo.Size = New System.Drawing.Size(28, 21)
        Me.XPrezzo.TabIndex = 16
        '
        'CDescrizioneLibera
        '
        Me.CDescrizioneLibera.BackColor = System.Drawing.Color.White
        Me.CDescrizioneLibera.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CDescrizioneLibera.Location = New System.Drawing.Point(99, 120)
        Me.CDescrizioneLibera.MaxLength = 3
        Me.CDescrizioneLibera.Name = "CDescrizioneLibera"
        Me.CDescrizioneLibera.Size = New System.Drawing.Size(28, 21)
        Me.CDescrizioneLibera.TabIndex = 15
        '
        'DDescrizioneLibera
        '
        Me.DDescrizioneLibera.BackColor = System.Drawing.Color.White
        Me.DDescrizioneLibera.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DDescrizioneLibera.Location = New System.Drawing.Point(69, 120)
        Me.DDescrizioneLibera.MaxLength = 3
        Me.DDescrizioneLibera.Name = "DDescrizioneLibera"
        Me.DDescrizioneLibera.Size = New System.Drawing.Size(28, 21)
        Me.DDescrizioneLibera.TabIndex = 14
        '
        'YDescrizioneLibera
        '
        Me.YDescrizioneLibera.BackColor = System.Drawing.Color.White
        Me.YDescrizioneLibera.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.YDescrizioneLibera.Location = New System.Drawing.Point(34, 120)
        Me.YDescrizioneLibera.MaxLength = 3
        Me.YDescrizioneLibera.Name = "YDescrizioneLibera"
        Me.YDescrizioneLibera.Size = New System.Drawing.Size(28, 21)
        Me.YDescrizioneLibera.TabIndex = 13
        '
        'XDescrizioneLibera
        '
        Me.XDescrizioneLibera.BackColor = System.Drawing.Color.White
        Me.XDescrizioneLibera.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XDescrizioneLibera.Location = New System.Drawing.Point(4, 120)
        Me.XDescrizioneLibera.MaxLength = 3
        Me.XDescrizioneLibera.Name = "XDescrizioneLibera"
        Me.XDescrizioneLibera.Size = New System.Drawing.Size(28, 21)
        Me.XDescrizioneLibera.TabIndex = 12
        '
        'CDescrizioneArticolo
        '
        Me.CDescrizioneArticolo.BackColor = System.Drawing.Color.White
        Me.CDescrizioneArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CDescrizioneArticolo.Location = New System.Drawing.Point(99, 75)
        Me.CDescrizioneArticolo.MaxLength = 3
        Me.CDescrizioneArticolo.Name = "CDescrizioneArticolo"
        Me.CDescrizioneArticolo.Size = New System.Drawing.Size(28, 21)
        Me.CDescrizioneArticolo.TabIndex = 11
        '
        'DDescrizioneArticolo
        '
        Me.DDescrizioneArticolo.BackColor = System.Drawing.Color.White
        Me.DDescrizioneArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DDescrizioneArticolo.Location = New System.Drawing.Point(69, 75)
        Me.DDescrizioneArticolo.MaxLength = 3
        Me.DDescrizioneArticolo.Name = "DDescrizioneArticolo"
        Me.DDescrizioneArticolo.Size = New System.Drawing.Size(28, 21)
        Me.DDescrizioneArticolo.TabIndex = 10
        '
        'YDescrizioneArticolo
        '
        Me.YDescrizioneArticolo.BackColor = System.Drawing.Color.White
        Me.YDescrizioneArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.YDescrizioneArticolo.Location = New System.Drawing.Point(34, 75)
        Me.YDescrizioneArticolo.MaxLength = 3
        Me.YDescrizioneArticolo.Name = "YDescrizioneArticolo"
        Me.YDescrizioneArticolo.Size = New System.Drawing.Size(28, 21)
        Me.YDescrizioneArticolo.TabIndex = 9
        '
        'XDescrizioneArticolo
        '
        Me.XDescrizioneArticolo.BackColor = System.Drawing.Color.White
        Me.XDescrizioneArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XDescrizioneArticolo.Location = New System.Drawing.Point(4, 75)
        Me.XDescrizioneArticolo.MaxLength = 3
        Me.XDescrizioneArticolo.Name = "XDescrizioneArticolo"
        Me.XDescrizioneArticolo.Size = New System.Drawing.Size(28, 21)
        Me.XDescrizioneArticolo.TabIndex = 8
        '
        'CCodiceArticolo
        '
        Me.CCodiceArticolo.BackColor = System.Drawing.Color.White
        Me.CCodiceArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CCodiceArticolo.Location = New System.Drawing.Point(99, 29)
        Me.CCodiceArticolo.MaxLength = 3
        Me.CCodiceArticolo.Name = "CCodiceArticolo"
        Me.CCodiceArticolo.Size = New System.Drawing.Size(28, 21)
        Me.CCodiceArticolo.TabIndex = 7
        '
        'DCodiceArticolo
        '
        Me.DCodiceArticolo.BackColor = System.Drawing.Color.White
        Me.DCodiceArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DCodiceArticolo.Location = New System.Drawing.Point(69, 29)
        Me.DCodiceArticolo.MaxLength = 3
        Me.DCodiceArticolo.Name = "DCodiceArticolo"
        Me.DCodiceArticolo.Size = New System.Drawing.Size(28, 21)
        Me.DCodiceArticolo.TabIndex = 6
        '
        'YCodiceArticolo
        '
        Me.YCodiceArticolo.BackColor = System.Drawing.Color.White
        Me.YCodiceArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.YCodiceArticolo.Location = New System.Drawing.Point(34, 29)
        Me.YCodiceArticolo.MaxLength = 3
        Me.YCodiceArticolo.Name = "YCodiceArticolo"
        Me.YCodiceArticolo.Size = New System.Drawing.Size(28, 21)
        Me.YCodiceArticolo.TabIndex = 5
        '
        'XCodiceArticolo
        '
        Me.XCodiceArticolo.BackColor = System.Drawing.Color.White
        Me.XCodiceArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XCodiceArticolo.Location = New System.Drawing.Point(4, 29)
        Me.XCodiceArticolo.MaxLength = 3
        Me.XCodiceArticolo.Name = "XCodiceArticolo"
        Me.XCodiceArticolo.Size = New System.Drawing.Size(28, 21)
        Me.XCodiceArticolo.TabIndex = 4
        '
        'Label10
        '
        Me.Label10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.DimGray
        Me.Label10.Location = New System.Drawing.Point(4, 11)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(187, 16)
        Me.Label10.TabIndex = 296
        Me.Label10.Text = "  X        Y         D       C"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'VisualizzaPrezzo
        '
        Me.VisualizzaPrezzo.AutoSize = True
        Me.VisualizzaPrezzo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.VisualizzaPrezzo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VisualizzaPrezzo.Location = New System.Drawing.Point(4, 189)
        Me.VisualizzaPrezzo.Name = "VisualizzaPrezzo"
        Me.VisualizzaPrezzo.Size = New System.Drawing.Size(62, 19)
        Me.VisualizzaPrezzo.TabIndex = 292
        Me.VisualizzaPrezzo.TabStop = False
        Me.VisualizzaPrezzo.Text = "Prezzo"
        Me.VisualizzaPrezzo.UseVisualStyleBackColor = True
        '
        'VisualizzaDescrizioneLibera
        '
        Me.VisualizzaDescrizioneLibera.AutoSize = True
        Me.VisualizzaDescrizioneLibera.Cursor = System.Windows.Forms.Cursors.Hand
        Me.VisualizzaDescrizioneLibera.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VisualizzaDescrizioneLibera.Location = New System.Drawing.Point(4, 144)
        Me.VisualizzaDescrizioneLibera.Name = "VisualizzaDescrizioneLibera"
        Me.VisualizzaDescrizioneLibera.Size = New System.Drawing.Size(137, 19)
        Me.VisualizzaDescrizioneLibera.TabIndex = 291
        Me.VisualizzaDescrizioneLibera.TabStop = False
        Me.VisualizzaDescrizioneLibera.Text = "Descrizione libera ..."
        Me.VisualizzaDescrizioneLibera.UseVisualStyleBackColor = True
        '
        'VisualizzaDescrizioneArticolo
        '
        Me.VisualizzaDescrizioneArticolo.AutoSize = True
        Me.VisualizzaDescrizioneArticolo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.VisualizzaDescrizioneArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VisualizzaDescrizioneArticolo.Location = New System.Drawing.Point(4, 99)
        Me.VisualizzaDescrizioneArticolo.Name = "VisualizzaDescrizioneArticolo"
        Me.VisualizzaDescrizioneArticolo.Size = New System.Drawing.Size(134, 19)
        Me.VisualizzaDescrizioneArticolo.TabIndex = 290
        Me.VisualizzaDescrizioneArticolo.TabStop = False
        Me.VisualizzaDescrizioneArticolo.Text = "Descrizione articolo"
        Me.VisualizzaDescrizioneArticolo.UseVisualStyleBackColor = True
        '
        'VisualizzaCodiceArticolo
        '
        Me.VisualizzaCodiceArticolo.AutoSize = True
        Me.VisualizzaCodiceArticolo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.VisualizzaCodiceArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VisualizzaCodiceArticolo.Location = New System.Drawing.Point(4, 54)
        Me.VisualizzaCodiceArticolo.Name = "VisualizzaCodiceArticolo"
        Me.VisualizzaCodiceArticolo.Size = New System.Drawing.Size(108, 19)
        Me.VisualizzaCodiceArticolo.TabIndex = 289
        Me.VisualizzaCodiceArticolo.TabStop = False
        Me.VisualizzaCodiceArticolo.Text = "Codice articolo"
        Me.VisualizzaCodiceArticolo.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox12.Controls.Add(Me.PanelCopriAnteprima)
        Me.GroupBox12.Controls.Add(Me.Viewer1)
        Me.GroupBox12.Controls.Add(Me.LabelEtichetteDaStampare)
        Me.GroupBox12.Controls.Add(Me.Label9)
        Me.GroupBox12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox12.ForeColor = System.Drawing.SystemColors.InfoText
        Me.GroupBox12.Location = New System.Drawing.Point(0, -5)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(1033, 599)
        Me.GroupBox12.TabIndex = 284
        Me.GroupBox12.TabStop = False
        '
        'PanelCopriAnteprima
        '
        Me.PanelCopriAnteprima.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelCopriAnteprima.BackColor = System.Drawing.Color.White
        Me.PanelCopriAnteprima.Controls.Add(Me.ImmagineAnimata)
        Me.PanelCopriAnteprima.Controls.Add(Me.Label11)
        Me.PanelCopriAnteprima.Controls.Add(Me.PictureBox2)
        Me.PanelCopriAnteprima.Location = New System.Drawing.Point(4, 29)
        Me.PanelCopriAnteprima.Name = "PanelCopriAnteprima"
        Me.PanelCopriAnteprima.Size = New System.Drawing.Size(1025, 566)
        Me.PanelCopriAnteprima.TabIndex = 287
        Me.PanelCopriAnteprima.Visible = False
        '
        'ImmagineAnimata
        '
        Me.ImmagineAnimata.Image = CType(resources.GetObject("ImmagineAnimata.Image"), System.Drawing.Image)
        Me.ImmagineAnimata.Location = New System.Drawing.Point(504, 229)
        Me.ImmagineAnimata.Name = "ImmagineAnimata"
        Me.ImmagineAnimata.Size = New System.Drawing.Size(32, 32)
        Me.ImmagineAnimata.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineAnimata.TabIndex = 194
        Me.ImmagineAnimata.TabStop = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Gray
        Me.Label11.Location = New System.Drawing.Point(425, 320)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(209, 15)
        Me.Label11.TabIndex = 312
        Me.Label11.Text = "Aggiornamento anteprima in corso ..."
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(480, 190)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(80, 117)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 313
        Me.PictureBox2.TabStop = False
        '
        'Viewer1
        '
        Me.Viewer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Viewer1.BackColor = System.Drawing.SystemColors.Control
        Me.Viewer1.Document = New DataDynamics.ActiveReports.Document.Document("ARNet Document")
        Me.Viewer1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Viewer1.Location = New System.Drawing.Point(6, 30)
        Me.Viewer1.Name = "Viewer1"
        Me.Viewer1.ReportViewer.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Viewer1.ReportViewer.DisplayUnits = DataDynamics.ActiveReports.Viewer.DisplayUnits.Metric
        Me.Viewer1.ReportViewer.MultiplePageCols = 3
        Me.Viewer1.ReportViewer.MultiplePageRows = 2
        Me.Viewer1.ReportViewer.ViewType = DataDynamics.ActiveReports.Viewer.ViewType.Normal
        Me.Viewer1.Size = New System.Drawing.Size(1023, 565)
        Me.Viewer1.TabIndex = 151
        Me.Viewer1.TableOfContents.Text = "Table Of Contents"
        Me.Viewer1.TableOfContents.Width = 200
        Me.Viewer1.TabTitleLength = 35
        Me.Viewer1.Toolbar.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'Label9
        '
        Me.Label9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.BackColor = System.Drawing.Color.Gray
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(4, 11)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(1025, 16)
        Me.Label9.TabIndex = 150
        Me.Label9.Text = "ANTEPRIMA (foglio A4)"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.TabControl1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ImageList = Me.ImageList1
        Me.TabControl1.Location = New System.Drawing.Point(218, 60)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1043, 623)
        Me.TabControl1.TabIndex = 285
        Me.TabControl1.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1035, 595)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Elenco Etichette"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GroupBox12)
        Me.TabPage4.Location = New System.Drawing.Point(4, 24)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(1035, 595)
        Me.TabPage4.TabIndex = 2
        Me.TabPage4.Text = "  Anteprima  "
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Label16)
        Me.GroupBox9.Controls.Add(Me.Label17)
        Me.GroupBox9.Controls.Add(Me.NumeroRigaPrimaEtichetta)
        Me.GroupBox9.Controls.Add(Me.NumeroColonnaPrimaEtichetta)
        Me.GroupBox9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.Location = New System.Drawing.Point(6, 87)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(195, 58)
        Me.GroupBox9.TabIndex = 317
        Me.GroupBox9.TabStop = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(35, 36)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(114, 15)
        Me.Label16.TabIndex = 311
        Me.Label16.Text = "N° Riga 1° etichetta"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(35, 13)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(135, 15)
        Me.Label17.TabIndex = 310
        Me.Label17.Text = "N° Colonna 1° etichetta"
        '
        'NumeroRigaPrimaEtichetta
        '
        Me.NumeroRigaPrimaEtichetta.BackColor = System.Drawing.Color.WhiteSmoke
        Me.NumeroRigaPrimaEtichetta.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumeroRigaPrimaEtichetta.Location = New System.Drawing.Point(5, 33)
        Me.NumeroRigaPrimaEtichetta.MaxLength = 3
        Me.NumeroRigaPrimaEtichetta.Name = "NumeroRigaPrimaEtichetta"
        Me.NumeroRigaPrimaEtichetta.Size = New System.Drawing.Size(28, 21)
        Me.NumeroRigaPrimaEtichetta.TabIndex = 1
        Me.NumeroRigaPrimaEtichetta.Text = "1"
        '
        'NumeroColonnaPrimaEtichetta
        '
        Me.NumeroColonnaPrimaEtichetta.BackColor = System.Drawing.Color.WhiteSmoke
        Me.NumeroColonnaPrimaEtichetta.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumeroColonnaPrimaEtichetta.Location = New System.Drawing.Point(5, 11)
        Me.NumeroColonnaPrimaEtichetta.MaxLength = 3
        Me.NumeroColonnaPrimaEtichetta.Name = "NumeroColonnaPrimaEtichetta"
        Me.NumeroColonnaPrimaEtichetta.Size = New System.Drawing.Size(28, 21)
        Me.NumeroColonnaPrimaEtichetta.TabIndex = 0
        Me.NumeroColonnaPrimaEtichetta.Text = "1"
        '
        'MenuStrip2
        '
        Me.MenuStrip2.AutoSize = False
        Me.MenuStrip2.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MenuStrip2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.MenuStrip2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Chiudi, Me.Inserisci, Me.ResetElenco, Me.AggiornaAnteprima, Me.Stampa})
        Me.MenuStrip2.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Size = New System.Drawing.Size(1264, 50)
        Me.MenuStrip2.TabIndex = 286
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
        'Inserisci
        '
        Me.Inserisci.AutoSize = False
        Me.Inserisci.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Inserisci.ForeColor = System.Drawing.Color.Black
        Me.Inserisci.Image = CType(resources.GetObject("Inserisci.Image"), System.Drawing.Image)
        Me.Inserisci.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Inserisci.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Inserisci.Name = "Inserisci"
        Me.Inserisci.Size = New System.Drawing.Size(120, 50)
        Me.Inserisci.Text = "Inserisci Articoli"
        Me.Inserisci.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Inserisci.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ResetElenco
        '
        Me.ResetElenco.AutoSize = False
        Me.ResetElenco.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetElenco.ForeColor = System.Drawing.Color.Black
        Me.ResetElenco.Image = CType(resources.GetObject("ResetElenco.Image"), System.Drawing.Image)
        Me.ResetElenco.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ResetElenco.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ResetElenco.Name = "ResetElenco"
        Me.ResetElenco.Size = New System.Drawing.Size(120, 50)
        Me.ResetElenco.Text = "Reset Elenco"
        Me.ResetElenco.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ResetElenco.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'AggiornaAnteprima
        '
        Me.AggiornaAnteprima.AutoSize = False
        Me.AggiornaAnteprima.Enabled = False
        Me.AggiornaAnteprima.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AggiornaAnteprima.ForeColor = System.Drawing.Color.Black
        Me.AggiornaAnteprima.Image = CType(resources.GetObject("AggiornaAnteprima.Image"), System.Drawing.Image)
        Me.AggiornaAnteprima.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AggiornaAnteprima.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.AggiornaAnteprima.Name = "AggiornaAnteprima"
        Me.AggiornaAnteprima.Size = New System.Drawing.Size(120, 50)
        Me.AggiornaAnteprima.Text = "Aggiorna Anteprima"
        Me.AggiornaAnteprima.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AggiornaAnteprima.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Stampa
        '
        Me.Stampa.AutoSize = False
        Me.Stampa.Enabled = False
        Me.Stampa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Stampa.ForeColor = System.Drawing.Color.Black
        Me.Stampa.Image = CType(resources.GetObject("Stampa.Image"), System.Drawing.Image)
        Me.Stampa.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Stampa.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Stampa.Name = "Stampa"
        Me.Stampa.Size = New System.Drawing.Size(120, 50)
        Me.Stampa.Text = "Stampa Etichette"
        Me.Stampa.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Stampa.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ProgressBarMenu
        '
        Me.ProgressBarMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarMenu.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBarMenu.Location = New System.Drawing.Point(-1, 50)
        Me.ProgressBarMenu.Name = "ProgressBarMenu"
        Me.ProgressBarMenu.Size = New System.Drawing.Size(1266, 6)
        Me.ProgressBarMenu.TabIndex = 297
        '
        'LabelMenuTitolo
        '
        Me.LabelMenuTitolo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelMenuTitolo.AutoSize = True
        Me.LabelMenuTitolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.LabelMenuTitolo.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMenuTitolo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LabelMenuTitolo.Location = New System.Drawing.Point(837, 3)
        Me.LabelMenuTitolo.Name = "LabelMenuTitolo"
        Me.LabelMenuTitolo.Size = New System.Drawing.Size(363, 43)
        Me.LabelMenuTitolo.TabIndex = 298
        Me.LabelMenuTitolo.Text = "» stampa etichette ..."
        '
        'ComponentiElenco
        '
        Me.ComponentiElenco.Controls.Add(Me.GroupBoxMagazzino)
        Me.ComponentiElenco.Controls.Add(Me.GroupBox1)
        Me.ComponentiElenco.Controls.Add(Me.GroupBoxCampiRinominabili)
        Me.ComponentiElenco.Controls.Add(Me.GroupBox7)
        Me.ComponentiElenco.Controls.Add(Me.GroupBox6)
        Me.ComponentiElenco.Controls.Add(Me.GroupBox4)
        Me.ComponentiElenco.Controls.Add(Me.GroupBox5)
        Me.ComponentiElenco.Controls.Add(Me.GroupBox3)
        Me.ComponentiElenco.Location = New System.Drawing.Point(4, 54)
        Me.ComponentiElenco.Name = "ComponentiElenco"
        Me.ComponentiElenco.Size = New System.Drawing.Size(208, 628)
        Me.ComponentiElenco.TabIndex = 299
        Me.ComponentiElenco.TabStop = False
        '
        'GroupBoxMagazzino
        '
        Me.GroupBoxMagazzino.BackColor = System.Drawing.Color.White
        Me.GroupBoxMagazzino.Controls.Add(Me.LabelMagazzino)
        Me.GroupBoxMagazzino.Controls.Add(Me.CodiceMagazzino)
        Me.GroupBoxMagazzino.Controls.Add(Me.Magazzino)
        Me.GroupBoxMagazzino.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBoxMagazzino.ForeColor = System.Drawing.Color.Gray
        Me.GroupBoxMagazzino.Location = New System.Drawing.Point(6, 7)
        Me.GroupBoxMagazzino.Name = "GroupBoxMagazzino"
        Me.GroupBoxMagazzino.Size = New System.Drawing.Size(195, 60)
        Me.GroupBoxMagazzino.TabIndex = 287
        Me.GroupBoxMagazzino.TabStop = False
        '
        'LabelMagazzino
        '
        Me.LabelMagazzino.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelMagazzino.BackColor = System.Drawing.Color.DarkGray
        Me.LabelMagazzino.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMagazzino.ForeColor = System.Drawing.Color.White
        Me.LabelMagazzino.Location = New System.Drawing.Point(4, 11)
        Me.LabelMagazzino.Name = "LabelMagazzino"
        Me.LabelMagazzino.Size = New System.Drawing.Size(187, 19)
        Me.LabelMagazzino.TabIndex = 149
        Me.LabelMagazzino.Text = "Magazzino"
        Me.LabelMagazzino.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CodiceMagazzino
        '
        Me.CodiceMagazzino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CodiceMagazzino.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CodiceMagazzino.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceMagazzino.FormattingEnabled = True
        Me.CodiceMagazzino.Location = New System.Drawing.Point(23, 32)
        Me.CodiceMagazzino.Name = "CodiceMagazzino"
        Me.CodiceMagazzino.Size = New System.Drawing.Size(39, 23)
        Me.CodiceMagazzino.TabIndex = 1
        Me.CodiceMagazzino.Visible = False
        '
        'Magazzino
        '
        Me.Magazzino.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Magazzino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Magazzino.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Magazzino.Enabled = False
        Me.Magazzino.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Magazzino.FormattingEnabled = True
        Me.Magazzino.ItemHeight = 15
        Me.Magazzino.Location = New System.Drawing.Point(4, 32)
        Me.Magazzino.Name = "Magazzino"
        Me.Magazzino.Size = New System.Drawing.Size(187, 23)
        Me.Magazzino.TabIndex = 0
        Me.Magazzino.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LabelDescrizione)
        Me.GroupBox1.Controls.Add(Me.LabelCodice)
        Me.GroupBox1.Controls.Add(Me.CercaIniziali)
        Me.GroupBox1.Controls.Add(Me.Descrizione)
        Me.GroupBox1.Controls.Add(Me.Codice)
        Me.GroupBox1.Controls.Add(Me.CercaEsatta)
        Me.GroupBox1.Controls.Add(Me.CercaInQualunqueParte)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(6, 65)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(195, 120)
        Me.GroupBox1.TabIndex = 285
        Me.GroupBox1.TabStop = False
        '
        'LabelDescrizione
        '
        Me.LabelDescrizione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelDescrizione.BackColor = System.Drawing.Color.White
        Me.LabelDescrizione.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelDescrizione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDescrizione.ForeColor = System.Drawing.Color.Silver
        Me.LabelDescrizione.Location = New System.Drawing.Point(7, 36)
        Me.LabelDescrizione.Name = "LabelDescrizione"
        Me.LabelDescrizione.Size = New System.Drawing.Size(180, 18)
        Me.LabelDescrizione.TabIndex = 42
        Me.LabelDescrizione.Text = "Descrizione ..."
        Me.LabelDescrizione.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCodice
        '
        Me.LabelCodice.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCodice.BackColor = System.Drawing.Color.White
        Me.LabelCodice.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCodice.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCodice.ForeColor = System.Drawing.Color.Silver
        Me.LabelCodice.Location = New System.Drawing.Point(7, 14)
        Me.LabelCodice.Name = "LabelCodice"
        Me.LabelCodice.Size = New System.Drawing.Size(180, 18)
        Me.LabelCodice.TabIndex = 41
        Me.LabelCodice.Text = "Codice ..."
        Me.LabelCodice.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CercaIniziali
        '
        Me.CercaIniziali.AutoSize = True
        Me.CercaIniziali.Checked = True
        Me.CercaIniziali.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CercaIniziali.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CercaIniziali.ForeColor = System.Drawing.Color.Black
        Me.CercaIniziali.Location = New System.Drawing.Point(6, 60)
        Me.CercaIniziali.Name = "CercaIniziali"
        Me.CercaIniziali.Size = New System.Drawing.Size(80, 18)
        Me.CercaIniziali.TabIndex = 4
        Me.CercaIniziali.TabStop = True
        Me.CercaIniziali.Text = "... da iniziali"
        Me.CercaIniziali.UseVisualStyleBackColor = True
        '
        'Descrizione
        '
        Me.Descrizione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Descrizione.BackColor = System.Drawing.Color.White
        Me.Descrizione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Descrizione.Location = New System.Drawing.Point(6, 35)
        Me.Descrizione.Name = "Descrizione"
        Me.Descrizione.Size = New System.Drawing.Size(183, 21)
        Me.Descrizione.TabIndex = 1
        '
        'Codice
        '
        Me.Codice.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Codice.BackColor = System.Drawing.Color.White
        Me.Codice.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Codice.Location = New System.Drawing.Point(6, 13)
        Me.Codice.Name = "Codice"
        Me.Codice.Size = New System.Drawing.Size(183, 21)
        Me.Codice.TabIndex = 0
        '
        'CercaEsatta
        '
        Me.CercaEsatta.AutoSize = True
        Me.CercaEsatta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CercaEsatta.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CercaEsatta.ForeColor = System.Drawing.Color.Black
        Me.CercaEsatta.Location = New System.Drawing.Point(6, 78)
        Me.CercaEsatta.Name = "CercaEsatta"
        Me.CercaEsatta.Size = New System.Drawing.Size(146, 18)
        Me.CercaEsatta.TabIndex = 8
        Me.CercaEsatta.Text = "... corrispondenza esatta"
        Me.CercaEsatta.UseVisualStyleBackColor = True
        '
        'CercaInQualunqueParte
        '
        Me.CercaInQualunqueParte.AutoSize = True
        Me.CercaInQualunqueParte.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CercaInQualunqueParte.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CercaInQualunqueParte.ForeColor = System.Drawing.Color.Black
        Me.CercaInQualunqueParte.Location = New System.Drawing.Point(6, 96)
        Me.CercaInQualunqueParte.Name = "CercaInQualunqueParte"
        Me.CercaInQualunqueParte.Size = New System.Drawing.Size(126, 18)
        Me.CercaInQualunqueParte.TabIndex = 5
        Me.CercaInQualunqueParte.Text = "... in qualunque parte"
        Me.CercaInQualunqueParte.UseVisualStyleBackColor = True
        '
        'GroupBoxCampiRinominabili
        '
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.LabelPrezzoA)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.LabelCampo5)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.Campo5)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.LabelPrezzoDa)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.PrezzoDa)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.LabelCampo4)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.Campo4)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.Label2)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.LabelCampo3)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.LabelCampo2)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.PrezzoA)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.LabelCampo1)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.Campo3)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.Label3)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.Campo2)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.Campo1)
        Me.GroupBoxCampiRinominabili.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxCampiRinominabili.Location = New System.Drawing.Point(6, 183)
        Me.GroupBoxCampiRinominabili.Name = "GroupBoxCampiRinominabili"
        Me.GroupBoxCampiRinominabili.Size = New System.Drawing.Size(195, 182)
        Me.GroupBoxCampiRinominabili.TabIndex = 286
        Me.GroupBoxCampiRinominabili.TabStop = False
        '
        'LabelPrezzoA
        '
        Me.LabelPrezzoA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelPrezzoA.BackColor = System.Drawing.Color.White
        Me.LabelPrezzoA.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelPrezzoA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPrezzoA.ForeColor = System.Drawing.Color.Silver
        Me.LabelPrezzoA.Location = New System.Drawing.Point(7, 157)
        Me.LabelPrezzoA.Name = "LabelPrezzoA"
        Me.LabelPrezzoA.Size = New System.Drawing.Size(160, 18)
        Me.LabelPrezzoA.TabIndex = 167
        Me.LabelPrezzoA.Text = "Prezzo a ..."
        Me.LabelPrezzoA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCampo5
        '
        Me.LabelCampo5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCampo5.BackColor = System.Drawing.Color.White
        Me.LabelCampo5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCampo5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo5.ForeColor = System.Drawing.Color.Silver
        Me.LabelCampo5.Location = New System.Drawing.Point(7, 111)
        Me.LabelCampo5.Name = "LabelCampo5"
        Me.LabelCampo5.Size = New System.Drawing.Size(163, 18)
        Me.LabelCampo5.TabIndex = 44
        Me.LabelCampo5.Text = "Gruppo Provv ..."
        Me.LabelCampo5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Campo5
        '
        Me.Campo5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Campo5.BackColor = System.Drawing.Color.White
        Me.Campo5.FormattingEnabled = True
        Me.Campo5.IntegralHeight = False
        Me.Campo5.Location = New System.Drawing.Point(5, 109)
        Me.Campo5.Name = "Campo5"
        Me.Campo5.Size = New System.Drawing.Size(185, 23)
        Me.Campo5.TabIndex = 43
        '
        'LabelPrezzoDa
        '
        Me.LabelPrezzoDa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelPrezzoDa.BackColor = System.Drawing.Color.White
        Me.LabelPrezzoDa.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelPrezzoDa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPrezzoDa.ForeColor = System.Drawing.Color.Silver
        Me.LabelPrezzoDa.Location = New System.Drawing.Point(7, 135)
        Me.LabelPrezzoDa.Name = "LabelPrezzoDa"
        Me.LabelPrezzoDa.Size = New System.Drawing.Size(160, 18)
        Me.LabelPrezzoDa.TabIndex = 166
        Me.LabelPrezzoDa.Text = "Prezzo da ..."
        Me.LabelPrezzoDa.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PrezzoDa
        '
        Me.PrezzoDa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PrezzoDa.BackColor = System.Drawing.Color.White
        Me.PrezzoDa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrezzoDa.Location = New System.Drawing.Point(5, 134)
        Me.PrezzoDa.Name = "PrezzoDa"
        Me.PrezzoDa.Size = New System.Drawing.Size(164, 21)
        Me.PrezzoDa.TabIndex = 160
        Me.PrezzoDa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelCampo4
        '
        Me.LabelCampo4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCampo4.BackColor = System.Drawing.Color.White
        Me.LabelCampo4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCampo4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo4.ForeColor = System.Drawing.Color.Silver
        Me.LabelCampo4.Location = New System.Drawing.Point(7, 86)
        Me.LabelCampo4.Name = "LabelCampo4"
        Me.LabelCampo4.Size = New System.Drawing.Size(163, 18)
        Me.LabelCampo4.TabIndex = 42
        Me.LabelCampo4.Text = "Campo 4 ..."
        Me.LabelCampo4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Campo4
        '
        Me.Campo4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Campo4.BackColor = System.Drawing.Color.White
        Me.Campo4.FormattingEnabled = True
        Me.Campo4.IntegralHeight = False
        Me.Campo4.Location = New System.Drawing.Point(5, 85)
        Me.Campo4.Name = "Campo4"
        Me.Campo4.Size = New System.Drawing.Size(185, 23)
        Me.Campo4.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(172, 158)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(14, 15)
        Me.Label2.TabIndex = 165
        Me.Label2.Text = "€"
        '
        'LabelCampo3
        '
        Me.LabelCampo3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCampo3.BackColor = System.Drawing.Color.White
        Me.LabelCampo3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCampo3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo3.ForeColor = System.Drawing.Color.Silver
        Me.LabelCampo3.Location = New System.Drawing.Point(7, 63)
        Me.LabelCampo3.Name = "LabelCampo3"
        Me.LabelCampo3.Size = New System.Drawing.Size(163, 18)
        Me.LabelCampo3.TabIndex = 40
        Me.LabelCampo3.Text = "Campo 3 ..."
        Me.LabelCampo3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCampo2
        '
        Me.LabelCampo2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCampo2.BackColor = System.Drawing.Color.White
        Me.LabelCampo2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCampo2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo2.ForeColor = System.Drawing.Color.Silver
        Me.LabelCampo2.Location = New System.Drawing.Point(7, 39)
        Me.LabelCampo2.Name = "LabelCampo2"
        Me.LabelCampo2.Size = New System.Drawing.Size(163, 18)
        Me.LabelCampo2.TabIndex = 39
        Me.LabelCampo2.Text = "Campo 2 ..."
        Me.LabelCampo2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PrezzoA
        '
        Me.PrezzoA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PrezzoA.BackColor = System.Drawing.Color.White
        Me.PrezzoA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrezzoA.Location = New System.Drawing.Point(5, 156)
        Me.PrezzoA.Name = "PrezzoA"
        Me.PrezzoA.Size = New System.Drawing.Size(164, 21)
        Me.PrezzoA.TabIndex = 163
        Me.PrezzoA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelCampo1
        '
        Me.LabelCampo1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCampo1.BackColor = System.Drawing.Color.White
        Me.LabelCampo1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCampo1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo1.ForeColor = System.Drawing.Color.Silver
        Me.LabelCampo1.Location = New System.Drawing.Point(7, 15)
        Me.LabelCampo1.Name = "LabelCampo1"
        Me.LabelCampo1.Size = New System.Drawing.Size(163, 18)
        Me.LabelCampo1.TabIndex = 38
        Me.LabelCampo1.Text = "Campo 1 ..."
        Me.LabelCampo1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Campo3
        '
        Me.Campo3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Campo3.BackColor = System.Drawing.Color.White
        Me.Campo3.FormattingEnabled = True
        Me.Campo3.IntegralHeight = False
        Me.Campo3.Location = New System.Drawing.Point(5, 61)
        Me.Campo3.Name = "Campo3"
        Me.Campo3.Size = New System.Drawing.Size(185, 23)
        Me.Campo3.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(172, 137)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(14, 15)
        Me.Label3.TabIndex = 162
        Me.Label3.Text = "€"
        '
        'Campo2
        '
        Me.Campo2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Campo2.BackColor = System.Drawing.Color.White
        Me.Campo2.FormattingEnabled = True
        Me.Campo2.IntegralHeight = False
        Me.Campo2.Location = New System.Drawing.Point(5, 37)
        Me.Campo2.Name = "Campo2"
        Me.Campo2.Size = New System.Drawing.Size(185, 23)
        Me.Campo2.TabIndex = 1
        '
        'Campo1
        '
        Me.Campo1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Campo1.BackColor = System.Drawing.Color.White
        Me.Campo1.FormattingEnabled = True
        Me.Campo1.IntegralHeight = False
        Me.Campo1.Location = New System.Drawing.Point(5, 13)
        Me.Campo1.Name = "Campo1"
        Me.Campo1.Size = New System.Drawing.Size(185, 23)
        Me.Campo1.TabIndex = 0
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Tutti)
        Me.GroupBox7.Controls.Add(Me.SoloArticoli)
        Me.GroupBox7.Controls.Add(Me.SoloArticoliComposti)
        Me.GroupBox7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox7.Location = New System.Drawing.Point(6, 363)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(196, 72)
        Me.GroupBox7.TabIndex = 290
        Me.GroupBox7.TabStop = False
        '
        'Tutti
        '
        Me.Tutti.AutoSize = True
        Me.Tutti.Checked = True
        Me.Tutti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Tutti.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tutti.ForeColor = System.Drawing.Color.Black
        Me.Tutti.Location = New System.Drawing.Point(6, 12)
        Me.Tutti.Name = "Tutti"
        Me.Tutti.Size = New System.Drawing.Size(54, 18)
        Me.Tutti.TabIndex = 9
        Me.Tutti.TabStop = True
        Me.Tutti.Text = "... tutti"
        Me.Tutti.UseVisualStyleBackColor = True
        '
        'SoloArticoli
        '
        Me.SoloArticoli.AutoSize = True
        Me.SoloArticoli.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SoloArticoli.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SoloArticoli.ForeColor = System.Drawing.Color.Black
        Me.SoloArticoli.Location = New System.Drawing.Point(6, 30)
        Me.SoloArticoli.Name = "SoloArticoli"
        Me.SoloArticoli.Size = New System.Drawing.Size(91, 18)
        Me.SoloArticoli.TabIndex = 11
        Me.SoloArticoli.Text = "... solo articoli"
        Me.SoloArticoli.UseVisualStyleBackColor = True
        '
        'SoloArticoliComposti
        '
        Me.SoloArticoliComposti.AutoSize = True
        Me.SoloArticoliComposti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SoloArticoliComposti.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SoloArticoliComposti.ForeColor = System.Drawing.Color.Black
        Me.SoloArticoliComposti.Location = New System.Drawing.Point(6, 48)
        Me.SoloArticoliComposti.Name = "SoloArticoliComposti"
        Me.SoloArticoliComposti.Size = New System.Drawing.Size(137, 18)
        Me.SoloArticoliComposti.TabIndex = 10
        Me.SoloArticoliComposti.Text = "... solo articoli composti"
        Me.SoloArticoliComposti.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Controls.Add(Me.Listino)
        Me.GroupBox5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox5.Location = New System.Drawing.Point(6, 500)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(196, 57)
        Me.GroupBox5.TabIndex = 289
        Me.GroupBox5.TabStop = False
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Gray
        Me.Label4.Location = New System.Drawing.Point(3, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(189, 17)
        Me.Label4.TabIndex = 551
        Me.Label4.Text = "Listino"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComponentiStampa
        '
        Me.ComponentiStampa.Controls.Add(Me.Label24)
        Me.ComponentiStampa.Controls.Add(Me.GroupBoxSalvaConfigurazione)
        Me.ComponentiStampa.Controls.Add(Me.GroupBox9)
        Me.ComponentiStampa.Controls.Add(Me.GroupBox13)
        Me.ComponentiStampa.Controls.Add(Me.GroupBox14)
        Me.ComponentiStampa.Controls.Add(Me.GroupBox15)
        Me.ComponentiStampa.Location = New System.Drawing.Point(4, 54)
        Me.ComponentiStampa.Name = "ComponentiStampa"
        Me.ComponentiStampa.Size = New System.Drawing.Size(208, 628)
        Me.ComponentiStampa.TabIndex = 300
        Me.ComponentiStampa.TabStop = False
        Me.ComponentiStampa.Visible = False
        '
        'TimerProgressBarEsportazione
        '
        Me.TimerProgressBarEsportazione.Interval = 1000
        '
        'F_StampaEtichette
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1264, 686)
        Me.Controls.Add(Me.LabelMenuTitolo)
        Me.Controls.Add(Me.ProgressBarMenu)
        Me.Controls.Add(Me.MenuStrip2)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ComponentiElenco)
        Me.Controls.Add(Me.ComponentiStampa)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1280, 725)
        Me.MinimumSize = New System.Drawing.Size(1280, 725)
        Me.Name = "F_StampaEtichette"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Stampa Etichette"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.GrigliaStampaEtichette, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBoxSalvaConfigurazione.ResumeLayout(False)
        Me.GroupBoxSalvaConfigurazione.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.PanelCopriAnteprima.ResumeLayout(False)
        Me.PanelCopriAnteprima.PerformLayout()
        CType(Me.ImmagineAnimata, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.ComponentiElenco.ResumeLayout(False)
        Me.GroupBoxMagazzino.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBoxCampiRinominabili.ResumeLayout(False)
        Me.GroupBoxCampiRinominabili.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.ComponentiStampa.ResumeLayout(False)
        Me.ComponentiStampa.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
