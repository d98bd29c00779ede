Partial Class F_SchedaAssistenza
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata usando Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_SchedaAssistenza))
        Me.ProgressBarMenu = New System.Windows.Forms.ProgressBar()
        Me.LabelMenuTitolo = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.Chiudi = New System.Windows.Forms.ToolStripMenuItem()
        Me.Indietro = New System.Windows.Forms.ToolStripMenuItem()
        Me.Avanti = New System.Windows.Forms.ToolStripMenuItem()
        Me.Allegati = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalvaSchedaAssistenza = New System.Windows.Forms.ToolStripMenuItem()
        Me.CancellaSchedaAssistenza = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuovoSchedaAssistenza = New System.Windows.Forms.ToolStripMenuItem()
        Me.Stampa = New System.Windows.Forms.ToolStripMenuItem()
        Me.StampaModuloDiUscita = New System.Windows.Forms.ToolStripMenuItem()
        Me.StampaSchedaIntervento = New System.Windows.Forms.ToolStripMenuItem()
        Me.StampaAccettazione = New System.Windows.Forms.ToolStripMenuItem()
        Me.StampaSchedaRiparazione = New System.Windows.Forms.ToolStripMenuItem()
        Me.TrasformaDocumento = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Indice = New System.Windows.Forms.TextBox()
        Me.TipoSchedaAssistenza = New System.Windows.Forms.ComboBox()
        Me.CodiceSchedaAssistenza = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.NumeroSchedaAssistenza = New System.Windows.Forms.TextBox()
        Me.DataSchedaAssistenza = New System.Windows.Forms.TextBox()
        Me.ImmagineAllegati1 = New System.Windows.Forms.PictureBox()
        Me.ImmagineAllegati = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.OraIntervento = New System.Windows.Forms.ComboBox()
        Me.DataInterventoRiparazione = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Intervallo = New System.Windows.Forms.ComboBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.OraFine = New System.Windows.Forms.ComboBox()
        Me.OraInizio = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBoxIntestatario = New System.Windows.Forms.GroupBox()
        Me.LabelEmail = New System.Windows.Forms.Label()
        Me.Email = New System.Windows.Forms.TextBox()
        Me.CaricaAnagraficaGiaPresente = New System.Windows.Forms.PictureBox()
        Me.InfoAnagrafica = New System.Windows.Forms.Label()
        Me.IndiceAnagrafica = New System.Windows.Forms.ComboBox()
        Me.ComuniTrovati = New System.Windows.Forms.ListBox()
        Me.AggiornaAnagraficaWebService = New System.Windows.Forms.Button()
        Me.LabelNome = New System.Windows.Forms.Label()
        Me.LabelCognome = New System.Windows.Forms.Label()
        Me.Nome = New System.Windows.Forms.TextBox()
        Me.Cognome = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.UtentePrivato = New System.Windows.Forms.RadioButton()
        Me.PubblicaAmministrazione = New System.Windows.Forms.RadioButton()
        Me.AziendaPrivata = New System.Windows.Forms.RadioButton()
        Me.CercaAnagrafica = New System.Windows.Forms.Button()
        Me.LabelCodiceAnagrafica = New System.Windows.Forms.Label()
        Me.CapTrovato = New System.Windows.Forms.TextBox()
        Me.LabelNazione = New System.Windows.Forms.Label()
        Me.LabelProvincia = New System.Windows.Forms.Label()
        Me.LabelComune = New System.Windows.Forms.Label()
        Me.LabelCap = New System.Windows.Forms.Label()
        Me.AnnullaIncolla = New System.Windows.Forms.PictureBox()
        Me.CopiaInDestinazione = New System.Windows.Forms.Button()
        Me.LabelCodiceFiscale = New System.Windows.Forms.Label()
        Me.ResetCampiAnagrafica = New System.Windows.Forms.Button()
        Me.LabelPartitaIva = New System.Windows.Forms.Label()
        Me.ApriSchedaAnagrafica = New System.Windows.Forms.Button()
        Me.IncollaAnagrafica = New System.Windows.Forms.Button()
        Me.LabelPEC = New System.Windows.Forms.Label()
        Me.LabelCodiceUfficio = New System.Windows.Forms.Label()
        Me.LabelCampoAltro = New System.Windows.Forms.Label()
        Me.Comune = New System.Windows.Forms.TextBox()
        Me.Provincia = New System.Windows.Forms.TextBox()
        Me.Stato = New System.Windows.Forms.TextBox()
        Me.ComuneTrovato = New System.Windows.Forms.TextBox()
        Me.ProvinciaTrovata = New System.Windows.Forms.TextBox()
        Me.Altro = New System.Windows.Forms.TextBox()
        Me.CodiceAnagrafica = New System.Windows.Forms.TextBox()
        Me.Cap = New System.Windows.Forms.TextBox()
        Me.PartitaIva = New System.Windows.Forms.TextBox()
        Me.CodiceUfficio = New System.Windows.Forms.TextBox()
        Me.PEC = New System.Windows.Forms.TextBox()
        Me.CodiceFiscale = New System.Windows.Forms.TextBox()
        Me.LabelIndirizzo = New System.Windows.Forms.Label()
        Me.Indirizzo = New System.Windows.Forms.TextBox()
        Me.LabelRagioneSociale = New System.Windows.Forms.Label()
        Me.RagioneSociale = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBoxss = New System.Windows.Forms.GroupBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LabelCodiceIvaAssociatoAnagrafica = New System.Windows.Forms.Label()
        Me.GroupBoxDestinazione = New System.Windows.Forms.GroupBox()
        Me.CodiceDestinazione = New System.Windows.Forms.TextBox()
        Me.LabelZonaDestinazione = New System.Windows.Forms.Label()
        Me.ZonaDestinazione = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.IndiceDestinazione = New System.Windows.Forms.ComboBox()
        Me.ComuniTrovati2 = New System.Windows.Forms.ListBox()
        Me.LabelNoteDestinazione = New System.Windows.Forms.Label()
        Me.LabelTelefonoDestinazione = New System.Windows.Forms.Label()
        Me.LabelStatoDestinazione = New System.Windows.Forms.Label()
        Me.LabelProvinciaDestinazione = New System.Windows.Forms.Label()
        Me.LabelComuneDestinazione = New System.Windows.Forms.Label()
        Me.LabelCapDestinazione = New System.Windows.Forms.Label()
        Me.LabelRagioneSocialeDestinazione = New System.Windows.Forms.Label()
        Me.RagioneSocialeDestinazione = New System.Windows.Forms.ComboBox()
        Me.ResetCampiDestinazione = New System.Windows.Forms.Button()
        Me.StampaFoglioAdesivoPerPacchi = New System.Windows.Forms.Button()
        Me.ComuneTrovato2 = New System.Windows.Forms.TextBox()
        Me.CapTrovato2 = New System.Windows.Forms.TextBox()
        Me.ProvinciaTrovata2 = New System.Windows.Forms.TextBox()
        Me.NoteDestinazione = New System.Windows.Forms.TextBox()
        Me.ProvinciaDestinazione = New System.Windows.Forms.TextBox()
        Me.ComuneDestinazione = New System.Windows.Forms.TextBox()
        Me.TelefonoDestinazione = New System.Windows.Forms.TextBox()
        Me.StatoDestinazione = New System.Windows.Forms.TextBox()
        Me.CapDestinazione = New System.Windows.Forms.TextBox()
        Me.LabelIndirizzoDestinazione = New System.Windows.Forms.Label()
        Me.IndirizzoDestinazione = New System.Windows.Forms.TextBox()
        Me.TimerAggiornamentoAnagraficaTramiteWebService = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBoxAnnotazioni = New System.Windows.Forms.GroupBox()
        Me.IdWeb = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Annotazioni = New System.Windows.Forms.TextBox()
        Me.GroupBoxStatoIntervento = New System.Windows.Forms.GroupBox()
        Me.ConfiguraStatiInterventi = New System.Windows.Forms.Button()
        Me.StatoIntervento = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBoxInterventoRiparazioneRichiesta = New System.Windows.Forms.GroupBox()
        Me.LabelInterventoRiparazioneRichiesta = New System.Windows.Forms.Label()
        Me.InterventoRiparazioneRichiesta = New System.Windows.Forms.TextBox()
        Me.GroupBoxInterventoRiparazioneEffettuata = New System.Windows.Forms.GroupBox()
        Me.GroupBoxProblemiDiCalcoloSuScheda = New System.Windows.Forms.GroupBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.GrigliaRigheApp = New System.Windows.Forms.DataGridView()
        Me.ComboPrezziIvaInclusa = New System.Windows.Forms.ComboBox()
        Me.PulsantePerImmagine = New System.Windows.Forms.Button()
        Me.RigheAssistenza = New BelneNix.DataGridViewEnterChangeCellAndNotRow()
        Me.LabelInterventoRiparazioneEffettuata = New System.Windows.Forms.Label()
        Me.InterventoRiparazioneEffettuata = New System.Windows.Forms.TextBox()
        Me.TimerColonnaDescrizione = New System.Windows.Forms.Timer(Me.components)
        Me.TimerColonnaQta = New System.Windows.Forms.Timer(Me.components)
        Me.IvaInclusa = New System.Windows.Forms.CheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.InfoArticoloNonDisponibile = New System.Windows.Forms.Label()
        Me.InfoRighe = New System.Windows.Forms.Label()
        Me.ApriMagazzino = New System.Windows.Forms.Button()
        Me.GroupBoxMagazzino = New System.Windows.Forms.GroupBox()
        Me.VisualizzaMagazziniInRighe = New System.Windows.Forms.CheckBox()
        Me.LabelMagazzino = New System.Windows.Forms.Label()
        Me.CodiceMagazzino = New System.Windows.Forms.ComboBox()
        Me.Magazzino = New System.Windows.Forms.ComboBox()
        Me.GroupBox28 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Listino = New System.Windows.Forms.ComboBox()
        Me.TimerArticoloNonDisponibile = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBoxArticoli = New System.Windows.Forms.GroupBox()
        Me.GroupBoxColori = New System.Windows.Forms.GroupBox()
        Me.ColoreSoldi = New System.Windows.Forms.Panel()
        Me.ColoreSelezioneSezione = New System.Windows.Forms.Panel()
        Me.ColorePIvaErrata = New System.Windows.Forms.Panel()
        Me.ColoreRossoRitenuta = New System.Windows.Forms.Panel()
        Me.ColorePagatoParzialmente = New System.Windows.Forms.Panel()
        Me.ColoreInfo = New System.Windows.Forms.Panel()
        Me.ColoreIva = New System.Windows.Forms.Panel()
        Me.CodiceArticolo = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.DescrizioneRic = New System.Windows.Forms.TextBox()
        Me.CodiceRic = New System.Windows.Forms.TextBox()
        Me.Combo5 = New System.Windows.Forms.ComboBox()
        Me.Combo4 = New System.Windows.Forms.ComboBox()
        Me.GrigliaArticoli = New System.Windows.Forms.DataGridView()
        Me.GroupBoxCampiRinominabili = New System.Windows.Forms.GroupBox()
        Me.LabelCampo4 = New System.Windows.Forms.Label()
        Me.LabelCampo3 = New System.Windows.Forms.Label()
        Me.LabelCampo2 = New System.Windows.Forms.Label()
        Me.LabelCampo1 = New System.Windows.Forms.Label()
        Me.Campo4 = New System.Windows.Forms.ComboBox()
        Me.Campo3 = New System.Windows.Forms.ComboBox()
        Me.Campo2 = New System.Windows.Forms.ComboBox()
        Me.Campo1 = New System.Windows.Forms.ComboBox()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.InserisciArticolo = New System.Windows.Forms.Button()
        Me.AggiungiArticolo = New System.Windows.Forms.Button()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.NascondiPrezzoDiAcquisto = New System.Windows.Forms.CheckBox()
        Me.QtaInserimentoArticoloInGriglia = New System.Windows.Forms.TextBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.CercaInQualunqueParte = New System.Windows.Forms.RadioButton()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.CercaIniziali = New System.Windows.Forms.RadioButton()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.GroupBoxFatturato = New System.Windows.Forms.GroupBox()
        Me.LabelDocumentoDiRiferimento = New System.Windows.Forms.Label()
        Me.DocumentoDiRiferimento = New System.Windows.Forms.TextBox()
        Me.Fatturato = New System.Windows.Forms.CheckBox()
        Me.NonMovimentareMagazzino = New System.Windows.Forms.CheckBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.TotaleImponibile = New System.Windows.Forms.TextBox()
        Me.TotaleIva = New System.Windows.Forms.TextBox()
        Me.TotaleDocumento = New System.Windows.Forms.TextBox()
        Me.GroupBoxAvanzamentoRiparazione = New System.Windows.Forms.GroupBox()
        Me.ComboStatiAvanzamento = New System.Windows.Forms.ComboBox()
        Me.ConfiguraStatiAvanzamento = New System.Windows.Forms.Button()
        Me.LabelAvanzamentoRiparazione = New System.Windows.Forms.Label()
        Me.AvanzamentoRiparazione = New System.Windows.Forms.TrackBar()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBoxTrasformaIn = New System.Windows.Forms.GroupBox()
        Me.NonRiportareRiferimentoInterventoRiparazione = New System.Windows.Forms.CheckBox()
        Me.NonRiportareInterventoRiparazioneEffettuata = New System.Windows.Forms.CheckBox()
        Me.ChiudiGeneraDocumento = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.DocTrasforma = New System.Windows.Forms.ComboBox()
        Me.ImpostaComeFatturato = New System.Windows.Forms.CheckBox()
        Me.GruppoNumerazioneTrasforma = New System.Windows.Forms.TextBox()
        Me.Trasforma = New System.Windows.Forms.Button()
        Me.SerieDocumentoTrasforma = New System.Windows.Forms.TextBox()
        Me.NumeroDocumentoTrasforma = New System.Windows.Forms.TextBox()
        Me.DataDocumentoTrasforma = New System.Windows.Forms.TextBox()
        Me.CodiceDocumentoTrasforma = New System.Windows.Forms.ComboBox()
        Me.TipoDocumentoTrasforma = New System.Windows.Forms.TextBox()
        Me.GroupBoxCheckImpostazioni = New System.Windows.Forms.GroupBox()
        Me.LinkVisualizzaSchedaOnLine = New System.Windows.Forms.LinkLabel()
        Me.GroupBoxIncaricato = New System.Windows.Forms.GroupBox()
        Me.ConfiguraIncaricati = New System.Windows.Forms.Button()
        Me.Incaricato = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBoxDurataIntervento = New System.Windows.Forms.GroupBox()
        Me.DurataIntervento = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBoxGrigliaCalendarioAppuntamenti = New System.Windows.Forms.GroupBox()
        Me.Griglia = New System.Windows.Forms.DataGridView()
        Me.GrigliaTemp = New System.Windows.Forms.DataGridView()
        Me.GroupBoxInformazioniArticolo = New System.Windows.Forms.GroupBox()
        Me.LabelNoteArticolo = New System.Windows.Forms.Label()
        Me.NoteArticolo = New System.Windows.Forms.TextBox()
        Me.LabelAccessoriArticolo = New System.Windows.Forms.Label()
        Me.AccessoriArticolo = New System.Windows.Forms.TextBox()
        Me.LabelSerialeArticolo = New System.Windows.Forms.Label()
        Me.SerialeArticolo = New System.Windows.Forms.TextBox()
        Me.ConfiguraModelloArticolo = New System.Windows.Forms.Button()
        Me.LabelModelloArticolo = New System.Windows.Forms.Label()
        Me.ModelloArticolo = New System.Windows.Forms.ComboBox()
        Me.ConfiguraMarcaArticolo = New System.Windows.Forms.Button()
        Me.LabelMarcaArticolo = New System.Windows.Forms.Label()
        Me.MarcaArticolo = New System.Windows.Forms.ComboBox()
        Me.ConfiguraDescrizioneArticolo = New System.Windows.Forms.Button()
        Me.LabelDescrizioneArticolo = New System.Windows.Forms.Label()
        Me.DescrizioneArticolo = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.CreaSempreSchedaAnagrafica = New System.Windows.Forms.CheckBox()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.ImmagineAllegati1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmagineAllegati, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBoxIntestatario.SuspendLayout()
        CType(Me.CaricaAnagraficaGiaPresente, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AnnullaIncolla, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxss.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxDestinazione.SuspendLayout()
        Me.GroupBoxAnnotazioni.SuspendLayout()
        Me.GroupBoxStatoIntervento.SuspendLayout()
        Me.GroupBoxInterventoRiparazioneRichiesta.SuspendLayout()
        Me.GroupBoxInterventoRiparazioneEffettuata.SuspendLayout()
        Me.GroupBoxProblemiDiCalcoloSuScheda.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrigliaRigheApp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RigheAssistenza, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBoxMagazzino.SuspendLayout()
        Me.GroupBox28.SuspendLayout()
        Me.GroupBoxArticoli.SuspendLayout()
        Me.GroupBoxColori.SuspendLayout()
        CType(Me.GrigliaArticoli, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxCampiRinominabili.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBoxFatturato.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBoxAvanzamentoRiparazione.SuspendLayout()
        CType(Me.AvanzamentoRiparazione, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxTrasformaIn.SuspendLayout()
        Me.GroupBoxCheckImpostazioni.SuspendLayout()
        Me.GroupBoxIncaricato.SuspendLayout()
        Me.GroupBoxDurataIntervento.SuspendLayout()
        Me.GroupBoxGrigliaCalendarioAppuntamenti.SuspendLayout()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrigliaTemp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxInformazioniArticolo.SuspendLayout()
        Me.SuspendLayout()
        '
        'ProgressBarMenu
        '
        Me.ProgressBarMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarMenu.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBarMenu.Location = New System.Drawing.Point(-1, 50)
        Me.ProgressBarMenu.Name = "ProgressBarMenu"
        Me.ProgressBarMenu.Size = New System.Drawing.Size(1266, 6)
        Me.ProgressBarMenu.TabIndex = 311
        '
        'LabelMenuTitolo
        '
        Me.LabelMenuTitolo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelMenuTitolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.LabelMenuTitolo.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMenuTitolo.ForeColor = System.Drawing.Color.Gray
        Me.LabelMenuTitolo.Location = New System.Drawing.Point(716, 3)
        Me.LabelMenuTitolo.Name = "LabelMenuTitolo"
        Me.LabelMenuTitolo.Size = New System.Drawing.Size(483, 43)
        Me.LabelMenuTitolo.TabIndex = 310
        Me.LabelMenuTitolo.Text = "» scheda intervento ..."
        Me.LabelMenuTitolo.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'MenuStrip1
        '
        Me.MenuStrip1.AutoSize = False
        Me.MenuStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MenuStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.MenuStrip1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Chiudi, Me.Indietro, Me.Avanti, Me.Allegati, Me.SalvaSchedaAssistenza, Me.CancellaSchedaAssistenza, Me.NuovoSchedaAssistenza, Me.Stampa, Me.TrasformaDocumento})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1264, 50)
        Me.MenuStrip1.TabIndex = 309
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
        'Indietro
        '
        Me.Indietro.AutoSize = False
        Me.Indietro.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Indietro.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Indietro.ForeColor = System.Drawing.Color.Gray
        Me.Indietro.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Indietro.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Indietro.Name = "Indietro"
        Me.Indietro.Size = New System.Drawing.Size(30, 50)
        Me.Indietro.Text = "«"
        Me.Indietro.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Avanti
        '
        Me.Avanti.AutoSize = False
        Me.Avanti.AutoToolTip = True
        Me.Avanti.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Avanti.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Avanti.ForeColor = System.Drawing.Color.Gray
        Me.Avanti.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Avanti.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Avanti.Name = "Avanti"
        Me.Avanti.Size = New System.Drawing.Size(30, 50)
        Me.Avanti.Text = "»"
        Me.Avanti.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Avanti.ToolTipText = "Avanti"
        '
        'Allegati
        '
        Me.Allegati.AutoSize = False
        Me.Allegati.Enabled = False
        Me.Allegati.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Allegati.ForeColor = System.Drawing.Color.Black
        Me.Allegati.Image = CType(resources.GetObject("Allegati.Image"), System.Drawing.Image)
        Me.Allegati.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Allegati.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Allegati.Name = "Allegati"
        Me.Allegati.Size = New System.Drawing.Size(80, 50)
        Me.Allegati.Text = "Allegati ..."
        Me.Allegati.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Allegati.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'SalvaSchedaAssistenza
        '
        Me.SalvaSchedaAssistenza.AutoSize = False
        Me.SalvaSchedaAssistenza.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SalvaSchedaAssistenza.ForeColor = System.Drawing.Color.Black
        Me.SalvaSchedaAssistenza.Image = CType(resources.GetObject("SalvaSchedaAssistenza.Image"), System.Drawing.Image)
        Me.SalvaSchedaAssistenza.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.SalvaSchedaAssistenza.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SalvaSchedaAssistenza.Name = "SalvaSchedaAssistenza"
        Me.SalvaSchedaAssistenza.Size = New System.Drawing.Size(80, 50)
        Me.SalvaSchedaAssistenza.Text = "Crea"
        Me.SalvaSchedaAssistenza.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.SalvaSchedaAssistenza.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'CancellaSchedaAssistenza
        '
        Me.CancellaSchedaAssistenza.AutoSize = False
        Me.CancellaSchedaAssistenza.Enabled = False
        Me.CancellaSchedaAssistenza.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancellaSchedaAssistenza.ForeColor = System.Drawing.Color.Black
        Me.CancellaSchedaAssistenza.Image = CType(resources.GetObject("CancellaSchedaAssistenza.Image"), System.Drawing.Image)
        Me.CancellaSchedaAssistenza.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CancellaSchedaAssistenza.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CancellaSchedaAssistenza.Name = "CancellaSchedaAssistenza"
        Me.CancellaSchedaAssistenza.Size = New System.Drawing.Size(80, 50)
        Me.CancellaSchedaAssistenza.Text = "Cancella"
        Me.CancellaSchedaAssistenza.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CancellaSchedaAssistenza.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'NuovoSchedaAssistenza
        '
        Me.NuovoSchedaAssistenza.AutoSize = False
        Me.NuovoSchedaAssistenza.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NuovoSchedaAssistenza.ForeColor = System.Drawing.Color.Black
        Me.NuovoSchedaAssistenza.Image = CType(resources.GetObject("NuovoSchedaAssistenza.Image"), System.Drawing.Image)
        Me.NuovoSchedaAssistenza.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.NuovoSchedaAssistenza.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.NuovoSchedaAssistenza.Name = "NuovoSchedaAssistenza"
        Me.NuovoSchedaAssistenza.Size = New System.Drawing.Size(80, 50)
        Me.NuovoSchedaAssistenza.Text = "Nuovo"
        Me.NuovoSchedaAssistenza.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.NuovoSchedaAssistenza.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Stampa
        '
        Me.Stampa.AutoSize = False
        Me.Stampa.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StampaModuloDiUscita, Me.StampaSchedaIntervento, Me.StampaAccettazione, Me.StampaSchedaRiparazione})
        Me.Stampa.Enabled = False
        Me.Stampa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Stampa.ForeColor = System.Drawing.Color.Black
        Me.Stampa.Image = CType(resources.GetObject("Stampa.Image"), System.Drawing.Image)
        Me.Stampa.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Stampa.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Stampa.Name = "Stampa"
        Me.Stampa.Size = New System.Drawing.Size(94, 50)
        Me.Stampa.Text = "Stampa"
        Me.Stampa.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Stampa.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'StampaModuloDiUscita
        '
        Me.StampaModuloDiUscita.Name = "StampaModuloDiUscita"
        Me.StampaModuloDiUscita.Size = New System.Drawing.Size(185, 22)
        Me.StampaModuloDiUscita.Text = "Modulo di Uscita"
        '
        'StampaSchedaIntervento
        '
        Me.StampaSchedaIntervento.Name = "StampaSchedaIntervento"
        Me.StampaSchedaIntervento.Size = New System.Drawing.Size(185, 22)
        Me.StampaSchedaIntervento.Text = "Scheda Intervento"
        '
        'StampaAccettazione
        '
        Me.StampaAccettazione.Name = "StampaAccettazione"
        Me.StampaAccettazione.Size = New System.Drawing.Size(185, 22)
        Me.StampaAccettazione.Text = "Accettazione"
        '
        'StampaSchedaRiparazione
        '
        Me.StampaSchedaRiparazione.Name = "StampaSchedaRiparazione"
        Me.StampaSchedaRiparazione.Size = New System.Drawing.Size(185, 22)
        Me.StampaSchedaRiparazione.Text = "Scheda Riparazione"
        '
        'TrasformaDocumento
        '
        Me.TrasformaDocumento.AutoSize = False
        Me.TrasformaDocumento.Enabled = False
        Me.TrasformaDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrasformaDocumento.ForeColor = System.Drawing.Color.Black
        Me.TrasformaDocumento.Image = CType(resources.GetObject("TrasformaDocumento.Image"), System.Drawing.Image)
        Me.TrasformaDocumento.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.TrasformaDocumento.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TrasformaDocumento.Name = "TrasformaDocumento"
        Me.TrasformaDocumento.Size = New System.Drawing.Size(90, 50)
        Me.TrasformaDocumento.Text = "Genera Doc."
        Me.TrasformaDocumento.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.TrasformaDocumento.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Indice)
        Me.GroupBox2.Controls.Add(Me.TipoSchedaAssistenza)
        Me.GroupBox2.Controls.Add(Me.CodiceSchedaAssistenza)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.NumeroSchedaAssistenza)
        Me.GroupBox2.Controls.Add(Me.DataSchedaAssistenza)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox2.Location = New System.Drawing.Point(4, 54)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(228, 74)
        Me.GroupBox2.TabIndex = 312
        Me.GroupBox2.TabStop = False
        '
        'Indice
        '
        Me.Indice.BackColor = System.Drawing.Color.Red
        Me.Indice.Location = New System.Drawing.Point(130, 9)
        Me.Indice.Name = "Indice"
        Me.Indice.Size = New System.Drawing.Size(37, 21)
        Me.Indice.TabIndex = 167
        Me.Indice.TabStop = False
        Me.Indice.Visible = False
        '
        'TipoSchedaAssistenza
        '
        Me.TipoSchedaAssistenza.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TipoSchedaAssistenza.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TipoSchedaAssistenza.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TipoSchedaAssistenza.FormattingEnabled = True
        Me.TipoSchedaAssistenza.Items.AddRange(New Object() {"Intervento Esterno", "Riparazione"})
        Me.TipoSchedaAssistenza.Location = New System.Drawing.Point(49, 26)
        Me.TipoSchedaAssistenza.Name = "TipoSchedaAssistenza"
        Me.TipoSchedaAssistenza.Size = New System.Drawing.Size(177, 23)
        Me.TipoSchedaAssistenza.TabIndex = 265
        '
        'CodiceSchedaAssistenza
        '
        Me.CodiceSchedaAssistenza.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CodiceSchedaAssistenza.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CodiceSchedaAssistenza.Enabled = False
        Me.CodiceSchedaAssistenza.FormattingEnabled = True
        Me.CodiceSchedaAssistenza.Items.AddRange(New Object() {"INT", "RIP"})
        Me.CodiceSchedaAssistenza.Location = New System.Drawing.Point(2, 26)
        Me.CodiceSchedaAssistenza.Name = "CodiceSchedaAssistenza"
        Me.CodiceSchedaAssistenza.Size = New System.Drawing.Size(46, 23)
        Me.CodiceSchedaAssistenza.TabIndex = 264
        '
        'Label14
        '
        Me.Label14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Gray
        Me.Label14.Location = New System.Drawing.Point(2, 9)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(224, 16)
        Me.Label14.TabIndex = 263
        Me.Label14.Text = "Generali ..."
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NumeroSchedaAssistenza
        '
        Me.NumeroSchedaAssistenza.BackColor = System.Drawing.Color.White
        Me.NumeroSchedaAssistenza.Enabled = False
        Me.NumeroSchedaAssistenza.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumeroSchedaAssistenza.Location = New System.Drawing.Point(2, 50)
        Me.NumeroSchedaAssistenza.MaxLength = 6
        Me.NumeroSchedaAssistenza.Name = "NumeroSchedaAssistenza"
        Me.NumeroSchedaAssistenza.Size = New System.Drawing.Size(46, 21)
        Me.NumeroSchedaAssistenza.TabIndex = 2
        Me.NumeroSchedaAssistenza.TabStop = False
        Me.NumeroSchedaAssistenza.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DataSchedaAssistenza
        '
        Me.DataSchedaAssistenza.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataSchedaAssistenza.BackColor = System.Drawing.Color.White
        Me.DataSchedaAssistenza.Enabled = False
        Me.DataSchedaAssistenza.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataSchedaAssistenza.Location = New System.Drawing.Point(49, 50)
        Me.DataSchedaAssistenza.Name = "DataSchedaAssistenza"
        Me.DataSchedaAssistenza.Size = New System.Drawing.Size(177, 21)
        Me.DataSchedaAssistenza.TabIndex = 4
        Me.DataSchedaAssistenza.TabStop = False
        Me.DataSchedaAssistenza.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ImmagineAllegati1
        '
        Me.ImmagineAllegati1.Image = CType(resources.GetObject("ImmagineAllegati1.Image"), System.Drawing.Image)
        Me.ImmagineAllegati1.Location = New System.Drawing.Point(715, 3)
        Me.ImmagineAllegati1.Name = "ImmagineAllegati1"
        Me.ImmagineAllegati1.Size = New System.Drawing.Size(32, 32)
        Me.ImmagineAllegati1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineAllegati1.TabIndex = 314
        Me.ImmagineAllegati1.TabStop = False
        Me.ImmagineAllegati1.Visible = False
        '
        'ImmagineAllegati
        '
        Me.ImmagineAllegati.Image = CType(resources.GetObject("ImmagineAllegati.Image"), System.Drawing.Image)
        Me.ImmagineAllegati.Location = New System.Drawing.Point(673, 3)
        Me.ImmagineAllegati.Name = "ImmagineAllegati"
        Me.ImmagineAllegati.Size = New System.Drawing.Size(32, 32)
        Me.ImmagineAllegati.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineAllegati.TabIndex = 313
        Me.ImmagineAllegati.TabStop = False
        Me.ImmagineAllegati.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.OraIntervento)
        Me.GroupBox1.Controls.Add(Me.DataInterventoRiparazione)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox1.Location = New System.Drawing.Point(4, 123)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(228, 74)
        Me.GroupBox1.TabIndex = 321
        Me.GroupBox1.TabStop = False
        '
        'OraIntervento
        '
        Me.OraIntervento.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OraIntervento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OraIntervento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.OraIntervento.FormattingEnabled = True
        Me.OraIntervento.Location = New System.Drawing.Point(2, 48)
        Me.OraIntervento.Name = "OraIntervento"
        Me.OraIntervento.Size = New System.Drawing.Size(224, 23)
        Me.OraIntervento.TabIndex = 276
        Me.OraIntervento.TabStop = False
        '
        'DataInterventoRiparazione
        '
        Me.DataInterventoRiparazione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataInterventoRiparazione.CustomFormat = ""
        Me.DataInterventoRiparazione.Location = New System.Drawing.Point(2, 26)
        Me.DataInterventoRiparazione.MaxDate = New Date(2040, 12, 31, 0, 0, 0, 0)
        Me.DataInterventoRiparazione.MinDate = New Date(2010, 1, 1, 0, 0, 0, 0)
        Me.DataInterventoRiparazione.Name = "DataInterventoRiparazione"
        Me.DataInterventoRiparazione.Size = New System.Drawing.Size(224, 21)
        Me.DataInterventoRiparazione.TabIndex = 264
        Me.DataInterventoRiparazione.TabStop = False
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
        Me.Label1.Size = New System.Drawing.Size(224, 16)
        Me.Label1.TabIndex = 263
        Me.Label1.Text = "Data / Ora Intervento ..."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.Intervallo)
        Me.GroupBox4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(312, 49)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(92, 38)
        Me.GroupBox4.TabIndex = 323
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Visible = False
        '
        'Intervallo
        '
        Me.Intervallo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Intervallo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Intervallo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Intervallo.FormattingEnabled = True
        Me.Intervallo.Items.AddRange(New Object() {"15 min.", "30 min.", "60 min."})
        Me.Intervallo.Location = New System.Drawing.Point(3, 11)
        Me.Intervallo.Name = "Intervallo"
        Me.Intervallo.Size = New System.Drawing.Size(85, 23)
        Me.Intervallo.TabIndex = 275
        Me.Intervallo.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.OraFine)
        Me.GroupBox3.Controls.Add(Me.OraInizio)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(176, 49)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(133, 38)
        Me.GroupBox3.TabIndex = 322
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Visible = False
        '
        'OraFine
        '
        Me.OraFine.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OraFine.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.OraFine.FormattingEnabled = True
        Me.OraFine.Items.AddRange(New Object() {"00:00", "01:00", "02:00", "03:00", "04:00", "05:00", "06:00", "07:00", "08:00", "09:00", "10:00", "11:00", "12:00", "13:00", "14:00", "15:00", "16:00", "17:00", "18:00", "19:00", "20:00", "21:00", "22:00", "23:00"})
        Me.OraFine.Location = New System.Drawing.Point(67, 11)
        Me.OraFine.Name = "OraFine"
        Me.OraFine.Size = New System.Drawing.Size(62, 23)
        Me.OraFine.TabIndex = 277
        Me.OraFine.TabStop = False
        '
        'OraInizio
        '
        Me.OraInizio.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OraInizio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.OraInizio.FormattingEnabled = True
        Me.OraInizio.Items.AddRange(New Object() {"00:00", "01:00", "02:00", "03:00", "04:00", "05:00", "06:00", "07:00", "08:00", "09:00", "10:00", "11:00", "12:00", "13:00", "14:00", "15:00", "16:00", "17:00", "18:00", "19:00", "20:00", "21:00", "22:00", "23:00"})
        Me.OraInizio.Location = New System.Drawing.Point(4, 11)
        Me.OraInizio.Name = "OraInizio"
        Me.OraInizio.Size = New System.Drawing.Size(62, 23)
        Me.OraInizio.TabIndex = 276
        Me.OraInizio.TabStop = False
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Location = New System.Drawing.Point(176, 37)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(228, 18)
        Me.Label2.TabIndex = 324
        Me.Label2.Text = "Configurazione Intervalli ..."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.Visible = False
        '
        'GroupBoxIntestatario
        '
        Me.GroupBoxIntestatario.Controls.Add(Me.LabelEmail)
        Me.GroupBoxIntestatario.Controls.Add(Me.Email)
        Me.GroupBoxIntestatario.Controls.Add(Me.CaricaAnagraficaGiaPresente)
        Me.GroupBoxIntestatario.Controls.Add(Me.InfoAnagrafica)
        Me.GroupBoxIntestatario.Controls.Add(Me.IndiceAnagrafica)
        Me.GroupBoxIntestatario.Controls.Add(Me.ComuniTrovati)
        Me.GroupBoxIntestatario.Controls.Add(Me.AggiornaAnagraficaWebService)
        Me.GroupBoxIntestatario.Controls.Add(Me.LabelNome)
        Me.GroupBoxIntestatario.Controls.Add(Me.LabelCognome)
        Me.GroupBoxIntestatario.Controls.Add(Me.Nome)
        Me.GroupBoxIntestatario.Controls.Add(Me.Cognome)
        Me.GroupBoxIntestatario.Controls.Add(Me.Label30)
        Me.GroupBoxIntestatario.Controls.Add(Me.Label17)
        Me.GroupBoxIntestatario.Controls.Add(Me.Panel2)
        Me.GroupBoxIntestatario.Controls.Add(Me.UtentePrivato)
        Me.GroupBoxIntestatario.Controls.Add(Me.PubblicaAmministrazione)
        Me.GroupBoxIntestatario.Controls.Add(Me.AziendaPrivata)
        Me.GroupBoxIntestatario.Controls.Add(Me.CercaAnagrafica)
        Me.GroupBoxIntestatario.Controls.Add(Me.LabelCodiceAnagrafica)
        Me.GroupBoxIntestatario.Controls.Add(Me.CapTrovato)
        Me.GroupBoxIntestatario.Controls.Add(Me.LabelNazione)
        Me.GroupBoxIntestatario.Controls.Add(Me.LabelProvincia)
        Me.GroupBoxIntestatario.Controls.Add(Me.LabelComune)
        Me.GroupBoxIntestatario.Controls.Add(Me.LabelCap)
        Me.GroupBoxIntestatario.Controls.Add(Me.AnnullaIncolla)
        Me.GroupBoxIntestatario.Controls.Add(Me.CopiaInDestinazione)
        Me.GroupBoxIntestatario.Controls.Add(Me.LabelCodiceFiscale)
        Me.GroupBoxIntestatario.Controls.Add(Me.ResetCampiAnagrafica)
        Me.GroupBoxIntestatario.Controls.Add(Me.LabelPartitaIva)
        Me.GroupBoxIntestatario.Controls.Add(Me.ApriSchedaAnagrafica)
        Me.GroupBoxIntestatario.Controls.Add(Me.IncollaAnagrafica)
        Me.GroupBoxIntestatario.Controls.Add(Me.LabelPEC)
        Me.GroupBoxIntestatario.Controls.Add(Me.LabelCodiceUfficio)
        Me.GroupBoxIntestatario.Controls.Add(Me.LabelCampoAltro)
        Me.GroupBoxIntestatario.Controls.Add(Me.Comune)
        Me.GroupBoxIntestatario.Controls.Add(Me.Provincia)
        Me.GroupBoxIntestatario.Controls.Add(Me.Stato)
        Me.GroupBoxIntestatario.Controls.Add(Me.ComuneTrovato)
        Me.GroupBoxIntestatario.Controls.Add(Me.ProvinciaTrovata)
        Me.GroupBoxIntestatario.Controls.Add(Me.Altro)
        Me.GroupBoxIntestatario.Controls.Add(Me.CodiceAnagrafica)
        Me.GroupBoxIntestatario.Controls.Add(Me.Cap)
        Me.GroupBoxIntestatario.Controls.Add(Me.PartitaIva)
        Me.GroupBoxIntestatario.Controls.Add(Me.CodiceUfficio)
        Me.GroupBoxIntestatario.Controls.Add(Me.PEC)
        Me.GroupBoxIntestatario.Controls.Add(Me.CodiceFiscale)
        Me.GroupBoxIntestatario.Controls.Add(Me.LabelIndirizzo)
        Me.GroupBoxIntestatario.Controls.Add(Me.Indirizzo)
        Me.GroupBoxIntestatario.Controls.Add(Me.LabelRagioneSociale)
        Me.GroupBoxIntestatario.Controls.Add(Me.RagioneSociale)
        Me.GroupBoxIntestatario.Controls.Add(Me.Label5)
        Me.GroupBoxIntestatario.Controls.Add(Me.GroupBoxss)
        Me.GroupBoxIntestatario.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxIntestatario.Location = New System.Drawing.Point(238, 54)
        Me.GroupBoxIntestatario.Name = "GroupBoxIntestatario"
        Me.GroupBoxIntestatario.Size = New System.Drawing.Size(381, 214)
        Me.GroupBoxIntestatario.TabIndex = 347
        Me.GroupBoxIntestatario.TabStop = False
        '
        'LabelEmail
        '
        Me.LabelEmail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelEmail.BackColor = System.Drawing.Color.White
        Me.LabelEmail.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelEmail.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelEmail.ForeColor = System.Drawing.Color.LightGray
        Me.LabelEmail.Location = New System.Drawing.Point(185, 168)
        Me.LabelEmail.Name = "LabelEmail"
        Me.LabelEmail.Size = New System.Drawing.Size(190, 18)
        Me.LabelEmail.TabIndex = 370
        Me.LabelEmail.Text = "Email ..."
        '
        'Email
        '
        Me.Email.BackColor = System.Drawing.Color.White
        Me.Email.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Email.Location = New System.Drawing.Point(184, 166)
        Me.Email.MaxLength = 255
        Me.Email.Name = "Email"
        Me.Email.Size = New System.Drawing.Size(194, 21)
        Me.Email.TabIndex = 12
        '
        'CaricaAnagraficaGiaPresente
        '
        Me.CaricaAnagraficaGiaPresente.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.CaricaAnagraficaGiaPresente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CaricaAnagraficaGiaPresente.Image = CType(resources.GetObject("CaricaAnagraficaGiaPresente.Image"), System.Drawing.Image)
        Me.CaricaAnagraficaGiaPresente.Location = New System.Drawing.Point(360, 8)
        Me.CaricaAnagraficaGiaPresente.Name = "CaricaAnagraficaGiaPresente"
        Me.CaricaAnagraficaGiaPresente.Size = New System.Drawing.Size(18, 18)
        Me.CaricaAnagraficaGiaPresente.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.CaricaAnagraficaGiaPresente.TabIndex = 24
        Me.CaricaAnagraficaGiaPresente.TabStop = False
        '
        'InfoAnagrafica
        '
        Me.InfoAnagrafica.AutoSize = True
        Me.InfoAnagrafica.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.InfoAnagrafica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InfoAnagrafica.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.InfoAnagrafica.Location = New System.Drawing.Point(223, 10)
        Me.InfoAnagrafica.Name = "InfoAnagrafica"
        Me.InfoAnagrafica.Size = New System.Drawing.Size(137, 15)
        Me.InfoAnagrafica.TabIndex = 22
        Me.InfoAnagrafica.Text = "Anagrafica già presente"
        Me.InfoAnagrafica.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'IndiceAnagrafica
        '
        Me.IndiceAnagrafica.BackColor = System.Drawing.Color.Red
        Me.IndiceAnagrafica.FormattingEnabled = True
        Me.IndiceAnagrafica.Location = New System.Drawing.Point(326, 33)
        Me.IndiceAnagrafica.Name = "IndiceAnagrafica"
        Me.IndiceAnagrafica.Size = New System.Drawing.Size(48, 23)
        Me.IndiceAnagrafica.TabIndex = 349
        Me.IndiceAnagrafica.TabStop = False
        Me.IndiceAnagrafica.Visible = False
        '
        'ComuniTrovati
        '
        Me.ComuniTrovati.BackColor = System.Drawing.SystemColors.Info
        Me.ComuniTrovati.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ComuniTrovati.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComuniTrovati.FormattingEnabled = True
        Me.ComuniTrovati.ItemHeight = 15
        Me.ComuniTrovati.Location = New System.Drawing.Point(46, 61)
        Me.ComuniTrovati.Name = "ComuniTrovati"
        Me.ComuniTrovati.Size = New System.Drawing.Size(220, 62)
        Me.ComuniTrovati.TabIndex = 114
        Me.ComuniTrovati.Visible = False
        '
        'AggiornaAnagraficaWebService
        '
        Me.AggiornaAnagraficaWebService.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AggiornaAnagraficaWebService.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AggiornaAnagraficaWebService.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AggiornaAnagraficaWebService.ForeColor = System.Drawing.Color.Black
        Me.AggiornaAnagraficaWebService.Image = CType(resources.GetObject("AggiornaAnagraficaWebService.Image"), System.Drawing.Image)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub
End Class
