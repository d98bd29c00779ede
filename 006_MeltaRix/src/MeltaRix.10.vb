' Creates or extends five MySQL tables in the data database, all in the same way: TabellaVersione,
' TabellaUtenti, TabellaBanche, TabellaIva and TabellaTipiDiDocumenti. Each method builds one
' batch of SQL in the shared field g_Comando. The batch is a CREATE TABLE IF NOT EXISTS that holds
' only an auto-increment key, followed by one ALTER TABLE ADD COLUMN IF NOT EXISTS per column,
' with each column's text produced by CampoDB. The batch runs on ConnessioneDBMySql_Dati, which
' must already be open and is left open afterwards. Every statement is conditional, so the methods
' can run in any order and be repeated to bring an older schema up to date.
Imports System.Security.Cryptography
Imports MySql.Data.MySqlClient

Partial Public Class MeltaRix
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets up the version table; in a newly created table the columns end up as Indice then
    ''' Versione.
    ''' </summary>
    Public Sub TabellaVersione()

        ' From here on every error is skipped silently and execution continues at the next line,
        ' including a closed connection or a statement the server rejects, so the caller gets no
        ' sign that the schema was not applied.
        On Error Resume Next

        Dim Comando As New MySqlCommand
        Dim NomeTabella As String

        NomeTabella = "TabellaVersione"

        ' Assigning rather than appending discards whatever an earlier method left in the shared
        ' g_Comando, so only this table's statements are sent. MEDIUMINT UNSIGNED caps Indice at
        ' 16,777,215, after which no new auto-increment value can be issued. The latin1 charset
        ' limits the text columns to characters Latin-1 can represent.
        g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " " &
                            "(Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice))" &
                            " ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

        ' IF NOT EXISTS makes a rerun harmless, but it also means an existing column is never
        ' altered. Changing the type or size passed to CampoDB only affects databases where the
        ' column is still missing.
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Versione", "TEXT", "256") & ";"

        ' All statements, separated by semicolons, go to the server as one command text, so the
        ' whole table definition is applied in a single execute.
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDBMySql_Dati
        ' If the connection is not open, or the server refuses a statement, the error raised here
        ' is swallowed by Resume Next and the method simply goes on to dispose the command and
        ' return.
        Comando.ExecuteNonQuery()

        ' Only the command is released, and the connection stays open for the next method. Under
        ' Resume Next this line still runs after a failed execute.
        Comando.Dispose()

        ' Turns error trapping off before leaving, although the Resume Next setting would end with
        ' the procedure anyway.
        On Error GoTo 0


    End Sub

    ''' <summary>
    ''' Defines the user table: name and password text, an Attivo flag and a long list of INTEGER
    ''' Permessi columns. Adding a new one means appending one more ALTER line, and rows that
    ''' already exist receive the new column as well.
    ''' </summary>
    Public Sub TabellaUtenti()

        On Error Resume Next

        Dim Comando As New MySqlCommand
        Dim NomeTabella As String

        NomeTabella = "TabellaUtenti"

        g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " " &
                            "(Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice))" &
                            " ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

        ' PasswordUtente is a plain TEXT column like NomeUtente; what form the stored value takes
        ' is decided by whichever code writes it.
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NomeUtente", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PasswordUtente", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Attivo", "INTEGER", "") & ";"
        ' Each Permessi column is a separate INTEGER. The order of these lines becomes the column
        ' order only when the table is freshly created, because ADD COLUMN on an existing table
        ' appends to the end.
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiDocumenti", "INTEGER", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiAnagrafiche", "INTEGER", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiScadenzario", "INTEGER", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiAnagraficheRicercaAvanzata", "INTEGER", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiStatistiche", "INTEGER", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiMagazzino", "INTEGER", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiTabelle", "INTEGER", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiUtility", "INTEGER", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiDocumentiRicercaAvanzata", "INTEGER", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiRegistroELiquidazioneIva", "INTEGER", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiRiba", "INTEGER", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiProvvigioniAgenti", "INTEGER", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiRaggruppamentoDocumenti", "INTEGER", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiBanco", "INTEGER", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiStampaMultiplaDocumenti", "INTEGER", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiPrimaNota", "INTEGER", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiElencoClientiFornitori", "INTEGER", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiAnalisi", "INTEGER", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiDiarioPresenze", "INTEGER", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiGestioneAutomezziAziendali", "INTEGER", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiStampaEtichette", "INTEGER", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiConsultazioneCommesse", "INTEGER", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiRitenuteDAcconto", "INTEGER", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiSollecitiPagamenti", "INTEGER", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiCalendarioAppuntamenti", "INTEGER", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiInterventi", "INTEGER", "") & ";"

        ' Same single execute as the other methods; because the CREATE comes first in the batch,
        ' the ALTERs after it find the table unless creation itself failed.
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDBMySql_Dati
        Comando.ExecuteNonQuery()

        Comando.Dispose()

        On Error GoTo 0


    End Sub

    ''' <summary>
    ''' Bank table with text identifiers plus two INTEGER flags, Attiva and Predefinita. Nothing in
    ''' the schema stops several rows from being marked Predefinita at once, so any such rule has to
    ''' be kept by the code that writes the table.
    ''' </summary>
    Public Sub TabellaBanche()

        On Error Resume Next

        Dim Comando As New MySqlCommand
        Dim NomeTabella As String

        NomeTabella = "TabellaBanche"

        g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " " &
                            "(Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice))" &
                            " ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

        ' Codice is plain TEXT with no unique constraint, so duplicate codes are accepted unless
        ' the writing code rejects them.
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Codice", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Banca", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Agenzia", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Iban", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Bic", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Attiva", "INTEGER", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Predefinita", "INTEGER", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Conto", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("SIA", "TEXT", "256") & ";"

        ' The batch runs after all nine column definitions have been appended; a column added to
        ' the list after this line would never reach the server.
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDBMySql_Dati
        Comando.ExecuteNonQuery()

        Comando.Dispose()

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' VAT table whose numeric values, Valore and Detraibilita, are DOUBLE. Reading them back gives
    ''' binary floating point: a whole rate like 22 stays exact, while a fraction such as 0.1 does
    ''' not.
    ''' </summary>
    Public Sub TabellaIva()

        On Error Resume Next

        Dim Comando As New MySqlCommand
        Dim NomeTabella As String

        NomeTabella = "TabellaIva"

        g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " " &
                            "(Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice))" &
                            " ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Codice", "TEXT", "256") & ";"
        ' Valore is the only DOUBLE column besides Detraibilita; Codice and the print text stay
        ' TEXT, so rows are told apart by the key Indice rather than by any constrained code.
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Valore", "DOUBLE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DicituraInStampa", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Annotazioni", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Attiva", "INTEGER", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Predefinita", "INTEGER", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Detraibilita", "DOUBLE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Classe", "TEXT", "256") & ";"

        ' As in the other methods, g_Comando now holds the whole batch; anything else that writes
        ' g_Comando before this line would change what is executed.
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDBMySql_Dati
        Comando.ExecuteNonQuery()

        Comando.Dispose()

        On Error GoTo 0


    End Sub


    ''' <summary>
    ''' Document types table with two independent INTEGER ordering columns, Ordinamento and
    ''' OrdinamentoIngresso. Text fields such as ReportStampa, RegistroIva and ModelloDocumento are
    ''' stored by value, with no foreign keys to other tables.
    ''' </summary>
    Public Sub TabellaTipiDiDocumenti()

        On Error Resume Next

        Dim Comando As New MySqlCommand
        Dim NomeTabella As String

        NomeTabella = "TabellaTipiDiDocumenti"

        g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " " &
                            "(Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice))" &
                            " ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Codice", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Documento", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Serie", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Gruppo", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ReportStampa", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Attivo", "INTEGER", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Predefinito", "INTEGER", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ModelloDocumento", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Ordinamento", "INTEGER", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("FormatoStampa", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RegistroIva", "TEXT", "256") & ";"
        ' TipoDocumentoFatturaElettronica and SezionaleProgressivoFE are TEXT like the rest, so
        ' the schema does not limit which values are accepted; any validation happens where rows
        ' are written.
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TipoDocumentoFatturaElettronica", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("OrdinamentoIngresso", "INTEGER", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("SezionaleProgressivoFE", "TEXT", "256") & ";"


        ' Executes the fourteen column additions together with the CREATE in one command; a
        ' failure anywhere is hidden by the same Resume Next handling as in the other methods.
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDBMySql_Dati
        Comando.ExecuteNonQuery()

        Comando.Dispose()

        On Error GoTo 0

    End Sub

End Class
