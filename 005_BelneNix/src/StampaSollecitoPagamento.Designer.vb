<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StampaSollecitoPagamento
	Inherits DataDynamics.ActiveReports.ActiveReport

	'ActiveReport overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(disposing As Boolean)
		If (disposing) Then
		End If
		MyBase.Dispose(disposing)
	End Sub

    Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail


    'Required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StampaSollecitoPagamento))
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
        Me.ReportHeader1 = New DataDynamics.ActiveReports.ReportHeader
        Me.ReportFooter1 = New DataDynamics.ActiveReports.ReportFooter
        Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader
        Me.ShapeDestinazione = New DataDynamics.ActiveReports.Shape
        Me.DestinatarioRiga1 = New DataDynamics.ActiveReports.TextBox
        Me.DestinatarioRiga2 = New DataDynamics.ActiveReports.TextBox
        Me.DestinatarioRiga3 = New DataDynamics.ActiveReports.TextBox
        Me.DestinatarioRiga4 = New DataDynamics.ActiveReports.TextBox
        Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
        Me.CorpoRich = New DataDynamics.ActiveReports.RichTextBox
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
        Me.LogoFull = New DataDynamics.ActiveReports.Picture
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_RagioneSociale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_Riga1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_Riga2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_Riga3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_Riga4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_Riga5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DestinatarioRiga1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DestinatarioRiga2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DestinatarioRiga3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DestinatarioRiga4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LogoFull, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Logo
        '
        Me.Logo.Height = 1.417323!
        Me.Logo.HyperLink = Nothing
        Me.Logo.ImageData = CType(resources.GetObject("Logo.ImageData"), System.IO.Stream)
        Me.Logo.Left = 0.07401575!
        Me.Logo.Name = "Logo"
        Me.Logo.SizeMode = DataDynamics.ActiveReports.SizeModes.Stretch
        Me.Logo.Top = 0.06220473!
        Me.Logo.Width = 1.889764!
        '
        'Intestazione_RagioneSociale
        '
        Me.Intestazione_RagioneSociale.Height = 0.2917323!
        Me.Intestazione_RagioneSociale.Left = 2.108662!
        Me.Intestazione_RagioneSociale.Name = "Intestazione_RagioneSociale"
        Me.Intestazione_RagioneSociale.Style = "font-size: 15.75pt; font-weight: bold"
        Me.Intestazione_RagioneSociale.Text = "Ragione Sociale"
        Me.Intestazione_RagioneSociale.Top = 0.07244095!
        Me.Intestazione_RagioneSociale.Width = 5.233859!
        '
        'Intestazione_Riga1
        '
        Me.Intestazione_Riga1.Height = 0.1771653!
        Me.Intestazione_Riga1.Left = 2.108662!
        Me.Intestazione_Riga1.Name = "Intestazione_Riga1"
        Me.Intestazione_Riga1.Style = "font-size: 9pt"
        Me.Intestazione_Riga1.Text = "Riga1"
        Me.Intestazione_Riga1.Top = 0.4661418!
        Me.Intestazione_Riga1.Width = 5.232283!
        '
        'LineaIntestazione
        '
        Me.LineaIntestazione.Height = 0.001574695!
        Me.LineaIntestazione.Left = 2.108662!
        Me.LineaIntestazione.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LineaIntestazione.LineWeight = 3.0!
        Me.LineaIntestazione.Name = "LineaIntestazione"
        Me.LineaIntestazione.Top = 0.4228347!
        Me.LineaIntestazione.Width = 5.23386!
        Me.LineaIntestazione.X1 = 2.108662!
        Me.LineaIntestazione.X2 = 7.342522!
        Me.LineaIntestazione.Y1 = 0.4228347!
        Me.LineaIntestazione.Y2 = 0.4244094!
        '
        'Intestazione_Riga2
        '
        Me.Intestazione_Riga2.Height = 0.1771653!
        Me.Intestazione_Riga2.Left = 2.108267!
        Me.Intestazione_Riga2.Name = "Intestazione_Riga2"
        Me.Intestazione_Riga2.Style = "font-size: 9pt"
        Me.Intestazione_Riga2.Text = "Riga2"
        Me.Intestazione_Riga2.Top = 0.6433077!
        Me.Intestazione_Riga2.Width = 5.228346!
        '
        'Intestazione_Riga3
        '
        Me.Intestazione_Riga3.Height = 0.1771653!
        Me.Intestazione_Riga3.Left = 2.102756!
        Me.Intestazione_Riga3.Name = "Intestazione_Riga3"
        Me.Intestazione_Riga3.Style = "font-size: 9pt"
        Me.Intestazione_Riga3.Text = "Riga3"
        Me.Intestazione_Riga3.Top = 0.8204722!
        Me.Intestazione_Riga3.Width = 5.228346!
        '
        'Intestazione_Riga4
        '
        Me.Intestazione_Riga4.Height = 0.1771653!
        Me.Intestazione_Riga4.Left = 2.102756!
        Me.Intestazione_Riga4.Name = "Intestazione_Riga4"
        Me.Intestazione_Riga4.Style = "font-size: 9pt"
        Me.Intestazione_Riga4.Text = "Riga4"
        Me.Intestazione_Riga4.Top = 0.9976388!
        Me.Intestazione_Riga4.Width = 5.228346!
        '
        'Intestazione_Riga5
        '
        Me.Intestazione_Riga5.Height = 0.1771653!
        Me.Intestazione_Riga5.Left = 2.102756!
        Me.Intestazione_Riga5.Name = "Intestazione_Riga5"
        Me.Intestazione_Riga5.Style = "font-size: 9pt"
        Me.Intestazione_Riga5.Text = "Riga5"
        Me.Intestazione_Riga5.Top = 1.174803!
        Me.Intestazione_Riga5.Width = 5.228346!
        '
        'Detail1
        '
        Me.Detail1.ColumnSpacing = 0.0!
        Me.Detail1.Height = 0.319625!
        Me.Detail1.KeepTogether = True
        Me.Detail1.Name = "Detail1"
        Me.Detail1.Visible = False
        '
        'ReportHeader1
        '
        Me.ReportHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Logo, Me.Intestazione_RagioneSociale, Me.Intestazione_Riga1, Me.LineaIntestazione, Me.Intestazione_Riga2, Me.Intestazione_Riga3, Me.Intestazione_Riga4, Me.Intestazione_Riga5, Me.LogoFull})
        Me.ReportHeader1.Height = 1.531496!
        Me.ReportHeader1.Name = "ReportHeader1"
        '
        'ReportFooter1
        '
        Me.ReportFooter1.Height = 0.6146654!
        Me.ReportFooter1.Name = "ReportFooter1"
        Me.ReportFooter1.PrintAtBottom = True
        Me.ReportFooter1.Visible = False
        '
        'PageHeader1
        '
        Me.PageHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.ShapeDestinazione, Me.DestinatarioRiga1, Me.DestinatarioRiga2, Me.DestinatarioRiga3, Me.DestinatarioRiga4})
        Me.PageHeader1.Height = 1.825952!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'ShapeDestinazione
        '
        Me.ShapeDestinazione.Height = 1.300788!
        Me.ShapeDestinazione.Left = 3.798819!
        Me.ShapeDestinazione.LineColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.ShapeDestinazione.Name = "ShapeDestinazione"
        Me.ShapeDestinazione.RoundingRadius = 9.999999!
        Me.ShapeDestinazione.Style = DataDynamics.ActiveReports.ShapeType.RoundRect
        Me.ShapeDestinazione.Top = 0.1484252!
        Me.ShapeDestinazione.Width = 3.437008!
        '
        'DestinatarioRiga1
        '
        Me.DestinatarioRiga1.Height = 0.3106298!
        Me.DestinatarioRiga1.Left = 3.890158!
        Me.DestinatarioRiga1.Name = "DestinatarioRiga1"
        Me.DestinatarioRiga1.Style = "font-size: 9pt; font-weight: bold"
        Me.DestinatarioRiga1.Text = Nothing
        Me.DestinatarioRiga1.Top = 0.2578728!
        Me.DestinatarioRiga1.Width = 3.279922!
        '
        'DestinatarioRiga2
        '
        Me.DestinatarioRiga2.Height = 0.1771653!
        Me.DestinatarioRiga2.Left = 3.890158!
        Me.DestinatarioRiga2.Name = "DestinatarioRiga2"
        Me.DestinatarioRiga2.Style = "font-size: 9pt; font-weight: normal"
        Me.DestinatarioRiga2.Text = Nothing
        Me.DestinatarioRiga2.Top = 0.5681095!
        Me.DestinatarioRiga2.Width = 3.279922!
        '
        'DestinatarioRiga3
        '
        Me.DestinatarioRiga3.Height = 0.1771653!
        Me.DestinatarioRiga3.Left = 3.890158!
        Me.DestinatarioRiga3.Name = "DestinatarioRiga3"
        Me.DestinatarioRiga3.Style = "font-size: 9pt; font-weight: normal"
        Me.DestinatarioRiga3.Text = Nothing
        Me.DestinatarioRiga3.Top = 0.7452741!
        Me.DestinatarioRiga3.Width = 3.279922!
        '
        'DestinatarioRiga4
        '
        Me.DestinatarioRiga4.Height = 0.1771653!
        Me.DestinatarioRiga4.Left = 3.890158!
        Me.DestinatarioRiga4.Name = "DestinatarioRiga4"
        Me.DestinatarioRiga4.Style = "font-size: 9pt; font-weight: normal"
        Me.DestinatarioRiga4.Text = Nothing
        Me.DestinatarioRiga4.Top = 0.922441!
        Me.DestinatarioRiga4.Width = 3.279922!
        '
        'PageFooter1
        '
        Me.PageFooter1.Height = 0.2783797!
        Me.PageFooter1.Name = "PageFooter1"
        Me.PageFooter1.Visible = False
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.CorpoRich})
        Me.GroupHeader1.Height = 0.3958334!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'CorpoRich
        '
        Me.CorpoRich.AutoReplaceFields = True
        Me.CorpoRich.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.CorpoRich.Height = 0.1980315!
        Me.CorpoRich.Left = 0.2082677!
        Me.CorpoRich.Name = "CorpoRich"
        Me.CorpoRich.RTF = resources.GetString("CorpoRich.RTF")
        Me.CorpoRich.Top = 0.0937008!
        Me.CorpoRich.Width = 7.133071!
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0.25!
        Me.GroupFooter1.Name = "GroupFooter1"
        Me.GroupFooter1.Visible = False
        '
        'LogoFull
        '
        Me.LogoFull.Height = 1.456693!
        Me.LogoFull.HyperLink = Nothing
        Me.LogoFull.ImageData = CType(resources.GetObject("LogoFull.ImageData"), System.IO.Stream)
        Me.LogoFull.Left = 0.09212598!
        Me.LogoFull.Name = "LogoFull"
        Me.LogoFull.SizeMode = DataDynamics.ActiveReports.SizeModes.Stretch
        Me.LogoFull.Top = 0.03070866!
        Me.LogoFull.Visible = False
        Me.LogoFull.Width = 7.283465!
        '
        'StampaSollecitoPagamento
        '
        Me.MasterReport = False
        OleDBDataSource1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=F:\SVILUPPO\Sollerix 2012\Progetto\Bi" & _
            "n\Debug\Azienda1.ftt;Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER"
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
        Me.PrintWidth = 7.480315!
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.ReportHeader1)
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter1)
        Me.Sections.Add(Me.ReportFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; " & _
                    "font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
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
        CType(Me.DestinatarioRiga1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DestinatarioRiga2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DestinatarioRiga3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DestinatarioRiga4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LogoFull, System.ComponentModel.ISupportInitialize).EndInit()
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
    Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
    Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter
    Private WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents ShapeDestinazione As DataDynamics.ActiveReports.Shape
    Private WithEvents DestinatarioRiga1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents DestinatarioRiga2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents DestinatarioRiga3 As DataDynamics.ActiveReports.TextBox
    Private WithEvents DestinatarioRiga4 As DataDynamics.ActiveReports.TextBox
    Private WithEvents CorpoRich As DataDynamics.ActiveReports.RichTextBox
    Private WithEvents LogoFull As DataDynamics.ActiveReports.Picture
End Class
