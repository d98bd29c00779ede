<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class StampaScadenzario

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
    Me.Logo = New DataDynamics.ActiveReports.Picture()
    Me.Intestazione_RagioneSociale = New DataDynamics.ActiveReports.TextBox()
    Me.Intestazione_Riga1 = New DataDynamics.ActiveReports.TextBox()
    Me.Intestazione_Riga2 = New DataDynamics.ActiveReports.TextBox()
    Me.LabelTitolo = New DataDynamics.ActiveReports.Label()
    Me.DataDiStampa = New DataDynamics.ActiveReports.TextBox()
    Me.Label1 = New DataDynamics.ActiveReports.Label()
    Me.Label2 = New DataDynamics.ActiveReports.Label()
    Me.Label3 = New DataDynamics.ActiveReports.Label()
    Me.Label4 = New DataDynamics.ActiveReports.Label()
    Me.Label5 = New DataDynamics.ActiveReports.Label()
    Me.Label6 = New DataDynamics.ActiveReports.Label()
    Me.Label7 = New DataDynamics.ActiveReports.Label()
    Me.Label8 = New DataDynamics.ActiveReports.Label()
    Me.Label9 = New DataDynamics.ActiveReports.Label()
    Me.Label10 = New DataDynamics.ActiveReports.Label()
    Me.Line2 = New DataDynamics.ActiveReports.Line()
    Me.Data = New DataDynamics.ActiveReports.TextBox()
    Me.Anagrafica = New DataDynamics.ActiveReports.TextBox()
    Me.Riferimento = New DataDynamics.ActiveReports.TextBox()
    Me.Descrizione = New DataDynamics.ActiveReports.TextBox()
    Me.CodicePagamento = New DataDynamics.ActiveReports.TextBox()
    Me.CodiceBanca = New DataDynamics.ActiveReports.TextBox()
    Me.Dare = New DataDynamics.ActiveReports.TextBox()
    Me.Avere = New DataDynamics.ActiveReports.TextBox()
    Me.ResiduoDaPagare = New DataDynamics.ActiveReports.TextBox()
    Me.Stato = New DataDynamics.ActiveReports.TextBox()
    Me.Aperta = New DataDynamics.ActiveReports.TextBox()
    Me.Saldata = New DataDynamics.ActiveReports.TextBox()
    Me.Insoluta = New DataDynamics.ActiveReports.TextBox()
    Me.Line1 = New DataDynamics.ActiveReports.Line()
    Me.Line3 = New DataDynamics.ActiveReports.Line()
    Me.LabelTotali = New DataDynamics.ActiveReports.Label()
    Me.TotaleDare = New DataDynamics.ActiveReports.TextBox()
    Me.TotaleAvere = New DataDynamics.ActiveReports.TextBox()
    Me.TotaleResiduo = New DataDynamics.ActiveReports.TextBox()
    Me.Pagine = New DataDynamics.ActiveReports.ReportInfo()
    Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader()
    Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader()
    Me.Detail1 = New DataDynamics.ActiveReports.Detail()
    Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter()
    Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter()
    CType(Me.Intestazione_RagioneSociale, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Intestazione_Riga1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Intestazione_Riga2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.LabelTitolo, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.DataDiStampa, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Data, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Anagrafica, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Riferimento, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Descrizione, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.CodicePagamento, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.CodiceBanca, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Dare, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Avere, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.ResiduoDaPagare, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Stato, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Aperta, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Saldata, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Insoluta, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.LabelTotali, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.TotaleDare, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.TotaleAvere, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.TotaleResiduo, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
    '
    'Logo
    '
    Me.Logo.SizeMode = DataDynamics.ActiveReports.SizeModes.Zoom
    Me.Logo.Height = 0.8!
    Me.Logo.Left = 0!
    Me.Logo.Name = "Logo"
    Me.Logo.Top = 0!
    Me.Logo.Width = 1.6!
    '
    'Intestazione_RagioneSociale
    '
    Me.Intestazione_RagioneSociale.Style = "font-weight: bold; font-size: 12pt"
    Me.Intestazione_RagioneSociale.Text = ""
    Me.Intestazione_RagioneSociale.Height = 0.25!
    Me.Intestazione_RagioneSociale.Left = 1.7!
    Me.Intestazione_RagioneSociale.Name = "Intestazione_RagioneSociale"
    Me.Intestazione_RagioneSociale.Top = 0!
    Me.Intestazione_RagioneSociale.Width = 6!
    '
    'Intestazione_Riga1
    '
    Me.Intestazione_Riga1.Text = ""
    Me.Intestazione_Riga1.Height = 0.18!
    Me.Intestazione_Riga1.Left = 1.7!
    Me.Intestazione_Riga1.Name = "Intestazione_Riga1"
    Me.Intestazione_Riga1.Top = 0.27!
    Me.Intestazione_Riga1.Width = 6!
    '
    'Intestazione_Riga2
    '
    Me.Intestazione_Riga2.Text = ""
    Me.Intestazione_Riga2.Height = 0.18!
    Me.Intestazione_Riga2.Left = 1.7!
    Me.Intestazione_Riga2.Name = "Intestazione_Riga2"
    Me.Intestazione_Riga2.Top = 0.47!
    Me.Intestazione_Riga2.Width = 6!
    '
    'LabelTitolo
    '
    Me.LabelTitolo.Style = "font-weight: bold; font-size: 12pt"
    Me.LabelTitolo.Text = "Scadenzario"
    Me.LabelTitolo.Height = 0.18!
    Me.LabelTitolo.Left = 0!
    Me.LabelTitolo.Name = "LabelTitolo"
    Me.LabelTitolo.Top = 0.85!
    Me.LabelTitolo.Width = 6!
    '
    'DataDiStampa
    '
    Me.DataDiStampa.Style = "text-align: right"
    Me.DataDiStampa.Text = ""
    Me.DataDiStampa.Height = 0.18!
    Me.DataDiStampa.Left = 7.9!
    Me.DataDiStampa.Name = "DataDiStampa"
    Me.DataDiStampa.Top = 0.85!
    Me.DataDiStampa.Width = 3!
    '
    'Label1
    '
    Me.Label1.Style = "font-weight: bold"
    Me.Label1.Text = "Data"
    Me.Label1.Height = 0.18!
    Me.Label1.Left = 0!
    Me.Label1.Name = "Label1"
    Me.Label1.Top = 0.02!
    Me.Label1.Width = 0.75!
    '
    'Label2
    '
    Me.Label2.Style = "font-weight: bold"
    Me.Label2.Text = "Ragione Sociale"
    Me.Label2.Height = 0.18!
    Me.Label2.Left = 0.75!
    Me.Label2.Name = "Label2"
    Me.Label2.Top = 0.02!
    Me.Label2.Width = 2.2!
    '
    'Label3
    '
    Me.Label3.Style = "font-weight: bold"
    Me.Label3.Text = "Riferimento"
    Me.Label3.Height = 0.18!
    Me.Label3.Left = 2.95!
    Me.Label3.Name = "Label3"
    Me.Label3.Top = 0.02!
    Me.Label3.Width = 1.3!
    '
    'Label4
    '
    Me.Label4.Style = "font-weight: bold"
    Me.Label4.Text = "Descrizione"
    Me.Label4.Height = 0.18!
    Me.Label4.Left = 4.25!
    Me.Label4.Name = "Label4"
    Me.Label4.Top = 0.02!
    Me.Label4.Width = 2.2!
    '
    'Label5
    '
    Me.Label5.Style = "font-weight: bold"
    Me.Label5.Text = "Pagam."
    Me.Label5.Height = 0.18!
    Me.Label5.Left = 6.45!
    Me.Label5.Name = "Label5"
    Me.Label5.Top = 0.02!
    Me.Label5.Width = 0.7!
    '
    'Label6
    '
    Me.Label6.Style = "font-weight: bold"
    Me.Label6.Text = "Banca"
    Me.Label6.Height = 0.18!
    Me.Label6.Left = 7.15!
    Me.Label6.Name = "Label6"
    Me.Label6.Top = 0.02!
    Me.Label6.Width = 0.7!
    '
    'Label7
    '
    Me.Label7.Style = "font-weight: bold; text-align: right"
    Me.Label7.Text = "Dare"
    Me.Label7.Height = 0.18!
    Me.Label7.Left = 7.85!
    Me.Label7.Name = "Label7"
    Me.Label7.Top = 0.02!
    Me.Label7.Width = 0.8!
    '
    'Label8
    '
    Me.Label8.Style = "font-weight: bold; text-align: right"
    Me.Label8.Text = "Avere"
    Me.Label8.Height = 0.18!
    Me.Label8.Left = 8.65!
    Me.Label8.Name = "Label8"
    Me.Label8.Top = 0.02!
    Me.Label8.Width = 0.8!
    '
    'Label9
    '
    Me.Label9.Style = "font-weight: bold; text-align: right"
    Me.Label9.Text = "Residuo"
    Me.Label9.Height = 0.18!
    Me.Label9.Left = 9.45!
    Me.Label9.Name = "Label9"
    Me.Label9.Top = 0.02!
    Me.Label9.Width = 0.8!
    '
    'Label10
    '
    Me.Label10.Style = "font-weight: bold"
    Me.Label10.Text = "Stato"
    Me.Label10.Height = 0.18!
    Me.Label10.Left = 10.3!
    Me.Label10.Name = "Label10"
    Me.Label10.Top = 0.02!
    Me.Label10.Width = 0.6!
    '
    'Line2
    '
    Me.Line2.LineColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
    Me.Line2.LineWeight = 1.0!
    Me.Line2.Name = "Line2"
    Me.Line2.X1 = 0!
    Me.Line2.X2 = 10.9!
    Me.Line2.Y1 = 0.21!
    Me.Line2.Y2 = 0.21!
    '
    'Data
    '
    Me.Data.DataField = "Data"
    Me.Data.Text = ""
    Me.Data.Height = 0.18!
    Me.Data.Left = 0!
    Me.Data.Name = "Data"
    Me.Data.Top = 0.02!
    Me.Data.Width = 0.75!
    '
    'Anagrafica
    '
    Me.Anagrafica.DataField = "Anagrafica"
    Me.Anagrafica.Text = ""
    Me.Anagrafica.Height = 0.18!
    Me.Anagrafica.Left = 0.75!
    Me.Anagrafica.Name = "Anagrafica"
    Me.Anagrafica.Top = 0.02!
    Me.Anagrafica.Width = 2.2!
    '
    'Riferimento
    '
    Me.Riferimento.DataField = "Riferimento"
    Me.Riferimento.Text = ""
    Me.Riferimento.Height = 0.18!
    Me.Riferimento.Left = 2.95!
    Me.Riferimento.Name = "Riferimento"
    Me.Riferimento.Top = 0.02!
    Me.Riferimento.Width = 1.3!
    '
    'Descrizione
    '
    Me.Descrizione.DataField = "Descrizione255"
    Me.Descrizione.Text = ""
    Me.Descrizione.Height = 0.18!
    Me.Descrizione.Left = 4.25!
    Me.Descrizione.Name = "Descrizione"
    Me.Descrizione.Top = 0.02!
    Me.Descrizione.Width = 2.2!
    '
    'CodicePagamento
    '
    Me.CodicePagamento.DataField = "CodicePagamento"
    Me.CodicePagamento.Text = ""
    Me.CodicePagamento.Height = 0.18!
    Me.CodicePagamento.Left = 6.45!
    Me.CodicePagamento.Name = "CodicePagamento"
    Me.CodicePagamento.Top = 0.02!
    Me.CodicePagamento.Width = 0.7!
    '
    'CodiceBanca
    '
    Me.CodiceBanca.DataField = "CodiceBanca"
    Me.CodiceBanca.Text = ""
    Me.CodiceBanca.Height = 0.18!
    Me.CodiceBanca.Left = 7.15!
    Me.CodiceBanca.Name = "CodiceBanca"
    Me.CodiceBanca.Top = 0.02!
    Me.CodiceBanca.Width = 0.7!
    '
    'Dare
    '
    Me.Dare.DataField = "Dare"
    Me.Dare.Style = "text-align: right"
    Me.Dare.Text = ""
    Me.Dare.Height = 0.18!
    Me.Dare.Left = 7.85!
    Me.Dare.Name = "Dare"
    Me.Dare.Top = 0.02!
    Me.Dare.Width = 0.8!
    '
    'Avere
    '
    Me.Avere.DataField = "Avere"
    Me.Avere.Style = "text-align: right"
    Me.Avere.Text = ""
    Me.Avere.Height = 0.18!
    Me.Avere.Left = 8.65!
    Me.Avere.Name = "Avere"
    Me.Avere.Top = 0.02!
    Me.Avere.Width = 0.8!
    '
    'ResiduoDaPagare
    '
    Me.ResiduoDaPagare.DataField = "ResiduoDaPagare"
    Me.ResiduoDaPagare.Style = "text-align: right"
    Me.ResiduoDaPagare.Text = ""
    Me.ResiduoDaPagare.Height = 0.18!
    Me.ResiduoDaPagare.Left = 9.45!
    Me.ResiduoDaPagare.Name = "ResiduoDaPagare"
    Me.ResiduoDaPagare.Top = 0.02!
    Me.ResiduoDaPagare.Width = 0.8!
    '
    'Stato
    '
    Me.Stato.Text = ""
    Me.Stato.Height = 0.18!
    Me.Stato.Left = 10.3!
    Me.Stato.Name = "Stato"
    Me.Stato.Top = 0.02!
    Me.Stato.Width = 0.6!
    '
    'Aperta
    '
    Me.Aperta.DataField = "Aperta"
    Me.Aperta.Text = ""
    Me.Aperta.Visible = False
    Me.Aperta.Height = 0.18!
    Me.Aperta.Left = 10.3!
    Me.Aperta.Name = "Aperta"
    Me.Aperta.Top = 0.02!
    Me.Aperta.Width = 0.6!
    '
    'Saldata
    '
    Me.Saldata.DataField = "Saldata"
    Me.Saldata.Text = ""
    Me.Saldata.Visible = False
    Me.Saldata.Height = 0.18!
    Me.Saldata.Left = 10.3!
    Me.Saldata.Name = "Saldata"
    Me.Saldata.Top = 0.02!
    Me.Saldata.Width = 0.6!
    '
    'Insoluta
    '
    Me.Insoluta.DataField = "Insoluta"
    Me.Insoluta.Text = ""
    Me.Insoluta.Visible = False
    Me.Insoluta.Height = 0.18!
    Me.Insoluta.Left = 10.3!
    Me.Insoluta.Name = "Insoluta"
    Me.Insoluta.Top = 0.02!
    Me.Insoluta.Width = 0.6!
    '
    'Line1
    '
    Me.Line1.LineColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
    Me.Line1.LineWeight = 1.0!
    Me.Line1.Name = "Line1"
    Me.Line1.X1 = 0!
    Me.Line1.X2 = 10.9!
    Me.Line1.Y1 = 0.21!
    Me.Line1.Y2 = 0.21!
    '
    'Line3
    '
    Me.Line3.LineColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
    Me.Line3.LineWeight = 1.0!
    Me.Line3.Name = "Line3"
    Me.Line3.X1 = 7.85!
    Me.Line3.X2 = 10.25!
    Me.Line3.Y1 = 0.02!
    Me.Line3.Y2 = 0.02!
    '
    'LabelTotali
    '
    Me.LabelTotali.Style = "font-weight: bold; text-align: right"
    Me.LabelTotali.Text = "Totali"
    Me.LabelTotali.Height = 0.18!
    Me.LabelTotali.Left = 6.45!
    Me.LabelTotali.Name = "LabelTotali"
    Me.LabelTotali.Top = 0.06!
    Me.LabelTotali.Width = 1.4!
    '
    'TotaleDare
    '
    Me.TotaleDare.Style = "text-align: right; font-weight: bold"
    Me.TotaleDare.Text = ""
    Me.TotaleDare.Height = 0.18!
    Me.TotaleDare.Left = 7.85!
    Me.TotaleDare.Name = "TotaleDare"
    Me.TotaleDare.Top = 0.06!
    Me.TotaleDare.Width = 0.8!
    '
    'TotaleAvere
    '
    Me.TotaleAvere.Style = "text-align: right; font-weight: bold"
    Me.TotaleAvere.Text = ""
    Me.TotaleAvere.Height = 0.18!
    Me.TotaleAvere.Left = 8.65!
    Me.TotaleAvere.Name = "TotaleAvere"
    Me.TotaleAvere.Top = 0.06!
    Me.TotaleAvere.Width = 0.8!
    '
    'TotaleResiduo
    '
    Me.TotaleResiduo.Style = "text-align: right; font-weight: bold"
    Me.TotaleResiduo.Text = ""
    Me.TotaleResiduo.Height = 0.18!
    Me.TotaleResiduo.Left = 9.45!
    Me.TotaleResiduo.Name = "TotaleResiduo"
    Me.TotaleResiduo.Top = 0.06!
    Me.TotaleResiduo.Width = 0.8!
    '
    'Pagine
    '
    Me.Pagine.FormatString = "Pagina {PageNumber} di {PageCount}"
    Me.Pagine.Style = "text-align: right"
    Me.Pagine.Height = 0.2!
    Me.Pagine.Left = 8.9!
    Me.Pagine.Name = "Pagine"
    Me.Pagine.Top = 0!
    Me.Pagine.Width = 2!
    '
    'PageHeader1
    '
    Me.PageHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Logo, Me.Intestazione_RagioneSociale, Me.Intestazione_Riga1, Me.Intestazione_Riga2, Me.LabelTitolo, Me.DataDiStampa})
    Me.PageHeader1.Height = 1.1!
    Me.PageHeader1.Name = "PageHeader1"
    '
    'GroupHeader1
    '
    Me.GroupHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label1, Me.Label2, Me.Label3, Me.Label4, Me.Label5, Me.Label6, Me.Label7, Me.Label8, Me.Label9, Me.Label10, Me.Line2})
    Me.GroupHeader1.Height = 0.23!
    Me.GroupHeader1.Name = "GroupHeader1"
    '
    'Detail1
    '
    Me.Detail1.ColumnSpacing = 0.0!
    Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Data, Me.Anagrafica, Me.Riferimento, Me.Descrizione, Me.CodicePagamento, Me.CodiceBanca, Me.Dare, Me.Avere, Me.ResiduoDaPagare, Me.Stato, Me.Aperta, Me.Saldata, Me.Insoluta, Me.Line1})
    Me.Detail1.Height = 0.23!
    Me.Detail1.Name = "Detail1"
    '
    'GroupFooter1
    '
    Me.GroupFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Line3, Me.LabelTotali, Me.TotaleDare, Me.TotaleAvere, Me.TotaleResiduo})
    Me.GroupFooter1.Height = 0.3!
    Me.GroupFooter1.Name = "GroupFooter1"
    '
    'PageFooter1
    '
    Me.PageFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Pagine})
    Me.PageFooter1.Height = 0.25!
    Me.PageFooter1.Name = "PageFooter1"
    '
    'StampaScadenzario
    '
    Me.PageSettings.DefaultPaperSize = False
    Me.PageSettings.Margins.Bottom = 0.3937007!
    Me.PageSettings.Margins.Left = 0.3937007!
    Me.PageSettings.Margins.Right = 0.3937007!
    Me.PageSettings.Margins.Top = 0.3937007!
    Me.PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Landscape
    Me.PageSettings.PaperHeight = 8.26772!
    Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
    Me.PageSettings.PaperWidth = 11.6929!
    Me.PrintWidth = 10.9!
    Me.ScriptLanguage = "VB.NET"
    Me.Sections.Add(Me.PageHeader1)
    Me.Sections.Add(Me.GroupHeader1)
    Me.Sections.Add(Me.Detail1)
    Me.Sections.Add(Me.GroupFooter1)
    Me.Sections.Add(Me.PageFooter1)
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Black", "Normal"))
    CType(Me.Intestazione_RagioneSociale, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Intestazione_Riga1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Intestazione_Riga2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.LabelTitolo, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.DataDiStampa, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Data, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Anagrafica, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Riferimento, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Descrizione, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.CodicePagamento, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.CodiceBanca, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Dare, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Avere, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ResiduoDaPagare, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Stato, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Aperta, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Saldata, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Insoluta, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.LabelTotali, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.TotaleDare, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.TotaleAvere, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.TotaleResiduo, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
  End Sub
  Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
  Private WithEvents Logo As DataDynamics.ActiveReports.Picture
  Private WithEvents Intestazione_RagioneSociale As DataDynamics.ActiveReports.TextBox
  Private WithEvents Intestazione_Riga1 As DataDynamics.ActiveReports.TextBox
  Private WithEvents Intestazione_Riga2 As DataDynamics.ActiveReports.TextBox
  Private WithEvents LabelTitolo As DataDynamics.ActiveReports.Label
  Private WithEvents DataDiStampa As DataDynamics.ActiveReports.TextBox
  Private WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
  Private WithEvents Label1 As DataDynamics.ActiveReports.Label
  Private WithEvents Label2 As DataDynamics.ActiveReports.Label
  Private WithEvents Label3 As DataDynamics.ActiveReports.Label
  Private WithEvents Label4 As DataDynamics.ActiveReports.Label
  Private WithEvents Label5 As DataDynamics.ActiveReports.Label
  Private WithEvents Label6 As DataDynamics.ActiveReports.Label
  Private WithEvents Label7 As DataDynamics.ActiveReports.Label
  Private WithEvents Label8 As DataDynamics.ActiveReports.Label
  Private WithEvents Label9 As DataDynamics.ActiveReports.Label
  Private WithEvents Label10 As DataDynamics.ActiveReports.Label
  Private WithEvents Line2 As DataDynamics.ActiveReports.Line
  Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
  Private WithEvents Data As DataDynamics.ActiveReports.TextBox
  Private WithEvents Anagrafica As DataDynamics.ActiveReports.TextBox
  Private WithEvents Riferimento As DataDynamics.ActiveReports.TextBox
  Private WithEvents Descrizione As DataDynamics.ActiveReports.TextBox
  Private WithEvents CodicePagamento As DataDynamics.ActiveReports.TextBox
  Private WithEvents CodiceBanca As DataDynamics.ActiveReports.TextBox
  Private WithEvents Dare As DataDynamics.ActiveReports.TextBox
  Private WithEvents Avere As DataDynamics.ActiveReports.TextBox
  Private WithEvents ResiduoDaPagare As DataDynamics.ActiveReports.TextBox
  Private WithEvents Stato As DataDynamics.ActiveReports.TextBox
  Private WithEvents Aperta As DataDynamics.ActiveReports.TextBox
  Private WithEvents Saldata As DataDynamics.ActiveReports.TextBox
  Private WithEvents Insoluta As DataDynamics.ActiveReports.TextBox
  Private WithEvents Line1 As DataDynamics.ActiveReports.Line
  Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
  Private WithEvents Line3 As DataDynamics.ActiveReports.Line
  Private WithEvents LabelTotali As DataDynamics.ActiveReports.Label
  Private WithEvents TotaleDare As DataDynamics.ActiveReports.TextBox
  Private WithEvents TotaleAvere As DataDynamics.ActiveReports.TextBox
  Private WithEvents TotaleResiduo As DataDynamics.ActiveReports.TextBox
  Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter
  Private WithEvents Pagine As DataDynamics.ActiveReports.ReportInfo
End Class
