<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SRManutenzioni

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
    Me.Label1 = New DataDynamics.ActiveReports.Label()
    Me.Label2 = New DataDynamics.ActiveReports.Label()
    Me.Label3 = New DataDynamics.ActiveReports.Label()
    Me.Label4 = New DataDynamics.ActiveReports.Label()
    Me.Label5 = New DataDynamics.ActiveReports.Label()
    Me.Label6 = New DataDynamics.ActiveReports.Label()
    Me.Label7 = New DataDynamics.ActiveReports.Label()
    Me.Label8 = New DataDynamics.ActiveReports.Label()
    Me.Line2 = New DataDynamics.ActiveReports.Line()
    Me.TipoManutenzione = New DataDynamics.ActiveReports.TextBox()
    Me.Data = New DataDynamics.ActiveReports.TextBox()
    Me.DescrizioneManutenzione = New DataDynamics.ActiveReports.TextBox()
    Me.Autofficina = New DataDynamics.ActiveReports.TextBox()
    Me.DocumentoDiRiferimento = New DataDynamics.ActiveReports.TextBox()
    Me.Km = New DataDynamics.ActiveReports.TextBox()
    Me.Litri = New DataDynamics.ActiveReports.TextBox()
    Me.Imponibile = New DataDynamics.ActiveReports.TextBox()
    Me.Line1 = New DataDynamics.ActiveReports.Line()
    Me.Line3 = New DataDynamics.ActiveReports.Line()
    Me.LabelTotale = New DataDynamics.ActiveReports.Label()
    Me.TotaleImponibile = New DataDynamics.ActiveReports.TextBox()
    Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader()
    Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader()
    Me.Detail1 = New DataDynamics.ActiveReports.Detail()
    Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter()
    Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter()
    CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.TipoManutenzione, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Data, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.DescrizioneManutenzione, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Autofficina, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.DocumentoDiRiferimento, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Km, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Litri, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Imponibile, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.LabelTotale, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.TotaleImponibile, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
    '
    'Label1
    '
    Me.Label1.Style = "font-weight: bold"
    Me.Label1.Text = "Tipo"
    Me.Label1.Height = 0.18!
    Me.Label1.Left = 0!
    Me.Label1.Name = "Label1"
    Me.Label1.Top = 0!
    Me.Label1.Width = 1!
    '
    'Label2
    '
    Me.Label2.Style = "font-weight: bold"
    Me.Label2.Text = "Data"
    Me.Label2.Height = 0.18!
    Me.Label2.Left = 1!
    Me.Label2.Name = "Label2"
    Me.Label2.Top = 0!
    Me.Label2.Width = 0.8!
    '
    'Label3
    '
    Me.Label3.Style = "font-weight: bold"
    Me.Label3.Text = "Descrizione"
    Me.Label3.Height = 0.18!
    Me.Label3.Left = 1.8!
    Me.Label3.Name = "Label3"
    Me.Label3.Top = 0!
    Me.Label3.Width = 1.9!
    '
    'Label4
    '
    Me.Label4.Style = "font-weight: bold"
    Me.Label4.Text = "Presso"
    Me.Label4.Height = 0.18!
    Me.Label4.Left = 3.7!
    Me.Label4.Name = "Label4"
    Me.Label4.Top = 0!
    Me.Label4.Width = 1.1!
    '
    'Label5
    '
    Me.Label5.Style = "font-weight: bold"
    Me.Label5.Text = "Riferimento"
    Me.Label5.Height = 0.18!
    Me.Label5.Left = 4.8!
    Me.Label5.Name = "Label5"
    Me.Label5.Top = 0!
    Me.Label5.Width = 0.9!
    '
    'Label6
    '
    Me.Label6.Style = "font-weight: bold; text-align: right"
    Me.Label6.Text = "Km"
    Me.Label6.Height = 0.18!
    Me.Label6.Left = 5.7!
    Me.Label6.Name = "Label6"
    Me.Label6.Top = 0!
    Me.Label6.Width = 0.6!
    '
    'Label7
    '
    Me.Label7.Style = "font-weight: bold; text-align: right"
    Me.Label7.Text = "Litri"
    Me.Label7.Height = 0.18!
    Me.Label7.Left = 6.3!
    Me.Label7.Name = "Label7"
    Me.Label7.Top = 0!
    Me.Label7.Width = 0.45!
    '
    'Label8
    '
    Me.Label8.Style = "font-weight: bold; text-align: right"
    Me.Label8.Text = "Importo"
    Me.Label8.Height = 0.18!
    Me.Label8.Left = 6.75!
    Me.Label8.Name = "Label8"
    Me.Label8.Top = 0!
    Me.Label8.Width = 0.71875!
    '
    'Line2
    '
    Me.Line2.LineColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
    Me.Line2.LineWeight = 1.0!
    Me.Line2.Name = "Line2"
    Me.Line2.X1 = 0!
    Me.Line2.X2 = 7.46875!
    Me.Line2.Y1 = 0.19!
    Me.Line2.Y2 = 0.19!
    '
    'TipoManutenzione
    '
    Me.TipoManutenzione.DataField = "TipoManutenzione"
    Me.TipoManutenzione.Text = ""
    Me.TipoManutenzione.Height = 0.18!
    Me.TipoManutenzione.Left = 0!
    Me.TipoManutenzione.Name = "TipoManutenzione"
    Me.TipoManutenzione.Top = 0.02!
    Me.TipoManutenzione.Width = 1!
    '
    'Data
    '
    Me.Data.DataField = "Data"
    Me.Data.Text = ""
    Me.Data.Height = 0.18!
    Me.Data.Left = 1!
    Me.Data.Name = "Data"
    Me.Data.Top = 0.02!
    Me.Data.Width = 0.8!
    '
    'DescrizioneManutenzione
    '
    Me.DescrizioneManutenzione.DataField = "DescrizioneManutenzione"
    Me.DescrizioneManutenzione.Text = ""
    Me.DescrizioneManutenzione.Height = 0.18!
    Me.DescrizioneManutenzione.Left = 1.8!
    Me.DescrizioneManutenzione.Name = "DescrizioneManutenzione"
    Me.DescrizioneManutenzione.Top = 0.02!
    Me.DescrizioneManutenzione.Width = 1.9!
    '
    'Autofficina
    '
    Me.Autofficina.DataField = "Autofficina"
    Me.Autofficina.Text = ""
    Me.Autofficina.Height = 0.18!
    Me.Autofficina.Left = 3.7!
    Me.Autofficina.Name = "Autofficina"
    Me.Autofficina.Top = 0.02!
    Me.Autofficina.Width = 1.1!
    '
    'DocumentoDiRiferimento
    '
    Me.DocumentoDiRiferimento.DataField = "DocumentoDiRiferimento"
    Me.DocumentoDiRiferimento.Text = ""
    Me.DocumentoDiRiferimento.Height = 0.18!
    Me.DocumentoDiRiferimento.Left = 4.8!
    Me.DocumentoDiRiferimento.Name = "DocumentoDiRiferimento"
    Me.DocumentoDiRiferimento.Top = 0.02!
    Me.DocumentoDiRiferimento.Width = 0.9!
    '
    'Km
    '
    Me.Km.DataField = "Km"
    Me.Km.Style = "text-align: right"
    Me.Km.Text = ""
    Me.Km.Height = 0.18!
    Me.Km.Left = 5.7!
    Me.Km.Name = "Km"
    Me.Km.Top = 0.02!
    Me.Km.Width = 0.6!
    '
    'Litri
    '
    Me.Litri.DataField = "Litri"
    Me.Litri.Style = "text-align: right"
    Me.Litri.Text = ""
    Me.Litri.Height = 0.18!
    Me.Litri.Left = 6.3!
    Me.Litri.Name = "Litri"
    Me.Litri.Top = 0.02!
    Me.Litri.Width = 0.45!
    '
    'Imponibile
    '
    Me.Imponibile.DataField = "Imponibile"
    Me.Imponibile.Style = "text-align: right"
    Me.Imponibile.Text = ""
    Me.Imponibile.Height = 0.18!
    Me.Imponibile.Left = 6.75!
    Me.Imponibile.Name = "Imponibile"
    Me.Imponibile.Top = 0.02!
    Me.Imponibile.Width = 0.71875!
    '
    'Line1
    '
    Me.Line1.LineColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
    Me.Line1.LineWeight = 1.0!
    Me.Line1.Name = "Line1"
    Me.Line1.X1 = 0!
    Me.Line1.X2 = 7.46875!
    Me.Line1.Y1 = 0.21!
    Me.Line1.Y2 = 0.21!
    '
    'Line3
    '
    Me.Line3.LineColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
    Me.Line3.LineWeight = 1.0!
    Me.Line3.Name = "Line3"
    Me.Line3.X1 = 6.75!
    Me.Line3.X2 = 7.46875!
    Me.Line3.Y1 = 0.02!
    Me.Line3.Y2 = 0.02!
    '
    'LabelTotale
    '
    Me.LabelTotale.Style = "font-weight: bold; text-align: right"
    Me.LabelTotale.Text = "Totale"
    Me.LabelTotale.Height = 0.18!
    Me.LabelTotale.Left = 5.7!
    Me.LabelTotale.Name = "LabelTotale"
    Me.LabelTotale.Top = 0.06!
    Me.LabelTotale.Width = 1.05!
    '
    'TotaleImponibile
    '
    Me.TotaleImponibile.Style = "text-align: right; font-weight: bold"
    Me.TotaleImponibile.Text = ""
    Me.TotaleImponibile.Height = 0.18!
    Me.TotaleImponibile.Left = 6.75!
    Me.TotaleImponibile.Name = "TotaleImponibile"
    Me.TotaleImponibile.Top = 0.06!
    Me.TotaleImponibile.Width = 0.71875!
    '
    'PageHeader1
    '
    Me.PageHeader1.Height = 0!
    Me.PageHeader1.Name = "PageHeader1"
    Me.PageHeader1.Visible = False
    '
    'GroupHeader1
    '
    Me.GroupHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label1, Me.Label2, Me.Label3, Me.Label4, Me.Label5, Me.Label6, Me.Label7, Me.Label8, Me.Line2})
    Me.GroupHeader1.Height = 0.2!
    Me.GroupHeader1.Name = "GroupHeader1"
    '
    'Detail1
    '
    Me.Detail1.ColumnSpacing = 0.0!
    Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.TipoManutenzione, Me.Data, Me.DescrizioneManutenzione, Me.Autofficina, Me.DocumentoDiRiferimento, Me.Km, Me.Litri, Me.Imponibile, Me.Line1})
    Me.Detail1.Height = 0.22!
    Me.Detail1.Name = "Detail1"
    '
    'GroupFooter1
    '
    Me.GroupFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Line3, Me.LabelTotale, Me.TotaleImponibile})
    Me.GroupFooter1.Height = 0.3!
    Me.GroupFooter1.Name = "GroupFooter1"
    '
    'PageFooter1
    '
    Me.PageFooter1.Height = 0!
    Me.PageFooter1.Name = "PageFooter1"
    Me.PageFooter1.Visible = False
    '
    'SRManutenzioni
    '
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
    Me.Sections.Add(Me.GroupHeader1)
    Me.Sections.Add(Me.Detail1)
    Me.Sections.Add(Me.GroupFooter1)
    Me.Sections.Add(Me.PageFooter1)
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Black", "Normal"))
    CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.TipoManutenzione, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Data, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.DescrizioneManutenzione, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Autofficina, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.DocumentoDiRiferimento, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Km, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Litri, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Imponibile, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.LabelTotale, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.TotaleImponibile, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
  End Sub
  Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
  Private WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
  Private WithEvents Label1 As DataDynamics.ActiveReports.Label
  Private WithEvents Label2 As DataDynamics.ActiveReports.Label
  Private WithEvents Label3 As DataDynamics.ActiveReports.Label
  Private WithEvents Label4 As DataDynamics.ActiveReports.Label
  Private WithEvents Label5 As DataDynamics.ActiveReports.Label
  Private WithEvents Label6 As DataDynamics.ActiveReports.Label
  Private WithEvents Label7 As DataDynamics.ActiveReports.Label
  Private WithEvents Label8 As DataDynamics.ActiveReports.Label
  Private WithEvents Line2 As DataDynamics.ActiveReports.Line
  Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
  Private WithEvents TipoManutenzione As DataDynamics.ActiveReports.TextBox
  Private WithEvents Data As DataDynamics.ActiveReports.TextBox
  Private WithEvents DescrizioneManutenzione As DataDynamics.ActiveReports.TextBox
  Private WithEvents Autofficina As DataDynamics.ActiveReports.TextBox
  Private WithEvents DocumentoDiRiferimento As DataDynamics.ActiveReports.TextBox
  Private WithEvents Km As DataDynamics.ActiveReports.TextBox
  Private WithEvents Litri As DataDynamics.ActiveReports.TextBox
  Private WithEvents Imponibile As DataDynamics.ActiveReports.TextBox
  Private WithEvents Line1 As DataDynamics.ActiveReports.Line
  Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
  Private WithEvents Line3 As DataDynamics.ActiveReports.Line
  Private WithEvents LabelTotale As DataDynamics.ActiveReports.Label
  Private WithEvents TotaleImponibile As DataDynamics.ActiveReports.TextBox
  Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter
End Class
