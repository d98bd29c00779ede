' Exports the contents of two grids on this statistics form to files the user picks through the
' shared SaveFileDialog1. Both methods follow the same sequence: set up the dialog, stop on
' cancel, size ProgressBarMenu to the grid's row count, delete any existing file at the chosen
' path, write one output row per grid row while advancing the bar by one, then restore the cursor,
' confirm and start TimerProgressBarEsportazione. The text export writes semicolon-terminated
' fields from GrigliaIngresso. The Excel export drives Excel through late-bound COM to build a
' worksheet from GrigliaUscita, and on a trapped error offers EsportaTXTIvaUscita instead.
Partial Public Class F_StatisticheNEW
    Inherits System.Windows.Forms.Form

    Public Sub EsportaTXTDocumentiIngresso()
        SaveFileDialog1.Filter = "File TXT|*.txt"
        SaveFileDialog1.FileName = "BelneNix_DocumentiIngresso"
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file txt"
        SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        Dim riga As Integer
        Dim percorso As String
        ' Cancelling the dialog leaves the method without touching the progress bar or any file.
        If SaveFileDialog1.ShowDialog = DialogResult.OK Then
            percorso = SaveFileDialog1.FileName
        Else : Exit Sub
        End If
        ' The bar's maximum equals the row count and each row adds one, so the bar reaches exactly
        ' its maximum when the loop ends; with zero rows it stays at 0.
        ProgressBarMenu.Maximum = GrigliaIngresso.RowCount
        ProgressBarMenu.Value = 0
        If IO.File.Exists(percorso) Then
            IO.File.Delete(percorso)
        End If
        Cursor = Cursors.WaitCursor
        ' The writer is opened in append mode, but any existing file was just deleted, so it
        ' always starts on an empty file.
        Dim sw As New IO.StreamWriter(percorso, True)
        For riga = 0 To GrigliaIngresso.RowCount - 1
            ' Column 0 is never exported. When EsistenzaDocumentiConRitenutaTMP is True, cells 1
            ' to 9 are written, otherwise cells 1 to 8. Every field, including the last, is
            ' followed by a semicolon, so eight cells A to H become "A;B;C;D;E;F;G;H;".
            If EsistenzaDocumentiConRitenutaTMP = True Then
                sw.WriteLine(GrigliaIngresso.Rows.Item(riga).Cells(1).FormattedValue & ";" & GrigliaIngresso.Rows.Item(riga).Cells(2).FormattedValue & ";" & GrigliaIngresso.Rows.Item(riga).Cells(3).FormattedValue & ";" & GrigliaIngresso.Rows.Item(riga).Cells(4).FormattedValue & ";" & GrigliaIngresso.Rows.Item(riga).Cells(5).FormattedValue & ";" & GrigliaIngresso.Rows.Item(riga).Cells(6).FormattedValue & ";" & GrigliaIngresso.Rows.Item(riga).Cells(7).FormattedValue & ";" & GrigliaIngresso.Rows.Item(riga).Cells(8).FormattedValue & ";" & GrigliaIngresso.Rows.Item(riga).Cells(9).FormattedValue & ";")
            Else
                sw.WriteLine(GrigliaIngresso.Rows.Item(riga).Cells(1).FormattedValue & ";" & GrigliaIngresso.Rows.Item(riga).Cells(2).FormattedValue & ";" & GrigliaIngresso.Rows.Item(riga).Cells(3).FormattedValue & ";" & GrigliaIngresso.Rows.Item(riga).Cells(4).FormattedValue & ";" & GrigliaIngresso.Rows.Item(riga).Cells(5).FormattedValue & ";" & GrigliaIngresso.Rows.Item(riga).Cells(6).FormattedValue & ";" & GrigliaIngresso.Rows.Item(riga).Cells(7).FormattedValue & ";" & GrigliaIngresso.Rows.Item(riga).Cells(8).FormattedValue & ";")
            End If
            ProgressBarMenu.Value = ProgressBarMenu.Value + 1
        Next riga
        ' Closing flushes the buffered lines to disk; the file is not complete until this runs.
        sw.Close()
        'fine formattazione
        Cursor = Cursors.Default
        MsgBox("Esportazione completata!", MsgBoxStyle.Information)
        ' MsgBox is modal, so the timer starts only after the user dismisses the confirmation.
        TimerProgressBarEsportazione.Start()
        BringToFront()
        On Error GoTo 0
    End Sub

    Public Sub EsportaExcelIvaUscita()

        On Error GoTo Errore

        ' An empty grid is rejected before the dialog opens, so no file is deleted and no Excel
        ' instance is started.
        If GrigliaUscita.RowCount = 0 Then
            MsgBox("Attenzione, nessun record da esportare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        SaveFileDialog1.Filter = "File EXCEL|*.xlsx"
        SaveFileDialog1.FileName = "BelneNix_IvaUscita"
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file xlsx"
        SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        Dim riga As Integer
        Dim percorso As String
        If SaveFileDialog1.ShowDialog = DialogResult.OK Then
            percorso = SaveFileDialog1.FileName
        Else : Exit Sub
        End If
        ProgressBarMenu.Maximum = GrigliaUscita.RowCount
        ProgressBarMenu.Value = 0
        ' Any failure from here on, including a delete that cannot complete, jumps to the Errore
        ' handler.
        If IO.File.Exists(percorso) Then
            IO.File.Delete(percorso)
        End If

        Cursor = Cursors.WaitCursor
        Dim CellaTMP As String
        Dim applicazioneexcel
        Dim cartellaexcel

        ' CreateObject binds late to Excel, so Excel must be installed on the machine; all output
        ' goes to the first sheet of the new workbook.
        applicazioneexcel = CreateObject("Excel.Application")
        cartellaexcel = applicazioneexcel.Workbooks.Add

        'formattazione
        With cartellaexcel.Worksheets(1)
            'intestazione - nome colonne
            .Range("A1").Value = GrigliaUscita.Columns(0).HeaderText
            ' Row 1 holds the header texts of grid columns 0 to 4, one in each of columns A to E.
            .Range("B1").Value = GrigliaUscita.Columns(1).HeaderText
            .Range("C1").Value = GrigliaUscita.Columns(2).HeaderText
            .Range("D1").Value = GrigliaUscita.Columns(3).HeaderText
            .Range("E1").Value = GrigliaUscita.Columns(4).HeaderText
            'larghezza celle
            .Range("A1").ColumnWidth = 10
            .Range("B1").ColumnWidth = 10
            .Range("C1").ColumnWidth = 10
            .Range("D1").ColumnWidth = 10
            .Range("E1").ColumnWidth = 10
            'intestazione - stile e colore
            .Range("A1" & ":B1" & ":C1" & ":D1" & ":E1").Font.Bold = True
            .Range("A1" & ":B1" & ":C1" & ":D1" & ":E1").Interior.Color = ColorTranslator.ToOle(Color.Gray)
            .Range("A1" & ":B1" & ":C1" & ":D1" & ":E1").Font.Color = ColorTranslator.ToOle(Color.White)
            'contenuto
            For riga = 0 To GrigliaUscita.RowCount - 1
                ' Grid row riga lands on sheet row riga + 2, below the header, so grid row 0 goes
                ' to row 2 and grid row 5 to row 7. Column A gets the text format "@" so the
                ' department keeps its text form, while B to E take the shared g_FormatoNumeri.
                CellaTMP = "A" & riga + 2
                .Range(CellaTMP).NumberFormat = "@"
                CellaTMP = "B" & riga + 2 & ":C" & riga + 2 & ":D" & riga + 2 & ":E" & riga + 2
                .Range(CellaTMP).NumberFormat = g_FormatoNumeri
                'inserimento valori
                'dipartimento
                CellaTMP = "A" & riga + 2
                .Range(CellaTMP).Value = GrigliaUscita.Rows.Item(riga).Cells(0).FormattedValue
                'nr.documenti
                CellaTMP = "B" & riga + 2
                ' A value that converts to 0 is written as an empty string, leaving the cell blank
                ' instead of showing zero; columns C, D and E follow the same rule.
                If ConvertiInNumeroPerDB(GrigliaUscita.Rows.Item(riga).Cells(1).FormattedValue) = 0 Then
                    .Range(CellaTMP).Value = ""
                Else
                    .Range(CellaTMP).Value = ConvertiInNumeroPerDB(GrigliaUscita.Rows.Item(riga).Cells(1).FormattedValue)
                End If
                'imponibile
                CellaTMP = "C" & riga + 2
                If ConvertiInNumeroPerDB(GrigliaUscita.Rows.Item(riga).Cells(2).FormattedValue) = 0 Then
                    .Range(CellaTMP).Value = ""
                Else
                    .Range(CellaTMP).Value = ConvertiInNumeroPerDB(GrigliaUscita.Rows.Item(riga).Cells(2).FormattedValue)
                End If
                'iva
                CellaTMP = "D" & riga + 2
                If ConvertiInNumeroPerDB(GrigliaUscita.Rows.Item(riga).Cells(3).FormattedValue) = 0 Then
                    .Range(CellaTMP).Value = ""
                Else
                    .Range(CellaTMP).Value = ConvertiInNumeroPerDB(GrigliaUscita.Rows.Item(riga).Cells(3).FormattedValue)
                End If
                'totale
                CellaTMP = "E" & riga + 2
                If ConvertiInNumeroPerDB(GrigliaUscita.Rows.Item(riga).Cells(4).FormattedValue) = 0 Then
                    .Range(CellaTMP).Value = ""
                Else
                    .Range(CellaTMP).Value = ConvertiInNumeroPerDB(GrigliaUscita.Rows.Item(riga).Cells(4).FormattedValue)
                End If
                ProgressBarMenu.Value = ProgressBarMenu.Value + 1
            Next riga
        End With
        'salvataggio
        cartellaexcel.SaveAs(percorso)
        ' Quitting ends the Excel instance once the workbook has been saved to the chosen path.
        applicazioneexcel.Quit()
        'fine formattazione
        Cursor = Cursors.Default
        MsgBox("Esportazione completata!", MsgBoxStyle.Information)
        TimerProgressBarEsportazione.Start()
        BringToFront()
        On Error GoTo 0
        Exit Sub

' Control arrives here from any runtime error raised after On Error GoTo Errore.
Errore:
        Cursor = Cursors.Default
        ' Error number 57 gets the file-in-use message; every other error shows its number and
        ' description.
        If Err.Number = 57 Then
            MsgBox("File in uso!", MsgBoxStyle.Critical)
        Else
            MsgBox("Esportazione completata con errori:" & vbCrLf & Err.Number & " - " & Err.Description, MsgBoxStyle.Exclamation)
        End If
        ' Whatever the error, the user can fall back to a text export of the same data through
        ' EsportaTXTIvaUscita.
        If MsgBox("Esportare i dati in un file di testo?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            EsportaTXTIvaUscita()
        End If
    End Sub

End Class
