' Code for a bill-of-materials form that exports the component grid GrigliaComponenti, either to
' an Excel workbook through late-bound COM automation or to a semicolon-separated text file. Both
' exports use the same save dialog, progress bar and wait cursor. Both write grid columns 2, 3, 4,
' 5 and 7, plus column 8 only while it is visible. If the Excel export fails, it offers the text
' export as a fallback. The class also turns price-list display names into column names, and it
' keeps the article grid from showing a selection.
Partial Public Class F_DistintaBase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps a price-list display name to its price column name, for example "Vendita 3" becomes
    ''' "PrezzoVendita3". Any text not listed, including "Vendita 6" or a different case, returns an
    ''' empty string.
    ''' </summary>
    Public Function TraduciListino(ByVal StringaTMP As String) As String
        Dim StringaListino As String = ""
        Select Case StringaTMP
            Case "Acquisto"
                StringaListino = "PrezzoAcquisto"
            Case "Vendita 1"
                StringaListino = "PrezzoVendita1"
            Case "Vendita 2"
                StringaListino = "PrezzoVendita2"
            Case "Vendita 3"
                StringaListino = "PrezzoVendita3"
            Case "Vendita 4"
                StringaListino = "PrezzoVendita4"
            Case "Vendita 5"
                StringaListino = "PrezzoVendita5"
            Case Else
                StringaListino = ""
        End Select

        Return StringaListino
    End Function

    Private Sub GrigliaArticoli_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrigliaArticoli.SelectionChanged
        ' Every selection change is cleared at once, so GrigliaArticoli never shows a highlighted
        ' row.
        GrigliaArticoli.ClearSelection()
    End Sub

    Public Sub EsportaArticoliFileExcel()
        Dim Intero As Integer
        Dim Cella As String
        'Se incontra un errore
        On Error GoTo LblErrori

        If GrigliaComponenti.RowCount = 0 Then
            MsgBox("Attenzione, nessun record da esportare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Me.SaveFileDialog1.Filter = "File EXCEL|*.xlsx"
        ' The suggested file name ends with the current CodiceArticoloTMP, so each article's
        ' export gets its own default name.
        Me.SaveFileDialog1.FileName = "BelneNix_DistintaArticolo_" + CodiceArticoloTMP
        Me.SaveFileDialog1.Title = "Seleziona percorso salvataggio file xlsx"
        Me.SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

        Dim PercorsoFile As String

        If Me.SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            PercorsoFile = Me.SaveFileDialog1.FileName
        Else
            ' Cancelling the dialog leaves the disk and the progress bar untouched.
            Exit Sub
        End If

        ' The loop adds one step per grid row, so the bar ends exactly at its maximum.
        Me.ProgressBarMenu.Maximum = GrigliaComponenti.RowCount
        Me.ProgressBarMenu.Value = 0

        If System.IO.File.Exists(PercorsoFile) Then
            ' The old file is removed first so SaveAs creates a new file rather than meeting an
            ' existing one.
            System.IO.File.Delete(PercorsoFile)
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim oApp, oBook, oSheet As Object
        ' The objects are declared As Object, so every Excel call is resolved at run time and
        ' needs Excel installed on the machine.
        oApp = CreateObject("Excel.Application")

        oBook = oApp.Workbooks.Add

        oSheet = oBook.Worksheets(1)

        ' Grid column 6 is skipped. Column E gets a fixed header, and its values come from grid
        ' column 7.
        oSheet.Range("A1").Value = GrigliaComponenti.Columns(2).HeaderText
        oSheet.Range("B1").Value = GrigliaComponenti.Columns(3).HeaderText
        oSheet.Range("C1").Value = GrigliaComponenti.Columns(4).HeaderText
        oSheet.Range("D1").Value = GrigliaComponenti.Columns(5).HeaderText
        oSheet.Range("E1").Value = "Imponibile Un."
        If GrigliaComponenti.Columns(8).Visible = True Then
            oSheet.Range("F1").Value = GrigliaComponenti.Columns(8).HeaderText
        End If

        oSheet.Range("A1").ColumnWidth = 10
        oSheet.Range("B1").ColumnWidth = 70
        oSheet.Range("C1").ColumnWidth = 10
        oSheet.Range("D1").ColumnWidth = 10
        oSheet.Range("E1").ColumnWidth = 15
        If GrigliaComponenti.Columns(8).Visible = True Then
            oSheet.Range("F1").ColumnWidth = 20
        End If
        If GrigliaComponenti.Columns(8).Visible = True Then
            ' The header styling covers column F only when column 8 is shown, which matches the
            ' columns actually filled.
            oSheet.Range("A1:B1:C1:D1:E1:F1").Font.Bold = True
            oSheet.Range("A1:B1:C1:D1:E1:F1").Interior.Color = Color.Gray
            oSheet.Range("A1:B1:C1:D1:E1:F1").Font.Color = Color.White
        Else
            oSheet.Range("A1:B1:C1:D1:E1").Font.Bold = True
            oSheet.Range("A1:B1:C1:D1:E1").Interior.Color = Color.Gray
            oSheet.Range("A1:B1:C1:D1:E1").Font.Color = Color.White
        End If

        For Intero = 0 To GrigliaComponenti.RowCount - 1
            ' Grid row Intero is written to sheet row Intero + 2 because row 1 holds the headers,
            ' so grid row 0 lands on row 2. The text format is set here first; the D and E formats
            ' follow it so their number formats take effect over it.
            Cella = "A" & Intero + 2 & ":B" & Intero + 2 & ":C" & Intero + 2 & ":F" & Intero + 2
            oSheet.Range(Cella).NumberFormat = "@"
            Cella = "D" & Intero + 2
            oSheet.Range(Cella).NumberFormat = g_FormatoQta
            Cella = "E" & Intero + 2
            oSheet.Range(Cella).NumberFormat = g_FormatoNumeri
            Cella = "A" & Intero + 2
            oSheet.Range(Cella).Value = GrigliaComponenti.Rows(Intero).Cells(2).FormattedValue
            Cella = "B" & Intero + 2
            oSheet.Range(Cella).Value = GrigliaComponenti.Rows(Intero).Cells(3).FormattedValue
            Cella = "C" & Intero + 2
            oSheet.Range(Cella).Value = GrigliaComponenti.Rows(Intero).Cells(4).FormattedValue
            Cella = "D" & Intero + 2
            ' Only the quantity (D) and the unit value (E) go through ConvertiInNumero. Columns
            ' A–C and F receive the grid's formatted text as it is.
            oSheet.Range(Cella).Value = ConvertiInNumero(GrigliaComponenti.Rows(Intero).Cells(5).FormattedValue)
            Cella = "E" & Intero + 2
            oSheet.Range(Cella).Value = ConvertiInNumero(GrigliaComponenti.Rows(Intero).Cells(7).FormattedValue)
            If GrigliaComponenti.Columns(8).Visible = True Then
                Cella = "F" & Intero + 2
                oSheet.Range(Cella).Value = GrigliaComponenti.Rows(Intero).Cells(8).FormattedValue
            End If

            Me.ProgressBarMenu.Value = Me.ProgressBarMenu.Value + 1
        Next Intero

        oBook.SaveAs(PercorsoFile)
        ' Excel is closed after saving, so no automation instance stays open on the success path.
        oApp.Quit()

        Cursor = Cursors.Default

        MsgBox("Esportazione completata!", MsgBoxStyle.Information)
        ' The timer starts only after the completion message box is dismissed.
        Me.TimerProgressBarEsportazione.Start()
        Me.BringToFront()
        On Error GoTo 0
        Exit Sub

        'Se trova un errore
LblErrori:
        Cursor = Cursors.Default
        ' Error 57 is shown as "file in use"; any other error shows its number and description.
        If Err.Number = 57 Then
            MsgBox("File in uso!", MsgBoxStyle.Critical)
        Else
            MsgBox("Esportazione completata con errori:" + vbNewLine + CStr(Err.Number) + " - " + Err.Description, MsgBoxStyle.Exclamation)
        End If
        If MsgBox("Esportare i dati in un file di testo?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' The fallback exports the same grid rows, using its own save dialog.
            EsportaArticoliFileTXT()
        End If
        Exit Sub
    End Sub

    ''' <summary>
    ''' Writes one line per grid row, with fields separated by semicolons and a semicolon after the
    ''' last field as well. For example, a row with column 8 hidden gives "A01;Vite;PZ;2;0,50;".
    ''' </summary>
    Public Sub EsportaArticoliFileTXT()
        Dim Intero As Integer
        Dim PercorsoFile As String

        Me.SaveFileDialog1.Filter = "File TXT|*.txt"
        Me.SaveFileDialog1.FileName = "BelneNix_DistintaArticolo_" + CodiceArticoloTMP
        Me.SaveFileDialog1.Title = "Seleziona percorso salvataggio file txt"
        Me.SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

        If Me.SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            PercorsoFile = Me.SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        Me.ProgressBarMenu.Maximum = GrigliaComponenti.RowCount
        Me.ProgressBarMenu.Value = 0

        If System.IO.File.Exists(PercorsoFile) Then
            System.IO.File.Delete(PercorsoFile)
        End If

        Cursor = Cursors.WaitCursor

        ' The writer opens in append mode, but the file was deleted just above, so the output
        ' starts empty.
        Dim objWriter As New System.IO.StreamWriter(PercorsoFile, True)
        For Intero = 0 To GrigliaComponenti.RowCount - 1
            If GrigliaComponenti.Columns(8).Visible = True Then
                objWriter.WriteLine(GrigliaComponenti.Rows(Intero).Cells(2).FormattedValue & ";" & GrigliaComponenti.Rows(Intero).Cells(3).FormattedValue & ";" & GrigliaComponenti.Rows(Intero).Cells(4).FormattedValue & ";" & GrigliaComponenti.Rows(Intero).Cells(5).FormattedValue & ";" & GrigliaComponenti.Rows(Intero).Cells(7).FormattedValue & ";" & GrigliaComponenti.Rows(Intero).Cells(8).FormattedValue & ";")
            Else
                objWriter.WriteLine(GrigliaComponenti.Rows(Intero).Cells(2).FormattedValue & ";" & GrigliaComponenti.Rows(Intero).Cells(3).FormattedValue & ";" & GrigliaComponenti.Rows(Intero).Cells(4).FormattedValue & ";" & GrigliaComponenti.Rows(Intero).Cells(5).FormattedValue & ";" & GrigliaComponenti.Rows(Intero).Cells(7).FormattedValue & ";")
            End If

            Me.ProgressBarMenu.Value = Me.ProgressBarMenu.Value + 1
        Next Intero

        ' Close flushes the buffered lines to disk and releases the file.
        objWriter.Close()
        objWriter = Nothing

        Cursor = Cursors.Default

        MsgBox("Esportazione completata!", MsgBoxStyle.Information)
        Me.TimerProgressBarEsportazione.Start()
        Me.BringToFront()
        On Error GoTo 0
    End Sub

End Class
