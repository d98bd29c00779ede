<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SRProvvigioniAgenti
    Inherits DataDynamics.ActiveReports.ActiveReport

    Public Sub New()
        Me.InitializeComponent()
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SRProvvigioniAgenti))
        Dim OleDBDataSource1 As DataDynamics.ActiveReports.DataSources.OleDBDataSource = New DataDynamics.ActiveReports.DataSources.OleDBDataSource()
        Me.Descrizione = New DataDynamics.ActiveReports.TextBox()
        Me.Label3 = New DataDynamics.ActiveReports.Label()
        Me.Codice = New DataDynamics.ActiveReports.TextBox()
        Me.Line1 = New DataDynamics.ActiveReports.Line()
        Me.CrossSectionBox1 = New DataDynamics.ActiveReports.CrossSectionBox()
        Me.Label1 = New DataDynamics.ActiveReports.Label()
        Me.Label2 = New DataDynamics.ActiveReports.Label()
        Me.Label4 = New DataDynamics.ActiveReports.Label()
        Me.Label7 = New DataDynamics.ActiveReports.Label()
        Me.Label8 = New DataDynamics.ActiveReports.Label()
        Me.Qta = New DataDynamics.ActiveReports.TextBox()
        Me.PrezzoUnitario = New DataDynamics.ActiveReports.TextBox()
        Me.PrezzoTotale = New DataDynamics.ActiveReports.TextBox()
        Me.Label9 = New DataDynamics.ActiveReports.Label()
        Me.PercentualeProvvigioneAgente = New DataDynamics.ActiveReports.TextBox()
        Me.ProvvigioneAgente = New DataDynamics.ActiveReports.TextBox()
        Me.Label10 = New DataDynamics.ActiveReports.Label()
        Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader()
        Me.Detail1 = New DataDynamics.ActiveReports.Detail()
        Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter()
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader()
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter()
        Me.IndiceDocumento = New DataDynamics.ActiveReports.Parameter()
        CType(Me.Descrizione, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Codice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Qta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrezzoUnitario, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrezzoTotale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PercentualeProvvigioneAgente, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProvvigioneAgente, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Descrizione
        '
        Me.Descrizione.CanGrow = False
        Me.Descrizione.DataField = "Descrizione"
        resources.ApplyResources(Me.Descrizione, "Descrizione")
        Me.Descrizione.Name = "Descrizione"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Codice
        '
        Me.Codice.DataField = "Codice"
        resources.ApplyResources(Me.Codice, "Codice")
        Me.Codice.Name = "Codice"
        '
        'Line1
        '
        resources.ApplyResources(Me.Line1, "Line1")
        Me.Line1.LineColor = System.Drawing.Color.LightGray
        Me.Line1.LineStyle = DataDynamics.ActiveReports.LineStyle.Dash
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.X1 = 0.2700787!
        Me.Line1.X2 = 7.284253!
        Me.Line1.Y1 = 0.01102362!
        Me.Line1.Y2 = 0.01181102!
        '
        'CrossSectionBox1
        '
        Me.CrossSectionBox1.Bottom = 0.01102362!
        resources.ApplyResources(Me.CrossSectionBox1, "CrossSectionBox1")
        Me.CrossSectionBox1.LineColor = System.Drawing.Color.LightGray
        Me.CrossSectionBox1.LineWeight = 0.5!
        Me.CrossSectionBox1.Name = "CrossSectionBox1"
        Me.CrossSectionBox1.Radius = 5
        Me.CrossSectionBox1.Right = 7.343308!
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
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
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
        'Qta
        '
        Me.Qta.DataField = "Qta"
        resources.ApplyResources(Me.Qta, "Qta")
        Me.Qta.Name = "Qta"
        '
        'PrezzoUnitario
        '
        Me.PrezzoUnitario.DataField = "PrezzoUnitario"
        resources.ApplyResources(Me.PrezzoUnitario, "PrezzoUnitario")
        Me.PrezzoUnitario.Name = "PrezzoUnitario"
        '
        'PrezzoTotale
        '
        Me.PrezzoTotale.DataField = "Totale"
        resources.ApplyResources(Me.PrezzoTotale, "PrezzoTotale")
        Me.PrezzoTotale.Name = "PrezzoTotale"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'PercentualeProvvigioneAgente
        '
        Me.PercentualeProvvigioneAgente.DataField = "PercentualeProvvigioneAgente"
        resources.ApplyResources(Me.PercentualeProvvigioneAgente, "PercentualeProvvigioneAgente")
        Me.PercentualeProvvigioneAgente.Name = "PercentualeProvvigioneAgente"
        '
        'ProvvigioneAgente
        '
        Me.ProvvigioneAgente.DataField = "ProvvigioneAgente"
        resources.ApplyResources(Me.ProvvigioneAgente, "ProvvigioneAgente")
        Me.ProvvigioneAgente.Name = "ProvvigioneAgente"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'PageHeader1
        '
        Me.PageHeader1.Height = 0.1595143!
        Me.PageHeader1.Name = "PageHeader1"
        Me.PageHeader1.Visible = False
        '
        'Detail1
        '
        Me.Detail1.ColumnSpacing = 0!
        Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Descrizione, Me.Codice, Me.Line1, Me.Qta, Me.PrezzoUnitario, Me.PrezzoTotale, Me.PercentualeProvvigioneAgente, Me.ProvvigioneAgente})
        Me.Detail1.Height = 0.2145833!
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
        Me.GroupHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label3, Me.CrossSectionBox1, Me.Label1, Me.Label2, Me.Label4, Me.Label7, Me.Label8, Me.Label9, Me.Label10})
        Me.GroupHeader1.Height = 0.1878972!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0.1726541!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'IndiceDocumento
        '
        Me.IndiceDocumento.DefaultValue = ""
        Me.IndiceDocumento.Key = "IndiceDocumento"
        Me.IndiceDocumento.Prompt = Nothing
        Me.IndiceDocumento.PromptUser = True
        Me.IndiceDocumento.QueryCreated = False
        Me.IndiceDocumento.Tag = Nothing
        Me.IndiceDocumento.Type = DataDynamics.ActiveReports.Parameter.DataType.[String]
        '
        'SRProvvigioniAgenti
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
        Me.Parameters.AddRange(New DataDynamics.ActiveReports.Parameter() {Me.IndiceDocumento})
        Me.PrintWidth = 7.480315!
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norm" & _
            "al; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: itali" & _
            "c", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Descrizione, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Codice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Qta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrezzoUnitario, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrezzoTotale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PercentualeProvvigioneAgente, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProvvigioneAgente, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents Descrizione As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label3 As DataDynamics.ActiveReports.Label
    Private WithEvents Codice As DataDynamics.ActiveReports.TextBox
    Private WithEvents Line1 As DataDynamics.ActiveReports.Line
    Private WithEvents Qta As DataDynamics.ActiveReports.TextBox
    Private WithEvents PrezzoUnitario As DataDynamics.ActiveReports.TextBox
    Private WithEvents CrossSectionBox1 As DataDynamics.ActiveReports.CrossSectionBox
    Private WithEvents Label1 As DataDynamics.ActiveReports.Label
    Private WithEvents Label2 As DataDynamics.ActiveReports.Label
    Private WithEvents Label4 As DataDynamics.ActiveReports.Label
    Private WithEvents Label7 As DataDynamics.ActiveReports.Label
    Private WithEvents Label8 As DataDynamics.ActiveReports.Label
    Private WithEvents PrezzoTotale As DataDynamics.ActiveReports.TextBox
    Private WithEvents PercentualeProvvigioneAgente As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label9 As DataDynamics.ActiveReports.Label
    Private WithEvents ProvvigioneAgente As DataDynamics.ActiveReports.TextBox
    Public WithEvents IndiceDocumento As DataDynamics.ActiveReports.Parameter
    Private WithEvents Label10 As DataDynamics.ActiveReports.Label
End Class
