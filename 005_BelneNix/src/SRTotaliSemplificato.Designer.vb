<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SRTotaliSemplificato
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
        Dim OleDBDataSource1 As DataDynamics.ActiveReports.DataSources.OleDBDataSource
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SRTotaliSemplificato))
        OleDBDataSource1 = New DataDynamics.ActiveReports.DataSources.OleDBDataSource
        Me.Line5 = New DataDynamics.ActiveReports.Line
        Me.LabelTotale1 = New DataDynamics.ActiveReports.Label
        Me.LabelTotale2 = New DataDynamics.ActiveReports.Label
        Me.Totale2 = New DataDynamics.ActiveReports.TextBox
        Me.Totale1 = New DataDynamics.ActiveReports.TextBox
        Me.LabelTotaleRitenuta = New DataDynamics.ActiveReports.Label
        Me.TotaleRitenuta = New DataDynamics.ActiveReports.TextBox
        Me.TotaleIva = New DataDynamics.ActiveReports.TextBox
        Me.LabelTotaleIva = New DataDynamics.ActiveReports.Label
        Me.TotaleImponibile = New DataDynamics.ActiveReports.TextBox
        Me.LabelTotaleImponibile = New DataDynamics.ActiveReports.Label
        Me.LabelTotaleAcconto = New DataDynamics.ActiveReports.Label
        Me.TotaleAcconto = New DataDynamics.ActiveReports.TextBox
        Me.Line1 = New DataDynamics.ActiveReports.Line
        Me.Shape2 = New DataDynamics.ActiveReports.Shape
        Me.LabelFirma = New DataDynamics.ActiveReports.Label
        Me.LabelBollo = New DataDynamics.ActiveReports.Label
        Me.Bollo = New DataDynamics.ActiveReports.TextBox
        Me.ImportoSottraiAggiungi = New DataDynamics.ActiveReports.TextBox
        Me.LabelSottraiAggiungi = New DataDynamics.ActiveReports.Label
        Me.Line3 = New DataDynamics.ActiveReports.Line
        Me.Line4 = New DataDynamics.ActiveReports.Line
        Me.Line6 = New DataDynamics.ActiveReports.Line
        Me.TextTotali = New DataDynamics.ActiveReports.TextBox
        Me.TextLabelTotali = New DataDynamics.ActiveReports.TextBox
        Me.SubReportIva = New DataDynamics.ActiveReports.SubReport
        Me.Line2 = New DataDynamics.ActiveReports.Line
        Me.LabelSpeseIncasso = New DataDynamics.ActiveReports.Label
        Me.SpeseIncasso = New DataDynamics.ActiveReports.TextBox
        Me.Line10 = New DataDynamics.ActiveReports.Line
        Me.Label6 = New DataDynamics.ActiveReports.Label
        Me.Agente = New DataDynamics.ActiveReports.TextBox
        Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader
        Me.Detail1 = New DataDynamics.ActiveReports.Detail
        Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter
        Me.ReportHeader1 = New DataDynamics.ActiveReports.ReportHeader
        Me.ReportFooter1 = New DataDynamics.ActiveReports.ReportFooter
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
        Me.GroupHeader2 = New DataDynamics.ActiveReports.GroupHeader
        Me.GroupFooter2 = New DataDynamics.ActiveReports.GroupFooter
        CType(Me.LabelTotale1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelTotale2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Totale2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Totale1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelTotaleRitenuta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotaleRitenuta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotaleIva, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelTotaleIva, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotaleImponibile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelTotaleImponibile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelTotaleAcconto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotaleAcconto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelFirma, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelBollo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bollo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImportoSottraiAggiungi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelSottraiAggiungi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextTotali, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextLabelTotali, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelSpeseIncasso, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpeseIncasso, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Agente, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Line5
        '
        resources.ApplyResources(Me.Line5, "Line5")
        Me.Line5.LineColor = System.Drawing.Color.FromArgb(169, 169, 169)
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.X1 = 0.06574804!
        Me.Line5.X2 = 3.917323!
        Me.Line5.Y1 = 0.04094489!
        Me.Line5.Y2 = 0.04118111!
        '
        'LabelTotale1
        '
        resources.ApplyResources(Me.LabelTotale1, "LabelTotale1")
        Me.LabelTotale1.Name = "LabelTotale1"
        '
        'LabelTotale2
        '
        resources.ApplyResources(Me.LabelTotale2, "LabelTotale2")
        Me.LabelTotale2.Name = "LabelTotale2"
        '
        'Totale2
        '
        resources.ApplyResources(Me.Totale2, "Totale2")
        Me.Totale2.Name = "Totale2"
        '
        'Totale1
        '
        resources.ApplyResources(Me.Totale1, "Totale1")
        Me.Totale1.Name = "Totale1"
        '
        'LabelTotaleRitenuta
        '
        resources.ApplyResources(Me.LabelTotaleRitenuta, "LabelTotaleRitenuta")
        Me.LabelTotaleRitenuta.Name = "LabelTotaleRitenuta"
        Me.LabelTotaleRitenuta.Visible = False
        '
        'TotaleRitenuta
        '
        Me.TotaleRitenuta.DataField = "TotaleRitenuta"
        resources.ApplyResources(Me.TotaleRitenuta, "TotaleRitenuta")
        Me.TotaleRitenuta.Name = "TotaleRitenuta"
        Me.TotaleRitenuta.Visible = False
        '
        'TotaleIva
        '
        resources.ApplyResources(Me.TotaleIva, "TotaleIva")
        Me.TotaleIva.Name = "TotaleIva"
        '
        'LabelTotaleIva
        '
        resources.ApplyResources(Me.LabelTotaleIva, "LabelTotaleIva")
        Me.LabelTotaleIva.Name = "LabelTotaleIva"
        '
        'TotaleImponibile
        '
        resources.ApplyResources(Me.TotaleImponibile, "TotaleImponibile")
        Me.TotaleImponibile.Name = "TotaleImponibile"
        '
        'LabelTotaleImponibile
        '
        resources.ApplyResources(Me.LabelTotaleImponibile, "LabelTotaleImponibile")
        Me.LabelTotaleImponibile.Name = "LabelTotaleImponibile"
        '
        'LabelTotaleAcconto
        '
        resources.ApplyResources(Me.LabelTotaleAcconto, "LabelTotaleAcconto")
        Me.LabelTotaleAcconto.Name = "LabelTotaleAcconto"
        Me.LabelTotaleAcconto.Visible = False
        '
        'TotaleAcconto
        '
        Me.TotaleAcconto.DataField = "ImportoAcconto"
        resources.ApplyResources(Me.TotaleAcconto, "TotaleAcconto")
        Me.TotaleAcconto.Name = "TotaleAcconto"
        Me.TotaleAcconto.Visible = False
        '
        'Line1
        '
        resources.ApplyResources(Me.Line1, "Line1")
        Me.Line1.LineColor = System.Drawing.Color.FromArgb(169, 169, 169)
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.X1 = 4.064961!
        Me.Line1.X2 = 7.334394!
        Me.Line1.Y1 = 0.6230707!
        Me.Line1.Y2 = 0.6233383!
        '
        'Shape2
        '
        resources.ApplyResources(Me.Shape2, "Shape2")
        Me.Shape2.LineColor = System.Drawing.Color.FromArgb(169, 169, 169)
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = 9.999999!
        Me.Shape2.Style = DataDynamics.ActiveReports.ShapeType.RoundRect
        '
        'LabelFirma
        '
        resources.ApplyResources(Me.LabelFirma, "LabelFirma")
        Me.LabelFirma.Name = "LabelFirma"
        '
        'LabelBollo
        '
        resources.ApplyResources(Me.LabelBollo, "LabelBollo")
        Me.LabelBollo.Name = "LabelBollo"
        '
        'Bollo
        '
        resources.ApplyResources(Me.Bollo, "Bollo")
        Me.Bollo.Name = "Bollo"
        '
        'ImportoSottraiAggiungi
        '
        resources.ApplyResources(Me.ImportoSottraiAggiungi, "ImportoSottraiAggiungi")
        Me.ImportoSottraiAggiungi.Name = "ImportoSottraiAggiungi"
        Me.ImportoSottraiAggiungi.Visible = False
        '
        'LabelSottraiAggiungi
        '
        resources.ApplyResources(Me.LabelSottraiAggiungi, "LabelSottraiAggiungi")
        Me.LabelSottraiAggiungi.Name = "LabelSottraiAggiungi"
        Me.LabelSottraiAggiungi.Visible = False
        '
        'Line3
        '
        resources.ApplyResources(Me.Line3, "Line3")
        Me.Line3.LineColor = System.Drawing.Color.FromArgb(169, 169, 169)
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.X1 = 4.064961!
        Me.Line3.X2 = 7.333961!
        Me.Line3.Y1 = 0.8810775!
        Me.Line3.Y2 = 0.8810775!
        '
        'Line4
        '
        resources.ApplyResources(Me.Line4, "Line4")
        Me.Line4.LineColor = System.Drawing.Color.FromArgb(169, 169, 169)
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.X1 = 4.065!
        Me.Line4.X2 = 7.334!
        Me.Line4.Y1 = 0.04094489!
        Me.Line4.Y2 = 0.04094489!
        '
        'Line6
        '
        resources.ApplyResources(Me.Line6, "Line6")
        Me.Line6.LineColor = System.Drawing.Color.FromArgb(169, 169, 169)
        Me.Line6.LineWeight = 1.0!
        Me.Line6.Name = "Line6"
        Me.Line6.X1 = 3.987008!
        Me.Line6.X2 = 3.987!
        Me.Line6.Y1 = 0.8577166!
        Me.Line6.Y2 = 0.07115799!
        '
        'TextTotali
        '
        resources.ApplyResources(Me.TextTotali, "TextTotali")
        Me.TextTotali.LineSpacing = 3.0!
        Me.TextTotali.Name = "TextTotali"
        '
        'TextLabelTotali
        '
        resources.ApplyResources(Me.TextLabelTotali, "TextLabelTotali")
        Me.TextLabelTotali.LineSpacing = 3.0!
        Me.TextLabelTotali.Name = "TextLabelTotali"
        '
        'SubReportIva
        '
        Me.SubReportIva.CloseBorder = False
        resources.ApplyResources(Me.SubReportIva, "SubReportIva")
        Me.SubReportIva.Name = "SubReportIva"
        Me.SubReportIva.Report = Nothing
        '
        'Line2
        '
        resources.ApplyResources(Me.Line2, "Line2")
        Me.Line2.LineColor = System.Drawing.Color.FromArgb(169, 169, 169)
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.X1 = 0.06102363!
        Me.Line2.X2 = 3.917323!
        Me.Line2.Y1 = 0.8880315!
        Me.Line2.Y2 = 0.8872434!
        '
        'LabelSpeseIncasso
        '
        resources.ApplyResources(Me.LabelSpeseIncasso, "LabelSpeseIncasso")
        Me.LabelSpeseIncasso.Name = "LabelSpeseIncasso"
        '
        'SpeseIncasso
        '
        resources.ApplyResources(Me.SpeseIncasso, "SpeseIncasso")
        Me.SpeseIncasso.Name = "SpeseIncasso"
        '
        'Line10
        '
        resources.ApplyResources(Me.Line10, "Line10")
        Me.Line10.LineColor = System.Drawing.Color.FromArgb(169, 169, 169)
        Me.Line10.LineWeight = 1.0!
        Me.Line10.Name = "Line10"
        Me.Line10.X1 = 0.06102363!
        Me.Line10.X2 = 7.333859!
        Me.Line10.Y1 = 0.1885827!
        Me.Line10.Y2 = 0.1885827!
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'Agente
        '
        resources.ApplyResources(Me.Agente, "Agente")
        Me.Agente.Name = "Agente"
        '
        'PageHeader1
        '
        Me.PageHeader1.Height = 0.07618093!
        Me.PageHeader1.Name = "PageHeader1"
        Me.PageHeader1.Visible = False
        '
        'Detail1
        '
        Me.Detail1.ColumnSpacing = 0.0!
        Me.Detail1.Height = 0.4594982!
        Me.Detail1.Name = "Detail1"
        Me.Detail1.Visible = False
        '
        'PageFooter1
        '
        Me.PageFooter1.Height = 0.3020833!
        Me.PageFooter1.Name = "PageFooter1"
        Me.PageFooter1.Visible = False
        '
        'ReportHeader1
        '
        Me.ReportHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Line5, Me.LabelTotale1, Me.LabelTotale2, Me.Totale2, Me.Totale1, Me.LabelTotaleRitenuta, Me.TotaleRitenuta, Me.TotaleIva, Me.LabelTotaleIva, Me.TotaleImponibile, Me.LabelTotaleImponibile, Me.LabelTotaleAcconto, Me.TotaleAcconto, Me.Line1, Me.LabelBollo, Me.Bollo, Me.ImportoSottraiAggiungi, Me.LabelSottraiAggiungi, Me.Line3, Me.Line4, Me.Line6, Me.TextTotali, Me.TextLabelTotali, Me.SubReportIva, Me.Line2, Me.LabelSpeseIncasso, Me.SpeseIncasso})
        Me.ReportHeader1.Height = 0.9288549!
        Me.ReportHeader1.Name = "ReportHeader1"
        '
        'ReportFooter1
        '
        Me.ReportFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Shape2, Me.LabelFirma})
        Me.ReportFooter1.Height = 0.5!
        Me.ReportFooter1.Name = "ReportFooter1"
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Line10, Me.Label6, Me.Agente})
        Me.GroupHeader1.Height = 0.2187498!
        Me.GroupHeader1.Name = "GroupHeader1"
        Me.GroupHeader1.Visible = False
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0.2917323!
        Me.GroupFooter1.Name = "GroupFooter1"
        Me.GroupFooter1.Visible = False
        '
        'GroupHeader2
        '
        Me.GroupHeader2.Height = 0.2083333!
        Me.GroupHeader2.Name = "GroupHeader2"
        Me.GroupHeader2.Visible = False
        '
        'GroupFooter2
        '
        Me.GroupFooter2.Height = 0.25!
        Me.GroupFooter2.Name = "GroupFooter2"
        Me.GroupFooter2.Visible = False
        '
        'SRTotaliSemplificato
        '
        Me.MasterReport = False
        OleDBDataSource1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=F:\SVILUPPO\Sollerix 2012\Progetto\Bin\Debug\Azienda1.ftt;Jet OLEDB:Database Password=<DB_PASSWORD>"
        OleDBDataSource1.SQL = "Select * FROM TabellaDocumenti"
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
        Me.Sections.Add(Me.GroupHeader2)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.GroupFooter2)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter1)
        Me.Sections.Add(Me.ReportFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.LabelTotale1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelTotale2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Totale2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Totale1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelTotaleRitenuta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TotaleRitenuta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TotaleIva, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelTotaleIva, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TotaleImponibile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelTotaleImponibile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelTotaleAcconto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TotaleAcconto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelFirma, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelBollo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bollo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImportoSottraiAggiungi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelSottraiAggiungi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextTotali, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextLabelTotali, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelSpeseIncasso, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpeseIncasso, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Agente, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents Line5 As DataDynamics.ActiveReports.Line
    Private WithEvents LabelTotale1 As DataDynamics.ActiveReports.Label
    Private WithEvents LabelTotale2 As DataDynamics.ActiveReports.Label
    Private WithEvents Totale2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Totale1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents LabelTotaleRitenuta As DataDynamics.ActiveReports.Label
    Private WithEvents TotaleRitenuta As DataDynamics.ActiveReports.TextBox
    Private WithEvents TotaleIva As DataDynamics.ActiveReports.TextBox
    Private WithEvents LabelTotaleIva As DataDynamics.ActiveReports.Label
    Private WithEvents TotaleImponibile As DataDynamics.ActiveReports.TextBox
    Private WithEvents LabelTotaleImponibile As DataDynamics.ActiveReports.Label
    Private WithEvents LabelTotaleAcconto As DataDynamics.ActiveReports.Label
    Private WithEvents TotaleAcconto As DataDynamics.ActiveReports.TextBox
    Private WithEvents Line1 As DataDynamics.ActiveReports.Line
    Private WithEvents ReportHeader1 As DataDynamics.ActiveReports.ReportHeader
    Private WithEvents ReportFooter1 As DataDynamics.ActiveReports.ReportFooter
    Private WithEvents Shape2 As DataDynamics.ActiveReports.Shape
    Private WithEvents LabelFirma As DataDynamics.ActiveReports.Label
    Private WithEvents LabelBollo As DataDynamics.ActiveReports.Label
    Private WithEvents Bollo As DataDynamics.ActiveReports.TextBox
    Private WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents GroupHeader2 As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents GroupFooter2 As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents ImportoSottraiAggiungi As DataDynamics.ActiveReports.TextBox
    Private WithEvents LabelSottraiAggiungi As DataDynamics.ActiveReports.Label
    Private WithEvents Line3 As DataDynamics.ActiveReports.Line
    Private WithEvents Line4 As DataDynamics.ActiveReports.Line
    Private WithEvents Line6 As DataDynamics.ActiveReports.Line
    Private WithEvents TextTotali As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextLabelTotali As DataDynamics.ActiveReports.TextBox
    Private WithEvents SubReportIva As DataDynamics.ActiveReports.SubReport
    Private WithEvents Line2 As DataDynamics.ActiveReports.Line
    Private WithEvents LabelSpeseIncasso As DataDynamics.ActiveReports.Label
    Private WithEvents SpeseIncasso As DataDynamics.ActiveReports.TextBox
    Private WithEvents Line10 As DataDynamics.ActiveReports.Line
    Private WithEvents Label6 As DataDynamics.ActiveReports.Label
    Private WithEvents Agente As DataDynamics.ActiveReports.TextBox
End Class
