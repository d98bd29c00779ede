' Exports the contents of two data grids, GrigliaUscita and GrigliaIngresso, to files the user
' picks through the shared SaveFileDialog1. Each export asks for a path, deletes any existing file
' at that path, and writes one output line or sheet row per grid row while advancing
' ProgressBarMenu. It then shows a completion message, starts TimerProgressBarEsportazione and
' brings the form to the front. The text exports write the first five formatted cell values
' separated by semicolons. The Excel export drives Excel through late-bound COM automation and, on
' a runtime error, offers the text export of the same grid as a fallback.
Partial Public Class F_StatisticheNEW
    Inherits System.Windows.Forms.Form

#Region "TXT"

    ''' <summary>
    ''' Writes only columns 0 to 4 of GrigliaUscita, one line per grid row. There is no empty-grid
    ''' check here, so a grid with zero rows produces an empty file.
    ''' </summary>
    Public Sub EsportaTXTIvaUscita()

        Dim Percorso As String

        SaveFileDialog1.Filter = "File TXT|*.txt"
        SaveFileDialog1.FileName = "BelneNix_IvaUscita"
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file txt"
        SaveFileDialog1.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        ' Cancelling the dialog leaves before the progress bar, the cursor or any file is touched.
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Percorso = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        Dim Indice As Integer

        ' Maximum equals the row count and the loop adds exactly one per row, so the bar ends full
        ' without exceeding Maximum. For example, 40 rows end at Value 40.
        ProgressBarMenu.Maximum = GrigliaUscita.RowCount
        ProgressBarMenu.Value = 0
        ' The writer below opens in append mode, so deleting the file first keeps earlier content
        ' out of the new export.
        If System.IO.File.Exists(Percorso) = True Then
            System.IO.File.Delete(Percorso)
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim objWriter As New System.IO.StreamWriter(Percorso, True)
        For Indice = 0 To GrigliaUscita.RowCount - 1
            ' Every field, including the last one, is followed by a semicolon, so cells A, 10, 2,
            ' 12, 0 become "A;10;2;12;0;". FormattedValue writes the text as displayed in the
            ' grid.
            objWriter.WriteLine(GrigliaUscita.Rows(Indice).Cells(0).FormattedValue & ";" & _
                                GrigliaUscita.Rows(Indice).Cells(1).FormattedValue & ";" & _
                                GrigliaUscita.Rows(Indice).Cells(2).FormattedValue & ";" & _
                                GrigliaUscita.Rows(Indice).Cells(3).FormattedValue & ";" & _
                                GrigliaUscita.Rows(Indice).Cells(4).FormattedValue & ";")
            ProgressBarMenu.Value = (ProgressBarMenu.Value) + 1
        Next

        objWriter.Close()

        Me.Cursor = Cursors.Default

        MsgBox("Esportazione completata!", MsgBoxStyle.Information)

        ' MsgBox is modal, so the timer starts only after the user closes the message.
        TimerProgressBarEsportazione.Start()
        Me.BringToFront()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Builds a new workbook with a header row taken from the column headers, followed by one sheet
    ''' row per row of GrigliaIngresso.
    ''' </summary>
    Public Sub EsportaExcelIvaIngresso()

        Dim Indice As Integer
        Dim NomeCella As String
        Dim ExcelApp As Object
        Dim Workbook As Object
        Dim Worksheet As Object
        Dim Percorso As String

        ' From here on, any runtime error, including a COM failure raised by Excel, jumps to
        ' ErrExit.
        On Error GoTo ErrExit

        ' The empty-grid check runs before the save dialog, so nothing is asked when there is
        ' nothing to export.
        If GrigliaIngresso.RowCount = 0 Then
            Call MsgBox("Attenzione, nessun record da esportare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        SaveFileDialog1.Filter = "File EXCEL|*.xlsx"
        SaveFileDialog1.FileName = "BelneNix_IvaIngresso"
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file xlsx"
        SaveFileDialog1.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Percorso = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        ProgressBarMenu.Maximum = GrigliaIngresso.RowCount
        ProgressBarMenu.Value = 0
        If System.IO.File.Exists(Percorso) = True Then
            System.IO.File.Delete(Percorso)
        End If

        Me.Cursor = Cursors.WaitCursor

        ' The Object variables make every Excel call resolve at run time. If Excel is not
        ' installed, CreateObject raises an error that lands in ErrExit.
        ExcelApp = CreateObject("Excel.Application")

        'apre un nuovo foglio di lavoro:
        Workbook = ExcelApp.Workbooks.Add
        Worksheet = Workbook.Worksheets(1)

        'imposta gli intestatori:
        Worksheet.Range("A1").Value = GrigliaIngresso.Columns(0).HeaderText
        Worksheet.Range("B1").Value = GrigliaIngresso.Columns(1).HeaderText
        Worksheet.Range("C1").Value = GrigliaIngresso.Columns(2).HeaderText
        Worksheet.Range("D1").Value = GrigliaIngresso.Columns(3).HeaderText
        Worksheet.Range("E1").Value = GrigliaIngresso.Columns(4).HeaderText

        'imposta le dimensioni delle colonne:
        Worksheet.Range("A1").ColumnWidth = 10
        Worksheet.Range("B1").ColumnWidth = 10
        Worksheet.Range("C1").ColumnWidth = 10
        Worksheet.Range("D1").ColumnWidth = 10
        Worksheet.Range("E1").ColumnWidth = 10

        'imposta la formattazione grassetto per la prima riga:
        Worksheet.Range("A1:B1:C1:D1:E1").Font.Bold = True
        Worksheet.Range("A1:B1:C1:D1:E1").Interior.Color = Color.Gray
        Worksheet.Range("A1:B1:C1:D1:E1").Font.Color = Color.White

        ' Grid row Indice goes to sheet row Indice + 2 because row 1 holds the headers. For
        ' example, Indice 0 fills A2 to E2.
        For Indice = 0 To GrigliaIngresso.RowCount - 1

            NomeCella = "A" & Indice + 2

            ' The text format "@" is set before the value is written, so Excel keeps the column A
            ' value as a string instead of reinterpreting it.
            Worksheet.Range(NomeCella).NumberFormat = "@"
            Worksheet.Range("B" & Indice + 2 & ":" & "C" & Indice + 2 & ":" & "D" & Indice + 2 & ":" & "E" & Indice + 2).NumberFormat = g_FormatoNumeri

            'aggiorna lo stato di esportazione:
            NomeCella = "A" & Indice + 2
            Worksheet.Range(NomeCella).Value = GrigliaIngresso.Rows(Indice).Cells(0).FormattedValue

            NomeCella = "B" & Indice + 2
            ' A value whose ConvertiInNumeroPerDB result equals 0 is written as an empty string,
            ' so zeros appear as blank cells. A non-zero value is converted twice, once for the
            ' test and once for the write.
            If ConvertiInNumeroPerDB(GrigliaIngresso.Rows(Indice).Cells(1).FormattedValue) = 0 Then
                Worksheet.Range(NomeCella).Value = ""
            Else
                Worksheet.Range(NomeCella).Value = ConvertiInNumeroPerDB(GrigliaIngresso.Rows(Indice).Cells(1).FormattedValue)
            End If

            NomeCella = "C" & Indice + 2
            If ConvertiInNumeroPerDB(GrigliaIngresso.Rows(Indice).Cells(2).FormattedValue) = 0 Then
                Worksheet.Range(NomeCella).Value = ""
            Else
                Worksheet.Range(NomeCella).Value = ConvertiInNumeroPerDB(GrigliaIngresso.Rows(Indice).Cells(2).FormattedValue)
            End If

            NomeCella = "D" & Indice + 2
            If ConvertiInNumeroPerDB(GrigliaIngresso.Rows(Indice).Cells(3).FormattedValue) = 0 Then
                Worksheet.Range(NomeCella).Value = ""
            Else
                Worksheet.Range(NomeCella).Value = ConvertiInNumeroPerDB(GrigliaIngresso.Rows(Indice).Cells(3).FormattedValue)
            End If

            NomeCella = "E" & Indice + 2
            If ConvertiInNumeroPerDB(GrigliaIngresso.Rows(Indice).Cells(4).FormattedValue) = 0 Then
                Worksheet.Range(NomeCella).Value = ""
            Else
                Worksheet.Range(NomeCella).Value = ConvertiInNumeroPerDB(GrigliaIngresso.Rows(Indice).Cells(4).FormattedValue)
            End If

            ProgressBarMenu.Value = (ProgressBarMenu.Value) + 1
        Next

        ' Because of the earlier delete, SaveAs does not meet an existing file at the chosen path.
        Workbook.SaveAs(Percorso)
        ExcelApp.Quit()

        Me.Cursor = Cursors.Default

        MsgBox("Esportazione completata!", MsgBoxStyle.Information)
        TimerProgressBarEsportazione.Start()
        Me.BringToFront()

        On Error GoTo 0
        ' Exit Sub keeps a normal completion from falling through into ErrExit.
        Exit Sub

ErrExit:
        ' Restores the cursor, since the error may have occurred after it was set to the wait
        ' cursor.
        Me.Cursor = Cursors.Default
        ' Error 57 is reported as the file being in use. Any other error shows its number and
        ' description.
        If Err.Number = 57 Then
            MsgBox("File in uso!", MsgBoxStyle.Critical)
        Else
            MsgBox("Esportazione completata con errori:" & vbNewLine & Err.Number & " - " & Err.Description, MsgBoxStyle.Exclamation)
        End If
        ' Answering Yes runs the text export of the same grid, which opens its own save dialog.
        If MsgBox("Esportare i dati in un file di testo?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = vbYes Then
            EsportaTXTIvaIngresso()
        End If
    End Sub

    ''' <summary>
    ''' Follows the same steps as EsportaTXTIvaUscita, but reads GrigliaIngresso and proposes its
    ''' own default file name.
    ''' </summary>
    Public Sub EsportaTXTIvaIngresso()

        Dim Percorso As String

        SaveFileDialog1.Filter = "File TXT|*.txt"
        SaveFileDialog1.FileName = "BelneNix_IvaIngresso"
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file txt"
        SaveFileDialog1.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Percorso = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        Dim Indice As Integer

        ProgressBarMenu.Maximum = GrigliaIngresso.RowCount
        ProgressBarMenu.Value = 0
        If System.IO.File.Exists(Percorso) = True Then
            System.IO.File.Delete(Percorso)
        End If

        Me.Cursor = Cursors.WaitCursor

        ' Append mode is harmless here because any existing file was deleted just above.
        Dim objWriter As New System.IO.StreamWriter(Percorso, True)
        For Indice = 0 To GrigliaIngresso.RowCount - 1
            objWriter.WriteLine(GrigliaIngresso.Rows(Indice).Cells(0).FormattedValue & ";" & _
                                GrigliaIngresso.Rows(Indice).Cells(1).FormattedValue & ";" & _
                                GrigliaIngresso.Rows(Indice).Cells(2).FormattedValue & ";" & _
                                GrigliaIngresso.Rows(Indice).Cells(3).FormattedValue & ";" & _
                                GrigliaIngresso.Rows(Indice).Cells(4).FormattedValue & ";")
            ProgressBarMenu.Value = (ProgressBarMenu.Value) + 1
        Next

        objWriter.Close()

        Me.Cursor = Cursors.Default

        MsgBox("Esportazione completata!", MsgBoxStyle.Information)

        TimerProgressBarEsportazione.Start()
        Me.BringToFront()
        On Error GoTo 0
    End Sub

#End Region

End Class
