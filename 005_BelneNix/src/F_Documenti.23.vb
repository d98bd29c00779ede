' Handles mouse and keyboard interaction with the Righe grid of document lines. The up and down
' button columns move a line one place by inserting a blank row, copying one row's cells into it
' and removing the source row. The same step renumbers the linked entries in GrigliaAltriDati,
' whose column 6 stores a line index. Another column opens the F_AltriDatiGestionali dialog for
' the clicked line, and the cursor shape and typed keys are adjusted per column. Edits are
' reported through the shared flags Modificato and CellaModificata.
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports ActiveReports
Imports ActiveReports.Export.Pdf
Imports System.Drawing.Drawing2D
Imports System.Globalization.CultureInfo
Partial Public Class F_Documenti
    Inherits System.Windows.Forms.Form

    Private Sub Righe_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Righe.MouseUp
        ' Runs first on every mouse-up, so the width of column 0 is saved under
        ' "F_Documenti_DimColonna0" even when the handler exits at the next test.
        ScriviVarDouble("F_Documenti_DimColonna" & 0, Righe.Columns(0).Width)
        'Gestione sposta righe
        On Error Resume Next
        If Righe.RowCount - 1 = Righe.CurrentRow.Index Or Righe.RowCount = 1 Then
            Exit Sub
        End If
        On Error GoTo 0
        ' These locals hold one row's values while it is rebuilt elsewhere. Columns 0 to 9 and the
        ' text columns are copied as formatted text, the flag-like columns pass through Val into
        ' Integers, and the shipped quantity becomes a Double through ConvertiInNumero.
        Dim ValArticolo As Integer
        Dim ValCarica As Integer
        Dim Col0 As String
        Dim Col9 As String
        Dim Col1 As String
        Dim ValEnasarco As Integer
        Dim ValEvaso As Double
        Dim ValCol16 As Integer
        Dim ValImponibile As String
        Dim ValIva As String
        Dim ValIvato As String
        Dim ValCodiceMagazzino As String
        Dim ValNumeroLotto As String
        Dim ValOrdinaAFornitore As Integer
        Dim ValOrdinaPerCliente As Integer
        Dim ValPrezzoTotale As String
        Dim Col4 As String
        Dim Col5 As String
        Dim Col3 As String
        Dim ValRitenuta As Integer
        Dim ValScadenzaLotto As String
        Dim ValScarica As Integer
        Dim Col7 As String
        Dim Col8 As String
        Dim Col6 As String
        Dim ValSeriale As String
        Dim Col2 As String
        Dim IndiceRiga As Integer
        Dim IndiceAltriDatiSu As Integer
        Dim IndiceAltriDatiGiu As Integer
        ' Disposing the default instance first makes the next access build a fresh dialog. The
        ' clicked row index is handed over as text in RigaDocumento before the dialog is shown
        ' modally, with errors ignored.
        If Righe.CurrentCellAddress.X = NumColAltriDati Then
            On Error Resume Next
            F_AltriDatiGestionali.Dispose()
            F_AltriDatiGestionali.RigaDocumento.Text = Righe.CurrentRow.Index
            F_AltriDatiGestionali.ShowDialog()
            On Error GoTo 0
        End If
        ' The row moves up only when IndiceRiga is greater than 0. A click on the first row
        ' changes nothing except setting Modificato.
        If Righe.CurrentCellAddress.X = NumColPulsanteSu Then
            IndiceRiga = Righe.CurrentRow.Index
            If IndiceRiga > 0 Then
                ' Example with rows A, B, C and a click on B at index 1. Inserting a blank at 0
                ' gives blank, A, B, C, so B is now read from index 2. Removing it gives blank, A,
                ' C, and writing into index 0 gives B, A, C.
                Righe.Rows.Insert(IndiceRiga - 1, 1)
                Col0 = Righe.Rows(IndiceRiga + 1).Cells(0).FormattedValue
                Col1 = Righe.Rows(IndiceRiga + 1).Cells(1).FormattedValue
                Col2 = Righe.Rows(IndiceRiga + 1).Cells(2).FormattedValue
                Col3 = Righe.Rows(IndiceRiga + 1).Cells(3).FormattedValue
                Col4 = Righe.Rows(IndiceRiga + 1).Cells(4).FormattedValue
                Col5 = Righe.Rows(IndiceRiga + 1).Cells(5).FormattedValue
                Col6 = Righe.Rows(IndiceRiga + 1).Cells(6).FormattedValue
                Col7 = Righe.Rows(IndiceRiga + 1).Cells(7).FormattedValue
                Col8 = Righe.Rows(IndiceRiga + 1).Cells(8).FormattedValue
                Col9 = Righe.Rows(IndiceRiga + 1).Cells(9).FormattedValue
                ' Only the columns listed in these reads and writes travel with the row, in both
                ' the up and down branches. A new grid column must be added to both lists or it
                ' will stay behind when rows move.
                ValPrezzoTotale = Righe.Rows(IndiceRiga + 1).Cells(NumColPrezzoTotale).FormattedValue
                ValRitenuta = Val(Righe.Rows(IndiceRiga + 1).Cells(NumColRitenuta).Value)
                ValEnasarco = Val(Righe.Rows(IndiceRiga + 1).Cells(NumColEnasarco).Value)
                ValArticolo = Val(Righe.Rows(IndiceRiga + 1).Cells(NumColArticolo).Value)
                ValScarica = Val(Righe.Rows(IndiceRiga + 1).Cells(NumColScarica).Value)
                ValCarica = Val(Righe.Rows(IndiceRiga + 1).Cells(NumColCarica).Value)
                ValCol16 = Val(Righe.Rows(IndiceRiga + 1).Cells(16).Value)
                ValOrdinaPerCliente = Val(Righe.Rows(IndiceRiga + 1).Cells(NumColOrdinaPerCliente).Value)
                ValOrdinaAFornitore = Val(Righe.Rows(IndiceRiga + 1).Cells(NumColOrdinaAFornitore).Value)
                ValEvaso = ConvertiInNumero(Righe.Rows(IndiceRiga + 1).Cells(NumColEvaso).Value)
                ValSeriale = Righe.Rows(IndiceRiga + 1).Cells(NumColSeriale).FormattedValue
                ValImponibile = Righe.Rows(IndiceRiga + 1).Cells(NumColImponibile).FormattedValue
                ValIva = Righe.Rows(IndiceRiga + 1).Cells(NumColIva).FormattedValue
                ValIvato = Righe.Rows(IndiceRiga + 1).Cells(NumColIvato).FormattedValue
                ValCodiceMagazzino = Righe.Rows(IndiceRiga + 1).Cells(NumColCodiceMagazzino).FormattedValue
                ValNumeroLotto = Righe.Rows(IndiceRiga + 1).Cells(NumColNumeroLotto).FormattedValue
                ValScadenzaLotto = Righe.Rows(IndiceRiga + 1).Cells(NumColScadenzaLotto).FormattedValue
                ' The source row is removed only after every cell has been read. Removing it
                ' earlier would shift the indices the reads depend on.
                Righe.Rows.RemoveAt(IndiceRiga + 1)
                Righe.Rows(IndiceRiga - 1).Cells(0).Value = Col0
                Righe.Rows(IndiceRiga - 1).Cells(1).Value = Col1
                Righe.Rows(IndiceRiga - 1).Cells(2).Value = Col2
                Righe.Rows(IndiceRiga - 1).Cells(3).Value = Col3
                Righe.Rows(IndiceRiga - 1).Cells(4).Value = Col4
                Righe.Rows(IndiceRiga - 1).Cells(5).Value = Col5
                Righe.Rows(IndiceRiga - 1).Cells(6).Value = Col6
                Righe.Rows(IndiceRiga - 1).Cells(7).Value = Col7
                Righe.Rows(IndiceRiga - 1).Cells(8).Value = Col8
                Righe.Rows(IndiceRiga - 1).Cells(9).Value = Col9
                Righe.Rows(IndiceRiga - 1).Cells(NumColPrezzoTotale).Value = ValPrezzoTotale
                Righe.Rows(IndiceRiga - 1).Cells(NumColRitenuta).Value = ValRitenuta
                Righe.Rows(IndiceRiga - 1).Cells(NumColEnasarco).Value = ValEnasarco
                Righe.Rows(IndiceRiga - 1).Cells(NumColArticolo).Value = ValArticolo
                Righe.Rows(IndiceRiga - 1).Cells(NumColScarica).Value = ValScarica
                Righe.Rows(IndiceRiga - 1).Cells(NumColCarica).Value = ValCarica
                Righe.Rows(IndiceRiga - 1).Cells(16).Value = ValCol16
                Righe.Rows(IndiceRiga - 1).Cells(NumColOrdinaPerCliente).Value = ValOrdinaPerCliente
                Righe.Rows(IndiceRiga - 1).Cells(NumColOrdinaAFornitore).Value = ValOrdinaAFornitore
                Righe.Rows(IndiceRiga - 1).Cells(NumColEvaso).Value = ValEvaso
                Righe.Rows(IndiceRiga - 1).Cells(NumColSeriale).Value = ValSeriale
                Righe.Rows(IndiceRiga - 1).Cells(NumColImponibile).Value = ValImponibile
                Righe.Rows(IndiceRiga - 1).Cells(NumColIva).Value = ValIva
                Righe.Rows(IndiceRiga - 1).Cells(NumColIvato).Value = ValIvato
                Righe.Rows(IndiceRiga - 1).Cells(NumColCodiceMagazzino).Value = ValCodiceMagazzino
                Righe.Rows(IndiceRiga - 1).Cells(NumColNumeroLotto).Value = ValNumeroLotto
                Righe.Rows(IndiceRiga - 1).Cells(NumColScadenzaLotto).Value = ValScadenzaLotto
                ' The shipped quantity is shown blank when it is zero or negative. Otherwise it is
                ' reformatted to DecimaliQtaDocumento decimals, and ColoraFontCellaEvasi then
                ' recolours the rebuilt row.
                If ConvertiInNumero(Righe.Rows(IndiceRiga - 1).Cells(NumColEvaso).Value) <= 0 Then
                    Righe.Rows(IndiceRiga - 1).Cells(NumColEvaso).Value = ""
                Else
                    Righe.Rows(IndiceRiga - 1).Cells(NumColEvaso).Value = FormatNumber(ConvertiInNumero(Righe.Rows(IndiceRiga - 1).Cells(NumColEvaso).Value), DecimaliQtaDocumento)
                End If
                ColoraFontCellaEvasi(IndiceRiga - 1)
                ' Entries in GrigliaAltriDati whose column 6 equals the moved row's old index are
                ' pointed at its new index, IndiceRiga - 1. ColoraPulsanteAltriDati then refreshes
                ' the button state.
                If GrigliaAltriDati.RowCount > 0 Then
                    For IndiceAltriDatiSu = 0 To GrigliaAltriDati.RowCount - 1
                        If Val(GrigliaAltriDati.Rows(IndiceAltriDatiSu).Cells(6).FormattedValue) = IndiceRiga Then GrigliaAltriDati.Rows(IndiceAltriDatiSu).Cells(6).Value = Val(GrigliaAltriDati.Rows(IndiceAltriDatiSu).Cells(6).FormattedValue) - 1
                    Next
                    ColoraPulsanteAltriDati()
                End If
            End If
            Modificato = True
        End If
        If Righe.CurrentCellAddress.X = NumColPulsanteGiu Then
            IndiceRiga = Righe.CurrentRow.Index
            ' The row below must not be the grid's last row. Example: with 4 rows, a click on row
            ' 1 passes because 1 < 2, but a click on row 2 is refused.
            If IndiceRiga < Righe.RowCount - 2 Then
                ' This branch moves the row below upward rather than moving the clicked row
                ' itself. Rows A, B, C, D with a click on B at index 1 become A, blank, B, C, D. C
                ' is read from index 3 and removed, leaving A, blank, B, D, and is written into
                ' index 1, giving A, C, B, D.
                Righe.Rows.Insert(IndiceRiga, 1)
                Col0 = Righe.Rows(IndiceRiga + 2).Cells(0).FormattedValue
                Col1 = Righe.Rows(IndiceRiga + 2).Cells(1).FormattedValue
                Col2 = Righe.Rows(IndiceRiga + 2).Cells(2).FormattedValue
                Col3 = Righe.Rows(IndiceRiga + 2).Cells(3).FormattedValue
                Col4 = Righe.Rows(IndiceRiga + 2).Cells(4).FormattedValue
                Col5 = Righe.Rows(IndiceRiga + 2).Cells(5).FormattedValue
                Col6 = Righe.Rows(IndiceRiga + 2).Cells(6).FormattedValue
                Col7 = Righe.Rows(IndiceRiga + 2).Cells(7).FormattedValue
                Col8 = Righe.Rows(IndiceRiga + 2).Cells(8).FormattedValue
                Col9 = Righe.Rows(IndiceRiga + 2).Cells(9).FormattedValue
                ValPrezzoTotale = Righe.Rows(IndiceRiga + 2).Cells(NumColPrezzoTotale).FormattedValue
                ValRitenuta = Val(Righe.Rows(IndiceRiga + 2).Cells(NumColRitenuta).Value)
                ValEnasarco = Val(Righe.Rows(IndiceRiga + 2).Cells(NumColEnasarco).Value)
                ValArticolo = Val(Righe.Rows(IndiceRiga + 2).Cells(NumColArticolo).Value)
                ValScarica = Val(Righe.Rows(IndiceRiga + 2).Cells(NumColScarica).Value)
                ValCarica = Val(Righe.Rows(IndiceRiga + 2).Cells(NumColCarica).Value)
                ValCol16 = Val(Righe.Rows(IndiceRiga + 2).Cells(16).Value)
                ValOrdinaPerCliente = Val(Righe.Rows(IndiceRiga + 2).Cells(NumColOrdinaPerCliente).Value)
                ValOrdinaAFornitore = Val(Righe.Rows(IndiceRiga + 2).Cells(NumColOrdinaAFornitore).Value)
                ValEvaso = ConvertiInNumero(Righe.Rows(IndiceRiga + 2).Cells(NumColEvaso).Value)
                ValSeriale = Righe.Rows(IndiceRiga + 2).Cells(NumColSeriale).FormattedValue
                ValImponibile = Righe.Rows(IndiceRiga + 2).Cells(NumColImponibile).FormattedValue
                ValIva = Righe.Rows(IndiceRiga + 2).Cells(NumColIva).FormattedValue
                ValIvato = Righe.Rows(IndiceRiga + 2).Cells(NumColIvato).FormattedValue
                ValCodiceMagazzino = Righe.Rows(IndiceRiga + 2).Cells(NumColCodiceMagazzino).FormattedValue
                ValNumeroLotto = Righe.Rows(IndiceRiga + 2).Cells(NumColNumeroLotto).FormattedValue
                ValScadenzaLotto = Righe.Rows(IndiceRiga + 2).Cells(NumColScadenzaLotto).FormattedValue
                Righe.Rows.RemoveAt(IndiceRiga + 2)
                Righe.Rows(IndiceRiga).Cells(0).Value = Col0
                Righe.Rows(IndiceRiga).Cells(1).Value = Col1
                Righe.Rows(IndiceRiga).Cells(2).Value = Col2
                Righe.Rows(IndiceRiga).Cells(3).Value = Col3
                Righe.Rows(IndiceRiga).Cells(4).Value = Col4
                Righe.Rows(IndiceRiga).Cells(5).Value = Col5
                Righe.Rows(IndiceRiga).Cells(6).Value = Col6
                Righe.Rows(IndiceRiga).Cells(7).Value = Col7
                Righe.Rows(IndiceRiga).Cells(8).Value = Col8
                Righe.Rows(IndiceRiga).Cells(9).Value = Col9
                Righe.Rows(IndiceRiga).Cells(NumColPrezzoTotale).Value = ValPrezzoTotale
                Righe.Rows(IndiceRiga).Cells(NumColRitenuta).Value = ValRitenuta
                Righe.Rows(IndiceRiga).Cells(NumColEnasarco).Value = ValEnasarco
                Righe.Rows(IndiceRiga).Cells(NumColArticolo).Value = ValArticolo
                Righe.Rows(IndiceRiga).Cells(NumColScarica).Value = ValScarica
                Righe.Rows(IndiceRiga).Cells(NumColCarica).Value = ValCarica
                Righe.Rows(IndiceRiga).Cells(16).Value = ValCol16
                Righe.Rows(IndiceRiga).Cells(NumColOrdinaPerCliente).Value = ValOrdinaPerCliente
                Righe.Rows(IndiceRiga).Cells(NumColOrdinaAFornitore).Value = ValOrdinaAFornitore
                Righe.Rows(IndiceRiga).Cells(NumColEvaso).Value = ValEvaso
                Righe.Rows(IndiceRiga).Cells(NumColSeriale).Value = ValSeriale
                Righe.Rows(IndiceRiga).Cells(NumColImponibile).Value = ValImponibile
                Righe.Rows(IndiceRiga).Cells(NumColIva).Value = ValIva
                Righe.Rows(IndiceRiga).Cells(NumColIvato).Value = ValIvato
                Righe.Rows(IndiceRiga).Cells(NumColCodiceMagazzino).Value = ValCodiceMagazzino
                Righe.Rows(IndiceRiga).Cells(NumColNumeroLotto).Value = ValNumeroLotto
                Righe.Rows(IndiceRiga).Cells(NumColScadenzaLotto).Value = ValScadenzaLotto
                If ConvertiInNumero(Righe.Rows(IndiceRiga).Cells(NumColEvaso).Value) <= 0 Then
                    Righe.Rows(IndiceRiga).Cells(NumColEvaso).Value = ""
                Else
                    Righe.Rows(IndiceRiga).Cells(NumColEvaso).Value = FormatNumber(ConvertiInNumero(Righe.Rows(IndiceRiga).Cells(NumColEvaso).Value), DecimaliQtaDocumento)
                End If
                ' IndiceRiga now holds the row that came from below, so its shipped-quantity
                ' colour is refreshed.
                ColoraFontCellaEvasi(IndiceRiga)
                ' The clicked row now sits at IndiceRiga + 1, so its GrigliaAltriDati entries are
                ' incremented. Entries of the row that came up from below keep their old value.
                If GrigliaAltriDati.RowCount > 0 Then
                    For IndiceAltriDatiGiu = 0 To GrigliaAltriDati.RowCount - 1
                        If Val(GrigliaAltriDati.Rows(IndiceAltriDatiGiu).Cells(6).FormattedValue) = IndiceRiga Then GrigliaAltriDati.Rows(IndiceAltriDatiGiu).Cells(6).Value = Val(GrigliaAltriDati.Rows(IndiceAltriDatiGiu).Cells(6).FormattedValue) + 1
                    Next
                    ColoraPulsanteAltriDati()
                End If
            End If
            Modificato = True
        End If
        ' Clearing the selection after every mouse-up stops the grid from highlighting the row
        ' left under the pointer after a move.
        Righe.ClearSelection()
    End Sub

    ''' <summary>
    ''' Clears any highlighted row when the grid loses focus, matching the mouse-up handler.
    ''' </summary>
    Private Sub Righe_LostFocus(sender As Object, e As System.EventArgs) Handles Righe.LostFocus
        Righe.ClearSelection()
    End Sub

    ''' <summary>
    ''' Restores the default cursor so the shape set by CellMouseMove does not persist outside a
    ''' cell.
    ''' </summary>
    Private Sub Righe_CellMouseLeave(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Righe.CellMouseLeave
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The tests run in order and the first match wins. The hand cursor marks clickable cells, and
    ''' the I-beam marks editable text cells.
    ''' </summary>
    Private Sub Righe_CellMouseMove(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Righe.CellMouseMove
        ' VB gives And higher precedence than Or, so the three RowIndex = -1 terms apply only to
        ' the header cells of columns 6, 7 and 8. Body cells in those columns fall through to the
        ' I-beam test.
        If e.ColumnIndex = NumColAltriDati Or e.ColumnIndex = NumColEnasarco Or e.ColumnIndex = NumColRitenuta Or e.ColumnIndex = NumColPulsanteSu Or e.ColumnIndex = NumColPulsanteGiu Or e.ColumnIndex = 2 Or e.ColumnIndex = 9 Or e.ColumnIndex = NumColCodiceMagazzino Or e.RowIndex = -1 And e.ColumnIndex = 6 Or e.RowIndex = -1 And e.ColumnIndex = 7 Or e.RowIndex = -1 And e.ColumnIndex = 8 Then
            Cursor = Cursors.Hand
            Exit Sub
        End If
        ' Header cells of the other listed columns also match here, because RowIndex is not tested
        ' in this condition.
        If e.ColumnIndex = 0 Or e.ColumnIndex = 1 Or e.ColumnIndex = 3 Or e.ColumnIndex = 5 Or e.ColumnIndex = 4 Or e.ColumnIndex = 6 Or e.ColumnIndex = 7 Or e.ColumnIndex = 8 Or e.ColumnIndex = NumColSeriale Or e.ColumnIndex = NumColNumeroLotto Or e.ColumnIndex = NumColEvaso Then
            Cursor = Cursors.IBeam
            Exit Sub
        End If
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Attached to the form rather than the grid, this handler filters keys according to the grid's
    ''' current column.
    ''' </summary>
    Private Sub F_Documenti_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If Righe.CurrentCell Is Nothing Then Exit Sub
        ' Character codes 8 (backspace) and 3 (Ctrl+C) pass through untouched and do not set
        ' CellaModificata.
        If AscW(e.KeyChar) = 8 Or AscW(e.KeyChar) = 3 Then Exit Sub
        Select Case Righe.CurrentCell.ColumnIndex
            Case 0
                ' Marking Enter as handled in these columns stops the character from being
                ' processed further.
                If e.KeyChar = Chr(13) Then e.Handled = True
            Case 1
                ' Typing in column 1 starts TimerColonnaDescrizione, and Enter is not intercepted
                ' in this column.
                TimerColonnaDescrizione.Start()
            Case 2
                If e.KeyChar = Chr(13) Then e.Handled = True
            Case 3
                If e.KeyChar = Chr(13) Then e.Handled = True
                ' A typed "." is replaced by "," (Chr(44)) in the numeric columns 3 to 8 and 19,
                ' so decimals are entered with a comma separator.
                If e.KeyChar = "." Then e.KeyChar = Chr(44)
            Case 4
                If e.KeyChar = Chr(13) Then e.Handled = True
                If e.KeyChar = "." Then e.KeyChar = Chr(44)
            Case 5
                If e.KeyChar = Chr(13) Then e.Handled = True
                If e.KeyChar = "." Then e.KeyChar = Chr(44)
            Case 6
                If e.KeyChar = Chr(13) Then e.Handled = True
                If e.KeyChar = "." Then e.KeyChar = Chr(44)
            Case 7
                If e.KeyChar = Chr(13) Then e.Handled = True
                If e.KeyChar = "." Then e.KeyChar = Chr(44)
            Case 8
                If e.KeyChar = Chr(13) Then e.Handled = True
                If e.KeyChar = "." Then e.KeyChar = Chr(44)
            ' Column 9, and any column not listed, gets no key filtering but still falls through
            ' to set CellaModificata.
            Case 9
            Case 19
                If e.KeyChar = Chr(13) Then e.Handled = True
                If e.KeyChar = "." Then e.KeyChar = Chr(44)
        End Select
        ' Set for every key that reaches this point, whether or not the grid's cell actually
        ' changes.
        CellaModificata = True
    End Sub
End Class
