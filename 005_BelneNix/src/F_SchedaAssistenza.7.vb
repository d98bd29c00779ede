' Manages the service sheet's line grid. It moves rows up or down from two button columns and sets
' the mouse cursor by column. It also runs one-shot timer actions, blanks a row, and expands a kit
' article into its component rows. A row move inserts a blank row, copies the neighbouring row's
' formatted values into it, removes the original and sets Modificato. TimerColonnaQta reads and
' resets RimaniInCodice. InserisciArticoliCollegatiKIT fills grid rows from the
' TabellaDistintaBase component rows, starting either on the kit row or just below it.
Partial Public Class F_SchedaAssistenza
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When True, the next TimerColonnaQta tick blanks the current row and goes back to column 0
    ''' instead of moving to the quantity column; that tick sets it back to False.
    ''' </summary>
    Private RimaniInCodice As Boolean

    Private Sub RigheAssistenza_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles RigheAssistenza.MouseUp
        ' The width of column 0 is saved on every mouse-up, before any early exit, so a resize is
        ' kept even when the click ends on the last row.
        ScriviVarDouble("F_SchedaAssistenza_DimColonna0", RigheAssistenza.Columns(0).Width)

        ' Errors in the next test are ignored: if it throws, execution continues after it instead
        ' of exiting.
        On Error Resume Next
        ' Exits when the current row is the last one or the grid holds one row. For example, with
        ' RowCount 5 and current index 4 nothing moves. Or evaluates both sides.
        If RigheAssistenza.RowCount - 1 = RigheAssistenza.CurrentRow.Index Or RigheAssistenza.RowCount = 1 Then Exit Sub
        On Error GoTo 0


        'Gestione button Su
        If RigheAssistenza.CurrentCellAddress.X = NumColSu Then

            Dim NumRiga As Integer
            NumRiga = RigheAssistenza.CurrentRow.Index

            'Gestione button Su
            If NumRiga > 0 Then

                ' Inserting above the row above shifts both rows down by one, which is why the
                ' reads use NumRiga + 1. Example with NumRiga 3: the blank row is at 2, the old
                ' row 2 moves to 3, and the clicked row moves to 4. Row 4 is copied into 2 and
                ' removed, so the clicked row ends at 2 and the old row 2 sits at 3.
                RigheAssistenza.Rows.Insert(NumRiga - 1)

                Dim Codice As String
                ' Values are read as FormattedValue strings, so the moved row gets display text.
                ' Only the columns read here travel with the row; any other column is dropped with
                ' the removed row.
                Codice = RigheAssistenza.Rows(NumRiga + 1).Cells(0).FormattedValue

                Dim Descrizione As String
                Descrizione = RigheAssistenza.Rows(NumRiga + 1).Cells(1).FormattedValue

                Dim UnMisura As String
                UnMisura = RigheAssistenza.Rows(NumRiga + 1).Cells(2).FormattedValue

                Dim Qta As String
                Qta = RigheAssistenza.Rows(NumRiga + 1).Cells(3).FormattedValue

                Dim ListinoRiga As String
                ListinoRiga = RigheAssistenza.Rows(NumRiga + 1).Cells(4).FormattedValue

                Dim Prezzo As String
                Prezzo = RigheAssistenza.Rows(NumRiga + 1).Cells(5).FormattedValue

                Dim Sconto As String
                Sconto = RigheAssistenza.Rows(NumRiga + 1).Cells(6).FormattedValue

                Dim Agg As String
                Agg = RigheAssistenza.Rows(NumRiga + 1).Cells(7).FormattedValue

                Dim Iva As String
                Iva = RigheAssistenza.Rows(NumRiga + 1).Cells(8).FormattedValue

                Dim Tot As String
                Tot = RigheAssistenza.Rows(NumRiga + 1).Cells(9).FormattedValue

                Dim TotSu As Integer
                ' Val turns the cell into a number, so an empty or non-numeric cell becomes 0.
                TotSu = Val(RigheAssistenza.Rows(NumRiga + 1).Cells(NumColGiu).Value)

                Dim SeArticolo As Integer
                SeArticolo = Val(RigheAssistenza.Rows(NumRiga + 1).Cells(NumColArticolo).Value)

                Dim Scarica As String
                Scarica = RigheAssistenza.Rows(NumRiga + 1).Cells(NumColScarica).FormattedValue

                Dim Imponibile As String
                Imponibile = RigheAssistenza.Rows(NumRiga + 1).Cells(NumColImponibile).FormattedValue

                ' Removal comes only after every value is read, because removing a row shifts the
                ' indices of the rows below it.
                RigheAssistenza.Rows.RemoveAt(NumRiga + 1)

                RigheAssistenza.Rows.Item(NumRiga - 1).Cells(0).Value = Codice
                RigheAssistenza.Rows.Item(NumRiga - 1).Cells(1).Value = Descrizione
                RigheAssistenza.Rows.Item(NumRiga - 1).Cells(2).Value = UnMisura
                RigheAssistenza.Rows.Item(NumRiga - 1).Cells(3).Value = Qta
                RigheAssistenza.Rows.Item(NumRiga - 1).Cells(4).Value = ListinoRiga
                RigheAssistenza.Rows.Item(NumRiga - 1).Cells(5).Value = Prezzo
                RigheAssistenza.Rows.Item(NumRiga - 1).Cells(6).Value = Sconto
                RigheAssistenza.Rows.Item(NumRiga - 1).Cells(7).Value = Agg
                RigheAssistenza.Rows.Item(NumRiga - 1).Cells(8).Value = Iva
                RigheAssistenza.Rows.Item(NumRiga - 1).Cells(9).Value = Tot
                RigheAssistenza.Rows.Item(NumRiga - 1).Cells(NumColGiu).Value = TotSu
                RigheAssistenza.Rows.Item(NumRiga - 1).Cells(NumColArticolo).Value = SeArticolo
                RigheAssistenza.Rows.Item(NumRiga - 1).Cells(NumColScarica).Value = Scarica
                RigheAssistenza.Rows.Item(NumRiga - 1).Cells(NumColImponibile).Value = Imponibile

            End If

            ' Set whenever the Su column is clicked, even on row 0 where nothing moves.
            Modificato = True

        End If


        'Gestione button Giu
        If RigheAssistenza.CurrentCellAddress.X = NumColGiu Then

            Dim NumRiga As Integer
            NumRiga = RigheAssistenza.CurrentRow.Index

            'Gestione button Giu
            If NumRiga < RigheAssistenza.RowCount - 2 Then

                ' Inserting at NumRiga pushes the clicked row to NumRiga + 1 and the row below to
                ' NumRiga + 2. That lower row is copied into NumRiga and removed, so the two rows
                ' swap. The guard keeps the last row out of any swap: with RowCount 6, NumRiga can
                ' be at most 3, so row 5 is never touched.
                RigheAssistenza.Rows.Insert(NumRiga)

                Dim Codice As String
                Codice = RigheAssistenza.Rows(NumRiga + 2).Cells(0).FormattedValue

                Dim Descrizione As String
                Descrizione = RigheAssistenza.Rows(NumRiga + 2).Cells(1).FormattedValue

                Dim UnMisura As String
                UnMisura = RigheAssistenza.Rows(NumRiga + 2).Cells(2).FormattedValue

                Dim Qta As String
                Qta = RigheAssistenza.Rows(NumRiga + 2).Cells(3).FormattedValue

                Dim ListinoRiga As String
                ListinoRiga = RigheAssistenza.Rows(NumRiga + 2).Cells(4).FormattedValue

                Dim Prezzo As String
                Prezzo = RigheAssistenza.Rows(NumRiga + 2).Cells(5).FormattedValue

                Dim Sconto As String
                Sconto = RigheAssistenza.Rows(NumRiga + 2).Cells(6).FormattedValue

                Dim Agg As String
                Agg = RigheAssistenza.Rows(NumRiga + 2).Cells(7).FormattedValue

                Dim Iva As String
                Iva = RigheAssistenza.Rows(NumRiga + 2).Cells(8).FormattedValue

                Dim Tot As String
                Tot = RigheAssistenza.Rows(NumRiga + 2).Cells(9).FormattedValue

                Dim TotSu As Integer
                TotSu = Val(RigheAssistenza.Rows(NumRiga + 2).Cells(NumColGiu).Value)

                Dim SeArticolo As Integer
                SeArticolo = Val(RigheAssistenza.Rows(NumRiga + 2).Cells(NumColArticolo).Value)

                Dim Scarica As String
                Scarica = RigheAssistenza.Rows(NumRiga + 2).Cells(NumColScarica).FormattedValue

                Dim Imponibile As String
                Imponibile = RigheAssistenza.Rows(NumRiga + 2).Cells(NumColImponibile).FormattedValue

                RigheAssistenza.Rows.RemoveAt(NumRiga + 2)


                RigheAssistenza.Rows.Item(NumRiga).Cells(0).Value = Codice
                RigheAssistenza.Rows.Item(NumRiga).Cells(1).Value = Descrizione
                RigheAssistenza.Rows.Item(NumRiga).Cells(2).Value = UnMisura
                RigheAssistenza.Rows.Item(NumRiga).Cells(3).Value = Qta
                RigheAssistenza.Rows.Item(NumRiga).Cells(4).Value = ListinoRiga
                RigheAssistenza.Rows.Item(NumRiga).Cells(5).Value = Prezzo
                RigheAssistenza.Rows.Item(NumRiga).Cells(6).Value = Sconto
                RigheAssistenza.Rows.Item(NumRiga).Cells(7).Value = Agg
                RigheAssistenza.Rows.Item(NumRiga).Cells(8).Value = Iva
                RigheAssistenza.Rows.Item(NumRiga).Cells(9).Value = Tot
                RigheAssistenza.Rows.Item(NumRiga).Cells(NumColGiu).Value = TotSu
                RigheAssistenza.Rows.Item(NumRiga).Cells(NumColArticolo).Value = SeArticolo
                RigheAssistenza.Rows.Item(NumRiga).Cells(NumColScarica).Value = Scarica
                RigheAssistenza.Rows.Item(NumRiga).Cells(NumColImponibile).Value = Imponibile

            End If

            ' Set whenever the Giu column is clicked, even when the guard blocks the move.
            Modificato = True

        End If

        ' Clears the highlight left by the click after either kind of move.
        RigheAssistenza.ClearSelection()

    End Sub

    Private Sub RigheAssistenza_LostFocus(sender As Object, e As System.EventArgs) Handles RigheAssistenza.LostFocus
        ' Clears the selection when the grid loses focus, so no highlight remains while other
        ' controls are used.
        RigheAssistenza.ClearSelection()
    End Sub

    Private Sub RigheAssistenza_CellMouseLeave(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles RigheAssistenza.CellMouseLeave
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub RigheAssistenza_CellMouseMove(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles RigheAssistenza.CellMouseMove

        ' Header cells of columns 5 to 7 must be tested here before the ElseIf, because data cells
        ' of those columns also match the IBeam branch. A header cell in column 6 (RowIndex -1)
        ' gives Hand, and a data cell in column 6 gives IBeam.
        If e.ColumnIndex = NumColSu Or e.ColumnIndex = NumColGiu Or e.ColumnIndex = 2 Or e.ColumnIndex = 8 Or e.ColumnIndex = NumColCodiceMagazzino Or (e.RowIndex = -1 And e.ColumnIndex = 5) Or (e.RowIndex = -1 And e.ColumnIndex = 6) Or (e.RowIndex = -1 And e.ColumnIndex = 7) Then
            Me.Cursor = System.Windows.Forms.Cursors.Hand
        ElseIf e.ColumnIndex = 0 Or e.ColumnIndex = 1 Or e.ColumnIndex = 3 Or e.ColumnIndex = 4 Or e.ColumnIndex = 5 Or e.ColumnIndex = 6 Or e.ColumnIndex = 7 Or e.ColumnIndex = NumColSeriale Then
            Me.Cursor = System.Windows.Forms.Cursors.IBeam
        Else
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If

    End Sub

    Private Sub TimerColonnaDescrizione_Tick(sender As System.Object, e As System.EventArgs) Handles TimerColonnaDescrizione.Tick
        ' Commits any pending cell edit. The timer then stops, so each start gives exactly one
        ' commit.
        RigheAssistenza.EndEdit()

        TimerColonnaDescrizione.Stop()
    End Sub

    Private Sub TimerColonnaQta_Tick(sender As System.Object, e As System.EventArgs) Handles TimerColonnaQta.Tick

        ' The grid takes focus before CurrentCell is set. Column 3 of the current row is the
        ' target in the normal case.
        If RimaniInCodice = False Then

            RigheAssistenza.Focus()
            RigheAssistenza.CurrentCell = RigheAssistenza(3, RigheAssistenza.CurrentRow.Index)

        Else

            RigheAssistenza.Focus()
            ' Blanks the whole current row and puts the cursor back in column 0, then clears the
            ' flag so later ticks take the normal path.
            PulisciRiga(RigheAssistenza.CurrentRow.Index)
            RigheAssistenza.CurrentCell = RigheAssistenza(0, RigheAssistenza.CurrentRow.Index)
            RimaniInCodice = False

        End If

        ' The timer stops after one tick, so each start runs the action once.
        TimerColonnaQta.Stop()
    End Sub

    ''' <summary>
    ''' Loops over every column by ColumnCount. NumColArticolo and NumColScarica get False, and
    ''' every other cell gets an empty string. NumeroRiga must be a valid row index.
    ''' </summary>
    Public Sub PulisciRiga(ByVal NumeroRiga As Integer)

        For Cont As Integer = 0 To RigheAssistenza.ColumnCount - 1

            If Cont = NumColArticolo Or Cont = NumColScarica Then
                RigheAssistenza.Rows.Item(NumeroRiga).Cells(Cont).Value = False
            Else
                RigheAssistenza.Rows.Item(NumeroRiga).Cells(Cont).Value = ""
            End If

        Next

    End Sub

    ''' <summary>
    ''' Writes one grid row per component of the kit, in Ordinamento order. Quantity, VAT code,
    ''' price, total, the article flag and the warehouse are filled for each row. Discount and extra
    ''' are left empty.
    ''' </summary>
    Public Sub InserisciArticoliCollegatiKIT(ByVal CodiceArticoloKIT As String, ByVal NumeroRigaArticoloKIT As Integer)

        Dim PrimaRigaInserita As Integer

        Dim TipoPrezzo As String
        TipoPrezzo = FunzioniGenerali.TrovaDatiArticolo(CodiceArticoloKIT, "TipologiaPrezziDistinta")

        Dim NascondiKIT As Boolean

        ' The kit line is hidden only when the distinta flag converts to exactly 1.
        If Val(FunzioniGenerali.TrovaDatiDistintaBaseArticolo(CodiceArticoloKIT, "NascondiCodiceEDescrizioneKIT")) = 1 Then
            NascondiKIT = True
        Else
            NascondiKIT = False
        End If

        ' The offset decides where components start. With 0, the first component overwrites the
        ' kit row itself; with 1, it goes on the row below.
        If NascondiKIT = True Then
            PrimaRigaInserita = 0
        Else
            PrimaRigaInserita = 1
        End If

        Dim TrovaRigheDistinta() As System.Data.DataRow
        ' The kit code is quoted inside the Select filter, and the rows are sorted by Ordinamento.
        TrovaRigheDistinta = DataSetGenericoDiAppoggio.Tables("TabellaDistintaBase").Select("CodiceArticoloComposto = " & "'" & FunzioniGenerali.ConvertiInStringa(CodiceArticoloKIT) & "'", "Ordinamento")

        If TrovaRigheDistinta.Count > 0 Then

            Dim RigaDistinta As DataRow

            For Each RigaDistinta In TrovaRigheDistinta

                Dim RigaLibera As Integer

                ' For the k-th component (counting from 0), the target row is the kit row + k, or
                ' + k + 1 when the kit stays visible. In that case one row is appended before each
                ' write, to keep enough rows for index RigaLibera.
                RigaLibera = NumeroRigaArticoloKIT + PrimaRigaInserita
                If NascondiKIT = False Then RigheAssistenza.Rows.Add(1)

                RigheAssistenza.Rows.Item(RigaLibera).Cells(0).Value = RigaDistinta("CodiceArticolo").ToString
                RigheAssistenza.Rows.Item(RigaLibera).Cells(1).Value = RigaDistinta("DescrizioneArticolo").ToString
                RigheAssistenza.Rows.Item(RigaLibera).Cells(2).Value = RigaDistinta("UMArticolo").ToString

                ' A non-zero entry quantity multiplies the component quantity. For example,
                ' component 2 × entry 3 gives 6, formatted with g_DecimaliQta.
                If ConvertiInNumero(QtaInserimentoArticoloInGriglia.Text) <> 0 Then
                    RigheAssistenza.Rows.Item(RigaLibera).Cells(3).Value = FormatNumber(ConvertiInNumero(RigaDistinta("QuantitaArticolo").ToString) * ConvertiInNumero(QtaInserimentoArticoloInGriglia.Text), g_DecimaliQta)
                Else
                    RigheAssistenza.Rows.Item(RigaLibera).Cells(3).Value = FormatNumber(ConvertiInNumero(RigaDistinta("QuantitaArticolo").ToString), g_DecimaliQta)
                End If

                ' The VAT code is written before pricing because the VAT-included step below reads
                ' column 8.
                RigheAssistenza.Rows.Item(RigaLibera).Cells(8).Value = FunzioniGenerali.TrovaDatiArticolo(RigaDistinta("CodiceArticolo").ToString, "CodiceIva")


                ' The price comes from the distinta row when prices are manual, or when they are
                ' from a price list but the row has no Listino. Every other TipoPrezzo value looks
                ' up the row's Listino.
                If TipoPrezzo = "Manuali" Or (TipoPrezzo = "Da Listino" And RigaDistinta("Listino") = "") Then
                    'Prezzo
                    RigheAssistenza.Rows.Item(RigaLibera).Cells(4).Value = FormatNumber(ConvertiInNumero(RigaDistinta("PrezzoArticolo").ToString), g_DecimaliPrezzo)
                Else
                    'Listino
                    RigheAssistenza.Rows.Item(RigaLibera).Cells(4).Value = FormatNumber(FunzioniGenerali.TrovaPrezzoArticoloDaCodice(ConvertiInStringa(RigaDistinta("CodiceArticolo").ToString), ConvertiInStringa(RigaDistinta("Listino").ToString), False, ""), g_DecimaliPrezzo)
                End If


                ' A zero price is shown as an empty cell.
                If ConvertiInNumeroPerDB(RigheAssistenza.Rows.Item(RigaLibera).Cells(4).FormattedValue) = 0 Then
                    RigheAssistenza.Rows.Item(RigaLibera).Cells(4).Value = ""
                End If


                ' With IvaInclusa checked, the price is replaced by the price plus the VAT rate of
                ' the code in column 8.
                If IvaInclusa.Checked = True Then
                    RigheAssistenza.Rows.Item(RigaLibera).Cells(4).Value = FormatNumber(AggiungiIva(ConvertiInNumeroPerDB(RigheAssistenza.Rows.Item(RigaLibera).Cells(4).FormattedValue), TrovaValoreCodiceIva(RigheAssistenza.Rows.Item(RigaLibera).Cells(8).FormattedValue)), g_DecimaliPrezzo)
                End If


                'Sconto
                RigheAssistenza.Rows.Item(RigaLibera).Cells(6).Value = ""
                'Aggiuntivo
                RigheAssistenza.Rows.Item(RigaLibera).Cells(7).Value = ""
                'Totale Riga 
                RigheAssistenza.Rows.Item(RigaLibera).Cells(9).Value = FormatNumber(TotaleRiga(RigaLibera), g_DecimaliValuta)

                ' The total is computed after discount and extra are cleared; a zero total is
                ' shown empty.
                If ConvertiInNumero(RigheAssistenza.Rows.Item(RigaLibera).Cells(9).Value) = 0 Then
                    RigheAssistenza.Rows.Item(RigaLibera).Cells(9).Value = ""
                End If

                ' Marks the row as an article row with 1.
                RigheAssistenza.Rows.Item(RigaLibera).Cells(NumColArticolo).Value = 1

                ' Stores the current warehouse as code, " - ", then description.
                RigheAssistenza.Rows.Item(RigaLibera).Cells(NumColCodiceMagazzino).Value = CodiceMagazzino.Text & " - " & TrovaDescrizioneCodiceMagazzino(CodiceMagazzino.Text)


                If NascondiKIT = True Then
                    ' In hidden mode a row is appended after each write instead of before it.
                    RigheAssistenza.Rows.Add(1)
                End If

                ' Moves the target one row down for the next component.
                PrimaRigaInserita = PrimaRigaInserita + 1

            Next

        End If

        If NascondiKIT = True Then
            ' In hidden mode, the row at RowCount - 2 is removed once after the loop. This also
            ' happens when the kit has no components.
            RigheAssistenza.Rows.RemoveAt(RigheAssistenza.RowCount - 2)
        End If

    End Sub

End Class
