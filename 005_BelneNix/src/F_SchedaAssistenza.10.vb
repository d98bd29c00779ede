' Fills and guards the service-sheet row grid RigheAssistenza while the user types. Entering a
' cell fills default VAT code, unit of measure and discounts, recomputes the row total and puts a
' hint for the column into InfoRighe. Form-level KeyPress and KeyDown handlers, reached because
' cell entry turns on KeyPreview, turn dots into commas in numeric columns and run the function
' keys: F4 opens the article list or removes VAT from the price, and F7, F8 and F9 insert, append
' or delete rows. Clicking the column 5 header applies one multi-step discount to every priced
' row. RigaAttuale, set on each cell entry, is the row that F7 and F9 act on, and CalcolaTotali
' runs after each change that affects totals.
Partial Public Class F_SchedaAssistenza
    Inherits System.Windows.Forms.Form

    'dichiaro le variabili di lavoro utilizzate nel codice 
    Dim Sconto1Anagrafica As Double 'sconto 1 recuperato dall'anagrafica
    Dim Sconto2Anagrafica As Double 'sconto 2 recuperato dall'anagrafica

    ''' <summary>
    ''' Row index recorded when F4 opens the article list from column 0 or 1.
    ''' </summary>
    Dim RigaInserimentoArticolo As Integer
    ''' <summary>
    ''' Set to "Codice" or "Descrizione" depending on which column opened the article list with F4.
    ''' </summary>
    Dim ChiApreArticoli As String
    ''' <summary>
    ''' Row of the current cell, refreshed on every cell entry; F7 inserts and F9 deletes at this
    ''' index.
    ''' </summary>
    Dim RigaAttuale As Integer
    ''' <summary>
    ''' Set only by F4 in the code column and consumed at the next cell entry, so that cell starts
    ''' out marked as modified.
    ''' </summary>
    Dim CliccatoF4TMP As Boolean
    ''' <summary>
    ''' Content of the VAT code cell (column 8) captured when the user enters it.
    ''' </summary>
    Dim CodiceIvaTMP As String


    ''' <summary>
    ''' Runs on every cell entry. It records the row, fills defaults for the entered column,
    ''' refreshes the row total when the VAT column is entered and shows the hint text for that
    ''' column. Columns: 0 code, 1 description, 2 unit, 3 quantity, 4 price, 5 text discount, 6
    ''' discount 1, 7 discount 2, 8 VAT code, 9 row total.
    ''' </summary>
    Private Sub RigheAssistenza_CellEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles RigheAssistenza.CellEnter

        ' With KeyPreview on, the form's KeyPress and KeyDown handlers below receive keys before
        ' the grid's editing control.
        KeyPreview = True
        ' Until PulisciGrigliaRighe has built the columns (Mono enters the placeholder column of the
        ' first row) there is nothing to fill.
        If RigheAssistenza.ColumnCount <= 1 Or RigheAssistenza.CurrentCell Is Nothing Then Exit Sub

        ' Stored so that F7 and F9 in KeyDown know which row to act on.
        RigaAttuale = RigheAssistenza.CurrentCell.RowIndex
        ' The modified flag starts false on each new cell; KeyPress sets it when a key is typed.
        CellaModificata = False

        ' Set by the previous F4 in the code column; consumed here so the flag lasts for a single
        ' cell entry.
        If CliccatoF4TMP = True Then
            CellaModificata = True
            CliccatoF4TMP = False
        End If


        ' Snapshot of the displayed value at entry, kept in a shared field for comparison
        ' elsewhere.
        ValoreCellaRighe = RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(e.ColumnIndex).FormattedValue

        '------------------------------------
        'inserimento automatico codice iva
        '------------------------------------

        If e.ColumnIndex = 8 Then 'codice iva

            ' The customer's VAT code is tried first. The global default below applies only if the
            ' cell is still empty afterwards. Either one is written only when quantity (3) and
            ' price (4) are both non-zero; otherwise the cell is blanked.
            If CodiceIvaAnagrafica <> "" And RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(8).Value = "" Then
                If ConvertiInNumero(RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(3).Value) <> 0 And _
                    ConvertiInNumero(RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(4).Value) <> 0 Then
                    RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(e.ColumnIndex).Value = CodiceIvaAnagrafica
                Else
                    RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(e.ColumnIndex).Value = ""
                End If
            End If

            ' Fallback to the program-wide default VAT code, under the same quantity and price
            ' condition.
            If g_CodiceIvaPredefinita <> "" And RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(8).Value = "" Then
                If ConvertiInNumero(RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(3).Value) <> 0 And _
                    ConvertiInNumero(RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(4).Value) <> 0 Then
                    RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(e.ColumnIndex).Value = g_CodiceIvaPredefinita
                Else
                    RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(e.ColumnIndex).Value = ""
                End If
            End If
            '------------------------------------------
        End If

        ' Entering the VAT column also recomputes the total in column 9 and the form totals, but
        ' only for rows with non-zero quantity and price.
        If e.ColumnIndex = 8 Then
            CodiceIvaTMP = RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(e.ColumnIndex).Value
            If ConvertiInNumero(RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(4).Value) <> 0 And _
               ConvertiInNumero(RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(3).Value) <> 0 Then
                RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(9).Value = FormatNumber(TotaleRiga(RigheAssistenza.CurrentRow.Index), g_DecimaliValuta)
                CalcolaTotali()
            End If
        End If

        '------------------------------------------
        'inserimento automatico udm
        '------------------------------------------
        If e.ColumnIndex = 2 And g_UMPredefinita <> "" And RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(2).Value = "" Then
            ' The default unit is filled only on rows that already have a code or a description;
            ' fully empty rows keep the unit blank.
            If RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(0).Value = "" And _
               RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(1).Value = "" Then
                RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(e.ColumnIndex).Value = ""
            Else
                RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(e.ColumnIndex).Value = g_UMPredefinita
            End If
        End If

        '------------------------------------------
        'inserimento automatico sconto testuale
        '------------------------------------------
        If e.ColumnIndex = 5 And ConvertiInNumero(RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(6).Value) = 0 And ScontoTEXTAnagrafica <> "" Then
            If RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(3).Value <> "" And RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(4).Value <> "" Then
                RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(e.ColumnIndex).Value = ScontoTEXTAnagrafica
            Else
                RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(e.ColumnIndex).Value = ""
            End If
        End If
        '------------------------------------------
        'inserimento automatico sconto 1
        '------------------------------------------
        If e.ColumnIndex = 6 And ConvertiInNumero(RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(6).Value) = 0 And Sconto1Anagrafica <> 0 Then
            If RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(3).Value <> "" And RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(4).Value <> "" Then
                RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(e.ColumnIndex).Value = Sconto1Anagrafica
            Else
                RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(e.ColumnIndex).Value = ""
            End If
        End If
        '------------------------------------------
        'inserimento automatico sconto 2
        '------------------------------------------
        If e.ColumnIndex = 7 And ConvertiInNumero(RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(7).Value) = 0 And Sconto2Anagrafica <> 0 Then
            If RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(3).Value <> "" And RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(4).Value <> "" Then
                RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(e.ColumnIndex).Value = Sconto2Anagrafica
            Else
                RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(e.ColumnIndex).Value = ""
            End If
        End If

        ' Hint texts per column; they list the function keys that KeyDown handles.
        If e.ColumnIndex = 0 Then _
        InfoRighe.Text = "Info: Inserire il codice articolo, barcode o codice dicitura e premere ""Invio"" / ""F4"" per aprire il magazzino / ""F12"" per ultimo prezzo / ""F7"" inserisci riga / ""F8"" aggiungi riga / ""F9"" cancella riga"

        If e.ColumnIndex = 1 Then _
        InfoRighe.Text = "Info: ""Shift + Invio"" per descrizione lunga (multilinea) / ""F4"" per aprire il magazzino / ""F12"" per ultimo prezzo / ""F7"" inserisci riga / ""F8"" aggiungi riga / ""F9"" cancella riga"

        If e.ColumnIndex = 2 Then _
        InfoRighe.Text = "Info: Unità di misura (configurabili nella tabella ""Unità di Misura"") / ""F12"" per ultimo prezzo / ""F7"" inserisci riga / ""F8"" aggiungi riga / ""F9"" cancella riga"

        If e.ColumnIndex = 4 Then
            If IvaInclusa.Checked = False Then
                InfoRighe.Text = "Info: Prezzo unitario / ""F4"" per scorporare l'iva / ""F12"" per ultimo prezzo / ""F7"" inserisci riga / ""F8"" aggiungi riga / ""F9"" cancella riga"
            Else
                InfoRighe.Text = "Info: Prezzo unitario / ""F12"" per ultimo prezzo / ""F7"" inserisci riga / ""F8"" aggiungi riga / ""F9"" cancella riga"
            End If
        End If

        If e.ColumnIndex = 3 Then _
        InfoRighe.Text = "Info: Quantità  / ""F12"" per ultimo prezzo"

        If e.ColumnIndex = 6 Then _
        InfoRighe.Text = "Info: % Sconto 1  / ""F12"" per ultimo prezzo"

        If e.ColumnIndex = 7 Then _
        InfoRighe.Text = "Info: % Sconto 2  / ""F12"" per ultimo prezzo"

        If e.ColumnIndex = 8 Then _
        InfoRighe.Text = "Info: Codice Iva (configurabili nella tabella ""Aliquote IVA"")  / ""F12"" per ultimo prezzo / ""F7"" inserisci riga / ""F8"" aggiungi riga / ""F9"" cancella riga"

        If e.ColumnIndex = 9 Then _
        InfoRighe.Text = "Info: Totale riga  / ""F12"" per ultimo prezzo / ""F7"" inserisci riga / ""F8"" aggiungi riga / ""F9"" cancella riga"
        ' The serial column's hint depends on the configured name of the article identifier. Any
        ' name other than the three handled ones hides the hint label.
        If e.ColumnIndex = NumColSeriale Then

            Select Case g_NomeCodiceIdentificativoArticolo
                Case "Seriale"
                    InfoRighe.Text = "Info: Inserire il seriale relativo all'articolo "
                Case "Matricola"
                    InfoRighe.Text = "Info: Inserire la matricola relativa all'articolo "
                Case "IMEI"
                    InfoRighe.Text = "Info: Inserire il codice IMEI relativo all'articolo "
                Case Else
                    InfoRighe.Visible = False
            End Select

        End If

        ' Moving to any column other than code or description closes the article list and clears
        ' its search boxes.
        If e.ColumnIndex <> 0 And e.ColumnIndex <> 1 Then AbilitaDisabilitaGroupBoxArticoli("Disabilita")

    End Sub

    ''' <summary>
    ''' Clicking the header of column 5 prompts for a multi-step discount such as 50+10+5 and writes
    ''' it into every priced row. Clicking any other header does nothing.
    ''' </summary>
    Private Sub RigheAssistenza_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles RigheAssistenza.ColumnHeaderMouseClick

        ' Errors on any line are skipped, so a failing row or conversion does not stop the loop.
        On Error Resume Next

        Dim i As Integer

        Dim ScontoTOT As Double = 0
        Dim ScontoTOTDB = ""

        Dim ValoreImmesso As String = ""

        ' A grid with only its last row has nothing to discount.
        If RigheAssistenza.RowCount <= 1 Then Exit Sub

        Cursor = Cursors.WaitCursor


        If e.ColumnIndex = 5 Then

            ' An empty answer, or pressing Cancel, leaves the rows unchanged.
            ValoreImmesso = InputBox("Inserire lo sconto da applicare (es. 50+10+5...):", "Sconto multiplo", "", -1, -1)
            If ValoreImmesso = "" Then
                Cursor = Cursors.Default
                Exit Sub
            End If

            ' Dots become commas so that decimal discounts in the text follow the comma notation
            ' used in the grid.
            ValoreImmesso = ValoreImmesso.Replace(".", ",")
            ScontoTOT = CalcolaValorePercentualeDaTesto(ValoreImmesso)

            ' The combined percentage is kept only if the cleaned text survives. An empty cleaned
            ' string forces zero, which then clears discounts instead of applying them.
            If ScontoTOT > 0 Then
                ScontoTOTDB = PulisciStringaCampoScontoTEXT(ValoreImmesso)
                If ScontoTOTDB = "" Then ScontoTOT = 0 'Controllo finale per poter eliminare errori in inserimento mano 
            End If

        Else
            Cursor = Cursors.Default
            Exit Sub
        End If

        ' Stops at RowCount - 2, so the last grid row is never touched. Rows whose price is zero
        ' are skipped. A zero discount clears columns 5 to 7; otherwise column 5 gets the text,
        ' column 6 the combined percentage and column 7 is emptied. The row total is recomputed in
        ' both cases.
        For i = 0 To RigheAssistenza.RowCount - 2
            If ConvertiInNumeroPerDB(RigheAssistenza.Rows(i).Cells(4).FormattedValue) <> 0 Then
                If ScontoTOT = 0 Then
                    RigheAssistenza.Rows(i).Cells(5).Value = ""
                    RigheAssistenza.Rows(i).Cells(6).Value = ""
                    RigheAssistenza.Rows(i).Cells(7).Value = ""
                    RigheAssistenza.Rows(i).Cells(9).Value = FormatNumber(TotaleRiga(i), g_DecimaliValuta)
                Else
                    RigheAssistenza.Rows(i).Cells(5).Value = ScontoTOTDB
                    RigheAssistenza.Rows(i).Cells(6).Value = ScontoTOT
                    RigheAssistenza.Rows(i).Cells(7).Value = ""
                    RigheAssistenza.Rows(i).Cells(9).Value = FormatNumber(TotaleRiga(i), g_DecimaliValuta)
                End If
            End If
        Next
        CalcolaTotali()
        RigheAssistenza.Focus()
        ' Puts the cursor on the code cell of the last row after the bulk change.
        RigheAssistenza.CurrentCell = RigheAssistenza(0, RigheAssistenza.RowCount - 1)


        Cursor = Cursors.Default
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Keeps the price-type combo aligned with the columns and caps the code column at 200 pixels.
    ''' Setting the width raises this event again, but the second pass finds 200 and changes
    ''' nothing.
    ''' </summary>
    Private Sub RigheAssistenza_ColumnWidthChanged(ByVal sender As Object, ByVal e As DataGridViewColumnEventArgs) Handles RigheAssistenza.ColumnWidthChanged
        PosizionaComboTipoPrezzi()
        On Error Resume Next
        If RigheAssistenza.Columns(0).Width > 200 Then
            RigheAssistenza.Columns(0).Width = 200
        End If
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' One-shot timer that hides the "article not available" notice and stops itself.
    ''' </summary>
    Private Sub TimerArticoloNonDisponibile_Tick(sender As System.Object, ByVal e As System.EventArgs) Handles TimerArticoloNonDisponibile.Tick
        InfoArticoloNonDisponibile.Visible = False
        TimerArticoloNonDisponibile.Stop()
        TimerArticoloNonDisponibile.Enabled = False
    End Sub
    ''' <summary>
    ''' Places ComboPrezziIvaInclusa above the price column by adding up the widths of columns 0 to
    ''' 3 plus 2 pixels, at a fixed y of 97. For example, widths 200, 300, 50 and 60 give x = 612.
    ''' Before the grid has four columns there is nothing to align to.
    ''' </summary>
    Public Sub PosizionaComboTipoPrezzi()
        If RigheAssistenza.ColumnCount < 4 Then Exit Sub

        ComboPrezziIvaInclusa.Location = New System.Drawing.Point(RigheAssistenza.Columns(0).Width + RigheAssistenza.Columns(1).Width + RigheAssistenza.Columns(2).Width + RigheAssistenza.Columns(3).Width + 2, 97)
    End Sub

    ''' <summary>
    ''' "Abilita" shows the article list; any other value hides it. When shown, the box width is
    ''' Me.Width - 258, so a 1280-pixel form gives 1022. Hiding also resets CliccatoF4 and clears
    ''' both search boxes.
    ''' </summary>
    Public Sub AbilitaDisabilitaGroupBoxArticoli(ByVal CosaFare As String)
        If CosaFare = "Abilita" Then
            GroupBoxArticoli.Location = New System.Drawing.Point(238, 262)
            GroupBoxArticoli.Size = New System.Drawing.Size(Me.Width - 1280 + 1022, 205)
            GroupBoxArticoli.Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right
            GroupBoxArticoli.Visible = True
            GroupBoxArticoli.Visible = True
            ApriMagazzino.Text = "Chiudi Elenco Articoli"
            GrigliaArticoli.Columns(0).Visible = False
        Else
            CliccatoF4 = False
            GroupBoxArticoli.Visible = False
            ApriMagazzino.Text = "Apri Elenco Articoli"
            CodiceRic.Text = ""
            DescrizioneRic.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Form-level key filter, active because KeyPreview is on, for the cell currently selected in
    ''' the grid.
    ''' </summary>
    Private Sub F_SchedaAssistenza_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Me.KeyPress

        If RigheAssistenza.CurrentCell Is Nothing Then Exit Sub
        ' Backspace and Cancel return before CellaModificata is set, so they alone do not mark the
        ' cell modified.
        If e.KeyChar = ChrW(Keys.Back) Or e.KeyChar = ChrW(Keys.Cancel) Then Exit Sub

        Dim Colonna As Integer = RigheAssistenza.CurrentCell.ColumnIndex

        Select Case Colonna
            Case 0
                ' Enter is swallowed in these columns so that it does not reach the grid as a
                ' typed character.
                If e.KeyChar = ChrW(Keys.Enter) Then e.Handled = True
            Case 1
                ' Typing in the description column starts TimerColonnaDescrizione, whose Tick
                ' handler performs the delayed work.
                TimerColonnaDescrizione.Start()
            Case 2
                If e.KeyChar = ChrW(Keys.Enter) Then e.Handled = True

            Case 3
                If e.KeyChar = ChrW(Keys.Enter) Then e.Handled = True
                ' In quantity, price and discount columns a typed dot is replaced by a comma, the
                ' decimal separator that the number conversions here expect.
                If e.KeyChar = "." Then e.KeyChar = ","

            Case 4
                If e.KeyChar = ChrW(Keys.Enter) Then e.Handled = True

                If e.KeyChar = "." Then e.KeyChar = ","

            Case 5
                If e.KeyChar = ChrW(Keys.Enter) Then e.Handled = True
                If e.KeyChar = "." Then e.KeyChar = ","

            Case 6
                If e.KeyChar = ChrW(Keys.Enter) Then e.Handled = True

                If e.KeyChar = "." Then e.KeyChar = ","

            Case 7
                If e.KeyChar = ChrW(Keys.Enter) Then e.Handled = True

                If e.KeyChar = "." Then e.KeyChar = ","

            Case 8
        End Select

        ' Any other key, in any column, marks the current cell as modified.
        CellaModificata = True

    End Sub

    ''' <summary>
    ''' Handles the function keys. F4 depends on the column: in code or description it toggles the
    ''' article list, and in price it removes VAT. F7, F8 and F9 work from any column.
    ''' </summary>
    Private Sub F_SchedaAssistenza_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown

        Dim Colonna As Integer
        Dim Riga As Integer
        Dim Valore As Double
        Dim ValoreIva As Double

        If RigheAssistenza.CurrentCell Is Nothing Then Exit Sub



        Colonna = RigheAssistenza.CurrentCell.ColumnIndex
        'Gestione colonna senza futuri controlli

        Select Case Colonna
            Case 0
                ' F4 closes the list if it is open. Otherwise it records who opened it and the
                ' target row, refreshes and filters the article grid, shows it and moves focus to
                ' the code search box. The cell's current code is copied in with the caret at the
                ' end.
                If e.KeyCode = Keys.F4 Then
                    If GroupBoxArticoli.Visible = True Then
                        AbilitaDisabilitaGroupBoxArticoli("Disabilita")
                    Else
                        CliccatoF4 = True
                        ' Only the code column sets this flag, which the next cell entry turns
                        ' into CellaModificata = True.
                        CliccatoF4TMP = True
                        ChiApreArticoli = "Codice"
                        RigaInserimentoArticolo = RigheAssistenza.CurrentCell.RowIndex
                        AggiornaGrigliaArticoli()
                        CercaInGriglia()
                        AbilitaDisabilitaGroupBoxArticoli("Abilita")
                        CodiceRic.Focus()
                        CodiceRic.Text = RigheAssistenza.Rows(RigheAssistenza.CurrentCell.RowIndex).Cells(0).Value
                        CodiceRic.SelectionStart = Len(CodiceRic.Text)
                    End If
                End If
            Case 1
                ' Same as column 0, but searching by description and without setting
                ' CliccatoF4TMP.
                If e.KeyCode = Keys.F4 Then
                    If GroupBoxArticoli.Visible = True Then
                        AbilitaDisabilitaGroupBoxArticoli("Disabilita")
                    Else
                        CliccatoF4 = True
                        ChiApreArticoli = "Descrizione"
                        RigaInserimentoArticolo = RigheAssistenza.CurrentCell.RowIndex
                        AggiornaGrigliaArticoli()
                        CercaInGriglia()
                        AbilitaDisabilitaGroupBoxArticoli("Abilita")
                        DescrizioneRic.Focus()
                        DescrizioneRic.Text = RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(1).Value
                        DescrizioneRic.SelectionStart = Len(DescrizioneRic.Text)
                    End If
                End If
            Case 4
                If e.KeyCode = Keys.F4 Then
                    ' VAT can be removed only when prices are not already VAT-inclusive.
                    ' GetEditedFormattedValue reads the text still being typed, so the price need
                    ' not be committed first.
                    If IvaInclusa.Checked = False Then
                        If ConvertiInNumero(RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(4).GetEditedFormattedValue(RigheAssistenza.CurrentRow.Index, DataGridViewDataErrorContexts.CurrentCellChange)) <> 0 And _
                           RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(8).Value <> "" Then
                            ' Divisor is 1 + rate/100. A price of 122 with a 22 rate gives 122 /
                            ' 1.22 = 100.
                            ValoreIva = 1 + (TrovaValoreCodiceIva(RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(8).Value) / 100)
                            Riga = RigheAssistenza.CurrentRow.Index
                            Valore = ConvertiInNumero(RigheAssistenza.Rows(Riga).Cells(4).GetEditedFormattedValue(RigheAssistenza.CurrentRow.Index, DataGridViewDataErrorContexts.CurrentCellChange))
                            ' Moving to column 9 ends the edit on the price cell before its value
                            ' is overwritten. Focus then returns to column 4.
                            RigheAssistenza.CurrentCell = RigheAssistenza(9, Riga)
                            RigheAssistenza.Rows(Riga).Cells(4).Value = FormatNumber(Valore / ValoreIva, g_DecimaliPrezzo)
                            RigheAssistenza.Rows(Riga).Cells(9).Value = FormatNumber(TotaleRiga(Riga), g_DecimaliValuta)
                            CalcolaTotali()
                            RigheAssistenza.Focus()
                            RigheAssistenza.CurrentCell = RigheAssistenza(4, Riga)
                        Else
                            MsgBox("Per poter scorporare l'iva devono essere correttamente valorizzati i campi Prezzo e Cod. Iva", MsgBoxStyle.Information)
                        End If
                    End If
                End If
        End Select

        If e.KeyCode = Keys.F7 Then
            ' RowCount = 1 means only the last row exists, and nothing can be inserted before it.
            If RigheAssistenza.RowCount = 1 Then
                MsgBox("Attenzione, impossibile inserire righe!", MsgBoxStyle.Critical)
                Exit Sub
            End If
            RigheAssistenza.Rows(RigaAttuale).Selected = True
            If MsgBox("Attenzione, inserire una riga nella posizione selezionata?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' The blank row goes in at RigaAttuale and pushes the selected row down one place.
                ' The cursor then moves to column 0 of the row just above it.
                RigheAssistenza.Rows.Insert(RigaAttuale, 1)
                RigheAssistenza.ClearSelection()
                RigheAssistenza.CurrentCell = RigheAssistenza(0, RigaAttuale - 1)
                CalcolaTotali()
            Else
                RigheAssistenza.ClearSelection()
            End If

            ' Modificato is set whether or not the insertion was confirmed.
            Modificato = True

        End If

        If e.KeyCode = Keys.F8 Then
            ' Appends one row and puts the cursor on column 0 of the grid's last row.
            RigheAssistenza.Rows.Add(1)
            RigheAssistenza.ClearSelection()
            RigheAssistenza.CurrentCell = RigheAssistenza(0, RigheAssistenza.RowCount - 1)
            CalcolaTotali()
            ' Scrolls so the second-to-last row is at the top, but only when there are more than
            ' two rows.
            If RigheAssistenza.RowCount > 2 Then RigheAssistenza.FirstDisplayedScrollingRowIndex = RigheAssistenza.RowCount - 2
            Modificato = True
        End If

        ' Deletes the row at RigaAttuale after confirmation. The grid's last row can never be
        ' removed; choosing it shows an error instead.
        If e.KeyCode = Keys.F9 Then
            If RigheAssistenza.RowCount > 0 Then
                RigheAssistenza.Rows(RigaAttuale).Selected = True
                If MsgBox("Attenzione, cancellare la riga?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    If RigaAttuale >= 0 And RigheAssistenza.RowCount > 1 Then
                        If RigaAttuale <> RigheAssistenza.RowCount - 1 Then
                            RigheAssistenza.Rows.RemoveAt(RigaAttuale)
                            RigheAssistenza.ClearSelection()
                        Else
                            MsgBox("Attenzione impossibile cancellare l'ultima riga!", MsgBoxStyle.Critical)
                            RigheAssistenza.ClearSelection()
                        End If
                    End If
                    ' Totals are recomputed and Modificato is set after any confirmed request,
                    ' even when the last-row check refused the deletion.
                    CalcolaTotali()
                    Modificato = True
                Else
                    RigheAssistenza.ClearSelection()
                End If
            End If
            RigheAssistenza.ClearSelection()
        End If


    End Sub


End Class
