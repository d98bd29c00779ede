' Builds and runs idempotent schema batches for five tables on the MySqlConnector connection held
' in ConnessioneDBMySql_Dati. Each procedure follows the same steps. It overwrites the shared
' g_Comando field with a CREATE TABLE IF NOT EXISTS statement, appends one ALTER TABLE … ADD
' COLUMN IF NOT EXISTS per column using fragments from CampoDB, and then sends the whole
' semicolon-separated text as a single command. Because every statement is conditional, the
' procedures can be called repeatedly, in any order relative to each other, and existing tables
' only gain the columns they lack. Errors are suppressed, so callers get no signal of failure.
Imports MySql.Data.MySqlClient

Partial Public Class MeltaRix
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Ensures the table exists and then adds any of its six value columns that are missing. The
    ''' batch sent here holds seven statements: one CREATE and six ALTERs.
    ''' </summary>
    Public Sub TabellaVariabili()
        ' With Resume Next, a failure anywhere below is swallowed and execution moves to the next
        ' line. A failed ExecuteNonQuery still reaches Dispose, and the procedure returns
        ' normally.
        On Error Resume Next
        Dim sqlComm As New MySqlCommand
        Dim NomeTabella As String = "TabellaVariabili"
        ' Assigning with = rather than &= discards whatever an earlier procedure left in
        ' g_Comando. The CREATE must come first in the batch so that the ALTERs that follow have a
        ' table to act on. The Indice key is MEDIUMINT UNSIGNED, which limits the auto-increment
        ' range to 0 through 16,777,215.
        g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (" & "Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)" & ") ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
        ' The IF NOT EXISTS clause makes this a no-op when the column is already present, so
        ' running it again never duplicates or redefines a column. The type and size strings are
        ' passed to CampoDB as written, and the column definition text comes from that function.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NomeVariabile", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ValoreBoolean", "BOOLEAN", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ValoreInteger", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ValoreLong", "LONG", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ValoreDouble", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ValoreString", "TEXT", "256") & ";"
        ' The command text holds several semicolon-separated statements, so the whole schema
        ' update goes to the server in one round trip instead of one call per column.
        sqlComm.CommandText = g_Comando
        ' The command is only bound to the shared connection and never opened here, so the
        ' connection must already be open when this procedure is called.
        sqlComm.Connection = ConnessioneDBMySql_Dati
        ' The returned row count is ignored. What matters here is only the side effect on the
        ' schema.
        sqlComm.ExecuteNonQuery()
        ' Dispose releases the command object itself. The shared connection is left open for other
        ' callers.
        sqlComm.Dispose()
        ' Turns off Resume Next so that later code in this procedure would not silently skip
        ' errors.
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Ensures the table exists and has its two text columns, in a three-statement batch.
    ''' </summary>
    Public Sub TabellaNomeSoftware()
        On Error Resume Next
        Dim sqlComm As New MySqlCommand
        Dim NomeTabella As String = "TabellaNomeSoftware"
        ' Uses the same key definition and character set as the other tables, so every table
        ' created here shares the Indice primary key layout.
        g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (" & "Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)" & ") ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NomeSoftware", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("AnnoSoftware", "TEXT", "256") & ";"
        sqlComm.CommandText = g_Comando
        sqlComm.Connection = ConnessioneDBMySql_Dati
        sqlComm.ExecuteNonQuery()
        sqlComm.Dispose()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' This is the largest batch, with one CREATE followed by 38 ALTERs, 39 statements in all, so
    ''' it is the slowest of these calls on a first run. A database created by an earlier schema
    ''' will only receive the columns that appear after its last existing one.
    ''' </summary>
    Public Sub TabellaScadenze()
        On Error Resume Next
        Dim sqlComm As New MySqlCommand
        Dim NomeTabella As String = "TabellaScadenze"
        ' If the table already exists, this statement does nothing and only the ALTERs below can
        ' change the table.
        g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (" & "Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)" & ") ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceDocumentoAssociato", "LONG", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceDocumentoAssociato", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroDocumentoAssociato", "LONG", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Data", "DATE", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceAnagrafica", "LONG", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Anagrafica", "TEXT", "256") & ";"
        ' MEMO is passed to CampoDB exactly like the other type names, so the SQL type this column
        ' receives depends entirely on that function.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Descrizione", "MEMO", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Riferimento", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Dare", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Avere", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ResiduoDaPagare", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TotaleImportoPagato", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Campo1", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Campo2", "TEXT", "256") & ";"
        ' The flag-like columns from here onward are declared INTEGER through CampoDB, not BOOLEAN
        ' as in TabellaVariabili.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Aperta", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Saldata", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Insoluta", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Visibile", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Nascosta", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceBanca", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Banca", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodicePagamento", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Pagamento", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RiferimentoDocumentoInterno", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RiferimentoDocumentoFornitore", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceAgente", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Agente", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NoteInterneScadenza", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("EsigibilitaIva", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Descrizione255", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RegistroIva", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("MetodoDiPagamento", "TEXT", "256") & ";"
        ' Columns appended later in this list keep their position at the end of existing tables,
        ' because ADD COLUMN without a position clause appends each column.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceCommessa", "LONG", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceCommessa", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RiBaPagamentoManuale", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("BonificoPagamentoManuale", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("BancaFornitore", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IBANFornitore", "TEXT", "256") & ";"
        ' The text is built in g_Comando before being copied to the command, so after this
        ' procedure returns that field still holds the full batch.
        sqlComm.CommandText = g_Comando
        sqlComm.Connection = ConnessioneDBMySql_Dati
        sqlComm.ExecuteNonQuery()
        sqlComm.Dispose()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Ensures the table exists with five columns, in a six-statement batch.
    ''' </summary>
    Public Sub TabellaOrdinamentoGriglia()
        On Error Resume Next
        Dim sqlComm As New MySqlCommand
        Dim NomeTabella As String = "TabellaOrdinamentoGriglia"
        ' Only the Indice column is created here, and every other column comes from the ALTERs, so
        ' new and old databases converge on the same set of columns.
        g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (" & "Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)" & ") ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Form", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Griglia", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Colonna", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NomeColonnaDB", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Ordinamento", "INTEGER", "") & ";"
        sqlComm.CommandText = g_Comando
        sqlComm.Connection = ConnessioneDBMySql_Dati
        sqlComm.ExecuteNonQuery()
        sqlComm.Dispose()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Ensures the table exists and has its 23 columns, for a total of 24 statements in one
    ''' command.
    ''' </summary>
    Public Sub TabellaPagamenti()
        On Error Resume Next
        Dim sqlComm As New MySqlCommand
        Dim NomeTabella As String = "TabellaPagamenti"
        ' Like the other procedures, this overwrites g_Comando, so calls to these procedures must
        ' not interleave on that field.
        g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (" & "Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)" & ") ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Codice", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Descrizione", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Attivo", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroRate", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("MesiPrimaRata", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("MesiPrimaRataPiuGiorni", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("MesiTraRate", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("MesiTraRatePiuGiorni", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RipartizioneIva", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DecorrenzaPrimaRata", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DecorrenzaPrimaRataPiuGiorni", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ImpostaDocumentoComePagato", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TipoRiba", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TipoBonificoBancario", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Conto", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodicePerFatturaPA", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DescrizioneSpeseIncasso", "TEXT", "256") & ";"
        ' ImportoSpeseIncasso is the only DOUBLE in this table, and all the other columns are TEXT
        ' or INTEGER.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ImportoSpeseIncasso", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceIvaSpeseIncasso", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RateDiAgosto", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("GiorniPosticipaAgosto", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RateDiDicembre", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("GiorniPosticipaDicembre", "INTEGER", "") & ";"
        sqlComm.CommandText = g_Comando
        sqlComm.Connection = ConnessioneDBMySql_Dati
        ' If this batch fails part-way, the error is suppressed by Resume Next. Columns that were
        ' already added stay in place, and a later call adds the rest because each ALTER checks
        ' existence first.
        sqlComm.ExecuteNonQuery()
        sqlComm.Dispose()
        On Error GoTo 0
    End Sub

End Class
