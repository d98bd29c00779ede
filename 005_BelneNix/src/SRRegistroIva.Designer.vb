<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SRRegistroIva
    Inherits DataDynamics.ActiveReports.ActiveReport

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then

        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SRRegistroIva))
        Dim OleDBDataSource1 As DataDynamics.ActiveReports.DataSources.OleDBDataSource = New DataDynamics.ActiveReports.DataSources.OleDBDataSource
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.Label6 = New DataDynamics.ActiveReports.Label
        Me.Label7 = New DataDynamics.ActiveReports.Label
        Me.Label8 = New DataDynamics.ActiveReports.Label
        Me.Colonna1 = New DataDynamics.ActiveReports.TextBox
        Me.Colonna2 = New DataDynamics.ActiveReports.TextBox
        Me.Colonna3 = New DataDynamics.ActiveReports.TextBox
        Me.Colonna4 = New DataDynamics.ActiveReports.TextBox
        Me.LineaDivisoria = New DataDynamics.ActiveReports.Line
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.Esigibilita = New DataDynamics.ActiveReports.TextBox
        Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader
        Me.Detail1 = New DataDynamics.ActiveReports.Detail
        Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Colonna1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Colonna2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Colonna3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Colonna4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Esigibilita, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'Colonna1
        '
        Me.Colonna1.DataField = "Descrizione1"
        resources.ApplyResources(Me.Colonna1, "Colonna1")
        Me.Colonna1.Name = "Colonna1"
        '
        'Colonna2
        '
        Me.Colonna2.DataField = "Descrizione2"
        resources.ApplyResources(Me.Colonna2, "Colonna2")
        Me.Colonna2.Name = "Colonna2"
        '
        'Colonna3
        '
        Me.Colonna3.DataField = "Descrizione3"
        resources.ApplyResources(Me.Colonna3, "Colonna3")
        Me.Colonna3.Name = "Colonna3"
        '
        'Colonna4
        '
        Me.Colonna4.DataField = "Descrizione4"
        resources.ApplyResources(Me.Colonna4, "Colonna4")
        Me.Colonna4.Name = "Colonna4"
        '
        'LineaDivisoria
        '
        resources.ApplyResources(Me.LineaDivisoria, "LineaDivisoria")
        Me.LineaDivisoria.LineColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.LineaDivisoria.LineStyle = DataDynamics.ActiveReports.LineStyle.Dash
        Me.LineaDivisoria.LineWeight = 1.0!
        Me.LineaDivisoria.Name = "LineaDivisoria"
        Me.LineaDivisoria.X1 = 0.08307087!
        Me.LineaDivisoria.X2 = 7.362996!
        Me.LineaDivisoria.Y1 = 0.01023622!
        Me.LineaDivisoria.Y2 = 0.01023622!
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Esigibilita
        '
        Me.Esigibilita.DataField = "Descrizione5"
        resources.ApplyResources(Me.Esigibilita, "Esigibilita")
        Me.Esigibilita.Name = "Esigibilita"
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
        Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Colonna1, Me.Colonna2, Me.Colonna3, Me.Colonna4, Me.LineaDivisoria, Me.Esigibilita})
        Me.Detail1.Height = 0.1974862!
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
        Me.GroupHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label2, Me.Label6, Me.Label7, Me.Label8, Me.Label1})
        Me.GroupHeader1.Height = 0.1875!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0.09973755!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'SRRegistroIva
        '
        Me.MasterReport = False
        OleDBDataSource1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=F:\SVILUPPO\Sollerix 2012\Progetto\B" & _
            "in\Debug\Azienda1.ftt;Jet OLEDB:Database Password=<DATABASE_PASSWORD>"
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
        Me.PrintWidth = 7.480315!
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-" & _
                    "weight: normal; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-sty" & _
                    "le: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Colonna1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Colonna2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Colonna3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Colonna4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Esigibilita, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents Label2 As DataDynamics.ActiveReports.Label
    Private WithEvents Label6 As DataDynamics.ActiveReports.Label
    Private WithEvents Label7 As DataDynamics.ActiveReports.Label
    Private WithEvents Label8 As DataDynamics.ActiveReports.Label
    Private WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents Colonna1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Colonna2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Colonna3 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Colonna4 As DataDynamics.ActiveReports.TextBox
    Private WithEvents LineaDivisoria As DataDynamics.ActiveReports.Line
    Private WithEvents Esigibilita As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label1 As DataDynamics.ActiveReports.Label
End Class
