' Downloads the purchase orders received by one customer from a JSON web service and stores each
' new order, with its document, attachments and outcome, in a local password-protected Jet
' database under the ApplicationData folder. Form1_Load reads the software name and settings from
' INI files, creates or extends the schema when the database file is missing or its stored version
' differs, marks the run InCorso and calls LeggiDati. LeggiDati posts the order query and puts the
' formatted reply in the Risposta text box. AggiornaSituazioneDB parses that text, skips orders
' already stored for the customer code, calls the Trova... methods for the extra requests and
' calls the Salva...InDB methods for the inserts. The StatoAggiornamento key of FE-<name>.ini
' holds the run's state: InCorso, Eseguito, or an error or service message. The process is ended
' with End after LeggiDati completes and from the error handlers of the load, download, update and
' save methods.
Imports System.Net
Imports System.Text
Imports System.IO
Imports Newtonsoft.Json


Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Runtime.InteropServices.Marshal
Imports System.Runtime.InteropServices
Imports System.Security
Imports Microsoft.Win32

Public Class Form1
    ''' <summary>
    ''' When True, Form1_Load skips the Parametri.ini name check, uses a fixed software name and
    ''' hard-coded test credentials, and posts to the test endpoint instead of
    ''' My.Settings.URLWebService.
    ''' </summary>
    Private AmbienteTest As Boolean = False

    Dim g_UtilizzaWebService2CSolProduzione As Boolean
    Dim g_NomeSoftware As String
    Dim g_VersioneSoftware As String

    Private StringaConnessioneDBNSO As String
    ''' <summary>
    ''' Shared connection used by the reader-based queries (version read and write, duplicate
    ''' check). It is opened in Form1_Load before LeggiDati and closed by the error handlers and on
    ''' FormClosing. The data adapters in the Salva...InDB methods open their own connections from
    ''' its ConnectionString instead.
    ''' </summary>
    Private ConnessioneDBNSO As New OleDbConnection

    Dim g_CodiceClientezalvoVo As String
    Dim g_PasswordCifratazalvoVo As String
    Dim g_PercorsoDBNSO As String
    Dim g_PercorsoDB As String
    ''' <summary>
    ''' Jet database password, applied both when CreaDBNSOSollerix creates the .mdb file and in the
    ''' connection string built in Form1_Load; the two must match or the file cannot be opened.
    ''' </summary>
    Dim g_PasswordArchivio As String = "PASSWORD_ARCHIVIO"

    Dim g_FileNSOINI As String
    Dim g_CartellaCondivisa As String

    ''' <summary>
    ''' Holds the last match found by GetJson across its recursive calls; as a form field its value
    ''' survives from one GetJson call to the next.
    ''' </summary>
    Dim RisultatoTMP As String

    ''' <summary>
    ''' Scratch buffer for SQL text, overwritten by each statement that CreaDBNSOSollerix and
    ''' InserisciVersioneSoftwareInDB build; nothing reads it between methods.
    ''' </summary>
    Dim g_Comando As String

    ''' <summary>
    ''' Bounds of the order search: Form1_Load first loads the INI text into them, then replaces it
    ''' with the yyyy-MM-ddTHH:mm:ss strings that LeggiDati puts in IssueDateRange.
    ''' </summary>
    Dim Dal As String
    Dim Al As String
    Dim g_URLWebService As String

    ''' <summary>
    ''' Win32 INI reader used by LeggiSuIni: it copies the value, or lpDefault when the section or
    ''' key is absent, into the caller's buffer and returns the number of characters copied.
    ''' </summary>
    Private Declare Auto Function GetPrivateProfileString Lib "kernel32.dll" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' Win32 INI writer used by ScriviSuIni: it creates the file or section when needed and returns
    ''' zero on failure, nonzero on success.
    ''' </summary>
    Private Declare Auto Function WritePrivateProfileString Lib "kernel32.dll" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer


    ''' <summary>
    ''' Creates the .mdb file when it does not exist, then issues one CREATE TABLE and a series of
    ''' ALTER TABLE ADD COLUMN statements for the four tables the program uses. It needs
    ''' StringaConnessioneDBNSO already built, so Form1_Load must set it first. It works on its own
    ''' local connection, not the shared one.
    ''' </summary>
    Public Sub CreaDBNSOSollerix()
        ' Errors are ignored statement by statement, so on an existing database a table or column
        ' that is already there makes only its own statement fail while the remaining ones still
        ' run; this is what lets the same routine add new columns when the version changes.
        On Error Resume Next

        Dim ObjCmdLocal As New OleDbCommand
        Dim ConnessioneDBNSOLocal As New OleDbConnection
        Dim Catalog As New ADOX.Catalog
        Dim Tabella As New ADOX.Table
        Dim PrimaryKey As New ADOX.Key
        Dim NomeTabellaTMP As String

        ' ADOX creates an empty Jet 4.0 file protected with g_PasswordArchivio; on an existing
        ' file this step is skipped and only the statements below run.
        If System.IO.File.Exists(g_PercorsoDBNSO) = False Then
            Catalog.Create("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & g_PercorsoDBNSO & ";Jet OLEDB:Database Password=" & g_PasswordArchivio)
        End If


        ConnessioneDBNSOLocal.ConnectionString = StringaConnessioneDBNSO
        ConnessioneDBNSOLocal.Open()
        ObjCmdLocal = New OleDbCommand

        ' One row per received order: Indice is an autonumber key, CodiceUtente2C plus Id identify
        ' the order for OrdineGiaPresenteInDB, and FileDocumento holds the decoded order document
        ' bytes.
        NomeTabellaTMP = "TabellaOrdiniRicevuti"

        g_Comando = "CREATE TABLE " & NomeTabellaTMP & " "
        ObjCmdLocal.CommandText = g_Comando
        ObjCmdLocal.Connection = ConnessioneDBNSOLocal
        ObjCmdLocal.ExecuteNonQuery()
        ObjCmdLocal.Dispose()

        ' COUNTER is Jet's autonumber type; the Salva...InDB methods never assign Indice, so the
        ' database fills it on insert.
        g_Comando = "ALTER TABLE " & NomeTabellaTMP & " ADD COLUMN Indice COUNTER PRIMARY KEY"
        ObjCmdLocal.CommandText = g_Comando
        ObjCmdLocal.Connection = ConnessioneDBNSOLocal
        ObjCmdLocal.ExecuteNonQuery()
        ObjCmdLocal.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabellaTMP & " ADD COLUMN CodiceUtente2C TEXT(100)"
        ObjCmdLocal.CommandText = g_Comando
        ObjCmdLocal.Connection = ConnessioneDBNSOLocal
        ObjCmdLocal.ExecuteNonQuery()
        ObjCmdLocal.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabellaTMP & " ADD COLUMN Id TEXT(255)"
        ObjCmdLocal.CommandText = g_Comando
        ObjCmdLocal.Connection = ConnessioneDBNSOLocal
        ObjCmdLocal.ExecuteNonQuery()
        ObjCmdLocal.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabellaTMP & " ADD COLUMN DataOrdine DATETIME"
        ObjCmdLocal.CommandText = g_Comando
        ObjCmdLocal.Connection = ConnessioneDBNSOLocal
        ObjCmdLocal.ExecuteNonQuery()
        ObjCmdLocal.Dispose()
        g_Comando = "ALTER TABLE " & NomeTabellaTMP & " ADD COLUMN DataTermine DATETIME"
        ObjCmdLocal.CommandText = g_Comando
        ObjCmdLocal.Connection = ConnessioneDBNSOLocal
        ObjCmdLocal.ExecuteNonQuery()
        ObjCmdLocal.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabellaTMP & " ADD COLUMN MittenteAcquirente TEXT(255)"
        ObjCmdLocal.CommandText = g_Comando
        ObjCmdLocal.Connection = ConnessioneDBNSOLocal
        ObjCmdLocal.ExecuteNonQuery()
        ObjCmdLocal.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabellaTMP & " ADD COLUMN NomeFileDocumento TEXT(255)"
        ObjCmdLocal.CommandText = g_Comando
        ObjCmdLocal.Connection = ConnessioneDBNSOLocal
        ObjCmdLocal.ExecuteNonQuery()
        ObjCmdLocal.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabellaTMP & " ADD COLUMN FileDocumento LONGBINARY"
        ObjCmdLocal.CommandText = g_Comando
        ObjCmdLocal.Connection = ConnessioneDBNSOLocal
        ObjCmdLocal.ExecuteNonQuery()
        ObjCmdLocal.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabellaTMP & " ADD COLUMN PartitaIvaMittenteAcquirente TEXT(50)"
        ObjCmdLocal.CommandText = g_Comando
        ObjCmdLocal.Connection = ConnessioneDBNSOLocal
        ObjCmdLocal.ExecuteNonQuery()
        ObjCmdLocal.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabellaTMP & " ADD COLUMN ImportoIVA DOUBLE"
        ObjCmdLocal.CommandText = g_Comando
        ObjCmdLocal.Connection = ConnessioneDBNSOLocal
        ObjCmdLocal.ExecuteNonQuery()
        ObjCmdLocal.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabellaTMP & " ADD COLUMN TotaleDocumento DOUBLE"
        ObjCmdLocal.CommandText = g_Comando
        ObjCmdLocal.Connection = ConnessioneDBNSOLocal
        ObjCmdLocal.ExecuteNonQuery()
        ObjCmdLocal.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabellaTMP & " ADD COLUMN DataRicezione DATETIME"
        ObjCmdLocal.CommandText = g_Comando
        ObjCmdLocal.Connection = ConnessioneDBNSOLocal
        ObjCmdLocal.ExecuteNonQuery()
        ObjCmdLocal.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabellaTMP & " ADD COLUMN OriginatorDocumentReferenceID TEXT(50)"
        ObjCmdLocal.CommandText = g_Comando
        ObjCmdLocal.Connection = ConnessioneDBNSOLocal
        ObjCmdLocal.ExecuteNonQuery()
        ObjCmdLocal.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabellaTMP & " ADD COLUMN ContractID TEXT(50)"
        ObjCmdLocal.CommandText = g_Comando
        ObjCmdLocal.Connection = ConnessioneDBNSOLocal
        ObjCmdLocal.ExecuteNonQuery()
        ObjCmdLocal.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabellaTMP & " ADD COLUMN IDDocumento TEXT(50)"
        ObjCmdLocal.CommandText = g_Comando
        ObjCmdLocal.Connection = ConnessioneDBNSOLocal
        ObjCmdLocal.ExecuteNonQuery()
        ObjCmdLocal.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabellaTMP & " ADD COLUMN Stato TEXT(50)"
        ObjCmdLocal.CommandText = g_Comando
        ObjCmdLocal.Connection = ConnessioneDBNSOLocal
        ObjCmdLocal.ExecuteNonQuery()
        ObjCmdLocal.Dispose()


        ' Single-row table read by LeggiVersioneSuDatabase and written by
        ' InserisciVersioneSoftwareInDB to record which schema version the file has.
        NomeTabellaTMP = "TabellaVersioneSoftware"

        g_Comando = "CREATE TABLE " & NomeTabellaTMP & " "
        ObjCmdLocal.CommandText = g_Comando
        ObjCmdLocal.Connection = ConnessioneDBNSOLocal
        ObjCmdLocal.ExecuteNonQuery()
        ObjCmdLocal.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabellaTMP & " ADD COLUMN Indice COUNTER PRIMARY KEY"
        ObjCmdLocal.CommandText = g_Comando
        ObjCmdLocal.Connection = ConnessioneDBNSOLocal
        ObjCmdLocal.ExecuteNonQuery()
        ObjCmdLocal.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabellaTMP & " ADD COLUMN Versione TEXT(50)"
        ObjCmdLocal.CommandText = g_Comando
        ObjCmdLocal.Connection = ConnessioneDBNSOLocal
        ObjCmdLocal.ExecuteNonQuery()
        ObjCmdLocal.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabellaTMP & " ADD COLUMN NomeSoftware TEXT(50)"
        ObjCmdLocal.CommandText = g_Comando
        ObjCmdLocal.Connection = ConnessioneDBNSOLocal
        ObjCmdLocal.ExecuteNonQuery()
        ObjCmdLocal.Dispose()

        ' Attachments, linked to their order by IdOrdine, which holds the order Id and not its
        ' Indice; SalvaAllegatoInDB fills it.
        NomeTabellaTMP = "TabellaAllegati"

        g_Comando = "CREATE TABLE " & NomeTabellaTMP & " "
        ObjCmdLocal.CommandText = g_Comando
        ObjCmdLocal.Connection = ConnessioneDBNSOLocal
        ObjCmdLocal.ExecuteNonQuery()
        ObjCmdLocal.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabellaTMP & " ADD COLUMN Indice COUNTER PRIMARY KEY"
        ObjCmdLocal.CommandText = g_Comando
        ObjCmdLocal.Connection = ConnessioneDBNSOLocal
        ObjCmdLocal.ExecuteNonQuery()
        ObjCmdLocal.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabellaTMP & " ADD COLUMN CodiceUtente2C TEXT(100)"
        ObjCmdLocal.CommandText = g_Comando
        ObjCmdLocal.Connection = ConnessioneDBNSOLocal
        ObjCmdLocal.ExecuteNonQuery()
        ObjCmdLocal.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabellaTMP & " ADD COLUMN IdOrdine TEXT(255)"
        ObjCmdLocal.CommandText = g_Comando
        ObjCmdLocal.Connection = ConnessioneDBNSOLocal
        ObjCmdLocal.ExecuteNonQuery()
        ObjCmdLocal.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabellaTMP & " ADD COLUMN NomeFileDocumento TEXT(255)"
        ObjCmdLocal.CommandText = g_Comando
        ObjCmdLocal.Connection = ConnessioneDBNSOLocal
        ObjCmdLocal.ExecuteNonQuery()
        ObjCmdLocal.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabellaTMP & " ADD COLUMN FileDocumento LONGBINARY"
        ObjCmdLocal.CommandText = g_Comando
        ObjCmdLocal.Connection = ConnessioneDBNSOLocal
        ObjCmdLocal.ExecuteNonQuery()
        ObjCmdLocal.Dispose()

        
        ' Outcomes received for an order, also linked by IdOrdine; SalvaEsitoInDB adds a row when
        ' TrovaEsito returns a non-blank code.
        NomeTabellaTMP = "TabellaEsiti"

        g_Comando = "CREATE TABLE " & NomeTabellaTMP & " "
        ObjCmdLocal.CommandText = g_Comando
        ObjCmdLocal.Connection = ConnessioneDBNSOLocal
        ObjCmdLocal.ExecuteNonQuery()
        ObjCmdLocal.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabellaTMP & " ADD COLUMN Indice COUNTER PRIMARY KEY"
        ObjCmdLocal.CommandText = g_Comando
        ObjCmdLocal.Connection = ConnessioneDBNSOLocal
        ObjCmdLocal.ExecuteNonQuery()
        ObjCmdLocal.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabellaTMP & " ADD COLUMN CodiceUtente2C TEXT(100)"
        ObjCmdLocal.CommandText = g_Comando
        ObjCmdLocal.Connection = ConnessioneDBNSOLocal
        ObjCmdLocal.ExecuteNonQuery()
        ObjCmdLocal.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabellaTMP & " ADD COLUMN IdOrdine TEXT(255)"
        ObjCmdLocal.CommandText = g_Comando
        ObjCmdLocal.Connection = ConnessioneDBNSOLocal
        ObjCmdLocal.ExecuteNonQuery()
        ObjCmdLocal.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabellaTMP & " ADD COLUMN CodiceEsito TEXT(255)"
        ObjCmdLocal.CommandText = g_Comando
        ObjCmdLocal.Connection = ConnessioneDBNSOLocal
        ObjCmdLocal.ExecuteNonQuery()
        ObjCmdLocal.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabellaTMP & " ADD COLUMN TipoEsito TEXT(255)"
        ObjCmdLocal.CommandText = g_Comando
        ObjCmdLocal.Connection = ConnessioneDBNSOLocal
        ObjCmdLocal.ExecuteNonQuery()
        ObjCmdLocal.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabellaTMP & " ADD COLUMN DescrizioneEsito TEXT(255)"
        ObjCmdLocal.CommandText = g_Comando
        ObjCmdLocal.Connection = ConnessioneDBNSOLocal
        ObjCmdLocal.ExecuteNonQuery()
        ObjCmdLocal.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabellaTMP & " ADD COLUMN NomeFileEsito TEXT(255)"
        ObjCmdLocal.CommandText = g_Comando
        ObjCmdLocal.Connection = ConnessioneDBNSOLocal
        ObjCmdLocal.ExecuteNonQuery()
        ObjCmdLocal.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabellaTMP & " ADD COLUMN FileEsito LONGBINARY"
        ObjCmdLocal.CommandText = g_Comando
        ObjCmdLocal.Connection = ConnessioneDBNSOLocal
        ObjCmdLocal.ExecuteNonQuery()
        ObjCmdLocal.Dispose()

        ConnessioneDBNSOLocal.Close()

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Closes the shared connection if it is still open when the form closes; the adapters' own
    ''' connections are opened and closed by the adapters themselves.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyClass.FormClosing

        If ConnessioneDBNSO.State = ConnectionState.Open Then ConnessioneDBNSO.Close()

    End Sub


    ''' <summary>
    ''' Entry point of the whole run. It builds paths and the connection string from the software
    ''' name, brings the database schema up to date, reads credentials and the date range from the
    ''' INI file, marks the run as InCorso and calls LeggiDati. The form does not stay open for use,
    ''' because End follows both LeggiDati and the error handler.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        On Error GoTo PROC_Err

        Dim TestEsistenzaTabelle As Boolean

        ' Parametri.ini sits next to the executable; its NomeSoftware value names the
        ' ApplicationData subfolder and the FE-<name>.ini file used for everything else.
        g_NomeSoftware = LeggiSuIni(My.Application.Info.DirectoryPath + "\Parametri.ini", "Generali", "NomeSoftware")


        If AmbienteTest = False Then
            ' Without a name there is no folder to work in, so outside test mode the process stops
            ' here without writing any status.
            If g_NomeSoftware = "" Then End
        End If

        If AmbienteTest = True Then g_NomeSoftware = "BelneNix"

        ' The database, the FE-<name>.ini file and the Temp folder used for attachment files all
        ' live in the same ApplicationData\<name> folder, held in g_CartellaCondivisa.
        g_PercorsoDBNSO = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\" & g_NomeSoftware & "\" & "DBNSO.mdb"

        g_FileNSOINI = "FE-" & g_NomeSoftware & ".ini"
        g_CartellaCondivisa = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\" & g_NomeSoftware

        StringaConnessioneDBNSO = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & g_PercorsoDBNSO & ";Jet OLEDB:Database Password=" & g_PasswordArchivio
        ConnessioneDBNSO.ConnectionString = StringaConnessioneDBNSO

        Me.Text = g_NomeSoftware & "    -    NSO"

        ' The schema is built or extended when the file is missing or when the version stored in
        ' it differs from g_VersioneSoftware.
        TestEsistenzaTabelle = False

        If System.IO.File.Exists(g_PercorsoDBNSO) = False Then
            TestEsistenzaTabelle = True
        End If

        '''''''''''' ATTENZIONE - IMPOSTARE QUA LA VERSIONE DEL SOFTWARE ''''''''''''
        g_VersioneSoftware = "1.0.0"

        ' LeggiVersioneSuDatabase returns "1.0.0" on a missing row or any error, so a missing file
        ' is caught by the existence check above, not here. Example: with "1.0.0" stored and
        ' g_VersioneSoftware raised to "1.0.1", the strings differ, CreaDBNSOSollerix adds any new
        ' columns and InserisciVersioneSoftwareInDB overwrites the stored version.
        If LeggiVersioneSuDatabase() <> g_VersioneSoftware Then
            TestEsistenzaTabelle = True
        End If

        If TestEsistenzaTabelle = True Then
            CreaDBNSOSollerix()
            InserisciVersioneSoftwareInDB()
        End If


        ' Credentials come from FE-<name>.ini; LeggiDati blanks these keys after a successful run,
        ' so outside test mode a later run without newly written keys stops at the customer-code
        ' check below.
        g_CodiceClientezalvoVo = LeggiSuIni(g_CartellaCondivisa & "\" & g_FileNSOINI, "ParametriNSO", "CodiceClientezalvoVo", "")

        g_PasswordCifratazalvoVo = LeggiSuIni(g_CartellaCondivisa & "\" & g_FileNSOINI, "ParametriNSO", "PasswordCifratazalvoVo", "")

        g_UtilizzaWebService2CSolProduzione = False


        Dal = LeggiSuIni(g_CartellaCondivisa & "\" & g_FileNSOINI, "ParametriNSO", "Dal", "")
        Al = LeggiSuIni(g_CartellaCondivisa & "\" & g_FileNSOINI, "ParametriNSO", "Al", "")

        ' When Dal is empty both bounds are replaced, whatever Al held: the search starts at a
        ' fixed first day and ends today.
        If Dal = "" Then
            Dal = "01/01/2020"
            Al = Now.Date
        End If

        ' Dal and Al are strings here but TrasformaDataPerFE2CSol takes a Date, so they are
        ' converted with the current culture on the call; text that is not a date makes the
        ' conversion throw and lands in PROC_Err.
        Dal = TrasformaDataPerFE2CSol(Dal, "Inizio")
        Al = TrasformaDataPerFE2CSol(Al, "Fine")

        If AmbienteTest = True Then
            g_CodiceClientezalvoVo = "CODICE_CLIENTE_TEST"
            g_PasswordCifratazalvoVo = "PASSWORD_SERVIZIO_TEST"

            g_URLWebService = "https://testapinso.welretec.com"

        Else
            ' The production endpoint comes from application settings; every request appends a
            ' path such as /common/get-orders to it.
            g_URLWebService = My.Settings.URLWebService

        End If
        ' No customer code means no request can be authenticated, so the process ends without
        ' touching StatoAggiornamento.
        If g_CodiceClientezalvoVo = "" Then End

        ' InCorso marks the run as started; LeggiDati turns it into Eseguito on success, and the
        ' error handlers replace it with the error text.
        ScriviSuIni(g_CartellaCondivisa & "\" & g_FileNSOINI, "ParametriNSO", "StatoAggiornamento", "InCorso")

        ' OrdineGiaPresenteInDB uses this shared connection without opening it, so it has to be
        ' open before LeggiDati runs.
        If ConnessioneDBNSO.State = ConnectionState.Closed Then ConnessioneDBNSO.Open()

        ' LeggiDati ends the process itself, both after a successful update and from its own error
        ' handler.
        LeggiDati()

        On Error GoTo 0
        End
        Exit Sub

' Any error during setup is written as the status text, the shared connection is closed and the
' process ends.
PROC_Err:

        ScriviSuIni(g_CartellaCondivisa & "\" & g_FileNSOINI, "ParametriNSO", "StatoAggiornamento", Err.Description)
        If ConnessioneDBNSO.State = ConnectionState.Open Then ConnessioneDBNSO.Close()
        End

    End Sub


    ''' <summary>
    ''' Writes the current software version and name into TabellaVersioneSoftware, updating the row
    ''' with Indice = 1 when any row exists and inserting one otherwise; errors are ignored.
    ''' </summary>
    Public Sub InserisciVersioneSoftwareInDB()

        On Error Resume Next

        Dim ObjCmdLocal As New OleDbCommand
        Dim ObjLettura As OleDbDataReader
        Dim SqlString As String = ""

        If ConnessioneDBNSO.State = ConnectionState.Closed Then ConnessioneDBNSO.Open()

        SqlString = "Select * FROM TabellaVersioneSoftware where Indice > 0 "

        ObjCmdLocal.CommandText = SqlString
        ObjCmdLocal.Connection = ConnessioneDBNSO
        ObjLettura = ObjCmdLocal.ExecuteReader

        ' The UPDATE targets Indice = 1, the value the first INSERT into a freshly created
        ' autonumber table receives.
        If ObjLettura.HasRows Then
            g_Comando = "UPDATE TabellaVersioneSoftware SET "
            g_Comando = g_Comando & "Versione = ?, "
            g_Comando = g_Comando & "NomeSoftware = ? "
            g_Comando = g_Comando & "WHERE Indice = 1 "
        Else
            g_Comando = "INSERT INTO TabellaVersioneSoftware (Versione, NomeSoftware) "
            g_Comando = g_Comando + "VALUES ("
            g_Comando = g_Comando + "?,"
            g_Comando = g_Comando + "?"
            g_Comando = g_Comando + ")"
        End If

        ' The reader must be closed before the same connection runs the write command, since an
        ' open DataReader keeps the connection busy.
        ObjLettura.Close()
        ObjCmdLocal.CommandText = g_Comando
        ObjCmdLocal.Connection = ConnessioneDBNSO
        ' OleDb binds ? markers by position, not by name, so these two values must be added in the
        ' same order as the markers in both the UPDATE and the INSERT text.
        ObjCmdLocal.Parameters.AddWithValue("@Versione", g_VersioneSoftware)
        ObjCmdLocal.Parameters.AddWithValue("@NomeSoftware", g_NomeSoftware)
        ObjCmdLocal.ExecuteNonQuery()
        ObjCmdLocal.Dispose()

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Returns the Versione of the first row of TabellaVersioneSoftware. An empty table and any
    ''' error, such as a missing file or table, both yield "1.0.0", which Form1_Load compares with
    ''' g_VersioneSoftware.
    ''' </summary>
    Public Function LeggiVersioneSuDatabase() As String

        On Error GoTo PROC_Err

        Dim ObjCmdLocal As New OleDbCommand
        Dim ObjLettura As OleDbDataReader
        Dim SqlString As String
        Dim VersioneTMP As String = ""

        If ConnessioneDBNSO.State = ConnectionState.Closed Then ConnessioneDBNSO.Open()

        SqlString = "Select * FROM TabellaVersioneSoftware where Indice > 0 "

        ObjCmdLocal.CommandText = SqlString
        ObjCmdLocal.Connection = ConnessioneDBNSO
        ObjLettura = ObjCmdLocal.ExecuteReader

        If ObjLettura.HasRows Then
            ObjLettura.Read()
            VersioneTMP = ObjLettura("Versione")

        Else
            VersioneTMP = "1.0.0"
        End If

        ObjLettura.Close()

        On Error GoTo 0

        Return VersioneTMP

        Exit Function

PROC_Err:
        Return "1.0.0"

    End Function


    ''' <summary>
    ''' A value counts as a date only if IsDate accepts it and its year is after 1900, which rejects
    ''' placeholder dates; a value in year 1, for instance, passes IsDate but returns False here.
    ''' </summary>
    Public Function IsDateCris(ByVal DataTMP As String) As Boolean
        If IsDate(DataTMP) Then
            If DateValue(DataTMP).Year > 1900 Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function


    ''' <summary>
    ''' Doubles every single quote so the text can sit inside a quoted SQL literal: it's becomes
    ''' it''s.
    ''' </summary>
    Public Function ConvertiInStringa(ByVal StringaIn As String) As String
        ConvertiInStringa = Replace(StringaIn, "'", "''")
    End Function

    ''' <summary>
    ''' Turns a value into a Double. Nothing or an empty string gives 0, anything the implicit
    ''' conversion accepts is returned directly, and on a conversion error the fallback below
    ''' rebuilds the number from the characters it keeps.
    ''' </summary>
    Public Function ConvertiInNumero(ByVal dato) As Double
        On Error GoTo PROC_Err

        If dato = "" Then
            ConvertiInNumero = 0
        Else
            ConvertiInNumero = dato
        End If

        Exit Function
' Fallback parser: it keeps digits and the first comma, flips the sign for each minus, and drops
' every other character, dots included. Example: "12,5 kg" leaves MANTE as "12,5", which CDbl
' reads with the current culture, giving 12.5 where the comma is the decimal separator.
PROC_Err:
        On Error GoTo 0

        Dim CiSonoVirgola As Integer
        Dim MANTE As String
        Dim DatoTesto As String
        Dim num As Object
        Dim i As Integer
        Dim valore As Integer
        Dim segno As Integer

        segno = 1
        MANTE = ""
        DatoTesto = CStr(dato)
        For i = 1 To Len(DatoTesto)
            num = Mid(DatoTesto, i, 1)
            If num = "," Then
                CiSonoVirgola = CiSonoVirgola + 1
                ' A second comma is dropped but later digits are still kept, so "1,2,3" reaching
                ' this loop becomes "1,23".
                If CiSonoVirgola > 1 Then
                    GoTo 20
                End If
            End If
            ' The minus is never appended, because it fails the digit test below; it only toggles
            ' segno, so two minus signs cancel out.
            If num = "-" Then
                segno = 0 - segno
            End If
            If num <> "," And (num < "0" Or num > "9") Then
                GoTo 20
            End If
            MANTE = MANTE + num
20:
        Next
        ' When nothing usable is left (empty, or a lone comma) the result is 0 instead of a CDbl
        ' error.
        If MANTE <> "" And MANTE <> "," And MANTE <> "-" Then
            ConvertiInNumero = segno * CDbl(MANTE)
        Else
            ConvertiInNumero = 0
        End If

    End Function

    ''' <summary>
    ''' Reads one INI value through a 255-character buffer and returns only the characters the API
    ''' reports as copied, at most 254. A missing key yields lpDefault. It throws only when the
    ''' result is empty and bRaiseError is True, with a message that tells a missing file apart from
    ''' a bad section, key or access problem.
    ''' </summary>
    Public Function LeggiSuIni(ByVal Filename As String, ByVal Section As String, ByVal Key As String, Optional ByVal lpDefault As String = "", Optional ByVal bRaiseError As Boolean = False) As String

        Dim lngResult As Integer
        Dim RetVal As String

        RetVal = New String(" ", 255)
        lngResult = GetPrivateProfileString(Section, Key, lpDefault, RetVal, RetVal.Length, Filename)

        If lngResult = 0 And bRaiseError = True Then
            Dim msg As String

            If System.IO.File.Exists(Filename) = False Then
                msg = "Impossibile trovare il file " & Filename
            Else
                msg = "Impossibile eseguire l'operazione: la sezione o la chiave sono errate " & _
                    "oppure l'accesso al file non è consentito"
            End If

            Throw New Exception(msg)
        Else
            ' Substring drops the unused padding of the buffer; when nothing was copied it returns
            ' an empty string.
            Return RetVal.Substring(0, lngResult)
        End If

    End Function

    ''' <summary>
    ''' Writes one INI value and returns whether the API reported success; it throws only when the
    ''' write failed and bRaiseError is True.
    ''' </summary>
    Public Function ScriviSuIni(ByVal Filename As String, ByVal Section As String, ByVal Key As String, ByVal Value As String, Optional ByVal bRaiseError As Boolean = False) As Boolean

        Dim retVal As Integer
        Dim msg As String

        retVal = WritePrivateProfileString(Section, Key, Value, Filename)

        If retVal = 0 And bRaiseError = True Then

            If System.IO.File.Exists(Filename) = False Then
                msg = "Impossibile trovare il file " & Filename
            Else
                msg = "Impossibile eseguire l'operazione: accesso al file non consentito"
            End If

            Throw New Exception(msg)

        End If

        ' Every call in this form passes four arguments, so a failed write is reported only
        ' through this return value.
        Return IIf(retVal = 0, False, True)

    End Function


    ''' <summary>
    ''' Posts the order query for the configured customer and date range to /common/get-orders and
    ''' shows the formatted JSON reply in Risposta. It then stores new orders via
    ''' AggiornaSituazioneDB, marks the run Eseguito and blanks the credential and date keys. It
    ''' ends the process both on success and through its error handler, so nothing after a call to
    ''' it runs.
    ''' </summary>
    Public Sub LeggiDati()

        On Error GoTo PROC_Err

        Me.Cursor = Cursors.WaitCursor

        'Per ottenere gli ordini ricevuti nella cartella del destinatario si utilizza la seguente request

        Dim request As WebRequest = WebRequest.Create(g_URLWebService & "/common/get-orders")
        Dim ArrayValoriPostDaPassare As Array
        Dim ValoriPostDaPassare As String
        Dim dataStream As Stream
        Dim response As WebResponse

        ' Request body: credentials under Authentication and a GetByCustomerCode query limited by
        ' issue date between Dal and Al, with Flow 2, full detail and attachments included but the
        ' order document excluded; TrovaNomeEFileOrdine fetches each document later.
        ValoriPostDaPassare = "{" & _
                               """Authentication"": {" & _
                               """CustomerCode"": " & """" & g_CodiceClientezalvoVo & """,""ServicePassword"": """ & g_PasswordCifratazalvoVo & """}," & _
                               """Params"": {""GetById"": null,""GetByIdentificationTriplet"": null,""GetByCustomerId"": null," & _
                               """GetByCustomerCode"": {""IssueDateRange"": {""Start"": """ & Dal & """,""End"": """ & Al & """},""Flow"": 2, ""FullDetailed"": true, ""GetDocument"": false, ""GetAttachments"": true },""GetByCustomerEndpointId"": null}}"


        ArrayValoriPostDaPassare = Encoding.UTF8.GetBytes(ValoriPostDaPassare)

        request.ContentType = "application/json"
        request.Method = "POST"

        ' ContentLength must be the UTF-8 byte count, not the string length, since non-ASCII
        ' characters take more than one byte.
        request.ContentLength = ArrayValoriPostDaPassare.Length


        dataStream = request.GetRequestStream()
        dataStream.Write(ArrayValoriPostDaPassare, 0, ArrayValoriPostDaPassare.Length)

        dataStream.Close()

        response = request.GetResponse()

        dataStream = response.GetResponseStream()


        Using dataStream

            Dim reader As New StreamReader(dataStream)

            Dim responseFromServer As String = reader.ReadToEnd()

            ' Risposta.Text is the hand-off to AggiornaSituazioneDB, which parses it again; the
            ' reply is deserialized and reformatted as indented JSON before being shown.
            Risposta.Text = JsonConvert.DeserializeObject(responseFromServer).ToString()


        End Using

        response.Close()

        ' Must run after Risposta has been filled, because it reads the orders only from that text
        ' box.
        AggiornaSituazioneDB()

        ' Eseguito replaces only the InCorso value; any other status text already present is left
        ' as it is.
        If LeggiSuIni(g_CartellaCondivisa & "\" & g_FileNSOINI, "ParametriNSO", "StatoAggiornamento") = "InCorso" Then

            ScriviSuIni(g_CartellaCondivisa & "\" & g_FileNSOINI, "ParametriNSO", "StatoAggiornamento", "Eseguito")

        End If

        'E' stato utilizzato per eseguire la prima lettura e quindi le chiavi vengono cancellate
        ScriviSuIni(g_CartellaCondivisa & "\" & g_FileNSOINI, "ParametriNSO", "CodiceClientezalvoVo", "")
        ScriviSuIni(g_CartellaCondivisa & "\" & g_FileNSOINI, "ParametriNSO", "PasswordCifratazalvoVo", "")
        ScriviSuIni(g_CartellaCondivisa & "\" & g_FileNSOINI, "ParametriNSO", "Dal", "")
        ScriviSuIni(g_CartellaCondivisa & "\" & g_FileNSOINI, "ParametriNSO", "Al", "")

        Me.Cursor = Cursors.Default

        On Error GoTo 0
        End

        Exit Sub

' On a failure the error text becomes the status, the credential and date keys stay in the INI
' file for the next run, and the process ends.
PROC_Err:
        ScriviSuIni(g_CartellaCondivisa & "\" & g_FileNSOINI, "ParametriNSO", "StatoAggiornamento", Err.Description)
        If ConnessioneDBNSO.State = ConnectionState.Open Then ConnessioneDBNSO.Close()
        End

    End Sub

    ''' <summary>
    ''' Manual rerun of the download; like any call to LeggiDati, it ends the process when done.
    ''' </summary>
    Private Sub Leggi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Leggi.Click
        LeggiDati()

    End Sub

    ''' <summary>
    ''' Walks the Orders.GetByCustomerCode array held in Risposta.Text. For each order not yet
    ''' stored for this customer code it fetches the document, attachments and outcome and inserts
    ''' them. Any error reaching the handler writes the status and ends the process; orders already
    ''' inserted stay in the database, and the duplicate check lets a later run continue with the
    ''' rest.
    ''' </summary>
    Public Sub AggiornaSituazioneDB()
        On Error GoTo PROC_Err

        Dim ObjCmdLocal As New OleDbCommand
        Dim i As Integer

        Dim NomeFile As String
        Dim NomeFile1 As String
        Dim NomeFile3 As String
        Dim FileBase64 As String
        Dim StringaJson As String

        Dim DataOrdine As String
        Dim DataTermine As String
        Dim MittenteAcquirente As String
        Dim PartitaIvaMittenteAcquirente As String
        Dim ImportoIVA As Double
        Dim TotaleDocumento As Double
        Dim DataRicezione As String
        Dim OriginatorDocumentReferenceID As String
        Dim ContractID As String
        Dim IDDocumento As String
        Dim Stato As String
        Dim IdTMP As String

        Dim StatoAggiornamento As String

        Dim JsonTMP As Newtonsoft.Json.Linq.JObject

        JsonTMP = Newtonsoft.Json.Linq.JObject.Parse(Risposta.Text)

        StatoAggiornamento = JsonTMP.SelectToken("ResultCode")
        ' Only ResultCode 2 stops here; any other code falls through to the order loop, which
        ' exits at once when there is no first Id.
        If StatoAggiornamento = "2" Then
            'Credenziali rifiutate: il motivo è il messaggio del servizio
            ScriviSuIni(g_CartellaCondivisa & "\" & g_FileNSOINI, "ParametriNSO", "StatoAggiornamento", JsonTMP.SelectToken("ResultMessage"))
            If ConnessioneDBNSO.State = ConnectionState.Open Then ConnessioneDBNSO.Close()
            End
        End If

        ' At most 1001 orders are read from one reply; the loop normally stops earlier at the
        ' first index whose Id token is missing, because SelectToken then returns Nothing, which
        ' compares equal to an empty string.
        For i = 0 To 1000

            IdTMP = JsonTMP.SelectToken("Orders.GetByCustomerCode[" & i & "].Id")
            If IdTMP = "" Then Exit For

            ' Already-stored orders are skipped entirely, so their attachments and outcome are
            ' fetched only on the run that first stores the order.
            If OrdineGiaPresenteInDB(IdTMP) = False Then


                ' Dates that fail IsDateCris become empty strings, which SalvaDocumentoInDB stores
                ' as NULL; valid ones keep only the date part because DateValue drops the time.
                If IsDateCris(JsonTMP.SelectToken("Orders.GetByCustomerCode[" & i & "].IssueDate")) = True Then
                    DataOrdine = FormatDateTime(Microsoft.VisualBasic.DateValue(JsonTMP.SelectToken("Orders.GetByCustomerCode[" & i & "].IssueDate")), vbGeneralDate)
                Else
                    DataOrdine = ""
                End If

                If IsDateCris(JsonTMP.SelectToken("Orders.GetByCustomerCode[" & i & "].EndValidityPeriod")) = True Then
                    DataTermine = FormatDateTime(Microsoft.VisualBasic.DateValue(JsonTMP.SelectToken("Orders.GetByCustomerCode[" & i & "].EndValidityPeriod")), vbGeneralDate)
                Else
                    DataTermine = ""
                End If

                MittenteAcquirente = JsonTMP.SelectToken("Orders.GetByCustomerCode[" & i & "].BuyerName")

                PartitaIvaMittenteAcquirente = JsonTMP.SelectToken("Orders.GetByCustomerCode[" & i & "].BuyerVatID")
                ' Amounts go through ConvertiInNumero, so a missing TaxAmount or PayableAmount is
                ' saved as 0.
                ImportoIVA = ConvertiInNumero(JsonTMP.SelectToken("Orders.GetByCustomerCode[" & i & "].TaxAmount"))
                TotaleDocumento = ConvertiInNumero(JsonTMP.SelectToken("Orders.GetByCustomerCode[" & i & "].PayableAmount"))

                ' DateReceive is passed on as raw text; SalvaDocumentoInDB checks it with
                ' IsDateCris and stores NULL when it is not a date.
                DataRicezione = JsonTMP.SelectToken("Orders.GetByCustomerCode[" & i & "].DateReceive")
                OriginatorDocumentReferenceID = JsonTMP.SelectToken("Orders.GetByCustomerCode[" & i & "].OrderDetail.OriginatorDocumentReferenceID")
                ContractID = JsonTMP.SelectToken("Orders.GetByCustomerCode[" & i & "].OrderDetail.ContractID")
                IDDocumento = JsonTMP.SelectToken("Orders.GetByCustomerCode[" & i & "].IssuerOrderId")
                Stato = JsonTMP.SelectToken("Orders.GetByCustomerCode[" & i & "].Status.StatusDescription")

                ' One extra request per order; when ResultCode is not 1 both items are empty, and
                ' the order row is saved with an empty file name and a zero-length document.
                With TrovaNomeEFileOrdine(IdTMP)
                    NomeFile = .Item1
                    FileBase64 = .Item2
                End With

                SalvaDocumentoInDB(IdTMP, DataOrdine, DataTermine, MittenteAcquirente, NomeFile, FileBase64, PartitaIvaMittenteAcquirente, ImportoIVA, TotaleDocumento, DataRicezione, OriginatorDocumentReferenceID, ContractID, IDDocumento, Stato)

                '---------------------- ALLEGATI -------------------------
                For k = 0 To 50

                    ' Attachments are read by index from the order in the list reply, up to 51,
                    ' stopping at the first missing Id; only the Id is taken from here, and the
                    ' file itself comes from TrovaNomeEFileAllegati.
                    NomeFile1 = JsonTMP.SelectToken("Orders.GetByCustomerCode[" & i & "].Attachments[" & k & "].Id")
                    If NomeFile1 = "" Then Exit For


                    ' TrovaNomeEFileAllegati downloads the whole attachment list of the order and
                    ' returns entry k, so an order with n attachments costs n such requests.
                    With TrovaNomeEFileAllegati(IdTMP, k)
                        NomeFile = .Item1
                        FileBase64 = .Item2
                    End With

                    ' An empty name means the fetch failed or had no entry k; that attachment is
                    ' skipped and the loop goes on.
                    If Trim(NomeFile) <> "" Then
                        SalvaAllegatoInDB(IdTMP, NomeFile, FileBase64)
                    End If

                Next

                '-------------------------- ESITO ----------------------

                Dim CodiceEsito As String
                Dim TipoEsito As String
                Dim DescrizioneEsito As String
                Dim NomeFile2 As String

                ' TrovaEsito returns five empty strings on any failure; the outcome is saved only
                ' when its code is not blank.
                With TrovaEsito(IdTMP)
                    CodiceEsito = .Item1
                    TipoEsito = .Item2
                    DescrizioneEsito = .Item3
                    NomeFile2 = .Item4
                    FileBase64 = .Item5
                End With

                If Trim(CodiceEsito) <> "" Then
                    SalvaEsitoInDB(IdTMP, CodiceEsito, TipoEsito, DescrizioneEsito, NomeFile2, FileBase64)
                End If

            End If

        Next

        On Error GoTo 0
        Exit Sub

' Same handling as in LeggiDati: the error text becomes the status, the connection is closed and
' the process ends, leaving rows already inserted in place.
PROC_Err:

        ScriviSuIni(g_CartellaCondivisa & "\" & g_FileNSOINI, "ParametriNSO", "StatoAggiornamento", Err.Description)
        If ConnessioneDBNSO.State = ConnectionState.Open Then ConnessioneDBNSO.Close()
        End

    End Sub

    ''' <summary>
    ''' Requests the order document by Id and returns its file name and Base64 content, or two empty
    ''' strings when ResultCode is not 1. It has no error handler, so a network or JSON error
    ''' propagates to AggiornaSituazioneDB, whose handler ends the run; the attachment and outcome
    ''' lookups instead turn errors into empty results.
    ''' </summary>
    Public Function TrovaNomeEFileOrdine(ByVal IdTMP As String) As Tuple(Of String, String)

        Dim request As WebRequest = WebRequest.Create(g_URLWebService & "/common/get-order-document")
        Dim ArrayValoriPostDaPassare As Array
        Dim ValoriPostDaPassare As String
        Dim dataStream As Stream
        Dim response As WebResponse
        Dim JsonTMP As Newtonsoft.Json.Linq.JObject = Nothing
        Dim ObjCmdLocal As New OleDbCommand
        Dim SqlString As String

        ValoriPostDaPassare = "{" & _
                              """Authentication"": {" & _
                              """CustomerCode"": " & """" & g_CodiceClientezalvoVo & """,""ServicePassword"": """ & g_PasswordCifratazalvoVo & """}," & _
                              """Params"": {" & _
                              """Id"": """ & IdTMP & """,""IdentificationTriplet"": null,""Flow"": 2" & _
                              "}}"

        ArrayValoriPostDaPassare = Encoding.UTF8.GetBytes(ValoriPostDaPassare)

        request.ContentType = "application/json"
        request.Method = "POST"

        request.ContentLength = ArrayValoriPostDaPassare.Length


        dataStream = request.GetRequestStream()
        dataStream.Write(ArrayValoriPostDaPassare, 0, ArrayValoriPostDaPassare.Length)

        dataStream.Close()

        response = request.GetResponse()

        dataStream = response.GetResponseStream()


        Dim stringaJSONTMP As String = ""

        Using dataStream

            Dim reader As New StreamReader(dataStream)

            Dim responseFromServer As String = reader.ReadToEnd()

            stringaJSONTMP = JsonConvert.DeserializeObject(responseFromServer).ToString()
        End Using
        response.Close()
        JsonTMP = Newtonsoft.Json.Linq.JObject.Parse(stringaJSONTMP)

        ' A success code without Document.FileName or Document.FileContent makes ToString throw on
        ' Nothing, and that error also reaches the caller's handler.
        If JsonTMP.SelectToken("ResultCode") = "1" Then
            Return Tuple.Create(JsonTMP.SelectToken("Document.FileName").ToString, JsonTMP.SelectToken("Document.FileContent").ToString)
        Else
            Return Tuple.Create("", "")
        End If

    End Function

    ''' <summary>
    ''' Requests all attachments of an order and returns the file name and Base64 content of entry
    ''' NumeroAllegatoTMP in Documents. Any error, including an index past the end of Documents,
    ''' returns two empty strings, which the caller treats as no attachment.
    ''' </summary>
    Public Function TrovaNomeEFileAllegati(ByVal IdOrdineTMP As String, ByVal NumeroAllegatoTMP As Integer) As Tuple(Of String, String)

        On Error GoTo PROC_Err

        Dim request As WebRequest = WebRequest.Create(g_URLWebService & "/common/get-order-attachment")
        Dim ArrayValoriPostDaPassare As Array
        Dim ValoriPostDaPassare As String
        Dim dataStream As Stream
        Dim response As WebResponse
        Dim JsonTMP As Newtonsoft.Json.Linq.JObject = Nothing
        Dim ObjCmdLocal As New OleDbCommand
        Dim SqlString As String

        ValoriPostDaPassare = "{" & _
                              """Authentication"": {" & _
                              """CustomerCode"": " & """" & g_CodiceClientezalvoVo & """,""ServicePassword"": """ & g_PasswordCifratazalvoVo & """}," & _
                              """Params"": {" & _
                              """OrderId"": """ & IdOrdineTMP & """,""Flow"": 2" & _
                              "}}"

        ArrayValoriPostDaPassare = Encoding.UTF8.GetBytes(ValoriPostDaPassare)

        request.ContentType = "application/json"
        request.Method = "POST"

        request.ContentLength = ArrayValoriPostDaPassare.Length


        dataStream = request.GetRequestStream()
        dataStream.Write(ArrayValoriPostDaPassare, 0, ArrayValoriPostDaPassare.Length)

        dataStream.Close()

        response = request.GetResponse()

        dataStream = response.GetResponseStream()


        Dim stringaJSONTMP As String = ""

        Using dataStream

            Dim reader As New StreamReader(dataStream)

            Dim responseFromServer As String = reader.ReadToEnd()

            stringaJSONTMP = JsonConvert.DeserializeObject(responseFromServer).ToString()
        End Using
        response.Close()
        JsonTMP = Newtonsoft.Json.Linq.JObject.Parse(stringaJSONTMP)


        If JsonTMP.SelectToken("ResultCode") = "1" Then
            Return Tuple.Create(JsonTMP.SelectToken("Documents[" & NumeroAllegatoTMP & "].FileName").ToString, JsonTMP.SelectToken("Documents[" & NumeroAllegatoTMP & "].FileContent").ToString)

        Else
            Return Tuple.Create("", "")
        End If

        On Error GoTo 0

        Exit Function

PROC_Err:
        Return Tuple.Create("", "")

    End Function
    ''' <summary>
    ''' Requests the outcome of one order with document and detail included, and returns code, type,
    ''' description, file name and Base64 content. The fields are read as properties of a single
    ''' Outcomes object; if any is missing, ToString throws and the handler returns five empty
    ''' strings, so the caller stores nothing.
    ''' </summary>
    Public Function TrovaEsito(ByVal IdOrdineTMP As String) As Tuple(Of String, String, String, String, String)

        On Error GoTo PROC_Err

        Dim request As WebRequest = WebRequest.Create(g_URLWebService & "/common/get-outcomes")
        Dim ArrayValoriPostDaPassare As Array
        Dim ValoriPostDaPassare As String
        Dim dataStream As Stream
        Dim response As WebResponse
        Dim JsonTMP As Newtonsoft.Json.Linq.JObject = Nothing
        Dim ObjCmdLocal As New OleDbCommand
        Dim SqlString As String

        ValoriPostDaPassare = "{" & _
                              """Authentication"": {" & _
                              """CustomerCode"": " & """" & g_CodiceClientezalvoVo & """,""ServicePassword"": """ & g_PasswordCifratazalvoVo & """}," & _
                              """Params"": {""GetOutcomeDocument"": true,""GetOutcomeDetail"": true,""Flow"": 2,""Filters"": {""OutcomeId"": null,""OrderId"": """ & IdOrdineTMP & """}}}"

        ArrayValoriPostDaPassare = Encoding.UTF8.GetBytes(ValoriPostDaPassare)

        request.ContentType = "application/json"
        request.Method = "POST"

        request.ContentLength = ArrayValoriPostDaPassare.Length


        dataStream = request.GetRequestStream()
        dataStream.Write(ArrayValoriPostDaPassare, 0, ArrayValoriPostDaPassare.Length)

        dataStream.Close()

        response = request.GetResponse()

        dataStream = response.GetResponseStream()


        Dim stringaJSONTMP As String = ""

        Using dataStream

            Dim reader As New StreamReader(dataStream)

            Dim responseFromServer As String = reader.ReadToEnd()

            stringaJSONTMP = JsonConvert.DeserializeObject(responseFromServer).ToString()
        End Using
        response.Close()
        JsonTMP = Newtonsoft.Json.Linq.JObject.Parse(stringaJSONTMP)

        If JsonTMP.SelectToken("ResultCode") = "1" Then
            Return Tuple.Create(JsonTMP.SelectToken("Outcomes.OutcomeTypeCode").ToString, JsonTMP.SelectToken("Outcomes.OutcomeTypeRoot").ToString, JsonTMP.SelectToken("Outcomes.OutcomeDescription").ToString, JsonTMP.SelectToken("Outcomes.OutcomeDocument.FileName").ToString, JsonTMP.SelectToken("Outcomes.OutcomeDocument.FileContent").ToString)
        Else
            Return Tuple.Create("", "", "", "", "")
        End If

        On Error GoTo 0

        Exit Function

PROC_Err:
        Return Tuple.Create("", "", "", "", "")

    End Function

   
    ''' <summary>
    ''' Tells whether TabellaOrdiniRicevuti already has a row for the current customer code and this
    ''' order Id. It uses the shared connection, which must already be open, and has no error
    ''' handler, so failures go to the caller's.
    ''' </summary>
    Public Function OrdineGiaPresenteInDB(ByVal IdTMP As String) As Boolean


        Dim ObjCmdLocal As New OleDbCommand
        Dim ObjLettura As OleDbDataReader
        Dim SqlString As String

        OrdineGiaPresenteInDB = False

        SqlString = "Select Indice FROM TabellaOrdiniRicevuti where CodiceUtente2C = ? and Id = ? "

        ObjCmdLocal.CommandText = SqlString
        ObjCmdLocal.Connection = ConnessioneDBNSO
        ' If(x, "") turns Nothing into an empty string so each positional parameter has a value;
        ' these two lines must stay in the order of the two ? markers.
        ObjCmdLocal.Parameters.AddWithValue("@CodiceUtente2C", If(g_CodiceClientezalvoVo, ""))
        ObjCmdLocal.Parameters.AddWithValue("@Id", If(IdTMP, ""))
        ObjLettura = ObjCmdLocal.ExecuteReader

        If ObjLettura.HasRows Then
            OrdineGiaPresenteInDB = True
        End If

        ObjLettura.Close()

    End Function

    ''' <summary>
    ''' Inserts one order row. The table is loaded into a DataSet and an OleDbCommandBuilder derives
    ''' the INSERT from that SELECT, so the column names here must match the schema created in
    ''' CreaDBNSOSollerix. Any failure inside the Try writes the error as the status and ends the
    ''' process.
    ''' </summary>
    Public Sub SalvaDocumentoInDB(ByVal IdTMP As String, ByVal DataTMP As String, ByVal DataTermineTMP As String, ByVal MittenteAcquirenteTMP As String, ByVal NomeFileTMP As String, ByVal FileBase64TMP As String, ByVal PartitaIvaMittenteAcquirenteTMP As String, ByVal ImportoIVATMP As Double, ByVal TotaleDocumentoTMP As Double, ByVal DataRicezioneTMP As String, ByVal OriginatorDocumentReferenceIDTMP As String, ByVal ContractIDTMP As String, ByVal IDDocumentoTMP As String, ByVal StatoTMP As String)

        Dim NomeTMP As String

        Dim PathFileTMP As String

        NomeTMP = "XMLTemp-" & Format(Now, "ddMMyyyyHHmmssffffff") & ".xml"

        ' The Base64 content is decoded before the Try, so invalid Base64 throws to the caller's
        ' handler rather than into the Catch below; an empty string decodes to a zero-length
        ' array.
        Dim bytesTMP = Convert.FromBase64String(FileBase64TMP)


        ''''''''''''''''''''


        Dim Sql As String = "SELECT * FROM TabellaOrdiniRicevuti "
        Dim adoDataAdapter As OleDbDataAdapter
        Dim cb As OleDbCommandBuilder
        Dim NuovaRiga As DataRow
        Dim dsTabelleOrdiniRicevuti As DataSet

        Try

            ' The adapter builds its own connection from the connection string, and Fill and
            ' Update open and close it; the shared ConnessioneDBNSO is not used for the insert.
            adoDataAdapter = New OleDbDataAdapter(Sql, ConnessioneDBNSO.ConnectionString)
            cb = New OleDbCommandBuilder(adoDataAdapter)
            dsTabelleOrdiniRicevuti = New DataSet
            ' AddWithKey brings the primary key and autonumber settings into the DataSet schema,
            ' from which the new row and the generated INSERT are built.
            adoDataAdapter.MissingSchemaAction = MissingSchemaAction.AddWithKey
            adoDataAdapter.Fill(dsTabelleOrdiniRicevuti, "TabellaOrdiniRicevuti")

            NuovaRiga = dsTabelleOrdiniRicevuti.Tables!TabellaOrdiniRicevuti.NewRow
            NuovaRiga("CodiceUtente2C") = g_CodiceClientezalvoVo
            NuovaRiga("Id") = IdTMP
            If IsDateCris(DataTMP) = True Then
                NuovaRiga("DataOrdine") = Microsoft.VisualBasic.DateValue(DataTMP)
            Else
                NuovaRiga("DataOrdine") = DBNull.Value
            End If

            If IsDateCris(DataTermineTMP) = True Then
                NuovaRiga("DataTermine") = Microsoft.VisualBasic.DateValue(DataTermineTMP)
            Else
                NuovaRiga("DataTermine") = DBNull.Value
            End If

            NuovaRiga("MittenteAcquirente") = MittenteAcquirenteTMP
            NuovaRiga("NomeFileDocumento") = NomeFileTMP
            NuovaRiga("FileDocumento") = bytesTMP
            NuovaRiga("PartitaIvaMittenteAcquirente") = PartitaIvaMittenteAcquirenteTMP
            NuovaRiga("ImportoIVA") = ImportoIVATMP
            NuovaRiga("TotaleDocumento") = TotaleDocumentoTMP
            ' DataRicezione is assigned as text and converted to the column's DateTime type by the
            ' DataRow; unlike the other two dates it does not go through DateValue, so its time
            ' part is kept.
            If IsDateCris(DataRicezioneTMP) = True Then
                NuovaRiga("DataRicezione") = DataRicezioneTMP
            Else
                NuovaRiga("DataRicezione") = DBNull.Value
            End If

            NuovaRiga("OriginatorDocumentReferenceID") = OriginatorDocumentReferenceIDTMP
            NuovaRiga("ContractID") = ContractIDTMP
            NuovaRiga("IDDocumento") = IDDocumentoTMP
            NuovaRiga("Stato") = StatoTMP

            dsTabelleOrdiniRicevuti.Tables!TabellaOrdiniRicevuti.Rows.Add(NuovaRiga)
            ' Update sends only the row added above, as the INSERT generated by the command
            ' builder.
            adoDataAdapter.Update(dsTabelleOrdiniRicevuti, "TabellaOrdiniRicevuti")

        Catch ex As Exception

            ScriviSuIni(g_CartellaCondivisa & "\" & g_FileNSOINI, "ParametriNSO", "StatoAggiornamento", Err.Description)
            If ConnessioneDBNSO.State = ConnectionState.Open Then ConnessioneDBNSO.Close()
            End

        Finally

        End Try

    End Sub

    ''' <summary>
    ''' Decodes Base64 into a new file under Temp in g_CartellaCondivisa; CreateNew makes it throw
    ''' when a file with that name already exists.
    ''' </summary>
    Public Sub Base64ToFile(ByVal Base64TMP As String, ByVal NomeTMP As String)
        Dim bytesTMP = Convert.FromBase64String(Base64TMP)

        Dim TMPstream As New System.IO.FileStream(g_CartellaCondivisa & "\Temp\" & NomeTMP, IO.FileMode.CreateNew)
        TMPstream.Write(bytesTMP, 0, bytesTMP.Length)
        TMPstream.Dispose()

    End Sub
    ''' <summary>
    ''' Stores one attachment. The decoded bytes are written to Temp under the attachment's own
    ''' name, read back into ArrayByte, and that array is inserted into TabellaAllegati through a
    ''' command-builder adapter; the file stays in Temp afterwards. Errors before the Try go to the
    ''' caller's handler, while errors inside it write the status and end the process.
    ''' </summary>
    Public Sub SalvaAllegatoInDB(ByVal IdTMP As String, ByVal NomeFileTMP As String, ByVal FileBase64TMP As String)
        Dim bytesTMP As Byte()
        Dim TMPStream As System.IO.FileStream
        Dim ArrayByte() As Byte
        Dim SqlTMP As String
        Dim adoDataAdapter As OleDbDataAdapter
        Dim cb As OleDbCommandBuilder
        Dim NuovaRiga As DataRow
        Dim dsTabelleAllegati As DataSet

        ' A leftover file of the same name is removed first because CreateNew below fails on an
        ' existing file.
        If System.IO.File.Exists(g_CartellaCondivisa & "\Temp\" & NomeFileTMP) = True Then
            System.IO.File.Delete(g_CartellaCondivisa & "\Temp\" & NomeFileTMP)

        End If

        bytesTMP = Convert.FromBase64String(FileBase64TMP)

        TMPStream = New System.IO.FileStream(g_CartellaCondivisa & "\Temp\" & NomeFileTMP, IO.FileMode.CreateNew)
        TMPStream.Write(bytesTMP, 0, bytesTMP.Length)

        ' The array is sized from the stream length, which equals the decoded byte count; an empty
        ' attachment gives ReDim to -1, a zero-length array.
        ReDim ArrayByte(CInt(TMPStream.Length) - 1)

        ' Rewinding is required: after the write the position is at the end, and Read would copy
        ' nothing.
        TMPStream.Position = 0
        TMPStream.Read(ArrayByte, 0, Convert.ToInt32(TMPStream.Length))

        TMPStream.Dispose()


        ''''''''''''''''''''''''''''''''
        SqlTMP = "SELECT * FROM TabellaAllegati "

        Try

            adoDataAdapter = New OleDbDataAdapter(SqlTMP, ConnessioneDBNSO.ConnectionString)
            cb = New OleDbCommandBuilder(adoDataAdapter)
            dsTabelleAllegati = New DataSet
            adoDataAdapter.MissingSchemaAction = MissingSchemaAction.AddWithKey
            adoDataAdapter.Fill(dsTabelleAllegati, "TabellaAllegati")

            NuovaRiga = dsTabelleAllegati.Tables!TabellaAllegati.NewRow
            NuovaRiga("CodiceUtente2C") = g_CodiceClientezalvoVo
            NuovaRiga("IdOrdine") = IdTMP
            NuovaRiga("NomeFileDocumento") = NomeFileTMP
            NuovaRiga("FileDocumento") = ArrayByte

            dsTabelleAllegati.Tables!TabellaAllegati.Rows.Add(NuovaRiga)
            adoDataAdapter.Update(dsTabelleAllegati, "TabellaAllegati")

        Catch ex As Exception
            ScriviSuIni(g_CartellaCondivisa & "\" & g_FileNSOINI, "ParametriNSO", "StatoAggiornamento", Err.Description)
            If ConnessioneDBNSO.State = ConnectionState.Open Then ConnessioneDBNSO.Close()
            End

        Finally

        End Try

    End Sub
    ''' <summary>
    ''' Stores one outcome the same way SalvaAllegatoInDB stores an attachment: it decodes, writes
    ''' to Temp under NomeFileTMP, reads back, then inserts the bytes into TabellaEsiti with code,
    ''' type and description.
    ''' </summary>
    Public Sub SalvaEsitoInDB(ByVal IdTMP As String, ByVal CodiceEsitoTMP As String, ByVal TipoEsitoTMP As String, ByVal DescrizioneEsitoTMP As String, ByVal NomeFileTMP As String, ByVal FileBase64TMP As String)
        Dim bytesTMP As Byte()
        Dim TMPStream As System.IO.FileStream
        Dim ArrayByte() As Byte
        Dim SqlTMP As String
        Dim adoDataAdapter As OleDbDataAdapter
        Dim cb As OleDbCommandBuilder
        Dim NuovaRiga As DataRow
        Dim dsTabelleEsiti As DataSet

        If System.IO.File.Exists(g_CartellaCondivisa & "\Temp\" & NomeFileTMP) = True Then
            System.IO.File.Delete(g_CartellaCondivisa & "\Temp\" & NomeFileTMP)

        End If

        bytesTMP = Convert.FromBase64String(FileBase64TMP)

        TMPStream = New System.IO.FileStream(g_CartellaCondivisa & "\Temp\" & NomeFileTMP, IO.FileMode.CreateNew)
        TMPStream.Write(bytesTMP, 0, bytesTMP.Length)

        ReDim ArrayByte(CInt(TMPStream.Length) - 1)

        TMPStream.Position = 0
        TMPStream.Read(ArrayByte, 0, Convert.ToInt32(TMPStream.Length))

        TMPStream.Dispose()


        ''''''''''''''''''''''''''''''''
        SqlTMP = "SELECT * FROM TabellaEsiti "

        Try

            ' As in the other save methods, the whole table is filled so the command builder can
            ' derive the INSERT for the single new row.
            adoDataAdapter = New OleDbDataAdapter(SqlTMP, ConnessioneDBNSO.ConnectionString)
            cb = New OleDbCommandBuilder(adoDataAdapter)
            dsTabelleEsiti = New DataSet
            adoDataAdapter.MissingSchemaAction = MissingSchemaAction.AddWithKey
            adoDataAdapter.Fill(dsTabelleEsiti, "TabellaEsiti")

            NuovaRiga = dsTabelleEsiti.Tables!TabellaEsiti.NewRow
            NuovaRiga("CodiceUtente2C") = g_CodiceClientezalvoVo
            NuovaRiga("IdOrdine") = IdTMP
            NuovaRiga("CodiceEsito") = CodiceEsitoTMP
            NuovaRiga("TipoEsito") = TipoEsitoTMP
            NuovaRiga("DescrizioneEsito") = DescrizioneEsitoTMP
            NuovaRiga("NomeFileEsito") = NomeFileTMP
            NuovaRiga("FileEsito") = ArrayByte

            dsTabelleEsiti.Tables!TabellaEsiti.Rows.Add(NuovaRiga)
            adoDataAdapter.Update(dsTabelleEsiti, "TabellaEsiti")

        Catch ex As Exception
            ScriviSuIni(g_CartellaCondivisa & "\" & g_FileNSOINI, "ParametriNSO", "StatoAggiornamento", Err.Description)
            If ConnessioneDBNSO.State = ConnectionState.Open Then ConnessioneDBNSO.Close()
            End

        Finally

        End Try

    End Sub

    ''' <summary>
    ''' Keeps only characters from a fixed allow-list and trims the result: digits, ASCII letters in
    ''' either case, a few accented vowels, a set of punctuation marks and some symbols. Anything
    ''' not listed, including spaces, tabs, double quotes and other accented letters, is dropped;
    ''' for example "Ordine n. 12" becomes "Ordinen.12".
    ''' </summary>
    Public Function PulisciStringaDaCaratteriSpeciali(ByVal StringaDaPulire As String) As String

        Dim StringaTMP As String
        Dim StringaPulita As String

        Dim i As Integer

        StringaPulita = ""

        For i = 1 To Len(StringaDaPulire)

            StringaTMP = Mid(StringaDaPulire, i, 1)

            ' The test uses the lower-case form, so upper-case letters match the letter cases but
            ' are appended unchanged.
            Select Case LCase(StringaTMP)

                Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
                    StringaPulita = StringaPulita & StringaTMP

                Case "q", "w", "e", "r", "t", "y", "u", "i", "o", "p", "a", "s", "d", "f", "g", "h", _
                     "j", "k", "l", "z", "x", "c", "v", "b", "n", "m"
                    StringaPulita = StringaPulita & StringaTMP

                Case "è", "ò", "à", "ù", "ì"
                    StringaPulita = StringaPulita & StringaTMP

                Case "\", "|", "!", "£", "$", "%", "&", "/", "(", ")", "=", "?", "'", "ì", "^", "[", "é", "]", "*", "+", "ç", "@", "°", "#", "§", "<", ">", ",", ";", ".", ":", "-", "_"
                    StringaPulita = StringaPulita & StringaTMP

                Case "«", "»", "{", "}", "Ø", LCase("Ø"), "µ", LCase("µ")
                    StringaPulita = StringaPulita & StringaTMP

                Case Else

            End Select

        Next

        PulisciStringaDaCaratteriSpeciali = Trim(StringaPulita)

    End Function


    ''' <summary>
    ''' Searches a JSON text for a property named txt, descending into nested objects and into the
    ''' first element of arrays, and returns its value as text. With Top = 0 the search starts
    ''' inside the value of the first top-level property; recursive calls pass 1 to search the given
    ''' object itself.
    ''' </summary>
    Public Function GetJson(ByVal res As String, ByVal txt As String, Optional ByVal Top As Integer = 0) As String

        Dim pgs = Newtonsoft.Json.Linq.JObject.Parse(res)
        Dim prodArr, jsonPayments As Newtonsoft.Json.Linq.JToken()
        Dim i As Integer

        If Top = 0 Then

            prodArr = pgs.Children.ToArray
            jsonPayments = prodArr(0).First.ToArray

        Else
            jsonPayments = pgs.Children.ToArray

        End If


        ' Later matches overwrite earlier ones in RisultatoTMP, which is not cleared here, so the
        ' result is the last match in document order or, without a match, whatever the field held
        ' before. Example: {"Data":{"A":1,"B":{"C":2}}} with txt C and Top 0 scans A and B,
        ' recurses into B and returns "2".
        For Each item As Newtonsoft.Json.Linq.JProperty In jsonPayments

            If item.Name = txt Then
                RisultatoTMP = item.Value.ToString
            End If

            ' Only the first array element is searched: item.First is the array, and its First is
            ' element 0, which is parsed again as an object.
            If item.Value.Type = Newtonsoft.Json.Linq.JTokenType.Array Then
                Dim v As String = item.First.First.ToString
                GetJson(v, txt, 1)

            End If

            If item.Value.Type = Newtonsoft.Json.Linq.JTokenType.Object Then
                Dim v As String = item.First.ToString
                GetJson(v, txt, 1)

            End If

        Next

        Return RisultatoTMP

    End Function


    ''' <summary>
    ''' Formats a date as the yyyy-MM-ddTHH:mm:ss text used in IssueDateRange. "Inizio" sets the
    ''' time to the start of the day and "Fine" to its last second, so a range covers both end days
    ''' completely. A year of 1900 or earlier gives an empty string, and any other Tipo returns the
    ''' date converted to text.
    ''' </summary>
    Public Function TrasformaDataPerFE2CSol(ByVal DataTMP As Date, ByVal Tipo As String) As String

        Dim FEDA As String
        Dim ArrayFEDA() As String

        ' DataTMP is converted back to text for IsDateCris, so this check mainly enforces its
        ' year-after-1900 rule.
        If IsDateCris(DataTMP) = False Then
            Return ""
        Else
            Select Case Tipo
                Case "Inizio"
                    ReDim ArrayFEDA(5)
                    ArrayFEDA(0) = DataTMP.Year
                    ArrayFEDA(1) = "-"
                    ' Month and day are zero-padded, so month 3 and day 5 become 03 and 05 as the
                    ' fixed-width format needs.
                    ArrayFEDA(2) = Format(DataTMP.Month, "00")
                    ArrayFEDA(3) = "-"
                    ArrayFEDA(4) = Format(DataTMP.Day, "00")
                    ArrayFEDA(5) = "T00:00:00"
                    Return ArrayFEDA(0) & ArrayFEDA(1) & ArrayFEDA(2) & ArrayFEDA(3) & ArrayFEDA(4) & ArrayFEDA(5)

                Case "Fine"
                    ReDim ArrayFEDA(5)
                    ArrayFEDA(0) = DataTMP.Year
                    ArrayFEDA(1) = "-"
                    ArrayFEDA(2) = Format(DataTMP.Month, "00")
                    ArrayFEDA(3) = "-"
                    ArrayFEDA(4) = Format(DataTMP.Day, "00")
                    ArrayFEDA(5) = "T23:59:59"
                    Return ArrayFEDA(0) & ArrayFEDA(1) & ArrayFEDA(2) & ArrayFEDA(3) & ArrayFEDA(4) & ArrayFEDA(5)

                Case Else
                    Return DataTMP

            End Select
        End If
    End Function

    ''' <summary>
    ''' Decodes Base64 into Temp under the given name, replacing an existing file, and opens it with
    ''' the program Windows associates with its extension.
    ''' </summary>
    Public Sub ApriFileBase64(ByVal Base64TMP As String, ByVal NomeFileTMP As String)

        Dim Base64 As String = Nothing
        Dim bytes() As Byte = Nothing

        ' Decoding comes first, so invalid Base64 throws before any file is deleted or written.
        bytes = Convert.FromBase64String(Base64TMP)

        ' Errors while deleting the old file, such as the file still being open elsewhere, are
        ' ignored here; FileMode.Create below then overwrites the file or raises its own error.
        On Error Resume Next
        If System.IO.File.Exists(g_CartellaCondivisa & "\Temp\" & NomeFileTMP) = True Then
            System.IO.File.Delete(g_CartellaCondivisa & "\Temp\" & NomeFileTMP)
        End If
        On Error GoTo 0

        Dim TMPstream As New System.IO.FileStream(g_CartellaCondivisa & "\Temp\" & NomeFileTMP, IO.FileMode.Create)
        TMPstream.Write(bytes, 0, bytes.Length)
        TMPstream.Close()

        Process.Start(g_CartellaCondivisa & "\Temp\" & NomeFileTMP)


    End Sub


    ''' <summary>
    ''' Posts only the credentials to /common/get-status and shows the formatted reply in Risposta;
    ''' unlike LeggiDati it neither touches the database nor ends the process, and it has no error
    ''' handler.
    ''' </summary>
    Private Sub ElencoStati_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ElencoStati.Click

        Me.Cursor = Cursors.WaitCursor

        Dim request As WebRequest = WebRequest.Create(g_URLWebService & "/common/get-status")
        Dim ArrayValoriPostDaPassare As Array
        Dim ValoriPostDaPassare As String
        Dim dataStream As Stream
        Dim response As WebResponse

        ' The body carries Authentication only, with no Params object.
        ValoriPostDaPassare = "{" & _
            """Authentication"": {" & _
                                """CustomerCode"": " & """" & g_CodiceClientezalvoVo & """,""ServicePassword"": """ & g_PasswordCifratazalvoVo & """}}"


        ArrayValoriPostDaPassare = Encoding.UTF8.GetBytes(ValoriPostDaPassare)

        request.ContentType = "application/json"
        request.Method = "POST"

        request.ContentLength = ArrayValoriPostDaPassare.Length


        dataStream = request.GetRequestStream()
        dataStream.Write(ArrayValoriPostDaPassare, 0, ArrayValoriPostDaPassare.Length)

        dataStream.Close()

        response = request.GetResponse()

        dataStream = response.GetResponseStream()

        Using dataStream

            Dim reader As New StreamReader(dataStream)

            Dim responseFromServer As String = reader.ReadToEnd()

            Risposta.Text = JsonConvert.DeserializeObject(responseFromServer).ToString()

        End Using

        response.Close()

        Me.Cursor = Cursors.Default


    End Sub
End Class
