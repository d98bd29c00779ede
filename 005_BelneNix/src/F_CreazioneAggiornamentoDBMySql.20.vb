' Creates or completes six MySQL tables (TabellaLotti, TabellaMemo, TabellaCommesse,
' TabellaDiarioPresenze, TabellaTipologieDiarioPresenze and TabellaAutomezziAziendali), with one
' public Sub for each table. Each Sub does nothing unless the shared flag
' g_TipoAggiornamentoDatabase holds "DaCreare". When it does, the Sub writes a CREATE TABLE IF NOT
' EXISTS that holds only the auto-increment key Indice into the shared string g_Comando, then
' appends one ALTER TABLE ... ADD COLUMN IF NOT EXISTS for each field, with the column definition
' produced by CampoDB. The whole batch goes to the server in a single ExecuteNonQuery on
' ConnessioneDBCreazioneDatabase, which must already be open. The Subs can run in any order, but
' not at the same time, because each one overwrites the same g_Comando string.
Imports System.Data.Common


Imports System
Imports System.IO.File
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports MySql.Data.Types


Partial Public Class F_CreazioneAggiornamentoDBMySql
    Inherits System.Windows.Forms.Form

#Region "Creazione Tabelle"

    '********************************************
    '* Tabella Lotti
    '********************************************
    Public Sub TabellaLotti()

        ' From here on, a runtime error such as a closed connection or a statement the server
        ' rejects is not raised to the caller. Execution simply continues with the next line, so
        ' the caller gets no sign that the table was not created.
        On Error Resume Next

        ' A new command object is built on every call and is disposed once the batch has run.
        Dim Comando As New MySqlCommand

        Dim NomeTabella As String = "TabellaLotti"

        ' Only the creation mode builds anything. For any other value of the shared flag, the Sub
        ' returns without touching g_Comando or the database.
        If g_TipoAggiornamentoDatabase = "DaCreare" Then

            ' This first assignment replaces whatever the previous Sub left in g_Comando;
            ' appending here would send that earlier batch again. Indice is MEDIUMINT UNSIGNED, so
            ' auto-increment values run from 1 up to 16,777,215. Because of latin1, characters
            ' outside that set cannot be stored in this table's text columns.
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, " &
                        "PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

            ' Each field gets its own semicolon-terminated ALTER TABLE. Because of IF NOT EXISTS,
            ' running this again on an existing table adds only the columns it lacks and leaves
            ' the rest as they are. CampoDB receives the column name, a type word and a length,
            ' and the length is empty for types that take none.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroLotto", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ScadenzaLotto", "DATE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Attivo", "INTEGER", "") & ";"
            ' No foreign key is declared. The article is identified both by this index and by the
            ' code on the next line, and nothing in the schema keeps the two consistent.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceArticoloAssociato", "LONG", "") & ";" ' Riferito a TabellaIndiciArticoli - Indice
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceArticoloAssociato", "TEXT", "256") & ";" ' Riferito a TabellaArticoli - Codice

            ' For this table the batch holds six statements (one CREATE and five ALTER), and all
            ' of them reach the server in one command text.
            Comando.CommandText = g_Comando
            ' The connection is only assigned here, not opened. If it is not already open,
            ' ExecuteNonQuery fails and Resume Next hides the error.
            Comando.Connection = ConnessioneDBCreazioneDatabase
            Comando.ExecuteNonQuery()

            Comando.Dispose()

        End If

        ' Turns off the resume-next handling before the Sub returns.
        On Error GoTo 0

    End Sub


#Region "Creazione Tabelle CRM"

    '********************************************
    '* Gestione Memo
    '********************************************
    Public Sub TabellaMemo()

        ' Error handling is the same as in TabellaLotti, so a failure leaves TabellaMemo missing
        ' or incomplete without any message.
        On Error Resume Next

        Dim Comando As New MySqlCommand

        Dim NomeTabella As String = "TabellaMemo"

        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            ' The key layout is the same as in the other tables: only Indice exists until the
            ' ALTER statements run.
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, " &
                        "PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"


            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Data", "DATE", "") & ";"
            ' MEMO and DATE columns pass an empty length to CampoDB, while TEXT columns pass 256.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Descrizione", "MEMO", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Eseguita", "INTEGER", "") & ";"
            ' NumeroAllegati is a plain integer column, and nothing in the schema ties it to any
            ' other table.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroAllegati", "INTEGER", "") & ";"

            ' The batch for TabellaMemo holds five statements: one CREATE and four ALTER.
            Comando.CommandText = g_Comando
            Comando.Connection = ConnessioneDBCreazioneDatabase
            Comando.ExecuteNonQuery()
            Comando.Dispose()

        End If

        On Error GoTo 0

    End Sub


#End Region


#Region "Creazione Tabelle Commesse"

    '********************************************
    '* Gestione Commesse Aziendali
    '********************************************
    Public Sub TabellaCommesse()

        On Error Resume Next

        Dim Comando As New MySqlCommand

        Dim NomeTabella As String = "TabellaCommesse"

        ' The creation-mode check works exactly as in the other Subs; no other value of the flag
        ' has a branch here.
        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, " &
                        "PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

            ' Codice has no unique index, so the schema does not reject duplicate codes.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Codice", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Descrizione", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Annotazioni", "MEMO", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Attiva", "INTEGER", "") & ";"

            ' The batch for TabellaCommesse holds five statements: one CREATE and four ALTER.
            Comando.CommandText = g_Comando
            Comando.Connection = ConnessioneDBCreazioneDatabase
            Comando.ExecuteNonQuery()
            Comando.Dispose()

        End If

        On Error GoTo 0

    End Sub

    '********************************************
    '* Gestione RigheDiarioPresenze
    '********************************************
    Public Sub TabellaDiarioPresenze()

        On Error Resume Next

        Dim Comando As New MySqlCommand

        Dim NomeTabella As String = "TabellaDiarioPresenze"

        ' The same guard applies, and this Sub builds by far the largest batch in the file.
        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, " &
                        "PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

            ' Anno is numeric while Mese is stored as text, so ordering by Mese compares strings
            ' rather than numbers.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Anno", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Mese", "TEXT", "256") & ";"
            ' The employee is referenced both by index and by code, with no constraint between
            ' them or to any other table.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceDipendente", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceDipendente", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Tipologia", "TEXT", "256") & ";"

            ' Thirty-one DOUBLE columns follow, named G01 to G31 with two-digit numbers. Code that
            ' builds these names from a number must zero-pad it; for example, 7 gives G07, not G7.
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
            ' Totale is an ordinary column that the schema does not compute from G01 to G31, so
            ' whatever writes a row has to keep it in step.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Totale", "DOUBLE", "") & ";"


            ' Adding this last column brings the batch to 39 statements: one CREATE, five leading
            ' fields, 31 day columns, Totale and this one.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RagioneSocialePerOrdinamento", "TEXT", "256") & ";"

            ' All 39 statements are sent in one ExecuteNonQuery on the shared creation connection.
            Comando.CommandText = g_Comando
            Comando.Connection = ConnessioneDBCreazioneDatabase
            Comando.ExecuteNonQuery()
            Comando.Dispose()

        End If

        On Error GoTo 0

    End Sub

    '********************************************
    '* Gestione Tipologie Diario Presenze
    '********************************************
    Public Sub TabellaTipologieDiarioPresenze()

        On Error Resume Next

        Dim Comando As New MySqlCommand

        Dim NomeTabella As String = "TabellaTipologieDiarioPresenze"

        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, " &
                        "PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

            ' Ordinamento has no unique index, so two rows may share the same value.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Ordinamento", "INTEGER", "") & ";"
            ' This text column shares its name with the Tipologia text column of
            ' TabellaDiarioPresenze, but no constraint links the two.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Tipologia", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Attiva", "INTEGER", "") & ";"

            ' The batch for TabellaTipologieDiarioPresenze holds four statements: one CREATE and
            ' three ALTER.
            Comando.CommandText = g_Comando
            Comando.Connection = ConnessioneDBCreazioneDatabase
            Comando.ExecuteNonQuery()
            Comando.Dispose()

        End If

        On Error GoTo 0

    End Sub

#End Region

#Region "Creazione Tabelle Altri Collegamenti"

    '********************************************
    '* Databasa Automezzi Aziendali
    '********************************************
    Public Sub TabellaAutomezziAziendali()

        On Error Resume Next

        Dim Comando As New MySqlCommand

        Dim NomeTabella As String = "TabellaAutomezziAziendali"

        ' The guard and the CREATE layout are identical to those of the other tables.
        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, " &
                        "PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Attivo", "INTEGER", "") & ";"
            ' Neither Codice nor Targa is declared unique, so the schema allows repeated values.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Codice", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Tipologia", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Descrizione", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Targa", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroTelaio", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataImmatricolazione", "DATE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Note", "MEMO", "") & ";"

            ' Each of these three dates has a matching integer column with the same suffix below.
            ' Adding another deadline therefore means adding both a date column and its Abilita
            ' column.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ScadenzaAssicurazione", "DATE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ScadenzaBollo", "DATE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ScadenzaRevisione", "DATE", "") & ";"

            ' These three Abilita columns pair one-to-one with the Scadenza dates above, through
            ' the shared suffixes Assicurazione, Bollo and Revisione.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("AbilitaScadenzaAssicurazione", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("AbilitaScadenzaBollo", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("AbilitaScadenzaRevisione", "INTEGER", "") & ";"

            ' The batch for TabellaAutomezziAziendali holds fifteen statements: one CREATE plus
            ' fourteen ALTER.
            Comando.CommandText = g_Comando
            Comando.Connection = ConnessioneDBCreazioneDatabase
            Comando.ExecuteNonQuery()
            Comando.Dispose()

        End If

        ' Turns off the resume-next handling before the Sub returns, as at the end of the other
        ' Subs.
        On Error GoTo 0

    End Sub

#End Region

#End Region

End Class
