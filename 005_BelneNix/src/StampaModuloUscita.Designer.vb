<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StampaModuloUscita
    Inherits DataDynamics.ActiveReports.ActiveReport

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Descrizione di componente necessaria per Progettazione report
    Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StampaModuloUscita))
        Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader
        Me.Shape3 = New DataDynamics.ActiveReports.Shape
        Me.Logo = New DataDynamics.ActiveReports.Picture
        Me.Intestazione_RagioneSociale = New DataDynamics.ActiveReports.TextBox
        Me.Intestazione_Riga1 = New DataDynamics.ActiveReports.TextBox
        Me.LineaIntestazione = New DataDynamics.ActiveReports.Line
        Me.Intestazione_Riga2 = New DataDynamics.ActiveReports.TextBox
        Me.Intestazione_Riga3 = New DataDynamics.ActiveReports.TextBox
        Me.Intestazione_Riga4 = New DataDynamics.ActiveReports.TextBox
        Me.Intestazione_Riga5 = New DataDynamics.ActiveReports.TextBox
        Me.LogoFull = New DataDynamics.ActiveReports.Picture
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.Line1 = New DataDynamics.ActiveReports.Line
        Me.TipoDocumento1 = New DataDynamics.ActiveReports.Label
        Me.Cliente1 = New DataDynamics.ActiveReports.TextBox
        Me.Cliente3 = New DataDynamics.ActiveReports.TextBox
        Me.Cliente2 = New DataDynamics.ActiveReports.TextBox
        Me.Cliente4 = New DataDynamics.ActiveReports.TextBox
        Me.Cliente5 = New DataDynamics.ActiveReports.TextBox
        Me.NumeroDocumento1 = New DataDynamics.ActiveReports.Label
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.DataDocumento1 = New DataDynamics.ActiveReports.Label
        Me.Pagine = New DataDynamics.ActiveReports.ReportInfo
        Me.PagineTotali = New DataDynamics.ActiveReports.TextBox
        Me.Line3 = New DataDynamics.ActiveReports.Line
        Me.Shape2 = New DataDynamics.ActiveReports.Shape
        Me.Label6 = New DataDynamics.ActiveReports.Label
        Me.InterventoRiparazioneRichiesta = New DataDynamics.ActiveReports.TextBox
        Me.Presso1 = New DataDynamics.ActiveReports.TextBox
        Me.Presso2 = New DataDynamics.ActiveReports.TextBox
        Me.Presso3 = New DataDynamics.ActiveReports.TextBox
        Me.Presso4 = New DataDynamics.ActiveReports.TextBox
        Me.Presso5 = New DataDynamics.ActiveReports.TextBox
        Me.LabelPresso = New DataDynamics.ActiveReports.Label
        Me.LineaPresso = New DataDynamics.ActiveReports.Line
        Me.Label4 = New DataDynamics.ActiveReports.Label
        Me.Line11 = New DataDynamics.ActiveReports.Line
        Me.Line12 = New DataDynamics.ActiveReports.Line
        Me.Line13 = New DataDynamics.ActiveReports.Line
        Me.Line14 = New DataDynamics.ActiveReports.Line
        Me.Line15 = New DataDynamics.ActiveReports.Line
        Me.Line16 = New DataDynamics.ActiveReports.Line
        Me.Line22 = New DataDynamics.ActiveReports.Line
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.LabelCodice = New DataDynamics.ActiveReports.Label
        Me.LabelDescrizione = New DataDynamics.ActiveReports.Label
        Me.LabelQta = New DataDynamics.ActiveReports.Label
        Me.Detail1 = New DataDynamics.ActiveReports.Detail
        Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter
        Me.ReportHeader1 = New DataDynamics.ActiveReports.ReportHeader
        Me.ReportFooter1 = New DataDynamics.ActiveReports.ReportFooter
        Me.Incaricato = New DataDynamics.ActiveReports.TextBox
        Me.Label7 = New DataDynamics.ActiveReports.Label
        Me.Shape1 = New DataDynamics.ActiveReports.Shape
        Me.Line5 = New DataDynamics.ActiveReports.Line
        Me.Line6 = New DataDynamics.ActiveReports.Line
        Me.Label5 = New DataDynamics.ActiveReports.Label
        Me.Label8 = New DataDynamics.ActiveReports.Label
        Me.Label9 = New DataDynamics.ActiveReports.Label
        Me.Clausole = New DataDynamics.ActiveReports.TextBox
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
        Me.Label10 = New DataDynamics.ActiveReports.Label
        Me.Line18 = New DataDynamics.ActiveReports.Line
        Me.Line2 = New DataDynamics.ActiveReports.Line
        Me.Line4 = New DataDynamics.ActiveReports.Line
        Me.Line7 = New DataDynamics.ActiveReports.Line
        Me.Line8 = New DataDynamics.ActiveReports.Line
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
        Me.GroupHeader3 = New DataDynamics.ActiveReports.GroupHeader
        Me.GroupFooter3 = New DataDynamics.ActiveReports.GroupFooter
        Me.LabelDataEdOraIntervento = New DataDynamics.ActiveReports.Label
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_RagioneSociale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_Riga1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_Riga2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_Riga3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_Riga4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_Riga5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LogoFull, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TipoDocumento1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cliente1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cliente3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cliente2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cliente4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cliente5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumeroDocumento1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataDocumento1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pagine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PagineTotali, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InterventoRiparazioneRichiesta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Presso1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Presso2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Presso3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Presso4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Presso5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelPresso, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelCodice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelDescrizione, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelQta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Incaricato, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Clausole, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelDataEdOraIntervento, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader1
        '
        Me.PageHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Shape3, Me.Logo, Me.Intestazione_RagioneSociale, Me.Intestazione_Riga1, Me.LineaIntestazione, Me.Intestazione_Riga2, Me.Intestazione_Riga3, Me.Intestazione_Riga4, Me.Intestazione_Riga5, Me.LogoFull, Me.Label1, Me.Line1, Me.TipoDocumento1, Me.Cliente1, Me.Cliente3, Me.Cliente2, Me.Cliente4, Me.Cliente5, Me.NumeroDocumento1, Me.Label2, Me.DataDocumento1, Me.Pagine, Me.PagineTotali, Me.Line3, Me.Shape2, Me.Label6, Me.InterventoRiparazioneRichiesta, Me.Presso1, Me.Presso2, Me.Presso3, Me.Presso4, Me.Presso5, Me.LabelPresso, Me.LineaPresso, Me.Label4, Me.Line11, Me.Line12, Me.Line13, Me.Line14, Me.Line15, Me.Line16, Me.Line22, Me.LabelDataEdOraIntervento})
        Me.PageHeader1.Height = 6.296095!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'Shape3
        '
        Me.Shape3.Height = 1.090157!
        Me.Shape3.Left = 0.06141734!
        Me.Shape3.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = 9.999999!
        Me.Shape3.Top = 1.551969!
        Me.Shape3.Width = 7.28937!
        '
        'Logo
        '
        Me.Logo.Height = 1.417323!
        Me.Logo.HyperLink = Nothing
        Me.Logo.ImageData = CType(resources.GetObject("Logo.ImageData"), System.IO.Stream)
        Me.Logo.Left = 0.09212599!
        Me.Logo.Name = "Logo"
        Me.Logo.SizeMode = DataDynamics.ActiveReports.SizeModes.Stretch
        Me.Logo.Top = 0.07165354!
        Me.Logo.Width = 1.889764!
        '
        'Intestazione_RagioneSociale
        '
        Me.Intestazione_RagioneSociale.Height = 0.2917323!
        Me.Intestazione_RagioneSociale.Left = 2.126772!
        Me.Intestazione_RagioneSociale.Name = "Intestazione_RagioneSociale"
        Me.Intestazione_RagioneSociale.Style = "font-size: 15.75pt; font-weight: bold; vertical-align: middle"
        Me.Intestazione_RagioneSociale.Text = "Ragione Sociale"
        Me.Intestazione_RagioneSociale.Top = 0.0818897!
        Me.Intestazione_RagioneSociale.Width = 5.233859!
        '
        'Intestazione_Riga1
        '
        Me.Intestazione_Riga1.Height = 0.1771653!
        Me.Intestazione_Riga1.Left = 2.126772!
        Me.Intestazione_Riga1.Name = "Intestazione_Riga1"
        Me.Intestazione_Riga1.Style = "font-size: 9pt"
        Me.Intestazione_Riga1.Text = "Riga1"
        Me.Intestazione_Riga1.Top = 0.4755905!
        Me.Intestazione_Riga1.Width = 5.232283!
        '
        'LineaIntestazione
        '
        Me.LineaIntestazione.Height = 0.001574785!
        Me.LineaIntestazione.Left = 2.126772!
        Me.LineaIntestazione.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LineaIntestazione.LineWeight = 3.0!
        Me.LineaIntestazione.Name = "LineaIntestazione"
        Me.LineaIntestazione.Top = 0.4322834!
        Me.LineaIntestazione.Width = 5.233857!
        Me.LineaIntestazione.X1 = 2.126772!
        Me.LineaIntestazione.X2 = 7.360629!
        Me.LineaIntestazione.Y1 = 0.4322834!
        Me.LineaIntestazione.Y2 = 0.4338582!
        '
        'Intestazione_Riga2
        '
        Me.Intestazione_Riga2.Height = 0.1771653!
        Me.Intestazione_Riga2.Left = 2.126378!
        Me.Intestazione_Riga2.Name = "Intestazione_Riga2"
        Me.Intestazione_Riga2.Style = "font-size: 9pt"
        Me.Intestazione_Riga2.Text = "Riga2"
        Me.Intestazione_Riga2.Top = 0.652756!
        Me.Intestazione_Riga2.Width = 5.228346!
        '
        'Intestazione_Riga3
        '
        Me.Intestazione_Riga3.Height = 0.1771653!
        Me.Intestazione_Riga3.Left = 2.131102!
        Me.Intestazione_Riga3.Name = "Intestazione_Riga3"
        Me.Intestazione_Riga3.Style = "font-size: 9pt"
        Me.Intestazione_Riga3.Text = "Riga3"
        Me.Intestazione_Riga3.Top = 0.8299211!
        Me.Intestazione_Riga3.Width = 5.228346!
        '
        'Intestazione_Riga4
        '
        Me.Intestazione_Riga4.Height = 0.1771653!
        Me.Intestazione_Riga4.Left = 2.131102!
        Me.Intestazione_Riga4.Name = "Intestazione_Riga4"
        Me.Intestazione_Riga4.Style = "font-size: 9pt"
        Me.Intestazione_Riga4.Text = "Riga4"
        Me.Intestazione_Riga4.Top = 1.007087!
        Me.Intestazione_Riga4.Width = 5.228346!
        '
        'Intestazione_Riga5
        '
        Me.Intestazione_Riga5.Height = 0.1771653!
        Me.Intestazione_Riga5.Left = 2.131102!
        Me.Intestazione_Riga5.Name = "Intestazione_Riga5"
        Me.Intestazione_Riga5.Style = "font-size: 9pt"
        Me.Intestazione_Riga5.Text = "Riga5"
        Me.Intestazione_Riga5.Top = 1.184252!
        Me.Intestazione_Riga5.Width = 5.234253!
        '
        'LogoFull
        '
        Me.LogoFull.Height = 1.456693!
        Me.LogoFull.HyperLink = Nothing
        Me.LogoFull.ImageData = CType(resources.GetObject("LogoFull.ImageData"), System.IO.Stream)
        Me.LogoFull.Left = 0.07755906!
        Me.LogoFull.Name = "LogoFull"
        Me.LogoFull.SizeMode = DataDynamics.ActiveReports.SizeModes.Stretch
        Me.LogoFull.Top = 0.04094489!
        Me.LogoFull.Visible = False
        Me.LogoFull.Width = 7.283465!
        '
        'Label1
        '
        Me.Label1.Height = 0.1574803!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.07165354!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "background-color: WhiteSmoke; color: Black; font-size: 9pt; font-weight: bold"
        Me.Label1.Text = "DATI CLIENTE"
        Me.Label1.Top = 1.562205!
        Me.Label1.Width = 7.268898!
        '
        'Line1
        '
        Me.Line1.Height = 0.924409!
        Me.Line1.Left = 5.697245!
        Me.Line1.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 1.717717!
        Me.Line1.Width = 0.001180649!
        Me.Line1.X1 = 5.698426!
        Me.Line1.X2 = 5.697245!
        Me.Line1.Y1 = 2.642126!
        Me.Line1.Y2 = 1.717717!
        '
        'TipoDocumento1
        '
        Me.TipoDocumento1.Height = 0.1771654!
        Me.TipoDocumento1.HyperLink = Nothing
        Me.TipoDocumento1.Left = 5.724803!
        Me.TipoDocumento1.Name = "TipoDocumento1"
        Me.TipoDocumento1.Style = "font-size: 9pt; font-weight: bold; text-align: right"
        Me.TipoDocumento1.Text = "TipoDocumento"
        Me.TipoDocumento1.Top = 1.749606!
        Me.TipoDocumento1.Width = 1.579528!
        '
        'Cliente1
        '
        Me.Cliente1.Height = 0.1771654!
        Me.Cliente1.Left = 0.09212599!
        Me.Cliente1.MultiLine = False
        Me.Cliente1.Name = "Cliente1"
        Me.Cliente1.Style = "font-size: 9pt; font-weight: bold"
        Me.Cliente1.Text = Nothing
        Me.Cliente1.Top = 1.73937!
        Me.Cliente1.Width = 2.719292!
        '
        'Cliente3
        '
        Me.Cliente3.Height = 0.1771654!
        Me.Cliente3.Left = 0.09212599!
        Me.Cliente3.Name = "Cliente3"
        Me.Cliente3.Style = "font-size: 9pt; font-weight: normal"
        Me.Cliente3.Text = Nothing
        Me.Cliente3.Top = 2.093701!
        Me.Cliente3.Width = 2.719292!
        '
        'Cliente2
        '
        Me.Cliente2.Height = 0.1771654!
        Me.Cliente2.Left = 0.09212599!
        Me.Cliente2.Name = "Cliente2"
        Me.Cliente2.Style = "font-size: 9pt; font-weight: normal"
        Me.Cliente2.Text = Nothing
        Me.Cliente2.Top = 1.916536!
        Me.Cliente2.Width = 2.719292!
        '
        'Cliente4
        '
        Me.Cliente4.Height = 0.1771654!
        Me.Cliente4.Left = 0.09212599!
        Me.Cliente4.Name = "Cliente4"
        Me.Cliente4.Style = "font-size: 9pt; font-weight: normal"
        Me.Cliente4.Text = Nothing
        Me.Cliente4.Top = 2.270866!
        Me.Cliente4.Width = 2.719292!
        '
        'Cliente5
        '
        Me.Cliente5.Height = 0.1771654!
        Me.Cliente5.Left = 0.09212599!
        Me.Cliente5.Name = "Cliente5"
        Me.Cliente5.Style = "font-size: 9pt; font-weight: normal"
        Me.Cliente5.Text = Nothing
        Me.Cliente5.Top = 2.448032!
        Me.Cliente5.Width = 2.719292!
        '
        'NumeroDocumento1
        '
        Me.NumeroDocumento1.Height = 0.1771654!
        Me.NumeroDocumento1.HyperLink = Nothing
        Me.NumeroDocumento1.Left = 5.724803!
        Me.NumeroDocumento1.Name = "NumeroDocumento1"
        Me.NumeroDocumento1.Style = "font-size: 9pt; font-weight: bold; text-align: right"
        Me.NumeroDocumento1.Text = "NumeroDocumento"
        Me.NumeroDocumento1.Top = 1.926379!
        Me.NumeroDocumento1.Width = 1.582678!
        '
        'Label2
        '
        Me.Label2.Height = 0.1665354!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 5.724803!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "font-size: 9pt; text-align: right"
        Me.Label2.Text = "Data documento"
        Me.Label2.Top = 2.268111!
        Me.Label2.Width = 1.579528!
        '
        'DataDocumento1
        '
        Me.DataDocumento1.Height = 0.1665354!
        Me.DataDocumento1.HyperLink = Nothing
        Me.DataDocumento1.Left = 5.724803!
        Me.DataDocumento1.Name = "DataDocumento1"
        Me.DataDocumento1.Style = "font-size: 9pt; font-weight: bold; text-align: right"
        Me.DataDocumento1.Text = "DataDocumento"
        Me.DataDocumento1.Top = 2.435433!
        Me.DataDocumento1.Width = 1.579528!
        '
        'Pagine
        '
        Me.Pagine.CanGrow = False
        Me.Pagine.FormatString = "Pagina {PageNumber} di {PageCount}"
        Me.Pagine.Height = 0.1456693!
        Me.Pagine.Left = 4.847638!
        Me.Pagine.Name = "Pagine"
        Me.Pagine.Style = "color: DimGray; font-size: 9pt; font-style: italic; text-align: right; vertical-" & _
            "align: middle"
        Me.Pagine.Top = 1.551969!
        Me.Pagine.Width = 2.503068!
        '
        'PagineTotali
        '
        Me.PagineTotali.Height = 0.1561024!
        Me.PagineTotali.Left = 4.910236!
        Me.PagineTotali.Name = "PagineTotali"
        Me.PagineTotali.SummaryType = DataDynamics.ActiveReports.SummaryType.PageCount
        Me.PagineTotali.Text = "PagineTotali"
        Me.PagineTotali.Top = 1.551969!
        Me.PagineTotali.Visible = False
        Me.PagineTotali.Width = 0.3647796!
        '
        'Line3
        '
        Me.Line3.Height = 0!
        Me.Line3.Left = 0.05118111!
        Me.Line3.LineColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 1.535433!
        Me.Line3.Visible = False
        Me.Line3.Width = 7.273229!
        Me.Line3.X1 = 0.05118111!
        Me.Line3.X2 = 7.32441!
        Me.Line3.Y1 = 1.535433!
        Me.Line3.Y2 = 1.535433!
        '
        'Shape2
        '
        Me.Shape2.Height = 1.479922!
        Me.Shape2.Left = 0.06732284!
        Me.Shape2.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = 9.999999!
        Me.Shape2.Top = 2.683858!
        Me.Shape2.Width = 7.292127!
        '
        'Label6
        '
        Me.Label6.Height = 0.1574803!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 0.07125985!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "background-color: WhiteSmoke; color: Black; font-size: 9pt; font-weight: bold"
        Me.Label6.Text = "Intervento Richiesto"
        Me.Label6.Top = 2.698032!
        Me.Label6.Width = 7.269292!
        '
        'InterventoRiparazioneRichiesta
        '
        Me.InterventoRiparazioneRichiesta.DataField = "InterventoRiparazioneRichiesta"
        Me.InterventoRiparazioneRichiesta.Height = 1.251969!
        Me.InterventoRiparazioneRichiesta.Left = 0.09212599!
        Me.InterventoRiparazioneRichiesta.Name = "InterventoRiparazioneRichiesta"
        Me.InterventoRiparazioneRichiesta.Style = "font-size: 9pt; font-weight: normal"
        Me.InterventoRiparazioneRichiesta.Text = Nothing
        Me.InterventoRiparazioneRichiesta.Top = 2.886221!
        Me.InterventoRiparazioneRichiesta.Width = 7.232284!
        '
        'Presso1
        '
        Me.Presso1.Height = 0.1771654!
        Me.Presso1.Left = 2.897244!
        Me.Presso1.MultiLine = False
        Me.Presso1.Name = "Presso1"
        Me.Presso1.Style = "font-size: 9pt; font-weight: bold"
        Me.Presso1.Text = Nothing
        Me.Presso1.Top = 1.738977!
        Me.Presso1.Width = 2.719291!
        '
        'Presso2
        '
        Me.Presso2.Height = 0.1771654!
        Me.Presso2.Left = 2.897244!
        Me.Presso2.Name = "Presso2"
        Me.Presso2.Style = "font-size: 9pt; font-weight: normal"
        Me.Presso2.Text = Nothing
        Me.Presso2.Top = 1.916143!
        Me.Presso2.Width = 2.719292!
        '
        'Presso3
        '
        Me.Presso3.Height = 0.1771654!
        Me.Presso3.Left = 2.897244!
        Me.Presso3.Name = "Presso3"
        Me.Presso3.Style = "font-size: 9pt; font-weight: normal"
        Me.Presso3.Text = Nothing
        Me.Presso3.Top = 2.093307!
        Me.Presso3.Width = 2.719292!
        '
        'Presso4
        '
        Me.Presso4.Height = 0.1771654!
        Me.Presso4.Left = 2.897244!
        Me.Presso4.Name = "Presso4"
        Me.Presso4.Style = "font-size: 9pt; font-weight: normal"
        Me.Presso4.Text = Nothing
        Me.Presso4.Top = 2.270473!
        Me.Presso4.Width = 2.719292!
        '
        'Presso5
        '
        Me.Presso5.Height = 0.1771654!
        Me.Presso5.Left = 2.897244!
        Me.Presso5.Name = "Presso5"
        Me.Presso5.Style = "font-size: 9pt; font-weight: normal"
        Me.Presso5.Text = Nothing
        Me.Presso5.Top = 2.447638!
        Me.Presso5.Width = 2.719292!
        '
        'LabelPresso
        '
        Me.LabelPresso.Height = 0.1677167!
        Me.LabelPresso.HyperLink = Nothing
        Me.LabelPresso.Left = 2.90748!
        Me.LabelPresso.Name = "LabelPresso"
        Me.LabelPresso.Style = "font-size: 9pt; font-weight: bold"
        Me.LabelPresso.Text = "PRESSO"
        Me.LabelPresso.Top = 1.551969!
        Me.LabelPresso.Width = 1.322917!
        '
        'LineaPresso
        '
        Me.LineaPresso.Height = 0.9244101!
        Me.LineaPresso.Left = 2.852362!
        Me.LineaPresso.LineColor = System.Drawing.Color.LightGray
        Me.LineaPresso.LineWeight = 1.0!
        Me.LineaPresso.Name = "LineaPresso"
        Me.LineaPresso.Top = 1.717716!
        Me.LineaPresso.Visible = False
        Me.LineaPresso.Width = 0!
        Me.LineaPresso.X1 = 2.852362!
        Me.LineaPresso.X2 = 2.852362!
        Me.LineaPresso.Y1 = 2.642126!
        Me.LineaPresso.Y2 = 1.717716!
        '
        'Label4
        '
        Me.Label4.Height = 0.1574803!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 0.06141733!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "background-color: WhiteSmoke; color: Black; font-size: 9pt; font-weight: bold"
        Me.Label4.Text = "Intervento Effettuato"
        Me.Label4.Top = 4.260237!
        Me.Label4.Width = 7.289368!
        '
        'Line11
        '
        Me.Line11.Height = 0!
        Me.Line11.Left = 0.07755906!
        Me.Line11.LineColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.Line11.LineWeight = 1.0!
        Me.Line11.Name = "Line11"
        Me.Line11.Top = 5.824016!
        Me.Line11.Width = 7.283471!
        Me.Line11.X1 = 0.07755906!
        Me.Line11.X2 = 7.36103!
        Me.Line11.Y1 = 5.824016!
        Me.Line11.Y2 = 5.824016!
        '
        'Line12
        '
        Me.Line12.Height = 0!
        Me.Line12.Left = 0.07755906!
        Me.Line12.LineColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.Line12.LineWeight = 1.0!
        Me.Line12.Name = "Line12"
        Me.Line12.Top = 5.586221!
        Me.Line12.Width = 7.283465!
        Me.Line12.X1 = 0.07755906!
        Me.Line12.X2 = 7.361024!
        Me.Line12.Y1 = 5.586221!
        Me.Line12.Y2 = 5.586221!
        '
        'Line13
        '
        Me.Line13.Height = 0!
        Me.Line13.Left = 0.07755906!
        Me.Line13.LineColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.Line13.LineWeight = 1.0!
        Me.Line13.Name = "Line13"
        Me.Line13.Top = 5.334646!
        Me.Line13.Width = 7.283471!
        Me.Line13.X1 = 0.07755906!
        Me.Line13.X2 = 7.36103!
        Me.Line13.Y1 = 5.334646!
        Me.Line13.Y2 = 5.334646!
        '
        'Line14
        '
        Me.Line14.Height = 0!
        Me.Line14.Left = 0.07755906!
        Me.Line14.LineColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.Line14.LineWeight = 1.0!
        Me.Line14.Name = "Line14"
        Me.Line14.Top = 5.096851!
        Me.Line14.Width = 7.283465!
        Me.Line14.X1 = 0.07755906!
        Me.Line14.X2 = 7.361024!
        Me.Line14.Y1 = 5.096851!
        Me.Line14.Y2 = 5.096851!
        '
        'Line15
        '
        Me.Line15.Height = 0!
        Me.Line15.Left = 0.07322835!
        Me.Line15.LineColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.Line15.LineWeight = 1.0!
        Me.Line15.Name = "Line15"
        Me.Line15.Top = 4.880709!
        Me.Line15.Width = 7.28347!
        Me.Line15.X1 = 0.07322835!
        Me.Line15.X2 = 7.356698!
        Me.Line15.Y1 = 4.880709!
        Me.Line15.Y2 = 4.880709!
        '
        'Line16
        '
        Me.Line16.Height = 0!
        Me.Line16.Left = 0.07322835!
        Me.Line16.LineColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.Line16.LineWeight = 1.0!
        Me.Line16.Name = "Line16"
        Me.Line16.Top = 4.642914!
        Me.Line16.Width = 7.283462!
        Me.Line16.X1 = 0.07322835!
        Me.Line16.X2 = 7.35669!
        Me.Line16.Y1 = 4.642914!
        Me.Line16.Y2 = 4.642914!
        '
        'Line22
        '
        Me.Line22.Height = 0!
        Me.Line22.Left = 0.07165354!
        Me.Line22.LineColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.Line22.LineWeight = 1.0!
        Me.Line22.Name = "Line22"
        Me.Line22.Top = 6.062599!
        Me.Line22.Width = 7.283469!
        Me.Line22.X1 = 0.07165354!
        Me.Line22.X2 = 7.355122!
        Me.Line22.Y1 = 6.062599!
        Me.Line22.Y2 = 6.062599!
        '
        'Label3
        '
        Me.Label3.Height = 0.1574803!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 0.07165354!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "background-color: WhiteSmoke; color: Black; font-size: 9pt; font-weight: bold"
        Me.Label3.Text = ""
        Me.Label3.Top = 0.01023698!
        Me.Label3.Width = 7.28937!
        '
        'LabelCodice
        '
        Me.LabelCodice.Height = 0.1771652!
        Me.LabelCodice.HyperLink = Nothing
        Me.LabelCodice.Left = 0.1228346!
        Me.LabelCodice.Name = "LabelCodice"
        Me.LabelCodice.Style = "font-size: 9pt; font-weight: bold"
        Me.LabelCodice.Text = "Codice"
        Me.LabelCodice.Top = 0.002362967!
        Me.LabelCodice.Width = 0.9988187!
        '
        'LabelDescrizione
        '
        Me.LabelDescrizione.Height = 0.1771653!
        Me.LabelDescrizione.HyperLink = Nothing
        Me.LabelDescrizione.Left = 1.121654!
        Me.LabelDescrizione.Name = "LabelDescrizione"
        Me.LabelDescrizione.Style = "font-size: 9pt; font-weight: bold"
        Me.LabelDescrizione.Text = "Descrizione"
        Me.LabelDescrizione.Top = 0!
        Me.LabelDescrizione.Width = 4.812992!
        '
        'LabelQta
        '
        Me.LabelQta.Height = 0.1771652!
        Me.LabelQta.HyperLink = Nothing
        Me.LabelQta.Left = 6.477953!
        Me.LabelQta.Name = "LabelQta"
        Me.LabelQta.Style = "font-size: 9pt; font-weight: bold; text-align: right"
        Me.LabelQta.Text = "Q.tà"
        Me.LabelQta.Top = 0.002362205!
        Me.LabelQta.Width = 0.8870077!
        '
        'Detail1
        '
        Me.Detail1.ColumnSpacing = 0!
        Me.Detail1.Height = 0.2395833!
        Me.Detail1.Name = "Detail1"
        Me.Detail1.Tag = ""
        Me.Detail1.Visible = False
        '
        'PageFooter1
        '
        Me.PageFooter1.Height = 0.2916667!
        Me.PageFooter1.Name = "PageFooter1"
        Me.PageFooter1.Visible = False
        '
        'ReportHeader1
        '
        Me.ReportHeader1.Height = 0.25!
        Me.ReportHeader1.Name = "ReportHeader1"
        Me.ReportHeader1.Visible = False
        '
        'ReportFooter1
        '
        Me.ReportFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Incaricato, Me.Label7, Me.Shape1, Me.Line5, Me.Line6, Me.Label5, Me.Label8, Me.Label9, Me.Clausole})
        Me.ReportFooter1.Height = 1.034186!
        Me.ReportFooter1.Name = "ReportFooter1"
        Me.ReportFooter1.PrintAtBottom = True
        '
        'Incaricato
        '
        Me.Incaricato.Height = 0.1980315!
        Me.Incaricato.Left = 0.1586614!
        Me.Incaricato.Name = "Incaricato"
        Me.Incaricato.Style = "color: Silver; font-size: 9pt; text-align: center"
        Me.Incaricato.Text = "Incaricato"
        Me.Incaricato.Top = 0.3125984!
        Me.Incaricato.Visible = False
        Me.Incaricato.Width = 2.588976!
        '
        'Label7
        '
        Me.Label7.Height = 0.1574803!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 0.08188975!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "background-color: WhiteSmoke; color: Gray; font-size: 9pt; font-weight: bold; tex" & _
            "t-align: left"
        Me.Label7.Text = ""
        Me.Label7.Top = 0.1346457!
        Me.Label7.Width = 7.267716!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.8248033!
        Me.Shape1.Left = 0.07165353!
        Me.Shape1.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = 9.999999!
        Me.Shape1.Top = 0.1228347!
        Me.Shape1.Width = 7.292125!
        '
        'Line5
        '
        Me.Line5.Height = 0!
        Me.Line5.Left = 4.700559!
        Me.Line5.LineColor = System.Drawing.Color.Silver
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 0.8165354!
        Me.Line5.Width = 2.604167!
        Me.Line5.X1 = 7.304726!
        Me.Line5.X2 = 4.700559!
        Me.Line5.Y1 = 0.8165354!
        Me.Line5.Y2 = 0.8165354!
        '
        'Line6
        '
        Me.Line6.Height = 0!
        Me.Line6.Left = 0.1434737!
        Me.Line6.LineColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Line6.LineWeight = 1.0!
        Me.Line6.Name = "Line6"
        Me.Line6.Top = 0.8188975!
        Me.Line6.Width = 2.604164!
        Me.Line6.X1 = 2.747638!
        Me.Line6.X2 = 0.1434737!
        Me.Line6.Y1 = 0.8188975!
        Me.Line6.Y2 = 0.8188975!
        '
        'Label5
        '
        Me.Label5.Height = 0.1979167!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 4.700395!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "color: Silver; font-size: 9pt; text-align: center"
        Me.Label5.Text = "(per presa visione)"
        Me.Label5.Top = 0.3125984!
        Me.Label5.Width = 2.604331!
        '
        'Label8
        '
        Me.Label8.Height = 0.1574803!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 0.857874!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "color: Gray; font-size: 9pt; font-weight: bold; text-align: left"
        Me.Label8.Text = "FIRMA INCARICATO"
        Me.Label8.Top = 0.1346456!
        Me.Label8.Width = 1.236614!
        '
        'Label9
        '
        Me.Label9.Height = 0.1574803!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 5.385039!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "color: Gray; font-size: 9pt; font-weight: bold; text-align: center"
        Me.Label9.Text = "FIRMA CLIENTE"
        Me.Label9.Top = 0.1228347!
        Me.Label9.Width = 1.236614!
        '
        'Clausole
        '
        Me.Clausole.Height = 0.05748032!
        Me.Clausole.Left = 0.06102363!
        Me.Clausole.Name = "Clausole"
        Me.Clausole.Style = "font-size: 6.75pt; font-weight: normal"
        Me.Clausole.Text = Nothing
        Me.Clausole.Top = 0!
        Me.Clausole.Width = 7.303938!
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label3, Me.LabelCodice, Me.LabelDescrizione, Me.LabelQta, Me.Label10, Me.Line18, Me.Line2, Me.Line4, Me.Line7, Me.Line8})
        Me.GroupHeader1.Height = 1.8125!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'Label10
        '
        Me.Label10.Height = 0.1771652!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 5.934646!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "font-size: 9pt; font-weight: bold; text-align: center"
        Me.Label10.Text = "U.M."
        Me.Label10.Top = 0!
        Me.Label10.Width = 0.5433068!
        '
        'Line18
        '
        Me.Line18.Height = 0!
        Me.Line18.Left = 0.07165354!
        Me.Line18.LineColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.Line18.LineWeight = 1.0!
        Me.Line18.Name = "Line18"
        Me.Line18.Top = 0.4240158!
        Me.Line18.Width = 7.283472!
        Me.Line18.X1 = 0.07165354!
        Me.Line18.X2 = 7.355125!
        Me.Line18.Y1 = 0.4240158!
        Me.Line18.Y2 = 0.4240158!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0.07165354!
        Me.Line2.LineColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.696063!
        Me.Line2.Width = 7.283472!
        Me.Line2.X1 = 0.07165354!
        Me.Line2.X2 = 7.355125!
        Me.Line2.Y1 = 0.696063!
        Me.Line2.Y2 = 0.696063!
        '
        'Line4
        '
        Me.Line4.Height = 0!
        Me.Line4.Left = 0.07165354!
        Me.Line4.LineColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.972441!
        Me.Line4.Width = 7.283472!
        Me.Line4.X1 = 0.07165354!
        Me.Line4.X2 = 7.355125!
        Me.Line4.Y1 = 0.972441!
        Me.Line4.Y2 = 0.972441!
        '
        'Line7
        '
        Me.Line7.Height = 0!
        Me.Line7.Left = 0.07165354!
        Me.Line7.LineColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.Line7.LineWeight = 1.0!
        Me.Line7.Name = "Line7"
        Me.Line7.Top = 1.238583!
        Me.Line7.Width = 7.283472!
        Me.Line7.X1 = 0.07165354!
        Me.Line7.X2 = 7.355125!
        Me.Line7.Y1 = 1.238583!
        Me.Line7.Y2 = 1.238583!
        '
        'Line8
        '
        Me.Line8.Height = 0!
        Me.Line8.Left = 0.07165354!
        Me.Line8.LineColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.Line8.LineWeight = 1.0!
        Me.Line8.Name = "Line8"
        Me.Line8.Top = 1.535433!
        Me.Line8.Width = 7.283472!
        Me.Line8.X1 = 0.07165354!
        Me.Line8.X2 = 7.355125!
        Me.Line8.Y1 = 1.535433!
        Me.Line8.Y2 = 1.535433!
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0.09375!
        Me.GroupFooter1.Name = "GroupFooter1"
        Me.GroupFooter1.Visible = False
        '
        'GroupHeader3
        '
        Me.GroupHeader3.Height = 0.2187498!
        Me.GroupHeader3.Name = "GroupHeader3"
        Me.GroupHeader3.Visible = False
        '
        'GroupFooter3
        '
        Me.GroupFooter3.Height = 0.25!
        Me.GroupFooter3.Name = "GroupFooter3"
        Me.GroupFooter3.Visible = False
        '
        'LabelDataEdOraIntervento
        '
        Me.LabelDataEdOraIntervento.Height = 0.1574803!
        Me.LabelDataEdOraIntervento.HyperLink = Nothing
        Me.LabelDataEdOraIntervento.Left = 2.897244!
        Me.LabelDataEdOraIntervento.Name = "LabelDataEdOraIntervento"
        Me.LabelDataEdOraIntervento.Style = "background-color: WhiteSmoke; color: Black; font-size: 9pt; font-weight: normal;" & _
            " text-align: right"
        Me.LabelDataEdOraIntervento.Text = "..."
        Me.LabelDataEdOraIntervento.Top = 2.698032!
        Me.LabelDataEdOraIntervento.Width = 4.438977!
        '
        'StampaModuloUscita
        '
        Me.MasterReport = False
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.472441!
        Me.PageSettings.Margins.Left = 0.3937008!
        Me.PageSettings.Margins.Right = 0.3937008!
        Me.PageSettings.Margins.Top = 0.3937008!
        Me.PageSettings.PaperHeight = 11.69291!
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PageSettings.PaperWidth = 8.267716!
        Me.PrintWidth = 7.480315!
        Me.Sections.Add(Me.ReportHeader1)
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.GroupHeader3)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.GroupFooter3)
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
        CType(Me.LogoFull, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TipoDocumento1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cliente1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cliente3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cliente2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cliente4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cliente5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumeroDocumento1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataDocumento1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pagine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PagineTotali, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InterventoRiparazioneRichiesta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Presso1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Presso2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Presso3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Presso4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Presso5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelPresso, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelCodice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelDescrizione, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelQta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Incaricato, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Clausole, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelDataEdOraIntervento, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents ReportHeader1 As DataDynamics.ActiveReports.ReportHeader
    Private WithEvents ReportFooter1 As DataDynamics.ActiveReports.ReportFooter
    Private WithEvents Logo As DataDynamics.ActiveReports.Picture
    Private WithEvents Intestazione_RagioneSociale As DataDynamics.ActiveReports.TextBox
    Private WithEvents Intestazione_Riga1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents LineaIntestazione As DataDynamics.ActiveReports.Line
    Private WithEvents Intestazione_Riga2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Intestazione_Riga3 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Intestazione_Riga4 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Intestazione_Riga5 As DataDynamics.ActiveReports.TextBox
    Private WithEvents LogoFull As DataDynamics.ActiveReports.Picture
    Private WithEvents Shape3 As DataDynamics.ActiveReports.Shape
    Private WithEvents Label1 As DataDynamics.ActiveReports.Label
    Private WithEvents Line1 As DataDynamics.ActiveReports.Line
    Private WithEvents TipoDocumento1 As DataDynamics.ActiveReports.Label
    Private WithEvents Cliente1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Cliente3 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Cliente2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Cliente4 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Cliente5 As DataDynamics.ActiveReports.TextBox
    Private WithEvents NumeroDocumento1 As DataDynamics.ActiveReports.Label
    Private WithEvents Label2 As DataDynamics.ActiveReports.Label
    Private WithEvents DataDocumento1 As DataDynamics.ActiveReports.Label
    Private WithEvents LabelCodice As DataDynamics.ActiveReports.Label
    Private WithEvents LabelDescrizione As DataDynamics.ActiveReports.Label
    Private WithEvents LabelQta As DataDynamics.ActiveReports.Label
    Private WithEvents Pagine As DataDynamics.ActiveReports.ReportInfo
    Private WithEvents PagineTotali As DataDynamics.ActiveReports.TextBox
    Private WithEvents Line3 As DataDynamics.ActiveReports.Line
    Private WithEvents Label3 As DataDynamics.ActiveReports.Label
    Private WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents Label4 As DataDynamics.ActiveReports.Label
    Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents GroupHeader3 As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents GroupFooter3 As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents Shape2 As DataDynamics.ActiveReports.Shape
    Private WithEvents Label6 As DataDynamics.ActiveReports.Label
    Private WithEvents Label7 As DataDynamics.ActiveReports.Label
    Private WithEvents Shape1 As DataDynamics.ActiveReports.Shape
    Private WithEvents Incaricato As DataDynamics.ActiveReports.TextBox
    Private WithEvents Line5 As DataDynamics.ActiveReports.Line
    Private WithEvents Line6 As DataDynamics.ActiveReports.Line
    Private WithEvents InterventoRiparazioneRichiesta As DataDynamics.ActiveReports.TextBox
    Private WithEvents Line11 As DataDynamics.ActiveReports.Line
    Private WithEvents Line12 As DataDynamics.ActiveReports.Line
    Private WithEvents Line13 As DataDynamics.ActiveReports.Line
    Private WithEvents Line14 As DataDynamics.ActiveReports.Line
    Private WithEvents Line15 As DataDynamics.ActiveReports.Line
    Private WithEvents Line16 As DataDynamics.ActiveReports.Line
    Private WithEvents Line22 As DataDynamics.ActiveReports.Line
    Private WithEvents Presso1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Presso2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Presso3 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Presso4 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Presso5 As DataDynamics.ActiveReports.TextBox
    Private WithEvents LabelPresso As DataDynamics.ActiveReports.Label
    Private WithEvents Label5 As DataDynamics.ActiveReports.Label
    Private WithEvents Label8 As DataDynamics.ActiveReports.Label
    Private WithEvents Label9 As DataDynamics.ActiveReports.Label
    Private WithEvents LineaPresso As DataDynamics.ActiveReports.Line
    Private WithEvents Label10 As DataDynamics.ActiveReports.Label
    Private WithEvents Clausole As DataDynamics.ActiveReports.TextBox
    Private WithEvents Line18 As DataDynamics.ActiveReports.Line
    Private WithEvents Line2 As DataDynamics.ActiveReports.Line
    Private WithEvents Line4 As DataDynamics.ActiveReports.Line
    Private WithEvents Line7 As DataDynamics.ActiveReports.Line
    Private WithEvents Line8 As DataDynamics.ActiveReports.Line
    Private WithEvents LabelDataEdOraIntervento As DataDynamics.ActiveReports.Label
End Class
