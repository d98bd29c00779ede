<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class StampaSituazionePagamenti
    Inherits DataDynamics.ActiveReports.ActiveReport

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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StampaSituazionePagamenti))
        Me.txtGrassetto1 = New DataDynamics.ActiveReports.TextBox
        Me.Descrizione1 = New DataDynamics.ActiveReports.TextBox
        Me.Pagine = New DataDynamics.ActiveReports.ReportInfo
        Me.Logo = New DataDynamics.ActiveReports.Picture
        Me.Intestazione_RagioneSociale = New DataDynamics.ActiveReports.TextBox
        Me.Intestazione_Riga1 = New DataDynamics.ActiveReports.TextBox
        Me.LineaIntestazione = New DataDynamics.ActiveReports.Line
        Me.Intestazione_Riga2 = New DataDynamics.ActiveReports.TextBox
        Me.Intestazione_Riga3 = New DataDynamics.ActiveReports.TextBox
        Me.Intestazione_Riga4 = New DataDynamics.ActiveReports.TextBox
        Me.Intestazione_Riga5 = New DataDynamics.ActiveReports.TextBox
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.Line1 = New DataDynamics.ActiveReports.Line
        Me.Descrizione4 = New DataDynamics.ActiveReports.TextBox
        Me.ImmagineScadenza = New DataDynamics.ActiveReports.Picture
        Me.Descrizione5 = New DataDynamics.ActiveReports.TextBox
        Me.Descrizione3 = New DataDynamics.ActiveReports.TextBox
        Me.Descrizione6 = New DataDynamics.ActiveReports.TextBox
        Me.Descrizione2 = New DataDynamics.ActiveReports.TextBox
        Me.LineaDivisoria = New DataDynamics.ActiveReports.Line
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.Label4 = New DataDynamics.ActiveReports.Label
        Me.Label5 = New DataDynamics.ActiveReports.Label
        Me.Label6 = New DataDynamics.ActiveReports.Label
        Me.Descrizione7 = New DataDynamics.ActiveReports.TextBox
        Me.Descrizione8 = New DataDynamics.ActiveReports.TextBox
        Me.Descrizione9 = New DataDynamics.ActiveReports.TextBox
        Me.Line4 = New DataDynamics.ActiveReports.Line
        Me.Riga1 = New DataDynamics.ActiveReports.TextBox
        Me.Riga2 = New DataDynamics.ActiveReports.TextBox
        Me.Line2 = New DataDynamics.ActiveReports.Line
        Me.ImmaginescadenzaPagata = New DataDynamics.ActiveReports.Picture
        Me.Descrizione10 = New DataDynamics.ActiveReports.TextBox
        Me.Label7 = New DataDynamics.ActiveReports.Label
        Me.Label10 = New DataDynamics.ActiveReports.Label
        Me.Label11 = New DataDynamics.ActiveReports.Label
        Me.RiepilogoAvereSaldato = New DataDynamics.ActiveReports.TextBox
        Me.RiepilogoDareSaldato = New DataDynamics.ActiveReports.TextBox
        Me.RiepilogoAvereDaSaldare = New DataDynamics.ActiveReports.TextBox
        Me.RiepilogoDareDaSaldare = New DataDynamics.ActiveReports.TextBox
        Me.RiepilogoAvere = New DataDynamics.ActiveReports.TextBox
        Me.RiepilogoDare = New DataDynamics.ActiveReports.TextBox
        Me.Line5 = New DataDynamics.ActiveReports.Line
        Me.Line6 = New DataDynamics.ActiveReports.Line
        Me.LogoFull = New DataDynamics.ActiveReports.Picture
        Me.Shape1 = New DataDynamics.ActiveReports.Shape
        Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader
        Me.Detail1 = New DataDynamics.ActiveReports.Detail
        Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
        Me.GroupHeader2 = New DataDynamics.ActiveReports.GroupHeader
        Me.GroupFooter2 = New DataDynamics.ActiveReports.GroupFooter
        CType(Me.txtGrassetto1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Descrizione1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pagine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_RagioneSociale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_Riga1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_Riga2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_Riga3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_Riga4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_Riga5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Descrizione4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmagineScadenza, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Descrizione5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Descrizione3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Descrizione6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Descrizione2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Descrizione7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Descrizione8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Descrizione9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Riga1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Riga2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmaginescadenzaPagata, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Descrizione10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RiepilogoAvereSaldato, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RiepilogoDareSaldato, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RiepilogoAvereDaSaldare, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RiepilogoDareDaSaldare, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RiepilogoAvere, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RiepilogoDare, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LogoFull, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'txtGrassetto1
        '
        Me.txtGrassetto1.DataField = "Grassetto"
        resources.ApplyResources(Me.txtGrassetto1, "txtGrassetto1")
        Me.txtGrassetto1.Name = "txtGrassetto1"
        Me.txtGrassetto1.Visible = False
        '
        'Descrizione1
        '
        Me.Descrizione1.DataField = "Descrizione1"
        resources.ApplyResources(Me.Descrizione1, "Descrizione1")
        Me.Descrizione1.Name = "Descrizione1"
        '
        'Pagine
        '
        Me.Pagine.FormatString = "Pagina {PageNumber} di {PageCount}"
        resources.ApplyResources(Me.Pagine, "Pagine")
        Me.Pagine.Name = "Pagine"
        Me.Pagine.Visible = False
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
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Line1
        '
        resources.ApplyResources(Me.Line1, "Line1")
        Me.Line1.LineColor = System.Drawing.Color.Silver
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.X1 = 0.0!
        Me.Line1.X2 = 7.47441!
        Me.Line1.Y1 = 0.176378!
        Me.Line1.Y2 = 0.176378!
        '
        'Descrizione4
        '
        Me.Descrizione4.DataField = "Descrizione4"
        resources.ApplyResources(Me.Descrizione4, "Descrizione4")
        Me.Descrizione4.Name = "Descrizione4"
        '
        'ImmagineScadenza
        '
        resources.ApplyResources(Me.ImmagineScadenza, "ImmagineScadenza")
        Me.ImmagineScadenza.ImageData = CType(resources.GetObject("ImmagineScadenza.ImageData"), System.IO.Stream)
        Me.ImmagineScadenza.Name = "ImmagineScadenza"
        Me.ImmagineScadenza.SizeMode = DataDynamics.ActiveReports.SizeModes.Stretch
        '
        'Descrizione5
        '
        Me.Descrizione5.DataField = "Descrizione5"
        resources.ApplyResources(Me.Descrizione5, "Descrizione5")
        Me.Descrizione5.Name = "Descrizione5"
        '
        'Descrizione3
        '
        Me.Descrizione3.DataField = "Descrizione3"
        resources.ApplyResources(Me.Descrizione3, "Descrizione3")
        Me.Descrizione3.Name = "Descrizione3"
        '
        'Descrizione6
        '
        Me.Descrizione6.DataField = "Descrizione6"
        resources.ApplyResources(Me.Descrizione6, "Descrizione6")
        Me.Descrizione6.Name = "Descrizione6"
        '
        'Descrizione2
        '
        Me.Descrizione2.DataField = "Descrizione2"
        resources.ApplyResources(Me.Descrizione2, "Descrizione2")
        Me.Descrizione2.Name = "Descrizione2"
        '
        'LineaDivisoria
        '
        resources.ApplyResources(Me.LineaDivisoria, "LineaDivisoria")
        Me.LineaDivisoria.LineColor = System.Drawing.Color.FromArgb(220, 220, 220)
        Me.LineaDivisoria.LineWeight = 1.0!
        Me.LineaDivisoria.Name = "LineaDivisoria"
        Me.LineaDivisoria.X1 = 0.1484252!
        Me.LineaDivisoria.X2 = 7.329921!
        Me.LineaDivisoria.Y1 = 0.0!
        Me.LineaDivisoria.Y2 = 0.0!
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
        'Descrizione7
        '
        Me.Descrizione7.DataField = "Descrizione7"
        resources.ApplyResources(Me.Descrizione7, "Descrizione7")
        Me.Descrizione7.Name = "Descrizione7"
        '
        'Descrizione8
        '
        Me.Descrizione8.DataField = "Descrizione8"
        resources.ApplyResources(Me.Descrizione8, "Descrizione8")
        Me.Descrizione8.Name = "Descrizione8"
        '
        'Descrizione9
        '
        Me.Descrizione9.DataField = "Descrizione9"
        resources.ApplyResources(Me.Descrizione9, "Descrizione9")
        Me.Descrizione9.Name = "Descrizione9"
        '
        'Line4
        '
        resources.ApplyResources(Me.Line4, "Line4")
        Me.Line4.LineColor = System.Drawing.Color.Silver
        Me.Line4.LineWeight = 2.0!
        Me.Line4.Name = "Line4"
        Me.Line4.X1 = 0.1484252!
        Me.Line4.X2 = 7.329922!
        Me.Line4.Y1 = 0.2866142!
        Me.Line4.Y2 = 0.2866142!
        '
        'Riga1
        '
        resources.ApplyResources(Me.Riga1, "Riga1")
        Me.Riga1.Name = "Riga1"
        '
        'Riga2
        '
        resources.ApplyResources(Me.Riga2, "Riga2")
        Me.Riga2.Name = "Riga2"
        Me.Riga2.Visible = False
        '
        'Line2
        '
        resources.ApplyResources(Me.Line2, "Line2")
        Me.Line2.LineColor = System.Drawing.Color.FromArgb(192, 192, 192)
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.X1 = 0.0!
        Me.Line2.X2 = 7.47441!
        Me.Line2.Y1 = 0.0!
        Me.Line2.Y2 = 0.0!
        '
        'ImmaginescadenzaPagata
        '
        resources.ApplyResources(Me.ImmaginescadenzaPagata, "ImmaginescadenzaPagata")
        Me.ImmaginescadenzaPagata.ImageData = CType(resources.GetObject("ImmaginescadenzaPagata.ImageData"), System.IO.Stream)
        Me.ImmaginescadenzaPagata.Name = "ImmaginescadenzaPagata"
        Me.ImmaginescadenzaPagata.SizeMode = DataDynamics.ActiveReports.SizeModes.Stretch
        '
        'Descrizione10
        '
        Me.Descrizione10.DataField = "Descrizione10"
        resources.ApplyResources(Me.Descrizione10, "Descrizione10")
        Me.Descrizione10.Name = "Descrizione10"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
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
        'RiepilogoAvereSaldato
        '
        resources.ApplyResources(Me.RiepilogoAvereSaldato, "RiepilogoAvereSaldato")
        Me.RiepilogoAvereSaldato.Name = "RiepilogoAvereSaldato"
        '
        'RiepilogoDareSaldato
        '
        resources.ApplyResources(Me.RiepilogoDareSaldato, "RiepilogoDareSaldato")
        Me.RiepilogoDareSaldato.Name = "RiepilogoDareSaldato"
        '
        'RiepilogoAvereDaSaldare
        '
        resources.ApplyResources(Me.RiepilogoAvereDaSaldare, "RiepilogoAvereDaSaldare")
        Me.RiepilogoAvereDaSaldare.Name = "RiepilogoAvereDaSaldare"
        '
        'RiepilogoDareDaSaldare
        '
        resources.ApplyResources(Me.RiepilogoDareDaSaldare, "RiepilogoDareDaSaldare")
        Me.RiepilogoDareDaSaldare.Name = "RiepilogoDareDaSaldare"
        '
        'RiepilogoAvere
        '
        resources.ApplyResources(Me.RiepilogoAvere, "RiepilogoAvere")
        Me.RiepilogoAvere.Name = "RiepilogoAvere"
        '
        'RiepilogoDare
        '
        resources.ApplyResources(Me.RiepilogoDare, "RiepilogoDare")
        Me.RiepilogoDare.Name = "RiepilogoDare"
        '
        'Line5
        '
        resources.ApplyResources(Me.Line5, "Line5")
        Me.Line5.LineColor = System.Drawing.Color.Silver
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.X1 = 4.374804!
        Me.Line5.X2 = 6.614567!
        Me.Line5.Y1 = 0.4996063!
        Me.Line5.Y2 = 0.4996061!
        '
        'Line6
        '
        resources.ApplyResources(Me.Line6, "Line6")
        Me.Line6.LineColor = System.Drawing.Color.FromArgb(192, 192, 192)
        Me.Line6.LineWeight = 2.0!
        Me.Line6.Name = "Line6"
        Me.Line6.X1 = 0.1535433!
        Me.Line6.X2 = 7.335042!
        Me.Line6.Y1 = 0.1023622!
        Me.Line6.Y2 = 0.1023622!
        '
        'LogoFull
        '
        resources.ApplyResources(Me.LogoFull, "LogoFull")
        Me.LogoFull.ImageData = CType(resources.GetObject("LogoFull.ImageData"), System.IO.Stream)
        Me.LogoFull.Name = "LogoFull"
        Me.LogoFull.SizeMode = DataDynamics.ActiveReports.SizeModes.Stretch
        Me.LogoFull.Visible = False
        '
        'Shape1
        '
        Me.Shape1.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.Shape1, "Shape1")
        Me.Shape1.LineStyle = DataDynamics.ActiveReports.LineStyle.Transparent
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = 9.999999!
        Me.Shape1.Visible = False
        '
        'PageHeader1
        '
        Me.PageHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Logo, Me.Intestazione_RagioneSociale, Me.Intestazione_Riga1, Me.LineaIntestazione, Me.Intestazione_Riga2, Me.Intestazione_Riga3, Me.Intestazione_Riga4, Me.Intestazione_Riga5, Me.LogoFull})
        Me.PageHeader1.Height = 1.575951!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'Detail1
        '
        Me.Detail1.ColumnSpacing = 0.0!
        Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Shape1, Me.Descrizione1, Me.txtGrassetto1, Me.Descrizione4, Me.Descrizione5, Me.Descrizione3, Me.Descrizione6, Me.Descrizione2, Me.ImmagineScadenza, Me.LineaDivisoria, Me.Descrizione7, Me.Descrizione8, Me.Descrizione9, Me.ImmaginescadenzaPagata, Me.Descrizione10})
        Me.Detail1.Height = 0.180315!
        Me.Detail1.Name = "Detail1"
        '
        'PageFooter1
        '
        Me.PageFooter1.Height = 0.229823!
        Me.PageFooter1.Name = "PageFooter1"
        Me.PageFooter1.Visible = False
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label2, Me.Label3, Me.Label4, Me.Label5, Me.Label6, Me.Line4, Me.Line2})
        Me.GroupHeader1.Height = 0.3333333!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label7, Me.Label10, Me.Label11, Me.RiepilogoAvereSaldato, Me.RiepilogoDareSaldato, Me.RiepilogoAvereDaSaldare, Me.RiepilogoDareDaSaldare, Me.RiepilogoAvere, Me.RiepilogoDare, Me.Line5, Me.Line6})
        Me.GroupFooter1.Height = 1.074475!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'GroupHeader2
        '
        Me.GroupHeader2.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Riga1, Me.Riga2, Me.Label1, Me.Line1, Me.Pagine})
        Me.GroupHeader2.Height = 0.4695702!
        Me.GroupHeader2.Name = "GroupHeader2"
        '
        'GroupFooter2
        '
        Me.GroupFooter2.Height = 0.25!
        Me.GroupFooter2.Name = "GroupFooter2"
        Me.GroupFooter2.Visible = False
        '
        'StampaSituazionePagamenti
        '
        Me.MasterReport = False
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
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.GroupHeader2)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.GroupFooter2)
        Me.Sections.Add(Me.PageFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.txtGrassetto1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Descrizione1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pagine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione_RagioneSociale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione_Riga1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione_Riga2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione_Riga3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione_Riga4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione_Riga5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Descrizione4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmagineScadenza, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Descrizione5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Descrizione3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Descrizione6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Descrizione2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Descrizione7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Descrizione8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Descrizione9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Riga1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Riga2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmaginescadenzaPagata, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Descrizione10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RiepilogoAvereSaldato, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RiepilogoDareSaldato, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RiepilogoAvereDaSaldare, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RiepilogoDareDaSaldare, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RiepilogoAvere, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RiepilogoDare, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LogoFull, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents txtGrassetto1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Descrizione1 As DataDynamics.ActiveReports.TextBox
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
    Private WithEvents Label1 As DataDynamics.ActiveReports.Label
    Private WithEvents Line1 As DataDynamics.ActiveReports.Line
    Private WithEvents Descrizione4 As DataDynamics.ActiveReports.TextBox
    Private WithEvents ImmagineScadenza As DataDynamics.ActiveReports.Picture
    Private WithEvents Descrizione5 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Descrizione3 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Descrizione6 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Descrizione2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents LineaDivisoria As DataDynamics.ActiveReports.Line
    Private WithEvents Label2 As DataDynamics.ActiveReports.Label
    Private WithEvents Label3 As DataDynamics.ActiveReports.Label
    Private WithEvents Label4 As DataDynamics.ActiveReports.Label
    Private WithEvents Label5 As DataDynamics.ActiveReports.Label
    Private WithEvents Label6 As DataDynamics.ActiveReports.Label
    Private WithEvents Descrizione7 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Descrizione8 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Descrizione9 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Line4 As Global.DataDynamics.ActiveReports.Line
    Private WithEvents GroupHeader2 As Global.DataDynamics.ActiveReports.GroupHeader
    Private WithEvents GroupFooter2 As Global.DataDynamics.ActiveReports.GroupFooter
    Private WithEvents Riga1 As Global.DataDynamics.ActiveReports.TextBox
    Private WithEvents Riga2 As Global.DataDynamics.ActiveReports.TextBox
    Private WithEvents Line2 As Global.DataDynamics.ActiveReports.Line
    Private WithEvents ImmaginescadenzaPagata As Global.DataDynamics.ActiveReports.Picture
    Private WithEvents Descrizione10 As Global.DataDynamics.ActiveReports.TextBox
    Private WithEvents Label7 As Global.DataDynamics.ActiveReports.Label
    Private WithEvents Label10 As Global.DataDynamics.ActiveReports.Label
    Private WithEvents Label11 As Global.DataDynamics.ActiveReports.Label
    Private WithEvents RiepilogoAvereSaldato As Global.DataDynamics.ActiveReports.TextBox
    Private WithEvents RiepilogoDareSaldato As Global.DataDynamics.ActiveReports.TextBox
    Private WithEvents RiepilogoAvereDaSaldare As Global.DataDynamics.ActiveReports.TextBox
    Private WithEvents RiepilogoDareDaSaldare As Global.DataDynamics.ActiveReports.TextBox
    Private WithEvents RiepilogoAvere As Global.DataDynamics.ActiveReports.TextBox
    Private WithEvents RiepilogoDare As Global.DataDynamics.ActiveReports.TextBox
    Private WithEvents Line5 As Global.DataDynamics.ActiveReports.Line
    Private WithEvents Line6 As Global.DataDynamics.ActiveReports.Line
    Private WithEvents LogoFull As Global.DataDynamics.ActiveReports.Picture
    Private WithEvents Shape1 As Global.DataDynamics.ActiveReports.Shape
End Class
