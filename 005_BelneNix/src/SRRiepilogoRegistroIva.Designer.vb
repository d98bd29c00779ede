<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SRRiepilogoRegistroIva
    Inherits DataDynamics.ActiveReports.ActiveReport

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SRRiepilogoRegistroIva))
        Dim OleDBDataSource1 As DataDynamics.ActiveReports.DataSources.OleDBDataSource = New DataDynamics.ActiveReports.DataSources.OleDBDataSource
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.Label7 = New DataDynamics.ActiveReports.Label
        Me.Label8 = New DataDynamics.ActiveReports.Label
        Me.Codice = New DataDynamics.ActiveReports.TextBox
        Me.Imponibile = New DataDynamics.ActiveReports.TextBox
        Me.Imposta = New DataDynamics.ActiveReports.TextBox
        Me.IndiceDocumento = New DataDynamics.ActiveReports.TextBox
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.Valore = New DataDynamics.ActiveReports.TextBox
        Me.Line1 = New DataDynamics.ActiveReports.Line
        Me.DicituraInStampa = New DataDynamics.ActiveReports.TextBox
        Me.Esigibilita = New DataDynamics.ActiveReports.TextBox
        Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader
        Me.Detail1 = New DataDynamics.ActiveReports.Detail
        Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
        Me.SplitPayment = New DataDynamics.ActiveReports.TextBox
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Codice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Imponibile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Imposta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IndiceDocumento, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Valore, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DicituraInStampa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Esigibilita, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitPayment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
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
        'Codice
        '
        Me.Codice.DataField = "Codice"
        resources.ApplyResources(Me.Codice, "Codice")
        Me.Codice.Name = "Codice"
        '
        'Imponibile
        '
        Me.Imponibile.DataField = "SommaDiImponibile"
        resources.ApplyResources(Me.Imponibile, "Imponibile")
        Me.Imponibile.Name = "Imponibile"
        '
        'Imposta
        '
        Me.Imposta.DataField = "SommaDiImporto"
        resources.ApplyResources(Me.Imposta, "Imposta")
        Me.Imposta.Name = "Imposta"
        '
        'IndiceDocumento
        '
        Me.IndiceDocumento.DataField = "TabellaDocumenti.Indice"
        resources.ApplyResources(Me.IndiceDocumento, "IndiceDocumento")
        Me.IndiceDocumento.Name = "IndiceDocumento"
        Me.IndiceDocumento.Visible = False
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Valore
        '
        Me.Valore.DataField = "PrimoDiValore"
        resources.ApplyResources(Me.Valore, "Valore")
        Me.Valore.Name = "Valore"
        '
        'Line1
        '
        resources.ApplyResources(Me.Line1, "Line1")
        Me.Line1.LineColor = System.Drawing.Color.Silver
        Me.Line1.LineStyle = DataDynamics.ActiveReports.LineStyle.Dash
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.X1 = 0.8232284!
        Me.Line1.X2 = 6.591765!
        Me.Line1.Y1 = 0.1996063!
        Me.Line1.Y2 = 0.1997211!
        '
        'DicituraInStampa
        '
        Me.DicituraInStampa.DataField = "Codice"
        resources.ApplyResources(Me.DicituraInStampa, "DicituraInStampa")
        Me.DicituraInStampa.Name = "DicituraInStampa"
        '
        'Esigibilita
        '
        Me.Esigibilita.DataField = "EsigibilitaIva"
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
        Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Codice, Me.Imponibile, Me.Imposta, Me.IndiceDocumento, Me.Valore, Me.DicituraInStampa, Me.Esigibilita, Me.SplitPayment})
        Me.Detail1.Height = 0.1662362!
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
        Me.GroupHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label2, Me.Label7, Me.Label8, Me.Label1, Me.Line1})
        Me.GroupHeader1.Height = 0.2291666!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0.09973755!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'SplitPayment
        '
        Me.SplitPayment.DataField = "SplitPayment"
        resources.ApplyResources(Me.SplitPayment, "SplitPayment")
        Me.SplitPayment.Name = "SplitPayment"
        '
        'SRRiepilogoRegistroIva
        '
        Me.MasterReport = False
        OleDBDataSource1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=F:\SVILUPPO\Sollerix 2012\Progetto" & _
            "\Bin\Debug\Azienda1.ftt;Jet OLEDB:Database Password=<password>"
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
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font-" & _
                    "size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Codice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Imponibile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Imposta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IndiceDocumento, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Valore, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DicituraInStampa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Esigibilita, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitPayment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents Label2 As DataDynamics.ActiveReports.Label
    Private WithEvents Label7 As DataDynamics.ActiveReports.Label
    Private WithEvents Label8 As DataDynamics.ActiveReports.Label
    Private WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents Codice As DataDynamics.ActiveReports.TextBox
    Private WithEvents Imponibile As DataDynamics.ActiveReports.TextBox
    Private WithEvents Imposta As DataDynamics.ActiveReports.TextBox
    Private WithEvents IndiceDocumento As DataDynamics.ActiveReports.TextBox
    Private WithEvents Valore As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label1 As DataDynamics.ActiveReports.Label
    Private WithEvents Line1 As DataDynamics.ActiveReports.Line
    Private WithEvents DicituraInStampa As DataDynamics.ActiveReports.TextBox
    Private WithEvents Esigibilita As DataDynamics.ActiveReports.TextBox
    Private WithEvents SplitPayment As DataDynamics.ActiveReports.TextBox
End Class
