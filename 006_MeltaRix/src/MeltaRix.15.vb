' Makes sure the MySQL table TabellaDocumenti exists and has the columns listed here. It builds
' one long batch of SQL in the shared string g_Comando and runs it once on
' ConnessioneDBMySql_Dati. The batch opens with CREATE TABLE IF NOT EXISTS for a table that holds
' only the auto-increment key Indice. It then adds one ALTER TABLE ... ADD COLUMN IF NOT EXISTS
' statement per column, and CampoDB builds each column definition from a name, a type label and a
' size. Both kinds of statement are conditional, so the same method works on a new or an existing
' database and only adds what is missing.
Imports MySql.Data.MySqlClient

Partial Public Class MeltaRix
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments and returns nothing; its effect is the state of the database. The method
    ''' never opens ConnessioneDBMySql_Dati, so that connection must already be open when this is
    ''' called, because ExecuteNonQuery on a closed connection throws. The only thing it reads from
    ''' outside is that connection, and the only thing it writes outside itself is the shared
    ''' g_Comando string.
    ''' </summary>
    Public Sub TabellaDocumenti()
        ' From here on, any runtime error goes on to the next line instead of reaching the caller.
        ' That covers a closed or Nothing connection and a statement the server rejects, so the
        ' caller gets no sign that the table was not created or extended.
        On Error Resume Next
        ' The command is created here but only gets its text and connection once the whole batch
        ' is built. Because of Resume Next it is still disposed at the end, even when execution
        ' failed.
        Dim CmdSQL As New MySql.Data.MySqlClient.MySqlCommand
        Dim NomeTabella As String
        ' The name is joined unquoted into every statement, so it must stay a plain identifier,
        ' and changing it here retargets the CREATE and every ALTER at once. The CREATE that
        ' follows sets g_Comando with = rather than &=, which throws away whatever the shared
        ' string held before. It must stay first, because an ALTER on a missing table would fail
        ' and stop the rest of the batch.
        NomeTabella = "TabellaDocumenti"
        'SE ESISTE NON FA NULLA
        g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (" _
        & "Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, " _
        & "PRIMARY KEY (Indice)) " _
        & "ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

        '****************************************
        'AGGIUNGO ED AGGIORNO I CAMPI
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceDocumento", "TEXT", "256") & ";"
        ' Each line appends one complete statement ending in a semicolon, so the batch goes to the
        ' server in a single round trip. This line, for example, appends "ALTER TABLE
        ' TabellaDocumenti ADD COLUMN IF NOT EXISTS", then CampoDB's text for TipoDocumento, TEXT,
        ' 256, then ";". IF NOT EXISTS leaves an existing column untouched. Editing a column's
        ' type or size here therefore changes only databases where that column does not exist yet.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TipoDocumento", "TEXT", "256") & ";"
        ' Only TEXT columns get a size here. Every TEXT call in this method passes "256", and
        ' every LONG, DATE, INTEGER, DOUBLE and MEMO call passes an empty string as the third
        ' argument to CampoDB.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroDocumento", "LONG", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("SerieDocumento", "TEXT", "256") & ";"
        ' ADD COLUMN without a position puts each new column at the end of the table. The physical
        ' column order of a table therefore depends on which statements were new each time it was
        ' upgraded, and reading code should address columns by name rather than by position.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataDocumento", "DATE", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Riferimento", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataRiferimento", "DATE", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroRiferimento", "TEXT", "256") & ";"
        ' IndiceAnagrafica is a numeric LONG column. The TEXT columns after it give this table its
        ' own columns for the linked party's code, name, address, tax identifiers and country.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceAnagrafica", "LONG", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceAnagrafica", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RagioneSociale", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Indirizzo", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Cap", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Comune", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Provincia", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PartitaIva", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceFiscale", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Stato", "TEXT", "256") & ";"

        ' Bank details as five TEXT columns: code, name, branch, IBAN and BIC. A second set of
        ' bank details with the BancaCliente suffix is added further down.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceBanca", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Banca", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Agenzia", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Iban", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Bic", "TEXT", "256") & ";"

        ' Payment is stored as a code column plus a text column. The four INTEGER columns after it
        ' are added with the INTEGER label like every other flag-like column in this list.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodicePagamento", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Pagamento", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ScadenzeAutomatiche", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ScadenzeManuali", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("BancaPropria", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("BancaCliente", "INTEGER", "") & ";"

        ' NoteDocumento uses the MEMO label instead of TEXT with size 256, as do NoteDestinazione
        ' and AnnotazioniOFT. Which MySQL type these get depends on what CampoDB returns for MEMO.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NoteDocumento", "MEMO", "") & ";"

        ' Transport columns start here. OraInizioTrasporto is TEXT rather than a date or time
        ' type, so the database does not check that it holds a valid time, while
        ' DataInizioTrasporto is a DATE.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TrasportoAMezzoDi", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataInizioTrasporto", "DATE", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("OraInizioTrasporto", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Causale", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Aspetto", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Tipologia", "TEXT", "256") & ";"
        ' Colli and Peso are DOUBLE, so counts and weights can hold fractions. The weight's unit
        ' is stored separately in the TEXT column UMPeso further down.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Colli", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Peso", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataCompilazione", "DATE", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("LuogoCarico", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("LuogoScarico", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Compilatore", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("LuogoCompilazione", "TEXT", "256") & ";"
        ' Loader and vehicle columns are all TEXT: loader name and data, then vehicle code,
        ' description, model, plate and owner.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RagioneSocialeCaricatore", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DatiCaricatore", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceAutomezzo", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DescrizioneAutomezzo", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Modello", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Targa", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Proprietario", "TEXT", "256") & ";"
        ' The destination address repeats the main address set with a Destinazione suffix and adds
        ' a phone and a MEMO note. Its code column, CodiceDestinazione, comes much later in the
        ' list, so in upgraded tables it sits after many unrelated columns.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RagioneSocialeDestinazione", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndirizzoDestinazione", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CapDestinazione", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ComuneDestinazione", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ProvinciaDestinazione", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("StatoDestinazione", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TelefonoDestinazione", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NoteDestinazione", "MEMO", "") & ";"
        ' The carrier uses the same pattern as the main party: a numeric LONG IndiceVettore, then
        ' TEXT code, name, address and VAT number columns with the Vettore suffix, plus
        ' NumeroIscrizioneAlboVettore.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceVettore", "LONG", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceVettore", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RagioneSocialeVettore", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndirizzoVettore", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CapVettore", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ComuneVettore", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ProvinciaVettore", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PartitaIvaVettore", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroIscrizioneAlboVettore", "TEXT", "256") & ";"
        ' The same pattern again for the Committente party: a LONG index, then TEXT code, name,
        ' address, VAT number and CodiceFiscaleCommittente.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceCommittente", "LONG", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceCommittente", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RagioneSocialeCommittente", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndirizzoCommittente", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CapCommittente", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ComuneCommittente", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ProvinciaCommittente", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PartitaIvaCommittente", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceFiscaleCommittente", "TEXT", "256") & ";"

        ' Additional charges come as groups of columns: a TEXT description and a DOUBLE amount.
        ' For Spese and Bollo there is also a TEXT VAT column (IvaSpese, IvaBollo), while the
        ' Acconto pair has no VAT column in this list.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DescrizioneSpese", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ImportoSpese", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IvaSpese", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DescrizioneAcconto", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ImportoAcconto", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DescrizioneBollo", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ImportoBollo", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IvaBollo", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DescrizioneSottraiAggiungi", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ImportoSottraiAggiungi", "DOUBLE", "") & ";"
        ' Withholding columns: AbilitaRitenuta is INTEGER, while its percentage and total are
        ' DOUBLE. TotaleImponibileRitenuta, PercentualeCalcoloRitenuta, RitenutaSuSpese and
        ' RitenutaPagata are added further down, not next to these.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("AbilitaRitenuta", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PercentualeRitenuta", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TotaleRitenuta", "DOUBLE", "") & ";"
        ' The document totals are DOUBLE, a binary floating-point type. Any rounding to cents is
        ' therefore up to the code that writes and reads them, not the table.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TotaleIva", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TotaleImponibile", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TotaleDocumento", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NettoDaPagare", "DOUBLE", "") & ";"
        ' RitenutaSpese here and RitenutaSuSpese added later are two separate INTEGER columns.
        ' Both exist in the table, so queries must pick the exact name.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RitenutaSpese", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Fatturato", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NascondiScadenzeInStampa", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TotaleImponibileRitenuta", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("UMPeso", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Porto", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("AggiungiImportoVarie", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("SottraiImportoVarie", "INTEGER", "") & ";"
        ' The client's bank gets its own TEXT columns with the BancaCliente suffix, separate from
        ' the Banca, Agenzia, Iban and Bic columns above. The INTEGER column BancaCliente, added
        ' earlier, is a different column from these.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DescrizioneBancaCliente", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("AgenziaBancaCliente", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IbanBancaCliente", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("BicBancaCliente", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceAgente", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Agente", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PercentualeProvvigioneAgente", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodicePagamentoAcconto", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PagamentoAcconto", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ModelloX", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("OggettoOFT", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("AnnotazioniOFT", "MEMO", "") & ";"
        ' The Assoluto totals and TotaleDaVisualizzareInCercaDocumenti are separate DOUBLE columns
        ' beside the plain totals. The ConSegno columns added later give signed counterparts, so
        ' several total columns describe the same document.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TotaleImponibileAssoluto", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TotaleIvaAssoluto", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TotaleDocumentoAssoluto", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TotaleDaVisualizzareInCercaDocumenti", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IvaInclusa", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroBollo", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ProgressivoInvioFatturaPA", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("FatturaPA", "INTEGER", "") & ";"
        'GESTIONE SPESE INCASSO AGGIUNTE CON FT 1228 DEL 31/08/2010
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DescrizioneSpeseIncasso", "TEXT", "256") & ";"
        ' The collection charge has a description, a DOUBLE amount and a VAT column. Here the VAT
        ' column is named CodiceIvaSpeseIncasso rather than following the IvaSpese and IvaBollo
        ' naming.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ImportoSpeseIncasso", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceIvaSpeseIncasso", "TEXT", "256") & ";"
        'GESTIONE RITENUTA AGGIUNTA CON CR 301 3/3/2010
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PercentualeCalcoloRitenuta", "DOUBLE", "") & ";"
        'GESTIONE ESIGIBILITà IVA AGGIUNTO CON FT 1266
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("EsigibilitaIva", "TEXT", "256") & ";"
        ' CodiceMagazzino is TEXT, and this method adds no numeric index column for it.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceMagazzino", "TEXT", "256") & ";"
        'GESTIONE DELLO SPLIT PAYMENT
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("SplitPayment", "INTEGER", "") & ";"
        'GESTIONE DELLA LIQUIDAZIONE IVA
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataLiquidazioneIva", "DATE", "") & ";"
        'GESTIONE PAGAMENTO MANUALE SINGOLO DA RIEPILOGO DOCUMENTO
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RiBaPagamentoManuale", "INTEGER", "") & ";"
        ' TipoSottraiAggiungi is TEXT. It sits apart from the earlier DOUBLE column
        ' ImportoSottraiAggiungi and the INTEGER columns AggiungiImportoVarie and
        ' SottraiImportoVarie.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TipoSottraiAggiungi", "TEXT", "256") & ";"
        ' The order reference follows the index-plus-code pattern: a LONG IndiceCommessa and a
        ' TEXT CodiceCommessa.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceCommessa", "LONG", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceCommessa", "TEXT", "256") & ";"
        'GESTIONE PER CONTROLLO SEGNO NELLE ANALISI
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("SegnoPerAnalisi", "LONG", "") & ";"
        ' SegnoPerAnalisi, on the previous line, is LONG, while the two ConSegno totals are
        ' DOUBLE. They are separate columns from the unsigned totals defined earlier.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TotaleImponibileConSegno", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TotaleDaVisualizzareInCercaDocumentiConSegno", "DOUBLE", "") & ";"

        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RitenutaSuSpese", "INTEGER", "") & ";"

        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RitenutaPagata", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Altro", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("BonificoPagamentoManuale", "INTEGER", "") & ";"
        ' SezionaleProgressivoFE here and ProgressivoInvioFEInviato and ProgressivoInvioFatturaPA
        ' elsewhere are three distinct TEXT columns.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("SezionaleProgressivoFE", "TEXT", "256") & ";"
        'ENASARCO
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("AbilitaEnasarco", "INTEGER", "") & ";"
        ' The Enasarco columns mirror the withholding columns one for one: INTEGER enable column,
        ' percentage, total, taxable base, calculation percentage, INTEGER paid column, plus a
        ' DATE column that the withholding set does not have.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PercentualeEnasarco", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TotaleEnasarco", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TotaleImponibileEnasarco", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PercentualeCalcoloEnasarco", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("EnasarcoPagato", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataRiferimentoEnasarco", "DATE", "") & ";"
        ' CodiceUfficio and PEC are plain TEXT of size 256, with no format enforced by the table.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceUfficio", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PEC", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ProgressivoInvioFEInviato", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ComboRiferimentoDocumento", "TEXT", "256") & ";"
        'NOTA DI CREDITO VERSO PERSONA FISICA
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Cognome", "TEXT", "256") & ";"
        ' Nome is a separate TEXT column from Cognome on the line before and from RagioneSociale,
        ' so a person's name can be stored in two parts.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Nome", "TEXT", "256") & ";"
        'AGGIUNTO SOLO PER POTER PASSARE NOTA DI CREDITO DA CLIENTE A FORNITORE
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TipoAnagrafica", "TEXT", "256") & ";"
        'NOTE BANCA CLIENTE
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NoteBancaCliente", "TEXT", "256") & ";"
        'SCONTO NETTO DA PAGARE
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("AbilitaScontoNettoDaPagare", "INTEGER", "") & ";"
        ' The percentage is DOUBLE, and the INTEGER column on the previous line sits beside it as
        ' a separate enable column.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PercentualeScontoNettoDaPagare", "DOUBLE", "") & ";"
        'DESTINAZIONE DIVERSA ARCHIVIABILE
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceDestinazione", "TEXT", "256") & ";"
        'FATTURAZIONE ELETTRONICA
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CausaleFE", "TEXT", "256") & ";"
        ' The reference block is stored as TEXT columns for type, text and number, plus a DATE
        ' column. RiferimentoNumero is TEXT, unlike NumeroDocumento, which is LONG.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TipoDato", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RiferimentoTesto", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RiferimentoNumero", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RiferimentoData", "DATE", "") & ";"
        'DOCUMENTO BLOCCATO
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DocumentoBloccato", "INTEGER", "") & ";"

        'ESEGUE IL COMANDO SQL
        CmdSQL.CommandText = g_Comando
        ' The text is bound to the command only here, after the last statement has been appended.
        ' The connection must accept several semicolon-separated statements in one command text
        ' for the batch to run.
        CmdSQL.Connection = ConnessioneDBMySql_Dati
        ' The statements run in order. If the server rejects one, an exception is raised and the
        ' ones after it do not run, while those before it stay applied because MySQL commits
        ' table-definition changes as they run. Under Resume Next that exception is swallowed, and
        ' a later call tries the missing columns again because of the IF NOT EXISTS guards.
        CmdSQL.ExecuteNonQuery()
        ' Only the command is disposed. The connection is not closed here and stays as it was.
        CmdSQL.Dispose()

        ' Turns off the Resume Next handler set at the top before the method returns.
        On Error GoTo 0
    End Sub

End Class
