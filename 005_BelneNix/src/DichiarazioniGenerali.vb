Imports MySql.Data.MySqlClient

''' <summary>
''' Every member of a Module is Shared, so there is one copy per process and all forms read and
''' write the same values. Field initializers run in declaration order when the module is
''' initialized, so an initializer can rely only on fields declared above it. None of these fields
''' is locked, so a value written on a worker thread and read on the UI thread is only ordered by
''' whatever the caller does.
''' </summary>
Module DichiarazioniGenerali

#Region "Discriminanti"
    'Indica il nome del software utilizzato in tutta la procedura
    Public Const g_NomeSoftware = "BelneNix"

    'Indica l'icona da utilizzare per tutti i form dell'applicativo (ove impostato)
    Public g_IconaForm As System.Drawing.Icon
    'Indica se è stata tentata l'impostazione dell'icona per il form
    Public g_IconaFormImposta As Boolean

    'Riporta la stringa di connessione al database da utilizzare
    Public g_StringaConnessioneDB As String
    ''' <summary>
    ''' Kept separate from g_StringaConnessioneDB so that a second MySqlConnection can be opened
    ''' with its own settings.
    ''' </summary>
    Public g_StringaConnessioneDB_FILE As String

    'Riporta la stringa di connessione al database utenti da utilizzare
    Public g_StringaConnessioneDBUtenti As String = My.Settings.StringaConnessioneDBUtenti

    'Riporta la stringa di connessione al database gestione interventi da utilizzare
    Public g_StringaConnessioneDBGestioneInterventi As String = My.Settings.StringaConnessioneDBGestioneInterventi

    Public g_StringaConnessioneDBStatistiche As String

    ''' <summary>
    ''' Its connection type is not fixed here. If it feeds ConnessioneDBL, which is an
    ''' OleDbConnection, it must use OleDb syntax.
    ''' </summary>
    Public g_StringaConnessioneDBL As String

    'Riporta la release precedente all'ultimo aggiornamento del database (se l'aggiornamento non è stato eseguito corrisponde alla release attuale)
    Public g_ReleasePrimaDiAggiornamento As String

    'Indica il tipo del database utilizzato (Autonomo, View, Remoto, DBCA)
    Public g_TipoDatabase As String

    'Indica il link (indirizzo) del sito Sollerix
    Public Const g_SitoWebSollerix = "https://www.gestionale-fatture.example"

    'Indica il tipo di aggiornamento database che dovrà essere eseguito (Completo, Parziale, Nessuno)
    Public g_TipoAggiornamentoDatabase As String

    'Indica la versione minima che deve essere utilizzata per poter aprire il database (se non presente parametro è Nessuno, si tratta quindi di una licenza che non ha un database)
    Public g_VersioneMinima As String

    'Indica la versione installata su web
    Public g_VersioneOnLine As String

    'Riporta la data certa contenuto nel parametro remoto (ricevuta dal web)
    Public g_DataCerta As String

    'Indica l'indirizzo del server del database da aprire
    Public g_IPServer As String

    'Indica l'Account (indicato nel parametro remoto sul sito) per il quale utilizzare le credenziali di accesso al database 
    Public g_Account As String

    'Indica il nome dell'eventuale database per il quale effettuare l'accesso
    Public g_NomeDatabase As String

    'Indica il nome dell'utenza che ha accesso al database (lo stesso per il quale utilizza corrente account)
    Public g_UtenteDatabase As String

    'Riporta la password dell'Account corrente
    Public g_PasswordAccount As String

    'Riporta la partita Iva (o codice fiscale) indicata nel file Datibase per abbinare il database corrente sul web
    Public g_PIva As String

    'Riporta il messaggio di licenza (tipo di licenza e versione corrente) Autonomo / Account / Accessorio
    Public g_MessaggioLicenza As String
    'Indica se dovrà apparire venendo impostato a 1 prima del caricamento dei Menu
    Public g_MessaggioBloccanteLicenza As Integer

    'Indica l'indirizzo di accesso al database MySQL per il database accessorio/aggiornamenti locale
    Public g_IPMySqlLocale As String
    'Indica la porta di comunicazione al database MySQL per il database accessorio/aggiornamenti locale
    Public g_PortaMySqlLocale As String
    'Indica il nome del database MySQL per il database accessorio/aggiornamenti locale
    Public g_NomeDatabaseMySqlLocale As String
    'Indica l'utente del database MySQL da utilizzare per il database accessorio/aggiornamenti locale
    Public g_UtenteDatabaseMySqlLocale As String
    'Indica la password dell'utente del database MySQL da utilizzare per il database accessorio/aggiornamenti locale
    Public g_PasswordUtenteMySqlLocale As String


    'Indica il testo da visualizzare nel messaggio di attesa in fase di prima configurazione (dopo aver scaricato i dati dal server web)
    Public g_DicituraComunicazioneDatabaseWeb As String
    'Indica se dovrà chiudere il form della comunicazione (si imposta dal form della comunicazione stessa in funzione al tipo di dati ricevuti
    Public g_ChiudiFormComunicazioneDatabaseWeb As Boolean

    'La procedura di aggiornamento che si occupa di rivedere tutti i database, prevede 171 passaggi (per poter gestire una progress bar che dovrà terminare al 100%
    Public Const g_MassimoValoreProgressBarAggionamento = 171

    'La procedura di creazione di un database vuoto, prevede 89 passaggi (per poter gestire una progress bar che dovrà terminare al 100%
    Public Const g_MassimoValoreProgressBarCreazioneDatabase = 89

    Public g_AggiornaElencoAutomezzi As Boolean
    'Indica la password di tutti gli archivi crittografato
    Public Const g_PasswordArchivio = "<ARCHIVE_PASSWORD>"

    'Riporta il percorso dell'archivio comuni sia in caso di funzionamento in rete (in una cartella condivisa) o in locale
    Public g_PercorsoArchivioComuni As String

    'Riporta il nome della variabile letta dal file Configurazioni
    Public g_NomeVariabile As String
    'Riporta il valore della variabile nome
    Public g_ValoreVariabile As String

    'Riporta la versione del database prima dell'eventuale aggiornamento
    Public g_VersioneDatabasePrimaDellAggiornamento As String
    'Indica se è stato eseguito un aggiornamento del database per l'apertura di questo
    Public g_EseguitoAggiornamentoDatabase As Boolean

    'Indica se il backup automatico è andato a buon fine
    Public g_BackupAutomaticoAndatoABuonFine As Boolean

    Public g_NumeroDocumentiCreatiTMP As Integer

    'Indica i link per aprire la privacy e i termini tramite la pagina web remota
    Public g_URLTerminiECondizioniIubenda As String
    Public g_URLPrivacyPolicyIubenda As String

    Public g_URLNominaResponsabileIubenda As String

    'Indica se il consenso privacy è stato letto, verificato o non ancora rilevato)
    Public g_PrivacyPolicyAccettateSulDatabase As Boolean

#End Region

#Region "Dichiarazioni"
    'Indica la dicitura intestazione del MessageBox in cui viene segnalato il rischio di apertura senza licenza (principalmente documenti, magazzino)
    Public Const g_DicituraMessaggioAvvisoFunzioneRiservataALicenza = "Attenzione! Licenza necessaria per utilizzare questa funzionalità." & vbNewLine & "Non essendo presente una licenza d'uso, verrà aperta in modalità limitata."

#End Region


    Public URLGeneraleFTP As String
    Public UrlFTP As String
    Public UserFTP As String = "<FTP_USER>"
    Public PasswordFTP As String = "<FTP_PASSWORD>"

    ''' <summary>
    ''' Holds which caller opened the attachments window. It reads Nothing until a caller sets it.
    ''' </summary>
    Public g_ChiChiamaFinestraAllegati As String

#Region "Configurazioni"

    'Riporta il nome del database indicato nelle Configurazioni per il database corrente
    Public g_NomeBaseDataBase As String = "Azienda1"
    'Riporta il file di Configurazione per il database corrente
    Public g_FileConfigurazioni As String = "Config-BelneNix.ini"

#End Region

    'Indica se vi è la gestione agenti
    Public g_EsistenzaAgenti As Boolean
    'Indica se è stata fatta una modifica al valore Agente di una anagrafica e si dovrà ricaricare la combo con gli agenti in documenti al rientro
    Public g_RicaricaComboAgentiInDocumenti As Boolean

    'Indica se all'uscita dalla modifica di un PIva con formato nazionale si dovrà aggiornare l'anagrafica con gli eventuali dati mancanti
    Public g_AggiornamentoDatiAnagraficaTramiteWebService As Boolean
    'Indica se, alla modifica del Lavoro in Schede in Produzione si dovrà pubblicare anche sul web lo stato del Lavoro relativo ad ogni modifica della Scheda in Produzione
    Public g_PubblicaStatoRiparazione As Boolean
    'Indica se, cliccando sul pulsante Notifica di un Lavoro, si dovrà permettere l'invio di una mail di comunicazione al Cliente.
    Public g_InviaMailAClienteRiparazioni As Boolean

    'Indica se in ogni nuova esportazione di documento in PDF si dovrà visualizzare la richiesta di modalità di esportazione (Unione unico file, unione per Cliente, singoli documenti)
    Public g_EsportazioneMultiplaDocumentiInPDF As Boolean
    'Riporta il nome del file da esportare in PDF creato con la stampa unione in unico file di più documenti
    Public g_NomeFileDaEsportareInPDF As String
    'Riporta il percorso in cui viene esportato il file PDF contenente più documenti quando viene effetuta l'esportazione multipla
    Public g_PercorsoFileDaEsportareInPDF As String

    'Indica i giorni entro la quale segnalare che l'ultimo aggiornamento è piuù vecchio di tot giorni
    Public g_GiorniAvvisoAggiornamenti As Integer

    'Nella pagina principale (Avvio) andrà inserito il codice del documento selezionato nella griglia principale per poterlo utilizzare poi per il suo ricaricamento dopo la modifica o l'inserimento.
    Public g_CodiceDocumentoSelezionatoInGrigliaAvvio As String
    'Tabella in cui inserire il nome delle versioni che restano senza aggiornamento (non cambia nulla dalla versione precedente)
#Region "Tabella disabilità aggiornamento"
    ''' <summary>
    ''' Bound 100 means 101 slots, indexes 0 to 100. Unused slots hold Nothing, not an empty string.
    ''' </summary>
    Public VVersioniDaNonAggiornare(100) As String
#End Region

    'Riporta le informazioni relativi all'anagrafica da associare al codice da creare tramite QRCode
    Public g_RagioneSocialeQRCode As String
    ''' <summary>
    ''' Fields for the QR code anagrafica, each Nothing until filled.
    ''' </summary>
    Public g_IndirizzoQRCode As String
    Public g_CapQRCode As String
    Public g_ComuneQRCode As String
    Public g_ProvinciaQRCode As String
    Public g_PartitaIvaQRCode As String
    Public g_CodiceFiscaleQRCode As String
    Public g_CodiceDestinatarioQRCode As String
    Public g_PECQRCode As String
    'Indica la provenienza della pagina Stampa Etichette da utilizzarsi nelle creazione etichette dai documenti (o dagli articoli) oppure da Anagrafiche
    Public g_ChiChiamaStampaEtichetteNEW As String

    ''' <summary>
    ''' Held as String, unlike the Long Indice fields elsewhere in this module, so comparing it with
    ''' them needs a conversion.
    ''' </summary>
    Public g_IndiceEtichetta As String

    'Indica se un qualsiasi Memo è stato modificato e non salvato
    Public g_MemoInseritaModificata As Boolean
    'Indica l'Ordinamento dei documenti ad accesso nella pagina principale
    Public g_OrdinamentoDocumentiAvvio As String

    'Indica se è stato cliccato sul pulsant Aggiorna Database dalla pagina delle configurazioni.
    Public g_CliccatoSuAggiornaDBDaConfigurazioni As Boolean

    'Indica se è stata modificata la data di scadenza di Commesse
    Public g_ModificataScadenzaCommessa As Boolean

    'Riporta se si sta per creare un documento con la procedura di raggruppamento dei documenti.
    'In tal caso dovrà rimandare i messaggi di errore durante la registrazione e attendere che tutto sia ok
    Public g_RaggruppamentoDocumentiInCorso As Boolean

    'Indica il nome delle condizioni da allegare al termine della stampa di un documento (condizioni di vendita o di noleggio, ad esempio negli ordini o nei DDT)
    Public g_NomeCondizioniDaAllegare As String

#Region "Configurazioni"
    'Riporta la Partita Iva indicata in configurazioni per il database corrente
    Public g_PartitaIvaInseritaInConfigurazioni As String
    'Riporta la Codice Fiscale indicata in configurazioni per il database corrente
    Public g_CodiceFiscaleInseritoInConfigurazioni As String
    'Riporta la provincia indicata in configurazioni per il database corrente
    Public g_ProvinciaInseritaInConfigurazioni As String
    'Riporta la Ragione Sociale indicata in configurazioni per il database corrente
    Public g_RagioneSocialeInseritaInConfigurazioni As String
    'Riporta l'Indirizzo indicato in configurazioni per il database corrente
    Public g_IndirizzoInseritoInConfigurazioni As String
    'Riporta il Cap indicato in configurazioni per il database corrente
    Public g_CapInseritoInConfigurazioni As String
    'Riporta il Comune indicato in configurazioni per il database corrente
    Public g_ComuneInseritoInConfigurazioni As String
    'Riporta la Nazione indicata in configurazioni per il database corrente
    Public g_NazioneInseritoInConfigurazioni As String
    'Riporta la Prima Riga della fattura indicata in configurazioni per il database corrente
    Public g_Riga1InseritoInConfigurazioni As String
    'Riporta la Seconda Riga della fattura indicata in configurazioni per il database corrente
    Public g_Riga2InseritoInConfigurazioni As String
    'Riporta la Terza Riga della fattura indicata in configurazioni per il database corrente
    Public g_Riga3InseritoInConfigurazioni As String
    'Riporta la PEC indicata in configurazioni per il database corrente
    Public g_PECInseritaInConfigurazioni As String

#End Region

    'Indica se visualizzare anche se vuoto lo spazio (20%) da riservare all'immagine di fine pagina 
    Public g_VisualizzaImmagineFinePaginaInDocumenti As Boolean

    'Indica, se presente, che un articolo è composto ed in tal caso bisognerà aggiornare il suo prezzo in acquisto in funzione alla somma (ponderata) dei suoi componenti.
    Public g_AggiornaAutomaticamentePrezziArticoliComposti As Boolean

    'Salvo qui il valore dell'ultimo prezzo inserito in Vendita in Documenti, da inserire automaticamente alla creazione di un articolo,
    'così da semplificarne l'inserimento nel caso questo non sia ancora presente in magazzino
    Public g_UltimoPrezzoArticolo As Double
    'Salvo qui il valore dell'ultimo Sconto Testuale inserito in Vendita in Documenti, da inserire automaticamente alla creazione di un articolo,
    'così da semplificarne l'inserimento nel caso questo non sia ancora presente in magazzino
    Public g_UltimoScontoTEXTArticolo As String
    'Salvo qui il valore dell'ultimo Sconto 1 inserito in Vendita in Documenti, da inserire automaticamente alla creazione di un articolo,
    'così da semplificarne l'inserimento nel caso questo non sia ancora presente in magazzino
    Public g_UltimoSconto1PrezzoArticolo As Double
    'Salvo qui il valore dell'ultimo Sconto 2 inserito in Vendita in Documenti, da inserire automaticamente alla creazione di un articolo,
    'così da semplificarne l'inserimento nel caso questo non sia ancora presente in magazzino
    Public g_UltimoSconto2PrezzoArticolo As Double
    'Salvo qui il valore dell'ultimo Tipo Prezzo inserito in Vendita in Documenti, da inserire automaticamente alla creazione di un articolo,
    'così da semplificarne l'inserimento nel caso questo non sia ancora presente in magazzino
    Public g_UltimoTipoPrezzoArticolo As String

#Region "Fatturazione Elettronica"

    'Riporta il nome dei CSS che dovranno essere utilizzati dall'applicazione per generare, a partire da questi, la fattura elettronica dallo XML
    Public Const g_NomeFileCSSFatturaElettronicaSDI11 As String = "fatturaPA_v1_1.xsl"
    ''' <summary>
    ''' Version 1.2.1 stylesheet; the SDI11 constant above names the version 1.1 one. These are bare
    ''' file names with no folder.
    ''' </summary>
    Public Const g_NomeFileCSSFatturaElettronica As String = "fatturaPA_v1_2_1.xsl"
    Public Const g_NomeFileCSSFatturaElettronicaPR As String = "fatturaordinaria_v1_2_1.xsl"
    Public Const g_NomeFileCSSFatturaElettronicaNS As String = "NS_v1_1.xsl"
    Public Const g_NomeFileCSSFatturaElettronicaMC As String = "MC_v1_1.xsl"
    Public Const g_NomeFileCSSFatturaElettronicaRC As String = "RC_v1_1.xsl"
    Public Const g_NomeFileCSSFatturaElettronicaNE As String = "NE_v1_0.xsl"
    Public Const g_NomeFileCSSFatturaElettronicaDT As String = "DT_v1_0.xsl"
    Public Const g_NomeFileCSSFatturaElettronicaMT As String = "MT_v1_1.xsl"
    Public Const g_NomeFileCSSFatturaElettronicaSemplificata As String = "FSM_10.xsl"
    'Indica l'indice della Fattura che bisognerà esportare ed inviare con la nuova proceduraInviaEsportaFattura.oxt
    Public g_IndiceFatturaDaEsportareInviare As Long
    'Riporta le informazioni per la Descrizione della Fattura o Nota di Credito Elettronica
    Public g_DescrizionwFatturaDaEsportareInviare As String
    'Indica se il documento andrà esportare (senza bisogno di caricare sul Portale di Fatturazione Elettronica) oppure anche inviarlo
    Public g_InviaEsportaFattura As String
    'Indica il percorso di esportazione del file Fattura PA generato
    Public g_PercorsoDiEsportazioneFattura As String
    'Indica il comando inviato da InviaEsportaFattura.oxt con cui esportare, se inviare (ed esportare) o solo importare la fattura elettronica e la nota di credito elettronica
    Public g_Comando As String
    'Riporta il codice identificativo del database corrente, utilizzato ora principalmente nella definizione dell'identificativo aziendale 2c Solution (Fattura Elettronica)
    Public g_CodiceIdentificativoDB As String

#End Region

#Region "Totali in Minuscolo"
    'Se vera indica di utilizzare il principio di visualizzare in minuscolo le voci Totale Iva e Totale Documento in Documenti
    Public g_SezioneTotaliInMinuscolo As Boolean
#End Region

    ''' <summary>
    ''' Double, 0 until loaded.
    ''' </summary>
    Public g_PercentualeCalcoloRitenutaProposta As Double
    'Indica il percentuale da proporrre per il calcolo dell'Enasarco
    Public g_PercentualeCalcoloEnasarcoProposto As Double
    ''' <summary>
    ''' The price and discounts of the article last found by a search. Prices and numeric discounts
    ''' are Double; the text discount is String.
    ''' </summary>
    Public g_PrezzoArticoloCercato As Double
    Public g_Sconto1ArticoloCercato As Double
    Public g_Sconto2ArticoloCercato As Double
    Public g_ScontoTEXTArticoloCercato As String

#Region "Dichiarazioni trasporto"
    'Parametri necessari alla procedure a compilazione automatica delle Dichiarazioni di trasporto

    'Indica se, non spuntando alcun spostamento nella voce Modifica magazzino e cliccare su Conferma, questa dovrà visualizzare il relativo messaggio o essere esclusa per sempre o fino al prossimo reset
    Public g_NonvisualizzareMsgBoxConfermaRegistrazioneSpostamentoArticoli As Boolean


    'Indica se i dati delle configurazioni non sono stati trovati
    Public g_RecordConfigurazioniNonTrovato As Boolean

#End Region

    'Indica se dovrà eseguire l'aggiornamento del database relativamente alla FRMCaricaListaAppuntamenti_Load
    Public NonEseguireCaricaAppuntamenti As Boolean

#Region "WebServices"
    ''' <summary>
    ''' Every field in this region reads Nothing until a web service reply has been stored.
    ''' </summary>
    Public g_EsitoRichiestaDatiAnagraficiWebService As String
    Public g_RagioneSocialeWebService As String
    Public g_IndirizzoWebService As String
    Public g_CapWebService As String
    Public g_ComuneWebService As String
    Public g_ProvinciaWebService As String
    Public g_PartitaIvaWebService As String
    Public g_CodiceFiscaleWebService As String

    ''' <summary>
    ''' Report values from the web service are all Strings, including the amount and rating fields.
    ''' </summary>
    Public g_EsitoRichiestaReportAnagraficiWebService As String
    Public g_ValoreUltimaProduzione As String
    Public g_DataRegistrazionePartitaIva As String
    Public g_Rischio As String
    Public g_RischioValore As String
    Public g_ValoreRating As String
#End Region

#Region "Logo Azienda"
    Public g_EsistenzaLogoAzienda As Boolean
    Public g_LogoFullAzienda As Boolean
    'Indica se per il cliente corrente la stampa del logo azienda nell'intestazione del documento andrà utilizzata e non, indicando ad es. fogli prestampati
    Public g_VisualizzaLogoInStampaDocumenti As Boolean
#End Region

#Region "Immagine fine documenti"
    'Indica se è presente l'immagine (ridimensionata in formato A4) da utilizzare per la stampa della immagine fine pagina con Template Vuoto (senza intestazione, prefisso, prezzi)
    Public g_EsistenzaImmagineFinePaginaDocumenti As Boolean
    'Indica se è presente l'immagine (ridimensionata in formato A5) da utilizzare per la stampa della immagine fine pagina con Template Vuoto (senza intestazione, prefisso, prezzi)
    Public g_EsistenzaImmagineFinePaginaDocumentiA5 As Boolean
    ''' <summary>
    ''' Hold a file name as text only; they do not keep the image loaded.
    ''' </summary>
    Public g_FileImmagineFinePaginaDocumentiTmp As String
    Public g_FileImmagineFinePaginaDocumentiA5Tmp As String
#End Region

#Region "Cliente Generico"
    ''' <summary>
    ''' A Long that reads 0 until assigned. Code that uses it before the generic customer is looked
    ''' up gets 0.
    ''' </summary>
    Public g_IndiceClienteGenerico As Long

    ''' <summary>
    ''' Const values are compiled into every place that uses them. Changing the text here takes
    ''' effect only after a rebuild, and it must stay identical to the stored record it is compared
    ''' with.
    ''' </summary>
    Public Const g_NomeClienteGenerico = "CLIENTE GENERICO"
    Public Const g_CodiceClienteGenerico = "CLIGEN"

#End Region

    'Indice da copiare in una nuova anagrafica, inserendo nuovo codice e ragione sociale
    Public g_IndiceAnagraficaCopiata As Long
    'In alcuni casi inibisce parzialmente la procedura di acquisizione valori in un documento da parte della pagina anagrafica
    Public g_AnagraficaRichiamataDaDocumento As Boolean

    'In alcuni casi inibisce parzialmente la procedura di acquisizione valori in una cheda Assistenza da parte della pagina anagrafica
    Public g_AnagraficaRichiamataDaSchedaAssistenza As Boolean

#Region "Partita Iva e Codice Fiscale"
    'Inserisce quando viene creata una nuova anagrafica il carattere IT prima della Partita Iva o solo cifre
    Public g_PIvaConIT As Boolean
#End Region
    'Indica il codice documento predefinito da visualizzare nella pagina Documenti
    Public g_CodiceDocumentoPredefinito As String

#Region "Cassa e INPS per la gestione spese connesse al documento"
    'Indica il percentuale da utilizzare come proposta di inserimento di Cassa Previdenziale presente (6%, 8%, ... 20%) 
    'o Ritenuta Previdenziale (indice di tutte le ritenute previdenziali).
    Public g_PercentualeContributoCassaPrevidenziale As Double
    'Indica il percentuale da utilizzare come proposta di inserimento di Rivalsa INPS in Documenti
    Public g_PercentualeRivalsaINPS As Double

    'Indica il codice della prima riga di DDT che nella stampa dovrà essere interpretata come Rivalsa INPS
    Public g_CodiceRigaRivalsaINPS As String
    'Indica il codice della prima riga di DDT che nella stampa dovrà essere interpretata come Contributo di cassa
    Public g_CodiceRigaContributoCassaPrevidenziale As String

    'Indica il tipo di cassa previdenziale da utilizzare quando viene creata una fattura PA e si prende in considerazione il rigo con Descrizione=Bollo se presnte (e non ci siano altri valori di bollo specificati)
    Public g_TipoCassaFatturaPA As String
#End Region

#Region "Macro"
    'Indica se le macro testuali andranno abilitate o no (sono abilitate se presente un Pagamento con le Rate Intelligenti)
    Public g_AbilitaMacro As Boolean
    Public g_InserisciCassaMacro As Boolean
    Public g_AbilitaRitenutaCassaMacro As Boolean
    'Indica se la macro INPS è abilitata (non intestatario P.IVA)
    Public g_InserisciINPSMacro As Boolean
    'Indica se può essere inserita la ritenuta o no (solo in Fatture se selezionata come modulo, ed essendo intestatario P. IVA)
    Public g_AbilitaRitenutaMacroINPS As Boolean
    Public g_ApplicaRitenutaATutteLeRigheMacro As Boolean
#End Region

    'Indica se il magazzino presente nella schermata principale dovrà aggiornarsi
    Public g_AggiornaF_MagazzinoInActivated As Boolean
    'Indica se l'array della tabella principale in cui sono contenuti la Scheda e Ragione Sociale delle anagrafiche dovrà essere aggiornata
    Public g_AggiornaF_ElencoAnagraficheInActivated As Boolean
    'Indica se la griglia relativa ai documenti dovrà essere aggiornata
    Public g_AggiornaF_ElencoDocumentiInActivated As Boolean
    'Indica se l'elenco delle schede di produzione andrà ricaricato
    Public g_AggiornaF_ElencoSchedeProduzioneInActivated As Boolean
    'Indica se le date e gli importi dello scadenzario potrà essere aggiornata e ricaricata nella parte finale del form FRMAvvio
    Public g_AggiornaF_ScadenzarioInActivated As Boolean
    'Indica se situazione pagamenti potrà essere aggiornata e ricaricata nella parte finale del form FRMAvvio
    Public g_AggiornaF_SituazionePagamentiDocumenti As Boolean
    'Indica se la griglia relativa alle assistenze dovrà essere aggiornata
    Public g_AggiornaF_ElencoAssistenzeInActivated As Boolean

#Region "Codice Anagrafiche"
    'Indica se dovrà proporre automaticamente il prossimo codice anagrafica libero presente tra quelli creati.
    Public g_ProponiCodiceAnagraficaAutomaticamente As Boolean
#End Region

    ''' <summary>
    ''' Index, name and code of the record found by a search, all kept as String, while
    ''' g_IndiceAnagrafica is Long. Mixing the two needs a conversion.
    ''' </summary>
    Public IndiceAnagraficaRicerca As String
    Public DenominazioneAnagraficaRicerca As String
    Public CodiceAnagraficaRicerca As String

#Region "Gestione Anagrafiche"
    'Gestione del nome dei campo 1, 2, 3, 4 in anagrafiche (visualizzati e richiamabili opportunamente nella ricerca avanzata)
    Public g_NomeCampo1Anagrafica As String
    ''' <summary>
    ''' Nine custom field names exist for anagrafiche, more than the four in the comment above, and
    ''' four for articoli from g_NomeCampo1Articolo onward. Each is Nothing until a name is loaded.
    ''' </summary>
    Public g_NomeCampo2Anagrafica As String
    Public g_NomeCampo3Anagrafica As String
    Public g_NomeCampo4Anagrafica As String
    Public g_NomeCampo5Anagrafica As String
    Public g_NomeCampo6Anagrafica As String
    Public g_NomeCampo7Anagrafica As String
    Public g_NomeCampo8Anagrafica As String
    Public g_NomeCampo9Anagrafica As String
    Public g_NomeCampo1Articolo As String
    Public g_NomeCampo2Articolo As String
    Public g_NomeCampo3Articolo As String
    Public g_NomeCampo4Articolo As String

#End Region

#Region "Valorizzazioni prezzi Prevalorizzati"

    ''' <summary>
    ''' Pairs of flags, one for each price list plus acquisto, each with an Ivato twin. All are
    ''' False until loaded.
    ''' </summary>
    Public g_PredefinitoAcquisto As Boolean
    Public g_PredefinitoAcquistoIvato As Boolean
    Public g_PredefinitoVendita1 As Boolean
    Public g_PredefinitoVendita1Ivato As Boolean
    Public g_PredefinitoVendita2 As Boolean
    Public g_PredefinitoVendita2Ivato As Boolean
    Public g_PredefinitoVendita3 As Boolean
    Public g_PredefinitoVendita3Ivato As Boolean
    Public g_PredefinitoVendita4 As Boolean
    Public g_PredefinitoVendita4Ivato As Boolean
    Public g_PredefinitoVendita5 As Boolean
    Public g_PredefinitoVendita5Ivato As Boolean

#End Region

#Region "Licenza archivio senza validità"
    'Indica se all'avvio il database non ha validità
    Public g_ArchivioSenzaLicenza As Boolean
#End Region

#Region "Registro e liquidazione Iva"
    ''' <summary>
    ''' False until loaded.
    ''' </summary>
    Public g_IvaPerCassa As Boolean

    'Indica il valore minimo prodotto dalle Liquidazioni Iva per poterle traslare come credito o debito nel Mastrino Iva successivo
    Public g_ImportoMinimoLiquidazioneIva As Double
#End Region

#Region "Selezionare elemento in ListView all'accesso del FRM"
    'Indica la riga selezionata per la pagina Calcolo delle Ritenute da D'acconto
    Public g_RigaSelezionataRitenute As Long

    'Riporta la riga selezionata in Magazzino per poterla cliccare automaticamente una volta terminato il riposizionamento
    'o la modifica del magazzino e successiva modifica dell'articolo
    Public g_RigaSelezionataMagazzino As Long

    'Indica la riga selezionata in movimenti degli articoli
    Public g_RigaSelezionataMovimentiArticolo As Long

    'Indica la riga selezionata in elenco anagrafiche
    Public g_RigaSelezionataElencoAnagrafiche As Long

    'Indica la riga selezionata in elenco documenti
    Public g_RigaSelezionataElencoDocumenti As Long

    'Indica la riga selezionata in elenco assistenze
    Public g_RigaSelezionataElencoAssistenze As Long

    'Indica la riga selezionata in elenco Enasarco
    Public g_RigaSelezionataEnasarco As Long

    'Indica la riga selezionata in elenco Scheda di produzione
    Public g_RigaSelezionataElencoSchedeProduzione As Long

    'Indica la Prima Riga (da visualizzare) di una qualsiasi pagina in cui era presente una griglia
    Public g_PrimaRigaVisualizzata As Long
    'Indica la Prima Riga (da visualizzare) nei movimenti degli articoli
    Public g_PrimaRigaVisualizzataMovimentiArticolo As Long
    'Indica se aprire pagine web o file quando si clicca su Invio delle righe di allegati della pagina TopAnagrafiche e Documenti
    Public g_AperturaConInvio As Boolean
#End Region

#Region "Pagamento con eseguita la registrazione del documento"
    'Indica il pagamento da utilizzare per la definizione delle nuove rate (nell'esempio se è selezionata una sola rata presente in Pagamenti
    'con Storno di prima nota e metodo Bonifico per viceversa un pagamento con rate multiple con metodo Rimessa Diretta e Storno di prima nota non abilitato)
    Public g_CodicePagamento As String
#End Region

#Region "Codice Iva predefinita"
    'Indica la percentuale Iva proposta ad esempio nell'utilizzo della pagina Ricerca Articoli ecc.)
    Public g_CodiceIvaPredefinita As String
#End Region

    'Unita di Misura predefinita quando si crea un articolo da un documento o Barcode
    Public g_UMPredefinita As String

    ''' <summary>
    ''' Nothing until a printer name is stored.
    ''' </summary>
    Public g_StampantePredefinita As String

#Region "Custodia Riba"
    'Indica il codice della banca del cliente con cui viene generata una Distinta Riba o Effetto Cambiale Pro-Solvendo
    Public g_CodiceBancaPredefinita As String
#End Region

#Region "Formato Documento"
    'Indica il formato di come devono essere numerati i Documenti (Data / Numerazione o solo Numerazione)
    Public g_FormatoNumerazioneDocumenti As String
#End Region

    'Indica se dovrà essere possibile aggiungere un Documento non Fatturato in Raggruppamento Documenti senza necessità di controllare l'eventuale presenza del Lotto
    Public g_NessunDocumentoConGestioneLotti As Boolean

    ''' <summary>
    ''' Lot number and expiry are both Strings, so the expiry is not checked as a date here. Any
    ''' date comparison needs a parse first.
    ''' </summary>
    Public g_NumeroLottoSelezionato As String
    Public g_ScadenzaLottoSelezionato As String

#Region "Data di Riferimento Scadenza"
    'Indica la data di riferimento (Documento o Consegna) da utilizzare per la definizione della scadenza di un qualsiasi Documento.
    Public g_DataRiferimentoScadenza As String
#End Region

#Region "Magazzino"
    'Indica se esistono piu magazzini
    Public g_EsistenzaPiuMagazzini As Boolean
    'Indica il codice del magazzino corrente
    Public g_CodiceMagazzino As String
    'Indica la descrizione del magazzino corrente
    Public g_DescrizioneMagazzino As String
    'Indica se in Documenti e Raggruppamento di Documenti andrà resettata la scelta del magazzino ad ogni inserimento di un articolo
    'a meno che non rechi al proprio interno un magazzino diverso rispetto a quello predefinito in Configurazioni
    Public NonChiedereDiModificareIMgazziniDiOgniArticolo As Boolean
#End Region

    ''' <summary>
    ''' Integer, 0 until the bank count is read.
    ''' </summary>
    Public g_NumeroBanche As Integer

    'Nome del file di Fatture Elettroniche PA da esportare
    Public g_NomeFileFatturaElettronicaPADaEsportare As String

    'URL (web) contenente le istruzioni per l'esportazione e l'invio della fattura elettronica o nota di credito elettronica
    Public g_URLPaginaInformazioniFatturaElettronica As String
    Public g_URLElencoEsitiFatturePA As String
    Public g_URLInvioFatturePA As String

    'Indica la form che dovrà essere chiamata da questo nuovo form invio fatture
    Public g_ChiChiamaFormInvio As String

#Region "2C Solution"
    'Indica il codice cliente 2c Solution recuperata dal file di configurazione
    Public g_CodiceClientezalvoVo As String

    'Indica la password cifrata per la connessione ai web services della 2C Solution
    Public g_PasswordCifratazalvoVo As String

    'Indica il codice identificativo aziendale per l'invio della Fattura Elettronica o Nota di Credito Elettronica
    Public g_IdentificativoAziendaleFatturaElettronica As String

    'Indica se su web bisogna utilizzare per 2C Solution il dominio di produzione o di test (giugno 2022)
    Public g_UtilizzaWebService2CSolProduzione As Boolean = True

    ''' <summary>
    ''' Integer, 0 until a count is read. By the comment on the constant below, a new purchase may
    ''' be requested once this is 100 or fewer. With 500 documents per package, 1,200 documents make
    ''' three packages: 500, 500 and 200.
    ''' </summary>
    Public g_DocumentiResidui2CSol As Integer

    'Indica il numero dei documenti inserivili in ogni pacchetto da caricare
    Public Const g_NumeroDocumentiInPacchetto As Integer = 500
    'Indica il numero massimo dei documenti residui su Web per poter richiedere un nuovo acquisto
    Public Const g_NumeroDocumentiResiduiMaxPerPoterRiacquistare = 100
    'Indica il nome del file ini contenente la chiave da utilizzarsi su web services
    Public g_FileFEINI As String = "FE-BelneNix.ini"
    Public g_IDFE2CSOL As String
#End Region

#Region "Manutenzione WebServices"
    Public g_WebServiceInManutenzione As Boolean
    ''' <summary>
    ''' Ends with a backslash, so a file name can be appended directly. g_CartellaCondivisa and the
    ''' Temp folders further down have no trailing backslash and need one added before a file name.
    ''' </summary>
    Public g_PercorsoCartellaZip As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\Zip\"
    Public g_DicituraManutenzioneWebService As String

#End Region

    Public g_PasswordValore As String

    ''' <summary>
    ''' A Long, 0 until set.
    ''' </summary>
    Public PrimoSecondoPerProgressivoInvioEsportazioneMultiplaFatture As Long

#Region "Aggiornamento"
    'Indica se è in corso un aggiornamento delle fatture elettroniche tramite i WebService 2C Solution e se è già in corso quindi non far ripartire ancora la procedura.
    Public g_AggiornamentoSituazioneLocaleFEInCorso As Boolean
#End Region

#Region "Notifiche"
    'Permette di indicare se le notifiche possono comparire o no, siano esse provenienti da aggiornamenti o da WebServices. 
    Public g_VisualizzaNotifiche As Boolean
    'Indica il numero di fatture nuove (acquisti) appena scaricate dalla 2C Solution
    Public g_NumeroFattureNuoveRicevute As Integer
    'Indica qual'è il numero totale di ntoifiche di scarto presenti in Sospesi
    Public g_NumeroNotificheDiScartoInSospeso As Integer
#End Region

    'Indica qual dovrà essere il metodo di compressione automatico di un file zip utilizzabile nella creazione di un backup oppure per inviare una Fattura Elettronica
    Public g_MetodoDiCompressioneFile As String


    ''' <summary>
    ''' Double, 0 until an article is realigned.
    ''' </summary>
    Public g_SaldoArticoloDopoRiallineamento As Double

#Region "Combo box generica"
    Public g_RiferimentoCombo As String
#End Region

#Region "Informazioni di database"
    ''' <summary>
    ''' A Structure is a value type, so assigning it or reading it from an array or list copies both
    ''' fields. Changing the copy leaves the source untouched. A default ParametriAgente has
    ''' PercentualeProvvigione 0 and TipoProvvigione Nothing.
    ''' </summary>
    Public Structure ParametriAgente
        Public PercentualeProvvigione As Double
        Public TipoProvvigione As String
    End Structure
#End Region


#Region "Registro e liquidazione Iva"
    'Indica i valori Dare e Avere derivati dai Prodotti da Scambio in Registro Iva
    Public g_IvaVendite As Double
    ''' <summary>
    ''' Double values, so totals built by summing amounts can carry binary residue. For example, 0.1
    ''' + 0.2 gives 0.30000000000000004, so round to the currency decimals before comparing sales
    ''' with purchases or testing for zero.
    ''' </summary>
    Public g_IvaVenditeRegistrate As Double
    Public g_IvaVenditePagate As Double
    Public g_IvaAcquisti As Double
    Public g_IvaAcquistiRegistrate As Double
    Public g_IvaAcquistiPagate As Double

    Public g_AggiornaRegistroIvaPerModificaDocumento As Boolean

#End Region

#Region "Etichette pacchi"
    ''' <summary>
    ''' Sender lines for parcel labels, Nothing until set. The two Booleans start False.
    ''' </summary>
    Public g_RagioneSocialeEtichettePacchi As String
    Public g_Riga1EtichettePacchi As String
    Public g_Riga2EtichettePacchi As String
    Public g_Riga3EtichettePacchi As String
    Public g_StampaNoteEtichettePacchi As Boolean
    Public g_StampaLogoMittenteEtichettePacchi As Boolean
#End Region

#Region "Banco"
    ''' <summary>
    ''' Point-of-sale state shared between the till form and Documenti. Flags start False and
    ''' indexes 0.
    ''' </summary>
    Public g_ChiamaArticoloDaBanco As Boolean
    Public g_CodicePagamentoBanco As String
    Public g_PagamentoBanco As String
    Public g_ScontrinoPagato As Boolean
    Public g_AggiornaPulsantiBancoInActivate As Boolean
    Public g_ChiChiamaConfigurazioniBanco As String
    Public g_ScontoBanco As Double
    Public g_AbbuonoBanco As Double
    Public g_CodiceIvaScontoAbbuonoBanco As String
    Public g_ChiChiamaConfigurazioniMF As String
    ''' <summary>
    ''' Received amount and change are kept as String, while g_ScontoBanco and g_AbbuonoBanco are
    ''' Double, so any arithmetic needs a conversion that depends on the culture. For example,
    ''' "12,50" parses as 12.5 under it-IT but as 1250 under the invariant culture, where the comma
    ''' is a group separator.
    ''' </summary>
    Public g_ImportoRicevuto As String
    Public g_Resto As String
    Public g_EmessoScontrino As Boolean
    Public g_CodiceDocumentoDaCreareBanco As String
    Public g_CodiceClienteSelezionatoBanco As String
    Public g_IndiceClienteSelezionatoBanco As Long
    Public g_ProponiImportoRicevuto As Boolean
    Public g_BancoCodiceAnagrafica As String
    Public g_BancoRagioneSocialeAnagrafica As String
    Public g_BancoIndirizzoAnagrafica As String
    Public g_BancoCapAnagrafica As String
    Public g_BancoComuneAnagrafica As String
    Public g_BancoProvinciaAnagrafica As String
    Public g_BancoPartitaIvaAnagrafica As String
    Public g_BancoCodiceFiscaleAnagrafica As String
    Public g_BancoStatoAnagrafica As String
    ''' <summary>
    ''' These three flags tell Documenti which path opened it. All are False at start.
    ''' </summary>
    Public g_CreazioneDocumentoDaBanco As Boolean
    Public g_FormDocumentiApertoDaBanco As Boolean
    Public g_FormDocumentiApertoDaEvadi As Boolean
#End Region

    ''' <summary>
    ''' A Date field that is never assigned holds Date.MinValue, not Nothing in the sense of
    ''' missing. Compare against Date.MinValue to detect a start date that was never set.
    ''' </summary>
    Public g_DataInizioPrimaNota As Date
    Public g_DisabilitaCreazioneAutomaticaMovimenti As Boolean
    Public g_MovimentiInseritiConProceduraAutomatica As Integer

    ''' <summary>
    ''' The same set of values for the supplier's article.
    ''' </summary>
    Public g_PrezzoArticoloFornitore As Double
    Public g_ScontoTEXTArticoloFornitore As String
    Public g_Sconto1ArticoloFornitore As Double
    Public g_Sconto2ArticoloFornitore As Double

    ''' <summary>
    ''' Copy-article state. The index is 0 and the flag False until a copy starts.
    ''' </summary>
    Public g_DuplicaAncheComponentiArticoloComposto As Boolean
    Public g_IndiceArticoloCompostoDaCuiCopiareComponenti As Long
    Public g_NomeCodiceIdentificativoArticolo As String
    Public g_TestoEmail As String
    Public g_ModificatoMovimentoArticolo As Boolean

#Region "Stampa documenti"
    ''' <summary>
    ''' Integers start at 0, so a copy count or font size read before the print settings are loaded
    ''' is 0.
    ''' </summary>
    Public g_NumeroCopieStampaAutomaticaDocumenti As Integer
    Public g_DimensioneCarattereRigheDocumento As Integer
    Public g_DimensioneCarattereOggettoModelloSemplificato As Integer
    Public g_DimensioneCarattereDescrizioneModelloSemplificato As Integer
    Public g_StampanteStampaAutomaticaDocumenti As String
    Public g_NumeroCopieStampaDocumento As Integer
#End Region

    Public g_ChiamoLicenzaDaPrimoAvvio As Boolean
    Public g_NonVisualizzareMessaggioConfermaRegistrazioneDocumenti As Boolean
    Public g_NonVisualizzareMessaggioConfermaRiallineamentoInventario As Boolean
    Public g_CartellaUtilizzataArchiviLocale As String
    Public g_ApertoTramiteFileArchivio As Boolean

#Region "Licenza e utente"
    ''' <summary>
    ''' Version and user strings read Nothing until the licence check fills them.
    ''' </summary>
    Public g_Versione As String
    Public g_VersioneApp As String
    Public g_Utente As String
    ''' <summary>
    ''' Same as the prima nota date: Date.MinValue until loaded, which is earlier than any real
    ''' expiry.
    ''' </summary>
    Public g_ScadenzaLicenza As Date
    Public g_TipoLicenza As String
    Public g_DimensioneMaxMBAllegatiUtente As Double
    Public g_DimensioneMaxMBAllegatoUtente As Double
    Public g_BloccoFE As Boolean
    'Nome della cartella dell'applicazione in AppData (archivi temporanei)
    Public g_ApplicationNameWC As String = g_NomeSoftware
    'Immagine del banner della versione demo (F_BannerDemo)
    Public g_BannerDemo As System.Drawing.Image
#End Region

#Region "Decimali e formati"
    ''' <summary>
    ''' Counts of decimal digits. Each is 0 until the configuration is read, so formatting done
    ''' before that shows no decimals.
    ''' </summary>
    Public g_DecimaliPrezzo As Integer
    Public g_DecimaliValuta As Integer
    Public g_DecimaliQta As Integer
    Public g_DecimaliPrezzoIngresso As Integer
    Public g_DecimaliQtaIngresso As Integer
    Public g_FormatoNumeri As String
    Public g_FormatoQta As String
    Public g_FormatoValuta As String
#End Region

    Public g_RitenutaAccontoProposta As Double
    ''' <summary>
    ''' g_MassimaleEnasarco is a Double, 0 until loaded.
    ''' </summary>
    Public g_EnasarcoProposto As Double
    Public g_AbilitaEnasarco As Boolean
    Public g_MassimaleEnasarco As Double

    Public g_DisabilitaLogOperazioni As Boolean

#Region "Permessi"
    ''' <summary>
    ''' Boolean fields start False, so every area counts as not permitted until the user's
    ''' permissions are loaded. A permission added here is denied by default.
    ''' </summary>
    Public g_PermessiDocumenti As Boolean
    Public g_PermessiDocumentiRicercaAvanzata As Boolean
    Public g_PermessiAnagrafiche As Boolean
    Public g_PermessiAnagraficheRicercaAvanzata As Boolean
    Public g_PermessiScadenzario As Boolean
    Public g_PermessiStatistiche As Boolean
    Public g_PermessiAnalisi As Boolean
    Public g_PermessiMagazzino As Boolean
    Public g_PermessiTabelle As Boolean
    Public g_PermessiUtility As Boolean
    Public g_PermessiRegistroELiquidazioneIva As Boolean
    Public g_PermessiRiba As Boolean
    Public g_PermessiProvvigioniAgenti As Boolean
    Public g_PermessiRaggruppamentoDocumenti As Boolean
    Public g_PermessiBanco As Boolean
    Public g_PermessiStampaMultiplaDocumenti As Boolean
    Public g_PermessiPrimaNota As Boolean
    Public g_PermessiElencoClientiFornitori As Boolean
    Public g_PermessiDiarioPresenze As Boolean
    Public g_PermessiGestioneAutomezziAziendali As Boolean
    Public g_PermessiStampaEtichette As Boolean
    Public g_PermessiConsultazioneCommesse As Boolean
    Public g_PermessiRitenuteDAcconto As Boolean
    Public g_PermessiSollecitiPagamenti As Boolean
    Public g_PermessiCalendarioAppuntamenti As Boolean
    Public g_PermessiInterventi As Boolean
#End Region

    Public g_ClausoleRiparazioni As String
    Public g_ClausoleInterventi As String

#Region "Ricarichi prezzi"
    ''' <summary>
    ''' Each price list has an enable flag, a percentage and a price. All three start at False or 0
    ''' until set.
    ''' </summary>
    Public g_AggiornaAcquisto As Boolean
    Public g_AggiornaVendita1 As Boolean
    Public g_AggiornaVendita2 As Boolean
    Public g_AggiornaVendita3 As Boolean
    Public g_AggiornaVendita4 As Boolean
    Public g_AggiornaVendita5 As Boolean
    Public g_PercentualeRicaricoAcquisto As Double
    Public g_PercentualeRicaricoVendita1 As Double
    Public g_PercentualeRicaricoVendita2 As Double
    Public g_PercentualeRicaricoVendita3 As Double
    Public g_PercentualeRicaricoVendita4 As Double
    Public g_PercentualeRicaricoVendita5 As Double
    Public g_PrezzoRicaricoAcquisto As Double
    Public g_PrezzoRicaricoVendita1 As Double
    Public g_PrezzoRicaricoVendita2 As Double
    Public g_PrezzoRicaricoVendita3 As Double
    Public g_PrezzoRicaricoVendita4 As Double
    Public g_PrezzoRicaricoVendita5 As Double
#End Region

    ''' <summary>
    ''' The selected date is kept as a String, not a Date, so any date arithmetic needs a parse.
    ''' </summary>
    Public g_DataSelezionata As String
    Public g_NumeroTentativi As Long
    Public g_PrimoAvvio As Boolean

#Region "Indici selezionati"
    ''' <summary>
    ''' Currently selected records. Each Long reads 0 until a record is chosen, and g_CodiceArticolo
    ''' is Nothing.
    ''' </summary>
    Public g_IndiceAnagrafica As Long
    Public g_IndiceArticolo As Long
    Public g_CodiceArticolo As String
    Public g_IndiceDocumento As Long
    Public g_IndiceInventario As Long
    Public g_IndiceSchedaProduzione As Long
    Public g_IndiceSchedaSpostamentoArticoli As Long
    Public g_IndiceArticoloDaProdurre As Long
    Public g_IndiceOfferta As Long
    Public g_IndiceMemo As Long
    Public g_IndiceCommessa As Long
    Public g_IndiceAutomezzoAziendale As Long
    Public g_IndiceSchedaAssistenza As Long
#End Region

#Region "Stampa e invio"
    Public g_QuerySelezioneReport As String
    Public g_ReportStampa As String
    Public g_Allegato As String
    Public g_EmailCliente As String
    Public g_PercorsoFilePDFDaCreare As String
    Public g_FilePDFDaCreare As String
    Public g_ClientDiPostaPredefinito As String
    Public g_PercorsoAlternativoClientDiPosta As String
#End Region

#Region "Scadenza"
    ''' <summary>
    ''' One scadenza held field by field. The two Date fields start at Date.MinValue and the amounts
    ''' at 0 until a scadenza is loaded.
    ''' </summary>
    Public g_IndiceScadenza As Long
    Public g_DataScadenza As Date
    Public g_IndiceAnagraficaScadenza As Long
    Public g_AnagraficaScadenza As String
    Public g_DescrizioneScadenza As String
    Public g_RiferimentoScadenza As String
    Public g_CodiceBancaScadenza As String
    Public g_BancaScadenza As String
    Public g_CodicePagamentoScadenza As String
    Public g_PagamentoScadenza As String
    Public g_DareScadenza As Double
    Public g_AvereScadenza As Double
    Public g_StatoScadenza As String
#End Region

    Public g_TestoInformazioni As String
    Public g_ChiChiamaInformazioni As String
    Public g_CreazioneAutomaticaScadenzeDaiDocumenti As Boolean

    Public g_DataUltimoAccesso As Date
    Public g_UtilizzaDescrizioneScadenzaInPrimaNota As Boolean

#Region "Connessioni"
    ''' <summary>
    ''' Created once, when the module is initialized, with no connection string, so ConnectionString
    ''' must be set before Open. ADO.NET allows changing it only while the connection is closed, and
    ''' calling Open on an already open connection throws. Because every screen shares this one
    ''' object, a MySqlDataReader left open on it blocks any other command on the same connection
    ''' until the reader is closed.
    ''' </summary>
    Public ConnessioneDB As New MySqlConnection
    ''' <summary>
    ''' A second shared MySqlConnection, separate from ConnessioneDB, so a reader or transaction on
    ''' one does not tie up the other. The rules above apply here too: set the string while closed,
    ''' never Open twice, one open reader at a time.
    ''' </summary>
    Public ConnessioneDB_FILE As New MySqlConnection
    ''' <summary>
    ''' An OleDbConnection rather than a MySqlConnection, so its connection string follows OleDb
    ''' provider syntax, not MySQL Connector syntax. Like the two above, it starts with no
    ''' connection string.
    ''' </summary>
    Public ConnessioneDBL As New System.Data.OleDb.OleDbConnection
#End Region

    ''' <summary>
    ''' These paths are computed once at module initialization from the current user's roaming
    ''' ApplicationData folder, so each Windows user gets separate files. These declarations only
    ''' build strings and create no folder, so the BelneNix folder must exist before any of
    ''' these files is opened.
    ''' </summary>
    Public g_PercorsoDBL As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\DBLBelneNix.mdb"
    Public g_PercorsoDBFE As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\DBFE.mdb"

    Public g_PercorsoDBNSO As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\DBNSO.mdb"

    Public g_PathFileLogGenericoTXT As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\LogGenerale.txt"
    Public g_PathFileConfigurazioneRegistratoreDiCassa As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\ParametriComunicazioneFP_Epson.ini"
    Public g_FileElencoAccount As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\Account.ini"
    Public g_FileDatabaseLocaliAccesso As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\DatabaseLocaliAccesso.ini"
    Public g_PercorsoFileScontrino_Epson As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\Temp\Scontrino.ini"
    ''' <summary>
    ''' Unlike the neighbouring paths, this one resolves against the folder of the running
    ''' executable, not against the user profile. The copy in ApplicationData is the next line.
    ''' </summary>
    Public g_PercorsoArchivioComuniOLD As String = My.Application.Info.DirectoryPath & "\Comuni.mdb"
    Public g_PercorsoArchivioComuniASShared As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\Comuni.mdb"

    ''' <summary>
    ''' VB array bounds are upper indexes, not counts: (20, 2) gives 21 rows by 3 columns, so 63
    ''' cells with indexes 0 to 20 and 0 to 2.
    ''' </summary>
    Public VMagazzini(20, 2) As String

    ''' <summary>
    ''' (5000, 1) gives 5001 rows by 2 columns, so 10,002 cells. A 5002nd row, at index 5001, throws
    ''' IndexOutOfRangeException unless the array is ReDim'd first.
    ''' </summary>
    Public VArticoloPerRiallineamentiCloud(5000, 1) As String

    ''' <summary>
    ''' (100, 6) gives 101 rows by 7 columns, with indexes 0 to 100 and 0 to 6.
    ''' </summary>
    Public VRigaOFT(100, 6) As String
    'Indica gli elementi predefiniti per un qualsiasi codICE D'ESENZIONE Iva
    Public VCodiciArticoloFatturaPA(,) As String = New String(10, 2) {}

    '1 1	Nome	Valore	Visibile	Automatico	Descrizione Visibile	Nome Inserito in Dichiarazioni di trasporto	Descrizione	Deve contenere valori in lettera o numero
    Public VTabellaVariabiliNEW(100, 7) As String

    ''' <summary>
    ''' These three 2CSol folders end with a backslash, so a file name can be appended directly.
    ''' </summary>
    Public g_PercorsoCartella2CSol As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\2CSol\"
    Public g_PercorsoCartella2CSolFileDaInviareTemp As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\2CSol\FileDaInviareTMP\"
    Public g_PercorsoCartella2CSolFileDaCaricareTemp As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\2CSol\FileDaCaricareTMP\"

#Region "Colori form"
    'Indica il colore da utilizzare nella form Calendario Appuntamenti per i giorni precedenti il giorno selezionato
    Public g_ColoreAppuntamenti As System.Drawing.Color = Color.Gainsboro

    'Imposta un colore particolare per evidenziare gli Interventi in Calendario Interventi
    Public g_ColoreInterventi As System.Drawing.Color = Color.FromArgb(255, 186, 84)
    'Riporta il colore da utilizzare in ogni form per colorare il background degli elementi attinenti al Magazzino ( Dati relativi al magazzino, Dichiarazioni di trasporto, Movimenti articoli,...)
    Public g_ColoreLabelMagazzino As System.Drawing.Color = Color.FromArgb(169, 169, 169)
    'Imposta il colore in base all'identificativio dell'agente utilizzato in Anagrafiche e Calendario Interventi
    Public g_ColoreAgente As System.Drawing.Color = Color.WhiteSmoke
    'Imposta un colore di sfondo di tutto quanto lascia inserire o modificare informazioni obbligatorie (un tempo ad esempio il Cap in Anagrafiche)
    Public g_ColoreCampiObbligatori As System.Drawing.Color = Color.FromArgb(253, 248, 234)
    ''' <summary>
    ''' Three-argument FromArgb gives a fully opaque colour, with alpha 255.
    ''' </summary>
    Public g_ColoreCampiSelezioneComuni As System.Drawing.Color = Color.FromArgb(240, 240, 240)

#End Region

    'Pannello da utilizzare per poter aprire correttamente la form del Primo Avvio
    Public g_PuoiChiudereFormPrimoAvvio As Boolean = False

    ''' <summary>
    ''' Resolves to the current user's roaming ApplicationData, so despite the name each Windows
    ''' user has their own copy. There is no trailing backslash, unlike the 2CSol and Zip folders.
    ''' </summary>
    Public g_CartellaCondivisa As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix"
    Public g_CartellaCondivisaFileTemporanei As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\Temp"

#Region "MySQL Accessorio"

    ''' <summary>
    ''' Both Temp subfolders have no trailing backslash, so callers must add one before a file name.
    ''' As with the other paths, nothing here creates the folder.
    ''' </summary>
    Public g_CartellaTemporaneaBackupManuali As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\Temp\Backup"
    Public g_CartellaCondivisaFileXMLToPDF As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\Temp\FileXMLToPDF"

#End Region

#Region "Dati Anagrafici"
    'Riporta il dataset relativo alle configurazioni
    Public DataSetConfigurazioni As New DataSet
    ''' <summary>
    ''' Each DataSet and DataTable here is a single instance shared by all forms. A form holding a
    ''' reference sees later changes only while the field itself is not reassigned with New.
    ''' </summary>
    Public DataSetGenericoDiAppoggio As New DataSet
    Public DataTableArticoliDaRiallineare As New DataTable
    Public DataTableArticoliDaImpostareComeDaRiallinare As New DataTable
#End Region

#Region "Immagini"
    ''' <summary>
    ''' Images hold GDI+ resources. When a different image replaces one of these, the old one keeps
    ''' its resources until it is disposed or collected.
    ''' </summary>
    Public g_LogoAzienda As System.Drawing.Image = Nothing
    Public g_ImmagineFineDocumenti As System.Drawing.Image = Nothing
    Public g_ImmagineFineDocumentiA5 As System.Drawing.Image = Nothing
#End Region

    ''' <summary>
    ''' Created empty with no columns, so columns must be defined or filled before rows are added or
    ''' read by name.
    ''' </summary>
    Public DataTablePrezziMediArticoli As New DataTable

#Region "Tabella operazioni in corso"
    'Indica la tipologia dell'operazione da effettuare (Salvataggio, Aggiornamento databas, Backup database, ecc.)
    Public g_OperazioneDaEffettuare As String

    ''' <summary>
    ''' Values written during a database update. Each is Nothing until the update stores one.
    ''' </summary>
    Public g_ValoreConfigurazioniAggiornamentoDB As String
    Public g_ValoreAnagraficheAggiornamentoDB As String
    Public g_ValoreArticoliAggiornamentoDB As String

    'Indica di visualizzare il saldo degli articoli non Immessato
    Public g_GestioneImpegnato As Boolean

#End Region

#Region "FrmCercaInGriglia"
    ''' <summary>
    ''' Search state shared with FrmCercaInGriglia. Strings are Nothing and numbers 0 until a search
    ''' sets them.
    ''' </summary>
    Public g_NumeroMagazzini As Integer
    Public g_IndiceRicercato As Long
    Public g_Descrizione1Ricercata As String
    Public g_Descrizione2Ricercata As String
    Public g_Descrizione3Ricercata As String
    Public g_Descrizione4Ricercata As String
    Public g_StringaDaCercareInGriglia_FormCercaInGriglia As String
    Public g_CosaCercareInGriglia_FormCercaInGriglia As String

#End Region

#Region "Identificativo dell'ultimo dataset caricato"
    'Indica se il caricamento del dataset in Magazzino è ancora in corso
    Public g_CaricamentoDatasetInCorso As Boolean
#End Region

#Region "Nuove licenze abbinate a rivenditore"
    'Indica se la licenza corrente è abbinata ad un rivenditore.
    Public g_LicenzaAbbinataARivenditore As Boolean
#End Region

End Module
