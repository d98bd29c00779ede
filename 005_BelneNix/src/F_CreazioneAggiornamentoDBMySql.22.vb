' Builds and runs MySQL schema scripts that create six tables and their columns, with one Sub per
' table. Each Sub acts only when the shared mode g_TipoAggiornamentoDatabase equals "DaCreare". It
' then writes into the shared g_Comando a CREATE TABLE IF NOT EXISTS with an auto-increment key
' Indice, followed by one ALTER TABLE ADD COLUMN IF NOT EXISTS per column, each column definition
' coming from CampoDB. The whole semicolon-separated script runs as one command on
' ConnessioneDBCreazioneDatabase, which must be ready before any of these Subs is called. Because
' every statement uses IF NOT EXISTS, running a Sub again on an existing table adds only the
' missing columns.
Imports MySql
Imports MySql.Data.MySqlClient
Partial Public Class F_CreazioneAggiornamentoDBMySql
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Defines the log table: user, computer name, timestamp, free-text description and software
    ''' release.
    ''' </summary>
    Public Sub TabellaLog()
        ' From here on, any runtime error moves on to the next statement, so a failed command is
        ' never reported to the caller and the Sub still ends normally.
        On Error Resume Next
        Dim Comm As MySql.Data.MySqlClient.MySqlCommand = New MySql.Data.MySqlClient.MySqlCommand
        Dim NomeTabella As String = "TabellaLog"

        ' Any other value of the shared mode leaves the database untouched, and the Sub does
        ' nothing beyond creating the command object.
        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            ' The table is first created with only the MEDIUMINT UNSIGNED key, which caps Indice
            ' at 16,777,215 rows, so that every other column can go through the same
            ' add-if-missing path below.
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
            ' CampoDB turns a name, an abstract type and a size (or an empty size) into the column
            ' definition text placed after ADD COLUMN IF NOT EXISTS.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Utente", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NomeComputer", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataEdOra", "DATETIME", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Descrizione", "MEMO", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ReleaseSoftware", "TEXT", "256") & ";"


            ' g_Comando now holds six statements, one CREATE and five ALTERs, and they are sent
            ' together in a single round trip.
            Comm.CommandText = g_Comando
            Comm.Connection = ConnessioneDBCreazioneDatabase
            ' The batch returns no rows, so only its side effects on the schema matter here.
            Comm.ExecuteNonQuery()
            Comm.Dispose()
        End If
        ' Restores normal error handling so that errors do not stay suppressed after this Sub
        ' returns.
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Same create-then-add pattern, for the table holding a version string and a notification
    ''' token.
    ''' </summary>
    Public Sub TabellaApp()
        On Error Resume Next
        Dim Comm As MySql.Data.MySqlClient.MySqlCommand = New MySql.Data.MySqlClient.MySqlCommand
        Dim NomeTabella As String = "TabellaApp"

        ' Each Sub checks the mode itself, so callers may invoke all of them in any order without
        ' checking it first.
        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Versione", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TokenNotifiche", "TEXT", "256") & ";"

            Comm.CommandText = g_Comando
            Comm.Connection = ConnessioneDBCreazioneDatabase
            Comm.ExecuteNonQuery()
            Comm.Dispose()
        End If
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Defines the appointments table, the widest here, with 20 columns besides Indice.
    ''' </summary>
    Public Sub TabellaAppuntamenti()
        On Error Resume Next
        Dim Comm As MySql.Data.MySqlClient.MySqlCommand = New MySql.Data.MySqlClient.MySqlCommand
        Dim NomeTabella As String = "TabellaAppuntamenti"

        ' The same g_Comando is overwritten from scratch here, so whatever an earlier Sub left in
        ' it does not leak into this script.
        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
            ' DataCompleta, Data and Ora are three separate columns, stored as DATETIME, DATE and
            ' DATETIME; nothing in this code keeps their values consistent with one another.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataCompleta", "DATETIME", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Data", "DATE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Ora", "DATETIME", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Durata", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Riferimento", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Tipologia", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Gruppo", "TEXT", "256") & ";"
            ' IndiceAnagrafica and IndiceIntervento are plain numeric columns with no foreign-key
            ' constraint, so their links to other rows are kept only by application code.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceAnagrafica", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Codice", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RagioneSociale", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TelefonoCasa", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TelefonoUfficio", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CellularePrivato", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CellulareUfficio", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Email", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Descrizione", "MEMO", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Annotazioni", "MEMO", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Tipo", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceIntervento", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ZonaDestinazione", "TEXT", "256") & ";"

            Comm.CommandText = g_Comando
            Comm.Connection = ConnessioneDBCreazioneDatabase
            Comm.ExecuteNonQuery()
            Comm.Dispose()
        End If
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Defines the table that stores combo-box entries, keyed by a row number and a combo
    ''' reference.
    ''' </summary>
    Public Sub TabellaDatiCombo()
        On Error Resume Next
        Dim Comm As MySql.Data.MySqlClient.MySqlCommand = New MySql.Data.MySqlClient.MySqlCommand
        Dim NomeTabella As String = "TabellaDatiCombo"

        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroRiga", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RiferimentoCombo", "TEXT", "256") & ";"
            ' Descrizione is TEXT with size 256 here, while the log and appointments tables
            ' declare a column of the same name as MEMO. Each table's definition is independent.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Descrizione", "TEXT", "256") & ";"

            Comm.CommandText = g_Comando
            Comm.Connection = ConnessioneDBCreazioneDatabase
            Comm.ExecuteNonQuery()
            Comm.Dispose()
        End If
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Defines the table of attached conditions, each with a name and a MEMO body.
    ''' </summary>
    Public Sub TabellaCondizioniAllegate()
        On Error Resume Next
        Dim Comm As MySql.Data.MySqlClient.MySqlCommand = New MySql.Data.MySqlClient.MySqlCommand
        Dim NomeTabella As String = "TabellaCondizioniAllegate"

        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            ' For this table the finished script has three statements: the CREATE, an ALTER adding
            ' Nome, and an ALTER adding Corpo, each ending in a semicolon.
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Nome", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Corpo", "MEMO", "") & ";"

            Comm.CommandText = g_Comando
            Comm.Connection = ConnessioneDBCreazioneDatabase
            Comm.ExecuteNonQuery()
            Comm.Dispose()
        End If
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Defines the table of yearly Enasarco ceilings, with the year as an integer and the amounts
    ''' and percentage as DOUBLE.
    ''' </summary>
    Public Sub TabellaMassimaliEnasarco()
        On Error Resume Next
        Dim Comm As MySql.Data.MySqlClient.MySqlCommand = New MySql.Data.MySqlClient.MySqlCommand
        Dim NomeTabella As String = "TabellaMassimaliEnasarco"

        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
            ' Nothing here makes AnnoEnasarco unique, so the same year can appear on more than one
            ' row.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("AnnoEnasarco", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("EnasarcoProposto", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PercentualeCalcoloEnasarcoProposto", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("MassimaleEnasarco", "DOUBLE", "") & ";"

            Comm.CommandText = g_Comando
            Comm.Connection = ConnessioneDBCreazioneDatabase
            Comm.ExecuteNonQuery()
            ' Dispose runs even when ExecuteNonQuery fails, because Resume Next carries execution
            ' on to this line.
            Comm.Dispose()
        End If
        ' Handler reset, matching the one that closes each of the other Subs.
        On Error GoTo 0
    End Sub

End Class
