' Creates the MySQL table of article readings, but only when g_TipoAggiornamentoDatabase is
' "DaCreare". One batch string is built in g_Comando and sent in a single ExecuteNonQuery on
' ConnessioneDBCreazioneDatabase. It first creates the table with just the auto-increment key,
' then adds each column only if it is missing, with definitions produced by CampoDB. Running it
' again on an existing table therefore adds only the missing columns.
Imports MySql.Data.MySqlClient

Partial Public Class F_CreazioneAggiornamentoDBMySql
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Articles read by the mobile APP (F_ArticoliAPP): one row per reading, with the reading time,
    ''' the device, the list type (e.g. "Inventario"), the article code and the quantity.
    ''' </summary>
    Public Sub TabellaArticoliTemp()
        ' Any error in the steps below is skipped without a message, and execution goes on to the
        ' next line, so the command is still disposed.
        On Error Resume Next
        Dim Comando As New MySqlCommand
        Dim NomeTabella = "TabellaArticoliTemp"
        ' Any other value of g_TipoAggiornamentoDatabase leaves the table as it is.
        Select Case g_TipoAggiornamentoDatabase
            Case "DaCreare"
                ' The statements are joined with ";" and run together as one command.
                g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataInserimento", "DATETIME", "") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Identificativo", "TEXT", "256") & " DEFAULT '';"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Tipo", "TEXT", "256") & " DEFAULT '';"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Codice", "TEXT", "256") & " DEFAULT '';"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Qta", "DOUBLE", "") & ";"

                Comando.CommandText = g_Comando
                Comando.Connection = ConnessioneDBCreazioneDatabase
                Comando.ExecuteNonQuery()
                Comando.Dispose()
        End Select
        On Error GoTo 0
    End Sub

End Class
