' Reads settings for documents and payments from in-memory lookup tables in
' DataSetGenericoDiAppoggio, and reads one field of a due-date record straight from MySQL. The two
' table lookups work the same way: they scan the rows in order, stop at the first row whose Codice
' matches, and return an empty or default value when nothing matches. TrovaParametriDocumento with
' "Listini" writes its results into module-level g_ variables instead of returning them. Callers
' must load the dataset tables before calling these functions, and ConnessioneDB must already be
' open before TrovaDatiScadenzaDaIndice runs.
Imports System.Drawing.Printing
Imports MySql.Data.MySqlClient

Partial Module FunzioniGenerali


    ''' <summary>
    ''' Finds the document-type row whose Codice equals CodiceDocumento and returns the column that
    ''' Cosa selects. Column values are converted implicitly to String, and only the last two
    ''' options check for DBNull. Cosa names at most one branch, so the order of the If lines does
    ''' not affect the result.
    ''' </summary>
    Public Function TrovaParametriDocumento(ByVal CodiceDocumento As String, ByVal Cosa As String) As String

        ' The function returns this empty string when no row matches, when Cosa is not recognised,
        ' and for "Listini".
        TrovaParametriDocumento = ""
        Dim i As Integer = 0
        Dim Indice As Integer

        ' The comparison below uses the code exactly as given, with no case folding, unlike
        ' TrovaTipoPagamento.
        For Indice = i To DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows.Count - 1
            If DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(Indice).Item("Codice") = CodiceDocumento Then

                If Cosa = "Carica" Then TrovaParametriDocumento = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(Indice).Item("CaricaMagazzino")
                If Cosa = "Scarica" Then TrovaParametriDocumento = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(Indice).Item("ScaricaMagazzino")
                If Cosa = "Impegna" Then TrovaParametriDocumento = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(Indice).Item("ImpegnaMagazzino")
                If Cosa = "DocumentoACliente" Then TrovaParametriDocumento = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(Indice).Item("DocumentoACliente")
                If Cosa = "DocumentoAFornitore" Then TrovaParametriDocumento = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(Indice).Item("DocumentoAFornitore")
                If Cosa = "OrdinaPerCliente" Then TrovaParametriDocumento = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(Indice).Item("OrdinaDaClienteMagazzino")
                If Cosa = "OrdinaAFornitore" Then TrovaParametriDocumento = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(Indice).Item("OrdinaAFornitoreMagazzino")
                If Cosa = "Evaso" Then TrovaParametriDocumento = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(Indice).Item("Evaso")
                If Cosa = "Tipologia" Then TrovaParametriDocumento = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(Indice).Item("Tipologia")
                If Cosa = "AbilitaMessaggioFineDocumento" Then TrovaParametriDocumento = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(Indice).Item("AbilitaMessaggioFineDocumento")
                If Cosa = "MessaggioFineDocumento" Then TrovaParametriDocumento = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(Indice).Item("MessaggioFineDocumento")
                If Cosa = "DatiAccompagnatori" Then TrovaParametriDocumento = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(Indice).Item("DatiAccompagnatori")
                If Cosa = "Destinazione" Then TrovaParametriDocumento = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(Indice).Item("Destinazione")
                If Cosa = "DicituraFirmaFineDocumento" Then TrovaParametriDocumento = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(Indice).Item("DicituraFirmaFineDocumento")
                If Cosa = "AbilitaFirmaFineDocumento" Then TrovaParametriDocumento = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(Indice).Item("AbilitaFirmaFineDocumento")
                If Cosa = "DocumentoDaTerzi" Then TrovaParametriDocumento = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(Indice).Item("DocumentoDaTerzi")
                If Cosa = "Agente" Then TrovaParametriDocumento = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(Indice).Item("Agente")
                If Cosa = "Seriali" Then TrovaParametriDocumento = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(Indice).Item("Seriali")
                ' Instead of returning a value, this branch loads the price-list update settings
                ' into globals: six flags passed through Converti10, then six percentage and six
                ' price values taken as stored, for purchase and sales lists 1 to 5.
                If Cosa = "Listini" Then
                    g_AggiornaAcquisto = Converti10(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(Indice).Item("AggiornaAcquisto"))
                    g_AggiornaVendita1 = Converti10(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(Indice).Item("AggiornaVendita1"))
                    g_AggiornaVendita2 = Converti10(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(Indice).Item("AggiornaVendita2"))
                    g_AggiornaVendita3 = Converti10(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(Indice).Item("AggiornaVendita3"))
                    g_AggiornaVendita4 = Converti10(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(Indice).Item("AggiornaVendita4"))
                    g_AggiornaVendita5 = Converti10(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(Indice).Item("AggiornaVendita5"))
                    g_PercentualeRicaricoAcquisto = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(Indice).Item("PercentualeRicaricoAcquisto")
                    g_PercentualeRicaricoVendita1 = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(Indice).Item("PercentualeRicaricoVendita1")
                    g_PercentualeRicaricoVendita2 = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(Indice).Item("PercentualeRicaricoVendita2")
                    g_PercentualeRicaricoVendita3 = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(Indice).Item("PercentualeRicaricoVendita3")
                    g_PercentualeRicaricoVendita4 = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(Indice).Item("PercentualeRicaricoVendita4")
                    g_PercentualeRicaricoVendita5 = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(Indice).Item("PercentualeRicaricoVendita5")
                    g_PrezzoRicaricoAcquisto = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(Indice).Item("PrezzoRicaricoAcquisto")
                    g_PrezzoRicaricoVendita1 = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(Indice).Item("PrezzoRicaricoVendita1")
                    g_PrezzoRicaricoVendita2 = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(Indice).Item("PrezzoRicaricoVendita2")
                    g_PrezzoRicaricoVendita3 = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(Indice).Item("PrezzoRicaricoVendita3")
                    g_PrezzoRicaricoVendita4 = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(Indice).Item("PrezzoRicaricoVendita4")
                    g_PrezzoRicaricoVendita5 = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(Indice).Item("PrezzoRicaricoVendita5")

                End If
                ' A null column here gives "0", so callers always receive a string.
                If Cosa = "CreaAutomaticamenteAnagraficaArticolo" Then
                    If Not IsDBNull(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(Indice).Item("CreaAutomaticamenteAnagraficaArticolo")) Then

                        TrovaParametriDocumento = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(Indice).Item("CreaAutomaticamenteAnagraficaArticolo")
                    Else
                        TrovaParametriDocumento = "0"
                    End If
                End If

                ' Both a null column and an empty string give "Standard"; any other stored text is
                ' returned unchanged.
                If Cosa = "SezioneTotaliInStampa" Then
                    If Not IsDBNull(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(Indice).Item("SezioneTotaliInStampa")) Then
                        TrovaParametriDocumento = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(Indice).Item("SezioneTotaliInStampa")
                    End If
                    If TrovaParametriDocumento = "" Then TrovaParametriDocumento = "Standard"
                End If

                ' Only the first matching row is used, so any later rows with the same Codice are
                ' ignored.
                Exit Function
            End If
        Next

    End Function

    ' Ritorna True se il pagamento impone lo stato di DocumentoPagato
    Public Function PagamentoImpostaDocumentoComePagato(ByVal CodicePagamento As String) As Boolean
        ' The function returns Boolean, so 0 becomes False here and 1 becomes True below.
        PagamentoImpostaDocumentoComePagato = 0

        Dim i As Integer = 0
        Dim Indice As Integer

        For Indice = i To DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows.Count - 1
            ' The match is case-sensitive here, while TrovaTipoPagamento compares
            ' case-insensitively.
            If DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(Indice).Item("Codice") = ConvertiInStringa(CodicePagamento) Then
                ' Val reads the leading number, so "1" gives True, while "0", "2" or text with no
                ' digits leaves the result False.
                If Val(DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(Indice).Item("ImpostaDocumentoComePagato")) = 1 Then PagamentoImpostaDocumentoComePagato = 1
                ' The search stops at the first matching code even when its flag is not 1.
                Exit Function
            End If
        Next

    End Function

    ' Ritorna il tipo di Pagamento: Riba, Bonificobancario o entrambi
    Public Function TrovaTipoPagamento(ByVal CodicePagamento As String) As String
        ' The result is built from the TipoRiba and TipoBonificoBancario flags of the first row
        ' whose code matches.
        Dim Indice As Integer
        TrovaTipoPagamento = ""

        Dim i As Integer = 0

        For Indice = i To DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows.Count - 1
            ' Both sides are upper-cased, so codes that differ only in letter case still match.
            If UCase(DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(Indice).Item("Codice")) = UCase((ConvertiInStringa(CodicePagamento))) Then
                ' The three tests cover 1/0, 0/1 and 1/1. For example, TipoRiba "1" with
                ' TipoBonificoBancario "0" gives "Riba". A 0/0 pair, or any other flag value,
                ' keeps the result "".
                If Val(DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(Indice).Item("TipoRiba")) = 1 And Val(DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(Indice).Item("TipoBonificoBancario")) = 0 Then TrovaTipoPagamento = "Riba"
                If Val(DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(Indice).Item("TipoRiba")) = 0 And Val(DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(Indice).Item("TipoBonificoBancario")) = 1 Then TrovaTipoPagamento = "Bonifico"
                If Val(DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(Indice).Item("TipoRiba")) = 1 And Val(DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(Indice).Item("TipoBonificoBancario")) = 1 Then TrovaTipoPagamento = "RibaBonifico"
                ' Stops at the first matching row whatever the result, so a later duplicate code
                ' is never consulted.
                Exit Function
            End If
        Next

    End Function

    ''' <summary>
    ''' Runs a query on the shared ConnessioneDB for the TabellaScadenze row with the given Indice.
    ''' It returns a field's text only when CosaTMP is "EsigibilitaIva"; otherwise it returns "".
    ''' </summary>
    Public Function TrovaDatiScadenzaDaIndice(ByVal Indice As Int64, ByVal CosaTMP As String) As String
        ' CosaTMP puo essere EsigibilitaIva

        Dim MyCommand As New MySqlCommand()
        Dim ReadDati As MySqlDataReader
        Dim CampoToReturn As String = ""

        ' The key is built into the SQL text through Val rather than passed as a parameter; Indice
        ' 42 gives "Select EsigibilitaIva FROM TabellaScadenze where Indice = 42 ".
        Dim Stringa = "Select EsigibilitaIva FROM TabellaScadenze where Indice = " & Val(Indice) & " "

        MyCommand.CommandText = Stringa
        MyCommand.Connection = ConnessioneDB

        ' The reader keeps the shared connection busy until it is closed below, so no other
        ' command can use ConnessioneDB until then.
        ReadDati = MyCommand.ExecuteReader()

        If ReadDati.HasRows Then


            ' Only the first returned row is read.
            ReadDati.Read()

            ' ReadDati!EsigibilitaIva is the late-bound form of ReadDati("EsigibilitaIva"),
            ' converted implicitly to String.
            If CosaTMP = "EsigibilitaIva" Then CampoToReturn = ReadDati!EsigibilitaIva

        End If
        ' Closing the reader frees ConnessioneDB for the next command that uses it.
        ReadDati.Close()


        ' The result is "" when no row has this Indice or when CosaTMP asks for another field.
        Return CampoToReturn

    End Function

End Module
