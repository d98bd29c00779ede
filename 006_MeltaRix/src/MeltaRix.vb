' Holds the designer-side state of a Windows Forms window that moves data from an OleDb source
' into MySQL. It keeps two MySQL connections, one OleDb connection, licence and cloud-account
' fields, a desktop error-file path, and tables for barcodes and article codes sent.
Imports System.Security.Cryptography
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MeltaRix
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base form release its resources even if disposing the components
        ' throws.
        Try
            ' Components is Nothing when the designer created no non-visual components, and they
            ' are only released on explicit disposal, not from a finalizer.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ControllaCodiciDuplicati As System.Windows.Forms.Button

    Dim g_StringaConnessioneDBUtenti As String
    Dim g_Comando As String
    Dim g_ScadenzaLicenza As Date
    Dim g_UtenteDatabase As String
    Dim g_NomeDatabase As String
    Dim g_TipoLicenza As String
    Dim g_PartitaIvaDBCliente As String
    Dim g_PartitaIvaAccountCliente As String
    Dim g_PasswordArchivio As String = "<password-archivio>"
    Dim IPServerPrincipaleSQL As String = My.Settings.IPServerPrincipaleSQL
    Dim g_CloudCodeScaduto As Boolean
    Dim g_CloudCodeNonCorretto As Boolean
    Dim g_ScadenzaAccessoCloud As String
    Dim g_PartitaIvaCloud As String
    Dim g_EmailAssociataCloudCode As String
    Dim g_DataFinePeriodoTestCloud As String
    Dim g_DatabaseInCloudTEST As Boolean
    Dim g_DatabaseInCloudDaCreare As Boolean
    Dim UserServerSQL As String
    Dim PasswordServerSQL As String
    Dim g_NomeDataBaseinCloud As String
    Dim g_CloudCode As String

    ''' <summary>
    ''' These connections are created unopened with no connection string, which must be set before
    ''' Open is called.
    ''' </summary>
    Dim ConnessioneDBMySql_Dati As New MySqlConnection
    Dim ConnessioneDBMySql_File As New MySqlConnection
    Dim ConnessioneDBOrigine As New OleDbConnection

    ''' <summary>
    ''' Resolves per user, for example the current desktop folder followed by
    ''' \ErroreSollerixImport.txt.
    ''' </summary>
    Dim PercorsoFileErrore As String = Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & "\ErroreSollerixImport.txt"

    Dim ProceduraConclusaSenzaErrori As Boolean

    Dim TotaleMagazziniInDatabaseDaImportare As Integer

    ''' <summary>
    ''' Both tables start empty with no columns defined.
    ''' </summary>
    Dim DataTableTabellaCodiciABarre As New DataTable
    Dim CodiciArticoloInviati As New DataTable
    ''' <summary>
    ''' Starts at zero, as an uninitialized Integer does.
    ''' </summary>
    Dim CodiciArticoloDuplicatiTrovati As Integer

    Dim NomeFittizioTabellaRiallineamentoDati As String = "Riallineamento Dati"

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
