' Handles focus and mouse events of the Righe grid, which holds the document's lines. Entering a
' cell records the current row and fills empty VAT code, unit, commission and discount cells from
' the Anagrafica values or the global defaults. It also recomputes the row total and the document
' totals, and shows a hint for that column in InfoRighe. A click on the discount column header
' applies one typed multiple discount to every priced row. Clicks on the Ritenuta and Enasarco
' check box columns toggle the value in Click, then CellContentClick keeps the cell's edit on that
' value, and CalcolaTotali reruns after each change.
Partial Public Class F_Documenti
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Columns are addressed by fixed index, as the hint texts below show: 0 code, 1 description, 2
    ''' unit, 3 quantity, 4 unit price, 5 commission, 6 discount text, 7 Sconto 1, 8 Sconto 2, 9 VAT
    ''' code. Total, serial, evaso, ritenuta and enasarco columns come from the NumCol fields.
    ''' </summary>
    Private Sub Righe_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Righe.CellEnter
        ' KeyPreview lets the form's own key events see keys pressed while the grid has focus.
        Me.KeyPreview = True
        ' Until PulisciGrigliaRighe has built the columns (the Load clears the fields first) the
        ' grid holds one placeholder column and there is nothing to fill.
        If Righe.ColumnCount <= 1 Or Righe.CurrentCell Is Nothing Then Exit Sub
        RigaAttuale = Righe.CurrentCell.RowIndex


        ' CellaModificata restarts as False on every cell entry. CliccatoF4TMP is a one-shot flag:
        ' when set, the entered cell counts as modified and the flag is consumed.
        CellaModificata = False

        If CliccatoF4TMP = True Then
            CellaModificata = True
            CliccatoF4TMP = False
        End If

        ' Keeps the text the cell showed on entry in a form-level field.
        ValoreCellaRighe = Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).FormattedValue

        If e.ColumnIndex = 9 Then
            ' The Anagrafica code is tried first, and only for a row with non-zero quantity and
            ' price. Otherwise the cell is reset to empty.
            If CodiceIvaAnagrafica <> "" And Righe.Rows(Righe.CurrentRow.Index).Cells(9).Value = "" Then
                If ConvertiInNumero(Righe.Rows(Righe.CurrentRow.Index).Cells(3).Value) <> 0 And ConvertiInNumero(Righe.Rows(Righe.CurrentRow.Index).Cells(4).Value) <> 0 Then
                    Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).Value = CodiceIvaAnagrafica
                Else
                    Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).Value = ""
                End If
            End If
            ' Runs after the block above, so the global default fills the cell only when the
            ' Anagrafica code left it empty. For example, with no Anagrafica code, quantity 2 and
            ' price 10, the row gets g_CodiceIvaPredefinita.
            If g_CodiceIvaPredefinita <> "" And Righe.Rows(Righe.CurrentRow.Index).Cells(9).Value = "" Then
                If ConvertiInNumero(Righe.Rows(Righe.CurrentRow.Index).Cells(3).Value) <> 0 And ConvertiInNumero(Righe.Rows(Righe.CurrentRow.Index).Cells(4).Value) <> 0 Then
                    Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).Value = g_CodiceIvaPredefinita
                Else
                    Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).Value = ""
                End If
            End If
        End If

        If e.ColumnIndex = 9 Then
            ' CodiceIvaTMP keeps the code after the defaults above. The row total is rewritten
            ' only for a row with quantity and price both non-zero, but TimerCodiceIva starts on
            ' every entry to column 9.
            CodiceIvaTMP = Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).Value
            If ConvertiInNumero(Righe.Rows(Righe.CurrentRow.Index).Cells(4).Value) <> 0 And ConvertiInNumero(Righe.Rows(Righe.CurrentRow.Index).Cells(3).Value) <> 0 Then
                Righe.Rows(Righe.CurrentRow.Index).Cells(NumColPrezzoTotale).Value = FormatNumber(TotaleRiga(Righe.CurrentRow.Index), g_DecimaliValuta)
                CalcolaTotali()
            End If
            TimerCodiceIva.Start()
        End If

        ' The default unit goes only to a row that has a code or a description. A row with both
        ' empty keeps an empty unit.
        If e.ColumnIndex = 2 And g_UMPredefinita <> "" And Righe.Rows(Righe.CurrentRow.Index).Cells(2).Value = "" Then
            If Righe.Rows(Righe.CurrentRow.Index).Cells(0).Value = "" And Righe.Rows(Righe.CurrentRow.Index).Cells(1).Value = "" Then
                Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).Value = ""
            Else
                Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).Value = g_UMPredefinita
            End If
        End If

        ' The commission is copied from the agent's percentage only while cell 5 is zero and the
        ' price is non-zero. An agent percentage of zero leaves the cell untouched.
        If e.ColumnIndex = 5 And ConvertiInNumero(Righe.Rows(Righe.CurrentRow.Index).Cells(5).Value) = 0 And ConvertiInNumero(Righe.Rows(Righe.CurrentRow.Index).Cells(4).Value) <> 0 Then
            If ConvertiInNumero(PercentualeProvvigioneAgente.Text) <> 0 And (ConvertiInNumero(Righe.Rows(Righe.CurrentRow.Index).Cells(3).Value) <> 0 Or ConvertiInNumero(Righe.Rows(Righe.CurrentRow.Index).Cells(4).Value) <> 0) Then
                Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).Value = ConvertiInNumero(PercentualeProvvigioneAgente.Text)
            End If
        End If


        ' The discount text is copied only while Sconto 1 is zero, and never on rows coded "#CC"
        ' or "#RI". Quantity and price must both be non-empty, otherwise the cell is cleared.
        If e.ColumnIndex = 6 And ConvertiInNumero(Righe.Rows(Righe.CurrentRow.Index).Cells(7).Value) = 0 And ScontoTEXTAnagrafica <> "" And Righe.Rows(Righe.CurrentRow.Index).Cells(0).FormattedValue <> "#CC" And Righe.Rows(Righe.CurrentRow.Index).Cells(0).FormattedValue <> "#RI" Then
            If Righe.Rows(Righe.CurrentRow.Index).Cells(3).Value <> "" And Righe.Rows(Righe.CurrentRow.Index).Cells(4).Value <> "" Then
                Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).Value = ScontoTEXTAnagrafica
            Else
                Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).Value = ""
            End If
        End If

        ' Same rule for Sconto 1: it is filled only while zero, and only when quantity and price
        ' are both non-empty.
        If e.ColumnIndex = 7 And ConvertiInNumero(Righe.Rows(Righe.CurrentRow.Index).Cells(7).Value) = 0 And Sconto1Anagrafica <> 0 Then
            If Righe.Rows(Righe.CurrentRow.Index).Cells(3).Value <> "" And Righe.Rows(Righe.CurrentRow.Index).Cells(4).Value <> "" Then
                Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).Value = Sconto1Anagrafica
            Else
                Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).Value = ""
            End If
        End If

        ' Same rule for Sconto 2, checked against its own cell 8.
        If e.ColumnIndex = 8 And ConvertiInNumero(Righe.Rows(Righe.CurrentRow.Index).Cells(8).Value) = 0 And Sconto2Anagrafica <> 0 Then
            If Righe.Rows(Righe.CurrentRow.Index).Cells(3).Value <> "" And Righe.Rows(Righe.CurrentRow.Index).Cells(4).Value <> "" Then
                Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).Value = Sconto2Anagrafica
            Else
                Righe.Rows(Righe.CurrentRow.Index).Cells(e.ColumnIndex).Value = ""
            End If
        End If

        ' From here on each column sets its own hint; the function keys listed are only text shown
        ' to the user.
        If e.ColumnIndex = 0 Then
            InfoRighe.Text = "Info: Inserire il codice articolo, barcode o codice dicitura e premere ""Invio"" / ""F4"" per aprire il magazzino / ""F12"" per ultimo prezzo / ""F7"" inserisci riga / ""F8"" aggiungi riga / ""F9"" cancella riga / ""F11"" apri scheda articolo"

        End If

        If e.ColumnIndex = 1 Then
            InfoRighe.Text = "Info: ""Shift + Invio"" per descrizione lunga (multilinea) / ""F4"" per aprire il magazzino / ""F12"" per ultimo prezzo / ""F7"" inserisci riga / ""F8"" aggiungi riga / ""F9"" cancella riga / ""F11"" apri scheda articolo"

        End If

        If e.ColumnIndex = 2 Then
            InfoRighe.Text = "Info: Unità di misura (configurabili nella tabella ""Unità di Misura"") / ""F12"" per ultimo prezzo / ""F7"" inserisci riga / ""F8"" aggiungi riga / ""F9"" cancella riga / ""F11"" apri scheda articolo"
        End If

        If e.ColumnIndex = 4 Then
            If IvaInclusa.Checked = False Then
                InfoRighe.Text = "Info: Prezzo unitario / ""F4"" per scorporare l'iva / ""F12"" per ultimo prezzo / ""F7"" inserisci riga / ""F8"" aggiungi riga / ""F9"" cancella riga / ""F11"" apri scheda articolo"
            Else
                InfoRighe.Text = "Info: Prezzo unitario / ""F12"" per ultimo prezzo / ""F7"" inserisci riga / ""F8"" aggiungi riga / ""F9"" cancella riga / ""F11"" apri scheda articolo"
            End If

        End If

        If e.ColumnIndex = 5 Then
            InfoRighe.Text = "Info: Percentuale di provvigione dell'agente / ""F12"" per ultimo prezzo / ""F7"" inserisci riga / ""F8"" aggiungi riga / ""F9"" cancella riga / ""F11"" apri scheda articolo"
        End If

        If e.ColumnIndex = 3 Then
            InfoRighe.Text = "Info: Quantità  / ""F12"" per ultimo prezzo / ""F11"" apri scheda articolo"

        End If

        If e.ColumnIndex = 6 Then
            InfoRighe.Text = "Info: % Sconti  / ""F12"" per ultimo prezzo / ""F11"" apri scheda articolo"

        End If

        If e.ColumnIndex = 7 Then
            InfoRighe.Text = "Info: % Sconto 1  / ""F12"" per ultimo prezzo / ""F11"" apri scheda articolo"
        End If

        If e.ColumnIndex = 8 Then
            InfoRighe.Text = "Info: % Sconto 2  / ""F12"" per ultimo prezzo / ""F11"" apri scheda articolo"

        End If

        If e.ColumnIndex = 9 Then
            InfoRighe.Text = "Info: Codice Iva (configurabili nella tabella ""Aliquote IVA"")  / ""F12"" per ultimo prezzo / ""F7"" inserisci riga / ""F8"" aggiungi riga / ""F9"" cancella riga / ""F11"" apri scheda articolo"
        End If

        If e.ColumnIndex = NumColPrezzoTotale Then
            InfoRighe.Text = "Info: Totale riga  / ""F12"" per ultimo prezzo / ""F7"" inserisci riga / ""F8"" aggiungi riga / ""F9"" cancella riga"
        End If

        If e.ColumnIndex = NumColSeriale Then
            Select Case g_NomeCodiceIdentificativoArticolo

                Case "Seriale"
                    InfoRighe.Text = "Info: Inserire il seriale relativo all'articolo "
                Case "Matricola"
                    InfoRighe.Text = "Info: Inserire la matricola relativa all'articolo "
                Case "IMEI"
                    InfoRighe.Text = "Info: Inserire il codice IMEI relativo all'articolo "
                Case Else
                    ' Any other identifier name hides the hint bar, and nothing in this method
                    ' shows it again.
                    InfoRighe.Visible = False
            End Select
        End If

        If e.ColumnIndex = NumColEvaso Then
            ' Entering the evaso cell resets its text colour to black.
            Righe.Item(NumColEvaso, Righe.CurrentRow.Index).Style.ForeColor = Color.Black
        End If


        ' Code and description columns leave the article group box as it is. Every other column
        ' disables it.
        If e.ColumnIndex = 0 Or e.ColumnIndex = 1 Then
        Else
            AbilitaDisabilitaGroupBoxArticoli("Disabilita")
        End If

    End Sub

    Private Sub Righe_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Righe.ColumnHeaderMouseClick
        ' With Resume Next, a failing step is skipped and execution goes on, so the cursor is
        ' still restored at the end.
        On Error Resume Next

        Dim i As Integer
        Dim PercentualeSconto As Double
        Dim PercTemp As Object
        Dim Testo As String

        PercentualeSconto = 0

        PercTemp = ""

        Testo = ""

        ' The loop below skips the last row, so a grid with a single row has nothing to discount.
        If Righe.RowCount <= 1 Then Exit Sub
        Me.Cursor = Cursors.WaitCursor

        ' Only the header of the discount text column acts. Any other header returns at once.
        If e.ColumnIndex = 6 Then

            Testo = InputBox("Inserire lo sconto da applicare (es. 50+10+5...):", "Sconto multiplo")

            If Testo = "" Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            ' A dot typed by the user is turned into a comma before the text is parsed.
            Testo = Testo.Replace(".", ",")
            PercentualeSconto = CalcolaValorePercentualeDaTesto(Testo)

            ' If the cleaned text comes back empty, the percentage is forced to zero, which takes
            ' the clearing branch below.
            If PercentualeSconto > 0 Then

                PercTemp = PulisciStringaCampoScontoTEXT(Testo)

                If PercTemp = "" Then
                    PercentualeSconto = 0
                End If

            End If

        Else
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' RowCount - 2 leaves out the last row. Rows with a zero price are not touched.
        For i = 0 To Righe.RowCount - 2
            If ConvertiInNumeroPerDB(Righe.Rows(i).Cells(4).FormattedValue) <> 0 Then
                ' A zero percentage removes all three discounts from each priced row. Otherwise
                ' cell 6 gets the cleaned text, cell 7 the derived percentage, and cell 8 is
                ' emptied. Either way the row total is recomputed.
                If PercentualeSconto = 0 Then
                    Righe.Rows(i).Cells(6).Value = ""
                    Righe.Rows(i).Cells(7).Value = ""
                    Righe.Rows(i).Cells(8).Value = ""
                    Righe.Rows(i).Cells(NumColPrezzoTotale).Value = FormatNumber(TotaleRiga(i), g_DecimaliValuta)
                Else
                    Righe.Rows(i).Cells(6).Value = PercTemp
                    Righe.Rows(i).Cells(7).Value = PercentualeSconto
                    Righe.Rows(i).Cells(8).Value = ""
                    Righe.Rows(i).Cells(NumColPrezzoTotale).Value = FormatNumber(TotaleRiga(i), g_DecimaliValuta)
                End If
            End If
        Next
        CalcolaTotali()

        Righe.Focus()
        ' Focus returns to the code column of the last row.
        Righe.CurrentCell = Righe(0, Righe.RowCount - 1)
        Me.Cursor = Cursors.Default

        On Error GoTo 0
    End Sub


    Private Sub Righe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Righe.Click
        ' Clearing the selection leaves only the current cell marked after a click.
        Righe.ClearSelection()
        ' Clicking the ritenuta cell inverts its Boolean and recomputes the totals at once; the
        ' enasarco block below does the same for its column.
        If Righe.CurrentCellAddress.X = NumColRitenuta Then
            If Righe.Rows(Righe.CurrentCell.RowIndex).Cells(NumColRitenuta).Value = True Then
                Righe.Rows(Righe.CurrentCell.RowIndex).Cells(NumColRitenuta).Value = False
            Else
                Righe.Rows(Righe.CurrentCell.RowIndex).Cells(NumColRitenuta).Value = True
            End If
            CalcolaTotali()
        End If

        If Righe.CurrentCellAddress.X = NumColEnasarco Then
            If Righe.Rows(Righe.CurrentCell.RowIndex).Cells(NumColEnasarco).Value = True Then
                Righe.Rows(Righe.CurrentCell.RowIndex).Cells(NumColEnasarco).Value = False
            Else
                Righe.Rows(Righe.CurrentCell.RowIndex).Cells(NumColEnasarco).Value = True
            End If
            CalcolaTotali()
        End If
    End Sub

    Private Sub Righe_CellContentClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles Righe.CellContentClick
        ' The check box of columns 11 and 12 also inverts itself on the click, after the Click above:
        ' Windows inverts the value it took on entering the cell, so it ends on the Click's value; Mono
        ' inverts the value the Click has just set, and leaving the cell wrote that back. The cell's edit
        ' keeps the Click's value (a mouse click: the grid holds the capture; the space bar has no Click).
        If Righe.Capture AndAlso (e.ColumnIndex = NumColRitenuta Or e.ColumnIndex = NumColEnasarco) Then
            ' The cell's edit is set to the value Click has just stored, so both platforms end on
            ' the same state.
            CType(Righe.CurrentCell, IDataGridViewEditingCell).EditingCellFormattedValue = CBool(Righe.CurrentCell.Value = True)
        End If
    End Sub


End Class
