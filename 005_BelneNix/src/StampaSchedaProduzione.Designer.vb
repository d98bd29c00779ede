<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class StampaSchedaProduzione
    Inherits DataDynamics.ActiveReports.ActiveReport

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTA: la procedura che segue è richiesta dalla finestra di progettazione di Windows Form
    'Può essere modificata in Windows Form.  
    'Non modificarla nell'editor del codice.
    Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StampaSchedaProduzione))
        Dim OleDBDataSource1 As DataDynamics.ActiveReports.DataSources.OleDBDataSource = New DataDynamics.ActiveReports.DataSources.OleDBDataSource()
        Me.Pagine = New DataDynamics.ActiveReports.ReportInfo()
        Me.Logo = New DataDynamics.ActiveReports.Picture()
        Me.Intestazione_RagioneSociale = New DataDynamics.ActiveReports.TextBox()
        Me.Intestazione_Riga1 = New DataDynamics.ActiveReports.TextBox()
        Me.LineaIntestazione = New DataDynamics.ActiveReports.Line()
        Me.Intestazione_Riga2 = New DataDynamics.ActiveReports.TextBox()
        Me.Intestazione_Riga3 = New DataDynamics.ActiveReports.TextBox()
        Me.Intestazione_Riga4 = New DataDynamics.ActiveReports.TextBox()
        Me.Intestazione_Riga5 = New DataDynamics.ActiveReports.TextBox()
        Me.CodiceArticolo = New DataDynamics.ActiveReports.TextBox()
        Me.DescrizioneArticolo = New DataDynamics.ActiveReports.TextBox()
        Me.UMArticolo = New DataDynamics.ActiveReports.TextBox()
        Me.QuantitaArticolo = New DataDynamics.ActiveReports.TextBox()
        Me.TotaleQuantitaArticolo = New DataDynamics.ActiveReports.TextBox()
        Me.Giacenza = New DataDynamics.ActiveReports.TextBox()
        Me.Label1 = New DataDynamics.ActiveReports.Label()
        Me.Label2 = New DataDynamics.ActiveReports.Label()
        Me.Label3 = New DataDynamics.ActiveReports.Label()
        Me.Label4 = New DataDynamics.ActiveReports.Label()
        Me.Label5 = New DataDynamics.ActiveReports.Label()
        Me.Label6 = New DataDynamics.ActiveReports.Label()
        Me.Line1 = New DataDynamics.ActiveReports.Line()
        Me.Label7 = New DataDynamics.ActiveReports.Label()
        Me.ArticoloDaProdurre2 = New DataDynamics.ActiveReports.Label()
        Me.Shape1 = New DataDynamics.ActiveReports.Shape()
        Me.ArticoloDaProdurre3 = New DataDynamics.ActiveReports.Label()
        Me.Label8 = New DataDynamics.ActiveReports.Label()
        Me.Label9 = New DataDynamics.ActiveReports.Label()
        Me.Label10 = New DataDynamics.ActiveReports.Label()
        Me.Label11 = New DataDynamics.ActiveReports.Label()
        Me.ArticoloDaProdurre1 = New DataDynamics.ActiveReports.Label()
        Me.Annotazioni = New DataDynamics.ActiveReports.TextBox()
        Me.Label12 = New DataDynamics.ActiveReports.Label()
        Me.Label13 = New DataDynamics.ActiveReports.Label()
        Me.Label14 = New DataDynamics.ActiveReports.Label()
        Me.Magazzino = New DataDynamics.ActiveReports.Label()
        Me.NumeroLottoOK = New DataDynamics.ActiveReports.TextBox()
        Me.ScadenzaLottoOK = New DataDynamics.ActiveReports.TextBox()
        Me.DescrizioneLotto = New DataDynamics.ActiveReports.TextBox()
        Me.Lotto = New DataDynamics.ActiveReports.Label()
        Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader()
        Me.Detail1 = New DataDynamics.ActiveReports.Detail()
        Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter()
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader()
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter()
        Me.LogoFull = New DataDynamics.ActiveReports.Picture()
        CType(Me.Pagine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_RagioneSociale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_Riga1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_Riga2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_Riga3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_Riga4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_Riga5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CodiceArticolo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DescrizioneArticolo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UMArticolo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QuantitaArticolo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotaleQuantitaArticolo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Giacenza, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArticoloDaProdurre2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArticoloDaProdurre3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArticoloDaProdurre1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Annotazioni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Magazzino, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumeroLottoOK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ScadenzaLottoOK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DescrizioneLotto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lotto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LogoFull, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.LineaIntestazione.X1 = 2.107481!
        Me.LineaIntestazione.X2 = 7.341339!
        Me.LineaIntestazione.Y1 = 0.4228347!
        Me.LineaIntestazione.Y2 = 0.4244094!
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
        'CodiceArticolo
        '
        Me.CodiceArticolo.DataField = "CodiceArticolo"
        resources.ApplyResources(Me.CodiceArticolo, "CodiceArticolo")
        Me.CodiceArticolo.Name = "CodiceArticolo"
        '
        'DescrizioneArticolo
        '
        Me.DescrizioneArticolo.DataField = "DescrizioneArticolo"
        resources.ApplyResources(Me.DescrizioneArticolo, "DescrizioneArticolo")
        Me.DescrizioneArticolo.Name = "DescrizioneArticolo"
        '
        'UMArticolo
        '
        Me.UMArticolo.DataField = "UMArticolo"
        resources.ApplyResources(Me.UMArticolo, "UMArticolo")
        Me.UMArticolo.Name = "UMArticolo"
        '
        'QuantitaArticolo
        '
        Me.QuantitaArticolo.DataField = "QuantitaArticolo"
        resources.ApplyResources(Me.QuantitaArticolo, "QuantitaArticolo")
        Me.QuantitaArticolo.Name = "QuantitaArticolo"
        '
        'TotaleQuantitaArticolo
        '
        Me.TotaleQuantitaArticolo.DataField = "TotaleQuantitaArticolo"
        resources.ApplyResources(Me.TotaleQuantitaArticolo, "TotaleQuantitaArticolo")
        Me.TotaleQuantitaArticolo.Name = "TotaleQuantitaArticolo"
        '
        'Giacenza
        '
        Me.Giacenza.DataField = "Giacenza"
        resources.ApplyResources(Me.Giacenza, "Giacenza")
        Me.Giacenza.Name = "Giacenza"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'Line1
        '
        resources.ApplyResources(Me.Line1, "Line1")
        Me.Line1.LineColor = System.Drawing.Color.Silver
        Me.Line1.LineStyle = DataDynamics.ActiveReports.LineStyle.Dash
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.X1 = 0.1570866!
        Me.Line1.X2 = 7.239583!
        Me.Line1.Y1 = 2.980232E-08!
        Me.Line1.Y2 = 0!
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'ArticoloDaProdurre2
        '
        resources.ApplyResources(Me.ArticoloDaProdurre2, "ArticoloDaProdurre2")
        Me.ArticoloDaProdurre2.Name = "ArticoloDaProdurre2"
        '
        'Shape1
        '
        resources.ApplyResources(Me.Shape1, "Shape1")
        Me.Shape1.LineColor = System.Drawing.Color.Silver
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = 20.0!
        Me.Shape1.Style = DataDynamics.ActiveReports.ShapeType.RoundRect
        '
        'ArticoloDaProdurre3
        '
        resources.ApplyResources(Me.ArticoloDaProdurre3, "ArticoloDaProdurre3")
        Me.ArticoloDaProdurre3.Name = "ArticoloDaProdurre3"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'ArticoloDaProdurre1
        '
        resources.ApplyResources(Me.ArticoloDaProdurre1, "ArticoloDaProdurre1")
        Me.ArticoloDaProdurre1.Name = "ArticoloDaProdurre1"
        '
        'Annotazioni
        '
        Me.Annotazioni.DataField = "Annotazioni"
        resources.ApplyResources(Me.Annotazioni, "Annotazioni")
        Me.Annotazioni.Name = "Annotazioni"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'Magazzino
        '
        resources.ApplyResources(Me.Magazzino, "Magazzino")
        Me.Magazzino.Name = "Magazzino"
        '
        'NumeroLottoOK
        '
        Me.NumeroLottoOK.DataField = "NumeroLottoOK"
        resources.ApplyResources(Me.NumeroLottoOK, "NumeroLottoOK")
        Me.NumeroLottoOK.Name = "NumeroLottoOK"
        Me.NumeroLottoOK.Visible = False
        '
        'ScadenzaLottoOK
        '
        Me.ScadenzaLottoOK.DataField = "ScadenzaLottoOK"
        resources.ApplyResources(Me.ScadenzaLottoOK, "ScadenzaLottoOK")
        Me.ScadenzaLottoOK.Name = "ScadenzaLottoOK"
        Me.ScadenzaLottoOK.Visible = False
        '
        'DescrizioneLotto
        '
        resources.ApplyResources(Me.DescrizioneLotto, "DescrizioneLotto")
        Me.DescrizioneLotto.Name = "DescrizioneLotto"
        '
        'Lotto
        '
        resources.ApplyResources(Me.Lotto, "Lotto")
        Me.Lotto.Name = "Lotto"
        '
        'PageHeader1
        '
        Me.PageHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Logo, Me.Intestazione_RagioneSociale, Me.Intestazione_Riga1, Me.LineaIntestazione, Me.Intestazione_Riga2, Me.Intestazione_Riga3, Me.Intestazione_Riga4, Me.Intestazione_Riga5, Me.LogoFull})
        Me.PageHeader1.Height = 1.555118!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'Detail1
        '
        Me.Detail1.ColumnSpacing = 0.0!
        Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.CodiceArticolo, Me.DescrizioneArticolo, Me.UMArticolo, Me.QuantitaArticolo, Me.TotaleQuantitaArticolo, Me.Giacenza, Me.Line1, Me.NumeroLottoOK, Me.ScadenzaLottoOK, Me.DescrizioneLotto})
        Me.Detail1.Height = 0.4084482!
        Me.Detail1.KeepTogether = True
        Me.Detail1.Name = "Detail1"
        Me.Detail1.RepeatToFill = True
        '
        'PageFooter1
        '
        Me.PageFooter1.Height = 0.2575464!
        Me.PageFooter1.Name = "PageFooter1"
        Me.PageFooter1.Visible = False
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Shape1, Me.Label1, Me.Label2, Me.Label3, Me.Label4, Me.Label5, Me.Label6, Me.Label7, Me.ArticoloDaProdurre2, Me.ArticoloDaProdurre3, Me.Label8, Me.Label9, Me.Label10, Me.Label11, Me.ArticoloDaProdurre1, Me.Pagine, Me.Label13, Me.Label14, Me.Magazzino, Me.Lotto})
        Me.GroupHeader1.Height = 1.833334!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Annotazioni, Me.Label12})
        Me.GroupFooter1.Height = 0.375!
        Me.GroupFooter1.Name = "GroupFooter1"
        Me.GroupFooter1.PrintAtBottom = True
        '
        'LogoFull
        '
        resources.ApplyResources(Me.LogoFull, "LogoFull")
        Me.LogoFull.ImageData = CType(resources.GetObject("LogoFull.ImageData"), System.IO.Stream)
        Me.LogoFull.Name = "LogoFull"
        Me.LogoFull.SizeMode = DataDynamics.ActiveReports.SizeModes.Stretch
        Me.LogoFull.Visible = False
        '
        'StampaSchedaProduzione
        '
        Me.MasterReport = False
        OleDBDataSource1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=C:\Users\Utente\Documents\Archivi " &
    "Sollerix\Archivio.ftt;Jet OLEDB:Database Password=PASSWORD_PLACEHOLDER"
        OleDBDataSource1.SQL = "Select * FROM TabellaSchedaProduzione, TabellaAssociataSchedaProduzione, TabellaConf" &
    "igurazioni, TabellaLogoAzienda"
        Me.DataSource = OleDBDataSource1
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.3937007!
        Me.PageSettings.Margins.Left = 0.3937007!
        Me.PageSettings.Margins.Right = 0.3937007!
        Me.PageSettings.Margins.Top = 0.3937007!
        Me.PageSettings.PaperHeight = 11.69291!
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PageSettings.PaperWidth = 8.267716!
        Me.PrintWidth = 7.46875!
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norm" &
            "al; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" &
            "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Pagine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione_RagioneSociale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione_Riga1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione_Riga2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione_Riga3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione_Riga4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione_Riga5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CodiceArticolo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DescrizioneArticolo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UMArticolo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QuantitaArticolo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TotaleQuantitaArticolo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Giacenza, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArticoloDaProdurre2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArticoloDaProdurre3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArticoloDaProdurre1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Annotazioni, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Magazzino, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumeroLottoOK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ScadenzaLottoOK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DescrizioneLotto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lotto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LogoFull, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private WithEvents Pagine As DataDynamics.ActiveReports.ReportInfo
    Private WithEvents Logo As DataDynamics.ActiveReports.Picture
    Private WithEvents Intestazione_RagioneSociale As DataDynamics.ActiveReports.TextBox
    Private WithEvents Intestazione_Riga1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents LineaIntestazione As DataDynamics.ActiveReports.Line
    Private WithEvents Intestazione_Riga2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Intestazione_Riga3 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Intestazione_Riga4 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Intestazione_Riga5 As DataDynamics.ActiveReports.TextBox
    Private WithEvents CodiceArticolo As DataDynamics.ActiveReports.TextBox
    Private WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents DescrizioneArticolo As DataDynamics.ActiveReports.TextBox
    Private WithEvents UMArticolo As DataDynamics.ActiveReports.TextBox
    Private WithEvents QuantitaArticolo As DataDynamics.ActiveReports.TextBox
    Private WithEvents TotaleQuantitaArticolo As DataDynamics.ActiveReports.TextBox
    Private WithEvents Giacenza As DataDynamics.ActiveReports.TextBox
    Private WithEvents Line1 As DataDynamics.ActiveReports.Line
    Private WithEvents Label1 As DataDynamics.ActiveReports.Label
    Private WithEvents Label2 As DataDynamics.ActiveReports.Label
    Private WithEvents Label3 As DataDynamics.ActiveReports.Label
    Private WithEvents Label4 As DataDynamics.ActiveReports.Label
    Private WithEvents Label5 As DataDynamics.ActiveReports.Label
    Private WithEvents Label6 As DataDynamics.ActiveReports.Label
    Private WithEvents Shape1 As DataDynamics.ActiveReports.Shape
    Private WithEvents Label7 As DataDynamics.ActiveReports.Label
    Private WithEvents ArticoloDaProdurre2 As DataDynamics.ActiveReports.Label
    Private WithEvents ArticoloDaProdurre3 As DataDynamics.ActiveReports.Label
    Private WithEvents Label8 As DataDynamics.ActiveReports.Label
    Private WithEvents Label9 As DataDynamics.ActiveReports.Label
    Private WithEvents Label10 As DataDynamics.ActiveReports.Label
    Private WithEvents Label11 As DataDynamics.ActiveReports.Label
    Private WithEvents ArticoloDaProdurre1 As DataDynamics.ActiveReports.Label
    Private WithEvents Annotazioni As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label12 As DataDynamics.ActiveReports.Label
    Private WithEvents Label13 As DataDynamics.ActiveReports.Label
    Private WithEvents Label14 As DataDynamics.ActiveReports.Label
    Private WithEvents Magazzino As DataDynamics.ActiveReports.Label
    Private WithEvents NumeroLottoOK As DataDynamics.ActiveReports.TextBox
    Private WithEvents ScadenzaLottoOK As DataDynamics.ActiveReports.TextBox
    Private WithEvents DescrizioneLotto As DataDynamics.ActiveReports.TextBox
    Private WithEvents Lotto As DataDynamics.ActiveReports.Label
    Private WithEvents LogoFull As DataDynamics.ActiveReports.Picture
End Class
