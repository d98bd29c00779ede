' Exports the rows of the inventory grid either to an Excel workbook, driven through late-bound
' COM automation, or to a semicolon-separated text file, and re-runs the grid search when any of
' three combo boxes changes. Both exports share the save dialog, the menu progress bar and the
' wait cursor. Each sets the bar's maximum to the grid row count, advances it once per row, then
' starts a timer whose first tick clears the bar. Both write grid columns 1 to 5 and 9 to 11,
' leaving out column 0 and columns 6 to 8. If the Excel export fails, its handler offers the text
' export instead.
Imports BelneNix.FunzioniGenerali
Imports BelneNix.DichiarazioniGenerali
Imports System.IO
Partial Public Class F_Inventario
    Inherits System.Windows.Forms.Form


    'ESPORTA EXCEL
    Public Sub EsportaExcel()
        Dim Riga As Integer
        Dim xCella As String
        Dim percorsofilexls As String

        ' From here on, any runtime failure jumps to errori, whether it comes from the dialog, the
        ' file delete, starting Excel or a cell write.
        On Error GoTo errori

        ' An empty grid is rejected before the dialog opens, so no empty file is ever created.
        If Griglia.RowCount = 0 Then
            MsgBox("Attenzione, nessun record da esportare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        SaveFileDialog1.Filter = "File EXCEL|*.xlsx"
        SaveFileDialog1.FileName = "BelneNix_Inventario"
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file xlsx"
        SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

        If SaveFileDialog1.ShowDialog = DialogResult.OK Then
            percorsofilexls = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        'Imposta i valori della progress bar
        ProgressBarMenu.Maximum = Griglia.RowCount
        ProgressBarMenu.Value = 0


        ' Any existing file at the chosen path is removed first; if the delete fails, control
        ' jumps to errori.
        If System.IO.File.Exists(percorsofilexls) Then System.IO.File.Delete(percorsofilexls) 'cancella il file se esiste

        Cursor = Cursors.WaitCursor 'clessidra

        ' CreateObject starts Excel through COM late binding, so every call on oExcel, oBook and
        ' oSheet1 is resolved only at run time.
        Dim oExcel As Object = CreateObject("Excel.Application")


        Dim oBook As Object = oExcel.Workbooks.Add
        ' Excel collections are 1-based, so this is the first sheet of the new workbook; header
        ' row 1 below maps grid headers 1-5 to A-E and 9-11 to F-H.
        Dim oSheet1 As Object = oBook.Worksheets(1)

        'SHEET 1: intestazione colonne
        oSheet1.Range("A1").Value = Griglia.Columns(1).HeaderText
        oSheet1.Range("B1").Value = Griglia.Columns(2).HeaderText
        oSheet1.Range("C1").Value = Griglia.Columns(3).HeaderText
        oSheet1.Range("D1").Value = Griglia.Columns(4).HeaderText
        oSheet1.Range("E1").Value = Griglia.Columns(5).HeaderText
        oSheet1.Range("F1").Value = Griglia.Columns(9).HeaderText
        oSheet1.Range("G1").Value = Griglia.Columns(10).HeaderText
        oSheet1.Range("H1").Value = Griglia.Columns(11).HeaderText

        ' The widths are set through row 1 cells, but ColumnWidth applies to the whole sheet
        ' column.
        oSheet1.Range("A1").ColumnWidth = 10
        oSheet1.Range("B1").ColumnWidth = 30
        oSheet1.Range("C1").ColumnWidth = 5
        oSheet1.Range("D1").ColumnWidth = 10
        oSheet1.Range("E1").ColumnWidth = 8
        oSheet1.Range("F1").ColumnWidth = 8
        oSheet1.Range("G1").ColumnWidth = 8
        oSheet1.Range("H1").ColumnWidth = 8

        oSheet1.Range("A1:B1:C1:D1:E1:F1:G1:H1").Font.Bold = True
        oSheet1.Range("A1:B1:C1:D1:E1:F1:G1:H1").Interior.Color = Color.Gray
        oSheet1.Range("A1:B1:C1:D1:E1:F1:G1:H1").Font.Color = Color.White


        ' Grid row Riga is written to sheet row Riga + 2, because row 1 holds the headers; for
        ' example, grid row 0 lands in row 2.
        For Riga = 0 To Griglia.RowCount - 1

            ' The text format "@" is applied before the values are written, so codes keep leading
            ' zeros. Column D is formatted again just after, so its numeric format is the one that
            ' stays.
            xCella = "A" & Riga + 2 & ":B" & Riga + 2 & ":C" & Riga + 2 & ":E" & Riga + 2 & ":F" & Riga + 2
            oSheet1.Range(xCella).NumberFormat = "@"

            xCella = "D" & Riga + 2
            oSheet1.Range(xCella).NumberFormat = DichiarazioniGenerali.g_FormatoNumeri

            xCella = "G" & Riga + 2 & ":H" & Riga + 2
            oSheet1.Range(xCella).NumberFormat = DichiarazioniGenerali.g_FormatoQta

            xCella = "A" & Riga + 2
            ' FormattedValue copies the text as the grid displays it, not the underlying cell
            ' value.
            oSheet1.Range(xCella).Value = Griglia.Rows(Riga).Cells(1).FormattedValue
            xCella = "B" & Riga + 2
            oSheet1.Range(xCella).Value = Griglia.Rows(Riga).Cells(2).FormattedValue
            xCella = "C" & Riga + 2
            oSheet1.Range(xCella).Value = Griglia.Rows(Riga).Cells(3).FormattedValue
            xCella = "D" & Riga + 2
            ' Columns D, G and H are passed through ConvertiInNumeroPerDB instead of being copied
            ' as displayed text, to match the number formats set above.
            oSheet1.Range(xCella).Value = FunzioniGenerali.ConvertiInNumeroPerDB(Griglia.Rows(Riga).Cells(4).FormattedValue)
            xCella = "E" & Riga + 2
            oSheet1.Range(xCella).Value = Griglia.Rows(Riga).Cells(5).FormattedValue
            xCella = "F" & Riga + 2
            oSheet1.Range(xCella).Value = Griglia.Rows(Riga).Cells(9).FormattedValue
            xCella = "G" & Riga + 2
            oSheet1.Range(xCella).Value = FunzioniGenerali.ConvertiInNumeroPerDB(Griglia.Rows(Riga).Cells(10).FormattedValue)
            xCella = "H" & Riga + 2
            oSheet1.Range(xCella).Value = FunzioniGenerali.ConvertiInNumeroPerDB(Griglia.Rows(Riga).Cells(11).FormattedValue)

            ' One step per row, so after the last row Value equals Maximum.
            ProgressBarMenu.Value = ProgressBarMenu.Value + 1

        Next

        oBook.SaveAs(percorsofilexls) 'salva
        oExcel.Quit() 'chiude excel
        Cursor = Cursors.Default 'riabilita il cursore

        MsgBox("Esportazione completata!", MsgBoxStyle.Information)

        ' The timer clears the bar only later, so the full bar stays visible after the message box
        ' closes.
        TimerProgressBarEsportazione.Start() ' timer barra di progresso
        Me.BringToFront()

        ' The handler is switched off before Exit Sub, so the errori block runs only when an error
        ' jumps to it.
        On Error GoTo 0
        Exit Sub


errori:
        Cursor = Cursors.Default 'riabilita il cursore

        ' Error 57 gets a "file in use" message; any other error shows its number and description.
        If Err.Number = 57 Then
            MsgBox("File in uso!", MsgBoxStyle.Critical)
        Else
            MsgBox("Esportazione completata con errori:" & Chr(13) & Chr(10) & Err.Number & " - " & Err.Description, MsgBoxStyle.Exclamation)
        End If

        ' The text export is offered as a fallback after any Excel failure.
        If MsgBox("Esportare i dati in un file di testo?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            EsportaTXT()
        End If

    End Sub


    ''' <summary>
    ''' Has no error handler of its own and reuses the same dialog, progress bar and timer as the
    ''' Excel export.
    ''' </summary>
    Public Sub EsportaTXT()
        Dim Riga As Integer
        Dim percorsofilexls As String
        Dim Scrittura As StreamWriter ' Dichiaro la Variabile "Scrittura" come StreamWriter

        SaveFileDialog1.Filter = "File TXT|*.txt"
        SaveFileDialog1.FileName = "BelneNix_Inventario"
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file txt"
        SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

        If SaveFileDialog1.ShowDialog = DialogResult.OK Then
            percorsofilexls = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        'Imposta i valori della progress bar
        ProgressBarMenu.Maximum = Griglia.RowCount
        ProgressBarMenu.Value = 0


        If System.IO.File.Exists(percorsofilexls) Then System.IO.File.Delete(percorsofilexls) 'cancella il file se esiste

        Cursor = Cursors.WaitCursor 'clessidra

        ' Append mode is requested, but the file was just deleted, so each export starts from an
        ' empty file.
        Scrittura = New StreamWriter(percorsofilexls, True)
        For Riga = 0 To Griglia.RowCount - 1
            ' Writes one line per grid row with no header line: eight displayed values, each
            ' followed by ";", so every line ends with a semicolon.
            Scrittura.WriteLine(Griglia.Rows(Riga).Cells(1).FormattedValue & ";" & Griglia.Rows(Riga).Cells(2).FormattedValue & ";" & Griglia.Rows(Riga).Cells(3).FormattedValue & ";" & Griglia.Rows(Riga).Cells(4).FormattedValue & ";" & Griglia.Rows(Riga).Cells(5).FormattedValue & ";" & Griglia.Rows(Riga).Cells(9).FormattedValue & ";" & Griglia.Rows(Riga).Cells(10).FormattedValue & ";" & Griglia.Rows(Riga).Cells(11).FormattedValue & ";")


            ProgressBarMenu.Value = ProgressBarMenu.Value + 1

        Next
        ' Chiudo le risorse occupate dal file di testo

        Scrittura.Close()

        Cursor = Cursors.Default 'riabilita il cursore

        MsgBox("Esportazione completata!", MsgBoxStyle.Information)

        TimerProgressBarEsportazione.Start() ' timer barra di progresso
        Me.BringToFront()

        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Runs once per export: it resets the bar and then stops itself, so it does not fire again
    ''' until the next export starts it.
    ''' </summary>
    Private Sub TimerProgressBarEsportazione_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerProgressBarEsportazione.Tick
        ProgressBarMenu.Value = 0
        TimerProgressBarEsportazione.Stop()
        TimerProgressBarEsportazione.Enabled = False
    End Sub


    ''' <summary>
    ''' Each of the three combo boxes re-runs CercaInGriglia on a selection change, so the search
    ''' follows whichever field changes.
    ''' </summary>
    Private Sub Campo1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo1.SelectedIndexChanged
        CercaInGriglia()
    End Sub

    Private Sub Campo2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo2.SelectedIndexChanged
        CercaInGriglia()
    End Sub

    Private Sub Campo3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo3.SelectedIndexChanged
        CercaInGriglia()
    End Sub

End Class
