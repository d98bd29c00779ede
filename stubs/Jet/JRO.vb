' Stand-in for JRO (Microsoft Jet and Replication Objects, a Windows COM library): JetEngine.
' CompactDatabase writes a compacted copy of a database of the Jet stand-in (JetMotore.vb) to a new
' file, which gets the password of the destination connection string.
Option Strict On
Option Explicit On

Imports System.Data.OleDb
Imports System.IO
Imports System.Runtime.InteropServices
Imports StubJet

Namespace Global.JRO

    Public Class JetEngine
        ''' <summary>Compacts the source database into the destination file, which must not exist.</summary>
        Public Sub CompactDatabase(SourceConnection As String, Destconnection As String)
            Dim destinazione As New JetStringa(Destconnection)
            If destinazione.Percorso = "" Then Throw New COMException("Could not find file '" & destinazione.Origine & "'.", &H80004005)
            If File.Exists(destinazione.Percorso) Then Throw New COMException("Database already exists.", &H80040E17)
            Using origine As New OleDbConnection(SourceConnection)
                Try
                    origine.Open()
                Catch ex As OleDbException
                    Throw New COMException(ex.Message, ex.ErrorCode)
                End Try
                JetMotore.Esegui(origine.Interna, "VACUUM INTO '" & destinazione.Percorso.Replace("'", "''") & "'")
            End Using
            JetMotore.ImpostaPassword(destinazione.Percorso, destinazione.Password)
        End Sub
    End Class

End Namespace
