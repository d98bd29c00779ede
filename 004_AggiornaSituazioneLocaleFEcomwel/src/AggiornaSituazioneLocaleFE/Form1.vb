' Refreshes a local Jet database of sent and received electronic invoices for one customer code,
' doing the whole job inside the form's Load event and reporting the result through the
' StatoAggiornamento key of an INI file. Load reads settings from Parametri.ini and FE-<name>.ini.
' It then creates or extends the .mdb schema, checks the credentials against the LanvaNix_Hub1 and
' FatturaPassivaPA1 services, opens the Jet and MySQL connections and hands over to
' AggiornaSituazioneLocale. That routine derives resume dates from the local tables, pulls sent
' and received invoices from the services, then rebuilds TabellaRisultati from the local rows and
' the archive states held in MySQL. The form-level fields carry the connections, credentials and
' dates every step shares, and outside test mode the run finishes by ending the process with End.
Imports AggiornaSituazioneLocaleFE.com.welretec
Imports System.IO

Namespace Global.AggiornaSituazioneLocaleFE
Public Class Form1

    ''' <summary>
    ''' Declared Auto so the Unicode or ANSI entry point is chosen at run time. LeggiSuIni relies on
    ''' the API writing into the preallocated lpReturnedString buffer and returning how many
    ''' characters it copied, with lpDefault copied instead when the file, section or key is
    ''' missing.
    ''' </summary>
    Private Declare Auto Function GetPrivateProfileString Lib "kernel32.dll" ( _
    ByVal lpApplicationName As String, ByVal lpKeyName As String, _
    ByVal lpDefault As String, ByVal lpReturnedString As String, _
    ByVal nSize As Integer, ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' Used through ScriviSuIni, where a nonzero return means the write succeeded. Passing an empty
    ''' lpString writes the key with an empty value rather than removing it, which is what the
    ''' blanking steps at the end of Load produce.
    ''' </summary>
    Private Declare Auto Function WritePrivateProfileString Lib "kernel32.dll" ( _
    ByVal lpApplicationName As String, ByVal lpKeyName As String, _
    ByVal lpString As String, ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' When True, Load uses a fixed software name and fixed credentials and skips the End
    ''' statements guarded by this flag, so the form stays open after the run instead of the process
    ''' terminating.
    ''' </summary>
    Dim AmbienteTest As Boolean = False

    ''' <summary>
    ''' Read from Parametri.ini beside the executable. It names the AppData subfolder that holds
    ''' DBFE.mdb and FE-&lt;name&gt;.ini, and it is written into TabellaVersioneSoftware next to the
    ''' version.
    ''' </summary>
    Dim g_NomeSoftware As String
    Dim g_VersioneSoftware As String
    ''' <summary>
    ''' Scratch buffer for SQL text shared by CreaDBFESollerix and InserisciVersioneSoftwareInDB;
    ''' each statement overwrites it, so nothing may rely on its content between calls.
    ''' </summary>
    Dim g_Comando As String

    ''' <summary>
    ''' Jet connection to DBFE.mdb shared by every method that reads or writes the local tables.
    ''' Load opens it before AggiornaSituazioneLocale; the error handlers and FormClosing close it.
    ''' </summary>
    Dim ConnessioneDBFE As New System.Data.OleDb.OleDbConnection
    ''' <summary>
    ''' MySQL connection opened in Load from either the local or the cloud key set; within this
    ''' class only ControllaNotificheFE reads from it.
    ''' </summary>
    Dim ConnessioneDB As New MySql.Data.MySqlClient.MySqlConnection

    ''' <summary>
    ''' Filled with the customer code and the ASCII bytes of the password only after both service
    ''' checks in Load have passed; AggiornaFEInviate passes it to GetElectronicInvoices.
    ''' </summary>
    Dim Autentificazione As New com.welretec.testfe.Auth

    ''' <summary>
    ''' Text date set by TrovaDataUltimoInvio, then shifted back 30 days in place by
    ''' AggiornaFEInviate to become the start of the sent-invoice query window; when it isn't a
    ''' valid date, no start is sent.
    ''' </summary>
    Dim DataUltimoInvioInAttesaDiEsito As String
    ''' <summary>
    ''' Newest DataSdi among received invoices, set by TrovaDataUltimaDataFattura and shifted back 7
    ''' days by AggiornaFERicevute. It stays empty when the table has no rows for this customer, and
    ''' the request then goes without DataInizio.
    ''' </summary>
    Dim DataUltimaFatturaRicevuta As String
    ''' <summary>
    ''' The five MySQL fields below all come from one key set of FE-&lt;name&gt;.ini, chosen in Load
    ''' by the TipoDatabase key, and are joined into the ConnessioneDB connection string.
    ''' </summary>
    Dim g_IPDatabaseMySql As String
    Dim g_NomeDatabaseMySql As String
    Dim g_PortaMySql As String
    Dim g_UtenteMySql As String
    Dim g_PasswordMySql As String
    ''' <summary>
    ''' Customer code and password read from FE-&lt;name&gt;.ini. The code tags this customer's rows
    ''' through CodiceUtente2C in every local table, and both values are sent to the two web
    ''' services. Load blanks them in the INI once a run succeeds.
    ''' </summary>
    Dim g_CodiceClientezalvoVo As String
    Dim g_PasswordCifratazalvoVo As String
    Dim g_PercorsoDBFESollerix As String
    Dim g_PercorsoDB As String
    Dim g_UtilizzaWebService2CSolProduzione As Boolean
    Dim g_PasswordArchivio As String = "ARCHIVE_PASSWORD_PLACEHOLDER"
    Dim g_FileFEINI As String
    ''' <summary>
    ''' AppData\&lt;name&gt; folder, parent of DBFE.mdb and home of the FE-&lt;name&gt;.ini file
    ''' used for status and parameters.
    ''' </summary>
    Dim g_CartellaCondivisa As String
    Dim g_StringaConnessioneDBFESollerix As String

    ''' <summary>
    ''' Closes the Jet connection only while it is still open; Load and the error handlers may
    ''' already have closed it.
    ''' </summary>
    Private Sub F_FEAggiornaSituazioneLocale_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        If ConnessioneDBFE.State = ConnectionState.Open Then
            ConnessioneDBFE.Close()
        End If

    End Sub

    ''' <summary>
    ''' Resolves paths and settings, prepares the schema, validates the credentials with both
    ''' services, opens the two connections, runs AggiornaSituazioneLocale and then blanks the
    ''' credentials and database keys in the INI. StatoAggiornamento moves from InCorso to Eseguito
    ''' or to the error text, which records how the run ended.
    ''' </summary>
    Private Sub F_FEAggiornaSituazioneLocale_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' From here a runtime error jumps to ErrorHandler, which closes both connections and
        ' writes Err.Description into StatoAggiornamento. This covers the service calls and
        ' connection opens made directly in this method.
        On Error GoTo ErrorHandler

        ' Compared with the Versione value in TabellaVersioneSoftware on every start. Change it
        ' whenever CreaDBFESollerix gains a table or column, otherwise databases created earlier
        ' never receive the addition.
        g_VersioneSoftware = "1.0.0"

        ' A missing file or key yields an empty string, because LeggiSuIni passes an empty default
        ' and raises nothing unless asked to.
        g_NomeSoftware = LeggiSuIni(My.Application.Info.DirectoryPath & "\Parametri.ini", "Generali", "NomeSoftware")

        ' Outside test mode an empty name ends the process at once, before StatoAggiornamento is
        ' written, so that key keeps whatever value an earlier run left.
        If AmbienteTest = False Then
            If g_NomeSoftware = "" Then
                End
            End If
        End If

        If AmbienteTest Then
            g_NomeSoftware = "BelneNix"
        End If

        ' With a name of BelneNix, as in test mode, this gives <AppData>\BelneNix\DBFE.mdb and
        ' FE-BelneNix.ini, with <AppData>\BelneNix as the folder holding both.
        g_PercorsoDBFESollerix = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\" & g_NomeSoftware & "\DBFE.mdb"
        g_FileFEINI = "FE-" & g_NomeSoftware & ".ini"
        g_CartellaCondivisa = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\" & g_NomeSoftware

        ' Reused by CreaDBFESollerix, InserisciVersioneSoftwareInDB and LeggiVersioneSuDatabase
        ' whenever they need to open a connection to the same file.
        g_StringaConnessioneDBFESollerix = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & g_PercorsoDBFESollerix & ";Jet OLEDB:Database Password=" & g_PasswordArchivio

        Me.Text = g_NomeSoftware & "    -    FE Aggiorna Situazione Locale"

        GrigliaFEInviate.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaFEInviate.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)

        GrigliaFEInviate.DefaultCellStyle.ForeColor = Color.Black

        GrigliaFERicevute.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaFERicevute.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)

        GrigliaFERicevute.DefaultCellStyle.ForeColor = Color.Black

        ' InCorso is written before any work. The early exits further down end the process without
        ' writing anything else, so a run stopped that way still shows as unfinished.
        ScriviSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "Parametri", "StatoAggiornamento", "InCorso")

        ' A newly created file gets the full schema here. The version check below then finds no
        ' version row, reruns the schema pass, whose statements all fail on the existing objects
        ' and are skipped, and records the version.
        If File.Exists(g_PercorsoDBFESollerix) = False Then
            CreaDBFESollerix()
        End If

        ' LeggiVersioneSuDatabase returns "" both for an empty version table and for any read
        ' error, so either case counts as a mismatch and reruns the schema pass. CreaDBFESollerix
        ' ignores errors, so tables and columns that already exist are skipped and only missing
        ' ones are added. Raising g_VersioneSoftware is what makes existing databases pick up
        ' newly added columns.
        If LeggiVersioneSuDatabase() <> g_VersioneSoftware Then
            CreaDBFESollerix()
            ' Stores g_VersioneSoftware so later starts with the same version skip the schema
            ' pass. Because this step ignores its own errors, a failed write only means the pass
            ' repeats on the next start.
            InserisciVersioneSoftwareInDB()
        End If

        ' Both values come from FE-<name>.ini and are blanked there at the end of a successful
        ' run, so each run needs them written into the INI again beforehand.
        g_CodiceClientezalvoVo = LeggiSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "Parametri", "CodiceClientezalvoVo")
        g_PasswordCifratazalvoVo = LeggiSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "Parametri", "PasswordCifratazalvoVo")

        g_UtilizzaWebService2CSolProduzione = False

        If AmbienteTest = True Then
            g_CodiceClientezalvoVo = "TEST_CUSTOMER_CODE"
            g_PasswordCifratazalvoVo = "TEST_PASSWORD_PLACEHOLDER"
        End If

        ' An empty code ends the process with StatoAggiornamento left at InCorso.
        If g_CodiceClientezalvoVo = "" Then
            End
        End If

        ' The match ignores case. A code containing TEST, Test or test anywhere selects the test
        ' endpoint from My.Settings; any other code selects the production one.
        If UCase(g_CodiceClientezalvoVo).Contains(UCase("Test")) Then
            LanvaNix_Hub1.Url = My.Settings.UrlHubFETest
        Else
            LanvaNix_Hub1.Url = My.Settings.UrlHubFE
        End If

        ' Only the reply "0" lets the run continue. The password is sent as its ASCII bytes, so
        ' any character outside ASCII goes out as a question mark.
        Dim LocalCheckClienteFatturaPA As String = LanvaNix_Hub1.CheckClienteFatturaPA(g_CodiceClientezalvoVo, System.Text.Encoding.ASCII.GetBytes(g_PasswordCifratazalvoVo))

        ' On any other reply the in-memory credentials are cleared and the process ends, again
        ' leaving StatoAggiornamento at InCorso.
        If LocalCheckClienteFatturaPA <> "0" Then
            g_CodiceClientezalvoVo = ""
            g_PasswordCifratazalvoVo = ""
            End
        End If

        Dim LocalAutorizzazione As New com.welretec.testfppa.Autorizzazione

        ' Same case-insensitive rule as for the hub URL, applied to the passive-invoice service.
        If UCase(g_CodiceClientezalvoVo).Contains(UCase("Test")) Then
            FatturaPassivaPA1.Url = My.Settings.UrlFatturaPassivaPATest
        Else
            FatturaPassivaPA1.Url = My.Settings.UrlFatturaPassivaPA
        End If

        ' The returned object replaces the instance created above. If GetAutorizzazioni fails,
        ' control goes to ErrorHandler and its error text is recorded.
        LocalAutorizzazione = FatturaPassivaPA1.GetAutorizzazioni(g_CodiceClientezalvoVo, System.Text.Encoding.ASCII.GetBytes(g_PasswordCifratazalvoVo))

        If LocalAutorizzazione.CodiciIpaAutorizzatiLettura.Rank = 0 Then
            g_CodiceClientezalvoVo = ""
            g_PasswordCifratazalvoVo = ""
            End
        End If

        Autentificazione.CustomerCode = g_CodiceClientezalvoVo
        Autentificazione.Password = System.Text.Encoding.ASCII.GetBytes(g_PasswordCifratazalvoVo)

        ' Opened once here and left open for the whole update; the helpers reopen it only if they
        ' find it closed.
        If ConnessioneDBFE.State = ConnectionState.Closed Then
            ConnessioneDBFE.ConnectionString = g_StringaConnessioneDBFESollerix
            ConnessioneDBFE.Open()
        End If

        ' Only the exact text "MySql Locale" selects the local key set. Any other value selects
        ' the cloud keys, including the empty string a previous successful run leaves after
        ' blanking.
        Dim LocalTipoDatabase As String = LeggiSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "Parametri", "TipoDatabase")

        If LocalTipoDatabase = "MySql Locale" Then
            g_IPDatabaseMySql = LeggiSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "Parametri", "IPMySqlLocale")
            g_PortaMySql = LeggiSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "Parametri", "PortaMySqlLocale")
            g_NomeDatabaseMySql = LeggiSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "Parametri", "NomeDatabaseMySqlLocale")
            g_UtenteMySql = LeggiSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "Parametri", "UtenteMySqlLocale")
            g_PasswordMySql = LeggiSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "Parametri", "PasswordMySqlLocale")
        Else
            g_IPDatabaseMySql = LeggiSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "Parametri", "IPCloud")
            g_PortaMySql = LeggiSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "Parametri", "PortaCloud")
            g_NomeDatabaseMySql = LeggiSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "Parametri", "NomeDatabaseCloud")
            g_UtenteMySql = LeggiSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "Parametri", "UtenteCloud")
            g_PasswordMySql = LeggiSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "Parametri", "PasswordCloud")
        End If

        ' default command timeout=120 sets the MySQL command timeout in seconds, which governs
        ' ControllaNotificheFE's query. Empty INI values still produce a string, and a bad
        ' configuration surfaces as an error from Open below, handled by ErrorHandler.
        ConnessioneDB.ConnectionString = "Server=" & g_IPDatabaseMySql & "; Database=" & g_NomeDatabaseMySql & _
            ";User Id=" & g_UtenteMySql & ";Password=" & g_PasswordMySql & ";Port=" & g_PortaMySql & ";default command timeout=120;"
        ConnessioneDB.Open()

        ' Returning from this call means the update completed, because its own handler records any
        ' error and ends the process instead of returning.
        AggiornaSituazioneLocale()

        ' Credentials and every database key are overwritten with empty values after use, so they
        ' stay in the INI only between being written before the run and the end of a successful
        ' run. A failed run ends before this point and leaves them in place.
        ScriviSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "Parametri", "CodiceClientezalvoVo", "")
        ScriviSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "Parametri", "PasswordCifratazalvoVo", "")
        ScriviSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "Parametri", "IPCloud", "")
        ScriviSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "Parametri", "PortaCloud", "")
        ScriviSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "Parametri", "NomeDatabaseCloud", "")
        ScriviSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "Parametri", "UtenteCloud", "")
        ScriviSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "Parametri", "PasswordCloud", "")
        ScriviSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "Parametri", "TipoDatabase", "")
        ScriviSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "Parametri", "IPMySqlLocale", "")
        ScriviSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "Parametri", "NomeDatabaseMySqlLocale", "")
        ScriviSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "Parametri", "PortaMySqlLocale", "")
        ScriviSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "Parametri", "UtenteMySqlLocale", "")
        ScriviSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "Parametri", "PasswordMySqlLocale", "")

        ConnessioneDB.Close()
        ConnessioneDBFE.Close()

        ' Eseguito is written last, after both connections are closed, so it appears only when
        ' every earlier step completed.
        ScriviSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "Parametri", "StatoAggiornamento", "Eseguito")

        On Error GoTo 0

        ' Outside test mode the process terminates here, before the handler label below.
        If AmbienteTest = False Then
            End
        End If

' Closing an already closed connection raises no error, so the handler can close both whatever
' point Load had reached.
ErrorHandler:

        ConnessioneDB.Close()
        ConnessioneDBFE.Close()

        ' The error text replaces InCorso, so the INI shows why the run stopped.
        ScriviSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "Parametri", "StatoAggiornamento", Err.Description)

        If AmbienteTest = False Then
            End
        End If

    End Sub

    ''' <summary>
    ''' Keeps a single version row: it updates the row when any row exists and inserts one
    ''' otherwise. Under On Error Resume Next, a failed read or write leaves the version unrecorded
    ''' without stopping Load, and the schema pass simply runs again on the next start.
    ''' </summary>
    Public Sub InserisciVersioneSoftwareInDB()

        On Error Resume Next

        Dim LocalC As New OleDb.OleDbCommand

        If ConnessioneDBFE.State = ConnectionState.Closed Then
            ConnessioneDBFE.ConnectionString = g_StringaConnessioneDBFESollerix
            ConnessioneDBFE.Open()
        End If

        Dim LocalComandoSql As String = "Select * FROM TabellaVersioneSoftware where Indice > 0 "

        LocalC.CommandText = LocalComandoSql
        LocalC.Connection = ConnessioneDBFE
        Dim LocalR As OleDb.OleDbDataReader = LocalC.ExecuteReader

        If LocalR.HasRows Then
            g_Comando = "UPDATE TabellaVersioneSoftware SET "
            g_Comando = g_Comando & "Versione = '" & ConvertiInStringa(g_VersioneSoftware) & "', "
            g_Comando = g_Comando & "NomeSoftware = '" & ConvertiInStringa(g_NomeSoftware) & "' "
            ' Indice = 1 is the counter value Jet gives the first row inserted into a new table,
            ' so the update targets the row the INSERT branch created.
            g_Comando = g_Comando & "WHERE Indice = 1 "
        Else
            g_Comando = "INSERT INTO TabellaVersioneSoftware (Versione, NomeSoftware) "
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "'" & ConvertiInStringa(g_VersioneSoftware) & "',"
            g_Comando = g_Comando & "'" & ConvertiInStringa(g_NomeSoftware) & "'"
            g_Comando = g_Comando & ")"
        End If

        ' The reader must be closed before LocalC gets new command text and is executed, because
        ' an OleDbCommand can't be reused while its reader is still open.
        LocalR.Close()

        LocalC.CommandText = g_Comando
        LocalC.Connection = ConnessioneDBFE
        LocalC.ExecuteNonQuery()
        LocalC.Dispose()

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Returns the Versione of the first row the SELECT yields, or "" when the table is empty. A
    ''' missing table, or a Null Versione that can't convert to String, jumps to ErrorHandler and
    ''' also yields "".
    ''' </summary>
    Public Function LeggiVersioneSuDatabase() As String

        On Error GoTo ErrorHandler

        Dim LocalC As New OleDb.OleDbCommand
        If ConnessioneDBFE.State = ConnectionState.Closed Then
            ConnessioneDBFE.ConnectionString = g_StringaConnessioneDBFESollerix
            ConnessioneDBFE.Open()
        End If
        Dim LocalRitorno As String = ""
        Dim LocalComandoSql As String = "Select * FROM TabellaVersioneSoftware where Indice > 0 "
        LocalC.CommandText = LocalComandoSql
        LocalC.Connection = ConnessioneDBFE

        Dim LocalR As OleDb.OleDbDataReader = LocalC.ExecuteReader
        If LocalR.HasRows Then
            ' The SELECT has no ORDER BY, so with several rows the one read is whichever Jet
            ' returns first; InserisciVersioneSoftwareInDB inserts only into an empty table.
            LocalR.Read()
            LocalRitorno = LocalR.Item("Versione")
        Else
            LocalRitorno = ""
        End If
        LocalR.Close()

        On Error GoTo 0

        Return LocalRitorno

ErrorHandler:

        Return ""

    End Function

    ''' <summary>
    ''' Creates DBFE.mdb with ADOX when the file is missing, then issues one CREATE TABLE and one
    ''' ALTER TABLE per column for four tables. Under On Error Resume Next a failing statement is
    ''' skipped and the next one runs. It opens its own LocalCo rather than ConnessioneDBFE, so it
    ''' can run before Load opens the shared connection.
    ''' </summary>
    Public Sub CreaDBFESollerix()

        On Error Resume Next

        Dim LocalCat As ADOX.Catalog
        Dim LocalC As New OleDb.OleDbCommand
        Dim LocalCo As New OleDb.OleDbConnection

        LocalCat = New ADOX.Catalog
        Dim LocalTabella As New ADOX.Table
        Dim LocalTabellaChiave As New ADOX.Key

        ' The password used here must match the one in g_StringaConnessioneDBFESollerix, or the
        ' connection below cannot open the file.
        If File.Exists(g_PercorsoDBFESollerix) = False Then
            ' ADOX Catalog.Create writes a new empty Jet file protected by the archive password.
            ' It is skipped when the file exists, which leaves existing data untouched.
            LocalCat.Create("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & g_PercorsoDBFESollerix & ";Jet OLEDB:Database Password=" & g_PasswordArchivio)
        End If

        LocalCo.ConnectionString = g_StringaConnessioneDBFESollerix
        LocalCo.Open()

        ' CREO TABELLA Versione software
        '******************************************************************************
        LocalC = New OleDb.OleDbCommand

        Dim LocalNomeTabella As String = "TabellaVersioneSoftware"

        ' The table is created with no columns and each column is then added by its own statement.
        ' On an existing table only the CREATE fails, and each later ALTER still adds its column
        ' if it is absent. A new column means appending another ALTER here and raising
        ' g_VersioneSoftware.
        g_Comando = "CREATE TABLE " & LocalNomeTabella & " "
        LocalC.CommandText = g_Comando
        LocalC.Connection = LocalCo
        LocalC.ExecuteNonQuery()
        LocalC.Dispose()

        ' Indice is the Jet autoincrement key. The update paths target rows by it after looking
        ' them up by CodiceUtente2C and IdSdi.
        g_Comando = "ALTER TABLE " & LocalNomeTabella & " ADD COLUMN Indice COUNTER PRIMARY KEY"
        LocalC.CommandText = g_Comando
        LocalC.Connection = LocalCo
        LocalC.ExecuteNonQuery()
        LocalC.Dispose()

        g_Comando = "ALTER TABLE " & LocalNomeTabella & " ADD COLUMN Versione TEXT(50)"
        LocalC.CommandText = g_Comando
        LocalC.Connection = LocalCo
        LocalC.ExecuteNonQuery()
        LocalC.Dispose()

        g_Comando = "ALTER TABLE " & LocalNomeTabella & " ADD COLUMN NomeSoftware TEXT(50)"
        LocalC.CommandText = g_Comando
        LocalC.Connection = LocalCo
        LocalC.ExecuteNonQuery()
        LocalC.Dispose()

        ' CREO TABELLA FATTURE INVIATE
        '******************************************************************************
        LocalNomeTabella = "TabellaFEInviate"
        ' One row per sent invoice and customer code; AggiornaFEInviate and
        ' AggiornaTabellaFEInviate treat CodiceUtente2C plus IdSdi as the identity of a row.
        g_Comando = "CREATE TABLE " & LocalNomeTabella & " "
        LocalC.CommandText = g_Comando
        LocalC.Connection = LocalCo
        LocalC.ExecuteNonQuery()
        LocalC.Dispose()

        g_Comando = "ALTER TABLE " & LocalNomeTabella & " ADD COLUMN Indice COUNTER PRIMARY KEY"
        LocalC.CommandText = g_Comando
        LocalC.Connection = LocalCo
        LocalC.ExecuteNonQuery()
        LocalC.Dispose()

        g_Comando = "ALTER TABLE " & LocalNomeTabella & " ADD COLUMN CodiceUtente2C TEXT(100)"
        LocalC.CommandText = g_Comando
        LocalC.Connection = LocalCo
        LocalC.ExecuteNonQuery()
        LocalC.Dispose()

        g_Comando = "ALTER TABLE " & LocalNomeTabella & " ADD COLUMN IdSdi TEXT(50)"
        LocalC.CommandText = g_Comando
        LocalC.Connection = LocalCo
        LocalC.ExecuteNonQuery()
        LocalC.Dispose()

        g_Comando = "ALTER TABLE " & LocalNomeTabella & " ADD COLUMN DataSdi DATETIME"
        LocalC.CommandText = g_Comando
        LocalC.Connection = LocalCo
        LocalC.ExecuteNonQuery()
        LocalC.Dispose()

        g_Comando = "ALTER TABLE " & LocalNomeTabella & " ADD COLUMN ProgressivoInvio TEXT(20)"
        LocalC.CommandText = g_Comando
        LocalC.Connection = LocalCo
        LocalC.ExecuteNonQuery()
        LocalC.Dispose()

        g_Comando = "ALTER TABLE " & LocalNomeTabella & " ADD COLUMN PartitaIva TEXT(50)"
        LocalC.CommandText = g_Comando
        LocalC.Connection = LocalCo
        LocalC.ExecuteNonQuery()
        LocalC.Dispose()

        g_Comando = "ALTER TABLE " & LocalNomeTabella & " ADD COLUMN NumeroDocumento TEXT(50)"
        LocalC.CommandText = g_Comando
        LocalC.Connection = LocalCo
        LocalC.ExecuteNonQuery()
        LocalC.Dispose()

        g_Comando = "ALTER TABLE " & LocalNomeTabella & " ADD COLUMN DataDocumento DATE"
        LocalC.CommandText = g_Comando
        LocalC.Connection = LocalCo
        LocalC.ExecuteNonQuery()
        LocalC.Dispose()

        ' Esito holds the service's outcome text. The queries below look for NONE for sends still
        ' awaiting an outcome and for NS or NE_RIFIUTO for rejections.
        g_Comando = "ALTER TABLE " & LocalNomeTabella & " ADD COLUMN Esito TEXT(50)"
        LocalC.CommandText = g_Comando
        LocalC.Connection = LocalCo
        LocalC.ExecuteNonQuery()
        LocalC.Dispose()

        ' Rows with a Null DataAggiornamentoRecord or TipoDocumento are deleted by
        ' TrovaDataUltimoInvio before each fetch, so every insert path must fill both.
        g_Comando = "ALTER TABLE " & LocalNomeTabella & " ADD COLUMN DataAggiornamentoRecord DATE"
        LocalC.CommandText = g_Comando
        LocalC.Connection = LocalCo
        LocalC.ExecuteNonQuery()
        LocalC.Dispose()

        g_Comando = "ALTER TABLE " & LocalNomeTabella & " ADD COLUMN TipoDocumento TEXT(50)"
        LocalC.CommandText = g_Comando
        LocalC.Connection = LocalCo
        LocalC.ExecuteNonQuery()
        LocalC.Dispose()

        g_Comando = "ALTER TABLE " & LocalNomeTabella & " ADD COLUMN Id2CSol TEXT(100)"
        LocalC.CommandText = g_Comando
        LocalC.Connection = LocalCo
        LocalC.ExecuteNonQuery()
        LocalC.Dispose()

        g_Comando = "ALTER TABLE " & LocalNomeTabella & " ADD COLUMN FormatoTrasmissione TEXT(10)"
        LocalC.CommandText = g_Comando
        LocalC.Connection = LocalCo
        LocalC.ExecuteNonQuery()
        LocalC.Dispose()

        g_Comando = "ALTER TABLE " & LocalNomeTabella & " ADD COLUMN MessaggioEsito TEXT(100)"
        LocalC.CommandText = g_Comando
        LocalC.Connection = LocalCo
        LocalC.ExecuteNonQuery()
        LocalC.Dispose()

        g_Comando = "ALTER TABLE " & LocalNomeTabella & " ADD COLUMN IdEsito TEXT(100)"
        LocalC.CommandText = g_Comando
        LocalC.Connection = LocalCo
        LocalC.ExecuteNonQuery()
        LocalC.Dispose()

        g_Comando = "ALTER TABLE " & LocalNomeTabella & " ADD COLUMN NomeFileOriginaleFatturaPA TEXT(100)"
        LocalC.CommandText = g_Comando
        LocalC.Connection = LocalCo
        LocalC.ExecuteNonQuery()
        LocalC.Dispose()

        g_Comando = "ALTER TABLE " & LocalNomeTabella & " ADD COLUMN CodiceFiscaleDestinatario TEXT(50)"
        LocalC.CommandText = g_Comando
        LocalC.Connection = LocalCo
        LocalC.ExecuteNonQuery()
        LocalC.Dispose()

        g_Comando = "ALTER TABLE " & LocalNomeTabella & " ADD COLUMN AnagraficaDestinatario TEXT(255)"
        LocalC.CommandText = g_Comando
        LocalC.Connection = LocalCo
        LocalC.ExecuteNonQuery()
        LocalC.Dispose()

        ' CREO TABELLA FATTURE RICEVUTE
        '******************************************************************************
        LocalNomeTabella = "TabellaFERicevute"
        ' One row per received invoice and customer code. Rows are inserted once; afterwards
        ' ControllaNotificheFE changes only Stato and CampoPerAggiornamentoRecord.
        g_Comando = "CREATE TABLE " & LocalNomeTabella & " "
        LocalC.CommandText = g_Comando
        LocalC.Connection = LocalCo
        LocalC.ExecuteNonQuery()
        LocalC.Dispose()

        g_Comando = "ALTER TABLE " & LocalNomeTabella & " ADD COLUMN Indice COUNTER PRIMARY KEY"
        LocalC.CommandText = g_Comando
        LocalC.Connection = LocalCo
        LocalC.ExecuteNonQuery()
        LocalC.Dispose()

        g_Comando = "ALTER TABLE " & LocalNomeTabella & " ADD COLUMN CodiceUtente2C TEXT(100)"
        LocalC.CommandText = g_Comando
        LocalC.Connection = LocalCo
        LocalC.ExecuteNonQuery()
        LocalC.Dispose()

        g_Comando = "ALTER TABLE " & LocalNomeTabella & " ADD COLUMN IdSdi TEXT(50)"
        LocalC.CommandText = g_Comando
        LocalC.Connection = LocalCo
        LocalC.ExecuteNonQuery()
        LocalC.Dispose()

        g_Comando = "ALTER TABLE " & LocalNomeTabella & " ADD COLUMN DataSdi DATETIME"
        LocalC.CommandText = g_Comando
        LocalC.Connection = LocalCo
        LocalC.ExecuteNonQuery()
        LocalC.Dispose()

        g_Comando = "ALTER TABLE " & LocalNomeTabella & " ADD COLUMN PartitaIva TEXT(50)"
        LocalC.CommandText = g_Comando
        LocalC.Connection = LocalCo
        LocalC.ExecuteNonQuery()
        LocalC.Dispose()

        g_Comando = "ALTER TABLE " & LocalNomeTabella & " ADD COLUMN RagioneSociale TEXT(250)"
        LocalC.CommandText = g_Comando
        LocalC.Connection = LocalCo
        LocalC.ExecuteNonQuery()
        LocalC.Dispose()

        ' Stato is '' for new rows and becomes Archiviato when the MySQL archive lists the IdSdi;
        ' ControllaNotificheFE counts rows not marked Archiviato as new.
        g_Comando = "ALTER TABLE " & LocalNomeTabella & " ADD COLUMN Stato TEXT(50)"
        LocalC.CommandText = g_Comando
        LocalC.Connection = LocalCo
        LocalC.ExecuteNonQuery()
        LocalC.Dispose()

        ' Holds the run stamp written by ControllaNotificheFE, which lets it reset Stato on rows
        ' the current run did not mark as archived.
        g_Comando = "ALTER TABLE " & LocalNomeTabella & " ADD COLUMN CampoPerAggiornamentoRecord TEXT(50)"
        LocalC.CommandText = g_Comando
        LocalC.Connection = LocalCo
        LocalC.ExecuteNonQuery()
        LocalC.Dispose()

        g_Comando = "ALTER TABLE " & LocalNomeTabella & " ADD COLUMN NumeroDocumento TEXT(50)"
        LocalC.CommandText = g_Comando
        LocalC.Connection = LocalCo
        LocalC.ExecuteNonQuery()
        LocalC.Dispose()

        g_Comando = "ALTER TABLE " & LocalNomeTabella & " ADD COLUMN DataDocumento DATE"
        LocalC.CommandText = g_Comando
        LocalC.Connection = LocalCo
        LocalC.ExecuteNonQuery()
        LocalC.Dispose()

        g_Comando = "ALTER TABLE " & LocalNomeTabella & " ADD COLUMN TipoDocumento TEXT(50)"
        LocalC.CommandText = g_Comando
        LocalC.Connection = LocalCo
        LocalC.ExecuteNonQuery()
        LocalC.Dispose()

        g_Comando = "ALTER TABLE " & LocalNomeTabella & " ADD COLUMN IdDocumento TEXT(100)"
        LocalC.CommandText = g_Comando
        LocalC.Connection = LocalCo
        LocalC.ExecuteNonQuery()
        LocalC.Dispose()

        g_Comando = "ALTER TABLE " & LocalNomeTabella & " ADD COLUMN Formato TEXT(20)"
        LocalC.CommandText = g_Comando
        LocalC.Connection = LocalCo
        LocalC.ExecuteNonQuery()
        LocalC.Dispose()

        g_Comando = "ALTER TABLE " & LocalNomeTabella & " ADD COLUMN CanaleSdi TEXT(20)"
        LocalC.CommandText = g_Comando
        LocalC.Connection = LocalCo
        LocalC.ExecuteNonQuery()
        LocalC.Dispose()

        g_Comando = "ALTER TABLE " & LocalNomeTabella & " ADD COLUMN CodiceUfficio TEXT(20)"
        LocalC.CommandText = g_Comando
        LocalC.Connection = LocalCo
        LocalC.ExecuteNonQuery()
        LocalC.Dispose()

        g_Comando = "ALTER TABLE " & LocalNomeTabella & " ADD COLUMN CodiceFiscaleMittente TEXT(50)"
        LocalC.CommandText = g_Comando
        LocalC.Connection = LocalCo
        LocalC.ExecuteNonQuery()
        LocalC.Dispose()

        g_Comando = "ALTER TABLE " & LocalNomeTabella & " ADD COLUMN StatoEsiti TEXT(50)"
        LocalC.CommandText = g_Comando
        LocalC.Connection = LocalCo
        LocalC.ExecuteNonQuery()
        LocalC.Dispose()

        g_Comando = "ALTER TABLE " & LocalNomeTabella & " ADD COLUMN NomeFile TEXT(50)"
        LocalC.CommandText = g_Comando
        LocalC.Connection = LocalCo
        LocalC.ExecuteNonQuery()
        LocalC.Dispose()

        ' CREO TABELLA RISULTATI
        '******************************************************************************
        LocalNomeTabella = "TabellaRisultati"
        ' Cleared and rebuilt for the customer by each ControllaNotificheFE call; each row is one
        ' header or detail line of the summary.
        g_Comando = "CREATE TABLE " & LocalNomeTabella & " "
        LocalC.CommandText = g_Comando
        LocalC.Connection = LocalCo
        LocalC.ExecuteNonQuery()
        LocalC.Dispose()

        g_Comando = "ALTER TABLE " & LocalNomeTabella & " ADD COLUMN Indice COUNTER PRIMARY KEY"
        LocalC.CommandText = g_Comando
        LocalC.Connection = LocalCo
        LocalC.ExecuteNonQuery()
        LocalC.Dispose()

        g_Comando = "ALTER TABLE " & LocalNomeTabella & " ADD COLUMN CodiceUtente2C TEXT(100)"
        LocalC.CommandText = g_Comando
        LocalC.Connection = LocalCo
        LocalC.ExecuteNonQuery()
        LocalC.Dispose()

        g_Comando = "ALTER TABLE " & LocalNomeTabella & " ADD COLUMN Descrizione TEXT(255)"
        LocalC.CommandText = g_Comando
        LocalC.Connection = LocalCo
        LocalC.ExecuteNonQuery()
        LocalC.Dispose()

        LocalCo.Close()

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Replaces the columns of both unbound grids with fixed text columns. The insert positions are
    ''' the cell indexes that AggiornaTabellaFEInviate and AggiornaTabellaFERicevute read: Cells(6)
    ''' of GrigliaFEInviate is Esito and Cells(13) of GrigliaFERicevute is NomeFile. Reordering a
    ''' column here therefore shifts which value is written to which database field.
    ''' </summary>
    Public Sub DimensionaGriglie()

        Dim LocalColonnaFEInviate0 As New DataGridViewTextBoxColumn
        Dim LocalColonnaFEInviate1 As New DataGridViewTextBoxColumn
        Dim LocalColonnaFEInviate2 As New DataGridViewTextBoxColumn
        Dim LocalColonnaFEInviate3 As New DataGridViewTextBoxColumn
        Dim LocalColonnaFEInviate4 As New DataGridViewTextBoxColumn
        Dim LocalColonnaFEInviate5 As New DataGridViewTextBoxColumn
        Dim LocalColonnaFEInviate6 As New DataGridViewTextBoxColumn
        Dim LocalColonnaFEInviate7 As New DataGridViewTextBoxColumn
        Dim LocalColonnaFEInviate8 As New DataGridViewTextBoxColumn
        Dim LocalColonnaFEInviate9 As New DataGridViewTextBoxColumn
        Dim LocalColonnaFEInviate10 As New DataGridViewTextBoxColumn
        Dim LocalColonnaFEInviate11 As New DataGridViewTextBoxColumn
        Dim LocalColonnaFEInviate12 As New DataGridViewTextBoxColumn
        Dim LocalColonnaFEInviate13 As New DataGridViewTextBoxColumn
        Dim LocalColonnaFEInviate14 As New DataGridViewTextBoxColumn

        ' The grid is hidden while its columns are rebuilt and made visible again once all fifteen
        ' are in place.
        GrigliaFEInviate.Visible = False

        ' DataSource is cleared first because RowCount and ColumnCount can't be set on a
        ' data-bound grid.
        GrigliaFEInviate.DataSource = Nothing
        GrigliaFEInviate.RowCount = 1
        GrigliaFEInviate.ColumnCount = 0
        GrigliaFEInviate.Refresh()

        LocalColonnaFEInviate0.HeaderText = "Id Sdi"
        LocalColonnaFEInviate0.Width = 100

        LocalColonnaFEInviate1.HeaderText = "Data Sdi"
        LocalColonnaFEInviate1.Width = 150

        LocalColonnaFEInviate2.HeaderText = "Progressivo"
        LocalColonnaFEInviate2.Width = 100

        LocalColonnaFEInviate3.HeaderText = "P.Iva Destinatario"
        LocalColonnaFEInviate3.Width = 150

        LocalColonnaFEInviate4.HeaderText = "Nro Doc"
        LocalColonnaFEInviate4.Width = 100

        LocalColonnaFEInviate5.HeaderText = "Data Doc"
        LocalColonnaFEInviate5.Width = 100

        LocalColonnaFEInviate6.HeaderText = "Esito"
        LocalColonnaFEInviate6.Width = 100

        LocalColonnaFEInviate7.HeaderText = "TipoDoc"
        LocalColonnaFEInviate7.Width = 150

        LocalColonnaFEInviate8.HeaderText = "Id2CSol"
        LocalColonnaFEInviate8.Width = 100

        LocalColonnaFEInviate9.HeaderText = "FormatoTrasmissione"
        LocalColonnaFEInviate9.Width = 100

        LocalColonnaFEInviate10.HeaderText = "MessaggioEsito"
        LocalColonnaFEInviate10.Width = 100

        LocalColonnaFEInviate11.HeaderText = "IdEsito"
        LocalColonnaFEInviate11.Width = 100

        LocalColonnaFEInviate12.HeaderText = "NomeFileOriginaleFatturaPA"
        LocalColonnaFEInviate12.Width = 100

        LocalColonnaFEInviate13.HeaderText = "CodiceFiscaleDestinatario"
        LocalColonnaFEInviate13.Width = 100

        LocalColonnaFEInviate14.HeaderText = "AnagraficaDestinatario"
        LocalColonnaFEInviate14.Width = 100


        GrigliaFEInviate.Columns.Insert(0, LocalColonnaFEInviate0)
        GrigliaFEInviate.Columns.Insert(1, LocalColonnaFEInviate1)
        GrigliaFEInviate.Columns.Insert(2, LocalColonnaFEInviate2)
        GrigliaFEInviate.Columns.Insert(3, LocalColonnaFEInviate3)
        GrigliaFEInviate.Columns.Insert(4, LocalColonnaFEInviate4)
        GrigliaFEInviate.Columns.Insert(5, LocalColonnaFEInviate5)
        GrigliaFEInviate.Columns.Insert(6, LocalColonnaFEInviate6)
        GrigliaFEInviate.Columns.Insert(7, LocalColonnaFEInviate7)
        GrigliaFEInviate.Columns.Insert(8, LocalColonnaFEInviate8)
        GrigliaFEInviate.Columns.Insert(9, LocalColonnaFEInviate9)
        GrigliaFEInviate.Columns.Insert(10, LocalColonnaFEInviate10)
        GrigliaFEInviate.Columns.Insert(11, LocalColonnaFEInviate11)
        GrigliaFEInviate.Columns.Insert(12, LocalColonnaFEInviate12)
        GrigliaFEInviate.Columns.Insert(13, LocalColonnaFEInviate13)
        GrigliaFEInviate.Columns.Insert(14, LocalColonnaFEInviate14)

        GrigliaFEInviate.Visible = True

        '*********************************************************************************************
        '*********************************************************************************************
        GrigliaFERicevute.Visible = False

        ' Same rebuild for the received-invoice grid. Its fourteen columns follow the order of the
        ' TabellaFERicevute insert in AggiornaTabellaFERicevute, except for Stato, which that
        ' insert fills with ''.
        GrigliaFERicevute.DataSource = Nothing
        GrigliaFERicevute.RowCount = 1
        GrigliaFERicevute.ColumnCount = 0
        GrigliaFERicevute.Refresh()

        Dim LocalColonnaFERicevute0 As New DataGridViewTextBoxColumn
        Dim LocalColonnaFERicevute1 As New DataGridViewTextBoxColumn
        Dim LocalColonnaFERicevute2 As New DataGridViewTextBoxColumn
        Dim LocalColonnaFERicevute3 As New DataGridViewTextBoxColumn
        Dim LocalColonnaFERicevute4 As New DataGridViewTextBoxColumn
        Dim LocalColonnaFERicevute5 As New DataGridViewTextBoxColumn
        Dim LocalColonnaFERicevute6 As New DataGridViewTextBoxColumn
        Dim LocalColonnaFERicevute7 As New DataGridViewTextBoxColumn
        Dim LocalColonnaFERicevute8 As New DataGridViewTextBoxColumn
        Dim LocalColonnaFERicevute9 As New DataGridViewTextBoxColumn
        Dim LocalColonnaFERicevute10 As New DataGridViewTextBoxColumn
        Dim LocalColonnaFERicevute11 As New DataGridViewTextBoxColumn
        Dim LocalColonnaFERicevute12 As New DataGridViewTextBoxColumn
        Dim LocalColonnaFERicevute13 As New DataGridViewTextBoxColumn

        LocalColonnaFERicevute0.HeaderText = "Id Sdi"
        LocalColonnaFERicevute0.Width = 100

        LocalColonnaFERicevute1.HeaderText = "Data Sdi"
        LocalColonnaFERicevute1.Width = 150

        LocalColonnaFERicevute2.HeaderText = "P.Iva Mittente"
        LocalColonnaFERicevute2.Width = 150

        LocalColonnaFERicevute3.HeaderText = "Mittente Documento"
        LocalColonnaFERicevute3.Width = 200

        LocalColonnaFERicevute4.HeaderText = "Nro Doc"
        LocalColonnaFERicevute4.Width = 100

        LocalColonnaFERicevute5.HeaderText = "Data Doc"
        LocalColonnaFERicevute5.Width = 100

        LocalColonnaFERicevute6.HeaderText = "TipoDoc"
        LocalColonnaFERicevute6.Width = 150

        LocalColonnaFERicevute7.HeaderText = "IdDocumento"
        LocalColonnaFERicevute7.Width = 150

        LocalColonnaFERicevute8.HeaderText = "Formato"
        LocalColonnaFERicevute8.Width = 150

        LocalColonnaFERicevute9.HeaderText = "CanaleSdi"
        LocalColonnaFERicevute9.Width = 150

        LocalColonnaFERicevute10.HeaderText = "CodiceUfficio"
        LocalColonnaFERicevute10.Width = 150

        LocalColonnaFERicevute11.HeaderText = "CodiceFiscaleMittente"
        LocalColonnaFERicevute11.Width = 150

        LocalColonnaFERicevute12.HeaderText = "StatoEsiti"
        LocalColonnaFERicevute12.Width = 150

        LocalColonnaFERicevute13.HeaderText = "NomeFile"
        LocalColonnaFERicevute13.Width = 150


        GrigliaFERicevute.Columns.Insert(0, LocalColonnaFERicevute0)
        GrigliaFERicevute.Columns.Insert(1, LocalColonnaFERicevute1)
        GrigliaFERicevute.Columns.Insert(2, LocalColonnaFERicevute2)
        GrigliaFERicevute.Columns.Insert(3, LocalColonnaFERicevute3)
        GrigliaFERicevute.Columns.Insert(4, LocalColonnaFERicevute4)
        GrigliaFERicevute.Columns.Insert(5, LocalColonnaFERicevute5)
        GrigliaFERicevute.Columns.Insert(6, LocalColonnaFERicevute6)
        GrigliaFERicevute.Columns.Insert(7, LocalColonnaFERicevute7)
        GrigliaFERicevute.Columns.Insert(8, LocalColonnaFERicevute8)
        GrigliaFERicevute.Columns.Insert(9, LocalColonnaFERicevute9)
        GrigliaFERicevute.Columns.Insert(10, LocalColonnaFERicevute10)
        GrigliaFERicevute.Columns.Insert(11, LocalColonnaFERicevute11)
        GrigliaFERicevute.Columns.Insert(12, LocalColonnaFERicevute12)
        GrigliaFERicevute.Columns.Insert(13, LocalColonnaFERicevute13)

        GrigliaFERicevute.Visible = True

    End Sub

    ''' <summary>
    ''' Fetches sent invoices from the hub, starting 30 days before the date TrovaDataUltimoInvio
    ''' found, and writes them into TabellaFEInviate. An IdSdi already stored for this customer gets
    ''' its outcome fields and update date refreshed; a new one is inserted with every column. Any
    ''' error records its text in StatoAggiornamento and ends the process.
    ''' </summary>
    Public Sub AggiornaFEInviate()

        On Error GoTo ErrorHandler

        Dim LocalC As New System.Data.OleDb.OleDbCommand
        Dim LocalC1 As New System.Data.OleDb.OleDbCommand
        Dim LocalStringaSql As String
        Dim i As Integer

        Dim LocalCheckRicevuta As New com.welretec.testfe.ElectronicInvoiceResponse

        Dim LocalFiltro As New com.welretec.testfe.ElectronicInvoiceFilter

        ' If the field holds a date D, it is replaced by D minus 30 days and the filter starts at
        ' T00:00:00 of that day. An empty or unparseable field, or a year of 1900 or earlier,
        ' leaves DateStart unset.
        If IsDateBratevia(DataUltimoInvioInAttesaDiEsito) Then
            ' The shifted Date is stored back into the String field, so it is converted to text in
            ' the current culture and the field keeps the shifted value after this call.
            DataUltimoInvioInAttesaDiEsito = DateAdd(DateInterval.Day, -30, DateValue(DataUltimoInvioInAttesaDiEsito))
            LocalFiltro.DateStart = TrasformaDataPerFE2CSol(DataUltimoInvioInAttesaDiEsito, "Inizio")
        End If

        LocalFiltro.DataFullInvoices = True

        ' The response's ElectronicInvoices array drives the loop below; if it is Nothing, reading
        ' Length raises an error and the handler ends the run.
        LocalCheckRicevuta = LanvaNix_Hub1.GetElectronicInvoices(Autentificazione, LocalFiltro)


        ' Typed as Array, so member access on each element is resolved at run time by name, and a
        ' field missing from the proxy type fails only when the loop reaches it.
        Dim LocalFatturaElettronica As Array = LocalCheckRicevuta.ElectronicInvoices

        For i = 0 To LocalFatturaElettronica.Length - 1
            LocalStringaSql = "Select Indice FROM TabellaFEInviate where CodiceUtente2C = '" & ConvertiInStringa(g_CodiceClientezalvoVo) & "' AND IdSdi = '" & ConvertiInStringa(LocalFatturaElettronica(i).IdSdi) & "'"
            LocalC.CommandText = LocalStringaSql
            LocalC.Connection = ConnessioneDBFE
            Dim LocalR As System.Data.OleDb.OleDbDataReader = LocalC.ExecuteReader
            If LocalR.HasRows Then
                LocalR.Read()
                LocalStringaSql = "UPDATE TabellaFEInviate SET "
                ' The outcome is stored as the text of TipoMessaggioEsito. TrovaDataUltimoInvio,
                ' AggiornaGrigliaFEInAttesaDiEsitoTroppoVecchie and ControllaNotificheFE compare
                ' it against NONE, NS and NE_RIFIUTO, so that text form has to stay stable.
                LocalStringaSql = LocalStringaSql & "Esito = '" & ConvertiInStringa(LocalFatturaElettronica(i).TipoMessaggioEsito.ToString) & "', "
                LocalStringaSql = LocalStringaSql & "MessaggioEsito = '" & ConvertiInStringa(LocalFatturaElettronica(i).MessaggioEsito) & "',"
                LocalStringaSql = LocalStringaSql & "IdEsito = '" & ConvertiInStringa(LocalFatturaElettronica(i).IdEsito) & "',"
                ' DataAggiornamentoRecord is set on every refresh, which keeps the row out of the
                ' Null cleanup in TrovaDataUltimoInvio.
                LocalStringaSql = LocalStringaSql & "DataAggiornamentoRecord = '" & DateValue(Now.Date) & "'"
                LocalStringaSql = LocalStringaSql & "WHERE Indice = " & LocalR("Indice") & " "
                LocalC1.CommandText = LocalStringaSql
                LocalC1.Connection = ConnessioneDBFE
                LocalC1.ExecuteNonQuery()
                LocalC1.Dispose()
            Else
                LocalStringaSql = "INSERT INTO TabellaFEInviate (CodiceUtente2C, IdSdi, DataSdi, ProgressivoInvio, PartitaIva, NumeroDocumento, DataDocumento, Esito, DataAggiornamentoRecord, TipoDocumento, Id2CSol, FormatoTrasmissione, MessaggioEsito, IdEsito, NomeFileOriginaleFatturaPA, CodiceFiscaleDestinatario, AnagraficaDestinatario) "
                LocalStringaSql = LocalStringaSql & "VALUES ("
                LocalStringaSql = LocalStringaSql & "'" & ConvertiInStringa(g_CodiceClientezalvoVo) & "',"
                LocalStringaSql = LocalStringaSql & "'" & ConvertiInStringa(LocalFatturaElettronica(i).IdSdi) & "',"
                ' DataRicezioneSdi is inserted as its default text conversion, and Jet parses it
                ' back into the DATETIME column.
                LocalStringaSql = LocalStringaSql & "'" & LocalFatturaElettronica(i).DataRicezioneSdi & "',"
                LocalStringaSql = LocalStringaSql & "'" & ConvertiInStringa(LocalFatturaElettronica(i).ProgressivoInvio) & "',"
                LocalStringaSql = LocalStringaSql & "'" & ConvertiInStringa(LocalFatturaElettronica(i).PartitaIvaDestinatario) & "',"
                LocalStringaSql = LocalStringaSql & "'" & ConvertiInStringa(LocalFatturaElettronica(i).NumeroFattura) & "',"
                ' DataFattura goes through DateValue, which drops any time part, and then
                ' FormatDateTime with GeneralDate, giving date-only text in the current culture.
                LocalStringaSql = LocalStringaSql & "'" & FormatDateTime(DateValue(LocalFatturaElettronica(i).DataFattura), DateFormat.GeneralDate) & "',"
                LocalStringaSql = LocalStringaSql & "'" & ConvertiInStringa(LocalFatturaElettronica(i).TipoMessaggioEsito.ToString) & "',"
                LocalStringaSql = LocalStringaSql & "'" & DateValue(Now.Date) & "',"
                ' TrovaTipoDocumentoXML returns "" rather than Null for an unknown code, so such a
                ' row still has a TipoDocumento and survives the cleanup in TrovaDataUltimoInvio.
                LocalStringaSql = LocalStringaSql & "'" & TrovaTipoDocumentoXML(LocalFatturaElettronica(i).TipoDocumento) & "',"
                LocalStringaSql = LocalStringaSql & "'" & ConvertiInStringa(LocalFatturaElettronica(i).Id) & "',"
                LocalStringaSql = LocalStringaSql & "'" & ConvertiInStringa(LocalFatturaElettronica(i).FormatoTrasmissione) & "',"
                LocalStringaSql = LocalStringaSql & "'" & ConvertiInStringa(LocalFatturaElettronica(i).MessaggioEsito) & "',"
                LocalStringaSql = LocalStringaSql & "'" & ConvertiInStringa(LocalFatturaElettronica(i).IdEsito) & "',"
                LocalStringaSql = LocalStringaSql & "'" & ConvertiInStringa(LocalFatturaElettronica(i).NomeFileOriginaleFatturaPA) & "',"
                LocalStringaSql = LocalStringaSql & "'" & ConvertiInStringa(LocalFatturaElettronica(i).CodiceFiscaleDestinatario) & "',"
                LocalStringaSql = LocalStringaSql & "'" & ConvertiInStringa(LocalFatturaElettronica(i).AnagraficaDestinatario) & "'"
                LocalStringaSql = LocalStringaSql & ")"
                LocalC1.CommandText = LocalStringaSql
                LocalC1.Connection = ConnessioneDBFE
                LocalC1.ExecuteNonQuery()
                LocalC1.Dispose()

            End If
            ' Closing the reader each pass lets LocalC take the next SELECT.
            LocalR.Close()

        Next

        On Error GoTo 0

        Exit Sub

' Handles the error here and ends the process, so the handlers of AggiornaSituazioneLocale and
' Load never see it. The INI is left with the error text and with the credentials not blanked.
ErrorHandler:
        ConnessioneDB.Close()
        ConnessioneDBFE.Close()

        ScriviSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "Parametri", "StatoAggiornamento", Err.Description)

        End

    End Sub

    ''' <summary>
    ''' Fetches received invoices from FatturaPassivaPA1, starting 7 days before the newest stored
    ''' DataSdi, and inserts those whose IdSdi isn't yet stored for this customer. Errors are
    ''' recorded and end the process, as in AggiornaFEInviate.
    ''' </summary>
    Public Sub AggiornaFERicevute()

        On Error GoTo ErrorHandler

        Dim LocalC As New System.Data.OleDb.OleDbCommand
        Dim LocalC1 As New System.Data.OleDb.OleDbCommand
        Dim LocalStringaSql As String
        Dim i As Integer

        Dim LocalFiltro As New com.welretec.testfppa.GetFattureRequest
        If IsDateBratevia(DataUltimaFatturaRicevuta) Then
            DataUltimaFatturaRicevuta = DateAdd(DateInterval.Day, -7, DateValue(DataUltimaFatturaRicevuta))
            LocalFiltro.DataInizio = TrasformaDataPerFE2CSol(DataUltimaFatturaRicevuta, "Inizio")
            ' DataInizioSpecified must be True for the proxy to serialize DataInizio, otherwise
            ' the start date is left out of the request. When DataUltimaFatturaRicevuta is not a
            ' valid date, neither is set and no start date is sent.
            LocalFiltro.DataInizioSpecified = True
        End If

        ' Credentials go as the code plus the ASCII bytes of the password, the same form used for
        ' Load's checks.
        Dim LocalFatturaElettronica As Array = FatturaPassivaPA1.GetFattureParam(g_CodiceClientezalvoVo, System.Text.Encoding.ASCII.GetBytes(g_PasswordCifratazalvoVo), "", LocalFiltro)

        For i = 0 To LocalFatturaElettronica.Length - 1
            LocalStringaSql = "Select Indice FROM TabellaFERicevute where CodiceUtente2C = '" & ConvertiInStringa(g_CodiceClientezalvoVo) & "' AND IdSdi = '" & ConvertiInStringa(LocalFatturaElettronica(i).IdSdi) & "'"
            LocalC.CommandText = LocalStringaSql
            LocalC.Connection = ConnessioneDBFE
            Dim LocalR As System.Data.OleDb.OleDbDataReader = LocalC.ExecuteReader
            ' An existing IdSdi is skipped entirely, so stored received rows are not refreshed
            ' from the service here.
            If LocalR.HasRows Then
            Else
                LocalStringaSql = "INSERT INTO TabellaFERicevute (CodiceUtente2C, IdSdi, DataSdi, PartitaIva, RagioneSociale, Stato, NumeroDocumento, DataDocumento, TipoDocumento, IdDocumento, Formato, CanaleSdi, CodiceUfficio, CodiceFiscaleMittente, StatoEsiti, NomeFile)"
                LocalStringaSql = LocalStringaSql & "VALUES ("
                LocalStringaSql = LocalStringaSql & "'" & ConvertiInStringa(g_CodiceClientezalvoVo) & "',"
                LocalStringaSql = LocalStringaSql & "'" & ConvertiInStringa(LocalFatturaElettronica(i).IdSdi) & "',"
                LocalStringaSql = LocalStringaSql & "'" & LocalFatturaElettronica(i).DataSdi & "',"
                LocalStringaSql = LocalStringaSql & "'" & ConvertiInStringa(LocalFatturaElettronica(i).PartitaIvaMittente) & "',"
                LocalStringaSql = LocalStringaSql & "'" & ConvertiInStringa(LocalFatturaElettronica(i).MittenteFattura) & "',"
                ' Stato starts as '', which ControllaNotificheFE counts as not archived, so a
                ' freshly inserted invoice shows among the new ones until MySQL lists it as
                ' Archiviato.
                LocalStringaSql = LocalStringaSql & "'',"
                ' With exactly one body, number, date and document type come from it. With two or
                ' more bodies, or none, NumeroDocumento is '', DataDocumento is Null and
                ' TipoDocumento is '+ Documenti'. TipoDocumento is non-Null in both cases, so the
                ' row survives the cleanup in TrovaDataUltimaDataFattura.
                If LocalFatturaElettronica(i).ListaCorpiFattura.length = 1 Then
                    LocalStringaSql = LocalStringaSql & "'" & ConvertiInStringa(LocalFatturaElettronica(i).ListaCorpiFattura(0).NumeroFattura) & "',"
                    ' DateValue drops the time, and ShortDate formats the date in the current
                    ' culture for the DATE column.
                    LocalStringaSql = LocalStringaSql & "'" & FormatDateTime(DateValue(LocalFatturaElettronica(i).ListaCorpiFattura(0).DataFattura), DateFormat.ShortDate) & "',"
                    LocalStringaSql = LocalStringaSql & "'" & TrovaTipoDocumentoXML(LocalFatturaElettronica(i).ListaCorpiFattura(0).TipoDocumento) & "',"
                Else
                    LocalStringaSql = LocalStringaSql & "'',"
                    LocalStringaSql = LocalStringaSql & "Null,"
                    LocalStringaSql = LocalStringaSql & "'+ Documenti',"
                End If
                LocalStringaSql = LocalStringaSql & "'" & ConvertiInStringa(LocalFatturaElettronica(i).IdDocumento) & "',"
                LocalStringaSql = LocalStringaSql & "'" & ConvertiInStringa(LocalFatturaElettronica(i).Formato) & "',"
                LocalStringaSql = LocalStringaSql & "'" & ConvertiInStringa(LocalFatturaElettronica(i).CanaleSdi) & "',"
                LocalStringaSql = LocalStringaSql & "'" & ConvertiInStringa(LocalFatturaElettronica(i).CodiceUfficio) & "',"
                LocalStringaSql = LocalStringaSql & "'" & ConvertiInStringa(LocalFatturaElettronica(i).CodiceFiscaleMittente) & "',"
                LocalStringaSql = LocalStringaSql & "'" & ConvertiInStringa(LocalFatturaElettronica(i).StatoEsiti) & "',"
                LocalStringaSql = LocalStringaSql & "'" & ConvertiInStringa(LocalFatturaElettronica(i).NomeFile) & "'"
                LocalStringaSql = LocalStringaSql & ")"
                LocalC1.CommandText = LocalStringaSql
                LocalC1.Connection = ConnessioneDBFE
                LocalC1.ExecuteNonQuery()
                LocalC1.Dispose()
            End If
            LocalR.Close()
        Next

        On Error GoTo 0

        Exit Sub

ErrorHandler:
        ConnessioneDB.Close()
        ConnessioneDBFE.Close()

        ScriviSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "Parametri", "StatoAggiornamento", Err.Description)

        End

    End Sub

    ''' <summary>
    ''' Fills GrigliaFEInAttesaDiEsitoTroppoVecchie with this customer's sent invoices whose Esito
    ''' is NONE and whose DataSdi is at least 30 days old, bound through a DataSet.
    ''' AutoGenerateColumns is off, so only the six columns built below are shown, each tied to a
    ''' field by DataPropertyName. A query or binding error is shown in a message box, and the grid
    ''' is still made visible.
    ''' </summary>
    Public Sub AggiornaGrigliaFEInAttesaDiEsitoTroppoVecchie()

        Dim LocalComando As String

        GrigliaFEInAttesaDiEsitoTroppoVecchie.Visible = False

        GrigliaFEInAttesaDiEsitoTroppoVecchie.DataSource = Nothing
        GrigliaFEInAttesaDiEsitoTroppoVecchie.RowCount = 1
        GrigliaFEInAttesaDiEsitoTroppoVecchie.ColumnCount = 0
        GrigliaFEInAttesaDiEsitoTroppoVecchie.Refresh()

        GrigliaFEInAttesaDiEsitoTroppoVecchie.AutoGenerateColumns = False

        Dim LocalDataAdapter As System.Data.OleDb.OleDbDataAdapter
        Dim LocalDataSet As DataSet

        ' The cutoff is today minus 30 days, passed to Jet's datevalue as text in the current
        ' culture. The comparison is <=, so a send made exactly 30 days ago is listed here, while
        ' ControllaNotificheFE uses < and leaves it out of TabellaRisultati.
        LocalComando = "Select * FROM TabellaFEInviate where CodiceUtente2C = '" & ConvertiInStringa(g_CodiceClientezalvoVo) & "' and Esito = 'NONE' and DataSdi <= datevalue('" & DateAdd(DateInterval.Day, -30, DateValue(Now.Date)) & "')"

        Try

            LocalDataSet = New System.Data.DataSet
            LocalDataAdapter = New System.Data.OleDb.OleDbDataAdapter(LocalComando, ConnessioneDBFE)
            LocalDataAdapter.Fill(LocalDataSet, "TabellaFEInviate")

            Dim LocalColonna2 As New DataGridViewTextBoxColumn
            Dim LocalColonna3 As New DataGridViewTextBoxColumn
            Dim LocalColonna4 As New DataGridViewTextBoxColumn
            Dim LocalColonna5 As New DataGridViewTextBoxColumn
            Dim LocalColonna6 As New DataGridViewTextBoxColumn
            Dim LocalColonna7 As New DataGridViewTextBoxColumn

            LocalColonna2.DataPropertyName = "DataSdi"
            LocalColonna2.HeaderText = "DataSdi"
            LocalColonna2.Name = "DataSdi"

            LocalColonna3.DataPropertyName = "ProgressivoInvio"
            LocalColonna3.HeaderText = "ProgressivoInvio"
            LocalColonna3.Name = "ProgressivoInvio"

            LocalColonna7.DataPropertyName = "PartitaIva"
            LocalColonna7.HeaderText = "PartitaIva"
            LocalColonna7.Name = "PartitaIva"

            LocalColonna4.DataPropertyName = "NumeroDocumento"
            LocalColonna4.HeaderText = "NumeroDocumento"
            LocalColonna4.Name = "NumeroDocumento"

            LocalColonna6.DataPropertyName = "DataDocumento"
            LocalColonna6.HeaderText = "DataDocumento"
            LocalColonna6.Name = "DataDocumento"

            LocalColonna5.DataPropertyName = "Esito"
            LocalColonna5.HeaderText = "Esito"
            LocalColonna5.Name = "Esito"

            ' Display order comes from the insert positions, not the variable names: DataSdi,
            ' ProgressivoInvio, PartitaIva, NumeroDocumento, DataDocumento, Esito.
            GrigliaFEInAttesaDiEsitoTroppoVecchie.Columns.Insert(0, LocalColonna2)

            GrigliaFEInAttesaDiEsitoTroppoVecchie.Columns.Insert(1, LocalColonna3)

            GrigliaFEInAttesaDiEsitoTroppoVecchie.Columns.Insert(2, LocalColonna7)

            GrigliaFEInAttesaDiEsitoTroppoVecchie.Columns.Insert(3, LocalColonna4)

            GrigliaFEInAttesaDiEsitoTroppoVecchie.Columns.Insert(4, LocalColonna6)

            GrigliaFEInAttesaDiEsitoTroppoVecchie.Columns.Insert(5, LocalColonna5)

            ' Binding to DefaultView after the columns exist lets each column pick up its field
            ' through DataPropertyName.
            GrigliaFEInAttesaDiEsitoTroppoVecchie.DataSource = LocalDataSet.Tables("TabellaFEInviate").DefaultView

        Catch testEx As Exception
            MessageBox.Show(testEx.Message)
        Finally

        End Try

        GrigliaFEInAttesaDiEsitoTroppoVecchie.Visible = True
        GrigliaFEInAttesaDiEsitoTroppoVecchie.ClearSelection()

    End Sub

    ''' <summary>
    ''' Writes the rows of GrigliaFEInviate to TabellaFEInviate by cell position, following the
    ''' layout from DimensionaGriglie. An IdSdi already stored for this customer gets Esito and the
    ''' update date refreshed; any other row is inserted in full. It has no error handler, so a
    ''' failure, such as DateValue on an empty Data Doc cell, reaches the caller.
    ''' </summary>
    Public Sub AggiornaTabellaFEInviate()

        Dim LocalC As New System.Data.OleDb.OleDbCommand
        Dim LocalC1 As New System.Data.OleDb.OleDbCommand
        Dim LocalComando As String

        For i = 0 To GrigliaFEInviate.RowCount - 1

            LocalComando = "Select Indice FROM TabellaFEInviate where CodiceUtente2C = '" & ConvertiInStringa(g_CodiceClientezalvoVo) & "' AND IdSdi = '" & ConvertiInStringa(GrigliaFEInviate.Rows(i).Cells(0).FormattedValue) & "'"
            LocalC.CommandText = LocalComando
            LocalC.Connection = ConnessioneDBFE
            Dim LocalR As System.Data.OleDb.OleDbDataReader = LocalC.ExecuteReader
            If LocalR.HasRows Then
                LocalR.Read()
                LocalComando = "UPDATE TabellaFEInviate SET "
                LocalComando = LocalComando & "Esito = '" & ConvertiInStringa(GrigliaFEInviate.Rows(i).Cells(6).FormattedValue) & "', "
                LocalComando = LocalComando & "DataAggiornamentoRecord = '" & DateValue(Now.Date) & "'"
                LocalComando = LocalComando & "WHERE Indice = " & LocalR("Indice") & " "
                LocalC1.CommandText = LocalComando
                LocalC1.Connection = ConnessioneDBFE
                LocalC1.ExecuteNonQuery()
                LocalC1.Dispose()
            Else
                LocalComando = "INSERT INTO TabellaFEInviate (CodiceUtente2C, IdSdi, DataSdi, ProgressivoInvio, PartitaIva, NumeroDocumento, DataDocumento, Esito, DataAggiornamentoRecord, TipoDocumento, Id2CSol, FormatoTrasmissione, MessaggioEsito, IdEsito, NomeFileOriginaleFatturaPA, CodiceFiscaleDestinatario, AnagraficaDestinatario) "
                LocalComando = LocalComando & "VALUES ("
                LocalComando = LocalComando & "'" & ConvertiInStringa(g_CodiceClientezalvoVo) & "',"
                LocalComando = LocalComando & "'" & ConvertiInStringa(GrigliaFEInviate.Rows(i).Cells(0).FormattedValue) & "',"
                LocalComando = LocalComando & "'" & GrigliaFEInviate.Rows(i).Cells(1).Value & "',"
                LocalComando = LocalComando & "'" & ConvertiInStringa(GrigliaFEInviate.Rows(i).Cells(2).FormattedValue) & "',"
                LocalComando = LocalComando & "'" & ConvertiInStringa(GrigliaFEInviate.Rows(i).Cells(3).FormattedValue) & "',"
                LocalComando = LocalComando & "'" & ConvertiInStringa(GrigliaFEInviate.Rows(i).Cells(4).FormattedValue) & "',"
                LocalComando = LocalComando & "'" & DateValue(GrigliaFEInviate.Rows(i).Cells(5).FormattedValue) & "',"
                LocalComando = LocalComando & "'" & ConvertiInStringa(GrigliaFEInviate.Rows(i).Cells(6).FormattedValue) & "',"
                LocalComando = LocalComando & "'" & DateValue(Now.Date) & "',"
                LocalComando = LocalComando & "'" & ConvertiInStringa(GrigliaFEInviate.Rows(i).Cells(7).FormattedValue) & "',"
                LocalComando = LocalComando & "'" & ConvertiInStringa(GrigliaFEInviate.Rows(i).Cells(8).FormattedValue) & "',"
                LocalComando = LocalComando & "'" & ConvertiInStringa(GrigliaFEInviate.Rows(i).Cells(9).FormattedValue) & "',"
                LocalComando = LocalComando & "'" & ConvertiInStringa(GrigliaFEInviate.Rows(i).Cells(10).FormattedValue) & "',"
                LocalComando = LocalComando & "'" & ConvertiInStringa(GrigliaFEInviate.Rows(i).Cells(11).FormattedValue) & "',"
                LocalComando = LocalComando & "'" & ConvertiInStringa(GrigliaFEInviate.Rows(i).Cells(12).FormattedValue) & "',"
                LocalComando = LocalComando & "'" & ConvertiInStringa(GrigliaFEInviate.Rows(i).Cells(13).FormattedValue) & "',"
                LocalComando = LocalComando & "'" & ConvertiInStringa(GrigliaFEInviate.Rows(i).Cells(14).FormattedValue) & "'"
                LocalComando = LocalComando & ")"
                LocalC1.CommandText = LocalComando
                LocalC1.Connection = ConnessioneDBFE
                LocalC1.ExecuteNonQuery()
                LocalC1.Dispose()
            End If
            LocalR.Close()
        Next
        GrigliaFEInviate.ClearSelection()

    End Sub

    ''' <summary>
    ''' Inserts the rows of GrigliaFERicevute whose IdSdi isn't yet stored for this customer,
    ''' reading cells by the positions set in DimensionaGriglie; Stato is written as '', as in
    ''' AggiornaFERicevute. It has no handler either, so errors reach the caller.
    ''' </summary>
    Public Sub AggiornaTabellaFERicevute()

        Dim LocalC As New System.Data.OleDb.OleDbCommand
        Dim LocalC1 As New System.Data.OleDb.OleDbCommand
        Dim LocalComando As String

        For i = 0 To GrigliaFERicevute.RowCount - 1

            LocalComando = "Select Indice FROM TabellaFERicevute where CodiceUtente2C = '" & ConvertiInStringa(g_CodiceClientezalvoVo) & "' AND IdSdi = '" & ConvertiInStringa(GrigliaFERicevute.Rows(i).Cells(0).FormattedValue) & "'"
            LocalC.CommandText = LocalComando
            LocalC.Connection = ConnessioneDBFE
            Dim LocalR As System.Data.OleDb.OleDbDataReader = LocalC.ExecuteReader
            If LocalR.HasRows Then
            Else
                LocalComando = "INSERT INTO TabellaFERicevute (CodiceUtente2C, IdSdi, DataSdi, PartitaIva, RagioneSociale, Stato, NumeroDocumento, DataDocumento, TipoDocumento, IdDocumento, Formato, CanaleSdi, CodiceUfficio, CodiceFiscaleMittente, StatoEsiti, NomeFile)"
                LocalComando = LocalComando & "VALUES ("
                LocalComando = LocalComando & "'" & ConvertiInStringa(g_CodiceClientezalvoVo) & "',"
                LocalComando = LocalComando & "'" & ConvertiInStringa(GrigliaFERicevute.Rows(i).Cells(0).FormattedValue) & "',"
                LocalComando = LocalComando & "'" & GrigliaFERicevute.Rows(i).Cells(1).FormattedValue & "',"
                LocalComando = LocalComando & "'" & ConvertiInStringa(GrigliaFERicevute.Rows(i).Cells(2).FormattedValue) & "',"
                LocalComando = LocalComando & "'" & ConvertiInStringa(GrigliaFERicevute.Rows(i).Cells(3).FormattedValue) & "',"
                LocalComando = LocalComando & "''" & ","
                LocalComando = LocalComando & "'" & ConvertiInStringa(GrigliaFERicevute.Rows(i).Cells(4).FormattedValue) & "',"
                LocalComando = LocalComando & "'" & ConvertiInStringa(GrigliaFERicevute.Rows(i).Cells(5).FormattedValue) & "',"
                LocalComando = LocalComando & "'" & ConvertiInStringa(GrigliaFERicevute.Rows(i).Cells(6).FormattedValue) & "',"
                LocalComando = LocalComando & "'" & ConvertiInStringa(GrigliaFERicevute.Rows(i).Cells(7).FormattedValue) & "',"
                LocalComando = LocalComando & "'" & ConvertiInStringa(GrigliaFERicevute.Rows(i).Cells(8).FormattedValue) & "',"
                LocalComando = LocalComando & "'" & ConvertiInStringa(GrigliaFERicevute.Rows(i).Cells(9).FormattedValue) & "',"
                LocalComando = LocalComando & "'" & ConvertiInStringa(GrigliaFERicevute.Rows(i).Cells(10).FormattedValue) & "',"
                LocalComando = LocalComando & "'" & ConvertiInStringa(GrigliaFERicevute.Rows(i).Cells(11).FormattedValue) & "',"
                LocalComando = LocalComando & "'" & ConvertiInStringa(GrigliaFERicevute.Rows(i).Cells(12).FormattedValue) & "',"
                LocalComando = LocalComando & "'" & ConvertiInStringa(GrigliaFERicevute.Rows(i).Cells(13).FormattedValue) & "'"
                LocalComando = LocalComando & ")"
                LocalC1.CommandText = LocalComando
                LocalC1.Connection = ConnessioneDBFE
                LocalC1.ExecuteNonQuery()
                LocalC1.Dispose()
            End If
            LocalR.Close()
        Next
        GrigliaFERicevute.ClearSelection()

    End Sub

    ''' <summary>
    ''' Returns the index of the first column whose header text equals NomeColonna exactly. A header
    ''' that isn't found also gives 0, the same as a match on the first column. After
    ''' DimensionaGriglie, "Esito" gives 6, while an absent header gives 0, the Id Sdi column.
    ''' </summary>
    Public Function TrovaNumeroColonnaFEInviate(NomeColonna As String) As Integer

        Dim LocalRitorno As Integer = 0
        Dim i As Integer
        For i = 0 To GrigliaFEInviate.ColumnCount - 1
            If GrigliaFEInviate.Columns(i).HeaderText = NomeColonna Then
                LocalRitorno = i
                Exit For
            End If
        Next
        Return LocalRitorno

    End Function

    ''' <summary>
    ''' Same lookup on GrigliaFERicevute, with the same 0 result for a header that isn't found.
    ''' </summary>
    Public Function TrovaNumeroColonnaFERicevute(NomeColonna As String) As Integer

        Dim LocalRitorno As Integer = 0
        Dim i As Integer
        For i = 0 To GrigliaFERicevute.ColumnCount - 1
            If GrigliaFERicevute.Columns(i).HeaderText = NomeColonna Then
                LocalRitorno = i
                Exit For
            End If
        Next
        Return LocalRitorno

    End Function

    ''' <summary>
    ''' Sets DataUltimoInvioInAttesaDiEsito and writes it to UltimaDataAttesaDiEsito in the INI.
    ''' With no sent rows for the customer it uses the fixed fallback date. With at least one row at
    ''' Esito NONE it uses the oldest such DataSdi; otherwise it uses the newest DataSdi.
    ''' AggiornaFEInviate then starts its fetch 30 days before this value, and errors here reach
    ''' AggiornaSituazioneLocale's handler.
    ''' </summary>
    Public Sub TrovaDataUltimoInvio()

        Dim LocalC As New System.Data.OleDb.OleDbCommand
        Dim LocalDataSdi As String
        Dim LocalScriviErroreSuProgramma As Boolean

        DataUltimoInvioInAttesaDiEsito = ""
        LocalDataSdi = ""
        LocalScriviErroreSuProgramma = False

        ' Cancello i record fantasma che non hanno stato e tipo documento
        '********************************************************************
        Dim LocalComandoSql As String = "DELETE From TabellaFEInviate Where CodiceUtente2C = '" & ConvertiInStringa(g_CodiceClientezalvoVo) & "' and (isnull(DataAggiornamentoRecord) or isnull(TipoDocumento)) "

        ' Incomplete rows are removed first, so they can't influence the dates below, and
        ' AggiornaFEInviate can insert them again in full when the service still returns their
        ' IdSdi.
        LocalC.CommandText = LocalComandoSql
        LocalC.Connection = ConnessioneDBFE
        LocalC.ExecuteNonQuery()
        LocalC.Dispose()

        LocalComandoSql = "Select DataSdi FROM TabellaFEInviate where CodiceUtente2C = '" & ConvertiInStringa(g_CodiceClientezalvoVo) & "' ORDER BY DataSdi DESC "
        LocalC.CommandText = LocalComandoSql
        LocalC.Connection = ConnessioneDBFE
        Dim LocalR As System.Data.OleDb.OleDbDataReader = LocalC.ExecuteReader
        If LocalR.HasRows Then
            LocalR.Read()
            LocalDataSdi = LocalR("DataSdi")
        Else
            LocalScriviErroreSuProgramma = True
        End If
        LocalR.Close()

        If LocalScriviErroreSuProgramma = True Then
            ' The fixed date is stored as culture-formatted text both in the field and in the INI;
            ' AggiornaFEInviate starts 30 days before it.
            DataUltimoInvioInAttesaDiEsito = DateValue("01/01/2010")
            ScriviSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "Parametri", "UltimaDataAttesaDiEsito", DataUltimoInvioInAttesaDiEsito)
        Else

            ' Ascending order puts the oldest send still at NONE first, so the next fetch reaches
            ' back far enough to include it.
            LocalComandoSql = "Select DataSdi FROM TabellaFEInviate where CodiceUtente2C = '" & ConvertiInStringa(g_CodiceClientezalvoVo) & "' and Esito = 'NONE' ORDER BY DataSdi "
            LocalC.CommandText = LocalComandoSql
            LocalC.Connection = ConnessioneDBFE
            Dim LocalR2 As System.Data.OleDb.OleDbDataReader = LocalC.ExecuteReader
            If LocalR2.HasRows Then
                LocalR2.Read()
                DataUltimoInvioInAttesaDiEsito = LocalR2("DataSdi")
            Else
                DataUltimoInvioInAttesaDiEsito = LocalDataSdi
            End If
            LocalR2.Close()

            ScriviSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "Parametri", "UltimaDataAttesaDiEsito", DataUltimoInvioInAttesaDiEsito)

        End If

    End Sub

    ''' <summary>
    ''' Sets DataUltimaFatturaRicevuta to the newest DataSdi among this customer's received
    ''' invoices, after deleting rows with a Null TipoDocumento. It stays "" when no rows remain,
    ''' and AggiornaFERicevute then requests without a start date.
    ''' </summary>
    Public Sub TrovaDataUltimaDataFattura()

        Dim LocalC As New System.Data.OleDb.OleDbCommand
        Dim LocalComandoSql As String

        DataUltimaFatturaRicevuta = ""

        ' Cancello i record fantasma che non hanno stato e tipo documento
        '********************************************************************
        LocalComandoSql = "DELETE From TabellaFERicevute Where CodiceUtente2C = '" & ConvertiInStringa(g_CodiceClientezalvoVo) & "' and isnull(TipoDocumento) "
        ' The delete runs before the date lookup, so an incomplete row can't set the start date;
        ' once gone, it can be inserted again by AggiornaFERicevute.
        LocalC.CommandText = LocalComandoSql
        LocalC.Connection = ConnessioneDBFE
        LocalC.ExecuteNonQuery()
        LocalC.Dispose()


        LocalComandoSql = "Select DataSdi FROM TabellaFERicevute where CodiceUtente2C = '" & ConvertiInStringa(g_CodiceClientezalvoVo) & "' ORDER BY DataSdi DESC "

        LocalC.CommandText = LocalComandoSql
        LocalC.Connection = ConnessioneDBFE
        Dim LocalR As System.Data.OleDb.OleDbDataReader = LocalC.ExecuteReader
        If LocalR.HasRows Then
            LocalR.Read()
            ' DataSdi is converted to text in the current culture, and IsDateBratevia later parses
            ' it back.
            DataUltimaFatturaRicevuta = LocalR("DataSdi")
        End If
        LocalR.Close()

    End Sub

    ''' <summary>
    ''' Rebuilds this customer's TabellaRisultati summary in fixed steps. It first marks received
    ''' rows that MySQL lists as archived and clears Stato on the rest, then lists sends awaiting an
    ''' outcome for more than 30 days. It then lists rejections from the last 365 days that have no
    ''' non-rejected counterpart, and finally counts received invoices not archived, split by
    ''' sender. Each section writes a header once before its detail rows; errors reach
    ''' AggiornaSituazioneLocale's handler.
    ''' </summary>
    Public Sub ControllaNotificheFE()

        ' Copio gli stati dal mysql al DBfe
        '******************************************************************************************************************
        Dim LocalMySqlC As New MySql.Data.MySqlClient.MySqlCommand
        Dim LocalC1 As New System.Data.OleDb.OleDbCommand
        Dim LocalC2 As New System.Data.OleDb.OleDbCommand
        Dim LocalC3 As New System.Data.OleDb.OleDbCommand
        Dim LocalC As New System.Data.OleDb.OleDbCommand
        Dim LocalOperazioneEseguita As Boolean

        Dim LocalOperazioneEseguita2 As Boolean = False
        Dim LocalNumeroNotificheScarto As Integer = 0
        Dim LocalRagioneSociale As String

        Dim LocalDaAvvisareUtente As Boolean = False

        ' Run stamp made of day, month, year, hours, minutes, seconds and four fractional digits,
        ' eighteen characters in all, so rows marked in this run can be told from rows marked
        ' before.
        Dim LocalCampoAggiornamentoRecord As String = Format(Now, "ddMMyyyyHHmmssffff")

        Dim LocalComando As String

        ' Cancello la Tabella Risultati
        '********************************************************************
        LocalComando = "DELETE From TabellaRisultati Where CodiceUtente2C = '" & ConvertiInStringa(g_CodiceClientezalvoVo) & "' "

        ' Old summary lines for this customer are removed so each run's list stands on its own.
        LocalC.CommandText = LocalComando
        LocalC.Connection = ConnessioneDBFE
        LocalC.ExecuteNonQuery()
        LocalC.Dispose()


        ' Cerco le fatture FE Archiviate
        '*******************************************************************
        LocalComando = "Select * FROM TabellaFattureElettroniche where Stato = 'Archiviato' "
        ' The MySQL query has no customer filter, and the update below matches on IdSdi alone, so
        ' a local row with a listed IdSdi is stamped Archiviato whatever its CodiceUtente2C.
        LocalMySqlC.CommandText = LocalComando
        LocalMySqlC.Connection = ConnessioneDB
        ' The MySQL reader stays open while the Jet updates run, since they go through another
        ' connection and a separate command, LocalC1.
        Dim LocalMySqlR As MySql.Data.MySqlClient.MySqlDataReader = LocalMySqlC.ExecuteReader
        If LocalMySqlR.HasRows Then
            While LocalMySqlR.Read
                LocalComando = "UPDATE TabellaFERicevute SET "
                LocalComando = LocalComando & "Stato = 'Archiviato', "
                LocalComando = LocalComando & "CampoPerAggiornamentoRecord = '" & LocalCampoAggiornamentoRecord & "' "
                LocalComando = LocalComando & "WHERE IdSdi = '" & ConvertiInStringa(Convert.ToString(LocalMySqlR("IdSdi"))) & "' "

                LocalC1.CommandText = LocalComando
                LocalC1.Connection = ConnessioneDBFE
                LocalC1.ExecuteNonQuery()
                LocalC1.Dispose()
            End While
        End If
        LocalMySqlR.Close()

        ' Scrivo a vuoto lo stato Nothing su tutti i record non aggiornati
        '************************************************************************
        LocalComando = "UPDATE TabellaFERicevute SET "
        ' Every row of this customer not stamped in this run loses its Archiviato state, so an
        ' IdSdi that drops out of the MySQL list counts as new again. Jet's <> gives no match on a
        ' Null stamp, so freshly inserted rows, which have Null there, are not touched, but their
        ' Stato is already ''.
        LocalComando = LocalComando & "CampoPerAggiornamentoRecord = '', "
        LocalComando = LocalComando & "Stato = '' "
        LocalComando = LocalComando & "WHERE CampoPerAggiornamentoRecord <> '" & LocalCampoAggiornamentoRecord & "' and CodiceUtente2C = '" & ConvertiInStringa(g_CodiceClientezalvoVo) & "' "

        LocalC1.CommandText = LocalComando
        LocalC1.Connection = ConnessioneDBFE
        LocalC1.ExecuteNonQuery()
        LocalC1.Dispose()

        '************************************************************************
        ' Atteso esito da piu di 30gg
        '************************************************************************
        LocalOperazioneEseguita = True

        ' Strict < against today minus 30 days, so a send exactly 30 days old is not listed here.
        LocalComando = "Select * FROM TabellaFEInviate where Esito = 'NONE' and DataSdi < datevalue( '" & DateAdd(DateInterval.Day, -30, Now.Date) & "') and CodiceUtente2C = '" & ConvertiInStringa(g_CodiceClientezalvoVo) & "' "

        LocalC.CommandText = LocalComando
        LocalC.Connection = ConnessioneDBFE
        Dim LocalR As System.Data.OleDb.OleDbDataReader = LocalC.ExecuteReader
        If LocalR.HasRows Then
            While LocalR.Read

                ' Scrivo il messaggio Attesa di Esito da piu di 30gg
                If LocalOperazioneEseguita = True Then
                    ' The header line is inserted only before the first detail line, after which
                    ' the flag is dropped, so the section is absent when no row qualifies.
                    LocalComando = "INSERT INTO TabellaRisultati (CodiceUtente2C, Descrizione)"
                    LocalComando = LocalComando & "VALUES ("
                    LocalComando = LocalComando & "'" & ConvertiInStringa(g_CodiceClientezalvoVo) & "',"
                    LocalComando = LocalComando & "'Attesa di Esito da più di 30gg'"
                    LocalComando = LocalComando & ")"

                    LocalC1.CommandText = LocalComando
                    LocalC1.Connection = ConnessioneDBFE
                    LocalC1.ExecuteNonQuery()
                    LocalC1.Dispose()

                    LocalOperazioneEseguita = False

                End If

                ' Scrivo il dettaglio del messaggio Attesa di Esito da piu di 30gg
                LocalComando = "INSERT INTO TabellaRisultati (CodiceUtente2C, Descrizione)"
                LocalComando = LocalComando & "VALUES ("
                LocalComando = LocalComando & "'" & ConvertiInStringa(g_CodiceClientezalvoVo) & "',"
                ' The detail text is N° followed by the document number and date in their default
                ' text form; ConvertiInStringa doubles any quote in them so the literal stays
                ' valid.
                LocalComando = LocalComando & "'" & ConvertiInStringa("N° " & LocalR("NumeroDocumento") & " del " & LocalR("DataDocumento")) & "'"
                LocalComando = LocalComando & ")"

                LocalC1.CommandText = LocalComando
                LocalC1.Connection = ConnessioneDBFE
                LocalC1.ExecuteNonQuery()
                LocalC1.Dispose()

            End While
        End If
        LocalR.Close()

        '************************************************************************
        ' Cerco le notifiche scarto in sospeso degli ultimi 12 mesi
        '************************************************************************
        LocalComando = "Select FIRST(Indice) as Indice, FIRST(NumeroDocumento) as NumeroDocumento,"
        ' Grouping by NumeroDocumento and DataDocumento with FIRST keeps one rejected row per
        ' document, so several NS or NE_RIFIUTO notices for the same invoice count once;
        ' DataDocumento must fall within 365 days of today.
        LocalComando = LocalComando & " FIRST(Esito) as Esito, FIRST(DataDocumento) as DataDocumento"
        LocalComando = LocalComando & " FROM TabellaFEInviate where (Esito = 'NS' or Esito = 'NE_RIFIUTO') and CodiceUtente2C = '" & ConvertiInStringa(g_CodiceClientezalvoVo) & "' and datevalue(DataDocumento) >= datevalue('" & DateAdd(DateInterval.Day, -365, Now.Date) & "')"
        LocalComando = LocalComando & " GROUP BY NumeroDocumento, DataDocumento ORDER BY DataDocumento DESC"

        LocalC.CommandText = LocalComando
        LocalC.Connection = ConnessioneDBFE
        Dim LocalR1 As System.Data.OleDb.OleDbDataReader = LocalC.ExecuteReader
        LocalOperazioneEseguita2 = True
        LocalNumeroNotificheScarto = 0
        If LocalR1.HasRows Then
            While LocalR1.Read
                ' Verifico se esiste una notifica positiva con stesso numero e stessa data della notifica scarto
                LocalComando = "Select * FROM TabellaFEInviate where Indice <> " & LocalR1("Indice") & " "
                ' A rejection counts as pending when no other row of this customer has the same
                ' number, the same document year and an Esito other than NS or NE_RIFIUTO.
                ' Document 12, rejected and then sent again with the new row at NONE or any other
                ' outcome, is not listed. If every row for document 12 in that year is a
                ' rejection, it is listed.
                LocalComando = LocalComando & "and NumeroDocumento = '" & ConvertiInStringa(Convert.ToString(LocalR1("NumeroDocumento"))) & "' "
                LocalComando = LocalComando & "and Esito <> 'NS' and Esito <> 'NE_RIFIUTO' and Year(DataDocumento) = " & DateValue(LocalR1("DataDocumento")).Year & " "
                LocalComando = LocalComando & "and CodiceUtente2C = '" & ConvertiInStringa(g_CodiceClientezalvoVo) & "'"

                ' LocalC2 is a separate command because LocalC still holds the open LocalR1.
                LocalC2.CommandText = LocalComando
                LocalC2.Connection = ConnessioneDBFE
                Dim LocalR2 As System.Data.OleDb.OleDbDataReader = LocalC2.ExecuteReader
                If LocalR2.HasRows = False Then
                    ' The header is first written with placeholder text. After the loop, the
                    ' update below rewrites it with the count by matching that exact text, so the
                    ' two strings must stay identical.
                    If LocalOperazioneEseguita2 = True Then
                        LocalComando = "INSERT INTO TabellaRisultati (CodiceUtente2C, Descrizione)"
                        LocalComando = LocalComando & "VALUES ("
                        LocalComando = LocalComando & "'" & ConvertiInStringa(g_CodiceClientezalvoVo) & "',"
                        LocalComando = LocalComando & "'Notifiche di Scarto in Sospeso ...'"
                        LocalComando = LocalComando & ")"

                        LocalC1.CommandText = LocalComando
                        LocalC1.Connection = ConnessioneDBFE
                        LocalC1.ExecuteNonQuery()
                        LocalC1.Dispose()

                        LocalOperazioneEseguita2 = False

                    End If
                    ' Scrivo il dettaglio notifica scarto
                    LocalComando = "INSERT INTO TabellaRisultati (CodiceUtente2C, Descrizione)"
                    LocalComando = LocalComando & "VALUES ("
                    LocalComando = LocalComando & "'" & ConvertiInStringa(g_CodiceClientezalvoVo) & "',"
                    LocalComando = LocalComando & "'" & ConvertiInStringa("N° " & LocalR1("NumeroDocumento") & " del " & LocalR1("DataDocumento")) & "'"
                    LocalComando = LocalComando & ")"

                    LocalC1.CommandText = LocalComando
                    LocalC1.Connection = ConnessioneDBFE
                    LocalC1.ExecuteNonQuery()
                    LocalC1.Dispose()

                    LocalNumeroNotificheScarto = LocalNumeroNotificheScarto + 1

                End If
                LocalR2.Close()

            End While
        End If
        LocalR1.Close()

        ' Completo scrivendo il numero delle notifiche scarto
        '*************************************************************************
        If LocalNumeroNotificheScarto > 0 Then
            ' Three pending rejections turn the header into 3 Notifiche di Scarto in Sospeso ...;
            ' with none, no header exists and this update is skipped.
            LocalComando = "UPDATE TabellaRisultati SET "
            LocalComando = LocalComando & "Descrizione = '" & LocalNumeroNotificheScarto & " Notifiche di Scarto in Sospeso ...' "
            LocalComando = LocalComando & "WHERE CodiceUtente2C = '" & ConvertiInStringa(g_CodiceClientezalvoVo) & "' and Descrizione = 'Notifiche di Scarto in Sospeso ...' "

            LocalC1.CommandText = LocalComando
            LocalC1.Connection = ConnessioneDBFE
            LocalC1.ExecuteNonQuery()
            LocalC1.Dispose()

        End If

        ' Notifica fatture elettroniche ricevute
        '*******************************************************************************
        LocalComando = "Select COUNT(*) as NumeroFatture FROM TabellaFERicevute where Stato <> 'Archiviato' and CodiceUtente2C = '" & ConvertiInStringa(g_CodiceClientezalvoVo) & "' "
        ' COUNT(*) returns one row even when nothing matches. Rows whose Stato is Null would not
        ' satisfy <> 'Archiviato' in Jet and would go uncounted, while the insert paths in this
        ' class write '' there.
        LocalC2.CommandText = LocalComando
        LocalC2.Connection = ConnessioneDBFE
        Dim LocalR5 As System.Data.OleDb.OleDbDataReader = LocalC2.ExecuteReader
        If LocalR5.HasRows Then
            LocalR5.Read()
            If IsDBNull(LocalR5("NumeroFatture")) = False Then
                ' A positive count writes the total line and sets LocalDaAvvisareUtente, which
                ' enables the per-sender breakdown below.
                If LocalR5("NumeroFatture") > 0 Then

                    ' Scrivo il messaggio ci sono Nuove Fatture Elettroniche
                    LocalDaAvvisareUtente = True
                    LocalComando = "INSERT INTO TabellaRisultati (CodiceUtente2C, Descrizione)"
                    LocalComando = LocalComando & "VALUES ("
                    LocalComando = LocalComando & "'" & ConvertiInStringa(g_CodiceClientezalvoVo) & "',"
                    LocalComando = LocalComando & "'" & LocalR5("NumeroFatture") & " Nuove fatture elettroniche ...'"
                    LocalComando = LocalComando & ")"

                    LocalC1.CommandText = LocalComando
                    LocalC1.Connection = ConnessioneDBFE
                    LocalC1.ExecuteNonQuery()
                    LocalC1.Dispose()

                End If
            End If
        End If
        LocalR5.Close()

        If LocalDaAvvisareUtente Then
            ' Spezzo il messaggio ci sono Nuove Fatture Elettroniche per Ragione Sociale
            LocalComando = "Select FIRST(RagioneSociale) as RagioneSociale, COUNT(*) as NumeroFatturePerRagioneSociale FROM TabellaFERicevute where Stato <> 'Archiviato' and CodiceUtente2C = '" & ConvertiInStringa(g_CodiceClientezalvoVo) & "' GROUP BY PartitaIva "
            ' Groups by PartitaIva and names each group with FIRST(RagioneSociale). Three invoices
            ' from one VAT number give (3) followed by the name; a single invoice gives the bare
            ' name.
            LocalC3.CommandText = LocalComando
            LocalC3.Connection = ConnessioneDBFE
            Dim LocalR6 As System.Data.OleDb.OleDbDataReader = LocalC3.ExecuteReader
            If LocalR6.HasRows Then
                While LocalR6.Read
                    If IsDBNull(LocalR6("NumeroFatturePerRagioneSociale")) = False Then
                        If LocalR6("NumeroFatturePerRagioneSociale") > 1 Then
                            LocalRagioneSociale = "(" & LocalR6("NumeroFatturePerRagioneSociale") & ") " & LocalR6("RagioneSociale")
                        Else
                            LocalRagioneSociale = LocalR6("RagioneSociale")
                        End If
                    Else
                        LocalRagioneSociale = LocalR6("RagioneSociale")
                    End If

                    LocalComando = "INSERT INTO TabellaRisultati (CodiceUtente2C, Descrizione)"
                    LocalComando = LocalComando & "VALUES ("
                    LocalComando = LocalComando & "'" & ConvertiInStringa(g_CodiceClientezalvoVo) & "',"
                    LocalComando = LocalComando & "'" & ConvertiInStringa(LocalRagioneSociale) & "'"
                    LocalComando = LocalComando & ")"

                    LocalC1.CommandText = LocalComando
                    LocalC1.Connection = ConnessioneDBFE
                    LocalC1.ExecuteNonQuery()
                    LocalC1.Dispose()

                End While
            End If
            LocalR6.Close()

        End If

    End Sub

    ''' <summary>
    ''' Runs the update steps in an order that matters. The two Trova routines clean the tables and
    ''' set the start dates that the next two fetches read, and ControllaNotificheFE comes last so
    ''' its summary reflects the rows just fetched. Errors from steps without their own handler land
    ''' here, are recorded in StatoAggiornamento and end the process, so Load continues only after a
    ''' complete run.
    ''' </summary>
    Public Sub AggiornaSituazioneLocale()

        On Error GoTo ErrorHandler

        TrovaDataUltimoInvio()
        TrovaDataUltimaDataFattura()

        AggiornaFEInviate()
        AggiornaFERicevute()
        ControllaNotificheFE()

        On Error GoTo 0

        Exit Sub

ErrorHandler:
        ConnessioneDB.Close()
        ConnessioneDBFE.Close()

        ScriviSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "Parametri", "StatoAggiornamento", Err.Description)

        End

    End Sub

    ''' <summary>
    ''' Formats a date as year-month-day text with a fixed time for the services' date filters. The
    ''' fifth day of the third month of year Y gives Y-03-05T00:00:00 for Inizio and
    ''' Y-03-05T23:59:59 for Fine, while any other Tipo returns the default text conversion. A year
    ''' of 1900 or earlier, including an unset Date, returns "".
    ''' </summary>
    Public Function TrasformaDataPerFE2CSol(DataTMP As Date, Tipo As String) As String

        If IsDateBratevia(DataTMP) = False Then
            Return ""
        End If

        Select Case Tipo

            Case Is = "Inizio"
                Return DataTMP.Year & "-" & Format(DataTMP.Month, "00") & "-" & Format(DataTMP.Day, "00") & "T00:00:00"
            Case Is = "Fine"
                Return DataTMP.Year & "-" & Format(DataTMP.Month, "00") & "-" & Format(DataTMP.Day, "00") & "T23:59:59"
            Case Else
                Return DataTMP
        End Select

    End Function

    ''' <summary>
    ''' True only when the text parses as a date whose year is after 1900. "" gives False, a valid
    ''' date in the year 1900 gives False, and the text of an unset Date, which has year 1, gives
    ''' False.
    ''' </summary>
    Public Function IsDateBratevia(DataTMP As String) As Boolean

        If IsDate(DataTMP) Then
            If DateValue(DataTMP).Year > 1900 Then
                Return True
            End If
            Return False
        End If
        Return False

    End Function

    ''' <summary>
    ''' Maps a document type code to the lowercase description stored in TipoDocumento, matching
    ''' codes exactly and in groups: TD04 and TD08 both give nota di credito. Any unlisted code
    ''' returns "" rather than Nothing, which keeps the column non-Null for the cleanup queries.
    ''' </summary>
    Public Function TrovaTipoDocumentoXML(TipoTMP As String) As String

        Dim LocalRitorno As String = ""

        Select Case TipoTMP

            Case Is = "TD01", "TD07"
                LocalRitorno = "fattura"

            Case Is = "TD02"
                LocalRitorno = "acconto/anticipo su fattura"

            Case Is = "TD03"
                LocalRitorno = "acconto/anticipo su parcella"

            Case Is = "TD04", "TD08"
                LocalRitorno = "nota di credito"

            Case Is = "TD05", "TD09"
                LocalRitorno = "nota di debito"

            Case Is = "TD06"
                LocalRitorno = "parcella"

            Case Is = "TD16", "TD17", "TD18", "TD19"
                LocalRitorno = "integrazione fattura"

            Case Is = "TD24", "TD25"
                LocalRitorno = "fattura differita"

        End Select

        Return LocalRitorno

    End Function

    ''' <summary>
    ''' Doubles each single quote so the text can sit inside a quoted SQL literal: l'ufficio becomes
    ''' l''ufficio.
    ''' </summary>
    Public Function ConvertiInStringa(StringaIn As String) As String

        Return Replace(StringaIn, "'", "''")

    End Function

    ''' <summary>
    ''' Reads one key through a 255-character buffer and returns the first lRet characters, which is
    ''' what the API copied, so longer values come back cut to fit the buffer. A missing file,
    ''' section or key returns lpDefault. The exception is raised only when bRaiseError is True, and
    ''' every call in this class leaves it False.
    ''' </summary>
    Public Function LeggiSuIni(ByVal Filename As String, _
ByVal Section As String, ByVal Key As String, Optional ByVal lpDefault _
As String = "", Optional ByVal bRaiseError As Boolean = False) As String

        Dim sReturn As String
        Dim sTmp As String
        Dim lRet As Integer

        sTmp = New String(" "c, 255)
        lRet = GetPrivateProfileString(Section, Key, lpDefault, sTmp, sTmp.Length, Filename)

        If lRet = 0 And bRaiseError Then
            If File.Exists(Filename) = False Then
                sReturn = "Impossibile trovare il file " & Filename
            Else
                sReturn = "Impossibile eseguire l'operazione: la sezione o la chiave sono errate oppure l'accesso al file non è consentito"
            End If
            Throw New Exception(sReturn)
        End If
        Return sTmp.Substring(0, lRet)
    End Function

    ''' <summary>
    ''' Writes one key and returns True when the API reports success. Failures are silent unless
    ''' bRaiseError is True, which no call in this class sets, so even the error handlers can't tell
    ''' when a status write failed.
    ''' </summary>
    Public Function ScriviSuIni(ByVal Filename As String, _
ByVal Section As String, ByVal Key As String, ByVal Value As String, Optional ByVal bRaiseError As Boolean = False) As Boolean

        Dim sError As String
        Dim lRet As Integer

        lRet = WritePrivateProfileString(Section, Key, Value, Filename)
        If lRet = 0 And bRaiseError Then
            If File.Exists(Filename) = False Then
                sError = "Impossibile trovare il file " & Filename
            Else
                sError = "Impossibile eseguire l'operazione: accesso al file non consentito"
            End If
            Throw New Exception(sError)
        End If
        Return IIf(lRet = 0, False, True)

    End Function

End Class
End Namespace
