<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SRCommesseScadenzeSaldate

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
    Me.Line2 = New DataDynamics.ActiveReports.Line()
    Me.Data = New DataDynamics.ActiveReports.TextBox()
    Me.Anagrafica = New DataDynamics.ActiveReports.TextBox()
    Me.Descrizione = New DataDynamics.ActiveReports.TextBox()
    Me.Riferimento = New DataDynamics.ActiveReports.TextBox()
    Me.Dare = New DataDynamics.ActiveReports.TextBox()
    Me.Avere = New DataDynamics.ActiveReports.TextBox()
    Me.DareScadenza = New DataDynamics.ActiveReports.TextBox()
    Me.AvereScadenza = New DataDynamics.ActiveReports.TextBox()
    Me.Line1 = New DataDynamics.ActiveReports.Line()
    Me.Line3 = New DataDynamics.ActiveReports.Line()
    Me.LabelTotali = New DataDynamics.ActiveReports.Label()
    Me.TotaleDare = New DataDynamics.ActiveReports.TextBox()
    Me.TotaleAvere = New DataDynamics.ActiveReports.TextBox()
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
    CType(Me.Data, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Anagrafica, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Descrizione, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Riferimento, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Dare, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Avere, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.DareScadenza, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.AvereScadenza, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.LabelTotali, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.TotaleDare, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.TotaleAvere, System.ComponentModel.ISupportInitialize).BeginInit()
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
    Me.Label1.Width = 0.8!
    '
    'Label2
    '
    Me.Label2.Style = "font-weight: bold"
    Me.Label2.Text = "Anagrafica"
    Me.Label2.Height = 0.18!
    Me.Label2.Left = 0.8!
    Me.Label2.Name = "Label2"
    Me.Label2.Top = 0!
    Me.Label2.Width = 2!
    '
    'Label3
    '
    Me.Label3.Style = "font-weight: bold"
    Me.Label3.Text = "Descrizione"
    Me.Label3.Height = 0.18!
    Me.Label3.Left = 2.8!
    Me.Label3.Name = "Label3"
    Me.Label3.Top = 0!
    Me.Label3.Width = 1.8!
    '
    'Label4
    '
    Me.Label4.Style = "font-weight: bold"
    Me.Label4.Text = "Riferimento"
    Me.Label4.Height = 0.18!
    Me.Label4.Left = 4.6!
    Me.Label4.Name = "Label4"
    Me.Label4.Top = 0!
    Me.Label4.Width = 1.2!
    '
    'Label5
    '
    Me.Label5.Style = "font-weight: bold; text-align: right"
    Me.Label5.Text = "Dare"
    Me.Label5.Height = 0.18!
    Me.Label5.Left = 5.8!
    Me.Label5.Name = "Label5"
    Me.Label5.Top = 0!
    Me.Label5.Width = 0.8!
    '
    'Label6
    '
    Me.Label6.Style = "font-weight: bold; text-align: right"
    Me.Label6.Text = "Avere"
    Me.Label6.Height = 0.18!
    Me.Label6.Left = 6.6!
    Me.Label6.Name = "Label6"
    Me.Label6.Top = 0!
    Me.Label6.Width = 0.86875!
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
    Me.Data.Width = 0.8!
    '
    'Anagrafica
    '
    Me.Anagrafica.DataField = "Anagrafica"
    Me.Anagrafica.Text = ""
    Me.Anagrafica.Height = 0.18!
    Me.Anagrafica.Left = 0.8!
    Me.Anagrafica.Name = "Anagrafica"
    Me.Anagrafica.Top = 0.02!
    Me.Anagrafica.Width = 2!
    '
    'Descrizione
    '
    Me.Descrizione.DataField = "Descrizione"
    Me.Descrizione.Text = ""
    Me.Descrizione.Height = 0.18!
    Me.Descrizione.Left = 2.8!
    Me.Descrizione.Name = "Descrizione"
    Me.Descrizione.Top = 0.02!
    Me.Descrizione.Width = 1.8!
    '
    'Riferimento
    '
    Me.Riferimento.DataField = "Riferimento"
    Me.Riferimento.Text = ""
    Me.Riferimento.Height = 0.18!
    Me.Riferimento.Left = 4.6!
    Me.Riferimento.Name = "Riferimento"
    Me.Riferimento.Top = 0.02!
    Me.Riferimento.Width = 1.2!
    '
    'Dare
    '
    Me.Dare.Style = "text-align: right"
    Me.Dare.Text = ""
    Me.Dare.Height = 0.18!
    Me.Dare.Left = 5.8!
    Me.Dare.Name = "Dare"
    Me.Dare.Top = 0.02!
    Me.Dare.Width = 0.8!
    '
    'Avere
    '
    Me.Avere.Style = "text-align: right"
    Me.Avere.Text = ""
    Me.Avere.Height = 0.18!
    Me.Avere.Left = 6.6!
    Me.Avere.Name = "Avere"
    Me.Avere.Top = 0.02!
    Me.Avere.Width = 0.86875!
    '
    'DareScadenza
    '
    Me.DareScadenza.DataField = "Dare"
    Me.DareScadenza.Style = "text-align: right"
    Me.DareScadenza.Text = ""
    Me.DareScadenza.Visible = False
    Me.DareScadenza.Height = 0.18!
    Me.DareScadenza.Left = 5.8!
    Me.DareScadenza.Name = "DareScadenza"
    Me.DareScadenza.Top = 0.02!
    Me.DareScadenza.Width = 0.8!
    '
    'AvereScadenza
    '
    Me.AvereScadenza.DataField = "Avere"
    Me.AvereScadenza.Style = "text-align: right"
    Me.AvereScadenza.Text = ""
    Me.AvereScadenza.Visible = False
    Me.AvereScadenza.Height = 0.18!
    Me.AvereScadenza.Left = 6.6!
    Me.AvereScadenza.Name = "AvereScadenza"
    Me.AvereScadenza.Top = 0.02!
    Me.AvereScadenza.Width = 0.86875!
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
    Me.Line3.X1 = 5.8!
    Me.Line3.X2 = 7.46875!
    Me.Line3.Y1 = 0.02!
    Me.Line3.Y2 = 0.02!
    '
    'LabelTotali
    '
    Me.LabelTotali.Style = "font-weight: bold; text-align: right"
    Me.LabelTotali.Text = "Totali"
    Me.LabelTotali.Height = 0.18!
    Me.LabelTotali.Left = 4.6!
    Me.LabelTotali.Name = "LabelTotali"
    Me.LabelTotali.Top = 0.06!
    Me.LabelTotali.Width = 1.2!
    '
    'TotaleDare
    '
    Me.TotaleDare.Style = "text-align: right; font-weight: bold"
    Me.TotaleDare.Text = ""
    Me.TotaleDare.Height = 0.18!
    Me.TotaleDare.Left = 5.8!
    Me.TotaleDare.Name = "TotaleDare"
    Me.TotaleDare.Top = 0.06!
    Me.TotaleDare.Width = 0.8!
    '
    'TotaleAvere
    '
    Me.TotaleAvere.Style = "text-align: right; font-weight: bold"
    Me.TotaleAvere.Text = ""
    Me.TotaleAvere.Height = 0.18!
    Me.TotaleAvere.Left = 6.6!
    Me.TotaleAvere.Name = "TotaleAvere"
    Me.TotaleAvere.Top = 0.06!
    Me.TotaleAvere.Width = 0.86875!
    '
    'PageHeader1
    '
    Me.PageHeader1.Height = 0!
    Me.PageHeader1.Name = "PageHeader1"
    Me.PageHeader1.Visible = False
    '
    'GroupHeader1
    '
    Me.GroupHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label1, Me.Label2, Me.Label3, Me.Label4, Me.Label5, Me.Label6, Me.Line2})
    Me.GroupHeader1.Height = 0.2!
    Me.GroupHeader1.Name = "GroupHeader1"
    '
    'Detail1
    '
    Me.Detail1.ColumnSpacing = 0.0!
    Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Data, Me.Anagrafica, Me.Descrizione, Me.Riferimento, Me.Dare, Me.Avere, Me.DareScadenza, Me.AvereScadenza, Me.Line1})
    Me.Detail1.Height = 0.22!
    Me.Detail1.Name = "Detail1"
    '
    'GroupFooter1
    '
    Me.GroupFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Line3, Me.LabelTotali, Me.TotaleDare, Me.TotaleAvere})
    Me.GroupFooter1.Height = 0.3!
    Me.GroupFooter1.Name = "GroupFooter1"
    '
    'PageFooter1
    '
    Me.PageFooter1.Height = 0!
    Me.PageFooter1.Name = "PageFooter1"
    Me.PageFooter1.Visible = False
    '
    'SRCommesseScadenzeSaldate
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
    CType(Me.Data, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Anagrafica, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Descrizione, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Riferimento, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Dare, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Avere, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.DareScadenza, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.AvereScadenza, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.LabelTotali, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.TotaleDare, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.TotaleAvere, System.ComponentModel.ISupportInitialize).EndInit()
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
  Private WithEvents Line2 As DataDynamics.ActiveReports.Line
  Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
  Private WithEvents Data As DataDynamics.ActiveReports.TextBox
  Private WithEvents Anagrafica As DataDynamics.ActiveReports.TextBox
  Private WithEvents Descrizione As DataDynamics.ActiveReports.TextBox
  Private WithEvents Riferimento As DataDynamics.ActiveReports.TextBox
  Private WithEvents Dare As DataDynamics.ActiveReports.TextBox
  Private WithEvents Avere As DataDynamics.ActiveReports.TextBox
  Private WithEvents DareScadenza As DataDynamics.ActiveReports.TextBox
  Private WithEvents AvereScadenza As DataDynamics.ActiveReports.TextBox
  Private WithEvents Line1 As DataDynamics.ActiveReports.Line
  Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
  Private WithEvents Line3 As DataDynamics.ActiveReports.Line
  Private WithEvents LabelTotali As DataDynamics.ActiveReports.Label
  Private WithEvents TotaleDare As DataDynamics.ActiveReports.TextBox
  Private WithEvents TotaleAvere As DataDynamics.ActiveReports.TextBox
  Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter
End Class
