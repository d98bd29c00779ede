' Builds the payment schedule of a document form and keeps it in step with the totals and payment
' terms. CreaScadenze works out the document and taxable totals net of any deposit, splits them
' into instalments by the chosen VAT split, dates each one with CalcolaData and adds it as a row
' of GrigliaScadenze. CreaScadenzeSoloImporti rewrites only the amounts of an existing schedule,
' and only when the row count still equals the number of rates. Both then apply the August and
' December rules in CalcolaAgostoDicembre, which moves dates already in the grid. The remaining
' handlers rebuild the schedule on demand, colour the IBAN box while typing and open the payment
' terms table.
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography
Imports System.Math

Partial Public Class F_Documenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the schedule from nothing, so any rows in the grid are replaced. It does nothing
    ''' when manual schedules are ticked or the document date is not a valid date.
    ''' </summary>
    Sub CreaScadenze()
        Dim DataDoc As Date
        Dim ImportoScadenzaUguale, ImportoImponibileUguale As Double
        Dim ImportoScadenzaPrimaRata, ImportoScadenzarestoRate As Double

        ' Manual mode leaves the rows exactly as the user entered them.
        If ScadenzeManuali.Checked = True Then Exit Sub

        If Not FunzioniGenerali.IsDateCris(DataDocumento.Text) Then
            Exit Sub
        End If

        'Elabora DataDoc
        If DaTerzi.Checked Then
            ' For documents from third parties, the reference date is the start date when it is
            ' valid. Otherwise the document date is used.
            If FunzioniGenerali.IsDateCris(DataRiferimento.Text) Then
                DataDoc = DateValue(DataRiferimento.Text)
            Else
                DataDoc = DateValue(DataDocumento.Text)
            End If
        Else
            DataDoc = DateValue(DataDocumento.Text)
        End If

        ''''''''''''''''''''''''''''''''''''
        'CALCOLO LE VARIE ROTATERATE PER LA RIPARTIZIONE DELL'IVA
        ''''''''''''''''''''''''''''''''''''
        Dim TotaleImponibileDaCalcolare, TotaleDocumentoDaCalcolare As Double

        If ModelloX.Checked = False Then
            ' The deposit is taken off both totals, so the instalments only cover what is still
            ' owed.
            TotaleImponibileDaCalcolare = FunzioniGenerali.ConvertiInNumero(TotaleImponibile.Text) - FunzioniGenerali.ConvertiInNumero(ImportoAcconto.Text)

            'CALCOLO DATA IL NETTO DA PAGARE
            If FunzioniGenerali.ConvertiInNumero(NettoDaPagare.Text) <> 0 Or AbilitaScontoNettoDaPagare.Checked = True Then
                ' A non-zero net amount, or the enabled net discount, replaces the document total
                ' as the amount to split.
                TotaleDocumentoDaCalcolare = FunzioniGenerali.ConvertiInNumero(NettoDaPagare.Text) - FunzioniGenerali.ConvertiInNumero(ImportoAcconto.Text)
            Else
                TotaleDocumentoDaCalcolare = FunzioniGenerali.ConvertiInNumero(TotaleDocumento.Text) - FunzioniGenerali.ConvertiInNumero(ImportoAcconto.Text)
            End If
        Else
            'FATTURA ORDINARIA DI IMPORTO
            TotaleImponibileDaCalcolare = CalcolaTotaleImponibileOFT()
            ' With ModelloX ticked, the taxable amount comes from CalcolaTotaleImponibileOFT and
            ' the total from TotaleOFT, and the deposit is not subtracted.
            TotaleDocumentoDaCalcolare = FunzioniGenerali.ConvertiInNumero(TotaleOFT.Text)
        End If


        ' With nothing left to pay, the schedule is simply emptied.
        If TotaleDocumentoDaCalcolare = 0 Then
            GrigliaScadenze.RowCount = 0
        Else

            'Elabora ImportoScadenza
            If Val(pagNumeroRate.Text) > 1 Then
                ' Splits the whole total evenly. The rounding remainder is kept in
                ' ImportoImponibileUguale and added to the last rate. Example: 100 over 3 rates
                ' with 2 decimals gives 33.33, a remainder of 0.01, and rates of 33.33, 33.33 and
                ' 33.34.
                If PagRipartizioneIva.Text = "Iva su tutte le rate" Then
                    'Divide l'importo uguale per tutte le rate
                    ImportoScadenzaUguale = FormatNumber(TotaleDocumentoDaCalcolare / Val(pagNumeroRate.Text), g_DecimaliValuta)
                    ImportoImponibileUguale = TotaleDocumentoDaCalcolare - (ImportoScadenzaUguale * Val(pagNumeroRate.Text))
                    ImportoScadenzaPrimaRata = ImportoScadenzaUguale
                End If
                ' The first rate carries only the VAT, and the taxable amount is split over the
                ' other rates. Example: total 122, taxable 100, 3 rates gives 22, 50 and 50.
                If PagRipartizioneIva.Text = "1° rata solo iva" Then
                    'Divide l'importo richiesto per le rate -1 poi aggiunge l'iva alla prima rata
                    ImportoScadenzaPrimaRata = TotaleDocumentoDaCalcolare - TotaleImponibileDaCalcolare
                    ImportoScadenzaUguale = FormatNumber(TotaleImponibileDaCalcolare / (Val(pagNumeroRate.Text) - 1), g_DecimaliValuta)
                    ImportoImponibileUguale = TotaleImponibileDaCalcolare - (ImportoScadenzaUguale * (Val(pagNumeroRate.Text) - 1))
                End If
                ' The taxable amount is split over all rates, and the whole VAT is added to the
                ' first. Example: total 122, taxable 100, 3 rates gives 55.33, 33.33 and 33.34.
                If PagRipartizioneIva.Text = "Iva tutta sulla 1° rata" Then
                    'Divide l'importo richiesto per le rate poi aggiunge l'iva alla prima rata
                    ImportoScadenzaUguale = FormatNumber(TotaleImponibileDaCalcolare / Val(pagNumeroRate.Text), g_DecimaliValuta)
                    ImportoImponibileUguale = TotaleImponibileDaCalcolare - (ImportoScadenzaUguale * Val(pagNumeroRate.Text))
                    ImportoScadenzaPrimaRata = ImportoScadenzaUguale + TotaleDocumentoDaCalcolare - TotaleImponibileDaCalcolare
                End If
            Else
                ' A single rate, or a rate count of zero or less, takes the whole total as the
                ' first amount. With more than one rate and none of the three split texts matched,
                ' all three amounts stay at zero.
                ImportoScadenzaPrimaRata = TotaleDocumentoDaCalcolare
                ImportoImponibileUguale = 0
                ImportoScadenzaUguale = 0
            End If

            If FunzioniGenerali.IsDateCris(DataDoc) Then
                'Svuota la grigglia delle scadenze
                GrigliaScadenze.RowCount = 0

                Dim i As Long = 1
                ' When the rate count is zero or less, the loop adds no rows, so the grid stays
                ' empty after being cleared.
                For i = 1 To Int(ConvertiInNumero(pagNumeroRate.Text))
                    'Elabora ImportoScadenza

                    If i < Val(pagNumeroRate.Text) Then
                        'AGGIUNGE LA RATA FINO ALLA PEN-ULTIMA
                        If i = 1 Then
                            ' The first rate uses the first-rate amount, and the middle rates use
                            ' the even amount.
                            ImportoScadenzarestoRate = ImportoScadenzaPrimaRata
                        Else
                            ImportoScadenzarestoRate = ImportoScadenzaUguale
                        End If
                    Else
                        'AGGIUNGE L'ULTIMA RATA
                        If i = 1 Then
                            'SE E' L'UNICA RATA
                            ImportoScadenzarestoRate = ImportoScadenzaPrimaRata
                        Else
                            'SE SONO PIU' RATE L'ULTIMA DI RESTO
                            ImportoScadenzarestoRate = ImportoScadenzaUguale + ImportoImponibileUguale
                        End If
                    End If

                    'altrimenti scrive i primi dati
                    DataScadenza.Text = CalcolaData(DataDoc, i, Val(pagNumeroRate.Text), Val(pagGiorniDaPrimaRata.Text), Val(pagGiorniTraRate.Text), Val(pagMesiTraRate.Text), Val(pagMesiDaPrimaRata.Text), pagDecorrenzaRate.Text, Val(pagGiorniDaFineMese.Text))
                    ' The computed date and amount are placed in the entry fields and then passed
                    ' to InserisciScadenza_Click, called directly with placeholder arguments.
                    ' PulisciCampiScadenze then empties the fields for the next rate.
                    ImportoScadenza.Text = ImportoScadenzarestoRate
                    InserisciScadenza_Click("", AcceptButton)
                    PulisciCampiScadenze()
                Next

            End If

            ' The month rules run only when at least one of the August or December options is set,
            ' and they act on the rows just added.
            If RateDiAgosto.Text <> "" Or RateDiDicembre.Text <> "" Then
                CalcolaAgostoDicembre()
            End If

            GrigliaScadenze.ClearSelection()
        End If

    End Sub


    ''' <summary>
    ''' Recomputes the amounts of an existing schedule while leaving each row's date cell as it is.
    ''' An empty grid is first built in full through CreaScadenze.
    ''' </summary>
    Sub CreaScadenzeSoloImporti()

        If ScadenzeManuali.Checked = True Then Exit Sub

        If Not FunzioniGenerali.IsDateCris(DataDocumento.Text) Then
            Exit Sub
        End If

        'se NUMERO RATE = 0 lo imposto a 1
        If Val(pagNumeroRate.Text) = 0 Then
            ' A rate count of zero is written back to the field as 1, so the loop below always has
            ' at least one rate.
            pagNumeroRate.Text = 1
        End If

        Dim DataDoc As Date
        Dim ImportoScadenzaUguale, ImportoImponibileUguale As Double
        Dim ImportoScadenzaPrimaRata, ImportoScadenzarestoRate As Double

        'Elabora DataDoc
        If DaTerzi.Checked Then
            If FunzioniGenerali.IsDateCris(DataRiferimento.Text) Then
                DataDoc = DateValue(DataRiferimento.Text)
            Else
                DataDoc = DateValue(DataDocumento.Text)
            End If
        Else
            DataDoc = DateValue(DataDocumento.Text)
        End If

        ''''''''''''''''''''''''''''''''''''
        'CALCOLO LE VARIE ROTATERATE PER LA RIPARTIZIONE DELL'IVA
        ''''''''''''''''''''''''''''''''''''
        Dim TotaleImponibileDaCalcolare, TotaleDocumentoDaCalcolare As Double

        If ModelloX.Checked = False Then
            TotaleImponibileDaCalcolare = FunzioniGenerali.ConvertiInNumero(TotaleImponibile.Text) - FunzioniGenerali.ConvertiInNumero(ImportoAcconto.Text)

            'CALCOLO DATA IL NETTO DA PAGARE
            If FunzioniGenerali.ConvertiInNumero(NettoDaPagare.Text) <> 0 Or AbilitaScontoNettoDaPagare.Checked = True Then
                TotaleDocumentoDaCalcolare = FunzioniGenerali.ConvertiInNumero(NettoDaPagare.Text) - FunzioniGenerali.ConvertiInNumero(ImportoAcconto.Text)
            Else
                TotaleDocumentoDaCalcolare = FunzioniGenerali.ConvertiInNumero(TotaleDocumento.Text) - FunzioniGenerali.ConvertiInNumero(ImportoAcconto.Text)
            End If
        Else
            'FATTURA ORDINARIA DI IMPORTO
            TotaleImponibileDaCalcolare = CalcolaTotaleImponibileOFT()
            TotaleDocumentoDaCalcolare = FunzioniGenerali.ConvertiInNumero(TotaleOFT.Text)
        End If

        If GrigliaScadenze.RowCount = 0 Then
            ' When the grid is empty, CreaScadenze creates the rows and dates first. Its early
            ' exits are the same as here, so it can still leave the grid empty.
            CreaScadenze()
        End If

        'Elabora ImportoScadenza
        If Val(pagNumeroRate.Text) > 1 Then
            If PagRipartizioneIva.Text = "Iva su tutte le rate" Then
                'Divide l'importo uguale per tutte le rate
                ImportoScadenzaUguale = FormatNumber(TotaleDocumentoDaCalcolare / Val(pagNumeroRate.Text), g_DecimaliValuta)
                ImportoImponibileUguale = TotaleDocumentoDaCalcolare - (ImportoScadenzaUguale * Val(pagNumeroRate.Text))
                ImportoScadenzaPrimaRata = ImportoScadenzaUguale
            End If
            If PagRipartizioneIva.Text = "1° rata solo iva" Then
                'Divide l'importo richiesto per le rate -1 poi aggiunge l'iva alla prima rata
                ImportoScadenzaPrimaRata = TotaleDocumentoDaCalcolare - TotaleImponibileDaCalcolare
                ImportoScadenzaUguale = FormatNumber(TotaleImponibileDaCalcolare / (Val(pagNumeroRate.Text) - 1), g_DecimaliValuta)
                ImportoImponibileUguale = TotaleImponibileDaCalcolare - (ImportoScadenzaUguale * (Val(pagNumeroRate.Text) - 1))
            End If
            If PagRipartizioneIva.Text = "Iva tutta sulla 1° rata" Then
                'Divide l'importo richiesto per le rate poi aggiunge l'iva alla prima rata
                ImportoScadenzaUguale = FormatNumber(TotaleImponibileDaCalcolare / Val(pagNumeroRate.Text), g_DecimaliValuta)
                ImportoImponibileUguale = TotaleImponibileDaCalcolare - (ImportoScadenzaUguale * Val(pagNumeroRate.Text))
                ImportoScadenzaPrimaRata = ImportoScadenzaUguale + TotaleDocumentoDaCalcolare - TotaleImponibileDaCalcolare
            End If
        Else
            ImportoScadenzaPrimaRata = TotaleDocumentoDaCalcolare
            ImportoImponibileUguale = 0
            ImportoScadenzaUguale = 0
        End If

        If FunzioniGenerali.IsDateCris(DataDoc) Then

            ' If the user changed the number of rates and the rows no longer match, the existing
            ' schedule is left untouched, amounts included.
            If GrigliaScadenze.RowCount <> Val(pagNumeroRate.Text) Then
                'se le rate in fattura non corrispondono, non fa nulla
                Exit Sub
            End If

            Dim i As Long = 1
            For i = 1 To Int(ConvertiInNumero(pagNumeroRate.Text))
                'Elabora ImportoScadenza

                If i < Val(pagNumeroRate.Text) Then
                    'AGGIUNGE LA RATA FINO ALLA PEN-ULTIMA
                    If i = 1 Then
                        ImportoScadenzarestoRate = ImportoScadenzaPrimaRata
                    Else
                        ImportoScadenzarestoRate = ImportoScadenzaUguale
                    End If
                Else
                    'AGGIUNGE L'ULTIMA RATA
                    If i = 1 Then
                        'SE E' L'UNICA RATA
                        ImportoScadenzarestoRate = ImportoScadenzaPrimaRata
                    Else
                        'SE SONO PIU' RATE L'ULTIMA DI RESTO
                        ImportoScadenzarestoRate = ImportoScadenzaUguale + ImportoImponibileUguale
                    End If
                End If

                'altrimenti scrive i primi dati
                DataScadenza.Text = CalcolaData(DataDoc, i, Val(pagNumeroRate.Text), Val(pagGiorniDaPrimaRata.Text), Val(pagGiorniTraRate.Text), Val(pagMesiTraRate.Text), Val(pagMesiDaPrimaRata.Text), pagDecorrenzaRate.Text, Val(pagGiorniDaFineMese.Text))
                ' Only column 1, the amount, of the matching row is overwritten, rounded to
                ' g_DecimaliValuta. The date computed by CalcolaData reaches the DataScadenza
                ' field only and is not written to the grid.
                ImportoScadenza.Text = ImportoScadenzarestoRate
                'INSERISCI SCADENZA
                GrigliaScadenze.Rows(i - 1).Cells(1).Value = FormatNumber(ImportoScadenzarestoRate, g_DecimaliValuta)
                PulisciCampiScadenze()
            Next

        End If

        If RateDiAgosto.Text <> "" Or RateDiDicembre.Text <> "" Then
            ' The month rules run again on the dates already in the grid, so rows that were moved
            ' earlier can be moved once more.
            CalcolaAgostoDicembre()
        End If

        ' Recolours the rows after the amounts have changed.
        ColoraStatoScadenze()

        GrigliaScadenze.ClearSelection()

    End Sub

    ''' <summary>
    ''' Moves instalments that fall in August, then those in the month equal to NumColEnasarco,
    ''' following the option chosen for each. It works on the dates in column 0 of the grid.
    ''' </summary>
    Sub CalcolaAgostoDicembre()
        Dim DataScadenza As Date

        ' The skip flags are form state. They are reset here so that a skip from an earlier call
        ' does not shift rows now.
        RataAgostoSaltata = False
        RataDicembreSaltata = False


        Dim i As Integer
        For i = 0 To GrigliaScadenze.Rows.Count - 1
            DataScadenza = DateValue(GrigliaScadenze.Rows(i).Cells(0).FormattedValue)
            If DataScadenza.Month = 8 Then
                'posso salta, posticipare
                Select Case RateDiAgosto.Text
                    Case "Salta"
                        ' Skip moves this rate forward by the interval between rates and sets the
                        ' flag. Every later row that is not itself in August is then moved by the
                        ' same interval. Example: monthly rates 15/07, 15/08 and 15/09 become
                        ' 15/07, 15/09 and 15/10.
                        RataAgostoSaltata = True
                        'salta a settembre
                        GrigliaScadenze.Rows(i).Cells(0).Value = FormatDateTime(DateValue(DateAdd(DateInterval.Month, Val(pagMesiTraRate.Text), DataScadenza)), DateFormat.ShortDate)
                    Case "Posticipa a settembre"
                        'posticipa a settembre
                        GrigliaScadenze.Rows(i).Cells(0).Value = FormatDateTime(DateValue(DateAdd(DateInterval.Month, 1, DataScadenza)), DateFormat.ShortDate)
                    Case "Posticipa di"
                        'Posticipa di
                        GrigliaScadenze.Rows(i).Cells(0).Value = FormatDateTime(DateValue(DateAdd(DateInterval.Day, Val(GiorniPosticipaAgosto.Text), DataScadenza)), DateFormat.ShortDate)
                End Select
            Else
                If RataAgostoSaltata = True Then
                    GrigliaScadenze.Rows(i).Cells(0).Value = FormatDateTime(DateValue(DateAdd(DateInterval.Month, Val(pagMesiTraRate.Text), DataScadenza)), DateFormat.ShortDate)
                End If
            End If
        Next

        ' The second pass reads the dates again, so it sees the changes made by the August pass.
        For i = 0 To GrigliaScadenze.Rows.Count - 1
            DataScadenza = DateValue(GrigliaScadenze.Rows(i).Cells(0).FormattedValue)
            If DataScadenza.Month = NumColEnasarco Then
                'posso salta, posticipare
                Select Case RateDiDicembre.Text
                    Case "Salta"
                        ' Same skip logic as for August, with its own flag and the interval
                        ' between rates.
                        RataDicembreSaltata = True
                        'salta a gennaio
                        GrigliaScadenze.Rows(i).Cells(0).Value = FormatDateTime(DateValue(DateAdd(DateInterval.Month, Val(pagMesiTraRate.Text), DataScadenza)), DateFormat.ShortDate)
                    Case "Posticipa a gennaio"
                        'posticipa a gennaio
                        GrigliaScadenze.Rows(i).Cells(0).Value = FormatDateTime(DateValue(DateAdd(DateInterval.Month, 1, DataScadenza)), DateFormat.ShortDate)
                    Case "Posticipa di"
                        'Posticipa di
                        GrigliaScadenze.Rows(i).Cells(0).Value = FormatDateTime(DateValue(DateAdd(DateInterval.Day, Val(GiorniPosticipaDicembre.Text), DataScadenza)), DateFormat.ShortDate)
                End Select
            Else
                If RataDicembreSaltata = True Then
                    GrigliaScadenze.Rows(i).Cells(0).Value = FormatDateTime(DateValue(DateAdd(DateInterval.Month, Val(pagMesiTraRate.Text), DataScadenza)), DateFormat.ShortDate)
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Works out the due date of rate NumeroRata. It starts from DataDoc plus pagMesiDaPrimaRata
    ''' months and pagGiorniDaPrimaRata days. Later rates add (NumeroRata-1) times the months and
    ''' days between rates, and the start-date rule is applied last. Dates are rebuilt as day-first
    ''' text and parsed by DateValue, so they rely on a culture that reads the day before the month.
    ''' </summary>
    Public Function CalcolaData(ByVal DataDoc As Object, ByVal NumeroRata As Object, ByVal pagNumeroRate As Object, ByVal pagGiorniDaPrimaRata As Object, ByVal pagGiorniTraRate As Object, ByVal pagMesiTraRate As Object, ByVal pagMesiDaPrimaRata As Object, ByVal pagDecorrenzaRate As Object, ByVal pagGiorniDaFineMese As Object) As Date

        Dim DataScadenza As Date
        Dim TempData As Date
        Dim TempNG, TempNM, Temp As String
        Dim GiorniAggiuntivi As Integer

        DataScadenza = DataDoc
        TempData = DataDoc


        ' Day, month and year are handled apart, in string variables that VB converts to numbers
        ' when it adds them.
        TempNG = DateValue(TempData).Day
        GiorniAggiuntivi = 0
        ' Month overflow goes into the year. Example: month 12 plus 2 months is 14, which adds
        ' Int(13/12) = 1 year and leaves month 14 - 12 = 2.
        TempNM = DateValue(TempData).Month
        Temp = DateValue(TempData).Year

        'AGGIUNGE AL MESE IL MESE DI DECORRENZA
        TempNM = TempNM + Val(pagMesiDaPrimaRata)

        'AGGIUNGE ALL'ANNO GLI ANNI NEI QUAI IL MESE E' MAGGIORE DI 12 
        Temp = Temp + Int((TempNM - 1) / 12)

        ' Pads a one-digit year with a leading zero before it is put in the date text.
        If Len(Temp) < 2 Then
            Temp = "0" + Temp
        End If

        'SISTEMA IL MESE ALL'INTERNO DEI 12 MESI
        TempNM = TempNM - Int((TempNM - 1) / 12) * 12

        'se la somma nei giorni magiore dei giorni del mese prende il numero del mese e il giorno + i giorni avanzati

        If TempNG > GiorniMese(TempNM, Temp) Then
            If GiorniAggiuntivi = 0 Then
                ' When the start day is past GiorniMese for the target month, the day is clamped
                ' to that value. The excess is kept once in GiorniAggiuntivi so later rates can
                ' get it back.
                GiorniAggiuntivi = TempNG - GiorniMese(TempNM, Temp)
            End If
            TempNG = GiorniMese(TempNM, Temp)
        End If

        'costruisce la data con l'aggiunta dei giorni alla fine

        DataScadenza = DateValue(TempNG & " / " & TempNM & " / " & Temp).AddDays(Val(pagGiorniDaPrimaRata))

        'AGGIUNGE AI GIORNI GLI ALTRI GIORNI SE LE RATE SONO PIU' DI UNA
        If Val(NumeroRata) > 1 Then
            '---------------------------------------
            'AGGIUNGE ANCORA I GIORNI

            TempNG = DateValue(DataScadenza).Day
            ' For later rates, the clamped first-rate date is the base. The month interval is
            ' multiplied by the number of rates that came before.
            TempNM = DateValue(DataScadenza).Month
            Temp = DateValue(DataScadenza).Year

            'AGGIUNGE AL MESE I MESI TRA LE RATE
            TempNM = TempNM + (Val(pagMesiTraRate) * (Val(NumeroRata) - 1))

            'AGGIUNGE ALL'ANNO GLI ANNI NEI QUAI IL MESE E' MAGGIORE DI 12 
            Temp = Temp + Int((TempNM - 1) / 12)

            If Len(Temp) < 2 Then
                Temp = "0" + Temp
            End If

            'SISTEMA IL MESE ALL'INTERNO DEI 12 MESI
            TempNM = TempNM - Int((TempNM - 1) / 12) * 12

            ' The day lost to clamping on the first rate is added back here. So a 31st start can
            ' return to 31 in a month where GiorniMese allows it, and is clamped again otherwise.
            TempNG = TempNG + GiorniAggiuntivi
            'se la somma nei giorni magiore dei giorni del mese
            'aggiunge il numero giorni che avanzano dalla fine del mese
            'al prossimo mese (giccaire)
            If TempNG > GiorniMese(TempNM, Temp) Then
                If GiorniAggiuntivi = 0 Then
                    GiorniAggiuntivi = TempNG - GiorniMese(TempNM, Temp)
                End If
                TempNG = GiorniMese(TempNM, Temp)
            End If

            'CALCOLAME
            DataScadenza = DateValue(TempNG & " / " & TempNM & " / " & Temp).AddDays(Val(pagGiorniTraRate) * (Val(NumeroRata) - 1))
        End If
        '---------------------------------------
        TempNG = DateValue(DataScadenza).Day
        ' The start-date rule acts on the date computed so far. Any other pagDecorrenzaRate value
        ' leaves that date unchanged.
        TempNM = DateValue(DataScadenza).Month
        Temp = DateValue(DataScadenza).Year

        'CONTROLLA SE E' FINE MESE, INIZIO MESE O GIORNI AVANZATI DALLA FINE DEL MESE E FINE MESE
        Select Case pagDecorrenzaRate
            Case "Fine mese data fattura"
                ' Moves the date to the day given by GiorniMese for its own month.
                TempNG = GiorniMese(TempNM, Temp)
            Case "Fine mese data fattura + giorni"
                ' With 1 to 28 days set, the rate falls on that day of the following month, and
                ' December rolls over to January of the next year. Any other value falls back to
                ' the GiorniMese day of the current month.
                If Val(pagGiorniDaFineMese) > 0 And Val(pagGiorniDaFineMese) < 29 Then
                    TempNG = Val(pagGiorniDaFineMese)
                    If TempNM < 12 Then
                        TempNM = TempNM + 1
                    Else
                        TempNM = 1
                        Temp = Temp + 1
                    End If
                Else
                    'altrimenti pone l'ultimo giorno del mese
                    TempNG = GiorniMese(TempNM, Temp)
                End If
        End Select

        ' Parses the final day, month and year into the returned date.
        DataScadenza = DateValue(TempNG & " / " & TempNM & " / " & Temp)

        Return DataScadenza
    End Function

    Private Sub CreaScadenzeAutomaticamente_Click(sender As Object, e As EventArgs) Handles CreaScadenzeAutomaticamente.Click
        ' The grid is emptied here before CreaScadenze runs. If manual mode is ticked,
        ' CreaScadenze exits at once and the button leaves the schedule empty.
        GrigliaScadenze.RowCount = 0
        CreaScadenze()
        GrigliaScadenze.ClearSelection()
        ColoraStatoScadenze()
        ' Marks the form as changed, since the schedule was replaced.
        Modificato = True
    End Sub

    Private Sub Iban_KeyUp(sender As Object, e As KeyEventArgs) Handles Iban.KeyUp
        ' Validation only runs when the trimmed text is exactly NumColNumeroLotto characters long.
        ' Shorter or longer text is shown white, not as an error.
        If Len(Trim(Iban.Text)) = NumColNumeroLotto Then
            If CheckIban.ValidateIBAN(Trim(Iban.Text)) Then
                Iban.BackColor = Color.White
            Else
                ' A full-length code that fails CheckIban.ValidateIBAN turns the box red.
                Iban.BackColor = Color.Red
            End If
        Else
            Iban.BackColor = Color.White
        End If
    End Sub

    Private Sub ApriPagamento_Click(sender As Object, e As EventArgs) Handles ApriPagamento.Click
        ' Puts the current payment code in g_CodicePagamento before the payment table form is
        ' shown.
        g_CodicePagamento = CodicePagamento.Text
        ' Any error from closing the table form is ignored, so closing a form that is not open
        ' does not stop the show and focus below.
        On Error Resume Next
        ChiudiForm(F_TabellaPagamenti)
        On Error GoTo 0
        F_TabellaPagamenti.Show()
        ' Puts the cursor in the table form's Codice field once it is shown.
        F_TabellaPagamenti.Codice.Focus()
    End Sub


End Class
