' Creates the MySQL table that holds the registry records when the database is flagged as to be
' created, as one multi-statement batch sent over an already-opened connection. The method reads
' the update mode and the creation connection from outside itself, builds the whole script in
' g_Comando, and runs it once. The table is first created with only its key column, and each
' further column is added by its own ALTER statement. Every runtime error is skipped rather than
' raised, so callers get no signal of success or failure.
Partial Public Class F_CreazioneAggiornamentoDBMySql
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Does nothing unless the update mode is exactly "DaCreare". Any other value, including an
    ''' empty one, leaves the database untouched. The comparison is an ordinary VB string equality,
    ''' so a differently cased value such as "dacreare" also falls through.
    ''' </summary>
    Public Sub TabellaAnagrafiche()
        ' --------------------------------------------------------------------------------------------------------------------------------------
        ' gestire la tabella con la colonna indice, da assegnare come chiave primaria per eventuale replica dati
        ' --------------------------------------------------------------------------------------------------------------------------------------
        On Error Resume Next
        ' The command starts with no text and no connection. Both are assigned further down, just
        ' before execution, and only inside the creation branch.
        Dim MyCommand As New MySql.Data.MySqlClient.MySqlCommand()
        ' The table name is concatenated into all 99 statements of the script. Changing it here
        ' retargets the CREATE and every ALTER together.
        Dim nomeTabella As String = "TabellaAnagrafiche"

        ' Only the creation mode builds and runs the script. In any other mode the method just
        ' enables and then disables error trapping.
        If g_TipoAggiornamentoDatabase = "DaCreare" Then

            ' Assigning rather than appending resets g_Comando, so no text left over from an
            ' earlier build reaches this batch. IF NOT EXISTS leaves an existing table as it is,
            ' and the ALTER statements that follow then add only the columns it lacks. Indice is
            ' MEDIUMINT UNSIGNED, so auto-increment values can reach at most 16,777,215. The
            ' latin1 charset limits text columns to characters that latin1 can encode.
            g_Comando = "CREATE TABLE IF NOT EXISTS " + nomeTabella + " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
            ' Each ALTER carries IF NOT EXISTS, so running the script against a table that already
            ' has some of these columns skips those and adds the rest. The column text comes from
            ' CampoDB; the default clause is appended after it here.
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Attiva", "INTEGER", "") + " DEFAULT 0;"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Cliente", "INTEGER", "") + " DEFAULT 0;"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Fornitore", "INTEGER", "") + " DEFAULT 0;"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Vettore", "INTEGER", "") + " DEFAULT 0;"
            ' UNIQUE forbids two rows with the same Codice, so an insert that repeats a code is
            ' rejected by the server. Codice gets no DEFAULT clause. If the column already exists,
            ' IF NOT EXISTS skips the whole clause, including the UNIQUE constraint.
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Codice", "TEXT", "256") + " UNIQUE;"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("RagioneSociale", "TEXT", "256") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Cognome", "TEXT", "256") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Nome", "TEXT", "256") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Indirizzo", "TEXT", "256") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Cap", "TEXT", "256") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Comune", "TEXT", "256") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Provincia", "TEXT", "256") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Stato", "TEXT", "256") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("PartitaIva", "TEXT", "256") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("CodiceFiscale", "TEXT", "256") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("NumeroIscrizioneAlbo", "TEXT", "256") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("NumeroRea", "TEXT", "256") + " DEFAULT '';"
            ' No DEFAULT is appended for this date column, so any default value comes only from
            ' the text CampoDB returns.
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("DataNascita", "DATE", "") + ";"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("LuogoNascita", "TEXT", "256") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("StatoNascita", "TEXT", "256") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("RiferimentoPersona", "TEXT", "256") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("TelefonoCasa", "TEXT", "256") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("TelefonoUfficio", "TEXT", "256") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("CellularePrivato", "TEXT", "256") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("CellulareUfficio", "TEXT", "256") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Fax", "TEXT", "256") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Email1", "TEXT", "256") + " DEFAULT '';"
            ' The contact columns come in pairs: each email or web site field is followed by an
            ' INTEGER column with default 0 that sits beside it.
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("PredefinitoEmail1", "INTEGER", "") + " DEFAULT 0;"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Email2", "TEXT", "256") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("PredefinitoEmail2", "INTEGER", "") + " DEFAULT 0;"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("SitoWeb1", "TEXT", "256") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("PredefinitoSitoWeb1", "INTEGER", "") + " DEFAULT 0;"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("SitoWeb2", "TEXT", "256") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("PredefinitoSitoWeb2", "INTEGER", "") + " DEFAULT 0;"
            ' MEMO is passed to CampoDB as the type name for this column, and the same DEFAULT ''
            ' suffix is appended as for the TEXT columns.
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Note", "MEMO", "") + " DEFAULT '';"
            ' Maschio and Femmina are two separate INTEGER columns, each defaulting to 0. A new
            ' row without values therefore has 0 in both.
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Maschio", "INTEGER", "") + " DEFAULT 0;"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Femmina", "INTEGER", "") + " DEFAULT 0;"
            ' Unlike the other INTEGER columns, this one gets no DEFAULT clause here.
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("ImmagineAnagrafica", "INTEGER", "") + ";"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Campo1", "TEXT", "256") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Campo2", "TEXT", "256") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Campo3", "TEXT", "256") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Campo4", "TEXT", "256") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Campo5", "TEXT", "256") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Campo6", "TEXT", "256") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Campo7", "TEXT", "256") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Campo8", "TEXT", "256") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Campo9", "TEXT", "256") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Banca", "TEXT", "256") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Agenzia", "TEXT", "256") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Iban", "TEXT", "256") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Bic", "TEXT", "256") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("NoteBanca", "TEXT", "256") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("CodiceBancaAssociata", "TEXT", "256") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("CodicePagamento", "TEXT", "256") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Pagamento", "TEXT", "256") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Listino", "TEXT", "256") + " DEFAULT '';"
            ' The DOUBLE columns (the two discounts, OrdinamentoNumerico, ImportoFido,
            ' ImportoSpese and the two withholding values) have no DEFAULT appended, so their
            ' default depends only on the CampoDB text.
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Sconto1", "DOUBLE", "") + ";"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Sconto2", "DOUBLE", "") + ";"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("CodiceIva", "TEXT", "256") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("CodiceAgente", "TEXT", "256") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Agente", "TEXT", "256") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("OrdinamentoNumerico", "DOUBLE", "") + ";"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("ImportoFido", "DOUBLE", "") + ";"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("NoteFido", "TEXT", "256") + " DEFAULT '';"
            ' The credit-limit settings are stored as INTEGER columns defaulting to 0, next to the
            ' DOUBLE amount and the TEXT note above.
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("BloccaSuperamentoFido", "INTEGER", "") + " DEFAULT 0;"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("BloccaSuperamentoFidoSoloSeAmministratore", "INTEGER", "") + " DEFAULT 0;"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("InviataEmailContribuisci", "TEXT", "256") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Dipendente", "INTEGER", "") + " DEFAULT 0;"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("PubblicaAmministrazione", "INTEGER", "") + " DEFAULT 0;"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("AziendaPrivata", "INTEGER", "") + " DEFAULT 0;"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("CodiceUfficio", "TEXT", "256") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("PEC", "TEXT", "256") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("IndirizzoStabileOrganizzazione", "TEXT", "256") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("CapStabileOrganizzazione", "TEXT", "256") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("ComuneStabileOrganizzazione", "TEXT", "256") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("NazioneStabileOrganizzazione", "TEXT", "256") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("DescrizioneSpese", "TEXT", "256") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("IvaSpese", "TEXT", "256") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("ImportoSpese", "DOUBLE", "") + ";"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Altro", "TEXT", "256") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("DicituraIva", "TEXT", "256") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("UtentePrivato", "INTEGER", "") + " DEFAULT 0;"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("AvvisaSuperamentoFidoInTuttiIDocumenti", "INTEGER", "") + " DEFAULT 0;"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("SplitPayment", "INTEGER", "") + " DEFAULT 0;"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("RitenutaAcconto", "DOUBLE", "") + ";"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("PercentualeCalcoloRitenuta", "DOUBLE", "") + ";"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("ApplicaRitenutaATutteLeRighe", "INTEGER", "") + " DEFAULT 0;"
            ' ScontoTEXT is a TEXT column, separate from the two DOUBLE discount columns Sconto1
            ' and Sconto2.
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("ScontoTEXT", "TEXT", "256") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("CreazioneMultiplaDocumenti", "INTEGER", "") + " DEFAULT 0;"
            ' The destination block, from CodiceDestinazione to ZonaDestinazione, uses MEMO
            ' columns with DEFAULT '' rather than TEXT with a length of 256.
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("CodiceDestinazione", "MEMO", "") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("RagioneSocialeDestinazione", "MEMO", "") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("IndirizzoDestinazione", "MEMO", "") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("CapDestinazione", "MEMO", "") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("ComuneDestinazione", "MEMO", "") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("ProvinciaDestinazione", "MEMO", "") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("StatoDestinazione", "MEMO", "") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("TelefonoDestinazione", "MEMO", "") + " DEFAULT '';"
            g_Comando = g_Comando + "ALTER TABLE " + nomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("ZonaDestinazione", "MEMO", "") + " DEFAULT '';"

            ' The script is a single string of 99 semicolon-separated statements: one CREATE and
            ' 98 ALTERs. It goes to the server in one command and one round trip.
            MyCommand.CommandText = g_Comando

            ' The code never opens this connection, so it must already be open. If it is not,
            ' ExecuteNonQuery raises an error, which is skipped, and no statement runs.
            MyCommand.Connection = ConnessioneDBCreazioneDatabase
            ' The returned row count is discarded. If one statement in the batch fails, the server
            ' does not run the statements after it, so the columns later in the list stay missing
            ' while the error is skipped. Running the method again after correcting the cause adds
            ' them, because IF NOT EXISTS skips whatever already exists.
            MyCommand.ExecuteNonQuery()
            ' Thanks to the resume-next handler, this line is reached even when execution failed,
            ' so the command is released in both outcomes.
            MyCommand.Dispose()

        End If

        ' Switches the procedure back to default error handling before it ends.
        On Error GoTo 0

    End Sub

End Class
