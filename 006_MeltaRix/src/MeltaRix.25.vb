' Creates or extends tables in the MySQL data database so that each one exists with the columns
' the program expects. Every Sub follows the same pattern. It overwrites the shared g_Comando with
' a CREATE TABLE IF NOT EXISTS that holds only the auto-increment Indice key, then appends one
' ALTER TABLE ... ADD COLUMN IF NOT EXISTS per column, built from the fragment CampoDB returns.
' The whole semicolon-separated script is then sent in a single ExecuteNonQuery on
' ConnessioneDBMySql_Dati. Because both statement kinds are conditional, any Sub can run again on
' an existing database and only adds what is missing; none of them reports failure to its caller.
Imports System.Data.OleDb
Imports System.Net.Mail
Imports MySql.Data.MySqlClient
Imports System.Math
Imports System.Security.Cryptography

Partial Public Class MeltaRix
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prepares the label print configuration table: one row per NomeConfigurazione, holding grid
    ''' counts, spacings and margins, then a group of INTEGER columns for each printed element
    ''' (barcode, item code, item description, free description, price).
    ''' </summary>
    Public Sub TabellaConfigurazioniStampaEtichette()
        ' With Resume Next in force, an exception from any later line, including ExecuteNonQuery,
        ' is discarded and execution falls through to Dispose, so a missing table or column leaves
        ' no trace for the caller.
        On Error Resume Next
        Dim cmd As New MySqlCommand
        Dim NomeTabella As String
        ' The name is concatenated straight into every statement, so it must stay a valid unquoted
        ' MySQL identifier.
        NomeTabella = "TabellaConfigurazioniStampaEtichette"
        'creo la tabella con campo indice
        g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
        'aggiungo i campi uno per uno
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("NomeConfigurazione", "TEXT", "256") & ";"
        ' Each ALTER relies on the CREATE at the head of the script having run first; moving an
        ' ALTER ahead of the CREATE would fail on a fresh database.
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("NumeroColonne", "INTEGER", "") & ";"
        ' IF NOT EXISTS makes each line a no-op when the column is already present, so adding a
        ' line here upgrades older databases, but changing the type of an existing line has no
        ' effect on tables that already have that column.
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("DistanzaTraColonne", "INTEGER", "") & ";"
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("NumeroRighe", "INTEGER", "") & ";"
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("DistanzaTraRighe", "INTEGER", "") & ";"
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("MargineSuperiore", "INTEGER", "") & ";"
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("MargineSinistro", "INTEGER", "") & ";"
        ' From here the element columns follow one naming pattern, a one-letter prefix plus the
        ' element name; a repeated name in the script would simply be skipped by IF NOT EXISTS,
        ' with the first definition winning.
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("XBarcode", "INTEGER", "") & ";"
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("YBarcode", "INTEGER", "") & ";"
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("LBarcode", "INTEGER", "") & ";"
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("HBarcode", "INTEGER", "") & ";"
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("DBarcode", "INTEGER", "") & ";"
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("CBarcode", "INTEGER", "") & ";"
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("XCodiceArticolo", "INTEGER", "") & ";"
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("YCodiceArticolo", "INTEGER", "") & ";"
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("DCodiceArticolo", "INTEGER", "") & ";"
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("CCodiceArticolo", "INTEGER", "") & ";"
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("XDescrizioneArticolo", "INTEGER", "") & ";"
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("YDescrizioneArticolo", "INTEGER", "") & ";"
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("DDescrizioneArticolo", "INTEGER", "") & ";"
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("CDescrizioneArticolo", "INTEGER", "") & ";"
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("XDescrizioneLibera", "INTEGER", "") & ";"
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("YDescrizioneLibera", "INTEGER", "") & ";"
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("DDescrizioneLibera", "INTEGER", "") & ";"
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("CDescrizioneLibera", "INTEGER", "") & ";"
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("XPrezzo", "INTEGER", "") & ";"
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("YPrezzo", "INTEGER", "") & ";"
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("DPrezzo", "INTEGER", "") & ";"
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("CPrezzo", "INTEGER", "") & ";"
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("VisualizzaBarcode", "INTEGER", "") & ";"
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("VisualizzaBarcodeNumerico", "INTEGER", "") & ";"
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("VisualizzaCodiceArticolo", "INTEGER", "") & ";"
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("VisualizzaDescrizioneArticolo", "INTEGER", "") & ";"
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("VisualizzaDescrizioneLibera", "INTEGER", "") & ";"
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("VisualizzaPrezzo", "INTEGER", "") & ";"
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("GBarcodeNumerico", "INTEGER", "") & ";"
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("GCodiceArticolo", "INTEGER", "") & ";"
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("GDescrizioneArticolo", "INTEGER", "") & ";"
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("GDescrizioneLibera", "INTEGER", "") & ";"
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("GPrezzo", "INTEGER", "") & ";"
        ' The script now holds 41 statements (one CREATE and 40 ALTERs) and is sent as a single
        ' command, so it depends on the connector accepting several semicolon-separated statements
        ' at once.
        cmd.CommandText = g_Comando
        ' The shared data connection is neither opened nor closed here; it must already be open,
        ' otherwise ExecuteNonQuery throws and the error is swallowed.
        cmd.Connection = ConnessioneDBMySql_Dati
        ' The returned row count is ignored, so success is never checked.
        cmd.ExecuteNonQuery()
        ' Only the command is released; the shared connection stays available for the next table
        ' method.
        cmd.Dispose()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Builds a small table holding a MEMO text, its last-change date and the user name, using the
    ''' same single-batch script as the other methods.
    ''' </summary>
    Public Sub TabellaLavagna()
        On Error Resume Next
        Dim cmd As New MySqlCommand
        Dim NomeTabella As String
        NomeTabella = "TabellaLavagna"
        'creo la tabella con campo indice
        g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
        'aggiungo i campi uno per uno
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("DataUltimaModifica", "DATE", "") & ";"
        ' MEMO is passed as a type string, like TEXT with length 256; the actual MySQL column
        ' definition comes from whatever CampoDB returns for these arguments.
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("TestoLavagna", "MEMO", "") & ";"
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("Utente", "TEXT", "256") & ";"
        cmd.CommandText = g_Comando
        cmd.Connection = ConnessioneDBMySql_Dati
        cmd.ExecuteNonQuery()
        cmd.Dispose()
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Links an agent, by both IndiceAgente and CodiceAgente, to a commission group and a
    ''' percentage; the schema neither makes the two agent fields agree nor makes an agent/group
    ''' pair unique, so duplicates are possible unless callers prevent them.
    ''' </summary>
    Public Sub TabellaGruppiProvvigioniAgenti()
        On Error Resume Next
        Dim cmd As New MySqlCommand
        Dim NomeTabella As String
        NomeTabella = "TabellaGruppiProvvigioniAgenti"
        'creo la tabella con campo indice
        g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
        'aggiungo i campi uno per uno
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("IndiceAgente", "LONG", "") & ";"
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("CodiceAgente", "TEXT", "256") & ";"
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("GruppoProvvigione", "TEXT", "256") & ";"
        ' A DOUBLE keeps a fractional percentage; this schema does not fix its scale.
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("PercentualeProvvigione", "DOUBLE", "") & ";"
        cmd.CommandText = g_Comando
        cmd.Connection = ConnessioneDBMySql_Dati
        cmd.ExecuteNonQuery()
        cmd.Dispose()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Stores reusable payment-reminder templates, each with a name, a MEMO body, an INTEGER
    ''' InserisciTotale and a bank code that is plain text rather than a key into another table.
    ''' </summary>
    Public Sub TabellaModelliSollecitoPagamento()
        On Error Resume Next
        Dim cmd As New MySqlCommand
        Dim NomeTabella As String
        NomeTabella = "TabellaModelliSollecitoPagamento"
        'creo la tabella con campo indice
        g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
        'aggiungo i campi uno per uno
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("Nome", "TEXT", "256") & ";"
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("Corpo", "MEMO", "") & ";"
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("InserisciTotale", "INTEGER", "") & ";"
        ' As with every column in this file, the new column is only appended to the end of the
        ' table if missing, so existing rows get it with its default value.
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("CodiceBancaAssociata", "TEXT", "256") & ";"
        cmd.CommandText = g_Comando
        cmd.Connection = ConnessioneDBMySql_Dati
        cmd.ExecuteNonQuery()
        cmd.Dispose()
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Records reminder sends as IndiceScadenza plus DataInvio pairs; with no unique constraint,
    ''' the same IndiceScadenza can appear in several rows, one per send.
    ''' </summary>
    Public Sub TabellaSollecitiPagamenti()
        On Error Resume Next
        Dim cmd As New MySqlCommand
        Dim NomeTabella As String
        NomeTabella = "TabellaSollecitiPagamenti"
        'creo la tabella con campo indice
        g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
        'aggiungo i campi uno per uno
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("IndiceScadenza", "LONG", "") & ";"
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("DataInvio", "DATE", "") & ";"
        cmd.CommandText = g_Comando
        cmd.Connection = ConnessioneDBMySql_Dati
        cmd.ExecuteNonQuery()
        cmd.Dispose()
        On Error GoTo 0
    End Sub
    Public Sub TabellaLog()
        On Error Resume Next
        Dim cmd As New MySqlCommand
        Dim NomeTabella As String
        ' Like every table here, Indice is MEDIUMINT UNSIGNED, so generated keys go from 1 to at
        ' most 16,777,215, and inserts fail once a table such as this log reaches that value.
        NomeTabella = "TabellaLog"
        'creo la tabella con campo indice
        g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
        'aggiungo i campi uno per uno
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("Utente", "TEXT", "256") & ";"
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("NomeComputer", "TEXT", "256") & ";"
        ' DataEdOra is the only column in this file requested as DATETIME rather than DATE, the
        ' type the other date columns use.
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("DataEdOra", "DATETIME", "") & ";"
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("Descrizione", "MEMO", "") & ";"
        ' The release is kept as text next to each entry, so rows written by different program
        ' releases can be told apart.
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("ReleaseSoftware", "TEXT", "256") & ";"
        cmd.CommandText = g_Comando
        cmd.Connection = ConnessioneDBMySql_Dati
        cmd.ExecuteNonQuery()
        cmd.Dispose()
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Holds a Versione string and a TokenNotifiche string, both TEXT of length 256; nothing in the
    ''' schema limits the table to a single row.
    ''' </summary>
    Public Sub TabellaApp()
        On Error Resume Next
        Dim cmd As New MySqlCommand
        Dim NomeTabella As String
        NomeTabella = "TabellaApp"
        'creo la tabella con campo indice
        g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
        'aggiungo i campi uno per uno
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("Versione", "TEXT", "256") & ";"
        ' Column names are fixed strings, so code elsewhere that reads or writes TokenNotifiche
        ' must use this exact spelling.
        g_Comando += "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("TokenNotifiche", "TEXT", "256") & ";"
        cmd.CommandText = g_Comando
        cmd.Connection = ConnessioneDBMySql_Dati
        cmd.ExecuteNonQuery()
        cmd.Dispose()
        On Error GoTo 0
    End Sub
End Class
