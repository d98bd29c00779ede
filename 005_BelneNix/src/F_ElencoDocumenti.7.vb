' Exports the rows of the Griglia grid to a file the user picks, either as semicolon-separated
' text or as an Excel workbook built through late-bound automation. Both export routines follow
' the same path: set up SaveFileDialog1 and stop if it is cancelled, size ProgressBarMenu to the
' row count, delete any existing file, write row by row while advancing the bar, then restore the
' cursor, confirm with a message and start TimerProgressBarEsportazione. The Excel routine adds an
' error handler that reports the failure and can offer a text export instead.
Imports System.IO

Partial Public Class F_ElencoDocumenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes grid cells 1 through 14 of every row, each followed by a semicolon, so a row gives 14
    ''' values and 14 separators; cell 0 is not written and no header line is produced.
    ''' </summary>
    Sub EsportaTXTStandard()
        SaveFileDialog1.Filter = "File TXT|*.txt"
        SaveFileDialog1.FileName = "BelneNix_ElencoDocumenti"
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file txt"
        SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

        Dim Posizione As String

        If SaveFileDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            Posizione = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        ' Maximum equals the row count and the loop adds one per row, so the bar ends exactly
        ' full; with zero rows the loop does nothing and an empty file is left.
        ProgressBarMenu.Maximum = Griglia.RowCount
        ProgressBarMenu.Value = 0

        If System.IO.File.Exists(Posizione) Then
            System.IO.File.Delete(Posizione)
        End If
        Me.Cursor = Cursors.WaitCursor
        ' The writer is opened in append mode, but the delete above means writing always starts
        ' from an empty file.
        Dim SW As New StreamWriter(Posizione, True)

        Dim RigaCorrente As Integer

        Dim xRigaTesto As String

        '*************************************
        '*         ESPORTAZIONE
        '*************************************

        For RigaCorrente = 0 To Griglia.RowCount - 1
            ' FormattedValue takes each cell's text as displayed in the grid, so the file matches
            ' what the user sees rather than the underlying cell values.
            xRigaTesto = Griglia.Rows(RigaCorrente).Cells(1).FormattedValue & ";" &
                        Griglia.Rows(RigaCorrente).Cells(2).FormattedValue & ";" &
                        Griglia.Rows(RigaCorrente).Cells(3).FormattedValue & ";" &
                        Griglia.Rows(RigaCorrente).Cells(4).FormattedValue & ";" &
                        Griglia.Rows(RigaCorrente).Cells(5).FormattedValue & ";" &
                        Griglia.Rows(RigaCorrente).Cells(6).FormattedValue & ";" &
                        Griglia.Rows(RigaCorrente).Cells(7).FormattedValue & ";" &
                        Griglia.Rows(RigaCorrente).Cells(8).FormattedValue & ";" &
                        Griglia.Rows(RigaCorrente).Cells(9).FormattedValue & ";" &
                        Griglia.Rows(RigaCorrente).Cells(10).FormattedValue & ";" &
                        Griglia.Rows(RigaCorrente).Cells(11).FormattedValue & ";" &
                        Griglia.Rows(RigaCorrente).Cells(12).FormattedValue & ";" &
                        Griglia.Rows(RigaCorrente).Cells(13).FormattedValue & ";" &
                        Griglia.Rows(RigaCorrente).Cells(14).FormattedValue & ";"
            SW.WriteLine(xRigaTesto)
            ProgressBarMenu.Value = ProgressBarMenu.Value + 1
        Next

        ' Closing the writer flushes the buffered lines to disk, and the success message is shown
        ' only after this.
        SW.Close()

        Me.Cursor = Cursors.Default

        MsgBox("Esportazione completata!", vbInformation)

        TimerProgressBarEsportazione.Start()

        Me.BringToFront()


        On Error GoTo 0


    End Sub

    Private Sub EsportazioneDatiAccompagnatori_Click(sender As Object, e As EventArgs) Handles EsportazioneDatiAccompagnatori.Click
        EsportaExcelDatiAccompagnatori()
    End Sub
    ''' <summary>
    ''' Builds a header row from the first seven grid column headers, then writes grid cells 0 to 6
    ''' of each row. An empty grid is refused with a message before any dialog opens.
    ''' </summary>
    Sub EsportaExcelDatiAccompagnatori()
        Dim RigaCorrente As Integer

        On Error GoTo errore

        If Griglia.RowCount = 0 Then
            MsgBox("Attenzione, nessun record da esportare!", vbCritical)
            Exit Sub
        End If

        SaveFileDialog1.Filter = "File EXCEL|*.xlsx"
        SaveFileDialog1.FileName = "BelneNix_ElencoDocumenti"
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file xlsx"
        SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

        Dim Posizione As String

        If SaveFileDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            Posizione = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        ProgressBarMenu.Maximum = Griglia.RowCount
        ProgressBarMenu.Value = 0

        If File.Exists(Posizione) Then
            File.Delete(Posizione)
        End If

        Me.Cursor = Cursors.WaitCursor

        'Dichiarazioni Excel


        Dim ExcelVB, Workbook, Worksheet

        Dim xCella As String

        '*************************************
        '*      APERTURA APPLICAZIONE
        '*************************************

        ExcelVB = CreateObject("Excel.Application")

        Workbook = ExcelVB.Workbooks.Add
        Worksheet = Workbook.Worksheets(1)

        Worksheet.Range("A1").Value = Griglia.Columns(0).HeaderText
        Worksheet.Range("B1").Value = Griglia.Columns(1).HeaderText
        Worksheet.Range("C1").Value = Griglia.Columns(2).HeaderText
        Worksheet.Range("D1").Value = Griglia.Columns(3).HeaderText
        Worksheet.Range("E1").Value = Griglia.Columns(4).HeaderText
        Worksheet.Range("F1").Value = Griglia.Columns(5).HeaderText
        Worksheet.Range("G1").Value = Griglia.Columns(6).HeaderText

        Worksheet.Range("A1").ColumnWidth = 10
        Worksheet.Range("B1").ColumnWidth = 70
        Worksheet.Range("C1").ColumnWidth = 15
        Worksheet.Range("D1").ColumnWidth = 15
        Worksheet.Range("E1").ColumnWidth = 10
        Worksheet.Range("F1").ColumnWidth = 10
        Worksheet.Range("G1").ColumnWidth = 10

        Worksheet.Range("A1:B1:C1:D1:E1:F1:G1").Font.Bold = True
        Worksheet.Range("A1:B1:C1:D1:E1:F1:G1").Interior.Color = Color.Gray
        Worksheet.Range("A1:B1:C1:D1:E1:F1:G1").Font.Color = Color.White


        ' Grid row n goes to sheet row n + 2 because sheet row 1 holds the headers; for example,
        ' RigaCorrente = 3 fills cells A5 through G5.
        For RigaCorrente = 0 To Griglia.RowCount - 1
            ' Columns A to D get the text format "@" before their values are written, so digit
            ' strings keep their text form. Columns E to G get the shared format g_FormatoNumeri.
            xCella = "A" & RigaCorrente + 2 & ":B" & RigaCorrente + 2 & ":C" & RigaCorrente + 2 & ":D" & RigaCorrente + 2
            Worksheet.Range(xCella).NumberFormat = "@"
            xCella = "E" & RigaCorrente + 2 & ":F" & RigaCorrente + 2 & ":G" & RigaCorrente + 2
            Worksheet.Range(xCella).NumberFormat = g_FormatoNumeri

            xCella = "A" & RigaCorrente + 2
            Worksheet.Range(xCella).Value = Griglia.Rows(RigaCorrente).Cells(0).FormattedValue
            xCella = "B" & RigaCorrente + 2
            Worksheet.Range(xCella).Value = Griglia.Rows(RigaCorrente).Cells(1).FormattedValue
            xCella = "C" & RigaCorrente + 2
            Worksheet.Range(xCella).Value = Griglia.Rows(RigaCorrente).Cells(2).FormattedValue
            xCella = "D" & RigaCorrente + 2
            Worksheet.Range(xCella).Value = Griglia.Rows(RigaCorrente).Cells(3).FormattedValue
            xCella = "E" & RigaCorrente + 2
            ' The last three columns pass through ConvertiInNumero before they are written, so
            ' that the number format set on E to G applies to what is stored.
            Worksheet.Range(xCella).Value = ConvertiInNumero(Griglia.Rows(RigaCorrente).Cells(4).FormattedValue)
            xCella = "F" & RigaCorrente + 2
            Worksheet.Range(xCella).Value = ConvertiInNumero(Griglia.Rows(RigaCorrente).Cells(5).FormattedValue)
            xCella = "G" & RigaCorrente + 2
            Worksheet.Range(xCella).Value = ConvertiInNumero(Griglia.Rows(RigaCorrente).Cells(6).FormattedValue)
            ProgressBarMenu.Value = ProgressBarMenu.Value + 1
        Next
        ' The workbook is saved to the chosen path before Excel is closed with Quit.
        Workbook.SaveAs(Posizione)
        ExcelVB.Quit()


        Me.Cursor = Cursors.Default

        MsgBox("Esportazione completata!", vbInformation)

        TimerProgressBarEsportazione.Start()

        Me.BringToFront()


        On Error GoTo 0

        Exit Sub
' A runtime error anywhere after the On Error statement lands here. The cursor is restored first.
' Error 57 gets the in-use message, and any other error shows its number and description. The user
' can then choose to export to text with EsportaTXTDatiAccompagnatori.
errore:
        Me.Cursor = Cursors.Default

        If Err.Number = 57 Then
            MsgBox("File in uso!", vbCritical)
        Else
            MsgBox("Esportazione completata con errori:" & vbCrLf & Err.Number & " - " & Err.Description, vbExclamation)
        End If
        If MsgBox("Esportare i dati in un file di testo?", vbYesNo + vbQuestion) = vbYes Then
            EsportaTXTDatiAccompagnatori()
        End If
    End Sub

End Class
