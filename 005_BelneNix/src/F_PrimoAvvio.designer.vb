Partial Class F_PrimoAvvio
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_PrimoAvvio))
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Me.GroupBoxInfoNews = New System.Windows.Forms.GroupBox()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.News = New System.Windows.Forms.TextBox()
        Me.BackgroundWorkerCaricaDati = New System.ComponentModel.BackgroundWorker()
        Me.TimerTooltipCloud = New System.Windows.Forms.Timer(Me.components)
        Me.TimerConnessioneDBCloudAttiva = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBoxMagazzino = New System.Windows.Forms.GroupBox()
        Me.LineaMagazzino = New System.Windows.Forms.Panel()
        Me.LabelMagazzino = New System.Windows.Forms.Label()
        Me.ImmagineAggiungiMagazzino = New System.Windows.Forms.PictureBox()
        Me.CodiceMagazzino = New System.Windows.Forms.ComboBox()
        Me.Magazzino = New System.Windows.Forms.ComboBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.PanelInfo = New System.Windows.Forms.TabControl()
        Me.TabPageDashboard = New System.Windows.Forms.TabPage()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.LabelDebiti = New System.Windows.Forms.Label()
        Me.LabelDebitiAl = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.LabelCreditiAl = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.LabelCrediti = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LabelAcquisti = New System.Windows.Forms.Label()
        Me.LabelAndamentoAcquisti = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LabelFatturato = New System.Windows.Forms.Label()
        Me.LabelAndamentoFatturato = New System.Windows.Forms.Label()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.ColoreLegendaAnnoInCorso = New System.Windows.Forms.Panel()
        Me.GrigliaAnniMesi = New System.Windows.Forms.DataGridView()
        Me.LegendaAnnoPrecedente = New System.Windows.Forms.Label()
        Me.ColoreLegendaAnnoPrecedente = New System.Windows.Forms.Panel()
        Me.LegendaAnnoInCorso = New System.Windows.Forms.Label()
        Me.GrigliaPerGrafico = New System.Windows.Forms.DataGridView()
        Me.Grafico = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.TabPageDocumenti = New System.Windows.Forms.TabPage()
        Me.GroupBoxInfoDocumenti = New System.Windows.Forms.GroupBox()
        Me.GrigliaUltimiDocumenti = New System.Windows.Forms.DataGridView()
        Me.TabPageScadenze = New System.Windows.Forms.TabPage()
        Me.GroupBoxInfoScadenze = New System.Windows.Forms.GroupBox()
        Me.GrigliaScadenze = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPageSottoscorta = New System.Windows.Forms.TabPage()
        Me.GroupBoxInfoSottoScorta = New System.Windows.Forms.GroupBox()
        Me.GrigliaSottoScorta = New System.Windows.Forms.DataGridView()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.LabelDescrizione = New System.Windows.Forms.Label()
        Me.LabelCodice = New System.Windows.Forms.Label()
        Me.CercaIniziali = New System.Windows.Forms.RadioButton()
        Me.Descrizione = New System.Windows.Forms.TextBox()
        Me.Codice = New System.Windows.Forms.TextBox()
        Me.CercaEsatta = New System.Windows.Forms.RadioButton()
        Me.CercaInQualunqueParte = New System.Windows.Forms.RadioButton()
        Me.GroupBoxCampiRinominabili = New System.Windows.Forms.GroupBox()
        Me.LabelCampo4 = New System.Windows.Forms.Label()
        Me.Campo4 = New System.Windows.Forms.ComboBox()
        Me.LabelCampo3 = New System.Windows.Forms.Label()
        Me.LabelCampo2 = New System.Windows.Forms.Label()
        Me.LabelCampo1 = New System.Windows.Forms.Label()
        Me.Campo3 = New System.Windows.Forms.ComboBox()
        Me.Campo2 = New System.Windows.Forms.ComboBox()
        Me.Campo1 = New System.Windows.Forms.ComboBox()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.SelTutti = New System.Windows.Forms.LinkLabel()
        Me.DeselTutti = New System.Windows.Forms.LinkLabel()
        Me.CreaOrdine = New System.Windows.Forms.LinkLabel()
        Me.TabPageMemo = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GrigliaMemo = New System.Windows.Forms.DataGridView()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ImmagineAllegatoBianca2 = New System.Windows.Forms.PictureBox()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.ImmagineAllegatoBianca = New System.Windows.Forms.PictureBox()
        Me.SoloMemoEseguite = New System.Windows.Forms.RadioButton()
        Me.ImmagineAllegato = New System.Windows.Forms.PictureBox()
        Me.SoloMemoDaEseguire = New System.Windows.Forms.RadioButton()
        Me.TutteMemo = New System.Windows.Forms.RadioButton()
        Me.CreaMemo = New System.Windows.Forms.LinkLabel()
        Me.TabPageAutomezzi = New System.Windows.Forms.TabPage()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.GrigliaScadenzeAutomezziAziendali = New System.Windows.Forms.DataGridView()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TabPageLavagna = New System.Windows.Forms.TabPage()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.PanelCorpo = New System.Windows.Forms.Panel()
        Me.TerminaSessione2 = New System.Windows.Forms.Button()
        Me.LabelDataUltimaModificaLavagna = New System.Windows.Forms.Label()
        Me.TerminaSessione = New System.Windows.Forms.Button()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbrLeft = New System.Windows.Forms.ToolStripButton()
        Me.tbrCenter = New System.Windows.Forms.ToolStripButton()
        Me.tbrRight = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbrElenchiPuntati = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbrColore = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbrBold = New System.Windows.Forms.ToolStripButton()
        Me.tbrItalic = New System.Windows.Forms.ToolStripButton()
        Me.tbrUnderline = New System.Windows.Forms.ToolStripButton()
        Me.tbrOpzioniSelezionate = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.tbrFont = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ApriNuovoDocumentoIngressoSelezionato = New System.Windows.Forms.Button()
        Me.ApriNuovoDocumentoSelezionato = New System.Windows.Forms.Button()
        Me.Lavagna = New System.Windows.Forms.RichTextBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.NotificheNSO = New System.Windows.Forms.ListBox()
        Me.GrigliaOrdiniNSOTemp = New System.Windows.Forms.DataGridView()
        Me.ImmagineCalendarioSenzaInterventi = New System.Windows.Forms.PictureBox()
        Me.ImmagineCalendarioConInterventi = New System.Windows.Forms.PictureBox()
        Me.ImmaginePredefinito = New System.Windows.Forms.PictureBox()
        Me.ImmagineOrdinamentoDocumenti = New System.Windows.Forms.PictureBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.Home = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogOperazioni = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.Disconnetti = New System.Windows.Forms.ToolStripMenuItem()
        Me.TerminaSessioneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VenditeAcquisti = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuovoDocumento = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuovoDocumentoFornitore = New System.Windows.Forms.ToolStripMenuItem()
        Me.StoricoDocumenti = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreazioneMultiplaDocumenti = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.FattureElettroniche = New System.Windows.Forms.ToolStripMenuItem()
        Me.AttivazioneServizioFE = New System.Windows.Forms.ToolStripMenuItem()
        Me.InviateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RicevuteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportazioneFE = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConservaDocumentiXML = New System.Windows.Forms.ToolStripMenuItem()
        Me.VisualizzaFileXMLFatturaElettronicaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OriginaleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CompattaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InvioMultiploFattureXML = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripSeparator()
        Me.IlPortaleDelCommercialista = New System.Windows.Forms.ToolStripMenuItem()
        Me.OrdiniNSOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RicevutiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem17 = New System.Windows.Forms.ToolStripSeparator()
        Me.AttivaServizioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NotificheFEAutomatiche = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripSeparator()
        Me.CondizioniAllegate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClientiFornitori = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuovaAnagrafica = New System.Windows.Forms.ToolStripMenuItem()
        Me.ElencoAnagrafiche = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuovoArticolo = New System.Windows.Forms.ToolStripMenuItem()
        Me.Magazzin = New System.Windows.Forms.ToolStripMenuItem()
        Me.Produzione = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuovaSchedaProduzione = New System.Windows.Forms.ToolStripMenuItem()
        Me.ElencoSchedeProduzione = New System.Windows.Forms.ToolStripMenuItem()
        Me.DettaglioDistinta = New System.Windows.Forms.ToolStripMenuItem()
        Me.Inventario = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuovoInventario = New System.Windows.Forms.ToolStripMenuItem()
        Me.ElencoInventari = New System.Windows.Forms.ToolStripMenuItem()
        Me.StrumentiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MovimentiMagazzino = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpostamentoArticoli = New System.Windows.Forms.ToolStripMenuItem()
        Me.RicercaLotti = New System.Windows.Forms.ToolStripMenuItem()
        Me.EvasioneArticoli = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripSeparator()
        Me.MovimentiSeriale = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator()
        Me.RiallineamentoGiacenzeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VenditaAlBanco = New System.Windows.Forms.ToolStripMenuItem()
        Me.Opzioni = New System.Windows.Forms.ToolStripMenuItem()
        Me.Configurazioni = New System.Windows.Forms.ToolStripMenuItem()
        Me.Tabelle = New System.Windows.Forms.ToolStripMenuItem()
        Me.DocumentiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DicitureDocumentiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CodiciIvaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PagamentiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MagazziniToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UnitàDiMisuraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BancheToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutomezziToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AgentiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CommesseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Utility = New System.Windows.Forms.ToolStripMenuItem()
        Me.RiallineamentoPrezziMagazzino = New System.Windows.Forms.ToolStripMenuItem()
        Me.Importazione = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CompattazioneDatabase = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackupDatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PersonalizzaSezioni = New System.Windows.Forms.ToolStripMenuItem()
        Me.Aiuto = New System.Windows.Forms.ToolStripMenuItem()
        Me.Manuale = New System.Windows.Forms.ToolStripMenuItem()
        Me.ManualeFatturazioneElettronicaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Assistenza = New System.Windows.Forms.ToolStripMenuItem()
        Me.Forum = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformazioniAssistenza = New System.Windows.Forms.ToolStripMenuItem()
        Me.VisitaIlSitoWeb = New System.Windows.Forms.ToolStripMenuItem()
        Me.Licenza = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.CronologiaAggiornamenti = New System.Windows.Forms.ToolStripMenuItem()
        Me.Finanza = New System.Windows.Forms.ToolStripMenuItem()
        Me.Statistiche = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrimaNota = New System.Windows.Forms.ToolStripMenuItem()
        Me.Scadenzario = New System.Windows.Forms.ToolStripMenuItem()
        Me.Analisi = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripSeparator()
        Me.StatisticheTelririoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CalendarioAppuntamenti = New System.Windows.Forms.ToolStripMenuItem()
        Me.DiarioPresenze = New System.Windows.Forms.ToolStripMenuItem()
        Me.GestioneAutomezziAziendali = New System.Windows.Forms.ToolStripMenuItem()
        Me.SchedaAutomezzo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ElencoAutomezzi = New System.Windows.Forms.ToolStripMenuItem()
        Me.GestioneInterventi = New System.Windows.Forms.ToolStripMenuItem()
        Me.SchedaInterventoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProgrammazioneInterventiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripSeparator()
        Me.SchedaRiparazioneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripSeparator()
        Me.StoricoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Strumenti = New System.Windows.Forms.ToolStripMenuItem()
        Me.RiBa = New System.Windows.Forms.ToolStripMenuItem()
        Me.RegistroLiquidazioneIva = New System.Windows.Forms.ToolStripMenuItem()
        Me.StampaSituazioneCompletaPagamentiDocumenti = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProvvigioniAgenti = New System.Windows.Forms.ToolStripMenuItem()
        Me.RitenuteDAcconto = New System.Windows.Forms.ToolStripMenuItem()
        Me.Enasarco = New System.Windows.Forms.ToolStripMenuItem()
        Me.ElencoClientiFornitori = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConsultaCommesse = New System.Windows.Forms.ToolStripMenuItem()
        Me.SollecitiPagamenti = New System.Windows.Forms.ToolStripMenuItem()
        Me.EstrattoContoClientiFornitori = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.RaggruppamentoDocumenti = New System.Windows.Forms.ToolStripMenuItem()
        Me.StampaMultiplaDocumenti = New System.Windows.Forms.ToolStripMenuItem()
        Me.StampaEtichette = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ElencoAllegati = New System.Windows.Forms.ToolStripMenuItem()
        Me.DuplicazioneDocumentiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LucidatriceLPL80108ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LucidatriceLPL80108StoricoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatisticheVelraRex = New System.Windows.Forms.ToolStripMenuItem()
        Me.AcquistaLicenza = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBoxMenu = New System.Windows.Forms.GroupBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LabelAggiornamentiConfigurazioni = New System.Windows.Forms.Label()
        Me.LabelAggiornamentiAnagrafiche = New System.Windows.Forms.Label()
        Me.LabelAggiornamentiArticoli = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LinkLabelRinnovaLicenza = New System.Windows.Forms.LinkLabel()
        Me.LogoNoCloud = New System.Windows.Forms.PictureBox()
        Me.LogoCloud = New System.Windows.Forms.PictureBox()
        Me.GrigliaInfoSoftware = New System.Windows.Forms.DataGridView()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LogoSoftware = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Menu2 = New System.Windows.Forms.Panel()
        Me.GroupBoxNotificheFE = New System.Windows.Forms.GroupBox()
        Me.GrigliaNotificheFE = New System.Windows.Forms.DataGridView()
        Me.GroupBoxAmbienteTESTFE = New System.Windows.Forms.GroupBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBoxSezioni = New System.Windows.Forms.GroupBox()
        Me.PictureBox13 = New System.Windows.Forms.PictureBox()
        Me.PictureBox12 = New System.Windows.Forms.PictureBox()
        Me.PictureBox11 = New System.Windows.Forms.PictureBox()
        Me.ImmagineVuota = New System.Windows.Forms.PictureBox()
        Me.ImmagineSezionePredefinita = New System.Windows.Forms.PictureBox()
        Me.GrigliaSezioni = New System.Windows.Forms.DataGridView()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.ProgressBarMenu = New System.Windows.Forms.ProgressBar()
        Me.TimerProgressBarEsportazione = New System.Windows.Forms.Timer(Me.components)
        Me.TimerNotificheFE = New System.Windows.Forms.Timer(Me.components)
        Me.TimerFE = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.PanelAppuntamentoIntervento = New System.Windows.Forms.Panel()
        Me.TimerMessaggi = New System.Windows.Forms.Timer(Me.components)
        Me.TimerPanelInfoVisibile = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBoxInfoNews.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.GroupBoxMagazzino.SuspendLayout()
        CType(Me.ImmagineAggiungiMagazzino, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelInfo.SuspendLayout()
        Me.TabPageDashboard.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        CType(Me.GrigliaAnniMesi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrigliaPerGrafico, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grafico, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageDocumenti.SuspendLayout()
        Me.GroupBoxInfoDocumenti.SuspendLayout()
        CType(Me.GrigliaUltimiDocumenti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageScadenze.SuspendLayout()
        Me.GroupBoxInfoScadenze.SuspendLayout()
        CType(Me.GrigliaScadenze, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageSottoscorta.SuspendLayout()
        Me.GroupBoxInfoSottoScorta.SuspendLayout()
        CType(Me.GrigliaSottoScorta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBoxCampiRinominabili.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.TabPageMemo.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.GrigliaMemo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.ImmagineAllegatoBianca2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmagineAllegatoBianca, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmagineAllegato, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageAutomezzi.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.GrigliaScadenzeAutomezziAziendali, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageLavagna.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.PanelCorpo.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.GrigliaOrdiniNSOTemp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmagineCalendarioSenzaInterventi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmagineCalendarioConInterventi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmaginePredefinito, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmagineOrdinamentoDocumenti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBoxMenu.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.LogoNoCloud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LogoCloud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrigliaInfoSoftware, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LogoSoftware, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Menu2.SuspendLayout()
        Me.GroupBoxNotificheFE.SuspendLayout()
        CType(Me.GrigliaNotificheFE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxAmbienteTESTFE.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxSezioni.SuspendLayout()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmagineVuota, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmagineSezionePredefinita, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrigliaSezioni, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxInfoNews
        '
        Me.GroupBoxInfoNews.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxInfoNews.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.GroupBoxInfoNews.Controls.Add(Me.Panel11)
        Me.GroupBoxInfoNews.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxInfoNews.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBoxInfoNews.Location = New System.Drawing.Point(275, 709)
        Me.GroupBoxInfoNews.Name = "GroupBoxInfoNews"
        Me.GroupBoxInfoNews.Size = New System.Drawing.Size(1381, 50)
        Me.GroupBoxInfoNews.TabIndex = 193
        Me.GroupBoxInfoNews.TabStop = False
        Me.GroupBoxInfoNews.Visible = False
        '
        'Panel11
        '
        Me.Panel11.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel11.BackColor = System.Drawing.Color.Moccasin
        Me.Panel11.Controls.Add(Me.LinkLabel1)
        Me.Panel11.Controls.Add(Me.News)
        Me.Panel11.Location = New System.Drawing.Point(2, 9)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(1377, 38)
        Me.Panel11.TabIndex = 191
        '
        'LinkLabel1
        '
        Me.LinkLabel1.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel1.DisabledLinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LinkLabel1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LinkLabel1.LinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LinkLabel1.Location = New System.Drawing.Point(2, 2)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(80, 14)
        Me.LinkLabel1.TabIndex = 190
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "LinkLabel1"
        Me.LinkLabel1.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        '
        'News
        '
        Me.News.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.News.BackColor = System.Drawing.Color.Moccasin
        Me.News.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.News.Cursor = System.Windows.Forms.Cursors.Default
        Me.News.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.News.ForeColor = System.Drawing.Color.Black
        Me.News.Location = New System.Drawing.Point(3, 20)
        Me.News.Multiline = True
        Me.News.Name = "News"
        Me.News.ReadOnly = True
        Me.News.Size = New System.Drawing.Size(1364, 16)
        Me.News.TabIndex = 189
        Me.News.TabStop = False
        '
        'BackgroundWorkerCaricaDati
        '
        Me.BackgroundWorkerCaricaDati.WorkerSupportsCancellation = True
        '
        'TimerTooltipCloud
        '
        Me.TimerTooltipCloud.Interval = 1000
        '
        'TimerConnessioneDBCloudAttiva
        '
        Me.TimerConnessioneDBCloudAttiva.Interval = 10000
        '
        'GroupBoxMagazzino
        '
        Me.GroupBoxMagazzino.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.GroupBoxMagazzino.Controls.Add(Me.LineaMagazzino)
        Me.GroupBoxMagazzino.Controls.Add(Me.LabelMagazzino)
        Me.GroupBoxMagazzino.Controls.Add(Me.ImmagineAggiungiMagazzino)
        Me.GroupBoxMagazzino.Controls.Add(Me.CodiceMagazzino)
        Me.GroupBoxMagazzino.Controls.Add(Me.Magazzino)
        Me.GroupBoxMagazzino.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxMagazzino.ForeColor = System.Drawing.Color.Gray
        Me.GroupBoxMagazzino.Location = New System.Drawing.Point(4, 106)
        Me.GroupBoxMagazzino.Name = "GroupBoxMagazzino"
        Me.GroupBoxMagazzino.Size = New System.Drawing.Size(245, 62)
        Me.GroupBoxMagazzino.TabIndex = 254
        Me.GroupBoxMagazzino.TabStop = False
        '
        'LineaMagazzino
        '
        Me.LineaMagazzino.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LineaMagazzino.Location = New System.Drawing.Point(5, 31)
        Me.LineaMagazzino.Name = "LineaMagazzino"
        Me.LineaMagazzino.Size = New System.Drawing.Size(236, 2)
        Me.LineaMagazzino.TabIndex = 258
        '
        'LabelMagazzino
        '
        Me.LabelMagazzino.AutoSize = True
        Me.LabelMagazzino.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMagazzino.ForeColor = System.Drawing.Color.DarkGray
        Me.LabelMagazzino.Location = New System.Drawing.Point(2, 12)
        Me.LabelMagazzino.Name = "LabelMagazzino"
        Me.LabelMagazzino.Size = New System.Drawing.Size(64, 15)
        Me.LabelMagazzino.TabIndex = 257
        Me.LabelMagazzino.Text = "Magazzino"
        '
        'ImmagineAggiungiMagazzino
        '
        Me.ImmagineAggiungiMagazzino.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ImmagineAggiungiMagazzino.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ImmagineAggiungiMagazzino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImmagineAggiungiMagazzino.Image = CType(resources.GetObject("ImmagineAggiungiMagazzino.Image"), System.Drawing.Image)
        Me.ImmagineAggiungiMagazzino.Location = New System.Drawing.Point(209, 36)
        Me.ImmagineAggiungiMagazzino.Name = "ImmagineAggiungiMagazzino"
        Me.ImmagineAggiungiMagazzino.Size = New System.Drawing.Size(29, 20)
        Me.ImmagineAggiungiMagazzino.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineAggiungiMagazzino.TabIndex = 255
        Me.ImmagineAggiungiMagazzino.TabStop = False
        Me.ImmagineAggiungiMagazzino.Visible = False
        '
        'CodiceMagazzino
        '
        Me.CodiceMagazzino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CodiceMagazzino.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CodiceMagazzino.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceMagazzino.FormattingEnabled = True
        Me.CodiceMagazzino.Location = New System.Drawing.Point(5, 35)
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
        Me.Magazzino.Location = New System.Drawing.Point(4, 35)
        Me.Magazzino.Name = "Magazzino"
        Me.Magazzino.Size = New System.Drawing.Size(237, 23)
        Me.Magazzino.TabIndex = 0
        Me.Magazzino.TabStop = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'PanelInfo
        '
        Me.PanelInfo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelInfo.Controls.Add(Me.TabPageDashboard)
        Me.PanelInfo.Controls.Add(Me.TabPageDocumenti)
        Me.PanelInfo.Controls.Add(Me.TabPageScadenze)
        Me.PanelInfo.Controls.Add(Me.TabPageSottoscorta)
        Me.PanelInfo.Controls.Add(Me.TabPageMemo)
        Me.PanelInfo.Controls.Add(Me.TabPageAutomezzi)
        Me.PanelInfo.Controls.Add(Me.TabPageLavagna)
        Me.PanelInfo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelInfo.ImageList = Me.ImageList1
        Me.PanelInfo.Location = New System.Drawing.Point(259, 79)
        Me.PanelInfo.Name = "PanelInfo"
        Me.PanelInfo.SelectedIndex = 0
        Me.PanelInfo.Size = New System.Drawing.Size(1127, 605)
        Me.PanelInfo.TabIndex = 259
        Me.PanelInfo.TabStop = False
        Me.PanelInfo.Visible = False
        '
        'TabPageDashboard
        '
        Me.TabPageDashboard.Controls.Add(Me.Panel8)
        Me.TabPageDashboard.Controls.Add(Me.Panel6)
        Me.TabPageDashboard.Controls.Add(Me.Panel4)
        Me.TabPageDashboard.Controls.Add(Me.Panel2)
        Me.TabPageDashboard.Controls.Add(Me.GroupBox14)
        Me.TabPageDashboard.Location = New System.Drawing.Point(4, 24)
        Me.TabPageDashboard.Name = "TabPageDashboard"
        Me.TabPageDashboard.Size = New System.Drawing.Size(1119, 577)
        Me.TabPageDashboard.TabIndex = 8
        Me.TabPageDashboard.Text = "  Dashboard  "
        Me.TabPageDashboard.UseVisualStyleBackColor = True
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel8.Controls.Add(Me.Panel9)
        Me.Panel8.Controls.Add(Me.LabelDebiti)
        Me.Panel8.Controls.Add(Me.LabelDebitiAl)
        Me.Panel8.Controls.Add(Me.Label11)
        Me.Panel8.Location = New System.Drawing.Point(746, 15)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(235, 108)
        Me.Panel8.TabIndex = 276
        '
        'Panel9
        '
        Me.Panel9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel9.BackColor = System.Drawing.Color.DarkOrange
        Me.Panel9.Location = New System.Drawing.Point(8, 66)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(219, 3)
        Me.Panel9.TabIndex = 267
        '
        'LabelDebiti
        '
        Me.LabelDebiti.AutoSize = True
        Me.LabelDebiti.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDebiti.ForeColor = System.Drawing.Color.Red
        Me.LabelDebiti.Location = New System.Drawing.Point(8, 33)
        Me.LabelDebiti.Name = "LabelDebiti"
        Me.LabelDebiti.Size = New System.Drawing.Size(78, 27)
        Me.LabelDebiti.TabIndex = 1
        Me.LabelDebiti.Text = "0,00 €"
        Me.LabelDebiti.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelDebitiAl
        '
        Me.LabelDebitiAl.AutoSize = True
        Me.LabelDebitiAl.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelDebitiAl.ForeColor = System.Drawing.Color.DarkGray
        Me.LabelDebitiAl.Location = New System.Drawing.Point(7, 82)
        Me.LabelDebitiAl.Name = "LabelDebitiAl"
        Me.LabelDebitiAl.Size = New System.Drawing.Size(64, 15)
        Me.LabelDebitiAl.TabIndex = 260
        Me.LabelDebitiAl.Text = "Debiti al ..."
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.DarkGray
        Me.Label11.Location = New System.Drawing.Point(10, 7)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(56, 22)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "debiti"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel6.Controls.Add(Me.Panel7)
        Me.Panel6.Controls.Add(Me.LabelCreditiAl)
        Me.Panel6.Controls.Add(Me.Label13)
        Me.Panel6.Controls.Add(Me.LabelCrediti)
        Me.Panel6.Location = New System.Drawing.Point(502, 15)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(235, 108)
        Me.Panel6.TabIndex = 275
        '
        'Panel7
        '
        Me.Panel7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel7.BackColor = System.Drawing.Color.DarkOrange
        Me.Panel7.Location = New System.Drawing.Point(8, 66)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(219, 3)
        Me.Panel7.TabIndex = 267
        '
        'LabelCreditiAl
        '
        Me.LabelCreditiAl.AutoSize = True
        Me.LabelCreditiAl.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LabelCreditiAl.ForeColor = System.Drawing.Color.DarkGray
        Me.LabelCreditiAl.Location = New System.Drawing.Point(10, 82)
        Me.LabelCreditiAl.Name = "LabelCreditiAl"
        Me.LabelCreditiAl.Size = New System.Drawing.Size(68, 15)
        Me.LabelCreditiAl.TabIndex = 261
        Me.LabelCreditiAl.Text = "Crediti al ..."
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.DarkGray
        Me.Label13.Location = New System.Drawing.Point(10, 7)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(61, 22)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "crediti"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCrediti
        '
        Me.LabelCrediti.AutoSize = True
        Me.LabelCrediti.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCrediti.ForeColor = System.Drawing.Color.Green
        Me.LabelCrediti.Location = New System.Drawing.Point(8, 33)
        Me.LabelCrediti.Name = "LabelCrediti"
        Me.LabelCrediti.Size = New System.Drawing.Size(78, 27)
        Me.LabelCrediti.TabIndex = 0
        Me.LabelCrediti.Text = "0,00 €"
        Me.LabelCrediti.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel4.Controls.Add(Me.Panel5)
        Me.Panel4.Controls.Add(Me.Label8)
        Me.Panel4.Controls.Add(Me.LabelAcquisti)
        Me.Panel4.Controls.Add(Me.LabelAndamentoAcquisti)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Location = New System.Drawing.Point(258, 15)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(235, 108)
        Me.Panel4.TabIndex = 274
        '
        'Panel5
        '
        Me.Panel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel5.BackColor = System.Drawing.Color.DarkOrange
        Me.Panel5.Location = New System.Drawing.Point(8, 66)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(219, 3)
        Me.Panel5.TabIndex = 267
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label8.ForeColor = System.Drawing.Color.DarkGray
        Me.Label8.Location = New System.Drawing.Point(99, 82)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(133, 15)
        Me.Label8.TabIndex = 266
        Me.Label8.Text = "« con anno precedente"
        '
        'LabelAcquisti
        '
        Me.LabelAcquisti.AutoSize = True
        Me.LabelAcquisti.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAcquisti.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelAcquisti.Location = New System.Drawing.Point(8, 33)
        Me.LabelAcquisti.Name = "LabelAcquisti"
        Me.LabelAcquisti.Size = New System.Drawing.Size(78, 27)
        Me.LabelAcquisti.TabIndex = 1
        Me.LabelAcquisti.Text = "0,00 €"
        Me.LabelAcquisti.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelAndamentoAcquisti
        '
        Me.LabelAndamentoAcquisti.AutoSize = True
        Me.LabelAndamentoAcquisti.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAndamentoAcquisti.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelAndamentoAcquisti.Location = New System.Drawing.Point(8, 80)
        Me.LabelAndamentoAcquisti.Name = "LabelAndamentoAcquisti"
        Me.LabelAndamentoAcquisti.Size = New System.Drawing.Size(53, 18)
        Me.LabelAndamentoAcquisti.TabIndex = 1
        Me.LabelAndamentoAcquisti.Text = "0,00 %"
        Me.LabelAndamentoAcquisti.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.DarkGray
        Me.Label9.Location = New System.Drawing.Point(10, 7)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(50, 22)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "costi"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.LabelFatturato)
        Me.Panel2.Controls.Add(Me.LabelAndamentoFatturato)
        Me.Panel2.Location = New System.Drawing.Point(13, 15)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(235, 108)
        Me.Panel2.TabIndex = 273
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.Color.DarkOrange
        Me.Panel3.Location = New System.Drawing.Point(8, 66)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(219, 3)
        Me.Panel3.TabIndex = 267
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label5.ForeColor = System.Drawing.Color.DarkGray
        Me.Label5.Location = New System.Drawing.Point(99, 82)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(133, 15)
        Me.Label5.TabIndex = 266
        Me.Label5.Text = "« con anno precedente"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkGray
        Me.Label3.Location = New System.Drawing.Point(10, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 22)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "ricavi"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelFatturato
        '
        Me.LabelFatturato.AutoSize = True
        Me.LabelFatturato.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFatturato.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelFatturato.Location = New System.Drawing.Point(8, 33)
        Me.LabelFatturato.Name = "LabelFatturato"
        Me.LabelFatturato.Size = New System.Drawing.Size(78, 27)
        Me.LabelFatturato.TabIndex = 0
        Me.LabelFatturato.Text = "0,00 €"
        Me.LabelFatturato.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelAndamentoFatturato
        '
        Me.LabelAndamentoFatturato.AutoSize = True
        Me.LabelAndamentoFatturato.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAndamentoFatturato.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelAndamentoFatturato.Location = New System.Drawing.Point(8, 80)
        Me.LabelAndamentoFatturato.Name = "LabelAndamentoFatturato"
        Me.LabelAndamentoFatturato.Size = New System.Drawing.Size(53, 18)
        Me.LabelAndamentoFatturato.TabIndex = 1
        Me.LabelAndamentoFatturato.Text = "0,00 %"
        Me.LabelAndamentoFatturato.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox14
        '
        Me.GroupBox14.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox14.Controls.Add(Me.ColoreLegendaAnnoInCorso)
        Me.GroupBox14.Controls.Add(Me.GrigliaAnniMesi)
        Me.GroupBox14.Controls.Add(Me.LegendaAnnoPrecedente)
        Me.GroupBox14.Controls.Add(Me.ColoreLegendaAnnoPrecedente)
        Me.GroupBox14.Controls.Add(Me.LegendaAnnoInCorso)
        Me.GroupBox14.Controls.Add(Me.GrigliaPerGrafico)
        Me.GroupBox14.Controls.Add(Me.Grafico)
        Me.GroupBox14.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox14.ForeColor = System.Drawing.Color.Gray
        Me.GroupBox14.Location = New System.Drawing.Point(13, 129)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(1091, 435)
        Me.GroupBox14.TabIndex = 272
        Me.GroupBox14.TabStop = False
        '
        'ColoreLegendaAnnoInCorso
        '
        Me.ColoreLegendaAnnoInCorso.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ColoreLegendaAnnoInCorso.BackColor = System.Drawing.Color.DarkOrange
        Me.ColoreLegendaAnnoInCorso.Location = New System.Drawing.Point(1044, 15)
        Me.ColoreLegendaAnnoInCorso.Name = "ColoreLegendaAnnoInCorso"
        Me.ColoreLegendaAnnoInCorso.Size = New System.Drawing.Size(40, 10)
        Me.ColoreLegendaAnnoInCorso.TabIndex = 268
        '
        'GrigliaAnniMesi
        '
        Me.GrigliaAnniMesi.AllowUserToAddRows = False
        Me.GrigliaAnniMesi.AllowUserToDeleteRows = False
        Me.GrigliaAnniMesi.AllowUserToResizeColumns = False
        Me.GrigliaAnniMesi.AllowUserToResizeRows = False
        Me.GrigliaAnniMesi.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.GrigliaAnniMesi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GrigliaAnniMesi.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrigliaAnniMesi.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaAnniMesi.Location = New System.Drawing.Point(273, 71)
        Me.GrigliaAnniMesi.Name = "GrigliaAnniMesi"
        Me.GrigliaAnniMesi.RowHeadersVisible = False
        Me.GrigliaAnniMesi.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaAnniMesi.Size = New System.Drawing.Size(319, 358)
        Me.GrigliaAnniMesi.TabIndex = 267
        Me.GrigliaAnniMesi.TabStop = False
        Me.GrigliaAnniMesi.Visible = False
        '
        'LegendaAnnoPrecedente
        '
        Me.LegendaAnnoPrecedente.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LegendaAnnoPrecedente.AutoSize = True
        Me.LegendaAnnoPrecedente.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LegendaAnnoPrecedente.ForeColor = System.Drawing.Color.DarkGray
        Me.LegendaAnnoPrecedente.Location = New System.Drawing.Point(1009, 26)
        Me.LegendaAnnoPrecedente.Name = "LegendaAnnoPrecedente"
        Me.LegendaAnnoPrecedente.Size = New System.Drawing.Size(31, 14)
        Me.LegendaAnnoPrecedente.TabIndex = 271
        Me.LegendaAnnoPrecedente.Text = "2016"
        '
        'ColoreLegendaAnnoPrecedente
        '
        Me.ColoreLegendaAnnoPrecedente.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ColoreLegendaAnnoPrecedente.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ColoreLegendaAnnoPrecedente.Location = New System.Drawing.Point(1044, 28)
        Me.ColoreLegendaAnnoPrecedente.Name = "ColoreLegendaAnnoPrecedente"
        Me.ColoreLegendaAnnoPrecedente.Size = New System.Drawing.Size(40, 10)
        Me.ColoreLegendaAnnoPrecedente.TabIndex = 269
        '
        'LegendaAnnoInCorso
        '
        Me.LegendaAnnoInCorso.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LegendaAnnoInCorso.AutoSize = True
        Me.LegendaAnnoInCorso.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LegendaAnnoInCorso.ForeColor = System.Drawing.Color.DarkGray
        Me.LegendaAnnoInCorso.Location = New System.Drawing.Point(1009, 14)
        Me.LegendaAnnoInCorso.Name = "LegendaAnnoInCorso"
        Me.LegendaAnnoInCorso.Size = New System.Drawing.Size(31, 14)
        Me.LegendaAnnoInCorso.TabIndex = 270
        Me.LegendaAnnoInCorso.Text = "2017"
        '
        'GrigliaPerGrafico
        '
        Me.GrigliaPerGrafico.AllowUserToAddRows = False
        Me.GrigliaPerGrafico.AllowUserToDeleteRows = False
        Me.GrigliaPerGrafico.AllowUserToResizeColumns = False
        Me.GrigliaPerGrafico.AllowUserToResizeRows = False
        Me.GrigliaPerGrafico.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaPerGrafico.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.GrigliaPerGrafico.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GrigliaPerGrafico.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrigliaPerGrafico.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaPerGrafico.Location = New System.Drawing.Point(598, 71)
        Me.GrigliaPerGrafico.Name = "GrigliaPerGrafico"
        Me.GrigliaPerGrafico.RowHeadersVisible = False
        Me.GrigliaPerGrafico.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaPerGrafico.Size = New System.Drawing.Size(379, 358)
        Me.GrigliaPerGrafico.TabIndex = 152
        Me.GrigliaPerGrafico.TabStop = False
        Me.GrigliaPerGrafico.Visible = False
        '
        'Grafico
        '
        Me.Grafico.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grafico.BorderlineColor = System.Drawing.Color.DarkGray
        Me.Grafico.BorderSkin.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Grafico.BorderSkin.BorderColor = System.Drawing.Color.Transparent
        ChartArea1.AxisY.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.False
        ChartArea1.AxisY.IsLabelAutoFit = False
        ChartArea1.AxisY.LabelStyle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea1.AxisY.LabelStyle.Format = "###,###,##0 €"
        ChartArea1.AxisY.TitleFont = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea1.BorderColor = System.Drawing.Color.WhiteSmoke
        ChartArea1.BorderWidth = 5
        ChartArea1.Name = "ChartArea1"
        Me.Grafico.ChartAreas.Add(ChartArea1)
        Me.Grafico.Location = New System.Drawing.Point(5, 47)
        Me.Grafico.Name = "Grafico"
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
    End Sub

End Class
