' Declares the controls and form-level fields for a form that imports XML documents. The controls
' cover choosing one file or a folder, a file grid, a tree preview with expand and collapse links,
' an error list, a batch-of-invoices area and combo boxes for document code and format. The
' constructor runs the designer setup, and Dispose releases the component container and then the
' base form. The string fields are named after header sections: the transmitter, the supplier, its
' premises and permanent establishment, the customer, and the general document type, currency,
' date and number.
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class F_ImportazioneDocumentiXML
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent runs first, so the controls declared below exist only after it returns;
    ''' any setup added here must come after that call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even if disposing the component container
        ' throws, so the base form's resources are still released.
        Try
            ' The container is disposed only on an explicit Dispose call, when disposing is True,
            ' and only if it was created; components stays Nothing when no designer component
            ' needed it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With Friend WithEvents, handlers that use a Handles clause attach to these controls, and
    ''' assigning a new instance to a field moves those handlers to it; Friend also exposes the
    ''' controls to other code in the same assembly.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxSelezioneFileDaImportare As System.Windows.Forms.GroupBox
    Friend WithEvents ImportaPiuFile As System.Windows.Forms.RadioButton
    Friend WithEvents ImportaFile As System.Windows.Forms.RadioButton
    Friend WithEvents PercorsoFile As System.Windows.Forms.TextBox
    Friend WithEvents SelezionaFile As System.Windows.Forms.Button
    Friend WithEvents SelezionaCartella As System.Windows.Forms.Button
    Friend WithEvents PercorsoCartella As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents PulsantePerImmagine As System.Windows.Forms.Button
    Friend WithEvents GrigliaFile As System.Windows.Forms.DataGridView
    Friend WithEvents ApriFileSelezionato As System.Windows.Forms.Button
    Friend WithEvents Doc As System.Windows.Forms.ComboBox
    Friend WithEvents CodiceDocumento As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Importa As System.Windows.Forms.Button
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents GroupBoxAnteprimaFile As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ChiudiNodi As System.Windows.Forms.LinkLabel
    Friend WithEvents EspandiNodi As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBoxErrori As System.Windows.Forms.GroupBox
    Friend WithEvents ListBoxErrori As System.Windows.Forms.ListBox
    Friend WithEvents LabelErroriPresenti As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ApriChiudiDettagli As System.Windows.Forms.Button
    Friend WithEvents GroupBoxLotti As System.Windows.Forms.GroupBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents LabelLottoDiFatture As System.Windows.Forms.Label
    Friend WithEvents FattureInXml As System.Windows.Forms.ComboBox
    Friend WithEvents LabelNomeFile As System.Windows.Forms.Label
    Friend WithEvents LabelCopriPercorsoFile As System.Windows.Forms.Label
    Friend WithEvents IndiceFattureInXml As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents SelezioneCodiceArticoloDocumentoDaImportare As System.Windows.Forms.ComboBox
    Friend WithEvents UtilizzaLaDataDiRicezione As System.Windows.Forms.CheckBox
    Friend WithEvents DataRicezione As System.Windows.Forms.TextBox
    Friend WithEvents Griglia As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents LabelTotaleDocumento As System.Windows.Forms.Label
    Friend WithEvents ImpostaDocumentoPagato As System.Windows.Forms.CheckBox
    Friend WithEvents Formato As System.Windows.Forms.TextBox
    Friend WithEvents DocumentoDaImportare As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ImportaSoloRigheConPrezzoValorizzato As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox

    ''' <summary>
    ''' Class-level Dim fields are Private to the form, and this counter starts at 0 for each new
    ''' form instance.
    ''' </summary>
    Dim NumeroErroriPresenti As Integer

    ''' <summary>
    ''' This flag starts False on each new instance.
    ''' </summary>
    Dim NonFareSelectChangeCodiceDocumento As Boolean

    ''' <summary>
    ''' Class-level String fields start as Nothing, not as an empty string, so reading them before
    ''' assignment needs String.IsNullOrEmpty or a Nothing check; they keep their last value until
    ''' overwritten, so values from an earlier file stay unless reset.
    ''' </summary>
    Dim NomeFileXML_TMP As String
    ''' <summary>
    ''' These two hold the transmitter's country and identifier, and the next four the transmission
    ''' data: sequence number, format, recipient code and recipient certified mail.
    ''' </summary>
    Dim XML_IdTrasmittente_IdPaese As String
    Dim XML_IdTrasmittente_IdCodice As String
    Dim XML_DatiTrasmissione_ProgressivoInvio As String
    Dim XML_DatiTrasmissione_FormatoTrasmissione As String
    Dim XML_DatiTrasmissione_CodiceDestinatario As String
    Dim XML_DatiTrasmissione_PECDestinatario As String
    Dim XML_CedentePrestatore_IdPaese As String
    Dim XML_CedentePrestatore_IdCodice As String
    Dim XML_CedentePrestatore_CodiceFiscale As String
    Dim XML_CedentePrestatore_Denominazione As String
    Dim XML_CedentePrestatore_RegimeFiscale As String
    Dim XML_CedentePrestatore_Sede_Indirizzo As String
    Dim XML_CedentePrestatore_Sede_CAP As String
    Dim XML_CedentePrestatore_Sede_Comune As String
    Dim XML_CedentePrestatore_Sede_Nazione As String
    Dim XML_CedentePrestatore_StabileOrganizzazione_Indirizzo As String
    Dim XML_CedentePrestatore_StabileOrganizzazione_CAP As String
    Dim XML_CedentePrestatore_StabileOrganizzazione_Comune As String
    Dim XML_CedentePrestatore_StabileOrganizzazione_Nazione As String
    'Cessionario/Committente
    Dim XML_CessionarioCommittente_IdPaese As String
    ''' <summary>
    ''' The customer fields here and on the line above mirror the supplier set: country and
    ''' identifier, tax code, name, and address, postal code, town and nation for both the main
    ''' premises and the permanent establishment; only the supplier also has RegimeFiscale.
    ''' </summary>
    Dim XML_CessionarioCommittente_IdCodice As String
    Dim XML_CessionarioCommittente_CodiceFiscale As String
    Dim XML_CessionarioCommittente_Denominazione As String
    Dim XML_CessionarioCommittente_Sede_Indirizzo As String
    Dim XML_CessionarioCommittente_Sede_CAP As String
    Dim XML_CessionarioCommittente_Sede_Comune As String
    Dim XML_CessionarioCommittente_Sede_Nazione As String
    Dim XML_CessionarioCommittente_StabileOrganizzazione_Indirizzo As String
    Dim XML_CessionarioCommittente_StabileOrganizzazione_CAP As String
    Dim XML_CessionarioCommittente_StabileOrganizzazione_Comune As String
    Dim XML_CessionarioCommittente_StabileOrganizzazione_Nazione As String
    'Documento Principale
    Dim XML_DatiGeneraliDocumento_Tipo As String
    ''' <summary>
    ''' The general document values, including the date and number, are stored as plain strings, so
    ''' any parsing into a date or numeric type is left to the code that reads these fields.
    ''' </summary>
    Dim XML_DatiGeneraliDocumento_Divisa As String
    Dim XML_DatiGeneraliDocumento_Data As String
    Dim XML_DatiGeneraliDocumento_Numero As String

End Class
