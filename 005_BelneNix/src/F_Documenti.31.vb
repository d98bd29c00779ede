' Builds and refreshes the VAT summary grid (GrigliaIvaDocumento) of the document form from the
' document lines in Righe and from the expense, collection-expense and stamp fields.
' AggiornaGrigliaIva rebuilds the four summary columns (code, rate, taxable, VAT), and
' CompilaGrigliaIva then refills their rows. CompilaGrigliaIva has two modes, chosen by the
' IvaInclusa check box: with prices net of VAT it computes VAT from each line's total, and with
' prices including VAT it sums the per-line columns that ValorizzaColonnePerCalcoli fills. In the
' second mode ValorizzaColonnePerCalcoli must run first, or the summary reflects stale line
' values. ColoraFontCellaEvasi colours one line's fulfilled cell by comparing it with the line's
' column 3.
Imports System.Math
Imports System.Data.OleDb

Partial Public Class F_Documenti
    Inherits System.Windows.Forms.Form

#Region "Dichiarazioni"

#Region "Righe"
#End Region
#End Region


    ''' <summary>
    ''' Rebuilds every summary row on each call, with one row per distinct VAT code. The expense,
    ''' collection-expense and stamp amounts are then merged into the row with their code, or added
    ''' as a new row. It fills rows only, so the four columns must already exist.
    ''' </summary>
    Public Sub CompilaGrigliaIva()


        GrigliaIvaDocumento.RowCount = 0

        ' The flag is reset at the end of each pass of the line loop. This lets each line's code
        ' be checked against the summary afresh.
        Dim GiaEsiste As Boolean = False
        Dim GiaEsisteSpese As Boolean = False

        Dim GiaEsisteSpeseIncasso As Boolean = False
        Dim GiaEsisteBollo As Boolean = False

        Dim RigaLoop, ColLoop, ColLoop2 As Integer
        Dim CodiceIva As String


        ' These accumulate the totals of one code and are zeroed after its summary row is written.
        Dim TotaleImponibile As Double
        Dim TotaleIva As Double

        For RigaLoop = 0 To Righe.RowCount - 1
            CodiceIva = Righe.Rows(RigaLoop).Cells(9).FormattedValue
            ' Lines with no VAT code (descriptions, "Rif." lines, the trailing new row) are
            ' skipped; the codes of the lines below them still get their summary row.
            If CodiceIva = "" Then Continue For

            ' A code met again on a later line already has its row, so it is skipped. Its totals
            ' come from the inner loop over all lines, not from the line that first added it.
            For ColLoop = 0 To GrigliaIvaDocumento.RowCount - 1
                If GrigliaIvaDocumento.Rows(ColLoop).Cells(0).Value = CodiceIva Then
                    GiaEsiste = True
                    Exit For
                End If
            Next ColLoop
            If Not GiaEsiste Then
                GrigliaIvaDocumento.Rows.Add()
                GrigliaIvaDocumento.Rows(GrigliaIvaDocumento.RowCount - 1).Cells(0).Value = CodiceIva
                GrigliaIvaDocumento.Rows(GrigliaIvaDocumento.RowCount - 1).Cells(1).Value = TrovaValoreCodiceIva(CodiceIva)
                '-----------------
                For ColLoop2 = 0 To Righe.RowCount - 1
                    If Righe.Rows(ColLoop2).Cells(9).FormattedValue = CodiceIva Then

                        ' Net mode derives taxable and VAT from the line total. Gross mode sums
                        ' the per-line taxable and VAT columns.
                        If Not IvaInclusa.Checked Then
                            ' While a code cell is being edited, its pending value differs from
                            ' the committed Value. The pending code is used so the summary follows
                            ' what is being typed before the edit is committed. Only the current
                            ' cell is edited (Mono leaves the cells edited before marked as such).
                            If Righe.CurrentCell Is Righe.Rows(ColLoop2).Cells(9) AndAlso Righe.IsCurrentCellInEditMode AndAlso Righe.Rows(ColLoop2).Cells(9).GetEditedFormattedValue(ColLoop2, DataGridViewDataErrorContexts.CurrentCellChange) <> Righe.Rows(ColLoop2).Cells(9).Value Then
                                If Righe.Rows(ColLoop2).Cells(9).GetEditedFormattedValue(ColLoop2, DataGridViewDataErrorContexts.CurrentCellChange) = CodiceIva Then
                                    ' Example: a line total of 150 at rate 22 adds 150 / 100 * 22
                                    ' = 33 to VAT and 150 to taxable. A line whose pending code
                                    ' differs from CodiceIva is left out of this code's totals.
                                    TotaleIva += ConvertiInNumero(Righe.Rows(ColLoop2).Cells(NumColPrezzoTotale).Value) / 100 * TrovaValoreCodiceIva(CStr(Righe.Rows(ColLoop2).Cells(9).GetEditedFormattedValue(ColLoop2, DataGridViewDataErrorContexts.CurrentCellChange)))
                                    TotaleImponibile += ConvertiInNumero(Righe.Rows(ColLoop2).Cells(NumColPrezzoTotale).Value)
                                End If
                            Else
                                If Righe.Rows(ColLoop2).Cells(9).Value = CodiceIva Then
                                    TotaleIva += ConvertiInNumero(Righe.Rows(ColLoop2).Cells(NumColPrezzoTotale).Value) / 100 * TrovaValoreCodiceIva(Righe.Rows(ColLoop2).Cells(9).Value)
                                    TotaleImponibile += ConvertiInNumero(Righe.Rows(ColLoop2).Cells(NumColPrezzoTotale).Value)
                                End If
                            End If
                        Else
                            ' These columns are written by ValorizzaColonnePerCalcoli, and empty
                            ' cells are skipped so they add nothing.
                            If Righe.Rows(ColLoop2).Cells(NumColIva).FormattedValue <> "" Then
                                TotaleIva += Righe.Rows(ColLoop2).Cells(NumColIva).Value
                            End If

                            If Righe.Rows(ColLoop2).Cells(NumColImponibile).FormattedValue <> "" Then
                                TotaleImponibile += Righe.Rows(ColLoop2).Cells(NumColImponibile).Value
                            End If
                        End If

                    End If
                Next ColLoop2
                ' The cells hold plain Doubles here. The final loop turns them into rounded text.
                GrigliaIvaDocumento.Rows(GrigliaIvaDocumento.RowCount - 1).Cells(2).Value = TotaleImponibile
                GrigliaIvaDocumento.Rows(GrigliaIvaDocumento.RowCount - 1).Cells(3).Value = TotaleIva
                TotaleIva = 0
                TotaleImponibile = 0
            End If
            GiaEsiste = False
        Next RigaLoop

        ' The expense counts only when its amount is non-zero and it has a VAT code. The two
        ' conditions are joined with And, so both sides are always evaluated.
        If ConvertiInNumero(ImportoSpese.Text) <> 0 And IvaSpese.Text <> "" Then
            If Not IvaInclusa.Checked Then
                For RigaLoop = 0 To GrigliaIvaDocumento.RowCount - 1
                    If GrigliaIvaDocumento.Rows(RigaLoop).Cells(0).Value = IvaSpese.Text Then
                        GiaEsisteSpese = True

                        ' FormatNumber stores the sum as text rounded to g_DecimaliValuta
                        ' decimals. CDbl reads it back as a number at later steps.
                        GrigliaIvaDocumento.Rows(RigaLoop).Cells(2).Value = FormatNumber(CDbl(GrigliaIvaDocumento.Rows(RigaLoop).Cells(2).Value) + ConvertiInNumero(ImportoSpese.Text), g_DecimaliValuta)

                        ' Example: an expense of 10 at rate 22 adds 10 / 100 * 22 = 2.2 to the
                        ' existing VAT amount of that code.
                        GrigliaIvaDocumento.Rows(RigaLoop).Cells(3).Value = FormatNumber((ConvertiInNumero(ImportoSpese.Text) / 100) * TrovaValoreCodiceIva(IvaSpese.Text) + CDbl(GrigliaIvaDocumento.Rows(RigaLoop).Cells(3).Value), g_DecimaliValuta)

                    End If
                Next RigaLoop
                If Not GiaEsisteSpese Then
                    GrigliaIvaDocumento.Rows.Add()
                    GrigliaIvaDocumento.Rows(GrigliaIvaDocumento.RowCount - 1).Cells(0).Value = IvaSpese.Text
                    GrigliaIvaDocumento.Rows(GrigliaIvaDocumento.RowCount - 1).Cells(1).Value = TrovaValoreCodiceIva(IvaSpese.Text)
                    GrigliaIvaDocumento.Rows(GrigliaIvaDocumento.RowCount - 1).Cells(2).Value = ConvertiInNumero(ImportoSpese.Text)
                    GrigliaIvaDocumento.Rows(GrigliaIvaDocumento.RowCount - 1).Cells(3).Value = (ConvertiInNumero(ImportoSpese.Text) / 100) * TrovaValoreCodiceIva(IvaSpese.Text)
                End If
            Else
                ' In gross mode the expense amount includes VAT. The taxable part comes from
                ' SottraiIva, and the VAT part is the remainder, so the two always add back to the
                ' entered amount.
                Dim ImportoSpeseIvato As Double = ConvertiInNumero(ImportoSpese.Text)

                Dim ImportoSpeseImponibile As Double = SottraiIva(ImportoSpeseIvato, TrovaValoreCodiceIva(IvaSpese.Text))
                Dim IvatoTMP As Double = ImportoSpeseIvato - ImportoSpeseImponibile

                For RigaLoop = 0 To GrigliaIvaDocumento.RowCount - 1
                    If GrigliaIvaDocumento.Rows(RigaLoop).Cells(0).Value = IvaSpese.Text Then
                        GiaEsisteSpese = True
                        GrigliaIvaDocumento.Rows(RigaLoop).Cells(2).Value = ImportoSpeseImponibile + GrigliaIvaDocumento.Rows(RigaLoop).Cells(2).Value
                        GrigliaIvaDocumento.Rows(RigaLoop).Cells(3).Value = IvatoTMP + GrigliaIvaDocumento.Rows(RigaLoop).Cells(3).Value
                    End If
                Next RigaLoop

                If Not GiaEsisteSpese Then
                    GrigliaIvaDocumento.Rows.Add()
                    GrigliaIvaDocumento.Rows(GrigliaIvaDocumento.RowCount - 1).Cells(0).Value = IvaSpese.Text
                    GrigliaIvaDocumento.Rows(GrigliaIvaDocumento.RowCount - 1).Cells(1).Value = TrovaValoreCodiceIva(IvaSpese.Text)
                    GrigliaIvaDocumento.Rows(GrigliaIvaDocumento.RowCount - 1).Cells(2).Value = ImportoSpeseImponibile
                    GrigliaIvaDocumento.Rows(GrigliaIvaDocumento.RowCount - 1).Cells(3).Value = IvatoTMP
                End If
            End If
        End If

        ' Collection expenses follow the same rules as the expenses above, with their own code
        ' field, amount field and flag.
        If ConvertiInNumero(ImportoSpeseIncasso.Text) <> 0 And CodiceIvaSpeseIncasso.Text <> "" Then
            If Not IvaInclusa.Checked Then
                For RigaLoop = 0 To GrigliaIvaDocumento.RowCount - 1
                    If GrigliaIvaDocumento.Rows(RigaLoop).Cells(0).Value = CodiceIvaSpeseIncasso.Text Then
                        GiaEsisteSpeseIncasso = True

                        GrigliaIvaDocumento.Rows(RigaLoop).Cells(2).Value = FormatNumber(CDbl(GrigliaIvaDocumento.Rows(RigaLoop).Cells(2).Value) + ConvertiInNumero(ImportoSpeseIncasso.Text), g_DecimaliValuta)

                        GrigliaIvaDocumento.Rows(RigaLoop).Cells(3).Value = FormatNumber((ConvertiInNumero(ImportoSpeseIncasso.Text) / 100) * TrovaValoreCodiceIva(CodiceIvaSpeseIncasso.Text) + CDbl(GrigliaIvaDocumento.Rows(RigaLoop).Cells(3).Value), g_DecimaliValuta)

                    End If
                Next RigaLoop
                If Not GiaEsisteSpeseIncasso Then
                    GrigliaIvaDocumento.Rows.Add()
                    GrigliaIvaDocumento.Rows(GrigliaIvaDocumento.RowCount - 1).Cells(0).Value = CodiceIvaSpeseIncasso.Text
                    GrigliaIvaDocumento.Rows(GrigliaIvaDocumento.RowCount - 1).Cells(1).Value = TrovaValoreCodiceIva(CodiceIvaSpeseIncasso.Text)
                    GrigliaIvaDocumento.Rows(GrigliaIvaDocumento.RowCount - 1).Cells(2).Value = ConvertiInNumero(ImportoSpeseIncasso.Text)
                    GrigliaIvaDocumento.Rows(GrigliaIvaDocumento.RowCount - 1).Cells(3).Value = (ConvertiInNumero(ImportoSpeseIncasso.Text) / 100) * TrovaValoreCodiceIva(CodiceIvaSpeseIncasso.Text)
                End If
            Else
                ' This is the gross-mode branch, identical to the expense one. The VAT is the
                ' entered amount minus the taxable part SottraiIva returns.
                Dim ImportoSpeseIncassoIvato As Double = ConvertiInNumero(ImportoSpeseIncasso.Text)

                Dim ImportoSpeseIncassoImponibile As Double = SottraiIva(ImportoSpeseIncassoIvato, TrovaValoreCodiceIva(CodiceIvaSpeseIncasso.Text))
                Dim IvatoTMP As Double = ImportoSpeseIncassoIvato - ImportoSpeseIncassoImponibile


                For RigaLoop = 0 To GrigliaIvaDocumento.RowCount - 1
                    If GrigliaIvaDocumento.Rows(RigaLoop).Cells(0).Value = CodiceIvaSpeseIncasso.Text Then
                        GiaEsisteSpeseIncasso = True
                        GrigliaIvaDocumento.Rows(RigaLoop).Cells(2).Value = ImportoSpeseIncassoImponibile + GrigliaIvaDocumento.Rows(RigaLoop).Cells(2).Value
                        GrigliaIvaDocumento.Rows(RigaLoop).Cells(3).Value = IvatoTMP + GrigliaIvaDocumento.Rows(RigaLoop).Cells(3).Value
                    End If
                Next RigaLoop

                If Not GiaEsisteSpeseIncasso Then
                    GrigliaIvaDocumento.Rows.Add()
                    GrigliaIvaDocumento.Rows(GrigliaIvaDocumento.RowCount - 1).Cells(0).Value = CodiceIvaSpeseIncasso.Text
                    GrigliaIvaDocumento.Rows(GrigliaIvaDocumento.RowCount - 1).Cells(1).Value = TrovaValoreCodiceIva(CodiceIvaSpeseIncasso.Text)
                    GrigliaIvaDocumento.Rows(GrigliaIvaDocumento.RowCount - 1).Cells(2).Value = ImportoSpeseIncassoImponibile
                    GrigliaIvaDocumento.Rows(GrigliaIvaDocumento.RowCount - 1).Cells(3).Value = IvatoTMP
                End If
            End If
        End If

        ' The stamp has no gross-mode branch. Its amount is treated as a taxable base with VAT
        ' added on top, whatever IvaInclusa says.
        If ConvertiInNumero(ImportoBollo.Text) <> 0 And IvaBollo.Text <> "" Then
            For RigaLoop = 0 To GrigliaIvaDocumento.RowCount - 1
                If GrigliaIvaDocumento.Rows(RigaLoop).Cells(0).Value = IvaBollo.Text Then
                    GiaEsisteBollo = True

                    GrigliaIvaDocumento.Rows(RigaLoop).Cells(2).Value = CDbl(GrigliaIvaDocumento.Rows(RigaLoop).Cells(2).Value) + ConvertiInNumero(ImportoBollo.Text)

                    GrigliaIvaDocumento.Rows(RigaLoop).Cells(3).Value = (ConvertiInNumero(ImportoBollo.Text) / 100) * TrovaValoreCodiceIva(IvaBollo.Text) + CDbl(GrigliaIvaDocumento.Rows(RigaLoop).Cells(3).Value)

                End If
            Next RigaLoop
            If Not GiaEsisteBollo Then
                GrigliaIvaDocumento.Rows.Add()
                GrigliaIvaDocumento.Rows(GrigliaIvaDocumento.RowCount - 1).Cells(0).Value = IvaBollo.Text
                GrigliaIvaDocumento.Rows(GrigliaIvaDocumento.RowCount - 1).Cells(1).Value = TrovaValoreCodiceIva(IvaBollo.Text)
                GrigliaIvaDocumento.Rows(GrigliaIvaDocumento.RowCount - 1).Cells(2).Value = ConvertiInNumero(ImportoBollo.Text)
                GrigliaIvaDocumento.Rows(GrigliaIvaDocumento.RowCount - 1).Cells(3).Value = (ConvertiInNumero(ImportoBollo.Text) / 100) * TrovaValoreCodiceIva(IvaBollo.Text)
            End If
        End If

        ' Every taxable and VAT cell becomes text rounded to g_DecimaliValuta decimals. CDbl
        ' accepts both the Doubles and the text written earlier, so rows formatted above come out
        ' unchanged.
        For ColLoop = 0 To GrigliaIvaDocumento.RowCount - 1
            GrigliaIvaDocumento.Rows(ColLoop).Cells(2).Value = FormatNumber(CDbl(GrigliaIvaDocumento.Rows(ColLoop).Cells(2).Value), g_DecimaliValuta)
            GrigliaIvaDocumento.Rows(ColLoop).Cells(3).Value = FormatNumber(CDbl(GrigliaIvaDocumento.Rows(ColLoop).Cells(3).Value), g_DecimaliValuta)
        Next ColLoop
        ' Errors from resizing or sorting are ignored from here on, and the grid keeps its
        ' previous width or order. On Error GoTo 0 below restores normal error handling.
        On Error Resume Next
        If GrigliaIvaDocumento.ColumnCount > 1 Then
            ' More than three summary rows give a code column 41 wide; otherwise it is 58.
            ' AggiornaGrigliaIva applies the same rule.
            If GrigliaIvaDocumento.RowCount > 3 Then
                GrigliaIvaDocumento.Columns(0).Width = 41
            Else
                GrigliaIvaDocumento.Columns(0).Width = 58
            End If
            ' Rows end up ordered by ascending rate, not by the order in which the codes appear in
            ' the lines.
            GrigliaIvaDocumento.Sort(GrigliaIvaDocumento.Columns(1), System.ComponentModel.ListSortDirection.Ascending)
        End If
        On Error GoTo 0
        GrigliaIvaDocumento.ClearSelection()
    End Sub

    ''' <summary>
    ''' Recomputes, for each line, the taxable, VAT-inclusive and VAT columns from price (column 3),
    ''' quantity (column 4), the two discounts (columns 7 and 8) and the VAT code (column 9).
    ''' CompilaGrigliaIva reads these columns in gross mode.
    ''' </summary>
    Public Sub ValorizzaColonnePerCalcoli()
        Dim CodiceIva As String
        Dim Quantita, Prezzo As Double
        ' The loop stops before the last row, so the grid's trailing row is never written.
        For Riga = 0 To Righe.RowCount - 2
            Prezzo = ConvertiInNumero(Righe.Rows(Riga).Cells(3).Value)
            CodiceIva = Righe.Rows(Riga).Cells(9).FormattedValue
            Quantita = ConvertiInNumero(Righe.Rows(Riga).Cells(4).Value)

            If Not IvaInclusa.Checked Then
                ' In net mode the discounted quantity × price is the taxable amount. The
                ' VAT-inclusive amount is built from that taxable amount rounded to currency
                ' decimals, so the VAT is applied to the rounded figure.
                Righe.Rows(Riga).Cells(NumColImponibile).Value = CalcolaSconto(Quantita * Prezzo, ConvertiInNumero(Righe.Rows(Riga).Cells(7).Value), ConvertiInNumero(Righe.Rows(Riga).Cells(8).Value))

                Righe.Rows(Riga).Cells(NumColIvato).Value = AggiungiIva(CDbl(FormatNumber(ConvertiInNumero(Righe.Rows(Riga).Cells(NumColImponibile).Value), g_DecimaliValuta)), TrovaValoreCodiceIva(CodiceIva))
            Else
                ' In gross mode the discounted amount already includes VAT and is rounded first.
                ' SottraiIva then derives the taxable part from it.
                Righe.Rows(Riga).Cells(NumColIvato).Value = FormatNumber(CalcolaSconto(Quantita * Prezzo, ConvertiInNumero(Righe.Rows(Riga).Cells(7).Value), ConvertiInNumero(Righe.Rows(Riga).Cells(8).Value)), g_DecimaliValuta)

                Righe.Rows(Riga).Cells(NumColImponibile).Value = SottraiIva(CDbl(FormatNumber(ConvertiInNumero(Righe.Rows(Riga).Cells(NumColIvato).Value), g_DecimaliValuta)), TrovaValoreCodiceIva(CodiceIva))
            End If
            ' VAT is taken as the difference, so in both modes taxable plus VAT always equals the
            ' VAT-inclusive column.
            Righe.Rows(Riga).Cells(NumColIva).Value = ConvertiInNumero(Righe.Rows(Riga).Cells(NumColIvato).Value) - ConvertiInNumero(Righe.Rows(Riga).Cells(NumColImponibile).Value)
        Next Riga
    End Sub

    ''' <summary>
    ''' Colours the fulfilled cell of one line: orange when its value is below the line's column 3
    ''' value, green otherwise. An empty fulfilled cell keeps its current colour.
    ''' </summary>
    Public Sub ColoraFontCellaEvasi(ByVal RigaTMP As Integer)
        ' Any error, such as a row index out of range, is ignored and leaves the colour unchanged.
        On Error Resume Next
        If Righe.Rows(RigaTMP).Cells(NumColEvaso).FormattedValue <> "" Then
            If ConvertiInNumero(Righe.Rows(RigaTMP).Cells(NumColEvaso).Value) < ConvertiInNumero(Righe.Rows(RigaTMP).Cells(3).Value) Then
                Righe.Item(NumColEvaso, RigaTMP).Style.ForeColor = Color.FromArgb(255, 128, 0)
            Else
                Righe.Item(NumColEvaso, RigaTMP).Style.ForeColor = Color.Green
            End If
        End If
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Rebuilds the summary grid's four columns (code, rate, taxable, VAT) from scratch and leaves
    ''' it without data rows. CompilaGrigliaIva then fills the rows.
    ''' </summary>
    Public Sub AggiornaGrigliaIva()
        ' The grid is unbound so that its rows and columns can be set by hand.
        GrigliaIvaDocumento.DataSource = Nothing
        GrigliaIvaDocumento.RowCount = 1
        ' Removing all columns also drops every row, so the columns below start from an empty
        ' grid.
        ' Under Mono removing columns below a current cell fails: the cell is released first.
        GrigliaIvaDocumento.CurrentCell = Nothing
        GrigliaIvaDocumento.ColumnCount = 0
        GrigliaIvaDocumento.Refresh()

        ' The code column is bold. Its normal and selected background both come from ColoreIva, so
        ' selecting a cell does not change its colour.
        Dim ColonnaCodIva As New DataGridViewTextBoxColumn

        ColonnaCodIva.HeaderText = "Cod."
        ColonnaCodIva.Width = 41
        ColonnaCodIva.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        ColonnaCodIva.DefaultCellStyle.BackColor = ColoreIva.BackColor
        ColonnaCodIva.DefaultCellStyle.SelectionBackColor = ColoreIva.BackColor

        Dim ColonnaPercIva As New DataGridViewTextBoxColumn
        ' The rate column shows the value TrovaValoreCodiceIva returns, which CompilaGrigliaIva
        ' uses as a percentage.
        ColonnaPercIva.HeaderText = "%"
        ColonnaPercIva.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColonnaPercIva.Width = 30

        Dim ColonnaImponibile As New DataGridViewTextBoxColumn
        ColonnaImponibile.HeaderText = "Imponibile"
        ColonnaImponibile.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' The currency format is applied when the cell holds a number.
        ColonnaImponibile.DefaultCellStyle.Format = g_FormatoValuta
        ColonnaImponibile.Width = 88

        Dim ColonnaIva As New DataGridViewTextBoxColumn
        ' The leading spaces push the header label toward the right, over the right-aligned
        ' amounts.
        ColonnaIva.HeaderText = "              Iva"
        ColonnaIva.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColonnaIva.DefaultCellStyle.Format = g_FormatoValuta
        ColonnaIva.Width = 70

        ' The insert order fixes the indexes CompilaGrigliaIva writes to: 0 code, 1 rate, 2
        ' taxable, 3 VAT.
        GrigliaIvaDocumento.Columns.Insert(0, ColonnaCodIva)
        GrigliaIvaDocumento.Columns.Insert(1, ColonnaPercIva)
        GrigliaIvaDocumento.Columns.Insert(2, ColonnaImponibile)
        GrigliaIvaDocumento.Columns.Insert(3, ColonnaIva)

        ' Clicking a header never reorders rows. Ordering comes only from the Sort calls in code.
        GrigliaIvaDocumento.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaIvaDocumento.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaIvaDocumento.Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaIvaDocumento.Columns(3).SortMode = DataGridViewColumnSortMode.NotSortable

        ' The sort is set by rate ascending, the same order CompilaGrigliaIva applies after
        ' filling.
        GrigliaIvaDocumento.Sort(GrigliaIvaDocumento.Columns(1), System.ComponentModel.ListSortDirection.Ascending)

        If GrigliaIvaDocumento.RowCount > 3 Then
            GrigliaIvaDocumento.Columns(0).Width = 41
        Else
            GrigliaIvaDocumento.Columns(0).Width = 58
        End If

        ' Leaves no summary row highlighted when the form shows the grid.
        GrigliaIvaDocumento.ClearSelection()
    End Sub

End Class
