<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SRCommesseDocumenti

  Inherits DataDynamics.ActiveReports.ActiveReport
  Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
  Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
  Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter
  Public Sub New()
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SRCommesseDocumenti))
        Dim OleDBDataSource1 As DataDynamics.ActiveReports.DataSources.OleDBDataSource = New DataDynamics.ActiveReports.DataSources.OleDBDataSource()
        Me.Line2 = New DataDynamics.ActiveReports.Line()
        Me.TotaleDocumento = New DataDynamics.ActiveReports.TextBox()
        Me.TotaleDaVisualizzareInCercaDocumenti = New DataDynamics.ActiveReports.TextBox()
        Me.Documento = New DataDynamics.ActiveReports.TextBox()
        Me.Line1 = New DataDynamics.ActiveReports.Line()
        Me.TotaleImponibile = New DataDynamics.ActiveReports.TextBox()
        Me.Label2 = New DataDynamics.ActiveReports.Label()
        Me.Label6 = New DataDynamics.ActiveReports.Label()
        Me.Label7 = New DataDynamics.ActiveReports.Label()
        Me.Label8 = New DataDynamics.ActiveReports.Label()
        Me.TotaleDaVisualizzareInCercaDocumenti2 = New DataDynamics.ActiveReports.TextBox()
        Me.TotaleDocumento2 = New DataDynamics.ActiveReports.TextBox()
        Me.TotaleImponibile2 = New DataDynamics.ActiveReports.TextBox()
        Me.Label1 = New DataDynamics.ActiveReports.Label()
        Me.Line3 = New DataDynamics.ActiveReports.Line()
        Me.Label3 = New DataDynamics.ActiveReports.Label()
        Me.TotaleIva = New DataDynamics.ActiveReports.TextBox()
        Me.CodiceDocumento = New DataDynamics.ActiveReports.TextBox()
        Me.TipoDocumento = New DataDynamics.ActiveReports.TextBox()
        Me.NumeroDocumento = New DataDynamics.ActiveReports.TextBox()
        Me.DataDocumento = New DataDynamics.ActiveReports.TextBox()
        Me.SerieDocumento = New DataDynamics.ActiveReports.TextBox()
        Me.RagioneSociale = New DataDynamics.ActiveReports.TextBox()
        Me.TotaleIva2 = New DataDynamics.ActiveReports.TextBox()
        Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader()
        Me.Detail1 = New DataDynamics.ActiveReports.Detail()
        Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter()
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader()
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter()
        CType(Me.TotaleDocumento, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotaleDaVisualizzareInCercaDocumenti, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Documento, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotaleImponibile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotaleDaVisualizzareInCercaDocumenti2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotaleDocumento2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotaleImponibile2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotaleIva, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CodiceDocumento, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TipoDocumento, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumeroDocumento, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataDocumento, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SerieDocumento, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RagioneSociale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotaleIva2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Line2
        '
        resources.ApplyResources(Me.Line2, "Line2")
        Me.Line2.LineColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.Line2.LineStyle = DataDynamics.ActiveReports.LineStyle.Dash
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.X1 = 3.175591!
        Me.Line2.X2 = 7.362925!
        Me.Line2.Y1 = 0.3299213!
        Me.Line2.Y2 = 0.3300001!
        '
        'TotaleDocumento
        '
        Me.TotaleDocumento.DataField = "TotaleDocumento"
        resources.ApplyResources(Me.TotaleDocumento, "TotaleDocumento")
        Me.TotaleDocumento.Name = "TotaleDocumento"
        '
        'TotaleDaVisualizzareInCercaDocumenti
        '
        Me.TotaleDaVisualizzareInCercaDocumenti.DataField = "TotaleDaVisualizzareInCercaDocumenti"
        resources.ApplyResources(Me.TotaleDaVisualizzareInCercaDocumenti, "TotaleDaVisualizzareInCercaDocumenti")
        Me.TotaleDaVisualizzareInCercaDocumenti.Name = "TotaleDaVisualizzareInCercaDocumenti"
        '
        'Documento
        '
        resources.ApplyResources(Me.Documento, "Documento")
        Me.Documento.Name = "Documento"
        '
        'Line1
        '
        resources.ApplyResources(Me.Line1, "Line1")
        Me.Line1.LineColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.X1 = 0.09500001!
        Me.Line1.X2 = 7.365915!
        Me.Line1.Y1 = 0!
        Me.Line1.Y2 = 0.0019685!
        '
        'TotaleImponibile
        '
        Me.TotaleImponibile.DataField = "TotaleImponibile"
        resources.ApplyResources(Me.TotaleImponibile, "TotaleImponibile")
        Me.TotaleImponibile.Name = "TotaleImponibile"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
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
        'TotaleDaVisualizzareInCercaDocumenti2
        '
        resources.ApplyResources(Me.TotaleDaVisualizzareInCercaDocumenti2, "TotaleDaVisualizzareInCercaDocumenti2")
        Me.TotaleDaVisualizzareInCercaDocumenti2.Name = "TotaleDaVisualizzareInCercaDocumenti2"
        '
        'TotaleDocumento2
        '
        resources.ApplyResources(Me.TotaleDocumento2, "TotaleDocumento2")
        Me.TotaleDocumento2.Name = "TotaleDocumento2"
        '
        'TotaleImponibile2
        '
        resources.ApplyResources(Me.TotaleImponibile2, "TotaleImponibile2")
        Me.TotaleImponibile2.Name = "TotaleImponibile2"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Line3
        '
        resources.ApplyResources(Me.Line3, "Line3")
        Me.Line3.LineColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.Line3.LineStyle = DataDynamics.ActiveReports.LineStyle.Dash
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.X1 = 3.175591!
        Me.Line3.X2 = 7.365924!
        Me.Line3.Y1 = 0.1330709!
        Me.Line3.Y2 = 0.1330001!
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'TotaleIva
        '
        Me.TotaleIva.DataField = "TotaleIva"
        resources.ApplyResources(Me.TotaleIva, "TotaleIva")
        Me.TotaleIva.Name = "TotaleIva"
        '
        'CodiceDocumento
        '
        Me.CodiceDocumento.DataField = "CodiceDocumento"
        resources.ApplyResources(Me.CodiceDocumento, "CodiceDocumento")
        Me.CodiceDocumento.Name = "CodiceDocumento"
        '
        'TipoDocumento
        '
        Me.TipoDocumento.DataField = "TipoDocumento"
        resources.ApplyResources(Me.TipoDocumento, "TipoDocumento")
        Me.TipoDocumento.Name = "TipoDocumento"
        '
        'NumeroDocumento
        '
        Me.NumeroDocumento.DataField = "NumeroDocumento"
        resources.ApplyResources(Me.NumeroDocumento, "NumeroDocumento")
        Me.NumeroDocumento.Name = "NumeroDocumento"
        '
        'DataDocumento
        '
        Me.DataDocumento.DataField = "DataDocumento"
        resources.ApplyResources(Me.DataDocumento, "DataDocumento")
        Me.DataDocumento.Name = "DataDocumento"
        '
        'SerieDocumento
        '
        Me.SerieDocumento.DataField = "SerieDocumento"
        resources.ApplyResources(Me.SerieDocumento, "SerieDocumento")
        Me.SerieDocumento.Name = "SerieDocumento"
        '
        'RagioneSociale
        '
        Me.RagioneSociale.DataField = "RagioneSociale"
        resources.ApplyResources(Me.RagioneSociale, "RagioneSociale")
        Me.RagioneSociale.Name = "RagioneSociale"
        '
        'TotaleIva2
        '
        resources.ApplyResources(Me.TotaleIva2, "TotaleIva2")
        Me.TotaleIva2.Name = "TotaleIva2"
        '
        'PageHeader1
        '
        Me.PageHeader1.Height = 0.3782643!
        Me.PageHeader1.Name = "PageHeader1"
        Me.PageHeader1.Visible = False
        '
        'Detail1
        '
        Me.Detail1.ColumnSpacing = 0.0!
        Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.TotaleDocumento, Me.TotaleDaVisualizzareInCercaDocumenti, Me.Documento, Me.Line1, Me.TotaleImponibile, Me.TotaleIva, Me.CodiceDocumento, Me.TipoDocumento, Me.NumeroDocumento, Me.DataDocumento, Me.SerieDocumento, Me.RagioneSociale})
        Me.Detail1.Height = 0.2114173!
        Me.Detail1.Name = "Detail1"
        '
        'PageFooter1
        '
        Me.PageFooter1.Height = 0.3020833!
        Me.PageFooter1.Name = "PageFooter1"
        Me.PageFooter1.Visible = False
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label2, Me.Label6, Me.Label7, Me.Label8, Me.Label3})
        Me.GroupHeader1.Height = 0.1774804!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Line2, Me.TotaleDaVisualizzareInCercaDocumenti2, Me.TotaleDocumento2, Me.TotaleImponibile2, Me.Label1, Me.Line3, Me.TotaleIva2})
        Me.GroupFooter1.Height = 0.4330708!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'SRCommesseDocumenti
        '
        Me.MasterReport = False
        OleDBDataSource1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=F:\SVILUPPO\Sollerix\Progetto\Bin\Deb" & _
    "ug\Azienda1.ftt;Jet OLEDB:Database Password=<DB_PASSWORD>"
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
        Me.PrintWidth = 7.46875!
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" & _
                    "l; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
      Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
      Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" & _
                    "lic", "Heading2", "Normal"))
      Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
      CType(Me.TotaleDocumento, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.TotaleDaVisualizzareInCercaDocumenti, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.Documento, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.TotaleImponibile, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.TotaleDaVisualizzareInCercaDocumenti2, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.TotaleDocumento2, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.TotaleImponibile2, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.TotaleIva, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.CodiceDocumento, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.TipoDocumento, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.NumeroDocumento, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.DataDocumento, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.SerieDocumento, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.RagioneSociale, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.TotaleIva2, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
  End Sub
  Private WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
  Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
  Private WithEvents Line2 As DataDynamics.ActiveReports.Line
  Private WithEvents TotaleDocumento As DataDynamics.ActiveReports.TextBox
  Private WithEvents TotaleDaVisualizzareInCercaDocumenti As DataDynamics.ActiveReports.TextBox
  Private WithEvents Documento As DataDynamics.ActiveReports.TextBox
  Private WithEvents Line1 As DataDynamics.ActiveReports.Line
  Private WithEvents TotaleImponibile As DataDynamics.ActiveReports.TextBox
  Private WithEvents Label2 As DataDynamics.ActiveReports.Label
  Private WithEvents Label6 As DataDynamics.ActiveReports.Label
  Private WithEvents Label7 As DataDynamics.ActiveReports.Label
  Private WithEvents Label8 As DataDynamics.ActiveReports.Label
  Private WithEvents TotaleDaVisualizzareInCercaDocumenti2 As DataDynamics.ActiveReports.TextBox
  Private WithEvents TotaleDocumento2 As DataDynamics.ActiveReports.TextBox
  Private WithEvents TotaleImponibile2 As DataDynamics.ActiveReports.TextBox
  Private WithEvents Label1 As DataDynamics.ActiveReports.Label
  Private WithEvents Line3 As DataDynamics.ActiveReports.Line
  Private WithEvents TotaleIva As DataDynamics.ActiveReports.TextBox
  Private WithEvents Label3 As DataDynamics.ActiveReports.Label
  Private WithEvents CodiceDocumento As DataDynamics.ActiveReports.TextBox
  Private WithEvents TipoDocumento As DataDynamics.ActiveReports.TextBox
  Private WithEvents NumeroDocumento As DataDynamics.ActiveReports.TextBox
  Private WithEvents DataDocumento As DataDynamics.ActiveReports.TextBox
  Private WithEvents SerieDocumento As DataDynamics.ActiveReports.TextBox
  Private WithEvents RagioneSociale As DataDynamics.ActiveReports.TextBox
  Private WithEvents TotaleIva2 As DataDynamics.ActiveReports.TextBox
End Class
