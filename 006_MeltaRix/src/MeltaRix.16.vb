' Creates or extends four MySQL tables on ConnessioneDBMySql_Dati: document due dates, document
' wordings, payments against a due date, and units of measure. Each method writes one
' semicolon-separated script into the shared field g_Comando. The script starts with CREATE TABLE
' IF NOT EXISTS, which gives the table an auto-increment key Indice. It then has one ALTER TABLE
' ADD COLUMN IF NOT EXISTS per column, with each column definition built by CampoDB. The script
' runs in a single ExecuteNonQuery call, so calling a method again adds only the columns the table
' still lacks.
Partial Public Class MeltaRix
    Inherits Form

    Public Sub TabellaScadenzeDocumenti()
        ' From here on any runtime error is skipped and the next line runs. If the connection is
        ' closed or a statement is rejected, the table is silently left as it was, and Dispose
        ' still runs.
        On Error Resume Next
        Dim LocalCommand As New MySql.Data.MySqlClient.MySqlCommand
        Dim nomeTabella As String
        nomeTabella = "TabellaScadenzeDocumenti"
        ' The CREATE statement has to come first in the script, because every later ALTER needs
        ' the table to exist. MEDIUMINT UNSIGNED caps Indice at 16777215 rows' worth of key
        ' values. An existing table's engine and charset are left unchanged.
        g_Comando = "CREATE TABLE IF NOT EXISTS " & nomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
        ' Each column is guarded by IF NOT EXISTS, so a table from an earlier run keeps its data.
        ' On such a table only the columns added to this list since then are created. The type
        ' names passed to CampoDB ("LONG", "TEXT" with "256", "DATE", "DOUBLE") are that method's
        ' own vocabulary and are not written literally into the SQL here.
        g_Comando = g_Comando & "ALTER TABLE " & nomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceDocumento", "LONG", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & nomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceDocumento", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & nomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TipoDocumento", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & nomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroDocumento", "LONG", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & nomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("SerieDocumento", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & nomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataDocumento", "DATE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & nomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceAnagrafica", "LONG", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & nomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceAnagrafica", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & nomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RagioneSociale", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & nomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataScadenza", "DATE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & nomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ImportoScadenza", "DOUBLE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & nomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodicePagamento", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & nomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DescrizionePagamento", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & nomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TipoPagamento", "TEXT", "256") & ";"
        ' g_Comando is a shared field, so this script overwrites whatever an earlier caller left
        ' in it. Any code that reads g_Comando afterwards sees this script.
        LocalCommand.CommandText = g_Comando
        LocalCommand.Connection = ConnessioneDBMySql_Dati
        ' The whole script is sent in one round trip as one command. Keeping the CREATE and ALTER
        ' statements together in the same string preserves their order.
        LocalCommand.ExecuteNonQuery()
        ' Dispose frees the command object. It does not close ConnessioneDBMySql_Dati, which other
        ' methods keep using.
        LocalCommand.Dispose()
        ' This restores normal error raising. Because the Sub ends on the next line, it only
        ' matters if code is added after it.
        On Error GoTo 0
    End Sub

    Public Sub TabellaDicitureDocumenti()
        On Error Resume Next
        Dim LocalCommand As New MySql.Data.MySqlClient.MySqlCommand
        Dim nomeTabella As String
        nomeTabella = "TabellaDicitureDocumenti"
        ' Same pattern as TabellaScadenzeDocumenti: create the key-only table, then add each
        ' column only if it is absent.
        g_Comando = "CREATE TABLE IF NOT EXISTS " & nomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
        g_Comando = g_Comando & "ALTER TABLE " & nomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Codice", "TEXT", "256") & ";"
        ' "MEMO" is passed for Dicitura, while Codice uses "TEXT" with length "256". The resulting
        ' column type is whatever CampoDB maps "MEMO" to.
        g_Comando = g_Comando & "ALTER TABLE " & nomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Dicitura", "MEMO", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & nomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Attiva", "INTEGER", "") & ";"
        LocalCommand.CommandText = g_Comando
        LocalCommand.Connection = ConnessioneDBMySql_Dati
        LocalCommand.ExecuteNonQuery()
        LocalCommand.Dispose()
        On Error GoTo 0
    End Sub

    Public Sub TabellaPagamentiScadenza()
        On Error Resume Next
        Dim LocalCommand As New MySql.Data.MySqlClient.MySqlCommand
        Dim nomeTabella As String
        nomeTabella = "TabellaPagamentiScadenza"
        ' Follows the same create-then-add-columns sequence, with its own column set.
        g_Comando = "CREATE TABLE IF NOT EXISTS " & nomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
        ' IndiceAssociatoScadenza is stored as a "LONG" column, and nothing here sets it or
        ' enforces it as a key.
        g_Comando = g_Comando & "ALTER TABLE " & nomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceAssociatoScadenza", "LONG", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & nomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataPagamento", "DATE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & nomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DescrizionePagamento", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & nomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ImportoPagamento", "DOUBLE", "") & ";"
        ' RecordTemporaneo and RecordDaCancellare are "INTEGER" columns that this code only
        ' creates. Their values are set elsewhere.
        g_Comando = g_Comando & "ALTER TABLE " & nomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RecordTemporaneo", "INTEGER", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & nomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RecordDaCancellare", "INTEGER", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & nomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TipoRecord", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & nomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("EsigibilitaIva", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & nomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodicePagamento", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & nomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("MetodoDiPagamento", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & nomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Conto", "TEXT", "256") & ";"
        LocalCommand.CommandText = g_Comando
        LocalCommand.Connection = ConnessioneDBMySql_Dati
        LocalCommand.ExecuteNonQuery()
        LocalCommand.Dispose()
        On Error GoTo 0
    End Sub

    Public Sub TabellaUM()
        On Error Resume Next
        Dim LocalCommand As New MySql.Data.MySqlClient.MySqlCommand
        Dim nomeTabella As String
        nomeTabella = "TabellaUM"
        ' The TabellaUM table gets the same key, engine and charset as the other three tables.
        g_Comando = "CREATE TABLE IF NOT EXISTS " & nomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
        g_Comando = g_Comando & "ALTER TABLE " & nomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Codice", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & nomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("UM", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & nomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Annotazioni", "TEXT", "256") & ";"
        ' Attiva and Predefinita are "INTEGER" columns, just like Attiva in
        ' TabellaDicitureDocumenti. Nothing here requires that only one row be marked Predefinita.
        g_Comando = g_Comando & "ALTER TABLE " & nomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Attiva", "INTEGER", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & nomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Predefinita", "INTEGER", "") & ";"
        LocalCommand.CommandText = g_Comando
        LocalCommand.Connection = ConnessioneDBMySql_Dati
        LocalCommand.ExecuteNonQuery()
        LocalCommand.Dispose()
        On Error GoTo 0
    End Sub
End Class
