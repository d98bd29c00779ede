Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SRCommesseArticoli
    Inherits DataDynamics.ActiveReports.ActiveReport

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SRCommesseArticoli))
        Dim OleDBDataSource1 As DataDynamics.ActiveReports.DataSources.OleDBDataSource = New DataDynamics.ActiveReports.DataSources.OleDBDataSource
        Me.Iva = New DataDynamics.ActiveReports.TextBox
        Me.Totale = New DataDynamics.ActiveReports.TextBox
        Me.Line1 = New DataDynamics.ActiveReports.Line
        Me.ImponibileUnitario = New DataDynamics.ActiveReports.TextBox
        Me.Label6 = New DataDynamics.ActiveReports.Label
        Me.Label7 = New DataDynamics.ActiveReports.Label
        Me.Label8 = New DataDynamics.ActiveReports.Label
        Me.Codice = New DataDynamics.ActiveReports.TextBox
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.Label4 = New DataDynamics.ActiveReports.Label
        Me.Label5 = New DataDynamics.ActiveReports.Label
        Me.Label9 = New DataDynamics.ActiveReports.Label
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.Label10 = New DataDynamics.ActiveReports.Label
        Me.CodiceDocumento = New DataDynamics.ActiveReports.TextBox
        Me.TipoDocumento = New DataDynamics.ActiveReports.TextBox
        Me.NumeroDocumento = New DataDynamics.ActiveReports.TextBox
        Me.DataDocumento = New DataDynamics.ActiveReports.TextBox
        Me.SerieDocumento = New DataDynamics.ActiveReports.TextBox
        Me.RagioneSociale = New DataDynamics.ActiveReports.TextBox
        Me.Riferimento = New DataDynamics.ActiveReports.TextBox
        Me.Descrizione255 = New DataDynamics.ActiveReports.TextBox
        Me.UM = New DataDynamics.ActiveReports.TextBox
        Me.Scarica = New DataDynamics.ActiveReports.TextBox
        Me.Carica = New DataDynamics.ActiveReports.TextBox
        Me.OrdinaPerCliente = New DataDynamics.ActiveReports.TextBox
        Me.OrdinaAFornitore = New DataDynamics.ActiveReports.TextBox
        Me.Imponibile = New DataDynamics.ActiveReports.TextBox
        Me.Sconto1 = New DataDynamics.ActiveReports.TextBox
        Me.Sconto2 = New DataDynamics.ActiveReports.TextBox
        Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader
        Me.Detail1 = New DataDynamics.ActiveReports.Detail
        Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
        CType(Me.Iva, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Totale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImponibileUnitario, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Codice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CodiceDocumento, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TipoDocumento, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumeroDocumento, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataDocumento, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SerieDocumento, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RagioneSociale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Riferimento, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Descrizione255, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Scarica, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Carica, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OrdinaPerCliente, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OrdinaAFornitore, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Imponibile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sconto1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sconto2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Iva
        '
        Me.Iva.DataField = "CodiceIva"
        resources.ApplyResources(Me.Iva, "Iva")
        Me.Iva.Name = "Iva"
        '
        'Totale
        '
        Me.Totale.DataField = "Imponibile"
        resources.ApplyResources(Me.Totale, "Totale")
        Me.Totale.Name = "Totale"
        '
        'Line1
        '
        resources.ApplyResources(Me.Line1, "Line1")
        Me.Line1.LineColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.X1 = 0.09500001!
        Me.Line1.X2 = 7.365915!
        Me.Line1.Y1 = 0.0!
        Me.Line1.Y2 = 0.0019685!
        '
        'ImponibileUnitario
        '
        resources.ApplyResources(Me.ImponibileUnitario, "ImponibileUnitario")
        Me.ImponibileUnitario.Name = "ImponibileUnitario"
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
        'Codice
        '
        Me.Codice.DataField = "Codice"
        resources.ApplyResources(Me.Codice, "Codice")
        Me.Codice.Name = "Codice"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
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
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'CodiceDocumento
        '
        Me.CodiceDocumento.DataField = "TabellaDocumenti.CodiceDocumento"
        resources.ApplyResources(Me.CodiceDocumento, "CodiceDocumento")
        Me.CodiceDocumento.Name = "CodiceDocumento"
        '
        'TipoDocumento
        '
        Me.TipoDocumento.DataField = "TabellaDocumenti.TipoDocumento"
        resources.ApplyResources(Me.TipoDocumento, "TipoDocumento")
        Me.TipoDocumento.Name = "TipoDocumento"
        '
        'NumeroDocumento
        '
        Me.NumeroDocumento.DataField = "TabellaDocumenti.NumeroDocumento"
        resources.ApplyResources(Me.NumeroDocumento, "NumeroDocumento")
        Me.NumeroDocumento.Name = "NumeroDocumento"
        '
        'DataDocumento
        '
        Me.DataDocumento.DataField = "TabellaDocumenti.DataDocumento"
        resources.ApplyResources(Me.DataDocumento, "DataDocumento")
        Me.DataDocumento.Name = "DataDocumento"
        '
        'SerieDocumento
        '
        Me.SerieDocumento.DataField = "TabellaDocumenti.SerieDocumento"
        resources.ApplyResources(Me.SerieDocumento, "SerieDocumento")
        Me.SerieDocumento.Name = "SerieDocumento"
        '
        'RagioneSociale
        '
        Me.RagioneSociale.DataField = "TabellaDocumenti.RagioneSociale"
        resources.ApplyResources(Me.RagioneSociale, "RagioneSociale")
        Me.RagioneSociale.Name = "RagioneSociale"
        '
        'Riferimento
        '
        Me.Riferimento.DataField = "Riferimento"
        resources.ApplyResources(Me.Riferimento, "Riferimento")
        Me.Riferimento.Name = "Riferimento"
        '
        'Descrizione255
        '
        Me.Descrizione255.DataField = "Descrizione255"
        resources.ApplyResources(Me.Descrizione255, "Descrizione255")
        Me.Descrizione255.Name = "Descrizione255"
        '
        'UM
        '
        Me.UM.DataField = "UM"
        resources.ApplyResources(Me.UM, "UM")
        Me.UM.Name = "UM"
        '
        'Scarica
        '
        Me.Scarica.DataField = "Scarica"
        resources.ApplyResources(Me.Scarica, "Scarica")
        Me.Scarica.Name = "Scarica"
        '
        'Carica
        '
        Me.Carica.DataField = "Carica"
        resources.ApplyResources(Me.Carica, "Carica")
        Me.Carica.Name = "Carica"
        '
        'OrdinaPerCliente
        '
        Me.OrdinaPerCliente.DataField = "OrdinaPerCliente"
        resources.ApplyResources(Me.OrdinaPerCliente, "OrdinaPerCliente")
        Me.OrdinaPerCliente.Name = "OrdinaPerCliente"
        '
        'OrdinaAFornitore
        '
        Me.OrdinaAFornitore.DataField = "OrdinaAFornitore"
        resources.ApplyResources(Me.OrdinaAFornitore, "OrdinaAFornitore")
        Me.OrdinaAFornitore.Name = "OrdinaAFornitore"
        '
        'Imponibile
        '
        Me.Imponibile.DataField = "PrezzoUnitario"
        resources.ApplyResources(Me.Imponibile, "Imponibile")
        Me.Imponibile.Name = "Imponibile"
        '
        'Sconto1
        '
        Me.Sconto1.DataField = "Sconto1"
        resources.ApplyResources(Me.Sconto1, "Sconto1")
        Me.Sconto1.Name = "Sconto1"
        '
        'Sconto2
        '
        Me.Sconto2.DataField = "Sconto2"
        resources.ApplyResources(Me.Sconto2, "Sconto2")
        Me.Sconto2.Name = "Sconto2"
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
        Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Iva, Me.Totale, Me.Line1, Me.ImponibileUnitario, Me.Codice, Me.CodiceDocumento, Me.TipoDocumento, Me.NumeroDocumento, Me.DataDocumento, Me.SerieDocumento, Me.RagioneSociale, Me.Riferimento, Me.Descrizione255, Me.UM, Me.Scarica, Me.Carica, Me.OrdinaPerCliente, Me.OrdinaAFornitore, Me.Imponibile, Me.Sconto1, Me.Sconto2})
        Me.Detail1.Height = 0.3673229!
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
        Me.GroupHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label6, Me.Label7, Me.Label8, Me.Label3, Me.Label1, Me.Label4, Me.Label5, Me.Label9, Me.Label2, Me.Label10})
        Me.GroupHeader1.Height = 0.1774804!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0.4330708!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'SRCommesseArticoli
        '
        Me.MasterReport = False
        OleDBDataSource1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=F:\SVILUPPO\Sollerix\Progetto\Bin\Deb" & _
            "ug\Azienda1.ftt;Jet OLEDB:Database Password=<password>"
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
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: nor" & _
                    "mal; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" & _
                    "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Iva, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Totale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImponibileUnitario, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Codice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CodiceDocumento, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TipoDocumento, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumeroDocumento, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataDocumento, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SerieDocumento, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RagioneSociale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Riferimento, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Descrizione255, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Scarica, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Carica, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OrdinaPerCliente, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OrdinaAFornitore, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Imponibile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sconto1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sconto2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents Iva As DataDynamics.ActiveReports.TextBox
    Private WithEvents Totale As DataDynamics.ActiveReports.TextBox
    Private WithEvents Line1 As DataDynamics.ActiveReports.Line
    Private WithEvents ImponibileUnitario As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label6 As DataDynamics.ActiveReports.Label
    Private WithEvents Label7 As DataDynamics.ActiveReports.Label
    Private WithEvents Label8 As DataDynamics.ActiveReports.Label
    Private WithEvents Codice As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label3 As DataDynamics.ActiveReports.Label
    Private WithEvents Label1 As DataDynamics.ActiveReports.Label
    Private WithEvents Label4 As DataDynamics.ActiveReports.Label
    Private WithEvents Label5 As DataDynamics.ActiveReports.Label
    Private WithEvents Label9 As DataDynamics.ActiveReports.Label
    Private WithEvents Label2 As DataDynamics.ActiveReports.Label
    Private WithEvents Label10 As DataDynamics.ActiveReports.Label
    Private WithEvents CodiceDocumento As DataDynamics.ActiveReports.TextBox
    Private WithEvents TipoDocumento As DataDynamics.ActiveReports.TextBox
    Private WithEvents NumeroDocumento As DataDynamics.ActiveReports.TextBox
    Private WithEvents DataDocumento As DataDynamics.ActiveReports.TextBox
    Private WithEvents SerieDocumento As DataDynamics.ActiveReports.TextBox
    Private WithEvents RagioneSociale As DataDynamics.ActiveReports.TextBox
    Private WithEvents Riferimento As DataDynamics.ActiveReports.TextBox
    Private WithEvents Descrizione255 As DataDynamics.ActiveReports.TextBox
    Private WithEvents UM As DataDynamics.ActiveReports.TextBox
    Private WithEvents Scarica As DataDynamics.ActiveReports.TextBox
    Private WithEvents Carica As DataDynamics.ActiveReports.TextBox
    Private WithEvents OrdinaPerCliente As DataDynamics.ActiveReports.TextBox
    Private WithEvents OrdinaAFornitore As DataDynamics.ActiveReports.TextBox
    Private WithEvents Imponibile As DataDynamics.ActiveReports.TextBox
    Private WithEvents Sconto1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Sconto2 As DataDynamics.ActiveReports.TextBox
End Class
