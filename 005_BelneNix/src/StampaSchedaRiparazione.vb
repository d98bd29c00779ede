''' <summary>
''' Prints an A4 repair sheet with ActiveReports: a page header with letterhead, customer block and
''' the equipment under repair, three group headers for the reported problem, the repair done and
''' the column headings, one detail band per line item, and a report footer with totals kept at the
''' page bottom. ReportStart opens its own MySQL connection, binds a reader over the sheet joined
''' with its rows as DataSource, fills the equipment texts from the open F_SchedaAssistenza form and
''' calls DimensionaColonne to lay out the item columns. Each page-header Format reloads the
''' letterhead through CaricaIntestazione and copies customer, type, number and date from the same
''' form. Detail1_Format reformats every row and ReportFooter1_Format copies the totals from the
''' form. ReportEnd frees the logo pictures and closes the connection, so the form must stay open
''' and filled for the whole run.
''' </summary>
Public Class StampaSchedaRiparazione
    Inherits DataDynamics.ActiveReports.ActiveReport
#Region " Designer generated code "

    ''' <summary>
    ''' Builds every section and control through InitializeComponent; the data source, form values
    ''' and column layout are applied later, in ReportStart and the Format events.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StampaSchedaRiparazione))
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
        Me.DescrizioneArticolo = New DataDynamics.ActiveReports.TextBox
        Me.MarcaArticolo = New DataDynamics.ActiveReports.TextBox
        Me.ModelloArticolo = New DataDynamics.ActiveReports.TextBox
        Me.SerialeArticolo = New DataDynamics.ActiveReports.TextBox
        Me.AccessoriArticolo = New DataDynamics.ActiveReports.TextBox
        Me.NoteArticolo = New DataDynamics.ActiveReports.TextBox
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.LabelCodice = New DataDynamics.ActiveReports.Label
        Me.LabelDescrizione = New DataDynamics.ActiveReports.Label
        Me.LabelUM = New DataDynamics.ActiveReports.Label
        Me.LabelQta = New DataDynamics.ActiveReports.Label
        Me.LabelPrezzo = New DataDynamics.ActiveReports.Label
        Me.LabelScontoRiga = New DataDynamics.ActiveReports.Label
        Me.LabelTotaleRiga = New DataDynamics.ActiveReports.Label
        Me.LabelIva = New DataDynamics.ActiveReports.Label
        Me.Detail1 = New DataDynamics.ActiveReports.Detail
        Me.Codice = New DataDynamics.ActiveReports.TextBox
        Me.Descrizione = New DataDynamics.ActiveReports.TextBox
        Me.UM = New DataDynamics.ActiveReports.TextBox
        Me.Qta = New DataDynamics.ActiveReports.TextBox
        Me.PrezzoUnitario = New DataDynamics.ActiveReports.TextBox
        Me.CodiceIva = New DataDynamics.ActiveReports.TextBox
        Me.TotaleRiga = New DataDynamics.ActiveReports.TextBox
        Me.ScontoRiga = New DataDynamics.ActiveReports.TextBox
        Me.Line4 = New DataDynamics.ActiveReports.Line
        Me.Sconto1 = New DataDynamics.ActiveReports.TextBox
        Me.Sconto2 = New DataDynamics.ActiveReports.TextBox
        Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter
        Me.ReportHeader1 = New DataDynamics.ActiveReports.ReportHeader
        Me.ReportFooter1 = New DataDynamics.ActiveReports.ReportFooter
        Me.Shape1 = New DataDynamics.ActiveReports.Shape
        Me.Label7 = New DataDynamics.ActiveReports.Label
        Me.TotaleIva = New DataDynamics.ActiveReports.TextBox
        Me.TotaleImponibile = New DataDynamics.ActiveReports.TextBox
        Me.TotaleDocumento = New DataDynamics.ActiveReports.TextBox
        Me.TextBox1 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox2 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox3 = New DataDynamics.ActiveReports.TextBox
        Me.Incaricato = New DataDynamics.ActiveReports.TextBox
        Me.LabelIncaricato = New DataDynamics.ActiveReports.Label
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
        Me.Label4 = New DataDynamics.ActiveReports.Label
        Me.InterventoRiparazioneRichiesta = New DataDynamics.ActiveReports.TextBox
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
        Me.GroupHeader2 = New DataDynamics.ActiveReports.GroupHeader
        Me.Label5 = New DataDynamics.ActiveReports.Label
        Me.InterventoRiparazioneEffettuata = New DataDynamics.ActiveReports.TextBox
        Me.GroupFooter2 = New DataDynamics.ActiveReports.GroupFooter
        Me.GroupHeader3 = New DataDynamics.ActiveReports.GroupHeader
        Me.LabelDimensionePrezzoSenzaSconto = New DataDynamics.ActiveReports.Label
        Me.LabelDimesioneTotaleSenzaSconto = New DataDynamics.ActiveReports.Label
        Me.GroupFooter3 = New DataDynamics.ActiveReports.GroupFooter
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
        CType(Me.DescrizioneArticolo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MarcaArticolo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ModelloArticolo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SerialeArticolo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AccessoriArticolo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NoteArticolo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelCodice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelDescrizione, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelUM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelQta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelPrezzo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelScontoRiga, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelTotaleRiga, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelIva, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Codice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Descrizione, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Qta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrezzoUnitario, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CodiceIva, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotaleRiga, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ScontoRiga, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sconto1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sconto2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotaleIva, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotaleImponibile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotaleDocumento, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Incaricato, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelIncaricato, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InterventoRiparazioneRichiesta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InterventoRiparazioneEffettuata, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelDimensionePrezzoSenzaSconto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelDimesioneTotaleSenzaSconto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader1
        '
        Me.PageHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Shape3, Me.Logo, Me.Intestazione_RagioneSociale, Me.Intestazione_Riga1, Me.LineaIntestazione, Me.Intestazione_Riga2, Me.Intestazione_Riga3, Me.Intestazione_Riga4, Me.Intestazione_Riga5, Me.LogoFull, Me.Label1, Me.Line1, Me.TipoDocumento1, Me.Cliente1, Me.Cliente3, Me.Cliente2, Me.Cliente4, Me.Cliente5, Me.NumeroDocumento1, Me.Label2, Me.DataDocumento1, Me.Pagine, Me.PagineTotali, Me.Line3, Me.Shape2, Me.Label6, Me.DescrizioneArticolo, Me.MarcaArticolo, Me.ModelloArticolo, Me.SerialeArticolo, Me.AccessoriArticolo, Me.NoteArticolo})
        Me.PageHeader1.Height = 4.212762!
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
        Me.LogoFull.Left = 0.09803148!
        Me.LogoFull.Name = "LogoFull"
        Me.LogoFull.SizeMode = DataDynamics.ActiveReports.SizeModes.Stretch
        Me.LogoFull.Top = 0.04094482!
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
        Me.Line1.Height = 0.9449971!
        Me.Line1.Left = 5.584646!
        Me.Line1.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 1.697129!
        Me.Line1.Width = 0.001180649!
        Me.Line1.X1 = 5.585827!
        Me.Line1.X2 = 5.584646!
        Me.Line1.Y1 = 2.642126!
        Me.Line1.Y2 = 1.697129!
        '
        'TipoDocumento1
        '
        Me.TipoDocumento1.Height = 0.1771654!
        Me.TipoDocumento1.HyperLink = Nothing
        Me.TipoDocumento1.Left = 5.662205!
        Me.TipoDocumento1.Name = "TipoDocumento1"
        Me.TipoDocumento1.Style = "font-size: 9pt; font-weight: bold; text-align: right"
        Me.TipoDocumento1.Text = "TipoDocumento"
        Me.TipoDocumento1.Top = 1.749606!
        Me.TipoDocumento1.Width = 1.642126!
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
        Me.Cliente1.Width = 5.417323!
        '
        'Cliente3
        '
        Me.Cliente3.Height = 0.1771654!
        Me.Cliente3.Left = 0.09212599!
        Me.Cliente3.Name = "Cliente3"
        Me.Cliente3.Style = "font-size: 9pt; font-weight: normal"
        Me.Cliente3.Text = Nothing
        Me.Cliente3.Top = 2.093701!
        Me.Cliente3.Width = 5.417323!
        '
        'Cliente2
        '
        Me.Cliente2.Height = 0.1771654!
        Me.Cliente2.Left = 0.09212599!
        Me.Cliente2.Name = "Cliente2"
        Me.Cliente2.Style = "font-size: 9pt; font-weight: normal"
        Me.Cliente2.Text = Nothing
        Me.Cliente2.Top = 1.916536!
        Me.Cliente2.Width = 5.417323!
        '
        'Cliente4
        '
        Me.Cliente4.Height = 0.1771654!
        Me.Cliente4.Left = 0.09212599!
        Me.Cliente4.Name = "Cliente4"
        Me.Cliente4.Style = "font-size: 9pt; font-weight: normal"
        Me.Cliente4.Text = Nothing
        Me.Cliente4.Top = 2.270866!
        Me.Cliente4.Width = 5.417323!
        '
        'Cliente5
        '
        Me.Cliente5.Height = 0.1771654!
        Me.Cliente5.Left = 0.09212599!
        Me.Cliente5.Name = "Cliente5"
        Me.Cliente5.Style = "font-size: 9pt; font-weight: normal"
        Me.Cliente5.Text = Nothing
        Me.Cliente5.Top = 2.448032!
        Me.Cliente5.Width = 5.417323!
        '
        'NumeroDocumento1
        '
        Me.NumeroDocumento1.Height = 0.1771654!
        Me.NumeroDocumento1.HyperLink = Nothing
        Me.NumeroDocumento1.Left = 5.662205!
        Me.NumeroDocumento1.Name = "NumeroDocumento1"
        Me.NumeroDocumento1.Style = "font-size: 9pt; font-weight: bold; text-align: right"
        Me.NumeroDocumento1.Text = "NumeroDocumento"
        Me.NumeroDocumento1.Top = 1.926379!
        Me.NumeroDocumento1.Width = 1.645276!
        '
        'Label2
        '
        Me.Label2.Height = 0.1665354!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 5.662205!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "font-size: 9pt; text-align: right"
        Me.Label2.Text = "Data documento"
        Me.Label2.Top = 2.268111!
        Me.Label2.Width = 1.642126!
        '
        'DataDocumento1
        '
        Me.DataDocumento1.Height = 0.1665354!
        Me.DataDocumento1.HyperLink = Nothing
        Me.DataDocumento1.Left = 5.662205!
        Me.DataDocumento1.Name = "DataDocumento1"
        Me.DataDocumento1.Style = "font-size: 9pt; font-weight: bold; text-align: right"
        Me.DataDocumento1.Text = "DataDocumento"
        Me.DataDocumento1.Top = 2.435433!
        Me.DataDocumento1.Width = 1.642126!
        '
        'Pagine
        '
        Me.Pagine.CanGrow = False
        Me.Pagine.FormatString = "Pagina {PageNumber} di {PageCount}"
        Me.Pagine.Height = 0.1456693!
        Me.Pagine.Left = 4.847638!
        Me.Pagine.Name = "Pagine"
        Me.Pagine.Style = "color: DimGray; font-size: 9pt; font-style: italic; text-align: right; vertical-al" & _
            "ign: middle"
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
        Me.Line3.Height = 0.0!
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
        Me.Label6.Text = "Apparecchiatura in riparazione"
        Me.Label6.Top = 2.698032!
        Me.Label6.Width = 7.269292!
        '
        'DescrizioneArticolo
        '
        Me.DescrizioneArticolo.Height = 0.1574803!
        Me.DescrizioneArticolo.Left = 0.09803163!
        Me.DescrizioneArticolo.MultiLine = False
        Me.DescrizioneArticolo.Name = "DescrizioneArticolo"
        Me.DescrizioneArticolo.Style = "font-size: 9pt; font-weight: bold; ddo-char-set: 0"
        Me.DescrizioneArticolo.Text = Nothing
        Me.DescrizioneArticolo.Top = 2.897244!
        Me.DescrizioneArticolo.Width = 7.226378!
        '
        'MarcaArticolo
        '
        Me.MarcaArticolo.Height = 0.1574803!
        Me.MarcaArticolo.Left = 0.09803163!
        Me.MarcaArticolo.MultiLine = False
        Me.MarcaArticolo.Name = "MarcaArticolo"
        Me.MarcaArticolo.Style = "font-size: 9pt; font-weight: normal; ddo-char-set: 0"
        Me.MarcaArticolo.Text = Nothing
        Me.MarcaArticolo.Top = 3.054725!
        Me.MarcaArticolo.Width = 7.226378!
        '
        'ModelloArticolo
        '
        Me.ModelloArticolo.Height = 0.1574803!
        Me.ModelloArticolo.Left = 0.09803163!
        Me.ModelloArticolo.MultiLine = False
        Me.ModelloArticolo.Name = "ModelloArticolo"
        Me.ModelloArticolo.Style = "font-size: 9pt; font-weight: normal; ddo-char-set: 0"
        Me.ModelloArticolo.Text = Nothing
        Me.ModelloArticolo.Top = 3.212205!
        Me.ModelloArticolo.Width = 7.226378!
        '
        'SerialeArticolo
        '
        Me.SerialeArticolo.Height = 0.1574803!
        Me.SerialeArticolo.Left = 0.09803163!
        Me.SerialeArticolo.MultiLine = False
        Me.SerialeArticolo.Name = "SerialeArticolo"
        Me.SerialeArticolo.Style = "font-size: 9pt; font-weight: normal; ddo-char-set: 0"
        Me.SerialeArticolo.Text = Nothing
        Me.SerialeArticolo.Top = 3.369685!
        Me.SerialeArticolo.Width = 7.226378!
        '
        'AccessoriArticolo
        '
        Me.AccessoriArticolo.Height = 0.1574803!
        Me.AccessoriArticolo.Left = 0.09803163!
        Me.AccessoriArticolo.MultiLine = False
        Me.AccessoriArticolo.Name = "AccessoriArticolo"
        Me.AccessoriArticolo.Style = "font-size: 9pt; font-weight: normal; ddo-char-set: 0"
        Me.AccessoriArticolo.Text = Nothing
        Me.AccessoriArticolo.Top = 3.527166!
        Me.AccessoriArticolo.Width = 7.226378!
        '
        'NoteArticolo
        '
        Me.NoteArticolo.Height = 0.4492126!
        Me.NoteArticolo.Left = 0.09803163!
        Me.NoteArticolo.Name = "NoteArticolo"
        Me.NoteArticolo.Style = "font-size: 9pt; font-weight: normal; ddo-char-set: 0"
        Me.NoteArticolo.Text = Nothing
        Me.NoteArticolo.Top = 3.684645!
        Me.NoteArticolo.Width = 7.226378!
        '
        'Label3
        '
        Me.Label3.Height = 0.1574803!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 0.06141733!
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
        Me.LabelCodice.Left = 0.1125984!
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
        Me.LabelDescrizione.Left = 1.111418!
        Me.LabelDescrizione.Name = "LabelDescrizione"
        Me.LabelDescrizione.Style = "font-size: 9pt; font-weight: bold"
        Me.LabelDescrizione.Text = "Descrizione"
        Me.LabelDescrizione.Top = 0.0!
        Me.LabelDescrizione.Width = 2.66496!
        '
        'LabelUM
        '
        Me.LabelUM.Height = 0.1771652!
        Me.LabelUM.HyperLink = Nothing
        Me.LabelUM.Left = 3.776379!
        Me.LabelUM.Name = "LabelUM"
        Me.LabelUM.Style = "font-size: 9pt; font-weight: bold"
        Me.LabelUM.Text = "U.M."
        Me.LabelUM.Top = 0.002362967!
        Me.LabelUM.Width = 0.3106297!
        '
        'LabelQta
        '
        Me.LabelQta.Height = 0.1771652!
        Me.LabelQta.HyperLink = Nothing
        Me.LabelQta.Left = 4.087008!
        Me.LabelQta.Name = "LabelQta"
        Me.LabelQta.Style = "font-size: 9pt; font-weight: bold; text-align: right"
        Me.LabelQta.Text = "Q.tà"
        Me.LabelQta.Top = 0.002362967!
        Me.LabelQta.Width = 0.6259838!
        '
        'LabelPrezzo
        '
        Me.LabelPrezzo.Height = 0.1771652!
        Me.LabelPrezzo.HyperLink = Nothing
        Me.LabelPrezzo.Left = 4.712992!
        Me.LabelPrezzo.Name = "LabelPrezzo"
        Me.LabelPrezzo.Style = "font-size: 9pt; font-weight: bold; text-align: right"
        Me.LabelPrezzo.Text = "Prezzo €"
        Me.LabelPrezzo.Top = 0.002362967!
        Me.LabelPrezzo.Width = 0.8687167!
        '
        'LabelScontoRiga
        '
        Me.LabelScontoRiga.Height = 0.1771653!
        Me.LabelScontoRiga.HyperLink = Nothing
        Me.LabelScontoRiga.Left = 5.581709!
        Me.LabelScontoRiga.Name = "LabelScontoRiga"
        Me.LabelScontoRiga.Style = "font-size: 9pt; font-weight: bold; text-align: center"
        Me.LabelScontoRiga.Text = "Sc. %"
        Me.LabelScontoRiga.Top = 0.002362967!
        Me.LabelScontoRiga.Width = 0.406693!
        '
        'LabelTotaleRiga
        '
        Me.LabelTotaleRiga.Height = 0.1771652!
        Me.LabelTotaleRiga.HyperLink = Nothing
        Me.LabelTotaleRiga.Left = 5.988402!
        Me.LabelTotaleRiga.Name = "LabelTotaleRiga"
        Me.LabelTotaleRiga.Style = "font-size: 9pt; font-weight: bold; text-align: right"
        Me.LabelTotaleRiga.Text = "Totale €"
        Me.LabelTotaleRiga.Top = 0.002362967!
        Me.LabelTotaleRiga.Width = 0.9405514!
        '
        'LabelIva
        '
        Me.LabelIva.Height = 0.1771652!
        Me.LabelIva.HyperLink = Nothing
        Me.LabelIva.Left = 6.928953!
        Me.LabelIva.Name = "LabelIva"
        Me.LabelIva.Style = "font-size: 9pt; font-weight: bold; text-align: center"
        Me.LabelIva.Text = "C.I."
        Me.LabelIva.Top = 0.002362967!
        Me.LabelIva.Width = 0.4143543!
        '
        'Detail1
        '
        Me.Detail1.ColumnSpacing = 0.0!
        Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Codice, Me.Descrizione, Me.UM, Me.Qta, Me.PrezzoUnitario, Me.CodiceIva, Me.TotaleRiga, Me.ScontoRiga, Me.Line4, Me.Sconto1, Me.Sconto2})
        Me.Detail1.Height = 0.2011811!
        Me.Detail1.Name = "Detail1"
        '
        'Codice
        '
        Me.Codice.DataField = "Codice"
        Me.Codice.Height = 0.1771653!
        Me.Codice.Left = 0.06141733!
        Me.Codice.Name = "Codice"
        Me.Codice.Style = "font-size: 9pt"
        Me.Codice.Text = "Codice"
        Me.Codice.Top = 0.01574804!
        Me.Codice.Width = 1.05!
        '
        'Descrizione
        '
        Me.Descrizione.DataField = "Descrizione"
        Me.Descrizione.Height = 0.1771653!
        Me.Descrizione.Left = 1.110237!
        Me.Descrizione.Name = "Descrizione"
        Me.Descrizione.Style = "font-size: 9pt"
        Me.Descrizione.Text = "Descrizione"
        Me.Descrizione.Top = 0.01574804!
        Me.Descrizione.Width = 2.670472!
        '
        'UM
        '
        Me.UM.DataField = "UM"
        Me.UM.Height = 0.1771653!
        Me.UM.Left = 3.78071!
        Me.UM.Name = "UM"
        Me.UM.Style = "font-size: 9pt"
        Me.UM.Text = "UM"
        Me.UM.Top = 0.01614174!
        Me.UM.Width = 0.3149606!
        '
        'Qta
        '
        Me.Qta.DataField = "Qta"
        Me.Qta.Height = 0.176378!
        Me.Qta.Left = 4.095669!
        Me.Qta.Name = "Qta"
        Me.Qta.Style = "font-size: 9pt; text-align: right"
        Me.Qta.Text = "Qta"
        Me.Qta.Top = 0.01614174!
        Me.Qta.Width = 0.6216536!
        '
        'PrezzoUnitario
        '
        Me.PrezzoUnitario.DataField = "PrezzoUnitario"
        Me.PrezzoUnitario.Height = 0.176378!
        Me.PrezzoUnitario.Left = 4.717324!
        Me.PrezzoUnitario.Name = "PrezzoUnitario"
        Me.PrezzoUnitario.Style = "font-size: 9pt; text-align: right"
        Me.PrezzoUnitario.Text = "PrezzoUnitario"
        Me.PrezzoUnitario.Top = 0.01614173!
        Me.PrezzoUnitario.Width = 0.8685035!
        '
        'CodiceIva
        '
        Me.CodiceIva.DataField = "CodiceIva"
        Me.CodiceIva.Height = 0.1771653!
        Me.CodiceIva.Left = 6.933072!
        Me.CodiceIva.Name = "CodiceIva"
        Me.CodiceIva.Style = "font-size: 9pt; text-align: center"
        Me.CodiceIva.Text = "CodiceIva"
        Me.CodiceIva.Top = 0.01535433!
        Me.CodiceIva.Width = 0.417716!
        '
        'TotaleRiga
        '
        Me.TotaleRiga.DataField = "Totale"
        Me.TotaleRiga.Height = 0.1779528!
        Me.TotaleRiga.Left = 5.992521!
        Me.TotaleRiga.Name = "TotaleRiga"
        Me.TotaleRiga.Style = "font-size: 9pt; text-align: right"
        Me.TotaleRiga.Text = "TotaleRiga"
        Me.TotaleRiga.Top = 0.01456693!
        Me.TotaleRiga.Width = 0.9405507!
        '
        'ScontoRiga
        '
        Me.ScontoRiga.DataField = "ScontoTEXT"
        Me.ScontoRiga.Height = 0.1771653!
        Me.ScontoRiga.Left = 5.585828!
        Me.ScontoRiga.Name = "ScontoRiga"
        Me.ScontoRiga.Style = "font-size: 9pt; text-align: center"
        Me.ScontoRiga.Text = "Sconto"
        Me.ScontoRiga.Top = 0.01574804!
        Me.ScontoRiga.Width = 0.406693!
        '
        'Line4
        '
        Me.Line4.Height = 0.0!
        Me.Line4.Left = 0.05118111!
        Me.Line4.LineColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.0!
        Me.Line4.Width = 7.299607!
        Me.Line4.X1 = 0.05118111!
        Me.Line4.X2 = 7.350788!
        Me.Line4.Y1 = 0.0!
        Me.Line4.Y2 = 0.0!
        '
        'Sconto1
        '
        Me.Sconto1.DataField = "Sconto1"
        Me.Sconto1.Height = 0.1771653!
        Me.Sconto1.Left = 4.503544!
        Me.Sconto1.Name = "Sconto1"
        Me.Sconto1.Style = "font-size: 9pt; text-align: center"
        Me.Sconto1.Text = Nothing
        Me.Sconto1.Top = 0.7500001!
        Me.Sconto1.Visible = False
        Me.Sconto1.Width = 0.406693!
        '
        'Sconto2
        '
        Me.Sconto2.DataField = "Sconto2"
        Me.Sconto2.Height = 0.1771653!
        Me.Sconto2.Left = 4.910236!
        Me.Sconto2.Name = "Sconto2"
        Me.Sconto2.Style = "font-size: 9pt; text-align: center"
        Me.Sconto2.Text = Nothing
        Me.Sconto2.Top = 0.7500001!
        Me.Sconto2.Visible = False
        Me.Sconto2.Width = 0.406693!
        '
        'PageFooter1
        '
        Me.PageFooter1.Height = 0.3958333!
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
        Me.ReportFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Shape1, Me.Label7, Me.TotaleIva, Me.TotaleImponibile, Me.TotaleDocumento, Me.TextBox1, Me.TextBox2, Me.TextBox3, Me.Incaricato, Me.LabelIncaricato})
        Me.ReportFooter1.Height = 0.8663715!
        Me.ReportFooter1.Name = "ReportFooter1"
        Me.ReportFooter1.PrintAtBottom = True
        '
        'Shape1
        '
        Me.Shape1.Height = 0.8248033!
        Me.Shape1.Left = 0.05118111!
        Me.Shape1.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = 9.999999!
        Me.Shape1.Top = 0.01023622!
        Me.Shape1.Width = 7.292125!
        '
        'Label7
        '
        Me.Label7.Height = 0.1574803!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 0.06141733!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "background-color: WhiteSmoke; color: Black; font-size: 9pt; font-weight: bold; te" & _
            "xt-align: right"
        Me.Label7.Text = "TOTALI"
        Me.Label7.Top = 0.02204725!
        Me.Label7.Width = 7.267716!
        '
        'TotaleIva
        '
        Me.TotaleIva.Height = 0.176378!
        Me.TotaleIva.Left = 6.525985!
        Me.TotaleIva.Name = "TotaleIva"
        Me.TotaleIva.Style = "font-size: 9pt; text-align: right"
        Me.TotaleIva.Text = "Iva"
        Me.TotaleIva.Top = 0.4149607!
        Me.TotaleIva.Width = 0.7736211!
        '
        'TotaleImponibile
        '
        Me.TotaleImponibile.Height = 0.176378!
        Me.TotaleImponibile.Left = 6.525985!
        Me.TotaleImponibile.Name = "TotaleImponibile"
        Me.TotaleImponibile.Style = "font-size: 9pt; text-align: right"
        Me.TotaleImponibile.Text = "TotaleImponibile"
        Me.TotaleImponibile.Top = 0.2433071!
        Me.TotaleImponibile.Width = 0.767715!
        '
        'TotaleDocumento
        '
        Me.TotaleDocumento.Height = 0.176378!
        Me.TotaleDocumento.Left = 6.525985!
        Me.TotaleDocumento.Name = "TotaleDocumento"
        Me.TotaleDocumento.Style = "font-size: 9pt; font-weight: bold; text-align: right"
        Me.TotaleDocumento.Text = "TotaleDocumento"
        Me.TotaleDocumento.Top = 0.5937008!
        Me.TotaleDocumento.Width = 0.7736211!
        '
        'TextBox1
        '
        Me.TextBox1.Height = 0.1771653!
        Me.TextBox1.Left = 5.509449!
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Style = "font-size: 9pt; text-align: right"
        Me.TextBox1.Text = "Imponibile:"
        Me.TextBox1.Top = 0.2433071!
        Me.TextBox1.Width = 1.016536!
        '
        'TextBox2
        '
        Me.TextBox2.Height = 0.1771653!
        Me.TextBox2.Left = 5.509449!
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Style = "font-size: 9pt; text-align: right"
        Me.TextBox2.Text = "Iva:"
        Me.TextBox2.Top = 0.4141732!
        Me.TextBox2.Width = 1.016535!
        '
        'TextBox3
        '
        Me.TextBox3.Height = 0.1771653!
        Me.TextBox3.Left = 5.509449!
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Style = "font-size: 9pt; font-weight: bold; text-align: right"
        Me.TextBox3.Text = "Totale:"
        Me.TextBox3.Top = 0.5913386!
        Me.TextBox3.Width = 1.016535!
        '
        'Incaricato
        '
        Me.Incaricato.Height = 0.1771653!
        Me.Incaricato.Left = 0.7960631!
        Me.Incaricato.Name = "Incaricato"
        Me.Incaricato.Style = "font-size: 9pt; text-align: left"
        Me.Incaricato.Text = "Incaricato ..."
        Me.Incaricato.Top = 0.5937008!
        Me.Incaricato.Visible = False
        Me.Incaricato.Width = 1.776772!
        '
        'LabelIncaricato
        '
        Me.LabelIncaricato.Height = 0.1771653!
        Me.LabelIncaricato.HyperLink = Nothing
        Me.LabelIncaricato.Left = 0.09212589!
        Me.LabelIncaricato.Name = "LabelIncaricato"
        Me.LabelIncaricato.Style = "font-size: 9pt; font-weight: bold"
        Me.LabelIncaricato.Text = "Incaricato:"
        Me.LabelIncaricato.Top = 0.5913386!
        Me.LabelIncaricato.Visible = False
        Me.LabelIncaricato.Width = 0.7039372!
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label4, Me.InterventoRiparazioneRichiesta})
        Me.GroupHeader1.Height = 0.3750001!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'Label4
        '
        Me.Label4.Height = 0.1574803!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 0.05118111!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "background-color: WhiteSmoke; color: Black; font-size: 9pt; font-weight: bold"
        Me.Label4.Text = "Descrizione del problema"
        Me.Label4.Top = 0.0!
        Me.Label4.Width = 7.289368!
        '
        'InterventoRiparazioneRichiesta
        '
        Me.InterventoRiparazioneRichiesta.DataField = "InterventoRiparazioneRichiesta"
        Me.InterventoRiparazioneRichiesta.Height = 0.1562992!
        Me.InterventoRiparazioneRichiesta.Left = 0.06141733!
        Me.InterventoRiparazioneRichiesta.Name = "InterventoRiparazioneRichiesta"
        Me.InterventoRiparazioneRichiesta.Style = "font-size: 9pt; font-weight: normal"
        Me.InterventoRiparazioneRichiesta.Text = Nothing
        Me.InterventoRiparazioneRichiesta.Top = 0.188189!
        Me.InterventoRiparazioneRichiesta.Width = 7.279135!
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0.25!
        Me.GroupFooter1.Name = "GroupFooter1"
        Me.GroupFooter1.Visible = False
        '
        'GroupHeader2
        '
        Me.GroupHeader2.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label5, Me.InterventoRiparazioneEffettuata})
        Me.GroupHeader2.Height = 0.3854167!
        Me.GroupHeader2.Name = "GroupHeader2"
        '
        'Label5
        '
        Me.Label5.Height = 0.1574803!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 0.06141733!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "background-color: WhiteSmoke; color: Black; font-size: 9pt; font-weight: bold"
        Me.Label5.Text = "Riparazione effettuata"
        Me.Label5.Top = 0.0!
        Me.Label5.Width = 7.289368!
        '
        'InterventoRiparazioneEffettuata
        '
        Me.InterventoRiparazioneEffettuata.DataField = "InterventoRiparazioneEffettuata"
        Me.InterventoRiparazioneEffettuata.Height = 0.1562992!
        Me.InterventoRiparazioneEffettuata.Left = 0.06141733!
        Me.InterventoRiparazioneEffettuata.Name = "InterventoRiparazioneEffettuata"
        Me.InterventoRiparazioneEffettuata.Style = "font-size: 9pt; font-weight: normal"
        Me.InterventoRiparazioneEffettuata.Text = Nothing
        Me.InterventoRiparazioneEffettuata.Top = 0.188189!
        Me.InterventoRiparazioneEffettuata.Width = 7.279132!
        '
        'GroupFooter2
        '
        Me.GroupFooter2.Height = 0.25!
        Me.GroupFooter2.Name = "GroupFooter2"
        Me.GroupFooter2.Visible = False
        '
        'GroupHeader3
        '
        Me.GroupHeader3.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label3, Me.LabelCodice, Me.LabelDescrizione, Me.LabelUM, Me.LabelQta, Me.LabelPrezzo, Me.LabelScontoRiga, Me.LabelTotaleRiga, Me.LabelIva, Me.LabelDimensionePrezzoSenzaSconto, Me.LabelDimesioneTotaleSenzaSconto})
        Me.GroupHeader3.Height = 0.1979166!
        Me.GroupHeader3.Name = "GroupHeader3"
        '
        'LabelDimensionePrezzoSenzaSconto
        '
        Me.LabelDimensionePrezzoSenzaSconto.Height = 0.1771652!
        Me.LabelDimensionePrezzoSenzaSconto.HyperLink = Nothing
        Me.LabelDimensionePrezzoSenzaSconto.Left = 4.712543!
        Me.LabelDimensionePrezzoSenzaSconto.Name = "LabelDimensionePrezzoSenzaSconto"
        Me.LabelDimensionePrezzoSenzaSconto.Style = "font-size: 9pt; font-weight: bold; text-align: right"
        Me.LabelDimensionePrezzoSenzaSconto.Text = "Prezzo €"
        Me.LabelDimensionePrezzoSenzaSconto.Top = 0.4480315!
        Me.LabelDimensionePrezzoSenzaSconto.Visible = False
        Me.LabelDimensionePrezzoSenzaSconto.Width = 1.091!
        '
        'LabelDimesioneTotaleSenzaSconto
        '
        Me.LabelDimesioneTotaleSenzaSconto.Height = 0.1771652!
        Me.LabelDimesioneTotaleSenzaSconto.HyperLink = Nothing
        Me.LabelDimesioneTotaleSenzaSconto.Left = 5.803544!
        Me.LabelDimesioneTotaleSenzaSconto.Name = "LabelDimesioneTotaleSenzaSconto"
        Me.LabelDimesioneTotaleSenzaSconto.Style = "font-size: 9pt; font-weight: bold; text-align: right"
        Me.LabelDimesioneTotaleSenzaSconto.Text = "Totale €"
        Me.LabelDimesioneTotaleSenzaSconto.Top = 0.4480315!
        Me.LabelDimesioneTotaleSenzaSconto.Visible = False
        Me.LabelDimesioneTotaleSenzaSconto.Width = 1.125284!
        '
        'GroupFooter3
        '
        Me.GroupFooter3.Height = 0.25!
        Me.GroupFooter3.Name = "GroupFooter3"
        Me.GroupFooter3.Visible = False
        '
        'StampaSchedaRiparazione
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
        Me.Sections.Add(Me.GroupHeader2)
        Me.Sections.Add(Me.GroupHeader3)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.GroupFooter3)
        Me.Sections.Add(Me.GroupFooter2)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter1)
        Me.Sections.Add(Me.ReportFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norm" & _
                    "al; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" & _
                    "lic", "Heading2", "Normal"))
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
        CType(Me.DescrizioneArticolo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MarcaArticolo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ModelloArticolo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SerialeArticolo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AccessoriArticolo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NoteArticolo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelCodice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelDescrizione, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelUM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelQta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelPrezzo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelScontoRiga, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelTotaleRiga, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelIva, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Codice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Descrizione, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Qta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrezzoUnitario, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CodiceIva, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TotaleRiga, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ScontoRiga, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sconto1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sconto2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TotaleIva, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TotaleImponibile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TotaleDocumento, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Incaricato, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelIncaricato, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InterventoRiparazioneRichiesta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InterventoRiparazioneEffettuata, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelDimensionePrezzoSenzaSconto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelDimesioneTotaleSenzaSconto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    ''' <summary>
    ''' GroupHeader1 holds the reported problem, GroupHeader2 the repair done and GroupHeader3 the
    ''' column headings; all three group footers are hidden in the designer.
    ''' </summary>
    Private WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents Label4 As DataDynamics.ActiveReports.Label
    Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents GroupHeader2 As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents Label5 As DataDynamics.ActiveReports.Label
    Private WithEvents GroupFooter2 As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents GroupHeader3 As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents GroupFooter3 As DataDynamics.ActiveReports.GroupFooter

#End Region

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
    Private WithEvents LabelUM As DataDynamics.ActiveReports.Label
    Private WithEvents LabelQta As DataDynamics.ActiveReports.Label
    Private WithEvents LabelPrezzo As DataDynamics.ActiveReports.Label
    Private WithEvents LabelScontoRiga As DataDynamics.ActiveReports.Label
    Private WithEvents LabelTotaleRiga As DataDynamics.ActiveReports.Label
    Private WithEvents LabelIva As DataDynamics.ActiveReports.Label
    Private WithEvents Codice As DataDynamics.ActiveReports.TextBox
    Private WithEvents Descrizione As DataDynamics.ActiveReports.TextBox
    Private WithEvents UM As DataDynamics.ActiveReports.TextBox
    Private WithEvents Qta As DataDynamics.ActiveReports.TextBox
    Private WithEvents PrezzoUnitario As DataDynamics.ActiveReports.TextBox
    Private WithEvents CodiceIva As DataDynamics.ActiveReports.TextBox
    Private WithEvents TotaleRiga As DataDynamics.ActiveReports.TextBox
    Private WithEvents ScontoRiga As DataDynamics.ActiveReports.TextBox
    Private WithEvents Line4 As DataDynamics.ActiveReports.Line
    ''' <summary>
    ''' Prints "Pagina {PageNumber} di {PageCount}" at the top right of the customer box; its
    ''' visibility is decided per page from PagineTotali.
    ''' </summary>
    Private WithEvents Pagine As DataDynamics.ActiveReports.ReportInfo
    ''' <summary>
    ''' Hidden PageCount summary box; only its numeric text is read, to decide whether page
    ''' numbering is worth printing.
    ''' </summary>
    Private WithEvents PagineTotali As DataDynamics.ActiveReports.TextBox
    Private WithEvents Line3 As DataDynamics.ActiveReports.Line
    ''' <summary>
    ''' Hidden bound fields for the two raw discount values; the visible discount cell is
    ''' ScontoRiga, bound to ScontoTEXT.
    ''' </summary>
    Private WithEvents Sconto1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Sconto2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label3 As DataDynamics.ActiveReports.Label
    Private WithEvents InterventoRiparazioneRichiesta As DataDynamics.ActiveReports.TextBox
    Private WithEvents InterventoRiparazioneEffettuata As DataDynamics.ActiveReports.TextBox
    Private WithEvents Shape2 As DataDynamics.ActiveReports.Shape
    Private WithEvents Label6 As DataDynamics.ActiveReports.Label
    Private WithEvents DescrizioneArticolo As DataDynamics.ActiveReports.TextBox
    Private WithEvents MarcaArticolo As DataDynamics.ActiveReports.TextBox
    Private WithEvents ModelloArticolo As DataDynamics.ActiveReports.TextBox
    Private WithEvents SerialeArticolo As DataDynamics.ActiveReports.TextBox
    Private WithEvents AccessoriArticolo As DataDynamics.ActiveReports.TextBox
    Private WithEvents NoteArticolo As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label7 As DataDynamics.ActiveReports.Label
    Private WithEvents TotaleIva As DataDynamics.ActiveReports.TextBox
    Private WithEvents TotaleImponibile As DataDynamics.ActiveReports.TextBox
    Private WithEvents TotaleDocumento As DataDynamics.ActiveReports.TextBox
    Private WithEvents Shape1 As DataDynamics.ActiveReports.Shape
    Private WithEvents TextBox1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox3 As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' Hidden labels used only as size and position templates by DimensionaColonne when the
    ''' discount column is dropped.
    ''' </summary>
    Private WithEvents LabelDimensionePrezzoSenzaSconto As DataDynamics.ActiveReports.Label
    Private WithEvents LabelDimesioneTotaleSenzaSconto As DataDynamics.ActiveReports.Label
    Private WithEvents Incaricato As DataDynamics.ActiveReports.TextBox
    Private WithEvents LabelIncaricato As DataDynamics.ActiveReports.Label

    ''' <summary>
    ''' Query text built in ReportStart for the joined sheet and rows.
    ''' </summary>
    Dim sqlString As String
    ''' <summary>
    ''' Reader bound as the report's DataSource; ActiveReports pulls the detail rows from it while
    ''' the report runs.
    ''' </summary>
    Dim reader As MySql.Data.MySqlClient.MySqlDataReader
    ''' <summary>
    ''' Connection owned by this report: opened in ReportStart from g_StringaConnessioneDB and
    ''' closed in ReportEnd. CaricaIntestazione runs its query on ConnessioneDB instead, because
    ''' with MySQL Connector a connection cannot run another command while a reader on it is still
    ''' open.
    ''' </summary>
    Dim ConnessioneDBTMP As New MySql.Data.MySqlClient.MySqlConnection

    ''' <summary>
    ''' Runs after the last page: clears each picture's image before disposing the control, then
    ''' closes the connection opened in ReportStart.
    ''' </summary>
    Private Sub StampaSchedaRiparazione_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd
        Logo.Image = Nothing
        Logo.Dispose()
        LogoFull.Image = Nothing
        LogoFull.Dispose()
        ConnessioneDBTMP.Close()
    End Sub

    Private Sub StampaSchedaRiparazione_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' An error raised while assigning the logo images is ignored, so the pictures stay blank
        ' instead of stopping the print; On Error GoTo 0 below restores normal error handling
        ' before the database work.
        On Error Resume Next

        ' Both images are cleared first so that only the picture chosen below carries the logo;
        ' g_LogoFullAzienda picks the wide LogoFull (7.28 in across the header) over the small
        ' Logo beside the letterhead text.
        LogoFull.Image = Nothing
        Logo.Image = Nothing
        If g_LogoFullAzienda = True Then
            LogoFull.Image = g_LogoAzienda
            LogoFull.Visible = True
            Logo.Visible = False
        Else
            Logo.Image = g_LogoAzienda
            Logo.Visible = True
            LogoFull.Visible = False
        End If

        On Error GoTo 0

        ConnessioneDBTMP.ConnectionString = g_StringaConnessioneDB
        ' Must succeed before ExecuteReader below; unlike the logo block, a failure here is not
        ' swallowed.
        ConnessioneDBTMP.Open()

        ' Column headings follow the form's IvaInclusa check box: "Prezzo i.i." and "Totale i.i."
        ' when prices include tax, plain "Prezzo" and "Totale" otherwise, replacing the designer's
        ' euro-suffixed text in both cases.
        If F_SchedaAssistenza.IvaInclusa.Checked = True Then
            LabelPrezzo.Text = "Prezzo i.i."
            LabelTotaleRiga.Text = "Totale i.i."
        Else
            LabelPrezzo.Text = "Prezzo"
            LabelTotaleRiga.Text = "Totale"
        End If
        ' At report start PagineTotali still holds its design text "PagineTotali", so Val returns
        ' 0 and Pagine is shown; PageHeader1_BeforePrint makes the real per-page decision.
        If Val(PagineTotali.Text) = 1 Then
            Pagine.Visible = False
        Else
            Pagine.Visible = True
        End If

        ' Joins the sheet header with its rows for the sheet whose Indice is on the form, sorted
        ' by ascending row Indice; Val turns the form text into a number, and text without leading
        ' digits becomes 0.
        sqlString = "Select * FROM TabellaSchedaAssistenza INNER JOIN TabellaRigheSchedaAssistenza " & _
        "ON TabellaRigheSchedaAssistenza.IndiceSchedaAssistenza = TabellaSchedaAssistenza.Indice " & _
        "Where TabellaSchedaAssistenza.Indice = " & Val(F_SchedaAssistenza.Indice.Text) & _
        " ORDER BY TabellaRigheSchedaAssistenza.Indice"
        Dim comando As New MySql.Data.MySqlClient.MySqlCommand(sqlString, ConnessioneDBTMP)
        reader = comando.ExecuteReader()
        ' Each joined row becomes one detail band; the DataField names on the detail and
        ' group-header text boxes (Codice, Totale, ScontoTEXT, InterventoRiparazioneRichiesta and
        ' so on) must match columns this query returns.
        Me.DataSource = reader

        ' Equipment fields come from the form's text, not from the query, each with its caption in
        ' front; an empty form field still prints the caption alone, e.g. "Note: ".
        DescrizioneArticolo.Text = "Descrizione: " + F_SchedaAssistenza.DescrizioneArticolo.Text
        MarcaArticolo.Text = "Marca: " + F_SchedaAssistenza.MarcaArticolo.Text
        ModelloArticolo.Text = "Modello: " + F_SchedaAssistenza.ModelloArticolo.Text
        SerialeArticolo.Text = "Seriale: " + F_SchedaAssistenza.SerialeArticolo.Text
        AccessoriArticolo.Text = "Accessori: " + F_SchedaAssistenza.AccessoriArticolo.Text
        NoteArticolo.Text = "Note: " + F_SchedaAssistenza.NoteArticolo.Text

        ' Runs once here, before any band is formatted, so the column layout it sets applies to
        ' every page.
        DimensionaColonne()

        ' The person in charge is shown only when the form field is not empty; otherwise
        ' LabelIncaricato and Incaricato keep their hidden designer state.
        If F_SchedaAssistenza.Incaricato.Text <> "" Then
            LabelIncaricato.Visible = True
            Incaricato.Text = F_SchedaAssistenza.Incaricato.Text
            Incaricato.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Runs for each page header once layout is done; PagineTotali is a PageCount summary, so a
    ''' one-page report reads "1" and hides "Pagina 1 di 1", while longer reports keep the line.
    ''' </summary>
    Private Sub PageHeader1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader1.BeforePrint
        If Val(PagineTotali.Text) = 1 Then
            Pagine.Visible = False
        Else
            Pagine.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Reads the letterhead settings from the first row of TabellaConfigurazioni with indice above
    ''' 0 and applies text, position, fonts, colors and visibility to the header controls. It is
    ''' called from PageHeader1_Format, so the query runs again for every page header.
    ''' </summary>
    Public Sub CaricaIntestazione()
        Dim ComandoLetturaIntestazione As New MySql.Data.MySqlClient.MySqlCommand
        g_Comando = "Select * from TabellaConfigurazioni where indice > 0"

        ComandoLetturaIntestazione.CommandText = g_Comando
        ComandoLetturaIntestazione.Connection = ConnessioneDB
        Dim ReaderDatiIntestazione As MySql.Data.MySqlClient.MySqlDataReader = ComandoLetturaIntestazione.ExecuteReader
        If ReaderDatiIntestazione.HasRows = True Then
            ReaderDatiIntestazione.Read()
            ' With the logo hidden, the text block and accent line move left to the logo's edge
            ' (from 2.126772 to 0.09212599 in) and the line is stretched to Line3.X2 (7.32441);
            ' the text boxes keep their widths.
            If ReaderDatiIntestazione("VisualizzaLogoInDocumenti") = 0 Then
                Logo.Visible = False
                Intestazione_RagioneSociale.Left = Logo.Left
                LineaIntestazione.Left = Logo.Left
                LineaIntestazione.X2 = Line3.X2
                Intestazione_Riga1.Left = Logo.Left
                Intestazione_Riga2.Left = Logo.Left
                Intestazione_Riga3.Left = Logo.Left
                Intestazione_Riga4.Left = Logo.Left
                Intestazione_Riga5.Left = Logo.Left
            Else
                Logo.Visible = True
            End If

            Intestazione_RagioneSociale.Text = ReaderDatiIntestazione("RagioneSociale")
            ' Address line is built as Indirizzo - Cap Comune (Provincia) - Nazione, so values A,
            ' B, C, D, E give "A - B C (D) - E".
            Intestazione_Riga1.Text = ReaderDatiIntestazione("Indirizzo") & " - " & ReaderDatiIntestazione("Cap") & " " & ReaderDatiIntestazione("Comune") & " (" & ReaderDatiIntestazione("Provincia") & ") - " & ReaderDatiIntestazione("Nazione")
            ' g_PIvaConIT puts IT straight before the VAT number, e.g. 123 becomes "P.Iva IT123";
            ' otherwise it prints "P.Iva 123".
            If g_PIvaConIT = True Then
                Intestazione_Riga2.Text = "P.Iva IT" & ReaderDatiIntestazione("PIva") & " - C.F. " & ReaderDatiIntestazione("CodiceFiscale")
            Else
                Intestazione_Riga2.Text = "P.Iva " & ReaderDatiIntestazione("PIva") & " - C.F. " & ReaderDatiIntestazione("CodiceFiscale")
            End If
            Intestazione_Riga3.Text = ReaderDatiIntestazione("Riga1")
            Intestazione_Riga4.Text = ReaderDatiIntestazione("Riga2")
            Intestazione_Riga5.Text = ReaderDatiIntestazione("Riga3")
            ' The page footer is shown only when the configuration flag equals 1 and
            ' g_EsistenzaImmagineFinePaginaDocumenti is True; if either fails it is hidden.
            If ReaderDatiIntestazione("VisualizzaImmagineFinePaginaInDocumenti") = 1 And g_EsistenzaImmagineFinePaginaDocumenti = True Then
                PageFooter1.Visible = True
            Else
                PageFooter1.Visible = False
            End If
        End If
        ' A null red component falls back to the dark blue (0, 0, 192) that the designer also
        ' uses; otherwise the three stored components build the color.
        If Not IsDBNull(ReaderDatiIntestazione("ColoreLineaIntestazioneR")) Then
            LineaIntestazione.LineColor = System.Drawing.Color.FromArgb(ReaderDatiIntestazione("ColoreLineaIntestazioneR"), ReaderDatiIntestazione("ColoreLineaIntestazioneG"), ReaderDatiIntestazione("ColoreLineaIntestazioneB"))
        Else
            LineaIntestazione.LineColor = Color.FromArgb(0, 0, 192)
        End If

        LineaIntestazione.Visible = Converti10(ReaderDatiIntestazione("VisualizzaLineaInStampa"))

        ' Bold is the starting style; each of the four checks below covers one 0/1 combination of
        ' the italic and bold flags, so flag values other than 0 or 1 leave it bold.
        Intestazione_RagioneSociale.Font = New Font(ReaderDatiIntestazione("FontRagioneSociale").ToString, ReaderDatiIntestazione("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Bold)
        If ReaderDatiIntestazione("RagioneSocialeInCorsivo") = 0 And ReaderDatiIntestazione("RagioneSocialeGrassetto") = 0 Then
            Intestazione_RagioneSociale.Font = New Font(ReaderDatiIntestazione("FontRagioneSociale").ToString, ReaderDatiIntestazione("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Regular)
        End If
        If ReaderDatiIntestazione("RagioneSocialeInCorsivo") = 1 And ReaderDatiIntestazione("RagioneSocialeGrassetto") = 0 Then
            Intestazione_RagioneSociale.Font = New Font(ReaderDatiIntestazione("FontRagioneSociale").ToString, ReaderDatiIntestazione("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Italic)
        End If
        If ReaderDatiIntestazione("RagioneSocialeInCorsivo") = 0 And ReaderDatiIntestazione("RagioneSocialeGrassetto") = 1 Then
            Intestazione_RagioneSociale.Font = New Font(ReaderDatiIntestazione("FontRagioneSociale").ToString, ReaderDatiIntestazione("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Bold)
        End If
        If ReaderDatiIntestazione("RagioneSocialeInCorsivo") = 1 And ReaderDatiIntestazione("RagioneSocialeGrassetto") = 1 Then
            Intestazione_RagioneSociale.Font = New Font(ReaderDatiIntestazione("FontRagioneSociale").ToString, ReaderDatiIntestazione("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Italic Or FontStyle.Bold)
        End If
        Intestazione_RagioneSociale.ForeColor = System.Drawing.Color.FromArgb(ReaderDatiIntestazione("ColoreRagioneSocialeR"), ReaderDatiIntestazione("ColoreRagioneSocialeG"), ReaderDatiIntestazione("ColoreRagioneSocialeB"))

        ' Same pattern for the five letterhead lines, starting from Regular, so flag values
        ' outside 0/1 leave them regular.
        Intestazione_Riga1.Font = New Font(ReaderDatiIntestazione("FontRighe").ToString, ReaderDatiIntestazione("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga2.Font = New Font(ReaderDatiIntestazione("FontRighe").ToString, ReaderDatiIntestazione("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga3.Font = New Font(ReaderDatiIntestazione("FontRighe").ToString, ReaderDatiIntestazione("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga4.Font = New Font(ReaderDatiIntestazione("FontRighe").ToString, ReaderDatiIntestazione("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga5.Font = New Font(ReaderDatiIntestazione("FontRighe").ToString, ReaderDatiIntestazione("DimensioneCarattereRigheInStampa"), FontStyle.Regular)

        If ReaderDatiIntestazione("RigheInCorsivo") = 0 And ReaderDatiIntestazione("RigheGrassetto") = 0 Then
            Intestazione_Riga1.Font = New Font(ReaderDatiIntestazione("FontRighe").ToString, ReaderDatiIntestazione("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga2.Font = New Font(ReaderDatiIntestazione("FontRighe").ToString, ReaderDatiIntestazione("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga3.Font = New Font(ReaderDatiIntestazione("FontRighe").ToString, ReaderDatiIntestazione("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga4.Font = New Font(ReaderDatiIntestazione("FontRighe").ToString, ReaderDatiIntestazione("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga5.Font = New Font(ReaderDatiIntestazione("FontRighe").ToString, ReaderDatiIntestazione("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        End If

        If ReaderDatiIntestazione("RigheInCorsivo") = 1 And ReaderDatiIntestazione("RigheGrassetto") = 0 Then
            Intestazione_Riga1.Font = New Font(ReaderDatiIntestazione("FontRighe").ToString, ReaderDatiIntestazione("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga2.Font = New Font(ReaderDatiIntestazione("FontRighe").ToString, ReaderDatiIntestazione("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga3.Font = New Font(ReaderDatiIntestazione("FontRighe").ToString, ReaderDatiIntestazione("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga4.Font = New Font(ReaderDatiIntestazione("FontRighe").ToString, ReaderDatiIntestazione("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga5.Font = New Font(ReaderDatiIntestazione("FontRighe").ToString, ReaderDatiIntestazione("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
        End If

        If ReaderDatiIntestazione("RigheInCorsivo") = 0 And ReaderDatiIntestazione("RigheGrassetto") = 1 Then
            Intestazione_Riga1.Font = New Font(ReaderDatiIntestazione("FontRighe").ToString, ReaderDatiIntestazione("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga2.Font = New Font(ReaderDatiIntestazione("FontRighe").ToString, ReaderDatiIntestazione("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga3.Font = New Font(ReaderDatiIntestazione("FontRighe").ToString, ReaderDatiIntestazione("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga4.Font = New Font(ReaderDatiIntestazione("FontRighe").ToString, ReaderDatiIntestazione("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga5.Font = New Font(ReaderDatiIntestazione("FontRighe").ToString, ReaderDatiIntestazione("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
        End If

        If ReaderDatiIntestazione("RigheInCorsivo") = 1 And ReaderDatiIntestazione("RigheGrassetto") = 1 Then
            Intestazione_Riga1.Font = New Font(ReaderDatiIntestazione("FontRighe").ToString, ReaderDatiIntestazione("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga2.Font = New Font(ReaderDatiIntestazione("FontRighe").ToString, ReaderDatiIntestazione("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga3.Font = New Font(ReaderDatiIntestazione("FontRighe").ToString, ReaderDatiIntestazione("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga4.Font = New Font(ReaderDatiIntestazione("FontRighe").ToString, ReaderDatiIntestazione("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga5.Font = New Font(ReaderDatiIntestazione("FontRighe").ToString, ReaderDatiIntestazione("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
        End If

        ' All five letterhead lines share one stored color, unlike the company name, which has its
        ' own components.
        Intestazione_Riga1.ForeColor = System.Drawing.Color.FromArgb(ReaderDatiIntestazione("ColoreRigheR"), ReaderDatiIntestazione("ColoreRigheG"), ReaderDatiIntestazione("ColoreRigheB"))
        Intestazione_Riga2.ForeColor = System.Drawing.Color.FromArgb(ReaderDatiIntestazione("ColoreRigheR"), ReaderDatiIntestazione("ColoreRigheG"), ReaderDatiIntestazione("ColoreRigheB"))
        Intestazione_Riga3.ForeColor = System.Drawing.Color.FromArgb(ReaderDatiIntestazione("ColoreRigheR"), ReaderDatiIntestazione("ColoreRigheG"), ReaderDatiIntestazione("ColoreRigheB"))
        Intestazione_Riga4.ForeColor = System.Drawing.Color.FromArgb(ReaderDatiIntestazione("ColoreRigheR"), ReaderDatiIntestazione("ColoreRigheG"), ReaderDatiIntestazione("ColoreRigheB"))
        Intestazione_Riga5.ForeColor = System.Drawing.Color.FromArgb(ReaderDatiIntestazione("ColoreRigheR"), ReaderDatiIntestazione("ColoreRigheG"), ReaderDatiIntestazione("ColoreRigheB"))

        ' The reader is closed here; the full-logo check below reads only globals.
        ReaderDatiIntestazione.Close()

        ' When the full-width logo is in use, the text letterhead and its line are hidden, since
        ' LogoFull covers that same area (top 0.04 in, 7.28 in wide).
        If g_VisualizzaLogoInStampaDocumenti = True And g_LogoFullAzienda = True Then
            Intestazione_RagioneSociale.Visible = False
            LineaIntestazione.Visible = False
            Intestazione_Riga1.Visible = False
            Intestazione_Riga2.Visible = False
            Intestazione_Riga3.Visible = False
            Intestazione_Riga4.Visible = False
            Intestazione_Riga5.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Runs each time a page header is laid out: reloads the letterhead, then copies customer,
    ''' document type, number and date from F_SchedaAssistenza.
    ''' </summary>
    Private Sub PageHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader1.Format

        CaricaIntestazione()

        Cliente1.Text = F_SchedaAssistenza.RagioneSociale.Text
        Cliente2.Text = F_SchedaAssistenza.Indirizzo.Text
        ' Parentheses are added only when Provincia has non-blank text: Cap "A", Comune "B",
        ' Provincia "C" give "A B (C)", and without Provincia "A B".
        If Trim(F_SchedaAssistenza.Provincia.Text) <> "" Then
            Cliente3.Text = F_SchedaAssistenza.Cap.Text + " " + F_SchedaAssistenza.Comune.Text + " (" + F_SchedaAssistenza.Provincia.Text + ")"
        Else
            Cliente3.Text = F_SchedaAssistenza.Cap.Text + " " + F_SchedaAssistenza.Comune.Text
        End If
        Cliente4.Text = F_SchedaAssistenza.Stato.Text
        ' Cliente5 is reset on each page so the joins below never build on an earlier page's text;
        ' with both values it reads "P.Iva X - C.F. Y", with one value only that part.
        Cliente5.Text = ""
        If Trim(F_SchedaAssistenza.PartitaIva.Text) <> "" Then
            Cliente5.Text = "P.Iva " + F_SchedaAssistenza.PartitaIva.Text
        End If
        If Trim(F_SchedaAssistenza.CodiceFiscale.Text) <> "" Then
            If Cliente5.Text <> "" Then
                Cliente5.Text = Cliente5.Text + " - C.F. " + F_SchedaAssistenza.CodiceFiscale.Text
            Else
                Cliente5.Text = "C.F. " + F_SchedaAssistenza.CodiceFiscale.Text
            End If
        End If

        TipoDocumento1.Text = F_SchedaAssistenza.TipoSchedaAssistenza.Text

        Dim FormatoNumerazione As String = g_FormatoNumerazioneDocumenti

        ' g_FormatoNumerazioneDocumenti picks the number style: "N.ro" prints "N° 15" for sheet
        ' 15, "N.ro/AAAA" adds "/" and the four-digit year of the form's date, and "N.ro/AA" adds
        ' only the last two digits, because Mid starts at the third character. Any other value
        ' leaves NumeroDocumento1 as it was.
        Select Case FormatoNumerazione
            Case "N.ro"
                NumeroDocumento1.Text = "N° " + F_SchedaAssistenza.NumeroSchedaAssistenza.Text
            Case "N.ro/AAAA"
                NumeroDocumento1.Text = "N° " & F_SchedaAssistenza.NumeroSchedaAssistenza.Text & "/" & Year(DateValue(F_SchedaAssistenza.DataSchedaAssistenza.Text))
            Case "N.ro/AA"
                NumeroDocumento1.Text = "N° " + F_SchedaAssistenza.NumeroSchedaAssistenza.Text + "/" + Mid(Year(DateValue(F_SchedaAssistenza.DataSchedaAssistenza.Text)), 3, 4)
        End Select
        DataDocumento1.Text = F_SchedaAssistenza.DataSchedaAssistenza.Text

        'Se InterventoRiparazioneEffettuata è vuoto non viene visualizzato
        If Trim(InterventoRiparazioneEffettuata.Text) = "" Then
            GroupHeader2.Visible = False
        End If


    End Sub

    ''' <summary>
    ''' Runs for each detail row once the bound values are loaded; quantity, price and total that
    ''' ConvertiInNumero turns into 0 print as empty cells, others are formatted with g_DecimaliQta,
    ''' g_DecimaliPrezzo and g_DecimaliValuta decimals.
    ''' </summary>
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format

        If ConvertiInNumero(Qta.Text) <> 0 Then
            Qta.Text = FormatNumber(ConvertiInNumero(Qta.Text), g_DecimaliQta)
        Else
            Qta.Text = ""
        End If

        If ConvertiInNumero(PrezzoUnitario.Text) <> 0 Then
            PrezzoUnitario.Text = FormatNumber(ConvertiInNumero(PrezzoUnitario.Text), g_DecimaliPrezzo)
        Else
            PrezzoUnitario.Text = ""
        End If

        If ConvertiInNumero(TotaleRiga.Text) <> 0 Then
            TotaleRiga.Text = FormatNumber(ConvertiInNumero(TotaleRiga.Text), g_DecimaliValuta)
        Else
            TotaleRiga.Text = ""
        End If

        ' Quantity and price were blanked above when zero, so a row with no code, description or
        ' unit and zero quantity and price counts as empty and gets no separator line at its top.
        If Codice.Text = "" And Descrizione.Text = "" And Qta.Text = "" And UM.Text = "" And PrezzoUnitario.Text = "" Then
            Line4.Visible = False
        Else
            Line4.Visible = True
        End If

    End Sub
    ''' <summary>
    ''' Totals are copied as text from the form, not summed from the detail rows, so they print
    ''' exactly as the form shows them.
    ''' </summary>
    Private Sub ReportFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter1.Format
        TotaleImponibile.Text = F_SchedaAssistenza.TotaleImponibile.Text
        TotaleIva.Text = F_SchedaAssistenza.TotaleIva.Text
        TotaleDocumento.Text = F_SchedaAssistenza.TotaleDocumento.Text
    End Sub
    ''' <summary>
    ''' Sets the item columns from the form's grid: when no row has a code it hides Codice and gives
    ''' its width to Descrizione, and when no row has a discount it hides the discount heading and
    ''' widens price and total into the space that frees.
    ''' </summary>
    Public Sub DimensionaColonne()

        ' BaseCodice divides the grid column width to get the report width, e.g. a 150-wide column
        ' gives 150 / 99.15 ≈ 1.513.
        Dim BaseCodice As Double = 99.15
        Dim BaseDescrizione As Double = 127.34
        ' Combined code and description width (1.05 + 2.670472 = 3.720472 at design), kept
        ' constant while the split between the two changes.
        Dim TotaleLarghezza As Double = Descrizione.Width + Codice.Width

        Dim Codicevuoto As Boolean = True
        Dim ScontoVuoto As Boolean = True
        Dim I As Integer

        ' The last grid row is left out of both scans; the first non-empty code in column 0 ends
        ' the search.
        For I = 0 To F_SchedaAssistenza.RigheAssistenza.RowCount - 2
            If F_SchedaAssistenza.RigheAssistenza.Rows(I).Cells(0).FormattedValue <> "" Then
                Codicevuoto = False
                Exit For
            End If
        Next
        For I = 0 To F_SchedaAssistenza.RigheAssistenza.RowCount - 2
            ' A value in column 6 or 7 of any scanned row counts as a discount and keeps the
            ' discount column.
            If F_SchedaAssistenza.RigheAssistenza.Rows(I).Cells(6).FormattedValue <> "" Or F_SchedaAssistenza.RigheAssistenza.Rows(I).Cells(7).FormattedValue <> "" Then
                ScontoVuoto = False
                Exit For
            End If
        Next

        ' Descrizione takes the whole 3.720472 width and Codice's position, and its heading is
        ' resized and moved to match.
        If Codicevuoto = True Then
            Codice.Visible = False
            LabelCodice.Visible = False
            Descrizione.Width = TotaleLarghezza
            Descrizione.Location = Codice.Location

            LabelDescrizione.Size = Descrizione.Size
            LabelDescrizione.Location = New PointF(Descrizione.Location.X, LabelDescrizione.Location.Y)
        Else
            Codice.Visible = True
            LabelCodice.Visible = True
            ' E.g. a 150-wide grid column gives Codice ≈ 1.513 and Descrizione 3.720472 − 1.513 ≈
            ' 2.207, starting at 0.0614 + 1.513 ≈ 1.575.
            Codice.Width = ConvertiInNumero(F_SchedaAssistenza.RigheAssistenza.Columns(0).Width) / BaseCodice
            Descrizione.Width = TotaleLarghezza - Codice.Width
            Descrizione.Location = New PointF(Codice.Left + Codice.Width, Descrizione.Location.Y)
            LabelCodice.Size = Codice.Size
            LabelDescrizione.Size = Descrizione.Size
            LabelDescrizione.Location = New PointF(Descrizione.Location.X, LabelDescrizione.Location.Y)
        End If

        ' The hidden sizing labels supply the wider layout: price spans 4.712543 to 5.803543 and
        ' total 5.803544 to 6.928828, ending just before the tax-code column at 6.928953, so the
        ' 0.4067-wide discount column is taken up.
        If ScontoVuoto = True Then
            LabelScontoRiga.Visible = False
            ScontoRiga.Visible = False
            LabelPrezzo.Width = LabelDimensionePrezzoSenzaSconto.Width
            PrezzoUnitario.Width = LabelDimensionePrezzoSenzaSconto.Width
            LabelPrezzo.Left = LabelDimensionePrezzoSenzaSconto.Left
            PrezzoUnitario.Left = LabelDimensionePrezzoSenzaSconto.Left
            LabelTotaleRiga.Width = LabelDimesioneTotaleSenzaSconto.Width
            TotaleRiga.Width = LabelDimesioneTotaleSenzaSconto.Width
            LabelTotaleRiga.Left = LabelDimesioneTotaleSenzaSconto.Left
            TotaleRiga.Left = LabelDimesioneTotaleSenzaSconto.Left
        Else
            LabelScontoRiga.Visible = True
        End If


    End Sub

End Class
