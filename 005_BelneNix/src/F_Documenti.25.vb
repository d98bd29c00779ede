' Reacts when the user finishes editing a cell of the document-lines grid Righe, and works out
' what follows from the new value, with one branch for each column index. In column 0, a typed
' code becomes a calculated line (#CC or #RI), an article, an article found by its barcode, or a
' free-text line. Columns 3, 4, 6, 7, 8 and 9 rebuild the row total through TotaleRiga, and call
' CalcolaTotali when the cell differs from ValoreCellaRighe. The lot and fulfilled-quantity
' columns are checked against the row's article and quantity. The form-level flags CliccatoF4,
' NonFareCellEndEdit and RimaniInCodice, and the timers, link this handler to others, and a last
' step cuts the edited cell to a per-column character limit.
Partial Public Class F_Documenti
    Inherits System.Windows.Forms.Form

    Private Sub Righe_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Righe.CellEndEdit
        ' Holds the character limit applied at the end. Any branch that does not set it leaves it
        ' at 0, so that cell is not truncated.
        Dim NumeroCaratteriStringa As Integer = 0
        Dim TestoCodiceABarre As String = ""
        ' Either flag makes this end-edit a no-op. Both are cleared here, so only one end-edit is
        ' skipped.
        If CliccatoF4 = True Or EscCliccatoInMagazzinoNonEseguireCellEndEdit = True Then
            CliccatoF4 = False
            EscCliccatoInMagazzinoNonEseguireCellEndEdit = False
            Exit Sub
        End If
        ' Until On Error GoTo 0, a runtime error in the column-0 chain does not stop the handler;
        ' execution resumes at the next statement.
        On Error Resume Next
        If e.ColumnIndex = 0 Then
            ' Codes, barcodes and free text in column 0 are cut to 30 characters at the end.
            NumeroCaratteriStringa = 30
            If Righe.Rows(Righe.CurrentRow.Index).Cells(0).Value <> "" Then
                If UCase(Trim(Righe.Rows(Righe.CurrentRow.Index).Cells(0).Value)) = "#CC" Or UCase(Trim(Righe.Rows(Righe.CurrentRow.Index).Cells(0).Value)) = "#RI" Then
                    ' Only a changed value, or a set CellaModificata, triggers the insertion.
                    ' Confirming an unchanged cell therefore adds no second calculated row.
                    If ValoreCellaRighe <> Righe.Rows(Righe.CurrentRow.Index).Cells(0).FormattedValue Or CellaModificata = True Then
                        Righe.Rows(Righe.CurrentRow.Index).Cells(0).Value = UCase(Trim(Righe.Rows(Righe.CurrentRow.Index).Cells(0).Value))
                        'Inserisco la riga calcolata
                        If UCase(Trim(Righe.Rows(Righe.CurrentRow.Index).Cells(0).Value)) = "#CC" Then
                            ' The label passed to InserisciRigaCalcolata2 depends on the code.
                            ' CalcolaTotali then refreshes the totals after either insertion.
                            InserisciRigaCalcolata2(Righe.CurrentRow.Index, True, Trim(ConvertiInStringa(Righe.Rows(Righe.CurrentRow.Index).Cells(0).Value)), "Contributo cassa")
                        End If
                        If UCase(Trim(Righe.Rows(Righe.CurrentRow.Index).Cells(0).Value)) = "#RI" Then
                            InserisciRigaCalcolata2(Righe.CurrentRow.Index, True, Trim(ConvertiInStringa(Righe.Rows(Righe.CurrentRow.Index).Cells(0).Value)), "Rivalsa INPS")
                        End If
                        CalcolaTotali()
                    End If
                Else
                    If ValoreCellaRighe <> Righe.Rows(Righe.CurrentRow.Index).Cells(0).FormattedValue Or CellaModificata = True Then
                        ' Other codes are first checked against the rest of the document. A code
                        ' not found is inserted directly; a duplicate needs confirmation.
                        If TrovatoArticoloGiaInDocumento(Righe.Rows(Righe.CurrentRow.Index).Cells(0).Value, Righe.CurrentRow.Index) = False Then
                            NonFareCellEndEdit = True
                            ' Resolution order: first the typed value as an article code. If
                            ' InserisciArticoloInRiga returns False, EsistenzaCodiceCodiceABarre
                            ' is tried as a barcode, and a non-empty result replaces the cell
                            ' before a second insertion. If neither matches, the text becomes a
                            ' description line.
                            If InserisciArticoloInRiga(Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).Value, Righe.CurrentRow.Index, TrovaDatiArticolo(Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).Value, "Tipologia")) = False Then
                                If EsistenzaCodiceCodiceABarre(Righe.Rows(Righe.CurrentRow.Index).Cells(0).Value) <> "" Then
                                    Righe.Rows(Righe.CurrentRow.Index).Cells(0).Value = EsistenzaCodiceCodiceABarre(Righe.Rows(Righe.CurrentRow.Index).Cells(0).Value)
                                    InserisciArticoloInRiga(Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).Value, Righe.CurrentRow.Index, TrovaDatiArticolo(Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).Value, "Tipologia"))
                                    ' TimerColonnaQta starts only when an article was inserted,
                                    ' not when the text became a description line.
                                    TimerColonnaQta.Start()
                                Else
                                    InserisciDicituraInRiga(Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).Value, Righe.CurrentRow.Index)
                                End If
                            Else
                                TimerColonnaQta.Start()
                            End If
                            NonFareCellEndEdit = False
                        Else
                            ' On Yes, the duplicate goes through the same article, barcode,
                            ' description order as above.
                            If MsgBox("Attenzione, l'articolo è già presente nel documento, inserirlo ugualmente?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                                NonFareCellEndEdit = True
                                If InserisciArticoloInRiga(Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).Value, Righe.CurrentRow.Index, TrovaDatiArticolo(Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).Value, "Tipologia")) = False Then
                                    TestoCodiceABarre = EsistenzaCodiceCodiceABarre(Righe.Rows(Righe.CurrentRow.Index).Cells(0).Value)
                                    If TestoCodiceABarre <> "" Then
                                        Righe.Rows(Righe.CurrentRow.Index).Cells(0).Value = TestoCodiceABarre
                                        InserisciArticoloInRiga(Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).Value, Righe.CurrentRow.Index, TrovaDatiArticolo(Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).Value, "Tipologia"))
                                        TimerColonnaQta.Start()
                                    Else
                                        InserisciDicituraInRiga(Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).Value, Righe.CurrentRow.Index)
                                    End If
                                Else
                                    TimerColonnaQta.Start()
                                End If
                                NonFareCellEndEdit = False
                            Else
                                ' On No, nothing is inserted, but RimaniInCodice is set and
                                ' TimerColonnaQta still starts.
                                RimaniInCodice = True
                                TimerColonnaQta.Start()
                            End If
                        End If
                    End If
                End If

            End If

        End If
        ' From here on, runtime errors are raised normally again.
        On Error GoTo 0
        If e.ColumnIndex = 2 Then
            ' Column 2 only refreshes the totals grid, and only when its value changed.
            If ValoreCellaRighe <> Righe.Rows(Righe.CurrentRow.Index).Cells(2).FormattedValue Then
                AggiornaGrigliaTotali()
            End If
        End If

        If e.ColumnIndex = 3 Then
            If ValoreCellaRighe <> Righe.Rows(Righe.CurrentRow.Index).Cells(3).FormattedValue Then
                ' When the fulfilled quantity exceeds the new quantity, it is capped to the new
                ' quantity, or emptied when the new quantity is not positive. Example: fulfilled
                ' 10, quantity set to 6 gives fulfilled 6; quantity set to 0 empties fulfilled.
                If Righe.Rows(Righe.CurrentRow.Index).Cells(NumColEvaso).Value <> "" AndAlso ConvertiInNumero(Righe.Rows(Righe.CurrentRow.Index).Cells(NumColEvaso).Value) > ConvertiInNumero(Righe.Rows(Righe.CurrentRow.Index).Cells(3).Value) Then
                    If ConvertiInNumero(Righe.Rows(Righe.CurrentRow.Index).Cells(3).Value) > 0 Then
                        Righe.Rows(Righe.CurrentRow.Index).Cells(NumColEvaso).Value = FormatNumber(ConvertiInNumero(Righe.Rows(Righe.CurrentRow.Index).Cells(3).Value), DecimaliQtaDocumento)
                    Else
                        Righe.Rows(Righe.CurrentRow.Index).Cells(NumColEvaso).Value = ""
                    End If
                End If
                ' Reformats the quantity with DecimaliQtaDocumento decimals; a zero quantity is
                ' shown as an empty cell.
                Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).Value = FormatNumber(ConvertiInNumero(Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).Value), DecimaliQtaDocumento)
                If ConvertiInNumero(Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).Value) = 0 Then Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).Value = ""
                NumeroCaratteriStringa = 15
                ' The row total comes from TotaleRiga, is formatted with g_DecimaliValuta and is
                ' blanked when zero. Columns 4, 6, 7, 8 and 9 repeat this.
                Righe.Rows(Righe.CurrentRow.Index).Cells(NumColPrezzoTotale).Value = FormatNumber(TotaleRiga(Righe.CurrentRow.Index), DichiarazioniGenerali.g_DecimaliValuta)
                If CDbl(Righe.Rows(Righe.CurrentRow.Index).Cells(NumColPrezzoTotale).Value) = 0 Then Righe.Rows(Righe.CurrentRow.Index).Cells(NumColPrezzoTotale).Value = ""
                ' The test is repeated after reformatting. If ValoreCellaRighe holds "3.00" and
                ' the user types "3", the outer test passes, but after formatting the texts match
                ' and CalcolaTotali is skipped.
                If ValoreCellaRighe <> Righe.Rows(Righe.CurrentRow.Index).Cells(3).FormattedValue Then
                    CalcolaTotali()
                End If
                ' Updates the fulfilled-cell styling, because the quantity may have changed it.
                ColoraFontCellaEvasi(Righe.CurrentRow.Index)
            End If
        End If

        If e.ColumnIndex = 4 Then
            If ValoreCellaRighe <> Righe.Rows(Righe.CurrentRow.Index).Cells(4).FormattedValue Then
                ' The price is formatted with DecimaliPrezzoDocumento decimals and blanked when
                ' zero, then the row total is rebuilt.
                Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).Value = FormatNumber(ConvertiInNumero(Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).Value), DecimaliPrezzoDocumento)
                If ConvertiInNumero(Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).Value) = 0 Then Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).Value = ""
                NumeroCaratteriStringa = 15
                Righe.Rows(Righe.CurrentRow.Index).Cells(NumColPrezzoTotale).Value = FormatNumber(TotaleRiga(Righe.CurrentRow.Index), DichiarazioniGenerali.g_DecimaliValuta)
                If CDbl(Righe.Rows(Righe.CurrentRow.Index).Cells(NumColPrezzoTotale).Value) = 0 Then Righe.Rows(Righe.CurrentRow.Index).Cells(NumColPrezzoTotale).Value = ""
                If ValoreCellaRighe <> Righe.Rows(Righe.CurrentRow.Index).Cells(4).FormattedValue Then
                    CalcolaTotali()
                End If
            End If
        End If

        If e.ColumnIndex = 5 Then
            ' Column 5 is stored as a number, blanked when zero, cut to 5 characters, and does not
            ' touch the totals.
            Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).Value = ConvertiInNumero(Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).Value)
            If ConvertiInNumero(Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).Value) = 0 Then Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).Value = ""
            NumeroCaratteriStringa = 5
        End If

        If e.ColumnIndex = 6 Then
            ' Column 6 drives column 7. A positive discount text is cleaned, and its percentage
            ' goes into column 7. A zero or unreadable text clears both cells.
            If ConvertiInNumero(Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).FormattedValue) > 0 Then
                Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).Value = PulisciStringaCampoScontoTEXT(Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).FormattedValue)
                If Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).FormattedValue <> "" Then
                    Righe.Rows(Righe.CurrentRow.Index).Cells(7).Value = CalcolaValorePercentualeDaTesto(Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).FormattedValue)
                End If
            Else
                Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).Value = ""
                Righe.Rows(Righe.CurrentRow.Index).Cells(7).Value = ""
            End If
            NumeroCaratteriStringa = 15
            Righe.Rows(Righe.CurrentRow.Index).Cells(NumColPrezzoTotale).Value = FormatNumber(TotaleRiga(Righe.CurrentRow.Index), DichiarazioniGenerali.g_DecimaliValuta)
            If CDbl(Righe.Rows(Righe.CurrentRow.Index).Cells(NumColPrezzoTotale).Value) = 0 Then Righe.Rows(Righe.CurrentRow.Index).Cells(NumColPrezzoTotale).Value = ""
            If ValoreCellaRighe <> Righe.Rows(Righe.CurrentRow.Index).Cells(6).FormattedValue Then
                CalcolaTotali()
            End If
        End If

        If e.ColumnIndex = 7 Then
            ' Columns 7 and 8 keep at most two decimals and are capped at 100. Example: 12.345
            ' becomes 12.35, and 150 becomes "100".
            Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).Value = Format(ConvertiInNumero(Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).FormattedValue), "0.##")
            If ConvertiInNumero(Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).Value) = 0 Then Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).Value = ""
            If ConvertiInNumero(Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).Value) > 100 Then Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).Value = "100"
            NumeroCaratteriStringa = 5
            Righe.Rows(Righe.CurrentRow.Index).Cells(NumColPrezzoTotale).Value = FormatNumber(TotaleRiga(Righe.CurrentRow.Index), DichiarazioniGenerali.g_DecimaliValuta)
            If CDbl(Righe.Rows(Righe.CurrentRow.Index).Cells(NumColPrezzoTotale).Value) = 0 Then Righe.Rows(Righe.CurrentRow.Index).Cells(NumColPrezzoTotale).Value = ""
            If ValoreCellaRighe <> Righe.Rows(Righe.CurrentRow.Index).Cells(7).FormattedValue Then
                CalcolaTotali()
            End If
        End If

        If e.ColumnIndex = 8 Then
            Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).Value = Format(ConvertiInNumero(Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).FormattedValue), "0.##")
            If ConvertiInNumero(Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).Value) = 0 Then Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).Value = ""
            If ConvertiInNumero(Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).Value) > 100 Then Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).Value = "100"
            NumeroCaratteriStringa = 5
            Righe.Rows(Righe.CurrentRow.Index).Cells(NumColPrezzoTotale).Value = FormatNumber(TotaleRiga(Righe.CurrentRow.Index), DichiarazioniGenerali.g_DecimaliValuta)
            If CDbl(Righe.Rows(Righe.CurrentRow.Index).Cells(NumColPrezzoTotale).Value) = 0 Then Righe.Rows(Righe.CurrentRow.Index).Cells(NumColPrezzoTotale).Value = ""
            If ValoreCellaRighe <> Righe.Rows(Righe.CurrentRow.Index).Cells(8).FormattedValue Then
                CalcolaTotali()
            End If
        End If

        ' Column 9 is not normalised. It refreshes the totals, compares Value rather than
        ' FormattedValue, and stops TimerCodiceIva.
        If e.ColumnIndex = 9 Then
            Righe.Rows(Righe.CurrentRow.Index).Cells(NumColPrezzoTotale).Value = FormatNumber(TotaleRiga(Righe.CurrentRow.Index), DichiarazioniGenerali.g_DecimaliValuta)
            If CDbl(Righe.Rows(Righe.CurrentRow.Index).Cells(NumColPrezzoTotale).Value) = 0 Then Righe.Rows(Righe.CurrentRow.Index).Cells(NumColPrezzoTotale).Value = ""
            If ValoreCellaRighe <> Righe.Rows(Righe.CurrentRow.Index).Cells(9).Value Then
                CalcolaTotali()
            End If
            TimerCodiceIva.Stop()
        End If

        If e.ColumnIndex = NumColNumeroLotto Then
            If Trim(Righe.Rows(Righe.CurrentRow.Index).Cells(NumColNumeroLotto).FormattedValue) <> "" Then
                ' Only rows whose NumColArticolo cell equals 1 go through lot validation;
                ' NonEseguireControlliLotto skips it.
                If Righe.Rows(Righe.CurrentRow.Index).Cells(NumColArticolo).Value = 1 Then
                    If NonEseguireControlliLotto = False Then
                        ' ControllaNumeroLotto receives the trimmed lot, 0, the row code and the
                        ' document date. It returns a text result, tested below.
                        Dim Validita As String = FunzioniGenerali.ControllaNumeroLotto(Trim(Righe.Rows(Righe.CurrentRow.Index).Cells(NumColNumeroLotto).FormattedValue), 0, Trim(ConvertiInStringa(Righe.Rows(Righe.CurrentRow.Index).Cells(0).FormattedValue)), CStr(DateValue(DataDocumento.Text)))
                        Dim ScadenzaInsInBoxString As String = ""
                        ' "Valido" fills the expiry from TrovaScadenzaNumeroLotto. "NonTrovato"
                        ' with CreaAutomaticamenteLotto checked lets the user give an expiry for
                        ' the new lot. Any other result clears the lot and the expiry and shows
                        ' that result text.
                        Select Case Validita
                            Case "Valido"
                                Righe.Rows(Righe.CurrentRow.Index).Cells(NumColScadenzaLotto).Value = FunzioniGenerali.TrovaScadenzaNumeroLotto(Righe.Rows(Righe.CurrentRow.Index).Cells(NumColNumeroLotto).FormattedValue)
                            Case Else
                                If Validita = "NonTrovato" And CreaAutomaticamenteLotto.Checked = True Then
                                    If MsgBox("Inserire una scadenza al lotto da creare?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                                        ScadenzaInsInBoxString = InputBox("Scadenza del lotto " & Righe.Rows(Righe.CurrentRow.Index).Cells(NumColNumeroLotto).FormattedValue & Chr(13) & Chr(13) & "Formato data: gg/mm/yyyy", "Creazione Lotto", FormatDateTime(Now.Date, DateFormat.ShortDate))
                                    End If
                                    ' The typed text, or the unchanged empty string when the user
                                    ' answered No, goes through ConvertiInDataSenzaMsgbox. The
                                    ' expiry is kept only if IsDateCris accepts the result.
                                    ScadenzaInsInBoxString = ConvertiInDataSenzaMsgbox(ScadenzaInsInBoxString)
                                    If IsDateCris(ScadenzaInsInBoxString) = False Then
                                        Righe.Rows(Righe.CurrentRow.Index).Cells(NumColScadenzaLotto).Value = ""
                                    Else
                                        Righe.Rows(Righe.CurrentRow.Index).Cells(NumColScadenzaLotto).Value = ScadenzaInsInBoxString
                                    End If
                                Else
                                    Righe.Rows(Righe.CurrentRow.Index).Cells(NumColNumeroLotto).Value = ""
                                    Righe.Rows(Righe.CurrentRow.Index).Cells(NumColScadenzaLotto).Value = ""
                                    MsgBox("Numero lotto non valido in quanto: " & Chr(34) & Validita & Chr(34), MsgBoxStyle.Exclamation)
                                End If
                        End Select
                    End If
                Else
                    ' For non-article rows, an empty code column clears the lot silently. With a
                    ' code, the lot is removed and an error shown unless
                    ' CreaAutomaticamenteAnagraficaArticolo is checked; when it is checked, the
                    ' lot stays.
                    If Righe.Rows(Righe.CurrentRow.Index).Cells(0).FormattedValue = "" Then
                        Righe.Rows(Righe.CurrentRow.Index).Cells(NumColNumeroLotto).Value = ""
                        Righe.Rows(Righe.CurrentRow.Index).Cells(NumColScadenzaLotto).Value = ""
                    Else
                        If CreaAutomaticamenteAnagraficaArticolo.Checked = False Then
                            Righe.Rows(Righe.CurrentRow.Index).Cells(NumColNumeroLotto).Value = ""
                            Righe.Rows(Righe.CurrentRow.Index).Cells(NumColScadenzaLotto).Value = ""
                            MsgBox("Il numero di lotto può essere associato solo ad articoli.", MsgBoxStyle.Critical)
                        End If
                    End If

                End If
            Else
                Righe.Rows(Righe.CurrentRow.Index).Cells(NumColScadenzaLotto).Value = ""
            End If
        End If

        If e.ColumnIndex = NumColEvaso Then
            ' The fulfilled quantity must be greater than 0 and no more than the column-3
            ' quantity. With quantity 5, entering 5 keeps a formatted 5, while 0 or 6 empties the
            ' cell.
            If ConvertiInNumero(Righe.Rows(Righe.CurrentRow.Index).Cells(NumColEvaso).Value) <= 0 Or ConvertiInNumero(Righe.Rows(Righe.CurrentRow.Index).Cells(NumColEvaso).Value) > ConvertiInNumero(Righe.Rows(Righe.CurrentRow.Index).Cells(3).Value) Then
                Righe.Rows(Righe.CurrentRow.Index).Cells(NumColEvaso).Value = ""
            Else
                Righe.Rows(Righe.CurrentRow.Index).Cells(NumColEvaso).Value = FormatNumber(ConvertiInNumero(Righe.Rows(Righe.CurrentRow.Index).Cells(NumColEvaso).Value), DecimaliQtaDocumento)
            End If
            ColoraFontCellaEvasi(Righe.CurrentRow.Index)
        End If

        InfoRighe.Text = ""
        ' Runtime errors during the final truncation are ignored again.
        On Error Resume Next
        If NumeroCaratteriStringa <> 0 Then
            ' Keeps the first NumeroCaratteriStringa characters of the displayed text. Example:
            ' limit 5 and "12.35" leaves the text as it is, since it already has 5 characters.
            If Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).FormattedValue.Length >= NumeroCaratteriStringa Then
                Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).Value = Mid(Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).FormattedValue, 1, NumeroCaratteriStringa)
            End If
        End If
        On Error GoTo 0
        ' Reached on every pass that was not skipped at the start; the early exit leaves
        ' KeyPreview unchanged.
        KeyPreview = False
    End Sub
End Class
