<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SRScadenze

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
    Me.DataScadenza = New DataDynamics.ActiveReports.TextBox()
    Me.ImportoScadenza = New DataDynamics.ActiveReports.TextBox()
    Me.DescrizionePagamento = New DataDynamics.ActiveReports.TextBox()
    Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader()
    Me.Detail1 = New DataDynamics.ActiveReports.Detail()
    Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter()
    CType(Me.DataScadenza, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.ImportoScadenza, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.DescrizionePagamento, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
    '
    'DataScadenza
    '
    Me.DataScadenza.DataField = "DataScadenza"
    Me.DataScadenza.Text = ""
    Me.DataScadenza.Height = 0.18!
    Me.DataScadenza.Left = 0!
    Me.DataScadenza.Name = "DataScadenza"
    Me.DataScadenza.Top = 0!
    Me.DataScadenza.Width = 0.95!
    '
    'ImportoScadenza
    '
    Me.ImportoScadenza.DataField = "ImportoScadenza"
    Me.ImportoScadenza.Style = "text-align: right"
    Me.ImportoScadenza.Text = ""
    Me.ImportoScadenza.Height = 0.18!
    Me.ImportoScadenza.Left = 0.95!
    Me.ImportoScadenza.Name = "ImportoScadenza"
    Me.ImportoScadenza.Top = 0!
    Me.ImportoScadenza.Width = 1.05!
    '
    'DescrizionePagamento
    '
    Me.DescrizionePagamento.DataField = "DescrizionePagamento"
    Me.DescrizionePagamento.Text = ""
    Me.DescrizionePagamento.Height = 0.18!
    Me.DescrizionePagamento.Left = 2.1!
    Me.DescrizionePagamento.Name = "DescrizionePagamento"
    Me.DescrizionePagamento.Top = 0!
    Me.DescrizionePagamento.Width = 1.5!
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
    Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.DataScadenza, Me.ImportoScadenza, Me.DescrizionePagamento})
    Me.Detail1.Height = 0.17!
    Me.Detail1.Name = "Detail1"
    '
    'PageFooter1
    '
    Me.PageFooter1.Height = 0!
    Me.PageFooter1.Name = "PageFooter1"
    Me.PageFooter1.Visible = False
    '
    'SRScadenze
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
    Me.PrintWidth = 3.6!
    Me.ScriptLanguage = "VB.NET"
    Me.Sections.Add(Me.PageHeader1)
    Me.Sections.Add(Me.Detail1)
    Me.Sections.Add(Me.PageFooter1)
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Black", "Normal"))
    CType(Me.DataScadenza, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ImportoScadenza, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.DescrizionePagamento, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
  End Sub
  Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
  Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
  Private WithEvents DataScadenza As DataDynamics.ActiveReports.TextBox
  Private WithEvents ImportoScadenza As DataDynamics.ActiveReports.TextBox
  Private WithEvents DescrizionePagamento As DataDynamics.ActiveReports.TextBox
  Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter
End Class
