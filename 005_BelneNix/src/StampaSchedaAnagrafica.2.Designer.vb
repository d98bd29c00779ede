Partial Class StampaSchedaAnagrafica
    Inherits DataDynamics.ActiveReports.ActiveReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer... 
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StampaSchedaAnagrafica))
        Dim OleDBDataSource1 As DataDynamics.ActiveReports.DataSources.OleDBDataSource = New DataDynamics.ActiveReports.DataSources.OleDBDataSource
        Me.Logo = New DataDynamics.ActiveReports.Picture
        Me.Intestazione_RagioneSociale = New DataDynamics.ActiveReports.TextBox
        Me.Intestazione_Riga1 = New DataDynamics.ActiveReports.TextBox
        Me.LineaIntestazione = New DataDynamics.ActiveReports.Line
        Me.Intestazione_Riga2 = New DataDynamics.ActiveReports.TextBox
        Me.Intestazione_Riga3 = New DataDynamics.ActiveReports.TextBox
        Me.Intestazione_Riga4 = New DataDynamics.ActiveReports.TextBox
        Me.Intestazione_Riga5 = New DataDynamics.ActiveReports.TextBox
        Me.Detail1 = New DataDynamics.ActiveReports.Detail
        Me.RagioneSocialeDestinazione = New DataDynamics.ActiveReports.TextBox
        Me.IndirizzoDestinazione = New DataDynamics.ActiveReports.TextBox
        Me.CapDestinazione = New DataDynamics.ActiveReports.TextBox
        Me.ComuneDestinazione = New DataDynamics.ActiveReports.TextBox
        Me.ProvinciaDestinazione = New DataDynamics.ActiveReports.TextBox
        Me.StatoDestinazione = New DataDynamics.ActiveReports.TextBox
        Me.TelefonoDestinazione = New DataDynamics.ActiveReports.TextBox
        Me.Destinazione = New DataDynamics.ActiveReports.TextBox
        Me.LabelDestinazionePredefinita = New DataDynamics.ActiveReports.Label
        Me.DestinazionePredefinita = New DataDynamics.ActiveReports.TextBox
        Me.ReportHeader1 = New DataDynamics.ActiveReports.ReportHeader
        Me.ReportFooter1 = New DataDynamics.ActiveReports.ReportFooter
        Me.GroupHeaderContatti = New DataDynamics.ActiveReports.GroupHeader
        Me.Shape3 = New DataDynamics.ActiveReports.Shape
        Me.Label10 = New DataDynamics.ActiveReports.Label
        Me.Label13 = New DataDynamics.ActiveReports.Label
        Me.Label14 = New DataDynamics.ActiveReports.Label
        Me.Label15 = New DataDynamics.ActiveReports.Label
        Me.Label16 = New DataDynamics.ActiveReports.Label
        Me.Label17 = New DataDynamics.ActiveReports.Label
        Me.Label18 = New DataDynamics.ActiveReports.Label
        Me.LabelEmail1 = New DataDynamics.ActiveReports.Label
        Me.LabelEmail2 = New DataDynamics.ActiveReports.Label
        Me.LabelWeb1 = New DataDynamics.ActiveReports.Label
        Me.LabelWeb2 = New DataDynamics.ActiveReports.Label
        Me.RiferimentoPersona = New DataDynamics.ActiveReports.TextBox
        Me.TelefonoCasa = New DataDynamics.ActiveReports.TextBox
        Me.TelefonoUfficio = New DataDynamics.ActiveReports.TextBox
        Me.CellularePersonale = New DataDynamics.ActiveReports.TextBox
        Me.CellulareUfficio = New DataDynamics.ActiveReports.TextBox
        Me.Fax = New DataDynamics.ActiveReports.TextBox
        Me.Email1 = New DataDynamics.ActiveReports.TextBox
        Me.Email2 = New DataDynamics.ActiveReports.TextBox
        Me.SitoWeb1 = New DataDynamics.ActiveReports.TextBox
        Me.SitoWeb2 = New DataDynamics.ActiveReports.TextBox
        Me.Label34 = New DataDynamics.ActiveReports.Label
        Me.Label35 = New DataDynamics.ActiveReports.Label
        Me.PEC = New DataDynamics.ActiveReports.TextBox
        Me.CodiceUfficio = New DataDynamics.ActiveReports.TextBox
        Me.LabelCampo1 = New DataDynamics.ActiveReports.Label
        Me.LabelCampo2 = New DataDynamics.ActiveReports.Label
        Me.LabelCampo3 = New DataDynamics.ActiveReports.Label
        Me.LabelCampo4 = New DataDynamics.ActiveReports.Label
        Me.LabelCampo5 = New DataDynamics.ActiveReports.Label
        Me.LabelCampo6 = New DataDynamics.ActiveReports.Label
        Me.LabelCampo7 = New DataDynamics.ActiveReports.Label
        Me.LabelCampo8 = New DataDynamics.ActiveReports.Label
        Me.LabelCampo9 = New DataDynamics.ActiveReports.Label
        Me.Campo1 = New DataDynamics.ActiveReports.TextBox
        Me.Campo2 = New DataDynamics.ActiveReports.TextBox
        Me.Campo3 = New DataDynamics.ActiveReports.TextBox
        Me.Campo4 = New DataDynamics.ActiveReports.TextBox
        Me.Campo5 = New DataDynamics.ActiveReports.TextBox
        Me.Campo6 = New DataDynamics.ActiveReports.TextBox
        Me.Campo7 = New DataDynamics.ActiveReports.TextBox
        Me.Campo8 = New DataDynamics.ActiveReports.TextBox
        Me.Campo9 = New DataDynamics.ActiveReports.TextBox
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
        Me.GroupHeaderCampiAggiuntivi = New DataDynamics.ActiveReports.GroupHeader
        Me.Shape4 = New DataDynamics.ActiveReports.Shape
        Me.Label12 = New DataDynamics.ActiveReports.Label
        Me.GroupFooter2 = New DataDynamics.ActiveReports.GroupFooter
        Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader
        Me.Shape2 = New DataDynamics.ActiveReports.Shape
        Me.Shape1 = New DataDynamics.ActiveReports.Shape
        Me.Cliente = New DataDynamics.ActiveReports.CheckBox
        Me.Fornitore = New DataDynamics.ActiveReports.CheckBox
        Me.Vettore = New DataDynamics.ActiveReports.CheckBox
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.Label4 = New DataDynamics.ActiveReports.Label
        Me.Label5 = New DataDynamics.ActiveReports.Label
        Me.Label6 = New DataDynamics.ActiveReports.Label
        Me.Label7 = New DataDynamics.ActiveReports.Label
        Me.Label8 = New DataDynamics.ActiveReports.Label
        Me.Label9 = New DataDynamics.ActiveReports.Label
        Me.RagioneSociale = New DataDynamics.ActiveReports.TextBox
        Me.CognomeENome = New DataDynamics.ActiveReports.TextBox
        Me.Indirizzo = New DataDynamics.ActiveReports.TextBox
        Me.CapComuneProvincia = New DataDynamics.ActiveReports.TextBox
        Me.Stato = New DataDynamics.ActiveReports.TextBox
        Me.PartitaIvaCodiceFiscale = New DataDynamics.ActiveReports.TextBox
        Me.AlboRea = New DataDynamics.ActiveReports.TextBox
        Me.Nascita = New DataDynamics.ActiveReports.TextBox
        Me.Label11 = New DataDynamics.ActiveReports.Label
        Me.Codice = New DataDynamics.ActiveReports.TextBox
        Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter
        Me.GroupHeaderPagamentoeBanca = New DataDynamics.ActiveReports.GroupHeader
        Me.Shape5 = New DataDynamics.ActiveReports.Shape
        Me.Label19 = New DataDynamics.ActiveReports.Label
        Me.Label20 = New DataDynamics.ActiveReports.Label
        Me.Label21 = New DataDynamics.ActiveReports.Label
        Me.Label22 = New DataDynamics.ActiveReports.Label
        Me.Label23 = New DataDynamics.ActiveReports.Label
        Me.Pagamento = New DataDynamics.ActiveReports.TextBox
        Me.Sconti = New DataDynamics.ActiveReports.TextBox
        Me.Listino = New DataDynamics.ActiveReports.TextBox
        Me.CodiceIva = New DataDynamics.ActiveReports.TextBox
        Me.Line1 = New DataDynamics.ActiveReports.Line
        Me.Label24 = New DataDynamics.ActiveReports.Label
        Me.Label25 = New DataDynamics.ActiveReports.Label
        Me.Label26 = New DataDynamics.ActiveReports.Label
        Me.BancaAgenzia = New DataDynamics.ActiveReports.TextBox
        Me.IbanBic = New DataDynamics.ActiveReports.TextBox
        Me.NotaBanca = New DataDynamics.ActiveReports.TextBox
        Me.Line2 = New DataDynamics.ActiveReports.Line
        Me.Label30 = New DataDynamics.ActiveReports.Label
        Me.NoteFido = New DataDynamics.ActiveReports.TextBox
        Me.Label31 = New DataDynamics.ActiveReports.Label
        Me.Fido = New DataDynamics.ActiveReports.TextBox
        Me.GroupFooter3 = New DataDynamics.ActiveReports.GroupFooter
        Me.GroupHeaderBancaAssociata = New DataDynamics.ActiveReports.GroupHeader
        Me.Shape6 = New DataDynamics.ActiveReports.Shape
        Me.Label27 = New DataDynamics.ActiveReports.Label
        Me.IbanBicAssociata = New DataDynamics.ActiveReports.TextBox
        Me.BancaAgenziaAssociata = New DataDynamics.ActiveReports.TextBox
        Me.Label28 = New DataDynamics.ActiveReports.Label
        Me.Label29 = New DataDynamics.ActiveReports.Label
        Me.GroupFooter4 = New DataDynamics.ActiveReports.GroupFooter
        Me.GroupHeader5 = New DataDynamics.ActiveReports.GroupHeader
        Me.Shape7 = New DataDynamics.ActiveReports.Shape
        Me.Label32 = New DataDynamics.ActiveReports.Label
        Me.GroupFooter5 = New DataDynamics.ActiveReports.GroupFooter
        Me.Shape8 = New DataDynamics.ActiveReports.Shape
        Me.Label33 = New DataDynamics.ActiveReports.Label
        Me.Note = New DataDynamics.ActiveReports.TextBox
        Me.LogoFull = New DataDynamics.ActiveReports.Picture
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_RagioneSociale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_Riga1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_Riga2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_Riga3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_Riga4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_Riga5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RagioneSocialeDestinazione, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IndirizzoDestinazione, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CapDestinazione, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComuneDestinazione, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProvinciaDestinazione, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatoDestinazione, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TelefonoDestinazione, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Destinazione, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelDestinazionePredefinita, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DestinazionePredefinita, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelEmail1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelEmail2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelWeb1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelWeb2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RiferimentoPersona, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TelefonoCasa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TelefonoUfficio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CellularePersonale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CellulareUfficio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Email1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Email2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SitoWeb1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SitoWeb2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PEC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CodiceUfficio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelCampo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelCampo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelCampo3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelCampo4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelCampo5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelCampo6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelCampo7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelCampo8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelCampo9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Campo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Campo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Campo3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Campo4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Campo5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Campo6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Campo7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Campo8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Campo9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cliente, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fornitore, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Vettore, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RagioneSociale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CognomeENome, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Indirizzo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CapComuneProvincia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Stato, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PartitaIvaCodiceFiscale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AlboRea, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Nascita, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Codice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pagamento, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sconti, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Listino, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CodiceIva, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BancaAgenzia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IbanBic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NotaBanca, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NoteFido, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fido, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IbanBicAssociata, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BancaAgenziaAssociata, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Note, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LogoFull, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Logo
        '
        Me.Logo.Height = 1.417323! '36
        Me.Logo.HyperLink = Nothing
        Me.Logo.ImageData = CType(resources.GetObject("Logo.ImageData"), System.IO.Stream)
        Me.Logo.Left = 0.07401575! '1.88
        Me.Logo.Name = "Logo"
        Me.Logo.SizeMode = DataDynamics.ActiveReports.SizeModes.Stretch
        Me.Logo.Top = 0.06220473! '1.58
        Me.Logo.Width = 1.889764! '48
        '
        'Intestazione_RagioneSociale
        '
        Me.Intestazione_RagioneSociale.Height = 0.2917323! '7.408
        Me.Intestazione_RagioneSociale.Left = 2.108662! '53.55
        Me.Intestazione_RagioneSociale.Name = "Intestazione_RagioneSociale"
        Me.Intestazione_RagioneSociale.Style = "font-size: 15.75pt; font-weight: bold"
        Me.Intestazione_RagioneSociale.Text = "Ragione Sociale"
        Me.Intestazione_RagioneSociale.Top = 0.07244095! '1.84
        Me.Intestazione_RagioneSociale.Width = 5.233859! '132.922
        '
        'Intestazione_Riga1
        '
        Me.Intestazione_Riga1.Height = 0.1771653! '4.5
        Me.Intestazione_Riga1.Left = 2.108662! '53.55
        Me.Intestazione_Riga1.Name = "Intestazione_Riga1"
        Me.Intestazione_Riga1.Style = "font-size: 9pt"
        Me.Intestazione_Riga1.Text = "Riga1"
        Me.Intestazione_Riga1.Top = 0.4661418! '11.84
        Me.Intestazione_Riga1.Width = 5.232283! '132.882
        '
        'LineaIntestazione
        '
        Me.LineaIntestazione.Height = 0.001574695! '0.04
        Me.LineaIntestazione.Left = 2.108662! '53.55
        Me.LineaIntestazione.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LineaIntestazione.LineWeight = 3.0!
        Me.LineaIntestazione.Name = "LineaIntestazione"
        Me.LineaIntestazione.Top = 0.4228347! '10.738
        Me.LineaIntestazione.Width = 5.23386! '132.886
        Me.LineaIntestazione.X1 = 2.108662!
        Me.LineaIntestazione.X2 = 7.342522!
        Me.LineaIntestazione.Y1 = 0.4228347!
        Me.LineaIntestazione.Y2 = 0.4244094!
        '
        'Intestazione_Riga2
        '
        Me.Intestazione_Riga2.Height = 0.1771653! '4.5
        Me.Intestazione_Riga2.Left = 2.108267! '53.55
        Me.Intestazione_Riga2.Name = "Intestazione_Riga2"
        Me.Intestazione_Riga2.Style = "font-size: 9pt"
        Me.Intestazione_Riga2.Text = "Riga2"
        Me.Intestazione_Riga2.Top = 0.6433077! '16.34
        Me.Intestazione_Riga2.Width = 5.228346! '132.78
        '
        'Intestazione_Riga3
        '
        Me.Intestazione_Riga3.Height = 0.1771653! '4.5
        Me.Intestazione_Riga3.Left = 2.102756! '53.41
        Me.Intestazione_Riga3.Name = "Intestazione_Riga3"
        Me.Intestazione_Riga3.Style = "font-size: 9pt"
        Me.Intestazione_Riga3.Text = "Riga3"
        Me.Intestazione_Riga3.Top = 0.8204722! '20.84
        Me.Intestazione_Riga3.Width = 5.228346! '132.78
        '
        'Intestazione_Riga4
        '
        Me.Intestazione_Riga4.Height = 0.1771653! '4.5
        Me.Intestazione_Riga4.Left = 2.102756! '53.41
        Me.Intestazione_Riga4.Name = "Intestazione_Riga4"
        Me.Intestazione_Riga4.Style = "font-size: 9pt"
        Me.Intestazione_Riga4.Text = "Riga4"
        Me.Intestazione_Riga4.Top = 0.9976388! '25.34
        Me.Intestazione_Riga4.Width = 5.228346! '132.78
        '
        'Intestazione_Riga5
        '
        Me.Intestazione_Riga5.Height = 0.1771653! '4.5
        Me.Intestazione_Riga5.Left = 2.102756! '53.41
        Me.Intestazione_Riga5.Name = "Intestazione_Riga5"
        Me.Intestazione_Riga5.Style = "font-size: 9pt"
        Me.Intestazione_Riga5.Text = "Riga5"
        Me.Intestazione_Riga5.Top = 1.174803! '29.84
        Me.Intestazione_Riga5.Width = 5.228346! '132.78
        '
        'Detail1
        '
        Me.Detail1.ColumnSpacing = 0.0!
        Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.RagioneSocialeDestinazione, Me.IndirizzoDestinazione, Me.CapDestinazione, Me.ComuneDestinazione, Me.ProvinciaDestinazione, Me.StatoDestinazione, Me.TelefonoDestinazione, Me.Destinazione, Me.LabelDestinazionePredefinita, Me.DestinazionePredefinita})
        Me.Detail1.Height = 0.1842082! '4.68
        Me.Detail1.KeepTogether = True
        Me.Detail1.Name = "Detail1"
        '
        'RagioneSocialeDestinazione
        '
        Me.RagioneSocialeDestinazione.DataField = "RagioneSocialeDestinazione"
        Me.RagioneSocialeDestinazione.Height = 0.1562992! '3.97
        Me.RagioneSocialeDestinazione.Left = 0.08897632! '2.26
        Me.RagioneSocialeDestinazione.Name = "RagioneSocialeDestinazione"
        Me.RagioneSocialeDestinazione.Style = "font-size: 8.25pt"
        Me.RagioneSocialeDestinazione.Text = Nothing
        Me.RagioneSocialeDestinazione.Top = 0.4787402! '12.16
        Me.RagioneSocialeDestinazione.Visible = False
        Me.RagioneSocialeDestinazione.Width = 1.886614! '47.9
        '
        'IndirizzoDestinazione
        '
        Me.IndirizzoDestinazione.DataField = "IndirizzoDestinazione"
        Me.IndirizzoDestinazione.Height = 0.1562992! '3.97
        Me.IndirizzoDestinazione.Left = 1.974016! '50.15
        Me.IndirizzoDestinazione.Name = "IndirizzoDestinazione"
        Me.IndirizzoDestinazione.Style = "font-size: 8.25pt"
        Me.IndirizzoDestinazione.Text = Nothing
        Me.IndirizzoDestinazione.Top = 0.4787402! '12.16
        Me.IndirizzoDestinazione.Visible = False
        Me.IndirizzoDestinazione.Width = 1.886615! '47.9
        '
        'CapDestinazione
        '
        Me.CapDestinazione.DataField = "CapDestinazione"
        Me.CapDestinazione.Height = 0.1562992! '3.97
        Me.CapDestinazione.Left = 3.86063! '98.05
        Me.CapDestinazione.Name = "CapDestinazione"
        Me.CapDestinazione.Style = "font-size: 8.25pt"
        Me.CapDestinazione.Text = Nothing
        Me.CapDestinazione.Top = 0.4787402! '12.16
        Me.CapDestinazione.Visible = False
        Me.CapDestinazione.Width = 0.5220469! '13.26
        '
        'ComuneDestinazione
        '
        Me.ComuneDestinazione.DataField = "ComuneDestinazione"
        Me.ComuneDestinazione.Height = 0.1562992! '3.97
        Me.ComuneDestinazione.Left = 4.382677! '111.3
        Me.ComuneDestinazione.Name = "ComuneDestinazione"
        Me.ComuneDestinazione.Style = "font-size: 8.25pt"
        Me.ComuneDestinazione.Text = Nothing
        Me.ComuneDestinazione.Top = 0.4787402! '12.16
        Me.ComuneDestinazione.Visible = False
        Me.ComuneDestinazione.Width = 1.011811! '25.7
        '
        'ProvinciaDestinazione
        '
        Me.ProvinciaDestinazione.DataField = "ProvinciaDestinazione"
        Me.ProvinciaDestinazione.Height = 0.1562992! '3.97
        Me.ProvinciaDestinazione.Left = 5.394488! '137.0
        Me.ProvinciaDestinazione.Name = "ProvinciaDestinazione"
        Me.ProvinciaDestinazione.Style = "font-size: 8.25pt"
        Me.ProvinciaDestinazione.Text = Nothing
        Me.ProvinciaDestinazione.Top = 0.4787402! '12.16
        Me.ProvinciaDestinazione.Visible = False
        Me.ProvinciaDestinazione.Width = 0.3763779! '9.56
        '
        'StatoDestinazione
        '
        Me.StatoDestinazione.DataField = "StatoDestinazione"
        Me.StatoDestinazione.Height = 0.1562992! '3.97
        Me.StatoDestinazione.Left = 5.770866! '146.55
        Me.StatoDestinazione.Name = "StatoDestinazione"
        Me.StatoDestinazione.Style = "font-size: 8.25pt"
        Me.StatoDestinazione.Text = Nothing
        Me.StatoDestinazione.Top = 0.4787402! '12.16
        Me.StatoDestinazione.Visible = False
        Me.StatoDestinazione.Width = 1.583465! '40.22
        '
        'TelefonoDestinazione
        '
        Me.TelefonoDestinazione.DataField = "TelefonoDestinazione"
        Me.TelefonoDestinazione.Height = 0.1562992! '3.97
        Me.TelefonoDestinazione.Left = 0.09842514! '2.5
        Me.TelefonoDestinazione.Name = "TelefonoDestinazione"
        Me.TelefonoDestinazione.Style = "font-size: 8.25pt"
        Me.TelefonoDestinazione.Text = Nothing
        Me.TelefonoDestinazione.Top = 0.7082678! '17.99
        Me.TelefonoDestinazione.Visible = False
        Me.TelefonoDestinazione.Width = 1.583465! '40.22
        '
        'Destinazione
        '
        Me.Destinazione.Height = 0.1562992! '3.97
        Me.Destinazione.Left = 0.0984252! '2.5
        Me.Destinazione.Name = "Destinazione"
        Me.Destinazione.Style = "font-size: 8.25pt"
        Me.Destinazione.Text = Nothing
        Me.Destinazione.Top = 0.01023623! '0.26
        Me.Destinazione.Width = 7.249213! '184.1
        '
        'LabelDestinazionePredefinita
        '
        Me.LabelDestinazionePredefinita.Height = 0.1562992! '3.97
        Me.LabelDestinazionePredefinita.HyperLink = Nothing
        Me.LabelDestinazionePredefinita.Left = 0.0! '0.0
        Me.LabelDestinazionePredefinita.Name = "LabelDestinazionePredefinita"
        Me.LabelDestinazionePredefinita.Style = "font-size: 9.75pt; vertical-align: middle"
        Me.LabelDestinazionePredefinita.Text = "»"
        Me.LabelDestinazionePredefinita.Top = 0.0! '0.0
        Me.LabelDestinazionePredefinita.Visible = False
        Me.LabelDestinazionePredefinita.Width = 0.08897638! '2.26
        '
        'DestinazionePredefinita
        '
        Me.DestinazionePredefinita.DataField = "Predefinita"
        Me.DestinazionePredefinita.Height = 0.1562992! '3.97
        Me.DestinazionePredefinita.Left = 1.68189! '42.7
        Me.DestinazionePredefinita.Name = "DestinazionePredefinita"
        Me.DestinazionePredefinita.Style = "font-size: 8.25pt"
        Me.DestinazionePredefinita.Text = Nothing
        Me.DestinazionePredefinita.Top = 0.7082677! '17.99
        Me.DestinazionePredefinita.Visible = False
        Me.DestinazionePredefinita.Width = 0.4086615! '10.38
        '
        'ReportHeader1
        '
        Me.ReportHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Logo, Me.Intestazione_RagioneSociale, Me.Intestazione_Riga1, Me.LineaIntestazione, Me.Intestazione_Riga2, Me.Intestazione_Riga3, Me.Intestazione_Riga4, Me.Intestazione_Riga5, Me.LogoFull})
        Me.ReportHeader1.Height = 1.531496! '38.9
        Me.ReportHeader1.Name = "ReportHeader1"
        '
        'ReportFooter1
        '
        Me.ReportFooter1.Height = 0.25! '6.35
        Me.ReportFooter1.Name = "ReportFooter1"
        '
        'GroupHeaderContatti
        '
        Me.GroupHeaderContatti.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Shape3, Me.Label10, Me.Label13, Me.Label14, Me.Label15, Me.Label16, Me.Label17, Me.Label18, Me.LabelEmail1, Me.LabelEmail2, Me.LabelWeb1, Me.LabelWeb2, Me.RiferimentoPersona, Me.TelefonoCasa, Me.TelefonoUfficio, Me.CellularePersonale, Me.CellulareUfficio, Me.Fax, Me.Email1, Me.Email2, Me.SitoWeb1, Me.SitoWeb2, Me.Label34, Me.Label35, Me.PEC, Me.CodiceUfficio})
        Me.GroupHeaderContatti.Height = 1.208333! '30.69
        Me.GroupHeaderContatti.Name = "GroupHeaderContatti"
        '
        'Shape3
        '
        Me.Shape3.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape3.Height = 0.2083333! '5.29
        Me.Shape3.Left = 0.07244095! '1.84
        Me.Shape3.LineColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.Shape3.LineWeight = 0.5!
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = 9.999999!
        Me.Shape3.Top = 0.01023622! '0.26
        Me.Shape3.Width = 7.268507! '184.6
        '
        'Label10
        '
        Me.Label10.Height = 0.1574803! '3.999999
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 0.1354331! '3.44
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "color: DimGray; font-size: 9pt; font-weight: bold"
        Me.Label10.Text = "CONTATTI"
        Me.Label10.Top = 0.03110236! '0.79
        Me.Label10.Width = 1.385433! '35.19999
        '
        'Label13
        '
        Me.Label13.Height = 0.1562992! '3.97
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 0.07244095! '1.84
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "color: DarkGray; font-size: 8.25pt; font-weight: bold"
        Me.Label13.Text = "RIF. PERSONA:"
        Me.Label13.Top = 0.2409449! '6.12
        Me.Label13.Width = 1.03189! '26.2
        '
        'Label14
        '
        Me.Label14.Height = 0.1562992! '3.97
        Me.Label14.HyperLink = Nothing
        Me.Label14.Left = 0.07244095! '1.84
        Me.Label14.Name = "Label14"
        Me.Label14.Style = "color: DarkGray; font-size: 8.25pt; font-weight: bold"
        Me.Label14.Text = "TELEFONO CASA:"
        Me.Label14.Top = 0.3972441! '10.09
        Me.Label14.Width = 1.105906! '28.1
        '
        'Label15
        '
        Me.Label15.Height = 0.1562992! '3.97
        Me.Label15.HyperLink = Nothing
        Me.Label15.Left = 0.07244095! '1.84
        Me.Label15.Name = "Label15"
        Me.Label15.Style = "color: DarkGray; font-size: 8.25pt; font-weight: bold"
        Me.Label15.Text = "TELEFONO UFFICIO:"
        Me.Label15.Top = 0.5535434! '14.06
        Me.Label15.Width = 1.292126! '32.8
        '
        'Label16
        '
        Me.Label16.Height = 0.1562992! '3.97
        Me.Label16.HyperLink = Nothing
        Me.Label16.Left = 0.07244095! '1.84
        Me.Label16.Name = "Label16"
        Me.Label16.Style = "color: DarkGray; font-size: 8.25pt; font-weight: bold"
        Me.Label16.Text = "CELLULARE PERS.:"
        Me.Label16.Top = 0.7098427! '18.03
        Me.Label16.Width = 1.199606! '30.5
        '
        'Label17
        '
        Me.Label17.Height = 0.1562992! '3.97
        Me.Label17.HyperLink = Nothing
        Me.Label17.Left = 0.07244095! '1.84
        Me.Label17.Name = "Label17"
        Me.Label17.Style = "color: DarkGray; font-size: 8.25pt; font-weight: bold"
        Me.Label17.Text = "CELLULARE UFFICIO:"
        Me.Label17.Top = 0.8661419! '22.0
        Me.Label17.Width = 1.292126! '32.8
        '
        'Label18
        '
        Me.Label18.Height = 0.1562992! '3.97
        Me.Label18.HyperLink = Nothing
        Me.Label18.Left = 3.633071! '92.28
        Me.Label18.Name = "Label18"
        Me.Label18.Style = "color: DarkGray; font-size: 8.25pt; font-weight: bold"
        Me.Label18.Text = "FAX:"
        Me.Label18.Top = 0.2409449! '6.12
        Me.Label18.Width = 0.3755906! '9.54
        '
        'LabelEmail1
        '
        Me.LabelEmail1.Height = 0.1562992! '3.97
        Me.LabelEmail1.HyperLink = Nothing
        Me.LabelEmail1.Left = 3.633071! '92.28
        Me.LabelEmail1.Name = "LabelEmail1"
        Me.LabelEmail1.Style = "color: DarkGray; font-size: 8.25pt; font-weight: bold"
        Me.LabelEmail1.Text = "EMAIL:"
        Me.LabelEmail1.Top = 0.3972439! '10.09
        Me.LabelEmail1.Width = 0.8350394! '21.2
        '
        'LabelEmail2
        '
        Me.LabelEmail2.Height = 0.1562992! '3.97
        Me.LabelEmail2.HyperLink = Nothing
        Me.LabelEmail2.Left = 3.633071! '92.28
        Me.LabelEmail2.Name = "LabelEmail2"
        Me.LabelEmail2.Style = "color: DarkGray; font-size: 8.25pt; font-weight: bold"
        Me.LabelEmail2.Text = "EMAIL:"
        Me.LabelEmail2.Top = 0.553543! '14.06
        Me.LabelEmail2.Width = 0.8350394! '21.2
        '
        'LabelWeb1
        '
        Me.LabelWeb1.Height = 0.1562992! '3.97
        Me.LabelWeb1.HyperLink = Nothing
        Me.LabelWeb1.Left = 3.633071! '92.28
        Me.LabelWeb1.Name = "LabelWeb1"
        Me.LabelWeb1.Style = "color: DarkGray; font-size: 8.25pt; font-weight: bold"
        Me.LabelWeb1.Text = "SITO WEB:"
        Me.LabelWeb1.Top = 0.709844! '18.04
        Me.LabelWeb1.Width = 1.105906! '28.1
        '
        'LabelWeb2
        '
        Me.LabelWeb2.Height = 0.1562992! '3.97
        Me.LabelWeb2.HyperLink = Nothing
        Me.LabelWeb2.Left = 3.633071! '92.28
        Me.LabelWeb2.Name = "LabelWeb2"
        Me.LabelWeb2.Style = "color: DarkGray; font-size: 8.25pt; font-weight: bold"
        Me.LabelWeb2.Text = "SITO WEB:"
        Me.LabelWeb2.Top = 0.8661436! '22.0
        Me.LabelWeb2.Width = 1.105906! '28.1
        '
        'RiferimentoPersona
        '
        Me.RiferimentoPersona.Height = 0.1562992! '3.97
        Me.RiferimentoPersona.Left = 1.104331! '28.06
        Me.RiferimentoPersona.Name = "RiferimentoPersona"
        Me.RiferimentoPersona.Style = "font-size: 8.25pt"
        Me.RiferimentoPersona.Text = Nothing
        Me.RiferimentoPersona.Top = 0.2409449! '6.12
        Me.RiferimentoPersona.Width = 2.534252! '64.4
        '
        'TelefonoCasa
        '
        Me.TelefonoCasa.Height = 0.1562992! '3.97
        Me.TelefonoCasa.Left = 1.178347! '29.94
        Me.TelefonoCasa.Name = "TelefonoCasa"
        Me.TelefonoCasa.Style = "font-size: 8.25pt"
        Me.TelefonoCasa.Text = Nothing
        Me.TelefonoCasa.Top = 0.3972441! '10.09
        Me.TelefonoCasa.Width = 2.454724! '62.37
        '
        'TelefonoUfficio
        '
        Me.TelefonoUfficio.Height = 0.1562992! '3.97
        Me.TelefonoUfficio.Left = 1.364567! '34.66
        Me.TelefonoUfficio.Name = "TelefonoUfficio"
        Me.TelefonoUfficio.Style = "font-size: 8.25pt"
        Me.TelefonoUfficio.Text = Nothing
        Me.TelefonoUfficio.Top = 0.5535434! '14.06
        Me.TelefonoUfficio.Width = 2.274015! '57.79001
        '
        'CellularePersonale
        '
        Me.CellularePersonale.Height = 0.1562992! '3.97
        Me.CellularePersonale.Left = 1.273622! '32.35
        Me.CellularePersonale.Name = "CellularePersonale"
        Me.CellularePersonale.Style = "font-size: 8.25pt"
        Me.CellularePersonale.Text = Nothing
        Me.CellularePersonale.Top = 0.7098427! '18.03
        Me.CellularePersonale.Width = 2.359449! '59.94
        '
        'CellulareUfficio
        '
        Me.CellulareUfficio.Height = 0.1562992! '3.97
        Me.CellulareUfficio.Left = 1.364567! '34.66
        Me.CellulareUfficio.Name = "CellulareUfficio"
        Me.CellulareUfficio.Style = "font-size: 8.25pt"
        Me.CellulareUfficio.Text = Nothing
        Me.CellulareUfficio.Top = 0.8661419! '22.0
        Me.CellulareUfficio.Width = 2.274015! '57.79001
        '
        'Fax
        '
        Me.Fax.Height = 0.1562992! '3.97
        Me.Fax.Left = 4.008662! '101.82
        Me.Fax.Name = "Fax"
        Me.Fax.Style = "font-size: 8.25pt"
        Me.Fax.Text = Nothing
        Me.Fax.Top = 0.2409449! '6.12
        Me.Fax.Width = 3.322441! '84.4
        '
        'Email1
        '
        Me.Email1.Height = 0.1562992! '3.97
        Me.Email1.Left = 4.468111! '113.5
        Me.Email1.Name = "Email1"
        Me.Email1.Style = "font-size: 8.25pt"
        Me.Email1.Text = Nothing
        Me.Email1.Top = 0.3972439! '10.09
        Me.Email1.Width = 2.862993! '72.71999
        '
        'Email2
        '
        Me.Email2.Height = 0.1562992! '3.97
        Me.Email2.Left = 4.468111! '113.5
        Me.Email2.Name = "Email2"
        Me.Email2.Style = "font-size: 8.25pt"
        Me.Email2.Text = Nothing
        Me.Email2.Top = 0.553543! '14.06
        Me.Email2.Width = 2.862993! '72.71999
        '
        'SitoWeb1
        '
        Me.SitoWeb1.Height = 0.1562992! '3.97
        Me.SitoWeb1.Left = 4.738977! '120.38
        Me.SitoWeb1.Name = "SitoWeb1"
        Me.SitoWeb1.Style = "font-size: 8.25pt"
        Me.SitoWeb1.Text = Nothing
        Me.SitoWeb1.Top = 0.709844! '18.04
        Me.SitoWeb1.Width = 2.592126! '65.84
        '
        'SitoWeb2
        '
        Me.SitoWeb2.Height = 0.1562992! '3.97
        Me.SitoWeb2.Left = 4.738977! '120.38
        Me.SitoWeb2.Name = "SitoWeb2"
        Me.SitoWeb2.Style = "font-size: 8.25pt"
        Me.SitoWeb2.Text = Nothing
        Me.SitoWeb2.Top = 0.8661436! '22.0
        Me.SitoWeb2.Width = 2.592126! '65.84
        '
        'Label34
        '
        Me.Label34.Height = 0.1562992! '3.97
        Me.Label34.HyperLink = Nothing
        Me.Label34.Left = 0.07300001! '1.854
        Me.Label34.Name = "Label34"
        Me.Label34.Style = "color: DarkGray; font-size: 8.25pt; font-weight: bold"
        Me.Label34.Text = "PEC:"
        Me.Label34.Top = 1.022! '25.958
        Me.Label34.Width = 0.3440001! '8.738
        '
        'Label35
        '
        Me.Label35.Height = 0.1562992! '3.97
        Me.Label35.HyperLink = Nothing
        Me.Label35.Left = 3.63363! '92.29
        Me.Label35.Name = "Label35"
        Me.Label35.Style = "color: DarkGray; font-size: 8.25pt; font-weight: bold"
        Me.Label35.Text = "CODICE DESTIN.:"
        Me.Label35.Top = 1.022002! '25.958
        Me.Label35.Width = 1.105906! '28.1
        '
        'PEC
        '
        Me.PEC.Height = 0.1562992! '3.97
        Me.PEC.Left = 0.4170001! '10.592
        Me.PEC.Name = "PEC"
        Me.PEC.Style = "font-size: 8.25pt"
        Me.PEC.Text = Nothing
        Me.PEC.Top = 1.022! '25.958
        Me.PEC.Width = 3.222142! '81.842
        '
        'CodiceUfficio
        '
        Me.CodiceUfficio.Height = 0.1562992! '3.97
        Me.CodiceUfficio.Left = 4.739536! '120.4
        Me.CodiceUfficio.Name = "CodiceUfficio"
        Me.CodiceUfficio.Style = "font-size: 8.25pt"
        Me.CodiceUfficio.Text = Nothing
        Me.CodiceUfficio.Top = 1.022002! '25.958
        Me.CodiceUfficio.Width = 2.592126! '65.84
        '
        'LabelCampo1
        '
        Me.LabelCampo1.Height = 0.1562992! '3.97
        Me.LabelCampo1.HyperLink = Nothing
        Me.LabelCampo1.Left = 0.07401575! '1.88
        Me.LabelCampo1.Name = "LabelCampo1"
        Me.LabelCampo1.Style = "color: DarkGray; font-size: 8.25pt; font-weight: bold"
        Me.LabelCampo1.Text = "CAMPO 1:"
        Me.LabelCampo1.Top = 0.2389764! '6.07
        Me.LabelCampo1.Width = 1.02874! '26.12
        '
        'LabelCampo2
        '
        Me.LabelCampo2.Height = 0.1562992! '3.97
        Me.LabelCampo2.HyperLink = Nothing
        Me.LabelCampo2.Left = 0.07401575! '1.88
        Me.LabelCampo2.Name = "LabelCampo2"
        Me.LabelCampo2.Style = "color: DarkGray; font-size: 8.25pt; font-weight: bold"
        Me.LabelCampo2.Text = "CAMPO 2:"
        Me.LabelCampo2.Top = 0.3956694! '10.05
        Me.LabelCampo2.Width = 1.02874! '26.12
        '
        'LabelCampo3
        '
        Me.LabelCampo3.Height = 0.1562992! '3.97
        Me.LabelCampo3.HyperLink = Nothing
        Me.LabelCampo3.Left = 0.07401575! '1.88
        Me.LabelCampo3.Name = "LabelCampo3"
        Me.LabelCampo3.Style = "color: DarkGray; font-size: 8.25pt; font-weight: bold"
        Me.LabelCampo3.Text = "CAMPO 3:"
        Me.LabelCampo3.Top = 0.5523626! '14.03
        Me.LabelCampo3.Width = 1.02874! '26.12
        '
        'LabelCampo4
        '
        Me.LabelCampo4.Height = 0.1562992! '3.97
        Me.LabelCampo4.HyperLink = Nothing
        Me.LabelCampo4.Left = 0.07244095! '1.84
        Me.LabelCampo4.Name = "LabelCampo4"
        Me.LabelCampo4.Style = "color: DarkGray; font-size: 8.25pt; font-weight: bold"
        Me.LabelCampo4.Text = "CAMPO 4:"
        Me.LabelCampo4.Top = 0.7090553! '18.01
        Me.LabelCampo4.Width = 1.02874! '26.12
        '
        'LabelCampo5
        '
        Me.LabelCampo5.Height = 0.1562992! '3.97
        Me.LabelCampo5.HyperLink = Nothing
        Me.LabelCampo5.Left = 0.07401575! '1.88
        Me.LabelCampo5.Name = "LabelCampo5"
        Me.LabelCampo5.Style = "color: DarkGray; font-size: 8.25pt; font-weight: bold"
        Me.LabelCampo5.Text = "CAMPO 5:"
        Me.LabelCampo5.Top = 0.8657483! '21.99
        Me.LabelCampo5.Width = 1.02874! '26.12
        '
        'LabelCampo6
        '
        Me.LabelCampo6.Height = 0.1562992! '3.97
        Me.LabelCampo6.HyperLink = Nothing
        Me.LabelCampo6.Left = 0.07244095! '1.84
        Me.LabelCampo6.Name = "LabelCampo6"
        Me.LabelCampo6.Style = "color: DarkGray; font-size: 8.25pt; font-weight: bold"
        Me.LabelCampo6.Text = "CAMPO 6:"
        Me.LabelCampo6.Top = 1.022441! '25.97
        Me.LabelCampo6.Width = 1.02874! '26.12
        '
        'LabelCampo7
        '
        Me.LabelCampo7.Height = 0.1562992! '3.97
        Me.LabelCampo7.HyperLink = Nothing
        Me.LabelCampo7.Left = 0.07244095! '1.84
        Me.LabelCampo7.Name = "LabelCampo7"
        Me.LabelCampo7.Style = "color: DarkGray; font-size: 8.25pt; font-weight: bold"
        Me.LabelCampo7.Text = "CAMPO 7:"
        Me.LabelCampo7.Top = 1.179134! '29.94
        Me.LabelCampo7.Width = 1.02874! '26.12
        '
        'LabelCampo8
        '
        Me.LabelCampo8.Height = 0.1562992! '3.97
        Me.LabelCampo8.HyperLink = Nothing
        Me.LabelCampo8.Left = 0.07244095! '1.84
        Me.LabelCampo8.Name = "LabelCampo8"
        Me.LabelCampo8.Style = "color: DarkGray; font-size: 8.25pt; font-weight: bold"
        Me.LabelCampo8.Text = "CAMPO 8:"
        Me.LabelCampo8.Top = 1.335827! '33.91
        Me.LabelCampo8.Width = 1.02874! '26.12
        '
        'LabelCampo9
        '
        Me.LabelCampo9.Height = 0.1562992! '3.97
        Me.LabelCampo9.HyperLink = Nothing
        Me.LabelCampo9.Left = 0.07401575! '1.88
        Me.LabelCampo9.Name = "LabelCampo9"
        Me.LabelCampo9.Style = "color: DarkGray; font-size: 8.25pt; font-weight: bold"
        Me.LabelCampo9.Text = "CAMPO 9:"
        Me.LabelCampo9.Top = 1.49252! '37.9
        Me.LabelCampo9.Width = 1.02874! '26.12
        '
        'Campo1
        '
        Me.Campo1.Height = 0.1562992! '3.97
        Me.Campo1.Left = 1.102756! '28.0
        Me.Campo1.Name = "Campo1"
        Me.Campo1.Style = "font-size: 8.25pt"
        Me.Campo1.Text = Nothing
        Me.Campo1.Top = 0.2389764! '6.07
        Me.Campo1.Width = 6.246458! '158.66
        '
        'Campo2
        '
        Me.Campo2.Height = 0.1562992! '3.97
        Me.Campo2.Left = 1.104331! '28.06
        Me.Campo2.Name = "Campo2"
        Me.Campo2.Style = "font-size: 8.25pt"
        Me.Campo2.Text = Nothing
        Me.Campo2.Top = 0.3960631! '10.064
        Me.Campo2.Width = 6.246458! '158.66
        '
        'Campo3
        '
        Me.Campo3.Height = 0.1562992! '3.97
        Me.Campo3.Left = 1.104331! '28.06
        Me.Campo3.Name = "Campo3"
        Me.Campo3.Style = "font-size: 8.25pt"
        Me.Campo3.Text = Nothing
        Me.Campo3.Top = 0.5527561! '14.03
        Me.Campo3.Width = 6.246458! '158.66
        '
        'Campo4
        '
        Me.Campo4.Height = 0.1562992! '3.97
        Me.Campo4.Left = 1.104331! '28.06
        Me.Campo4.Name = "Campo4"
        Me.Campo4.Style = "font-size: 8.25pt"
        Me.Campo4.Text = Nothing
        Me.Campo4.Top = 0.7094492! '18.016
        Me.Campo4.Width = 6.246458! '158.66
        '
        'Campo5
        '
        Me.Campo5.Height = 0.1562992! '3.97
        Me.Campo5.Left = 1.104331! '28.06
        Me.Campo5.Name = "Campo5"
        Me.Campo5.Style = "font-size: 8.25pt"
        Me.Campo5.Text = Nothing
        Me.Campo5.Top = 0.8653548! '21.98
        Me.Campo5.Width = 6.246458! '158.66
        '
        'Campo6
        '
        Me.Campo6.Height = 0.1562992! '3.97
        Me.Campo6.Left = 1.104331! '28.06
        Me.Campo6.Name = "Campo6"
        Me.Campo6.Style = "font-size: 8.25pt"
        Me.Campo6.Text = Nothing
        Me.Campo6.Top = 1.021654! '25.95
        Me.Campo6.Width = 6.246458! '158.66
        '
        'Campo7
        '
        Me.Campo7.Height = 0.1562992! '3.97
        Me.Campo7.Left = 1.104331! '28.06
        Me.Campo7.Name = "Campo7"
        Me.Campo7.Style = "font-size: 8.25pt"
        Me.Campo7.Text = Nothing
        Me.Campo7.Top = 1.177953! '29.93
        Me.Campo7.Width = 6.246458! '158.66
        '
        'Campo8
        '
        Me.Campo8.Height = 0.1562992! '3.97
        Me.Campo8.Left = 1.104331! '28.06
        Me.Campo8.Name = "Campo8"
        Me.Campo8.Style = "font-size: 8.25pt"
        Me.Campo8.Text = Nothing
        Me.Campo8.Top = 1.334252! '33.9
        Me.Campo8.Width = 6.246458! '158.66
        '
        'Campo9
        '
        Me.Campo9.Height = 0.1562992! '3.97
        Me.Campo9.Left = 1.104331! '28.06
        Me.Campo9.Name = "Campo9"
        Me.Campo9.Style = "font-size: 8.25pt"
        Me.Campo9.Text = Nothing
        Me.Campo9.Top = 1.490551! '37.86
        Me.Campo9.Width = 6.246458! '158.66
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0.25! '6.35
        Me.GroupFooter1.Name = "GroupFooter1"
        Me.GroupFooter1.Visible = False
        '
        'GroupHeaderCampiAggiuntivi
        '
        Me.GroupHeaderCampiAggiuntivi.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Shape4, Me.Label12, Me.LabelCampo1, Me.LabelCampo2, Me.LabelCampo3, Me.LabelCampo4, Me.LabelCampo5, Me.LabelCampo6, Me.LabelCampo7, Me.LabelCampo8, Me.LabelCampo9, Me.Campo1, Me.Campo2, Me.Campo3, Me.Campo4, Me.Campo5, Me.Campo6, Me.Campo7, Me.Campo8, Me.Campo9})
        Me.GroupHeaderCampiAggiuntivi.Height = 1.679167! '42.65
        Me.GroupHeaderCampiAggiuntivi.Name = "GroupHeaderCampiAggiuntivi"
        '
        'Shape4
        '
        Me.Shape4.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape4.Height = 0.2083333! '5.29
        Me.Shape4.Left = 0.07244095! '1.84
        Me.Shape4.LineColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.Shape4.LineWeight = 0.5!
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = 9.999999!
        Me.Shape4.Top = 0.01023622! '0.26
        Me.Shape4.Width = 7.268507! '184.6
        '
        'Label12
        '
        Me.Label12.Height = 0.1574803! '3.999999
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 0.1354331! '3.44
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "color: DimGray; font-size: 9pt; font-weight: bold"
        Me.Label12.Text = "CAMPI AGGIUNTIVI"
        Me.Label12.Top = 0.03110237! '0.79
        Me.Label12.Width = 1.385433! '35.19999
        '
        'GroupFooter2
        '
        Me.GroupFooter2.Height = 0.4157482! '10.56
        Me.GroupFooter2.Name = "GroupFooter2"
        Me.GroupFooter2.Visible = False
        '
        'PageHeader1
        '
        Me.PageHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Shape2, Me.Shape1, Me.Cliente, Me.Fornitore, Me.Vettore, Me.Label1, Me.Label2, Me.Label3, Me.Label4, Me.Label5, Me.Label6, Me.Label7, Me.Label8, Me.Label9, Me.RagioneSociale, Me.CognomeENome, Me.Indirizzo, Me.CapComuneProvincia, Me.Stato, Me.PartitaIvaCodiceFiscale, Me.AlboRea, Me.Nascita, Me.Label11, Me.Codice})
        Me.PageHeader1.Height = 1.180118! '30.0
        Me.PageHeader1.Name = "PageHeader1"
        '
        'Shape2
        '
        Me.Shape2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Shape2.Height = 0.2083333! '5.29
        Me.Shape2.Left = 0.07244095! '1.84
        Me.Shape2.LineColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.Shape2.LineWeight = 0.5!
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = 9.999999!
        Me.Shape2.Top = 0.2594488! '6.59
        Me.Shape2.Width = 7.268507! '184.6
        '
        'Shape1
        '
        Me.Shape1.Height = 0.2083333! '5.29
        Me.Shape1.Left = 0.07401575! '1.88
        Me.Shape1.LineColor = System.Drawing.Color.LightGray
        Me.Shape1.LineWeight = 0.5!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = 9.999999!
        Me.Shape1.Top = 0.02047244! '0.52
        Me.Shape1.Width = 7.268505! '184.6
        '
        'Cliente
        '
        Me.Cliente.Height = 0.1874672! '4.762
        Me.Cliente.Left = 2.090551! '53.1
        Me.Cliente.Name = "Cliente"
        Me.Cliente.Style = "font-size: 9pt"
        Me.Cliente.Text = "Cliente"
        Me.Cliente.Top = 0.03070866! '0.78
        Me.Cliente.Width = 0.6350393! '16.129999
        '
        'Fornitore
        '
        Me.Fornitore.Height = 0.1874672! '4.762
        Me.Fornitore.Left = 3.992126! '101.4
        Me.Fornitore.Name = "Fornitore"
        Me.Fornitore.Style = "font-size: 9pt"
        Me.Fornitore.Text = "Fornitore"
        Me.Fornitore.Top = 0.03070866! '0.78
        Me.Fornitore.Width = 0.8122051! '20.63
        '
        'Vettore
        '
        Me.Vettore.Height = 0.1874672! '4.762
        Me.Vettore.Left = 5.933071! '150.7
        Me.Vettore.Name = "Vettore"
        Me.Vettore.Style = "font-size: 9pt"
        Me.Vettore.Text = "Vettore"
        Me.Vettore.Top = 0.03070866! '0.78
        Me.Vettore.Width = 0.6350396! '16.129999
        '
        'Label1
        '
        Me.Label1.Height = 0.1562994! '3.97
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.07401575! '1.88
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "color: DarkGray; font-size: 8.25pt; font-weight: bold"
        Me.Label1.Text = "RAGIONE SOCIALE:"
        Me.Label1.Top = 0.5074803! '12.89
        Me.Label1.Width = 1.198032! '30.44
        '
        'Label2
        '
        Me.Label2.Height = 0.1562992! '3.97
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 0.07401565! '1.88
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "color: DarkGray; font-size: 8.25pt; font-weight: bold"
        Me.Label2.Text = "INDIRIZZO:"
        Me.Label2.Top = 0.8204722! '20.84
        Me.Label2.Width = 0.7188978! '18.26
        '
        'Label3
        '
        Me.Label3.Height = 0.1562992! '3.97
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 0.07401565! '1.88
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "color: DarkGray; font-size: 8.25pt; font-weight: bold"
        Me.Label3.Text = "CAP / COMUNE / PR.:"
        Me.Label3.Top = 0.9771651! '24.82
        Me.Label3.Width = 1.290551! '32.78
        '
        'Label4
        '
        Me.Label4.Height = 0.1562992! '3.97
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 4.22441! '107.3
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "color: DarkGray; font-size: 8.25pt; font-weight: bold"
        Me.Label4.Text = "STATO:"
        Me.Label4.Top = 0.5082675! '12.91
        Me.Label4.Width = 0.5000002! '12.70001
        '
        'Label5
        '
        Me.Label5.Height = 0.1562992! '3.97
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 0.07401563! '1.88
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "color: DarkGray; font-size: 8.25pt; font-weight: bold"
        Me.Label5.Text = "COGNOME / NOME:"
        Me.Label5.Top = 0.6637793! '16.86
        Me.Label5.Width = 1.198032! '30.44
        '
        'Label6
        '
        Me.Label6.Height = 0.1562992! '3.97
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 4.22441! '107.3
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "color: DarkGray; font-size: 8.25pt; font-weight: bold"
        Me.Label6.Text = "P.IVA / COD. FISC.:"
        Me.Label6.Top = 0.6649606! '16.89
        Me.Label6.Width = 1.104331! '28.05
        '
        'Label7
        '
        Me.Label7.Height = 0.1562992! '3.97
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 4.22441! '107.3
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "color: DarkGray; font-size: 8.25pt; font-weight: bold"
        Me.Label7.Text = "ALBO / N° REA:"
        Me.Label7.Top = 0.8216536! '20.87
        Me.Label7.Width = 0.9688978! '24.61
        '
        'Label8
        '
        Me.Label8.Height = 0.1562992! '3.97
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 4.22441! '107.3
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "color: DarkGray; font-size: 8.25pt; font-weight: bold"
        Me.Label8.Text = "NASCITA:"
        Me.Label8.Top = 0.9783469! '24.85
        Me.Label8.Width = 0.6145671! '15.61
        '
        'Label9
        '
        Me.Label9.Height = 0.1574803! '3.999999
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 0.1354331! '3.44
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "color: DimGray; font-size: 9pt; font-weight: bold"
        Me.Label9.Text = "DATI ANAGRAFICI"
        Me.Label9.Top = 0.2803149! '7.12
        Me.Label9.Width = 1.385433! '35.19999
        '
        'RagioneSociale
        '
        Me.RagioneSociale.Height = 0.1562992! '3.97
        Me.RagioneSociale.Left = 1.272047! '32.31
        Me.RagioneSociale.Name = "RagioneSociale"
        Me.RagioneSociale.Style = "font-size: 8.25pt"
        Me.RagioneSociale.Text = Nothing
        Me.RagioneSociale.Top = 0.5074803! '12.89
        Me.RagioneSociale.Width = 2.952363! '74.99
        '
        'CognomeENome
        '
        Me.CognomeENome.Height = 0.1562992! '3.97
        Me.CognomeENome.Left = 1.272047! '32.31
        Me.CognomeENome.Name = "CognomeENome"
        Me.CognomeENome.Style = "font-size: 8.25pt"
        Me.CognomeENome.Text = Nothing
        Me.CognomeENome.Top = 0.6641731! '16.87
        Me.CognomeENome.Width = 2.952363! '74.99
        '
        'Indirizzo
        '
        Me.Indirizzo.Height = 0.1562992! '3.97
        Me.Indirizzo.Left = 0.7929134! '20.14
        Me.Indirizzo.Name = "Indirizzo"
        Me.Indirizzo.Style = "font-size: 8.25pt"
        Me.Indirizzo.Text = Nothing
        Me.Indirizzo.Top = 0.8208661! '20.85
        Me.Indirizzo.Width = 3.431497! '87.16
        '
        'CapComuneProvincia
        '
        Me.CapComuneProvincia.Height = 0.1562992! '3.97
        Me.CapComuneProvincia.Left = 1.364567! '34.66
        Me.CapComuneProvincia.Name = "CapComuneProvincia"
        Me.CapComuneProvincia.Style = "font-size: 8.25pt"
        Me.CapComuneProvincia.Text = Nothing
        Me.CapComuneProvincia.Top = 0.977559! '24.83
        Me.CapComuneProvincia.Width = 2.859843! '72.64
        '
        'Stato
        '
        Me.Stato.Height = 0.1562992! '3.97
        Me.Stato.Left = 4.72441! '120.0
        Me.Stato.Name = "Stato"
        Me.Stato.Style = "font-size: 8.25pt"
        Me.Stato.Text = Nothing
        Me.Stato.Top = 0.5078745! '12.9
        Me.Stato.Width = 2.626379! '66.71
        '
        'PartitaIvaCodiceFiscale
        '
        Me.PartitaIvaCodiceFiscale.Height = 0.1562992! '3.97
        Me.PartitaIvaCodiceFiscale.Left = 5.328741! '135.35
        Me.PartitaIvaCodiceFiscale.Name = "PartitaIvaCodiceFiscale"
        Me.PartitaIvaCodiceFiscale.Style = "font-size: 8.25pt"
        Me.PartitaIvaCodiceFiscale.Text = Nothing
        Me.PartitaIvaCodiceFiscale.Top = 0.6653547! '16.9
        Me.PartitaIvaCodiceFiscale.Width = 2.022048! '51.36
        '
        'AlboRea
        '
        Me.AlboRea.Height = 0.1562992! '3.97
        Me.AlboRea.Left = 5.193307! '131.91
        Me.AlboRea.Name = "AlboRea"
        Me.AlboRea.Style = "font-size: 8.25pt"
        Me.AlboRea.Text = Nothing
        Me.AlboRea.Top = 0.8220477! '20.88
        Me.AlboRea.Width = 2.155906! '54.76
        '
        'Nascita
        '
        Me.Nascita.Height = 0.1562992! '3.97
        Me.Nascita.Left = 4.838976! '122.91
        Me.Nascita.Name = "Nascita"
        Me.Nascita.Style = "font-size: 8.25pt"
        Me.Nascita.Text = Nothing
        Me.Nascita.Top = 0.9779531! '24.84
        Me.Nascita.Width = 2.510236! '63.76
        '
        'Label11
        '
        Me.Label11.Height = 0.1875! '4.7625
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 0.1456693! '3.7
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "color: DimGray; font-size: 9pt; font-weight: bold"
        Me.Label11.Text = "CODICE:"
        Me.Label11.Top = 0.03110236! '0.79
        Me.Label11.Width = 0.5858268! '14.88
        '
        'Codice
        '
        Me.Codice.Height = 0.1874016! '4.76
        Me.Codice.Left = 0.7314961! '18.58
        Me.Codice.Name = "Codice"
        Me.Codice.Style = "font-size: 9pt"
        Me.Codice.Text = Nothing
        Me.Codice.Top = 0.03110236! '0.79
        Me.Codice.Width = 1.222835! '31.06
        '
        'PageFooter1
        '
        Me.PageFooter1.Height = 0.2783797! '7.07
        Me.PageFooter1.Name = "PageFooter1"
        Me.PageFooter1.Visible = False
        '
        'GroupHeaderPagamentoeBanca
        '
        Me.GroupHeaderPagamentoeBanca.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Shape5, Me.Label19, Me.Label20, Me.Label21, Me.Label22, Me.Label23, Me.Pagamento, Me.Sconti, Me.Listino, Me.CodiceIva, Me.Line1, Me.Label24, Me.Label25, Me.Label26, Me.BancaAgenzia, Me.IbanBic, Me.NotaBanca, Me.Line2, Me.Label30, Me.NoteFido, Me.Label31, Me.Fido})
        Me.GroupHeaderPagamentoeBanca.Height = 1.8125! '46.0375
        Me.GroupHeaderPagamentoeBanca.Name = "GroupHeaderPagamentoeBanca"
        '
        'Shape5
        '
        Me.Shape5.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape5.Height = 0.2083333! '5.29
        Me.Shape5.Left = 0.07401575! '1.88
        Me.Shape5.LineColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.Shape5.LineWeight = 0.5!
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = 9.999999!
        Me.Shape5.Top = 0.01141732! '0.29
        Me.Shape5.Width = 7.268507! '184.6
        '
        'Label19
        '
        Me.Label19.Height = 0.1574803! '3.999999
        Me.Label19.HyperLink = Nothing
        Me.Label19.Left = 0.1354331! '3.44
        Me.Label19.Name = "Label19"
        Me.Label19.Style = "color: DimGray; font-size: 9pt; font-weight: bold"
        Me.Label19.Text = "PAGAMENTO, BANCA E FIDO"
        Me.Label19.Top = 0.03228346! '0.82
        Me.Label19.Width = 1.828346! '46.44
        '
        'Label20
        '
        Me.Label20.Height = 0.1562992! '3.97
        Me.Label20.HyperLink = Nothing
        Me.Label20.Left = 0.07244095! '1.84
        Me.Label20.Name = "Label20"
        Me.Label20.Style = "color: DarkGray; font-size: 8.25pt; font-weight: bold"
        Me.Label20.Text = "PAGAMENTO:"
        Me.Label20.Top = 0.2413386! '6.13
        Me.Label20.Width = 0.903937! '22.95999
        '
        'Label21
        '
        Me.Label21.Height = 0.1562992! '3.97
        Me.Label21.HyperLink = Nothing
        Me.Label21.Left = 0.07559056! '1.92
        Me.Label21.Name = "Label21"
        Me.Label21.Style = "color: DarkGray; font-size: 8.25pt; font-weight: bold"
        Me.Label21.Text = "SCONTI:"
        Me.Label21.Top = 0.3976377! '10.1
        Me.Label21.Width = 0.6129921! '15.56999
        '
        'Label22
        '
        Me.Label22.Height = 0.1562992! '3.97
        Me.Label22.HyperLink = Nothing
        Me.Label22.Left = 0.07559056! '1.92
        Me.Label22.Name = "Label22"
        Me.Label22.Style = "color: DarkGray; font-size: 8.25pt; font-weight: bold"
        Me.Label22.Text = "LISTINO:"
        Me.Label22.Top = 0.5539371! '14.07
        Me.Label22.Width = 0.6129921! '15.56999
        '
        'Label23
        '
        Me.Label23.Height = 0.1562992! '3.97
        Me.Label23.HyperLink = Nothing
        Me.Label23.Left = 0.07559056! '1.92
        Me.Label23.Name = "Label23"
        Me.Label23.Style = "color: DarkGray; font-size: 8.25pt; font-weight: bold"
        Me.Label23.Text = "COD. IVA:"
        Me.Label23.Top = 0.7102364! '18.04
        Me.Label23.Width = 0.6559055! '16.66
        '
        'Pagamento
        '
        Me.Pagamento.Height = 0.1562992! '3.97
        Me.Pagamento.Left = 0.976378! '24.8
        Me.Pagamento.Name = "Pagamento"
        Me.Pagamento.Style = "font-size: 8.25pt"
        Me.Pagamento.Text = Nothing
        Me.Pagamento.Top = 0.2413386! '6.13
        Me.Pagamento.Width = 6.372835! '161.87
        '
        'Sconti
        '
        Me.Sconti.Height = 0.1562992! '3.97
        Me.Sconti.Left = 0.6885827! '17.49
        Me.Sconti.Name = "Sconti"
        Me.Sconti.Style = "font-size: 8.25pt"
        Me.Sconti.Text = Nothing
        Me.Sconti.Top = 0.3976377! '10.1
        Me.Sconti.Width = 6.662205! '169.22
        '
        'Listino
        '
        Me.Listino.Height = 0.1562992! '3.97
        Me.Listino.Left = 0.6885827! '17.49
        Me.Listino.Name = "Listino"
        Me.Listino.Style = "font-size: 8.25pt"
        Me.Listino.Text = Nothing
        Me.Listino.Top = 0.5539371! '14.07
        Me.Listino.Width = 6.662205! '169.22
        '
        'CodiceIva
        '
        Me.CodiceIva.Height = 0.1562992! '3.97
        Me.CodiceIva.Left = 0.7417324! '18.84
        Me.CodiceIva.Name = "CodiceIva"
        Me.CodiceIva.Style = "font-size: 8.25pt"
        Me.CodiceIva.Text = Nothing
        Me.CodiceIva.Top = 0.7102364! '18.04
        Me.CodiceIva.Width = 6.619292! '168.13
        '
        'Line1
        '
        Me.Line1.Height = 0.0! '0.0
        Me.Line1.Left = 0.07244095! '1.84
        Me.Line1.LineColor = System.Drawing.Color.Gainsboro
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.8992127! '22.84
        Me.Line1.Width = 7.281726! '184.96
        Me.Line1.X1 = 0.07244095!
        Me.Line1.X2 = 7.354167!
        Me.Line1.Y1 = 0.8992127!
        Me.Line1.Y2 = 0.8992127!
        '
        'Label24
        '
        Me.Label24.Height = 0.1562992! '3.97
        Me.Label24.HyperLink = Nothing
        Me.Label24.Left = 0.07244095! '1.84
        Me.Label24.Name = "Label24"
        Me.Label24.Style = "color: DarkGray; font-size: 8.25pt; font-weight: bold"
        Me.Label24.Text = "BANCA / AGENZIA:"
        Me.Label24.Top = 0.9299213! '23.62
        Me.Label24.Width = 1.199606! '30.47
        '
        'Label25
        '
        Me.Label25.Height = 0.1562992! '3.97
        Me.Label25.HyperLink = Nothing
        Me.Label25.Left = 0.07559056! '1.92
        Me.Label25.Name = "Label25"
        Me.Label25.Style = "color: DarkGray; font-size: 8.25pt; font-weight: bold"
        Me.Label25.Text = "IBAN / BIC:"
        Me.Label25.Top = 1.08622! '27.59
        Me.Label25.Width = 0.7173228! '18.22
        '
        'Label26
        '
        Me.Label26.Height = 0.1562992! '3.97
        Me.Label26.HyperLink = Nothing
        Me.Label26.Left = 0.07559056! '1.92
        Me.Label26.Name = "Label26"
        Me.Label26.Style = "color: DarkGray; font-size: 8.25pt; font-weight: bold"
        Me.Label26.Text = "NOTE:"
        Me.Label26.Top = 1.242519! '31.56
        Me.Label26.Width = 0.4984252! '12.66
        '
        'BancaAgenzia
        '
        Me.BancaAgenzia.Height = 0.1562992! '3.97
        Me.BancaAgenzia.Left = 1.275197! '32.39
        Me.BancaAgenzia.Name = "BancaAgenzia"
        Me.BancaAgenzia.Style = "font-size: 8.25pt"
        Me.BancaAgenzia.Text = Nothing
        Me.BancaAgenzia.Top = 0.9299213! '23.62
        Me.BancaAgenzia.Width = 6.074016! '154.28
        '
        'IbanBic
        '
        Me.IbanBic.Height = 0.1562992! '3.97
        Me.IbanBic.Left = 0.7929134! '20.14
        Me.IbanBic.Name = "IbanBic"
        Me.IbanBic.Style = "font-size: 8.25pt"
        Me.IbanBic.Text = Nothing
        Me.IbanBic.Top = 1.08622! '27.59
        Me.IbanBic.Width = 6.55315! '166.45
        '
        'NotaBanca
        '
        Me.NotaBanca.Height = 0.1562992! '3.97
        Me.NotaBanca.Left = 0.5740158! '14.58
        Me.NotaBanca.Name = "NotaBanca"
        Me.NotaBanca.Style = "font-size: 8.25pt"
        Me.NotaBanca.Text = Nothing
        Me.NotaBanca.Top = 1.242519! '31.56
        Me.NotaBanca.Width = 6.76693! '171.88
        '
        'Line2
        '
        Me.Line2.Height = 0.0! '0.0
        Me.Line2.Left = 0.07244095! '1.84
        Me.Line2.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 1.430709! '36.34
        Me.Line2.Width = 7.281726! '184.96
        Me.Line2.X1 = 0.07244095!
        Me.Line2.X2 = 7.354167!
        Me.Line2.Y1 = 1.430709!
        Me.Line2.Y2 = 1.430709!
        '
        'Label30
        '
        Me.Label30.Height = 0.1562992! '3.97
        Me.Label30.HyperLink = Nothing
        Me.Label30.Left = 0.07637796! '1.94
        Me.Label30.Name = "Label30"
        Me.Label30.Style = "color: DarkGray; font-size: 8.25pt; font-weight: bold"
        Me.Label30.Text = "NOTE:"
        Me.Label30.Top = 1.617717! '41.09
        Me.Label30.Width = 0.4984251! '12.65999
        '
        'NoteFido
        '
        Me.NoteFido.Height = 0.1562992! '3.97
        Me.NoteFido.Left = 0.5748032! '14.6
        Me.NoteFido.Name = "NoteFido"
        Me.NoteFido.Style = "font-size: 8.25pt"
        Me.NoteFido.Text = Nothing
        Me.NoteFido.Top = 1.617717! '41.09
        Me.NoteFido.Width = 6.76693! '171.88
        '
        'Label31
        '
        Me.Label31.Height = 0.1562992! '3.97
        Me.Label31.HyperLink = Nothing
        Me.Label31.Left = 0.07637796! '1.94
        Me.Label31.Name = "Label31"
        Me.Label31.Style = "color: DarkGray; font-size: 8.25pt; font-weight: bold"
        Me.Label31.Text = "FIDO:"
        Me.Label31.Top = 1.461418! '37.12
        Me.Label31.Width = 0.4984252! '12.66
        '
        'Fido
        '
        Me.Fido.Height = 0.1562992! '3.97
        Me.Fido.Left = 0.5748032! '14.6
        Me.Fido.Name = "Fido"
        Me.Fido.Style = "font-size: 8.25pt"
        Me.Fido.Text = Nothing
        Me.Fido.Top = 1.461418! '37.12
        Me.Fido.Width = 6.772048! '172.01
        '
        'GroupFooter3
        '
        Me.GroupFooter3.Height = 0.25! '6.35
        Me.GroupFooter3.Name = "GroupFooter3"
        Me.GroupFooter3.Visible = False
        '
        'GroupHeaderBancaAssociata
        '
        Me.GroupHeaderBancaAssociata.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Shape6, Me.Label27, Me.IbanBicAssociata, Me.BancaAgenziaAssociata, Me.Label28, Me.Label29})
        Me.GroupHeaderBancaAssociata.Height = 0.6041665! '15.35
        Me.GroupHeaderBancaAssociata.Name = "GroupHeaderBancaAssociata"
        '
        'Shape6
        '
        Me.Shape6.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape6.Height = 0.2083333! '5.29
        Me.Shape6.Left = 0.07244095! '1.84
        Me.Shape6.LineColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.Shape6.LineWeight = 0.5!
        Me.Shape6.Name = "Shape6"
        Me.Shape6.RoundingRadius = 9.999999!
        Me.Shape6.Top = 0.01338583! '0.3400001
        Me.Shape6.Width = 7.268507! '184.6
        '
        'Label27
        '
        Me.Label27.Height = 0.1574803! '3.999999
        Me.Label27.HyperLink = Nothing
        Me.Label27.Left = 0.1338583! '3.4
        Me.Label27.Name = "Label27"
        Me.Label27.Style = "color: DimGray; font-size: 9pt; font-weight: bold"
        Me.Label27.Text = "BANCA ASSOCIATA"
        Me.Label27.Top = 0.03425196! '0.87
        Me.Label27.Width = 1.828346! '46.44
        '
        'IbanBicAssociata
        '
        Me.IbanBicAssociata.Height = 0.1562992! '3.97
        Me.IbanBicAssociata.Left = 0.7944883! '20.18
        Me.IbanBicAssociata.Name = "IbanBicAssociata"
        Me.IbanBicAssociata.Style = "font-size: 8.25pt"
        Me.IbanBicAssociata.Text = Nothing
        Me.IbanBicAssociata.Top = 0.4074803! '10.35
        Me.IbanBicAssociata.Width = 6.55315! '166.45
        '
        'BancaAgenziaAssociata
        '
        Me.BancaAgenziaAssociata.Height = 0.1562992! '3.97
        Me.BancaAgenziaAssociata.Left = 1.266536! '32.17
        Me.BancaAgenziaAssociata.Name = "BancaAgenziaAssociata"
        Me.BancaAgenziaAssociata.Style = "font-size: 8.25pt"
        Me.BancaAgenziaAssociata.Text = Nothing
        Me.BancaAgenziaAssociata.Top = 0.2511811! '6.38
        Me.BancaAgenziaAssociata.Width = 6.074016! '154.28
        '
        'Label28
        '
        Me.Label28.Height = 0.1562992! '3.97
        Me.Label28.HyperLink = Nothing
        Me.Label28.Left = 0.07401599! '1.88
        Me.Label28.Name = "Label28"
        Me.Label28.Style = "color: DarkGray; font-size: 8.25pt; font-weight: bold"
        Me.Label28.Text = "BANCA / AGENZIA:"
        Me.Label28.Top = 0.2511809! '6.38
        Me.Label28.Width = 1.199606! '30.47
        '
        'Label29
        '
        Me.Label29.Height = 0.1562992! '3.97
        Me.Label29.HyperLink = Nothing
        Me.Label29.Left = 0.07716557! '1.96
        Me.Label29.Name = "Label29"
        Me.Label29.Style = "color: DarkGray; font-size: 8.25pt; font-weight: bold"
        Me.Label29.Text = "IBAN / BIC:"
        Me.Label29.Top = 0.4074803! '10.35
        Me.Label29.Width = 0.7173229! '18.22
        '
        'GroupFooter4
        '
        Me.GroupFooter4.Height = 0.25! '6.35
        Me.GroupFooter4.Name = "GroupFooter4"
        Me.GroupFooter4.Visible = False
        '
        'GroupHeader5
        '
        Me.GroupHeader5.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Shape7, Me.Label32})
        Me.GroupHeader5.Height = 0.242208! '6.15
        Me.GroupHeader5.Name = "GroupHeader5"
        '
        'Shape7
        '
        Me.Shape7.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape7.Height = 0.2083333! '5.29
        Me.Shape7.Left = 0.07401575! '1.88
        Me.Shape7.LineColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.Shape7.LineWeight = 0.5!
        Me.Shape7.Name = "Shape7"
        Me.Shape7.RoundingRadius = 9.999999!
        Me.Shape7.Top = 0.01181102! '0.3
        Me.Shape7.Width = 7.268507! '184.6
        '
        'Label32
        '
        Me.Label32.Height = 0.1574803! '3.999999
        Me.Label32.HyperLink = Nothing
        Me.Label32.Left = 0.135433! '3.44
        Me.Label32.Name = "Label32"
        Me.Label32.Style = "color: DimGray; font-size: 9pt; font-weight: bold"
        Me.Label32.Text = "DESTINAZIONI"
        Me.Label32.Top = 0.03267719! '0.83
        Me.Label32.Width = 1.620079! '41.15
        '
        'GroupFooter5
        '
        Me.GroupFooter5.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Shape8, Me.Label33, Me.Note})
        Me.GroupFooter5.Height = 0.4374999! '11.10999
        Me.GroupFooter5.Name = "GroupFooter5"
        Me.GroupFooter5.Visible = False
        '
        'Shape8
        '
        Me.Shape8.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape8.Height = 0.2083333! '5.29
        Me.Shape8.Left = 0.07322835! '1.86
        Me.Shape8.LineColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.Shape8.LineWeight = 0.5!
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = 9.999999!
        Me.Shape8.Top = 0.01023622! '0.26
        Me.Shape8.Width = 7.268507! '184.6
        '
        'Label33
        '
        Me.Label33.Height = 0.1574803! '3.999999
        Me.Label33.HyperLink = Nothing
        Me.Label33.Left = 0.1346456! '3.42
        Me.Label33.Name = "Label33"
        Me.Label33.Style = "color: DimGray; font-size: 9pt; font-weight: bold"
        Me.Label33.Text = "NOTE"
        Me.Label33.Top = 0.0311024! '0.79
        Me.Label33.Width = 1.828346! '46.44
        '
        'Note
        '
        Me.Note.Height = 0.1562992! '3.97
        Me.Note.Left = 0.07322835! '1.86
        Me.Note.Name = "Note"
        Me.Note.Style = "font-size: 8.25pt"
        Me.Note.Text = Nothing
        Me.Note.Top = 0.2492126! '6.32999
        Me.Note.Width = 7.259843! '184.4
        '
        'LogoFull
        '
        Me.LogoFull.Height = 1.456693! '37.0
        Me.LogoFull.HyperLink = Nothing
        Me.LogoFull.ImageData = CType(resources.GetObject("LogoFull.ImageData"), System.IO.Stream)
        Me.LogoFull.Left = 0.09212598! '2.34
        Me.LogoFull.Name = "LogoFull"
        Me.LogoFull.SizeMode = DataDynamics.ActiveReports.SizeModes.Stretch
        Me.LogoFull.Top = 0.03070866! '0.78
        Me.LogoFull.Visible = False
        Me.LogoFull.Width = 7.283465! '185.0
        '
        'StampaSchedaAnagrafica
        '
        Me.MasterReport = False
        OleDBDataSource1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=F:\SVILUPPO\Sollerix 2012\Progetto\Bin" & _
            "\Debug\Azienda1.ftt;Jet OLEDB:Database Password=<DATABASE_PASSWORD>"
        OleDBDataSource1.SQL = "Select * FROM TabellaConfigurazioni, TabellaLogoAzienda, TabellaArticoli"
        Me.DataSource = OleDBDataSource1
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.3937007!
        Me.PageSettings.Margins.Left = 0.3937007!
        Me.PageSettings.Margins.Right = 0.3937007!
        Me.PageSettings.Margins.Top = 0.3937007!
        Me.PageSettings.PaperHeight = 11.69291!
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PageSettings.PaperWidth = 8.267716!
        Me.PrintWidth = 7.480315! '190.0
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.ReportHeader1)
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.GroupHeaderContatti)
        Me.Sections.Add(Me.GroupHeaderCampiAggiuntivi)
        Me.Sections.Add(Me.GroupHeaderPagamentoeBanca)
        Me.Sections.Add(Me.GroupHeaderBancaAssociata)
        Me.Sections.Add(Me.GroupHeader5)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.GroupFooter5)
        Me.Sections.Add(Me.GroupFooter4)
        Me.Sections.Add(Me.GroupFooter3)
        Me.Sections.Add(Me.GroupFooter2)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter1)
        Me.Sections.Add(Me.ReportFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font" & _
                    "-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ital" & _
                    "ic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione_RagioneSociale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione_Riga1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione_Riga2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione_Riga3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione_Riga4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione_Riga5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RagioneSocialeDestinazione, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IndirizzoDestinazione, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CapDestinazione, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComuneDestinazione, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProvinciaDestinazione, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatoDestinazione, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TelefonoDestinazione, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Destinazione, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelDestinazionePredefinita, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DestinazionePredefinita, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelEmail1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelEmail2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelWeb1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelWeb2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RiferimentoPersona, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TelefonoCasa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TelefonoUfficio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CellularePersonale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CellulareUfficio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Email1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Email2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SitoWeb1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SitoWeb2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PEC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CodiceUfficio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelCampo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelCampo2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelCampo3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelCampo4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelCampo5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelCampo6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelCampo7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelCampo8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelCampo9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Campo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Campo2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Campo3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Campo4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Campo5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Campo6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Campo7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Campo8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Campo9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cliente, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fornitore, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Vettore, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RagioneSociale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CognomeENome, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Indirizzo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CapComuneProvincia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Stato, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PartitaIvaCodiceFiscale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AlboRea, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Nascita, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Codice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pagamento, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sconti, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Listino, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CodiceIva, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BancaAgenzia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IbanBic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NotaBanca, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NoteFido, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fido, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IbanBicAssociata, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BancaAgenziaAssociata, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Note, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LogoFull, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
End Class
