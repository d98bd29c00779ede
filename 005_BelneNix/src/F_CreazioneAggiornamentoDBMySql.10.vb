' Creates database tables for a warehouse list and for saved import configurations when the shared
' update mode is "DaCreare". Each routine builds one multi-statement SQL string in the shared
' g_Comando: first a CREATE TABLE holding only the auto-increment Indice key, then one ALTER per
' column with the column definition built by CampoDB. The string is then run as a single command
' on ConnessioneDBCreazioneDatabase.
Imports MySql.Data.MySqlClient
Partial Public Class F_CreazioneAggiornamentoDBMySql
    Inherits System.Windows.Forms.Form

    '--- TABELLA ANAGRAFICA MAGAZZINI
    Public Sub TabellaMagazzini()
        ' With Resume Next, a failing step, including ExecuteNonQuery, is skipped silently and
        ' execution moves on to Dispose; the caller never sees an exception.
        On Error Resume Next
        Dim Comando As New MySqlCommand
        Dim NomeTabella As String = "TabellaMagazzini"

        ' The sub touches the database only in the "DaCreare" mode; for any other value of the
        ' shared flag it does nothing.
        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            ' Assigning with = rather than += clears whatever an earlier table routine left in
            ' g_Comando.
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
            ' IF NOT EXISTS turns each ALTER into a no-op when the column is already present, so
            ' running the routine again on an existing table leaves it as it is.
            g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Codice", "TEXT", "256") & ";"
            g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Descrizione", "TEXT", "256") & ";"
            g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Attivo", "INTEGER", "") & ";"
            g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Denominazione", "TEXT", "256") & ";"
            g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Indirizzo", "TEXT", "256") & ";"
            g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Cap", "TEXT", "256") & ";"
            g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Comune", "TEXT", "256") & ";"
            g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Provincia", "TEXT", "256") & ";"
            g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Referente", "TEXT", "256") & ";"
            g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Telefono", "TEXT", "256") & ";"
            g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Note", "MEMO", "") & ";"
            g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Predefinito", "INTEGER", "") & ";"
            g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Nazione", "TEXT", "256") & ";"
            g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Riga1", "TEXT", "256") & ";"
            g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Riga2", "TEXT", "256") & ";"
            g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Riga3", "TEXT", "256") & ";"
            ' The whole batch is sent as one command text, so the CREATE has to stay ahead of the
            ' ALTERs in the string.
            Comando.CommandText = g_Comando
            Comando.Connection = ConnessioneDBCreazioneDatabase
            Comando.ExecuteNonQuery()
            Comando.Dispose()
        End If

        ' Turns off the skip-on-error handler before the sub ends.
        On Error GoTo 0
    End Sub

    '--- TABELLA CONFIGURAZIONI IMPORTAZIONI ANAGRAFICHE
    Public Sub TabellaConfigurazioniImportazioniAnagrafiche()
        On Error Resume Next
        Dim Comando As New MySqlCommand
        Dim NomeTabella As String = "TabellaConfigurazioniImportazioniAnagrafiche"

        ' Same gate and same create-then-alter pattern as the warehouse table, with four data
        ' columns.
        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
            g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TipoImportazione", "TEXT", "256") & ";"
            g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NomeConfigurazione", "TEXT", "256") & ";"
            g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroColonna", "INTEGER", "") & ";"
            g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ValoreColonna", "TEXT", "256") & ";"
            Comando.CommandText = g_Comando
            Comando.Connection = ConnessioneDBCreazioneDatabase
            ' A failure here is swallowed by the Resume Next at the top of this sub.
            Comando.ExecuteNonQuery()
            Comando.Dispose()
        End If

        On Error GoTo 0
    End Sub

End Class
