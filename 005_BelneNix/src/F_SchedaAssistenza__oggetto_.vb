Imports MySql.Data.MySqlClient
Imports System.Threading
Imports System.Data.OleDb
Imports ActiveReports.Document

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class F_SchedaAssistenza
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#Disable Warning BC42105, BC42016
#Enable Warning BC42105, BC42016

    ''' <summary>
    ''' Dim at class level makes these fields Private. The Booleans all start False, so each one
    ''' takes effect only after it is set to True.
    ''' </summary>
    Dim NonAggiornareParametriIntervalli As Boolean
    Dim RegistrazioneCompletata As Boolean
    Dim FareSelectionChangeTipoDocumento As Boolean

    Dim ConnessioneDBCOMUNI As New OleDbConnection
    ''' <summary>
    ''' Declared with no As clause, so the field is typed Object and every use of it is late-bound.
    ''' The towns archive path is read when the form is constructed (as in F_SchedaAnagrafica).
    ''' </summary>
    Dim g_StringaConnessioneDBCOMUNI = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & g_PercorsoArchivioComuni & ";Jet OLEDB:Database Password="

    Public DicituraIvaAnagrafica As String
    Dim FidoAnagrafica As Double
    Dim BloccaSuperamentoFidoAnagraficaSoloSeNonAmministratore As Boolean

    Dim BloccaSuperamentoFidoAnagrafica As Boolean
    Dim SplitPaymentAnagrafica As Boolean
    Dim AvvisaSuperamentoFidoInTuttiIDocumenti As Boolean

    Public CodiceUfficioAnagrafica As String
    Public PECAnagrafica As String
    Public CognomeAnagrafica As String
    Public NomeAnagrafica As String

    ''' <summary>
    ''' Starts as Point.Empty, which is (0, 0).
    ''' </summary>
    Dim PosizioneNascosta As System.Drawing.Point

    Public AggiornaComboIncaricati As Boolean
    Public AggiornaStatiAvanzamento As Boolean


    'Indici delle colonne delle righe
    Public Const NumColCodice As Integer = 0
    ''' <summary>
    ''' Each value is a column position in the row grid, not a column name, so it stays right only
    ''' while the columns keep this order. Being Public Const, the numbers are copied into any code
    ''' compiled against them, and that code must be rebuilt after a change.
    ''' </summary>
    Public Const NumColDescrizione As Integer = 1
    Public Const NumColUM As Integer = 2
    Public Const NumColQta As Integer = 3
    Public Const NumColPrezzoUnitario As Integer = 4
    Public Const NumColScontoTEXT As Integer = 5
    Public Const NumColSconto1 As Integer = 6
    Public Const NumColSconto2 As Integer = 7
    Public Const NumColCodiceIva As Integer = 8
    Public Const NumColPrezzoTotale As Integer = 9

    Public Const NumColIva As Integer = 16

    Dim NoMSGConfermaOperazione As Boolean
    Dim SchedaCreata As Boolean
    Dim SchedaCancellata As Boolean
    Dim SchedaModificata As Boolean

End Class
