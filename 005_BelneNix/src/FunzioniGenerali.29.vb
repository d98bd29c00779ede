' Rebuilds a single shared DataSet used as in-memory scratch storage, giving it 21 empty
' DataTables whose names and typed columns are fixed here. The one routine empties the DataSet
' first, then builds each table's schema with explicit .NET column types, and adds all the tables
' to the set in a fixed order only at the end. It creates no rows, primary keys, constraints,
' relations or expression columns. Code that later fills or reads these tables therefore depends
' only on the table names, column names, column types and table order set here. Each call throws
' away every table and its data and puts fresh, empty ones in their place.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

''' <summary>
''' Members of a VB Module are shared and need no instance, so any code in the project can call
''' CreaDatasetGenericoDiAppoggio by name, and every call works on the same
''' DataSetGenericoDiAppoggio.
''' </summary>
Module FunzioniGenerali

    ''' <summary>
    ''' Must run before any code looks up these tables by name or by index, because until then the
    ''' DataSet does not hold them. Running it again in the middle of work drops every row already
    ''' loaded. DataTable references taken earlier then point at tables that are no longer in the
    ''' set, while lookups through the DataSet return the new, empty tables.
    ''' </summary>
    Sub CreaDatasetGenericoDiAppoggio()
        'Creo un mio Dataset generico da utilizzare ogni volta che serve.
        DataSetGenericoDiAppoggio.Tables.Clear()
        ' Reset returns the DataSet to its original state and also removes any relations and
        ' constraints attached to it. After the routine ends, the schema is exactly the one built
        ' below.
        DataSetGenericoDiAppoggio.Reset()

        ' Each TabellaVariabili row holds one named value, with separate integer, decimal and text
        ' columns. Columns left unassigned in a new row hold DBNull. For example, a row with only
        ' NomeVariabile and ValoreString filled reads DBNull from ValoreInteger and ValoreDouble,
        ' so it needs an IsDBNull check before any conversion.
        Dim TabellaVariabili As New DataTable
        TabellaVariabili.TableName = "TabellaVariabili"
        ' Type.GetType resolves these core type names to the matching System types. A misspelled
        ' name such as "System.Strng" returns Nothing, and the column cannot then be created with
        ' a type.
        TabellaVariabili.Columns.Add("NomeVariabile", Type.GetType("System.String"))
        TabellaVariabili.Columns.Add("ValoreInteger", Type.GetType("System.Int64"))
        ' ValoreDouble is typed System.Decimal, so what it stores keeps exact decimal digits.
        ' Values assigned to it are converted to Decimal when the row is filled, and values
        ' outside Decimal's range are rejected.
        TabellaVariabili.Columns.Add("ValoreDouble", Type.GetType("System.Decimal"))
        TabellaVariabili.Columns.Add("ValoreString", Type.GetType("System.String"))
        
        ' TabellaUM pairs a code with its unit text and a default marker, and holds nothing else.
        Dim TabellaUM As New DataTable
        TabellaUM.TableName = "TabellaUM"
        TabellaUM.Columns.Add("Codice", Type.GetType("System.String"))
        TabellaUM.Columns.Add("UM", Type.GetType("System.String"))
        ' Predefinita is a Byte here, which accepts whole numbers from 0 to 255. Assigning 256 or
        ' -1 is rejected, because neither fits in a Byte.
        TabellaUM.Columns.Add("Predefinita", Type.GetType("System.Byte"))

        ' In TabellaIva, Indice is the first column (ordinal 0) and Codice is at ordinal 1. Code
        ' that reads columns by position depends on this order.
        Dim TabellaIva As New DataTable
        TabellaIva.TableName = "TabellaIva"
        TabellaIva.Columns.Add("Indice", Type.GetType("System.Int64"))
        TabellaIva.Columns.Add("Codice", Type.GetType("System.String"))
        ' Valore is a String column, so any arithmetic on it needs an explicit conversion. Sorting
        ' on it is textual: "4" sorts after "22" because the character '4' follows '2'.
        TabellaIva.Columns.Add("Valore", Type.GetType("System.String"))
        TabellaIva.Columns.Add("DicituraInStampa", Type.GetType("System.String"))
        TabellaIva.Columns.Add("Annotazioni", Type.GetType("System.String"))
        TabellaIva.Columns.Add("Attiva", Type.GetType("System.Byte"))
        TabellaIva.Columns.Add("Predefinita", Type.GetType("System.Byte"))
        TabellaIva.Columns.Add("Detraibilita", Type.GetType("System.String"))
        TabellaIva.Columns.Add("Classe", Type.GetType("System.String"))
        

        ' TabellaPagamenti mixes Int16, Byte, Decimal and String columns. Names that look alike
        ' here do not share a type: RateDiAgosto is text while GiorniPosticipaAgosto is Int16.
        Dim TabellaPagamenti As New DataTable
        TabellaPagamenti.TableName = "TabellaPagamenti"
        TabellaPagamenti.Columns.Add("Codice", Type.GetType("System.String"))
        TabellaPagamenti.Columns.Add("Descrizione", Type.GetType("System.String"))
        TabellaPagamenti.Columns.Add("Attivo", Type.GetType("System.Byte"))
        ' NumeroRate, the Mesi... columns and the Giorni... columns below are Int16, which holds
        ' -32768 to 32767. A value such as 40000 is rejected when the row is filled.
        TabellaPagamenti.Columns.Add("NumeroRate", Type.GetType("System.Int16"))
        TabellaPagamenti.Columns.Add("MesiPrimaRata", Type.GetType("System.Int16"))
        TabellaPagamenti.Columns.Add("MesiPrimaRataPiuGiorni", Type.GetType("System.Int16"))
        TabellaPagamenti.Columns.Add("MesiTraRate", Type.GetType("System.Int16"))
        TabellaPagamenti.Columns.Add("MesiTraRatePiuGiorni", Type.GetType("System.Int16"))
        TabellaPagamenti.Columns.Add("RipartizioneIva", Type.GetType("System.String"))
        TabellaPagamenti.Columns.Add("DecorrenzaPrimaRata", Type.GetType("System.String"))
        TabellaPagamenti.Columns.Add("DecorrenzaPrimaRataPiuGiorni", Type.GetType("System.String"))
        TabellaPagamenti.Columns.Add("ImpostaDocumentoComePagato", Type.GetType("System.String"))
        TabellaPagamenti.Columns.Add("TipoRiba", Type.GetType("System.Byte"))
        TabellaPagamenti.Columns.Add("TipoBonificoBancario", Type.GetType("System.Byte"))
        TabellaPagamenti.Columns.Add("Conto", Type.GetType("System.String"))
        TabellaPagamenti.Columns.Add("CodicePerFatturaPA", Type.GetType("System.String"))
        TabellaPagamenti.Columns.Add("DescrizioneSpeseIncasso", Type.GetType("System.String"))
        TabellaPagamenti.Columns.Add("ImportoSpeseIncasso", Type.GetType("System.Decimal"))
        TabellaPagamenti.Columns.Add("CodiceIvaSpeseIncasso", Type.GetType("System.String"))
        TabellaPagamenti.Columns.Add("RateDiAgosto", Type.GetType("System.String"))
        TabellaPagamenti.Columns.Add("GiorniPosticipaAgosto", Type.GetType("System.Int16"))
        TabellaPagamenti.Columns.Add("RateDiDicembre", Type.GetType("System.String"))
        TabellaPagamenti.Columns.Add("GiorniPosticipaDicembre", Type.GetType("System.Int16"))
        ' Unlike TabellaIva, this table puts Indice last. Counting from Codice at 0, Indice sits
        ' at ordinal 23, so positional access must use this table's layout rather than assume
        ' Indice comes first.
        TabellaPagamenti.Columns.Add("Indice", Type.GetType("System.Int64"))

        ' TabellaBanche keeps the bank data as text columns plus two markers.
        Dim TabellaBanche As New DataTable
        TabellaBanche.TableName = "TabellaBanche"
        TabellaBanche.Columns.Add("Codice", Type.GetType("System.String"))
        TabellaBanche.Columns.Add("Banca", Type.GetType("System.String"))
        TabellaBanche.Columns.Add("Agenzia", Type.GetType("System.String"))
        TabellaBanche.Columns.Add("Iban", Type.GetType("System.String"))
        TabellaBanche.Columns.Add("Bic", Type.GetType("System.String"))
        TabellaBanche.Columns.Add("Attiva", Type.GetType("System.Byte"))
        ' Predefinita is a String in this table, while Attiva above is a Byte, and both are Byte
        ' in TabellaIva. Code that fills or tests these columns must follow each table's column
        ' type rather than assume one type for a given name.
        TabellaBanche.Columns.Add("Predefinita", Type.GetType("System.String"))
        TabellaBanche.Columns.Add("Conto", Type.GetType("System.String"))
        TabellaBanche.Columns.Add("SIA", Type.GetType("System.String"))

        ' TabellaDicitureDocumenti holds a code, its text and an Attiva Byte. Since no key is set,
        ' the same Codice can appear on more than one row.
        Dim TabellaDicitureDocumenti As New DataTable
        TabellaDicitureDocumenti.TableName = "TabellaDicitureDocumenti"
        TabellaDicitureDocumenti.Columns.Add("Codice", Type.GetType("System.String"))
        TabellaDicitureDocumenti.Columns.Add("Dicitura", Type.GetType("System.String"))
        TabellaDicitureDocumenti.Columns.Add("Attiva", Type.GetType("System.Byte"))

        ' TabellaMagazzini has only Codice and Descrizione, both text.
        Dim TabellaMagazzini As New DataTable
        TabellaMagazzini.TableName = "TabellaMagazzini"
        TabellaMagazzini.Columns.Add("Codice", Type.GetType("System.String"))
        TabellaMagazzini.Columns.Add("Descrizione", Type.GetType("System.String"))

        ' Every column of TabellaMassimaliEnasarco is a String, the year and the amounts included.
        ' Comparisons are therefore textual and any calculation must convert first: as text,
        ' "9000" compares greater than "10000".
        Dim TabellaMassimaliEnasarco As New DataTable
        TabellaMassimaliEnasarco.TableName = "TabellaMassimaliEnasarco"
        TabellaMassimaliEnasarco.Columns.Add("AnnoEnasarco", Type.GetType("System.String"))
        TabellaMassimaliEnasarco.Columns.Add("EnasarcoProposto", Type.GetType("System.String"))
        TabellaMassimaliEnasarco.Columns.Add("PercentualeCalcoloEnasarcoProposto", Type.GetType("System.String"))
        TabellaMassimaliEnasarco.Columns.Add("MassimaleEnasarco", Type.GetType("System.String"))

        ' TabellaTipologieDiarioPresenze is made of text columns only, Attiva included.
        Dim TabellaTipologieDiarioPresenze As New DataTable
        TabellaTipologieDiarioPresenze.TableName = "TabellaTipologieDiarioPresenze"
        ' Ordinamento is a String here, so a DataView sorted on it puts "10" before "2".
        ' TabellaTipologieDocumenti, by contrast, types its Ordinamento as Int16, which sorts
        ' numerically.
        TabellaTipologieDiarioPresenze.Columns.Add("Ordinamento", Type.GetType("System.String"))
        TabellaTipologieDiarioPresenze.Columns.Add("Tipologia", Type.GetType("System.String"))
        TabellaTipologieDiarioPresenze.Columns.Add("Attiva", Type.GetType("System.String"))

        ' In TabellaAgenti, PercentualeProvvigione and TipoProvvigione are text while Attivo and
        ' Predefinito are Byte. A percentage read from here must be converted before any
        ' calculation.
        Dim TabellaAgenti As New DataTable
        TabellaAgenti.TableName = "TabellaAgenti"
        TabellaAgenti.Columns.Add("Codice", Type.GetType("System.String"))
        TabellaAgenti.Columns.Add("Agente", Type.GetType("System.String"))
        TabellaAgenti.Columns.Add("PercentualeProvvigione", Type.GetType("System.String"))
        TabellaAgenti.Columns.Add("Attivo", Type.GetType("System.Byte"))
        TabellaAgenti.Columns.Add("Predefinito", Type.GetType("System.Byte"))
        TabellaAgenti.Columns.Add("TipoProvvigione", Type.GetType("System.String"))

        ' TabellaArticoliCheNonMovimentano has a single Codice column and no key, so the same code
        ' can be added more than once. To test whether a code is present, search the rows (for
        ' example with Select), because Rows.Find needs a primary key and throws without one.
        Dim TabellaArticoliCheNonMovimentano As New DataTable
        TabellaArticoliCheNonMovimentano.TableName = "TabellaArticoliCheNonMovimentano"
        TabellaArticoliCheNonMovimentano.Columns.Add("Codice", Type.GetType("System.String"))

        ' In TabellaTipologieDocumenti, every column except Ordinamento and OrdinamentoIngresso
        ' (both Int16) is a String. That includes Attivo, Predefinito, CaricaMagazzino, CreaDebito
        ' and the percentage columns, so they must be written and compared as text.
        Dim TabellaTipologieDocumenti As New DataTable
        TabellaTipologieDocumenti.TableName = "TabellaTipologieDocumenti"
        TabellaTipologieDocumenti.Columns.Add("Codice", Type.GetType("System.String"))
        TabellaTipologieDocumenti.Columns.Add("Documento", Type.GetType("System.String"))
        TabellaTipologieDocumenti.Columns.Add("Serie", Type.GetType("System.String"))
        TabellaTipologieDocumenti.Columns.Add("Gruppo", Type.GetType("System.String"))
        TabellaTipologieDocumenti.Columns.Add("ReportStampa", Type.GetType("System.String"))
        TabellaTipologieDocumenti.Columns.Add("Attivo", Type.GetType("System.String"))
        TabellaTipologieDocumenti.Columns.Add("Predefinito", Type.GetType("System.String"))
        TabellaTipologieDocumenti.Columns.Add("ModelloDocumento", Type.GetType("System.String"))
        ' Being Int16, Ordinamento sorts numerically in a DataView (2 before 10). It rejects
        ' values above 32767.
        TabellaTipologieDocumenti.Columns.Add("Ordinamento", Type.GetType("System.Int16"))
        TabellaTipologieDocumenti.Columns.Add("FormatoStampa", Type.GetType("System.String"))
        TabellaTipologieDocumenti.Columns.Add("RegistroIva", Type.GetType("System.String"))
        TabellaTipologieDocumenti.Columns.Add("TipoDocumentoFatturaElettronica", Type.GetType("System.String"))
        TabellaTipologieDocumenti.Columns.Add("OrdinamentoIngresso", Type.GetType("System.Int16"))
        TabellaTipologieDocumenti.Columns.Add("SezionaleProgressivoFE", Type.GetType("System.String"))
        TabellaTipologieDocumenti.Columns.Add("DocumentoACliente", Type.GetType("System.String"))
        TabellaTipologieDocumenti.Columns.Add("DocumentoAFornitore", Type.GetType("System.String"))
        TabellaTipologieDocumenti.Columns.Add("DocumentoDaTerzi", Type.GetType("System.String"))
        TabellaTipologieDocumenti.Columns.Add("CaricaMagazzino", Type.GetType("System.String"))
        TabellaTipologieDocumenti.Columns.Add("ScaricaMagazzino", Type.GetType("System.String"))
        TabellaTipologieDocumenti.Columns.Add("ImpegnaMagazzino", Type.GetType("System.String"))
        TabellaTipologieDocumenti.Columns.Add("OrdinaDaClienteMagazzino", Type.GetType("System.String"))
        TabellaTipologieDocumenti.Columns.Add("OrdinaAFornitoreMagazzino", Type.GetType("System.String"))
        TabellaTipologieDocumenti.Columns.Add("CreaDebito", Type.GetType("System.String"))
        TabellaTipologieDocumenti.Columns.Add("CreaCredito", Type.GetType("System.String"))
        TabellaTipologieDocumenti.Columns.Add("DatiAccompagnatori", Type.GetType("System.String"))
        TabellaTipologieDocumenti.Columns.Add("Destinazione", Type.GetType("System.String"))
        TabellaTipologieDocumenti.Columns.Add("Evaso", Type.GetType("System.String"))
        TabellaTipologieDocumenti.Columns.Add("Tipologia", Type.GetType("System.String"))
        TabellaTipologieDocumenti.Columns.Add("Annotazioni", Type.GetType("System.String"))
        TabellaTipologieDocumenti.Columns.Add("MessaggioFineDocumento", Type.GetType("System.String"))
        TabellaTipologieDocumenti.Columns.Add("AbilitaMessaggioFineDocumento", Type.GetType("System.String"))
        TabellaTipologieDocumenti.Columns.Add("DicituraFirmaFineDocumento", Type.GetType("System.String"))
        TabellaTipologieDocumenti.Columns.Add("AbilitaFirmaFineDocumento", Type.GetType("System.String"))
        TabellaTipologieDocumenti.Columns.Add("AggiornaAcquisto", Type.GetType("System.String"))
        ' The Aggiorna..., PercentualeRicarico... and PrezzoRicarico... columns form three sets of
        ' six, with the suffixes Acquisto and Vendita1 to Vendita5. These are the same suffixes
        ' used by the price columns of TabellaArticoli.
        TabellaTipologieDocumenti.Columns.Add("AggiornaVendita1", Type.GetType("System.String"))
        TabellaTipologieDocumenti.Columns.Add("AggiornaVendita2", Type.GetType("System.String"))
        TabellaTipologieDocumenti.Columns.Add("AggiornaVendita3", Type.GetType("System.String"))
        TabellaTipologieDocumenti.Columns.Add("AggiornaVendita4", Type.GetType("System.String"))
        TabellaTipologieDocumenti.Columns.Add("AggiornaVendita5", Type.GetType("System.String"))
        TabellaTipologieDocumenti.Columns.Add("PercentualeRicaricoAcquisto", Type.GetType("System.String"))
        TabellaTipologieDocumenti.Columns.Add("PercentualeRicaricoVendita1", Type.GetType("System.String"))
        TabellaTipologieDocumenti.Columns.Add("PercentualeRicaricoVendita2", Type.GetType("System.String"))
        TabellaTipologieDocumenti.Columns.Add("PercentualeRicaricoVendita3", Type.GetType("System.String"))
        TabellaTipologieDocumenti.Columns.Add("PercentualeRicaricoVendita4", Type.GetType("System.String"))
        TabellaTipologieDocumenti.Columns.Add("PercentualeRicaricoVendita5", Type.GetType("System.String"))
        TabellaTipologieDocumenti.Columns.Add("PrezzoRicaricoAcquisto", Type.GetType("System.String"))
        TabellaTipologieDocumenti.Columns.Add("PrezzoRicaricoVendita1", Type.GetType("System.String"))
        TabellaTipologieDocumenti.Columns.Add("PrezzoRicaricoVendita2", Type.GetType("System.String"))
        TabellaTipologieDocumenti.Columns.Add("PrezzoRicaricoVendita3", Type.GetType("System.String"))
        TabellaTipologieDocumenti.Columns.Add("PrezzoRicaricoVendita4", Type.GetType("System.String"))
        TabellaTipologieDocumenti.Columns.Add("PrezzoRicaricoVendita5", Type.GetType("System.String"))
        TabellaTipologieDocumenti.Columns.Add("VenditaAlBanco", Type.GetType("System.String"))
        TabellaTipologieDocumenti.Columns.Add("Agente", Type.GetType("System.String"))
        TabellaTipologieDocumenti.Columns.Add("Seriali", Type.GetType("System.String"))
        TabellaTipologieDocumenti.Columns.Add("CreaAutomaticamenteAnagraficaArticolo", Type.GetType("System.String"))
        TabellaTipologieDocumenti.Columns.Add("SezioneTotaliInStampa", Type.GetType("System.String"))
        TabellaTipologieDocumenti.Columns.Add("EsportazioneXML", Type.GetType("System.String"))
        TabellaTipologieDocumenti.Columns.Add("Lotti", Type.GetType("System.String"))
        TabellaTipologieDocumenti.Columns.Add("CreaAutomaticamenteLotto", Type.GetType("System.String"))
        TabellaTipologieDocumenti.Columns.Add("InserisciCodiceArticoloFornitore", Type.GetType("System.String"))

        ' TabellaVettori, like TabellaAutomezzi and TabellaCommesse below, starts with an Int64
        ' Indice at ordinal 0 and Codice at ordinal 1, followed only by text columns.
        Dim TabellaVettori As New DataTable
        TabellaVettori.TableName = "TabellaVettori"
        TabellaVettori.Columns.Add("Indice", Type.GetType("System.Int64"))
        TabellaVettori.Columns.Add("Codice", Type.GetType("System.String"))
        TabellaVettori.Columns.Add("RagioneSociale", Type.GetType("System.String"))
        TabellaVettori.Columns.Add("Indirizzo", Type.GetType("System.String"))
        TabellaVettori.Columns.Add("Cap", Type.GetType("System.String"))
        TabellaVettori.Columns.Add("Comune", Type.GetType("System.String"))
        TabellaVettori.Columns.Add("Provincia", Type.GetType("System.String"))
        TabellaVettori.Columns.Add("PartitaIva", Type.GetType("System.String"))
        TabellaVettori.Columns.Add("NumeroIscrizioneAlbo", Type.GetType("System.String"))

        Dim TabellaAutomezzi As New DataTable
        TabellaAutomezzi.TableName = "TabellaAutomezzi"
        TabellaAutomezzi.Columns.Add("Indice", Type.GetType("System.Int64"))
        TabellaAutomezzi.Columns.Add("Codice", Type.GetType("System.String"))
        TabellaAutomezzi.Columns.Add("Descrizione", Type.GetType("System.String"))
        TabellaAutomezzi.Columns.Add("Modello", Type.GetType("System.String"))
        TabellaAutomezzi.Columns.Add("Targa", Type.GetType("System.String"))
        TabellaAutomezzi.Columns.Add("Proprietario", Type.GetType("System.String"))

        Dim TabellaCommesse As New DataTable
        TabellaCommesse.TableName = "TabellaCommesse"
        TabellaCommesse.Columns.Add("Indice", Type.GetType("System.Int64"))
        TabellaCommesse.Columns.Add("Codice", Type.GetType("System.String"))
        TabellaCommesse.Columns.Add("Descrizione", Type.GetType("System.String"))
        TabellaCommesse.Columns.Add("Annotazioni", Type.GetType("System.String"))

        ' Almost every column of TabellaAnagrafiche is a String, amounts and yes/no-named columns
        ' included, such as ImportoFido, ImportoSpese and SplitPayment. The only exceptions are
        ' Indice (Int64), OrdinamentoNumerico (Decimal) and CreazioneMultiplaDocumenti (Byte). Any
        ' arithmetic on the other columns must convert the text first.
        Dim TabellaAnagrafiche As New DataTable
        TabellaAnagrafiche.TableName = "TabellaAnagrafiche"
        TabellaAnagrafiche.Columns.Add("Indice", Type.GetType("System.Int64"))
        TabellaAnagrafiche.Columns.Add("Cliente", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("Fornitore", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("Vettore", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("Dipendente", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("Codice", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("RagioneSociale", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("Cognome", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("Nome", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("Indirizzo", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("Cap", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("Comune", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("Provincia", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("Stato", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("PartitaIva", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("CodiceFiscale", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("Email1", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("PredefinitoEmail1", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("Email2", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("PredefinitoEmail2", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("CodicePagamento", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("Pagamento", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("Listino", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("Sconto1", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("Sconto2", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("ScontoTEXT", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("CodiceIva", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("CodiceAgente", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("Agente", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("CodiceUfficio", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("PEC", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("PubblicaAmministrazione", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("AziendaPrivata", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("UtentePrivato", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("Banca", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("Agenzia", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("Iban", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("Bic", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("NoteBanca", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("Altro", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("DicituraIva", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("ImportoFido", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("BloccaSuperamentoFido", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("BloccaSuperamentoFidoSoloSeAmministratore", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("DescrizioneSpese", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("IvaSpese", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("ImportoSpese", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("AvvisaSuperamentoFidoInTuttiIDocumenti", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("SplitPayment", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("ApplicaRitenutaATutteLeRighe", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("RitenutaAcconto", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("PercentualeCalcoloRitenuta", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("CodiceBancaAssociata", Type.GetType("System.String"))
        ' OrdinamentoNumerico is Decimal, so a DataView sorted on it puts 2 before 10. A text
        ' column would put "10" first.
        TabellaAnagrafiche.Columns.Add("OrdinamentoNumerico", Type.GetType("System.Decimal"))
        ' Campo1 to Campo9 are nine text columns, while TabellaArticoli has only Campo1 to Campo5.
        ' A loop over these names needs a different upper bound for each table, because indexing a
        ' TabellaArticoli row with "Campo6" throws an ArgumentException.
        TabellaAnagrafiche.Columns.Add("Campo1", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("Campo2", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("Campo3", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("Campo4", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("Campo5", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("Campo6", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("Campo7", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("Campo8", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("Campo9", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("CreazioneMultiplaDocumenti", Type.GetType("System.Byte"))
        TabellaAnagrafiche.Columns.Add("TelefonoCasa", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("TelefonoUfficio", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("CellularePrivato", Type.GetType("System.String"))
        TabellaAnagrafiche.Columns.Add("CellulareUfficio", Type.GetType("System.String"))


        ' TabellaArticoli types prices, discounts and quantities as Decimal, so arithmetic can use
        ' these columns directly once DBNull has been ruled out. Its codes and descriptions stay
        ' text, and its yes/no-named columns are Byte.
        Dim TabellaArticoli As New DataTable
        TabellaArticoli.TableName = "TabellaArticoli"
        TabellaArticoli.Columns.Add("Indice", Type.GetType("System.Int64"))
        TabellaArticoli.Columns.Add("Codice", Type.GetType("System.String"))
        TabellaArticoli.Columns.Add("Descrizione", Type.GetType("System.String"))
        TabellaArticoli.Columns.Add("Descrizione255", Type.GetType("System.String"))
        TabellaArticoli.Columns.Add("UM", Type.GetType("System.String"))
        TabellaArticoli.Columns.Add("CodiceIva", Type.GetType("System.String"))
        TabellaArticoli.Columns.Add("ValoreIva", Type.GetType("System.Decimal"))
        ' Each of the six prices (Acquisto and Vendita1 to Vendita5) has an ...IvaInclusa twin
        ' below. No column has an Expression, so changing PrezzoVendita1 leaves
        ' PrezzoVendita1IvaInclusa unchanged until other code writes it too.
        TabellaArticoli.Columns.Add("PrezzoAcquisto", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("PrezzoVendita1", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("PrezzoVendita2", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("PrezzoVendita3", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("PrezzoVendita4", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("PrezzoVendita5", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("PrezzoAcquistoIvaInclusa", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("PrezzoVendita1IvaInclusa", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("PrezzoVendita2IvaInclusa", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("PrezzoVendita3IvaInclusa", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("PrezzoVendita4IvaInclusa", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("PrezzoVendita5IvaInclusa", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("Campo1", Type.GetType("System.String"))
        TabellaArticoli.Columns.Add("Campo2", Type.GetType("System.String"))
        TabellaArticoli.Columns.Add("Campo3", Type.GetType("System.String"))
        TabellaArticoli.Columns.Add("Campo4", Type.GetType("System.String"))
        TabellaArticoli.Columns.Add("Campo5", Type.GetType("System.String"))
        TabellaArticoli.Columns.Add("ScontoAcquistoTEXT", Type.GetType("System.String"))
        TabellaArticoli.Columns.Add("ScontoVendita1TEXT", Type.GetType("System.String"))
        TabellaArticoli.Columns.Add("ScontoVendita2TEXT", Type.GetType("System.String"))
        TabellaArticoli.Columns.Add("ScontoVendita3TEXT", Type.GetType("System.String"))
        TabellaArticoli.Columns.Add("ScontoVendita4TEXT", Type.GetType("System.String"))
        TabellaArticoli.Columns.Add("ScontoVendita5TEXT", Type.GetType("System.String"))
        TabellaArticoli.Columns.Add("ScortaMinima", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("QuantitaRiordino", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("Qta", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("OrdinatiPerCliente", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("OrdinatiAFornitore", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("Tipologia", Type.GetType("System.String"))
        TabellaArticoli.Columns.Add("TipologiaPrezziDistinta", Type.GetType("System.String"))
        TabellaArticoli.Columns.Add("ListinoDaAggiornareDaDistinta", Type.GetType("System.String"))
        TabellaArticoli.Columns.Add("AggiornaSoloPrezzoFornitore", Type.GetType("System.Int64"))
        TabellaArticoli.Columns.Add("Sconto1Acquisto", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("Sconto2Acquisto", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("Sconto1Vendita1", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("Sconto1Vendita2", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("Sconto1Vendita3", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("Sconto1Vendita4", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("Sconto1Vendita5", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("Sconto2Vendita1", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("Sconto2Vendita2", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("Sconto2Vendita3", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("Sconto2Vendita4", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("Sconto2Vendita5", Type.GetType("System.Decimal"))
        ' Magazzino01 to Magazzino20 are 20 Byte columns and QtaMagazzino01 to QtaMagazzino20 are
        ' 20 Decimal columns, all with a two-digit suffix. For number 3 the name must be built as
        ' "Magazzino" & 3.ToString("00"), giving "Magazzino03". "Magazzino3" is not a column, and
        ' indexing a row with it throws.
        TabellaArticoli.Columns.Add("Magazzino01", Type.GetType("System.Byte"))
        TabellaArticoli.Columns.Add("Magazzino02", Type.GetType("System.Byte"))
        TabellaArticoli.Columns.Add("Magazzino03", Type.GetType("System.Byte"))
        TabellaArticoli.Columns.Add("Magazzino04", Type.GetType("System.Byte"))
        TabellaArticoli.Columns.Add("Magazzino05", Type.GetType("System.Byte"))
        TabellaArticoli.Columns.Add("Magazzino06", Type.GetType("System.Byte"))
        TabellaArticoli.Columns.Add("Magazzino07", Type.GetType("System.Byte"))
        TabellaArticoli.Columns.Add("Magazzino08", Type.GetType("System.Byte"))
        TabellaArticoli.Columns.Add("Magazzino09", Type.GetType("System.Byte"))
        TabellaArticoli.Columns.Add("Magazzino10", Type.GetType("System.Byte"))
        TabellaArticoli.Columns.Add("Magazzino11", Type.GetType("System.Byte"))
        TabellaArticoli.Columns.Add("Magazzino12", Type.GetType("System.Byte"))
        TabellaArticoli.Columns.Add("Magazzino13", Type.GetType("System.Byte"))
        TabellaArticoli.Columns.Add("Magazzino14", Type.GetType("System.Byte"))
        TabellaArticoli.Columns.Add("Magazzino15", Type.GetType("System.Byte"))
        TabellaArticoli.Columns.Add("Magazzino16", Type.GetType("System.Byte"))
        TabellaArticoli.Columns.Add("Magazzino17", Type.GetType("System.Byte"))
        TabellaArticoli.Columns.Add("Magazzino18", Type.GetType("System.Byte"))
        TabellaArticoli.Columns.Add("Magazzino19", Type.GetType("System.Byte"))
        TabellaArticoli.Columns.Add("Magazzino20", Type.GetType("System.Byte"))
        TabellaArticoli.Columns.Add("QtaMagazzino01", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("QtaMagazzino02", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("QtaMagazzino03", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("QtaMagazzino04", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("QtaMagazzino05", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("QtaMagazzino06", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("QtaMagazzino07", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("QtaMagazzino08", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("QtaMagazzino09", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("QtaMagazzino10", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("QtaMagazzino11", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("QtaMagazzino12", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("QtaMagazzino13", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("QtaMagazzino14", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("QtaMagazzino15", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("QtaMagazzino16", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("QtaMagazzino17", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("QtaMagazzino18", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("QtaMagazzino19", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("QtaMagazzino20", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("ArticoloAttivo", Type.GetType("System.Byte"))
        TabellaArticoli.Columns.Add("CodiciAggiuntivi", Type.GetType("System.String"))
        ' These are twelve Byte columns, one for each of the six prices and one for each of their
        ' IvaInclusa twins. With no constraint on the table, nothing here limits how many of them
        ' a row may have set.
        TabellaArticoli.Columns.Add("PredefinitoAcquisto", Type.GetType("System.Byte"))
        TabellaArticoli.Columns.Add("PredefinitoAcquistoIvato", Type.GetType("System.Byte"))
        TabellaArticoli.Columns.Add("PredefinitoVendita1", Type.GetType("System.Byte"))
        TabellaArticoli.Columns.Add("PredefinitoVendita1Ivato", Type.GetType("System.Byte"))
        TabellaArticoli.Columns.Add("PredefinitoVendita2", Type.GetType("System.Byte"))
        TabellaArticoli.Columns.Add("PredefinitoVendita2Ivato", Type.GetType("System.Byte"))
        TabellaArticoli.Columns.Add("PredefinitoVendita3", Type.GetType("System.Byte"))
        TabellaArticoli.Columns.Add("PredefinitoVendita3Ivato", Type.GetType("System.Byte"))
        TabellaArticoli.Columns.Add("PredefinitoVendita4", Type.GetType("System.Byte"))
        TabellaArticoli.Columns.Add("PredefinitoVendita4Ivato", Type.GetType("System.Byte"))
        TabellaArticoli.Columns.Add("PredefinitoVendita5", Type.GetType("System.Byte"))
        TabellaArticoli.Columns.Add("PredefinitoVendita5Ivato", Type.GetType("System.Byte"))
        ' UMCampoCalcolato, ValoreCampoCalcolato and DicituraAggiuntivaCampoCalcolato are plain
        ' stored columns with no Expression, so the DataTable computes none of them itself.
        TabellaArticoli.Columns.Add("UMCampoCalcolato", Type.GetType("System.String"))
        TabellaArticoli.Columns.Add("ValoreCampoCalcolato", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("DicituraAggiuntivaCampoCalcolato", Type.GetType("System.String"))
        TabellaArticoli.Columns.Add("NonMovimentaMagazzino", Type.GetType("System.Byte"))


        ' IndiceAnagrafica (Int64) and CodiceAnagrafica (String) have the same types as Indice and
        ' Codice in TabellaAnagrafiche. This routine adds no DataRelation or ForeignKeyConstraint,
        ' so a row whose IndiceAnagrafica matches no Indice there is accepted. Removing a
        ' TabellaAnagrafiche row also leaves its rows here in place.
        Dim TabellaDestinazioniAnagrafica As New DataTable
        TabellaDestinazioniAnagrafica.TableName = "TabellaDestinazioniAnagrafica"
        TabellaDestinazioniAnagrafica.Columns.Add("Indice", Type.GetType("System.Int64"))
        TabellaDestinazioniAnagrafica.Columns.Add("IndiceAnagrafica", Type.GetType("System.Int64"))
        TabellaDestinazioniAnagrafica.Columns.Add("CodiceAnagrafica", Type.GetType("System.String"))
        TabellaDestinazioniAnagrafica.Columns.Add("RagioneSocialeDestinazione", Type.GetType("System.String"))
        TabellaDestinazioniAnagrafica.Columns.Add("IndirizzoDestinazione", Type.GetType("System.String"))
        TabellaDestinazioniAnagrafica.Columns.Add("CapDestinazione", Type.GetType("System.String"))
        TabellaDestinazioniAnagrafica.Columns.Add("ComuneDestinazione", Type.GetType("System.String"))
        TabellaDestinazioniAnagrafica.Columns.Add("ProvinciaDestinazione", Type.GetType("System.String"))
        TabellaDestinazioniAnagrafica.Columns.Add("StatoDestinazione", Type.GetType("System.String"))
        TabellaDestinazioniAnagrafica.Columns.Add("TelefonoDestinazione", Type.GetType("System.String"))
        TabellaDestinazioniAnagrafica.Columns.Add("NoteDestinazione", Type.GetType("System.String"))
        TabellaDestinazioniAnagrafica.Columns.Add("Predefinita", Type.GetType("System.Byte"))
        TabellaDestinazioniAnagrafica.Columns.Add("ZonaDestinazione", Type.GetType("System.String"))
        TabellaDestinazioniAnagrafica.Columns.Add("CodiceDestinazione", Type.GetType("System.String"))

        ' TabellaLotti links each lot to an item through IndiceArticoloAssociato and
        ' CodiceArticoloAssociato, with no constraint keeping the two in step with
        ' TabellaArticoli.
        Dim TabellaLotti As New DataTable
        TabellaLotti.TableName = "TabellaLotti"
        TabellaLotti.Columns.Add("Indice", Type.GetType("System.Int64"))
        TabellaLotti.Columns.Add("NumeroLotto", Type.GetType("System.String"))
        ' ScadenzaLotto is stored as a String, so ordering by it is textual. That order matches
        ' the chronological one only when every value uses the same fixed-width, year-first
        ' layout.
        TabellaLotti.Columns.Add("ScadenzaLotto", Type.GetType("System.String"))
        TabellaLotti.Columns.Add("Attivo", Type.GetType("System.Byte"))
        TabellaLotti.Columns.Add("IndiceArticoloAssociato", Type.GetType("System.Int64"))
        TabellaLotti.Columns.Add("CodiceArticoloAssociato", Type.GetType("System.String"))

        ' TabellaDistintaBase has no Indice column of its own. Rows are told apart only by the
        ' pair IndiceArticoloComposto and IndiceArticolo, and with no key set, the same pair may
        ' appear on more than one row.
        Dim TabellaDistintaBase As New DataTable
        TabellaDistintaBase.TableName = "TabellaDistintaBase"
        TabellaDistintaBase.Columns.Add("IndiceArticoloComposto", Type.GetType("System.Int64"))
        TabellaDistintaBase.Columns.Add("CodiceArticoloComposto", Type.GetType("System.String"))
        TabellaDistintaBase.Columns.Add("DescrizioneArticoloComposto", Type.GetType("System.String"))
        TabellaDistintaBase.Columns.Add("IndiceArticolo", Type.GetType("System.Int64"))
        TabellaDistintaBase.Columns.Add("CodiceArticolo", Type.GetType("System.String"))
        TabellaDistintaBase.Columns.Add("DescrizioneArticolo", Type.GetType("System.String"))
        TabellaDistintaBase.Columns.Add("UMArticolo", Type.GetType("System.String"))
        TabellaDistintaBase.Columns.Add("QuantitaArticolo", Type.GetType("System.Decimal"))
        TabellaDistintaBase.Columns.Add("PrezzoArticolo", Type.GetType("System.Decimal"))
        TabellaDistintaBase.Columns.Add("Ordinamento", Type.GetType("System.Int64"))
        ' NascondiCodiceEDescrizioneKIT is a Byte and Listino is text, so both follow the same
        ' type rules as the other Byte and String columns in this DataSet.
        TabellaDistintaBase.Columns.Add("NascondiCodiceEDescrizioneKIT", Type.GetType("System.Byte"))
        TabellaDistintaBase.Columns.Add("Listino", Type.GetType("System.String"))

        ' In TabellaFornitoriArticoli, the price and the two discounts are Decimal, while
        ' ScontoFornitoreTEXT holds text alongside them. No Expression ties the text to the
        ' numbers.
        Dim TabellaFornitoriArticoli As New DataTable
        TabellaFornitoriArticoli.TableName = "TabellaFornitoriArticoli"
        TabellaFornitoriArticoli.Columns.Add("Indice", Type.GetType("System.Int64"))
        TabellaFornitoriArticoli.Columns.Add("CodiceArticoloAssociato", Type.GetType("System.String"))
        TabellaFornitoriArticoli.Columns.Add("IndiceFornitore", Type.GetType("System.Int64"))
        TabellaFornitoriArticoli.Columns.Add("CodiceFornitore", Type.GetType("System.String"))
        TabellaFornitoriArticoli.Columns.Add("Fornitore", Type.GetType("System.String"))
        TabellaFornitoriArticoli.Columns.Add("CodiceArticoloFornitore", Type.GetType("System.String"))
        TabellaFornitoriArticoli.Columns.Add("PrezzoFornitore", Type.GetType("System.Decimal"))
        TabellaFornitoriArticoli.Columns.Add("Sconto1Fornitore", Type.GetType("System.Decimal"))
        TabellaFornitoriArticoli.Columns.Add("Sconto2Fornitore", Type.GetType("System.Decimal"))
        ' IndiceArticoloAssociatoOK is an Int64 kept next to the String CodiceArticoloAssociato.
        ' Nothing in the schema keeps the two consistent, so code that writes one must write the
        ' other too.
        TabellaFornitoriArticoli.Columns.Add("IndiceArticoloAssociatoOK", Type.GetType("System.Int64"))
        TabellaFornitoriArticoli.Columns.Add("ScontoFornitoreTEXT", Type.GetType("System.String"))

        ' Tables are added only after every schema is built, and Add appends, so positions in
        ' DataSetGenericoDiAppoggio.Tables follow this order. TabellaVariabili is Tables(0),
        ' TabellaIva is Tables(2), TabellaArticoli is Tables(16) and TabellaFornitoriArticoli is
        ' Tables(20). Inserting a new Add in the middle shifts the index of every table after it.
        DataSetGenericoDiAppoggio.Tables.Add(TabellaVariabili)
        DataSetGenericoDiAppoggio.Tables.Add(TabellaUM)
        DataSetGenericoDiAppoggio.Tables.Add(TabellaIva)
        DataSetGenericoDiAppoggio.Tables.Add(TabellaPagamenti)
        DataSetGenericoDiAppoggio.Tables.Add(TabellaBanche)
        DataSetGenericoDiAppoggio.Tables.Add(TabellaDicitureDocumenti)
        DataSetGenericoDiAppoggio.Tables.Add(TabellaMagazzini)
        DataSetGenericoDiAppoggio.Tables.Add(TabellaMassimaliEnasarco)
        DataSetGenericoDiAppoggio.Tables.Add(TabellaTipologieDiarioPresenze)
        DataSetGenericoDiAppoggio.Tables.Add(TabellaAgenti)
        DataSetGenericoDiAppoggio.Tables.Add(TabellaArticoliCheNonMovimentano)
        DataSetGenericoDiAppoggio.Tables.Add(TabellaTipologieDocumenti)
        DataSetGenericoDiAppoggio.Tables.Add(TabellaVettori)
        DataSetGenericoDiAppoggio.Tables.Add(TabellaAutomezzi)
        DataSetGenericoDiAppoggio.Tables.Add(TabellaCommesse)
        DataSetGenericoDiAppoggio.Tables.Add(TabellaAnagrafiche)
        DataSetGenericoDiAppoggio.Tables.Add(TabellaArticoli)
        DataSetGenericoDiAppoggio.Tables.Add(TabellaDestinazioniAnagrafica)
        DataSetGenericoDiAppoggio.Tables.Add(TabellaLotti)
        DataSetGenericoDiAppoggio.Tables.Add(TabellaDistintaBase)
        ' After this Add the set holds 21 tables, all empty, because nothing in this routine loads
        ' rows.
        DataSetGenericoDiAppoggio.Tables.Add(TabellaFornitoriArticoli)
    End Sub

End Module
