''' <summary>
''' Margin of the document open in F_Documenti: for every article line the net sale amount
''' (the line's taxable amount) against the purchase cost (the article's purchase price after
''' its discounts, times the quantity), with the totals and the margin as a percentage of the
''' sale.
''' </summary>
Public Class F_GuadagnoDocumento

    ''' <summary>
    ''' Builds the seven result columns, then walks every line of F_Documenti.Righe, adding one grid
    ''' row per counted article and summing its sale and cost; the total labels and the overall
    ''' percentage are filled from those sums once the loop ends.
    ''' </summary>
    Private Sub F_GuadagnoDocumento_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Dim Quantita As Double
        Dim Vendita As Double
        Dim Acquisto As Double
        ' Running sums of the counted lines only, so text lines and lines without a code add
        ' nothing to the totals.
        Dim TotaleVenditaTMP As Double = 0
        Dim TotaleAcquistoTMP As Double = 0

        If g_IconaFormImposta = True Then
            Me.Icon = g_IconaForm
        End If

        Griglia.Columns.Add("Codice", "Codice")
        Griglia.Columns.Add("Descrizione", "Descrizione")
        Griglia.Columns.Add("Qta", "Q.tà")
        Griglia.Columns.Add("Vendita", "Vendita €")
        Griglia.Columns.Add("Acquisto", "Acquisto €")
        Griglia.Columns.Add("Guadagno", "Guadagno €")
        Griglia.Columns.Add("Percentuale", "%")
        Griglia.Columns(0).Width = 110
        Griglia.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        For Colonna As Integer = 2 To 6
            Griglia.Columns(Colonna).Width = 90
            Griglia.Columns(Colonna).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Griglia.Columns(Colonna).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        For Riga As Integer = 0 To F_Documenti.Righe.RowCount - 1
            With F_Documenti.Righe.Rows(Riga)
                ' Only article lines (not free text) with a code count.
                If Trim(ConvertiInStringa(.Cells(F_Documenti.NumColCodice).FormattedValue)) <> "" And Val(ConvertiInStringa(.Cells(F_Documenti.NumColArticolo).Value)) = 1 Then
                    Quantita = ConvertiInNumeroPerDB(.Cells(F_Documenti.NumColQta).FormattedValue)
                    Vendita = ConvertiInNumeroPerDB(ConvertiInStringa(.Cells(F_Documenti.NumColImponibile).Value))
                    ' Cost is the quantity times the discounted purchase price found by code, e.g.
                    ' quantity 3 at a discounted purchase price of 8,00 gives 24,00, set against
                    ' the line's taxable amount.
                    Acquisto = Quantita * TrovaPrezzoArticoloDaCodice(.Cells(F_Documenti.NumColCodice).FormattedValue, "Acquisto", False, "PrezzoScontato")
                    Griglia.Rows.Add(.Cells(F_Documenti.NumColCodice).FormattedValue, .Cells(F_Documenti.NumColDescrizione).FormattedValue,
                                     FormatNumber(Quantita, g_DecimaliQta), FormatNumber(Vendita, g_DecimaliValuta), FormatNumber(Acquisto, g_DecimaliValuta),
                                     FormatNumber(Vendita - Acquisto, g_DecimaliValuta), PercentualeSuVendita(Vendita, Acquisto))
                    ' Cells(5) is the Guadagno column, so only that cell turns dark red when a
                    ' line sells below its cost.
                    If Vendita - Acquisto < 0 Then Griglia.Rows(Griglia.RowCount - 1).Cells(5).Style.ForeColor = Color.FromArgb(192, 0, 0)
                    TotaleVenditaTMP += Vendita
                    TotaleAcquistoTMP += Acquisto
                End If
            End With
        Next

        TotaleVendita.Text = FormatNumber(TotaleVenditaTMP, g_DecimaliValuta) & " €"
        TotaleAcquisto.Text = FormatNumber(TotaleAcquistoTMP, g_DecimaliValuta) & " €"
        TotaleGuadagno.Text = FormatNumber(TotaleVenditaTMP - TotaleAcquistoTMP, g_DecimaliValuta) & " €"
        If TotaleVenditaTMP - TotaleAcquistoTMP < 0 Then TotaleGuadagno.ForeColor = Color.FromArgb(192, 0, 0)
        ' The overall percentage comes from the totals, not from averaging the rows: lines of
        ' 100/80 and 50/60 give 150 against 140, so 6,67 %, not the mean of 20 % and -20 %.
        PercentualeGuadagno.Text = PercentualeSuVendita(TotaleVenditaTMP, TotaleAcquistoTMP)

        ' No row starts out highlighted when the form opens.
        Griglia.ClearSelection()
    End Sub

    ''' <summary>
    ''' Margin over the sale, e.g. sale 100 and cost 80 give "20,00 %"; with no sale, "".
    ''' </summary>
    Private Function PercentualeSuVendita(ByVal Vendita As Double, ByVal Acquisto As Double) As String
        ' Without this guard, a line with a zero taxable amount would divide by zero; its % cell
        ' is left blank instead, and so is the total when nothing was sold.
        If Vendita = 0 Then Return ""
        Return FormatNumber((Vendita - Acquisto) / Vendita * 100, 2) & " %"
    End Function

    Private Sub Chiudi_Click(sender As Object, e As System.EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub

End Class
