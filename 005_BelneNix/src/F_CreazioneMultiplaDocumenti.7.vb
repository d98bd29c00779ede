Partial Public Class F_CreazioneMultiplaDocumenti
    Inherits System.Windows.Forms.Form

    Private Sub F_CreazioneMultiplaDocumenti_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Errors are ignored, and each later statement still runs when an earlier one fails.
        On Error Resume Next

        ' Runs on every key release, so the row total follows the uncommitted edit read through
        ' GetEditedFormattedValue. Column 3 is quantity, 4 is price, 6 and 7 are discounts, 8 is
        ' the VAT code and 9 is the row total.
        Select Case RigheCreazioneMultiplaDocumenti.CurrentCell.ColumnIndex
            Case 3 'Quantita
                RigheCreazioneMultiplaDocumenti.Rows(RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(3).Value = ConvertiInNumero(RigheCreazioneMultiplaDocumenti.Rows(RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(3).GetEditedFormattedValue(RigheCreazioneMultiplaDocumenti.CurrentRow.Index, DataGridViewDataErrorContexts.CurrentCellChange))
                RigheCreazioneMultiplaDocumenti.Rows(RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(9).Value = FormatNumber(TotaleRiga(RigheCreazioneMultiplaDocumenti.CurrentRow.Index), g_DecimaliValuta)
                ' A zero row total is shown as an empty cell.
                If RigheCreazioneMultiplaDocumenti.Rows(RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(9).Value = 0 Then
                    RigheCreazioneMultiplaDocumenti.Rows(RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(9).Value = ""
                End If
                ' Totals are recalculated only when the row already has a VAT code.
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
                ' The VAT code is kept as text, not converted to a number, and the totals are
                ' always recalculated after it changes.
                RigheCreazioneMultiplaDocumenti.Rows(RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(8).Value = RigheCreazioneMultiplaDocumenti.Rows(RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(8).GetEditedFormattedValue(RigheCreazioneMultiplaDocumenti.CurrentRow.Index, DataGridViewDataErrorContexts.CurrentCellChange)
                RigheCreazioneMultiplaDocumenti.Rows(RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(9).Value = FormatNumber(TotaleRiga(RigheCreazioneMultiplaDocumenti.CurrentRow.Index), g_DecimaliValuta)
                If RigheCreazioneMultiplaDocumenti.Rows(RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(9).Value = 0 Then
                    RigheCreazioneMultiplaDocumenti.Rows(RigheCreazioneMultiplaDocumenti.CurrentRow.Index).Cells(9).Value = ""
                End If
                CalcolaTotali()
        End Select
        On Error GoTo 0
    End Sub

    Private Sub ComboPrezziIvaInclusa_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboPrezziIvaInclusa.SelectedIndexChanged
        If NonFareSelectIndexChangedComboPrezziIvaInclusa Then
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor

        ' The combo's selection is never read: every change flips the mode, so the combo and
        ' IvaInclusa must stay in step.
        If IvaInclusa.Checked Then
            IvaInclusa.Checked = False
        Else
            IvaInclusa.Checked = True
        End If

        ' The item grid is refreshed only while its group is visible.
        If GroupBoxArticoli.Visible Then
            AggiornaGrigliaArticoli()
            CercaInGriglia()
        End If

        ' Rows are refilled for the new mode before the totals are recalculated.
        ValorizzaColonnePerCalcoli()
        CalcolaTotali()

        ' The saved setting is 1 when VAT is included and 0 when it is not, because that is what
        ' Boolean.GetHashCode returns.
        ScriviVarInteger("F_CreazioneMultiplaDocumenti_IvaInclusa", IvaInclusa.Checked.GetHashCode())
        If IvaInclusa.Checked Then
            MsgBox("Attenzione, abilitata modalità di inserimento prezzi: IVA INCLUSA", MsgBoxStyle.Exclamation)
        Else
            MsgBox("Attenzione, abilitata modalità di inserimento prezzi: IVA ESCLUSA", MsgBoxStyle.Exclamation)
        End If
        Cursor = Cursors.Default
    End Sub

    Public Sub ValorizzaColonnePerCalcoli()
        Dim CodRif As String
        Dim Qta As Double
        Dim Prezzo As Double

        ' Stops one short of the last grid row. With zero or one row, no row is touched.
        For y As Integer = 0 To (RigheCreazioneMultiplaDocumenti.RowCount - 2)
            Qta = ConvertiInNumero(RigheCreazioneMultiplaDocumenti.Rows(y).Cells(3).Value)
            CodRif = RigheCreazioneMultiplaDocumenti.Rows(y).Cells(8).FormattedValue
            Prezzo = ConvertiInNumero(RigheCreazioneMultiplaDocumenti.Rows(y).Cells(4).Value)

            ' In net mode the price is the net amount. The gross is built from the net after the
            ' net is rounded to currency decimals.
            If Not IvaInclusa.Checked Then
                RigheCreazioneMultiplaDocumenti.Rows(y).Cells(NumColImponibile).Value = _
                    CalcolaSconto(Prezzo * Qta, _
                    ConvertiInNumero(RigheCreazioneMultiplaDocumenti.Rows(y).Cells(6).Value), _
                    ConvertiInNumero(RigheCreazioneMultiplaDocumenti.Rows(y).Cells(7).Value))
                RigheCreazioneMultiplaDocumenti.Rows(y).Cells(NumColIvato).Value = _
                    AggiungiIva(CDbl(FormatNumber(ConvertiInNumero(RigheCreazioneMultiplaDocumenti.Rows(y).Cells(NumColImponibile).Value), g_DecimaliValuta)), TrovaValoreCodiceIva(CodRif))
            Else
                RigheCreazioneMultiplaDocumenti.Rows(y).Cells(NumColIvato).Value = _
                FormatNumber(CalcolaSconto(Prezzo * Qta, _
                ConvertiInNumero(RigheCreazioneMultiplaDocumenti.Rows(y).Cells(6).Value), _
                ConvertiInNumero(RigheCreazioneMultiplaDocumenti.Rows(y).Cells(7).Value)), g_DecimaliValuta)
                RigheCreazioneMultiplaDocumenti.Rows(y).Cells(NumColImponibile).Value = _
                    SottraiIva(CDbl(FormatNumber(ConvertiInNumero(RigheCreazioneMultiplaDocumenti.Rows(y).Cells(NumColIvato).Value), g_DecimaliValuta)), TrovaValoreCodiceIva(CodRif))
            End If
            ' VAT is the gross minus the net, so the net plus the VAT always equals the gross. For
            ' example, 24.40 - 20.00 = 4.40.
            RigheCreazioneMultiplaDocumenti.Rows(y).Cells(16).Value = ConvertiInNumero(RigheCreazioneMultiplaDocumenti.Rows(y).Cells(NumColIvato).Value) - ConvertiInNumero(RigheCreazioneMultiplaDocumenti.Rows(y).Cells(NumColImponibile).Value)
        Next
    End Sub

    Private Sub IvaInclusa_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles IvaInclusa.CheckedChanged
        ' Setting Text can select a matching combo item and raise SelectedIndexChanged. The flag
        ' turns that handler into a no-op until the text is set.
        NonFareSelectIndexChangedComboPrezziIvaInclusa = True
        If IvaInclusa.Checked Then
            ComboPrezziIvaInclusa.Text = "Iva Inclusa €"
        Else
            ComboPrezziIvaInclusa.Text = "Imponibile €"
        End If
        NonFareSelectIndexChangedComboPrezziIvaInclusa = False
    End Sub

    ''' <summary>
    ''' The notice is hidden once and the timer is stopped, so it does not fire again until it is
    ''' restarted.
    ''' </summary>
    Private Sub TimerArticoloNonDisponibile_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles TimerArticoloNonDisponibile.Tick
        InfoArticoloNonDisponibile.Visible = False
        TimerArticoloNonDisponibile.Stop()
        TimerArticoloNonDisponibile.Enabled = False
    End Sub
End Class
