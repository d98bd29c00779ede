' Exports the rows of the Griglia grid to a file the user picks, first as an .xlsx workbook built
' through late-bound Excel automation and, if that fails, optionally as a semicolon-separated text
' file. Both methods share SaveFileDialog1, the wait cursor, ProgressBarMenu (advanced one step
' per grid row) and TimerProgressBarEsportazione, which each starts after finishing. Both write
' the same seven cells per row, indexes 1 to 6 and 8, leaving out 0 and 7. EsportaTXT is reached
' from the Excel error handler when the user answers Yes.
Partial Public Class F_FEInviate
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any runtime failure from here on, including CreateObject when Excel cannot be started, jumps
    ''' to the errore label instead of throwing.
    ''' </summary>
    Sub EsportaInExcel()
        On Error GoTo errore

        ' With no rows the method stops before showing the dialog or starting Excel.
        If Me.Griglia.RowCount = 0 Then
            MsgBox("Attenzione, nessun record da esportare!", MsgBoxStyle.Critical)

            Exit Sub

        End If

        Dim riga As Integer
        Dim pathsave As String

        SaveFileDialog1.Filter = "File EXCEL|*.xlsx"
        SaveFileDialog1.FileName = "BelneNix_FEInviate"
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file xlsx"
        SaveFileDialog1.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        ' Cancelling the dialog leaves the disk and the progress bar untouched.
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            pathsave = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        'Recupera anche il percorso del file
        ProgressBarMenu.Maximum = Me.Griglia.RowCount
        ' Maximum equals the row count, so with 40 rows the loop ends with Value at 40 and the bar
        ' full.
        ProgressBarMenu.Value = 0 'Campo progress bar

        'se il file esiste lo cancella per poi rifarlo
        If System.IO.File.Exists(pathsave) Then
            ' The old file is removed so SaveAs writes a fresh workbook at the chosen path.
            System.IO.File.Delete(pathsave)
        End If

        Me.Cursor = Cursors.WaitCursor

        '____________________________________________


        Dim app_excel As Object, temp_workbook As Object, worksheet As Object

        'su app exel è possibile selezionare l'oggetto excel
        app_excel = CreateObject("Excel.Application")
        ' Worksheets is 1-based in Excel's object model, so index 1 is the first sheet of the new
        ' workbook.
        temp_workbook = app_excel.Workbooks.Add()

        worksheet = temp_workbook.Worksheets(1)

        'intestazione colonne
        worksheet.Range("A1").Value = "IdSdi"
        worksheet.Range("B1").Value = "Data Invio"
        worksheet.Range("C1").Value = "Prog."
        worksheet.Range("D1").Value = "Formato"
        worksheet.Range("E1").Value = "Destinatario"
        worksheet.Range("F1").Value = "Documento"
        worksheet.Range("G1").Value = "Esito"

        ' Setting ColumnWidth on a single cell resizes its whole column.
        worksheet.Range("A1").ColumnWidth = 15
        worksheet.Range("B1").ColumnWidth = 15
        worksheet.Range("C1").ColumnWidth = 8
        worksheet.Range("D1").ColumnWidth = 8
        worksheet.Range("E1").ColumnWidth = 80
        worksheet.Range("F1").ColumnWidth = 30
        worksheet.Range("G1").ColumnWidth = 25


        worksheet.Range("A1:B1:C1:D1:E1:F1:G1").Font.Bold = True

        worksheet.Range("A1:B1:C1:D1:E1:F1:G1").Interior.Color = Color.Gray
        worksheet.Range("A1:B1:C1:D1:E1:F1:G1").Font.Color = Color.White

        For riga = 0 To Me.Griglia.RowCount - 1
            Dim coordinate As String
            ' The row is set to text format before values are written, so Excel stores them as
            ' typed and does not reinterpret them; grid row 0 lands on sheet row 2 because row 1
            ' holds the headers.
            coordinate = "A" & riga + 2 & ":B" & riga + 2 & ":C" & riga + 2 & ":D" & riga + 2 & ":E" & riga + 2 & ":F" & riga + 2 & ":G" & riga + 2
            worksheet.Range(coordinate).NumberFormat = "@"

            coordinate = "A" & riga + 2
            worksheet.Range(coordinate).Value = Me.Griglia.Rows(riga).Cells(1).FormattedValue


            coordinate = "B" & riga + 2
            worksheet.Range(coordinate).Value = Me.Griglia.Rows(riga).Cells(2).FormattedValue

            coordinate = "C" & riga + 2
            worksheet.Range(coordinate).Value = Me.Griglia.Rows(riga).Cells(3).FormattedValue

            coordinate = "D" & riga + 2
            worksheet.Range(coordinate).Value = Me.Griglia.Rows(riga).Cells(4).FormattedValue

            coordinate = "E" & riga + 2
            worksheet.Range(coordinate).Value = Me.Griglia.Rows(riga).Cells(5).FormattedValue

            coordinate = "F" & riga + 2
            worksheet.Range(coordinate).Value = Me.Griglia.Rows(riga).Cells(6).FormattedValue

            coordinate = "G" & riga + 2
            ' Column G takes grid cell 8, so cell 7 never reaches the sheet.
            worksheet.Range(coordinate).Value = Me.Griglia.Rows(riga).Cells(8).FormattedValue

            ProgressBarMenu.Value = ProgressBarMenu.Value + 1
        Next riga

        temp_workbook.SaveAs(pathsave)
        ' Quit runs only on success; on the error path the handler does not call it.
        app_excel.Quit()
        Me.Cursor = Cursors.Default

        MsgBox("Esportazione completata!", MsgBoxStyle.Information)

        TimerProgressBarEsportazione.Start()

        Me.BringToFront()
        On Error GoTo 0
        Exit Sub

errore:
        Me.Cursor = Cursors.Default

        ' Error 57 gets a dedicated "file in use" message; any other error shows its number and
        ' description.
        If Err.Number() = 57 Then
            MsgBox("File in uso!", MsgBoxStyle.Critical)
        Else
            MsgBox("Esportazione completata con errori:" & vbCrLf & Err.Number() & " - " & Err.Description(), MsgBoxStyle.Exclamation)
        End If

        ' The text fallback uses the same rows, so a failed Excel export can still produce a file.
        If MsgBox("Esportare i dati in un file di testo?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            EsportaTXT()
        End If
    End Sub
    Sub EsportaTXT()

        SaveFileDialog1.Filter = "File TXT|*.txt"
        SaveFileDialog1.FileName = "BelneNix_FEInviate"
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file txt"
        SaveFileDialog1.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        Dim pathsave As String
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            pathsave = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        ProgressBarMenu.Maximum = Me.Griglia.RowCount
        ProgressBarMenu.Value = 0 'Campo progress bar

        If System.IO.File.Exists(pathsave) Then
            System.IO.File.Delete(pathsave)
        End If


        Dim riga As Integer

        Me.Cursor = Cursors.WaitCursor

        ' Append mode is used, but the file was deleted just above, so writing starts from an
        ' empty file.
        Dim objWriter As New System.IO.StreamWriter(pathsave, True)
        For riga = 0 To Me.Griglia.RowCount - 1
            ' Each line holds the seven fields with a semicolon after every one, including the
            ' last, and no header line.
            objWriter.WriteLine(Me.Griglia.Rows(riga).Cells(1).FormattedValue & ";" & Me.Griglia.Rows(riga).Cells(2).FormattedValue & ";" & Me.Griglia.Rows(riga).Cells(3).FormattedValue & ";" & Me.Griglia.Rows(riga).Cells(4).FormattedValue & ";" & Me.Griglia.Rows(riga).Cells(5).FormattedValue & ";" & Me.Griglia.Rows(riga).Cells(6).FormattedValue & ";" & Me.Griglia.Rows(riga).Cells(8).FormattedValue & ";")

            ProgressBarMenu.Value = ProgressBarMenu.Value + 1
        Next riga
        ' Close flushes the buffered text to disk; without it the final lines could be lost.
        objWriter.Close()

        Me.Cursor = Cursors.Default
        MsgBox("Esportazione completata!", MsgBoxStyle.Information)
        TimerProgressBarEsportazione.Start()
        Me.BringToFront()
        On Error GoTo 0

    End Sub

End Class
