' An A4 ActiveReports layout that prints the rows of TabellaStampa as grouped detail lines under a
' configurable company heading. At ReportStart it picks which of two logo pictures shows, binds an
' OleDb reader over TabellaStampa as the data source, and fills the page-header labels from
' F_GestioneEvasi. The report-header Format event reads print settings from TabellaConfigurazioni
' over the MySQL connection and applies logo placement, heading text, fonts and colours. Each
' Detail Format compares the row's Documento text with the previous row's, so rows of one document
' print as a block. ReportEnd releases both logo pictures.
#Region "Imports"

Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

Imports System.IO

#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class StampaEvasioneArticoli
    Inherits ActiveReport

    Dim sqlString As String
    ''' <summary>
    ''' Held at class level because ReportStart assigns it to DataSource, and it has to outlive that
    ''' handler while the report reads rows; nothing in this class closes it.
    ''' </summary>
    Dim reader As OleDb.OleDbDataReader
    ''' <summary>
    ''' Documento text of the last detail row that had one. It starts as Nothing, and in VB Nothing
    ''' = "" is True, so the first detail row takes the first branch in Detail1_Format.
    ''' </summary>
    Dim UltimoDocumentoInserito As String
    ''' <summary>
    ''' Designed top of Documento, captured in ReportStart; Detail1_Format moves the article fields
    ''' up to this Y on rows that do not start a new document.
    ''' </summary>
    Dim DocumentoLocationY As Double

#Region "ActiveReports Designer generated code"

    Public Sub New()
        MyBase.New()

        'This call is required by the ActiveReports Designer
        InitializeComponent()
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StampaEvasioneArticoli))
        Me.Label1 = New DataDynamics.ActiveReports.Label()
        Me.Documento = New DataDynamics.ActiveReports.TextBox()
        Me.RagioneSociale = New DataDynamics.ActiveReports.TextBox()
        Me.CodiceArticolo = New DataDynamics.ActiveReports.TextBox()
        Me.OC = New DataDynamics.ActiveReports.TextBox()
        Me.Line1 = New DataDynamics.ActiveReports.Line()
        Me.Pagine = New DataDynamics.ActiveReports.ReportInfo()
        Me.Logo = New DataDynamics.ActiveReports.Picture()
        Me.Intestazione_RagioneSociale = New DataDynamics.ActiveReports.TextBox()
        Me.Intestazione_Riga1 = New DataDynamics.ActiveReports.TextBox()
        Me.LineaIntestazione = New DataDynamics.ActiveReports.Line()
        Me.Intestazione_Riga2 = New DataDynamics.ActiveReports.TextBox()
        Me.Intestazione_Riga3 = New DataDynamics.ActiveReports.TextBox()
        Me.Intestazione_Riga4 = New DataDynamics.ActiveReports.TextBox()
        Me.Intestazione_Riga5 = New DataDynamics.ActiveReports.TextBox()
        Me.Info1 = New DataDynamics.ActiveReports.Label()
        Me.Sconto1 = New DataDynamics.ActiveReports.TextBox()
        Me.Sconto2 = New DataDynamics.ActiveReports.TextBox()
        Me.UMArticolo = New DataDynamics.ActiveReports.TextBox()
        Me.DescrizioneArticolo = New DataDynamics.ActiveReports.TextBox()
        Me.Info2 = New DataDynamics.ActiveReports.Label()
        Me.LogoFull = New DataDynamics.ActiveReports.Picture()
        Me.OFArticolo = New DataDynamics.ActiveReports.TextBox()
        Me.TextBox1 = New DataDynamics.ActiveReports.TextBox()
        Me.TextBox2 = New DataDynamics.ActiveReports.TextBox()
        Me.Info3 = New DataDynamics.ActiveReports.Label()
        Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader()
        Me.Detail1 = New DataDynamics.ActiveReports.Detail()
        Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter()
        Me.ReportHeader1 = New DataDynamics.ActiveReports.ReportHeader()
        Me.ReportFooter1 = New DataDynamics.ActiveReports.ReportFooter()
        Me.TextBox3 = New DataDynamics.ActiveReports.TextBox()
        Me.Imponibile = New DataDynamics.ActiveReports.TextBox()
        Me.IndiceDocumento = New DataDynamics.ActiveReports.TextBox()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Documento, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RagioneSociale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CodiceArticolo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pagine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_RagioneSociale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_Riga1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_Riga2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_Riga3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_Riga4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Intestazione_Riga5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Info1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sconto1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sconto2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UMArticolo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DescrizioneArticolo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Info2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LogoFull, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OFArticolo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Info3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Imponibile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IndiceDocumento, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Documento
        '
        Me.Documento.DataField = "Descrizione1"
        resources.ApplyResources(Me.Documento, "Documento")
        Me.Documento.Name = "Documento"
        '
        'RagioneSociale
        '
        Me.RagioneSociale.DataField = "Descrizione2"
        resources.ApplyResources(Me.RagioneSociale, "RagioneSociale")
        Me.RagioneSociale.Name = "RagioneSociale"
        '
        'CodiceArticolo
        '
        Me.CodiceArticolo.DataField = "Descrizione3"
        resources.ApplyResources(Me.CodiceArticolo, "CodiceArticolo")
        Me.CodiceArticolo.Name = "CodiceArticolo"
        '
        'OC
        '
        Me.OC.DataField = "Descrizione7"
        resources.ApplyResources(Me.OC, "OC")
        Me.OC.Name = "OC"
        '
        'Line1
        '
        resources.ApplyResources(Me.Line1, "Line1")
        Me.Line1.LineColor = System.Drawing.Color.Gainsboro
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.X1 = 0.04330709!
        Me.Line1.X2 = 7.374411!
        Me.Line1.Y1 = 0.0!
        Me.Line1.Y2 = 0.0!
        '
        'Pagine
        '
        Me.Pagine.FormatString = "Pagina {PageNumber} di {PageCount}"
        resources.ApplyResources(Me.Pagine, "Pagine")
        Me.Pagine.Name = "Pagine"
        '
        'Logo
        '
        resources.ApplyResources(Me.Logo, "Logo")
        Me.Logo.ImageData = CType(resources.GetObject("Logo.ImageData"), System.IO.Stream)
        Me.Logo.Name = "Logo"
        Me.Logo.SizeMode = DataDynamics.ActiveReports.SizeModes.Stretch
        '
        'Intestazione_RagioneSociale
        '
        resources.ApplyResources(Me.Intestazione_RagioneSociale, "Intestazione_RagioneSociale")
        Me.Intestazione_RagioneSociale.Name = "Intestazione_RagioneSociale"
        '
        'Intestazione_Riga1
        '
        resources.ApplyResources(Me.Intestazione_Riga1, "Intestazione_Riga1")
        Me.Intestazione_Riga1.Name = "Intestazione_Riga1"
        '
        'LineaIntestazione
        '
        resources.ApplyResources(Me.LineaIntestazione, "LineaIntestazione")
        Me.LineaIntestazione.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LineaIntestazione.LineWeight = 3.0!
        Me.LineaIntestazione.Name = "LineaIntestazione"
        Me.LineaIntestazione.X1 = 2.108662!
        Me.LineaIntestazione.X2 = 7.342522!
        Me.LineaIntestazione.Y1 = 0.4228347!
        Me.LineaIntestazione.Y2 = 0.4244094!
        '
        'Intestazione_Riga2
        '
        resources.ApplyResources(Me.Intestazione_Riga2, "Intestazione_Riga2")
        Me.Intestazione_Riga2.Name = "Intestazione_Riga2"
        '
        'Intestazione_Riga3
        '
        resources.ApplyResources(Me.Intestazione_Riga3, "Intestazione_Riga3")
        Me.Intestazione_Riga3.Name = "Intestazione_Riga3"
        '
        'Intestazione_Riga4
        '
        resources.ApplyResources(Me.Intestazione_Riga4, "Intestazione_Riga4")
        Me.Intestazione_Riga4.Name = "Intestazione_Riga4"
        '
        'Intestazione_Riga5
        '
        resources.ApplyResources(Me.Intestazione_Riga5, "Intestazione_Riga5")
        Me.Intestazione_Riga5.Name = "Intestazione_Riga5"
        '
        'Info1
        '
        resources.ApplyResources(Me.Info1, "Info1")
        Me.Info1.Name = "Info1"
        '
        'Sconto1
        '
        resources.ApplyResources(Me.Sconto1, "Sconto1")
        Me.Sconto1.Name = "Sconto1"
        '
        'Sconto2
        '
        resources.ApplyResources(Me.Sconto2, "Sconto2")
        Me.Sconto2.Name = "Sconto2"
        '
        'UMArticolo
        '
        Me.UMArticolo.DataField = "Descrizione5"
        resources.ApplyResources(Me.UMArticolo, "UMArticolo")
        Me.UMArticolo.Name = "UMArticolo"
        '
        'DescrizioneArticolo
        '
        Me.DescrizioneArticolo.DataField = "Descrizione4"
        resources.ApplyResources(Me.DescrizioneArticolo, "DescrizioneArticolo")
        Me.DescrizioneArticolo.Name = "DescrizioneArticolo"
        '
        'Info2
        '
        resources.ApplyResources(Me.Info2, "Info2")
        Me.Info2.Name = "Info2"
        '
        'LogoFull
        '
        resources.ApplyResources(Me.LogoFull, "LogoFull")
        Me.LogoFull.ImageData = CType(resources.GetObject("LogoFull.ImageData"), System.IO.Stream)
        Me.LogoFull.Name = "LogoFull"
        Me.LogoFull.SizeMode = DataDynamics.ActiveReports.SizeModes.Stretch
        Me.LogoFull.Visible = False
        '
        'OFArticolo
        '
        Me.OFArticolo.DataField = "Descrizione6"
        resources.ApplyResources(Me.OFArticolo, "OFArticolo")
        Me.OFArticolo.Name = "OFArticolo"
        '
        'TextBox1
        '
        resources.ApplyResources(Me.TextBox1, "TextBox1")
        Me.TextBox1.Name = "TextBox1"
        '
        'TextBox2
        '
        resources.ApplyResources(Me.TextBox2, "TextBox2")
        Me.TextBox2.Name = "TextBox2"
        '
        'Info3
        '
        resources.ApplyResources(Me.Info3, "Info3")
        Me.Info3.Name = "Info3"
        '
        'PageHeader1
        '
        Me.PageHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label1, Me.Pagine, Me.Info1, Me.Info2, Me.TextBox1, Me.TextBox2, Me.Info3, Me.TextBox3})
        Me.PageHeader1.Height = 1.079675!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'Detail1
        '
        Me.Detail1.ColumnSpacing = 0.0!
        Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Documento, Me.RagioneSociale, Me.CodiceArticolo, Me.OC, Me.Line1, Me.Sconto1, Me.Sconto2, Me.UMArticolo, Me.DescrizioneArticolo, Me.OFArticolo, Me.Imponibile, Me.IndiceDocumento})
        Me.Detail1.Height = 0.4314633!
        Me.Detail1.Name = "Detail1"
        '
        'PageFooter1
        '
        Me.PageFooter1.Height = 0.1429631!
        Me.PageFooter1.Name = "PageFooter1"
        Me.PageFooter1.Visible = False
        '
        'ReportHeader1
        '
        Me.ReportHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Logo, Me.Intestazione_RagioneSociale, Me.Intestazione_Riga1, Me.LineaIntestazione, Me.Intestazione_Riga2, Me.Intestazione_Riga3, Me.Intestazione_Riga4, Me.Intestazione_Riga5, Me.LogoFull})
        Me.ReportHeader1.Height = 1.531496!
        Me.ReportHeader1.Name = "ReportHeader1"
        '
        'ReportFooter1
        '
        Me.ReportFooter1.Height = 0.25!
        Me.ReportFooter1.Name = "ReportFooter1"
        '
        'TextBox3
        '
        resources.ApplyResources(Me.TextBox3, "TextBox3")
        Me.TextBox3.Name = "TextBox3"
        '
        'Imponibile
        '
        Me.Imponibile.DataField = "Descrizione8"
        resources.ApplyResources(Me.Imponibile, "Imponibile")
        Me.Imponibile.Name = "Imponibile"
        '
        'IndiceDocumento
        '
        Me.IndiceDocumento.DataField = "Descrizione9"
        resources.ApplyResources(Me.IndiceDocumento, "IndiceDocumento")
        Me.IndiceDocumento.Name = "IndiceDocumento"
        Me.IndiceDocumento.Visible = False
        '
        'StampaEvasioneArticoli
        '
        Me.MasterReport = False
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
        Me.Sections.Add(Me.ReportHeader1)
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.PageFooter1)
        Me.Sections.Add(Me.ReportFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" & _
                    "l; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" & _
                    "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Documento, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RagioneSociale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CodiceArticolo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pagine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione_RagioneSociale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione_Riga1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione_Riga2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione_Riga3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione_Riga4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Intestazione_Riga5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Info1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sconto1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sconto2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UMArticolo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DescrizioneArticolo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Info2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LogoFull, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OFArticolo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Info3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Imponibile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IndiceDocumento, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents ReportHeader1 As DataDynamics.ActiveReports.ReportHeader
    Private WithEvents ReportFooter1 As DataDynamics.ActiveReports.ReportFooter
    Private WithEvents Label1 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Detail fields are bound to generic columns of TabellaStampa: Documento to Descrizione1,
    ''' RagioneSociale to 2, CodiceArticolo to 3, DescrizioneArticolo to 4, UMArticolo to 5,
    ''' OFArticolo to 6, OC to 7, Imponibile to 8 and IndiceDocumento to 9.
    ''' </summary>
    Private WithEvents Documento As DataDynamics.ActiveReports.TextBox
    Private WithEvents RagioneSociale As DataDynamics.ActiveReports.TextBox
    Private WithEvents CodiceArticolo As DataDynamics.ActiveReports.TextBox
    Private WithEvents OC As DataDynamics.ActiveReports.TextBox
    Private WithEvents Line1 As DataDynamics.ActiveReports.Line
    ''' <summary>
    ''' Shows "Pagina {PageNumber} di {PageCount}" in the page header, so ActiveReports fills both
    ''' numbers per page.
    ''' </summary>
    Private WithEvents Pagine As DataDynamics.ActiveReports.ReportInfo
    Private WithEvents Logo As DataDynamics.ActiveReports.Picture
    Private WithEvents Intestazione_RagioneSociale As DataDynamics.ActiveReports.TextBox
    Private WithEvents Intestazione_Riga1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents LineaIntestazione As DataDynamics.ActiveReports.Line
    Private WithEvents Intestazione_Riga2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Intestazione_Riga3 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Intestazione_Riga4 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Intestazione_Riga5 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Info1 As DataDynamics.ActiveReports.Label
    Private WithEvents Sconto1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Sconto2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents UMArticolo As DataDynamics.ActiveReports.TextBox
    Private WithEvents DescrizioneArticolo As DataDynamics.ActiveReports.TextBox
    Private WithEvents Info2 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Hidden by default; ReportStart makes it or Logo visible depending on g_LogoFullAzienda.
    ''' </summary>
    Private WithEvents LogoFull As DataDynamics.ActiveReports.Picture
    Private WithEvents OFArticolo As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Info3 As DataDynamics.ActiveReports.Label
    Private WithEvents TextBox3 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Imponibile As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' Bound to Descrizione9 but never printed; Detail1_Format reads it only to choose bold or
    ''' regular text for the amount columns.
    ''' </summary>
    Private WithEvents IndiceDocumento As DataDynamics.ActiveReports.TextBox
#End Region

    ''' <summary>
    ''' Despite its name this handles this report's ReportEnd. Each picture's Image is cleared
    ''' before Dispose, so the control no longer refers to g_LogoAzienda when it is released.
    ''' </summary>
    Private Sub StampaListinoPrezzi_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportEnd
        Logo.Image = Nothing
        Logo.Dispose()

        LogoFull.Image = Nothing
        LogoFull.Dispose()
    End Sub

    ''' <summary>
    ''' Handler for this report's ReportStart; it runs before any section formats, so the data
    ''' source and DocumentoLocationY are ready for Detail1_Format.
    ''' </summary>
    Private Sub StampaGenericaV_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        ' Controllo se il logo è full 
        On Error Resume Next ' Potrebbe essere un immagine cancellatata 
        ' Both images are cleared first so that, if the assignment below fails, neither picture
        ' keeps an image from an earlier run.
        LogoFull.Image = Nothing
        Logo.Image = Nothing

        ' Exactly one of the two pictures is made visible: LogoFull when the global flag is True,
        ' otherwise Logo, both showing the same g_LogoAzienda image.
        If g_LogoFullAzienda = True Then
            LogoFull.Image = g_LogoAzienda
            LogoFull.Visible = True
            Logo.Visible = False
        Else
            Logo.Image = g_LogoAzienda
            Logo.Visible = True
            LogoFull.Visible = False
        End If
        ' Restores normal error handling, so failures in the query below are raised instead of
        ' skipped.
        On Error GoTo 0

        ' Ordering by Indice gives the print order; Detail1_Format groups only adjacent rows with
        ' the same Documento text, so that order decides which rows share a block.
        sqlString = "Select * FROM TabellaStampa ORDER BY TabellaStampa.Indice"
        Dim command As OleDb.OleDbCommand = New OleDb.OleDbCommand(sqlString, ConnessioneDBL)
        reader = command.ExecuteReader()

        Me.DataSource = reader


        Info1.Text = "Data di stampa: " + FormatDateTime(Now.Date, DateFormat.ShortDate)
        ' Reads the Magazzino control of the F_GestioneEvasi default instance, so the header shows
        ' whatever that form displays when printing starts.
        Info2.Text = "Magazzino: " & F_GestioneEvasi.Magazzino.Text

        ' Info3 is assigned only when a reference is chosen; otherwise it keeps the text it got
        ' from the designer resources.
        If F_GestioneEvasi.ComboRiferimentoDocumento.Text <> "" Then
            Info3.Text = "Riferimento: " & F_GestioneEvasi.ComboRiferimentoDocumento.Text
        End If


        DocumentoLocationY = Me.Documento.Location.Y
    End Sub

    ''' <summary>
    ''' Reads print settings over ConnessioneDB, a different connection from the OleDb one feeding
    ''' the detail rows. The local reader hides the class-level field of the same name, so closing
    ''' it at the end does not touch the data source.
    ''' </summary>
    Private Sub ReportHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.Format
        Dim command As New MySql.Data.MySqlClient.MySqlCommand()
        Dim reader As MySql.Data.MySqlClient.MySqlDataReader


        ' Leggo le configurazioni di stampa 
        g_Comando = "Select * from TabellaConfigurazioni where indice > 0"
        command.CommandText = g_Comando
        command.Connection = ConnessioneDB
        reader = command.ExecuteReader()

        If reader.HasRows() Then

            ' Only the first row returned by the query is used for all settings.
            reader.Read()

            ' With the logo turned off, the heading texts and line move to a left of 0.1 to fill
            ' the space the logo would take.
            If reader("VisualizzaLogoInStampa") = 0 Then
                Logo.Visible = False


                Intestazione_RagioneSociale.Left = 0.1
                LineaIntestazione.Left = 0.1
                Intestazione_Riga1.Left = 0.1
                Intestazione_Riga2.Left = 0.1
                Intestazione_Riga3.Left = 0.1
                Intestazione_Riga4.Left = 0.1
                Intestazione_Riga5.Left = 0.1

            Else
                Logo.Left = 0.1
                Logo.Visible = True
            End If


            'Visualizzazione intestazione 
            If reader("VisualizzaIntestazioneInStampa") = 1 Then
                Intestazione_RagioneSociale.Text = CType(reader("RagioneSociale"), String)
                Intestazione_Riga1.Text = CType(reader("Indirizzo") & " - " & reader("Cap") & " " & reader("Comune") & " (" & reader("Provincia") & ") - " & reader("Nazione"), String)

                ' g_PIvaConIT only decides whether the VAT number is printed with the IT prefix.
                If g_PIvaConIT = True Then
                    Intestazione_Riga2.Text = CType("P.Iva IT" & reader("PIva") & " - C.F. " & reader("CodiceFiscale"), String)
                Else
                    Intestazione_Riga2.Text = CType("P.Iva " & reader("PIva") & " - C.F. " & reader("CodiceFiscale"), String)
                End If

                Intestazione_Riga3.Text = CType(reader("Riga1"), String)
                Intestazione_Riga4.Text = CType(reader("Riga2"), String)
                Intestazione_Riga5.Text = CType(reader("Riga3"), String)

            Else
                Intestazione_RagioneSociale.Visible = False
                LineaIntestazione.Visible = False
                Intestazione_Riga1.Visible = False
                Intestazione_Riga2.Visible = False
                Intestazione_Riga3.Visible = False
                Intestazione_Riga4.Visible = False
                Intestazione_Riga5.Visible = False

            End If
        End If

        ' The whole report header is hidden only when logo, full logo and heading are all switched
        ' off.
        If reader("VisualizzaLogoInStampa") = 0 And reader("LogoFull") = 0 And reader("VisualizzaIntestazioneInStampa") = 0 Then

            ReportHeader1.Visible = False

        End If

        ' Only the R column is checked for DBNull; when it is null the line uses 0,0,192, the same
        ' colour set in the designer.
        If IsDBNull(reader("ColoreLineaIntestazioneR")) = False Then
            LineaIntestazione.LineColor = Color.FromArgb(reader("ColoreLineaIntestazioneR"), reader("ColoreLineaIntestazioneG"), reader("ColoreLineaIntestazioneB"))
        Else
            ' Default 
            LineaIntestazione.LineColor = Color.FromArgb(0, 0, 192)
        End If

        ' Line visibility comes from VisualizzaLineaInStampa through Converti10, and only when the
        ' heading is shown; otherwise the line stays hidden from the branch above.
        If reader("VisualizzaIntestazioneInStampa") = 1 Then

            LineaIntestazione.Visible = Converti10(reader("VisualizzaLineaInStampa"))

        End If


        ' Bold is set first as a fallback, and the four checks below override it. For example
        ' RagioneSocialeInCorsivo = 1 and RagioneSocialeGrassetto = 0 match only the Italic case;
        ' a flag holding neither 0 nor 1 matches no case, so bold remains.
        Intestazione_RagioneSociale.Font = New Font(reader("FontRagioneSociale").ToString(), reader("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Bold)

        If reader("RagioneSocialeInCorsivo") = 0 And reader("RagioneSocialeGrassetto") = 0 Then
            Intestazione_RagioneSociale.Font = New Font(reader("FontRagioneSociale").ToString(), reader("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Regular)
        End If

        If reader("RagioneSocialeInCorsivo") = 1 And reader("RagioneSocialeGrassetto") = 0 Then
            Intestazione_RagioneSociale.Font = New Font(reader("FontRagioneSociale").ToString(), reader("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Italic)
        End If

        If reader("RagioneSocialeInCorsivo") = 0 And reader("RagioneSocialeGrassetto") = 1 Then
            Intestazione_RagioneSociale.Font = New Font(reader("FontRagioneSociale").ToString(), reader("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Bold)
        End If

        If reader("RagioneSocialeInCorsivo") = 1 And reader("RagioneSocialeGrassetto") = 1 Then
            Intestazione_RagioneSociale.Font = New Font(reader("FontRagioneSociale").ToString(), reader("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Bold Or FontStyle.Italic)
        End If

        Intestazione_RagioneSociale.ForeColor = Color.FromArgb(reader("ColoreRagioneSocialeR"), reader("ColoreRagioneSocialeG"), reader("ColoreRagioneSocialeB"))

        ' All five heading rows share one font name, size and colour. Regular is set first, then
        ' the corsivo/grassetto pair picks the final style just as it does for the company name.
        Intestazione_Riga1.Font = New Font(reader("FontRighe").ToString(), reader("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga2.Font = New Font(reader("FontRighe").ToString(), reader("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga3.Font = New Font(reader("FontRighe").ToString(), reader("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga4.Font = New Font(reader("FontRighe").ToString(), reader("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga5.Font = New Font(reader("FontRighe").ToString(), reader("DimensioneCarattereRigheInStampa"), FontStyle.Regular)

        If reader("RigheInCorsivo") = 0 And reader("RigheGrassetto") = 0 Then
            Intestazione_Riga1.Font = New Font(reader("FontRighe").ToString(), reader("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga2.Font = New Font(reader("FontRighe").ToString(), reader("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga3.Font = New Font(reader("FontRighe").ToString(), reader("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga4.Font = New Font(reader("FontRighe").ToString(), reader("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga5.Font = New Font(reader("FontRighe").ToString(), reader("DimensioneCarattereRigheInStampa"), FontStyle.Regular)

        End If

        If reader("RigheInCorsivo") = 1 And reader("RigheGrassetto") = 0 Then
            Intestazione_Riga1.Font = New Font(reader("FontRighe").ToString(), reader("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga2.Font = New Font(reader("FontRighe").ToString(), reader("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga3.Font = New Font(reader("FontRighe").ToString(), reader("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga4.Font = New Font(reader("FontRighe").ToString(), reader("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga5.Font = New Font(reader("FontRighe").ToString(), reader("DimensioneCarattereRigheInStampa"), FontStyle.Italic)

        End If

        If reader("RigheInCorsivo") = 0 And reader("RigheGrassetto") = 1 Then
            Intestazione_Riga1.Font = New Font(reader("FontRighe").ToString(), reader("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga2.Font = New Font(reader("FontRighe").ToString(), reader("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga3.Font = New Font(reader("FontRighe").ToString(), reader("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga4.Font = New Font(reader("FontRighe").ToString(), reader("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga5.Font = New Font(reader("FontRighe").ToString(), reader("DimensioneCarattereRigheInStampa"), FontStyle.Bold)

        End If

        If reader("RigheInCorsivo") = 1 And reader("RigheGrassetto") = 1 Then
            Intestazione_Riga1.Font = New Font(reader("FontRighe").ToString(), reader("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga2.Font = New Font(reader("FontRighe").ToString(), reader("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga3.Font = New Font(reader("FontRighe").ToString(), reader("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga4.Font = New Font(reader("FontRighe").ToString(), reader("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga5.Font = New Font(reader("FontRighe").ToString(), reader("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)

        End If

        Intestazione_Riga1.ForeColor = Color.FromArgb(reader("ColoreRigheR"), reader("ColoreRigheG"), reader("ColoreRigheB"))
        Intestazione_Riga2.ForeColor = Color.FromArgb(reader("ColoreRigheR"), reader("ColoreRigheG"), reader("ColoreRigheB"))
        Intestazione_Riga3.ForeColor = Color.FromArgb(reader("ColoreRigheR"), reader("ColoreRigheG"), reader("ColoreRigheB"))
        Intestazione_Riga4.ForeColor = Color.FromArgb(reader("ColoreRigheR"), reader("ColoreRigheG"), reader("ColoreRigheB"))
        Intestazione_Riga5.ForeColor = Color.FromArgb(reader("ColoreRigheR"), reader("ColoreRigheG"), reader("ColoreRigheB"))

        ' Closed here so the shared MySQL connection is free for later commands.
        reader.Close()
    End Sub

    Private Sub PageHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader1.Format

    End Sub

    ''' <summary>
    ''' Called once per data row with the same control instances, so any visibility, position or
    ''' font changed here carries over to later rows unless it is set again.
    ''' </summary>
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format

        ' Reset on every row because the blank-document case below hides these two controls, and
        ' they would otherwise stay hidden.
        Me.Documento.Visible = True
        Me.RagioneSociale.Visible = True

        ' First detail row: remember its document and draw the separator line above it.
        If UltimoDocumentoInserito = "" Then
            UltimoDocumentoInserito = Me.Documento.Text
            Me.Line1.Visible = True
        Else
            If Me.Documento.Text <> "" Then
                ' Same document as the previous row: no separator, and the article fields move up
                ' to Documento's row so the block is more compact. Documento and RagioneSociale
                ' still print.
                If UltimoDocumentoInserito = Me.Documento.Text Then
                    Me.Line1.Visible = False
                    Me.CodiceArticolo.Location = New System.Drawing.PointF(Me.CodiceArticolo.Location.X, DocumentoLocationY)
                    Me.DescrizioneArticolo.Location = New System.Drawing.PointF(Me.DescrizioneArticolo.Location.X, DocumentoLocationY)
                    Me.UMArticolo.Location = New System.Drawing.PointF(Me.UMArticolo.Location.X, DocumentoLocationY)
                    Me.OC.Location = New System.Drawing.PointF(Me.OC.Location.X, DocumentoLocationY)
                    Me.OFArticolo.Location = New System.Drawing.PointF(Me.OFArticolo.Location.X, DocumentoLocationY)
                    Me.Imponibile.Location = New System.Drawing.PointF(Me.Imponibile.Location.X, DocumentoLocationY)

                Else
                    ' A different document starts a new block, marked by the separator line.
                    Me.Line1.Visible = True
                End If
                UltimoDocumentoInserito = Me.Documento.Text
            Else
                ' Blank Documento means a follow-on row: document and company name are hidden,
                ' fields move up, and the section shrinks. With the designed height of 0.4314633
                ' this gives 0.4314633 / 2 - 0.1, about 0.1157. UltimoDocumentoInserito is left as
                ' it was.
                Me.Line1.Visible = False
                Me.Documento.Visible = False
                Me.RagioneSociale.Visible = False

                Me.CodiceArticolo.Location = New System.Drawing.PointF(Me.CodiceArticolo.Location.X, DocumentoLocationY)
                Me.DescrizioneArticolo.Location = New System.Drawing.PointF(Me.DescrizioneArticolo.Location.X, DocumentoLocationY)
                Me.UMArticolo.Location = New System.Drawing.PointF(Me.UMArticolo.Location.X, DocumentoLocationY)
                Me.OC.Location = New System.Drawing.PointF(Me.OC.Location.X, DocumentoLocationY)
                Me.OFArticolo.Location = New System.Drawing.PointF(Me.OFArticolo.Location.X, DocumentoLocationY)
                Me.Imponibile.Location = New System.Drawing.PointF(Me.Imponibile.Location.X, DocumentoLocationY)
                Me.Detail1.Height = Me.Detail1.Height / 2 - 0.1
            End If
        End If


        ' Rows whose hidden Descrizione9 value is blank or only spaces print OC, OFArticolo and
        ' Imponibile in bold Arial 9; other rows use regular. Both branches set the font because
        ' the controls are reused across rows.
        If Trim(IndiceDocumento.Text) = "" Then
            Me.OC.Font = New Drawing.Font("Arial", 9, FontStyle.Bold)
            Me.OFArticolo.Font = New Drawing.Font("Arial", 9, FontStyle.Bold)
            Me.Imponibile.Font = New Drawing.Font("Arial", 9, FontStyle.Bold)
        Else
            Me.OC.Font = New Drawing.Font("Arial", 9, FontStyle.Regular)
            Me.OFArticolo.Font = New Drawing.Font("Arial", 9, FontStyle.Regular)
            Me.Imponibile.Font = New Drawing.Font("Arial", 9, FontStyle.Regular)
        End If

    End Sub

    ''' <summary>
    ''' No per-page footer logic; the designer also hides this section.
    ''' </summary>
    Private Sub PageFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format

    End Sub

End Class
