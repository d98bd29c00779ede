Partial Class F_Banco
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_Banco))
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.StringaInviataAlMisuratore = New System.Windows.Forms.Label()
        Me.GroupBoxIntestazione = New System.Windows.Forms.GroupBox()
        Me.ConfiguraMisuratoreFiscale = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Chiudi = New System.Windows.Forms.Button()
        Me.GroupBox42 = New System.Windows.Forms.GroupBox()
        Me.GrigliaPulsanti = New System.Windows.Forms.DataGridView()
        Me.GroupBoxParametriDocumento = New System.Windows.Forms.GroupBox()
        Me.GroupBox38 = New System.Windows.Forms.GroupBox()
        Me.CreaCreditoDebito = New System.Windows.Forms.TextBox()
        Me.CreaCredito = New System.Windows.Forms.CheckBox()
        Me.CreaDebito = New System.Windows.Forms.CheckBox()
        Me.GroupBox39 = New System.Windows.Forms.GroupBox()
        Me.Lotti = New System.Windows.Forms.CheckBox()
        Me.EsportazioneXML = New System.Windows.Forms.CheckBox()
        Me.Evaso = New System.Windows.Forms.CheckBox()
        Me.Agenti = New System.Windows.Forms.CheckBox()
        Me.DaTerzi = New System.Windows.Forms.CheckBox()
        Me.Seriali = New System.Windows.Forms.CheckBox()
        Me.GroupBox40 = New System.Windows.Forms.GroupBox()
        Me.DocumentoACliente = New System.Windows.Forms.CheckBox()
        Me.DocumentoAFornitore = New System.Windows.Forms.CheckBox()
        Me.GroupBox41 = New System.Windows.Forms.GroupBox()
        Me.CreaAutomaticamenteLotto = New System.Windows.Forms.CheckBox()
        Me.Scarica = New System.Windows.Forms.CheckBox()
        Me.CreaAutomaticamenteAnagraficaArticolo = New System.Windows.Forms.CheckBox()
        Me.Carica = New System.Windows.Forms.CheckBox()
        Me.Impegna = New System.Windows.Forms.CheckBox()
        Me.OrdinaPerCliente = New System.Windows.Forms.CheckBox()
        Me.OrdinaAFornitore = New System.Windows.Forms.CheckBox()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.GroupBox43 = New System.Windows.Forms.GroupBox()
        Me.MetodoDiComunicazione = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.IP = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.PortaTCPIP = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ScontoTEXTAnagrafica = New System.Windows.Forms.TextBox()
        Me.GrigliaIvaDocumento = New System.Windows.Forms.DataGridView()
        Me.ListinoAnagrafica = New System.Windows.Forms.ComboBox()
        Me.Sconto2Anagrafica = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Sconto1Anagrafica = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.IndiceCliente = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.QuantitaDaInserire = New System.Windows.Forms.TextBox()
        Me.SlowControl = New System.Windows.Forms.ComboBox()
        Me.StopBit = New System.Windows.Forms.ComboBox()
        Me.CodiceCliente = New System.Windows.Forms.TextBox()
        Me.DataBit = New System.Windows.Forms.ComboBox()
        Me.Parita = New System.Windows.Forms.ComboBox()
        Me.BaudRate = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Porta = New System.Windows.Forms.ComboBox()
        Me.Azzera = New System.Windows.Forms.Button()
        Me.ApriCassetto = New System.Windows.Forms.Button()
        Me.GroupBoxGriglia = New System.Windows.Forms.GroupBox()
        Me.DocumentoDiRiferimento = New System.Windows.Forms.TextBox()
        Me.Display = New System.Windows.Forms.Panel()
        Me.Riga2Display = New System.Windows.Forms.Label()
        Me.Riga1Display = New System.Windows.Forms.Label()
        Me.GroupBoxComandi = New System.Windows.Forms.GroupBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Seriale = New System.Windows.Forms.Button()
        Me.Abbuono = New System.Windows.Forms.Button()
        Me.Sconto = New System.Windows.Forms.Button()
        Me.ModificaQuantitaRiga = New System.Windows.Forms.Button()
        Me.ModificaPrezzoRiga = New System.Windows.Forms.Button()
        Me.Codice = New System.Windows.Forms.Button()
        Me.BackSpace = New System.Windows.Forms.Button()
        Me.Reso = New System.Windows.Forms.Button()
        Me.CL = New System.Windows.Forms.Button()
        Me.SubTotale = New System.Windows.Forms.Button()
        Me.X = New System.Windows.Forms.Button()
        Me.AnnullaScontrino = New System.Windows.Forms.Button()
        Me.Tasto9 = New System.Windows.Forms.Button()
        Me.Tasto6 = New System.Windows.Forms.Button()
        Me.Tasto3 = New System.Windows.Forms.Button()
        Me.Tasto8 = New System.Windows.Forms.Button()
        Me.Tasto5 = New System.Windows.Forms.Button()
        Me.Tasto2 = New System.Windows.Forms.Button()
        Me.TastoVirgola = New System.Windows.Forms.Button()
        Me.Tasto7 = New System.Windows.Forms.Button()
        Me.Tasto4 = New System.Windows.Forms.Button()
        Me.Tasto1 = New System.Windows.Forms.Button()
        Me.Tasto0 = New System.Windows.Forms.Button()
        Me.ApriMagazzino = New System.Windows.Forms.Button()
        Me.GroupBoxRigheScontrino = New System.Windows.Forms.GroupBox()
        Me.GruppoNumerazioneDocumentoDaCreare = New System.Windows.Forms.TextBox()
        Me.ImmagineNoImage = New System.Windows.Forms.PictureBox()
        Me.GroupBoxComando = New System.Windows.Forms.GroupBox()
        Me.ConfermaComando = New System.Windows.Forms.Button()
        Me.Comando = New System.Windows.Forms.TextBox()
        Me.ListinoInUso = New System.Windows.Forms.Label()
        Me.TotaleIvaScontrino = New System.Windows.Forms.TextBox()
        Me.TipoDocumentoDaCreare = New System.Windows.Forms.TextBox()
        Me.DataDocumentoDaCreare = New System.Windows.Forms.TextBox()
        Me.SerieDocumentoDaCreare = New System.Windows.Forms.TextBox()
        Me.NumeroDocumentoDaCreare = New System.Windows.Forms.TextBox()
        Me.CodiceDocumentoDaCreare = New System.Windows.Forms.TextBox()
        Me.RigaSelezionata = New System.Windows.Forms.TextBox()
        Me.PulsantePerImmagine = New System.Windows.Forms.Button()
        Me.TotaleArticoliScontrino = New System.Windows.Forms.TextBox()
        Me.TotaleScontrino = New System.Windows.Forms.TextBox()
        Me.RigheScontrino = New System.Windows.Forms.DataGridView()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.AggiornaImmagini = New System.Windows.Forms.Button()
        Me.ProgressBarImmaginiPulsanti = New System.Windows.Forms.ProgressBar()
        Me.LabelOggi = New System.Windows.Forms.Label()
        Me.GroupBoxListini = New System.Windows.Forms.GroupBox()
        Me.ListinoVendita5 = New System.Windows.Forms.RadioButton()
        Me.ListinoVendita4 = New System.Windows.Forms.RadioButton()
        Me.ListinoVendita3 = New System.Windows.Forms.RadioButton()
        Me.ListinoVendita2 = New System.Windows.Forms.RadioButton()
        Me.ListinoVendita1 = New System.Windows.Forms.RadioButton()
        Me.ListinoAcquisto = New System.Windows.Forms.RadioButton()
        Me.InserisciNomePaginaInDescrizione = New System.Windows.Forms.CheckBox()
        Me.VisualizzaCodice = New System.Windows.Forms.CheckBox()
        Me.AbilitaConfigurazionePulsante = New System.Windows.Forms.CheckBox()
        Me.GroupBoxArticoli = New System.Windows.Forms.GroupBox()
        Me.RinominaPagina16 = New System.Windows.Forms.PictureBox()
        Me.RinominaPagina15 = New System.Windows.Forms.PictureBox()
        Me.RinominaPagina14 = New System.Windows.Forms.PictureBox()
        Me.RinominaPagina13 = New System.Windows.Forms.PictureBox()
        Me.RinominaPagina12 = New System.Windows.Forms.PictureBox()
        Me.RinominaPagina11 = New System.Windows.Forms.PictureBox()
        Me.RinominaPagina10 = New System.Windows.Forms.PictureBox()
        Me.RinominaPagina9 = New System.Windows.Forms.PictureBox()
        Me.RinominaPagina8 = New System.Windows.Forms.PictureBox()
        Me.RinominaPagina7 = New System.Windows.Forms.PictureBox()
        Me.RinominaPagina6 = New System.Windows.Forms.PictureBox()
        Me.RinominaPagina5 = New System.Windows.Forms.PictureBox()
        Me.RinominaPagina4 = New System.Windows.Forms.PictureBox()
        Me.RinominaPagina3 = New System.Windows.Forms.PictureBox()
        Me.RinominaPagina2 = New System.Windows.Forms.PictureBox()
        Me.RinominaPagina1 = New System.Windows.Forms.PictureBox()
        Me.Pagina16 = New System.Windows.Forms.RadioButton()
        Me.Pagina15 = New System.Windows.Forms.RadioButton()
        Me.Pagina14 = New System.Windows.Forms.RadioButton()
        Me.Pagina13 = New System.Windows.Forms.RadioButton()
        Me.Pagina12 = New System.Windows.Forms.RadioButton()
        Me.Pagina11 = New System.Windows.Forms.RadioButton()
        Me.Pagina10 = New System.Windows.Forms.RadioButton()
        Me.Pagina9 = New System.Windows.Forms.RadioButton()
        Me.Pagina8 = New System.Windows.Forms.RadioButton()
        Me.Pagina7 = New System.Windows.Forms.RadioButton()
        Me.Pagina6 = New System.Windows.Forms.RadioButton()
        Me.Pagina5 = New System.Windows.Forms.RadioButton()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.CodiceArticoloPulsante9 = New System.Windows.Forms.TextBox()
        Me.Articolo9 = New System.Windows.Forms.Button()
        Me.ImmagineArticolo9 = New System.Windows.Forms.PictureBox()
        Me.PrezzoArticolo9 = New System.Windows.Forms.Label()
        Me.Pagina4 = New System.Windows.Forms.RadioButton()
        Me.Pagina3 = New System.Windows.Forms.RadioButton()
        Me.Pagina2 = New System.Windows.Forms.RadioButton()
        Me.Pagina1 = New System.Windows.Forms.RadioButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.CodiceArticoloPulsante4 = New System.Windows.Forms.TextBox()
        Me.Articolo4 = New System.Windows.Forms.Button()
        Me.ImmagineArticolo4 = New System.Windows.Forms.PictureBox()
        Me.PrezzoArticolo4 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.CodiceArticoloPulsante3 = New System.Windows.Forms.TextBox()
        Me.Articolo3 = New System.Windows.Forms.Button()
        Me.ImmagineArticolo3 = New System.Windows.Forms.PictureBox()
        Me.PrezzoArticolo3 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.CodiceArticoloPulsante2 = New System.Windows.Forms.TextBox()
        Me.Articolo2 = New System.Windows.Forms.Button()
        Me.ImmagineArticolo2 = New System.Windows.Forms.PictureBox()
        Me.PrezzoArticolo2 = New System.Windows.Forms.Label()
        Me.Pulsante1 = New System.Windows.Forms.GroupBox()
        Me.CodiceArticoloPulsante1 = New System.Windows.Forms.TextBox()
        Me.Articolo1 = New System.Windows.Forms.Button()
        Me.ImmagineArticolo1 = New System.Windows.Forms.PictureBox()
        Me.PrezzoArticolo1 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.CodiceArticoloPulsante8 = New System.Windows.Forms.TextBox()
        Me.Articolo8 = New System.Windows.Forms.Button()
        Me.ImmagineArticolo8 = New System.Windows.Forms.PictureBox()
        Me.PrezzoArticolo8 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.CodiceArticoloPulsante7 = New System.Windows.Forms.TextBox()
        Me.Articolo7 = New System.Windows.Forms.Button()
        Me.ImmagineArticolo7 = New System.Windows.Forms.PictureBox()
        Me.PrezzoArticolo7 = New System.Windows.Forms.Label()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.CodiceArticoloPulsante6 = New System.Windows.Forms.TextBox()
        Me.Articolo6 = New System.Windows.Forms.Button()
        Me.ImmagineArticolo6 = New System.Windows.Forms.PictureBox()
        Me.PrezzoArticolo6 = New System.Windows.Forms.Label()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.CodiceArticoloPulsante5 = New System.Windows.Forms.TextBox()
        Me.Articolo5 = New System.Windows.Forms.Button()
        Me.ImmagineArticolo5 = New System.Windows.Forms.PictureBox()
        Me.PrezzoArticolo5 = New System.Windows.Forms.Label()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.CodiceArticoloPulsante12 = New System.Windows.Forms.TextBox()
        Me.Articolo12 = New System.Windows.Forms.Button()
        Me.ImmagineArticolo12 = New System.Windows.Forms.PictureBox()
        Me.PrezzoArticolo12 = New System.Windows.Forms.Label()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.CodiceArticoloPulsante11 = New System.Windows.Forms.TextBox()
        Me.Articolo11 = New System.Windows.Forms.Button()
        Me.ImmagineArticolo11 = New System.Windows.Forms.PictureBox()
        Me.PrezzoArticolo11 = New System.Windows.Forms.Label()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.CodiceArticoloPulsante10 = New System.Windows.Forms.TextBox()
        Me.Articolo10 = New System.Windows.Forms.Button()
        Me.ImmagineArticolo10 = New System.Windows.Forms.PictureBox()
        Me.PrezzoArticolo10 = New System.Windows.Forms.Label()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.CodiceArticoloPulsante16 = New System.Windows.Forms.TextBox()
        Me.Articolo16 = New System.Windows.Forms.Button()
        Me.ImmagineArticolo16 = New System.Windows.Forms.PictureBox()
        Me.PrezzoArticolo16 = New System.Windows.Forms.Label()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.CodiceArticoloPulsante15 = New System.Windows.Forms.TextBox()
        Me.Articolo15 = New System.Windows.Forms.Button()
        Me.ImmagineArticolo15 = New System.Windows.Forms.PictureBox()
        Me.PrezzoArticolo15 = New System.Windows.Forms.Label()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.CodiceArticoloPulsante14 = New System.Windows.Forms.TextBox()
        Me.Articolo14 = New System.Windows.Forms.Button()
        Me.ImmagineArticolo14 = New System.Windows.Forms.PictureBox()
        Me.PrezzoArticolo14 = New System.Windows.Forms.Label()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.CodiceArticoloPulsante13 = New System.Windows.Forms.TextBox()
        Me.Articolo13 = New System.Windows.Forms.Button()
        Me.ImmagineArticolo13 = New System.Windows.Forms.PictureBox()
        Me.PrezzoArticolo13 = New System.Windows.Forms.Label()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.CodiceArticoloPulsante20 = New System.Windows.Forms.TextBox()
        Me.Articolo20 = New System.Windows.Forms.Button()
        Me.ImmagineArticolo20 = New System.Windows.Forms.PictureBox()
        Me.PrezzoArticolo20 = New System.Windows.Forms.Label()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.CodiceArticoloPulsante19 = New System.Windows.Forms.TextBox()
        Me.Articolo19 = New System.Windows.Forms.Button()
        Me.ImmagineArticolo19 = New System.Windows.Forms.PictureBox()
        Me.PrezzoArticolo19 = New System.Windows.Forms.Label()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.CodiceArticoloPulsante18 = New System.Windows.Forms.TextBox()
        Me.Articolo18 = New System.Windows.Forms.Button()
        Me.ImmagineArticolo18 = New System.Windows.Forms.PictureBox()
        Me.PrezzoArticolo18 = New System.Windows.Forms.Label()
        Me.GroupBox22 = New System.Windows.Forms.GroupBox()
        Me.CodiceArticoloPulsante17 = New System.Windows.Forms.TextBox()
        Me.Articolo17 = New System.Windows.Forms.Button()
        Me.ImmagineArticolo17 = New System.Windows.Forms.PictureBox()
        Me.PrezzoArticolo17 = New System.Windows.Forms.Label()
        Me.GroupBox23 = New System.Windows.Forms.GroupBox()
        Me.CodiceArticoloPulsante24 = New System.Windows.Forms.TextBox()
        Me.Articolo24 = New System.Windows.Forms.Button()
        Me.ImmagineArticolo24 = New System.Windows.Forms.PictureBox()
        Me.PrezzoArticolo24 = New System.Windows.Forms.Label()
        Me.GroupBox24 = New System.Windows.Forms.GroupBox()
        Me.CodiceArticoloPulsante23 = New System.Windows.Forms.TextBox()
        Me.Articolo23 = New System.Windows.Forms.Button()
        Me.ImmagineArticolo23 = New System.Windows.Forms.PictureBox()
        Me.PrezzoArticolo23 = New System.Windows.Forms.Label()
        Me.GroupBox25 = New System.Windows.Forms.GroupBox()
        Me.CodiceArticoloPulsante22 = New System.Windows.Forms.TextBox()
        Me.Articolo22 = New System.Windows.Forms.Button()
        Me.ImmagineArticolo22 = New System.Windows.Forms.PictureBox()
        Me.PrezzoArticolo22 = New System.Windows.Forms.Label()
        Me.GroupBox26 = New System.Windows.Forms.GroupBox()
        Me.CodiceArticoloPulsante21 = New System.Windows.Forms.TextBox()
        Me.Articolo21 = New System.Windows.Forms.Button()
        Me.ImmagineArticolo21 = New System.Windows.Forms.PictureBox()
        Me.PrezzoArticolo21 = New System.Windows.Forms.Label()
        Me.GroupBox27 = New System.Windows.Forms.GroupBox()
        Me.CodiceArticoloPulsante28 = New System.Windows.Forms.TextBox()
        Me.Articolo28 = New System.Windows.Forms.Button()
        Me.ImmagineArticolo28 = New System.Windows.Forms.PictureBox()
        Me.PrezzoArticolo28 = New System.Windows.Forms.Label()
        Me.GroupBox28 = New System.Windows.Forms.GroupBox()
        Me.CodiceArticoloPulsante27 = New System.Windows.Forms.TextBox()
        Me.Articolo27 = New System.Windows.Forms.Button()
        Me.ImmagineArticolo27 = New System.Windows.Forms.PictureBox()
        Me.PrezzoArticolo27 = New System.Windows.Forms.Label()
        Me.GroupBox29 = New System.Windows.Forms.GroupBox()
        Me.CodiceArticoloPulsante26 = New System.Windows.Forms.TextBox()
        Me.Articolo26 = New System.Windows.Forms.Button()
        Me.ImmagineArticolo26 = New System.Windows.Forms.PictureBox()
        Me.PrezzoArticolo26 = New System.Windows.Forms.Label()
        Me.GroupBox30 = New System.Windows.Forms.GroupBox()
        Me.CodiceArticoloPulsante25 = New System.Windows.Forms.TextBox()
        Me.Articolo25 = New System.Windows.Forms.Button()
        Me.ImmagineArticolo25 = New System.Windows.Forms.PictureBox()
        Me.PrezzoArticolo25 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CodiceArticoloPulsante29 = New System.Windows.Forms.TextBox()
        Me.Articolo29 = New System.Windows.Forms.Button()
        Me.ImmagineArticolo29 = New System.Windows.Forms.PictureBox()
        Me.PrezzoArticolo29 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CodiceArticoloPulsante30 = New System.Windows.Forms.TextBox()
        Me.Articolo30 = New System.Windows.Forms.Button()
        Me.ImmagineArticolo30 = New System.Windows.Forms.PictureBox()
        Me.PrezzoArticolo30 = New System.Windows.Forms.Label()
        Me.GroupBox31 = New System.Windows.Forms.GroupBox()
        Me.CodiceArticoloPulsante33 = New System.Windows.Forms.TextBox()
        Me.Articolo33 = New System.Windows.Forms.Button()
        Me.ImmagineArticolo33 = New System.Windows.Forms.PictureBox()
        Me.PrezzoArticolo33 = New System.Windows.Forms.Label()
        Me.GroupBox32 = New System.Windows.Forms.GroupBox()
        Me.CodiceArticoloPulsante32 = New System.Windows.Forms.TextBox()
        Me.Articolo32 = New System.Windows.Forms.Button()
        Me.ImmagineArticolo32 = New System.Windows.Forms.PictureBox()
        Me.PrezzoArticolo32 = New System.Windows.Forms.Label()
        Me.GroupBox33 = New System.Windows.Forms.GroupBox()
        Me.CodiceArticoloPulsante31 = New System.Windows.Forms.TextBox()
        Me.Articolo31 = New System.Windows.Forms.Button()
        Me.ImmagineArticolo31 = New System.Windows.Forms.PictureBox()
        Me.PrezzoArticolo31 = New System.Windows.Forms.Label()
        Me.GroupBox34 = New System.Windows.Forms.GroupBox()
        Me.CodiceArticoloPulsante34 = New System.Windows.Forms.TextBox()
        Me.Articolo34 = New System.Windows.Forms.Button()
        Me.ImmagineArticolo34 = New System.Windows.Forms.PictureBox()
        Me.PrezzoArticolo34 = New System.Windows.Forms.Label()
        Me.GroupBox35 = New System.Windows.Forms.GroupBox()
        Me.CodiceArticoloPulsante35 = New System.Windows.Forms.TextBox()
        Me.Articolo35 = New System.Windows.Forms.Button()
        Me.ImmagineArticolo35 = New System.Windows.Forms.PictureBox()
        Me.PrezzoArticolo35 = New System.Windows.Forms.Label()
        Me.Cliente = New System.Windows.Forms.Label()
        Me.SelezionaCliente = New System.Windows.Forms.PictureBox()
        Me.GroupBox36 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SoloDocumento = New System.Windows.Forms.RadioButton()
        Me.SoloScontrino = New System.Windows.Forms.RadioButton()
        Me.ScontrinoPiuDocumento = New System.Windows.Forms.RadioButton()
        Me.LabelDocumento = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox37 = New System.Windows.Forms.GroupBox()
        Me.StampaAutomaticaDocumento = New System.Windows.Forms.CheckBox()
        Me.GroupBoxStampaAutomaticaDocumento = New System.Windows.Forms.GroupBox()
        Me.ImmagineStampaAutomaticaDocumento = New System.Windows.Forms.PictureBox()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SelezionaClienteDaCodice = New System.Windows.Forms.Button()
        Me.RimuoviCliente = New System.Windows.Forms.Button()
        Me.CercaAnagrafica = New System.Windows.Forms.Button()
        Me.GroupBox44 = New System.Windows.Forms.GroupBox()
        Me.GroupBox45 = New System.Windows.Forms.GroupBox()
        Me.AnnullaVecchioScontrino = New System.Windows.Forms.Button()
        Me.RistampaScontrino = New System.Windows.Forms.Button()
        Me.Panel2.SuspendLayout()
        Me.GroupBoxIntestazione.SuspendLayout()
        Me.GroupBox42.SuspendLayout()
        CType(Me.GrigliaPulsanti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxParametriDocumento.SuspendLayout()
        Me.GroupBox38.SuspendLayout()
        Me.GroupBox39.SuspendLayout()
        Me.GroupBox40.SuspendLayout()
        Me.GroupBox41.SuspendLayout()
        Me.GroupBox43.SuspendLayout()
        CType(Me.GrigliaIvaDocumento, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxGriglia.SuspendLayout()
        Me.Display.SuspendLayout()
        Me.GroupBoxComandi.SuspendLayout()
        Me.GroupBoxRigheScontrino.SuspendLayout()
        CType(Me.ImmagineNoImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxComando.SuspendLayout()
        CType(Me.RigheScontrino, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBoxListini.SuspendLayout()
        Me.GroupBoxArticoli.SuspendLayout()
        CType(Me.RinominaPagina16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RinominaPagina15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RinominaPagina14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RinominaPagina13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RinominaPagina12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RinominaPagina11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RinominaPagina10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RinominaPagina9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RinominaPagina8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RinominaPagina7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RinominaPagina6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RinominaPagina5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RinominaPagina4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RinominaPagina3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RinominaPagina2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RinominaPagina1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox14.SuspendLayout()
        CType(Me.ImmagineArticolo9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.ImmagineArticolo4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.ImmagineArticolo3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        CType(Me.ImmagineArticolo2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pulsante1.SuspendLayout()
        CType(Me.ImmagineArticolo1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        CType(Me.ImmagineArticolo8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        CType(Me.ImmagineArticolo7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox9.SuspendLayout()
        CType(Me.ImmagineArticolo6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox10.SuspendLayout()
        CType(Me.ImmagineArticolo5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox11.SuspendLayout()
        CType(Me.ImmagineArticolo12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox12.SuspendLayout()
        CType(Me.ImmagineArticolo11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox13.SuspendLayout()
        CType(Me.ImmagineArticolo10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox15.SuspendLayout()
        CType(Me.ImmagineArticolo16, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox16.SuspendLayout()
        CType(Me.ImmagineArticolo15, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox17.SuspendLayout()
        CType(Me.ImmagineArticolo14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox18.SuspendLayout()
        CType(Me.ImmagineArticolo13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox19.SuspendLayout()
        CType(Me.ImmagineArticolo20, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox20.SuspendLayout()
        CType(Me.ImmagineArticolo19, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox21.SuspendLayout()
        CType(Me.ImmagineArticolo18, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox22.SuspendLayout()
        CType(Me.ImmagineArticolo17, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox23.SuspendLayout()
        CType(Me.ImmagineArticolo24, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox24.SuspendLayout()
        CType(Me.ImmagineArticolo23, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox25.SuspendLayout()
        CType(Me.ImmagineArticolo22, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox26.SuspendLayout()
        CType(Me.ImmagineArticolo21, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox27.SuspendLayout()
        CType(Me.ImmagineArticolo28, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox28.SuspendLayout()
        CType(Me.ImmagineArticolo27, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox29.SuspendLayout()
        CType(Me.ImmagineArticolo26, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox30.SuspendLayout()
        CType(Me.ImmagineArticolo25, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.ImmagineArticolo29, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.ImmagineArticolo30, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox31.SuspendLayout()
        CType(Me.ImmagineArticolo33, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox32.SuspendLayout()
        CType(Me.ImmagineArticolo32, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox33.SuspendLayout()
        CType(Me.ImmagineArticolo31, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox34.SuspendLayout()
        CType(Me.ImmagineArticolo34, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox35.SuspendLayout()
        CType(Me.ImmagineArticolo35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SelezionaCliente, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox36.SuspendLayout()
        Me.GroupBox37.SuspendLayout()
        Me.GroupBoxStampaAutomaticaDocumento.SuspendLayout()
        CType(Me.ImmagineStampaAutomaticaDocumento, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox44.SuspendLayout()
        Me.GroupBox45.SuspendLayout()
        Me.SuspendLayout()
        'Panel2
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel2.Controls.Add(Me.StringaInviataAlMisuratore)
        Me.Panel2.Location = New System.Drawing.Point(8, 713)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1265, 16)
        Me.Panel2.TabIndex = 168
        'StringaInviataAlMisuratore
        Me.StringaInviataAlMisuratore.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StringaInviataAlMisuratore.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StringaInviataAlMisuratore.ForeColor = System.Drawing.Color.Gray
        Me.StringaInviataAlMisuratore.Location = New System.Drawing.Point(6, 1)
        Me.StringaInviataAlMisuratore.Name = "StringaInviataAlMisuratore"
        Me.StringaInviataAlMisuratore.Size = New System.Drawing.Size(1254, 13)
        Me.StringaInviataAlMisuratore.TabIndex = 0
        Me.StringaInviataAlMisuratore.Text = "..."
        Me.StringaInviataAlMisuratore.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'GroupBoxIntestazione
        Me.GroupBoxIntestazione.Controls.Add(Me.ConfiguraMisuratoreFiscale)
        Me.GroupBoxIntestazione.Controls.Add(Me.Label1)
        Me.GroupBoxIntestazione.Controls.Add(Me.ComboBox1)
        Me.GroupBoxIntestazione.Controls.Add(Me.Chiudi)
        Me.GroupBoxIntestazione.Location = New System.Drawing.Point(5, 0)
        Me.GroupBoxIntestazione.Name = "GroupBoxIntestazione"
        Me.GroupBoxIntestazione.Size = New System.Drawing.Size(450, 57)
        Me.GroupBoxIntestazione.TabIndex = 169
        Me.GroupBoxIntestazione.TabStop = False
        'ConfiguraMisuratoreFiscale
        Me.ConfiguraMisuratoreFiscale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ConfiguraMisuratoreFiscale.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConfiguraMisuratoreFiscale.Image = CType(resources.GetObject("ConfiguraMisuratoreFiscale.Image"), System.Drawing.Image)
        Me.ConfiguraMisuratoreFiscale.Location = New System.Drawing.Point(332, 10)
        Me.ConfiguraMisuratoreFiscale.Name = "ConfiguraMisuratoreFiscale"
        Me.ConfiguraMisuratoreFiscale.Size = New System.Drawing.Size(77, 42)
        Me.ConfiguraMisuratoreFiscale.TabIndex = 186
        Me.ConfiguraMisuratoreFiscale.TabStop = False
        Me.ConfiguraMisuratoreFiscale.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ConfiguraMisuratoreFiscale.UseVisualStyleBackColor = True
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(6, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(246, 34)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Vendita al Banco"
        'ComboBox1
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"1f - Stampa report giornaliero", "2f - Stampa report giornaliero reparti", "3f - Stampa report giornaliero PLU", "", "1F - Azzeramento fiscale giornaliero", "2F - Azzeramento fiscale giornaliero reparti", "3F - Azzeramento fiscale" & _
                    " giornaliero PLU"})
        Me.ComboBox1.Location = New System.Drawing.Point(145, 22)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(50, 22)
        Me.ComboBox1.TabIndex = 184
        Me.ComboBox1.TabStop = False
        'Chiudi
        Me.Chiudi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Chiudi.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chiudi.Image = CType(resources.GetObject("Chiudi.Image"), System.Drawing.Image)
        Me.Chiudi.Location = New System.Drawing.Point(408, 10)
        Me.Chiudi.Name = "Chiudi"
        Me.Chiudi.Size = New System.Drawing.Size(37, 42)
        Me.Chiudi.TabIndex = 185
        Me.Chiudi.TabStop = False
        Me.Chiudi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Chiudi.UseVisualStyleBackColor = True
        'GroupBox42
        Me.GroupBox42.Controls.Add(Me.GrigliaPulsanti)
        Me.GroupBox42.Controls.Add(Me.GroupBoxParametriDocumento)
        Me.GroupBox42.Controls.Add(Me.GroupBox43)
        Me.GroupBox42.Controls.Add(Me.Label8)
        Me.GroupBox42.Controls.Add(Me.ScontoTEXTAnagrafica)
        Me.GroupBox42.Controls.Add(Me.GrigliaIvaDocumento)
        Me.GroupBox42.Controls.Add(Me.ListinoAnagrafica)
        Me.GroupBox42.Controls.Add(Me.Sconto2Anagrafica)
        Me.GroupBox42.Controls.Add(Me.Label7)
        Me.GroupBox42.Controls.Add(Me.Sconto1Anagrafica)
        Me.GroupBox42.Controls.Add(Me.Label6)
        Me.GroupBox42.Controls.Add(Me.Label2)
        Me.GroupBox42.Controls.Add(Me.IndiceCliente)
        Me.GroupBox42.Controls.Add(Me.Label9)
        Me.GroupBox42.Controls.Add(Me.QuantitaDaInserire)
        Me.GroupBox42.Controls.Add(Me.SlowControl)
        Me.GroupBox42.Controls.Add(Me.StopBit)
        Me.GroupBox42.Controls.Add(Me.CodiceCliente)
        Me.GroupBox42.Controls.Add(Me.DataBit)
        Me.GroupBox42.Controls.Add(Me.Parita)
        Me.GroupBox42.Controls.Add(Me.BaudRate)
        Me.GroupBox42.Controls.Add(Me.Label10)
        Me.GroupBox42.Controls.Add(Me.Porta)
        Me.GroupBox42.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox42.Location = New System.Drawing.Point(625, 175)
        Me.GroupBox42.Name = "GroupBox42"
        Me.GroupBox42.Size = New System.Drawing.Size(643, 383)
        Me.GroupBox42.TabIndex = 205
        Me.GroupBox42.TabStop = False
        Me.GroupBox42.Text = "Parametri di Comunicazione"
        Me.GroupBox42.Visible = False
        'GrigliaPulsanti
        Me.GrigliaPulsanti.AllowUserToAddRows = False
        Me.GrigliaPulsanti.AllowUserToDeleteRows = False
        Me.GrigliaPulsanti.AllowUserToResizeColumns = False
        Me.GrigliaPulsanti.AllowUserToResizeRows = False
        Me.GrigliaPulsanti.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GrigliaPulsanti.BackgroundColor = System.Drawing.Color.LightGray
        Me.GrigliaPulsanti.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GrigliaPulsanti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrigliaPulsanti.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaPulsanti.Location = New System.Drawing.Point(253, 207)
        Me.GrigliaPulsanti.MultiSelect = False
        Me.GrigliaPulsanti.Name = "GrigliaPulsanti"
        Me.GrigliaPulsanti.RowHeadersVisible = False
        Me.GrigliaPulsanti.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaPulsanti.Size = New System.Drawing.Size(438, 55)
        Me.GrigliaPulsanti.TabIndex = 149
        Me.GrigliaPulsanti.TabStop = False
        Me.GrigliaPulsanti.Visible = False
        'GroupBoxParametriDocumento
        Me.GroupBoxParametriDocumento.BackColor = System.Drawing.Color.White
        Me.GroupBoxParametriDocumento.Controls.Add(Me.GroupBox38)
        Me.GroupBoxParametriDocumento.Controls.Add(Me.GroupBox39)
        Me.GroupBoxParametriDocumento.Controls.Add(Me.GroupBox40)
        Me.GroupBoxParametriDocumento.Controls.Add(Me.GroupBox41)
        Me.GroupBoxParametriDocumento.Controls.Add(Me.Label91)
        Me.GroupBoxParametriDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxParametriDocumento.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBoxParametriDocumento.Location = New System.Drawing.Point(253, 19)
        Me.GroupBoxParametriDocumento.Name = "GroupBoxParametriDocumento"
        Me.GroupBoxParametriDocumento.Size = New System.Drawing.Size(499, 182)
        Me.GroupBoxParametriDocumento.TabIndex = 240
        Me.GroupBoxParametriDocumento.TabStop = False
        Me.GroupBoxParametriDocumento.Visible = False
        'GroupBox38
        Me.GroupBox38.Controls.Add(Me.CreaCreditoDebito)
        Me.GroupBox38.Controls.Add(Me.CreaCredito)
        Me.GroupBox38.Controls.Add(Me.CreaDebito)
        Me.GroupBox38.Enabled = False
        Me.GroupBox38.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox38.ForeColor = System.Drawing.Color.Silver
        Me.GroupBox38.Location = New System.Drawing.Point(265, 28)
        Me.GroupBox38.Name = "GroupBox38"
        Me.GroupBox38.Size = New System.Drawing.Size(118, 151)
        Me.GroupBox38.TabIndex = 218
        Me.GroupBox38.TabStop = False
        Me.GroupBox38.Text = "Scadenze"
        'CreaCreditoDebito
        Me.CreaCreditoDebito.BackColor = System.Drawing.Color.White
        Me.CreaCreditoDebito.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CreaCreditoDebito.Location = New System.Drawing.Point(8, 96)
        Me.CreaCreditoDebito.Name = "CreaCreditoDebito"
        Me.CreaCreditoDebito.Size = New System.Drawing.Size(101, 21)
        Me.CreaCreditoDebito.TabIndex = 208
        'CreaCredito
        Me.CreaCredito.AutoSize = True
        Me.CreaCredito.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CreaCredito.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CreaCredito.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CreaCredito.ForeColor = System.Drawing.Color.Gray
        Me.CreaCredito.Location = New System.Drawing.Point(16, 18)
        Me.CreaCredito.Name = "CreaCredito"
        Me.CreaCredito.Size = New System.Drawing.Size(93, 19)
        Me.CreaCredito.TabIndex = 202
        Me.CreaCredito.Text = "Crea credito"
        Me.CreaCredito.UseVisualStyleBackColor = True
        'CreaDebito
        Me.CreaDebito.AutoSize = True
        Me.CreaDebito.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CreaDebito.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CreaDebito.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CreaDebito.ForeColor = System.Drawing.Color.Gray
        Me.CreaDebito.Location = New System.Drawing.Point(19, 36)
        Me.CreaDebito.Name = "CreaDebito"
        Me.CreaDebito.Size = New System.Drawing.Size(90, 19)
        Me.CreaDebito.TabIndex = 203
        Me.CreaDebito.Text = "Crea debito"
        Me.CreaDebito.UseVisualStyleBackColor = True
        'GroupBox39
        Me.GroupBox39.Controls.Add(Me.Lotti)
        Me.GroupBox39.Controls.Add(Me.EsportazioneXML)
        Me.GroupBox39.Controls.Add(Me.Evaso)
        Me.GroupBox39.Controls.Add(Me.Agenti)
        Me.GroupBox39.Controls.Add(Me.DaTerzi)
        Me.GroupBox39.Controls.Add(Me.Seriali)
        Me.GroupBox39.Enabled = False
        Me.GroupBox39.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox39.ForeColor = System.Drawing.Color.Silver
        Me.GroupBox39.Location = New System.Drawing.Point(389, 28)
        Me.GroupBox39.Name = "GroupBox39"
        Me.GroupBox39.Size = New System.Drawing.Size(107, 151)
        Me.GroupBox39.TabIndex = 217
        Me.GroupBox39.TabStop = False
        Me.GroupBox39.Text = "Varie"
        'Lotti
        Me.Lotti.AutoSize = True
        Me.Lotti.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Lotti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lotti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lotti.ForeColor = System.Drawing.Color.Gray
        Me.Lotti.Location = New System.Drawing.Point(49, 112)
        Me.Lotti.Name = "Lotti"
        Me.Lotti.Size = New System.Drawing.Size(49, 19)
        Me.Lotti.TabIndex = 213
        Me.Lotti.Text = "Lotti"
        Me.Lotti.UseVisualStyleBackColor = True
        'EsportazioneXML
        Me.EsportazioneXML.AutoSize = True
        Me.EsportazioneXML.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.EsportazioneXML.Cursor = System.Windows.Forms.Cursors.Hand
        Me.EsportazioneXML.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EsportazioneXML.ForeColor = System.Drawing.Color.Gray
        Me.EsportazioneXML.Location = New System.Drawing.Point(49, 93)
        Me.EsportazioneXML.Name = "EsportazioneXML"
        Me.EsportazioneXML.Size = New System.Drawing.Size(49, 19)
        Me.EsportazioneXML.TabIndex = 212
        Me.EsportazioneXML.Text = "XML"
        Me.EsportazioneXML.UseVisualStyleBackColor = True
        'Evaso
        Me.Evaso.AutoSize = True
        Me.Evaso.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Evaso.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Evaso.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Evaso.ForeColor = System.Drawing.Color.Gray
        Me.Evaso.Location = New System.Drawing.Point(38, 36)
        Me.Evaso.Name = "Evaso"
        Me.Evaso.Size = New System.Drawing.Size(60, 19)
        Me.Evaso.TabIndex = 205
        Me.Evaso.Text = "Evaso"
        Me.Evaso.UseVisualStyleBackColor = True
        'Agenti
        Me.Agenti.AutoSize = True
        Me.Agenti.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Agenti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Agenti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Agenti.ForeColor = System.Drawing.Color.Gray
        Me.Agenti.Location = New System.Drawing.Point(38, 55)
        Me.Agenti.Name = "Agenti"
        Me.Agenti.Size = New System.Drawing.Size(60, 19)
        Me.Agenti.TabIndex = 206
        Me.Agenti.Text = "Agenti"
        Me.Agenti.UseVisualStyleBackColor = True
        'DaTerzi
        Me.DaTerzi.AutoSize = True
        Me.DaTerzi.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.DaTerzi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DaTerzi.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DaTerzi.ForeColor = System.Drawing.Color.Gray
        Me.DaTerzi.Location = New System.Drawing.Point(31, 18)
        Me.DaTerzi.Name = "DaTerzi"
        Me.DaTerzi.Size = New System.Drawing.Size(67, 19)
        Me.DaTerzi.TabIndex = 208
        Me.DaTerzi.Text = "DaTerzi"
        Me.DaTerzi.UseVisualStyleBackColor = True
        'Seriali
        Me.Seriali.AutoSize = True
        Me.Seriali.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Seriali.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Seriali.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Seriali.ForeColor = System.Drawing.Color.Gray
        Me.Seriali.Location = New System.Drawing.Point(37, 74)
        Me.Seriali.Name = "Seriali"
        Me.Seriali.Size = New System.Drawing.Size(61, 19)
        Me.Seriali.TabIndex = 211
        Me.Seriali.Text = "Seriali"
        Me.Seriali.UseVisualStyleBackColor = True
        'GroupBox40
        Me.GroupBox40.Controls.Add(Me.DocumentoACliente)
        Me.GroupBox40.Controls.Add(Me.DocumentoAFornitore)
        Me.GroupBox40.Enabled = False
        Me.GroupBox40.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox40.ForeColor = System.Drawing.Color.Silver
        Me.GroupBox40.Location = New System.Drawing.Point(3, 28)
        Me.GroupBox40.Name = "GroupBox40"
        Me.GroupBox40.Size = New System.Drawing.Size(109, 151)
        Me.GroupBox40.TabIndex = 216
        Me.GroupBox40.TabStop = False
        Me.GroupBox40.Text = "Anagrafiche"
        'DocumentoACliente
        Me.DocumentoACliente.AutoSize = True
        Me.DocumentoACliente.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.DocumentoACliente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DocumentoACliente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DocumentoACliente.ForeColor = System.Drawing.Color.Gray
        Me.DocumentoACliente.Location = New System.Drawing.Point(39, 18)
        Me.DocumentoACliente.Name = "DocumentoACliente"
        Me.DocumentoACliente.Size = New System.Drawing.Size(61, 19)
        Me.DocumentoACliente.TabIndex = 212
        Me.DocumentoACliente.Text = "Clienti"
        Me.DocumentoACliente.UseVisualStyleBackColor = True
        'DocumentoAFornitore
        Me.DocumentoAFornitore.AutoSize = True
        Me.DocumentoAFornitore.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.DocumentoAFornitore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DocumentoAFornitore.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DocumentoAFornitore.ForeColor = System.Drawing.Color.Gray
        Me.DocumentoAFornitore.Location = New System.Drawing.Point(29, 36)
        Me.DocumentoAFornitore.Name = "DocumentoAFornitore"
        Me.DocumentoAFornitore.Size = New System.Drawing.Size(71, 19)
        Me.DocumentoAFornitore.TabIndex = 213
        Me.DocumentoAFornitore.Text = "Fornitori"
        Me.DocumentoAFornitore.UseVisualStyleBackColor = True
        'GroupBox41
        Me.GroupBox41.Controls.Add(Me.CreaAutomaticamenteLotto)
        Me.GroupBox41.Controls.Add(Me.Scarica)
        Me.GroupBox41.Controls.Add(Me.CreaAutomaticamenteAnagraficaArticolo)
        Me.GroupBox41.Controls.Add(Me.Carica)
        Me.GroupBox41.Controls.Add(Me.Impegna)
        Me.GroupBox41.Controls.Add(Me.OrdinaPerCliente)
        Me.GroupBox41.Controls.Add(Me.OrdinaAFornitore)
        Me.GroupBox41.Enabled = False
        Me.GroupBox41.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox41.ForeColor = System.Drawing.Color.Silver
        Me.GroupBox41.Location = New System.Drawing.Point(118, 28)
        Me.GroupBox41.Name = "GroupBox41"
        Me.GroupBox41.Size = New System.Drawing.Size(141, 151)
        Me.GroupBox41.TabIndex = 215
        Me.GroupBox41.TabStop = False
        Me.GroupBox41.Text = "Magazzino"
        'CreaAutomaticamenteLotto
        Me.CreaAutomaticamenteLotto.AutoSize = True
        Me.CreaAutomaticamenteLotto.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CreaAutomaticamenteLotto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CreaAutomaticamenteLotto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CreaAutomaticamenteLotto.ForeColor = System.Drawing.Color.Gray
        Me.CreaAutomaticamenteLotto.Location = New System.Drawing.Point(57, 126)
        Me.CreaAutomaticamenteLotto.Name = "CreaAutomaticamenteLotto"
        Me.CreaAutomaticamenteLotto.Size = New System.Drawing.Size(75, 19)
        Me.CreaAutomaticamenteLotto.TabIndex = 268
        Me.CreaAutomaticamenteLotto.Text = "Crea lotti"
        Me.CreaAutomaticamenteLotto.UseVisualStyleBackColor = True
        'Scarica
        Me.Scarica.AutoSize = True
        Me.Scarica.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Scarica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Scarica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Scarica.ForeColor = System.Drawing.Color.Gray
        Me.Scarica.Location = New System.Drawing.Point(65, 18)
        Me.Scarica.Name = "Scarica"
        Me.Scarica.Size = New System.Drawing.Size(67, 19)
        Me.Scarica.TabIndex = 200
        Me.Scarica.Text = "Scarica"
        Me.Scarica.UseVisualStyleBackColor = True
        'CreaAutomaticamenteAnagraficaArticolo
        Me.CreaAutomaticamenteAnagraficaArticolo.AutoSize = True
        Me.CreaAutomaticamenteAnagraficaArticolo.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CreaAutomaticamenteAnagraficaArticolo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CreaAutomaticamenteAnagraficaArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CreaAutomaticamenteAnagraficaArticolo.ForeColor = System.Drawing.Color.Gray
        Me.CreaAutomaticamenteAnagraficaArticolo.Location = New System.Drawing.Point(40, 108)
        Me.CreaAutomaticamenteAnagraficaArticolo.Name = "CreaAutomaticamenteAnagraficaArticolo"
        Me.CreaAutomaticamenteAnagraficaArticolo.Size = New System.Drawing.Size(92, 19)
        Me.CreaAutomaticamenteAnagraficaArticolo.TabIndex = 210
        Me.CreaAutomaticamenteAnagraficaArticolo.Text = "Crea articoli"
        Me.CreaAutomaticamenteAnagraficaArticolo.UseVisualStyleBackColor = True
        'Carica
        Me.Carica.AutoSize = True
        Me.Carica.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Carica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Carica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Carica.ForeColor = System.Drawing.Color.Gray
        Me.Carica.Location = New System.Drawing.Point(70, 36)
        Me.Carica.Name = "Carica"
        Me.Carica.Size = New System.Drawing.Size(62, 19)
        Me.Carica.TabIndex = 201
        Me.Carica.Text = "Carica"
        Me.Carica.UseVisualStyleBackColor = True
        'Impegna
        Me.Impegna.AutoSize = True
        Me.Impegna.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Impegna.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Impegna.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Impegna.ForeColor = System.Drawing.Color.Gray
        Me.Impegna.Location = New System.Drawing.Point(57, 54)
        Me.Impegna.Name = "Impegna"
        Me.Impegna.Size = New System.Drawing.Size(75, 19)
        Me.Impegna.TabIndex = 202
        Me.Impegna.Text = "Impegna"
        Me.Impegna.UseVisualStyleBackColor = True
        'OrdinaPerCliente
        Me.OrdinaPerCliente.AutoSize = True
        Me.OrdinaPerCliente.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OrdinaPerCliente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OrdinaPerCliente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OrdinaPerCliente.ForeColor = System.Drawing.Color.Gray
        Me.OrdinaPerCliente.Location = New System.Drawing.Point(11, 72)
        Me.OrdinaPerCliente.Name = "OrdinaPerCliente"
        Me.OrdinaPerCliente.Size = New System.Drawing.Size(121, 19)
        Me.OrdinaPerCliente.TabIndex = 203
        Me.OrdinaPerCliente.Text = "OrdinaPerCliente"
        Me.OrdinaPerCliente.UseVisualStyleBackColor = True
        'OrdinaAFornitore
        Me.OrdinaAFornitore.AutoSize = True
        Me.OrdinaAFornitore.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OrdinaAFornitore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OrdinaAFornitore.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OrdinaAFornitore.ForeColor = System.Drawing.Color.Gray
        Me.OrdinaAFornitore.Location = New System.Drawing.Point(13, 90)
        Me.OrdinaAFornitore.Name = "OrdinaAFornitore"
        Me.OrdinaAFornitore.Size = New System.Drawing.Size(119, 19)
        Me.OrdinaAFornitore.TabIndex = 204
        Me.OrdinaAFornitore.Text = "OrdinaAFornitore"
        Me.OrdinaAFornitore.UseVisualStyleBackColor = True
        'Label91
        Me.Label91.BackColor = System.Drawing.Color.LightGray
        Me.Label91.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label91.ForeColor = System.Drawing.Color.White
        Me.Label91.Location = New System.Drawing.Point(4, 11)
        Me.Label91.Name = "Label91"
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
    End Sub
End Class
