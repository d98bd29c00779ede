<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_SchedaArticolo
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
    'Non modificarla per mezzo dell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_SchedaArticolo))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBoxCodiciABarre = New System.Windows.Forms.GroupBox()
        Me.GeneraBarCode = New System.Windows.Forms.Label()
        Me.CodiceABarre = New System.Windows.Forms.ComboBox()
        Me.PulsantePerImmagine = New System.Windows.Forms.Button()
        Me.CancellaTuttiCodiciABarre = New System.Windows.Forms.Button()
        Me.InserisciCodiceABarre = New System.Windows.Forms.Button()
        Me.GrigliaCodiciABarre = New System.Windows.Forms.DataGridView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Produci = New System.Windows.Forms.Button()
        Me.LabelCodiceDescrizione = New System.Windows.Forms.Label()
        Me.Indice = New System.Windows.Forms.TextBox()
        Me.DistintaBase = New System.Windows.Forms.Button()
        Me.Codice = New System.Windows.Forms.TextBox()
        Me.Descrizione = New System.Windows.Forms.TextBox()
        Me.ValoreIva = New System.Windows.Forms.TextBox()
        Me.UM = New System.Windows.Forms.ComboBox()
        Me.CodiceIva = New System.Windows.Forms.ComboBox()
        Me.EscludiDaStampaListino = New System.Windows.Forms.CheckBox()
        Me.ArticoloAttivo = New System.Windows.Forms.CheckBox()
        Me.NonMovimentaMagazzino = New System.Windows.Forms.CheckBox()
        Me.IndiceFornitore = New System.Windows.Forms.ComboBox()
        Me.CodiceFornitore = New System.Windows.Forms.ComboBox()
        Me.Fornitore = New System.Windows.Forms.ComboBox()
        Me.GroupBoxSeriali = New System.Windows.Forms.GroupBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.LabelSerialiDisponibili = New System.Windows.Forms.Label()
        Me.GrigliaSerialiDisponibili = New System.Windows.Forms.DataGridView()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.GiacenzaFisica = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Impegnati = New System.Windows.Forms.TextBox()
        Me.ModificaQuantitaManualmente = New System.Windows.Forms.Button()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.QuantitaRiordino = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.ScortaMinima = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Giacenza = New System.Windows.Forms.TextBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.OrdinatiPerCliente = New System.Windows.Forms.TextBox()
        Me.OrdinatiAFornitore = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.LabelCampo4 = New System.Windows.Forms.Label()
        Me.Campo4 = New System.Windows.Forms.ComboBox()
        Me.LabelCampo3 = New System.Windows.Forms.Label()
        Me.LabelCampo2 = New System.Windows.Forms.Label()
        Me.LabelCampo1 = New System.Windows.Forms.Label()
        Me.Campo3 = New System.Windows.Forms.ComboBox()
        Me.Campo2 = New System.Windows.Forms.ComboBox()
        Me.Campo1 = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.LabelListinoVendita5ScontoTEXT = New System.Windows.Forms.Label()
        Me.ScontoVendita5TEXT = New System.Windows.Forms.TextBox()
        Me.LabelListinoVendita4ScontoTEXT = New System.Windows.Forms.Label()
        Me.ScontoVendita4TEXT = New System.Windows.Forms.TextBox()
        Me.LabelListinoVendita3ScontoTEXT = New System.Windows.Forms.Label()
        Me.ScontoVendita3TEXT = New System.Windows.Forms.TextBox()
        Me.LabelListinoVendita2ScontoTEXT = New System.Windows.Forms.Label()
        Me.ScontoVendita2TEXT = New System.Windows.Forms.TextBox()
        Me.LabelListinoVendita1ScontoTEXT = New System.Windows.Forms.Label()
        Me.ScontoVendita1TEXT = New System.Windows.Forms.TextBox()
        Me.LabelListinoAcquistoScontoTEXT = New System.Windows.Forms.Label()
        Me.ScontoAcquistoTEXT = New System.Windows.Forms.TextBox()
        Me.LabelListinoVendita5Ivato = New System.Windows.Forms.Label()
        Me.LabelListinoVendita4Ivato = New System.Windows.Forms.Label()
        Me.LabelListinoVendita3Ivato = New System.Windows.Forms.Label()
        Me.LabelListinoVendita2Ivato = New System.Windows.Forms.Label()
        Me.LabelListinoVendita1Ivato = New System.Windows.Forms.Label()
        Me.LabelListinoAcquistoIvato = New System.Windows.Forms.Label()
        Me.LabelListinoVendita5Imponibile = New System.Windows.Forms.Label()
        Me.LabelListinoVendita4Imponibile = New System.Windows.Forms.Label()
        Me.LabelListinoVendita3Imponibile = New System.Windows.Forms.Label()
        Me.LabelListinoVendita2Imponibile = New System.Windows.Forms.Label()
        Me.LabelListinoVendita1Imponibile = New System.Windows.Forms.Label()
        Me.LabelListinoAcquistoImponibile = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.PrezzoVendita5 = New System.Windows.Forms.TextBox()
        Me.PrezzoVendita5IvaInclusa = New System.Windows.Forms.TextBox()
        Me.PrezzoVendita4IvaInclusa = New System.Windows.Forms.TextBox()
        Me.PrezzoVendita3IvaInclusa = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.PrezzoVendita2IvaInclusa = New System.Windows.Forms.TextBox()
        Me.ApplicaRicaricoVendita5 = New System.Windows.Forms.Button()
        Me.RicaricoVendita5 = New System.Windows.Forms.TextBox()
        Me.PrezzoVendita1IvaInclusa = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.PrezzoAcquistoIvaInclusa = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.ApplicaRicaricoVendita4 = New System.Windows.Forms.Button()
        Me.RicaricoVendita4 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.ApplicaRicaricoVendita3 = New System.Windows.Forms.Button()
        Me.RicaricoVendita3 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ApplicaRicaricoVendita2 = New System.Windows.Forms.Button()
        Me.RicaricoVendita2 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ApplicaRicaricoVendita1 = New System.Windows.Forms.Button()
        Me.RicaricoVendita1 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ApplicaRicaricoAcquisto = New System.Windows.Forms.Button()
        Me.ApplicaScontoAcquisto = New System.Windows.Forms.Button()
        Me.ScontoRicaricoAcquisto = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.PrezzoVendita4 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.PrezzoVendita3 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PrezzoVendita2 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PrezzoVendita1 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PrezzoAcquisto = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ImmagineImponibileAcquisto = New System.Windows.Forms.PictureBox()
        Me.ImmagineIvatoAcquisto = New System.Windows.Forms.PictureBox()
        Me.PredefinitoAcquisto = New System.Windows.Forms.RadioButton()
        Me.PredefinitoAcquistoIvato = New System.Windows.Forms.RadioButton()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.ImmagineImponibileVendita1 = New System.Windows.Forms.PictureBox()
        Me.ImmagineIvatoVendita1 = New System.Windows.Forms.PictureBox()
        Me.PredefinitoVendita1 = New System.Windows.Forms.RadioButton()
        Me.PredefinitoVendita1Ivato = New System.Windows.Forms.RadioButton()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.ImmagineImponibileVendita2 = New System.Windows.Forms.PictureBox()
        Me.ImmagineIvatoVendita2 = New System.Windows.Forms.PictureBox()
        Me.PredefinitoVendita2 = New System.Windows.Forms.RadioButton()
        Me.PredefinitoVendita2Ivato = New System.Windows.Forms.RadioButton()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.ImmagineImponibileVendita3 = New System.Windows.Forms.PictureBox()
        Me.ImmagineIvatoVendita3 = New System.Windows.Forms.PictureBox()
        Me.PredefinitoVendita3 = New System.Windows.Forms.RadioButton()
        Me.PredefinitoVendita3Ivato = New System.Windows.Forms.RadioButton()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.ImmagineImponibileVendita4 = New System.Windows.Forms.PictureBox()
        Me.ImmagineIvatoVendita4 = New System.Windows.Forms.PictureBox()
        Me.PredefinitoVendita4 = New System.Windows.Forms.RadioButton()
        Me.PredefinitoVendita4Ivato = New System.Windows.Forms.RadioButton()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.ImmagineImponibileVendita5 = New System.Windows.Forms.PictureBox()
        Me.ImmagineIvatoVendita5 = New System.Windows.Forms.PictureBox()
        Me.PredefinitoVendita5 = New System.Windows.Forms.RadioButton()
        Me.PredefinitoVendita5Ivato = New System.Windows.Forms.RadioButton()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Sconto2Vendita5 = New System.Windows.Forms.TextBox()
        Me.Sconto2Vendita4 = New System.Windows.Forms.TextBox()
        Me.Sconto2Vendita3 = New System.Windows.Forms.TextBox()
        Me.Sconto2Vendita2 = New System.Windows.Forms.TextBox()
        Me.Sconto2Vendita1 = New System.Windows.Forms.TextBox()
        Me.Sconto2Acquisto = New System.Windows.Forms.TextBox()
        Me.Sconto1Vendita5 = New System.Windows.Forms.TextBox()
        Me.Sconto1Vendita4 = New System.Windows.Forms.TextBox()
        Me.Sconto1Vendita3 = New System.Windows.Forms.TextBox()
        Me.Sconto1Vendita2 = New System.Windows.Forms.TextBox()
        Me.Sconto1Vendita1 = New System.Windows.Forms.TextBox()
        Me.Sconto1Acquisto = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.PercorsoImmagine = New System.Windows.Forms.TextBox()
        Me.ImmagineArticolo = New System.Windows.Forms.PictureBox()
        Me.CancellaImmagineArticolo = New System.Windows.Forms.Button()
        Me.SelezionaImmagineArticolo = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Note = New System.Windows.Forms.TextBox()
        Me.ImmagineNoPredefinito = New System.Windows.Forms.PictureBox()
        Me.ImmaginePredefinito = New System.Windows.Forms.PictureBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ArticoloComposto = New System.Windows.Forms.RadioButton()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Articolo = New System.Windows.Forms.RadioButton()
        Me.GroupBoxTipologiaArticolo = New System.Windows.Forms.GroupBox()
        Me.PanelTipologiaArticolo = New System.Windows.Forms.Panel()
        Me.LabelKITProduzione = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.LabelTipologiaArticolo = New System.Windows.Forms.Label()
        Me.PanelKitProduzione = New System.Windows.Forms.Panel()
        Me.ArticoloCompostoProduzione = New System.Windows.Forms.RadioButton()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.ArticoloCompostoKit = New System.Windows.Forms.RadioButton()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.GroupBoxFornitori = New System.Windows.Forms.GroupBox()
        Me.ScontoFornitoreTEXT = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Sconto2Fornitore = New System.Windows.Forms.TextBox()
        Me.Sconto1Fornitore = New System.Windows.Forms.TextBox()
        Me.VisualizzaUltimiAcquisti = New System.Windows.Forms.Label()
        Me.InformazioniPrezziFornitori = New System.Windows.Forms.PictureBox()
        Me.AggiornaSoloPrezzoFornitore = New System.Windows.Forms.CheckBox()
        Me.PrezzoFornitore = New System.Windows.Forms.TextBox()
        Me.CodiceArticoloFornitore = New System.Windows.Forms.TextBox()
        Me.IndiceFornitori = New System.Windows.Forms.TextBox()
        Me.CancellaTuttiFornitori = New System.Windows.Forms.Button()
        Me.InserisciFornitore = New System.Windows.Forms.Button()
        Me.GrigliaFornitori = New System.Windows.Forms.DataGridView()
        Me.ImmagineNoImage = New System.Windows.Forms.PictureBox()
        Me.GrigliaUltimiAcquisti = New System.Windows.Forms.DataGridView()
        Me.LabelUltimiAcquisti = New System.Windows.Forms.Label()
        Me.IndiceDocumentoFornitore = New System.Windows.Forms.TextBox()
        Me.GroupBoxUltimiAcquisti = New System.Windows.Forms.GroupBox()
        Me.GroupBoxCodiciFatturaPA = New System.Windows.Forms.GroupBox()
        Me.InfoCodiciCarburanti = New System.Windows.Forms.LinkLabel()
        Me.ValoreCodiceFatturaPA = New System.Windows.Forms.ComboBox()
        Me.CodiceFatturaPA = New System.Windows.Forms.ComboBox()
        Me.IndiceCodiceFatturaPA = New System.Windows.Forms.TextBox()
        Me.CancellaTuttiCodiciFatturaPA = New System.Windows.Forms.Button()
        Me.InserisciCodiceFatturaPA = New System.Windows.Forms.Button()
        Me.GrigliaCodiciFatturaPA = New System.Windows.Forms.DataGridView()
        Me.GroupBoxCampiRinominabili = New System.Windows.Forms.GroupBox()
        Me.ConfiguraCampo5 = New System.Windows.Forms.Button()
        Me.ConfiguraCampo4 = New System.Windows.Forms.Button()
        Me.ConfiguraCampo3 = New System.Windows.Forms.Button()
        Me.ConfiguraCampo2 = New System.Windows.Forms.Button()
        Me.ConfiguraCampo1 = New System.Windows.Forms.Button()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Campo5 = New System.Windows.Forms.ComboBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.GroupBoxMagazzini = New System.Windows.Forms.GroupBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.GrigliaMagazzini = New System.Windows.Forms.DataGridView()
        Me.PanelInTuttiIMagazzini = New System.Windows.Forms.Panel()
        Me.LabelSpostaArticolo = New System.Windows.Forms.Label()
        Me.LabelGiacenzaTotale = New System.Windows.Forms.Label()
        Me.InTuttiIMagazzini = New System.Windows.Forms.CheckBox()
        Me.SpostaArticolo = New System.Windows.Forms.Button()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.QtaDaSpostare = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.MagazzinoArrivo = New System.Windows.Forms.ComboBox()
        Me.LabelMagazzino = New System.Windows.Forms.Label()
        Me.MagazzinoPartenza = New System.Windows.Forms.ComboBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.DataSpostamento = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.CodiceMagazzinoArrivo = New System.Windows.Forms.ComboBox()
        Me.CodiceMagazzinoPartenza = New System.Windows.Forms.ComboBox()
        Me.GroupBoxLotti = New System.Windows.Forms.GroupBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.IndiceSelezione = New System.Windows.Forms.TextBox()
        Me.InserisciLotto = New System.Windows.Forms.Button()
        Me.NumeroLotto = New System.Windows.Forms.TextBox()
        Me.LottoAttivo = New System.Windows.Forms.CheckBox()
        Me.ScadenzaLotto = New System.Windows.Forms.TextBox()
        Me.GrigliaLotti = New System.Windows.Forms.DataGridView()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.UltimoPrezzoImponibile = New System.Windows.Forms.RadioButton()
        Me.UltimoPrezzoIvaInclusa = New System.Windows.Forms.RadioButton()
        Me.UltimoPrezzoVendita = New System.Windows.Forms.TextBox()
        Me.UltimoPrezzoAcquisto = New System.Windows.Forms.TextBox()
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip()
        Me.Chiudi = New System.Windows.Forms.ToolStripMenuItem()
        Me.Allegati = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalvaArticolo = New System.Windows.Forms.ToolStripMenuItem()
        Me.CancellaArticolo = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuovoArticolo = New System.Windows.Forms.ToolStripMenuItem()
        Me.Ricerca = New System.Windows.Forms.ToolStripMenuItem()
        Me.DuplicaArticolo = New System.Windows.Forms.ToolStripMenuItem()
        Me.Movimenti = New System.Windows.Forms.ToolStripMenuItem()
        Me.Etichette = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImmagineAllegati1 = New System.Windows.Forms.PictureBox()
        Me.ImmagineAllegati = New System.Windows.Forms.PictureBox()
        Me.LabelMenuTitolo = New System.Windows.Forms.Label()
        Me.ProgressBarMenu = New System.Windows.Forms.ProgressBar()
        Me.GroupBoxOpzioni = New System.Windows.Forms.GroupBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.GroupBoxUltimiPrezzi = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TextBoxMagazzinoInUso = New System.Windows.Forms.TextBox()
        Me.TabControl3 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBoxSpostamentoArticolo = New System.Windows.Forms.GroupBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.GroupBoxImmagine = New System.Windows.Forms.GroupBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.GroupBoxCampoCalcolato = New System.Windows.Forms.GroupBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.DicituraAggiuntivaCampoCalcolato = New System.Windows.Forms.TextBox()
        Me.ValoreCampoCalcolato = New System.Windows.Forms.TextBox()
        Me.LabelCampoCalcolato = New System.Windows.Forms.Label()
        Me.UMCampoCalcolato = New System.Windows.Forms.ComboBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.GroupBoxCodiciABarre.SuspendLayout()
        CType(Me.GrigliaCodiciABarre, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBoxSeriali.SuspendLayout()
        CType(Me.GrigliaSerialiDisponibili, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.ImmagineImponibileAcquisto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmagineIvatoAcquisto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.ImmagineImponibileVendita1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmagineIvatoVendita1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.ImmagineImponibileVendita2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmagineIvatoVendita2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        CType(Me.ImmagineImponibileVendita3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmagineIvatoVendita3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        CType(Me.ImmagineImponibileVendita4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmagineIvatoVendita4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        CType(Me.ImmagineImponibileVendita5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmagineIvatoVendita5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.ImmagineArticolo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.ImmagineNoPredefinito, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmaginePredefinito, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxTipologiaArticolo.SuspendLayout()
        Me.PanelTipologiaArticolo.SuspendLayout()
        Me.PanelKitProduzione.SuspendLayout()
        Me.GroupBoxFornitori.SuspendLayout()
        CType(Me.InformazioniPrezziFornitori, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrigliaFornitori, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmagineNoImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrigliaUltimiAcquisti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxUltimiAcquisti.SuspendLayout()
        Me.GroupBoxCodiciFatturaPA.SuspendLayout()
        CType(Me.GrigliaCodiciFatturaPA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxCampiRinominabili.SuspendLayout()
        Me.GroupBoxMagazzini.SuspendLayout()
        CType(Me.GrigliaMagazzini, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelInTuttiIMagazzini.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBoxLotti.SuspendLayout()
        CType(Me.GrigliaLotti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip2.SuspendLayout()
        CType(Me.ImmagineAllegati1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmagineAllegati, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxOpzioni.SuspendLayout()
        Me.GroupBoxUltimiPrezzi.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.TabControl3.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBoxSpostamentoArticolo.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBoxImmagine.SuspendLayout()
        Me.GroupBoxCampoCalcolato.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxCodiciABarre
        '
        Me.GroupBoxCodiciABarre.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxCodiciABarre.Controls.Add(Me.GeneraBarCode)
        Me.GroupBoxCodiciABarre.Controls.Add(Me.CodiceABarre)
        Me.GroupBoxCodiciABarre.Controls.Add(Me.PulsantePerImmagine)
        Me.GroupBoxCodiciABarre.Controls.Add(Me.CancellaTuttiCodiciABarre)
        Me.GroupBoxCodiciABarre.Controls.Add(Me.InserisciCodiceABarre)
        Me.GroupBoxCodiciABarre.Controls.Add(Me.GrigliaCodiciABarre)
        Me.GroupBoxCodiciABarre.Enabled = False
        Me.GroupBoxCodiciABarre.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxCodiciABarre.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBoxCodiciABarre.Location = New System.Drawing.Point(0, -5)
        Me.GroupBoxCodiciABarre.Name = "GroupBoxCodiciABarre"
        Me.GroupBoxCodiciABarre.Size = New System.Drawing.Size(479, 130)
        Me.GroupBoxCodiciABarre.TabIndex = 7
        Me.GroupBoxCodiciABarre.TabStop = False
        '
        'GeneraBarCode
        '
        Me.GeneraBarCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GeneraBarCode.AutoSize = True
        Me.GeneraBarCode.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GeneraBarCode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GeneraBarCode.ForeColor = System.Drawing.Color.RoyalBlue
        Me.GeneraBarCode.Location = New System.Drawing.Point(255, 38)
        Me.GeneraBarCode.Name = "GeneraBarCode"
        Me.GeneraBarCode.Size = New System.Drawing.Size(169, 15)
        Me.GeneraBarCode.TabIndex = 152
        Me.GeneraBarCode.Text = "« Genera Barcode (EAN 13) »"
        '
        'CodiceABarre
        '
        Me.CodiceABarre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CodiceABarre.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.CodiceABarre.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceABarre.FormattingEnabled = True
        Me.CodiceABarre.Location = New System.Drawing.Point(2, 9)
        Me.CodiceABarre.Name = "CodiceABarre"
        Me.CodiceABarre.Size = New System.Drawing.Size(427, 23)
        Me.CodiceABarre.TabIndex = 146
        '
        'PulsantePerImmagine
        '
        Me.PulsantePerImmagine.Image = CType(resources.GetObject("PulsantePerImmagine.Image"), System.Drawing.Image)
        Me.PulsantePerImmagine.Location = New System.Drawing.Point(118, 45)
        Me.PulsantePerImmagine.Name = "PulsantePerImmagine"
        Me.PulsantePerImmagine.Size = New System.Drawing.Size(33, 27)
        Me.PulsantePerImmagine.TabIndex = 145
        Me.PulsantePerImmagine.UseVisualStyleBackColor = True
        Me.PulsantePerImmagine.Visible = False
        '
        'CancellaTuttiCodiciABarre
        '
        Me.CancellaTuttiCodiciABarre.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancellaTuttiCodiciABarre.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CancellaTuttiCodiciABarre.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CancellaTuttiCodiciABarre.Image = CType(resources.GetObject("CancellaTuttiCodiciABarre.Image"), System.Drawing.Image)
        Me.CancellaTuttiCodiciABarre.Location = New System.Drawing.Point(429, 8)
        Me.CancellaTuttiCodiciABarre.Name = "CancellaTuttiCodiciABarre"
        Me.CancellaTuttiCodiciABarre.Size = New System.Drawing.Size(25, 25)
        Me.CancellaTuttiCodiciABarre.TabIndex = 8
        Me.CancellaTuttiCodiciABarre.TabStop = False
        Me.CancellaTuttiCodiciABarre.UseVisualStyleBackColor = True
        '
        'InserisciCodiceABarre
        '
        Me.InserisciCodiceABarre.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InserisciCodiceABarre.Cursor = System.Windows.Forms.Cursors.Hand
        Me.InserisciCodiceABarre.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InserisciCodiceABarre.ForeColor = System.Drawing.SystemColors.ControlText
        Me.InserisciCodiceABarre.Location = New System.Drawing.Point(453, 8)
        Me.InserisciCodiceABarre.Name = "InserisciCodiceABarre"
        Me.InserisciCodiceABarre.Size = New System.Drawing.Size(25, 25)
        Me.InserisciCodiceABarre.TabIndex = 7
        Me.InserisciCodiceABarre.TabStop = False
        Me.InserisciCodiceABarre.Text = "»"
        Me.InserisciCodiceABarre.UseVisualStyleBackColor = True
        '
        'GrigliaCodiciABarre
        '
        Me.GrigliaCodiciABarre.AllowUserToAddRows = False
        Me.GrigliaCodiciABarre.AllowUserToDeleteRows = False
        Me.GrigliaCodiciABarre.AllowUserToResizeColumns = False
        Me.GrigliaCodiciABarre.AllowUserToResizeRows = False
        Me.GrigliaCodiciABarre.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaCodiciABarre.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GrigliaCodiciABarre.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GrigliaCodiciABarre.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaCodiciABarre.DefaultCellStyle = DataGridViewCellStyle1
        Me.GrigliaCodiciABarre.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaCodiciABarre.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GrigliaCodiciABarre.Location = New System.Drawing.Point(2, 33)
        Me.GrigliaCodiciABarre.Name = "GrigliaCodiciABarre"
        Me.GrigliaCodiciABarre.RowHeadersVisible = False
        Me.GrigliaCodiciABarre.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaCodiciABarre.Size = New System.Drawing.Size(475, 94)
        Me.GrigliaCodiciABarre.TabIndex = 2
        Me.GrigliaCodiciABarre.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Produci)
        Me.GroupBox1.Controls.Add(Me.LabelCodiceDescrizione)
        Me.GroupBox1.Controls.Add(Me.Indice)
        Me.GroupBox1.Controls.Add(Me.DistintaBase)
        Me.GroupBox1.Controls.Add(Me.Codice)
        Me.GroupBox1.Controls.Add(Me.Descrizione)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(4, 91)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(560, 146)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        '
        'Produci
        '
        Me.Produci.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Produci.Enabled = False
        Me.Produci.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Produci.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Produci.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Produci.Location = New System.Drawing.Point(416, 26)
        Me.Produci.Name = "Produci"
        Me.Produci.Size = New System.Drawing.Size(143, 23)
        Me.Produci.TabIndex = 9
        Me.Produci.Text = "« Produci Articolo »"
        Me.Produci.UseVisualStyleBackColor = True
        '
        'LabelCodiceDescrizione
        '
        Me.LabelCodiceDescrizione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCodiceDescrizione.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.LabelCodiceDescrizione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCodiceDescrizione.ForeColor = System.Drawing.Color.Gray
        Me.LabelCodiceDescrizione.Location = New System.Drawing.Point(2, 9)
        Me.LabelCodiceDescrizione.Name = "LabelCodiceDescrizione"
        Me.LabelCodiceDescrizione.Size = New System.Drawing.Size(556, 17)
        Me.LabelCodiceDescrizione.TabIndex = 269
        Me.LabelCodiceDescrizione.Text = "Codice   /   Descrizione"
        Me.LabelCodiceDescrizione.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Indice
        '
        Me.Indice.BackColor = System.Drawing.Color.Red
        Me.Indice.Location = New System.Drawing.Point(524, 29)
        Me.Indice.Name = "Indice"
        Me.Indice.Size = New System.Drawing.Size(30, 21)
        Me.Indice.TabIndex = 4
        Me.Indice.Visible = False
        '
        'DistintaBase
        '
        Me.DistintaBase.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DistintaBase.Enabled = False
        Me.DistintaBase.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DistintaBase.ForeColor = System.Drawing.Color.Maroon
        Me.DistintaBase.Location = New System.Drawing.Point(278, 26)
        Me.DistintaBase.Name = "DistintaBase"
        Me.DistintaBase.Size = New System.Drawing.Size(139, 23)
        Me.DistintaBase.TabIndex = 8
        Me.DistintaBase.Text = "Apri Distinta Base"
        Me.DistintaBase.UseVisualStyleBackColor = True
        '
        'Codice
        '
        Me.Codice.BackColor = System.Drawing.Color.White
        Me.Codice.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Codice.Location = New System.Drawing.Point(2, 27)
        Me.Codice.Name = "Codice"
        Me.Codice.Size = New System.Drawing.Size(275, 21)
        Me.Codice.TabIndex = 0
        '
        'Descrizione
        '
        Me.Descrizione.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Descrizione.BackColor = System.Drawing.Color.White
        Me.Descrizione.Location = New System.Drawing.Point(2, 49)
        Me.Descrizione.Multiline = True
        Me.Descrizione.Name = "Descrizione"
        Me.Descrizione.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Descrizione.Size = New System.Drawing.Size(556, 94)
        Me.Descrizione.TabIndex = 2
        '
        'ValoreIva
        '
        Me.ValoreIva.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ValoreIva.Location = New System.Drawing.Point(141, 28)
        Me.ValoreIva.Multiline = True
        Me.ValoreIva.Name = "ValoreIva"
        Me.ValoreIva.ReadOnly = True
        Me.ValoreIva.Size = New System.Drawing.Size(40, 23)
        Me.ValoreIva.TabIndex = 1
        Me.ValoreIva.TabStop = False
        Me.ValoreIva.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'UM
        '
        Me.UM.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UM.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UM.FormattingEnabled = True
        Me.UM.IntegralHeight = False
        Me.UM.Location = New System.Drawing.Point(2, 28)
        Me.UM.Name = "UM"
        Me.UM.Size = New System.Drawing.Size(70, 23)
        Me.UM.TabIndex = 2
        '
        'CodiceIva
        '
        Me.CodiceIva.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CodiceIva.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CodiceIva.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CodiceIva.FormattingEnabled = True
        Me.CodiceIva.IntegralHeight = False
        Me.CodiceIva.Location = New System.Drawing.Point(73, 28)
        Me.CodiceIva.Name = "CodiceIva"
        Me.CodiceIva.Size = New System.Drawing.Size(67, 23)
        Me.CodiceIva.TabIndex = 0
        '
        'EscludiDaStampaListino
        '
        Me.EscludiDaStampaListino.AutoSize = True
        Me.EscludiDaStampaListino.BackColor = System.Drawing.Color.White
        Me.EscludiDaStampaListino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.EscludiDaStampaListino.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EscludiDaStampaListino.ForeColor = System.Drawing.Color.DimGray
        Me.EscludiDaStampaListino.Location = New System.Drawing.Point(6, 46)
        Me.EscludiDaStampaListino.Name = "EscludiDaStampaListino"
        Me.EscludiDaStampaListino.Size = New System.Drawing.Size(160, 19)
        Me.EscludiDaStampaListino.TabIndex = 8
        Me.EscludiDaStampaListino.TabStop = False
        Me.EscludiDaStampaListino.Text = "Escludi da stampa listino"
        Me.EscludiDaStampaListino.UseCompatibleTextRendering = True
        Me.EscludiDaStampaListino.UseVisualStyleBackColor = False
        '
        'ArticoloAttivo
        '
        Me.ArticoloAttivo.AutoSize = True
        Me.ArticoloAttivo.BackColor = System.Drawing.Color.White
        Me.ArticoloAttivo.Checked = True
        Me.ArticoloAttivo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ArticoloAttivo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ArticoloAttivo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ArticoloAttivo.ForeColor = System.Drawing.Color.Green
        Me.ArticoloAttivo.Location = New System.Drawing.Point(6, 14)
        Me.ArticoloAttivo.Name = "ArticoloAttivo"
        Me.ArticoloAttivo.Size = New System.Drawing.Size(109, 19)
        Me.ArticoloAttivo.TabIndex = 7
        Me.ArticoloAttivo.TabStop = False
        Me.ArticoloAttivo.Text = "Articolo Attivo"
        Me.ArticoloAttivo.UseCompatibleTextRendering = True
        Me.ArticoloAttivo.UseVisualStyleBackColor = False
        '
        'NonMovimentaMagazzino
        '
        Me.NonMovimentaMagazzino.AutoSize = True
        Me.NonMovimentaMagazzino.BackColor = System.Drawing.Color.White
        Me.NonMovimentaMagazzino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NonMovimentaMagazzino.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NonMovimentaMagazzino.ForeColor = System.Drawing.Color.DimGray
        Me.NonMovimentaMagazzino.Location = New System.Drawing.Point(6, 29)
        Me.NonMovimentaMagazzino.Name = "NonMovimentaMagazzino"
        Me.NonMovimentaMagazzino.Size = New System.Drawing.Size(187, 19)
        Me.NonMovimentaMagazzino.TabIndex = 8
        Me.NonMovimentaMagazzino.TabStop = False
        Me.NonMovimentaMagazzino.Text = "Non movimentare le giacenze"
        Me.NonMovimentaMagazzino.UseCompatibleTextRendering = True
        Me.NonMovimentaMagazzino.UseVisualStyleBackColor = False
        '
        'IndiceFornitore
        '
        Me.IndiceFornitore.FormattingEnabled = True
        Me.IndiceFornitore.Location = New System.Drawing.Point(5, 82)
        Me.IndiceFornitore.Name = "IndiceFornitore"
        Me.IndiceFornitore.Size = New System.Drawing.Size(51, 23)
        Me.IndiceFornitore.TabIndex = 8
        Me.IndiceFornitore.Visible = False
        '
        'CodiceFornitore
        '
        Me.CodiceFornitore.FormattingEnabled = True
        Me.CodiceFornitore.Location = New System.Drawing.Point(62, 82)
        Me.CodiceFornitore.Name = "CodiceFornitore"
        Me.CodiceFornitore.Size = New System.Drawing.Size(51, 23)
        Me.CodiceFornitore.TabIndex = 7
        Me.CodiceFornitore.Visible = False
        '
        'Fornitore
        '
        Me.Fornitore.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Fornitore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Fornitore.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Fornitore.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fornitore.FormattingEnabled = True
        Me.Fornitore.IntegralHeight = False
        Me.Fornitore.Location = New System.Drawing.Point(2, 27)
        Me.Fornitore.Name = "Fornitore"
        Me.Fornitore.Size = New System.Drawing.Size(219, 23)
        Me.Fornitore.TabIndex = 5
        '
        'GroupBoxSeriali
        '
        Me.GroupBoxSeriali.Controls.Add(Me.Button2)
        Me.GroupBoxSeriali.Controls.Add(Me.LabelSerialiDisponibili)
        Me.GroupBoxSeriali.Controls.Add(Me.GrigliaSerialiDisponibili)
        Me.GroupBoxSeriali.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxSeriali.Location = New System.Drawing.Point(570, 440)
        Me.GroupBoxSeriali.Name = "GroupBoxSeriali"
        Me.GroupBoxSeriali.Size = New System.Drawing.Size(206, 252)
        Me.GroupBoxSeriali.TabIndex = 8
        Me.GroupBoxSeriali.TabStop = False
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.Enabled = False
        Me.Button2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.SystemColors.ButtonShadow
        Me.Button2.Location = New System.Drawing.Point(1, 26)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(204, 25)
        Me.Button2.TabIndex = 271
        Me.Button2.TabStop = False
        Me.Button2.Text = "Codici per la tracciabilità del prodotto"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'LabelSerialiDisponibili
        '
        Me.LabelSerialiDisponibili.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelSerialiDisponibili.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.LabelSerialiDisponibili.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSerialiDisponibili.ForeColor = System.Drawing.Color.Gray
        Me.LabelSerialiDisponibili.Location = New System.Drawing.Point(2, 9)
        Me.LabelSerialiDisponibili.Name = "LabelSerialiDisponibili"
        Me.LabelSerialiDisponibili.Size = New System.Drawing.Size(202, 17)
        Me.LabelSerialiDisponibili.TabIndex = 269
        Me.LabelSerialiDisponibili.Text = "Seriali Disponibili"
        Me.LabelSerialiDisponibili.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GrigliaSerialiDisponibili
        '
        Me.GrigliaSerialiDisponibili.AllowUserToAddRows = False
        Me.GrigliaSerialiDisponibili.AllowUserToDeleteRows = False
        Me.GrigliaSerialiDisponibili.AllowUserToResizeRows = False
        Me.GrigliaSerialiDisponibili.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaSerialiDisponibili.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GrigliaSerialiDisponibili.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GrigliaSerialiDisponibili.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaSerialiDisponibili.DefaultCellStyle = DataGridViewCellStyle2
        Me.GrigliaSerialiDisponibili.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaSerialiDisponibili.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GrigliaSerialiDisponibili.Location = New System.Drawing.Point(2, 51)
        Me.GrigliaSerialiDisponibili.Name = "GrigliaSerialiDisponibili"
        Me.GrigliaSerialiDisponibili.RowHeadersVisible = False
        Me.GrigliaSerialiDisponibili.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaSerialiDisponibili.Size = New System.Drawing.Size(202, 198)
        Me.GrigliaSerialiDisponibili.TabIndex = 3
        Me.GrigliaSerialiDisponibili.TabStop = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label52)
        Me.GroupBox4.Controls.Add(Me.GiacenzaFisica)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.Impegnati)
        Me.GroupBox4.Controls.Add(Me.ModificaQuantitaManualmente)
        Me.GroupBox4.Controls.Add(Me.Label31)
        Me.GroupBox4.Controls.Add(Me.QuantitaRiordino)
        Me.GroupBox4.Controls.Add(Me.Label30)
        Me.GroupBox4.Controls.Add(Me.ScortaMinima)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.Giacenza)
        Me.GroupBox4.Controls.Add(Me.GroupBox7)
        Me.GroupBox4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(570, 215)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(206, 229)
        Me.GroupBox4.TabIndex = 4
        Me.GroupBox4.TabStop = False
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(25, 120)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(62, 15)
        Me.Label52.TabIndex = 272
        Me.Label52.Text = "Giacenza:"
        Me.Label52.Visible = False
        '
        'GiacenzaFisica
        '
        Me.GiacenzaFisica.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GiacenzaFisica.Enabled = False
        Me.GiacenzaFisica.Location = New System.Drawing.Point(88, 118)
        Me.GiacenzaFisica.Name = "GiacenzaFisica"
        Me.GiacenzaFisica.Size = New System.Drawing.Size(112, 21)
        Me.GiacenzaFisica.TabIndex = 271
        Me.GiacenzaFisica.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.GiacenzaFisica.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(21, 98)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(66, 15)
        Me.Label11.TabIndex = 270
        Me.Label11.Text = "Impegnati:"
        Me.Label11.Visible = False
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Location = New System.Drawing.Point(2, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(202, 17)
        Me.Label2.TabIndex = 269
        Me.Label2.Text = "Saldi"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Impegnati
        '
        Me.Impegnati.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Impegnati.Enabled = False
        Me.Impegnati.Location = New System.Drawing.Point(88, 96)
        Me.Impegnati.Name = "Impegnati"
        Me.Impegnati.Size = New System.Drawing.Size(112, 21)
        Me.Impegnati.TabIndex = 12
        Me.Impegnati.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Impegnati.Visible = False
        '
        'ModificaQuantitaManualmente
        '
        Me.ModificaQuantitaManualmente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ModificaQuantitaManualmente.Enabled = False
        Me.ModificaQuantitaManualmente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ModificaQuantitaManualmente.Location = New System.Drawing.Point(172, 29)
        Me.ModificaQuantitaManualmente.Name = "ModificaQuantitaManualmente"
        Me.ModificaQuantitaManualmente.Size = New System.Drawing.Size(29, 23)
        Me.ModificaQuantitaManualmente.TabIndex = 268
        Me.ModificaQuantitaManualmente.TabStop = False
        Me.ModificaQuantitaManualmente.Text = "M"
        Me.ModificaQuantitaManualmente.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(3, 77)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(84, 15)
        Me.Label31.TabIndex = 42
        Me.Label31.Text = "Riordino min.:"
        '
        'QuantitaRiordino
        '
        Me.QuantitaRiordino.BackColor = System.Drawing.Color.White
        Me.QuantitaRiordino.Location = New System.Drawing.Point(88, 74)
        Me.QuantitaRiordino.Name = "QuantitaRiordino"
        Me.QuantitaRiordino.Size = New System.Drawing.Size(112, 21)
        Me.QuantitaRiordino.TabIndex = 25
        Me.QuantitaRiordino.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(12, 54)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(75, 15)
        Me.Label30.TabIndex = 40
        Me.Label30.Text = "Scorta min.:"
        '
        'ScortaMinima
        '
        Me.ScortaMinima.BackColor = System.Drawing.Color.White
        Me.ScortaMinima.Location = New System.Drawing.Point(88, 52)
        Me.ScortaMinima.Name = "ScortaMinima"
        Me.ScortaMinima.Size = New System.Drawing.Size(112, 21)
        Me.ScortaMinima.TabIndex = 24
        Me.ScortaMinima.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(4, 32)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(83, 17)
        Me.Label10.TabIndex = 15
        Me.Label10.Text = "Giacenza:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Giacenza
        '
        Me.Giacenza.BackColor = System.Drawing.Color.White
        Me.Giacenza.Location = New System.Drawing.Point(88, 30)
        Me.Giacenza.Name = "Giacenza"
        Me.Giacenza.Size = New System.Drawing.Size(84, 21)
        Me.Giacenza.TabIndex = 11
        Me.Giacenza.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label47)
        Me.GroupBox7.Controls.Add(Me.Label13)
        Me.GroupBox7.Controls.Add(Me.Label12)
        Me.GroupBox7.Controls.Add(Me.OrdinatiPerCliente)
        Me.GroupBox7.Controls.Add(Me.OrdinatiAFornitore)
        Me.GroupBox7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(6, 142)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(193, 77)
        Me.GroupBox7.TabIndex = 44
        Me.GroupBox7.TabStop = False
        '
        'Label47
        '
        Me.Label47.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label47.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label47.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.Gray
        Me.Label47.Location = New System.Drawing.Point(2, 9)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(189, 17)
        Me.Label47.TabIndex = 267
        Me.Label47.Text = "Ordinati"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(18, 54)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(65, 15)
        Me.Label13.TabIndex = 18
        Me.Label13.Text = "a fornitore:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

    Friend WithEvents GeneraBarCode As System.Windows.Forms.Label
    Friend WithEvents LabelCodiceDescrizione As System.Windows.Forms.Label
    Friend WithEvents EscludiDaStampaListino As System.Windows.Forms.CheckBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents LabelSerialiDisponibili As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents GiacenzaFisica As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Impegnati As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents OrdinatiPerCliente As System.Windows.Forms.TextBox
    Friend WithEvents OrdinatiAFornitore As System.Windows.Forms.TextBox
    Friend WithEvents LabelCampo4 As System.Windows.Forms.Label
    Friend WithEvents LabelListinoVendita5ScontoTEXT As System.Windows.Forms.Label
    Friend WithEvents ScontoVendita5TEXT As System.Windows.Forms.TextBox
    Friend WithEvents LabelListinoVendita4ScontoTEXT As System.Windows.Forms.Label
    Friend WithEvents ScontoVendita4TEXT As System.Windows.Forms.TextBox
    Friend WithEvents LabelListinoVendita3ScontoTEXT As System.Windows.Forms.Label
    Friend WithEvents ScontoVendita3TEXT As System.Windows.Forms.TextBox
    Friend WithEvents LabelListinoVendita2ScontoTEXT As System.Windows.Forms.Label
    Friend WithEvents ScontoVendita2TEXT As System.Windows.Forms.TextBox
    Friend WithEvents LabelListinoVendita1ScontoTEXT As System.Windows.Forms.Label
    Friend WithEvents ScontoVendita1TEXT As System.Windows.Forms.TextBox
    Friend WithEvents LabelListinoAcquistoScontoTEXT As System.Windows.Forms.Label
    Friend WithEvents ScontoAcquistoTEXT As System.Windows.Forms.TextBox
    Friend WithEvents LabelListinoVendita5Ivato As System.Windows.Forms.Label
    Friend WithEvents LabelListinoVendita4Ivato As System.Windows.Forms.Label
    Friend WithEvents LabelListinoVendita3Ivato As System.Windows.Forms.Label
    Friend WithEvents LabelListinoVendita2Ivato As System.Windows.Forms.Label
    Friend WithEvents LabelListinoVendita1Ivato As System.Windows.Forms.Label
    Friend WithEvents LabelListinoAcquistoIvato As System.Windows.Forms.Label
    Friend WithEvents LabelListinoVendita5Imponibile As System.Windows.Forms.Label
    Friend WithEvents LabelListinoVendita4Imponibile As System.Windows.Forms.Label
    Friend WithEvents LabelListinoVendita3Imponibile As System.Windows.Forms.Label
    Friend WithEvents LabelListinoVendita2Imponibile As System.Windows.Forms.Label
    Friend WithEvents LabelListinoVendita1Imponibile As System.Windows.Forms.Label
    Friend WithEvents LabelListinoAcquistoImponibile As System.Windows.Forms.Label
    Friend WithEvents PrezzoVendita5 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents ApplicaRicaricoVendita5 As System.Windows.Forms.Button
    Friend WithEvents RicaricoVendita5 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents PrezzoVendita1 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PrezzoAcquisto As System.Windows.Forms.TextBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Sconto2Vendita5 As System.Windows.Forms.TextBox
    Friend WithEvents Sconto2Vendita4 As System.Windows.Forms.TextBox
    Friend WithEvents Sconto2Vendita3 As System.Windows.Forms.TextBox
    Friend WithEvents Sconto2Vendita2 As System.Windows.Forms.TextBox
    Friend WithEvents Sconto2Vendita1 As System.Windows.Forms.TextBox
    Friend WithEvents Sconto2Acquisto As System.Windows.Forms.TextBox
    Friend WithEvents Sconto1Vendita5 As System.Windows.Forms.TextBox
    Friend WithEvents Sconto1Vendita4 As System.Windows.Forms.TextBox
    Friend WithEvents Sconto1Vendita3 As System.Windows.Forms.TextBox
    Friend WithEvents Sconto1Vendita2 As System.Windows.Forms.TextBox
    Friend WithEvents Sconto1Vendita1 As System.Windows.Forms.TextBox
    Friend WithEvents Sconto1Acquisto As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents PercorsoImmagine As System.Windows.Forms.TextBox
    Friend WithEvents ImmagineArticolo As System.Windows.Forms.PictureBox
    Friend WithEvents CancellaImmagineArticolo As System.Windows.Forms.Button
    Friend WithEvents SelezionaImmagineArticolo As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Note As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents InfoCodiciCarburanti As System.Windows.Forms.LinkLabel
    Friend WithEvents ConfiguraCampo5 As System.Windows.Forms.Button
    Friend WithEvents ConfiguraCampo4 As System.Windows.Forms.Button
    Friend WithEvents ConfiguraCampo3 As System.Windows.Forms.Button
    Friend WithEvents ConfiguraCampo2 As System.Windows.Forms.Button
    Friend WithEvents ConfiguraCampo1 As System.Windows.Forms.Button
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents CodiceMagazzinoArrivo As System.Windows.Forms.ComboBox
    Friend WithEvents CodiceMagazzinoPartenza As System.Windows.Forms.ComboBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents IndiceSelezione As System.Windows.Forms.TextBox
    Friend WithEvents InserisciLotto As System.Windows.Forms.Button
    Friend WithEvents LottoAttivo As System.Windows.Forms.CheckBox
    Friend WithEvents GrigliaLotti As System.Windows.Forms.DataGridView
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents UltimoPrezzoIvaInclusa As System.Windows.Forms.RadioButton
    Friend WithEvents MenuStrip2 As System.Windows.Forms.MenuStrip
    Friend WithEvents Chiudi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NuovoArticolo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Ricerca As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Etichette As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImmagineAllegati1 As System.Windows.Forms.PictureBox
    Friend WithEvents ImmagineAllegati As System.Windows.Forms.PictureBox
    Friend WithEvents LabelMenuTitolo As System.Windows.Forms.Label
    Friend WithEvents ProgressBarMenu As System.Windows.Forms.ProgressBar
    Friend WithEvents GroupBoxOpzioni As System.Windows.Forms.GroupBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxUltimiPrezzi As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TabControl3 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBoxSpostamentoArticolo As System.Windows.Forms.GroupBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxImmagine As System.Windows.Forms.GroupBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxCampoCalcolato As System.Windows.Forms.GroupBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents DicituraAggiuntivaCampoCalcolato As System.Windows.Forms.TextBox
    Friend WithEvents ValoreCampoCalcolato As System.Windows.Forms.TextBox
    Friend WithEvents LabelCampoCalcolato As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
End Class
