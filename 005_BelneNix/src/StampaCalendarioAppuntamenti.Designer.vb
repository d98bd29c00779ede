<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class StampaCalendarioAppuntamenti
    Inherits DataDynamics.ActiveReports.ActiveReport

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StampaCalendarioAppuntamenti))
        Dim OleDBDataSource1 As DataDynamics.ActiveReports.DataSources.OleDBDataSource = New DataDynamics.ActiveReports.DataSources.OleDBDataSource
        Me.Label6 = New DataDynamics.ActiveReports.Label
        Me.PeriodoAppuntamentiRic = New DataDynamics.ActiveReports.TextBox
        Me.Pagine = New DataDynamics.ActiveReports.ReportInfo
        Me.Logo = New DataDynamics.ActiveReports.Picture
        Me.Intestazione_RagioneSociale = New DataDynamics.ActiveReports.TextBox
        Me.Intestazione_Riga1 = New DataDynamics.ActiveReports.TextBox
        Me.LineaIntestazione = New DataDynamics.ActiveReports.Line
        Me.Intestazione_Riga2 = New DataDynamics.ActiveReports.TextBox
        Me.Intestazione_Riga3 = New DataDynamics.ActiveReports.TextBox
        Me.Intestazione_Riga4 = New DataDynamics.ActiveReports.TextBox
        Me.Intestazione_Riga5 = New DataDynamics.ActiveReports.TextBox
        Me.Sconto1Acquisto = New DataDynamics.ActiveReports.TextBox
        Me.Sconto2Acquisto = New DataDynamics.ActiveReports.TextBox
        Me.RiferimentoRic = New DataDynamics.ActiveReports.TextBox
        Me.Line2 = New DataDynamics.ActiveReports.Line
        Me.Line3 = New DataDynamics.ActiveReports.Line
        Me.Label100 = New DataDynamics.ActiveReports.Label
        Me.Label200 = New DataDynamics.ActiveReports.Label
        Me.LabelDatiGeneraliAppuntamento = New DataDynamics.ActiveReports.Label
        Me.DataCompleta = New DataDynamics.ActiveReports.TextBox
        Me.Durata = New DataDynamics.ActiveReports.TextBox
        Me.Cliente = New DataDynamics.ActiveReports.TextBox
        Me.Descrizione = New DataDynamics.ActiveReports.TextBox
        Me.CellularePrivato = New DataDynamics.ActiveReports.TextBox
        Me.CellulareUfficio = New DataDynamics.ActiveReports.TextBox
        Me.TelefonoCasa = New DataDynamics.ActiveReports.TextBox
        Me.TelefonoUfficio = New DataDynamics.ActiveReports.TextBox
        Me.Recapiti = New DataDynamics.ActiveReports.TextBox
        Me.LogoFull = New DataDynamics.ActiveReports.Picture
        Me.RecapitiIntervento = New DataDynamics.ActiveReports.TextBox
        Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader
        Me.Detail1 = New DataDynamics.ActiveReports.Detail
        Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter
        Me.ReportHeader1 = New DataDynamics.ActiveReports.ReportHeader
        Me.ReportFooter1 = New DataDynamics.ActiveReports.ReportFooter
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PeriodoAppuntamentiRic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pagine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_RagioneSociale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_Riga1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_Riga2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_Riga3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_Riga4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_Riga5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sconto1Acquisto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sconto2Acquisto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RiferimentoRic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label100, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label200, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelDatiGeneraliAppuntamento, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataCompleta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Durata, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cliente, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Descrizione, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CellularePrivato, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CellulareUfficio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TelefonoCasa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TelefonoUfficio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Recapiti, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LogoFull, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RecapitiIntervento, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'PeriodoAppuntamentiRic
        '
        resources.ApplyResources(Me.PeriodoAppuntamentiRic, "PeriodoAppuntamentiRic")
        Me.PeriodoAppuntamentiRic.Name = "PeriodoAppuntamentiRic"
        '
        'Pagine
        '
        Me.Pagine.FormatString = "Pagina {PageNumber} di {PageCount}"
        resources.ApplyResources(Me.Pagine, "Pagine")
        Me.Pagine.Name = "Pagine"
        '
        'Logo
        '
        resources.ApplyResources(Me.Logo, "Logo")
        Me.Logo.ImageData = CType(resources.GetObject("Logo.ImageData"), System.IO.Stream)
        Me.Logo.Name = "Logo"
        Me.Logo.SizeMode = DataDynamics.ActiveReports.SizeModes.Stretch
        '
        'Intestazione_RagioneSociale
        '
        resources.ApplyResources(Me.Intestazione_RagioneSociale, "Intestazione_RagioneSociale")
        Me.Intestazione_RagioneSociale.Name = "Intestazione_RagioneSociale"
        '
        'Intestazione_Riga1
        '
        resources.ApplyResources(Me.Intestazione_Riga1, "Intestazione_Riga1")
        Me.Intestazione_Riga1.Name = "Intestazione_Riga1"
        '
        'LineaIntestazione
        '
        resources.ApplyResources(Me.LineaIntestazione, "LineaIntestazione")
        Me.LineaIntestazione.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LineaIntestazione.LineWeight = 3.0!
        Me.LineaIntestazione.Name = "LineaIntestazione"
        Me.LineaIntestazione.X1 = 2.106299!
        Me.LineaIntestazione.X2 = 7.340159!
        Me.LineaIntestazione.Y1 = 0.4220473!
        Me.LineaIntestazione.Y2 = 0.4236221!
        '
        'Intestazione_Riga2
        '
        resources.ApplyResources(Me.Intestazione_Riga2, "Intestazione_Riga2")
        Me.Intestazione_Riga2.Name = "Intestazione_Riga2"
        '
        'Intestazione_Riga3
        '
        resources.ApplyResources(Me.Intestazione_Riga3, "Intestazione_Riga3")
        Me.Intestazione_Riga3.Name = "Intestazione_Riga3"
        '
        'Intestazione_Riga4
        '
        resources.ApplyResources(Me.Intestazione_Riga4, "Intestazione_Riga4")
        Me.Intestazione_Riga4.Name = "Intestazione_Riga4"
        '
        'Intestazione_Riga5
        '
        resources.ApplyResources(Me.Intestazione_Riga5, "Intestazione_Riga5")
        Me.Intestazione_Riga5.Name = "Intestazione_Riga5"
        '
        'Sconto1Acquisto
        '
        Me.Sconto1Acquisto.DataField = "Sconto1Acquisto"
        resources.ApplyResources(Me.Sconto1Acquisto, "Sconto1Acquisto")
        Me.Sconto1Acquisto.Name = "Sconto1Acquisto"
        '
        'Sconto2Acquisto
        '
        Me.Sconto2Acquisto.DataField = "Sconto2Acquisto"
        resources.ApplyResources(Me.Sconto2Acquisto, "Sconto2Acquisto")
        Me.Sconto2Acquisto.Name = "Sconto2Acquisto"
        '
        'RiferimentoRic
        '
        resources.ApplyResources(Me.RiferimentoRic, "RiferimentoRic")
        Me.RiferimentoRic.Name = "RiferimentoRic"
        '
        'Line2
        '
        resources.ApplyResources(Me.Line2, "Line2")
        Me.Line2.LineColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Line2.LineStyle = DataDynamics.ActiveReports.LineStyle.Dash
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.X1 = 0.1125984!
        Me.Line2.X2 = 7.307481!
        Me.Line2.Y1 = 0.3480315!
        Me.Line2.Y2 = 0.3480315!
        '
        'Line3
        '
        resources.ApplyResources(Me.Line3, "Line3")
        Me.Line3.LineColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Line3.LineStyle = DataDynamics.ActiveReports.LineStyle.Dash
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.X1 = 0.1125984!
        Me.Line3.X2 = 7.307479!
        Me.Line3.Y1 = 0.7881891!
        Me.Line3.Y2 = 0.7881889!
        '
        'Label100
        '
        resources.ApplyResources(Me.Label100, "Label100")
        Me.Label100.Name = "Label100"
        '
        'Label200
        '
        resources.ApplyResources(Me.Label200, "Label200")
        Me.Label200.Name = "Label200"
        '
        'LabelDatiGeneraliAppuntamento
        '
        resources.ApplyResources(Me.LabelDatiGeneraliAppuntamento, "LabelDatiGeneraliAppuntamento")
        Me.LabelDatiGeneraliAppuntamento.Name = "LabelDatiGeneraliAppuntamento"
        '
        'DataCompleta
        '
        Me.DataCompleta.DataField = "DataCompleta"
        resources.ApplyResources(Me.DataCompleta, "DataCompleta")
        Me.DataCompleta.Name = "DataCompleta"
        '
        'Durata
        '
        Me.Durata.DataField = "Durata"
        resources.ApplyResources(Me.Durata, "Durata")
        Me.Durata.Name = "Durata"
        '
        'Cliente
        '
        Me.Cliente.DataField = "RagioneSociale"
        resources.ApplyResources(Me.Cliente, "Cliente")
        Me.Cliente.Name = "Cliente"
        '
        'Descrizione
        '
        Me.Descrizione.DataField = "Descrizione"
        resources.ApplyResources(Me.Descrizione, "Descrizione")
        Me.Descrizione.Name = "Descrizione"
        '
        'CellularePrivato
        '
        Me.CellularePrivato.DataField = "CellularePrivato"
        resources.ApplyResources(Me.CellularePrivato, "CellularePrivato")
        Me.CellularePrivato.Name = "CellularePrivato"
        '
        'CellulareUfficio
        '
        Me.CellulareUfficio.DataField = "CellulareUfficio"
        resources.ApplyResources(Me.CellulareUfficio, "CellulareUfficio")
        Me.CellulareUfficio.Name = "CellulareUfficio"
        '
        'TelefonoCasa
        '
        Me.TelefonoCasa.DataField = "TelefonoCasa"
        resources.ApplyResources(Me.TelefonoCasa, "TelefonoCasa")
        Me.TelefonoCasa.Name = "TelefonoCasa"
        '
        'TelefonoUfficio
        '
        Me.TelefonoUfficio.DataField = "TelefonoUfficio"
        resources.ApplyResources(Me.TelefonoUfficio, "TelefonoUfficio")
        Me.TelefonoUfficio.Name = "TelefonoUfficio"
        '
        'Recapiti
        '
        resources.ApplyResources(Me.Recapiti, "Recapiti")
        Me.Recapiti.Name = "Recapiti"
        '
        'LogoFull
        '
        resources.ApplyResources(Me.LogoFull, "LogoFull")
        Me.LogoFull.ImageData = CType(resources.GetObject("LogoFull.ImageData"), System.IO.Stream)
        Me.LogoFull.Name = "LogoFull"
        Me.LogoFull.SizeMode = DataDynamics.ActiveReports.SizeModes.Stretch
        Me.LogoFull.Visible = False
        '
        'RecapitiIntervento
        '
        Me.RecapitiIntervento.DataField = "Annotazioni"
        resources.ApplyResources(Me.RecapitiIntervento, "RecapitiIntervento")
        Me.RecapitiIntervento.Name = "RecapitiIntervento"
        '
        'PageHeader1
        '
        Me.PageHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label6, Me.PeriodoAppuntamentiRic, Me.Pagine, Me.RiferimentoRic, Me.Line2, Me.Line3, Me.Label100, Me.Label200})
        Me.PageHeader1.Height = 0.8892882!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.ColumnSpacing = 0.0!
        Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Sconto1Acquisto, Me.Sconto2Acquisto, Me.LabelDatiGeneraliAppuntamento, Me.DataCompleta, Me.Durata, Me.Cliente, Me.Descrizione, Me.CellularePrivato, Me.CellulareUfficio, Me.TelefonoCasa, Me.TelefonoUfficio, Me.Recapiti, Me.RecapitiIntervento})
        Me.Detail1.Height = 0.6874016!
        Me.Detail1.Name = "Detail1"
        '
        'PageFooter1
        '
        Me.PageFooter1.Height = 0.1429631!
        Me.PageFooter1.Name = "PageFooter1"
        Me.PageFooter1.Visible = False
        '
        'ReportHeader1
        '
        Me.ReportHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Logo, Me.Intestazione_RagioneSociale, Me.Intestazione_Riga1, Me.LineaIntestazione, Me.Intestazione_Riga2, Me.Intestazione_Riga3, Me.Intestazione_Riga4, Me.Intestazione_Riga5, Me.LogoFull})
        Me.ReportHeader1.Height = 1.531496!
        Me.ReportHeader1.Name = "ReportHeader1"
        '
        'ReportFooter1
        '
        Me.ReportFooter1.Height = 0.34375!
        Me.ReportFooter1.Name = "ReportFooter1"
        Me.ReportFooter1.Visible = False
        '
        'StampaCalendarioAppuntamenti
        '
        Me.MasterReport = False
        OleDBDataSource1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=F:\SVILUPPO\Sollerix 2012\Progetto\B" & _
            "in\Debug\Azienda1.ftt;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        OleDBDataSource1.SQL = "Select * FROM TabellaConfigurazioni, TabellaLogoAzienda, TabellaInventario,  Tabell" & _
            "aRigheInventario"
        Me.DataSource = OleDBDataSource1
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.3937007!
        Me.PageSettings.Margins.Left = 0.3937007!
        Me.PageSettings.Margins.Right = 0.3937007!
        Me.PageSettings.Margins.Top = 0.3937007!
        Me.PageSettings.PaperHeight = 11.69291!
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PageSettings.PaperWidth = 8.267716!
        Me.PrintWidth = 7.480315!
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.ReportHeader1)
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.PageFooter1)
        Me.Sections.Add(Me.ReportFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; fo" & _
                    "nt-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" & _
                    "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PeriodoAppuntamentiRic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pagine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione_RagioneSociale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione_Riga1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione_Riga2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione_Riga3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione_Riga4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione_Riga5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sconto1Acquisto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sconto2Acquisto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RiferimentoRic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label100, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label200, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelDatiGeneraliAppuntamento, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataCompleta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Durata, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cliente, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Descrizione, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CellularePrivato, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CellulareUfficio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TelefonoCasa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TelefonoUfficio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Recapiti, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LogoFull, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RecapitiIntervento, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents ReportHeader1 As DataDynamics.ActiveReports.ReportHeader
    Private WithEvents ReportFooter1 As DataDynamics.ActiveReports.ReportFooter
    Private WithEvents Label6 As DataDynamics.ActiveReports.Label
    Private WithEvents PeriodoAppuntamentiRic As DataDynamics.ActiveReports.TextBox
    Private WithEvents Pagine As DataDynamics.ActiveReports.ReportInfo
    Private WithEvents Logo As DataDynamics.ActiveReports.Picture
    Private WithEvents Intestazione_RagioneSociale As DataDynamics.ActiveReports.TextBox
    Private WithEvents Intestazione_Riga1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents LineaIntestazione As DataDynamics.ActiveReports.Line
    Private WithEvents Intestazione_Riga2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Intestazione_Riga3 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Intestazione_Riga4 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Intestazione_Riga5 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Sconto1Acquisto As DataDynamics.ActiveReports.TextBox
    Private WithEvents Sconto2Acquisto As DataDynamics.ActiveReports.TextBox
    Private WithEvents RiferimentoRic As DataDynamics.ActiveReports.TextBox
    Private WithEvents Line2 As DataDynamics.ActiveReports.Line
    Private WithEvents Line3 As DataDynamics.ActiveReports.Line
    Private WithEvents Label100 As DataDynamics.ActiveReports.Label
    Private WithEvents Label200 As DataDynamics.ActiveReports.Label
    Private WithEvents LabelDatiGeneraliAppuntamento As DataDynamics.ActiveReports.Label
    Private WithEvents DataCompleta As DataDynamics.ActiveReports.TextBox
    Private WithEvents Durata As DataDynamics.ActiveReports.TextBox
    Private WithEvents Cliente As DataDynamics.ActiveReports.TextBox
    Private WithEvents Descrizione As DataDynamics.ActiveReports.TextBox
    Private WithEvents CellularePrivato As DataDynamics.ActiveReports.TextBox
    Private WithEvents CellulareUfficio As DataDynamics.ActiveReports.TextBox
    Private WithEvents TelefonoCasa As DataDynamics.ActiveReports.TextBox
    Private WithEvents TelefonoUfficio As DataDynamics.ActiveReports.TextBox
    Private WithEvents Recapiti As DataDynamics.ActiveReports.TextBox
    Private WithEvents LogoFull As DataDynamics.ActiveReports.Picture
    Private WithEvents RecapitiIntervento As DataDynamics.ActiveReports.TextBox
End Class
