' Fills one row of the document grid Righe with an article looked up by code in the in-memory
' TabellaArticoli table, setting quantity, VAT code, price, discounts, commission, warehouse and,
' optionally, lot data for that row. The price comes from a supplier-specific price when the
' document is from a third party and that lookup gives a positive price. Otherwise it comes from
' the price list stored for the document, or from the one set on the party. When the typed code is
' a supplier article code, it is mapped through TabellaFornitoriArticoli to the company's
' associated article, and the whole fill is repeated once with that code. Document totals are
' recalculated only after the final pass.
Imports BelneNix.FunzioniGenerali
Imports BelneNix.DichiarazioniGenerali
Imports MySql.Data.MySqlClient
Partial Public Class F_Documenti
    Inherits System.Windows.Forms.Form

    'Inizio dichiarazione costanti utilizzate per identificare le colonne nella griglia
    'Fine dichiarazione constanti utilizzate per identificare le colonne nella griglia

  
    Public Function InserisciArticoloInRiga(ByVal Codice As String, ByVal Riga As Integer, ByVal Tipologia As String) As Boolean
        ' Set when the typed code has been mapped to an associated article code and a second pass
        ' through the fill is needed; it is cleared again just before the jump back.
        Dim TornaSuCodice As Boolean
        ' Declared above the Ricomincia label, so it keeps its value across the GoTo. Once True,
        ' the supplier-code mapping is skipped, which limits the fill to at most two passes.
        Dim CodiceGiaRicalcolato As Boolean
        Dim MyCommand As New MySqlCommand

        ' Holds the result of the last lookup pass. On a second pass with a mapped code it is
        ' overwritten, so it then reports whether the associated article was found, not the typed
        ' one.
        Dim Esito As Boolean
        Dim ListinoInUso As String

        ' Quantity typed before insertion. A zero value falls back to 1 further down, unless the
        ' article asks for a calculated-field quantity instead.
        Dim Quantita As Double = ConvertiInNumero(QtaInserimentoArticoloInGriglia.Text)

        ' Any "not available" warning left from a previous insertion is hidden and its timer
        ' stopped before the new article is checked.
        InfoArticoloNonDisponibile.Visible = False
        TimerArticoloNonDisponibile.Stop()
        TimerArticoloNonDisponibile.Enabled = False

        ' Keeps the code exactly as typed, because Codice may be replaced by the associated
        ' article code. Comparing the two later tells whether a mapping happened.
        Dim CodiceInserito As String = Codice

Ricomincia:
        ' Each pass looks up the current Codice, matching the Codice column by exact string
        ' equality.
        Dim ArticoloTrovatoDataRow() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaArticoli").Select("Codice = '" & ConvertiInStringa(Codice) & "'")

        ' An unknown code leaves the row untouched and sets the result to False. The supplier
        ' mapping below still runs, though, and may retry with an associated code.
        If ArticoloTrovatoDataRow.Count > 0 Then
            Esito = True

            ' Only the first matching row is used, because the loop ends with Exit For after the
            ' grid is filled.
            For Each Articolo As DataRow In ArticoloTrovatoDataRow
                If Tipologia = "ArticoloCompostoKit" Then   'Se si tratta di un articolo composto in modalità KIT allora prendo solo codice e descrizione perchè della UM si occupa l'inserimento dell'articolo del KIT e del Prezzo se ne occupa il totale KIT
                    Righe.Rows(Riga).Cells(0).Value = Articolo.Item("Codice").ToString
                    Righe.Rows(Riga).Cells(1).Value = Articolo.Item("Descrizione").ToString
                    ' The package count is set to 1; InserisciArticoliCollegatiKIT then receives
                    ' the kit code and this row index to add the components.
                    Righe.Rows(Riga).Cells(NumColArticolo).Value = 1
                    InserisciArticoliCollegatiKIT(Articolo.Item("Codice").ToString, Riga)
                Else
                    'Inizio Gestione Articolo non disponibile a magazzino di default 1 codice magazzino
                    If DaTerzi.Checked = False Then
                        ' Stock is read from the column named QtaMagazzino followed by
                        ' g_CodiceMagazzino. Zero or negative stock shows the warning and starts
                        ' its timer but does not stop the insertion. Third-party documents skip
                        ' this check.
                        If ConvertiInNumero(Articolo.Item("QtaMagazzino" & g_CodiceMagazzino).ToString) <= 0 Then
                            InfoArticoloNonDisponibile.Visible = True
                            TimerArticoloNonDisponibile.Enabled = True
                            TimerArticoloNonDisponibile.Start()
                        End If
                    End If
                    'Fine  Gestione Articolo non disponibile a magazzino di default 1 codice magazzino

                    Righe.Rows(Riga).Cells(0).Value = Articolo.Item("Codice").ToString
                    Righe.Rows(Riga).Cells(1).Value = Articolo.Item("Descrizione").ToString
                    Righe.Rows(Riga).Cells(2).Value = Articolo.Item("UM").ToString

                    ' Articles with a non-zero calculated value ask for a quantity and describe
                    ' the resulting total in the description cell, instead of using the typed
                    ' quantity.
                    If ConvertiInNumero(Articolo.Item("ValoreCampoCalcolato").ToString) <> 0 Then
                        ' Dots are turned into commas before conversion, so a value typed as 2.5
                        ' is read with a comma decimal separator. A result of zero or less becomes
                        ' 1 on the next line.
                        Dim QuantitaArticoloCampoCalcolato As Double = ConvertiInNumero(InputBox("Inserire la quantità da utilizzare per il campo calcolato:", "Quantità", "1").Replace(".", ","))
                        If QuantitaArticoloCampoCalcolato <= 0 Then QuantitaArticoloCampoCalcolato = 1

                        ' Worked example: with ValoreCampoCalcolato 2.5 and quantity 4, a new line
                        ' is appended under the description reading "Totale", the calculated-field
                        ' unit, " = 10", and the additional wording.
                        Righe.Rows(Riga).Cells(1).Value = Righe.Rows(Riga).Cells(1).FormattedValue & Chr(13) & Chr(10) & "Totale " & Articolo.Item("UMCampoCalcolato").ToString & " = " & Format(Articolo.Item("ValoreCampoCalcolato") * QuantitaArticoloCampoCalcolato, "###,###,##0.##") & " " & Articolo.Item("DicituraAggiuntivaCampoCalcolato").ToString

                        ' Column 3 receives the calculated-field quantity, formatted with
                        ' DecimaliQtaDocumento decimals.
                        Righe.Rows(Riga).Cells(3).Value = FormatNumber(QuantitaArticoloCampoCalcolato, DecimaliQtaDocumento)
                    Else
                        ' Without a calculated field, the typed quantity is used; zero becomes 1.
                        If Quantita <> 0 Then
                            Righe.Rows(Riga).Cells(3).Value = FormatNumber(Quantita, DecimaliQtaDocumento)
                        Else
                            Righe.Rows(Riga).Cells(3).Value = FormatNumber("1", DecimaliQtaDocumento)
                        End If
                    End If

                    ' The party's VAT code, when set, overrides the article's own VAT code in
                    ' column 9.
                    If CodiceIvaAnagrafica = "" Then
                        Righe.Rows(Riga).Cells(9).Value = Articolo.Item("CodiceIva").ToString
                    Else
                        Righe.Rows(Riga).Cells(9).Value = CodiceIvaAnagrafica
                    End If

                    ' Price list name stored for this document code. ListinoAnagrafica can still
                    ' replace it before prices are read.
                    ListinoInUso = LeggiVarString("F_Documenti_ListinoInUso" & CodiceDocumento.Text)

                    Dim CorrispondenzaArticoloFornitoreTrovata As Boolean = False

                    ' Supplier prices apply only to third-party documents with a positive party
                    ' index.
                    If DaTerzi.Checked = True And Val(IndiceAnagrafica.Text) > 0 Then
                        ' When an association exists, the global supplier price and discount
                        ' variables are reset before ValorizzaVariabiliPrezzoArticoloFornitore
                        ' fills them for this article and supplier. This stops values from an
                        ' earlier article being reused.
                        If TrovaCorrispondenzaArticoloFornitore(Codice, CodiceAnagrafica.Text) = True Then
                            g_PrezzoArticoloFornitore = 0 'N.B. Sostituisce variabile g_ValoreForzatoCampoSelezionato che ha il valore storicizzato dal codice originale
                            g_ScontoTEXTArticoloFornitore = ""
                            g_Sconto1ArticoloFornitore = 0
                            g_Sconto2ArticoloFornitore = 0

                            ValorizzaVariabiliPrezzoArticoloFornitore(Codice, CodiceAnagrafica.Text)

                            ' Only a positive supplier price is used. Otherwise the flag stays
                            ' False and the price list below supplies both price and discounts.
                            If g_PrezzoArticoloFornitore > 0 Then
                                'Ho trovato corrispondenza articolo fornitore e prezzo
                                If IvaInclusa.Checked = False Then
                                    If g_PrezzoArticoloFornitore = 0 Then
                                        Righe.Rows(Riga).Cells(4).Value = ""
                                    Else
                                        Righe.Rows(Riga).Cells(4).Value = FormatNumber(g_PrezzoArticoloFornitore, DecimaliPrezzoDocumento)
                                    End If
                                Else
                                    ' The VAT-inclusive supplier price uses the rate of the
                                    ' article's own VAT code, not the code chosen for column 9.
                                    Dim PrezzoArticoloIvato As Double = AggiungiIva(g_PrezzoArticoloFornitore, TrovaValoreCodiceIva(Articolo.Item("CodiceIva").ToString))
                                    If PrezzoArticoloIvato = 0 Then
                                        Righe.Rows(Riga).Cells(4).Value = ""
                                    Else
                                        Righe.Rows(Riga).Cells(4).Value = FormatNumber(PrezzoArticoloIvato, DecimaliPrezzoDocumento)
                                    End If
                                End If

                                ' The supplier discount text goes in column 6 and its computed
                                ' percentage in column 7. Column 8 is cleared in both branches on
                                ' this path.
                                If g_ScontoTEXTArticoloFornitore = "" Then
                                    Righe.Rows(Riga).Cells(6).Value = ""
                                    Righe.Rows(Riga).Cells(7).Value = ""
                                    Righe.Rows(Riga).Cells(8).Value = ""
                                Else
                                    Righe.Rows(Riga).Cells(6).Value = g_ScontoTEXTArticoloFornitore
                                    Righe.Rows(Riga).Cells(7).Value = CalcolaValorePercentualeDaTesto(g_ScontoTEXTArticoloFornitore)
                                    Righe.Rows(Riga).Cells(8).Value = ""
                                End If

                                CorrispondenzaArticoloFornitoreTrovata = True
                            Else
                                CorrispondenzaArticoloFornitoreTrovata = False 'Ho trovato la corrispondenza articolo fornitore ma NON il prezzo in base al listino e contratto anagrafico
                            End If
                        End If
                    End If

                    ' Codice differs from the typed code only after the mapping pass, so the typed
                    ' supplier code is prefixed to the description only on that pass.
                    If InserisciCodiceArticoloFornitore.Checked = True Then
                        If CodiceInserito <> Codice Then
                            Righe.Rows(Riga).Cells(1).Value = CodiceInserito & " - " & Righe.Rows(Riga).Cells(1).Value
                        End If
                    End If

                    If CorrispondenzaArticoloFornitoreTrovata = False Then
                        ' A price list set on the party overrides the one stored for the document.
                        If ListinoAnagrafica <> "" Then ListinoInUso = ListinoAnagrafica
                        ' One of six list names is expected: "Acquisto" or "Vendita 1" to "Vendita
                        ' 5". Any other value leaves the price and discount cells as they were.
                        If ListinoInUso = "Acquisto" Then
                            If IvaInclusa.Checked = False Then
                                ' The IvaInclusa box chooses between the net and the VAT-inclusive
                                ' price column. A zero price is then blanked.
                                Righe.Rows(Riga).Cells(4).Value = FormatNumber(ConvertiInNumeroPerDB(Articolo.Item("PrezzoAcquisto").ToString), DecimaliPrezzoDocumento)
                                If ConvertiInNumeroPerDB(Articolo.Item("PrezzoAcquisto").ToString) = 0 Then Righe.Rows(Riga).Cells(4).Value = ""
                            Else
                                Righe.Rows(Riga).Cells(4).Value = FormatNumber(ConvertiInNumeroPerDB(Articolo.Item("PrezzoAcquistoIvaInclusa").ToString), DecimaliPrezzoDocumento)
                                If ConvertiInNumeroPerDB(Articolo.Item("PrezzoAcquistoIvaInclusa").ToString) = 0 Then Righe.Rows(Riga).Cells(4).Value = ""
                            End If
                            Righe.Rows(Riga).Cells(6).Value = Articolo.Item("ScontoAcquistoTEXT").ToString
                            Righe.Rows(Riga).Cells(7).Value = Articolo.Item("Sconto1Acquisto").ToString
                        End If

                        ' The five sales lists follow the same pattern, each with its own price,
                        ' VAT-inclusive price, discount text and first-discount columns.
                        If ListinoInUso = "Vendita 1" Then
                            If IvaInclusa.Checked = False Then
                                Righe.Rows(Riga).Cells(4).Value = FormatNumber(ConvertiInNumeroPerDB(Articolo.Item("PrezzoVendita1").ToString), DecimaliPrezzoDocumento)
                                If ConvertiInNumeroPerDB(Articolo.Item("PrezzoVendita1").ToString) = 0 Then Righe.Rows(Riga).Cells(4).Value = ""
                            Else
                                Righe.Rows(Riga).Cells(4).Value = FormatNumber(ConvertiInNumeroPerDB(Articolo.Item("PrezzoVendita1IvaInclusa").ToString), DecimaliPrezzoDocumento)
                                If ConvertiInNumeroPerDB(Articolo.Item("PrezzoVendita1IvaInclusa").ToString) = 0 Then Righe.Rows(Riga).Cells(4).Value = ""
                            End If
                            Righe.Rows(Riga).Cells(6).Value = Articolo.Item("ScontoVendita1TEXT").ToString
                            Righe.Rows(Riga).Cells(7).Value = Articolo.Item("Sconto1Vendita1").ToString
                            ' The party's discount is chained after the article's: "10" and "5"
                            ' are joined as "10+5". The joined text is cleaned for column 6 and
                            ' converted to a percentage for column 7.
                            If ScontoTEXTAnagrafica <> "" Then 'Gestione sconti anagrafica su articolo. Inserimento riga da Form
                                Righe.Rows(Riga).Cells(6).Value = PulisciStringaCampoScontoTEXT(Articolo.Item("ScontoVendita1TEXT").ToString & "+" & ScontoTEXTAnagrafica)
                                Righe.Rows(Riga).Cells(7).Value = CalcolaValorePercentualeDaTesto(Articolo.Item("ScontoVendita1TEXT").ToString & "+" & ScontoTEXTAnagrafica)
                            End If
                        End If

                        If ListinoInUso = "Vendita 2" Then
                            If IvaInclusa.Checked = False Then
                                Righe.Rows(Riga).Cells(4).Value = FormatNumber(ConvertiInNumeroPerDB(Articolo.Item("PrezzoVendita2").ToString), DecimaliPrezzoDocumento)
                                If ConvertiInNumeroPerDB(Articolo.Item("PrezzoVendita2").ToString) = 0 Then Righe.Rows(Riga).Cells(4).Value = ""
                            Else
                                Righe.Rows(Riga).Cells(4).Value = FormatNumber(ConvertiInNumeroPerDB(Articolo.Item("PrezzoVendita2IvaInclusa").ToString), DecimaliPrezzoDocumento)
                                If ConvertiInNumeroPerDB(Articolo.Item("PrezzoVendita2IvaInclusa").ToString) = 0 Then Righe.Rows(Riga).Cells(4).Value = ""
                            End If
                            Righe.Rows(Riga).Cells(6).Value = Articolo.Item("ScontoVendita2TEXT").ToString
                            Righe.Rows(Riga).Cells(7).Value = Articolo.Item("Sconto1Vendita2").ToString
                            If ScontoTEXTAnagrafica <> "" Then 'Gestione sconti anagrafica su articolo. Inserimento riga da Form
                                Righe.Rows(Riga).Cells(6).Value = PulisciStringaCampoScontoTEXT(Articolo.Item("ScontoVendita2TEXT").ToString & "+" & ScontoTEXTAnagrafica)
                                Righe.Rows(Riga).Cells(7).Value = CalcolaValorePercentualeDaTesto(Articolo.Item("ScontoVendita2TEXT").ToString & "+" & ScontoTEXTAnagrafica)
                            End If
                        End If

                        If ListinoInUso = "Vendita 3" Then
                            If IvaInclusa.Checked = False Then
                                Righe.Rows(Riga).Cells(4).Value = FormatNumber(ConvertiInNumeroPerDB(Articolo.Item("PrezzoVendita3").ToString), DecimaliPrezzoDocumento)
                                If ConvertiInNumeroPerDB(Articolo.Item("PrezzoVendita3").ToString) = 0 Then Righe.Rows(Riga).Cells(4).Value = ""
                            Else
                                Righe.Rows(Riga).Cells(4).Value = FormatNumber(ConvertiInNumeroPerDB(Articolo.Item("PrezzoVendita3IvaInclusa").ToString), DecimaliPrezzoDocumento)
                                If ConvertiInNumeroPerDB(Articolo.Item("PrezzoVendita3IvaInclusa").ToString) = 0 Then Righe.Rows(Riga).Cells(4).Value = ""
                            End If
                            Righe.Rows(Riga).Cells(6).Value = Articolo.Item("ScontoVendita3TEXT").ToString
                            Righe.Rows(Riga).Cells(7).Value = Articolo.Item("Sconto1Vendita3").ToString
                            If ScontoTEXTAnagrafica <> "" Then 'Gestione sconti anagrafica su articolo. Inserimento riga da Form
                                Righe.Rows(Riga).Cells(6).Value = PulisciStringaCampoScontoTEXT(Articolo.Item("ScontoVendita3TEXT").ToString & "+" & ScontoTEXTAnagrafica)
                                Righe.Rows(Riga).Cells(7).Value = CalcolaValorePercentualeDaTesto(Articolo.Item("ScontoVendita3TEXT").ToString & "+" & ScontoTEXTAnagrafica)
                            End If
                        End If

                        If ListinoInUso = "Vendita 4" Then
                            If IvaInclusa.Checked = False Then
                                Righe.Rows(Riga).Cells(4).Value = FormatNumber(ConvertiInNumeroPerDB(Articolo.Item("PrezzoVendita4").ToString), DecimaliPrezzoDocumento)
                                If ConvertiInNumeroPerDB(Articolo.Item("PrezzoVendita4").ToString) = 0 Then Righe.Rows(Riga).Cells(4).Value = ""
                            Else
                                Righe.Rows(Riga).Cells(4).Value = FormatNumber(ConvertiInNumeroPerDB(Articolo.Item("PrezzoVendita4IvaInclusa").ToString), DecimaliPrezzoDocumento)
                                If ConvertiInNumeroPerDB(Articolo.Item("PrezzoVendita4IvaInclusa").ToString) = 0 Then Righe.Rows(Riga).Cells(4).Value = ""
                            End If
                            Righe.Rows(Riga).Cells(6).Value = Articolo.Item("ScontoVendita4TEXT").ToString
                            Righe.Rows(Riga).Cells(7).Value = Articolo.Item("Sconto1Vendita4").ToString
                            If ScontoTEXTAnagrafica <> "" Then 'Gestione sconti anagrafica su articolo. Inserimento riga da Form
                                Righe.Rows(Riga).Cells(6).Value = PulisciStringaCampoScontoTEXT(Articolo.Item("ScontoVendita4TEXT").ToString & "+" & ScontoTEXTAnagrafica)
                                Righe.Rows(Riga).Cells(7).Value = CalcolaValorePercentualeDaTesto(Articolo.Item("ScontoVendita4TEXT").ToString & "+" & ScontoTEXTAnagrafica)
                            End If
                        End If

                        If ListinoInUso = "Vendita 5" Then
                            If IvaInclusa.Checked = False Then
                                Righe.Rows(Riga).Cells(4).Value = FormatNumber(ConvertiInNumeroPerDB(Articolo.Item("PrezzoVendita5").ToString), DecimaliPrezzoDocumento)
                                If ConvertiInNumeroPerDB(Articolo.Item("PrezzoVendita5").ToString) = 0 Then Righe.Rows(Riga).Cells(4).Value = ""
                            Else
                                Righe.Rows(Riga).Cells(4).Value = FormatNumber(ConvertiInNumeroPerDB(Articolo.Item("PrezzoVendita5IvaInclusa").ToString), DecimaliPrezzoDocumento)
                                If ConvertiInNumeroPerDB(Articolo.Item("PrezzoVendita5IvaInclusa").ToString) = 0 Then Righe.Rows(Riga).Cells(4).Value = ""
                            End If
                            Righe.Rows(Riga).Cells(6).Value = Articolo.Item("ScontoVendita5TEXT").ToString
                            Righe.Rows(Riga).Cells(7).Value = Articolo.Item("Sconto1Vendita5").ToString
                            If ScontoTEXTAnagrafica <> "" Then 'Gestione sconti anagrafica su articolo. Inserimento riga da Form
                                Righe.Rows(Riga).Cells(6).Value = PulisciStringaCampoScontoTEXT(Articolo.Item("ScontoVendita5TEXT").ToString & "+" & ScontoTEXTAnagrafica)
                                Righe.Rows(Riga).Cells(7).Value = CalcolaValorePercentualeDaTesto(Articolo.Item("ScontoVendita5TEXT").ToString & "+" & ScontoTEXTAnagrafica)
                            End If
                        End If
                    End If

                    'Questa condizione mi serve per dare la possibilità di inserire un articolo con prezzo a ZERO perchè ad esempio nient'altro è che un commento con  un codice rif.
                    If ConvertiInNumeroPerDB(Righe.Rows(Riga).Cells(4).FormattedValue) = 0 Then Righe.Rows(Riga).Cells(4).Value = ""

                    'Gestione Provvigione Gruppo agente
                    If EsistenzaProvvigioniPerGruppo.Checked = False Then
                        ' Without group commissions, the agent's percentage from the header is
                        ' used, or the cell is blanked when it is zero.
                        If ConvertiInNumero(PercentualeProvvigioneAgente.Text) <> 0 Then
                            Righe.Rows(Riga).Cells(5).Value = ConvertiInNumero(PercentualeProvvigioneAgente.Text)
                        Else
                            Righe.Rows(Riga).Cells(5).Value = ""
                        End If
                    Else
                        If ConvertiInNumero(PercentualeProvvigioneAgente.Text) <> 0 Then ' Gestione campo provvigione gruppo
                            ' With group commissions, a group percentage is looked up for the
                            ' agent and this article's trimmed code; a positive result wins,
                            ' otherwise the agent's own percentage is kept. A zero agent
                            ' percentage blanks the cell whatever the groups hold.
                            Dim PercentualeGruppo As Double = TrovaPercentualeAgenteGruppo(CodiceAgente.Text, Trim(Righe.Rows(Riga).Cells(0).FormattedValue))

                            If PercentualeGruppo > 0 Then
                                Righe.Rows(Riga).Cells(5).Value = PercentualeGruppo
                            Else
                                Righe.Rows(Riga).Cells(5).Value = ConvertiInNumero(PercentualeProvvigioneAgente.Text)
                            End If
                        Else
                            Righe.Rows(Riga).Cells(5).Value = ""
                        End If
                    End If


                    ' A discount percentage of zero clears all three discount cells, so discount
                    ' text that computes to 0 is dropped.
                    If ConvertiInNumeroPerDB(Righe.Rows(Riga).Cells(7).FormattedValue) = 0 Then
                        Righe.Rows(Riga).Cells(6).Value = ""
                        Righe.Rows(Riga).Cells(7).Value = ""
                        Righe.Rows(Riga).Cells(8).Value = ""
                    End If

                    'Sotto totale Riga
                    Righe.Rows(Riga).Cells(NumColPrezzoTotale).Value = FormatNumber(TotaleRiga(Riga), g_DecimaliValuta)
                    ' The subtotal is computed only after the price, quantity and discount cells
                    ' are final. Like the price, it is shown blank when zero.
                    If ConvertiInNumeroPerDB(Righe.Rows(Riga).Cells(NumColPrezzoTotale).FormattedValue) = 0 Then Righe.Rows(Riga).Cells(NumColPrezzoTotale).Value = ""
                    'Fine Sotto totale Riga

                    'Valorizzazione Num colli a 1
                    Righe.Rows(Riga).Cells(NumColArticolo).Value = 1
                    'Valorizzazione Num colli a 1

                    Righe.Rows(Riga).Cells(NumColCodiceMagazzino).Value = CodiceMagazzino.Text & " - " & TrovaDescrizioneCodiceMagazzino(CodiceMagazzino.Text)

                    'Apertura finestra lotti
                    If Lotti.Checked = True Then
                        ' Lots are asked for only when lot handling is enabled on the document and
                        ' the article is a lot article.
                        If ArticoloConLotti(Righe.Rows(Riga).Cells(0).Value) = True Then
                            NonEseguireControlliLotto = True 'Variabile gestita nella routine GestioneLottiGriglia che sto invocando con il seguente blocco.

                            g_DataRiferimentoScadenza = DataDocumento.Text 'Uso questa variabile come passaggio della data del Documento nel controllo di scadenza e contemporaneamente anche del codice Articolo
                            ' Disposing the default form instance makes the next reference create
                            ' a new one, so the dialog starts without state from a previous
                            ' selection. The code is set and the lot grid refreshed before the
                            ' dialog is shown modally.
                            F_InserimentoNumeroLotto.Dispose()
                            F_InserimentoNumeroLotto.CodiceArticolo.Text = Trim(Righe.Rows(Riga).Cells(0).Value)
                            F_InserimentoNumeroLotto.AggiornaGrigliaLotti()
                            F_InserimentoNumeroLotto.ShowDialog()

                            ' The dialog returns its choice through globals. An empty lot number
                            ' leaves the cell unchanged, and the expiry is written only if
                            ' IsDateCris accepts it.
                            If g_NumeroLottoSelezionato <> "" Then
                                Righe.Rows(Riga).Cells(NumColNumeroLotto).Value = g_NumeroLottoSelezionato
                            End If

                            If IsDateCris(g_ScadenzaLottoSelezionato) Then
                                Righe.Rows(Riga).Cells(NumColScadenzaLotto).Value = g_ScadenzaLottoSelezionato
                            End If

                            ' Reset after the dialog so the grid's lot checks run again.
                            NonEseguireControlliLotto = False
                        End If
                    End If
                End If
                Exit For
            Next
        Else
            Esito = False
        End If

        ' The mapping runs only on the first pass, even when the typed code was already found as
        ' an article. A code that is both an article code and a supplier article code therefore
        ' ends up filled with the associated article.
        If CodiceGiaRicalcolato = False Then

            If InserisciCodiceArticoloFornitore.Checked = True Or (DaTerzi.Checked = True And Val(IndiceAnagrafica.Text) > 0) Then

                'Blocco di codice che ha lo scopo di prendere il codice del mio articolo associato al codice articolo fornitore 
                'perchè un codice di un articolo del fornitore potrebbe essere associato a più codici di Articoli dell'azienda
                'ma questi codici non hanno lo stesso prezzo di vendita, gestito nella griglia corrente.
                'Allora quando trovo un codice azienda mi fermo a questo perchè il prezzo di vendita è uno e dovrebbe andare benissimo e memorizzo l'associazione codice fornitore,Articolo Fornitore e Codice Azienda

                Dim ArticoloFornitoreTrovatoDataRow() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaFornitoriArticoli").Select("CodiceArticoloFornitore = '" & ConvertiInStringa(Codice) & "' and CodiceFornitore = '" & ConvertiInStringa(CodiceAnagrafica.Text) & "'")
                If ArticoloFornitoreTrovatoDataRow.Count > 0 Then
                    For Each ArticoloFornitore As DataRow In ArticoloFornitoreTrovatoDataRow
                        ' Replacing Codice here means that, on the second pass, the article
                        ' lookup, the supplier price lookup and the description prefix all use the
                        ' associated code.
                        Codice = ArticoloFornitore.Item("CodiceArticoloAssociato").ToString 'Ricalcolo il nuovo codice associato
                        TornaSuCodice = True
                        Exit For
                    Next
                End If

            End If
        End If

        ' The flags are updated before the jump. Clearing TornaSuCodice and setting
        ' CodiceGiaRicalcolato prevents a third pass, even if the associated code is itself
        ' mapped.
        If TornaSuCodice = True Then
            TornaSuCodice = False
            CodiceGiaRicalcolato = True
            GoTo Ricomincia
        End If
     
        ' Totals are recalculated once, after the final pass, whether or not an article was found.
        CalcolaTotali()

        'Seleziono la cella corrente sull'ultima riga della griglia soltanto nel caso di un Articolo Composto o Kit
        If Tipologia = "ArticoloCompostoKit" Then
            ' For kits, the current cell moves to column 0 of the grid's last row and
            ' RimaniInCodice is set to True.
            Righe.CurrentCell = Righe(0, Righe.RowCount - 1)
            RimaniInCodice = True
        End If
        'Seleziono la cella corrente sull'ultima riga della griglia soltanto nel caso di un Articolo Composto o Kit

        Return Esito
    End Function


End Class
