' Builds a printed document in which every value is written into two parallel sets of controls,
' the "1"/"3" ones and the "2"/"4" ones, so both copies on the page carry the same data. Nothing
' is stored in the report itself: at print time each section handler reads the live state of the
' F_Documenti form (VAT grid, due-date grid, payment fields, checkboxes) and the global
' decimal-place settings. Detail rows format and blank quantities and prices, the report footer
' fills the VAT summary and due dates, and the group footer writes the paid and unpaid split of
' the total.
Imports DataDynamics.ActiveReports

Partial Public Class StampaDocumentoA5Doppio
    Inherits DataDynamics.ActiveReports.ActiveReport

    ''' <summary>
    ''' Runs once per detail row and repeats the same steps for both copies, so any change to one
    ''' block has to be made to the other.
    ''' </summary>
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
        Qta1.Text = FormatNumber(ConvertiInNumero(Qta1.Text), g_DecimaliQta)
        ' The printed unit price is the value returned by CalcolaSconto from the raw price and the
        ' two discount fields, not the raw price, and it is formatted with the price decimals
        ' rather than the currency decimals.
        PrezzoUnitario1.Text = FormatNumber(CalcolaSconto(ConvertiInNumero(PrezzoUnitario1.Text), ConvertiInNumero(Sconto1_1.Text), ConvertiInNumero(Sconto2_1.Text)), g_DecimaliPrezzo)
        PrezzoTotale1.Text = FormatNumber(ConvertiInNumero(PrezzoTotale1.Text), g_DecimaliValuta)

        ' The zero tests parse the already formatted text again, so a value that formats to zero,
        ' such as 0 shown as "0,00", prints as an empty cell instead of a number.
        If ConvertiInNumero(Qta1.Text) = 0 Then Qta1.Text = ""
        If ConvertiInNumero(PrezzoUnitario1.Text) = 0 Then PrezzoUnitario1.Text = ""
        If ConvertiInNumero(PrezzoTotale1.Text) = 0 Then PrezzoTotale1.Text = ""

        ' Label visibility changes only while the form's withholding option is ticked; when it is
        ' not ticked, the label keeps whatever visibility it already had.
        If F_Documenti.AbilitaRitenuta.Checked = True Then
            If Ritenuta1.Checked = True Then
                LabelRitenuta1.Visible = True
            Else
                LabelRitenuta1.Visible = False
            End If
        End If

        ' Second copy of the row: same formatting, blanking and withholding-label steps as the
        ' first copy above.
        Qta2.Text = FormatNumber(ConvertiInNumero(Qta2.Text), g_DecimaliQta)
        PrezzoUnitario2.Text = FormatNumber(CalcolaSconto(ConvertiInNumero(PrezzoUnitario2.Text), ConvertiInNumero(Sconto1_2.Text), ConvertiInNumero(Sconto2_2.Text)), g_DecimaliPrezzo)
        PrezzoTotale2.Text = FormatNumber(ConvertiInNumero(PrezzoTotale2.Text), g_DecimaliValuta)

        If ConvertiInNumero(Qta2.Text) = 0 Then Qta2.Text = ""
        If ConvertiInNumero(PrezzoUnitario2.Text) = 0 Then PrezzoUnitario2.Text = ""
        If ConvertiInNumero(PrezzoTotale2.Text) = 0 Then PrezzoTotale2.Text = ""

        If F_Documenti.AbilitaRitenuta.Checked = True Then
            If Ritenuta2.Checked = True Then
                LabelRitenuta2.Visible = True
            Else
                LabelRitenuta2.Visible = False
            End If
        End If
    End Sub

    Private Sub PageFooter1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter1.Format

    End Sub

    ''' <summary>
    ''' AggiornaTotali runs before any grid value is read, so the VAT and due-date grids are read
    ''' only after it returns.
    ''' </summary>
    Private Sub ReportFooter1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportFooter1.Format
        AggiornaTotali()

        ' The layout has room for three VAT rows. With four or more rows this block is skipped
        ' entirely and no VAT field is filled at all, rather than showing only the first three.
        If F_Documenti.GrigliaIvaDocumento.RowCount <= 3 Then
            ' Row index i selects the control suffix _1, _2 or _3; cells 0 to 3 give code, rate,
            ' taxable amount and tax, and the "%" and "€" suffixes are appended to the grid's
            ' formatted text.
            For i As Integer = 0 To F_Documenti.GrigliaIvaDocumento.RowCount - 1
                If i = 0 Then
                    CodiceIva1_1.Text = F_Documenti.GrigliaIvaDocumento.Rows(i).Cells(0).FormattedValue
                    RigaAliquota1_1.Text = F_Documenti.GrigliaIvaDocumento.Rows(i).Cells(1).FormattedValue & " %"
                    RigaImponibile1_1.Text = F_Documenti.GrigliaIvaDocumento.Rows(i).Cells(2).FormattedValue & " €"
                    RigaImposta1_1.Text = F_Documenti.GrigliaIvaDocumento.Rows(i).Cells(3).FormattedValue & " €"

                    CodiceIva2_1.Text = F_Documenti.GrigliaIvaDocumento.Rows(i).Cells(0).FormattedValue
                    RigaAliquota2_1.Text = F_Documenti.GrigliaIvaDocumento.Rows(i).Cells(1).FormattedValue & " %"
                    RigaImponibile2_1.Text = F_Documenti.GrigliaIvaDocumento.Rows(i).Cells(2).FormattedValue & " €"
                    RigaImposta2_1.Text = F_Documenti.GrigliaIvaDocumento.Rows(i).Cells(3).FormattedValue & " €"
                End If
                If i = 1 Then
                    CodiceIva1_2.Text = F_Documenti.GrigliaIvaDocumento.Rows(i).Cells(0).FormattedValue
                    RigaAliquota1_2.Text = F_Documenti.GrigliaIvaDocumento.Rows(i).Cells(1).FormattedValue & " %"
                    RigaImponibile1_2.Text = F_Documenti.GrigliaIvaDocumento.Rows(i).Cells(2).FormattedValue & " €"
                    RigaImposta1_2.Text = F_Documenti.GrigliaIvaDocumento.Rows(i).Cells(3).FormattedValue & " €"

                    CodiceIva2_2.Text = F_Documenti.GrigliaIvaDocumento.Rows(i).Cells(0).FormattedValue
                    RigaAliquota2_2.Text = F_Documenti.GrigliaIvaDocumento.Rows(i).Cells(1).FormattedValue & " %"
                    RigaImponibile2_2.Text = F_Documenti.GrigliaIvaDocumento.Rows(i).Cells(2).FormattedValue & " €"
                    RigaImposta2_2.Text = F_Documenti.GrigliaIvaDocumento.Rows(i).Cells(3).FormattedValue & " €"
                End If
                If i = 2 Then
                    CodiceIva1_3.Text = F_Documenti.GrigliaIvaDocumento.Rows(i).Cells(0).FormattedValue
                    RigaAliquota1_3.Text = F_Documenti.GrigliaIvaDocumento.Rows(i).Cells(1).FormattedValue & " %"
                    RigaImponibile1_3.Text = F_Documenti.GrigliaIvaDocumento.Rows(i).Cells(2).FormattedValue & " €"
                    RigaImposta1_3.Text = F_Documenti.GrigliaIvaDocumento.Rows(i).Cells(3).FormattedValue & " €"

                    CodiceIva2_3.Text = F_Documenti.GrigliaIvaDocumento.Rows(i).Cells(0).FormattedValue
                    RigaAliquota2_3.Text = F_Documenti.GrigliaIvaDocumento.Rows(i).Cells(1).FormattedValue & " %"
                    RigaImponibile2_3.Text = F_Documenti.GrigliaIvaDocumento.Rows(i).Cells(2).FormattedValue & " €"
                    RigaImposta2_3.Text = F_Documenti.GrigliaIvaDocumento.Rows(i).Cells(3).FormattedValue & " €"
                End If
            Next
        End If

        ' The payment text is copied before any of the early exits below, so it prints whether or
        ' not due dates are shown.
        Pagamento1.Text = F_Documenti.Pagamento.Text
        Pagamento2.Text = F_Documenti.Pagamento.Text

        ' There are three cases where the section only retitles both labels and skips the due
        ' dates: the document type returns "" from DocumentoCreaDebitoCredito, hiding is ticked,
        ' or there is a single due date on the document date.
        If DocumentoCreaDebitoCredito(F_Documenti.CodiceDocumento.Text) <> "" Then
            If F_Documenti.NascondiScadenzeInStampa.Checked = True Then
                Label11.Text = "PAGAMENTO"
                Label12.Text = "PAGAMENTO"
                Exit Sub
            End If
            If F_Documenti.GrigliaScadenze.RowCount = 1 Then
                ' DateValue drops any time part, so a due date of 10/03 14:00 still matches a
                ' document dated 10/03; text that cannot be parsed as a date throws here.
                If DateValue(F_Documenti.DataDocumento.Text) = DateValue(F_Documenti.GrigliaScadenze.Rows(0).Cells(0).Value) Then
                    Label11.Text = "PAGAMENTO"
                    Label12.Text = "PAGAMENTO"
                    Exit Sub
                End If
            End If
        Else
            Label11.Text = "PAGAMENTO"
            Label12.Text = "PAGAMENTO"
            Exit Sub
        End If

        ' Up to five due dates fit; a sixth row makes the whole block skip, leaving every due-date
        ' field unfilled.
        If F_Documenti.GrigliaScadenze.RowCount <= 5 Then
            For i As Integer = 0 To F_Documenti.GrigliaScadenze.RowCount - 1
                If i = 0 Then
                    DataScadenza1_1.Text = F_Documenti.GrigliaScadenze.Rows(i).Cells(0).FormattedValue
                    ImportoScadenza1_1.Text = F_Documenti.GrigliaScadenze.Rows(i).Cells(1).FormattedValue & " €"
                    DataScadenza2_1.Text = F_Documenti.GrigliaScadenze.Rows(i).Cells(0).FormattedValue
                    ImportoScadenza2_1.Text = F_Documenti.GrigliaScadenze.Rows(i).Cells(1).FormattedValue & " €"
                End If
                If i = 1 Then
                    DataScadenza1_2.Text = F_Documenti.GrigliaScadenze.Rows(i).Cells(0).FormattedValue
                    ImportoScadenza1_2.Text = F_Documenti.GrigliaScadenze.Rows(i).Cells(1).FormattedValue & " €"
                    DataScadenza2_2.Text = F_Documenti.GrigliaScadenze.Rows(i).Cells(0).FormattedValue
                    ImportoScadenza2_2.Text = F_Documenti.GrigliaScadenze.Rows(i).Cells(1).FormattedValue & " €"
                End If
                If i = 2 Then
                    DataScadenza1_3.Text = F_Documenti.GrigliaScadenze.Rows(i).Cells(0).FormattedValue
                    ImportoScadenza1_3.Text = F_Documenti.GrigliaScadenze.Rows(i).Cells(1).FormattedValue & " €"
                    DataScadenza2_3.Text = F_Documenti.GrigliaScadenze.Rows(i).Cells(0).FormattedValue
                    ImportoScadenza2_3.Text = F_Documenti.GrigliaScadenze.Rows(i).Cells(1).FormattedValue & " €"
                End If
                If i = 3 Then
                    DataScadenza1_4.Text = F_Documenti.GrigliaScadenze.Rows(i).Cells(0).FormattedValue
                    ImportoScadenza1_4.Text = F_Documenti.GrigliaScadenze.Rows(i).Cells(1).FormattedValue & " €"
                    DataScadenza2_4.Text = F_Documenti.GrigliaScadenze.Rows(i).Cells(0).FormattedValue
                    ImportoScadenza2_4.Text = F_Documenti.GrigliaScadenze.Rows(i).Cells(1).FormattedValue & " €"
                End If
                If i = 4 Then
                    DataScadenza1_5.Text = F_Documenti.GrigliaScadenze.Rows(i).Cells(0).FormattedValue
                    ImportoScadenza1_5.Text = F_Documenti.GrigliaScadenze.Rows(i).Cells(1).FormattedValue & " €"
                    DataScadenza2_5.Text = F_Documenti.GrigliaScadenze.Rows(i).Cells(0).FormattedValue
                    ImportoScadenza2_5.Text = F_Documenti.GrigliaScadenze.Rows(i).Cells(1).FormattedValue & " €"
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Fills the totals box of both copies: wording first, then which total to use, then the paid
    ''' and unpaid lines chosen from the form's payment status text.
    ''' </summary>
    Private Sub GroupFooter1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles GroupFooter1.Format
        Pagamento3.Text = F_Documenti.Pagamento.Text
        Pagamento4.Text = F_Documenti.Pagamento.Text

        ' The global switch only changes letter case; the two-line label text must stay in the
        ' same order as the two amounts written into TextTotali below.
        If g_SezioneTotaliInMinuscolo = True Then
            TextLabelTotali3.Text = "Corrispettivo pagato:" & vbNewLine & "Corrispettivo non pagato:"
            TextLabelTotali4.Text = "Corrispettivo pagato:" & vbNewLine & "Corrispettivo non pagato:"
            LabelTotale3.Text = "Totale:"
            LabelTotale4.Text = "Totale:"
        Else
            TextLabelTotali3.Text = "CORRISPETTIVO PAGATO:" & vbNewLine & "CORRISPETTIVO NON PAGATO:"
            TextLabelTotali4.Text = "CORRISPETTIVO PAGATO:" & vbNewLine & "CORRISPETTIVO NON PAGATO:"
            LabelTotale3.Text = "TOTALE:"
            LabelTotale4.Text = "TOTALE:"
        End If

        ' VB's Or evaluates both sides. The net amount is used when it is non-zero or its discount
        ' box is ticked; for example, "0,00" with the box unticked falls back to TotaleDocumento.
        If ConvertiInNumero(F_Documenti.NettoDaPagare.Text) <> 0 Or F_Documenti.AbilitaScontoNettoDaPagare.Checked = True Then
            Totale3.Text = F_Documenti.NettoDaPagare.Text
            Totale4.Text = F_Documenti.NettoDaPagare.Text
        Else
            Totale3.Text = F_Documenti.TotaleDocumento.Text
            Totale4.Text = F_Documenti.TotaleDocumento.Text
        End If

        ' The status is matched on exact label text, so any other wording or casing leaves
        ' TextTotali3 and TextTotali4 unchanged.
        Select Case F_Documenti.LabelStatoPagamento.Text
            Case "Documento Pagato"
                ' The zero amount is a fixed "0,00 €" string, so it does not follow
                ' g_DecimaliValuta as the other amounts do.
                TextTotali3.Text = Totale3.Text & vbNewLine & "0,00 €"
                TextTotali4.Text = Totale4.Text & vbNewLine & "0,00 €"
            Case "Documento non Pagato"
                TextTotali3.Text = "0,00 €" & vbNewLine & Totale3.Text
                TextTotali4.Text = "0,00 €" & vbNewLine & Totale4.Text
            Case "Documento Pagato Parzialmente"
                ' Paid is the sum from TrovaCorrispettivoPagato, and unpaid is the total minus
                ' that sum. For example, with a total of 100,00 and green rows adding up to 30,00,
                ' the lines read "30,00 €" and "70,00 €". The function is called twice per line.
                TextTotali3.Text = FormatNumber(TrovaCorrispettivoPagato(), g_DecimaliValuta) & " €" & vbNewLine & FormatNumber((ConvertiInNumero(Totale3.Text) - TrovaCorrispettivoPagato()), g_DecimaliValuta) & " €"
                TextTotali4.Text = FormatNumber(TrovaCorrispettivoPagato(), g_DecimaliValuta) & " €" & vbNewLine & FormatNumber((ConvertiInNumero(Totale4.Text) - TrovaCorrispettivoPagato()), g_DecimaliValuta) & " €"
        End Select
    End Sub

    ''' <summary>
    ''' Adds up the amount column of every due-date row marked as paid, reading the paid state from
    ''' the cell's text colour rather than from any stored value. With no rows it returns 0.
    ''' </summary>
    Public Function TrovaCorrispettivoPagato() As Double
        Dim TotalePagato As Double = 0
        For i As Integer = 0 To F_Documenti.GrigliaScadenze.RowCount - 1
            ' GrigliaScadenze(1, i) is the amount cell, column 1 of row i. System.Drawing.Color
            ' equality also compares whether the colour is named, so only a style set from
            ' Color.Green itself matches, not the same shade built with FromArgb.
            If F_Documenti.GrigliaScadenze(1, i).Style.ForeColor = Color.Green Then
                ' The amount is taken from the formatted cell text and converted with
                ' ConvertiInNumeroPerDB, not ConvertiInNumero, so it goes through a different
                ' conversion than the printed totals.
                TotalePagato += ConvertiInNumeroPerDB(F_Documenti.GrigliaScadenze.Rows(i).Cells(1).FormattedValue)
            End If
        Next
        Return TotalePagato
    End Function
End Class
