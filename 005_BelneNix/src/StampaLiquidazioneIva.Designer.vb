Imports System.ComponentModel
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StampaLiquidazioneIva
    Inherits ActiveReport

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

	Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
	Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
	Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StampaLiquidazioneIva))
        Me.Logo = New DataDynamics.ActiveReports.Picture()
        Me.Intestazione_RagioneSociale = New DataDynamics.ActiveReports.TextBox()
        Me.Intestazione_Riga1 = New DataDynamics.ActiveReports.TextBox()
        Me.LineaIntestazione = New DataDynamics.ActiveReports.Line()
        Me.Intestazione_Riga2 = New DataDynamics.ActiveReports.TextBox()
        Me.Intestazione_Riga3 = New DataDynamics.ActiveReports.TextBox()
        Me.Intestazione_Riga4 = New DataDynamics.ActiveReports.TextBox()
        Me.Intestazione_Riga5 = New DataDynamics.ActiveReports.TextBox()
        Me.Label1 = New DataDynamics.ActiveReports.Label()
        Me.Line2 = New DataDynamics.ActiveReports.Line()
        Me.Line3 = New DataDynamics.ActiveReports.Line()
        Me.LabelPeriodo = New DataDynamics.ActiveReports.Label()
        Me.Pagina = New DataDynamics.ActiveReports.TextBox()
        Me.Shape1 = New DataDynamics.ActiveReports.Shape()
        Me.Label9 = New DataDynamics.ActiveReports.Label()
        Me.IvaADebito = New DataDynamics.ActiveReports.TextBox()
        Me.Line5 = New DataDynamics.ActiveReports.Line()
        Me.Label11 = New DataDynamics.ActiveReports.Label()
        Me.Label4 = New DataDynamics.ActiveReports.Label()
        Me.IvaACredito = New DataDynamics.ActiveReports.TextBox()
        Me.Label5 = New DataDynamics.ActiveReports.Label()
        Me.Label6 = New DataDynamics.ActiveReports.Label()
        Me.AccontoGiaVersato = New DataDynamics.ActiveReports.TextBox()
        Me.SaldoPrecedenteACredito = New DataDynamics.ActiveReports.TextBox()
        Me.SaldoPrecedenteADebito = New DataDynamics.ActiveReports.TextBox()
        Me.LabelIvaDaVersare = New DataDynamics.ActiveReports.Label()
        Me.IvaDaVersareADebito = New DataDynamics.ActiveReports.TextBox()
        Me.IvaDaVersareACredito = New DataDynamics.ActiveReports.TextBox()
        Me.LabelMaggiorazione = New DataDynamics.ActiveReports.Label()
        Me.Maggiorazione = New DataDynamics.ActiveReports.TextBox()
        Me.Colonna1 = New DataDynamics.ActiveReports.TextBox()
        Me.Colonna2 = New DataDynamics.ActiveReports.TextBox()
        Me.Colonna3 = New DataDynamics.ActiveReports.TextBox()
        Me.Line4 = New DataDynamics.ActiveReports.Line()
        Me.txtGrassetto1 = New DataDynamics.ActiveReports.TextBox()
        Me.Label2 = New DataDynamics.ActiveReports.Label()
        Me.Label3 = New DataDynamics.ActiveReports.Label()
        Me.Label7 = New DataDynamics.ActiveReports.Label()
        Me.Label8 = New DataDynamics.ActiveReports.Label()
        Me.LogoFull = New DataDynamics.ActiveReports.Picture()
        Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader()
        Me.Detail1 = New DataDynamics.ActiveReports.Detail()
        Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter()
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader()
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter()
        Me.GroupHeader3 = New DataDynamics.ActiveReports.GroupHeader()
        Me.GroupFooter3 = New DataDynamics.ActiveReports.GroupFooter()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_RagioneSociale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_Riga1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_Riga2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_Riga3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_Riga4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_Riga5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelPeriodo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pagina, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IvaADebito, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IvaACredito, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AccontoGiaVersato, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SaldoPrecedenteACredito, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SaldoPrecedenteADebito, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelIvaDaVersare, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IvaDaVersareADebito, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IvaDaVersareACredito, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabelMaggiorazione, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Maggiorazione, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Colonna1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Colonna2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Colonna3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGrassetto1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LogoFull, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'Line2
        '
        resources.ApplyResources(Me.Line2, "Line2")
        Me.Line2.LineColor = System.Drawing.Color.DarkGray
        Me.Line2.LineStyle = DataDynamics.ActiveReports.LineStyle.Dot
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.X1 = 0.06141733!
        Me.Line2.X2 = 7.332333!
        Me.Line2.Y1 = 0.3535433!
        Me.Line2.Y2 = 0.3535433!
        '
        'Line3
        '
        resources.ApplyResources(Me.Line3, "Line3")
        Me.Line3.LineColor = System.Drawing.Color.FromArgb(169, 169, 169)
        Me.Line3.LineStyle = DataDynamics.ActiveReports.LineStyle.Dot
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.X1 = 0.07165354!
        Me.Line3.X2 = 7.34257!
        Me.Line3.Y1 = 0.09212599!
        Me.Line3.Y2 = 0.09212599!
        '
        'LabelPeriodo
        '
        resources.ApplyResources(Me.LabelPeriodo, "LabelPeriodo")
        Me.LabelPeriodo.Name = "LabelPeriodo"
        '
        'Pagina
        '
        resources.ApplyResources(Me.Pagina, "Pagina")
        Me.Pagina.Name = "Pagina"
        '
        'Shape1
        '
        resources.ApplyResources(Me.Shape1, "Shape1")
        Me.Shape1.LineColor = System.Drawing.Color.DarkGray
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = 9.999999!
        Me.Shape1.Style = DataDynamics.ActiveReports.ShapeType.RoundRect
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'IvaADebito
        '
        Me.IvaADebito.DataField = "IvaADebito"
        resources.ApplyResources(Me.IvaADebito, "IvaADebito")
        Me.IvaADebito.Name = "IvaADebito"
        '
        'Line5
        '
        resources.ApplyResources(Me.Line5, "Line5")
        Me.Line5.LineColor = System.Drawing.Color.FromArgb(169, 169, 169)
        Me.Line5.LineStyle = DataDynamics.ActiveReports.LineStyle.Dot
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.X1 = 0.2!
        Me.Line5.X2 = 7.2!
        Me.Line5.Y1 = 1.19!
        Me.Line5.Y2 = 1.189827!
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'IvaACredito
        '
        Me.IvaACredito.DataField = "IvaADebito"
        resources.ApplyResources(Me.IvaACredito, "IvaACredito")
        Me.IvaACredito.Name = "IvaACredito"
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
        'AccontoGiaVersato
        '
        Me.AccontoGiaVersato.DataField = "IvaADebito"
        resources.ApplyResources(Me.AccontoGiaVersato, "AccontoGiaVersato")
        Me.AccontoGiaVersato.Name = "AccontoGiaVersato"
        '
        'SaldoPrecedenteACredito
        '
        Me.SaldoPrecedenteACredito.DataField = "IvaADebito"
        resources.ApplyResources(Me.SaldoPrecedenteACredito, "SaldoPrecedenteACredito")
        Me.SaldoPrecedenteACredito.Name = "SaldoPrecedenteACredito"
        '
        'SaldoPrecedenteADebito
        '
        Me.SaldoPrecedenteADebito.DataField = "IvaADebito"
        resources.ApplyResources(Me.SaldoPrecedenteADebito, "SaldoPrecedenteADebito")
        Me.SaldoPrecedenteADebito.Name = "SaldoPrecedenteADebito"
        '
        'LabelIvaDaVersare
        '
        resources.ApplyResources(Me.LabelIvaDaVersare, "LabelIvaDaVersare")
        Me.LabelIvaDaVersare.Name = "LabelIvaDaVersare"
        '
        'IvaDaVersareADebito
        '
        Me.IvaDaVersareADebito.DataField = "IvaADebito"
        resources.ApplyResources(Me.IvaDaVersareADebito, "IvaDaVersareADebito")
        Me.IvaDaVersareADebito.Name = "IvaDaVersareADebito"
        '
        'IvaDaVersareACredito
        '
        Me.IvaDaVersareACredito.DataField = "IvaADebito"
        resources.ApplyResources(Me.IvaDaVersareACredito, "IvaDaVersareACredito")
        Me.IvaDaVersareACredito.Name = "IvaDaVersareACredito"
        '
        'LabelMaggiorazione
        '
        resources.ApplyResources(Me.LabelMaggiorazione, "LabelMaggiorazione")
        Me.LabelMaggiorazione.Name = "LabelMaggiorazione"
        '
        'Maggiorazione
        '
        Me.Maggiorazione.DataField = "IvaADebito"
        resources.ApplyResources(Me.Maggiorazione, "Maggiorazione")
        Me.Maggiorazione.Name = "Maggiorazione"
        '
        'Colonna1
        '
        Me.Colonna1.DataField = "Descrizione1"
        resources.ApplyResources(Me.Colonna1, "Colonna1")
        Me.Colonna1.Name = "Colonna1"
        '
        'Colonna2
        '
        Me.Colonna2.DataField = "Descrizione2"
        resources.ApplyResources(Me.Colonna2, "Colonna2")
        Me.Colonna2.Name = "Colonna2"
        '
        'Colonna3
        '
        Me.Colonna3.DataField = "Descrizione3"
        resources.ApplyResources(Me.Colonna3, "Colonna3")
        Me.Colonna3.Name = "Colonna3"
        '
        'Line4
        '
        resources.ApplyResources(Me.Line4, "Line4")
        Me.Line4.LineColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.Line4.LineStyle = DataDynamics.ActiveReports.LineStyle.Dot
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.X1 = 0.0!
        Me.Line4.X2 = 7.270917!
        Me.Line4.Y1 = 0.184252!
        Me.Line4.Y2 = 0.184252!
        '
        'txtGrassetto1
        '
        Me.txtGrassetto1.DataField = "Grassetto"
        resources.ApplyResources(Me.txtGrassetto1, "txtGrassetto1")
        Me.txtGrassetto1.Name = "txtGrassetto1"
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
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'LogoFull
        '
        resources.ApplyResources(Me.LogoFull, "LogoFull")
        Me.LogoFull.ImageData = CType(resources.GetObject("LogoFull.ImageData"), System.IO.Stream)
        Me.LogoFull.Name = "LogoFull"
        Me.LogoFull.SizeMode = DataDynamics.ActiveReports.SizeModes.Stretch
        Me.LogoFull.Visible = False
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
        Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Colonna1, Me.Colonna2, Me.Colonna3, Me.Line4, Me.txtGrassetto1})
        Me.Detail1.Height = 0.2209476!
        Me.Detail1.Name = "Detail1"
        '
        'PageFooter1
        '
        Me.PageFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Pagina})
        Me.PageFooter1.Height = 0.3149606!
        Me.PageFooter1.Name = "PageFooter1"
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label1, Me.Line2, Me.Line3, Me.LabelPeriodo})
        Me.GroupHeader1.Height = 0.4368767!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0.2367131!
        Me.GroupFooter1.Name = "GroupFooter1"
        Me.GroupFooter1.PrintAtBottom = True
        Me.GroupFooter1.Visible = False
        '
        'GroupHeader3
        '
        Me.GroupHeader3.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label2, Me.Label3, Me.Label7})
        Me.GroupHeader3.Height = 0.21875!
        Me.GroupHeader3.Name = "GroupHeader3"
        '
        'GroupFooter3
        '
        Me.GroupFooter3.CanGrow = False
        Me.GroupFooter3.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Shape1, Me.Label9, Me.IvaADebito, Me.Line5, Me.Label11, Me.Label4, Me.IvaACredito, Me.Label5, Me.Label6, Me.AccontoGiaVersato, Me.SaldoPrecedenteACredito, Me.SaldoPrecedenteADebito, Me.LabelIvaDaVersare, Me.IvaDaVersareADebito, Me.IvaDaVersareACredito, Me.LabelMaggiorazione, Me.Maggiorazione, Me.Label8})
        Me.GroupFooter3.Height = 1.71875!
        Me.GroupFooter3.KeepTogether = True
        Me.GroupFooter3.Name = "GroupFooter3"
        '
        'StampaLiquidazioneIva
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
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.GroupHeader3)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.GroupFooter3)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione_RagioneSociale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione_Riga1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione_Riga2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione_Riga3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione_Riga4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione_Riga5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelPeriodo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pagina, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IvaADebito, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IvaACredito, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AccontoGiaVersato, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SaldoPrecedenteACredito, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SaldoPrecedenteADebito, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelIvaDaVersare, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IvaDaVersareADebito, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IvaDaVersareACredito, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabelMaggiorazione, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Maggiorazione, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Colonna1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Colonna2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Colonna3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGrassetto1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LogoFull, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub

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
	Private WithEvents Line2 As DataDynamics.ActiveReports.Line
	Private WithEvents Line3 As DataDynamics.ActiveReports.Line
	Private WithEvents LabelPeriodo As DataDynamics.ActiveReports.Label
	Private WithEvents Pagina As DataDynamics.ActiveReports.TextBox
    Private WithEvents GroupHeader3 As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents GroupFooter3 As DataDynamics.ActiveReports.GroupFooter
	Private WithEvents Shape1 As DataDynamics.ActiveReports.Shape
	Private WithEvents Label9 As DataDynamics.ActiveReports.Label
	Private WithEvents IvaADebito As DataDynamics.ActiveReports.TextBox
	Private WithEvents Line5 As DataDynamics.ActiveReports.Line
	Private WithEvents Label11 As DataDynamics.ActiveReports.Label
	Private WithEvents Label4 As DataDynamics.ActiveReports.Label
	Private WithEvents IvaACredito As DataDynamics.ActiveReports.TextBox
	Private WithEvents Label5 As DataDynamics.ActiveReports.Label
	Private WithEvents Label6 As DataDynamics.ActiveReports.Label
	Private WithEvents AccontoGiaVersato As DataDynamics.ActiveReports.TextBox
	Private WithEvents SaldoPrecedenteACredito As DataDynamics.ActiveReports.TextBox
	Private WithEvents SaldoPrecedenteADebito As DataDynamics.ActiveReports.TextBox
	Private WithEvents LabelIvaDaVersare As DataDynamics.ActiveReports.Label
	Private WithEvents IvaDaVersareADebito As DataDynamics.ActiveReports.TextBox
	Private WithEvents IvaDaVersareACredito As DataDynamics.ActiveReports.TextBox
	Private WithEvents LabelMaggiorazione As DataDynamics.ActiveReports.Label
	Private WithEvents Maggiorazione As DataDynamics.ActiveReports.TextBox
	Private WithEvents Colonna1 As DataDynamics.ActiveReports.TextBox
	Private WithEvents Colonna2 As DataDynamics.ActiveReports.TextBox
	Private WithEvents Colonna3 As DataDynamics.ActiveReports.TextBox
	Private WithEvents Line4 As DataDynamics.ActiveReports.Line
	Private WithEvents txtGrassetto1 As DataDynamics.ActiveReports.TextBox
	Private WithEvents Label2 As DataDynamics.ActiveReports.Label
	Private WithEvents Label3 As DataDynamics.ActiveReports.Label
	Private WithEvents Label7 As DataDynamics.ActiveReports.Label
	Private WithEvents Label8 As DataDynamics.ActiveReports.Label
	Private WithEvents LogoFull As DataDynamics.ActiveReports.Picture
End Class
