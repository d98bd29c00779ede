' Exports the rows of the Griglia grid to a new Excel workbook through late-bound COM automation,
' and can fall back to a text export when something fails. The default file name, header row,
' column widths and per-row formats all branch on whether CodiceSchedaAssistenza holds "INT". In
' that case grid columns 3 to 12 map to sheet columns A to J; otherwise columns 3 to 10 map to A
' to H. ProgressBarMenu advances once per exported row. Any runtime error jumps to gestErr, which
' restores the cursor, reports the error and can call EsportaTXT.
Partial Public Class F_ElencoInterventiRiparazioni
    Inherits System.Windows.Forms.Form

    Public Sub EsportaExcel()

        ' Every failure below, including COM errors raised by Excel, lands in gestErr instead of
        ' propagating to the caller.
        On Error GoTo gestErr

        ' With an empty grid nothing is exported and no dialog is shown.
        If Griglia.RowCount = 0 Then
            MsgBox("Attenzione, nessun record da esportare!", vbOKOnly + vbCritical)
            Exit Sub
        End If

        SaveFileDialog1.Filter = "File EXCEL|*.xlsx"
        If CodiceSchedaAssistenza.Text = "INT" Then
            SaveFileDialog1.FileName = "BelneNix_Interventi"
        Else
            SaveFileDialog1.FileName = "BelneNix_Riparazioni"
        End If
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file xlsx"
        SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

        Dim Risposta As DialogResult = SaveFileDialog1.ShowDialog

        Dim NomeFile As String

        ' Cancelling leaves before any progress bar, cursor or Excel state is touched.
        If Risposta = Windows.Forms.DialogResult.OK Then
            NomeFile = SaveFileDialog1.FileName
        Else : Exit Sub
        End If

        ' Maximum equals the row count, so the single increment per row in the loop ends exactly
        ' at Maximum; for example, 40 rows reach Value 40.
        ProgressBarMenu.Maximum = Griglia.RowCount
        ProgressBarMenu.Value = 0

        ' An existing file at the chosen path is removed before SaveAs writes there; if it is
        ' locked, Delete raises the error handled in gestErr.
        If System.IO.File.Exists(NomeFile) = True Then
            System.IO.File.Delete(NomeFile)
        End If


        Me.Cursor = Cursors.WaitCursor

        Dim oExcel As Object
        Dim oBook As Object
        Dim oSheet As Object
        Dim oRange As Object

        Dim i As Integer

        ' Because these variables are declared As Object, every member call on them is resolved at
        ' run time, so Excel must be available on the machine when this runs.
        oExcel = CreateObject("Excel.Application")
        oBook = oExcel.Workbooks.Add

        oSheet = oBook.Worksheets(1)

        oRange = oSheet.Range("A1")
        ' Headers are offset by three: grid column 3 goes to A, 4 to B, and so on, so grid columns
        ' 0 to 2 are never exported.
        oRange.Value = Griglia.Columns(3).HeaderText

        oRange = oSheet.Range("B1")
        oRange.Value = Griglia.Columns(4).HeaderText

        oRange = oSheet.Range("C1")
        oRange.Value = Griglia.Columns(5).HeaderText

        oRange = oSheet.Range("D1")
        oRange.Value = Griglia.Columns(6).HeaderText

        oRange = oSheet.Range("E1")
        oRange.Value = Griglia.Columns(7).HeaderText

        oRange = oSheet.Range("F1")
        oRange.Value = Griglia.Columns(8).HeaderText

        oRange = oSheet.Range("G1")
        oRange.Value = Griglia.Columns(9).HeaderText

        oRange = oSheet.Range("H1")
        oRange.Value = Griglia.Columns(10).HeaderText

        If CodiceSchedaAssistenza.Text = "INT" Then
            oRange = oSheet.Range("I1")
            oRange.Value = Griglia.Columns(11).HeaderText

            oRange = oSheet.Range("J1")
            oRange.Value = Griglia.Columns(12).HeaderText
        End If

        ' A width set through a row 1 cell applies to the whole sheet column; D gets the widest,
        ' at 50.
        oRange = oSheet.Range("A1")
        oRange.ColumnWidth = 10

        oRange = oSheet.Range("B1")
        oRange.ColumnWidth = 10

        oRange = oSheet.Range("C1")
        oRange.ColumnWidth = 10

        oRange = oSheet.Range("D1")
        oRange.ColumnWidth = 50

        oRange = oSheet.Range("E1")
        oRange.ColumnWidth = 10

        oRange = oSheet.Range("F1")
        oRange.ColumnWidth = 10

        oRange = oSheet.Range("G1")
        oRange.ColumnWidth = 10

        oRange = oSheet.Range("H1")
        oRange.ColumnWidth = 15

        If CodiceSchedaAssistenza.Text = "INT" Then
            oRange = oSheet.Range("I1")
            oRange.ColumnWidth = 10

            oRange = oSheet.Range("J1")
            oRange.ColumnWidth = 40
        End If

        If CodiceSchedaAssistenza.Text = "INT" Then
            oSheet.Range("A1:B1:C1:D1:E1:F1:G1:H1:I1:J1").Font.Bold = True
            oSheet.Range("A1:B1:C1:D1:E1:F1:G1:H1:I1:J1").Interior.Color = Color.Gray
            oSheet.Range("A1:B1:C1:D1:E1:F1:G1:H1:I1:J1").Font.Color = Color.White
        Else
            oSheet.Range("A1:B1:C1:D1:E1:F1:G1:H1").Font.Bold = True
            oSheet.Range("A1:B1:C1:D1:E1:F1:G1:H1").Interior.Color = Color.Gray
            oSheet.Range("A1:B1:C1:D1:E1:F1:G1:H1").Font.Color = Color.White
        End If

        ' Grid row i goes to sheet row i + 2 because row 1 holds the headers; for example, row 0
        ' lands on row 2.
        For i = 0 To Griglia.RowCount - 1
            Dim cella As String

            If CodiceSchedaAssistenza.Text = "INT" Then
                ' Text columns get the "@" format before their values are written, so Excel keeps
                ' the displayed strings as text.
                cella = "A" & i + 2 & ":" & "B" & i + 2 & ":" & "C" & i + 2 & ":" & "D" & i + 2 & ":" & "H" & i + 2 & ":" & "I" & i + 2 & ":" & "J" & i + 2
                oSheet.Range(cella).NumberFormat = "@"

                ' Columns E to G use g_FormatoNumeri, and their values pass through
                ' ConvertiInNumero instead of being copied as displayed text.
                cella = "E" & i + 2 & ":" & "F" & i + 2 & ":" & "G" & i + 2
                oSheet.Range(cella).NumberFormat = g_FormatoNumeri
            Else
                cella = "A" & i + 2 & ":" & "B" & i + 2 & ":" & "C" & i + 2 & ":" & "D" & i + 2 & ":" & "H" & i + 2
                oSheet.Range(cella).NumberFormat = "@"

                cella = "E" & i + 2 & ":" & "F" & i + 2 & ":" & "G" & i + 2
                oSheet.Range(cella).NumberFormat = g_FormatoNumeri
            End If

            cella = "A" & i + 2
            ' FormattedValue copies what the grid displays, not the underlying cell value.
            oSheet.Range(cella).Value = Griglia.Rows(i).Cells(3).FormattedValue

            cella = "B" & i + 2
            oSheet.Range(cella).Value = Griglia.Rows(i).Cells(4).FormattedValue

            cella = "C" & i + 2
            oSheet.Range(cella).Value = Griglia.Rows(i).Cells(5).FormattedValue

            cella = "D" & i + 2
            oSheet.Range(cella).Value = Griglia.Rows(i).Cells(6).FormattedValue

            cella = "E" & i + 2
            oSheet.Range(cella).Value = ConvertiInNumero(Griglia.Rows(i).Cells(7).FormattedValue)

            cella = "F" & i + 2
            oSheet.Range(cella).Value = ConvertiInNumero(Griglia.Rows(i).Cells(8).FormattedValue)

            cella = "G" & i + 2
            oSheet.Range(cella).Value = ConvertiInNumero(Griglia.Rows(i).Cells(9).FormattedValue)

            cella = "H" & i + 2
            oSheet.Range(cella).Value = Griglia.Rows(i).Cells(10).FormattedValue

            If CodiceSchedaAssistenza.Text = "INT" Then
                cella = "I" & i + 2
                oSheet.Range(cella).Value = Griglia.Rows(i).Cells(11).FormattedValue

                cella = "J" & i + 2
                oSheet.Range(cella).Value = Griglia.Rows(i).Cells(12).FormattedValue
            End If

            ProgressBarMenu.Value = ProgressBarMenu.Value + 1
        Next


        ' The workbook is saved to the path chosen in the dialog, and Quit then closes the Excel
        ' instance created above.
        oBook.SaveAs(NomeFile)
        oExcel.Quit()

        Me.Cursor = Cursors.Default

        MsgBox("Esportazione completata!", vbOKOnly + vbInformation)

        TimerProgressBarEsportazione.Start()
        Me.BringToFront()

        On Error GoTo 0
        Exit Sub

gestErr:
        Me.Cursor = Cursors.Default

        ' Error 57 is shown as the file being in use; any other error shows its number and
        ' description.
        If Err.Number = 57 Then
            MsgBox("File in uso!", vbOKOnly + vbCritical)
        Else
            MsgBox("Esportazione completata con errori:" & vbCrLf & Err.Number & " - " & Err.Description, vbOKOnly + vbExclamation)
        End If

        ' This question follows every error, so a text export is still offered after Excel
        ' automation has failed.
        If MsgBox("Esportare i dati in un file di testo?", vbYesNo + vbQuestion) = MsgBoxResult.Yes Then
            EsportaTXT()
        End If

    End Sub


End Class
