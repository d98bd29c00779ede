' Creates or extends four MySQL tables used by the form, each through its own routine of the same
' shape. Each routine builds one semicolon-separated script in the shared g_Comando field, with a
' CREATE TABLE IF NOT EXISTS followed by one ALTER TABLE ADD COLUMN IF NOT EXISTS per column. The
' script then runs in a single ExecuteNonQuery on the shared ConnessioneDBMySql_Dati connection.
' Because every statement is conditional, calling a routine again adds only the columns still
' missing and leaves existing data in place. The routines share no state besides g_Comando and the
' connection, so they can be called in any order.
Imports System.Data.OleDb
Imports System.Data.Common
Imports MySql.Data.MySqlClient
Partial Public Class MeltaRix
    Inherits System.Windows.Forms.Form

    Sub TabellaAppuntamenti()

        ' Errors are swallowed from here on, so a closed connection or a rejected statement leaves
        ' no trace to the caller, and the command is still disposed.
        On Error Resume Next

        Dim wcm As New MySqlCommand, NomeTabella As String
        NomeTabella = "TabellaAppuntamenti"
        ' The table starts with only its key so that every other column can be added by the ALTER
        ' statements. That way tables created by older layouts gain new columns too. An unsigned
        ' MEDIUMINT caps the key at 16,777,215 rows.
        g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
        ' CampoDB takes a column name, a type word and a size, with an empty string when no size
        ' applies. Its result is placed straight after ADD COLUMN IF NOT EXISTS, so it must form a
        ' full column definition. The order of the ALTERs sets the physical column order only for
        ' columns added in this run.
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataCompleta", "DATETIME", "") & ";" &
                                 "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Data", "DATE", "") & ";" &
                                 "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Ora", "DATETIME", "") & ";" &
                                 "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Durata", "TEXT", "256") & ";" &
                                 "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Riferimento", "TEXT", "256") & ";" &
                                 "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Tipologia", "TEXT", "256") & ";" &
                                 "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Gruppo", "TEXT", "256") & ";" &
                                 "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceAnagrafica", "LONG", "") & ";" &
                                 "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Codice", "TEXT", "256") & ";" &
                                 "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RagioneSociale", "TEXT", "256") & ";" &
                                 "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TelefonoCasa", "TEXT", "256") & ";" &
                                 "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TelefonoUfficio", "TEXT", "256") & ";" &
                                 "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CellularePrivato", "TEXT", "256") & ";" &
                                 "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CellulareUfficio", "TEXT", "256") & ";" &
                                 "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Email", "TEXT", "256") & ";" &
                                 "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Descrizione", "MEMO", "") & ";" &
                                 "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Annotazioni", "MEMO", "") & ";" &
                                 "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Tipo", "TEXT", "256") & ";" &
                                 "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceIntervento", "LONG", "") & ";" &
                                 "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ZonaDestinazione", "TEXT", "256") & ";"

        ' g_Comando is overwritten by each routine, so the text must be read here before any other
        ' routine rebuilds it.
        wcm.CommandText = g_Comando
        wcm.Connection = ConnessioneDBMySql_Dati
        ' All statements go in one call and run in script order, which lets CREATE come before the
        ' ALTERs that depend on it.
        wcm.ExecuteNonQuery()
        wcm.Dispose()

        ' Restores normal error raising so later code in the caller is not silently skipped on
        ' failure.
        On Error GoTo 0

    End Sub
    ''' <summary>
    ''' Holds rows whose NumeroRiga and RiferimentoCombo fields sit beside a Descrizione text,
    ''' giving each entry a position number and a reference string.
    ''' </summary>
    Sub TabellaDatiCombo()

        On Error Resume Next

        Dim wcm As New MySqlCommand, NomeTabella As String
        NomeTabella = "TabellaDatiCombo"
        g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroRiga", "LONG", "") & ";" &
                                "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RiferimentoCombo", "TEXT", "256") & ";" &
                                "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Descrizione", "TEXT", "256") & ";"

        wcm.CommandText = g_Comando
        wcm.Connection = ConnessioneDBMySql_Dati
        wcm.ExecuteNonQuery()
        wcm.Dispose()

        On Error GoTo 0

    End Sub
    ''' <summary>
    ''' Stores named text bodies: a short Nome column and a MEMO-typed Corpo column for the longer
    ''' content.
    ''' </summary>
    Sub TabellaCondizioniAllegate()

        On Error Resume Next

        Dim wcm As New MySqlCommand, NomeTabella As String
        NomeTabella = "TabellaCondizioniAllegate"
        g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Nome", "TEXT", "256") & ";" &
                                 "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Corpo", "MEMO", "") & ";"

        wcm.CommandText = g_Comando
        wcm.Connection = ConnessioneDBMySql_Dati
        wcm.ExecuteNonQuery()
        wcm.Dispose()

        On Error GoTo 0

    End Sub
    ''' <summary>
    ''' Follows the same create-then-extend pattern as the other routines, here for a table of
    ''' yearly numeric values.
    ''' </summary>
    Sub TabellaMassimaliEnasarco()

        On Error Resume Next

        Dim wcm As New MySqlCommand, NomeTabella As String
        NomeTabella = "TabellaMassimaliEnasarco"

        g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
        ' AnnoEnasarco is an integer. The other three columns are DOUBLE, so the amounts and the
        ' percentage are stored as floating point rather than exact decimals.
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("AnnoEnasarco", "INTEGER", "") & ";" &
                                "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("EnasarcoProposto", "DOUBLE", "") & ";" &
                                "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PercentualeCalcoloEnasarcoProposto", "DOUBLE", "") & ";" &
                                "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("MassimaleEnasarco", "DOUBLE", "") & ";"

        wcm.CommandText = g_Comando
        wcm.Connection = ConnessioneDBMySql_Dati
        wcm.ExecuteNonQuery()
        wcm.Dispose()

        On Error GoTo 0

    End Sub
End Class
