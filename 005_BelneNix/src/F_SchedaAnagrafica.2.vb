Imports System.Data.OleDb
Partial Public Class F_SchedaAnagrafica
    Inherits System.Windows.Forms.Form

    'Richiesto da Progettazione Windows Form

    Dim PrimoLoad As Boolean = True
    ''''DICHIARAZIONI CONNESSIONE DB TABELLE COMUNI E RAPPRESENTANTI FISCALI/LEGALI
    Dim ConnessioneDBCOMUNI As New System.Data.OleDb.OleDbConnection
    ''' <summary>
    ''' The path is read when the form is constructed, so g_PercorsoArchivioComuni must be set
    ''' before creating the form; later changes are not picked up.
    ''' </summary>
    Dim g_StringaConnessioneDBCOMUNI = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & g_PercorsoArchivioComuni & ";Jet OLEDB:Database Password="

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs even if releasing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
