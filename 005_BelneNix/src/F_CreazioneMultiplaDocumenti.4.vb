' Handles mouse, focus, editing and width events of the RigheCreazioneMultiplaDocumenti grid, and
' adds helpers that blank a row or expand a kit into its component rows. The grid keeps an empty
' last row, so moves and loops stop before it and clicks on it are ignored. A click in the
' NumColSu or NumColGiu column swaps two neighbouring rows: a blank row is inserted, one row's
' values are copied into it, and that row is removed. Entering a cell, clicking the discount
' header and inserting a kit all write values into cells 2–9 and rebuild the row total in column 9
' through TotaleRiga; the first two then call CalcolaTotali. Two timers each act once and then
' stop themselves.
Partial Public Class F_CreazioneMultiplaDocumenti
    Inherits System.Windows.Forms.Form

    Private Sub RigheCreazioneMultiplaDocumenti_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles RigheCreazioneMultiplaDocumenti.MouseUp
        'salvataggio della dimensione della colonna
        ScriviVarDouble("F_CreazioneMultiplaDocumenti_DimColonna" & 0, RigheCreazioneMultiplaDocumenti.Columns(0).Width)

        ' Under Resume Next, an error in the check below does not raise. Execution just continues,
        ' and normal error handling comes back right after it.
        On Error Resume Next

        ' Nothing is moved from the empty last row, or when that empty row is the only one.
        If RigheCreazioneMultiplaDocumenti.CurrentRow.Index = RigheCreazioneMultiplaDocumenti.RowCount - 1 Or RigheCreazioneMultiplaDocumenti.RowCount = 1 Then Exit Sub

        On Error GoTo 0

        Dim Qta As Integer
        Dim c0, c1, c2, c4, c5, c6, c7, c8, c9, c10, CellScarica As String
        Dim NumeroLotto As Integer
        Dim Magazzino As String

        ' Moving up, with the clicked row at index i: inserting a blank row at i-1 pushes the
        ' clicked row to i+1. Its values are copied into the blank row and the original is
        ' removed. Example: rows A,B,C and a click on C (i=2) go A,_,B,C, then A,_,B, and end as
        ' A,C,B.
        If RigheCreazioneMultiplaDocumenti.CurrentCellAddress.X = NumColSu Then

            If RigheCreazioneMultiplaDocumenti.CurrentRow.Index > 0 Then
                Dim i As Integer
                i = RigheCreazioneMultiplaDocumenti.CurrentRow.Index

                RigheCreazioneMultiplaDocumenti.Rows.Insert(i - 1, 1)
                c0 = RigheCreazioneMultiplaDocumenti.Rows(i + 1).Cells(0).FormattedValue
                c1 = RigheCreazioneMultiplaDocumenti.Rows(i + 1).Cells(1).FormattedValue
                c2 = RigheCreazioneMultiplaDocumenti.Rows(i + 1).Cells(2).FormattedValue
                c4 = RigheCreazioneMultiplaDocumenti.Rows(i + 1).Cells(3).FormattedValue
                c5 = RigheCreazioneMultiplaDocumenti.Rows(i + 1).Cells(4).FormattedValue
                c6 = RigheCreazioneMultiplaDocumenti.Rows(i + 1).Cells(5).FormattedValue
                c7 = RigheCreazioneMultiplaDocumenti.Rows(i + 1).Cells(6).FormattedValue
                c8 = RigheCreazioneMultiplaDocumenti.Rows(i + 1).Cells(7).FormattedValue
                c9 = RigheCreazioneMultiplaDocumenti.Rows(i + 1).Cells(8).FormattedValue
                c10 = RigheCreazioneMultiplaDocumenti.Rows(i + 1).Cells(9).FormattedValue
                ' Columns NumColGiu and NumColArticolo are read through Val into Integer
                ' variables, not as formatted text. Only columns 0–9 and the four named columns
                ' are carried over, so any other cell of the moved row starts empty in its new
                ' place.
                Qta = Val(RigheCreazioneMultiplaDocumenti.Rows(i + 1).Cells(NumColGiu).Value)
                NumeroLotto = Val(RigheCreazioneMultiplaDocumenti.Rows(i + 1).Cells(NumColArticolo).Value)
                Magazzino = RigheCreazioneMultiplaDocumenti.Rows(i + 1).Cells(NumColScarica).FormattedValue
                CellScarica = RigheCreazioneMultiplaDocumenti.Rows(i + 1).Cells(NumColImponibile).FormattedValue
                RigheCreazioneMultiplaDocumenti.Rows.RemoveAt(i + 1)
                RigheCreazioneMultiplaDocumenti.Rows(i - 1).Cells(0).Value = c0
                RigheCreazioneMultiplaDocumenti.Rows(i - 1).Cells(1).Value = c1
                RigheCreazioneMultiplaDocumenti.Rows(i - 1).Cells(2).Value = c2
                RigheCreazioneMultiplaDocumenti.Rows(i - 1).Cells(3).Value = c4
                RigheCreazioneMultiplaDocumenti.Rows(i - 1).Cells(4).Value = c5
                RigheCreazioneMultiplaDocumenti.Rows(i - 1).Cells(5).Value = c6
                RigheCreazioneMultiplaDocumenti.Rows(i - 1).Cells(6).Value = c7
                RigheCreazioneMultiplaDocumenti.Rows(i - 1).Cells(7).Value = c8
                RigheCreazioneMultiplaDocumenti.Rows(i - 1).Cells(8).Value = c9
                RigheCreazioneMultiplaDocumenti.Rows(i - 1).Cells(9).Value = c10
                RigheCreazioneMultiplaDocumenti.Rows(i - 1).Cells(NumColGiu).Value = Qta
                RigheCreazioneMultiplaDocumenti.Rows(i - 1).Cells(NumColArticolo).Value = NumeroLotto
                RigheCreazioneMultiplaDocumenti.Rows(i - 1).Cells(NumColScarica).Value = Magazzino
                RigheCreazioneMultiplaDocumenti.Rows(i - 1).Cells(NumColImponibile).Value = CellScarica
            End If

            ' Set whenever the up column is clicked, even on row 0 where no row moves.
            Modificato = True

        End If

        ' Moving down swaps the clicked row with the one below it. The last data row is RowCount -
        ' 2, so the check leaves it and the empty row alone.
        If RigheCreazioneMultiplaDocumenti.CurrentCellAddress.X = NumColGiu Then

            Dim i As Integer
            i = RigheCreazioneMultiplaDocumenti.CurrentRow.Index

            If i < RigheCreazioneMultiplaDocumenti.RowCount - 2 Then
                ' The blank row inserted at i pushes the clicked row to i+1 and the row below it
                ' to i+2. That lower row is copied up into i and removed. Example: A,B,C plus the
                ' empty row with a click on A (i=0) go _,A,B,C, then _,A,C, and end as B,A,C.
                RigheCreazioneMultiplaDocumenti.Rows.Insert(i, 1)
                c0 = RigheCreazioneMultiplaDocumenti.Rows(i + 2).Cells(0).FormattedValue
                c1 = RigheCreazioneMultiplaDocumenti.Rows(i + 2).Cells(1).FormattedValue
                c2 = RigheCreazioneMultiplaDocumenti.Rows(i + 2).Cells(2).FormattedValue
                c4 = RigheCreazioneMultiplaDocumenti.Rows(i + 2).Cells(3).FormattedValue
                c5 = RigheCreazioneMultiplaDocumenti.Rows(i + 2).Cells(4).FormattedValue
                c6 = RigheCreazioneMultiplaDocumenti.Rows(i + 2).Cells(5).FormattedValue
                c7 = RigheCreazioneMultiplaDocumenti.Rows(i + 2).Cells(6).FormattedValue
                c8 = RigheCreazioneMultiplaDocumenti.Rows(i + 2).Cells(7).FormattedValue
                c9 = RigheCreazioneMultiplaDocumenti.Rows(i + 2).Cells(8).FormattedValue
                c10 = RigheCreazioneMultiplaDocumenti.Rows(i + 2).Cells(9).FormattedValue
                Qta = Val(RigheCreazioneMultiplaDocumenti.Rows(i + 2).Cells(NumColGiu).Value)
                NumeroLotto = Val(RigheCreazioneMultiplaDocumenti.Rows(i + 2).Cells(NumColArticolo).Value)
                Magazzino = RigheCreazioneMultiplaDocumenti.Rows(i + 2).Cells(NumColScarica).FormattedValue
                CellScarica = RigheCreazioneMultiplaDocumenti.Rows(i + 2).Cells(NumColImponibile).FormattedValue
                RigheCreazioneMultiplaDocumenti.Rows.RemoveAt(i + 2)
                RigheCreazioneMultiplaDocumenti.Rows(i).Cells(0).Value = c0
                RigheCreazioneMultiplaDocumenti.Rows(i).Cells(1).Value = c1
                RigheCreazioneMultiplaDocumenti.Rows(i).Cells(2).Value = c2
                RigheCreazioneMultiplaDocumenti.Rows(i).Cells(3).Value = c4
                RigheCreazioneMultiplaDocumenti.Rows(i).Cells(4).Value = c5
                RigheCreazioneMultiplaDocumenti.Rows(i).Cells(5).Value = c6
                RigheCreazioneMultiplaDocumenti.Rows(i).Cells(6).Value = c7
                RigheCreazioneMultiplaDocumenti.Rows(i).Cells(7).Value = c8
                RigheCreazioneMultiplaDocumenti.Rows(i).Cells(8).Value = c9
                RigheCreazioneMultiplaDocumenti.Rows(i).Cells(9).Value = c10
                RigheCreazioneMultiplaDocumenti.Rows(i).Cells(NumColGiu).Value = Qta
                RigheCreazioneMultiplaDocumenti.Rows(i).Cells(NumColArticolo).Value = NumeroLotto
                RigheCreazioneMultiplaDocumenti.Rows(i).Cells(NumColScarica).Value = Magazzino
                RigheCreazioneMultiplaDocumenti.Rows(i).Cells(NumColImponibile).Value = CellScarica
            End If

            Modificato = True

        End If

        RigheCreazioneMultiplaDocumenti.ClearSelection()
    End Sub

    Private Sub RigheCreazioneMultiplaDocumenti_LostFocus(sender As Object, e As System.EventArgs) Handles RigheCreazioneMultiplaDocumenti.LostFocus
        ' Clears the selection so no highlighted cell is left showing once the grid loses focus.
        RigheCreazioneMultiplaDocumenti.ClearSelection()
    End Sub

    Private Sub RigheCreazioneMultiplaDocumenti_CellMouseLeave(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles RigheCreazioneMultiplaDocumenti.CellMouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub RigheCreazioneMultiplaDocumenti_CellMouseMove(sender As Object, _
                                           e As DataGridViewCellMouseEventArgs) Handles RigheCreazioneMultiplaDocumenti.CellMouseMove

        ' Hand cursor over clickable cells, I-beam over editable ones. The first branch is tested
        ' first, so the headers of columns 5–7 (RowIndex -1) show the hand, while their body cells
        ' fall through to the I-beam.
        If e.ColumnIndex = NumColSu Or _
            e.ColumnIndex = NumColGiu Or _
            e.ColumnIndex = 2 Or _
            e.ColumnIndex = 8 Or _
            e.ColumnIndex = NumColCodiceMagazzino Or _
            (e.RowIndex = -1 And e.ColumnIndex = 5) Or _
            (e.RowIndex = -1 And e.ColumnIndex = 6) Or _
            (e.RowIndex = -1 And e.ColumnIndex = 7) Then
            Me.Cursor = Cursors.Hand
        ElseIf e.ColumnIndex = 0 Or _
            e.ColumnIndex = 1 Or _
            e.ColumnIndex = 3 Or _
            e.ColumnIndex = 4 Or _
            e.ColumnIndex = 5 Or _
            e.ColumnIndex = 6 Or _
            e.ColumnIndex = 7 Or _
            e.ColumnIndex = NumColSeriale Then
            Me.Cursor = Cursors.IBeam
        Else
            Me.Cursor = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' As the lines of F_Documenti: the form sees the F keys, the entered cell's value is kept for
    ''' CellEndEdit, and the VAT code and unit of measure take their defaults (the customers are
    ''' many, so there is no customer's own code). Leaving the code and description columns closes
    ''' the article list.
    ''' </summary>
    Private Sub RigheCreazioneMultiplaDocumenti_CellEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles RigheCreazioneMultiplaDocumenti.CellEnter
        KeyPreview = True
        ' Until PulisciGrigliaRighe has built the columns there is nothing to fill.
        If RigheCreazioneMultiplaDocumenti.ColumnCount <= 1 Or RigheCreazioneMultiplaDocumenti.CurrentCell Is Nothing Then Exit Sub
        ' RigaAttuale is form state: the current row index, read again below for the row's total.
        RigaAttuale = RigheCreazioneMultiplaDocumenti.CurrentCell.RowIndex
        ' A pending F4 of the code column makes this cell count as modified, once.
        CellaModificata = CliccatoF4TMP
        CliccatoF4TMP = False
        With RigheCreazioneMultiplaDocumenti.Rows(RigaAttuale)
            ' The formatted value on entry is stored in ValoreCellaRighe.
            ValoreCellaRighe = .Cells(e.ColumnIndex).FormattedValue
            ' The default VAT code is written only when column 8 is empty and both quantity (3)
            ' and price (4) are non-zero. A row with a quantity but no price gets no code. When
            ' the code is written, the row total and the form totals are recomputed at once.
            If e.ColumnIndex = 8 And g_CodiceIvaPredefinita <> "" And .Cells(8).Value = "" And ConvertiInNumero(.Cells(3).Value) <> 0 And ConvertiInNumero(.Cells(4).Value) <> 0 Then
                .Cells(8).Value = g_CodiceIvaPredefinita
                .Cells(9).Value = FormatNumber(TotaleRiga(RigaAttuale), g_DecimaliValuta)
                CalcolaTotali()
            End If
            ' CodiceIvaTMP keeps the VAT code the row had when column 8 was entered.
            If e.ColumnIndex = 8 Then CodiceIvaTMP = .Cells(8).Value
            ' The default unit only on a row with a code or a description.
            If e.ColumnIndex = 2 And g_UMPredefinita <> "" And .Cells(2).Value = "" And (.Cells(0).Value <> "" Or .Cells(1).Value <> "") Then .Cells(2).Value = g_UMPredefinita
        End With
        ' Entering any column other than code (0) or description (1) disables the article group
        ' box.
        If e.ColumnIndex <> 0 And e.ColumnIndex <> 1 Then AbilitaDisabilitaGroupBoxArticoli("Disabilita")
    End Sub

    ''' <summary>
    ''' As the lines of F_Documenti: a click on the "Sconti" header asks a discount (e.g. 50+10+5)
    ''' and applies it to every priced row; an empty discount clears them.
    ''' </summary>
    Private Sub RigheCreazioneMultiplaDocumenti_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles RigheCreazioneMultiplaDocumenti.ColumnHeaderMouseClick
        Dim Sconto As Double
        Dim ScontoTEXT As String
        ' Works only on the NumColScontoTEXT header, and only when at least one row besides the
        ' empty one exists.
        If e.ColumnIndex <> NumColScontoTEXT Or RigheCreazioneMultiplaDocumenti.RowCount <= 1 Then Exit Sub

        ScontoTEXT = InputBox("Inserire lo sconto da applicare (es. 50+10+5...):", "Sconto multiplo")
        ' Cancelling or leaving the box empty changes nothing. A text that evaluates to zero, such
        ' as "0", takes the clearing path below.
        If ScontoTEXT = "" Then Exit Sub
        ' Dots become commas so the text is read with the comma as decimal separator.
        ScontoTEXT = ScontoTEXT.Replace(".", ",")
        Sconto = CalcolaValorePercentualeDaTesto(ScontoTEXT)
        ' Only a positive value is cleaned. If cleaning leaves no text, the value is forced to 0,
        ' so the rows are cleared instead of getting a percentage with no text.
        If Sconto > 0 Then
            ScontoTEXT = PulisciStringaCampoScontoTEXT(ScontoTEXT)
            If ScontoTEXT = "" Then Sconto = 0
        End If

        ' The last row is the empty one, and rows with no price are left as they are.
        For i As Integer = 0 To RigheCreazioneMultiplaDocumenti.RowCount - 2
            If ConvertiInNumeroPerDB(RigheCreazioneMultiplaDocumenti.Rows(i).Cells(4).FormattedValue) <> 0 Then
                If Sconto = 0 Then
                    RigheCreazioneMultiplaDocumenti.Rows(i).Cells(5).Value = ""
                    RigheCreazioneMultiplaDocumenti.Rows(i).Cells(6).Value = ""
                Else
                    RigheCreazioneMultiplaDocumenti.Rows(i).Cells(5).Value = ScontoTEXT
                    RigheCreazioneMultiplaDocumenti.Rows(i).Cells(6).Value = Sconto
                End If
                ' Column 7 is emptied on every priced row in both cases, then the row total is
                ' rebuilt from the new discount.
                RigheCreazioneMultiplaDocumenti.Rows(i).Cells(7).Value = ""
                RigheCreazioneMultiplaDocumenti.Rows(i).Cells(9).Value = FormatNumber(TotaleRiga(i), g_DecimaliValuta)
            End If
        Next
        CalcolaTotali()
        RigheCreazioneMultiplaDocumenti.Focus()
        ' Puts the cursor back in the code column of the empty last row.
        RigheCreazioneMultiplaDocumenti.CurrentCell = RigheCreazioneMultiplaDocumenti(0, RigheCreazioneMultiplaDocumenti.RowCount - 1)
    End Sub

    ''' <summary>
    ''' As the lines of F_Documenti: the code column, the one the user can widen (MouseUp keeps its
    ''' width), stops at 200 unless the warehouse column is shown too.
    ''' </summary>
    Private Sub RigheCreazioneMultiplaDocumenti_ColumnWidthChanged(ByVal sender As Object, ByVal e As DataGridViewColumnEventArgs) Handles RigheCreazioneMultiplaDocumenti.ColumnWidthChanged
        ' Column 0 does not exist when the grid has no columns. Setting the width below raises
        ' this event again, but the width is then 200, so nothing changes a second time.
        If VisualizzaMagazziniInRighe.Checked Or RigheCreazioneMultiplaDocumenti.ColumnCount = 0 Then Exit Sub
        If RigheCreazioneMultiplaDocumenti.Columns(0).Width > 200 Then RigheCreazioneMultiplaDocumenti.Columns(0).Width = 200
    End Sub

    Private Sub TimerColonnaDescrizione_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerColonnaDescrizione.Tick
        ' Commits the edit in progress. The timer stops itself, so each Start gives exactly one
        ' tick.
        RigheCreazioneMultiplaDocumenti.EndEdit()
        TimerColonnaDescrizione.Stop()
    End Sub

    Private Sub TimerColonnaQta_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerColonnaQta.Tick
        ' Without RimaniInCodice the cursor moves to the quantity column (3) of the current row.
        ' With it, the row is blanked and the cursor goes back to the code column.
        If Not RimaniInCodice Then
            RigheCreazioneMultiplaDocumenti.Focus()
            RigheCreazioneMultiplaDocumenti.CurrentCell = RigheCreazioneMultiplaDocumenti(3, RigheCreazioneMultiplaDocumenti.CurrentRow.Index)
        Else
            RigheCreazioneMultiplaDocumenti.Focus()
            PulisciRiga(RigheCreazioneMultiplaDocumenti.CurrentRow.Index)
            RigheCreazioneMultiplaDocumenti.CurrentCell = RigheCreazioneMultiplaDocumenti(0, RigheCreazioneMultiplaDocumenti.CurrentRow.Index)
            ' The flag is reset here, so it affects one tick only.
            RimaniInCodice = False
        End If
        TimerColonnaQta.Stop()
    End Sub

    Public Sub PulisciRiga(NumeroRiga As Integer)
        For i = 0 To RigheCreazioneMultiplaDocumenti.ColumnCount - 1
            ' NumColArticolo and NumColScarica get False; every other cell gets an empty string.
            If i <> NumColArticolo And i <> NumColScarica Then
                RigheCreazioneMultiplaDocumenti.Rows(NumeroRiga).Cells(i).Value = ""
            Else
                RigheCreazioneMultiplaDocumenti.Rows(NumeroRiga).Cells(i).Value = False
            End If
        Next
    End Sub

    Public Sub InserisciArticoliCollegatiKIT(CodiceArticoloKIT As String, NumeroRigaArticoloKIT As Integer)
        Dim TipoArticoloRicerca As String
        ' The kit's price type decides below whether component prices come from the kit list or
        ' from a price list.
        TipoArticoloRicerca = TrovaDatiArticolo(CodiceArticoloKIT, "TipologiaPrezziDistinta")

        'Determino se devo mettere dal secondo KIT in poi senza codice e descrizione
        Dim DoveIniziareASelezionareKIT As Integer
        Dim ArticoloInDistintaKITNascondiCodiceEDescrizione As Boolean

        If Val(TrovaDatiDistintaBaseArticolo(CodiceArticoloKIT, "NascondiCodiceEDescrizioneKIT")) = 1 Then
            ArticoloInDistintaKITNascondiCodiceEDescrizione = True
        Else
            ArticoloInDistintaKITNascondiCodiceEDescrizione = False
        End If

        ' When codes and descriptions are hidden, the first component is written over the kit row
        ' itself (offset 0). Otherwise the components go below it (offset 1) and the kit row
        ' stays.
        If ArticoloInDistintaKITNascondiCodiceEDescrizione = True Then
            DoveIniziareASelezionareKIT = 0
        Else
            DoveIniziareASelezionareKIT = 1
        End If

        'Leggo gli articoli inclusi nella distinta
        Dim DR_TabellaDistintaBase() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaDistintaBase").Select("CodiceArticoloComposto = '" & ConvertiInStringa(CodiceArticoloKIT) & "'", "Ordinamento")

        If DR_TabellaDistintaBase.Count > 0 Then
            Dim drdr As DataRow
            For Each drdr In DR_TabellaDistintaBase
                Dim NumeroRiga As Integer

                NumeroRiga = NumeroRigaArticoloKIT + DoveIniziareASelezionareKIT

                ' Not hidden: a row is added before each component is written. Rows.Add places it
                ' before the grid's empty row, so writing at kit row + offset fills it. This
                ' assumes the kit row is the last data row.
                If ArticoloInDistintaKITNascondiCodiceEDescrizione = False Then RigheCreazioneMultiplaDocumenti.Rows.Add(1)
                'ma rimetto sempre in colonna 0 per non creare problemi altre funzioni
                RigheCreazioneMultiplaDocumenti.Rows(NumeroRiga).Cells(0).Value = drdr.Item("CodiceArticolo").ToString
                RigheCreazioneMultiplaDocumenti.Rows(NumeroRiga).Cells(1).Value = drdr.Item("DescrizioneArticolo").ToString
                RigheCreazioneMultiplaDocumenti.Rows(NumeroRiga).Cells(2).Value = drdr.Item("UMArticolo").ToString

                ' A non-zero quantity in QtaInserimentoArticoloInGriglia multiplies each
                ' component's quantity. Example: 2 per kit times 3 typed gives 6.
                If ConvertiInNumero(QtaInserimentoArticoloInGriglia.Text) <> 0 Then
                    RigheCreazioneMultiplaDocumenti.Rows(NumeroRiga).Cells(3).Value = FormatNumber(ConvertiInNumero(drdr.Item("QuantitaArticolo").ToString) * ConvertiInNumero(QtaInserimentoArticoloInGriglia.Text), g_DecimaliQta)
                Else
                    RigheCreazioneMultiplaDocumenti.Rows(NumeroRiga).Cells(3).Value = FormatNumber(ConvertiInNumero(drdr.Item("QuantitaArticolo").ToString), g_DecimaliQta)
                End If

                ' The VAT code is set before the price, because the included-VAT step below reads
                ' it from column 8.
                RigheCreazioneMultiplaDocumenti.Rows(NumeroRiga).Cells(8).Value = TrovaDatiArticolo(drdr.Item("CodiceArticolo").ToString, "CodiceIva")

                ' The stored kit price is used for "Manuali" kits, and for "Da Listino" kits when
                ' the component names no list. Every other case looks the price up from the
                ' component's list.
                If TipoArticoloRicerca = "Manuali" Or (TipoArticoloRicerca = "Da Listino" And drdr.Item("Listino") = "") Then
                    RigheCreazioneMultiplaDocumenti.Rows(NumeroRiga).Cells(4).Value = FormatNumber(ConvertiInNumero(drdr.Item("PrezzoArticolo").ToString), g_DecimaliPrezzo)
                Else
                    RigheCreazioneMultiplaDocumenti.Rows(NumeroRiga).Cells(4).Value = FormatNumber(TrovaPrezzoArticoloDaCodice(ConvertiInStringa(drdr.Item("CodiceArticolo").ToString), ConvertiInStringa(drdr.Item("Listino").ToString), False, ""), g_DecimaliPrezzo)
                End If

                ' A zero price is shown as an empty cell rather than 0.
                If ConvertiInNumeroPerDB(RigheCreazioneMultiplaDocumenti.Rows(NumeroRiga).Cells(4).FormattedValue) = 0 Then RigheCreazioneMultiplaDocumenti.Rows(NumeroRiga).Cells(4).Value = ""

                If IvaInclusa.Checked = True Then
                    RigheCreazioneMultiplaDocumenti.Rows(NumeroRiga).Cells(4).Value = FormatNumber(AggiungiIva(ConvertiInNumeroPerDB(RigheCreazioneMultiplaDocumenti.Rows(NumeroRiga).Cells(4).FormattedValue), TrovaValoreCodiceIva(RigheCreazioneMultiplaDocumenti.Rows(NumeroRiga).Cells(8).FormattedValue)), g_DecimaliPrezzo)
                End If

                ' The discount cells 6 and 7 start empty, so the total below counts no discount.
                RigheCreazioneMultiplaDocumenti.Rows(NumeroRiga).Cells(6).Value = ""
                RigheCreazioneMultiplaDocumenti.Rows(NumeroRiga).Cells(7).Value = ""

                RigheCreazioneMultiplaDocumenti.Rows(NumeroRiga).Cells(9).Value = FormatNumber(TotaleRiga(NumeroRiga), g_DecimaliValuta)

                ' A zero total is shown as an empty cell, the same way as the price.
                If ConvertiInNumero(RigheCreazioneMultiplaDocumenti.Rows(NumeroRiga).Cells(9).Value) = 0 Then RigheCreazioneMultiplaDocumenti.Rows(NumeroRiga).Cells(9).Value = ""

                RigheCreazioneMultiplaDocumenti.Rows(NumeroRiga).Cells(NumColArticolo).Value = 1
                ' The warehouse column takes the form's current warehouse code and its
                ' description, joined by " - ".
                RigheCreazioneMultiplaDocumenti.Rows(NumeroRiga).Cells(NumColCodiceMagazzino).Value = CodiceMagazzino.Text & " - " & TrovaDescrizioneCodiceMagazzino(CodiceMagazzino.Text)

                ' Hidden: a row is added after writing, so the next component has a row ready. The
                ' spare row added after the last component is removed at the end.
                If ArticoloInDistintaKITNascondiCodiceEDescrizione = True Then RigheCreazioneMultiplaDocumenti.Rows.Add(1)
                DoveIniziareASelezionareKIT = DoveIniziareASelezionareKIT + 1
            Next
        End If

        If ArticoloInDistintaKITNascondiCodiceEDescrizione = True Then
            ' Removes the spare row added after the last component, the one just above the grid's
            ' empty row.
            RigheCreazioneMultiplaDocumenti.Rows.RemoveAt(RigheCreazioneMultiplaDocumenti.RowCount - 2)
        End If

    End Sub

End Class
