' Exports the rows of the Griglia grid to a new Excel workbook through late-bound Excel
' automation. EsportaExcel asks for a target path and deletes any file already there. It writes
' headers from grid columns 4 to 11 into row 1, then one sheet row per grid row, advancing
' ProgressBarMenu after each. After saving and quitting Excel it starts
' TimerProgressBarEsportazione. Any runtime error jumps to a handler that restores the cursor,
' reports the error and offers a text export instead.
Imports System.ComponentModel
Imports System.IO
Imports MySql.Data
Imports MySql.Data.MySqlClient

Partial Public Class F_PrimaNota
    Inherits System.Windows.Forms.Form

    Public Sub EsportaExcel()
        ' From here on, any runtime failure, such as creating Excel, deleting the old file or
        ' saving, jumps to errlabel.
        On Error GoTo errlabel
        Dim xlApp As Object
        Dim xlBook As Object
        Dim xlSheet As Object
        Dim curRow As Integer
        Dim percorsoFile As String
        Dim myrange As String

        ' An empty grid stops the export before any dialog is shown.
        If Griglia.RowCount = 0 Then
            MsgBox("Attenzione, nessun record da esportare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        SaveFileDialog1.Filter = "File EXCEL|*.xlsx"
        SaveFileDialog1.FileName = "BelneNix_PrimaNota"
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file xlsx"
        SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        ' Cancelling the dialog leaves the method without touching any file.
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            percorsoFile = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        'Configuro la progressbar per comprendere quante righe sono state estratte
        ProgressBarMenu.Maximum = Griglia.RowCount
        ProgressBarMenu.Value = 0

        'Cancello il file se già presente
        If File.Exists(percorsoFile) Then
            ' Removing the old file first means SaveAs writes to a path that no longer exists; a
            ' failed delete is routed to errlabel.
            File.Delete(percorsoFile)
        End If

        Me.Cursor = Cursors.WaitCursor

        ' Excel is created by ProgID and held as Object, so every call below is late-bound with no
        ' compile-time Excel reference.
        xlApp = CreateObject("Excel.Application")
        xlBook = xlApp.Workbooks.Add
        ' Only the first worksheet is used. Grid columns 4 to 11 map to sheet columns A to H, so
        ' grid columns 0 to 3 are not exported.
        xlSheet = xlBook.Worksheets(1)

        'Creo le intestazioni
        xlSheet.Range("A1").Value = Griglia.Columns(4).HeaderText
        xlSheet.Range("B1").Value = Griglia.Columns(5).HeaderText
        xlSheet.Range("C1").Value = Griglia.Columns(6).HeaderText
        xlSheet.Range("D1").Value = Griglia.Columns(7).HeaderText
        xlSheet.Range("E1").Value = Griglia.Columns(8).HeaderText
        xlSheet.Range("F1").Value = Griglia.Columns(9).HeaderText
        xlSheet.Range("G1").Value = Griglia.Columns(10).HeaderText
        xlSheet.Range("H1").Value = Griglia.Columns(11).HeaderText

        'Larghezza campi
        xlSheet.Range("A1").ColumnWidth = 10
        xlSheet.Range("B1").ColumnWidth = 20
        xlSheet.Range("C1").ColumnWidth = 5
        xlSheet.Range("D1").ColumnWidth = 15
        xlSheet.Range("E1").ColumnWidth = 30
        xlSheet.Range("F1").ColumnWidth = 50
        xlSheet.Range("G1").ColumnWidth = 10
        xlSheet.Range("H1").ColumnWidth = 10

        ' These three lines style the header row: bold white text on gray.
        xlSheet.Range("A1:B1:C1:D1:E1:F1:G1:H1").Font.Bold = True
        xlSheet.Range("A1:B1:C1:D1:E1:F1:G1:H1").Interior.Color = Color.Gray
        xlSheet.Range("A1:B1:C1:D1:E1:F1:G1:H1").Font.Color = Color.White

        ' The sheet row is the grid row plus 2, because row 1 holds the headers and sheet rows
        ' start at 1. For example, grid row 0 goes to sheet row 2.
        For curRow = 0 To Griglia.RowCount - 1

            myrange = "A" & curRow + 2 & ":B" & curRow + 2 & ":C" & curRow + 2 & ":D" & curRow + 2 & ":E" & curRow + 2 & ":F" & curRow + 2
            ' Text format on A to F keeps the grid's displayed strings as they are, so Excel does
            ' not reinterpret them.
            xlSheet.Range(myrange).NumberFormat = "@"

            myrange = "G" & curRow + 2 & ":H" & curRow + 2
            xlSheet.Range(myrange).NumberFormat = g_FormatoNumeri

            myrange = "A" & curRow + 2
            ' FormattedValue exports what the grid displays, not the underlying cell value.
            xlSheet.Range(myrange).Value = Griglia.Rows(curRow).Cells(4).FormattedValue

            myrange = "B" & curRow + 2
            xlSheet.Range(myrange).Value = Griglia.Rows(curRow).Cells(5).FormattedValue

            myrange = "C" & curRow + 2
            xlSheet.Range(myrange).Value = Griglia.Rows(curRow).Cells(6).FormattedValue

            myrange = "D" & curRow + 2
            xlSheet.Range(myrange).Value = Griglia.Rows(curRow).Cells(7).FormattedValue

            myrange = "E" & curRow + 2
            xlSheet.Range(myrange).Value = Griglia.Rows(curRow).Cells(8).FormattedValue

            myrange = "F" & curRow + 2
            xlSheet.Range(myrange).Value = Griglia.Rows(curRow).Cells(9).FormattedValue

            myrange = "G" & curRow + 2
            ' A converted value of 0 is written as an empty cell, so zero amounts show as blanks.
            ' Any other value is stored as a number in the g_FormatoNumeri format.
            If ConvertiInNumeroPerDB(Griglia.Rows(curRow).Cells(10).FormattedValue) = 0 Then
                xlSheet.Range(myrange).Value = ""
            Else
                xlSheet.Range(myrange).Value = ConvertiInNumeroPerDB(Griglia.Rows(curRow).Cells(10).FormattedValue)
            End If

            myrange = "H" & curRow + 2
            ' Column H follows the same blank-for-zero rule, using grid column 11.
            If ConvertiInNumeroPerDB(Griglia.Rows(curRow).Cells(11).FormattedValue) = 0 Then
                xlSheet.Range(myrange).Value = ""
            Else
                xlSheet.Range(myrange).Value = ConvertiInNumeroPerDB(Griglia.Rows(curRow).Cells(11).FormattedValue)
            End If

            'Aumento la progressbar
            ProgressBarMenu.Value = ProgressBarMenu.Value + 1

        Next

        ' The file is saved to the chosen path before Quit closes the Excel instance created
        ' above.
        xlBook.SaveAs(percorsoFile)
        xlApp.Quit()

        Me.Cursor = Cursors.Default

        ' MsgBox is modal, so the progress timer starts only after the user closes the message.
        MsgBox("Esportazione completata!", MsgBoxStyle.Information)

        'Aggiorna la progress bar
        TimerProgressBarEsportazione.Start()

        Me.BringToFront()

        On Error GoTo 0
        Exit Sub

errlabel:
        Me.Cursor = Cursors.Default

        ' Error 57 gets the file-in-use message. Any other error shows its number and description.
        If Err.Number = 57 Then
            MsgBox("File in uso!", MsgBoxStyle.Critical)
        Else
            MsgBox("Esportazione completata con errori:" & Chr(13) & Chr(10) & Err.Number & " - " & Err.Description, MsgBoxStyle.Exclamation)
        End If

        ' Whatever the error was, the user can fall back to a text export through EsportaTXT.
        If MsgBox("Esportare i dati in un file di testo?", vbYesNo + vbQuestion) = MsgBoxResult.Yes Then
            EsportaTXT()
        End If

    End Sub

End Class
