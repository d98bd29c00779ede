' Each public procedure here makes sure one MySQL table exists with its expected columns, but only
' when the shared mode g_TipoAggiornamentoDatabase equals "DaCreare". It builds one script of
' several statements in the shared g_Comando string. The script starts with a CREATE TABLE IF NOT
' EXISTS that has an auto-increment Indice key, followed by one ALTER TABLE ... ADD COLUMN IF NOT
' EXISTS per column, each column definition coming from CampoDB. The script runs in a single call
' on the shared ConnessioneDBCreazioneDatabase, which must already be open. Because every
' statement is guarded by IF NOT EXISTS, a procedure can run again on an existing database and
' adds only what is missing.
Imports MySql.Data.MySqlClient

Partial Public Class F_CreazioneAggiornamentoDBMySql
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' TabellaVariabili gives each row a NomeVariabile plus five value columns, one for each of the
    ''' types BOOLEAN, INTEGER, LONG, DOUBLE and TEXT. Under On Error Resume Next, any exception,
    ''' such as a closed connection or a statement the server rejects, is swallowed and the Sub
    ''' returns normally, even when nothing was created.
    ''' </summary>
    Public Sub TabellaVariabili()

        'questa tabella conterra un elenco di costanti suddivise in tipologiadicampo

        On Error Resume Next

        ' The command is created before the mode check, but it only gets text and a connection,
        ' and is only executed, inside the "DaCreare" branch.
        Dim MyCommandCreazioneDatabase As MySqlCommand
        MyCommandCreazioneDatabase = New MySqlCommand()

        Dim NomeTabella As String

        ' NomeTabella is concatenated unquoted into every statement, so it must stay a plain
        ' identifier with no spaces or reserved words.
        NomeTabella = "TabellaVariabili"

        ' Any other value of g_TipoAggiornamentoDatabase skips the whole branch, and this Sub then
        ' leaves the database untouched.
        If g_TipoAggiornamentoDatabase = "DaCreare" Then

            'TabellaVariabili
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

            'NomeVariabile
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NomeVariabile", "TEXT", "256") & ";"

            'ValoreBoolean
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ValoreBoolean", "BOOLEAN", "") & ";"

            'ValoreInteger
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ValoreInteger", "INTEGER", "") & ";"

            'ValoreLong
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ValoreLong", "LONG", "") & ";"

            'ValoreDouble
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ValoreDouble", "DOUBLE", "") & ";"

            'ValoreString
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ValoreString", "TEXT", "256") & ";"

            ' g_Comando now holds seven semicolon-separated statements, one CREATE plus six
            ' ALTERs, sent in one round trip. The CREATE comes first so that the ALTERs find the
            ' table.
            MyCommandCreazioneDatabase.CommandText = g_Comando
            ' The connection is shared by all the table procedures and is not opened here. If it
            ' is closed, ExecuteNonQuery throws and execution resumes at Dispose.
            MyCommandCreazioneDatabase.Connection = ConnessioneDBCreazioneDatabase
            ' IF NOT EXISTS on the table and on each column turns a rerun into a no-op for
            ' anything already present. An edited CampoDB definition therefore takes effect only
            ' where that column does not exist yet.
            MyCommandCreazioneDatabase.ExecuteNonQuery()

            ' Only the command is released; the shared connection stays as it was for the next
            ' table procedure.
            MyCommandCreazioneDatabase.Dispose()

        End If

        ' On Error GoTo 0 switches off the resume-next handling before the Sub returns.
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' TabellaNomeSoftware adds two TEXT columns, NomeSoftware and AnnoSoftware, and each passes
    ''' "256" as the third argument to CampoDB.
    ''' </summary>
    Public Sub TabellaNomeSoftware()

        'conterra il nome del software ed il relativo anno

        On Error Resume Next

        Dim MyCommandCreazioneDatabase As MySqlCommand
        MyCommandCreazioneDatabase = New MySqlCommand()

        Dim NomeTabella As String

        NomeTabella = "TabellaNomeSoftware"

        ' The first assignment below uses = rather than &, which discards whatever script an
        ' earlier procedure left in the shared g_Comando, so each procedure sends only its own
        ' statements.
        If g_TipoAggiornamentoDatabase = "DaCreare" Then

            'TabellaNomeSoftware
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

            'NomeSoftware
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NomeSoftware", "TEXT", "256") & ";"

            'AnnoSoftware
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("AnnoSoftware", "TEXT", "256") & ";"

            ' Worked example: the script here is three statements. First comes CREATE TABLE IF NOT
            ' EXISTS TabellaNomeSoftware with the Indice key. Then comes ALTER TABLE
            ' TabellaNomeSoftware ADD COLUMN IF NOT EXISTS followed by the CampoDB text for
            ' NomeSoftware, and then the same for AnnoSoftware.
            MyCommandCreazioneDatabase.CommandText = g_Comando
            MyCommandCreazioneDatabase.Connection = ConnessioneDBCreazioneDatabase
            MyCommandCreazioneDatabase.ExecuteNonQuery()

            MyCommandCreazioneDatabase.Dispose()

        End If

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' TabellaScadenze builds the largest table here, with 38 columns added after Indice. Their
    ''' types, as named to CampoDB, mix LONG, TEXT, DATE, MEMO, DOUBLE and INTEGER.
    ''' </summary>
    Public Sub TabellaScadenze()

        On Error Resume Next

        Dim MyCommandCreazioneDatabase As MySqlCommand
        MyCommandCreazioneDatabase = New MySqlCommand()

        Dim NomeTabella As String

        NomeTabella = "TabellaScadenze"

        ' Indice is MEDIUMINT UNSIGNED, so the auto-increment key can reach at most 16,777,215.
        ' Once that value is used, further inserts into the table fail.
        If g_TipoAggiornamentoDatabase = "DaCreare" Then

            'TabellaScadenze
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

            'IndiceDocumentoAssociato
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceDocumentoAssociato", "LONG", "") & ";"

            'CodiceDocumentoAssociato
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceDocumentoAssociato", "TEXT", "256") & ";"

            'NumeroDocumentoAssociato
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroDocumentoAssociato", "LONG", "") & ";"

            'Data
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Data", "DATE", "") & ";"

            'IndiceAnagrafica
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceAnagrafica", "LONG", "") & ";"

            'Anagrafica
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Anagrafica", "TEXT", "256") & ";"

            'Descrizione
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Descrizione", "MEMO", "") & ";"

            'Riferimento
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Riferimento", "TEXT", "256") & ";"

            'Dare
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Dare", "DOUBLE", "") & ";"

            'Avere
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Avere", "DOUBLE", "") & ";"

            'ResiduoDaPagare
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ResiduoDaPagare", "DOUBLE", "") & ";"

            'TotaleImportoPagato
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TotaleImportoPagato", "DOUBLE", "") & ";"

            'Campo1
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Campo1", "TEXT", "256") & ";"

            'Campo2
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Campo2", "TEXT", "256") & ";"

            'Aperta
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Aperta", "INTEGER", "") & ";"

            'Saldata
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Saldata", "INTEGER", "") & ";"

            'Insoluta
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Insoluta", "INTEGER", "") & ";"

            'Visibile
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Visibile", "INTEGER", "") & ";"

            'Nascosta
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Nascosta", "INTEGER", "") & ";"

            'CodiceBanca
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceBanca", "TEXT", "256") & ";"

            'Banca
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Banca", "TEXT", "256") & ";"

            'CodicePagamento
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodicePagamento", "TEXT", "256") & ";"

            'Pagamento
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Pagamento", "TEXT", "256") & ";"

            'RiferimentoDocumentoInterno
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RiferimentoDocumentoInterno", "TEXT", "256") & ";"

            'RiferimentoDocumentoFornitore
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RiferimentoDocumentoFornitore", "TEXT", "256") & ";"

            'CodiceAgente
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceAgente", "TEXT", "256") & ";"

            'Agente
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Agente", "TEXT", "256") & ";"

            'NoteInterneScadenza
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NoteInterneScadenza", "TEXT", "256") & ";"

            'EsigibilitaIva
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("EsigibilitaIva", "TEXT", "256") & ";"

            'Descrizione255
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Descrizione255", "TEXT", "256") & ";"

            'RegistroIva
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RegistroIva", "TEXT", "256") & ";"

            'MetodoDiPagamento
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("MetodoDiPagamento", "TEXT", "256") & ";"

            'NON LI PUOI MODIFICARE COSI' E' UNA VECCHIA STRUTTURA ERRATA E VA LASCIATA COSI'
            'IndiceCommessa
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceCommessa", "LONG", "") & ";" 'NON LI PUOI MODIFICARE COSI' E' UNA VECCHIA STRUTTURA ERRATA E VA LASCIATA COSI'

            'NON LI PUOI MODIFICARE COSI' E' UNA VECCHIA STRUTTURA ERRATA E VA LASCIATA COSI'
            'CodiceCommessa
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceCommessa", "TEXT", "256") & ";" 'NON LI PUOI MODIFICARE COSI' E' UNA VECCHIA STRUTTURA ERRATA E VA LASCIATA COSI'

            'RiBaPagamentoManuale
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RiBaPagamentoManuale", "INTEGER", "") & ";"

            'BonificoPagamentoManuale
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("BonificoPagamentoManuale", "INTEGER", "") & ";"

            'BancaFornitore
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("BancaFornitore", "TEXT", "256") & ";"

            'IBANFornitore
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IBANFornitore", "TEXT", "256") & ";"

            ' With 38 columns, g_Comando holds 39 statements, run in order by one ExecuteNonQuery.
            MyCommandCreazioneDatabase.CommandText = g_Comando
            MyCommandCreazioneDatabase.Connection = ConnessioneDBCreazioneDatabase
            ' If one statement fails, the statements before it have already changed the schema,
            ' and the swallowed exception leaves a partial table with no sign to the caller.
            ' Running the procedure again adds whatever columns are still missing.
            MyCommandCreazioneDatabase.ExecuteNonQuery()
            MyCommandCreazioneDatabase.Dispose()

        End If
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' TabellaOrdinamentoGriglia stores, in each row, a form name, a grid name, a column number, a
    ''' database column name and an ordering integer. The schema sets no unique index on Form,
    ''' Griglia or Colonna, so duplicate rows for the same grid column are not rejected by the table
    ''' itself.
    ''' </summary>
    Public Sub TabellaOrdinamentoGriglia()

        'conterra le colonne visibili e nascoste delle griglie

        On Error Resume Next

        Dim MyCommandCreazioneDatabase As MySqlCommand
        MyCommandCreazioneDatabase = New MySqlCommand()

        Dim NomeTabella As String

        NomeTabella = "TabellaOrdinamentoGriglia"

        ' As in the other procedures, "DaCreare" is the only mode value acted on here.
        If g_TipoAggiornamentoDatabase = "DaCreare" Then

            'TabellaOrdinamentoGriglia
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

            'Form 'la form imposta anche il codice univoco
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Form", "TEXT", "256") & ";"

            'Griglia
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Griglia", "TEXT", "256") & ";"

            'Colonna
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Colonna", "INTEGER", "") & ";"

            'NomeColonnaDB
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NomeColonnaDB", "TEXT", "256") & ";"

            'Ordinamento
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Ordinamento", "INTEGER", "") & ";"

            ' The script is six statements: the CREATE, then five ALTERs for Form, Griglia,
            ' Colonna, NomeColonnaDB and Ordinamento.
            MyCommandCreazioneDatabase.CommandText = g_Comando
            MyCommandCreazioneDatabase.Connection = ConnessioneDBCreazioneDatabase
            ' Colonna and Ordinamento are INTEGER while the names are TEXT, so any lookup by form
            ' and grid matches on text and sorts on the integers.
            MyCommandCreazioneDatabase.ExecuteNonQuery()
            MyCommandCreazioneDatabase.Dispose()

        End If

        ' Every procedure here ends by resetting its handler, and each one sets its own On Error
        ' Resume Next when it starts.
        On Error GoTo 0
    End Sub

End Class
