' Four procedures each build a multi-statement MySQL script and run it on
' ConnessioneDBCreazioneDatabase, which must already be open. Each script creates a configuration
' table whose primary key is an auto-increment MEDIUMINT UNSIGNED column named Indice, then adds
' the remaining columns with ALTER TABLE ... ADD COLUMN IF NOT EXISTS. CampoDB builds each column
' definition from a name, a type word and a length string. The script is accumulated in the shared
' g_Comando, so after any of these procedures that variable holds the last script built. Nothing
' happens unless the shared g_TipoAggiornamentoDatabase equals "DaCreare".
Imports MySql.Data.MySqlClient

Partial Public Class F_CreazioneAggiornamentoDBMySql
    Inherits System.Windows.Forms.Form

#Region "Dichiarazioni"

#End Region

#Region "Creazione Aggiornamento Database"

#Region "Azienda"


#Region "Tabelle Database Configurazione"

    Sub TabellaScadenzeDocumenti()
        ' With Resume Next, any failure here is swallowed and the next statement still runs. If
        ' ExecuteNonQuery fails, Dispose still runs and the caller sees no error. Statements
        ' already executed before the failing one stay applied, because MySQL does not roll back
        ' DDL.
        On Error Resume Next
        Dim Comando As New MySqlCommand
        Dim NomeTabella As String
        NomeTabella = "TabellaScadenzeDocumenti"
        ' Tables are built only in "DaCreare" mode; in any other mode the procedure does nothing.
        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            ' Every statement ends with ";", so the concatenation forms one batch sent in a single
            ' ExecuteNonQuery. The CREATE must come first so that the ALTER statements find the
            ' table. IF NOT EXISTS lets a rerun skip a table or column that is already present, on
            ' servers that accept that clause on ADD COLUMN.
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
            ' The length argument is "" for the LONG, DATE and DOUBLE columns and "256" for the
            ' TEXT columns.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceDocumento", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceDocumento", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TipoDocumento", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroDocumento", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("SerieDocumento", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataDocumento", "DATE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceAnagrafica", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceAnagrafica", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RagioneSociale", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataScadenza", "DATE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ImportoScadenza", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodicePagamento", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DescrizionePagamento", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TipoPagamento", "TEXT", "256") & ";"
            Comando.CommandText = g_Comando
            ' The connection is set just before execution. If it is closed or Nothing, the execute
            ' fails silently under Resume Next.
            Comando.Connection = ConnessioneDBCreazioneDatabase
            Comando.ExecuteNonQuery()
            Comando.Dispose()
        End If
        ' Restores normal error raising. Since the procedure ends next, this affects only what
        ' follows within it.
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Follows the same create-then-add-columns pattern as TabellaScadenzeDocumenti, for a
    ''' three-column table.
    ''' </summary>
    Sub TabellaDicitureDocumenti()
        On Error Resume Next
        Dim Comando As New MySqlCommand
        Dim NomeTabella As String
        NomeTabella = "TabellaDicitureDocumenti"
        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Codice", "TEXT", "256") & ";"
            ' Dicitura uses the "MEMO" type word with an empty length, unlike the "TEXT"/"256"
            ' pair used for Codice, so CampoDB receives a different type word for it.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Dicitura", "MEMO", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Attiva", "INTEGER", "") & ";"
            Comando.CommandText = g_Comando
            Comando.Connection = ConnessioneDBCreazioneDatabase
            Comando.ExecuteNonQuery()
            Comando.Dispose()
        End If
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Same pattern, building an eleven-column table. Its DescrizionePagamento and CodicePagamento
    ''' columns repeat names and type words used in TabellaScadenzeDocumenti.
    ''' </summary>
    Sub TabellaPagamentiScadenza()
        On Error Resume Next
        Dim Comando As New MySqlCommand
        Dim NomeTabella As String
        NomeTabella = "TabellaPagamentiScadenza"
        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceAssociatoScadenza", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataPagamento", "DATE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DescrizionePagamento", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ImportoPagamento", "DOUBLE", "") & ";"
            ' RecordTemporaneo and RecordDaCancellare are created as INTEGER with no length, the
            ' same way as the other INTEGER columns in this file.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RecordTemporaneo", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RecordDaCancellare", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TipoRecord", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("EsigibilitaIva", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodicePagamento", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("MetodoDiPagamento", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Conto", "TEXT", "256") & ";"
            Comando.CommandText = g_Comando
            Comando.Connection = ConnessioneDBCreazioneDatabase
            Comando.ExecuteNonQuery()
            Comando.Dispose()
        End If
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Same pattern, building a five-column table. Here the CREATE statement is followed by a blank
    ''' line before the column statements, which does not change the script.
    ''' </summary>
    Sub TabellaUM()
        On Error Resume Next
        Dim Comando As New MySqlCommand
        Dim NomeTabella As String
        NomeTabella = "TabellaUM"
        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Codice", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("UM", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Annotazioni", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Attiva", "INTEGER", "") & ";"
            ' Predefinita, like Attiva, is passed to CampoDB as "INTEGER" with an empty length.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Predefinita", "INTEGER", "") & ";"
            Comando.CommandText = g_Comando
            Comando.Connection = ConnessioneDBCreazioneDatabase
            Comando.ExecuteNonQuery()
            ' Dispose is reached only inside the "DaCreare" branch, so the command built at the
            ' top is released here only when a script was actually run.
            Comando.Dispose()
        End If
        On Error GoTo 0
    End Sub

#End Region

#End Region

#End Region

End Class
