' Keeps the service-sheet line grid's amounts in step with user edits and with the choice between
' VAT-inclusive and VAT-exclusive price entry. Key releases on the editable amount columns
' recompute the row total and, when a VAT code is set, the sheet totals. Switching the price-mode
' combo flips the IvaInclusa checkbox. It then rebuilds every row's taxable and VAT-inclusive
' columns through ValorizzaColonnePerCalcoli before CalcolaTotali runs, and stores the choice per
' sheet code. A shared flag stops the combo and checkbox handlers from re-triggering each other.
Imports System.Data.OleDb
Imports BelneNix.CrystalDecisions.CrystalReports.Engine
Imports BelneNix.CrystalDecisions.Shared
Imports System.Math
Partial Public Class F_SchedaAssistenza
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Raised only while IvaInclusa_CheckedChanged rewrites the combo text, so
    ''' ComboPrezziIvaInclusa_SelectedIndexChanged ignores that change and does not toggle the
    ''' checkbox a second time.
    ''' </summary>
    Dim NonFareSelectIndexChangedComboPrezziIvaInclusa As Boolean
    ''' <summary>
    ''' On Error Resume Next lets a key release with no current cell or row, or a value CDbl cannot
    ''' read, end silently instead of raising.
    ''' </summary>
    Private Sub F_SchedaAssistenza_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        On Error Resume Next
        ' Only columns 3, 4, 6, 7 and 8 react. Each case commits the text still being edited to
        ' the cell so TotaleRiga sees it before the cell is left.
        Select Case RigheAssistenza.CurrentCell.ColumnIndex
            Case 3
                RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(3).Value = ConvertiInNumero(RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(3).GetEditedFormattedValue(RigheAssistenza.CurrentRow.Index, DataGridViewDataErrorContexts.CurrentCellChange))
                RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(9).Value = FormatNumber(TotaleRiga(RigheAssistenza.CurrentRow.Index), g_DecimaliValuta)
                ' A zero row total is shown as a blank cell rather than as a formatted zero.
                If CDbl(RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(9).Value) = 0 Then
                    RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(9).Value = ""
                End If
                ' Sheet totals are recomputed only when column 8 holds a VAT code. An empty code
                ' skips CalcolaTotali, so the totals stay as they were.
                If RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(8).Value <> "" Then
                    CalcolaTotali()
                End If
            Case 4
                RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(4).Value = ConvertiInNumero(RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(4).GetEditedFormattedValue(RigheAssistenza.CurrentRow.Index, DataGridViewDataErrorContexts.CurrentCellChange))
                RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(9).Value = FormatNumber(TotaleRiga(RigheAssistenza.CurrentRow.Index), g_DecimaliValuta)
                If CDbl(RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(9).Value) = 0 Then
                    RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(9).Value = ""
                End If
                If RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(8).Value <> "" Then
                    CalcolaTotali()
                End If
            Case 6
                RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(6).Value = ConvertiInNumero(RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(6).GetEditedFormattedValue(RigheAssistenza.CurrentRow.Index, DataGridViewDataErrorContexts.CurrentCellChange))
                RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(9).Value = FormatNumber(TotaleRiga(RigheAssistenza.CurrentRow.Index), g_DecimaliValuta)
                If CDbl(RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(9).Value) = 0 Then
                    RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(9).Value = ""
                End If
                If RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(8).Value <> "" Then
                    CalcolaTotali()
                End If
            Case 7
                RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(7).Value = ConvertiInNumero(RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(7).GetEditedFormattedValue(RigheAssistenza.CurrentRow.Index, DataGridViewDataErrorContexts.CurrentCellChange))
                RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(9).Value = FormatNumber(TotaleRiga(RigheAssistenza.CurrentRow.Index), g_DecimaliValuta)
                If CDbl(RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(9).Value) = 0 Then
                    RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(9).Value = ""
                End If
                If RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(8).Value <> "" Then
                    CalcolaTotali()
                End If
            Case 8
                ' Column 8 is committed as text without numeric conversion, and CalcolaTotali
                ' always runs afterwards, even when the code has just been cleared.
                RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(8).Value = RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(8).GetEditedFormattedValue(RigheAssistenza.CurrentRow.Index, DataGridViewDataErrorContexts.CurrentCellChange)
                RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(9).Value = FormatNumber(TotaleRiga(RigheAssistenza.CurrentRow.Index), g_DecimaliValuta)
                If CDbl(RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(9).Value) = 0 Then
                    RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(9).Value = ""
                End If
                CalcolaTotali()
        End Select
        On Error GoTo 0
    End Sub

    Private Sub ComboPrezziIvaInclusa_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboPrezziIvaInclusa.SelectedIndexChanged
        If NonFareSelectIndexChangedComboPrezziIvaInclusa = True Then
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor

        ' Changing the checkbox here fires IvaInclusa_CheckedChanged, which sets the combo text
        ' with the guard flag raised, so this handler is not entered again.
        If IvaInclusa.Checked = True Then
            IvaInclusa.Checked = False
        Else
            IvaInclusa.Checked = True
        End If

        ' The article grid is refreshed only while its group box is shown.
        If GroupBoxArticoli.Visible Then
            AggiornaGrigliaArticoli()
            CercaInGriglia()
        End If

        ' The row columns must be rebuilt under the new mode before CalcolaTotali reads them.
        ValorizzaColonnePerCalcoli()
        CalcolaTotali()
        ' Boolean.GetHashCode yields 1 for True and 0 for False, so the integer stored under this
        ' sheet's code records the mode.
        ScriviVarInteger("F_SchedaAssistenza_IvaInclusa_" & CodiceSchedaAssistenza.Text, IvaInclusa.Checked.GetHashCode())

        If IvaInclusa.Checked Then
            MsgBox("Attenzione, abilitata modalità di inserimento prezzi: IVA INCLUSA", MsgBoxStyle.Exclamation)
        Else
            MsgBox("Attenzione, abilitata modalità di inserimento prezzi: IVA ESCLUSA", MsgBoxStyle.Exclamation)
        End If
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The mode decides which column is entered and which is derived. Without VAT included, the
    ''' discounted amount is the taxable value and the VAT is added on. With VAT included, it is the
    ''' gross value and the VAT is taken out.
    ''' </summary>
    Public Sub ValorizzaColonnePerCalcoli()
        Dim x As Integer
        ' RowCount - 2 leaves out the grid's last row.
        For x = 0 To RigheAssistenza.RowCount - 2 'Passo per tutti i campi della griglia escluso gli ultimi ( messaggi and altro )

            Dim CodiceIva As String
            Dim TempCosto As Double
            Dim TempPrezzo As Double

            TempCosto = ConvertiInNumero(RigheAssistenza.Rows(x).Cells(3).Value)

            CodiceIva = RigheAssistenza.Rows(x).Cells(8).FormattedValue

            TempPrezzo = ConvertiInNumero(RigheAssistenza.Rows(x).Cells(4).Value)

            If IvaInclusa.Checked = False Then
                RigheAssistenza.Rows(x).Cells(NumColImponibile).Value = CalcolaSconto(TempPrezzo * TempCosto, ConvertiInNumero(RigheAssistenza.Rows(x).Cells(6).Value), ConvertiInNumero(RigheAssistenza.Rows(x).Cells(7).Value))
                ' The taxable amount is rounded to g_DecimaliValuta before VAT is added, so the
                ' gross value is built from the displayed figure.
                RigheAssistenza.Rows(x).Cells(NumColIvato).Value = AggiungiIva(FormatNumber(ConvertiInNumero(RigheAssistenza.Rows(x).Cells(NumColImponibile).Value), g_DecimaliValuta), TrovaValoreCodiceIva(CodiceIva))
            Else
                RigheAssistenza.Rows(x).Cells(NumColIvato).Value = FormatNumber(CalcolaSconto(TempPrezzo * TempCosto, ConvertiInNumero(RigheAssistenza.Rows(x).Cells(6).Value), ConvertiInNumero(RigheAssistenza.Rows(x).Cells(7).Value)), g_DecimaliValuta)
                RigheAssistenza.Rows(x).Cells(NumColImponibile).Value = SottraiIva(FormatNumber(ConvertiInNumero(RigheAssistenza.Rows(x).Cells(NumColIvato).Value), g_DecimaliValuta), TrovaValoreCodiceIva(CodiceIva))
            End If
            ' Column 16 holds the difference between the two derived columns. For example, a gross
            ' value of 24.40 with a taxable value of 20.00 stores 4.40.
            RigheAssistenza.Rows(x).Cells(16).Value = ConvertiInNumero(RigheAssistenza.Rows(x).Cells(NumColIvato).Value) - ConvertiInNumero(RigheAssistenza.Rows(x).Cells(NumColImponibile).Value)
        Next
    End Sub


    Private Sub IvaInclusa_CheckedChanged(sender As Object, e As EventArgs) Handles IvaInclusa.CheckedChanged
        ' Raising the flag first keeps the combo's change event from re-entering the toggle logic
        ' while the text is rewritten. The flag is cleared as soon as the text is set.
        NonFareSelectIndexChangedComboPrezziIvaInclusa = True
        If IvaInclusa.Checked Then
            ComboPrezziIvaInclusa.Text = "Iva Inclusa €"
        Else
            ComboPrezziIvaInclusa.Text = "Imponibile €"
        End If
        NonFareSelectIndexChangedComboPrezziIvaInclusa = False
    End Sub

End Class
