' Stand-in for ADOX (Microsoft ADO Ext. for DDL and Security, a Windows COM library): the Catalog,
' Table and Key classes the programs create. Catalog.Create makes the new database file of the Jet
' stand-in (JetMotore.vb): an empty SQLite file that keeps the "Jet OLEDB:Database Password" it was
' created with.
Option Strict On
Option Explicit On

Imports System.IO
Imports System.Runtime.InteropServices
Imports StubJet

Namespace Global.ADOX

    Public Class Catalog
        ''' <summary>Creates the database the connection string names; it must not exist yet.</summary>
        Public Sub Create(ConnectString As String)
            Dim s As New JetStringa(ConnectString)
            If Not s.IsJet Then Throw New COMException("Provider cannot be found. It may not be properly installed.", &H800A0E7A)
            If s.Percorso = "" Then Throw New COMException("Could not find file '" & s.Origine & "'.", &H80004005)
            If File.Exists(s.Percorso) Then Throw New COMException("Database already exists.", &H80040E17)
            Dim cartella = Path.GetDirectoryName(Path.GetFullPath(s.Percorso))
            If Not Directory.Exists(cartella) Then Throw New COMException("Could not find file '" & s.Origine & "'.", &H80004005)
            JetMotore.CreaDatabase(s.Percorso, s.Password)
        End Sub
    End Class

    Public Class Table
        Public Property Name As String = ""
    End Class

    Public Class Key
        Public Property Name As String = ""
    End Class

End Namespace
