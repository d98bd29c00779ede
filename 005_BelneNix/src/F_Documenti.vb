' Declares the shared state of a Windows Forms form: the designer's component container with its
' disposal, fixed column indices for a row grid, and fields that the form's handlers read and
' write between events. Dispose releases the container only when called with disposing True, and
' then always passes control to the base Form. Every field here starts at its type default when
' the form is created (False, 0, Nothing, Point.Empty), except the two column objects and the
' connection, which are created with the instance. The Public fields and constants can also be
' read or set by code outside the form.
Imports BelneNix.ClsFunzioni
Imports BelneNix.ClsUtility
Imports ns_file = BelneNix.ClsFile
Imports ns_pdc = BelneNix.ClsPianoDeiConti
Imports ns_mail = BelneNix.ClsMail
Imports ns_decod = BelneNix.ClsDecodifiche
Imports Microsoft.VisualBasic.FileIO
Imports System.Security.Cryptography
Imports BelneNix.ClsCRC64
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports DataDynamics.ActiveReports
Imports System.Data.Common
Imports ZXing
Imports ZXing.Common
Imports ns_sedex = BelneNix.ClsSedex
Imports ns_doc = BelneNix.ClsDocumenti
Imports ns_art = BelneNix.ClsArticoli

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class F_Documenti
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base Form dispose even if releasing the components throws.
        Try
            ' On the finalizer path (disposing False) the managed components are left alone, and a
            ' form built without designer components has a null container, which is skipped.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These Boolean fields are not reset per event: a value set in one handler stays until code
    ''' assigns it again.
    ''' </summary>
    Dim RegistrazioneCompletata As Boolean
    Dim NoMSGConfermaOperazione As Boolean
    ''' <summary>
    ''' The towns archive (Comuni.mdb), as in F_SchedaAnagrafica: each look-up from CAP, town or
    ''' province opens and closes the connection.
    ''' </summary>
    Dim ConnessioneDBCOMUNI As New OleDbConnection
    ''' <summary>
    ''' The path is read when the form is constructed, so g_PercorsoArchivioComuni must be set
    ''' before creating the form.
    ''' </summary>
    Dim g_StringaConnessioneDBCOMUNI = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & g_PercorsoArchivioComuni & ";Jet OLEDB:Database Password="

    Dim NoGrigliaScadenzeClick As Boolean
    Dim NonAggiornarePagamento As Boolean
    Dim NonFareSelectChangeTipoDocumento As Boolean
    Dim FareSelectionChangeTipoDocumento As Boolean
    ''' <summary>
    ''' The Integer starts at 0, which is also a valid grid row index, so the default cannot be told
    ''' apart from the first row by value alone.
    ''' </summary>
    Dim RigaAttuale As Integer
    Dim DocumentoModificato As Boolean
    ''' <summary>
    ''' These constants fix column positions in the row grid. Any code that indexes cells through
    ''' them breaks if a column is reordered without updating the matching constant.
    ''' </summary>
    Public Const NumColCodice As Integer = 0
    Public Const NumColDescrizione As Integer = 1
    Public Const NumColUM As Integer = 2
    Public Const NumColQta As Integer = 3
    Public Const NumColPrezzoUnitario As Integer = 4
    Public Const NumColProvvigione As Integer = 5
    Public Const NumColScontoTEXT As Integer = 6
    Public Const NumColSconto1 As Integer = 7
    Public Const NumColSconto2 As Integer = 8
    Public Const NumColCodiceIva As Integer = 9
    Public Const NumColPrezzoTotale As Integer = 10
    Public Const NumColRitenuta As Integer = 11
    Public Const NumColEnasarco As Integer = 12
    ''' <summary>
    ''' No constant names index 13, so the numbering jumps from 12 to 14. A new column must not
    ''' reuse an index already named here.
    ''' </summary>
    Public Const NumColScarica As Integer = 14
    Public Const NumColCarica As Integer = 15
    Public Const NumColImpegna As Integer = 16
    Public Const NumColOrdinaPerCliente As Integer = 17
    Public Const NumColOrdinaAFornitore As Integer = 18
    Public Const NumColEvaso As Integer = 19
    Public Const NumColSeriale As Integer = 20
    Public Const NumColPulsanteSu As Integer = 21
    Public Const NumColPulsanteGiu As Integer = 22
    ''' <summary>
    ''' Indices 23 to 25 follow the two button columns at 21 and 22, so any insertion before them
    ''' shifts all three.
    ''' </summary>
    Public Const NumColImponibile As Integer = 23
    Public Const NumColIva As Integer = 24
    Public Const NumColIvato As Integer = 25
    Public Const NumColCodiceMagazzino As Integer = 26
    Public Const NumColNumeroLotto As Integer = 27
    Public Const NumColScadenzaLotto As Integer = 28
    Public Const NumColAltriDati As Integer = 29
    ''' <summary>
    ''' The String starts as Nothing, not an empty string, until a handler stores a cell value.
    ''' </summary>
    Private ValoreCellaRighe As String
    Private CellaModificata As Boolean
    Private RigaInserimentoArticolo As Integer
    Private ChiApreArticoli As String

    ''' <summary>
    ''' These are Public, so another form or caller can fill them before or after showing this form.
    ''' </summary>
    Public ScontoTEXTAnagrafica As String

    ''' <summary>
    ''' The Double fields start at 0 until a record's values are loaded into them.
    ''' </summary>
    Public Sconto1Anagrafica As Double
    Public Sconto2Anagrafica As Double
    Private ListinoAnagrafica As String

    Public CodiceIvaAnagrafica As String
    Public DicituraIvaAnagrafica As String

    Private FidoAnagrafica As Double

    Private BloccaSuperamentoFidoAnagraficaSoloSeNonAmministratore As Boolean
    Private BloccaSuperamentoFidoAnagrafica As Boolean

    Private SplitPaymentAnagrafica As Boolean
    Private ApplicaRitenutaATutteLeRigheAnagrafica As Boolean
    Private RitenutaDAccontoAnagrafica As Double
    Private PercentualeCalcoloRitenutaDAccontoAnagrafica As Double
    Private AvvisaSuperamentoFidoInTuttiIDocumenti As Boolean

    Private NonAggiornareAnagrafica As Boolean

    Public CodiceUfficioAnagrafica As String
    Public PECAnagrafica As String

    Public CognomeAnagrafica As String
    Public NomeAnagrafica As String

    ''' <summary>
    ''' As Public Doubles, both totals start at 0 and may be set from outside the form.
    ''' </summary>
    Public TotaleEnasarcoAnnoAnagrafica As Double
    Public TotaleRitenutaAnnoAnagrafica As Double

    Private DescrizioneSpeseAnagrafica As String
    Private IvaSpeseAnagrafica As String
    Private ImportoSpeseAnagrafica As Double

    Private CodiceIvaTMP As String
    Private RimaniInCodice As Boolean
    Private NonFareControlloEsistenzaArticoloRipetuto As Boolean
    Private NonPulireNumeroDocumentoEDataDocumento As Boolean
    Private NonEffettuareEventiMentreCaricaDocumento As Boolean

    ''' <summary>
    ''' The Double keeps its last assigned value across events, and it starts at 0.
    ''' </summary>
    Private TotaleIvaACreditoDebito As Double

    Private PercentualeDetrazione As Double

    Private VisualizzaColonneMovimentazioneArticoli As Boolean
    Private CliccatoF4 As Boolean
    Private CliccatoF4TMP As Boolean
    Private NonFareCellEndEdit As Boolean
    Private CliccatoTrasformaDocumentoIn As Boolean
    ''' <summary>
    ''' One column object for the whole life of the form: PulisciGrigliaRighe detaches it with the
    ''' other columns and inserts the same instance again.
    ''' </summary>
    Private ColumnPrezzoTotale As New Windows.Forms.DataGridViewTextBoxColumn
    Private CliccatoPulsanteSalva As Boolean
    Private NonCambiareTabPagamento As Boolean
    Private DocumentoCreatoTMP As Boolean
    Private NonEseguireControlliLotto As Boolean
    Private EscCliccatoInMagazzinoNonEseguireCellEndEdit As Boolean

    Private TipoAnagraficheCaricate As String
    Private TipoDocumentoCaricato As String
    Private NonAggiornareMenu As Boolean
    Private NonFareSelectIndexChangedComboPrezziIvaInclusa As Boolean
    ''' <summary>
    ''' Like ColumnPrezzoTotale, one column object that DimensionaGrigliaRiferimenti inserts again;
    ''' Resize widens it, also before the grid is first built.
    ''' </summary>
    Private ColumnRiferimentoDocumento As New Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Both decimal counts start at 0 until code assigns them.
    ''' </summary>
    Private DecimaliPrezzoDocumento As Integer
    Private DecimaliQtaDocumento As Integer

    Private ApertoFormQRCode As Boolean

    ''' <summary>
    ''' Because the flag is Public, a caller can set it to True before the form closes.
    ''' </summary>
    Public NonSalvareDimensioniFormInChiusura As Boolean

    Private RataAgostoSaltata As Boolean
    Private RataDicembreSaltata As Boolean

    ''' <summary>
    ''' The Point starts at (0, 0), the same value as Point.Empty.
    ''' </summary>
    Private PosizioneNascosta As Point

    Private ApertaSchedaArticoloDaRigheConF11Riga As String
    Private ApertaSchedaArticoloDaRigheConF11Colonna As String

    Private NonEseguireAggiornaGrigliaArticoliInLoad As Boolean
    Private TitoloFormDefault As String

    Private TrovataIncoerenzaTraImportiScadenzeEdImportiScadenzario As Boolean
    Private AggiornaComboAccompagnatori As Boolean
    Private QueryDaInviareGenericaSalvataggio As String

    Private AggiornaDescrizioneSpese As Boolean

    Private CreateOModificateSchedeArticoliInDocumento As Boolean
    Private NonAggiornareCommessa As Boolean
    Private NonInserireRigaInvettoreOFT As Boolean
    ''' <summary>
    ''' The String starts as Nothing, like the other String fields here.
    ''' </summary>
    Private NomeRigaOFT As String
    Private NonFareSelectChangeCodiceIva As Boolean
    Private PulisciCampiPerOFT As Boolean

End Class
