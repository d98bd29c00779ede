' Stand-in for the Microsoft Jet 4.0 OLE DB provider as the programs reach it through
' System.Data.OleDb (Mono has no OleDb). These types take the place of the framework's
' System.Data.OleDb types in each program that links stubs/Jet (Jet.props): an Access ".mdb" here is an
' SQLite file at the same path, opened through Mono.Data.Sqlite; an "Excel 8.0" data source is the
' workbook read through NPOI. Only the members the programs use. The engine is in JetMotore.vb.
Option Strict On
Option Explicit On

Imports System.Collections.Generic
Imports System.Data
Imports System.Data.Common
Imports Mono.Data.Sqlite
Imports StubJet

Namespace Global.System.Data.OleDb

    ''' <summary>A connection to a Jet database (an SQLite file) or to an Excel workbook.</summary>
    Public NotInheritable Class OleDbConnection
        Inherits DbConnection

        Private _stringa As String = ""
        Private _interna As SqliteConnection
        Private _blocco As String = ""
        Private _inChiusura As Boolean
        Private ReadOnly _lettori As New List(Of OleDbDataReader)
        ''' <summary>The connections open in this process: closed at its end (also by End), so each
        ''' database file is left whole and its lock file removed, as when the program closes them.</summary>
        Private Shared ReadOnly Aperte As New List(Of OleDbConnection)

        Public Sub New()
        End Sub

        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return _stringa
            End Get
            Set(value As String)
                If _interna IsNot Nothing Then Throw New InvalidOperationException("Not allowed to change the 'ConnectionString' property. The connection's current state is open.")
                _stringa = If(value, "")
            End Set
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property DataSource As String
            Get
                Return New JetStringa(_stringa).Origine
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                If _interna Is Nothing Then Throw New InvalidOperationException("Invalid operation. The connection is closed.")
                ' Returns a fixed version text, while the real OleDbConnection.ServerVersion asks
                ' the open provider for its version.
                Return "04.00.0000"
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return If(_interna Is Nothing, ConnectionState.Closed, ConnectionState.Open)
            End Get
        End Property

        Friend ReadOnly Property Interna As SqliteConnection
            Get
                Return _interna
            End Get
        End Property

        Public Overrides Sub Open()
            If _interna IsNot Nothing Then Throw New InvalidOperationException("The connection was not closed. The connection's current state is open.")
            _interna = JetMotore.Apri(New JetStringa(_stringa), _blocco)
            SyncLock Aperte
                Aperte.Add(Me)
            End SyncLock
            OnStateChange(New StateChangeEventArgs(ConnectionState.Closed, ConnectionState.Open))
        End Sub

        ''' <summary>Closes the connection and the readers still open on it.</summary>
        Public Overrides Sub Close()
            If _interna Is Nothing OrElse _inChiusura Then Return
            _inChiusura = True
            Try
                For Each lettore In _lettori.ToArray()
                    lettore.Close()
                Next
                _lettori.Clear()
                _interna.Dispose()
                _interna = Nothing
                JetBlocco.Rilascia(_blocco)
                _blocco = ""
                SyncLock Aperte
                    Aperte.Remove(Me)
                End SyncLock
            Finally
                _inChiusura = False
            End Try
            OnStateChange(New StateChangeEventArgs(ConnectionState.Open, ConnectionState.Closed))
        End Sub

        Friend Shared Sub ChiudiTutte()
            Dim tutte As OleDbConnection()
            SyncLock Aperte
                tutte = Aperte.ToArray()
            End SyncLock
            For Each c In tutte
                c.Close()
            Next
        End Sub

        Friend Sub LettoreAperto(lettore As OleDbDataReader)
            _lettori.Add(lettore)
        End Sub

        Friend Sub LettoreChiuso(lettore As OleDbDataReader)
            _lettori.Remove(lettore)
        End Sub

        Public Overrides Sub ChangeDatabase(value As String)
            Throw New OleDbException("The provider does not support changing the database of a Jet connection.")
        End Sub

        Protected Overrides Function BeginDbTransaction(isolationLevel As IsolationLevel) As DbTransaction
            If _interna Is Nothing Then Throw New InvalidOperationException("BeginTransaction requires an open and available Connection. The connection's current state is closed.")
            ' The isolation level is ignored, and the transaction returned is the SQLite one
            ' rather than an OleDbTransaction. The real class passes the level to the provider and
            ' returns an OleDbTransaction.
            Return _interna.BeginTransaction()
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New OleDbCommand("", Me)
        End Function

        ''' <summary>The catalog of tables (OleDbSchemaGuid.Tables), restricted by catalog, schema,
        ''' table name and table type as in OLE DB.</summary>
        Public Function GetOleDbSchemaTable(schema As Guid, restrictions As Object()) As DataTable
            If _interna Is Nothing Then Throw New InvalidOperationException("GetOleDbSchemaTable requires an open and available Connection. The connection's current state is closed.")
            ' Only the Tables rowset is served here, and any other schema Guid throws
            ' ArgumentException. The real GetOleDbSchemaTable accepts each rowset the provider
            ' supports, such as columns, indexes and procedures.
            If schema <> OleDbSchemaGuid.Tables Then Throw New ArgumentException("The schema " & schema.ToString() & " is not supported by the Jet stand-in.")
            Return JetMotore.TabelleDelCatalogo(_interna, restrictions)
        End Function

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>A Jet SQL statement; it is translated to SQLite when it runs.</summary>
    Public NotInheritable Class OleDbCommand
        Inherits DbCommand

        Private _testo As String = ""
        Private _connessione As OleDbConnection
        Private _transazione As DbTransaction
        Private ReadOnly _parametri As New OleDbParameterCollection()
        Private _attesa As Integer = 30
        Private _tipo As CommandType = CommandType.Text
        Private _visibile As Boolean = True
        Private _origineRighe As UpdateRowSource = UpdateRowSource.Both

        Public Sub New()
        End Sub

        Public Sub New(cmdText As String)
            _testo = If(cmdText, "")
        End Sub

        Public Sub New(cmdText As String, connection As OleDbConnection)
            _testo = If(cmdText, "")
            _connessione = connection
        End Sub

        Public Overrides Property CommandText As String
            Get
                Return _testo
            End Get
            Set(value As String)
                _testo = If(value, "")
            End Set
        End Property

        Public Overrides Property CommandTimeout As Integer
            Get
                Return _attesa
            End Get
            Set(value As Integer)
                _attesa = value
            End Set
        End Property

        Public Overrides Property CommandType As CommandType
            Get
                Return _tipo
            End Get
            Set(value As CommandType)
                _tipo = value
            End Set
        End Property

        Public Shadows Property Connection As OleDbConnection
            Get
                Return _connessione
            End Get
            Set(value As OleDbConnection)
                _connessione = value
            End Set
        End Property

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return _connessione
            End Get
            Set(value As DbConnection)
                _connessione = DirectCast(value, OleDbConnection)
            End Set
        End Property

        Public Shadows ReadOnly Property Parameters As OleDbParameterCollection
            Get
                Return _parametri
            End Get
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return _parametri
            End Get
        End Property

        Protected Overrides Property DbTransaction As DbTransaction
            Get
                Return _transazione
            End Get
            Set(value As DbTransaction)
                _transazione = value
            End Set
        End Property

        Public Overrides Property DesignTimeVisible As Boolean
            Get
                Return _visibile
            End Get
            Set(value As Boolean)
                _visibile = value
            End Set
        End Property

        Public Overrides Property UpdatedRowSource As UpdateRowSource
            Get
                Return _origineRighe
            End Get
            Set(value As UpdateRowSource)
                _origineRighe = value
            End Set
        End Property

        Public Overrides Sub Cancel()
            Dim c = _connessione
            If c IsNot Nothing AndAlso c.Interna IsNot Nothing Then JetMotore.Interrompi(c.Interna)
        End Sub

        Public Overrides Sub Prepare()
            Using comando = JetMotore.Prepara(Me, "Prepare")
                comando.Prepare()
            End Using
        End Sub

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New OleDbParameter()
        End Function

        Public Shadows Function CreateParameter() As OleDbParameter
            Return New OleDbParameter()
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Return JetMotore.EseguiNonQuery(Me)
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Using lettore = ExecuteReader()
                If lettore.Read() AndAlso lettore.FieldCount > 0 Then Return lettore.GetValue(0)
                Return Nothing
            End Using
        End Function

        Public Shadows Function ExecuteReader() As OleDbDataReader
            Return ExecuteReader(CommandBehavior.Default)
        End Function

        Public Shadows Function ExecuteReader(behavior As CommandBehavior) As OleDbDataReader
            Return JetMotore.EseguiLettura(Me, behavior)
        End Function

        Protected Overrides Function ExecuteDbDataReader(behavior As CommandBehavior) As DbDataReader
            Return ExecuteReader(behavior)
        End Function
    End Class

    ''' <summary>Rows of a Jet query, with the values in the .NET types Jet gives for the column types
    ''' (Integer for LONG/COUNTER, Date for DATETIME, Boolean for YESNO, Decimal for CURRENCY...).</summary>
    Public NotInheritable Class OleDbDataReader
        Inherits DbDataReader

        Private ReadOnly _lettore As SqliteDataReader
        Private ReadOnly _comando As SqliteCommand
        Private ReadOnly _connessione As OleDbConnection
        Private ReadOnly _chiudiConnessione As Boolean
        Private ReadOnly _tipiAggregati As Dictionary(Of String, String)
        Private _tipi As Type()
        Private _chiuso As Boolean

        Friend Sub New(lettore As SqliteDataReader, comando As SqliteCommand, connessione As OleDbConnection, chiudiConnessione As Boolean, tipiAggregati As Dictionary(Of String, String))
            _lettore = lettore
            _comando = comando
            _connessione = connessione
            _chiudiConnessione = chiudiConnessione
            _tipiAggregati = tipiAggregati
            LeggiTipi()
            connessione.LettoreAperto(Me)
        End Sub

        Private Sub LeggiTipi()
            ReDim _tipi(_lettore.FieldCount - 1)
            For i = 0 To _tipi.Length - 1
                Dim dichiarato = _lettore.GetDataTypeName(i)
                Dim nome = _lettore.GetName(i)
                If String.IsNullOrEmpty(dichiarato) AndAlso nome IsNot Nothing AndAlso _tipiAggregati.ContainsKey(nome) Then dichiarato = _tipiAggregati(nome)
                _tipi(i) = JetValori.TipoDichiarato(dichiarato)
            Next
        End Sub

        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return 0
            End Get
        End Property

        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return _tipi.Length
            End Get
        End Property

        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return _lettore.HasRows
            End Get
        End Property

        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return _chiuso
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return _lettore.RecordsAffected
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(ordinal As Integer) As Object
            Get
                Return GetValue(ordinal)
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(name As String) As Object
            Get
                Return GetValue(GetOrdinal(name))
            End Get
        End Property

        Public Overrides Function Read() As Boolean
            If _chiuso Then Throw New InvalidOperationException("Invalid attempt to call Read when reader is closed.")
            Return _lettore.Read()
        End Function

        Public Overrides Function NextResult() As Boolean
            Dim altro = _lettore.NextResult()
            If altro Then LeggiTipi()
            Return altro
        End Function

        Public Overrides Sub Close()
            If _chiuso Then Return
            _chiuso = True
            _lettore.Dispose()
            _comando.Dispose()
            _connessione.LettoreChiuso(Me)
            If _chiudiConnessione Then _connessione.Close()
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub

        Public Overrides Function GetName(ordinal As Integer) As String
            Return _lettore.GetName(ordinal)
        End Function

        Public Overrides Function GetOrdinal(name As String) As Integer
            For i = 0 To _tipi.Length - 1
                If String.Equals(_lettore.GetName(i), name, StringComparison.Ordinal) Then Return i
            Next
            For i = 0 To _tipi.Length - 1
                If String.Equals(_lettore.GetName(i), name, StringComparison.OrdinalIgnoreCase) Then Return i
            Next
            Throw New IndexOutOfRangeException(name)
        End Function

        Public Overrides Function GetDataTypeName(ordinal As Integer) As String
            Return JetValori.NomeTipoOleDb(GetFieldType(ordinal))
        End Function

        Public Overrides Function GetFieldType(ordinal As Integer) As Type
            If _tipi(ordinal) IsNot Nothing Then Return _tipi(ordinal)
            Return JetValori.TipoEspressione(_lettore.GetFieldType(ordinal))
        End Function

        Public Overrides Function GetValue(ordinal As Integer) As Object
            If _lettore.IsDBNull(ordinal) Then Return DBNull.Value
            Dim grezzo As Object
            Try
                grezzo = _lettore.GetValue(ordinal)
            Catch ex As FormatException
                ' A text that Mono.Data.Sqlite cannot read as the declared type: Jet's own
                ' conversion (by the current culture) is applied to the stored text.
                grezzo = _lettore.GetString(ordinal)
            End Try
            Return JetValori.DaSqlite(grezzo, _tipi(ordinal))
        End Function

        Public Overrides Function GetValues(values As Object()) As Integer
            Dim n = Math.Min(values.Length, _tipi.Length)
            For i = 0 To n - 1
                values(i) = GetValue(i)
            Next
            Return n
        End Function

        Public Overrides Function IsDBNull(ordinal As Integer) As Boolean
            Return _lettore.IsDBNull(ordinal)
        End Function

        Public Overrides Function GetBoolean(ordinal As Integer) As Boolean
            ' Each typed getter here converts the value with Convert, so GetInt32 on a Double
            ' column holding 2.0 gives 2. The real OleDbDataReader throws InvalidCastException
            ' when the column is not of the requested type.
            Return Convert.ToBoolean(GetValue(ordinal))
        End Function

        Public Overrides Function GetByte(ordinal As Integer) As Byte
            Return Convert.ToByte(GetValue(ordinal))
        End Function

        Public Overrides Function GetChar(ordinal As Integer) As Char
            Return Convert.ToChar(GetValue(ordinal))
        End Function

        Public Overrides Function GetDateTime(ordinal As Integer) As DateTime
            Return Convert.ToDateTime(GetValue(ordinal))
        End Function

        Public Overrides Function GetDecimal(ordinal As Integer) As Decimal
            Return Convert.ToDecimal(GetValue(ordinal))
        End Function

        Public Overrides Function GetDouble(ordinal As Integer) As Double
            Return Convert.ToDouble(GetValue(ordinal))
        End Function

        Public Overrides Function GetFloat(ordinal As Integer) As Single
            Return Convert.ToSingle(GetValue(ordinal))
        End Function

        Public Overrides Function GetGuid(ordinal As Integer) As Guid
            Dim v = GetValue(ordinal)
            If TypeOf v Is Guid Then Return DirectCast(v, Guid)
            Return New Guid(Convert.ToString(v))
        End Function

        Public Overrides Function GetInt16(ordinal As Integer) As Short
            Return Convert.ToInt16(GetValue(ordinal))
        End Function

        Public Overrides Function GetInt32(ordinal As Integer) As Integer
            Return Convert.ToInt32(GetValue(ordinal))
        End Function

        Public Overrides Function GetInt64(ordinal As Integer) As Long
            Return Convert.ToInt64(GetValue(ordinal))
        End Function

        Public Overrides Function GetString(ordinal As Integer) As String
            Return Convert.ToString(GetValue(ordinal))
        End Function

        Public Overrides Function GetBytes(ordinal As Integer, dataOffset As Long, buffer As Byte(), bufferOffset As Integer, length As Integer) As Long
            Dim dati = DirectCast(GetValue(ordinal), Byte())
            If buffer Is Nothing Then Return dati.Length
            Dim n = CInt(Math.Max(0, Math.Min(length, dati.Length - dataOffset)))
            If n > 0 Then Array.Copy(dati, dataOffset, buffer, bufferOffset, n)
            Return n
        End Function

        Public Overrides Function GetChars(ordinal As Integer, dataOffset As Long, buffer As Char(), bufferOffset As Integer, length As Integer) As Long
            Dim testo = GetString(ordinal)
            If buffer Is Nothing Then Return testo.Length
            Dim n = CInt(Math.Max(0, Math.Min(length, testo.Length - dataOffset)))
            If n > 0 Then testo.CopyTo(CInt(dataOffset), buffer, bufferOffset, n)
            Return n
        End Function

        Public Overrides Function GetEnumerator() As Collections.IEnumerator
            Return New DbEnumerator(Me)
        End Function

        ''' <summary>The schema of the columns (used by DataAdapter.Fill and the CommandBuilder), with
        ''' the Jet types in DataType.</summary>
        Public Overrides Function GetSchemaTable() As DataTable
            Dim schema = _lettore.GetSchemaTable()
            For Each riga As DataRow In schema.Rows
                Dim i = Convert.ToInt32(riga("ColumnOrdinal"))
                If i < _tipi.Length Then
                    Dim tipo = GetFieldType(i)
                    riga("DataType") = tipo
                    riga("ProviderType") = CInt(JetValori.TipoOleDb(tipo))
                    riga("IsLong") = (tipo Is GetType(Byte()) OrElse Convert.ToInt32(riga("ColumnSize")) = Integer.MaxValue)
                End If
            Next
            Return schema
        End Function
    End Class

    ''' <summary>A parameter of a Jet statement. Jet binds parameters by position (the '?' marks); the
    ''' names are not used for binding.</summary>
    Public NotInheritable Class OleDbParameter
        Inherits DbParameter

        Private _nome As String = ""
        Private _valore As Object
        Private _tipo As OleDbType = OleDbType.VarWChar
        Private _tipoImpostato As Boolean
        Private _direzione As ParameterDirection = ParameterDirection.Input
        Private _annullabile As Boolean
        Private _dimensione As Integer
        Private _colonna As String = ""
        Private _mappaNull As Boolean
        Private _versione As DataRowVersion = DataRowVersion.Current

        Public Sub New()
        End Sub

        Public Sub New(name As String, value As Object)
            _nome = If(name, "")
            _valore = value
        End Sub

        Public Sub New(name As String, dataType As OleDbType)
            _nome = If(name, "")
            OleDbType = dataType
        End Sub

        Public Property OleDbType As OleDbType
            Get
                If Not _tipoImpostato AndAlso _valore IsNot Nothing AndAlso Not TypeOf _valore Is DBNull Then Return JetValori.TipoOleDb(_valore.GetType())
                Return _tipo
            End Get
            Set(value As OleDbType)
                _tipo = value
                _tipoImpostato = True
            End Set
        End Property

        ''' <summary>True when the type was given by the caller (it then decides the conversion).</summary>
        Friend ReadOnly Property TipoImpostato As Boolean
            Get
                Return _tipoImpostato
            End Get
        End Property

        Public Overrides Property DbType As DbType
            Get
                Return JetValori.DbTypeDa(OleDbType)
            End Get
            Set(value As DbType)
                OleDbType = JetValori.OleDbTypeDa(value)
            End Set
        End Property

        Public Overrides Sub ResetDbType()
            _tipo = OleDbType.VarWChar
            _tipoImpostato = False
        End Sub

        Public Overrides Property Direction As ParameterDirection
            Get
                Return _direzione
            End Get
            Set(value As ParameterDirection)
                _direzione = value
            End Set
        End Property

        Public Overrides Property IsNullable As Boolean
            Get
                Return _annullabile
            End Get
            Set(value As Boolean)
                _annullabile = value
            End Set
        End Property

        Public Overrides Property ParameterName As String
            Get
                Return _nome
            End Get
            Set(value As String)
                _nome = If(value, "")
            End Set
        End Property

        Public Overrides Property Size As Integer
            Get
                Return _dimensione
            End Get
            Set(value As Integer)
                _dimensione = value
            End Set
        End Property

        Public Overrides Property SourceColumn As String
            Get
                Return _colonna
            End Get
            Set(value As String)
                _colonna = If(value, "")
            End Set
        End Property

        Public Overrides Property SourceColumnNullMapping As Boolean
            Get
                Return _mappaNull
            End Get
            Set(value As Boolean)
                _mappaNull = value
            End Set
        End Property

        Public Overrides Property SourceVersion As DataRowVersion
            Get
                Return _versione
            End Get
            Set(value As DataRowVersion)
                _versione = value
            End Set
        End Property

        Public Overrides Property Value As Object
            Get
                Return _valore
            End Get
            Set(value As Object)
                _valore = value
            End Set
        End Property

        Public Overrides Function ToString() As String
            Return _nome
        End Function
    End Class

    ''' <summary>The parameters of an OleDbCommand, in the order of the '?' marks.</summary>
    Public NotInheritable Class OleDbParameterCollection
        Inherits DbParameterCollection

        Private ReadOnly _lista As New List(Of OleDbParameter)
        Private ReadOnly _sync As New Object()

        Friend Sub New()
        End Sub

        Public Overloads Function Add(value As OleDbParameter) As OleDbParameter
            If value Is Nothing Then Throw New ArgumentNullException(NameOf(value))
            ' There is no check for a parameter already held by this or another collection, so the
            ' same OleDbParameter can be added twice. The real OleDbParameterCollection throws
            ' ArgumentException in both cases.
            _lista.Add(value)
            Return value
        End Function

        Public Overloads Function Add(parameterName As String, oleDbType As OleDbType) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, oleDbType))
        End Function

        Public Overloads Overrides Function Add(value As Object) As Integer
            Add(DirectCast(value, OleDbParameter))
            Return _lista.Count - 1
        End Function

        Public Function AddWithValue(parameterName As String, value As Object) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, value))
        End Function

        Public Overloads Overrides Sub AddRange(values As Array)
            For Each v In values
                Add(DirectCast(v, OleDbParameter))
            Next
        End Sub

        Public Overrides Sub Clear()
            _lista.Clear()
        End Sub

        Public Overloads Overrides Function Contains(value As Object) As Boolean
            Return _lista.Contains(TryCast(value, OleDbParameter))
        End Function

        Public Overloads Overrides Function Contains(value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Sub CopyTo(array As Array, index As Integer)
            DirectCast(_lista, Collections.ICollection).CopyTo(array, index)
        End Sub

        Public Overrides ReadOnly Property Count As Integer
            Get
                Return _lista.Count
            End Get
        End Property

        Public Overrides ReadOnly Property IsFixedSize As Boolean
            Get
                Return False
            End Get
        End Property

        Public Overrides ReadOnly Property IsReadOnly As Boolean
            Get
                Return False
            End Get
        End Property

        Public Overrides ReadOnly Property IsSynchronized As Boolean
            Get
                Return False
            End Get
        End Property

        Public Overrides ReadOnly Property SyncRoot As Object
            Get
                Return _sync
            End Get
        End Property

        Public Overrides Function GetEnumerator() As Collections.IEnumerator
            Return _lista.GetEnumerator()
        End Function

        Protected Overrides Function GetParameter(index As Integer) As DbParameter
            Return _lista(index)
        End Function

        Protected Overrides Function GetParameter(parameterName As String) As DbParameter
            Dim i = IndexOf(parameterName)
            If i < 0 Then Throw New IndexOutOfRangeException("An OleDbParameter with ParameterName '" & parameterName & "' is not contained by this OleDbParameterCollection.")
            Return _lista(i)
        End Function

        Public Overloads Overrides Function IndexOf(value As Object) As Integer
            Return _lista.IndexOf(TryCast(value, OleDbParameter))
        End Function

        Public Overloads Overrides Function IndexOf(parameterName As String) As Integer
            Return _lista.FindIndex(Function(p) String.Equals(p.ParameterName, parameterName, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Overrides Sub Insert(index As Integer, value As Object)
            _lista.Insert(index, DirectCast(value, OleDbParameter))
        End Sub

        Public Overrides Sub Remove(value As Object)
            ' A parameter not in the list is passed over silently here, since List.Remove just
            ' gives False. The real collection throws ArgumentException.
            _lista.Remove(DirectCast(value, OleDbParameter))
        End Sub

        Public Overloads Overrides Sub RemoveAt(index As Integer)
            _lista.RemoveAt(index)
        End Sub

        Public Overloads Overrides Sub RemoveAt(parameterName As String)
            ' An unknown name makes IndexOf give -1, so List.RemoveAt throws
            ' ArgumentOutOfRangeException, and SetParameter by name below does the same. The real
            ' collection throws IndexOutOfRangeException naming the parameter.
            _lista.RemoveAt(IndexOf(parameterName))
        End Sub

        Protected Overrides Sub SetParameter(index As Integer, value As DbParameter)
            _lista(index) = DirectCast(value, OleDbParameter)
        End Sub

        Protected Overrides Sub SetParameter(parameterName As String, value As DbParameter)
            _lista(IndexOf(parameterName)) = DirectCast(value, OleDbParameter)
        End Sub

        Default Public Shadows Property Item(index As Integer) As OleDbParameter
            Get
                Return _lista(index)
            End Get
            Set(value As OleDbParameter)
                _lista(index) = value
            End Set
        End Property

        Default Public Shadows Property Item(parameterName As String) As OleDbParameter
            Get
                Return DirectCast(GetParameter(parameterName), OleDbParameter)
            End Get
            Set(value As OleDbParameter)
                SetParameter(parameterName, value)
            End Set
        End Property
    End Class

    ''' <summary>Fills DataSets/DataTables from a Jet query and, with an OleDbCommandBuilder, writes
    ''' the changed rows back.</summary>
    Public NotInheritable Class OleDbDataAdapter
        Inherits DbDataAdapter

        ''' <summary>
        ''' Only RowUpdating is raised here. There is no RowUpdated event, which the real
        ''' OleDbDataAdapter raises after each row is sent.
        ''' </summary>
        Public Event RowUpdating As EventHandler(Of RowUpdatingEventArgs)

        Public Sub New()
        End Sub

        Public Sub New(selectCommand As OleDbCommand)
            Me.SelectCommand = selectCommand
        End Sub

        Public Sub New(selectCommandText As String, selectConnection As OleDbConnection)
            Me.SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        Public Sub New(selectCommandText As String, selectConnectionString As String)
            Me.SelectCommand = New OleDbCommand(selectCommandText, New OleDbConnection(selectConnectionString))
        End Sub

        Public Shadows Property SelectCommand As OleDbCommand
            Get
                Return DirectCast(MyBase.SelectCommand, OleDbCommand)
            End Get
            Set(value As OleDbCommand)
                MyBase.SelectCommand = value
            End Set
        End Property

        Protected Overrides Sub OnRowUpdating(value As RowUpdatingEventArgs)
            RaiseEvent RowUpdating(Me, value)
        End Sub
    End Class

    ''' <summary>Builds the INSERT, UPDATE and DELETE statements of an OleDbDataAdapter from its
    ''' SELECT, as the OleDb command builder does.</summary>
    Public NotInheritable Class OleDbCommandBuilder
        Inherits DbCommandBuilder

        Public Sub New()
            QuotePrefix = "["
            QuoteSuffix = "]"
        End Sub

        Public Sub New(adapter As OleDbDataAdapter)
            Me.New()
            DataAdapter = adapter
        End Sub

        Protected Overrides Sub ApplyParameterInfo(parameter As DbParameter, datarow As DataRow, statementType As StatementType, whereClause As Boolean)
            Dim tipo = TryCast(datarow(SchemaTableColumn.DataType), Type)
            If tipo IsNot Nothing Then DirectCast(parameter, OleDbParameter).OleDbType = JetValori.TipoOleDb(tipo)
        End Sub

        Protected Overloads Overrides Function GetParameterName(parameterOrdinal As Integer) As String
            Return "p" & parameterOrdinal.ToString(Globalization.CultureInfo.InvariantCulture)
        End Function

        Protected Overloads Overrides Function GetParameterName(parameterName As String) As String
            Return "@" & parameterName
        End Function

        Protected Overrides Function GetParameterPlaceholder(parameterOrdinal As Integer) As String
            Return "?"
        End Function

        Protected Overrides Sub SetRowUpdatingHandler(adapter As DbDataAdapter)
            Dim adattatore = DirectCast(adapter, OleDbDataAdapter)
            If adapter Is MyBase.DataAdapter Then
                RemoveHandler adattatore.RowUpdating, AddressOf GestisciRowUpdating
            Else
                AddHandler adattatore.RowUpdating, AddressOf GestisciRowUpdating
            End If
        End Sub

        Private Sub GestisciRowUpdating(sender As Object, e As RowUpdatingEventArgs)
            RowUpdatingHandler(e)
        End Sub
    End Class

    ''' <summary>An error reported by the Jet engine (message as Jet words it where the programs can
    ''' meet it).</summary>
    Public NotInheritable Class OleDbException
        Inherits Runtime.InteropServices.ExternalException

        Friend Sub New(message As String)
            ' Only the message, HRESULT and source are set. There is no Errors collection, which
            ' the real OleDbException fills with one OleDbError per provider error.
            MyBase.New(message, &H80004005)
            Source = "Microsoft JET Database Engine"
        End Sub

        Friend Sub New(message As String, inner As Exception)
            MyBase.New(message, inner)
            HResult = &H80004005
            Source = "Microsoft JET Database Engine"
        End Sub
    End Class

    ''' <summary>The OLE DB schema rowsets the programs ask for.</summary>
    Public NotInheritable Class OleDbSchemaGuid
        ''' <summary>
        ''' Only Tables is defined here. The real OleDbSchemaGuid has a field for each OLE DB schema
        ''' rowset, such as Columns, Indexes and Procedures.
        ''' </summary>
        Public Shared ReadOnly Tables As New Guid("c8b52229-5cf3-11ce-ade5-00aa0044773d")

        Private Sub New()
        End Sub
    End Class

    ''' <summary>The OLE DB data types (values of the DBTYPE enumeration).</summary>
    Public Enum OleDbType
        Empty = 0
        SmallInt = 2
        [Integer] = 3
        [Single] = 4
        [Double] = 5
        Currency = 6
        [Date] = 7
        BSTR = 8
        IDispatch = 9
        [Error] = 10
        [Boolean] = 11
        [Variant] = 12
        IUnknown = 13
        [Decimal] = 14
        TinyInt = 16
        UnsignedTinyInt = 17
        UnsignedSmallInt = 18
        UnsignedInt = 19
        BigInt = 20
        UnsignedBigInt = 21
        Filetime = 64
        Guid = 72
        Binary = 128
        [Char] = 129
        WChar = 130
        Numeric = 131
        DBDate = 133
        DBTime = 134
        DBTimeStamp = 135
        PropVariant = 138
        VarNumeric = 139
        VarChar = 200
        LongVarChar = 201
        VarWChar = 202
        LongVarWChar = 203
        VarBinary = 204
        LongVarBinary = 205
    End Enum

End Namespace
