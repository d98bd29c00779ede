' Creates or extends five MySQL tables for the application by building one multi-statement SQL
' batch per table and running it on the shared ConnessioneDBCreazioneDatabase connection. Each
' routine resets the shared g_Comando string, adds a CREATE TABLE IF NOT EXISTS with the table's
' primary key, then appends one ALTER TABLE ADD COLUMN IF NOT EXISTS per column, with the column
' definition produced by CampoDB. Four routines act only when g_TipoAggiornamentoDatabase equals
' "DaCreare"; TabellaTEMP runs on every call. Errors are suppressed inside each routine, so the
' caller gets no sign that a batch failed.
Imports BelneNix.DichiarazioniGenerali
Imports MySql.Data.MySqlClient

Partial Public Class F_CreazioneAggiornamentoDBMySql
    Inherits System.Windows.Forms.Form

#Region "ROUTINES PER LA CREAZIONE DEL DATABASE"


    ''' <summary>
    ''' Defines TabellaOrdiniNSO with an auto-increment surrogate key Indice plus text columns Id
    ''' and Stato.
    ''' </summary>
    Sub TabellaOrdiniNSO()
        '****************************************************************************
        'Create or Update della tabella TabellaOrdiniNSO.
        '****************************************************************************

        On Error Resume Next

        ' A new command object is created on each call; it is used and disposed only inside the
        ' DaCreare branch.
        Dim Comando1 As New MySqlCommand
        Dim NomeTabella As String = "TabellaOrdiniNSO"

        ' Any value other than exactly "DaCreare" skips the whole batch, so the table is neither
        ' created nor given missing columns.
        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            ' The assignment with "=" discards whatever a previous routine left in g_Comando; the
            ' following lines only append to it.
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
            ' IF NOT EXISTS makes a rerun add only the columns that are missing, so changing a
            ' type or length here does not alter a column that already exists.
            g_Comando = g_Comando + "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Id", "TEXT", "256") & ";"
            g_Comando = g_Comando + "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Stato", "TEXT", "256") & ";"
            Comando1.CommandText = g_Comando
            Comando1.Connection = ConnessioneDBCreazioneDatabase
            ' The whole batch is sent in one ExecuteNonQuery. If the connection is not open or a
            ' statement fails, On Error Resume Next swallows the error and execution continues
            ' with Dispose.
            Comando1.ExecuteNonQuery()
            Comando1.Dispose()
        End If

        ' Turns the suppression off again before the routine returns.
        On Error GoTo 0

    End Sub

    Sub TabellaStampa()
        '****************************************************************************
        'Create or Update della tabella TabellaStampa.
        '****************************************************************************

        On Error Resume Next

        Dim Comando1 As New MySqlCommand
        Dim NomeTabella As String = "TabellaStampa"

        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
            g_Comando = g_Comando + "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Descrizione", "TEXT", "256") & ";"
            g_Comando = g_Comando + "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Grassetto", "INTEGER", "") & ";"
            Comando1.CommandText = g_Comando
            Comando1.Connection = ConnessioneDBCreazioneDatabase
            Comando1.ExecuteNonQuery()
            Comando1.Dispose()
        End If

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Stores named settings. NomeVariabile is the primary key, so there can be only one row per
    ''' name and an insert with a duplicate name is rejected.
    ''' </summary>
    Sub TabellaVariabiliKEY()
        '****************************************************************************
        'Create or Update della tabella TabellaVariabiliKEY.
        '****************************************************************************

        On Error Resume Next

        Dim Comando1 As New MySqlCommand
        Dim NomeTabella As String = "TabellaVariabiliKEY"

        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (NomeVariabile VARCHAR(100) NOT NULL , PRIMARY KEY (NomeVariabile)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
            ' Provides one value column per data type, so a variable can be stored in the column
            ' that matches its type.
            g_Comando = g_Comando + "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ValoreString", "TEXT", "256") & ";"
            g_Comando = g_Comando + "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ValoreMemo", "MEMO", "") & ";"
            g_Comando = g_Comando + "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ValoreInteger", "INTEGER", "") & ";"
            g_Comando = g_Comando + "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ValoreDate", "DATE", "") & ";"
            g_Comando = g_Comando + "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ValoreLong", "LONG", "") & ";"
            g_Comando = g_Comando + "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ValoreDouble", "DOUBLE", "") & ";"
            Comando1.CommandText = g_Comando
            Comando1.Connection = ConnessioneDBCreazioneDatabase
            Comando1.ExecuteNonQuery()
            Comando1.Dispose()
        End If

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Keys rows by Tipo, which is limited to 50 characters, so there is one row per Tipo with a
    ''' DataScrittura timestamp and a text Valore.
    ''' </summary>
    Sub TabellaAggiornamentoDB()
        '****************************************************************************
        'Create or Update della tabella TabellaAggiornamentoDB.
        '****************************************************************************

        On Error Resume Next

        Dim Comando1 As New MySqlCommand
        Dim NomeTabella As String = "TabellaAggiornamentoDB"

        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Tipo VARCHAR(50) NOT NULL , PRIMARY KEY (Tipo)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
            g_Comando = g_Comando + "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataScrittura", "DATETIME", "") & ";"
            g_Comando = g_Comando + "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Valore", "TEXT", "256") & ";"
            Comando1.CommandText = g_Comando
            Comando1.Connection = ConnessioneDBCreazioneDatabase
            Comando1.ExecuteNonQuery()
            Comando1.Dispose()
        End If

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Unlike the other routines, this one has no DaCreare check, so its batch runs whatever
    ''' g_TipoAggiornamentoDatabase holds.
    ''' </summary>
    Sub TabellaTEMP()
        '****************************************************************************
        'Create or Update della tabella TabellaTEMP.
        '****************************************************************************

        On Error Resume Next

        Dim Comando1 As New MySqlCommand
        Dim NomeTabella As String = "TabellaTEMP"

        g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

        ' Four general-purpose text columns and two double columns are provided.
        g_Comando = g_Comando + "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CampoTEXT1", "TEXT", "256") & ";"
        g_Comando = g_Comando + "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CampoTEXT2", "TEXT", "256") & ";"
        g_Comando = g_Comando + "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CampoTEXT3", "TEXT", "256") & ";"
        g_Comando = g_Comando + "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CampoTEXT4", "TEXT", "256") & ";"

        g_Comando = g_Comando + "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CampoDOUBLE1", "DOUBLE", "") & ";"
        g_Comando = g_Comando + "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CampoDOUBLE2", "DOUBLE", "") & ";"


        Comando1.CommandText = g_Comando
        Comando1.Connection = ConnessioneDBCreazioneDatabase
        Comando1.ExecuteNonQuery()
        ' Here Dispose is reached on every call because the command is not inside a conditional
        ' branch.
        Comando1.Dispose()

        On Error GoTo 0

    End Sub

#End Region

End Class
