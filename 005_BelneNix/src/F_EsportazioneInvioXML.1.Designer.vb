Partial Class F_EsportazioneInvioXML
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

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_EsportazioneInvioXML))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ProgressBarMenu = New System.Windows.Forms.ProgressBar()
        Me.LabelMenuTitolo = New System.Windows.Forms.Label()
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip()
        Me.Chiudi = New System.Windows.Forms.ToolStripMenuItem()
        Me.Stampa = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnteprimaCompleta = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnteprimaCompatta = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TipoDocumento = New System.Windows.Forms.TextBox()
        Me.CodiceDocumento = New System.Windows.Forms.TextBox()
        Me.TipoDocumentoFatturaElettronica = New System.Windows.Forms.TextBox()
        Me.NumeroDocumento = New System.Windows.Forms.TextBox()
        Me.SerieDocumento = New System.Windows.Forms.TextBox()
        Me.DataDocumento = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Riferimento = New System.Windows.Forms.TextBox()
        Me.NumeroRiferimento = New System.Windows.Forms.TextBox()
        Me.DataRiferimento = New System.Windows.Forms.TextBox()
        Me.Righe = New System.Windows.Forms.DataGridView()
        Me.GrigliaAltriDati = New System.Windows.Forms.DataGridView()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.CodicePagamento = New System.Windows.Forms.TextBox()
        Me.Pagamento = New System.Windows.Forms.ComboBox()
        Me.GroupBoxSpeseIncasso = New System.Windows.Forms.GroupBox()
        Me.DescrizioneSpeseIncasso = New System.Windows.Forms.TextBox()
        Me.ImportoSpeseIncasso = New System.Windows.Forms.TextBox()
        Me.CodiceIvaSpeseIncasso = New System.Windows.Forms.ComboBox()
        Me.GroupBox30 = New System.Windows.Forms.GroupBox()
        Me.RiBaPagamentoManuale = New System.Windows.Forms.CheckBox()
        Me.BonificoPagamentoManuale = New System.Windows.Forms.CheckBox()
        Me.PanelInserimentoManualeScadenze = New System.Windows.Forms.GroupBox()
        Me.ScadenzeAutomatiche = New System.Windows.Forms.RadioButton()
        Me.ScadenzeManuali = New System.Windows.Forms.RadioButton()
        Me.GrigliaScadenze = New System.Windows.Forms.DataGridView()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.LabelNettoDaPagare = New System.Windows.Forms.Label()
        Me.PercentualeScontoNettoDaPagare = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.AbilitaScontoNettoDaPagare = New System.Windows.Forms.CheckBox()
        Me.IndiceAnagrafica = New System.Windows.Forms.ComboBox()
        Me.GroupBoxIntestatario = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Nome = New System.Windows.Forms.TextBox()
        Me.UtentePrivato = New System.Windows.Forms.RadioButton()
        Me.Cognome = New System.Windows.Forms.TextBox()
        Me.PubblicaAmministrazione = New System.Windows.Forms.RadioButton()
        Me.AziendaPrivata = New System.Windows.Forms.RadioButton()
        Me.Comune = New System.Windows.Forms.TextBox()
        Me.Provincia = New System.Windows.Forms.TextBox()
        Me.Stato = New System.Windows.Forms.TextBox()
        Me.Altro = New System.Windows.Forms.TextBox()
        Me.CodiceAnagrafica = New System.Windows.Forms.TextBox()
        Me.Cap = New System.Windows.Forms.TextBox()
        Me.PartitaIva = New System.Windows.Forms.TextBox()
        Me.CodiceUfficio = New System.Windows.Forms.TextBox()
        Me.PEC = New System.Windows.Forms.TextBox()
        Me.CodiceFiscale = New System.Windows.Forms.TextBox()
        Me.Indirizzo = New System.Windows.Forms.TextBox()
        Me.RagioneSociale = New System.Windows.Forms.ComboBox()
        Me.GroupBoxDestinazione = New System.Windows.Forms.GroupBox()
        Me.CodiceDestinazione = New System.Windows.Forms.TextBox()
        Me.IndiceDestinazione = New System.Windows.Forms.ComboBox()
        Me.RagioneSocialeDestinazione = New System.Windows.Forms.ComboBox()
        Me.ProvinciaDestinazione = New System.Windows.Forms.TextBox()
        Me.ComuneDestinazione = New System.Windows.Forms.TextBox()
        Me.StatoDestinazione = New System.Windows.Forms.TextBox()
        Me.CapDestinazione = New System.Windows.Forms.TextBox()
        Me.IndirizzoDestinazione = New System.Windows.Forms.TextBox()
        Me.GrigliaIvaDocumento = New System.Windows.Forms.DataGridView()
        Me.GroupBox35 = New System.Windows.Forms.GroupBox()
        Me.AbilitaRitenuta = New System.Windows.Forms.CheckBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.GroupBoxRitenuta = New System.Windows.Forms.GroupBox()
        Me.PercentualeCalcoloRitenuta = New System.Windows.Forms.TextBox()
        Me.TotaleRitenuta = New System.Windows.Forms.TextBox()
        Me.TotaleImponibileRitenuta = New System.Windows.Forms.TextBox()
        Me.PercentualeRitenuta = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TipoSottraiAggiungi = New System.Windows.Forms.ComboBox()
        Me.RitenutaSuSpese = New System.Windows.Forms.CheckBox()
        Me.CodicePagamentoAcconto = New System.Windows.Forms.TextBox()
        Me.IvaBollo = New System.Windows.Forms.ComboBox()
        Me.IvaSpese = New System.Windows.Forms.ComboBox()
        Me.NumeroBollo = New System.Windows.Forms.TextBox()
        Me.DescrizioneSpese = New System.Windows.Forms.ComboBox()
        Me.ImportoSpese = New System.Windows.Forms.TextBox()
        Me.ImportoAcconto = New System.Windows.Forms.TextBox()
        Me.ImportoSottraiAggiungi = New System.Windows.Forms.TextBox()
        Me.ImportoBollo = New System.Windows.Forms.TextBox()
        Me.DescrizioneAcconto = New System.Windows.Forms.ComboBox()
        Me.DescrizioneSottraiAggiungi = New System.Windows.Forms.ComboBox()
        Me.DescrizioneBollo = New System.Windows.Forms.ComboBox()
        Me.PagamentoAcconto = New System.Windows.Forms.ComboBox()
        Me.GroupBox37 = New System.Windows.Forms.GroupBox()
        Me.DataRiferimentoEnasarco = New System.Windows.Forms.TextBox()
        Me.InfoEnasarco = New System.Windows.Forms.PictureBox()
        Me.AbilitaEnasarco = New System.Windows.Forms.CheckBox()
        Me.GroupBox38 = New System.Windows.Forms.GroupBox()
        Me.GroupBoxEnasarco = New System.Windows.Forms.GroupBox()
        Me.PercentualeCalcoloEnasarco = New System.Windows.Forms.TextBox()
        Me.TotaleEnasarco = New System.Windows.Forms.TextBox()
        Me.TotaleImponibileEnasarco = New System.Windows.Forms.TextBox()
        Me.PercentualeEnasarco = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.SplitPayment = New System.Windows.Forms.CheckBox()
        Me.GroupBoxStatoInvioFE = New System.Windows.Forms.GroupBox()
        Me.LabelProgressivoInvioFEInviato = New System.Windows.Forms.Label()
        Me.LabelProgressivoFE = New System.Windows.Forms.Label()
        Me.LabelStatoFE = New System.Windows.Forms.Label()
        Me.GroupBoxBancaPropria = New System.Windows.Forms.GroupBox()
        Me.Bic = New System.Windows.Forms.TextBox()
        Me.CodiceBanca = New System.Windows.Forms.ComboBox()
        Me.Iban = New System.Windows.Forms.TextBox()
        Me.Banca = New System.Windows.Forms.TextBox()
        Me.Agenzia = New System.Windows.Forms.TextBox()
        Me.GroupBoxBancaCliente = New System.Windows.Forms.GroupBox()
        Me.DescrizioneBancaCliente = New System.Windows.Forms.TextBox()
        Me.BicBancaCliente = New System.Windows.Forms.TextBox()
        Me.NoteBancaCliente = New System.Windows.Forms.TextBox()
        Me.IbanBancaCliente = New System.Windows.Forms.TextBox()
        Me.AgenziaBancaCliente = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.FatturaIntegrazione = New System.Windows.Forms.CheckBox()
        Me.CodiceIvaDaUtilizzarePerEsportazioniRigheDescrittive = New System.Windows.Forms.TextBox()
        Me.ModelloX = New System.Windows.Forms.CheckBox()
        Me.DatiAccompagnatori = New System.Windows.Forms.CheckBox()
        Me.FatturaContoTerzi = New System.Windows.Forms.CheckBox()
        Me.DocumentoDaTerzi = New System.Windows.Forms.CheckBox()
        Me.CreaCredito = New System.Windows.Forms.CheckBox()
        Me.CreaDebito = New System.Windows.Forms.CheckBox()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.CausaleDocumento = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.GroupBoxAltriDatiGestionali = New System.Windows.Forms.GroupBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.RiferimentoNumero = New System.Windows.Forms.TextBox()
        Me.TipoDato = New System.Windows.Forms.TextBox()
        Me.RiferimentoData = New System.Windows.Forms.TextBox()
        Me.RiferimentoTesto = New System.Windows.Forms.TextBox()
        Me.EsigibilitaIva = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.FormatoTrasmissione = New System.Windows.Forms.TextBox()
        Me.ProgressivoInvioTrasmissione = New System.Windows.Forms.TextBox()
        Me.IDCodiceTrasmittente = New System.Windows.Forms.TextBox()
        Me.IDPaeseTrasmittente = New System.Windows.Forms.TextBox()
        Me.IvaInclusa = New System.Windows.Forms.CheckBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.NomeFileBlocco01 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.NomeFileBlocco02 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.NomeFileBlocco03 = New System.Windows.Forms.TextBox()
        Me.FatturaSemplificata = New System.Windows.Forms.CheckBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.CodiceIvaAnagrafica = New System.Windows.Forms.TextBox()
        Me.DicituraIvaAnagrafica = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.NazioneCessionarioStabileOrganizzazione = New System.Windows.Forms.TextBox()
        Me.ComuneCessionarioStabileOrganizzazione = New System.Windows.Forms.TextBox()
        Me.CapCessionarioStabileOrganizzazione = New System.Windows.Forms.TextBox()
        Me.IndirizzoCessionarioStabileOrganizzazione = New System.Windows.Forms.TextBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.GrigliaRiferimenti = New System.Windows.Forms.DataGridView()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.NettoDaPagare = New System.Windows.Forms.TextBox()
        Me.TotaleDocumento = New System.Windows.Forms.TextBox()
        Me.TotaleIva = New System.Windows.Forms.TextBox()
        Me.TotaleImponibile = New System.Windows.Forms.TextBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Email = New System.Windows.Forms.TextBox()
        Me.Telefono = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.GroupBox24 = New System.Windows.Forms.GroupBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.PersonaFisicaRappresentanteFiscale = New System.Windows.Forms.RadioButton()
        Me.PersonaGiuridicaRappresentanteFiscale = New System.Windows.Forms.RadioButton()
        Me.IDPaeseRappresentanteFiscale = New System.Windows.Forms.TextBox()
        Me.CognomeRappresentanteFiscale = New System.Windows.Forms.TextBox()
        Me.NomeRappresentanteFiscale = New System.Windows.Forms.TextBox()
        Me.IDCodiceRappresentanteFiscale = New System.Windows.Forms.TextBox()
        Me.DenominazioneRappresentanteFiscale = New System.Windows.Forms.TextBox()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ComuneCedente = New System.Windows.Forms.TextBox()
        Me.NazioneCedente = New System.Windows.Forms.TextBox()
        Me.CapCedente = New System.Windows.Forms.TextBox()
        Me.IndirizzoCedente = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.ComuneStabileOrganizzazione = New System.Windows.Forms.TextBox()
        Me.NazioneStabileOrganizzazione = New System.Windows.Forms.TextBox()
        Me.CapStabileOrganizzazione = New System.Windows.Forms.TextBox()
        Me.IndirizzoStabileOrganizzazione = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.InLiquidazione = New System.Windows.Forms.CheckBox()
        Me.SocioUnico = New System.Windows.Forms.CheckBox()
        Me.CapitaleSociale = New System.Windows.Forms.TextBox()
        Me.NumeroREA = New System.Windows.Forms.TextBox()
        Me.Ufficio = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Art73 = New System.Windows.Forms.CheckBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.RiferimentoAmministrazione = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.RegimeFiscaleCedente = New System.Windows.Forms.ComboBox()
        Me.IDPaeseCedente = New System.Windows.Forms.TextBox()
        Me.CognomeCedente = New System.Windows.Forms.TextBox()
        Me.PersonaFisica = New System.Windows.Forms.RadioButton()
        Me.NomeCedente = New System.Windows.Forms.TextBox()
        Me.PersonaGiuridica = New System.Windows.Forms.RadioButton()
        Me.IDCodiceCedente = New System.Windows.Forms.TextBox()
        Me.DenominazioneCedente = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.GroupBoxCodiceRitenutaEnasarco = New System.Windows.Forms.GroupBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.CodiceCausalePagamentoEnasarco = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.InfoCausalePagamento = New System.Windows.Forms.PictureBox()
        Me.CodiceCausalePagamentoRitenuta = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.GroupBoxDatiAccompagnatori = New System.Windows.Forms.GroupBox()
        Me.GroupBox25 = New System.Windows.Forms.GroupBox()
        Me.IndiceVettore = New System.Windows.Forms.ComboBox()
        Me.CodiceVettore = New System.Windows.Forms.TextBox()
        Me.NumeroIscrizioneAlboVettore = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.PartitaIvaVettore = New System.Windows.Forms.TextBox()
        Me.ProvinciaVettore = New System.Windows.Forms.TextBox()
        Me.ComuneVettore = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.CapVettore = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.IndirizzoVettore = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.RagioneSocialeVettore = New System.Windows.Forms.ComboBox()
        Me.GroupBox26 = New System.Windows.Forms.GroupBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.DescrizioneAutomezzo = New System.Windows.Forms.TextBox()
        Me.Proprietario = New System.Windows.Forms.TextBox()
        Me.Targa = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Modello = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.CodiceAutomezzo = New System.Windows.Forms.ComboBox()
        Me.GroupBox27 = New System.Windows.Forms.GroupBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Porto = New System.Windows.Forms.ComboBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.UMPeso = New System.Windows.Forms.TextBox()
        Me.Peso = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Colli = New System.Windows.Forms.TextBox()
        Me.Aspetto = New System.Windows.Forms.ComboBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Causale = New System.Windows.Forms.ComboBox()
        Me.OraInizioTrasporto = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.TrasportoAMezzoDi = New System.Windows.Forms.ComboBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.DataInizioTrasporto = New System.Windows.Forms.TextBox()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.InformazioniNature = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TipoDocumentoFE = New System.Windows.Forms.ComboBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.LabelEmailCortesia = New System.Windows.Forms.Label()
        Me.EmailPresaVisione = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.InviaEmailPerVisione = New System.Windows.Forms.CheckBox()
        Me.Invia = New System.Windows.Forms.Button()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.SelezionaPercorso = New System.Windows.Forms.Button()
        Me.Esporta = New System.Windows.Forms.Button()
        Me.PercorsoFile = New System.Windows.Forms.TextBox()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.NonEsportareImportoBollo = New System.Windows.Forms.CheckBox()
        Me.LabelAllegato = New System.Windows.Forms.Label()
        Me.EsportaRigheDescrittive = New System.Windows.Forms.CheckBox()
        Me.NonEsportareCodiciArticolo = New System.Windows.Forms.CheckBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.AllegaFile = New System.Windows.Forms.CheckBox()
        Me.EtichettaCodiceArticoloCliente = New System.Windows.Forms.TextBox()
        Me.GroupBox22 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CodiceDestinatarioTrasmissione = New System.Windows.Forms.TextBox()
        Me.PECDestinatario = New System.Windows.Forms.TextBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Messaggi = New System.Windows.Forms.TextBox()
        Me.GrigliaCollegamentiRigheRiferimentiDocumenti = New System.Windows.Forms.DataGridView()
        Me.ImportaDDT = New System.Windows.Forms.Button()
        Me.IndiceDocumentoRiferimentoDocumenti = New System.Windows.Forms.TextBox()
        Me.ApriAssociazioni = New System.Windows.Forms.Button()
        Me.IndiceSelezionatoRiferimentoDocumenti = New System.Windows.Forms.TextBox()
        Me.TipoRiferimentiDocumenti = New System.Windows.Forms.ComboBox()
        Me.InserisciRiferimentiDocumenti = New System.Windows.Forms.Button()
        Me.DataRiferimentiDocumenti = New System.Windows.Forms.TextBox()
        Me.NumeroRiferimentiDocumenti = New System.Windows.Forms.TextBox()
        Me.CodiceCIGRiferimentiDocumenti = New System.Windows.Forms.TextBox()
        Me.CodiceCUPRiferimentiDocumenti = New System.Windows.Forms.TextBox()
        Me.CodiceCommessaRiferimentiDocumenti = New System.Windows.Forms.TextBox()
        Me.CancellaTuttoRiferimentiDocumenti = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GrigliaRiferimentiDocumenti = New System.Windows.Forms.DataGridView()
        Me.GrigliaErrori = New System.Windows.Forms.DataGridView()
        Me.PulsantePerImmagine = New System.Windows.Forms.Button()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.RiferimentoAmministrazioneRighe = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.ImmaginePallino = New System.Windows.Forms.PictureBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.RegimeFiscale = New System.Windows.Forms.ComboBox()
        Me.GroupBox23 = New System.Windows.Forms.GroupBox()
        Me.LabelRegimeFiscale = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.LanvaNix_Hub1 = New BelneNix.com.welretec.LanvaNix_Hub()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.MenuStrip2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.GrigliaAltriDati, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Righe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBoxSpeseIncasso.SuspendLayout()
        Me.GroupBox30.SuspendLayout()
        Me.PanelInserimentoManualeScadenze.SuspendLayout()
        CType(Me.GrigliaScadenze, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBoxIntestatario.SuspendLayout()
        Me.GroupBoxDestinazione.SuspendLayout()
        CType(Me.GrigliaIvaDocumento, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox35.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBoxRitenuta.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox37.SuspendLayout()
        CType(Me.InfoEnasarco, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox38.SuspendLayout()
        Me.GroupBoxEnasarco.SuspendLayout()
        Me.GroupBoxStatoInvioFE.SuspendLayout()
        Me.GroupBoxBancaPropria.SuspendLayout()
        Me.GroupBoxBancaCliente.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBoxAltriDatiGestionali.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        CType(Me.GrigliaRiferimenti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox24.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBoxCodiceRitenutaEnasarco.SuspendLayout()
        CType(Me.InfoCausalePagamento, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage7.SuspendLayout()
        Me.GroupBoxDatiAccompagnatori.SuspendLayout()
        Me.GroupBox25.SuspendLayout()
        Me.GroupBox26.SuspendLayout()
        Me.GroupBox27.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        CType(Me.InformazioniNature, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        CType(Me.GrigliaCollegamentiRigheRiferimentiDocumenti, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrigliaRiferimentiDocumenti, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrigliaErrori, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        CType(Me.ImmaginePallino, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox23.SuspendLayout()
        Me.SuspendLayout()
        '
        'ProgressBarMenu
        '
        Me.ProgressBarMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarMenu.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBarMenu.Location = New System.Drawing.Point(-6, 50)
        Me.ProgressBarMenu.Name = "ProgressBarMenu"
        Me.ProgressBarMenu.Size = New System.Drawing.Size(874, 6)
        Me.ProgressBarMenu.TabIndex = 304
        '
        'LabelMenuTitolo
        '
        Me.LabelMenuTitolo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelMenuTitolo.AutoSize = True
        Me.LabelMenuTitolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.LabelMenuTitolo.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMenuTitolo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LabelMenuTitolo.Location = New System.Drawing.Point(404, 3)
        Me.LabelMenuTitolo.Name = "LabelMenuTitolo"
        Me.LabelMenuTitolo.Size = New System.Drawing.Size(379, 43)
        Me.LabelMenuTitolo.TabIndex = 305
        Me.LabelMenuTitolo.Text = "» fattura elettronica ..."
        '
        'MenuStrip2
        '
        Me.MenuStrip2.AutoSize = False
        Me.MenuStrip2.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MenuStrip2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.MenuStrip2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Chiudi, Me.Stampa, Me.ToolStripMenuItem1})
        Me.MenuStrip2.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Size = New System.Drawing.Size(862, 50)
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
        'Stampa
        '
        Me.Stampa.AutoSize = False
        Me.Stampa.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnteprimaCompleta, Me.AnteprimaCompatta})
        Me.Stampa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Stampa.ForeColor = System.Drawing.Color.Black
        Me.Stampa.Image = CType(resources.GetObject("Stampa.Image"), System.Drawing.Image)
        Me.Stampa.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Stampa.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Stampa.Name = "Stampa"
        Me.Stampa.Size = New System.Drawing.Size(80, 50)
        Me.Stampa.Text = "Stampa"
        Me.Stampa.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Stampa.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'AnteprimaCompleta
        '
        Me.AnteprimaCompleta.Name = "AnteprimaCompleta"
        Me.AnteprimaCompleta.Size = New System.Drawing.Size(190, 22)
        Me.AnteprimaCompleta.Text = "Anteprima completa"
        '
        'AnteprimaCompatta
        '
        Me.AnteprimaCompatta.Name = "AnteprimaCompatta"
        Me.AnteprimaCompatta.Size = New System.Drawing.Size(190, 22)
        Me.AnteprimaCompatta.Text = "Anteprima compatta"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.AutoSize = False
        Me.ToolStripMenuItem1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem1.ForeColor = System.Drawing.Color.Black
        Me.ToolStripMenuItem1.Image = CType(resources.GetObject("ToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolStripMenuItem1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(110, 50)
        Me.ToolStripMenuItem1.Text = "Dati Aziendali FE"
        Me.ToolStripMenuItem1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolStripMenuItem1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label2)
        Me.GroupBox5.Controls.Add(Me.TipoDocumento)
        Me.GroupBox5.Controls.Add(Me.CodiceDocumento)
        Me.GroupBox5.Controls.Add(Me.TipoDocumentoFatturaElettronica)
        Me.GroupBox5.Controls.Add(Me.NumeroDocumento)
        Me.GroupBox5.Controls.Add(Me.SerieDocumento)
        Me.GroupBox5.Controls.Add(Me.DataDocumento)
        Me.GroupBox5.Controls.Add(Me.Label1)
        Me.GroupBox5.Controls.Add(Me.Riferimento)
        Me.GroupBox5.Controls.Add(Me.NumeroRiferimento)
        Me.GroupBox5.Controls.Add(Me.DataRiferimento)
        Me.GroupBox5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox5.Location = New System.Drawing.Point(6, 2)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(411, 132)
        Me.GroupBox5.TabIndex = 566
        Me.GroupBox5.TabStop = False
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Location = New System.Drawing.Point(3, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(405, 16)
        Me.Label2.TabIndex = 330
        Me.Label2.Text = "Documento   (tipo / codice / tipo FE / numero / serie / data)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TipoDocumento
        '
        Me.TipoDocumento.BackColor = System.Drawing.Color.White
        Me.TipoDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoDocumento.Location = New System.Drawing.Point(4, 29)
        Me.TipoDocumento.Name = "TipoDocumento"
        Me.TipoDocumento.ReadOnly = True
        Me.TipoDocumento.Size = New System.Drawing.Size(200, 21)
        Me.TipoDocumento.TabIndex = 331
        Me.TipoDocumento.TabStop = False
        '
        'CodiceDocumento
        '
        Me.CodiceDocumento.BackColor = System.Drawing.Color.White
        Me.CodiceDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceDocumento.Location = New System.Drawing.Point(205, 29)
        Me.CodiceDocumento.Name = "CodiceDocumento"
        Me.CodiceDocumento.ReadOnly = True
        Me.CodiceDocumento.Size = New System.Drawing.Size(60, 21)
        Me.CodiceDocumento.TabIndex = 332
        Me.CodiceDocumento.TabStop = False
        '
        'TipoDocumentoFatturaElettronica
        '
        Me.TipoDocumentoFatturaElettronica.BackColor = System.Drawing.Color.White
        Me.TipoDocumentoFatturaElettronica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoDocumentoFatturaElettronica.Location = New System.Drawing.Point(266, 29)
        Me.TipoDocumentoFatturaElettronica.Name = "TipoDocumentoFatturaElettronica"
        Me.TipoDocumentoFatturaElettronica.ReadOnly = True
        Me.TipoDocumentoFatturaElettronica.Size = New System.Drawing.Size(141, 21)
        Me.TipoDocumentoFatturaElettronica.TabIndex = 333
        Me.TipoDocumentoFatturaElettronica.TabStop = False
        '
        'NumeroDocumento
        '
        Me.NumeroDocumento.BackColor = System.Drawing.Color.White
        Me.NumeroDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumeroDocumento.Location = New System.Drawing.Point(4, 51)
        Me.NumeroDocumento.Name = "NumeroDocumento"
        Me.NumeroDocumento.ReadOnly = True
        Me.NumeroDocumento.Size = New System.Drawing.Size(120, 21)
        Me.NumeroDocumento.TabIndex = 334
        Me.NumeroDocumento.TabStop = False
        Me.NumeroDocumento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SerieDocumento
        '
        Me.SerieDocumento.BackColor = System.Drawing.Color.White
        Me.SerieDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SerieDocumento.Location = New System.Drawing.Point(125, 51)
        Me.SerieDocumento.Name = "SerieDocumento"
        Me.SerieDocumento.ReadOnly = True
        Me.SerieDocumento.Size = New System.Drawing.Size(60, 21)
        Me.SerieDocumento.TabIndex = 335
        Me.SerieDocumento.TabStop = False
        Me.SerieDocumento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DataDocumento
        '
        Me.DataDocumento.BackColor = System.Drawing.Color.White
        Me.DataDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataDocumento.Location = New System.Drawing.Point(186, 51)
        Me.DataDocumento.Name = "DataDocumento"
        Me.DataDocumento.ReadOnly = True
        Me.DataDocumento.Size = New System.Drawing.Size(80, 21)
        Me.DataDocumento.TabIndex = 336
        Me.DataDocumento.TabStop = False
        Me.DataDocumento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(3, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(405, 16)
        Me.Label1.TabIndex = 337
        Me.Label1.Text = "Riferimento   (documento / numero / data)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Riferimento
        '
        Me.Riferimento.BackColor = System.Drawing.Color.White
        Me.Riferimento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Riferimento.Location = New System.Drawing.Point(4, 99)
        Me.Riferimento.Name = "Riferimento"
        Me.Riferimento.ReadOnly = True
        Me.Riferimento.Size = New System.Drawing.Size(200, 21)
        Me.Riferimento.TabIndex = 338
        Me.Riferimento.TabStop = False
        '
        'NumeroRiferimento
        '
        Me.NumeroRiferimento.BackColor = System.Drawing.Color.White
        Me.NumeroRiferimento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumeroRiferimento.Location = New System.Drawing.Point(205, 99)
        Me.NumeroRiferimento.Name = "NumeroRiferimento"
        Me.NumeroRiferimento.ReadOnly = True
        Me.NumeroRiferimento.Size = New System.Drawing.Size(120, 21)
        Me.NumeroRiferimento.TabIndex = 339
        Me.NumeroRiferimento.TabStop = False
        Me.NumeroRiferimento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DataRiferimento
        '
        Me.DataRiferimento.BackColor = System.Drawing.Color.White
        Me.DataRiferimento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataRiferimento.Location = New System.Drawing.Point(326, 99)
        Me.DataRiferimento.Name = "DataRiferimento"
        Me.DataRiferimento.ReadOnly = True
        Me.DataRiferimento.Size = New System.Drawing.Size(81, 21)
        Me.DataRiferimento.TabIndex = 340
        Me.DataRiferimento.TabStop = False
        Me.DataRiferimento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Righe
        '
        Me.Righe.AllowUserToAddRows = False
        Me.Righe.AllowUserToDeleteRows = False
        Me.Righe.AllowUserToResizeRows = False
        Me.Righe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Righe.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Righe.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Righe.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.Righe.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Righe.DefaultCellStyle = DataGridViewCellStyle4
        Me.Righe.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Righe.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Righe.Location = New System.Drawing.Point(3, 3)
        Me.Righe.Name = "Righe"
        Me.Righe.RowHeadersVisible = False
        Me.Righe.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Righe.Size = New System.Drawing.Size(761, 180)
        Me.Righe.TabIndex = 0
        Me.Righe.TabStop = False
        '
        'GrigliaAltriDati
        '
        Me.GrigliaAltriDati.AllowUserToAddRows = False
        Me.GrigliaAltriDati.AllowUserToDeleteRows = False
        Me.GrigliaAltriDati.AllowUserToResizeRows = False
        Me.GrigliaAltriDati.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaAltriDati.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GrigliaAltriDati.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GrigliaAltriDati.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.GrigliaAltriDati.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaAltriDati.DefaultCellStyle = DataGridViewCellStyle6
        Me.GrigliaAltriDati.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaAltriDati.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GrigliaAltriDati.Location = New System.Drawing.Point(3, 186)
        Me.GrigliaAltriDati.Name = "GrigliaAltriDati"
        Me.GrigliaAltriDati.RowHeadersVisible = False
        Me.GrigliaAltriDati.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaAltriDati.Size = New System.Drawing.Size(761, 97)
        Me.GrigliaAltriDati.TabIndex = 1
        Me.GrigliaAltriDati.TabStop = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.CodicePagamento)
        Me.GroupBox4.Controls.Add(Me.Pagamento)
        Me.GroupBox4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(353, 40)
        Me.GroupBox4.TabIndex = 200
        Me.GroupBox4.TabStop = False
        '
        'CodicePagamento
        '
        Me.CodicePagamento.BackColor = System.Drawing.Color.White
        Me.CodicePagamento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodicePagamento.Location = New System.Drawing.Point(4, 12)
        Me.CodicePagamento.Name = "CodicePagamento"
        Me.CodicePagamento.ReadOnly = True
        Me.CodicePagamento.Size = New System.Drawing.Size(60, 21)
        Me.CodicePagamento.TabIndex = 0
        Me.CodicePagamento.TabStop = False
        '
        'Pagamento
        '
        Me.Pagamento.BackColor = System.Drawing.Color.White
        Me.Pagamento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pagamento.FormattingEnabled = True
        Me.Pagamento.Location = New System.Drawing.Point(65, 11)
        Me.Pagamento.Name = "Pagamento"
        Me.Pagamento.Size = New System.Drawing.Size(284, 23)
        Me.Pagamento.TabIndex = 1
        Me.Pagamento.TabStop = False
        '
        'GroupBoxSpeseIncasso
        '
        Me.GroupBoxSpeseIncasso.Controls.Add(Me.DescrizioneSpeseIncasso)
        Me.GroupBoxSpeseIncasso.Controls.Add(Me.ImportoSpeseIncasso)
        Me.GroupBoxSpeseIncasso.Controls.Add(Me.CodiceIvaSpeseIncasso)
        Me.GroupBoxSpeseIncasso.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxSpeseIncasso.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBoxSpeseIncasso.Location = New System.Drawing.Point(489, 300)
        Me.GroupBoxSpeseIncasso.Name = "GroupBoxSpeseIncasso"
        Me.GroupBoxSpeseIncasso.Size = New System.Drawing.Size(274, 40)
        Me.GroupBoxSpeseIncasso.TabIndex = 205
        Me.GroupBoxSpeseIncasso.TabStop = False
        '
        'DescrizioneSpeseIncasso
        '
        Me.DescrizioneSpeseIncasso.BackColor = System.Drawing.Color.White
        Me.DescrizioneSpeseIncasso.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescrizioneSpeseIncasso.Location = New System.Drawing.Point(4, 12)
        Me.DescrizioneSpeseIncasso.Name = "DescrizioneSpeseIncasso"
        Me.DescrizioneSpeseIncasso.ReadOnly = True
        Me.DescrizioneSpeseIncasso.Size = New System.Drawing.Size(139, 21)
        Me.DescrizioneSpeseIncasso.TabIndex = 0
        Me.DescrizioneSpeseIncasso.TabStop = False
        '
        'ImportoSpeseIncasso
        '
        Me.ImportoSpeseIncasso.BackColor = System.Drawing.Color.White
        Me.ImportoSpeseIncasso.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImportoSpeseIncasso.Location = New System.Drawing.Point(144, 12)
        Me.ImportoSpeseIncasso.Name = "ImportoSpeseIncasso"
        Me.ImportoSpeseIncasso.ReadOnly = True
        Me.ImportoSpeseIncasso.Size = New System.Drawing.Size(70, 21)
        Me.ImportoSpeseIncasso.TabIndex = 1
        Me.ImportoSpeseIncasso.TabStop = False
        Me.ImportoSpeseIncasso.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CodiceIvaSpeseIncasso
        '
        Me.CodiceIvaSpeseIncasso.BackColor = System.Drawing.Color.White
        Me.CodiceIvaSpeseIncasso.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceIvaSpeseIncasso.FormattingEnabled = True
        Me.CodiceIvaSpeseIncasso.Location = New System.Drawing.Point(215, 11)
        Me.CodiceIvaSpeseIncasso.Name = "CodiceIvaSpeseIncasso"
        Me.CodiceIvaSpeseIncasso.Size = New System.Drawing.Size(55, 23)
        Me.CodiceIvaSpeseIncasso.TabIndex = 2
        Me.CodiceIvaSpeseIncasso.TabStop = False
        '
        'GroupBox30
        '
        Me.GroupBox30.Controls.Add(Me.RiBaPagamentoManuale)
        Me.GroupBox30.Controls.Add(Me.BonificoPagamentoManuale)
        Me.GroupBox30.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox30.Location = New System.Drawing.Point(3, 232)
        Me.GroupBox30.Name = "GroupBox30"
        Me.GroupBox30.Size = New System.Drawing.Size(189, 63)
        Me.GroupBox30.TabIndex = 209
        Me.GroupBox30.TabStop = False
        '
        'RiBaPagamentoManuale
        '
        Me.RiBaPagamentoManuale.AutoSize = True
        Me.RiBaPagamentoManuale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RiBaPagamentoManuale.ForeColor = System.Drawing.Color.DimGray
        Me.RiBaPagamentoManuale.Location = New System.Drawing.Point(7, 15)
        Me.RiBaPagamentoManuale.Name = "RiBaPagamentoManuale"
        Me.RiBaPagamentoManuale.Size = New System.Drawing.Size(48, 19)
        Me.RiBaPagamentoManuale.TabIndex = 0
        Me.RiBaPagamentoManuale.TabStop = False
        Me.RiBaPagamentoManuale.Text = "RiBa"
        Me.RiBaPagamentoManuale.UseVisualStyleBackColor = True
        '
        'BonificoPagamentoManuale
        '
        Me.BonificoPagamentoManuale.AutoSize = True
        Me.BonificoPagamentoManuale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BonificoPagamentoManuale.ForeColor = System.Drawing.Color.DimGray
        Me.BonificoPagamentoManuale.Location = New System.Drawing.Point(7, 38)
        Me.BonificoPagamentoManuale.Name = "BonificoPagamentoManuale"
        Me.BonificoPagamentoManuale.Size = New System.Drawing.Size(71, 19)
        Me.BonificoPagamentoManuale.TabIndex = 1
        Me.BonificoPagamentoManuale.TabStop = False
        Me.BonificoPagamentoManuale.Text = "Bonifico"
        Me.BonificoPagamentoManuale.UseVisualStyleBackColor = True
        '
        'PanelInserimentoManualeScadenze
        '
        Me.PanelInserimentoManualeScadenze.BackColor = System.Drawing.Color.White
        Me.PanelInserimentoManualeScadenze.Controls.Add(Me.ScadenzeAutomatiche)
        Me.PanelInserimentoManualeScadenze.Controls.Add(Me.ScadenzeManuali)
        Me.PanelInserimentoManualeScadenze.Controls.Add(Me.GrigliaScadenze)
        Me.PanelInserimentoManualeScadenze.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelInserimentoManualeScadenze.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PanelInserimentoManualeScadenze.Location = New System.Drawing.Point(3, 45)
        Me.PanelInserimentoManualeScadenze.Name = "PanelInserimentoManualeScadenze"
        Me.PanelInserimentoManualeScadenze.Size = New System.Drawing.Size(353, 183)
        Me.PanelInserimentoManualeScadenze.TabIndex = 206
        Me.PanelInserimentoManualeScadenze.TabStop = False
        '
        'ScadenzeAutomatiche
        '
        Me.ScadenzeAutomatiche.AutoSize = True
        Me.ScadenzeAutomatiche.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScadenzeAutomatiche.ForeColor = System.Drawing.Color.DimGray
        Me.ScadenzeAutomatiche.Location = New System.Drawing.Point(7, 13)
        Me.ScadenzeAutomatiche.Name = "ScadenzeAutomatiche"
        Me.ScadenzeAutomatiche.Size = New System.Drawing.Size(98, 19)
        Me.ScadenzeAutomatiche.TabIndex = 181
        Me.ScadenzeAutomatiche.TabStop = True
        Me.ScadenzeAutomatiche.Text = "Automatiche"
        Me.ScadenzeAutomatiche.UseVisualStyleBackColor = True
        '
        'ScadenzeManuali
        '
        Me.ScadenzeManuali.AutoSize = True
        Me.ScadenzeManuali.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScadenzeManuali.ForeColor = System.Drawing.Color.DimGray
        Me.ScadenzeManuali.Location = New System.Drawing.Point(122, 13)
        Me.ScadenzeManuali.Name = "ScadenzeManuali"
        Me.ScadenzeManuali.Size = New System.Drawing.Size(70, 19)
        Me.ScadenzeManuali.TabIndex = 182
        Me.ScadenzeManuali.Text = "Manuali"
        Me.ScadenzeManuali.UseVisualStyleBackColor = True
        '
        'GrigliaScadenze
        '
        Me.GrigliaScadenze.AllowUserToAddRows = False
        Me.GrigliaScadenze.AllowUserToDeleteRows = False
        Me.GrigliaScadenze.AllowUserToResizeColumns = False
        Me.GrigliaScadenze.AllowUserToResizeRows = False
        Me.GrigliaScadenze.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaScadenze.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GrigliaScadenze.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GrigliaScadenze.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.GrigliaScadenze.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaScadenze.DefaultCellStyle = DataGridViewCellStyle8
        Me.GrigliaScadenze.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaScadenze.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GrigliaScadenze.Location = New System.Drawing.Point(3, 36)
        Me.GrigliaScadenze.Name = "GrigliaScadenze"
        Me.GrigliaScadenze.RowHeadersVisible = False
        Me.GrigliaScadenze.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GrigliaScadenze.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.GrigliaScadenze.Size = New System.Drawing.Size(347, 143)
        Me.GrigliaScadenze.TabIndex = 178
        Me.GrigliaScadenze.TabStop = False
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.LabelNettoDaPagare)
        Me.GroupBox13.Controls.Add(Me.PercentualeScontoNettoDaPagare)
        Me.GroupBox13.Controls.Add(Me.Label41)
        Me.GroupBox13.Controls.Add(Me.AbilitaScontoNettoDaPagare)
        Me.GroupBox13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox13.Location = New System.Drawing.Point(196, 232)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(189, 63)
        Me.GroupBox13.TabIndex = 210
        Me.GroupBox13.TabStop = False
        '
        'LabelNettoDaPagare
        '
        Me.LabelNettoDaPagare.AutoSize = True
        Me.LabelNettoDaPagare.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNettoDaPagare.ForeColor = System.Drawing.Color.DimGray
        Me.LabelNettoDaPagare.Location = New System.Drawing.Point(86, 38)
        Me.LabelNettoDaPagare.Name = "LabelNettoDaPagare"
        Me.LabelNettoDaPagare.Size = New System.Drawing.Size(41, 15)
        Me.LabelNettoDaPagare.TabIndex = 250
        Me.LabelNettoDaPagare.Text = "0,00 €"
        '
        'PercentualeScontoNettoDaPagare
        '
        Me.PercentualeScontoNettoDaPagare.BackColor = System.Drawing.Color.White
        Me.PercentualeScontoNettoDaPagare.Enabled = False
        Me.PercentualeScontoNettoDaPagare.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PercentualeScontoNettoDaPagare.Location = New System.Drawing.Point(7, 35)
        Me.PercentualeScontoNettoDaPagare.MaxLength = 4
        Me.PercentualeScontoNettoDaPagare.Name = "PercentualeScontoNettoDaPagare"
        Me.PercentualeScontoNettoDaPagare.Size = New System.Drawing.Size(38, 21)
        Me.PercentualeScontoNettoDaPagare.TabIndex = 248
        Me.PercentualeScontoNettoDaPagare.TabStop = False
        Me.PercentualeScontoNettoDaPagare.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label41.Location = New System.Drawing.Point(47, 38)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(38, 15)
        Me.Label41.TabIndex = 249
        Me.Label41.Text = "%  su"
        '
        'AbilitaScontoNettoDaPagare
        '
        Me.AbilitaScontoNettoDaPagare.AutoSize = True
        Me.AbilitaScontoNettoDaPagare.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AbilitaScontoNettoDaPagare.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AbilitaScontoNettoDaPagare.ForeColor = System.Drawing.Color.DimGray
        Me.AbilitaScontoNettoDaPagare.Location = New System.Drawing.Point(7, 14)
        Me.AbilitaScontoNettoDaPagare.Name = "AbilitaScontoNettoDaPagare"
        Me.AbilitaScontoNettoDaPagare.Size = New System.Drawing.Size(181, 19)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()

    End Sub

End Class
