' Exports the rows of the Griglia grid to a new Excel workbook through late-bound COM automation.
' EsportaExcel asks for a target path and removes any file already there. It writes a header row
' plus grid columns 2 to 8 into sheet columns A to G, advancing ProgressBarMenu once per row, then
' saves and quits Excel. Any runtime error jumps to one handler, which reports it and offers
' EsportaTXT as a fallback export.
Imports BelneNix.ProgressBarProgressivo
Imports System.Drawing.Printing
Imports ActiveReports.Viewer
Imports ActiveReports.Export.Pdf

Partial Public Class F_RegistroIva
    Inherits Form

    Sub EsportaExcel()
        On Error GoTo errore
        ' An empty grid stops here, before any dialog opens or Excel starts.
        If Griglia.RowCount = 0 Then
            MsgBox("Attenzione, nessun record da esportare!", MsgBoxStyle.Critical)
            Exit Sub
        Else
            SaveFileDialog1.Filter = "File EXCEL|*.xlsx"
            SaveFileDialog1.FileName = "BelneNix_LiquidazioneIva"
            SaveFileDialog1.Title = "Seleziona percorso salvataggio file xlsx"
            SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            ' Choosing Cancel leaves the method, so the rest only runs with a confirmed path.
            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim NomeDelFile As String
                NomeDelFile = SaveFileDialog1.FileName
            Else
                Exit Sub
            End If
        End If
        Dim NomeFile As String = SaveFileDialog1.FileName
        'Show barra di stato
        ProgressBarMenu.Maximum = Griglia.RowCount
        ' The maximum equals the row count and the loop adds one per row, so the bar ends exactly
        ' full on success.
        ProgressBarMenu.Value = 0

        ' Removing the existing file first means SaveAs writes to a free path. If the delete
        ' itself fails, control goes straight to the errore handler.
        If System.IO.File.Exists(NomeFile) = True Then ' se il file esiste lo cancella
            System.IO.File.Delete(NomeFile)
        End If
        Me.Cursor = Cursors.WaitCursor
        ' CreateObject needs Excel to be installed on the machine; if it cannot start, control
        ' jumps to errore.
        Dim appExcel = CreateObject("Excel.Application")
        Dim wb = appExcel.Workbooks.Add
        'Riferimento al foglio1
        Dim sheetX = wb.Worksheets(1)
        'Scrivere i nomi delle colonne
        sheetX.Range("A1").Value = Griglia.Columns(2).HeaderText   'n° fattura
        ' Headers copy the grid's own header texts for columns 2 to 8, so grid columns 0 and 1 are
        ' never exported.
        sheetX.Range("B1").Value = Griglia.Columns(3).HeaderText   'data documento
        sheetX.Range("C1").Value = Griglia.Columns(4).HeaderText   'ragione sociale
        sheetX.Range("D1").Value = Griglia.Columns(5).HeaderText   'imponibile iva
        sheetX.Range("E1").Value = Griglia.Columns(6).HeaderText   'Imposta
        sheetX.Range("F1").Value = Griglia.Columns(7).HeaderText   'Totale
        sheetX.Range("G1").Value = Griglia.Columns(8).HeaderText   'Data scadenza
        ' Column A is made wide and B to G narrow; widths apply to whole sheet columns even though
        ' they are set through row 1.
        sheetX.Range("A1").ColumnWidth = 50
        sheetX.Range("B1").ColumnWidth = 10
        sheetX.Range("C1").ColumnWidth = 10
        sheetX.Range("D1").ColumnWidth = 10
        sheetX.Range("E1").ColumnWidth = 10
        sheetX.Range("F1").ColumnWidth = 10
        sheetX.Range("G1").ColumnWidth = 10

        ' Header row styling is bold white text on a gray fill.
        sheetX.Range("A1:B1:C1:D1:E1:F1:G1").Font.Bold = True
        sheetX.Range("A1:B1:C1:D1:E1:F1:G1").Interior.Color = Color.Gray
        sheetX.Range("A1:B1:C1:D1:E1:F1:G1").Font.Color = Color.White


        ' Grid row n goes to sheet row n + 2, because row 1 holds the headers; for example, grid
        ' row 4 fills A6:G6.
        For row = 0 To Griglia.RowCount - 1
            Dim NomeCella As String = "A" & row + 2
            ' Column A is text-formatted so values are kept as written, while B to G use the
            ' shared g_FormatoNumeri format.
            sheetX.Range(NomeCella).NumberFormat = "@"
            NomeCella = "B" & row + 2 & ":C" & row + 2 & ":D" & row + 2 & ":E" & row + 2 & ":F" & row + 2 & ":G" & row + 2
            sheetX.Range(NomeCella).NumberFormat = g_FormatoNumeri

            'creo il file in formato xlsx
            'numeri protocollo
            If Griglia.Rows(row).Cells(3).FormattedValue = "" And Griglia.Rows(row).Cells(4).FormattedValue = "" And Griglia.Rows(row).Cells(5).FormattedValue = "" And Griglia.Rows(row).Cells(6).FormattedValue = "" And Griglia.Rows(row).Cells(7).FormattedValue = "" And Griglia.Rows(row).Cells(8).FormattedValue = "" Then 'in grassetto solo quelli ricevuti
                NomeCella = "A" & row + 2
                sheetX.Range(NomeCella).Font.bold = True
            Else
                NomeCella = "A" & row + 2
                sheetX.Range(NomeCella).Font.bold = False
            End If

            NomeCella = "A" & row + 2
            sheetX.Range(NomeCella).Value = Griglia.Rows(row).Cells(2).FormattedValue
            ' Cells B to G follow one rule: a value that ConvertiInNumeroPerDB turns into 0 is
            ' written as empty text, so zeros appear as blank cells. Any other result is written
            ' as the number.
            If ConvertiInNumeroPerDB(Griglia.Rows(row).Cells(3).FormattedValue) <> 0 Then
                NomeCella = "B" & row + 2
                sheetX.Range(NomeCella).Value = ConvertiInNumeroPerDB(Griglia.Rows(row).Cells(3).FormattedValue)
            Else
                NomeCella = "B" & row + 2
                sheetX.Range(NomeCella).Value = ""
            End If
            If ConvertiInNumeroPerDB(Griglia.Rows(row).Cells(4).FormattedValue) <> 0 Then
                NomeCella = "C" & row + 2
                sheetX.Range(NomeCella).Value = ConvertiInNumeroPerDB(Griglia.Rows(row).Cells(4).FormattedValue)
            Else
                NomeCella = "C" & row + 2
                sheetX.Range(NomeCella).Value = ""
            End If
            If ConvertiInNumeroPerDB(Griglia.Rows(row).Cells(5).FormattedValue) <> 0 Then
                NomeCella = "D" & row + 2
                sheetX.Range(NomeCella).Value = ConvertiInNumeroPerDB(Griglia.Rows(row).Cells(5).FormattedValue)
            Else
                NomeCella = "D" & row + 2
                sheetX.Range(NomeCella).Value = ""
            End If
            If ConvertiInNumeroPerDB(Griglia.Rows(row).Cells(6).FormattedValue) <> 0 Then
                NomeCella = "E" & row + 2
                sheetX.Range(NomeCella).Value = ConvertiInNumeroPerDB(Griglia.Rows(row).Cells(6).FormattedValue)
            Else
                NomeCella = "E" & row + 2
                sheetX.Range(NomeCella).Value = ""
            End If
            If ConvertiInNumeroPerDB(Griglia.Rows(row).Cells(7).FormattedValue) <> 0 Then
                NomeCella = "F" & row + 2
                sheetX.Range(NomeCella).Value = ConvertiInNumeroPerDB(Griglia.Rows(row).Cells(7).FormattedValue)
            Else
                NomeCella = "F" & row + 2
                sheetX.Range(NomeCella).Value = ""
            End If
            If ConvertiInNumeroPerDB(Griglia.Rows(row).Cells(8).FormattedValue) <> 0 Then
                NomeCella = "G" & row + 2
                sheetX.Range(NomeCella).Value = ConvertiInNumeroPerDB(Griglia.Rows(row).Cells(8).FormattedValue)
            Else
                NomeCella = "G" & row + 2
                sheetX.Range(NomeCella).Value = ""
            End If
            ' The bar moves forward once per exported grid row.
            ProgressBarMenu.Value = ProgressBarMenu.Value + 1
        Next

        ' Only the successful path saves to the chosen file and closes the Excel instance.
        wb.SaveAs(NomeFile)
        appExcel.Quit()
        Me.Cursor = Cursors.Default
        MsgBox("Esportazione completata!", MsgBoxStyle.Information)
        ' The timer is started only after a completed export.
        Me.TimerProgressBarEsportazione.Start()
        BringToFront()
        ' Exit Sub keeps the success path from falling through into the error handler.
        Exit Sub
errore:
        Me.Cursor = Cursors.Default
        ' Error 57 gets its own message; any other error shows its number and description.
        If Err.Number = 57 Then
            MsgBox("File in uso!", MsgBoxStyle.Critical)
        Else
            MsgBox("Esportazione completata con errori:" & vbCrLf & Err.Number & " - " & Err.Description, MsgBoxStyle.Exclamation)
        End If
        ' Whatever the error, the user can still save the data with the text export instead.
        If MsgBox("Esportare i dati in un file di testo?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            EsportaTXT()
        End If
    End Sub

End Class
