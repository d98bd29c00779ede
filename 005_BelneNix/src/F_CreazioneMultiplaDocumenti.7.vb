' Handles keyboard entry and price mode for the row grid RigheCreazioneMultiplaDocumenti. KeyDown
' opens the article list or takes VAT out of a price with F4, and inserts, appends or deletes rows
' with F7, F8 and F9. KeyPress filters characters per column and raises CellaModificata. KeyUp
' commits each keystroke's edited value to its cell and refreshes the row total in column 9 and,
' through CalcolaTotali, the totals. The price-mode combo and the IvaInclusa box drive each other,
' guarded by NonFareSelectIndexChangedComboPrezziIvaInclusa, and each switch recomputes the
' per-row amount columns through ValorizzaColonnePerCalcoli.
Partial Public Class F_CreazioneMultiplaDocumenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' As the lines of F_Documenti and the service card (same columns as this grid): F4 opens or
    ''' closes the article list in the code and description columns and takes the VAT out of the
    ''' price in column 4; F7 inserts a row, F8 adds one, F9 deletes the current one.
    ''' </summary>
    Private Sub F_CreazioneMultiplaDocumenti_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim Riga As Integer
        Dim Valore As Double
        ' With no current cell there is no column to dispatch on, so none of the keys below are
        ' acted on.
        If RigheCreazioneMultiplaDocumenti.CurrentCell Is Nothing Then Exit Sub

        Select Case RigheCreazioneMultiplaDocumenti.CurrentCell.ColumnIndex
            Case 0, 1
                If e.KeyCode = Keys.F4 Then
                    ' F4 works as a toggle: with the article box already open it is closed,
                    ' otherwise it is opened for the current row.
                    If GroupBoxArticoli.Visible = True Then
                        AbilitaDisabilitaGroupBoxArticoli("Disabilita")
                    Else
                        ' Only the code column leaves the next cell entered marked as modified.
                        CliccatoF4 = True
                        CliccatoF4TMP = (RigheCreazioneMultiplaDocumenti.CurrentCell.ColumnIndex = 0)
                        ' Remembers the row that opened the list, so the row is still known after
                        ' focus moves into the search boxes.
                        RigaInserimentoArticolo = RigheCreazioneMultiplaDocumenti.CurrentCell.RowIndex
                        ' The article grid is rebuilt and searched before the box is shown.
                        AggiornaGrigliaArticoli()
                        CercaInGriglia()
                        AbilitaDisabilitaGroupBoxArticoli("Abilita")
                        If RigheCreazioneMultiplaDocumenti.CurrentCell.ColumnIndex = 0 Then
                            ' ChiApreArticoli records which search field the list was opened from,
                            ' code or description.
                            ChiApreArticoli = "Codice"
                            CodiceRic.Focus()
                            ' The search box is seeded with the cell's current text, and the caret
                            ' is put at its end so typing carries on from there.
                            CodiceRic.Text = RigheCreazioneMultiplaDocumenti.Rows(RigaInserimentoArticolo).Cells(0).FormattedValue
                            CodiceRic.SelectionStart = Len(CodiceRic.Text)
                        Else
                            ChiApreArticoli = "Descrizione"
                            DescrizioneRic.Focus()
                            DescrizioneRic.Text = RigheCreazioneMultiplaDocumenti.Rows(RigaInserimentoArticolo).Cells(1).FormattedValue
                            DescrizioneRic.SelectionStart = Len(DescrizioneRic.Text)
                        End If
                    End If
                End If
            Case 4
                ' The VAT is only taken out when prices are entered net of VAT; in VAT-included
                ' mode F4 in this column does nothing.
                If e.KeyCode = Keys.F4 And IvaInclusa.Checked = False Then
                    Riga = RigheCreazioneMultiplaDocumenti.CurrentRow.Index
                    ' The price still being typed, before it is committed to the cell.
                    Valore = ConvertiInNumero(RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(4).GetEditedFormattedValue(Riga, DataGridViewDataErrorContexts.CurrentCellChange))
                    ' Both a non-zero price and a VAT code in column 8 are needed, because the net
                    ' price is derived from the rate of that code.
                    If Valore <> 0 And RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(8).Value <> "" Then
                        ' Leaving the price column ends its edit, so the typed price does not
                        ' overwrite the net one written next.
                        RigheCreazioneMultiplaDocumenti.CurrentCell = RigheCreazioneMultiplaDocumenti(9, Riga)
                        ' Net price = typed price / (1 + rate / 100), rounded to g_DecimaliPrezzo;
                        ' for example 122 with a code whose rate is 22 gives 122 / 1.22 = 100.
                        RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(4).Value = FormatNumber(Valore / (1 + TrovaValoreCodiceIva(RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(8).Value) / 100), g_DecimaliPrezzo)
                        ' The row total in column 9 is recomputed from the new net price before
                        ' the document totals are.
                        RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(9).Value = FormatNumber(TotaleRiga(Riga), g_DecimaliValuta)
                        CalcolaTotali()
                        ' Focus and the current cell are put back on the price column of the same
                        ' row, so the user stays where they pressed F4.
                        RigheCreazioneMultiplaDocumenti.Focus()
                        RigheCreazioneMultiplaDocumenti.CurrentCell = RigheCreazioneMultiplaDocumenti(4, Riga)
                    Else
                        MsgBox("Per poter scorporare l'iva devono essere correttamente valorizzati i campi Prezzo e Cod. Iva", MsgBoxStyle.Information)
                    End If
                End If
        End Select

        If e.KeyCode = Keys.F7 Then
            ' With only the last row there is no position to insert at.
            If RigheCreazioneMultiplaDocumenti.RowCount = 1 Then
                MsgBox("Attenzione, impossibile inserire righe!", MsgBoxStyle.Critical)
                Exit Sub
            End If
            ' The row is highlighted so the user can see where the confirmation applies.
            RigheCreazioneMultiplaDocumenti.Rows(RigaAttuale).Selected = True
            If MsgBox("Attenzione, inserire una riga nella posizione selezionata?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' The new empty row takes position RigaAttuale and the rows from there on move
                ' down by one.
                RigheCreazioneMultiplaDocumenti.Rows.Insert(RigaAttuale, 1)
                RigheCreazioneMultiplaDocumenti.ClearSelection()
                RigheCreazioneMultiplaDocumenti.CurrentCell = RigheCreazioneMultiplaDocumenti(0, RigaAttuale - 1)
                Modificato = True
            Else
                RigheCreazioneMultiplaDocumenti.ClearSelection()
            End If
        End If

        If e.KeyCode = Keys.F8 Then
            ' F8 appends without asking, and the new last row becomes the current cell in column
            ' 0.
            RigheCreazioneMultiplaDocumenti.Rows.Add(1)
            RigheCreazioneMultiplaDocumenti.ClearSelection()
            RigheCreazioneMultiplaDocumenti.CurrentCell = RigheCreazioneMultiplaDocumenti(0, RigheCreazioneMultiplaDocumenti.RowCount - 1)
            ' With more than two rows the grid is scrolled so the second to last row is the first
            ' one shown, which keeps the appended row in view.
            If RigheCreazioneMultiplaDocumenti.RowCount > 2 Then RigheCreazioneMultiplaDocumenti.FirstDisplayedScrollingRowIndex = RigheCreazioneMultiplaDocumenti.RowCount - 2
            Modificato = True
        End If

        ' F9 asks for confirmation on the highlighted row; the selection is cleared afterwards
        ' whatever the answer.
        If e.KeyCode = Keys.F9 And RigheCreazioneMultiplaDocumenti.RowCount > 0 Then
            RigheCreazioneMultiplaDocumenti.Rows(RigaAttuale).Selected = True
            If MsgBox("Attenzione, cancellare la riga?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' The last row of the grid is never deleted.
                If RigaAttuale = RigheCreazioneMultiplaDocumenti.RowCount - 1 Then
                    MsgBox("Attenzione impossibile cancellare l'ultima riga!", MsgBoxStyle.Critical)
                ElseIf RigaAttuale >= 0 Then
                    RigheCreazioneMultiplaDocumenti.Rows.RemoveAt(RigaAttuale)
                End If
                ' Totals are recalculated after a confirmed deletion even when the last row was
                ' refused.
                CalcolaTotali()
                Modificato = True
            End If
            RigheCreazioneMultiplaDocumenti.ClearSelection()
        End If
    End Sub

    ''' <summary>
    ''' Enter is swallowed in the code, unit and numeric columns; typing in the description starts
    ''' TimerColonnaDescrizione; in the numeric columns 3 to 7 a typed period becomes the decimal
    ''' comma. Any other key marks the cell as changed (Backspace and Ctrl+C do not).
    ''' </summary>
    Private Sub F_CreazioneMultiplaDocumenti_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If RigheCreazioneMultiplaDocumenti.CurrentCell Is Nothing Then Exit Sub
        ' Backspace and Ctrl+C leave before the flag below is set.
        If e.KeyChar = Chr(8) Or e.KeyChar = Chr(3) Then Exit Sub
        Select Case RigheCreazioneMultiplaDocumenti.CurrentCell.ColumnIndex
            Case 0, 2
                ' Enter is only marked handled, so it still falls through to CellaModificata =
                ' True.
                If e.KeyChar = Chr(13) Then e.Handled = True
            Case 1
                ' Each keystroke in the description column starts the timer again.
                TimerColonnaDescrizione.Start()
            Case 3 To 7
                If e.KeyChar = Chr(13) Then e.Handled = True
                If e.KeyChar = "." Then e.KeyChar = Chr(44)
        End Select
        CellaModificata = True
    End Sub

    ''' <summary>
    ''' Runs after every key release and commits the text still being edited in the current cell, so
    ''' TotaleRiga already sees the typed value before the edit ends. Columns 3, 4, 6 and 7 are
    ''' converted to numbers, column 8 is copied as text, and other columns are left as they are.
    ''' </summary>
    Private Sub F_CreazioneMultiplaDocumenti_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Any failure in this handler is skipped, for example when there is no current cell or
        ' row.
        On Error Resume Next

        Select Case RigheCreazioneMultiplaDocumenti.CurrentCell.ColumnIndex
            Case 3 'Quantita
                ' The edited text is converted with ConvertiInNumero and written back as the
                ' cell's value.
                RigheCreazioneMultiplaDocumenti.Rows(RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(3).Value = ConvertiInNumero(RigheCreazioneMultiplaDocumenti.Rows(RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(3).GetEditedFormattedValue(RigheCreazioneMultiplaDocumenti.CurrentRow.Index, DataGridViewDataErrorContexts.CurrentCellChange))
                RigheCreazioneMultiplaDocumenti.Rows(RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(9).Value = FormatNumber(TotaleRiga(RigheCreazioneMultiplaDocumenti.CurrentRow.Index), g_DecimaliValuta)
                ' A row total of zero is shown as an empty cell instead of a zero.
                If RigheCreazioneMultiplaDocumenti.Rows(RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(9).Value = 0 Then
                    RigheCreazioneMultiplaDocumenti.Rows(RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(9).Value = ""
                End If
                ' Document totals are recomputed only when the row has a VAT code, since the
                ' totals depend on that code.
                If RigheCreazioneMultiplaDocumenti.Rows(RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(8).Value <> "" Then 'se risulta codice iva valorizzato
                    CalcolaTotali()
                End If
            Case 4 'Prezzo
                RigheCreazioneMultiplaDocumenti.Rows(RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(4).Value = ConvertiInNumero(RigheCreazioneMultiplaDocumenti.Rows(RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(4).GetEditedFormattedValue(RigheCreazioneMultiplaDocumenti.CurrentRow.Index, DataGridViewDataErrorContexts.CurrentCellChange))
                RigheCreazioneMultiplaDocumenti.Rows(RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(9).Value = FormatNumber(TotaleRiga(RigheCreazioneMultiplaDocumenti.CurrentRow.Index), g_DecimaliValuta)
                If RigheCreazioneMultiplaDocumenti.Rows(RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(9).Value = 0 Then
                    RigheCreazioneMultiplaDocumenti.Rows(RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(9).Value = ""
                End If
                If RigheCreazioneMultiplaDocumenti.Rows(RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(8).Value <> "" Then 'se risulta codice iva valorizzato
                    CalcolaTotali()
                End If
            Case 6 'Sconto Merce
                RigheCreazioneMultiplaDocumenti.Rows(RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(6).Value = ConvertiInNumero(RigheCreazioneMultiplaDocumenti.Rows(RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(6).GetEditedFormattedValue(RigheCreazioneMultiplaDocumenti.CurrentRow.Index, DataGridViewDataErrorContexts.CurrentCellChange))
                RigheCreazioneMultiplaDocumenti.Rows(RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(9).Value = FormatNumber(TotaleRiga(RigheCreazioneMultiplaDocumenti.CurrentRow.Index), g_DecimaliValuta)
                If RigheCreazioneMultiplaDocumenti.Rows(RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(9).Value = 0 Then
                    RigheCreazioneMultiplaDocumenti.Rows(RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(9).Value = ""
                End If
                If RigheCreazioneMultiplaDocumenti.Rows(RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(8).Value <> "" Then 'se risulta codice iva valorizzato
                    CalcolaTotali()
                End If
            Case 7 'Sconto Merce
                RigheCreazioneMultiplaDocumenti.Rows(RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(7).Value = ConvertiInNumero(RigheCreazioneMultiplaDocumenti.Rows(RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(7).GetEditedFormattedValue(RigheCreazioneMultiplaDocumenti.CurrentRow.Index, DataGridViewDataErrorContexts.CurrentCellChange))
                RigheCreazioneMultiplaDocumenti.Rows(RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(9).Value = FormatNumber(TotaleRiga(RigheCreazioneMultiplaDocumenti.CurrentRow.Index), g_DecimaliValuta)
                If RigheCreazioneMultiplaDocumenti.Rows(RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(9).Value = 0 Then
                    RigheCreazioneMultiplaDocumenti.Rows(RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(9).Value = ""
                End If
                If RigheCreazioneMultiplaDocumenti.Rows(RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(8).Value <> "" Then 'se risulta codice iva valorizzato
                    CalcolaTotali()
                End If
            Case 8 'Codice IVA
                ' The VAT code is copied as typed, with no numeric conversion.
                RigheCreazioneMultiplaDocumenti.Rows(RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(8).Value = RigheCreazioneMultiplaDocumenti.Rows(RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(8).GetEditedFormattedValue(RigheCreazioneMultiplaDocumenti.CurrentRow.Index, DataGridViewDataErrorContexts.CurrentCellChange)
                RigheCreazioneMultiplaDocumenti.Rows(RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(9).Value = FormatNumber(TotaleRiga(RigheCreazioneMultiplaDocumenti.CurrentRow.Index), g_DecimaliValuta)
                If RigheCreazioneMultiplaDocumenti.Rows(RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(9).Value = 0 Then
                    RigheCreazioneMultiplaDocumenti.Rows(RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(9).Value = ""
                End If
                ' A change of VAT code always recomputes the totals, even when the code is now
                ' empty.
                CalcolaTotali()
        End Select
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Each selection in the combo toggles IvaInclusa between VAT-included and net price entry, and
    ''' then recomputes the grid.
    ''' </summary>
    Private Sub ComboPrezziIvaInclusa_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboPrezziIvaInclusa.SelectedIndexChanged
        ' Set while IvaInclusa_CheckedChanged rewrites the combo text, so a selection change
        ' raised by that rewrite returns here at once and does not toggle the box back.
        If NonFareSelectIndexChangedComboPrezziIvaInclusa Then
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor

        If IvaInclusa.Checked Then
            IvaInclusa.Checked = False
        Else
            IvaInclusa.Checked = True
        End If

        ' The article list is rebuilt and searched again only when it is on screen.
        If GroupBoxArticoli.Visible Then
            AggiornaGrigliaArticoli()
            CercaInGriglia()
        End If

        ' The per-row amount columns are recomputed for the new mode before the totals are.
        ValorizzaColonnePerCalcoli()
        CalcolaTotali()

        ' The mode is saved as an integer: Boolean.GetHashCode gives 1 for True and 0 for False.
        ScriviVarInteger("F_CreazioneMultiplaDocumenti_IvaInclusa", IvaInclusa.Checked.GetHashCode())
        If IvaInclusa.Checked Then
            MsgBox("Attenzione, abilitata modalità di inserimento prezzi: IVA INCLUSA", MsgBoxStyle.Exclamation)
        Else
            MsgBox("Attenzione, abilitata modalità di inserimento prezzi: IVA ESCLUSA", MsgBoxStyle.Exclamation)
        End If
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Fills the net column (NumColImponibile), the VAT-included column (NumColIvato) and the VAT
    ''' amount in column 16 for each row but the last. Price times quantity goes through
    ''' CalcolaSconto with the discounts of columns 6 and 7. In net mode the result is the net
    ''' amount and VAT is added to it; in VAT-included mode it is the gross amount and VAT is taken
    ''' out of it.
    ''' </summary>
    Public Sub ValorizzaColonnePerCalcoli()
        Dim CodRif As String
        Dim Qta As Double
        Dim Prezzo As Double

        ' The loop stops at RowCount - 2, so the grid's last row is never filled in.
        For y As Integer = 0 To (RigheCreazioneMultiplaDocumenti.RowCount - 2)
            Qta = ConvertiInNumero(RigheCreazioneMultiplaDocumenti.Rows(y).Cells(3).Value)
            CodRif = RigheCreazioneMultiplaDocumenti.Rows(y).Cells(8).FormattedValue
            ' Quantity and price are read through ConvertiInNumero; for example quantity 2 at
            ' price 50 gives 100 before discounts.
            Prezzo = ConvertiInNumero(RigheCreazioneMultiplaDocumenti.Rows(y).Cells(4).Value)

            If Not IvaInclusa.Checked Then
                RigheCreazioneMultiplaDocumenti.Rows(y).Cells(NumColImponibile).Value = _
                    CalcolaSconto(Prezzo * Qta, _
                    ConvertiInNumero(RigheCreazioneMultiplaDocumenti.Rows(y).Cells(6).Value), _
                    ConvertiInNumero(RigheCreazioneMultiplaDocumenti.Rows(y).Cells(7).Value))
                ' The net amount is rounded to g_DecimaliValuta before the rate of the row's code
                ' is applied to it.
                RigheCreazioneMultiplaDocumenti.Rows(y).Cells(NumColIvato).Value = _
                    AggiungiIva(CDbl(FormatNumber(ConvertiInNumero(RigheCreazioneMultiplaDocumenti.Rows(y).Cells(NumColImponibile).Value), g_DecimaliValuta)), TrovaValoreCodiceIva(CodRif))
            Else
                ' In VAT-included mode the discounted amount is rounded and stored as the gross
                ' amount.
                RigheCreazioneMultiplaDocumenti.Rows(y).Cells(NumColIvato).Value = _
                FormatNumber(CalcolaSconto(Prezzo * Qta, _
                ConvertiInNumero(RigheCreazioneMultiplaDocumenti.Rows(y).Cells(6).Value), _
                ConvertiInNumero(RigheCreazioneMultiplaDocumenti.Rows(y).Cells(7).Value)), g_DecimaliValuta)
                ' The net amount is derived from the rounded gross amount.
                RigheCreazioneMultiplaDocumenti.Rows(y).Cells(NumColImponibile).Value = _
                    SottraiIva(CDbl(FormatNumber(ConvertiInNumero(RigheCreazioneMultiplaDocumenti.Rows(y).Cells(NumColIvato).Value), g_DecimaliValuta)), TrovaValoreCodiceIva(CodRif))
            End If
            ' Column 16 holds the VAT amount as gross minus net, for example 122 - 100 = 22.
            RigheCreazioneMultiplaDocumenti.Rows(y).Cells(16).Value = ConvertiInNumero(RigheCreazioneMultiplaDocumenti.Rows(y).Cells(NumColIvato).Value) - ConvertiInNumero(RigheCreazioneMultiplaDocumenti.Rows(y).Cells(NumColImponibile).Value)
        Next
    End Sub

    ''' <summary>
    ''' Keeps the combo text in step with the check box.
    ''' </summary>
    Private Sub IvaInclusa_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles IvaInclusa.CheckedChanged
        ' The flag is raised only around the text change, so the combo handler ignores just this
        ' change and handles later user selections as usual.
        NonFareSelectIndexChangedComboPrezziIvaInclusa = True
        If IvaInclusa.Checked Then
            ComboPrezziIvaInclusa.Text = "Iva Inclusa €"
        Else
            ComboPrezziIvaInclusa.Text = "Imponibile €"
        End If
        NonFareSelectIndexChangedComboPrezziIvaInclusa = False
    End Sub

    ''' <summary>
    ''' Hides InfoArticoloNonDisponibile and stops the timer, so each start of the timer gives one
    ''' tick and hides the notice once.
    ''' </summary>
    Private Sub TimerArticoloNonDisponibile_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles TimerArticoloNonDisponibile.Tick
        InfoArticoloNonDisponibile.Visible = False
        TimerArticoloNonDisponibile.Stop()
        TimerArticoloNonDisponibile.Enabled = False
    End Sub
End Class
