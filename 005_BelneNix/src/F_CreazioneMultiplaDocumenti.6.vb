' Recalculates the amounts of one row in the document-lines grid and reacts when the user finishes
' editing a cell in that grid. The CellEndEdit handler branches on the edited column. Column 0
' resolves the typed code into an article, a barcode match or a free-text line. Columns 3 to 8
' normalise the typed value, then call TotaleRiga, which writes the taxable, VAT-inclusive and
' difference cells and returns the discounted amount shown in cell 9; CalcolaTotali runs when the
' value differs from ValoreCellaRighe. Form-level flags (CliccatoF4,
' EscCliccatoInMagazzinoNonEseguireCellEndEdit, NonFareCellEndEdit, RimaniInCodice,
' CellaModificata) coordinate this handler with other handlers and timers on the form.
Imports MySql.Data.MySqlClient
Imports System.Object

Partial Public Class F_CreazioneMultiplaDocumenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads quantity (cell 3), price (cell 4), the two discounts (cells 6 and 7) and the code in
    ''' cell 8 from the given row. It writes the taxable, VAT-inclusive, difference (cell 16) and
    ''' NumColScarica cells, and returns price × quantity after CalcolaSconto. The return value
    ''' never depends on IvaInclusa.
    ''' </summary>
    Public Function TotaleRiga(ByVal NumeroRiga As Int32) As Double
        Dim Quantita As Double
        Dim Prezzo As Double
        Dim Sconto As String
        Dim vValoreCodiceIva As Double
        Dim Imponibile As Double
        Dim Ivato As Double
        Dim ScontoPrimariga As Double
        Dim ScontoSecondariga As Double
        Quantita = ConvertiInNumero(Me.RigheCreazioneMultiplaDocumenti.Rows(NumeroRiga).Cells(3).Value)
        Prezzo = ConvertiInNumero(Me.RigheCreazioneMultiplaDocumenti.Rows(NumeroRiga).Cells(4).Value)
        ScontoPrimariga = ConvertiInNumero(Me.RigheCreazioneMultiplaDocumenti.Rows(NumeroRiga).Cells(6).Value)
        ScontoSecondariga = ConvertiInNumero(Me.RigheCreazioneMultiplaDocumenti.Rows(NumeroRiga).Cells(7).Value)
        ' The text of cell 8 is the code later passed to TrovaValoreCodiceIva; despite the
        ' variable's name it selects the VAT value, not a discount.
        Sconto = Me.RigheCreazioneMultiplaDocumenti.Rows(NumeroRiga).Cells(8).FormattedValue
        ' With no code in cell 8 the three amount cells are set to "0" and the function result is
        ' never assigned, so it returns 0 and the callers blank cell 9.
        If Me.RigheCreazioneMultiplaDocumenti.Rows(NumeroRiga).Cells(8).FormattedValue = "" Then
            Me.RigheCreazioneMultiplaDocumenti.Rows(NumeroRiga).Cells(NumColImponibile).Value = "0"
            Me.RigheCreazioneMultiplaDocumenti.Rows(NumeroRiga).Cells(NumColIvato).Value = "0"
            Me.RigheCreazioneMultiplaDocumenti.Rows(NumeroRiga).Cells(16).Value = "0"
        Else
            vValoreCodiceIva = TrovaValoreCodiceIva(Sconto)
            Imponibile = Prezzo * Quantita
            ' The function result is fixed here, before the VAT branch. With quantity 2 and price
            ' 10, CalcolaSconto receives 20 whatever the IvaInclusa setting is.
            TotaleRiga = CalcolaSconto(Imponibile, ScontoPrimariga, ScontoSecondariga)
            ' When prices exclude VAT, the discounted amount is the taxable value and VAT is added
            ' to it. When they include VAT, the discounted amount is the VAT-inclusive value and
            ' VAT is removed to get the taxable value.
            If Not (Me.IvaInclusa.Checked) Then
                Imponibile = CalcolaSconto(Prezzo * Quantita, ScontoPrimariga, ScontoSecondariga)
                ' The taxable amount is rounded to g_DecimaliValuta decimals before VAT is added,
                ' so the VAT-inclusive figure is built from the rounded value.
                Ivato = AggiungiIva(FormatNumber(Imponibile, g_DecimaliValuta), vValoreCodiceIva)
            Else
                ' FormatNumber yields text, and assigning it to the Double keeps the value rounded
                ' to g_DecimaliValuta decimals before SottraiIva works on it.
                Ivato = FormatNumber(CalcolaSconto(Prezzo * Quantita, ScontoPrimariga, ScontoSecondariga), g_DecimaliValuta)
                Imponibile = SottraiIva(FormatNumber(Ivato, g_DecimaliValuta), vValoreCodiceIva)
            End If
            Me.RigheCreazioneMultiplaDocumenti.Rows(NumeroRiga).Cells(NumColImponibile).Value = Imponibile
            Me.RigheCreazioneMultiplaDocumenti.Rows(NumeroRiga).Cells(NumColIvato).Value = Ivato
            ' Cell 16 holds the difference between the two amounts. For example, 24.40
            ' VAT-inclusive and 20 taxable give 4.40.
            Me.RigheCreazioneMultiplaDocumenti.Rows(NumeroRiga).Cells(16).Value = Ivato - Imponibile

            Me.RigheCreazioneMultiplaDocumenti.Rows(NumeroRiga).Cells(NumColScarica).Value = ""
            ' The NumColScarica column ends up holding the numeric quantity read from cell 3.
            Me.RigheCreazioneMultiplaDocumenti.Rows(NumeroRiga).Cells(NumColScarica).Value = Quantita
        End If
    End Function
    ''' <summary>
    ''' Runs after any cell edit in the grid. Each column block compares the cell with
    ''' ValoreCellaRighe, the value held before the edit, to decide whether the row and the document
    ''' totals must be recomputed.
    ''' </summary>
    Private Sub RigheCreazioneMultiplaDocumenti_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles RigheCreazioneMultiplaDocumenti.CellEndEdit
        Dim ColonnaDaTroncare As Int32 = 0
        Dim CodCodiceABarre As String
        CodCodiceABarre = ""
        ' Either flag cancels exactly one end-edit run. Both are reset before leaving, so the next
        ' edit is handled normally.
        If CliccatoF4 = True Or EscCliccatoInMagazzinoNonEseguireCellEndEdit = True Then
            CliccatoF4 = False
            EscCliccatoInMagazzinoNonEseguireCellEndEdit = False
            Exit Sub
        End If

        ' Errors in the article-code block are suppressed, so the handler still reaches the
        ' column-specific blocks and the final truncation.
        On Error Resume Next
        If e.ColumnIndex = 0 Then
            ' A code typed in column 0 is later cut to its first 30 characters.
            ColonnaDaTroncare = 30
            If Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(0).Value <> "" Then

                ' The code is processed when it differs from the earlier value or when
                ' CellaModificata forces it, so re-confirming the same code does nothing
                ' otherwise.
                If ValoreCellaRighe <> Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(0).FormattedValue Or CellaModificata = True Then

                    If TrovatoArticoloGiaInDocumento(Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(0).Value, Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index) = False Then
                        ' NonFareCellEndEdit stays True while the row is being filled by
                        ' InserisciArticoloInRiga and is set back to False afterwards.
                        NonFareCellEndEdit = True
                        ' First the typed text is tried as an article code. If that fails and
                        ' EsistenzaCodiceCodiceABarre returns a non-empty code, the cell is
                        ' replaced with that code and insertion is retried. Otherwise the text
                        ' becomes a description line through InserisciDicituraInRiga.
                        If InserisciArticoloInRiga(Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(e.ColumnIndex).Value, Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index, TrovaDatiArticolo(Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(e.ColumnIndex).Value, "Tipologia")) = False Then
                            If EsistenzaCodiceCodiceABarre(Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(0).Value) <> "" Then
                                Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(0).Value = EsistenzaCodiceCodiceABarre(Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(0).Value)
                                InserisciArticoloInRiga(Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(e.ColumnIndex).Value, Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index, TrovaDatiArticolo(Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(e.ColumnIndex).Value, "Tipologia"))
                                ' TimerColonnaQta is started only on the paths where an article is
                                ' placed in the row, and not after a description line is inserted.
                                TimerColonnaQta.Start()
                            Else
                                InserisciDicituraInRiga(Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(e.ColumnIndex).Value, Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index)
                            End If
                        Else
                            TimerColonnaQta.Start()
                        End If
                        NonFareCellEndEdit = False
                    Else
                        ' When the article is already in the document, the user decides. Yes
                        ' follows the same insertion path as a new article. No sets RimaniInCodice
                        ' and starts the timer without inserting anything.
                        If MsgBox("Attenzione, l'articolo è già presente nel documento, inserirlo ugualmente?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            NonFareCellEndEdit = True
                            If InserisciArticoloInRiga(Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(e.ColumnIndex).Value, Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index, TrovaDatiArticolo(Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(e.ColumnIndex).Value, "Tipologia")) = False Then
                                ' The barcode lookup result is stored once here and reused for
                                ' both the test and the assignment, unlike the branch above, which
                                ' calls EsistenzaCodiceCodiceABarre twice.
                                CodCodiceABarre = EsistenzaCodiceCodiceABarre(Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(0).Value)
                                If CodCodiceABarre <> "" Then
                                    Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(0).Value = CodCodiceABarre
                                    InserisciArticoloInRiga(Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(e.ColumnIndex).Value, Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index, TrovaDatiArticolo(Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(e.ColumnIndex).Value, "Tipologia"))
                                    TimerColonnaQta.Start()
                                Else
                                    InserisciDicituraInRiga(Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(e.ColumnIndex).Value, Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index)
                                End If
                            Else
                                TimerColonnaQta.Start()
                            End If
                            NonFareCellEndEdit = False
                        Else
                            RimaniInCodice = True
                            TimerColonnaQta.Start()
                        End If

                    End If
                End If
            End If
        End If
        ' From here on, errors in the column blocks are no longer suppressed.
        On Error GoTo 0

        ' Quantity column. The value is reformatted to g_DecimaliQta decimals, and zero is shown
        ' as an empty cell.
        If e.ColumnIndex = 3 Then
            If ValoreCellaRighe <> Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(3).FormattedValue Then
                Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(e.ColumnIndex).Value = FormatNumber(ConvertiInNumero(Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(e.ColumnIndex).Value), g_DecimaliQta)
                If ConvertiInNumero(Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(e.ColumnIndex).Value) = 0 Then Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(e.ColumnIndex).Value = ""
                ' Here the truncation length is the numeric value of NumColImponibile, not a
                ' column position.
                ColonnaDaTroncare = NumColImponibile
                ' TotaleRiga updates the row's amount cells and returns the value for cell 9. A
                ' zero result leaves cell 9 empty.
                Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(9).Value = FormatNumber(TotaleRiga(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index), g_DecimaliValuta)
                If CDbl(Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(9).Value) = 0 Then Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(9).Value = ""
                ' The check is repeated after reformatting. If the user types 2 and the earlier
                ' value was already 2 formatted with g_DecimaliQta decimals, the row is refreshed
                ' but CalcolaTotali is skipped.
                If ValoreCellaRighe <> Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(3).FormattedValue Then
                    CalcolaTotali()
                End If
            End If


        End If
        ' Discount-text column. Only a text that converts to a positive number is cleaned and
        ' turned into the percentage stored in cell 6, which TotaleRiga reads as the first
        ' discount.
        If e.ColumnIndex = 5 Then
            If ValoreCellaRighe <> Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(5).FormattedValue Then
                If ConvertiInNumero(Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(e.ColumnIndex).FormattedValue) > 0 Then
                    Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(e.ColumnIndex).Value = PulisciStringaCampoScontoTEXT(Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(e.ColumnIndex).FormattedValue)
                    If Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(e.ColumnIndex).FormattedValue <> "" Then
                        Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(6).Value = CalcolaValorePercentualeDaTesto(Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(e.ColumnIndex).FormattedValue)
                    End If
                Else
                    ' A zero or non-numeric discount text clears both the text cell and the
                    ' derived percentage in cell 6.
                    Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(e.ColumnIndex).Value = ""
                    Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(6).Value = ""
                End If
                ColonnaDaTroncare = NumColImponibile
                Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(9).Value = FormatNumber(TotaleRiga(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index), g_DecimaliValuta)
                If CDbl(Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(9).Value) = 0 Then Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(9).Value = ""
                If ValoreCellaRighe <> Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(5).FormattedValue Then
                    CalcolaTotali()
                End If
            End If

        End If
        ' Price column. It follows the quantity flow but formats with g_DecimaliPrezzo decimals.
        If e.ColumnIndex = 4 Then
            If ValoreCellaRighe <> Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(4).FormattedValue Then
                Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(e.ColumnIndex).Value = FormatNumber(ConvertiInNumero(Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(e.ColumnIndex).Value), g_DecimaliPrezzo)
                If ConvertiInNumero(Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(e.ColumnIndex).Value) = 0 Then Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(e.ColumnIndex).Value = ""
                ColonnaDaTroncare = NumColImponibile
                Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(9).Value = FormatNumber(TotaleRiga(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index), g_DecimaliValuta)
                If CDbl(Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(9).Value) = 0 Then Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(9).Value = ""
                If ValoreCellaRighe <> Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(4).FormattedValue Then
                    CalcolaTotali()
                End If
            End If

        End If
        ' First discount percentage. Unlike columns 3 to 5, it is normalised and recomputed even
        ' when unchanged.
        If e.ColumnIndex = 6 Then
            ' The "0.##" format keeps at most two decimals: 7.5 stays "7.5", 10 becomes "10", and
            ' 12.346 becomes "12.35".
            Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(e.ColumnIndex).Value = Format(ConvertiInNumero(Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(e.ColumnIndex).FormattedValue), "0.##")
            If ConvertiInNumero(Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(e.ColumnIndex).Value) = 0 Then Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(e.ColumnIndex).Value = ""
            ' Zero is blanked first, and a value above 100 is clamped to "100", so the cell holds
            ' either nothing or a value between 0 and 100.
            If ConvertiInNumero(Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(e.ColumnIndex).Value) > 100 Then Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(e.ColumnIndex).Value = "100"
            ' The percentage text is limited to 5 characters, for example "12.35" or "100".
            ColonnaDaTroncare = 5
            Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(9).Value = FormatNumber(TotaleRiga(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index), g_DecimaliValuta)
            If CDbl(Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(9).Value) = 0 Then Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(9).Value = ""
            If ValoreCellaRighe <> Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(6).FormattedValue Then
                CalcolaTotali()
            End If
        End If
        ' The second discount percentage follows the same rules as column 6.
        If e.ColumnIndex = 7 Then
            Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(e.ColumnIndex).Value = Format(ConvertiInNumero(Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(e.ColumnIndex).FormattedValue), "0.##")
            If ConvertiInNumero(Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(e.ColumnIndex).Value) = 0 Then Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(e.ColumnIndex).Value = ""
            If ConvertiInNumero(Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(e.ColumnIndex).Value) > 100 Then Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(e.ColumnIndex).Value = "100"
            ColonnaDaTroncare = 5
            Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(9).Value = FormatNumber(TotaleRiga(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index), g_DecimaliValuta)
            If CDbl(Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(9).Value) = 0 Then Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(9).Value = ""
            If ValoreCellaRighe <> Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(7).FormattedValue Then
                CalcolaTotali()
            End If
        End If
        ' The VAT-code column only triggers a recomputation of the row. Its own text is not
        ' reformatted.
        If e.ColumnIndex = 8 Then
            Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(9).Value = FormatNumber(TotaleRiga(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index), g_DecimaliValuta)
            If CDbl(Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(9).Value) = 0 Then Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(9).Value = ""
            ' This comparison uses the cell's Value instead of its FormattedValue, unlike the
            ' other columns.
            If ValoreCellaRighe <> Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(8).Value Then
                CalcolaTotali()
            End If
        End If

        ' Truncation runs with errors suppressed. It only applies when a column block set a limit,
        ' that is for columns 0 and 3 to 7.
        On Error Resume Next
        If ColonnaDaTroncare <> 0 Then
            ' A text at least as long as the limit is cut to its first ColonnaDaTroncare
            ' characters. A 35-character code in column 0 keeps its first 30.
            If Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(e.ColumnIndex).FormattedValue.Length >= (ColonnaDaTroncare) Then
                Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(e.ColumnIndex).Value = Mid(Me.RigheCreazioneMultiplaDocumenti.Rows(Me.RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(e.ColumnIndex).FormattedValue, 1, ColonnaDaTroncare)
            End If
        End If
        On Error GoTo 0
        ' KeyPreview is switched off at the end of every run that did not exit early through the
        ' F4/Esc flags.
        KeyPreview = False
    End Sub
End Class
