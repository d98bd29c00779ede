Partial Class F_Configurazioni
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_Configurazioni))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabGenerale = New System.Windows.Forms.TabPage()
        Me.TabControl3 = New System.Windows.Forms.TabControl()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.CopriImmagine = New System.Windows.Forms.PictureBox()
        Me.SelezionaImmagineFinePagina = New System.Windows.Forms.Button()
        Me.PercorsoImmagineFinePagina = New System.Windows.Forms.TextBox()
        Me.CancellaImmagineFinePagina = New System.Windows.Forms.Button()
        Me.ImmagineFinePaginaDocumenti = New System.Windows.Forms.PictureBox()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.CopriImmagineA5 = New System.Windows.Forms.PictureBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.SelezionaImmagineFinePaginaA5 = New System.Windows.Forms.Button()
        Me.PercorsoImmagineFinePaginaA5 = New System.Windows.Forms.TextBox()
        Me.CancellaImmagineFinePaginaA5 = New System.Windows.Forms.Button()
        Me.ImmagineFinePaginaDocumentiA5 = New System.Windows.Forms.PictureBox()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.VisualizzaIntestazioneInStampa = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.GroupBox22 = New System.Windows.Forms.GroupBox()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.VisualizzaLogoInDocumenti = New System.Windows.Forms.CheckBox()
        Me.VisualizzaLogoInStampa = New System.Windows.Forms.CheckBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.PercorsoImmagine = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.CancellaImmagine = New System.Windows.Forms.Button()
        Me.SelezionaImmagine = New System.Windows.Forms.Button()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.ColoreLinea = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.RagioneSociale = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.ColoreRagioneSociale = New System.Windows.Forms.Button()
        Me.RagioneSocialeGrassetto = New System.Windows.Forms.CheckBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.FontRagioneSociale = New System.Windows.Forms.ComboBox()
        Me.DimensioneCarattereRagioneSocialeInStampa = New System.Windows.Forms.ComboBox()
        Me.RagioneSocialeInCorsivo = New System.Windows.Forms.CheckBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.CodiceUfficio = New System.Windows.Forms.TextBox()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.PEC = New System.Windows.Forms.TextBox()
        Me.IT = New System.Windows.Forms.CheckBox()
        Me.Indirizzo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Comune = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Cap = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Provincia = New System.Windows.Forms.TextBox()
        Me.Nazione = New System.Windows.Forms.TextBox()
        Me.PIva = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Riga3 = New System.Windows.Forms.TextBox()
        Me.CodiceFiscale = New System.Windows.Forms.TextBox()
        Me.Riga2 = New System.Windows.Forms.TextBox()
        Me.Riga1 = New System.Windows.Forms.TextBox()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.ColoreRighe = New System.Windows.Forms.Button()
        Me.RigheGrassetto = New System.Windows.Forms.CheckBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.FontRighe = New System.Windows.Forms.ComboBox()
        Me.DimensioneCarattereRigheInStampa = New System.Windows.Forms.ComboBox()
        Me.RigheInCorsivo = New System.Windows.Forms.CheckBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.GroupBox45 = New System.Windows.Forms.GroupBox()
        Me.LogoFull = New System.Windows.Forms.RadioButton()
        Me.LogoStandard = New System.Windows.Forms.RadioButton()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.GroupBox23 = New System.Windows.Forms.GroupBox()
        Me.VisualizzaImmagineFinePaginaInDocumenti = New System.Windows.Forms.CheckBox()
        Me.VisualizzaLineaInStampa = New System.Windows.Forms.CheckBox()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.LogoAziendaFull = New System.Windows.Forms.PictureBox()
        Me.LogoAzienda = New System.Windows.Forms.PictureBox()
        Me.LineaIntestazione = New System.Windows.Forms.Panel()
        Me.EsempioRagioneSociale = New System.Windows.Forms.Label()
        Me.EsempioRighe = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.PercorsoImmagineFull = New System.Windows.Forms.TextBox()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.CancellaImmagineFull = New System.Windows.Forms.Button()
        Me.SelezionaImmagineFull = New System.Windows.Forms.Button()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.AbilitaGestioneEnasarco = New System.Windows.Forms.CheckBox()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.DecimaliValuta = New System.Windows.Forms.TextBox()
        Me.DecimaliQtaIngresso = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.DecimaliPrezzoIngresso = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.DecimaliQta = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.DecimaliPrezzo = New System.Windows.Forms.TextBox()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.PercentualeCalcoloRitenutaProposta = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.RitenutaAccontoProposta = New System.Windows.Forms.TextBox()
        Me.GroupBox31 = New System.Windows.Forms.GroupBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.IvaPerCassa = New System.Windows.Forms.CheckBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.ImportoMinimoLiquidazioneIva = New System.Windows.Forms.TextBox()
        Me.GroupBox41 = New System.Windows.Forms.GroupBox()
        Me.PasswordFE = New System.Windows.Forms.TextBox()
        Me.CodiceClienteFE = New System.Windows.Forms.TextBox()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.GroupBox25 = New System.Windows.Forms.GroupBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.FormatoNumerazioneDocumenti = New System.Windows.Forms.ComboBox()
        Me.GroupBox33 = New System.Windows.Forms.GroupBox()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.GroupBox36 = New System.Windows.Forms.GroupBox()
        Me.CodiceRigaRivalsaINPS = New System.Windows.Forms.TextBox()
        Me.PercentualeRivalsaINPS = New System.Windows.Forms.TextBox()
        Me.TipoCassaINPSFatturaPA = New System.Windows.Forms.ComboBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.GroupBox32 = New System.Windows.Forms.GroupBox()
        Me.CodiceRigaContributoCassaPrevidenziale = New System.Windows.Forms.TextBox()
        Me.PercentualeContributoCassaPrevidenziale = New System.Windows.Forms.TextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.TipoCassaFatturaPA = New System.Windows.Forms.ComboBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.GroupBox37 = New System.Windows.Forms.GroupBox()
        Me.AbilitaMacro = New System.Windows.Forms.CheckBox()
        Me.GroupBoxMacro = New System.Windows.Forms.GroupBox()
        Me.ApplicaRitenutaATutteLeRigheMacro = New System.Windows.Forms.CheckBox()
        Me.AbilitaRitenutaMacroINPS = New System.Windows.Forms.CheckBox()
        Me.AbilitaRitenutaCassaMacro = New System.Windows.Forms.CheckBox()
        Me.InserisciINPSMacro = New System.Windows.Forms.CheckBox()
        Me.InserisciCassaMacro = New System.Windows.Forms.CheckBox()
        Me.GroupBoxEnasarco = New System.Windows.Forms.GroupBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.IndiceEnasarco = New System.Windows.Forms.TextBox()
        Me.ResetCampiEnasarco = New System.Windows.Forms.Button()
        Me.InserisciEnasarco = New System.Windows.Forms.Button()
        Me.GrigliaEnasarco = New System.Windows.Forms.DataGridView()
        Me.AnnoEnasarco = New System.Windows.Forms.TextBox()
        Me.MassimaleEnasarco = New System.Windows.Forms.TextBox()
        Me.PercentualeCalcoloEnasarcoProposto = New System.Windows.Forms.TextBox()
        Me.EnasarcoProposto = New System.Windows.Forms.TextBox()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox27 = New System.Windows.Forms.GroupBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.ImmagineImponibileAcquisto = New System.Windows.Forms.PictureBox()
        Me.ImmagineIvatoAcquisto = New System.Windows.Forms.PictureBox()
        Me.PredefinitoAcquisto = New System.Windows.Forms.RadioButton()
        Me.PredefinitoAcquistoIvato = New System.Windows.Forms.RadioButton()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.ImmagineImponibileVendita1 = New System.Windows.Forms.PictureBox()
        Me.ImmagineIvatoVendita1 = New System.Windows.Forms.PictureBox()
        Me.PredefinitoVendita1 = New System.Windows.Forms.RadioButton()
        Me.PredefinitoVendita1Ivato = New System.Windows.Forms.RadioButton()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.ImmagineImponibileVendita2 = New System.Windows.Forms.PictureBox()
        Me.ImmagineIvatoVendita2 = New System.Windows.Forms.PictureBox()
        Me.PredefinitoVendita2 = New System.Windows.Forms.RadioButton()
        Me.PredefinitoVendita2Ivato = New System.Windows.Forms.RadioButton()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.ImmagineImponibileVendita3 = New System.Windows.Forms.PictureBox()
        Me.ImmagineIvatoVendita3 = New System.Windows.Forms.PictureBox()
        Me.PredefinitoVendita3 = New System.Windows.Forms.RadioButton()
        Me.PredefinitoVendita3Ivato = New System.Windows.Forms.RadioButton()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.ImmagineImponibileVendita4 = New System.Windows.Forms.PictureBox()
        Me.ImmagineIvatoVendita4 = New System.Windows.Forms.PictureBox()
        Me.PredefinitoVendita4 = New System.Windows.Forms.RadioButton()
        Me.PredefinitoVendita4Ivato = New System.Windows.Forms.RadioButton()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.ImmagineImponibileVendita5 = New System.Windows.Forms.PictureBox()
        Me.ImmagineIvatoVendita5 = New System.Windows.Forms.PictureBox()
        Me.PredefinitoVendita5 = New System.Windows.Forms.RadioButton()
        Me.PredefinitoVendita5Ivato = New System.Windows.Forms.RadioButton()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.GroupBox26 = New System.Windows.Forms.GroupBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.NomeCodiceIdentificativoArticoloIMEI = New System.Windows.Forms.RadioButton()
        Me.NomeCodiceIdentificativoArticoloMatricola = New System.Windows.Forms.RadioButton()
        Me.NomeCodiceIdentificativoArticoloSeriale = New System.Windows.Forms.RadioButton()
        Me.GroupBox40 = New System.Windows.Forms.GroupBox()
        Me.AggiornaAutomaticamentePrezziArticoliComposti = New System.Windows.Forms.CheckBox()
        Me.GroupBoxImpegnato = New System.Windows.Forms.GroupBox()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.AbilitaGestioneImpegnato = New System.Windows.Forms.CheckBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.GroupBox29 = New System.Windows.Forms.GroupBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.SezioneTotaliInMinuscolo = New System.Windows.Forms.CheckBox()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.GroupBox35 = New System.Windows.Forms.GroupBox()
        Me.DimensioneCarattereOggettoModelloSemplificato = New System.Windows.Forms.ComboBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.DimensioneCarattereDescrizioneModelloSemplificato = New System.Windows.Forms.ComboBox()
        Me.GroupBox34 = New System.Windows.Forms.GroupBox()
        Me.DimensioneCarattereRigheDocumento = New System.Windows.Forms.ComboBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.GroupBox28 = New System.Windows.Forms.GroupBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.NumeroCopieStampaDocumento = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.StampantePredefinita = New System.Windows.Forms.ComboBox()
        Me.GroupBox44 = New System.Windows.Forms.GroupBox()
        Me.PercorsoAlternativoClientDiPosta = New System.Windows.Forms.TextBox()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.ClientDiPostaPredefinito = New System.Windows.Forms.ComboBox()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.TestoPredefinitoEmail = New System.Windows.Forms.TextBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.GroupBox43 = New System.Windows.Forms.GroupBox()
        Me.MetodoDiCompressioneFile = New System.Windows.Forms.ComboBox()
        Me.GroupBox42 = New System.Windows.Forms.GroupBox()
        Me.PasswordComando = New System.Windows.Forms.TextBox()
        Me.EseguiComando = New System.Windows.Forms.Button()
        Me.ComandoDaEseguire = New System.Windows.Forms.TextBox()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.TabPageGestioneAssistenza = New System.Windows.Forms.TabPage()
        Me.GroupBox50 = New System.Windows.Forms.GroupBox()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.EmailAziendaleRicevuteInterventi = New System.Windows.Forms.TextBox()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.ClausoleInterventi = New System.Windows.Forms.TextBox()
        Me.GroupBox46 = New System.Windows.Forms.GroupBox()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.ClausoleRiparazioni = New System.Windows.Forms.TextBox()
        Me.GroupBoxComunicazioni = New System.Windows.Forms.GroupBox()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.InviaMailAClienteRiparazioni = New System.Windows.Forms.CheckBox()
        Me.PubblicaStatoRiparazione = New System.Windows.Forms.CheckBox()
        Me.TabUtenti = New System.Windows.Forms.TabPage()
        Me.GroupBox24 = New System.Windows.Forms.GroupBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.SuggerimentoRecuperoPassword = New System.Windows.Forms.TextBox()
        Me.InformazioniRecuperoPassword = New System.Windows.Forms.PictureBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.RispostaRecuperoPassword = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.DomandaRecuperoPassword = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.ImmagineAmministratore = New System.Windows.Forms.PictureBox()
        Me.ShapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.RectangleShape3 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.PercorsoImmagineAmministratore = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ConfermaPasswordProgramma = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.PasswordProgramma = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.NomeUtenteAmministratore = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.txtpercoloregiallo = New System.Windows.Forms.TextBox()
        Me.PulsantePerImmagine = New System.Windows.Forms.Button()
        Me.IndiceSelezioneUtente = New System.Windows.Forms.TextBox()
        Me.GrigliaUtenti = New System.Windows.Forms.DataGridView()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.ImmagineUtente = New System.Windows.Forms.PictureBox()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.RectangleShape2 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.PermessiInterventi = New System.Windows.Forms.CheckBox()
        Me.PermessiCalendarioAppuntamenti = New System.Windows.Forms.CheckBox()
        Me.PermessiSollecitiPagamenti = New System.Windows.Forms.CheckBox()
        Me.PermessiRitenuteDAcconto = New System.Windows.Forms.CheckBox()
        Me.PermessiConsultazioneCommesse = New System.Windows.Forms.CheckBox()
        Me.PermessiStampaEtichette = New System.Windows.Forms.CheckBox()
        Me.PermessiGestioneAutomezziAziendali = New System.Windows.Forms.CheckBox()
        Me.PermessiDiarioPresenze = New System.Windows.Forms.CheckBox()
        Me.PermessiAnalisi = New System.Windows.Forms.CheckBox()
        Me.PermessiElencoClientiFornitori = New System.Windows.Forms.CheckBox()
        Me.PermessiPrimaNota = New System.Windows.Forms.CheckBox()
        Me.PermessiStampaMultiplaDocumenti = New System.Windows.Forms.CheckBox()
        Me.PermessiBanco = New System.Windows.Forms.CheckBox()
        Me.PermessiRaggruppamentoDocumenti = New System.Windows.Forms.CheckBox()
        Me.PermessiProvvigioniAgenti = New System.Windows.Forms.CheckBox()
        Me.PermessiRiba = New System.Windows.Forms.CheckBox()
        Me.PermessiRegistroELiquidazioneIva = New System.Windows.Forms.CheckBox()
        Me.PermessiDocumentiRicercaAvanzata = New System.Windows.Forms.CheckBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.PermessiUtility = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.PermessiTabelle = New System.Windows.Forms.CheckBox()
        Me.PermessiMagazzino = New System.Windows.Forms.CheckBox()
        Me.PermessiStatistiche = New System.Windows.Forms.CheckBox()
        Me.PermessiAnagraficheRicercaAvanzata = New System.Windows.Forms.CheckBox()
        Me.PermessiAnagrafiche = New System.Windows.Forms.CheckBox()
        Me.PermessiScadenzario = New System.Windows.Forms.CheckBox()
        Me.PermessiDocumenti = New System.Windows.Forms.CheckBox()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.PercorsoImmagineUtente = New System.Windows.Forms.TextBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.Attivo = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CancellaUtente = New System.Windows.Forms.Button()
        Me.InserisciUtente = New System.Windows.Forms.Button()
        Me.NuovoUtente = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ConfermaPasswordUtente = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.NomeUtente = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.PasswordUtente = New System.Windows.Forms.TextBox()
        Me.TabUtentiMobili = New System.Windows.Forms.TabPage()
        Me.GroupBox47 = New System.Windows.Forms.GroupBox()
        Me.AmministratoreCloud = New System.Windows.Forms.CheckBox()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.GroupBox51 = New System.Windows.Forms.GroupBox()
        Me.PermessiCloudDocumenti = New System.Windows.Forms.CheckBox()
        Me.PermessiCloudDocumentiSoloConsultazione = New System.Windows.Forms.CheckBox()
        Me.PermessiCloudFatturazioneElettronica = New System.Windows.Forms.CheckBox()
        Me.PermessiCloudArticoli = New System.Windows.Forms.CheckBox()
        Me.PermessiCloudAnagrafiche = New System.Windows.Forms.CheckBox()
        Me.GroupBox48 = New System.Windows.Forms.GroupBox()
        Me.PermessiCloudScadenzario = New System.Windows.Forms.CheckBox()
        Me.PermessiCloudScadenzarioSoloConsultazione = New System.Windows.Forms.CheckBox()
        Me.GroupBox49 = New System.Windows.Forms.GroupBox()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.PermessiCloudInterventiTipoVisualizzazioneCalendario = New System.Windows.Forms.ComboBox()
        Me.ConfiguraIncaricati = New System.Windows.Forms.Button()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.PermessiCloudInterventiIncaricato = New System.Windows.Forms.ComboBox()
        Me.PermessiCloudInterventi = New System.Windows.Forms.CheckBox()
        Me.PermessiCloudInterventiSoloConsultazione = New System.Windows.Forms.CheckBox()
        Me.GroupBox30 = New System.Windows.Forms.GroupBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.InserisciUtenteDispositiviMobili = New System.Windows.Forms.Button()
        Me.IndiceUtenteDispositiviMobili = New System.Windows.Forms.TextBox()
        Me.Utente = New System.Windows.Forms.TextBox()
        Me.UtenteAttivo = New System.Windows.Forms.CheckBox()
        Me.Password = New System.Windows.Forms.TextBox()
        Me.Griglia = New System.Windows.Forms.DataGridView()
        Me.GroupBox52 = New System.Windows.Forms.GroupBox()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.CodiceMagazzino = New System.Windows.Forms.ComboBox()
        Me.Magazzino = New System.Windows.Forms.ComboBox()
        Me.ImpostaParametriDefault = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.TimerTabUtenti = New System.Windows.Forms.Timer(Me.components)
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.ImmagineNoPredefinito = New System.Windows.Forms.PictureBox()
        Me.ImmaginePredefinito = New System.Windows.Forms.PictureBox()
        Me.TimerTabUtentiDispositiviMobili = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.Chiudi = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalvaConfigurazione = New System.Windows.Forms.ToolStripMenuItem()
        Me.LabelMenuTitolo = New System.Windows.Forms.Label()
        Me.ProgressBarMenu = New System.Windows.Forms.ProgressBar()
        Me.LanvaNix_Hub1 = New BelneNix.com.welretec.LanvaNix_Hub()
        Me.TabControl1.SuspendLayout()
        Me.TabGenerale.SuspendLayout()
        Me.TabControl3.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        CType(Me.CopriImmagine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmagineFinePaginaDocumenti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage7.SuspendLayout()
        CType(Me.CopriImmagineA5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmagineFinePaginaDocumentiA5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox21.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox45.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        CType(Me.LogoAziendaFull, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LogoAzienda, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox13.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox31.SuspendLayout()
        Me.GroupBox41.SuspendLayout()
        Me.GroupBox25.SuspendLayout()
        Me.GroupBox33.SuspendLayout()
        Me.GroupBox36.SuspendLayout()
        Me.GroupBox32.SuspendLayout()
        Me.GroupBox37.SuspendLayout()
        Me.GroupBoxMacro.SuspendLayout()
        Me.GroupBoxEnasarco.SuspendLayout()
        CType(Me.GrigliaEnasarco, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox27.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.ImmagineImponibileAcquisto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmagineIvatoAcquisto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        CType(Me.ImmagineImponibileVendita1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmagineIvatoVendita1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        CType(Me.ImmagineImponibileVendita2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmagineIvatoVendita2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel9.SuspendLayout()
        CType(Me.ImmagineImponibileVendita3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmagineIvatoVendita3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel10.SuspendLayout()
        CType(Me.ImmagineImponibileVendita4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmagineIvatoVendita4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel11.SuspendLayout()
        CType(Me.ImmagineImponibileVendita5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmagineIvatoVendita5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox26.SuspendLayout()
        Me.GroupBox40.SuspendLayout()
        Me.GroupBoxImpegnato.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox29.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox35.SuspendLayout()
        Me.GroupBox34.SuspendLayout()
        Me.GroupBox28.SuspendLayout()
        Me.GroupBox44.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox43.SuspendLayout()
        Me.GroupBox42.SuspendLayout()
        Me.TabPageGestioneAssistenza.SuspendLayout()
        Me.GroupBox50.SuspendLayout()
        Me.GroupBox46.SuspendLayout()
        Me.GroupBoxComunicazioni.SuspendLayout()
        Me.TabUtenti.SuspendLayout()
        Me.GroupBox24.SuspendLayout()
        CType(Me.InformazioniRecuperoPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        CType(Me.ImmagineAmministratore, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        CType(Me.GrigliaUtenti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        CType(Me.ImmagineUtente, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.TabUtentiMobili.SuspendLayout()
        Me.GroupBox47.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox51.SuspendLayout()
        Me.GroupBox48.SuspendLayout()
        Me.GroupBox49.SuspendLayout()
        Me.GroupBox30.SuspendLayout()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox52.SuspendLayout()
        CType(Me.ImmagineNoPredefinito, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmaginePredefinito, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        'TabControl1
        Me.TabControl1.Controls.Add(Me.TabGenerale)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabUtenti)
        Me.TabControl1.Controls.Add(Me.TabUtentiMobili)
        Me.TabControl1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(4, 60)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(992, 633)
        Me.TabControl1.TabIndex = 2
        Me.TabControl1.TabStop = False
        'TabGenerale
        Me.TabGenerale.Controls.Add(Me.TabControl3)
        Me.TabGenerale.Controls.Add(Me.GroupBox21)
        Me.TabGenerale.Controls.Add(Me.GroupBox22)
        Me.TabGenerale.Controls.Add(Me.GroupBox7)
        Me.TabGenerale.Controls.Add(Me.GroupBox2)
        Me.TabGenerale.Controls.Add(Me.GroupBox45)
        Me.TabGenerale.Controls.Add(Me.GroupBox23)
        Me.TabGenerale.Controls.Add(Me.GroupBox20)
        Me.TabGenerale.Controls.Add(Me.GroupBox13)
        Me.TabGenerale.Location = New System.Drawing.Point(4, 24)
        Me.TabGenerale.Name = "TabGenerale"
        Me.TabGenerale.Padding = New System.Windows.Forms.Padding(3)
        Me.TabGenerale.Size = New System.Drawing.Size(984, 605)
        Me.TabGenerale.TabIndex = 0
        Me.TabGenerale.Text = "Generale"
        Me.TabGenerale.UseVisualStyleBackColor = True
        'TabControl3
        Me.TabControl3.Controls.Add(Me.TabPage6)
        Me.TabControl3.Controls.Add(Me.TabPage7)
        Me.TabControl3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl3.Location = New System.Drawing.Point(442, 143)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(536, 157)
        Me.TabControl3.TabIndex = 255
        'TabPage6
        Me.TabPage6.Controls.Add(Me.Label41)
        Me.TabPage6.Controls.Add(Me.CopriImmagine)
        Me.TabPage6.Controls.Add(Me.SelezionaImmagineFinePagina)
        Me.TabPage6.Controls.Add(Me.PercorsoImmagineFinePagina)
        Me.TabPage6.Controls.Add(Me.CancellaImmagineFinePagina)
        Me.TabPage6.Controls.Add(Me.ImmagineFinePaginaDocumenti)
        Me.TabPage6.Location = New System.Drawing.Point(4, 24)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(528, 129)
        Me.TabPage6.TabIndex = 0
        Me.TabPage6.Text = "  Immagine documenti fine pagine A4  "
        Me.TabPage6.UseVisualStyleBackColor = True
        'Label41
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.Gray
        Me.Label41.Location = New System.Drawing.Point(5, 112)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(245, 14)
        Me.Label41.TabIndex = 14
        Me.Label41.Text = "Risoluzione consigliata immagine 1850 x 200 pixel"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'CopriImmagine
        Me.CopriImmagine.BackColor = System.Drawing.Color.White
        Me.CopriImmagine.Image = CType(resources.GetObject("CopriImmagine.Image"), System.Drawing.Image)
        Me.CopriImmagine.InitialImage = CType(resources.GetObject("CopriImmagine.InitialImage"), System.Drawing.Image)
        Me.CopriImmagine.Location = New System.Drawing.Point(8, 8)
        Me.CopriImmagine.Name = "CopriImmagine"
        Me.CopriImmagine.Size = New System.Drawing.Size(513, 55)
        Me.CopriImmagine.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.CopriImmagine.TabIndex = 255
        Me.CopriImmagine.TabStop = False
        'SelezionaImmagineFinePagina
        Me.SelezionaImmagineFinePagina.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelezionaImmagineFinePagina.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelezionaImmagineFinePagina.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SelezionaImmagineFinePagina.Image = CType(resources.GetObject("SelezionaImmagineFinePagina.Image"), System.Drawing.Image)
        Me.SelezionaImmagineFinePagina.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SelezionaImmagineFinePagina.Location = New System.Drawing.Point(7, 70)
        Me.SelezionaImmagineFinePagina.Name = "SelezionaImmagineFinePagina"
        Me.SelezionaImmagineFinePagina.Size = New System.Drawing.Size(286, 39)
        Me.SelezionaImmagineFinePagina.TabIndex = 0
        Me.SelezionaImmagineFinePagina.TabStop = False
        Me.SelezionaImmagineFinePagina.Text = "Seleziona Immagine"
        Me.SelezionaImmagineFinePagina.UseVisualStyleBackColor = True
        'PercorsoImmagineFinePagina
        Me.PercorsoImmagineFinePagina.Location = New System.Drawing.Point(45, 14)
        Me.PercorsoImmagineFinePagina.Name = "PercorsoImmagineFinePagina"
        Me.PercorsoImmagineFinePagina.Size = New System.Drawing.Size(100, 21)
        Me.PercorsoImmagineFinePagina.TabIndex = 8
        Me.PercorsoImmagineFinePagina.Visible = False
        'CancellaImmagineFinePagina
        Me.CancellaImmagineFinePagina.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CancellaImmagineFinePagina.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancellaImmagineFinePagina.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CancellaImmagineFinePagina.Image = CType(resources.GetObject("CancellaImmagineFinePagina.Image"), System.Drawing.Image)
        Me.CancellaImmagineFinePagina.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CancellaImmagineFinePagina.Location = New System.Drawing.Point(293, 70)
        Me.CancellaImmagineFinePagina.Name = "CancellaImmagineFinePagina"
        Me.CancellaImmagineFinePagina.Size = New System.Drawing.Size(229, 39)
        Me.CancellaImmagineFinePagina.TabIndex = 1
        Me.CancellaImmagineFinePagina.TabStop = False
        Me.CancellaImmagineFinePagina.Text = "Cancella Immagine"
        Me.CancellaImmagineFinePagina.UseVisualStyleBackColor = True
        'ImmagineFinePaginaDocumenti
        Me.ImmagineFinePaginaDocumenti.BackColor = System.Drawing.Color.White
        Me.ImmagineFinePaginaDocumenti.InitialImage = Nothing
        Me.ImmagineFinePaginaDocumenti.Location = New System.Drawing.Point(8, 8)
        Me.ImmagineFinePaginaDocumenti.Name = "ImmagineFinePaginaDocumenti"
        Me.ImmagineFinePaginaDocumenti.Size = New System.Drawing.Size(513, 55)
        Me.ImmagineFinePaginaDocumenti.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImmagineFinePaginaDocumenti.TabIndex = 2
        Me.ImmagineFinePaginaDocumenti.TabStop = False
        'TabPage7
        Me.TabPage7.Controls.Add(Me.CopriImmagineA5)
        Me.TabPage7.Controls.Add(Me.Label44)
        Me.TabPage7.Controls.Add(Me.SelezionaImmagineFinePaginaA5)
        Me.TabPage7.Controls.Add(Me.PercorsoImmagineFinePaginaA5)
        Me.TabPage7.Controls.Add(Me.CancellaImmagineFinePaginaA5)
        Me.TabPage7.Controls.Add(Me.ImmagineFinePaginaDocumentiA5)
        Me.TabPage7.Location = New System.Drawing.Point(4, 24)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(528, 129)
        Me.TabPage7.TabIndex = 1
        Me.TabPage7.Text = "  Immagine documenti fine pagine A5  "
        Me.TabPage7.UseVisualStyleBackColor = True
        'CopriImmagineA5
        Me.CopriImmagineA5.BackColor = System.Drawing.Color.White
        Me.CopriImmagineA5.Image = CType(resources.GetObject("CopriImmagineA5.Image"), System.Drawing.Image)
        Me.CopriImmagineA5.InitialImage = CType(resources.GetObject("CopriImmagineA5.InitialImage"), System.Drawing.Image)
        Me.CopriImmagineA5.Location = New System.Drawing.Point(88, 8)
        Me.CopriImmagineA5.Name = "CopriImmagineA5"
        Me.CopriImmagineA5.Size = New System.Drawing.Size(350, 55)
        Me.CopriImmagineA5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.CopriImmagineA5.TabIndex = 256
        Me.CopriImmagineA5.TabStop = False
        'Label44
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.Gray
        Me.Label44.Location = New System.Drawing.Point(5, 112)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(245, 14)
        Me.Label44.TabIndex = 19
        Me.Label44.Text = "Risoluzione consigliata immagine 1250 x 200 pixel"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'SelezionaImmagineFinePaginaA5
        Me.SelezionaImmagineFinePaginaA5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelezionaImmagineFinePaginaA5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelezionaImmagineFinePaginaA5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SelezionaImmagineFinePaginaA5.Image = CType(resources.GetObject("SelezionaImmagineFinePaginaA5.Image"), System.Drawing.Image)
        Me.SelezionaImmagineFinePaginaA5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SelezionaImmagineFinePaginaA5.Location = New System.Drawing.Point(7, 70)
        Me.SelezionaImmagineFinePaginaA5.Name = "SelezionaImmagineFinePaginaA5"
        Me.SelezionaImmagineFinePaginaA5.Size = New System.Drawing.Size(286, 39)
        Me.SelezionaImmagineFinePaginaA5.TabIndex = 15
        Me.SelezionaImmagineFinePaginaA5.TabStop = False
        Me.SelezionaImmagineFinePaginaA5.Text = "Seleziona Immagine"
        Me.SelezionaImmagineFinePaginaA5.UseVisualStyleBackColor = True
        'PercorsoImmagineFinePaginaA5
        Me.PercorsoImmagineFinePaginaA5.Location = New System.Drawing.Point(45, 14)
        Me.PercorsoImmagineFinePaginaA5.Name = "PercorsoImmagineFinePaginaA5"
        Me.PercorsoImmagineFinePaginaA5.Size = New System.Drawing.Size(100, 21)
        Me.PercorsoImmagineFinePaginaA5.TabIndex = 18
        Me.PercorsoImmagineFinePaginaA5.Visible = False
        'CancellaImmagineFinePaginaA5
        Me.CancellaImmagineFinePaginaA5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CancellaImmagineFinePaginaA5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancellaImmagineFinePaginaA5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CancellaImmagineFinePaginaA5.Image = CType(resources.GetObject("CancellaImmagineFinePaginaA5.Image"), System.Drawing.Image)
        Me.CancellaImmagineFinePaginaA5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CancellaImmagineFinePaginaA5.Location = New System.Drawing.Point(293, 70)
        Me.CancellaImmagineFinePaginaA5.Name = "CancellaImmagineFinePaginaA5"
        Me.CancellaImmagineFinePaginaA5.Size = New System.Drawing.Size(229, 39)
        Me.CancellaImmagineFinePaginaA5.TabIndex = 16
        Me.CancellaImmagineFinePaginaA5.TabStop = False
        Me.CancellaImmagineFinePaginaA5.Text = "Cancella Immagine"
        Me.CancellaImmagineFinePaginaA5.UseVisualStyleBackColor = True
        'ImmagineFinePaginaDocumentiA5
        Me.ImmagineFinePaginaDocumentiA5.BackColor = System.Drawing.Color.White
        Me.ImmagineFinePaginaDocumentiA5.InitialImage = Nothing
        Me.ImmagineFinePaginaDocumentiA5.Location = New System.Drawing.Point(88, 8)
        Me.ImmagineFinePaginaDocumentiA5.Name = "ImmagineFinePaginaDocumentiA5"
        Me.ImmagineFinePaginaDocumentiA5.Size = New System.Drawing.Size(350, 55)
        Me.ImmagineFinePaginaDocumentiA5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImmagineFinePaginaDocumentiA5.TabIndex = 17
        Me.ImmagineFinePaginaDocumentiA5.TabStop = False
        'GroupBox21
        Me.GroupBox21.Controls.Add(Me.Label33)
        Me.GroupBox21.Controls.Add(Me.VisualizzaIntestazioneInStampa)
        Me.GroupBox21.Controls.Add(Me.CheckBox1)
        Me.GroupBox21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox21.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GroupBox21.Location = New System.Drawing.Point(442, 297)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(158, 69)
        Me.GroupBox21.TabIndex = 220
        Me.GroupBox21.TabStop = False
        'Label33
        Me.Label33.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label33.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label33.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Gray
        Me.Label33.Location = New System.Drawing.Point(3, 9)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(152, 16)
        Me.Label33.TabIndex = 148
        Me.Label33.Text = "Intestazione"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'VisualizzaIntestazioneInStampa
        Me.VisualizzaIntestazioneInStampa.AutoSize = True
        Me.VisualizzaIntestazioneInStampa.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VisualizzaIntestazioneInStampa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.VisualizzaIntestazioneInStampa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VisualizzaIntestazioneInStampa.ForeColor = System.Drawing.Color.DimGray
        Me.VisualizzaIntestazioneInStampa.Location = New System.Drawing.Point(31, 28)
        Me.VisualizzaIntestazioneInStampa.Name = "VisualizzaIntestazioneInStampa"
        Me.VisualizzaIntestazioneInStampa.Size = New System.Drawing.Size(120, 19)
        Me.VisualizzaIntestazioneInStampa.TabIndex = 12
        Me.VisualizzaIntestazioneInStampa.TabStop = False
        Me.VisualizzaIntestazioneInStampa.Text = "In tutte le stampe"
        Me.VisualizzaIntestazioneInStampa.UseVisualStyleBackColor = True
        'CheckBox1
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBox1.Enabled = False
        Me.CheckBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.DimGray
        Me.CheckBox1.Location = New System.Drawing.Point(53, 45)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(98, 19)
        Me.CheckBox1.TabIndex = 18
        Me.CheckBox1.TabStop = False
        Me.CheckBox1.Text = "In documenti"
        Me.CheckBox1.UseVisualStyleBackColor = True
        'GroupBox22
        Me.GroupBox22.Controls.Add(Me.Label93)
        Me.GroupBox22.Controls.Add(Me.VisualizzaLogoInDocumenti)
        Me.GroupBox22.Controls.Add(Me.VisualizzaLogoInStampa)
        Me.GroupBox22.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox22.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GroupBox22.Location = New System.Drawing.Point(603, 297)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(158, 69)
        Me.GroupBox22.TabIndex = 221
        Me.GroupBox22.TabStop = False
        'Label93
        Me.Label93.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label93.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label93.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.ForeColor = System.Drawing.Color.Gray
        Me.Label93.Location = New System.Drawing.Point(3, 9)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(152, 16)
        Me.Label93.TabIndex = 149
        Me.Label93.Text = "Logo"
        Me.Label93.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'VisualizzaLogoInDocumenti
        Me.VisualizzaLogoInDocumenti.AutoSize = True
        Me.VisualizzaLogoInDocumenti.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VisualizzaLogoInDocumenti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.VisualizzaLogoInDocumenti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VisualizzaLogoInDocumenti.ForeColor = System.Drawing.Color.DimGray
        Me.VisualizzaLogoInDocumenti.Location = New System.Drawing.Point(53, 45)
        Me.VisualizzaLogoInDocumenti.Name = "VisualizzaLogoInDocumenti"
        Me.VisualizzaLogoInDocumenti.Size = New System.Drawing.Size(98, 19)
        Me.VisualizzaLogoInDocumenti.TabIndex = 15
        Me.VisualizzaLogoInDocumenti.TabStop = False
        Me.VisualizzaLogoInDocumenti.Text = "In documenti"
        Me.VisualizzaLogoInDocumenti.UseVisualStyleBackColor = True
        'VisualizzaLogoInStampa
        Me.VisualizzaLogoInStampa.AutoSize = True
        Me.VisualizzaLogoInStampa.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VisualizzaLogoInStampa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.VisualizzaLogoInStampa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VisualizzaLogoInStampa.ForeColor = System.Drawing.Color.DimGray
        Me.VisualizzaLogoInStampa.Location = New System.Drawing.Point(31, 28)
        Me.VisualizzaLogoInStampa.Name = "VisualizzaLogoInStampa"
        Me.VisualizzaLogoInStampa.Size = New System.Drawing.Size(120, 19)
        Me.VisualizzaLogoInStampa.TabIndex = 13
        Me.VisualizzaLogoInStampa.TabStop = False
        Me.VisualizzaLogoInStampa.Text = "In tutte le stampe"
        Me.VisualizzaLogoInStampa.UseVisualStyleBackColor = True
        'GroupBox7
        Me.GroupBox7.Controls.Add(Me.PercorsoImmagine)
        Me.GroupBox7.Controls.Add(Me.Label18)
        Me.GroupBox7.Controls.Add(Me.CancellaImmagine)
        Me.GroupBox7.Controls.Add(Me.SelezionaImmagine)
        Me.GroupBox7.Controls.Add(Me.Label81)
        Me.GroupBox7.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox7.Location = New System.Drawing.Point(442, 1)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(536, 72)
        Me.GroupBox7.TabIndex = 5
        Me.GroupBox7.TabStop = False
        'PercorsoImmagine
        Me.PercorsoImmagine.Location = New System.Drawing.Point(358, 37)
        Me.PercorsoImmagine.Name = "PercorsoImmagine"
        Me.PercorsoImmagine.Size = New System.Drawing.Size(100, 21)
        Me.PercorsoImmagine.TabIndex = 8
        Me.PercorsoImmagine.Visible = False
        'Label18
        Me.Label18.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Gray
        Me.Label18.Location = New System.Drawing.Point(156, 10)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(375, 16)
        Me.Label18.TabIndex = 14
        Me.Label18.Text = "Proporzioni: 4:3 (min. 1024 x 768 pixel) Tipo immagine: *.jpg / *.bmp / *.png"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'CancellaImmagine
        Me.CancellaImmagine.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CancellaImmagine.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CancellaImmagine.Image = CType(resources.GetObject("CancellaImmagine.Image"), System.Drawing.Image)
        Me.CancellaImmagine.Location = New System.Drawing.Point(485, 28)
        Me.CancellaImmagine.Name = "CancellaImmagine"
        Me.CancellaImmagine.Size = New System.Drawing.Size(47, 39)
        Me.CancellaImmagine.TabIndex = 1
        Me.CancellaImmagine.TabStop = False
        Me.CancellaImmagine.UseVisualStyleBackColor = True
        'SelezionaImmagine
        Me.SelezionaImmagine.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelezionaImmagine.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SelezionaImmagine.Image = CType(resources.GetObject("SelezionaImmagine.Image"), System.Drawing.Image)
        Me.SelezionaImmagine.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SelezionaImmagine.Location = New System.Drawing.Point(4, 28)
        Me.SelezionaImmagine.Name = "SelezionaImmagine"
        Me.SelezionaImmagine.Size = New System.Drawing.Size(481, 39)
        Me.SelezionaImmagine.TabIndex = 0
        Me.SelezionaImmagine.TabStop = False
        Me.SelezionaImmagine.Text = "Seleziona Immagine"
        Me.SelezionaImmagine.UseVisualStyleBackColor = True
        'Label81
        Me.Label81.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label81.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label81.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.ForeColor = System.Drawing.Color.Gray
        Me.Label81.Location = New System.Drawing.Point(3, 10)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(529, 16)
        Me.Label81.TabIndex = 149
        Me.Label81.Text = "Logo Standard"
        Me.Label81.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'GroupBox2
        Me.GroupBox2.Controls.Add(Me.Panel3)
        Me.GroupBox2.Controls.Add(Me.Panel1)
        Me.GroupBox2.Controls.Add(Me.Panel2)
        Me.GroupBox2.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox2.Location = New System.Drawing.Point(6, 1)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(431, 394)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        'Panel3
        Me.Panel3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label39)
        Me.Panel3.Controls.Add(Me.ColoreLinea)
        Me.Panel3.Location = New System.Drawing.Point(6, 109)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(418, 30)
        Me.Panel3.TabIndex = 219
        'Label39
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.DimGray
        Me.Label39.Location = New System.Drawing.Point(307, 7)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(70, 14)
        Me.Label39.TabIndex = 226
        Me.Label39.Text = "Colore linea:"
        'ColoreLinea
        Me.ColoreLinea.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ColoreLinea.Cursor = System.Windows.Forms.Cursors.Hand
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
        Me.InitializeComponentPart7()
    End Sub
End Class
