' Stand-in for the Microsoft Jet 4.0 database engine (msjet40.dll) behind the OleDb types of OleDb.vb,
' ADOX and JRO: opens the ".mdb" as an SQLite file (Mono.Data.Sqlite), checks the database password
' the file was created with, keeps the ".ldb" lock file beside an open database as Jet does,
' translates the Jet SQL forms that the programs' statements use, and converts values to and from
' the Jet column types. Values are stored as Jet would compare them: dates as 'yyyy-MM-dd HH:mm:ss'
' text, Yes/No as -1/0.
Option Strict On
Option Explicit On

Imports System.Collections.Generic
Imports System.Data
Imports System.Data.OleDb
Imports System.Globalization
Imports System.IO
Imports System.Linq
Imports System.Security.Cryptography
Imports System.Text
Imports Mono.Data.Sqlite

Namespace Global.StubJet

    ''' <summary>The parts of a Jet OLE DB connection string.</summary>
    Friend NotInheritable Class JetStringa
        ''' <summary>Data Source as written (backslashes, maybe relative).</summary>
        Friend ReadOnly Origine As String = ""
        ''' <summary>Data Source as a path for this machine (slashes).</summary>
        Friend ReadOnly Percorso As String = ""
        Friend ReadOnly Provider As String = ""
        Friend ReadOnly Password As String = ""
        Friend ReadOnly ProprietaEstese As String = ""

        Friend Sub New(stringa As String)
            Dim b As New Common.DbConnectionStringBuilder()
            b.ConnectionString = If(stringa, "")
            Provider = Leggi(b, "Provider")
            Origine = Leggi(b, "Data Source").Trim()
            Percorso = Origine.Replace("\"c, "/"c)
            Password = Leggi(b, "Jet OLEDB:Database Password")
            ProprietaEstese = Leggi(b, "Extended Properties")
        End Sub

        Private Shared Function Leggi(b As Common.DbConnectionStringBuilder, chiave As String) As String
            Dim v As Object = Nothing
            If b.TryGetValue(chiave, v) AndAlso v IsNot Nothing Then Return v.ToString()
            Return ""
        End Function

        Friend ReadOnly Property IsJet As Boolean
            Get
                Return Provider.StartsWith("Microsoft.Jet.OLEDB", StringComparison.OrdinalIgnoreCase)
            End Get
        End Property

        Friend ReadOnly Property IsExcel As Boolean
            Get
                Return ProprietaEstese.IndexOf("Excel", StringComparison.OrdinalIgnoreCase) >= 0
            End Get
        End Property
    End Class

    ''' <summary>The engine: opening, statements, catalog, password.</summary>
    Friend NotInheritable Class JetMotore

        Friend Const TabellaPassword As String = "MSysPassword"

        Shared Sub New()
            JetFunzioni.Registra()
            AddHandler AppDomain.CurrentDomain.ProcessExit, AddressOf FineProcesso
        End Sub

        ''' <summary>At the end of the process (also by End) the open databases are closed.</summary>
        Private Shared Sub FineProcesso(sender As Object, e As EventArgs)
            OleDbConnection.ChiudiTutte()
            JetBlocco.RilasciaTutti()
        End Sub

        Private Sub New()
        End Sub

        ''' <summary>Opens the database of a connection string, as Jet does: the file must exist, be a
        ''' database, and the password must be the one it was created with.</summary>
        Friend Shared Function Apri(s As JetStringa, ByRef blocco As String) As SqliteConnection
            If Not s.IsJet Then
                ' Only the Jet provider is here: any other OLE DB provider (sqloledb...) has no server.
                Throw New OleDbException("[DBNETLIB][ConnectionOpen (Connect()).]SQL Server does not exist or access denied.")
            End If
            If s.IsExcel Then Return JetExcel.Apri(s)
            If s.Percorso = "" OrElse Not File.Exists(s.Percorso) Then Throw New OleDbException("Could not find file '" & s.Origine & "'.")
            Dim c = ApriFile(s.Percorso)
            Try
                Dim salvata As String
                Try
                    salvata = ImprontaSalvata(c)
                Catch ex As SqliteException
                    Throw New OleDbException("Unrecognized database format '" & s.Origine & "'.", ex)
                End Try
                If salvata <> "" AndAlso salvata <> Impronta(s.Password) Then Throw New OleDbException("Not a valid password.")
            Catch
                c.Dispose()
                Throw
            End Try
            blocco = s.Percorso
            JetBlocco.Prendi(blocco)
            Return c
        End Function

        Private Shared Function ApriFile(percorso As String) As SqliteConnection
            ' Write-ahead log: a connection writes while another one has a reader open, as with Jet.
            Dim c As New SqliteConnection("Data Source=" & percorso & ";Journal Mode=WAL")
            c.Open()
            Esegui(c, "PRAGMA busy_timeout=10000")
            Return c
        End Function

        ''' <summary>Creates an empty database file with its password (ADOX Catalog.Create).</summary>
        Friend Shared Sub CreaDatabase(percorso As String, password As String)
            Using c = ApriFile(percorso)
                ScriviPassword(c, password)
            End Using
        End Sub

        ''' <summary>Sets the password of a database file (JRO: the destination's own password).</summary>
        Friend Shared Sub ImpostaPassword(percorso As String, password As String)
            Using c = ApriFile(percorso)
                ScriviPassword(c, password)
            End Using
        End Sub

        Private Shared Sub ScriviPassword(c As SqliteConnection, password As String)
            Esegui(c, "DROP TABLE IF EXISTS [" & TabellaPassword & "]")
            If password = "" Then Return
            Esegui(c, "CREATE TABLE [" & TabellaPassword & "] (Impronta TEXT)")
            Using k As New SqliteCommand("INSERT INTO [" & TabellaPassword & "] (Impronta) VALUES (?)", c)
                k.Parameters.Add(New SqliteParameter() With {.Value = Impronta(password)})
                k.ExecuteNonQuery()
            End Using
        End Sub

        Private Shared Function ImprontaSalvata(c As SqliteConnection) As String
            Using k As New SqliteCommand("SELECT count(*) FROM sqlite_master WHERE type='table' AND name='" & TabellaPassword & "'", c)
                If Convert.ToInt64(k.ExecuteScalar()) = 0 Then Return ""
            End Using
            Using k As New SqliteCommand("SELECT Impronta FROM [" & TabellaPassword & "]", c)
                Return Convert.ToString(k.ExecuteScalar())
            End Using
        End Function

        Private Shared Function Impronta(password As String) As String
            Using h = SHA256.Create()
                Return BitConverter.ToString(h.ComputeHash(Encoding.UTF8.GetBytes(password))).Replace("-", "")
            End Using
        End Function

        Friend Shared Sub Esegui(c As SqliteConnection, sql As String)
            Using k As New SqliteCommand(sql, c)
                k.ExecuteNonQuery()
            End Using
        End Sub

        Friend Shared Sub Interrompi(c As SqliteConnection)
            Using k As New SqliteCommand("SELECT 1", c)
                k.Cancel()
            End Using
        End Sub

        Private Shared Function ConnessioneAperta(comando As OleDbCommand, metodo As String) As SqliteConnection
            Dim c = comando.Connection
            If c Is Nothing Then Throw New InvalidOperationException(metodo & ": Connection property has not been initialized.")
            If c.Interna Is Nothing Then Throw New InvalidOperationException(metodo & " requires an open and available Connection. The connection's current state is closed.")
            Return c.Interna
        End Function

        ''' <summary>The SQLite command for an OleDbCommand: the translated text and the parameter values
        ''' by position.</summary>
        Friend Shared Function Prepara(comando As OleDbCommand, metodo As String) As SqliteCommand
            Return Prepara(comando, metodo, Nothing)
        End Function

        Private Shared Function Prepara(comando As OleDbCommand, metodo As String, ByRef tipiAggregati As Dictionary(Of String, String)) As SqliteCommand
            Dim c = ConnessioneAperta(comando, metodo)
            Dim t = JetSql.Traduci(c, comando.CommandText, comando.Parameters)
            tipiAggregati = t.TipiAggregati
            Dim k As New SqliteCommand(t.Testo, c)
            k.CommandTimeout = comando.CommandTimeout
            For Each v In t.Valori
                k.Parameters.Add(New SqliteParameter() With {.Value = v})
            Next
            Return k
        End Function

        Friend Shared Function EseguiNonQuery(comando As OleDbCommand) As Integer
            Dim c = ConnessioneAperta(comando, "ExecuteNonQuery")
            Try
                Dim ddl = JetSql.EseguiDdl(c, comando.CommandText)
                If ddl.HasValue Then Return ddl.Value
                Using k = Prepara(comando, "ExecuteNonQuery")
                    Return k.ExecuteNonQuery()
                End Using
            Catch ex As SqliteException
                Throw ErroreJet(ex)
            End Try
        End Function

        Friend Shared Function EseguiLettura(comando As OleDbCommand, comportamento As CommandBehavior) As OleDbDataReader
            Dim tipiAggregati As Dictionary(Of String, String) = Nothing
            Dim k = Prepara(comando, "ExecuteReader", tipiAggregati)
            Try
                ' Closing the connection with the reader is done here, on the OleDb connection.
                Dim lettore = k.ExecuteReader(comportamento And Not CommandBehavior.CloseConnection)
                Return New OleDbDataReader(lettore, k, comando.Connection, (comportamento And CommandBehavior.CloseConnection) <> 0, tipiAggregati)
            Catch ex As SqliteException
                k.Dispose()
                Throw ErroreJet(ex)
            End Try
        End Function

        ''' <summary>An SQLite error in the words Jet uses for the same fault.</summary>
        Friend Shared Function ErroreJet(ex As SqliteException) As OleDbException
            Dim righe = ex.Message.Split({ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
            Dim m = If(righe.Length > 0, righe(righe.Length - 1).Trim(), ex.Message)
            Dim messaggio = m
            If m.StartsWith("no such table: ", StringComparison.Ordinal) Then
                messaggio = "The Microsoft Jet database engine cannot find the input table or query '" & m.Substring(15) & "'.  Make sure it exists and that its name is spelled correctly."
            ElseIf m.StartsWith("no such column: ", StringComparison.Ordinal) Then
                messaggio = "No value given for one or more required parameters."
            ElseIf m.StartsWith("table ", StringComparison.Ordinal) AndAlso m.EndsWith(" already exists", StringComparison.Ordinal) Then
                messaggio = "Table '" & m.Substring(6, m.Length - 6 - 15).Trim(""""c, "["c, "]"c) & "' already exists."
            ElseIf m.StartsWith("UNIQUE constraint failed", StringComparison.Ordinal) Then
                messaggio = "The changes you requested to the table were not successful because they would create duplicate values in the index, primary key, or relationship."
            ElseIf m.Contains("database is locked") Then
                messaggio = "Could not update; currently locked."
            ElseIf m.Contains("syntax error") Then
                ' The SQLite text is kept inside the parentheses. Jet's own syntax errors name the
                ' part of the statement instead, as in "Syntax error in FROM clause.", so the
                ' words here differ from Jet's for the same fault.
                messaggio = "Syntax error in SQL statement (" & m & ")."
            End If
            ' Any SQLite message not matched above passes with SQLite's own wording, where Jet
            ' would give its own.
            Return New OleDbException(messaggio, ex)
        End Function

        ''' <summary>The TABLES schema rowset.</summary>
        Friend Shared Function TabelleDelCatalogo(c As SqliteConnection, restrizioni As Object()) As DataTable
            Dim t As New DataTable("Tables")
            t.Columns.Add("TABLE_CATALOG", GetType(String))
            t.Columns.Add("TABLE_SCHEMA", GetType(String))
            t.Columns.Add("TABLE_NAME", GetType(String))
            t.Columns.Add("TABLE_TYPE", GetType(String))
            t.Columns.Add("TABLE_GUID", GetType(Guid))
            t.Columns.Add("DESCRIPTION", GetType(String))
            t.Columns.Add("TABLE_PROPID", GetType(Long))
            t.Columns.Add("DATE_CREATED", GetType(DateTime))
            t.Columns.Add("DATE_MODIFIED", GetType(DateTime))
            Dim nomeCercato = Restrizione(restrizioni, 2)
            Dim tipoCercato = Restrizione(restrizioni, 3)
            Using k As New SqliteCommand("SELECT name, type FROM sqlite_master WHERE type IN ('table','view') AND name NOT LIKE 'sqlite\_%' ESCAPE '\' ORDER BY name", c)
                Using r = k.ExecuteReader()
                    While r.Read()
                        Dim nome = r.GetString(0)
                        ' Only names starting with MSys count as system tables here, and once a
                        ' password is set that includes MSysPassword. Jet keeps the database
                        ' password in the file header rather than in a table, and lists its own
                        ' system tables, such as MSysObjects and MSysACEs.
                        Dim tipo = If(r.GetString(1) = "view", "VIEW", If(nome.StartsWith("MSys", StringComparison.OrdinalIgnoreCase), "SYSTEM TABLE", "TABLE"))
                        If nomeCercato IsNot Nothing AndAlso Not String.Equals(nome, nomeCercato, StringComparison.OrdinalIgnoreCase) Then Continue While
                        If tipoCercato IsNot Nothing AndAlso Not String.Equals(tipo, tipoCercato, StringComparison.OrdinalIgnoreCase) Then Continue While
                        ' Jet fills DATE_CREATED and DATE_MODIFIED for each table, but here they
                        ' are always Null.
                        t.Rows.Add(DBNull.Value, DBNull.Value, nome, tipo, DBNull.Value, DBNull.Value, DBNull.Value, DBNull.Value, DBNull.Value)
                    End While
                End Using
            End Using
            Return t
        End Function

        Private Shared Function Restrizione(restrizioni As Object(), i As Integer) As String
            If restrizioni Is Nothing OrElse restrizioni.Length <= i OrElse restrizioni(i) Is Nothing OrElse TypeOf restrizioni(i) Is DBNull Then Return Nothing
            Return restrizioni(i).ToString()
        End Function
    End Class

    ''' <summary>The ".ldb" lock file that Jet keeps beside an open database: it lists the processes that
    ''' have the database open and goes away when the last one closes it (the programs look for it before
    ''' compacting).</summary>
    Friend NotInheritable Class JetBlocco
        Private Shared ReadOnly Aperti As New Dictionary(Of String, Integer)

        Private Sub New()
        End Sub

        Private Shared Function FileLdb(percorsoDb As String) As String
            Return Path.ChangeExtension(Path.GetFullPath(percorsoDb), ".ldb")
        End Function

        Friend Shared Sub Prendi(percorsoDb As String)
            Dim ldb = FileLdb(percorsoDb)
            SyncLock Aperti
                Dim n As Integer
                Aperti.TryGetValue(ldb, n)
                If n = 0 Then AggiornaLdb(ldb, True)
                Aperti(ldb) = n + 1
            End SyncLock
        End Sub

        Friend Shared Sub Rilascia(percorsoDb As String)
            If percorsoDb = "" Then Return
            Dim ldb = FileLdb(percorsoDb)
            SyncLock Aperti
                Dim n As Integer
                If Not Aperti.TryGetValue(ldb, n) Then Return
                If n <= 1 Then
                    Aperti.Remove(ldb)
                    AggiornaLdb(ldb, False)
                Else
                    Aperti(ldb) = n - 1
                End If
            End SyncLock
        End Sub

        Friend Shared Sub RilasciaTutti()
            SyncLock Aperti
                For Each ldb In Aperti.Keys.ToList()
                    AggiornaLdb(ldb, False)
                Next
                Aperti.Clear()
            End SyncLock
        End Sub

        Private Shared Sub AggiornaLdb(ldb As String, aggiungi As Boolean)
            Try
                ' The lock file here holds one process id per line. Jet's ".ldb" holds 64-byte
                ' records with the computer name and the user name of each user, so a program that
                ' reads the file's content sees other data than under Jet.
                Dim io = Process.GetCurrentProcess().Id.ToString(CultureInfo.InvariantCulture)
                Dim righe = If(File.Exists(ldb), File.ReadAllLines(ldb).ToList(), New List(Of String))
                righe = righe.Where(Function(r) r <> io AndAlso ProcessoAttivo(r)).ToList()
                If aggiungi Then righe.Add(io)
                If righe.Count = 0 Then
                    File.Delete(ldb)
                Else
                    File.WriteAllLines(ldb, righe)
                End If
            Catch ex As IOException
                ' As Jet on a read-only folder: the database opens without its lock file.
            Catch ex As UnauthorizedAccessException
            End Try
        End Sub

        Private Shared Function ProcessoAttivo(pid As String) As Boolean
            Dim n As Integer
            If Not Integer.TryParse(pid, n) Then Return False
            Try
                Return Not Process.GetProcessById(n).HasExited
            Catch ex As ArgumentException
                Return False
            Catch ex As InvalidOperationException
                Return False
            End Try
        End Function
    End Class

    ''' <summary>Conversions between the values of the programs and the stored SQLite values.</summary>
    Friend NotInheritable Class JetValori
        Friend Const FormatoData As String = "yyyy-MM-dd HH:mm:ss"

        Private Sub New()
        End Sub

        ''' <summary>The .NET type Jet gives for a declared column type (Nothing for an expression).</summary>
        Friend Shared Function TipoDichiarato(dichiarato As String) As Type
            If String.IsNullOrEmpty(dichiarato) Then Return Nothing
            Dim nome = dichiarato.Trim().ToUpperInvariant()
            Dim p = nome.IndexOfAny({"("c, " "c})
            If p > 0 Then nome = nome.Substring(0, p)
            Select Case nome
                Case "COUNTER", "AUTOINCREMENT", "IDENTITY", "INTEGER", "INT", "LONG", "INTEGER4", "INT4"
                    Return GetType(Integer)
                Case "SMALLINT", "SHORT", "INTEGER2", "INT2"
                    Return GetType(Short)
                Case "BYTE", "TINYINT", "INTEGER1"
                    Return GetType(Byte)
                Case "DOUBLE", "FLOAT", "FLOAT8", "NUMBER", "IEEEDOUBLE"
                    Return GetType(Double)
                Case "SINGLE", "REAL", "FLOAT4", "IEEESINGLE"
                    Return GetType(Single)
                Case "CURRENCY", "MONEY", "DECIMAL", "NUMERIC", "DEC"
                    Return GetType(Decimal)
                Case "DATETIME", "DATE", "TIME", "TIMESTAMP"
                    Return GetType(DateTime)
                Case "YESNO", "BIT", "LOGICAL", "LOGICAL1", "BOOLEAN"
                    Return GetType(Boolean)
                Case "LONGBINARY", "OLEOBJECT", "GENERAL", "BINARY", "VARBINARY", "IMAGE", "BLOB"
                    Return GetType(Byte())
                Case "GUID", "UNIQUEIDENTIFIER"
                    Return GetType(Guid)
                Case Else
                    Return GetType(String)
            End Select
        End Function

        ''' <summary>The type of an expression column, from the storage class SQLite reports.</summary>
        Friend Shared Function TipoEspressione(tipoSqlite As Type) As Type
            If tipoSqlite Is GetType(Long) Then Return GetType(Integer)
            If tipoSqlite Is GetType(Double) OrElse tipoSqlite Is GetType(Byte()) Then Return tipoSqlite
            If tipoSqlite Is GetType(String) Then Return tipoSqlite
            Return GetType(Object)
        End Function

        ''' <summary>
        ''' The format stops at whole seconds, so any fraction of a second is dropped. Jet's
        ''' Date/Time value is a Double, which can keep the fraction.
        ''' </summary>
        Friend Shared Function TestoData(d As DateTime) As String
            Return d.ToString(FormatoData, CultureInfo.InvariantCulture)
        End Function

        ''' <summary>A date from a value: a Date, a stored date text, or a text in the current culture
        ''' (as Jet converts a text to a date).</summary>
        Friend Shared Function ProvaData(v As Object, ByRef d As DateTime) As Boolean
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return False
            If TypeOf v Is DateTime Then
                d = DirectCast(v, DateTime)
                Return True
            End If
            If TypeOf v Is Double OrElse TypeOf v Is Single OrElse TypeOf v Is Decimal OrElse TypeOf v Is Long OrElse TypeOf v Is Integer Then
                d = DateTime.FromOADate(Convert.ToDouble(v, CultureInfo.InvariantCulture))
                Return True
            End If
            Dim s = Convert.ToString(v, CultureInfo.InvariantCulture).Trim()
            If DateTime.TryParseExact(s, {FormatoData, "yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-dd"}, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return True
            Return DateTime.TryParse(s, CultureInfo.CurrentCulture, DateTimeStyles.AllowWhiteSpaces, d)
        End Function

        ''' <summary>A stored value as Jet returns it for the column type.</summary>
        Friend Shared Function DaSqlite(v As Object, tipo As Type) As Object
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return DBNull.Value
            If tipo Is Nothing Then
                ' An expression: integers as Jet's Long when they fit, and dates stored by this engine
                ' (FIRST/MAX of a date column...) as dates.
                If TypeOf v Is Long Then
                    Dim n = DirectCast(v, Long)
                    If n >= Integer.MinValue AndAlso n <= Integer.MaxValue Then Return CInt(n)
                    Return n
                End If
                Dim s = TryCast(v, String)
                Dim d As DateTime
                If s IsNot Nothing AndAlso s.Length = FormatoData.Length AndAlso DateTime.TryParseExact(s, FormatoData, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return d
                Return v
            End If
            If v.GetType() Is tipo Then Return v
            If tipo Is GetType(DateTime) Then
                Dim d As DateTime
                If ProvaData(v, d) Then Return d
                Return v
            End If
            If tipo Is GetType(Boolean) Then
                If TypeOf v Is String Then
                    Dim s = DirectCast(v, String)
                    Dim n As Double
                    If Double.TryParse(s, NumberStyles.Float, CultureInfo.InvariantCulture, n) Then Return n <> 0
                    Return Boolean.Parse(s)
                End If
                Return Convert.ToDouble(v, CultureInfo.InvariantCulture) <> 0
            End If
            If tipo Is GetType(String) Then
                If TypeOf v Is Byte() Then Return Encoding.Unicode.GetString(DirectCast(v, Byte()))
                Return Convert.ToString(v, CultureInfo.InvariantCulture)
            End If
            If tipo Is GetType(Byte()) Then
                If TypeOf v Is String Then Return Encoding.Unicode.GetBytes(DirectCast(v, String))
                Return v
            End If
            If tipo Is GetType(Guid) Then Return New Guid(Convert.ToString(v, CultureInfo.InvariantCulture))
            If TypeOf v Is String Then
                ' A number stored as text (SQLite keeps what it was given): Jet's own conversion.
                Dim n As Double
                If Double.TryParse(DirectCast(v, String), NumberStyles.Float, CultureInfo.InvariantCulture, n) Then Return Convert.ChangeType(n, tipo, CultureInfo.InvariantCulture)
                Return Convert.ChangeType(Double.Parse(DirectCast(v, String), CultureInfo.CurrentCulture), tipo, CultureInfo.InvariantCulture)
            End If
            If tipo Is GetType(Integer) AndAlso TypeOf v Is Long AndAlso (DirectCast(v, Long) > Integer.MaxValue OrElse DirectCast(v, Long) < Integer.MinValue) Then Return v
            Return Convert.ChangeType(v, tipo, CultureInfo.InvariantCulture)
        End Function

        ''' <summary>A value given to Jet (a parameter or a literal) as stored for a column of the declared
        ''' type (Nothing: as the value's own type asks). Raises Jet's "Data type mismatch" when Jet could
        ''' not convert it either.</summary>
        Friend Shared Function VersoSqlite(v As Object, dichiarato As String) As Object
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return DBNull.Value
            Dim tipo = TipoDichiarato(dichiarato)
            If tipo Is GetType(DateTime) Then
                Dim d As DateTime
                If Not ProvaData(v, d) Then Throw Incompatibile()
                Return TestoData(d)
            End If
            If tipo Is GetType(Boolean) Then
                Try
                    Return If(Microsoft.VisualBasic.CompilerServices.Conversions.ToBoolean(v), -1, 0)
                Catch ex As InvalidCastException
                    Throw Incompatibile()
                End Try
            End If
            If tipo IsNot Nothing AndAlso tipo IsNot GetType(String) AndAlso tipo IsNot GetType(Byte()) AndAlso tipo IsNot GetType(Guid) AndAlso TypeOf v Is String Then
                Try
                    Dim n = Microsoft.VisualBasic.CompilerServices.Conversions.ToDouble(v)
                    ' Text given for a Currency or Decimal column is stored as a Double here, with
                    ' a Double's precision.
                    If tipo Is GetType(Double) OrElse tipo Is GetType(Single) OrElse tipo Is GetType(Decimal) Then Return n
                    Return CLng(Math.Round(n))
                Catch ex As InvalidCastException
                    Throw Incompatibile()
                End Try
            End If
            If tipo Is GetType(String) AndAlso TypeOf v Is DateTime Then Return Microsoft.VisualBasic.CompilerServices.Conversions.ToString(DirectCast(v, DateTime))
            If TypeOf v Is DateTime Then Return TestoData(DirectCast(v, DateTime))
            If TypeOf v Is Boolean Then Return If(DirectCast(v, Boolean), -1, 0)
            ' Decimal values are stored as Double, so digits beyond a Double's precision are lost.
            ' Jet keeps Currency as a scaled 64-bit integer with four decimals, and Decimal with
            ' up to 28 digits.
            If TypeOf v Is Decimal Then Return Convert.ToDouble(v, CultureInfo.InvariantCulture)
            If TypeOf v Is Char Then Return v.ToString()
            If TypeOf v Is Guid Then Return DirectCast(v, Guid).ToString("B")
            If TypeOf v Is [Enum] Then Return Convert.ToInt64(v, CultureInfo.InvariantCulture)
            Return v
        End Function

        Friend Shared Function Incompatibile() As OleDbException
            Return New OleDbException("Data type mismatch in criteria expression.")
        End Function

        ''' <summary>The declared type that an OLE DB parameter type stands for (for the conversion of
        ''' the value), or Nothing.</summary>
        Friend Shared Function DichiaratoDa(tipo As OleDbType) As String
            Select Case tipo
                Case OleDbType.Date, OleDbType.DBDate, OleDbType.DBTime, OleDbType.DBTimeStamp, OleDbType.Filetime
                    Return "DATETIME"
                Case OleDbType.Boolean
                    Return "YESNO"
                Case OleDbType.Currency, OleDbType.Decimal, OleDbType.Numeric, OleDbType.VarNumeric
                    Return "CURRENCY"
                Case OleDbType.Double, OleDbType.Single
                    Return "DOUBLE"
                Case OleDbType.Integer, OleDbType.SmallInt, OleDbType.TinyInt, OleDbType.BigInt, OleDbType.UnsignedInt,
                     OleDbType.UnsignedSmallInt, OleDbType.UnsignedTinyInt, OleDbType.UnsignedBigInt
                    Return "LONG"
                Case Else
                    Return Nothing
            End Select
        End Function

        Friend Shared Function TipoOleDb(tipo As Type) As OleDbType
            If tipo Is GetType(Integer) Then Return OleDbType.Integer
            If tipo Is GetType(Short) Then Return OleDbType.SmallInt
            If tipo Is GetType(Byte) Then Return OleDbType.UnsignedTinyInt
            If tipo Is GetType(Long) Then Return OleDbType.BigInt
            If tipo Is GetType(Double) Then Return OleDbType.Double
            If tipo Is GetType(Single) Then Return OleDbType.Single
            If tipo Is GetType(Decimal) Then Return OleDbType.Currency
            If tipo Is GetType(DateTime) Then Return OleDbType.Date
            If tipo Is GetType(Boolean) Then Return OleDbType.Boolean
            If tipo Is GetType(Byte()) Then Return OleDbType.LongVarBinary
            If tipo Is GetType(Guid) Then Return OleDbType.Guid
            Return OleDbType.VarWChar
        End Function

        Friend Shared Function NomeTipoOleDb(tipo As Type) As String
            Select Case TipoOleDb(tipo)
                Case OleDbType.Integer : Return "DBTYPE_I4"
                Case OleDbType.SmallInt : Return "DBTYPE_I2"
                Case OleDbType.UnsignedTinyInt : Return "DBTYPE_UI1"
                Case OleDbType.BigInt : Return "DBTYPE_I8"
                Case OleDbType.Double : Return "DBTYPE_R8"
                Case OleDbType.Single : Return "DBTYPE_R4"
                Case OleDbType.Currency : Return "DBTYPE_CY"
                Case OleDbType.Date : Return "DBTYPE_DATE"
                Case OleDbType.Boolean : Return "DBTYPE_BOOL"
                Case OleDbType.LongVarBinary : Return "DBTYPE_BINARY"
                Case OleDbType.Guid : Return "DBTYPE_GUID"
                Case Else : Return "DBTYPE_WVARCHAR"
            End Select
        End Function

        Friend Shared Function DbTypeDa(tipo As OleDbType) As DbType
            Select Case tipo
                Case OleDbType.Integer : Return DbType.Int32
                Case OleDbType.SmallInt : Return DbType.Int16
                Case OleDbType.TinyInt : Return DbType.SByte
                Case OleDbType.UnsignedTinyInt : Return DbType.Byte
                Case OleDbType.BigInt : Return DbType.Int64
                Case OleDbType.Double : Return DbType.Double
                Case OleDbType.Single : Return DbType.Single
                Case OleDbType.Currency : Return DbType.Currency
                Case OleDbType.Decimal, OleDbType.Numeric, OleDbType.VarNumeric : Return DbType.Decimal
                Case OleDbType.Date, OleDbType.DBTimeStamp, OleDbType.Filetime : Return DbType.DateTime
                Case OleDbType.DBDate : Return DbType.Date
                Case OleDbType.DBTime : Return DbType.Time
                Case OleDbType.Boolean : Return DbType.Boolean
                Case OleDbType.Binary, OleDbType.VarBinary, OleDbType.LongVarBinary : Return DbType.Binary
                Case OleDbType.Guid : Return DbType.Guid
                ' OleDbParameter gives AnsiStringFixedLength for OleDbType.Char, not AnsiString.
                Case OleDbType.Char, OleDbType.VarChar, OleDbType.LongVarChar : Return DbType.AnsiString
                ' WChar, the unsigned SmallInt, Int and BigInt types, and Variant all fall here
                ' and give String. OleDbParameter gives StringFixedLength, UInt16, UInt32, UInt64
                ' and Object for them.
                Case Else : Return DbType.String
            End Select
        End Function

        Friend Shared Function OleDbTypeDa(tipo As DbType) As OleDbType
            Select Case tipo
                Case DbType.Int32 : Return OleDbType.Integer
                Case DbType.Int16 : Return OleDbType.SmallInt
                Case DbType.SByte : Return OleDbType.TinyInt
                Case DbType.Byte : Return OleDbType.UnsignedTinyInt
                Case DbType.Int64 : Return OleDbType.BigInt
                Case DbType.Double : Return OleDbType.Double
                Case DbType.Single : Return OleDbType.Single
                Case DbType.Currency : Return OleDbType.Currency
                Case DbType.Decimal : Return OleDbType.Decimal
                Case DbType.DateTime, DbType.DateTime2 : Return OleDbType.DBTimeStamp
                Case DbType.Date : Return OleDbType.DBDate
                Case DbType.Time : Return OleDbType.DBTime
                Case DbType.Boolean : Return OleDbType.Boolean
                Case DbType.Binary : Return OleDbType.VarBinary
                Case DbType.Guid : Return OleDbType.Guid
                ' OleDbParameter maps AnsiStringFixedLength to OleDbType.Char rather than VarChar.
                Case DbType.AnsiString, DbType.AnsiStringFixedLength : Return OleDbType.VarChar
                ' StringFixedLength, UInt16, UInt32, UInt64, VarNumeric and Object all end as
                ' VarWChar here. OleDbParameter gives WChar, UnsignedSmallInt, UnsignedInt,
                ' UnsignedBigInt, VarNumeric and Variant for them.
                Case Else : Return OleDbType.VarWChar
            End Select
        End Function
    End Class

End Namespace
