<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SRDiarioPresenze
  Inherits DataDynamics.ActiveReports.ActiveReport

  'ActiveReports Designer richiede il metodo Dispose.
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing Then
    End If
    MyBase.Dispose(disposing)
  End Sub

  Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader

  Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail

  Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter

  Private WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader

  Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter

  Public WithEvents IndiceDipendente As DataDynamics.ActiveReports.Parameter

  'Annotazioni fondamentali per Designer di ActiveReports.
  'Possono essere modificate utilizzando Designer di ActiveReports.
  'Non modificarli nell'editor del codice.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SRDiarioPresenze))
    Dim OleDBDataSource1 As DataDynamics.ActiveReports.DataSources.OleDBDataSource = New DataDynamics.ActiveReports.DataSources.OleDBDataSource
    Me.Tipologia = New DataDynamics.ActiveReports.TextBox
    Me.G01 = New DataDynamics.ActiveReports.TextBox
    Me.G02 = New DataDynamics.ActiveReports.TextBox
    Me.G03 = New DataDynamics.ActiveReports.TextBox
    Me.G04 = New DataDynamics.ActiveReports.TextBox
    Me.G05 = New DataDynamics.ActiveReports.TextBox
    Me.G06 = New DataDynamics.ActiveReports.TextBox
    Me.G07 = New DataDynamics.ActiveReports.TextBox
    Me.G08 = New DataDynamics.ActiveReports.TextBox
    Me.G09 = New DataDynamics.ActiveReports.TextBox
    Me.G10 = New DataDynamics.ActiveReports.TextBox
    Me.G11 = New DataDynamics.ActiveReports.TextBox
    Me.G12 = New DataDynamics.ActiveReports.TextBox
    Me.G13 = New DataDynamics.ActiveReports.TextBox
    Me.G14 = New DataDynamics.ActiveReports.TextBox
    Me.G15 = New DataDynamics.ActiveReports.TextBox
    Me.G16 = New DataDynamics.ActiveReports.TextBox
    Me.G17 = New DataDynamics.ActiveReports.TextBox
    Me.G18 = New DataDynamics.ActiveReports.TextBox
    Me.G19 = New DataDynamics.ActiveReports.TextBox
    Me.G20 = New DataDynamics.ActiveReports.TextBox
    Me.G21 = New DataDynamics.ActiveReports.TextBox
    Me.G22 = New DataDynamics.ActiveReports.TextBox
    Me.G23 = New DataDynamics.ActiveReports.TextBox
    Me.G24 = New DataDynamics.ActiveReports.TextBox
    Me.G25 = New DataDynamics.ActiveReports.TextBox
    Me.G26 = New DataDynamics.ActiveReports.TextBox
    Me.G27 = New DataDynamics.ActiveReports.TextBox
    Me.G28 = New DataDynamics.ActiveReports.TextBox
    Me.G29 = New DataDynamics.ActiveReports.TextBox
    Me.G30 = New DataDynamics.ActiveReports.TextBox
    Me.Totale = New DataDynamics.ActiveReports.TextBox
    Me.G31 = New DataDynamics.ActiveReports.TextBox
    Me.Label1 = New DataDynamics.ActiveReports.Label
    Me.Label2 = New DataDynamics.ActiveReports.Label
    Me.Label3 = New DataDynamics.ActiveReports.Label
    Me.Label4 = New DataDynamics.ActiveReports.Label
    Me.Label5 = New DataDynamics.ActiveReports.Label
    Me.Label6 = New DataDynamics.ActiveReports.Label
    Me.Label7 = New DataDynamics.ActiveReports.Label
    Me.Label8 = New DataDynamics.ActiveReports.Label
    Me.Label9 = New DataDynamics.ActiveReports.Label
    Me.Label10 = New DataDynamics.ActiveReports.Label
    Me.Label11 = New DataDynamics.ActiveReports.Label
    Me.Label12 = New DataDynamics.ActiveReports.Label
    Me.Label13 = New DataDynamics.ActiveReports.Label
    Me.Label14 = New DataDynamics.ActiveReports.Label
    Me.Label15 = New DataDynamics.ActiveReports.Label
    Me.Label16 = New DataDynamics.ActiveReports.Label
    Me.Label17 = New DataDynamics.ActiveReports.Label
    Me.Label18 = New DataDynamics.ActiveReports.Label
    Me.Label19 = New DataDynamics.ActiveReports.Label
    Me.Label20 = New DataDynamics.ActiveReports.Label
    Me.Label21 = New DataDynamics.ActiveReports.Label
    Me.Label22 = New DataDynamics.ActiveReports.Label
    Me.Label23 = New DataDynamics.ActiveReports.Label
    Me.Label24 = New DataDynamics.ActiveReports.Label
    Me.Label25 = New DataDynamics.ActiveReports.Label
    Me.Label26 = New DataDynamics.ActiveReports.Label
    Me.Label27 = New DataDynamics.ActiveReports.Label
    Me.Label28 = New DataDynamics.ActiveReports.Label
    Me.Label29 = New DataDynamics.ActiveReports.Label
    Me.Label30 = New DataDynamics.ActiveReports.Label
    Me.Label31 = New DataDynamics.ActiveReports.Label
    Me.Label32 = New DataDynamics.ActiveReports.Label
    Me.Label33 = New DataDynamics.ActiveReports.Label
    Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader
    Me.Detail1 = New DataDynamics.ActiveReports.Detail
    Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter
    Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
    Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
    Me.IndiceDipendente = New DataDynamics.ActiveReports.Parameter
    Me.Line1 = New DataDynamics.ActiveReports.Line
    Me.Line2 = New DataDynamics.ActiveReports.Line
    CType(Me.Tipologia, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.G01, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.G02, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.G03, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.G04, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.G05, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.G06, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.G07, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.G08, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.G09, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.G10, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.G11, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.G12, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.G13, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.G14, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.G15, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.G16, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.G17, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.G18, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.G19, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.G20, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.G21, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.G22, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.G23, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.G24, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.G25, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.G26, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.G27, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.G28, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.G29, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.G30, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Totale, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.G31, System.ComponentModel.ISupportInitialize).BeginInit()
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
    CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label18, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label19, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label20, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label21, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label22, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label23, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label24, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label25, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label26, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label27, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label28, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label29, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label30, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label31, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label32, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label33, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
    '
    'Tipologia
    '
    resources.ApplyResources(Me.Tipologia, "Tipologia")
    Me.Tipologia.Name = "Tipologia"
    '
    'G01
    '
    resources.ApplyResources(Me.G01, "G01")
    Me.G01.Name = "G01"
    Me.G01.Tag = "1"
    '
    'G02
    '
    resources.ApplyResources(Me.G02, "G02")
    Me.G02.Name = "G02"
    Me.G02.Tag = "2"
    '
    'G03
    '
    resources.ApplyResources(Me.G03, "G03")
    Me.G03.Name = "G03"
    Me.G03.Tag = "3"
    '
    'G04
    '
    resources.ApplyResources(Me.G04, "G04")
    Me.G04.Name = "G04"
    Me.G04.Tag = "4"
    '
    'G05
    '
    resources.ApplyResources(Me.G05, "G05")
    Me.G05.Name = "G05"
    '
    'G06
    '
    resources.ApplyResources(Me.G06, "G06")
    Me.G06.Name = "G06"
    '
    'G07
    '
    resources.ApplyResources(Me.G07, "G07")
    Me.G07.Name = "G07"
    '
    'G08
    '
    resources.ApplyResources(Me.G08, "G08")
    Me.G08.Name = "G08"
    '
    'G09
    '
    resources.ApplyResources(Me.G09, "G09")
    Me.G09.Name = "G09"
    '
    'G10
    '
    resources.ApplyResources(Me.G10, "G10")
    Me.G10.Name = "G10"
    '
    'G11
    '
    resources.ApplyResources(Me.G11, "G11")
    Me.G11.Name = "G11"
    '
    'G12
    '
    resources.ApplyResources(Me.G12, "G12")
    Me.G12.Name = "G12"
    '
    'G13
    '
    resources.ApplyResources(Me.G13, "G13")
    Me.G13.Name = "G13"
    '
    'G14
    '
    resources.ApplyResources(Me.G14, "G14")
    Me.G14.Name = "G14"
    '
    'G15
    '
    resources.ApplyResources(Me.G15, "G15")
    Me.G15.Name = "G15"
    '
    'G16
    '
    resources.ApplyResources(Me.G16, "G16")
    Me.G16.Name = "G16"
    '
    'G17
    '
    resources.ApplyResources(Me.G17, "G17")
    Me.G17.Name = "G17"
    '
    'G18
    '
    resources.ApplyResources(Me.G18, "G18")
    Me.G18.Name = "G18"
    '
    'G19
    '
    resources.ApplyResources(Me.G19, "G19")
    Me.G19.Name = "G19"
    '
    'G20
    '
    resources.ApplyResources(Me.G20, "G20")
    Me.G20.Name = "G20"
    '
    'G21
    '
    resources.ApplyResources(Me.G21, "G21")
    Me.G21.Name = "G21"
    '
    'G22
    '
    resources.ApplyResources(Me.G22, "G22")
    Me.G22.Name = "G22"
    '
    'G23
    '
    resources.ApplyResources(Me.G23, "G23")
    Me.G23.Name = "G23"
    '
    'G24
    '
    resources.ApplyResources(Me.G24, "G24")
    Me.G24.Name = "G24"
    '
    'G25
    '
    resources.ApplyResources(Me.G25, "G25")
    Me.G25.Name = "G25"
    '
    'G26
    '
    resources.ApplyResources(Me.G26, "G26")
    Me.G26.Name = "G26"
    '
    'G27
    '
    resources.ApplyResources(Me.G27, "G27")
    Me.G27.Name = "G27"
    '
    'G28
    '
    resources.ApplyResources(Me.G28, "G28")
    Me.G28.Name = "G28"
    '
    'G29
    '
    resources.ApplyResources(Me.G29, "G29")
    Me.G29.Name = "G29"
    '
    'G30
    '
    resources.ApplyResources(Me.G30, "G30")
    Me.G30.Name = "G30"
    '
    'Totale
    '
    resources.ApplyResources(Me.Totale, "Totale")
    Me.Totale.Name = "Totale"
    '
    'G31
    '
    resources.ApplyResources(Me.G31, "G31")
    Me.G31.Name = "G31"
    '
    'Label1
    '
    resources.ApplyResources(Me.Label1, "Label1")
    Me.Label1.Name = "Label1"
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
    'Label9
    '
    resources.ApplyResources(Me.Label9, "Label9")
    Me.Label9.Name = "Label9"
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
    'Label12
    '
    resources.ApplyResources(Me.Label12, "Label12")
    Me.Label12.Name = "Label12"
    '
    'Label13
    '
    resources.ApplyResources(Me.Label13, "Label13")
    Me.Label13.Name = "Label13"
    '
    'Label14
    '
    resources.ApplyResources(Me.Label14, "Label14")
    Me.Label14.Name = "Label14"
    '
    'Label15
    '
    resources.ApplyResources(Me.Label15, "Label15")
    Me.Label15.Name = "Label15"
    '
    'Label16
    '
    resources.ApplyResources(Me.Label16, "Label16")
    Me.Label16.Name = "Label16"
    '
    'Label17
    '
    resources.ApplyResources(Me.Label17, "Label17")
    Me.Label17.Name = "Label17"
    '
    'Label18
    '
    resources.ApplyResources(Me.Label18, "Label18")
    Me.Label18.Name = "Label18"
    '
    'Label19
    '
    resources.ApplyResources(Me.Label19, "Label19")
    Me.Label19.Name = "Label19"
    '
    'Label20
    '
    resources.ApplyResources(Me.Label20, "Label20")
    Me.Label20.Name = "Label20"
    '
    'Label21
    '
    resources.ApplyResources(Me.Label21, "Label21")
    Me.Label21.Name = "Label21"
    '
    'Label22
    '
    resources.ApplyResources(Me.Label22, "Label22")
    Me.Label22.Name = "Label22"
    '
    'Label23
    '
    resources.ApplyResources(Me.Label23, "Label23")
    Me.Label23.Name = "Label23"
    '
    'Label24
    '
    resources.ApplyResources(Me.Label24, "Label24")
    Me.Label24.Name = "Label24"
    '
    'Label25
    '
    resources.ApplyResources(Me.Label25, "Label25")
    Me.Label25.Name = "Label25"
    '
    'Label26
    '
    resources.ApplyResources(Me.Label26, "Label26")
    Me.Label26.Name = "Label26"
    '
    'Label27
    '
    resources.ApplyResources(Me.Label27, "Label27")
    Me.Label27.Name = "Label27"
    '
    'Label28
    '
    resources.ApplyResources(Me.Label28, "Label28")
    Me.Label28.Name = "Label28"
    '
    'Label29
    '
    resources.ApplyResources(Me.Label29, "Label29")
    Me.Label29.Name = "Label29"
    '
    'Label30
    '
    resources.ApplyResources(Me.Label30, "Label30")
    Me.Label30.Name = "Label30"
    '
    'Label31
    '
    resources.ApplyResources(Me.Label31, "Label31")
    Me.Label31.Name = "Label31"
    '
    'Label32
    '
    resources.ApplyResources(Me.Label32, "Label32")
    Me.Label32.Name = "Label32"
    '
    'Label33
    '
    resources.ApplyResources(Me.Label33, "Label33")
    Me.Label33.Name = "Label33"
    '
    'PageHeader1
    '
    Me.PageHeader1.Height = 0.1595143!
    Me.PageHeader1.Name = "PageHeader1"
    Me.PageHeader1.Visible = False
    '
    'Detail1
    '
    Me.Detail1.ColumnSpacing = 0.0!
    Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Tipologia, Me.G01, Me.G02, Me.G03, Me.G04, Me.G05, Me.G06, Me.G07, Me.G08, Me.G09, Me.G10, Me.G11, Me.G12, Me.G13, Me.G14, Me.G15, Me.G16, Me.G17, Me.G18, Me.G19, Me.G20, Me.G21, Me.G22, Me.G23, Me.G24, Me.G25, Me.G26, Me.G27, Me.G28, Me.G29, Me.G30, Me.Totale, Me.G31, Me.Line1})
    Me.Detail1.Height = 0.1833333!
    Me.Detail1.KeepTogether = True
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
    Me.GroupHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label1, Me.Label2, Me.Label3, Me.Label4, Me.Label5, Me.Label6, Me.Label7, Me.Label8, Me.Label9, Me.Label10, Me.Label11, Me.Label12, Me.Label13, Me.Label14, Me.Label15, Me.Label16, Me.Label17, Me.Label18, Me.Label19, Me.Label20, Me.Label21, Me.Label22, Me.Label23, Me.Label24, Me.Label25, Me.Label26, Me.Label27, Me.Label28, Me.Label29, Me.Label30, Me.Label31, Me.Label32, Me.Label33, Me.Line2})
    Me.GroupHeader1.Height = 0.1771982!
    Me.GroupHeader1.Name = "GroupHeader1"
    '
    'GroupFooter1
    '
    Me.GroupFooter1.Height = 0.2664041!
    Me.GroupFooter1.Name = "GroupFooter1"
    Me.GroupFooter1.Visible = False
    '
    'IndiceDipendente
    '
    Me.IndiceDipendente.DefaultValue = ""
    Me.IndiceDipendente.Key = "IndiceDipendente"
    Me.IndiceDipendente.Prompt = Nothing
    Me.IndiceDipendente.PromptUser = True
    Me.IndiceDipendente.QueryCreated = False
    Me.IndiceDipendente.Tag = Nothing
    Me.IndiceDipendente.Type = DataDynamics.ActiveReports.Parameter.DataType.String
    '
    'Line1
    '
    resources.ApplyResources(Me.Line1, "Line1")
    Me.Line1.LineColor = System.Drawing.Color.LightGray
    Me.Line1.LineStyle = DataDynamics.ActiveReports.LineStyle.Dot
    Me.Line1.LineWeight = 0.5!
    Me.Line1.Name = "Line1"
    Me.Line1.X1 = 0.08188977!
    Me.Line1.X2 = 7.34375!
    Me.Line1.Y1 = 0.1645669!
    Me.Line1.Y2 = 0.1646818!
    '
    'Line2
    '
    resources.ApplyResources(Me.Line2, "Line2")
    Me.Line2.LineColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
    Me.Line2.LineStyle = DataDynamics.ActiveReports.LineStyle.Dot
    Me.Line2.LineWeight = 0.5!
    Me.Line2.Name = "Line2"
    Me.Line2.X1 = 0.08188977!
    Me.Line2.X2 = 7.338977!
    Me.Line2.Y1 = 0.1637795!
    Me.Line2.Y2 = 0.1637795!
    '
    'SRDiarioPresenze
    '
    Me.MasterReport = False
    OleDBDataSource1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=F:\SVILUPPO\Sollerix 2012\Progetto\B" & _
        "in\Debug\Azienda1.ftt;Jet OLEDB:Database Password=<password>"
    OleDBDataSource1.SQL = "Select * FROM TabellaScadenzeDocumenti"
    Me.DataSource = OleDBDataSource1
    Me.PageSettings.DefaultPaperSize = False
    Me.PageSettings.Margins.Bottom = 0.3937007!
    Me.PageSettings.Margins.Left = 0.3937007!
    Me.PageSettings.Margins.Right = 0.3937007!
    Me.PageSettings.Margins.Top = 0.3937007!
    Me.PageSettings.PaperHeight = 11.69291!
    Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
    Me.PageSettings.PaperWidth = 8.267716!
    Me.Parameters.AddRange(New DataDynamics.ActiveReports.Parameter() {Me.IndiceDipendente})
    Me.PrintWidth = 7.480315!
    Me.ScriptLanguage = "VB.NET"
    Me.Sections.Add(Me.PageHeader1)
    Me.Sections.Add(Me.GroupHeader1)
    Me.Sections.Add(Me.Detail1)
    Me.Sections.Add(Me.GroupFooter1)
    Me.Sections.Add(Me.PageFooter1)
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: norm" & _
                "al; text-decoration: none; font-weight: normal; font-size: 10pt; color: Black; d" & _
                "do-char-set: 204", "Normal"))
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bol" & _
                "d; font-style: italic", "Heading2", "Normal"))
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
    CType(Me.Tipologia, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.G01, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.G02, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.G03, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.G04, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.G05, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.G06, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.G07, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.G08, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.G09, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.G10, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.G11, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.G12, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.G13, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.G14, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.G15, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.G16, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.G17, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.G18, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.G19, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.G20, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.G21, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.G22, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.G23, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.G24, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.G25, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.G26, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.G27, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.G28, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.G29, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.G30, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Totale, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.G31, System.ComponentModel.ISupportInitialize).EndInit()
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
    CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label16, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label18, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label19, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label20, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label21, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label22, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label23, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label24, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label25, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label26, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label27, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label28, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label29, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label30, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label31, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label32, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label33, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

  End Sub

  Private WithEvents Tipologia As DataDynamics.ActiveReports.TextBox

  Private WithEvents G01 As DataDynamics.ActiveReports.TextBox

  Private WithEvents G02 As DataDynamics.ActiveReports.TextBox

  Private WithEvents G03 As DataDynamics.ActiveReports.TextBox

  Private WithEvents G04 As DataDynamics.ActiveReports.TextBox

  Private WithEvents G05 As DataDynamics.ActiveReports.TextBox

  Private WithEvents G06 As DataDynamics.ActiveReports.TextBox

  Private WithEvents G07 As DataDynamics.ActiveReports.TextBox

  Private WithEvents G08 As DataDynamics.ActiveReports.TextBox

  Private WithEvents G09 As DataDynamics.ActiveReports.TextBox

  Private WithEvents G10 As DataDynamics.ActiveReports.TextBox

  Private WithEvents G11 As DataDynamics.ActiveReports.TextBox

  Private WithEvents G12 As DataDynamics.ActiveReports.TextBox

  Private WithEvents G13 As DataDynamics.ActiveReports.TextBox

  Private WithEvents G14 As DataDynamics.ActiveReports.TextBox

  Private WithEvents G15 As DataDynamics.ActiveReports.TextBox

  Private WithEvents G16 As DataDynamics.ActiveReports.TextBox

  Private WithEvents G17 As DataDynamics.ActiveReports.TextBox

  Private WithEvents G18 As DataDynamics.ActiveReports.TextBox

  Private WithEvents G19 As DataDynamics.ActiveReports.TextBox

  Private WithEvents G20 As DataDynamics.ActiveReports.TextBox

  Private WithEvents G21 As DataDynamics.ActiveReports.TextBox

  Private WithEvents G22 As DataDynamics.ActiveReports.TextBox

  Private WithEvents G23 As DataDynamics.ActiveReports.TextBox

  Private WithEvents G24 As DataDynamics.ActiveReports.TextBox

  Private WithEvents G25 As DataDynamics.ActiveReports.TextBox

  Private WithEvents G26 As DataDynamics.ActiveReports.TextBox

  Private WithEvents G27 As DataDynamics.ActiveReports.TextBox

  Private WithEvents G28 As DataDynamics.ActiveReports.TextBox

  Private WithEvents G29 As DataDynamics.ActiveReports.TextBox

  Private WithEvents G30 As DataDynamics.ActiveReports.TextBox

  Private WithEvents Totale As DataDynamics.ActiveReports.TextBox

  Private WithEvents G31 As DataDynamics.ActiveReports.TextBox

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

  Private WithEvents Label11 As DataDynamics.ActiveReports.Label

  Private WithEvents Label12 As DataDynamics.ActiveReports.Label

  Private WithEvents Label13 As DataDynamics.ActiveReports.Label

  Private WithEvents Label14 As DataDynamics.ActiveReports.Label

  Private WithEvents Label15 As DataDynamics.ActiveReports.Label

  Private WithEvents Label16 As DataDynamics.ActiveReports.Label

  Private WithEvents Label17 As DataDynamics.ActiveReports.Label

  Private WithEvents Label18 As DataDynamics.ActiveReports.Label

  Private WithEvents Label19 As DataDynamics.ActiveReports.Label

  Private WithEvents Label20 As DataDynamics.ActiveReports.Label

  Private WithEvents Label21 As DataDynamics.ActiveReports.Label

  Private WithEvents Label22 As DataDynamics.ActiveReports.Label

  Private WithEvents Label23 As DataDynamics.ActiveReports.Label

  Private WithEvents Label24 As DataDynamics.ActiveReports.Label

  Private WithEvents Label25 As DataDynamics.ActiveReports.Label

  Private WithEvents Label26 As DataDynamics.ActiveReports.Label

  Private WithEvents Label27 As DataDynamics.ActiveReports.Label

  Private WithEvents Label28 As DataDynamics.ActiveReports.Label

  Private WithEvents Label29 As DataDynamics.ActiveReports.Label

  Private WithEvents Label30 As DataDynamics.ActiveReports.Label

  Private WithEvents Label31 As DataDynamics.ActiveReports.Label

  Private WithEvents Label32 As DataDynamics.ActiveReports.Label

  Private WithEvents Label33 As DataDynamics.ActiveReports.Label

  Private WithEvents Line1 As DataDynamics.ActiveReports.Line

  Private WithEvents Line2 As DataDynamics.ActiveReports.Line
End Class
