' Makes sure four MySQL tables exist with the expected columns, creating each table and adding any
' missing columns every time it is called. Each method fills the shared g_Comando field with one
' CREATE TABLE IF NOT EXISTS statement and then a run of ALTER TABLE ... ADD COLUMN IF NOT EXISTS
' statements, taking each column definition from CampoDB. It then sends the whole
' semicolon-separated batch through ConnessioneDBMySql_Dati in a single ExecuteNonQuery. Because
' every statement is conditional, running a method again on an existing table keeps the columns
' already there and only adds new ones. Errors are swallowed, so callers get no sign of failure.
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports System.Data.Odbc
Imports Microsoft.VisualBasic.CallType
Imports MySql.Data.MySqlClient

Partial Public Class MeltaRix
    Inherits System.Windows.Forms.Form

#Region "TabelleMYSQL"
    ''' <summary>
    ''' Builds and runs the schema batch for TabellaDiarioPresenze. Besides the key it has 38
    ''' columns: Anno, Mese, IndiceDipendente, CodiceDipendente, Tipologia, 31 DOUBLE columns G01 to
    ''' G31, Totale and RagioneSocialePerOrdinamento.
    ''' </summary>
    Public Sub TabellaDiarioPresenze()
        ' With Resume Next, any exception, such as a closed connection or a rejected statement,
        ' skips to the following line. Dispose and the end of the method are therefore still
        ' reached, and the caller is not told that the table was not created.
        On Error Resume Next
        Dim cmd1 As MySqlCommand = New MySqlCommand
        Dim NomeTabella As String

        ' The name is joined into every statement, so changing it here changes all of them
        ' together. A table already stored under the old name is left untouched, and a new one is
        ' created under the new name.
        NomeTabella = "TabellaDiarioPresenze"

        ' Assigning rather than appending throws away whatever an earlier method left in
        ' g_Comando. The CREATE has to come first so the ALTER statements find the table. A new
        ' table starts with only the key Indice, an auto-increment MEDIUMINT UNSIGNED that tops
        ' out at 16,777,215, and it uses the latin1 character set.
        g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
        ' Each column gets its own ALTER statement with IF NOT EXISTS, so on an existing table
        ' only the absent columns are added. A column that is already present keeps its current
        ' definition, even if the type passed to CampoDB here is different.
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Anno", "INTEGER", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Mese", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceDipendente", "LONG", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceDipendente", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Tipologia", "TEXT", "256") & ";"
        ' The 31 numbered columns all pass DOUBLE with an empty size argument, like the other
        ' numeric columns. Only the TEXT columns pass a size, and here it is 256.
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("G01", "DOUBLE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("G02", "DOUBLE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("G03", "DOUBLE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("G04", "DOUBLE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("G05", "DOUBLE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("G06", "DOUBLE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("G07", "DOUBLE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("G08", "DOUBLE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("G09", "DOUBLE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("G10", "DOUBLE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("G11", "DOUBLE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("G12", "DOUBLE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("G13", "DOUBLE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("G14", "DOUBLE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("G15", "DOUBLE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("G16", "DOUBLE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("G17", "DOUBLE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("G18", "DOUBLE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("G19", "DOUBLE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("G20", "DOUBLE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("G21", "DOUBLE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("G22", "DOUBLE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("G23", "DOUBLE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("G24", "DOUBLE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("G25", "DOUBLE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("G26", "DOUBLE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("G27", "DOUBLE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("G28", "DOUBLE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("G29", "DOUBLE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("G30", "DOUBLE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("G31", "DOUBLE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Totale", "DOUBLE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RagioneSocialePerOrdinamento", "TEXT", "256") & ";"

        ' The whole batch, one CREATE plus 38 ALTERs, goes to the server as a single command text
        ' on the shared data connection. The command does not open the connection itself, so it
        ' must already be open.
        cmd1.CommandText = g_Comando
        cmd1.Connection = ConnessioneDBMySql_Dati
        cmd1.ExecuteNonQuery()
        ' Dispose releases only the command. The connection stays open for the caller and for the
        ' other table methods.
        cmd1.Dispose()

        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Builds TabellaTipologieDiarioPresenze with Ordinamento, Tipologia and Attiva beside the key.
    ''' It follows the same create-then-add-columns pattern, so existing rows are kept when the
    ''' method runs again.
    ''' </summary>
    Public Sub TabellaTipologieDiarioPresenze()
        On Error Resume Next

        Dim cmd1 As MySqlCommand = New MySqlCommand
        Dim NomeTabella As String

        NomeTabella = "TabellaTipologieDiarioPresenze"

        ' The same key definition and latin1 character set are used as in the other tables. Only
        ' the table name and the column list differ between these methods.
        g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Ordinamento", "INTEGER", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Tipologia", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Attiva", "INTEGER", "") & ";"

        cmd1.CommandText = g_Comando
        cmd1.Connection = ConnessioneDBMySql_Dati
        cmd1.ExecuteNonQuery()
        cmd1.Dispose()


        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Builds TabellaAutomezziAziendali: an Attivo flag, identifying text columns, a registration
    ''' date, Note, and three Scadenza dates. Each Scadenza date is paired with an Abilita INTEGER
    ''' column.
    ''' </summary>
    Public Sub TabellaAutomezziAziendali()
        On Error Resume Next

        Dim cmd1 As MySqlCommand = New MySqlCommand
        Dim NomeTabella As String

        NomeTabella = "TabellaAutomezziAziendali"

        g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Attivo", "INTEGER", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Codice", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Tipologia", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Descrizione", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Targa", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroTelaio", "TEXT", "256") & ";"
        ' The date columns pass DATE and Note passes MEMO. The SQL type actually written for each
        ' one is whatever CampoDB returns for these arguments.
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataImmatricolazione", "DATE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Note", "MEMO", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ScadenzaAssicurazione", "DATE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ScadenzaBollo", "DATE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ScadenzaRevisione", "DATE", "") & ";"
        ' The three Abilita columns match ScadenzaAssicurazione, ScadenzaBollo and
        ' ScadenzaRevisione one to one. When one of these pairs is added to an existing table,
        ' both halves arrive in the same batch.
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("AbilitaScadenzaAssicurazione", "INTEGER", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("AbilitaScadenzaBollo", "INTEGER", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("AbilitaScadenzaRevisione", "INTEGER", "") & ";"

        cmd1.CommandText = g_Comando
        cmd1.Connection = ConnessioneDBMySql_Dati
        cmd1.ExecuteNonQuery()
        cmd1.Dispose()

        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Builds TabellaRigheAutomezziAziendali, where every row carries an IndiceAutomezzo number
    ''' alongside its date, maintenance, kilometre, amount, litre, insurance and bollo columns. Rows
    ''' of different kinds all share this one table.
    ''' </summary>
    Public Sub TabellaRigheAutomezziAziendali()
        On Error Resume Next

        Dim cmd1 As MySqlCommand = New MySqlCommand
        Dim NomeTabella As String

        NomeTabella = "TabellaRigheAutomezziAziendali"

        g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
        ' IndiceAutomezzo is a plain LONG column. The batch declares no foreign key or index on
        ' it, so the database does not check that a matching row exists elsewhere, and it does not
        ' remove these rows when that row goes.
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceAutomezzo", "LONG", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TipoManutenzione", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Data", "DATE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DescrizioneManutenzione", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Autofficina", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Km", "LONG", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DocumentoDiRiferimento", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TipologiaAssicurazione", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CompagniaAssicurazione", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroPolizzaAssicurazione", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Imponibile", "DOUBLE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroIdentificativoBollo", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Litri", "DOUBLE", "") & ";"

        ' The statements are sent without any transaction around them. If the batch fails partway,
        ' the tables and columns the server had already applied stay in place, and the next call
        ' only adds what is still missing.
        cmd1.CommandText = g_Comando
        cmd1.Connection = ConnessioneDBMySql_Dati
        cmd1.ExecuteNonQuery()
        cmd1.Dispose()

        On Error GoTo 0
    End Sub

#End Region

End Class
