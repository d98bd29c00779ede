<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SRAssicurazioni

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
    Me.Line2 = New DataDynamics.ActiveReports.Line()
    Me.Data = New DataDynamics.ActiveReports.TextBox()
    Me.TipologiaAssicurazione = New DataDynamics.ActiveReports.TextBox()
    Me.CompagniaAssicurazione = New DataDynamics.ActiveReports.TextBox()
    Me.NumeroPolizzaAssicurazione = New DataDynamics.ActiveReports.TextBox()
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
    CType(Me.Data, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.TipologiaAssicurazione, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.CompagniaAssicurazione, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.NumeroPolizzaAssicurazione, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Imponibile, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.LabelTotale, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.TotaleImponibile, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
    '
    'Label1
    '
    Me.Label1.Style = "font-weight: bold"
    Me.Label1.Text = "Data"
    Me.Label1.Height = 0.18!
    Me.Label1.Left = 0!
    Me.Label1.Name = "Label1"
    Me.Label1.Top = 0!
    Me.Label1.Width = 0.9!
    '
    'Label2
    '
    Me.Label2.Style = "font-weight: bold"
    Me.Label2.Text = "Tipologia"
    Me.Label2.Height = 0.18!
    Me.Label2.Left = 0.9!
    Me.Label2.Name = "Label2"
    Me.Label2.Top = 0!
    Me.Label2.Width = 1.9!
    '
    'Label3
    '
    Me.Label3.Style = "font-weight: bold"
    Me.Label3.Text = "Compagnia"
    Me.Label3.Height = 0.18!
    Me.Label3.Left = 2.8!
    Me.Label3.Name = "Label3"
    Me.Label3.Top = 0!
    Me.Label3.Width = 2!
    '
    'Label4
    '
    Me.Label4.Style = "font-weight: bold"
    Me.Label4.Text = "N° Polizza"
    Me.Label4.Height = 0.18!
    Me.Label4.Left = 4.8!
    Me.Label4.Name = "Label4"
    Me.Label4.Top = 0!
    Me.Label4.Width = 1.5!
    '
    'Label5
    '
    Me.Label5.Style = "font-weight: bold; text-align: right"
    Me.Label5.Text = "Importo"
    Me.Label5.Height = 0.18!
    Me.Label5.Left = 6.3!
    Me.Label5.Name = "Label5"
    Me.Label5.Top = 0!
    Me.Label5.Width = 1.16875!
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
    'Data
    '
    Me.Data.DataField = "Data"
    Me.Data.Text = ""
    Me.Data.Height = 0.18!
    Me.Data.Left = 0!
    Me.Data.Name = "Data"
    Me.Data.Top = 0.02!
    Me.Data.Width = 0.9!
    '
    'TipologiaAssicurazione
    '
    Me.TipologiaAssicurazione.DataField = "TipologiaAssicurazione"
    Me.TipologiaAssicurazione.Text = ""
    Me.TipologiaAssicurazione.Height = 0.18!
    Me.TipologiaAssicurazione.Left = 0.9!
    Me.TipologiaAssicurazione.Name = "TipologiaAssicurazione"
    Me.TipologiaAssicurazione.Top = 0.02!
    Me.TipologiaAssicurazione.Width = 1.9!
    '
    'CompagniaAssicurazione
    '
    Me.CompagniaAssicurazione.DataField = "CompagniaAssicurazione"
    Me.CompagniaAssicurazione.Text = ""
    Me.CompagniaAssicurazione.Height = 0.18!
    Me.CompagniaAssicurazione.Left = 2.8!
    Me.CompagniaAssicurazione.Name = "CompagniaAssicurazione"
    Me.CompagniaAssicurazione.Top = 0.02!
    Me.CompagniaAssicurazione.Width = 2!
    '
    'NumeroPolizzaAssicurazione
    '
    Me.NumeroPolizzaAssicurazione.DataField = "NumeroPolizzaAssicurazione"
    Me.NumeroPolizzaAssicurazione.Text = ""
    Me.NumeroPolizzaAssicurazione.Height = 0.18!
    Me.NumeroPolizzaAssicurazione.Left = 4.8!
    Me.NumeroPolizzaAssicurazione.Name = "NumeroPolizzaAssicurazione"
    Me.NumeroPolizzaAssicurazione.Top = 0.02!
    Me.NumeroPolizzaAssicurazione.Width = 1.5!
    '
    'Imponibile
    '
    Me.Imponibile.DataField = "Imponibile"
    Me.Imponibile.Style = "text-align: right"
    Me.Imponibile.Text = ""
    Me.Imponibile.Height = 0.18!
    Me.Imponibile.Left = 6.3!
    Me.Imponibile.Name = "Imponibile"
    Me.Imponibile.Top = 0.02!
    Me.Imponibile.Width = 1.16875!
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
    Me.Line3.X1 = 6.3!
    Me.Line3.X2 = 7.46875!
    Me.Line3.Y1 = 0.02!
    Me.Line3.Y2 = 0.02!
    '
    'LabelTotale
    '
    Me.LabelTotale.Style = "font-weight: bold; text-align: right"
    Me.LabelTotale.Text = "Totale"
    Me.LabelTotale.Height = 0.18!
    Me.LabelTotale.Left = 4.8!
    Me.LabelTotale.Name = "LabelTotale"
    Me.LabelTotale.Top = 0.06!
    Me.LabelTotale.Width = 1.5!
    '
    'TotaleImponibile
    '
    Me.TotaleImponibile.Style = "text-align: right; font-weight: bold"
    Me.TotaleImponibile.Text = ""
    Me.TotaleImponibile.Height = 0.18!
    Me.TotaleImponibile.Left = 6.3!
    Me.TotaleImponibile.Name = "TotaleImponibile"
    Me.TotaleImponibile.Top = 0.06!
    Me.TotaleImponibile.Width = 1.16875!
    '
    'PageHeader1
    '
    Me.PageHeader1.Height = 0!
    Me.PageHeader1.Name = "PageHeader1"
    Me.PageHeader1.Visible = False
    '
    'GroupHeader1
    '
    Me.GroupHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label1, Me.Label2, Me.Label3, Me.Label4, Me.Label5, Me.Line2})
    Me.GroupHeader1.Height = 0.2!
    Me.GroupHeader1.Name = "GroupHeader1"
    '
    'Detail1
    '
    Me.Detail1.ColumnSpacing = 0.0!
    Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Data, Me.TipologiaAssicurazione, Me.CompagniaAssicurazione, Me.NumeroPolizzaAssicurazione, Me.Imponibile, Me.Line1})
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
    'SRAssicurazioni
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
    CType(Me.Data, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.TipologiaAssicurazione, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.CompagniaAssicurazione, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.NumeroPolizzaAssicurazione, System.ComponentModel.ISupportInitialize).EndInit()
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
  Private WithEvents Line2 As DataDynamics.ActiveReports.Line
  Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
  Private WithEvents Data As DataDynamics.ActiveReports.TextBox
  Private WithEvents TipologiaAssicurazione As DataDynamics.ActiveReports.TextBox
  Private WithEvents CompagniaAssicurazione As DataDynamics.ActiveReports.TextBox
  Private WithEvents NumeroPolizzaAssicurazione As DataDynamics.ActiveReports.TextBox
  Private WithEvents Imponibile As DataDynamics.ActiveReports.TextBox
  Private WithEvents Line1 As DataDynamics.ActiveReports.Line
  Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
  Private WithEvents Line3 As DataDynamics.ActiveReports.Line
  Private WithEvents LabelTotale As DataDynamics.ActiveReports.Label
  Private WithEvents TotaleImponibile As DataDynamics.ActiveReports.TextBox
  Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter
End Class
