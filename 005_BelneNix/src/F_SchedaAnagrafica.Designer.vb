Partial Class F_SchedaAnagrafica
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form.
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_SchedaAnagrafica))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ComuniTrovati = New System.Windows.Forms.ListBox()
        Me.RagioneSociale = New System.Windows.Forms.TextBox()
        Me.AggiornaAnagraficaWebService = New System.Windows.Forms.Button()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.InfoAltro = New System.Windows.Forms.PictureBox()
        Me.AttenzioneAnagraficaEsistente = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.LabelCampoAltro = New System.Windows.Forms.Label()
        Me.Altro = New System.Windows.Forms.TextBox()
        Me.NumeroRea = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.NumeroIscrizioneAlbo = New System.Windows.Forms.TextBox()
        Me.ProvinciaTrovata = New System.Windows.Forms.TextBox()
        Me.CapTrovato = New System.Windows.Forms.TextBox()
        Me.Nome = New System.Windows.Forms.TextBox()
        Me.ComuneTrovato = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CalcolaCF = New System.Windows.Forms.Button()
        Me.Cognome = New System.Windows.Forms.TextBox()
        Me.Ricerca = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Stato = New System.Windows.Forms.ComboBox()
        Me.CodiceFiscale = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.PartitaIva = New System.Windows.Forms.TextBox()
        Me.Provincia = New System.Windows.Forms.TextBox()
        Me.Comune = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Cap = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Indirizzo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Indice = New System.Windows.Forms.TextBox()
        Me.PubblicaAmministrazione = New System.Windows.Forms.CheckBox()
        Me.LabelNUmeroCaratteriCodiceUfficio = New System.Windows.Forms.Label()
        Me.AziendaPrivata = New System.Windows.Forms.CheckBox()
        Me.PEC = New System.Windows.Forms.TextBox()
        Me.CodiceUfficio = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.DataNascita = New System.Windows.Forms.TextBox()
        Me.LuogoNascita = New System.Windows.Forms.TextBox()
        Me.StatoNascita = New System.Windows.Forms.ComboBox()
        Me.Femmina = New System.Windows.Forms.CheckBox()
        Me.Maschio = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ProponiCodiceAutomaticamente = New System.Windows.Forms.CheckBox()
        Me.Codice = New System.Windows.Forms.TextBox()
        Me.ColorePIvaErrata = New System.Windows.Forms.Panel()
        Me.ProponiCodice = New System.Windows.Forms.Button()
        Me.InviaEmail1 = New System.Windows.Forms.Button()
        Me.InviaEmail2 = New System.Windows.Forms.Button()
        Me.VisitaWeb1 = New System.Windows.Forms.Button()
        Me.VisitaWeb2 = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Fax = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.PredefinitoEmail2 = New System.Windows.Forms.RadioButton()
        Me.PredefinitoEmail1 = New System.Windows.Forms.RadioButton()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.SitoWeb2 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.SitoWeb1 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Email2 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Email1 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.CellulareUfficio = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.CellularePrivato = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TelefonoUfficio = New System.Windows.Forms.TextBox()
        Me.RiferimentoPersona = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TelefonoCasa = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.PredefinitoSitoWeb2 = New System.Windows.Forms.RadioButton()
        Me.PredefinitoSitoWeb1 = New System.Windows.Forms.RadioButton()
        Me.Attiva = New System.Windows.Forms.CheckBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.ConfiguraCampo9 = New System.Windows.Forms.Button()
        Me.ConfiguraCampo8 = New System.Windows.Forms.Button()
        Me.ConfiguraCampo7 = New System.Windows.Forms.Button()
        Me.ConfiguraCampo6 = New System.Windows.Forms.Button()
        Me.ConfiguraCampo5 = New System.Windows.Forms.Button()
        Me.ConfiguraCampo4 = New System.Windows.Forms.Button()
        Me.ConfiguraCampo3 = New System.Windows.Forms.Button()
        Me.ConfiguraCampo2 = New System.Windows.Forms.Button()
        Me.ConfiguraCampo1 = New System.Windows.Forms.Button()
        Me.LabelCampo9 = New System.Windows.Forms.Label()
        Me.Campo1 = New System.Windows.Forms.ComboBox()
        Me.LabelCampo8 = New System.Windows.Forms.Label()
        Me.LabelCampo1 = New System.Windows.Forms.Label()
        Me.LabelCampo7 = New System.Windows.Forms.Label()
        Me.Campo2 = New System.Windows.Forms.ComboBox()
        Me.LabelCampo6 = New System.Windows.Forms.Label()
        Me.Campo3 = New System.Windows.Forms.ComboBox()
        Me.LabelCampo5 = New System.Windows.Forms.Label()
        Me.Campo4 = New System.Windows.Forms.ComboBox()
        Me.LabelCampo4 = New System.Windows.Forms.Label()
        Me.Campo5 = New System.Windows.Forms.ComboBox()
        Me.LabelCampo3 = New System.Windows.Forms.Label()
        Me.Campo6 = New System.Windows.Forms.ComboBox()
        Me.LabelCampo2 = New System.Windows.Forms.Label()
        Me.Campo7 = New System.Windows.Forms.ComboBox()
        Me.Campo9 = New System.Windows.Forms.ComboBox()
        Me.Campo8 = New System.Windows.Forms.ComboBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Immagine = New System.Windows.Forms.PictureBox()
        Me.ImmagineAnagrafica = New System.Windows.Forms.CheckBox()
        Me.SelezionaImmagine = New System.Windows.Forms.Button()
        Me.PercorsoImmagine = New System.Windows.Forms.TextBox()
        Me.CancImmagine = New System.Windows.Forms.Button()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Note = New System.Windows.Forms.TextBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.AvvisaSuperamentoFidoInTuttiIDocumenti = New System.Windows.Forms.CheckBox()
        Me.SoloSeAmministratore = New System.Windows.Forms.CheckBox()
        Me.BloccaSuperamentoFido = New System.Windows.Forms.CheckBox()
        Me.ImportoFido = New System.Windows.Forms.TextBox()
        Me.NoteFido = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.ComuneStabileOrganizzazione = New System.Windows.Forms.TextBox()
        Me.NazioneStabileOrganizzazione = New System.Windows.Forms.TextBox()
        Me.CapStabileOrganizzazione = New System.Windows.Forms.TextBox()
        Me.IndirizzoStabileOrganizzazione = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.CodiceBancaAssociata = New System.Windows.Forms.ComboBox()
        Me.BicAssociata = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.IbanAssociata = New System.Windows.Forms.TextBox()
        Me.AgenziaAssociata = New System.Windows.Forms.TextBox()
        Me.BancaAssociata = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.NoteBanca = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Bic = New System.Windows.Forms.TextBox()
        Me.Iban = New System.Windows.Forms.TextBox()
        Me.Agenzia = New System.Windows.Forms.TextBox()
        Me.Banca = New System.Windows.Forms.TextBox()
        Me.CodiceIva = New System.Windows.Forms.ComboBox()
        Me.Sconto2 = New System.Windows.Forms.TextBox()
        Me.Sconto1 = New System.Windows.Forms.TextBox()
        Me.Listino = New System.Windows.Forms.ComboBox()
        Me.Pagamento = New System.Windows.Forms.ComboBox()
        Me.CodicePagamento = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.GrigliaTipologiaAnagrafica = New System.Windows.Forms.DataGridView()
        Me.Griglia = New System.Windows.Forms.DataGridView()
        Me.StatoDestinazione = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.IndirizzoDestinazione = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.NoteDestinazione = New System.Windows.Forms.TextBox()
        Me.CapDestinazione = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.TelefonoDestinazione = New System.Windows.Forms.TextBox()
        Me.ComuneDestinazione = New System.Windows.Forms.TextBox()
        Me.ProvinciaDestinazione = New System.Windows.Forms.TextBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ProponiCodiceDestinazione = New System.Windows.Forms.Button()
        Me.CodiceDestinazione = New System.Windows.Forms.TextBox()
        Me.CopiaDatiFiscali = New System.Windows.Forms.LinkLabel()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.ConfiguraZone = New System.Windows.Forms.Button()
        Me.ZonaDestinazione = New System.Windows.Forms.ComboBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.ResetCampiDestinazione = New System.Windows.Forms.Button()
        Me.StampaFoglioAdesivoPerPacchi = New System.Windows.Forms.Button()
        Me.Predefinita = New System.Windows.Forms.CheckBox()
        Me.RigaSelezionata = New System.Windows.Forms.TextBox()
        Me.PulsantePerImmagine = New System.Windows.Forms.Button()
        Me.InserisciDestinazione = New System.Windows.Forms.Button()
        Me.RagioneSocialeDestinazione = New System.Windows.Forms.TextBox()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.CodiceAgente = New System.Windows.Forms.ComboBox()
        Me.ScontoTEXT = New System.Windows.Forms.TextBox()
        Me.ApplicaRitenutaATutteLeRighe = New System.Windows.Forms.CheckBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.PercentualeCalcoloRitenuta = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.RitenutaAcconto = New System.Windows.Forms.TextBox()
        Me.DicituraIva = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.InfoAgente = New System.Windows.Forms.TextBox()
        Me.Agente = New System.Windows.Forms.ComboBox()
        Me.LabelAgente = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.ImportoSpese = New System.Windows.Forms.TextBox()
        Me.IvaSpese = New System.Windows.Forms.ComboBox()
        Me.DescrizioneSpese = New System.Windows.Forms.ComboBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.ImmagineNoImage = New System.Windows.Forms.PictureBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.InfoBancaAssociata = New System.Windows.Forms.PictureBox()
        Me.ImmagineInfoGrigia = New System.Windows.Forms.PictureBox()
        Me.ImmagineInfoBlu = New System.Windows.Forms.PictureBox()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.Chiudi = New System.Windows.Forms.ToolStripMenuItem()
        Me.Allegati = New System.Windows.Forms.ToolStripMenuItem()
        Me.Salva = New System.Windows.Forms.ToolStripMenuItem()
        Me.Cancella = New System.Windows.Forms.ToolStripMenuItem()
        Me.Nuova = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopiaAnagrafica = New System.Windows.Forms.ToolStripMenuItem()
        Me.QRCode = New System.Windows.Forms.ToolStripMenuItem()
        Me.InserisciAnagraficaInDocumento = New System.Windows.Forms.ToolStripMenuItem()
        Me.Etichette = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProgressBarMenu = New System.Windows.Forms.ProgressBar()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.SplitPayment = New System.Windows.Forms.CheckBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.CreazioneMultiplaDocumenti = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.LabeIdentificativo = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.UtentePrivato = New System.Windows.Forms.CheckBox()
        Me.LabelMenuTitolo = New System.Windows.Forms.Label()
        Me.TimerAggiornamentoAnagraficaTramiteWebService = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.ImmagineAllegati = New System.Windows.Forms.PictureBox()
        Me.ImmagineAllegatiPresenti = New System.Windows.Forms.PictureBox()
        Me.Stampa = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox1.SuspendLayout()
        CType(Me.InfoAltro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.Immagine, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        CType(Me.GrigliaTipologiaAnagrafica, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        CType(Me.ImmagineNoImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        CType(Me.InfoBancaAssociata, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmagineInfoGrigia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmagineInfoBlu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        CType(Me.ImmagineAllegati, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmagineAllegatiPresenti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ComuniTrovati)
        Me.GroupBox1.Controls.Add(Me.RagioneSociale)
        Me.GroupBox1.Controls.Add(Me.AggiornaAnagraficaWebService)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.InfoAltro)
        Me.GroupBox1.Controls.Add(Me.AttenzioneAnagraficaEsistente)
        Me.GroupBox1.Controls.Add(Me.Label31)
        Me.GroupBox1.Controls.Add(Me.LabelCampoAltro)
        Me.GroupBox1.Controls.Add(Me.Altro)
        Me.GroupBox1.Controls.Add(Me.NumeroRea)
        Me.GroupBox1.Controls.Add(Me.Label36)
        Me.GroupBox1.Controls.Add(Me.NumeroIscrizioneAlbo)
        Me.GroupBox1.Controls.Add(Me.ProvinciaTrovata)
        Me.GroupBox1.Controls.Add(Me.CapTrovato)
        Me.GroupBox1.Controls.Add(Me.Nome)
        Me.GroupBox1.Controls.Add(Me.ComuneTrovato)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.CalcolaCF)
        Me.GroupBox1.Controls.Add(Me.Cognome)
        Me.GroupBox1.Controls.Add(Me.Ricerca)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Stato)
        Me.GroupBox1.Controls.Add(Me.CodiceFiscale)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.PartitaIva)
        Me.GroupBox1.Controls.Add(Me.Provincia)
        Me.GroupBox1.Controls.Add(Me.Comune)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Cap)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Indirizzo)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox1.Location = New System.Drawing.Point(194, 53)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(488, 207)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'ComuniTrovati
        '
        Me.ComuniTrovati.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.ComuniTrovati.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ComuniTrovati.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComuniTrovati.FormattingEnabled = True
        Me.ComuniTrovati.ItemHeight = 15
        Me.ComuniTrovati.Location = New System.Drawing.Point(175, 16)
        Me.ComuniTrovati.Name = "ComuniTrovati"
        Me.ComuniTrovati.Size = New System.Drawing.Size(280, 77)
        Me.ComuniTrovati.TabIndex = 114
        Me.ComuniTrovati.Visible = False
        '
        'RagioneSociale
        '
        Me.RagioneSociale.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.RagioneSociale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RagioneSociale.Location = New System.Drawing.Point(119, 27)
        Me.RagioneSociale.MaxLength = 255
        Me.RagioneSociale.Name = "RagioneSociale"
        Me.RagioneSociale.Size = New System.Drawing.Size(338, 21)
        Me.RagioneSociale.TabIndex = 0
        '
        'AggiornaAnagraficaWebService
        '
        Me.AggiornaAnagraficaWebService.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AggiornaAnagraficaWebService.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AggiornaAnagraficaWebService.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AggiornaAnagraficaWebService.ForeColor = System.Drawing.Color.Black
        Me.AggiornaAnagraficaWebService.Image = CType(resources.GetObject("AggiornaAnagraficaWebService.Image"), System.Drawing.Image)
        Me.AggiornaAnagraficaWebService.Location = New System.Drawing.Point(240, 138)
        Me.AggiornaAnagraficaWebService.Name = "AggiornaAnagraficaWebService"
        Me.AggiornaAnagraficaWebService.Size = New System.Drawing.Size(26, 23)
        Me.AggiornaAnagraficaWebService.TabIndex = 368
        Me.AggiornaAnagraficaWebService.TabStop = False
        Me.AggiornaAnagraficaWebService.UseVisualStyleBackColor = True
        Me.AggiornaAnagraficaWebService.Visible = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Gray
        Me.Label28.Location = New System.Drawing.Point(267, 118)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(217, 15)
        Me.Label28.TabIndex = 170
        Me.Label28.Text = "(inserire la sigla della nazione es. ""IT"")"
        '
        'InfoAltro
        '
        Me.InfoAltro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.InfoAltro.Image = CType(resources.GetObject("InfoAltro.Image"), System.Drawing.Image)
        Me.InfoAltro.Location = New System.Drawing.Point(464, 163)
        Me.InfoAltro.Name = "InfoAltro"
        Me.InfoAltro.Size = New System.Drawing.Size(16, 16)
        Me.InfoAltro.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.InfoAltro.TabIndex = 169
        Me.InfoAltro.TabStop = False
        '
        'AttenzioneAnagraficaEsistente
        '
        Me.AttenzioneAnagraficaEsistente.AutoSize = True
        Me.AttenzioneAnagraficaEsistente.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.AttenzioneAnagraficaEsistente.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AttenzioneAnagraficaEsistente.ForeColor = System.Drawing.Color.Red
        Me.AttenzioneAnagraficaEsistente.Location = New System.Drawing.Point(143, 10)
        Me.AttenzioneAnagraficaEsistente.Name = "AttenzioneAnagraficaEsistente"
        Me.AttenzioneAnagraficaEsistente.Size = New System.Drawing.Size(339, 14)
        Me.AttenzioneAnagraficaEsistente.TabIndex = 22
        Me.AttenzioneAnagraficaEsistente.Text = "ATTENZIONE ANAGRAFICA ESISTENTE CON UN ALTRO CODICE..."
        Me.AttenzioneAnagraficaEsistente.Visible = False
        '
        'Label31
        '
        Me.Label31.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label31.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label31.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Gray
        Me.Label31.Location = New System.Drawing.Point(2, 9)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(484, 16)
        Me.Label31.TabIndex = 168
        Me.Label31.Text = "Dati fiscali"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCampoAltro
        '
        Me.LabelCampoAltro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelCampoAltro.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampoAltro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelCampoAltro.Location = New System.Drawing.Point(9, 163)
        Me.LabelCampoAltro.Name = "LabelCampoAltro"
        Me.LabelCampoAltro.Size = New System.Drawing.Size(109, 15)
        Me.LabelCampoAltro.TabIndex = 167
        Me.LabelCampoAltro.Text = "Altro:"
        Me.LabelCampoAltro.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Altro
        '
        Me.Altro.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Altro.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Altro.Location = New System.Drawing.Point(119, 161)
        Me.Altro.MaxLength = 255
        Me.Altro.Name = "Altro"
        Me.Altro.Size = New System.Drawing.Size(339, 21)
        Me.Altro.TabIndex = 11
        '
        'NumeroRea
        '
        Me.NumeroRea.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumeroRea.Location = New System.Drawing.Point(266, 183)
        Me.NumeroRea.MaxLength = 255
        Me.NumeroRea.Name = "NumeroRea"
        Me.NumeroRea.Size = New System.Drawing.Size(220, 21)
        Me.NumeroRea.TabIndex = 13
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(26, 186)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(91, 15)
        Me.Label36.TabIndex = 166
        Me.Label36.Text = "Iscr. Albo / REA:"
        '
        'NumeroIscrizioneAlbo
        '
        Me.NumeroIscrizioneAlbo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumeroIscrizioneAlbo.Location = New System.Drawing.Point(119, 183)
        Me.NumeroIscrizioneAlbo.MaxLength = 255
        Me.NumeroIscrizioneAlbo.Name = "NumeroIscrizioneAlbo"
        Me.NumeroIscrizioneAlbo.Size = New System.Drawing.Size(146, 21)
        Me.NumeroIscrizioneAlbo.TabIndex = 12
        '
        'ProvinciaTrovata
        '
        Me.ProvinciaTrovata.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.ProvinciaTrovata.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProvinciaTrovata.Location = New System.Drawing.Point(456, 72)
        Me.ProvinciaTrovata.Name = "ProvinciaTrovata"
        Me.ProvinciaTrovata.Size = New System.Drawing.Size(30, 21)
        Me.ProvinciaTrovata.TabIndex = 113
        Me.ProvinciaTrovata.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ProvinciaTrovata.Visible = False
        '
        'CapTrovato
        '
        Me.CapTrovato.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.CapTrovato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CapTrovato.Location = New System.Drawing.Point(119, 72)
        Me.CapTrovato.Name = "CapTrovato"
        Me.CapTrovato.Size = New System.Drawing.Size(55, 21)
        Me.CapTrovato.TabIndex = 112
        Me.CapTrovato.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CapTrovato.Visible = False
        '
        'Nome
        '
        Me.Nome.BackColor = System.Drawing.SystemColors.Window
        Me.Nome.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Nome.Location = New System.Drawing.Point(302, 49)
        Me.Nome.MaxLength = 255
        Me.Nome.Name = "Nome"
        Me.Nome.Size = New System.Drawing.Size(184, 21)
        Me.Nome.TabIndex = 2
        '
        'ComuneTrovato
        '
        Me.ComuneTrovato.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.ComuneTrovato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComuneTrovato.Location = New System.Drawing.Point(175, 72)
        Me.ComuneTrovato.Name = "ComuneTrovato"
        Me.ComuneTrovato.Size = New System.Drawing.Size(280, 21)
        Me.ComuneTrovato.TabIndex = 111
        Me.ComuneTrovato.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(9, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(108, 15)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Cognome / Nome:"
        '
        'CalcolaCF
        '
        Me.CalcolaCF.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CalcolaCF.Image = CType(resources.GetObject("CalcolaCF.Image"), System.Drawing.Image)
        Me.CalcolaCF.Location = New System.Drawing.Point(458, 138)
        Me.CalcolaCF.Name = "CalcolaCF"
        Me.CalcolaCF.Size = New System.Drawing.Size(29, 23)
        Me.CalcolaCF.TabIndex = 110
        Me.CalcolaCF.TabStop = False
        Me.CalcolaCF.UseVisualStyleBackColor = True
        '
        'Cognome
        '
        Me.Cognome.BackColor = System.Drawing.SystemColors.Window
        Me.Cognome.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cognome.Location = New System.Drawing.Point(119, 49)
        Me.Cognome.MaxLength = 255
        Me.Cognome.Name = "Cognome"
        Me.Cognome.Size = New System.Drawing.Size(182, 21)
        Me.Cognome.TabIndex = 1
        '
        'Ricerca
        '
        Me.Ricerca.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Ricerca.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ricerca.Image = CType(resources.GetObject("Ricerca.Image"), System.Drawing.Image)
        Me.Ricerca.Location = New System.Drawing.Point(457, 26)
        Me.Ricerca.Name = "Ricerca"
        Me.Ricerca.Size = New System.Drawing.Size(30, 23)
        Me.Ricerca.TabIndex = 10
        Me.Ricerca.TabStop = False
        Me.Ricerca.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(25, 118)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(92, 15)
        Me.Label15.TabIndex = 18
        Me.Label15.Text = "Stato / Nazione:"
        '
        'Stato
        '
        Me.Stato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Stato.FormattingEnabled = True
        Me.Stato.IntegralHeight = False
        Me.Stato.Location = New System.Drawing.Point(119, 115)
        Me.Stato.MaxLength = 255
        Me.Stato.Name = "Stato"
        Me.Stato.Size = New System.Drawing.Size(146, 23)
        Me.Stato.TabIndex = 8
        '
        'CodiceFiscale
        '
        Me.CodiceFiscale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceFiscale.Location = New System.Drawing.Point(266, 139)
        Me.CodiceFiscale.MaxLength = 255
        Me.CodiceFiscale.Name = "CodiceFiscale"
        Me.CodiceFiscale.Size = New System.Drawing.Size(192, 21)
        Me.CodiceFiscale.TabIndex = 10
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(25, 142)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(92, 15)
        Me.Label14.TabIndex = 12
        Me.Label14.Text = "P.Iva / Cod. Fis.:"
        '
        'PartitaIva
        '
        Me.PartitaIva.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PartitaIva.Location = New System.Drawing.Point(119, 139)
        Me.PartitaIva.MaxLength = 255
        Me.PartitaIva.Name = "PartitaIva"
        Me.PartitaIva.Size = New System.Drawing.Size(146, 21)
        Me.PartitaIva.TabIndex = 9
        '
        'Provincia
        '
        Me.Provincia.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Provincia.Location = New System.Drawing.Point(456, 93)
        Me.Provincia.MaxLength = 255
        Me.Provincia.Name = "Provincia"
        Me.Provincia.Size = New System.Drawing.Size(30, 21)
        Me.Provincia.TabIndex = 7
        Me.Provincia.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Comune
        '
        Me.Comune.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Comune.Location = New System.Drawing.Point(175, 93)
        Me.Comune.MaxLength = 255
        Me.Comune.Name = "Comune"
        Me.Comune.Size = New System.Drawing.Size(280, 21)
        Me.Comune.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(4, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(113, 15)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Cap / Comune / Pr.:"
        '
        'Cap
        '
        Me.Cap.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cap.Location = New System.Drawing.Point(119, 93)
        Me.Cap.MaxLength = 255
        Me.Cap.Name = "Cap"
        Me.Cap.Size = New System.Drawing.Size(55, 21)
        Me.Cap.TabIndex = 5
        Me.Cap.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(63, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 15)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Indirizzo:"
        '
        'Indirizzo
        '
        Me.Indirizzo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Indirizzo.Location = New System.Drawing.Point(119, 71)
        Me.Indirizzo.MaxLength = 255
        Me.Indirizzo.Name = "Indirizzo"
        Me.Indirizzo.Size = New System.Drawing.Size(367, 21)
        Me.Indirizzo.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(16, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(101, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Ragione Sociale:"
        '
        'Indice
        '
        Me.Indice.BackColor = System.Drawing.Color.White
        Me.Indice.Enabled = False
        Me.Indice.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Indice.Location = New System.Drawing.Point(2, 26)
        Me.Indice.MaxLength = 255
        Me.Indice.Name = "Indice"
        Me.Indice.Size = New System.Drawing.Size(181, 21)
        Me.Indice.TabIndex = 370
        '
        'PubblicaAmministrazione
        '
        Me.PubblicaAmministrazione.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.PubblicaAmministrazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PubblicaAmministrazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PubblicaAmministrazione.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PubblicaAmministrazione.Location = New System.Drawing.Point(6, 64)
        Me.PubblicaAmministrazione.Name = "PubblicaAmministrazione"
        Me.PubblicaAmministrazione.Size = New System.Drawing.Size(174, 19)
        Me.PubblicaAmministrazione.TabIndex = 224
        Me.PubblicaAmministrazione.TabStop = False
        Me.PubblicaAmministrazione.Text = "Pubblica Amministrazione"
        Me.PubblicaAmministrazione.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.PubblicaAmministrazione.UseVisualStyleBackColor = True
        '
        'LabelNUmeroCaratteriCodiceUfficio
        '
        Me.LabelNUmeroCaratteriCodiceUfficio.AutoSize = True
        Me.LabelNUmeroCaratteriCodiceUfficio.BackColor = System.Drawing.Color.White
        Me.LabelNUmeroCaratteriCodiceUfficio.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNUmeroCaratteriCodiceUfficio.ForeColor = System.Drawing.Color.Gray
        Me.LabelNUmeroCaratteriCodiceUfficio.Location = New System.Drawing.Point(201, 12)
        Me.LabelNUmeroCaratteriCodiceUfficio.Name = "LabelNUmeroCaratteriCodiceUfficio"
        Me.LabelNUmeroCaratteriCodiceUfficio.Size = New System.Drawing.Size(41, 14)
        Me.LabelNUmeroCaratteriCodiceUfficio.TabIndex = 229
        Me.LabelNUmeroCaratteriCodiceUfficio.Text = "(0 di 7)"
        Me.LabelNUmeroCaratteriCodiceUfficio.Visible = False
        '
        'AziendaPrivata
        '
        Me.AziendaPrivata.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.AziendaPrivata.Checked = True
        Me.AziendaPrivata.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AziendaPrivata.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AziendaPrivata.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AziendaPrivata.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.AziendaPrivata.Location = New System.Drawing.Point(66, 29)
        Me.AziendaPrivata.Name = "AziendaPrivata"
        Me.AziendaPrivata.Size = New System.Drawing.Size(114, 19)
        Me.AziendaPrivata.TabIndex = 225
        Me.AziendaPrivata.TabStop = False
        Me.AziendaPrivata.Text = "Azienda Privata"
        Me.AziendaPrivata.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.AziendaPrivata.UseVisualStyleBackColor = True
        '
        'PEC
        '
        Me.PEC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PEC.Location = New System.Drawing.Point(245, 9)
        Me.PEC.MaxLength = 255
        Me.PEC.Name = "PEC"
        Me.PEC.Size = New System.Drawing.Size(241, 21)
        Me.PEC.TabIndex = 1
        '
        'CodiceUfficio
        '
        Me.CodiceUfficio.Enabled = False
        Me.CodiceUfficio.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceUfficio.Location = New System.Drawing.Point(119, 9)
        Me.CodiceUfficio.MaxLength = 6
        Me.CodiceUfficio.Name = "CodiceUfficio"
        Me.CodiceUfficio.Size = New System.Drawing.Size(125, 21)
        Me.CodiceUfficio.TabIndex = 0
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(37, 29)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(80, 15)
        Me.Label17.TabIndex = 6
        Me.Label17.Text = "Data / Luogo:"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label41.Location = New System.Drawing.Point(348, 51)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(10, 15)
        Me.Label41.TabIndex = 121
        Me.Label41.Text = "/"
        '
        'DataNascita
        '
        Me.DataNascita.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataNascita.Location = New System.Drawing.Point(119, 26)
        Me.DataNascita.MaxLength = 255
        Me.DataNascita.Name = "DataNascita"
        Me.DataNascita.Size = New System.Drawing.Size(70, 21)
        Me.DataNascita.TabIndex = 14
        Me.DataNascita.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LuogoNascita
        '
        Me.LuogoNascita.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LuogoNascita.Location = New System.Drawing.Point(190, 26)
        Me.LuogoNascita.MaxLength = 255
        Me.LuogoNascita.Name = "LuogoNascita"
        Me.LuogoNascita.Size = New System.Drawing.Size(296, 21)
        Me.LuogoNascita.TabIndex = 15
        '
        'StatoNascita
        '
        Me.StatoNascita.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatoNascita.FormattingEnabled = True
        Me.StatoNascita.Location = New System.Drawing.Point(119, 48)
        Me.StatoNascita.MaxLength = 255
        Me.StatoNascita.Name = "StatoNascita"
        Me.StatoNascita.Size = New System.Drawing.Size(125, 23)
        Me.StatoNascita.TabIndex = 16
        '
        'Femmina
        '
        Me.Femmina.AutoSize = True
        Me.Femmina.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Femmina.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Femmina.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Femmina.Location = New System.Drawing.Point(381, 50)
        Me.Femmina.Name = "Femmina"
        Me.Femmina.Size = New System.Drawing.Size(79, 19)
        Me.Femmina.TabIndex = 118
        Me.Femmina.TabStop = False
        Me.Femmina.Text = "Femmina"
        Me.Femmina.UseVisualStyleBackColor = True
        '
        'Maschio
        '
        Me.Maschio.AutoSize = True
        Me.Maschio.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Maschio.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Maschio.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Maschio.Location = New System.Drawing.Point(255, 50)
        Me.Maschio.Name = "Maschio"
        Me.Maschio.Size = New System.Drawing.Size(72, 19)
        Me.Maschio.TabIndex = 117
        Me.Maschio.TabStop = False
        Me.Maschio.Text = "Maschio"
        Me.Maschio.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.ProponiCodiceAutomaticamente)
        Me.GroupBox2.Controls.Add(Me.Codice)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox2.Location = New System.Drawing.Point(4, 126)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(185, 70)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'Label16
        '
        Me.Label16.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Gray
        Me.Label16.Location = New System.Drawing.Point(2, 9)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(181, 16)
        Me.Label16.TabIndex = 165
        Me.Label16.Text = "Codice"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ProponiCodiceAutomaticamente
        '
        Me.ProponiCodiceAutomaticamente.AutoSize = True
        Me.ProponiCodiceAutomaticamente.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ProponiCodiceAutomaticamente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ProponiCodiceAutomaticamente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProponiCodiceAutomaticamente.ForeColor = System.Drawing.Color.Black
        Me.ProponiCodiceAutomaticamente.Location = New System.Drawing.Point(8, 49)
        Me.ProponiCodiceAutomaticamente.Name = "ProponiCodiceAutomaticamente"
        Me.ProponiCodiceAutomaticamente.Size = New System.Drawing.Size(173, 19)
        Me.ProponiCodiceAutomaticamente.TabIndex = 136
        Me.ProponiCodiceAutomaticamente.TabStop = False
        Me.ProponiCodiceAutomaticamente.Text = "Proponi automaticamente"
        Me.ProponiCodiceAutomaticamente.UseVisualStyleBackColor = True
        '
        'Codice
        '
        Me.Codice.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Codice.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.Codice.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Codice.Location = New System.Drawing.Point(2, 26)
        Me.Codice.Name = "Codice"
        Me.Codice.Size = New System.Drawing.Size(181, 21)
        Me.Codice.TabIndex = 0
        Me.Codice.TabStop = False
        '
        'ColorePIvaErrata
        '
        Me.ColorePIvaErrata.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.ColorePIvaErrata.Location = New System.Drawing.Point(39, 34)
        Me.ColorePIvaErrata.Name = "ColorePIvaErrata"
        Me.ColorePIvaErrata.Size = New System.Drawing.Size(39, 24)
        Me.ColorePIvaErrata.TabIndex = 5
        Me.ColorePIvaErrata.Visible = False
        '
        'ProponiCodice
        '
        Me.ProponiCodice.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ProponiCodice.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProponiCodice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ProponiCodice.Location = New System.Drawing.Point(97, 34)
        Me.ProponiCodice.Name = "ProponiCodice"
        Me.ProponiCodice.Size = New System.Drawing.Size(48, 31)
        Me.ProponiCodice.TabIndex = 4
        Me.ProponiCodice.TabStop = False
        Me.ProponiCodice.Text = "< ! >"
        Me.ProponiCodice.UseVisualStyleBackColor = True
        Me.ProponiCodice.Visible = False
        '
        'InviaEmail1
        '
        Me.InviaEmail1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InviaEmail1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.InviaEmail1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InviaEmail1.Location = New System.Drawing.Point(362, 134)
        Me.InviaEmail1.Name = "InviaEmail1"
        Me.InviaEmail1.Size = New System.Drawing.Size(42, 23)
        Me.InviaEmail1.TabIndex = 109
        Me.InviaEmail1.TabStop = False
        Me.InviaEmail1.Text = "Invia"
        Me.InviaEmail1.UseVisualStyleBackColor = True
        '
        'InviaEmail2
        '
        Me.InviaEmail2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InviaEmail2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.InviaEmail2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InviaEmail2.Location = New System.Drawing.Point(362, 156)
        Me.InviaEmail2.Name = "InviaEmail2"
        Me.InviaEmail2.Size = New System.Drawing.Size(42, 23)
        Me.InviaEmail2.TabIndex = 108
        Me.InviaEmail2.TabStop = False
        Me.InviaEmail2.Text = "Invia"
        Me.InviaEmail2.UseVisualStyleBackColor = True
        '
        'VisitaWeb1
        '
        Me.VisitaWeb1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VisitaWeb1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.VisitaWeb1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VisitaWeb1.Location = New System.Drawing.Point(362, 178)
        Me.VisitaWeb1.Name = "VisitaWeb1"
        Me.VisitaWeb1.Size = New System.Drawing.Size(42, 23)
        Me.VisitaWeb1.TabIndex = 107
        Me.VisitaWeb1.TabStop = False
        Me.VisitaWeb1.Text = "Apri"
        Me.VisitaWeb1.UseVisualStyleBackColor = True
        '
        'VisitaWeb2
        '
        Me.VisitaWeb2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VisitaWeb2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.VisitaWeb2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VisitaWeb2.Location = New System.Drawing.Point(362, 201)
        Me.VisitaWeb2.Name = "VisitaWeb2"
        Me.VisitaWeb2.Size = New System.Drawing.Size(42, 23)
        Me.VisitaWeb2.TabIndex = 106
        Me.VisitaWeb2.TabStop = False
        Me.VisitaWeb2.Text = "Apri"
        Me.VisitaWeb2.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(78, 116)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(29, 15)
        Me.Label19.TabIndex = 105
        Me.Label19.Text = "Fax:"
        '
        'Fax
        '
        Me.Fax.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fax.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fax.Location = New System.Drawing.Point(109, 113)
        Me.Fax.MaxLength = 255
        Me.Fax.Name = "Fax"
        Me.Fax.Size = New System.Drawing.Size(371, 21)
        Me.Fax.TabIndex = 5
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.PredefinitoEmail2)
        Me.GroupBox4.Controls.Add(Me.PredefinitoEmail1)
        Me.GroupBox4.Location = New System.Drawing.Point(406, 128)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(74, 51)
        Me.GroupBox4.TabIndex = 102
        Me.GroupBox4.TabStop = False
        '
        'PredefinitoEmail2
        '
        Me.PredefinitoEmail2.AutoSize = True
        Me.PredefinitoEmail2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PredefinitoEmail2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PredefinitoEmail2.Location = New System.Drawing.Point(5, 29)
        Me.PredefinitoEmail2.Name = "PredefinitoEmail2"
        Me.PredefinitoEmail2.Size = New System.Drawing.Size(64, 19)
        Me.PredefinitoEmail2.TabIndex = 31
        Me.PredefinitoEmail2.Text = "Predef."
        Me.PredefinitoEmail2.UseVisualStyleBackColor = True
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
    End Sub

End Class
