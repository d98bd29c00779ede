<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class StampaCommessa
        Inherits DataDynamics.ActiveReports.ActiveReport

        Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
            End If
            MyBase.Dispose(disposing)
        End Sub

        Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
        Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
        Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter
        Private WithEvents Pagine As DataDynamics.ActiveReports.ReportInfo
        Private WithEvents Logo As DataDynamics.ActiveReports.Picture
        Private WithEvents Intestazione_RagioneSociale As DataDynamics.ActiveReports.TextBox
        Private WithEvents Intestazione_Riga1 As DataDynamics.ActiveReports.TextBox
        Private WithEvents LineaIntestazione As DataDynamics.ActiveReports.Line
        Private WithEvents Intestazione_Riga2 As DataDynamics.ActiveReports.TextBox
        Private WithEvents Intestazione_Riga3 As DataDynamics.ActiveReports.TextBox
        Private WithEvents Intestazione_Riga4 As DataDynamics.ActiveReports.TextBox
        Private WithEvents Intestazione_Riga5 As DataDynamics.ActiveReports.TextBox
        Private WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
        Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
        Private WithEvents Commessa As DataDynamics.ActiveReports.TextBox
        Private WithEvents Line2 As DataDynamics.ActiveReports.Line
        Private WithEvents Line3 As DataDynamics.ActiveReports.Line
        Private WithEvents ReportHeader1 As DataDynamics.ActiveReports.ReportHeader
        Private WithEvents ReportFooter1 As DataDynamics.ActiveReports.ReportFooter
        Private WithEvents Label1 As DataDynamics.ActiveReports.Label
        Private WithEvents Shape1 As DataDynamics.ActiveReports.Shape
        Private WithEvents CoordinateBancarie As DataDynamics.ActiveReports.TextBox
        Private WithEvents DataDiStampa As DataDynamics.ActiveReports.TextBox
        Private WithEvents GroupDocumenti As DataDynamics.ActiveReports.GroupHeader
        Private WithEvents GroupFooter2 As DataDynamics.ActiveReports.GroupFooter
        Private WithEvents GroupScadenzeDaSaldare As DataDynamics.ActiveReports.GroupHeader
        Private WithEvents GroupFooter3 As DataDynamics.ActiveReports.GroupFooter
        Private WithEvents GroupScadenzeSaldate As DataDynamics.ActiveReports.GroupHeader
        Private WithEvents GroupFooter4 As DataDynamics.ActiveReports.GroupFooter
        Private WithEvents GroupArticoli As DataDynamics.ActiveReports.GroupHeader
        Private WithEvents GroupFooter5 As DataDynamics.ActiveReports.GroupFooter
        Private WithEvents Label3 As DataDynamics.ActiveReports.Label
        Private WithEvents SubReportCommesseDocumenti As DataDynamics.ActiveReports.SubReport
        Private WithEvents Picture1 As DataDynamics.ActiveReports.Picture
        Private WithEvents Label2 As DataDynamics.ActiveReports.Label
        Private WithEvents SubReportCommesseScadenzeDaSaldare As DataDynamics.ActiveReports.SubReport
        Private WithEvents Picture2 As DataDynamics.ActiveReports.Picture
        Private WithEvents Label4 As DataDynamics.ActiveReports.Label
        Private WithEvents SubReportCommesseScadenzeSaldate As DataDynamics.ActiveReports.SubReport
        Private WithEvents Picture3 As DataDynamics.ActiveReports.Picture
        Private WithEvents Label5 As DataDynamics.ActiveReports.Label
        Private WithEvents SubReportCommesseArticoli As DataDynamics.ActiveReports.SubReport
        Private WithEvents Picture4 As DataDynamics.ActiveReports.Picture
        Private WithEvents LogoFull As DataDynamics.ActiveReports.Picture

        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Dim OleDBDataSource1 As DataDynamics.ActiveReports.DataSources.OleDBDataSource
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StampaCommessa))
            OleDBDataSource1 = New DataDynamics.ActiveReports.DataSources.OleDBDataSource
            Me.Pagine = New DataDynamics.ActiveReports.ReportInfo
            Me.Logo = New DataDynamics.ActiveReports.Picture
            Me.Intestazione_RagioneSociale = New DataDynamics.ActiveReports.TextBox
            Me.Intestazione_Riga1 = New DataDynamics.ActiveReports.TextBox
            Me.LineaIntestazione = New DataDynamics.ActiveReports.Line
            Me.Intestazione_Riga2 = New DataDynamics.ActiveReports.TextBox
            Me.Intestazione_Riga3 = New DataDynamics.ActiveReports.TextBox
            Me.Intestazione_Riga4 = New DataDynamics.ActiveReports.TextBox
            Me.Intestazione_Riga5 = New DataDynamics.ActiveReports.TextBox
            Me.Commessa = New DataDynamics.ActiveReports.TextBox
            Me.Line2 = New DataDynamics.ActiveReports.Line
            Me.Line3 = New DataDynamics.ActiveReports.Line
            Me.Label1 = New DataDynamics.ActiveReports.Label
            Me.Shape1 = New DataDynamics.ActiveReports.Shape
            Me.CoordinateBancarie = New DataDynamics.ActiveReports.TextBox
            Me.DataDiStampa = New DataDynamics.ActiveReports.TextBox
            Me.Label3 = New DataDynamics.ActiveReports.Label
            Me.SubReportCommesseDocumenti = New DataDynamics.ActiveReports.SubReport
            Me.Picture1 = New DataDynamics.ActiveReports.Picture
            Me.Label2 = New DataDynamics.ActiveReports.Label
            Me.SubReportCommesseScadenzeDaSaldare = New DataDynamics.ActiveReports.SubReport
            Me.Picture2 = New DataDynamics.ActiveReports.Picture
            Me.Label4 = New DataDynamics.ActiveReports.Label
            Me.SubReportCommesseScadenzeSaldate = New DataDynamics.ActiveReports.SubReport
            Me.Picture3 = New DataDynamics.ActiveReports.Picture
            Me.Label5 = New DataDynamics.ActiveReports.Label
            Me.SubReportCommesseArticoli = New DataDynamics.ActiveReports.SubReport
            Me.Picture4 = New DataDynamics.ActiveReports.Picture
            Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader
            Me.Detail1 = New DataDynamics.ActiveReports.Detail
            Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter
            Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
            Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
            Me.ReportHeader1 = New DataDynamics.ActiveReports.ReportHeader
            Me.ReportFooter1 = New DataDynamics.ActiveReports.ReportFooter
            Me.GroupDocumenti = New DataDynamics.ActiveReports.GroupHeader
            Me.GroupFooter2 = New DataDynamics.ActiveReports.GroupFooter
            Me.GroupScadenzeDaSaldare = New DataDynamics.ActiveReports.GroupHeader
            Me.GroupFooter3 = New DataDynamics.ActiveReports.GroupFooter
            Me.GroupScadenzeSaldate = New DataDynamics.ActiveReports.GroupHeader
            Me.GroupFooter4 = New DataDynamics.ActiveReports.GroupFooter
            Me.GroupArticoli = New DataDynamics.ActiveReports.GroupHeader
            Me.GroupFooter5 = New DataDynamics.ActiveReports.GroupFooter
            Me.LogoFull = New DataDynamics.ActiveReports.Picture
            CType(Me.Pagine, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Logo, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Intestazione_RagioneSociale, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Intestazione_Riga1, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Intestazione_Riga2, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Intestazione_Riga3, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Intestazione_Riga4, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Intestazione_Riga5, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Commessa, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.CoordinateBancarie, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.DataDiStampa, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Picture2, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Picture3, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Picture4, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.LogoFull, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
            '
            'Pagine
            '
            Me.Pagine.CanGrow = False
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
            Me.LineaIntestazione.LineColor = System.Drawing.Color.FromArgb(0, 0, 192)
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
            'Commessa
            '
            resources.ApplyResources(Me.Commessa, "Commessa")
            Me.Commessa.Name = "Commessa"
            '
            'Line2
            '
            resources.ApplyResources(Me.Line2, "Line2")
            Me.Line2.LineColor = System.Drawing.Color.DarkGray
            Me.Line2.LineStyle = DataDynamics.ActiveReports.LineStyle.Dash
            Me.Line2.LineWeight = 1.0!
            Me.Line2.Name = "Line2"
            Me.Line2.X1 = 0.06102363!
            Me.Line2.X2 = 7.33194!
            Me.Line2.Y1 = 0.534252!
            Me.Line2.Y2 = 0.534252!
            '
            'Line3
            '
            resources.ApplyResources(Me.Line3, "Line3")
            Me.Line3.LineColor = System.Drawing.Color.FromArgb(169, 169, 169)
            Me.Line3.LineStyle = DataDynamics.ActiveReports.LineStyle.Dash
            Me.Line3.LineWeight = 1.0!
            Me.Line3.Name = "Line3"
            Me.Line3.X1 = 0.07165354!
            Me.Line3.X2 = 7.34257!
            Me.Line3.Y1 = 0.09212599!
            Me.Line3.Y2 = 0.09212599!
            '
            'Label1
            '
            resources.ApplyResources(Me.Label1, "Label1")
            Me.Label1.Name = "Label1"
            '
            'Shape1
            '
            resources.ApplyResources(Me.Shape1, "Shape1")
            Me.Shape1.LineColor = System.Drawing.Color.Silver
            Me.Shape1.Name = "Shape1"
            Me.Shape1.RoundingRadius = 30.0!
            Me.Shape1.Style = DataDynamics.ActiveReports.ShapeType.RoundRect
            '
            'CoordinateBancarie
            '
            resources.ApplyResources(Me.CoordinateBancarie, "CoordinateBancarie")
            Me.CoordinateBancarie.Name = "CoordinateBancarie"
            '
            'DataDiStampa
            '
            resources.ApplyResources(Me.DataDiStampa, "DataDiStampa")
            Me.DataDiStampa.Name = "DataDiStampa"
            '
            'Label3
            '
            resources.ApplyResources(Me.Label3, "Label3")
            Me.Label3.Name = "Label3"
            '
            'SubReportCommesseDocumenti
            '
            Me.SubReportCommesseDocumenti.CloseBorder = False
            resources.ApplyResources(Me.SubReportCommesseDocumenti, "SubReportCommesseDocumenti")
            Me.SubReportCommesseDocumenti.Name = "SubReportCommesseDocumenti"
            Me.SubReportCommesseDocumenti.Report = Nothing
            '
            'Picture1
            '
            Me.Picture1.BackColor = System.Drawing.Color.WhiteSmoke
            resources.ApplyResources(Me.Picture1, "Picture1")
            Me.Picture1.ImageData = CType(resources.GetObject("Picture1.ImageData"), System.IO.Stream)
            Me.Picture1.Name = "Picture1"
            Me.Picture1.SizeMode = DataDynamics.ActiveReports.SizeModes.Zoom
            '
            'Label2
            '
            resources.ApplyResources(Me.Label2, "Label2")
            Me.Label2.Name = "Label2"
            '
            'SubReportCommesseScadenzeDaSaldare
            '
            Me.SubReportCommesseScadenzeDaSaldare.CloseBorder = False
            resources.ApplyResources(Me.SubReportCommesseScadenzeDaSaldare, "SubReportCommesseScadenzeDaSaldare")
            Me.SubReportCommesseScadenzeDaSaldare.Name = "SubReportCommesseScadenzeDaSaldare"
            Me.SubReportCommesseScadenzeDaSaldare.Report = Nothing
            '
            'Picture2
            '
            Me.Picture2.BackColor = System.Drawing.Color.FromArgb(245, 245, 245)
            resources.ApplyResources(Me.Picture2, "Picture2")
            Me.Picture2.ImageData = CType(resources.GetObject("Picture2.ImageData"), System.IO.Stream)
            Me.Picture2.Name = "Picture2"
            Me.Picture2.SizeMode = DataDynamics.ActiveReports.SizeModes.Zoom
            '
            'Label4
            '
            resources.ApplyResources(Me.Label4, "Label4")
            Me.Label4.Name = "Label4"
            '
            'SubReportCommesseScadenzeSaldate
            '
            Me.SubReportCommesseScadenzeSaldate.CloseBorder = False
            resources.ApplyResources(Me.SubReportCommesseScadenzeSaldate, "SubReportCommesseScadenzeSaldate")
            Me.SubReportCommesseScadenzeSaldate.Name = "SubReportCommesseScadenzeSaldate"
            Me.SubReportCommesseScadenzeSaldate.Report = Nothing
            '
            'Picture3
            '
            Me.Picture3.BackColor = System.Drawing.Color.FromArgb(245, 245, 245)
            resources.ApplyResources(Me.Picture3, "Picture3")
            Me.Picture3.ImageData = CType(resources.GetObject("Picture3.ImageData"), System.IO.Stream)
            Me.Picture3.Name = "Picture3"
            Me.Picture3.SizeMode = DataDynamics.ActiveReports.SizeModes.Zoom
            '
            'Label5
            '
            resources.ApplyResources(Me.Label5, "Label5")
            Me.Label5.Name = "Label5"
            '
            'SubReportCommesseArticoli
            '
            Me.SubReportCommesseArticoli.CloseBorder = False
            resources.ApplyResources(Me.SubReportCommesseArticoli, "SubReportCommesseArticoli")
            Me.SubReportCommesseArticoli.Name = "SubReportCommesseArticoli"
            Me.SubReportCommesseArticoli.Report = Nothing
            '
            'Picture4
            '
            Me.Picture4.BackColor = System.Drawing.Color.FromArgb(245, 245, 245)
            resources.ApplyResources(Me.Picture4, "Picture4")
            Me.Picture4.ImageData = CType(resources.GetObject("Picture4.ImageData"), System.IO.Stream)
            Me.Picture4.Name = "Picture4"
            Me.Picture4.SizeMode = DataDynamics.ActiveReports.SizeModes.Zoom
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
            Me.Detail1.Height = 0.6161417!
            Me.Detail1.Name = "Detail1"
            Me.Detail1.Visible = False
            '
            'PageFooter1
            '
            Me.PageFooter1.Height = 0.2054631!
            Me.PageFooter1.Name = "PageFooter1"
            Me.PageFooter1.Visible = False
            '
            'GroupHeader1
            '
            Me.GroupHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Commessa, Me.Line2, Me.Line3, Me.Pagine, Me.DataDiStampa})
            Me.GroupHeader1.Height = 0.6458333!
            Me.GroupHeader1.Name = "GroupHeader1"
            '
            'GroupFooter1
            '
            Me.GroupFooter1.Height = 0.1562503!
            Me.GroupFooter1.Name = "GroupFooter1"
            '
            'ReportHeader1
            '
            Me.ReportHeader1.Height = 0.25!
            Me.ReportHeader1.Name = "ReportHeader1"
            Me.ReportHeader1.Visible = False
            '
            'ReportFooter1
            '
            Me.ReportFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Shape1, Me.Label1, Me.CoordinateBancarie})
            Me.ReportFooter1.Height = 0.6770834!
            Me.ReportFooter1.Name = "ReportFooter1"
            Me.ReportFooter1.Visible = False
            '
            'GroupDocumenti
            '
            Me.GroupDocumenti.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label3, Me.SubReportCommesseDocumenti, Me.Picture1})
            Me.GroupDocumenti.Height = 0.4583333!
            Me.GroupDocumenti.Name = "GroupDocumenti"
            '
            'GroupFooter2
            '
            Me.GroupFooter2.Height = 0.25!
            Me.GroupFooter2.Name = "GroupFooter2"
            Me.GroupFooter2.Visible = False
            '
            'GroupScadenzeDaSaldare
            '
            Me.GroupScadenzeDaSaldare.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label2, Me.SubReportCommesseScadenzeDaSaldare, Me.Picture2})
            Me.GroupScadenzeDaSaldare.Height = 0.4582677!
            Me.GroupScadenzeDaSaldare.Name = "GroupScadenzeDaSaldare"
            '
            'GroupFooter3
            '
            Me.GroupFooter3.Height = 0.25!
            Me.GroupFooter3.Name = "GroupFooter3"
            Me.GroupFooter3.Visible = False
            '
            'GroupScadenzeSaldate
            '
            Me.GroupScadenzeSaldate.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label4, Me.SubReportCommesseScadenzeSaldate, Me.Picture3})
            Me.GroupScadenzeSaldate.Height = 0.4582677!
            Me.GroupScadenzeSaldate.Name = "GroupScadenzeSaldate"
            '
            'GroupFooter4
            '
            Me.GroupFooter4.Height = 0.25!
            Me.GroupFooter4.Name = "GroupFooter4"
            Me.GroupFooter4.Visible = False
            '
            'GroupArticoli
            '
            Me.GroupArticoli.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label5, Me.SubReportCommesseArticoli, Me.Picture4})
            Me.GroupArticoli.Height = 0.4582677!
            Me.GroupArticoli.Name = "GroupArticoli"
            '
            'GroupFooter5
            '
            Me.GroupFooter5.Height = 0.25!
            Me.GroupFooter5.Name = "GroupFooter5"
            Me.GroupFooter5.Visible = False
            '
            'LogoFull
            '
            resources.ApplyResources(Me.LogoFull, "LogoFull")
            Me.LogoFull.ImageData = CType(resources.GetObject("LogoFull.ImageData"), System.IO.Stream)
            Me.LogoFull.Name = "LogoFull"
            Me.LogoFull.SizeMode = DataDynamics.ActiveReports.SizeModes.Stretch
            Me.LogoFull.Visible = False
            '
            'StampaCommessa
            '
            Me.MasterReport = False
            OleDBDataSource1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=C:\Users\Elrator\Documents\Archivi Sollerix\aaaa.ftt;Jet OLEDB:Database Password=<password>"
            OleDBDataSource1.SQL = "Select * FROM TabellaScadenze, TabellaConfigurazioni, TabellaLogoAzienda"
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
            Me.Sections.Add(Me.GroupHeader1)
            Me.Sections.Add(Me.GroupDocumenti)
            Me.Sections.Add(Me.GroupScadenzeDaSaldare)
            Me.Sections.Add(Me.GroupScadenzeSaldate)
            Me.Sections.Add(Me.GroupArticoli)
            Me.Sections.Add(Me.Detail1)
            Me.Sections.Add(Me.GroupFooter5)
            Me.Sections.Add(Me.GroupFooter4)
            Me.Sections.Add(Me.GroupFooter3)
            Me.Sections.Add(Me.GroupFooter2)
            Me.Sections.Add(Me.GroupFooter1)
            Me.Sections.Add(Me.PageFooter1)
            Me.Sections.Add(Me.ReportFooter1)
            Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
            Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
            Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
            Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
            CType(Me.Pagine, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Logo, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Intestazione_RagioneSociale, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Intestazione_Riga1, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Intestazione_Riga2, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Intestazione_Riga3, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Intestazione_Riga4, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Intestazione_Riga5, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Commessa, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.CoordinateBancarie, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.DataDiStampa, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Picture2, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Picture3, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Picture4, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.LogoFull, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

        End Sub
    End Class
