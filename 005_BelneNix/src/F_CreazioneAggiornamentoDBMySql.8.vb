' Creates the payments table on the connection ConnessioneDBCreazioneDatabase, but only when the
' shared mode g_TipoAggiornamentoDatabase equals "DaCreare". The whole schema is built as one
' semicolon-separated SQL batch in the shared g_Comando and sent in a single call. Each column is
' added with ALTER TABLE ... ADD COLUMN IF NOT EXISTS, so a rerun on an existing table adds only
' the missing columns.
Imports MySql.Data.MySqlClient

Partial Public Class F_CreazioneAggiornamentoDBMySql
    Inherits System.Windows.Forms.Form

#Region "Tabelle Finali Sollerix"

    Sub TabellaPagamenti()
        ' Errors raised on any line are ignored and execution moves to the next line, so Dispose
        ' still runs after a failed ExecuteNonQuery and the caller sees no exception.
        On Error Resume Next
        Dim Comando As New MySqlCommand
        Dim NomeTabella As String = "TabellaPagamenti"
        ' Any mode value other than "DaCreare" skips the whole block, leaving the database
        ' untouched.
        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            ' The table starts with only the auto-increment key Indice. Every other column comes
            ' from a separate ALTER statement, so existing tables keep their data and gain any
            ' newly listed columns.
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
            ' CampoDB is given the column name, the SQL type and a length string; the length is
            ' "256" for TEXT columns and empty for INTEGER and DOUBLE ones.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Codice", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Descrizione", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Attivo", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroRate", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("MesiPrimaRata", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("MesiPrimaRataPiuGiorni", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("MesiTraRate", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("MesiTraRatePiuGiorni", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RipartizioneIva", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DecorrenzaPrimaRata", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DecorrenzaPrimaRataPiuGiorni", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ImpostaDocumentoComePagato", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TipoRiba", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TipoBonificoBancario", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Conto", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodicePerFatturaPA", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DescrizioneSpeseIncasso", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ImportoSpeseIncasso", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceIvaSpeseIncasso", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RateDiAgosto", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("GiorniPosticipaAgosto", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RateDiDicembre", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("GiorniPosticipaDicembre", "INTEGER", "") & ";"
            ' g_Comando is overwritten at the start of this block, so it holds only this table's
            ' batch when it is sent.
            Comando.CommandText = g_Comando
            Comando.Connection = ConnessioneDBCreazioneDatabase
            ' The affected-row count returned here is discarded; the statements are run only for
            ' their schema effect.
            Comando.ExecuteNonQuery()
            Comando.Dispose()
        End If
        ' Restores normal error handling, so errors after this method are raised again.
        On Error GoTo 0
    End Sub

#End Region

End Class
