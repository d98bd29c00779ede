Imports DataDynamics.ActiveReports.Document
Imports System

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SRSezioneModelloSemplificato
    Inherits DataDynamics.ActiveReports.ActiveReport
	
	Public Sub New()
		MyBase.New()
		InitializeComponent
	End Sub
	
	Protected Overloads Overrides Sub Dispose( disposing As Boolean)
		If disposing Then
		End If
		MyBase.Dispose(disposing)
	End Sub
	
	Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
	
	Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
	
	Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter
	
	#Region "ActiveReports Designer generated code"
	
	
	''' <summary>
	''' Required method for ActiveReports Designer support
	''' Do not change the method contents inside the source code editor. The Visual Studio editor may not be able to process changes.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SRSezioneModelloSemplificato))
        Dim dataSource1 As DataDynamics.ActiveReports.DataSources.OleDBDataSource = New DataDynamics.ActiveReports.DataSources.OleDBDataSource()
        Me.Descrizione = New DataDynamics.ActiveReports.TextBox()
        Me.PrezzoUnitario = New DataDynamics.ActiveReports.TextBox()
        Me.CodiceIva = New DataDynamics.ActiveReports.TextBox()
        Me.Qta = New DataDynamics.ActiveReports.TextBox()
        Me.Totale = New DataDynamics.ActiveReports.TextBox()
        Me.Line1 = New DataDynamics.ActiveReports.Line()
        Me.Label1 = New DataDynamics.ActiveReports.Label()
        Me.Label2 = New DataDynamics.ActiveReports.Label()
        Me.Label3 = New DataDynamics.ActiveReports.Label()
        Me.Label4 = New DataDynamics.ActiveReports.Label()
        Me.Line2 = New DataDynamics.ActiveReports.Line()
        Me.Line3 = New DataDynamics.ActiveReports.Line()
        Me.DescrizioneRTF = New DataDynamics.ActiveReports.RichTextBox()
        Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader()
        Me.Detail1 = New DataDynamics.ActiveReports.Detail()
        Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter()
        CType(Me.Descrizione, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrezzoUnitario, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CodiceIva, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Qta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Totale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Descrizione
        '
        Me.Descrizione.DataField = "Descrizione"
        resources.ApplyResources(Me.Descrizione, "Descrizione")
        Me.Descrizione.Name = "Descrizione"
        Me.Descrizione.Visible = False
        '
        'PrezzoUnitario
        '
        Me.PrezzoUnitario.DataField = "Descrizione3"
        resources.ApplyResources(Me.PrezzoUnitario, "PrezzoUnitario")
        Me.PrezzoUnitario.Name = "PrezzoUnitario"
        '
        'CodiceIva
        '
        Me.CodiceIva.DataField = "Descrizione4"
        resources.ApplyResources(Me.CodiceIva, "CodiceIva")
        Me.CodiceIva.Name = "CodiceIva"
        '
        'Qta
        '
        Me.Qta.DataField = "Descrizione2"
        resources.ApplyResources(Me.Qta, "Qta")
        Me.Qta.Name = "Qta"
        '
        'Totale
        '
        Me.Totale.DataField = "Descrizione5"
        resources.ApplyResources(Me.Totale, "Totale")
        Me.Totale.Name = "Totale"
        '
        'Line1
        '
        resources.ApplyResources(Me.Line1, "Line1")
        Me.Line1.LineColor = System.Drawing.Color.Gainsboro
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.X1 = 4.874803!
        Me.Line1.X2 = 7.388012!
        Me.Line1.Y1 = 0.4578741!
        Me.Line1.Y2 = 0.457874!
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
        'Line2
        '
        resources.ApplyResources(Me.Line2, "Line2")
        Me.Line2.LineColor = System.Drawing.Color.Gainsboro
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.X1 = 0.05118111!
        Me.Line2.X2 = 7.394708!
        Me.Line2.Y1 = 0.6181103!
        Me.Line2.Y2 = 0.6181103!
        '
        'Line3
        '
        resources.ApplyResources(Me.Line3, "Line3")
        Me.Line3.LineColor = System.Drawing.Color.Gainsboro
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.X1 = 4.874804!
        Me.Line3.X2 = 7.394708!
        Me.Line3.Y1 = 0.2807087!
        Me.Line3.Y2 = 0.2807087!
        '
        'DescrizioneRTF
        '
        Me.DescrizioneRTF.AutoReplaceFields = True
        Me.DescrizioneRTF.DataField = "DescrizioneMEMO"
        Me.DescrizioneRTF.Font = New System.Drawing.Font("Arial", 10.0!)
        resources.ApplyResources(Me.DescrizioneRTF, "DescrizioneRTF")
        Me.DescrizioneRTF.Name = "DescrizioneRTF"
        '
        'PageHeader1
        '
        Me.PageHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Descrizione})
        Me.PageHeader1.Height = 0.2428642!
        Me.PageHeader1.Name = "PageHeader1"
        Me.PageHeader1.Visible = False
        '
        'Detail1
        '
        Me.Detail1.ColumnSpacing = 0.0!
        Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.PrezzoUnitario, Me.CodiceIva, Me.Qta, Me.Totale, Me.Line1, Me.Label1, Me.Label2, Me.Label3, Me.Label4, Me.Line2, Me.Line3, Me.DescrizioneRTF})
        Me.Detail1.Height = 0.1948819!
        Me.Detail1.Name = "Detail1"
        '
        'PageFooter1
        '
        Me.PageFooter1.Height = 0.3020833!
        Me.PageFooter1.Name = "PageFooter1"
        Me.PageFooter1.Visible = False
        '
        'SRSezioneModelloSemplificato
        '
        Me.MasterReport = False
        dataSource1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=F:\SVILUPPO\Sollerix 2012\Progetto\Bin" & _
            "\Debug\Azienda1.ftt;Jet OLEDB:Database Password=<password>"
        dataSource1.SQL = "Select * FROM TabellaScadenzeDocumenti"
        Me.DataSource = dataSource1
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.3937007!
        Me.PageSettings.Margins.Left = 0.3937007!
        Me.PageSettings.Margins.Right = 0.3937007!
        Me.PageSettings.Margins.Top = 0.3937007!
        Me.PageSettings.PaperHeight = 11.69291!
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PageSettings.PaperWidth = 8.267716!
        Me.PrintWidth = 7.468898!
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.PageFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norm" & _
                    "al; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" & _
                    "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Descrizione, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrezzoUnitario, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CodiceIva, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Qta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Totale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
	
	#End Region
	
	Private WithEvents Descrizione As DataDynamics.ActiveReports.TextBox
	Private WithEvents PrezzoUnitario As DataDynamics.ActiveReports.TextBox
	Private WithEvents CodiceIva As DataDynamics.ActiveReports.TextBox
	Private WithEvents Qta As DataDynamics.ActiveReports.TextBox
	Private WithEvents Totale As DataDynamics.ActiveReports.TextBox
	Private WithEvents Line1 As DataDynamics.ActiveReports.Line
	Private WithEvents Label1 As DataDynamics.ActiveReports.Label
	Private WithEvents Label2 As DataDynamics.ActiveReports.Label
	Private WithEvents Label3 As DataDynamics.ActiveReports.Label
	Private WithEvents Label4 As DataDynamics.ActiveReports.Label
	Private WithEvents Line2 As DataDynamics.ActiveReports.Line
	Private WithEvents Line3 As DataDynamics.ActiveReports.Line
	Private WithEvents DescrizioneRTF As DataDynamics.ActiveReports.RichTextBox
End Class
