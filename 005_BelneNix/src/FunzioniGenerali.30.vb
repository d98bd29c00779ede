Imports BelneNix.FunzioniGenerali
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports System.Drawing.Imaging

Partial Module FunzioniGenerali

    ''' <summary>
    ''' Reloads reference tables of DataSetGenericoDiAppoggio from the database. "Tutte" reloads
    ''' every block, and a table name reloads that block only. Any other name reloads nothing, but
    ''' g_CaricamentoDatasetInCorso is still set True and then False. Blocks run in this order, each
    ''' one clearing its in-memory table before filling it again.
    ''' </summary>
    Public Sub CaricaDatasetGenericoDiAppoggio(ByVal TabellaDaCaricare As String)
        ' ********************************************************************************************
        'Carico il DataSet Generico in base alla Tabella da Caricare
        ' ********************************************************************************************
        '
        Dim Reader As MySqlDataReader
        ' This one command is reused for every block. The MySQL connection allows only one open
        ' reader at a time, so each block must close its reader before the next ExecuteReader;
        ' otherwise that call throws.
        Dim Comando As New MySqlCommand
        Dim Quert As String
        '
        DichiarazioniGenerali.g_CaricamentoDatasetInCorso = True
        '
        'Carico i Dati della Tabella TabellaVariabili 
        If TabellaDaCaricare = "Tutte" Or TabellaDaCaricare = "TabellaVariabili" Then
            ' The table is emptied before the query. An empty database table therefore leaves an
            ' empty in-memory table rather than the old rows.
            DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaVariabili").Rows.Clear() 'Svuoto la Tabella on Memoria

            'Faccio un Ciclo della Tabella TabellaVariabili in Arrivo
            Quert = "Select * FROM TabellaVariabili "
            'Eseguo il Comando sulla Tabella SQL
            Comando.CommandText = Quert
            ' ConnessioneDB must already be open, or ExecuteReader throws. Reader.Close below
            ' closes only the reader. The connection stays open for the next block and for the
            ' caller.
            Comando.Connection = DichiarazioniGenerali.ConnessioneDB
            'Eseguo una Query
            Reader = Comando.ExecuteReader()
            ' With no rows the loop is skipped, and the table stays empty after the Clear above.
            If Reader.HasRows Then
                While Reader.Read()
                    ' Rows.Add assigns values by position. The order here must match the column
                    ' order of the in-memory table, and passing more values than it has columns
                    ' throws ArgumentException. Here four values go into NomeVariabile,
                    ' ValoreInteger, ValoreDouble and ValoreString. A NULL arrives as DBNull and
                    ' is rejected by any column that does not allow nulls.
                    DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaVariabili").Rows.Add(Reader("NomeVariabile"), Reader("ValoreInteger"), Reader("ValoreDouble"), Reader("ValoreString"))
                End While
            End If

            'Chiudo la connessione al Database
            Reader.Close()
        End If

        'Carico i Dati della Tabella UM 
        If TabellaDaCaricare = "Tutte" Or TabellaDaCaricare = "TabellaUM" Then
            ' Only active units are loaded, in Indice order.
            DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaUM").Rows.Clear() 'Svuoto la Tabella on Memoria

            'Faccio un Ciclo della Tabella UM in Arrivo
            Quert = "Select * from TabellaUM where Attiva = 1 ORDER BY Indice "
            'Eseguo il Comando sulla Tabella SQL
            Comando.CommandText = Quert
            Comando.Connection = DichiarazioniGenerali.ConnessioneDB
            'Eseguo una Query
            Reader = Comando.ExecuteReader()
            If Reader.HasRows Then
                While Reader.Read()
                    DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaUM").Rows.Add(Reader("Codice"), Reader("UM"), Reader("Predefinita"))
                    ' Predefinita may be NULL. Comparing DBNull with 1 in a late-bound comparison
                    ' throws InvalidCastException, so the test is made only on non-null values.
                    If Not IsDBNull(Reader("Predefinita")) Then
                        ' The default is not reset before the loop. If no row has Predefinita = 1,
                        ' g_UMPredefinita keeps its earlier value. If several rows have it, the
                        ' last one in Indice order wins: with Indice 2 and 5 both set, the UM of
                        ' Indice 5 is kept.
                        If Reader("Predefinita") = 1 Then DichiarazioniGenerali.g_UMPredefinita = Reader("UM") 'Preimposto in UM Predefinita
                    End If
                End While
            End If
            'Chiudo la connessione al Database
            Reader.Close()
        End If

        'Carico i Dati della Tabella Iva 
        If TabellaDaCaricare = "Tutte" Or TabellaDaCaricare = "TabellaIva" Then
            DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaIva").Rows.Clear() 'Svuoto la Tabella on Memoria

            'Faccio un Ciclo della Tabella Iva in Arrivo
            Quert = "Select * from TabellaIva where Attiva = 1 ORDER BY Indice "
            'Eseguo il Comando sulla Tabella SQL
            Comando.CommandText = Quert
            Comando.Connection = DichiarazioniGenerali.ConnessioneDB
            'Eseguo una Query
            Reader = Comando.ExecuteReader()
            If Reader.HasRows Then
                While Reader.Read()
                    DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaIva").Rows.Add(Reader("Indice"), Reader("Codice"), Reader("Valore"), Reader("DicituraInStampa"), Reader("Annotazioni"), Reader("Attiva"), Reader("Predefinita"), Reader("Detraibilita"), Reader("Classe"))
                    If Not IsDBNull(Reader("Predefinita")) Then
                        ' As with the UM, the default VAT code is not reset first, and the last
                        ' active row with Predefinita = 1 in Indice order wins.
                        If Reader("Predefinita") = 1 Then DichiarazioniGenerali.g_CodiceIvaPredefinita = Reader("Codice") 'Preimposto il Codice IVA Predefinito
                    End If
                End While
            End If
            'Chiudo la connessione al Database
            Reader.Close()
        End If

        'Carico i Dati della TabellaPagamenti
        If TabellaDaCaricare = "Tutte" Or TabellaDaCaricare = "TabellaPagamenti" Then
            ' Only active payments are loaded, in Codice order.
            DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows.Clear() 'Svuoto la Tabella on Memoria

            'Faccio un Ciclo della TabellaPagamenti in Arrivo
            Quert = "Select * from TabellaPagamenti where Attivo = 1 ORDER BY Codice "
            'Eseguo il Comando sulla Tabella SQL
            Comando.CommandText = Quert
            Comando.Connection = DichiarazioniGenerali.ConnessioneDB
            'Eseguo una Query
            Reader = Comando.ExecuteReader()
            If Reader.HasRows Then
                While Reader.Read()
                    DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows.Add(Reader("Codice"), Reader("Descrizione"), Reader("Attivo"), Reader("NumeroRate"), Reader("MesiPrimaRata"), Reader("MesiPrimaRataPiuGiorni"), Reader("MesiTraRate"), Reader("MesiTraRatePiuGiorni"), Reader("RipartizioneIva"), Reader("DecorrenzaPrimaRata"), Reader("DecorrenzaPrimaRataPiuGiorni"), Reader("ImpostaDocumentoComePagato"), Reader("TipoRiba"), Reader("TipoBonificoBancario"), Reader("Conto"), Reader("CodicePerFatturaPA"), Reader("DescrizioneSpeseIncasso"), Reader("ImportoSpeseIncasso"), Reader("CodiceIvaSpeseIncasso"), Reader("RateDiAgosto"), Reader("GiorniPosticipaAgosto"), Reader("RateDiDicembre"), Reader("GiorniPosticipaDicembre"), Reader("Indice"))
                End While
            End If
            'Chiudo la connessione al Database
            Reader.Close()
        End If

        'Carico i Dati della Tabella Banche 
        If TabellaDaCaricare = "Tutte" Or TabellaDaCaricare = "TabellaBanche" Then
            ' The count restarts at zero so that a reload does not add to the previous total. With
            ' three active banks and one inactive one, g_NumeroBanche ends at 3.
            DichiarazioniGenerali.g_NumeroBanche = 0
            DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaBanche").Rows.Clear() 'Svuoto la Tabella on Memoria

            'Faccio un Ciclo della Tabella Banche in Arrivo
            Quert = "Select * from TabellaBanche where Attiva = 1 ORDER BY Indice "
            'Eseguo il Comando sulla Tabella SQL
            Comando.CommandText = Quert
            Comando.Connection = DichiarazioniGenerali.ConnessioneDB
            'Eseguo una Query
            Reader = Comando.ExecuteReader()
            If Reader.HasRows Then
                While Reader.Read()
                    DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaBanche").Rows.Add(Reader("Codice"), Reader("Banca"), Reader("Agenzia"), Reader("Iban"), Reader("Bic"), Reader("Attiva"), Reader("Predefinita"), Reader("Conto"), Reader("SIA"))
                    DichiarazioniGenerali.g_NumeroBanche = DichiarazioniGenerali.g_NumeroBanche + 1
                    If Not IsDBNull(Reader("Predefinita")) Then
                        ' The default bank code is not reset. With no default row it keeps its
                        ' earlier value, and with several the last one in Indice order wins.
                        If Reader("Predefinita") = 1 Then DichiarazioniGenerali.g_CodiceBancaPredefinita = Reader("Codice") 'Preimposto il Codice Banca Predefinito
                    End If
                End While
            End If
            'Chiudo la connessione al Database
            Reader.Close()
        End If

        'Carico i Dati della Tabella Diciture Documenti
        If TabellaDaCaricare = "Tutte" Or TabellaDaCaricare = "TabellaDicitureDocumenti" Then
            ' Only active document wordings are loaded, in Indice order.
            DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaDicitureDocumenti").Rows.Clear() 'Svuoto la Tabella on Memoria

            'Faccio un Ciclo della Tabella Diciture Documenti in Arrivo
            Quert = "Select * from TabellaDicitureDocumenti where Attiva = 1 ORDER BY Indice "
            'Eseguo il Comando sulla Tabella SQL
            Comando.CommandText = Quert
            Comando.Connection = DichiarazioniGenerali.ConnessioneDB
            'Eseguo una Query
            Reader = Comando.ExecuteReader()
            If Reader.HasRows Then
                While Reader.Read()
                    DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaDicitureDocumenti").Rows.Add(Reader("Codice"), Reader("Dicitura"), Reader("Attiva"))
                End While
            End If
            'Chiudo la connessione al Database
            Reader.Close()
        End If

        'Carico i Dati della Tabella Magazzini
        If TabellaDaCaricare = "Tutte" Or TabellaDaCaricare = "TabellaMagazzini" Then
            ' There is no active filter here. Only code and description are kept, ordered by
            ' Codice.
            DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaMagazzini").Rows.Clear() 'Svuoto la Tabella on Memoria

            'Faccio un Ciclo della Tabella Magazzini in Arrivo
            Quert = "Select * from TabellaMagazzini ORDER BY Codice "
            'Eseguo il Comando sulla Tabella SQL
            Comando.CommandText = Quert
            Comando.Connection = DichiarazioniGenerali.ConnessioneDB
            'Eseguo una Query
            Reader = Comando.ExecuteReader()
            If Reader.HasRows Then
                While Reader.Read()
                    DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaMagazzini").Rows.Add(Reader("Codice"), Reader("Descrizione"))
                End While
            End If
            'Chiudo la connessione al Database
            Reader.Close()
        End If

        'Carico i Dati della Tabella Massimali Enasarco
        If TabellaDaCaricare = "Tutte" Or TabellaDaCaricare = "TabellaMassimaliEnasarco" Then
            ' There is no ORDER BY, so row order is whatever the server returns.
            DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaMassimaliEnasarco").Rows.Clear() 'Svuoto la Tabella on Memoria

            'Faccio un Ciclo della Tabella Massimali Enasarco in Arrivo
            Quert = "Select * from TabellaMassimaliEnasarco "
            'Eseguo il Comando sulla Tabella SQL
            Comando.CommandText = Quert
            Comando.Connection = DichiarazioniGenerali.ConnessioneDB
            'Eseguo una Query
            Reader = Comando.ExecuteReader()
            If Reader.HasRows Then
                While Reader.Read()
                    DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaMassimaliEnasarco").Rows.Add(Reader("AnnoEnasarco"), Reader("EnasarcoProposto"), Reader("PercentualeCalcoloEnasarcoProposto"), Reader("MassimaleEnasarco"))
                End While
            End If
            'Chiudo la connessione al Database
            Reader.Close()
        End If

        'Carico i Dati della Tabella Tipologie Diario Presenze
        If TabellaDaCaricare = "Tutte" Or TabellaDaCaricare = "TabellaTipologieDiarioPresenze" Then
            ' There is no filter or ORDER BY. The Ordinamento column is loaded but not used to
            ' sort.
            DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaTipologieDiarioPresenze").Rows.Clear() 'Svuoto la Tabella on Memoria

            'Faccio un Ciclo della Tabella Tipologie Diario Presenze in Arrivo
            Quert = "Select * from TabellaTipologieDiarioPresenze "
            'Eseguo il Comando sulla Tabella SQL
            Comando.CommandText = Quert
            Comando.Connection = DichiarazioniGenerali.ConnessioneDB
            'Eseguo una Query
            Reader = Comando.ExecuteReader()
            If Reader.HasRows Then
                While Reader.Read()
                    DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaTipologieDiarioPresenze").Rows.Add(Reader("Ordinamento"), Reader("Tipologia"), Reader("Attiva"))
                End While
            End If
            'Chiudo la connessione al Database
            Reader.Close()
        End If

        'Carico i Dati della TabellaAgenti
        If TabellaDaCaricare = "Tutte" Or TabellaDaCaricare = "TabellaAgenti" Then
            ' The flag is cleared first so that an empty TabellaAgenti leaves it False after a
            ' reload.
            DichiarazioniGenerali.g_EsistenzaAgenti = False
            DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaAgenti").Rows.Clear() 'Svuoto la TabellaAgenti on Memoria

            Quert = "Select * from TabellaAgenti "
            'Eseguo il Comando sulla Tabella SQL
            Comando.CommandText = Quert
            Comando.Connection = DichiarazioniGenerali.ConnessioneDB
            'Eseguo una Query
            Reader = Comando.ExecuteReader()
            If Reader.HasRows Then
                ' The query has no Attivo filter, so inactive agents also make this True and are
                ' loaded with their Attivo column.
                DichiarazioniGenerali.g_EsistenzaAgenti = True
                While Reader.Read()
                    DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaAgenti").Rows.Add(Reader("Codice"), Reader("Agente"), Reader("PercentualeProvvigione"), Reader("Attivo"), Reader("Predefinito"), Reader("TipoProvvigione"))
                End While
            End If
            'Chiudo la connessione al Database
            Reader.Close()
        End If

        'Carico i Dati della Tabella ArticoliCheNonMovimentano
        If TabellaDaCaricare = "Tutte" Or TabellaDaCaricare = "TabellaArticoliCheNonMovimentano" Then
            ' This table is filled from TabellaArticoli, but only "Tutte" or its own name reloads
            ' it. A reload of just TabellaArticoli leaves these codes as they were loaded before.
            DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaArticoliCheNonMovimentano").Rows.Clear() 'Svuoto la Tabella on Memoria

            'Faccio un Ciclo della Tabella ArticoliCheNonMovimentano in Arrivo
            Quert = "Select * from TabellaArticoli where NonMovimentaMagazzino = 1 "
            'Eseguo il Comando sulla Tabella SQL
            Comando.CommandText = Quert
            Comando.Connection = DichiarazioniGenerali.ConnessioneDB
            'Eseguo una Query
            Reader = Comando.ExecuteReader()
            If Reader.HasRows Then
                While Reader.Read()
                    DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaArticoliCheNonMovimentano").Rows.Add(Reader("Codice"))
                End While
            End If
            'Chiudo la connessione al Database
            Reader.Close()
        End If

        'Carico i Dati della Tabella TipologieDocumenti
        If TabellaDaCaricare = "Tutte" Or TabellaDaCaricare = "TabellaTipologieDocumenti" Then
            ' The INNER JOIN drops any document type without a row in TabellaParametriDocumenti,
            ' and Indice > 0 drops rows with Indice 0 or below. Inactive types are not filtered
            ' out. They are loaded with their Attivo column.
            DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows.Clear() 'Svuoto la Tabella on Memoria

            'Faccio un Ciclo della Tabella TipologieDocumenti in Arrivo
            Quert = "Select * from TabellaTipiDiDocumenti INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaTipiDiDocumenti.Codice where TabellaTipiDiDocumenti.Indice > 0"
            'Eseguo il Comando sulla Tabella SQL
            Comando.CommandText = Quert
            Comando.Connection = DichiarazioniGenerali.ConnessioneDB
            'Eseguo una Query
            Reader = Comando.ExecuteReader()
            If Reader.HasRows Then
                While Reader.Read()
                    DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows.Add(Reader("Codice"), Reader("Documento"), Reader("Serie"), Reader("Gruppo"), Reader("ReportStampa"), Reader("Attivo"), Reader("Predefinito"), Reader("ModelloDocumento"), Reader("Ordinamento"), Reader("FormatoStampa"), Reader("RegistroIva"), Reader("TipoDocumentoFatturaElettronica"), Reader("OrdinamentoIngresso"), Reader("SezionaleProgressivoFE"), Reader("DocumentoACliente"), Reader("DocumentoAFornitore"), Reader("DocumentoDaTerzi"), Reader("CaricaMagazzino"), Reader("ScaricaMagazzino"), Reader("ImpegnaMagazzino"), Reader("OrdinaDaClienteMagazzino"), Reader("OrdinaAFornitoreMagazzino"), Reader("CreaDebito"), Reader("CreaCredito"), Reader("DatiAccompagnatori"), Reader("Destinazione"), Reader("Evaso"), Reader("Tipologia"), Reader("Annotazioni"), Reader("MessaggioFineDocumento"), Reader("AbilitaMessaggioFineDocumento"), Reader("DicituraFirmaFineDocumento"), Reader("AbilitaFirmaFineDocumento"), Reader("AggiornaAcquisto"), Reader("AggiornaVendita1"), Reader("AggiornaVendita2"), Reader("AggiornaVendita3"), Reader("AggiornaVendita4"), Reader("AggiornaVendita5"), Reader("PercentualeRicaricoAcquisto"), Reader("PercentualeRicaricoVendita1"), Reader("PercentualeRicaricoVendita2"), Reader("PercentualeRicaricoVendita3"), Reader("PercentualeRicaricoVendita4"), Reader("PercentualeRicaricoVendita5"), Reader("PrezzoRicaricoAcquisto"), Reader("PrezzoRicaricoVendita1"), Reader("PrezzoRicaricoVendita2"), Reader("PrezzoRicaricoVendita3"), Reader("PrezzoRicaricoVendita4"), Reader("PrezzoRicaricoVendita5"), Reader("VenditaAlBanco"), Reader("Agente"), Reader("Seriali"), Reader("CreaAutomaticamenteAnagraficaArticolo"), Reader("SezioneTotaliInStampa"), Reader("EsportazioneXML"), Reader("Lotti"), Reader("CreaAutomaticamenteLotto"), Reader("InserisciCodiceArticoloFornitore"))
                End While
            End If
            'Chiudo la connessione al Database
            Reader.Close()
        End If

        'Carico i Dati della Tabella Vettori
        If TabellaDaCaricare = "Tutte" Or TabellaDaCaricare = "TabellaVettori" Then
            ' Carriers are taken from TabellaAnagrafiche rather than from a table of their own:
            ' active contacts flagged Vettore, ordered by company name. A reload of just
            ' TabellaAnagrafiche does not refresh this table.
            DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaVettori").Rows.Clear() 'Svuoto la Tabella on Memoria

            'Faccio un Ciclo della TabellaVettori in Arrivo
            Quert = "Select Indice, Codice, RagioneSociale, Indirizzo, Cap, Comune, Provincia, PartitaIva, NumeroIscrizioneAlbo " & _
                    "from TabellaAnagrafiche " & _
                    "where Vettore = 1 and Attiva = 1 ORDER by RagioneSociale "
            'Eseguo il Comando sulla Tabella SQL
            Comando.CommandText = Quert
            Comando.Connection = DichiarazioniGenerali.ConnessioneDB
            'Eseguo una Query
            Reader = Comando.ExecuteReader()
            If Reader.HasRows Then
                While Reader.Read()
                    DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaVettori").Rows.Add(Reader("Indice"), Reader("Codice"), Reader("RagioneSociale"), Reader("Indirizzo"), Reader("Cap"), Reader("Comune"), Reader("Provincia"), Reader("PartitaIva"), Reader("NumeroIscrizioneAlbo"))
                End While
            End If
            'Chiudo la connessione al Database
            Reader.Close()
        End If

        'Carico i Dati della Tabella Automezzi
        If TabellaDaCaricare = "Tutte" Or TabellaDaCaricare = "TabellaAutomezzi" Then
            ' Only active vehicles are loaded, in Codice order.
            DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaAutomezzi").Rows.Clear() 'Svuoto la Tabella on Memoria

            'Faccio un Ciclo della TabellaAutomezzi in Arrivo
            Quert = "Select * from TabellaAutomezzi where Attivo = 1 ORDER by Codice "
            'Eseguo il Comando sulla Tabella SQL
            Comando.CommandText = Quert
            Comando.Connection = DichiarazioniGenerali.ConnessioneDB
            'Eseguo una Query
            Reader = Comando.ExecuteReader()
            If Reader.HasRows Then
                While Reader.Read()
                    DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaAutomezzi").Rows.Add(Reader("Indice"), Reader("Codice"), Reader("Descrizione"), Reader("Modello"), Reader("Targa"), Reader("Proprietario"))
                End While
            End If
            'Chiudo la connessione al Database
            Reader.Close()
        End If

        'Carico i Dati della Tabella Commesse
        If TabellaDaCaricare = "Tutte" Or TabellaDaCaricare = "TabellaCommesse" Then
            ' Only active jobs are loaded, ordered by description.
            DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaCommesse").Rows.Clear() 'Svuoto la Tabella on Memoria

            'Faccio un Ciclo della TabellaCommesse in Arrivo
            Quert = "Select * from TabellaCommesse where Attiva = 1 ORDER by Descrizione "
            'Eseguo il Comando sulla Tabella SQL
            Comando.CommandText = Quert
            Comando.Connection = DichiarazioniGenerali.ConnessioneDB
            'Eseguo una Query
            Reader = Comando.ExecuteReader()
            If Reader.HasRows Then
                While Reader.Read()
                    DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaCommesse").Rows.Add(Reader("Indice"), Reader("Codice"), Reader("Descrizione"), Reader("Annotazioni"))
                End While
            End If
            'Chiudo la connessione al Database
            Reader.Close()
        End If

        'Carico i Dati della Tabella Anagrafiche
        If TabellaDaCaricare = "Tutte" Or TabellaDaCaricare = "TabellaAnagrafiche" Then
            ' Only active contacts are kept, in OrdinamentoNumerico order. Carriers appear here as
            ' well as in TabellaVettori.
            DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Rows.Clear() 'Svuoto la Tabella on Memoria

            'Faccio un Ciclo della Tabella Anagrafiche in Arrivo
            Quert = "Select * from TabellaAnagrafiche WHERE Attiva = 1 ORDER BY OrdinamentoNumerico"
            'Eseguo il Comando sulla Tabella SQL
            Comando.CommandText = Quert
            Comando.Connection = DichiarazioniGenerali.ConnessioneDB
            'Eseguo una Query
            Reader = Comando.ExecuteReader()
            If Reader.HasRows Then
                While Reader.Read()
                    DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Rows.Add(Reader("Indice"), Reader("Cliente"), Reader("Fornitore"), Reader("Vettore"), Reader("Dipendente"), Reader("Codice"), Reader("RagioneSociale"), Reader("Cognome"), Reader("Nome"), Reader("Indirizzo"), Reader("Cap"), Reader("Comune"), Reader("Provincia"), Reader("Stato"), Reader("PartitaIva"), Reader("CodiceFiscale"), Reader("Email1"), Reader("PredefinitoEmail1"), Reader("Email2"), Reader("PredefinitoEmail2"), Reader("CodicePagamento"), Reader("Pagamento"), Reader("Listino"), Reader("Sconto1"), Reader("Sconto2"), Reader("ScontoTEXT"), Reader("CodiceIva"), Reader("CodiceAgente"), Reader("Agente"), Reader("CodiceUfficio"), Reader("PEC"), Reader("PubblicaAmministrazione"), Reader("AziendaPrivata"), Reader("UtentePrivato"), Reader("Banca"), Reader("Agenzia"), Reader("Iban"), Reader("Bic"), Reader("NoteBanca"), Reader("Altro"), Reader("DicituraIva"), Reader("ImportoFido"), Reader("BloccaSuperamentoFido"), Reader("BloccaSuperamentoFidoSoloSeAmministratore"), Reader("DescrizioneSpese"), Reader("IvaSpese"), Reader("ImportoSpese"), Reader("AvvisaSuperamentoFidoInTuttiIDocumenti"), Reader("SplitPayment"), Reader("ApplicaRitenutaATutteLeRighe"), Reader("RitenutaAcconto"), Reader("PercentualeCalcoloRitenuta"), Reader("CodiceBancaAssociata"), Reader("OrdinamentoNumerico"), Reader("Campo1"), Reader("Campo2"), Reader("Campo3"), Reader("Campo4"), Reader("Campo5"), Reader("Campo6"), Reader("Campo7"), Reader("Campo8"), Reader("Campo9"), Reader("CreazioneMultiplaDocumenti"), Reader("TelefonoCasa"), Reader("TelefonoUfficio"), Reader("CellularePrivato"), Reader("CellulareUfficio"))
                End While
            End If
            'Chiudo la connessione al Database
            Reader.Close()
        End If

        'Carico i Dati della Tabella Articoli
        If TabellaDaCaricare = "Tutte" Or TabellaDaCaricare = "TabellaArticoli" Then
            ' Every article with Indice > 0 is loaded, active or not. ArticoloAttivo is carried in
            ' the row rather than used as a filter.
            DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaArticoli").Rows.Clear() 'Svuoto la Tabella on Memoria

            'Faccio un Ciclo della Tabella Articoli in Arrivo
            Quert = "Select * from TabellaArticoli WHERE Indice > 0 ORDER BY Indice"
            'Eseguo il Comando sulla Tabella SQL
            Comando.CommandText = Quert
            Comando.Connection = DichiarazioniGenerali.ConnessioneDB
            'Eseguo una Query
            Reader = Comando.ExecuteReader()
            If Reader.HasRows Then
                While Reader.Read()
                    DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaArticoli").Rows.Add(Reader("Indice"), Reader("Codice"), Reader("Descrizione"), Reader("Descrizione255"), Reader("UM"), Reader("CodiceIva"), Reader("ValoreIva"), Reader("PrezzoAcquisto"), Reader("PrezzoVendita1"), Reader("PrezzoVendita2"), Reader("PrezzoVendita3"), Reader("PrezzoVendita4"), Reader("PrezzoVendita5"), Reader("PrezzoAcquistoIvaInclusa"), Reader("PrezzoVendita1IvaInclusa"), Reader("PrezzoVendita2IvaInclusa"), Reader("PrezzoVendita3IvaInclusa"), Reader("PrezzoVendita4IvaInclusa"), Reader("PrezzoVendita5IvaInclusa"), Reader("Campo1"), Reader("Campo2"), Reader("Campo3"), Reader("Campo4"), Reader("Campo5"), Reader("ScontoAcquistoTEXT"), Reader("ScontoVendita1TEXT"), Reader("ScontoVendita2TEXT"), Reader("ScontoVendita3TEXT"), Reader("ScontoVendita4TEXT"), Reader("ScontoVendita5TEXT"), Reader("ScortaMinima"), Reader("QuantitaRiordino"), Reader("Qta"), Reader("OrdinatiPerCliente"), Reader("OrdinatiAFornitore"), Reader("Tipologia"), Reader("TipologiaPrezziDistinta"), Reader("ListinoDaAggiornareDaDistinta"), Reader("AggiornaSoloPrezzoFornitore"), Reader("Sconto1Acquisto"), Reader("Sconto2Acquisto"), Reader("Sconto1Vendita1"), Reader("Sconto1Vendita2"), Reader("Sconto1Vendita3"), Reader("Sconto1Vendita4"), Reader("Sconto1Vendita5"), Reader("Sconto2Vendita1"), Reader("Sconto2Vendita2"), Reader("Sconto2Vendita3"), Reader("Sconto2Vendita4"), Reader("Sconto2Vendita5"), Reader("Magazzino01"), Reader("Magazzino02"), Reader("Magazzino03"), Reader("Magazzino04"), Reader("Magazzino05"), Reader("Magazzino06"), Reader("Magazzino07"), Reader("Magazzino08"), Reader("Magazzino09"), Reader("Magazzino10"), Reader("Magazzino11"), Reader("Magazzino12"), Reader("Magazzino13"), Reader("Magazzino14"), Reader("Magazzino15"), Reader("Magazzino16"), Reader("Magazzino17"), Reader("Magazzino18"), Reader("Magazzino19"), Reader("Magazzino20"), Reader("QtaMagazzino01"), Reader("QtaMagazzino02"), Reader("QtaMagazzino03"), Reader("QtaMagazzino04"), Reader("QtaMagazzino05"), Reader("QtaMagazzino06"), Reader("QtaMagazzino07"), Reader("QtaMagazzino08"), Reader("QtaMagazzino09"), Reader("QtaMagazzino10"), Reader("QtaMagazzino11"), Reader("QtaMagazzino12"), Reader("QtaMagazzino13"), Reader("QtaMagazzino14"), Reader("QtaMagazzino15"), Reader("QtaMagazzino16"), Reader("QtaMagazzino17"), Reader("QtaMagazzino18"), Reader("QtaMagazzino19"), Reader("QtaMagazzino20"), Reader("ArticoloAttivo"), Reader("CodiciAggiuntivi"), Reader("PredefinitoAcquisto"), Reader("PredefinitoAcquistoIvato"), Reader("PredefinitoVendita1"), Reader("PredefinitoVendita1Ivato"), Reader("PredefinitoVendita2"), Reader("PredefinitoVendita2Ivato"), Reader("PredefinitoVendita3"), Reader("PredefinitoVendita3Ivato"), Reader("PredefinitoVendita4"), Reader("PredefinitoVendita4Ivato"), Reader("PredefinitoVendita5"), Reader("PredefinitoVendita5Ivato"), Reader("UMCampoCalcolato"), Reader("ValoreCampoCalcolato"), Reader("DicituraAggiuntivaCampoCalcolato"), Reader("NonMovimentaMagazzino"))
                End While
            End If
            'Chiudo la connessione al Database
            Reader.Close()
        End If

        'Carico i Dati della Tabella Destinazioni Anagrafica
        If TabellaDaCaricare = "Tutte" Or TabellaDaCaricare = "TabellaDestinazioniAnagrafica" Then
            ' Destinations are not filtered by active contact. Ordering by CodiceAnagrafica keeps
            ' the destinations of one contact adjacent.
            DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaDestinazioniAnagrafica").Rows.Clear() 'Svuoto la Tabella on Memoria

            'Faccio un Ciclo della Tabella Destinazioni Anagrafica in Arrivo
            Quert = "Select * from TabellaDestinazioniAnagrafica ORDER BY CodiceAnagrafica"
            'Eseguo il Comando sulla Tabella SQL
            Comando.CommandText = Quert
            Comando.Connection = DichiarazioniGenerali.ConnessioneDB
            'Eseguo una Query
            Reader = Comando.ExecuteReader()
            If Reader.HasRows Then
                While Reader.Read()
                    DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaDestinazioniAnagrafica").Rows.Add(Reader("Indice"), Reader("IndiceAnagrafica"), Reader("CodiceAnagrafica"), Reader("RagioneSocialeDestinazione"), Reader("IndirizzoDestinazione"), Reader("CapDestinazione"), Reader("ComuneDestinazione"), Reader("ProvinciaDestinazione"), Reader("StatoDestinazione"), Reader("TelefonoDestinazione"), Reader("NoteDestinazione"), Reader("Predefinita"), Reader("ZonaDestinazione"), Reader("CodiceDestinazione"))
                End While
            End If
            'Chiudo la connessione al Database
            Reader.Close()
        End If

        'Carico i Dati della Tabella Lotti
        If TabellaDaCaricare = "Tutte" Or TabellaDaCaricare = "TabellaLotti" Or TabellaDaCaricare = "TabellaArticoli" Then
            ' Lots are also reloaded when only TabellaArticoli is requested, so a refresh of
            ' articles keeps their lots current with it.
            DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaLotti").Rows.Clear() 'Svuoto la Tabella on Memoria

            'Faccio un Ciclo della Tabella Lotti in Arrivo
            Quert = "Select * from TabellaLotti ORDER BY CodiceArticoloAssociato"
            'Eseguo il Comando sulla Tabella SQL
            Comando.CommandText = Quert
            Comando.Connection = DichiarazioniGenerali.ConnessioneDB
            'Eseguo una Query
            Reader = Comando.ExecuteReader()
            If Reader.HasRows Then
                While Reader.Read()
                    DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaLotti").Rows.Add(Reader("Indice"), Reader("NumeroLotto"), Reader("ScadenzaLotto"), Reader("Attivo"), Reader("IndiceArticoloAssociato"), Reader("CodiceArticoloAssociato"))
                End While
            End If
            'Chiudo la connessione al Database
            Reader.Close()
        End If

        'Carico i Dati della Tabella Kit
        If TabellaDaCaricare = "Tutte" Or TabellaDaCaricare = "TabellaArticoli" Or TabellaDaCaricare = "TabellaDistintaBase" Then
            ' Bills of materials are also reloaded for TabellaArticoli, ordered by the composite
            ' article code, so the components of one kit are adjacent.
            DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaDistintaBase").Rows.Clear() 'Svuoto la Tabella on Memoria

            'Faccio un Ciclo della Tabella Kit in Arrivo
            Quert = "Select * from TabellaDistintaBase ORDER BY CodiceArticoloComposto"
            'Eseguo il Comando sulla Tabella SQL
            Comando.CommandText = Quert
            Comando.Connection = DichiarazioniGenerali.ConnessioneDB
            'Eseguo una Query
            Reader = Comando.ExecuteReader()
            If Reader.HasRows Then
                While Reader.Read()
                    DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaDistintaBase").Rows.Add(Reader("IndiceArticoloComposto"), Reader("CodiceArticoloComposto"), Reader("DescrizioneArticoloComposto"), Reader("IndiceArticolo"), Reader("CodiceArticolo"), Reader("DescrizioneArticolo"), Reader("UMArticolo"), Reader("QuantitaArticolo"), Reader("PrezzoArticolo"), Reader("Ordinamento"), Reader("NascondiCodiceEDescrizioneKIT"), Reader("Listino"))
                End While
            End If
            'Chiudo la connessione al Database
            Reader.Close()
        End If

        'Carico i Dati della Tabella Fornitore Articoli
        If TabellaDaCaricare = "Tutte" Or TabellaDaCaricare = "TabellaArticoli" Or TabellaDaCaricare = "TabellaFornitoriArticoli" Then
            ' Supplier prices are also reloaded for TabellaArticoli, ordered by Indice.
            DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaFornitoriArticoli").Rows.Clear() 'Svuoto la Tabella on Memoria

            'Faccio un Ciclo della Tabella Fornitore Articoli in Arrivo
            Quert = "Select * from TabellaFornitoriArticoli ORDER BY Indice"
            'Eseguo il Comando sulla Tabella SQL
            Comando.CommandText = Quert
            Comando.Connection = DichiarazioniGenerali.ConnessioneDB
            'Eseguo una Query
            Reader = Comando.ExecuteReader()
            If Reader.HasRows Then
                While Reader.Read()
                    DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaFornitoriArticoli").Rows.Add(Reader("Indice"), Reader("CodiceArticoloAssociato"), Reader("IndiceFornitore"), Reader("CodiceFornitore"), Reader("Fornitore"), Reader("CodiceArticoloFornitore"), Reader("PrezzoFornitore"), Reader("Sconto1Fornitore"), Reader("Sconto2Fornitore"), Reader("IndiceArticoloAssociatoOK"), Reader("ScontoFornitoreTEXT"))
                End While
            End If
            'Chiudo la connessione al Database
            Reader.Close()
        End If

        ' This is reached only when every selected block has completed. An exception from any
        ' query or Rows.Add leaves the method before this line, and the flag stays True.
        DichiarazioniGenerali.g_CaricamentoDatasetInCorso = False

    End Sub

End Module
