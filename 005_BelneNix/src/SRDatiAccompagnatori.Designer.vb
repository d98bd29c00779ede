<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SRDatiAccompagnatori

  Inherits DataDynamics.ActiveReports.ActiveReport

  Public Sub New()
    MyBase.New()
    '
    ' Required For the Report Designer support
    '
    InitializeComponent()
  End Sub

  Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing Then
    End If
    MyBase.Dispose(disposing)
  End Sub

  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.LabelCausale = New DataDynamics.ActiveReports.Label()
    Me.Causale = New DataDynamics.ActiveReports.TextBox()
    Me.LabelPorto = New DataDynamics.ActiveReports.Label()
    Me.Porto = New DataDynamics.ActiveReports.TextBox()
    Me.LabelAspetto = New DataDynamics.ActiveReports.Label()
    Me.Aspetto = New DataDynamics.ActiveReports.TextBox()
    Me.LabelColli = New DataDynamics.ActiveReports.Label()
    Me.Colli = New DataDynamics.ActiveReports.TextBox()
    Me.LabelPeso = New DataDynamics.ActiveReports.Label()
    Me.Peso = New DataDynamics.ActiveReports.TextBox()
    Me.LabelTrasportoAMezzoDi = New DataDynamics.ActiveReports.Label()
    Me.TrasportoAMezzoDi = New DataDynamics.ActiveReports.TextBox()
    Me.LabelInizioTrasporto = New DataDynamics.ActiveReports.Label()
    Me.InizioTrasporto = New DataDynamics.ActiveReports.TextBox()
    Me.LabelVettore = New DataDynamics.ActiveReports.Label()
    Me.Vettore = New DataDynamics.ActiveReports.TextBox()
    Me.LabelAutomezzo = New DataDynamics.ActiveReports.Label()
    Me.Automezzo = New DataDynamics.ActiveReports.TextBox()
    Me.Line1 = New DataDynamics.ActiveReports.Line()
    Me.Line2 = New DataDynamics.ActiveReports.Line()
    Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader()
    Me.Detail1 = New DataDynamics.ActiveReports.Detail()
    Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter()
    CType(Me.LabelCausale, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Causale, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.LabelPorto, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Porto, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.LabelAspetto, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Aspetto, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.LabelColli, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Colli, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.LabelPeso, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Peso, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.LabelTrasportoAMezzoDi, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.TrasportoAMezzoDi, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.LabelInizioTrasporto, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.InizioTrasporto, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.LabelVettore, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Vettore, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.LabelAutomezzo, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Automezzo, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
    '
    'LabelCausale
    '
    Me.LabelCausale.Style = "font-weight: bold"
    Me.LabelCausale.Text = "Causale:"
    Me.LabelCausale.Height = 0.18!
    Me.LabelCausale.Left = 0!
    Me.LabelCausale.Name = "LabelCausale"
    Me.LabelCausale.Top = 0.02!
    Me.LabelCausale.Width = 0.65!
    '
    'Causale
    '
    Me.Causale.Text = ""
    Me.Causale.Height = 0.18!
    Me.Causale.Left = 0.65!
    Me.Causale.Name = "Causale"
    Me.Causale.Top = 0.02!
    Me.Causale.Width = 2!
    '
    'LabelPorto
    '
    Me.LabelPorto.Style = "font-weight: bold"
    Me.LabelPorto.Text = "Porto:"
    Me.LabelPorto.Height = 0.18!
    Me.LabelPorto.Left = 2.7!
    Me.LabelPorto.Name = "LabelPorto"
    Me.LabelPorto.Top = 0.02!
    Me.LabelPorto.Width = 0.5!
    '
    'Porto
    '
    Me.Porto.Text = ""
    Me.Porto.Height = 0.18!
    Me.Porto.Left = 3.2!
    Me.Porto.Name = "Porto"
    Me.Porto.Top = 0.02!
    Me.Porto.Width = 1.3!
    '
    'LabelAspetto
    '
    Me.LabelAspetto.Style = "font-weight: bold"
    Me.LabelAspetto.Text = "Aspetto dei beni:"
    Me.LabelAspetto.Height = 0.18!
    Me.LabelAspetto.Left = 4.55!
    Me.LabelAspetto.Name = "LabelAspetto"
    Me.LabelAspetto.Top = 0.02!
    Me.LabelAspetto.Width = 1.25!
    '
    'Aspetto
    '
    Me.Aspetto.Text = ""
    Me.Aspetto.Height = 0.18!
    Me.Aspetto.Left = 5.8!
    Me.Aspetto.Name = "Aspetto"
    Me.Aspetto.Top = 0.02!
    Me.Aspetto.Width = 1.65!
    '
    'LabelColli
    '
    Me.LabelColli.Style = "font-weight: bold"
    Me.LabelColli.Text = "N° Colli:"
    Me.LabelColli.Height = 0.18!
    Me.LabelColli.Left = 0!
    Me.LabelColli.Name = "LabelColli"
    Me.LabelColli.Top = 0.22!
    Me.LabelColli.Width = 0.65!
    '
    'Colli
    '
    Me.Colli.Text = ""
    Me.Colli.Height = 0.18!
    Me.Colli.Left = 0.65!
    Me.Colli.Name = "Colli"
    Me.Colli.Top = 0.22!
    Me.Colli.Width = 0.7!
    '
    'LabelPeso
    '
    Me.LabelPeso.Style = "font-weight: bold"
    Me.LabelPeso.Text = "Peso:"
    Me.LabelPeso.Height = 0.18!
    Me.LabelPeso.Left = 1.4!
    Me.LabelPeso.Name = "LabelPeso"
    Me.LabelPeso.Top = 0.22!
    Me.LabelPeso.Width = 0.45!
    '
    'Peso
    '
    Me.Peso.Text = ""
    Me.Peso.Height = 0.18!
    Me.Peso.Left = 1.85!
    Me.Peso.Name = "Peso"
    Me.Peso.Top = 0.22!
    Me.Peso.Width = 0.85!
    '
    'LabelTrasportoAMezzoDi
    '
    Me.LabelTrasportoAMezzoDi.Style = "font-weight: bold"
    Me.LabelTrasportoAMezzoDi.Text = "Trasporto a mezzo:"
    Me.LabelTrasportoAMezzoDi.Height = 0.18!
    Me.LabelTrasportoAMezzoDi.Left = 2.7!
    Me.LabelTrasportoAMezzoDi.Name = "LabelTrasportoAMezzoDi"
    Me.LabelTrasportoAMezzoDi.Top = 0.22!
    Me.LabelTrasportoAMezzoDi.Width = 1.35!
    '
    'TrasportoAMezzoDi
    '
    Me.TrasportoAMezzoDi.Text = ""
    Me.TrasportoAMezzoDi.Height = 0.18!
    Me.TrasportoAMezzoDi.Left = 4.05!
    Me.TrasportoAMezzoDi.Name = "TrasportoAMezzoDi"
    Me.TrasportoAMezzoDi.Top = 0.22!
    Me.TrasportoAMezzoDi.Width = 1.45!
    '
    'LabelInizioTrasporto
    '
    Me.LabelInizioTrasporto.Style = "font-weight: bold"
    Me.LabelInizioTrasporto.Text = "Inizio trasporto:"
    Me.LabelInizioTrasporto.Height = 0.18!
    Me.LabelInizioTrasporto.Left = 5.55!
    Me.LabelInizioTrasporto.Name = "LabelInizioTrasporto"
    Me.LabelInizioTrasporto.Top = 0.22!
    Me.LabelInizioTrasporto.Width = 1.2!
    '
    'InizioTrasporto
    '
    Me.InizioTrasporto.Text = ""
    Me.InizioTrasporto.Height = 0.18!
    Me.InizioTrasporto.Left = 6.75!
    Me.InizioTrasporto.Name = "InizioTrasporto"
    Me.InizioTrasporto.Top = 0.22!
    Me.InizioTrasporto.Width = 0.7!
    '
    'LabelVettore
    '
    Me.LabelVettore.Style = "font-weight: bold"
    Me.LabelVettore.Text = "Vettore:"
    Me.LabelVettore.Height = 0.18!
    Me.LabelVettore.Left = 0!
    Me.LabelVettore.Name = "LabelVettore"
    Me.LabelVettore.Top = 0.42!
    Me.LabelVettore.Width = 0.65!
    '
    'Vettore
    '
    Me.Vettore.Text = ""
    Me.Vettore.Height = 0.18!
    Me.Vettore.Left = 0.65!
    Me.Vettore.Name = "Vettore"
    Me.Vettore.Top = 0.42!
    Me.Vettore.Width = 6.8!
    '
    'LabelAutomezzo
    '
    Me.LabelAutomezzo.Style = "font-weight: bold"
    Me.LabelAutomezzo.Text = "Automezzo:"
    Me.LabelAutomezzo.Height = 0.18!
    Me.LabelAutomezzo.Left = 0!
    Me.LabelAutomezzo.Name = "LabelAutomezzo"
    Me.LabelAutomezzo.Top = 0.62!
    Me.LabelAutomezzo.Width = 0.8!
    '
    'Automezzo
    '
    Me.Automezzo.Text = ""
    Me.Automezzo.Height = 0.18!
    Me.Automezzo.Left = 0.8!
    Me.Automezzo.Name = "Automezzo"
    Me.Automezzo.Top = 0.62!
    Me.Automezzo.Width = 6.65!
    '
    'Line1
    '
    Me.Line1.LineColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
    Me.Line1.LineWeight = 1.0!
    Me.Line1.Name = "Line1"
    Me.Line1.X1 = 0!
    Me.Line1.X2 = 7.46875!
    Me.Line1.Y1 = 0!
    Me.Line1.Y2 = 0!
    '
    'Line2
    '
    Me.Line2.LineColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
    Me.Line2.LineWeight = 1.0!
    Me.Line2.Name = "Line2"
    Me.Line2.X1 = 0!
    Me.Line2.X2 = 7.46875!
    Me.Line2.Y1 = 0.83!
    Me.Line2.Y2 = 0.83!
    '
    'PageHeader1
    '
    Me.PageHeader1.Height = 0!
    Me.PageHeader1.Name = "PageHeader1"
    Me.PageHeader1.Visible = False
    '
    'Detail1
    '
    Me.Detail1.ColumnSpacing = 0.0!
    Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.LabelCausale, Me.Causale, Me.LabelPorto, Me.Porto, Me.LabelAspetto, Me.Aspetto, Me.LabelColli, Me.Colli, Me.LabelPeso, Me.Peso, Me.LabelTrasportoAMezzoDi, Me.TrasportoAMezzoDi, Me.LabelInizioTrasporto, Me.InizioTrasporto, Me.LabelVettore, Me.Vettore, Me.LabelAutomezzo, Me.Automezzo, Me.Line1, Me.Line2})
    Me.Detail1.Height = 0.85!
    Me.Detail1.Name = "Detail1"
    '
    'PageFooter1
    '
    Me.PageFooter1.Height = 0!
    Me.PageFooter1.Name = "PageFooter1"
    Me.PageFooter1.Visible = False
    '
    'SRDatiAccompagnatori
    '
    Me.Detail1.CanShrink = True
    Me.MasterReport = False
    Me.PageSettings.DefaultPaperSize = False
    Me.PageSettings.Margins.Bottom = 0.3937007!
    Me.PageSettings.Margins.Left = 0.3937007!
    Me.PageSettings.Margins.Right = 0.3937007!
    Me.PageSettings.Margins.Top = 0.3937007!
    Me.PageSettings.PaperHeight = 11.6929!
    Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
    Me.PageSettings.PaperWidth = 8.26772!
    Me.PrintWidth = 7.46875!
    Me.ScriptLanguage = "VB.NET"
    Me.Sections.Add(Me.PageHeader1)
    Me.Sections.Add(Me.Detail1)
    Me.Sections.Add(Me.PageFooter1)
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Black", "Normal"))
    CType(Me.LabelCausale, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Causale, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.LabelPorto, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Porto, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.LabelAspetto, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Aspetto, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.LabelColli, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Colli, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.LabelPeso, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Peso, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.LabelTrasportoAMezzoDi, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.TrasportoAMezzoDi, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.LabelInizioTrasporto, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.InizioTrasporto, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.LabelVettore, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Vettore, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.LabelAutomezzo, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Automezzo, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
  End Sub
  Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
  Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
  Private WithEvents LabelCausale As DataDynamics.ActiveReports.Label
  Private WithEvents Causale As DataDynamics.ActiveReports.TextBox
  Private WithEvents LabelPorto As DataDynamics.ActiveReports.Label
  Private WithEvents Porto As DataDynamics.ActiveReports.TextBox
  Private WithEvents LabelAspetto As DataDynamics.ActiveReports.Label
  Private WithEvents Aspetto As DataDynamics.ActiveReports.TextBox
  Private WithEvents LabelColli As DataDynamics.ActiveReports.Label
  Private WithEvents Colli As DataDynamics.ActiveReports.TextBox
  Private WithEvents LabelPeso As DataDynamics.ActiveReports.Label
  Private WithEvents Peso As DataDynamics.ActiveReports.TextBox
  Private WithEvents LabelTrasportoAMezzoDi As DataDynamics.ActiveReports.Label
  Private WithEvents TrasportoAMezzoDi As DataDynamics.ActiveReports.TextBox
  Private WithEvents LabelInizioTrasporto As DataDynamics.ActiveReports.Label
  Private WithEvents InizioTrasporto As DataDynamics.ActiveReports.TextBox
  Private WithEvents LabelVettore As DataDynamics.ActiveReports.Label
  Private WithEvents Vettore As DataDynamics.ActiveReports.TextBox
  Private WithEvents LabelAutomezzo As DataDynamics.ActiveReports.Label
  Private WithEvents Automezzo As DataDynamics.ActiveReports.TextBox
  Private WithEvents Line1 As DataDynamics.ActiveReports.Line
  Private WithEvents Line2 As DataDynamics.ActiveReports.Line
  Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter
End Class
