' Exports the rows of the GrigliaIngresso grid to an .xlsx workbook through late-bound Excel
' automation, driven by the form's SaveFileDialog1, ProgressBarMenu and
' TimerProgressBarEsportazione controls. The user picks a path, and any existing file there is
' deleted. The code then writes a styled header row and one sheet row per grid row, advancing the
' progress bar, and saves. The shared flag EsistenzaDocumentiConRitenutaTMP decides whether a
' ninth column is exported. Any runtime error jumps to a handler that reports it and offers
' EsportaTXTDocumentiIngresso as a text-file fallback.
Imports System.IO

Partial Public Class F_StatisticheNEW
    Inherits System.Windows.Forms.Form

    Public Sub EsportaExcelDocumentiIngresso()
        On Error GoTo errExportaExcel

        ' An empty grid stops here with a message, so Excel is never started.
        If GrigliaIngresso.RowCount = 0 Then
            MsgBox("Attenzione, nessun record da esportare!", MsgBoxStyle.Critical)
        Else
            SaveFileDialog1.Filter = "File EXCEL|*.xlsx"
            SaveFileDialog1.FileName = "BelneNix_DocumentiIngresso"
            SaveFileDialog1.Title = "Seleziona percorso salvataggio file xlsx"
            SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

            Dim MyStringX As String
            Dim RigaX As Integer

            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                MyStringX = SaveFileDialog1.FileName
            Else
                ' Cancelling the dialog leaves without touching the progress bar or the cursor.
                Exit Sub
            End If

            ' The maximum equals the row count and the loop adds one per row, so the bar reaches
            ' exactly its maximum on the last row.
            ProgressBarMenu.Maximum = GrigliaIngresso.RowCount
            ProgressBarMenu.Value = 0

            ' Removing an existing file first means SaveAs writes a new file. If the file is
            ' locked, Delete raises an error that goes to the handler.
            If File.Exists(MyStringX) Then File.Delete(MyStringX)
            Me.Cursor = Windows.Forms.Cursors.WaitCursor

            Dim Excel As Object
            Excel = CreateObject("Excel.Application")
            Dim excelW = Excel.Workbooks.Add
            Dim excelS = excelW.Worksheets(1)
            Dim RangeX As String
            excelS.Range("A1").Value = GrigliaIngresso.Columns(1).HeaderText
            excelS.Range("B1").Value = GrigliaIngresso.Columns(2).HeaderText
            excelS.Range("C1").Value = GrigliaIngresso.Columns(3).HeaderText
            excelS.Range("D1").Value = GrigliaIngresso.Columns(4).HeaderText
            excelS.Range("E1").Value = GrigliaIngresso.Columns(5).HeaderText
            excelS.Range("F1").Value = GrigliaIngresso.Columns(6).HeaderText
            excelS.Range("G1").Value = GrigliaIngresso.Columns(7).HeaderText
            excelS.Range("H1").Value = GrigliaIngresso.Columns(8).HeaderText
            If EsistenzaDocumentiConRitenutaTMP Then excelS.Range("I1").Value = GrigliaIngresso.Columns(9).HeaderText

            excelS.Range("A1").ColumnWidth = 50
            excelS.Range("B1").ColumnWidth = 10
            excelS.Range("C1").ColumnWidth = 10
            excelS.Range("D1").ColumnWidth = 8
            excelS.Range("E1").ColumnWidth = 50
            excelS.Range("F1").ColumnWidth = 10
            excelS.Range("G1").ColumnWidth = 10
            excelS.Range("H1").ColumnWidth = 10
            If EsistenzaDocumentiConRitenutaTMP Then excelS.Range("I1").ColumnWidth = 10

            If EsistenzaDocumentiConRitenutaTMP Then
                excelS.Range("A1:B1:C1:D1:E1:F1:G1:H1:I1").Font.Bold = True
                excelS.Range("A1:B1:C1:D1:E1:F1:G1:H1:I1").Interior.Color = Color.Gray
                excelS.Range("A1:B1:C1:D1:E1:F1:G1:H1:I1").Font.Color = Color.White
            Else
                excelS.Range("A1:B1:C1:D1:E1:F1:G1:H1").Font.Bold = True
                excelS.Range("A1:B1:C1:D1:E1:F1:G1:H1").Interior.Color = Color.Gray
                excelS.Range("A1:B1:C1:D1:E1:F1:G1:H1").Font.Color = Color.White
            End If

            ' Grid row RigaX goes to sheet row RigaX + 2, because row 1 holds the headers. For
            ' example, the first grid row (RigaX = 0) fills A2 to H2.
            For RigaX = 0 To GrigliaIngresso.RowCount - 1
                RangeX = "A" & RigaX + 2 & ":B" & RigaX + 2 & ":C" & RigaX + 2 & ":D" & RigaX + 2 & ":E" & RigaX + 2
                ' Columns A–E are set to text format before their values are written, so Excel
                ' keeps the grid's formatted strings as text instead of converting them.
                excelS.Range(RangeX).NumberFormat = "@"

                RangeX = "F" & RigaX + 2 & ":G" & RigaX + 2 & ":H" & RigaX + 2 & ":I" & RigaX + 2
                excelS.Range(RangeX).NumberFormat = DichiarazioniGenerali.g_FormatoNumeri

                RangeX = "A" & RigaX + 2
                excelS.Range(RangeX).Value = GrigliaIngresso.Rows(RigaX).Cells(1).FormattedValue
                RangeX = "B" & RigaX + 2
                excelS.Range(RangeX).Value = GrigliaIngresso.Rows(RigaX).Cells(2).FormattedValue
                RangeX = "C" & RigaX + 2
                excelS.Range(RangeX).Value = GrigliaIngresso.Rows(RigaX).Cells(3).FormattedValue
                RangeX = "D" & RigaX + 2
                excelS.Range(RangeX).Value = GrigliaIngresso.Rows(RigaX).Cells(4).FormattedValue
                RangeX = "E" & RigaX + 2
                excelS.Range(RangeX).Value = GrigliaIngresso.Rows(RigaX).Cells(5).FormattedValue

                RangeX = "F" & RigaX + 2
                ' The formatted cell is converted to a number. A result of 0 writes an empty
                ' string, so zero amounts appear blank. Any other result is written as a number.
                If FunzioniGenerali.ConvertiInNumeroPerDB(GrigliaIngresso.Rows(RigaX).Cells(6).FormattedValue) = 0 Then
                    excelS.Range(RangeX).Value = ""
                Else
                    excelS.Range(RangeX).Value = FunzioniGenerali.ConvertiInNumeroPerDB(GrigliaIngresso.Rows(RigaX).Cells(6).FormattedValue)
                End If
                RangeX = "G" & RigaX + 2
                If FunzioniGenerali.ConvertiInNumeroPerDB(GrigliaIngresso.Rows(RigaX).Cells(7).FormattedValue) = 0 Then
                    excelS.Range(RangeX).Value = ""
                Else
                    excelS.Range(RangeX).Value = FunzioniGenerali.ConvertiInNumeroPerDB(GrigliaIngresso.Rows(RigaX).Cells(7).FormattedValue)
                End If
                RangeX = "H" & RigaX + 2
                If FunzioniGenerali.ConvertiInNumeroPerDB(GrigliaIngresso.Rows(RigaX).Cells(8).FormattedValue) = 0 Then
                    excelS.Range(RangeX).Value = ""
                Else
                    excelS.Range(RangeX).Value = FunzioniGenerali.ConvertiInNumeroPerDB(GrigliaIngresso.Rows(RigaX).Cells(8).FormattedValue)
                End If

                If EsistenzaDocumentiConRitenutaTMP Then
                    RangeX = "I" & RigaX + 2
                    If FunzioniGenerali.ConvertiInNumeroPerDB(GrigliaIngresso.Rows(RigaX).Cells(9).FormattedValue) = 0 Then
                        excelS.Range(RangeX).Value = ""
                    Else
                        excelS.Range(RangeX).Value = FunzioniGenerali.ConvertiInNumeroPerDB(GrigliaIngresso.Rows(RigaX).Cells(9).FormattedValue)
                    End If

                End If

                ProgressBarMenu.Value = ProgressBarMenu.Value + 1
            Next

            ' Excel is closed only after a successful save. The cursor is then restored and the
            ' completion timer is started.
            excelW.SaveAs(MyStringX)
            Excel.Quit()
            Me.Cursor = Windows.Forms.Cursors.Default
            MsgBox("Esportazione completata!", MsgBoxStyle.Information)
            TimerProgressBarEsportazione.Start()
            Me.BringToFront()
        End If

        ' Exit Sub keeps the normal path from falling into the error handler below.
        On Error GoTo 0
        Exit Sub

errExportaExcel:
        Me.Cursor = Windows.Forms.Cursors.Default
        ' Error number 57 gets a dedicated "file in use" message. Every other error shows its
        ' number and description.
        If Err.Number = 57 Then
            MsgBox("File in uso!", MsgBoxStyle.Critical)
        Else
            MsgBox("Esportazione completata con errori:" & Chr(13) & Chr(10) & Err.Number & " - " & Err.Description, MsgBoxStyle.Exclamation)
        End If

        ' Whatever the error, the user can choose to export the same data to a text file instead.
        If MsgBox("Esportare i dati in un file di testo?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then EsportaTXTDocumentiIngresso()

    End Sub

End Class
