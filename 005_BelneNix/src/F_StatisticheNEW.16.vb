' Exports the four columns of the GrigliaUscita grid either to an Excel workbook, through
' late-bound COM automation, or to a semicolon-separated text file. Both routines ask for a
' destination through the shared SaveFileDialog1 and delete any existing file at that path. Each
' advances ProgressBarMenu one step per grid row and starts TimerProgressBarEsportazione after a
' successful write. When the Excel export raises a runtime error, its handler reports it and
' offers the text export as a fallback, so the text routine can run right after a failed workbook
' attempt.
Partial Public Class F_StatisticheNEW
    Inherits System.Windows.Forms.Form

    Public Sub EsportaExcelArticoliUscita()
        On Error GoTo ERR_ESP
        Dim Percorso, Cella As String
        Dim i As Integer
        ' Only the Excel export refuses an empty grid; the text export would just write an empty
        ' file.
        If GrigliaUscita.RowCount = 0 Then
            MsgBox("Attenzione, nessun record da esportare!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        SaveFileDialog1.Filter = "File EXCEL|*.xlsx"
        SaveFileDialog1.FileName = "BelneNix_ArticoliUscita"
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file xlsx"
        SaveFileDialog1.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Percorso = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If
        ' Setting Maximum to the row count lets the bar fill exactly with one increment per
        ' exported row.
        ProgressBarMenu.Maximum = GrigliaUscita.RowCount
        ProgressBarMenu.Value = 0
        ' A locked file makes Delete fail, and the error jumps to ERR_ESP.
        If IO.File.Exists(Percorso) Then
            IO.File.Delete(Percorso)
        End If
        Me.Cursor = Cursors.WaitCursor

        ' Late binding needs Excel installed at run time; if creating the object fails, control
        ' goes to ERR_ESP.
        Dim xlApp As [Object] = CreateObject("Excel.Application")
        ' create a new workbook 
        Dim xlWb As Object = xlApp.Workbooks.Add()
        Dim xlSheet As Object = xlWb.Worksheets(1)
        ' Row 1 of the sheet holds the grid's first four header texts, so data starts at row 2.
        xlSheet.Range("A1").Value = GrigliaUscita.Columns(0).HeaderText
        xlSheet.Range("B1").Value = GrigliaUscita.Columns(1).HeaderText
        xlSheet.Range("C1").Value = GrigliaUscita.Columns(2).HeaderText
        xlSheet.Range("D1").Value = GrigliaUscita.Columns(3).HeaderText
        xlSheet.Range("A1").ColumnWidth = 10
        xlSheet.Range("B1").ColumnWidth = 50
        xlSheet.Range("C1").ColumnWidth = 10
        xlSheet.Range("D1").ColumnWidth = 10
        xlSheet.Range("A1:B1:C1:D1").Font.Bold = True
        xlSheet.Range("A1:B1:C1:D1").Interior.Color = ColorTranslator.ToOle(Color.Gray)
        xlSheet.Range("A1:B1:C1:D1").Font.Color = ColorTranslator.ToOle(Color.White)
        For i = 0 To GrigliaUscita.RowCount - 1

            ' Grid row i lands on sheet row i+2. For example, i=0 formats A2:B2 as text ("@") and
            ' C2:D2 with the quantity format in g_FormatoQta.
            Cella = "A" + CStr(i + 2) + ":B" + CStr(i + 2)
            xlSheet.Range(Cella).NumberFormat = "@"
            Cella = "C" + CStr(i + 2) + ":D" + CStr(i + 2)
            xlSheet.Range(Cella).NumberFormat = g_FormatoQta
            Cella = "A" + CStr(i + 2)
            xlSheet.Range(Cella).Value = GrigliaUscita.Rows(i).Cells(0).FormattedValue
            Cella = "B" + CStr(i + 2)
            xlSheet.Range(Cella).Value = GrigliaUscita.Rows(i).Cells(1).FormattedValue
            Cella = "C" + CStr(i + 2)
            ' A quantity that converts to zero is written as an empty cell, so zero quantities
            ' appear blank. Any other quantity is stored as the converted number, not the
            ' displayed text.
            If ConvertiInNumeroPerDB(GrigliaUscita.Rows(i).Cells(2).FormattedValue) = 0 Then
                xlSheet.Range(Cella).Value = ""
            Else
                xlSheet.Range(Cella).Value = ConvertiInNumeroPerDB(GrigliaUscita.Rows(i).Cells(2).FormattedValue)
            End If

            Cella = "D" + CStr(i + 2)
            If ConvertiInNumeroPerDB(GrigliaUscita.Rows(i).Cells(3).FormattedValue) = 0 Then
                xlSheet.Range(Cella).Value = ""
            Else
                xlSheet.Range(Cella).Value = ConvertiInNumeroPerDB(GrigliaUscita.Rows(i).Cells(3).FormattedValue)
            End If
            ProgressBarMenu.value = ProgressBarMenu.value + 1
        Next i
        ' saves the workbook 
        xlWb.SaveAs(Percorso)
        ' Quitting after SaveAs closes the Excel instance created above.
        xlApp.Quit()
        Me.Cursor = Cursors.Default
        MsgBox("Esportazione completata!", MsgBoxStyle.Information)
        TimerProgressBarEsportazione.Start()
        Me.BringToFront()


        On Error GoTo 0
        Exit Sub
ERR_ESP:
        Me.Cursor = Cursors.Default
        ' Error 57 is reported as a file in use. Any other error shows its number and description.
        If Err.Number = 57 Then
            MsgBox("File in uso!", MsgBoxStyle.Critical)
        Else
            MsgBox("Esportazione completata con errori:" + Chr(13) + Chr(10) & Err.Number & " - " & Err.Description, MsgBoxStyle.Exclamation)
        End If
        ' Choosing Yes runs the text export, which opens the save dialog again.
        If MsgBox("Esportare i dati in un file di testo?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbYes Then
            EsportaTXTArticoliUscita()
        End If
    End Sub

    Public Sub EsportaTXTArticoliUscita()
        On Error GoTo ERR_ESP_TXT
        Dim Percorso As String
        Dim i As Integer

        SaveFileDialog1.Filter = "File TXT|*.txt"
        SaveFileDialog1.FileName = "BelneNix_ArticoliUscita"
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file txt"
        SaveFileDialog1.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Percorso = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If
        ProgressBarMenu.Maximum = GrigliaUscita.RowCount
        ProgressBarMenu.Value = 0
        If IO.File.Exists(Percorso) Then
            IO.File.Delete(Percorso)
        End If
        Me.Cursor = Cursors.WaitCursor

        ' The file was deleted just before, so opening it in append mode still starts from an
        ' empty file.
        Dim objWriter As New System.IO.StreamWriter(Percorso, True)
        For i = 0 To GrigliaUscita.RowCount - 1

            ' Each line carries the four displayed cell values, each followed by a semicolon, e.g.
            ' "code;description;qty1;qty2;". Unlike the Excel export, there is no header line and
            ' zero quantities are written as shown.
            objWriter.WriteLine(GrigliaUscita.Rows(i).Cells(0).FormattedValue & ";" & _
                                GrigliaUscita.Rows(i).Cells(1).FormattedValue & ";" & _
                                GrigliaUscita.Rows(i).Cells(2).FormattedValue & ";" & _
                                GrigliaUscita.Rows(i).Cells(3).FormattedValue & ";")
            ProgressBarMenu.value = ProgressBarMenu.value + 1
        Next i
        objWriter.Close()
        Me.Cursor = Cursors.Default
        MsgBox("Esportazione completata!", MsgBoxStyle.Information)
        TimerProgressBarEsportazione.Start()
        Me.BringToFront()

        On Error GoTo 0
        Exit Sub
ERR_ESP_TXT:
    End Sub


End Class
