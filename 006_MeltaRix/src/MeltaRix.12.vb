' Brings the MySQL table TabellaAnagrafiche up to the column layout the rest of the form relies
' on, creating the table when it is absent and adding each column that is missing.
' TabellaAnagrafiche builds one semicolon-separated batch in the shared field g_Comando: a CREATE
' TABLE IF NOT EXISTS, followed by one ALTER TABLE per column. It then sends the whole batch
' through a single ExecuteNonQuery on the shared connection ConnessioneDBMySql_Dati. Each column
' definition comes from CampoDB, and the default clause is appended here. The connection must
' already be open when the method is called, and every runtime error is suppressed, so the caller
' gets no sign of failure.
Imports System.Math
Imports MySql.Data
Imports MySql.Data.MySqlClient
Partial Public Class MeltaRix
    Inherits System.Windows.Forms.Form

#Region "Metodi per creazione delle tabelle"


    ''' <summary>
    ''' Is safe to call on every start-up. Because of the IF NOT EXISTS clauses, a second run leaves
    ''' the existing table and columns untouched and adds only the columns that are still missing.
    ''' Editing the type or default of a column already listed here therefore does not change that
    ''' column in an existing database. Only a newly added line reaches databases that already have
    ''' the table.
    ''' </summary>
    Sub TabellaAnagrafiche()
        ' With Resume Next, any failing line is skipped and the next one runs. If ExecuteNonQuery
        ' throws, for example on a closed connection or a rejected statement, Dispose still runs
        ' and the caller never sees the error.
        On Error Resume Next
        Dim nometabella As String

        ' The command is created fresh on each call and released at the end of the method. Only
        ' the connection it uses is shared.
        Dim Comando As MySqlCommand = New MySqlCommand()

        ' Every statement below is built from this variable. Renaming the table here renames it in
        ' all of them at once.
        nometabella = "TabellaAnagrafiche"

        ' This is a plain assignment, not a concatenation, so whatever g_Comando held from an
        ' earlier command is discarded. The CREATE must come first in the batch because every
        ' ALTER after it targets this table. The table starts with only the key Indice, an
        ' unsigned MEDIUMINT, so the auto-increment values can go up to 16,777,215 (2^24 - 1). The
        ' character set and collation are fixed here when the table is first created.
        g_Comando = "CREATE TABLE IF NOT EXISTS " & nometabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

        ' Each ALTER places CampoDB's text for the given name, type and size where the column
        ' definition belongs, then appends its own default clause. An empty third argument is
        ' passed for the INTEGER, DATE, DOUBLE and MEMO types, while TEXT columns get "256". The
        ' flag columns such as Attiva, Cliente, Fornitore and Vettore default to 0.
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Attiva", "INTEGER", "") & " DEFAULT 0;"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Cliente", "INTEGER", "") & " DEFAULT 0;"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Fornitore", "INTEGER", "") & " DEFAULT 0;"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Vettore", "INTEGER", "") & " DEFAULT 0;"
        ' Codice is the only column declared UNIQUE, so inserting a second record with the same
        ' Codice is rejected by the server. It has no DEFAULT clause, unlike the other TEXT
        ' columns.
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Codice", "TEXT", "256") & " UNIQUE;"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RagioneSociale", "TEXT", "256") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Cognome", "TEXT", "256") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Nome", "TEXT", "256") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Indirizzo", "TEXT", "256") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Cap", "TEXT", "256") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Comune", "TEXT", "256") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Provincia", "TEXT", "256") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Stato", "TEXT", "256") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PartitaIva", "TEXT", "256") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceFiscale", "TEXT", "256") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroIscrizioneAlbo", "TEXT", "256") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroRea", "TEXT", "256") & " DEFAULT '';"

        ' DataNascita has no DEFAULT clause, so a row inserted without it gets whatever CampoDB's
        ' definition and the server allow for an omitted DATE.
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataNascita", "DATE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("LuogoNascita", "TEXT", "256") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("StatoNascita", "TEXT", "256") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RiferimentoPersona", "TEXT", "256") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TelefonoCasa", "TEXT", "256") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TelefonoUfficio", "TEXT", "256") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CellularePrivato", "TEXT", "256") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CellulareUfficio", "TEXT", "256") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Fax", "TEXT", "256") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Email1", "TEXT", "256") & " DEFAULT '';"
        ' Each Email and SitoWeb text column is paired with an INTEGER Predefinito flag that
        ' defaults to 0.
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PredefinitoEmail1", "INTEGER", "") & " DEFAULT 0;"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Email2", "TEXT", "256") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PredefinitoEmail2", "INTEGER", "") & " DEFAULT 0;"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("SitoWeb1", "TEXT", "256") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PredefinitoSitoWeb1", "INTEGER", "") & " DEFAULT 0;"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("SitoWeb2", "TEXT", "256") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PredefinitoSitoWeb2", "INTEGER", "") & " DEFAULT 0;"
        ' Note uses the MEMO type name passed to CampoDB, with an empty-string default.
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Note", "MEMO", "") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Maschio", "INTEGER", "") & " DEFAULT 0;"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Femmina", "INTEGER", "") & " DEFAULT 0;"
        ' ImmagineAnagrafica is an INTEGER with no default, unlike the other INTEGER columns.
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ImmagineAnagrafica", "INTEGER", "") & ";"

        ' Campo1 through Campo9 are nine generic TEXT(256) columns, all defaulting to the empty
        ' string.
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Campo1", "TEXT", "256") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Campo2", "TEXT", "256") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Campo3", "TEXT", "256") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Campo4", "TEXT", "256") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Campo5", "TEXT", "256") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Campo6", "TEXT", "256") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Campo7", "TEXT", "256") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Campo8", "TEXT", "256") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Campo9", "TEXT", "256") & " DEFAULT '';"

        ' These are the bank and payment columns. The code, agent and listino columns that follow
        ' are also TEXT with empty defaults.
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Banca", "TEXT", "256") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Agenzia", "TEXT", "256") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Iban", "TEXT", "256") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Bic", "TEXT", "256") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NoteBanca", "TEXT", "256") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceBancaAssociata", "TEXT", "256") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodicePagamento", "TEXT", "256") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Pagamento", "TEXT", "256") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Listino", "TEXT", "256") & " DEFAULT '';"
        ' Sconto1 and Sconto2 are DOUBLE with no DEFAULT clause, and the same holds for every
        ' other DOUBLE column in this batch.
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Sconto1", "DOUBLE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Sconto2", "DOUBLE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceIva", "TEXT", "256") & " DEFAULT '';"

        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceAgente", "TEXT", "256") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Agente", "TEXT", "256") & " DEFAULT '';"
        ' OrdinamentoNumerico is a DOUBLE column.
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("OrdinamentoNumerico", "DOUBLE", "") & ";"

        ' ImportoFido and NoteFido are followed by two INTEGER flag columns, BloccaSuperamentoFido
        ' and BloccaSuperamentoFidoSoloSeAmministratore, each defaulting to 0.
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ImportoFido", "DOUBLE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NoteFido", "TEXT", "256") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("BloccaSuperamentoFido", "INTEGER", "") & " DEFAULT 0;"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("BloccaSuperamentoFidoSoloSeAmministratore", "INTEGER", "") & " DEFAULT 0;"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("InviataEmailContribuisci", "TEXT", "256") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Dipendente", "INTEGER", "") & " DEFAULT 0;"

        '***************************************************************************
        '                     Pubblica Amministrazione
        '***************************************************************************
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PubblicaAmministrazione", "INTEGER", "") & " DEFAULT 0;"
        ' AziendaPrivata, CodiceUfficio and PEC join PubblicaAmministrazione in the block marked
        ' by the banner above.
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("AziendaPrivata", "INTEGER", "") & " DEFAULT 0;"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceUfficio", "TEXT", "256") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PEC", "TEXT", "256") & " DEFAULT '';"

        ' These four columns mirror the main address fields with a StabileOrganizzazione suffix.
        ' They use Nazione where the main block uses Stato, and they have no Provincia
        ' counterpart.
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndirizzoStabileOrganizzazione", "TEXT", "256") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CapStabileOrganizzazione", "TEXT", "256") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ComuneStabileOrganizzazione", "TEXT", "256") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NazioneStabileOrganizzazione", "TEXT", "256") & " DEFAULT '';"

        ' ImportoSpese is a DOUBLE with no default, while the other columns in this run are TEXT
        ' or INTEGER flags defaulting to '' or 0.
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DescrizioneSpese", "TEXT", "256") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IvaSpese", "TEXT", "256") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ImportoSpese", "DOUBLE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Altro", "TEXT", "256") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DicituraIva", "TEXT", "256") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("UtentePrivato", "INTEGER", "") & " DEFAULT 0;"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("AvvisaSuperamentoFidoInTuttiIDocumenti", "INTEGER", "") & " DEFAULT 0;"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("SplitPayment", "INTEGER", "") & " DEFAULT 0;"
        ' RitenutaAcconto and PercentualeCalcoloRitenuta are both DOUBLE with no default.
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RitenutaAcconto", "DOUBLE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PercentualeCalcoloRitenuta", "DOUBLE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ApplicaRitenutaATutteLeRighe", "INTEGER", "") & " DEFAULT 0;"
        ' ScontoTEXT is a TEXT column, separate from the DOUBLE columns Sconto1 and Sconto2.
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ScontoTEXT", "TEXT", "256") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CreazioneMultiplaDocumenti", "INTEGER", "") & " DEFAULT 0;"

        ' The nine Destinazione columns all use the MEMO type name, unlike the TEXT(256) type of
        ' the matching main address columns.
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceDestinazione", "MEMO", "") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RagioneSocialeDestinazione", "MEMO", "") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndirizzoDestinazione", "MEMO", "") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CapDestinazione", "MEMO", "") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ComuneDestinazione", "MEMO", "") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ProvinciaDestinazione", "MEMO", "") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("StatoDestinazione", "MEMO", "") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TelefonoDestinazione", "MEMO", "") & " DEFAULT '';"
        g_Comando = g_Comando & "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ZonaDestinazione", "MEMO", "") & " DEFAULT '';"

        ' The whole batch, one CREATE plus one ALTER per column, goes into a single command text.
        ' The MySqlCommand must accept several semicolon-separated statements in one call. If one
        ' statement in the batch is rejected, the resulting error is swallowed by Resume Next, so
        ' columns listed after it may silently stay missing.
        Comando.CommandText = g_Comando

        ' The command uses the form's shared data connection, which this method neither opens nor
        ' closes.
        Comando.Connection = ConnessioneDBMySql_Dati
        ' The batch returns no rows, so ExecuteNonQuery is used and its affected-row count is
        ' ignored.
        Comando.ExecuteNonQuery()
        Comando.Dispose()

        ' Error handling goes back to normal here, so that errors raised after this point are no
        ' longer skipped silently.
        On Error GoTo 0

    End Sub
#End Region



End Class
