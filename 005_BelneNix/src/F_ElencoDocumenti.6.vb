' Copies the rows of the Griglia grid into a new Excel workbook through late-bound COM automation,
' and falls back to a text export when something fails. The routine asks for a target path and
' deletes any file already there. It then writes grid columns 1 to 14 into sheet columns A to N, a
' header row followed by one sheet row per grid row, saves the workbook and quits Excel.
' ProgressBarMenu advances once per row. All errors go to one handler, which resets the cursor,
' reports the error and offers EsportaTXTStandard.
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports System.IO
Imports Ionic.Zip

Partial Public Class F_ElencoDocumenti
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Grid column 0 is never exported, and grid column n maps to sheet column number n. Adding a
    ''' grid column therefore needs a matching header, width and value line below.
    ''' </summary>
    Public Sub EsportaExcelStandard()
        Dim i As Integer
        Dim sNomeFileExcel As String

        ' From here on, any runtime error, including a COM error raised by Excel, jumps to
        ' gestioneerrori.
        On Error GoTo gestioneerrori

        ' An empty grid stops the export before any dialog or Excel instance is created.
        If Griglia.RowCount = 0 Then
            MsgBox("Attenzione, nessun record da esportare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        SaveFileDialog1.Filter = "File EXCEL|*.xlsx"
        SaveFileDialog1.FileName = "BelneNix_ElencoDocumenti"
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file xlsx"
        SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        ' Cancelling the dialog leaves the disk untouched.
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            sNomeFileExcel = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        ' The maximum equals the row count, so the single increment at the end of each loop pass
        ' ends exactly at Maximum.
        ProgressBarMenu.Maximum = Griglia.RowCount
        ProgressBarMenu.Value = 0

        ' If the old file cannot be deleted, control reaches the handler before Excel is started.
        If File.Exists(sNomeFileExcel) Then
            File.Delete(sNomeFileExcel)
        End If

        Me.Cursor = Cursors.WaitCursor
        Dim Cella As String
        Dim oExcel As Object
        Dim oBooks As Object
        Dim oSheet As Object

        '======================================================================
        'Start a new workbook in Microsoft Excel.
        '======================================================================
        oExcel = CreateObject("Excel.Application")
        oBooks = oExcel.Workbooks.Add


        oSheet = oBooks.Worksheets(1)
        ' Row 1 holds the headers; data starts at row 2.
        oSheet.Range("A1").Value = Griglia.Columns(1).HeaderText
        oSheet.Range("B1").Value = Griglia.Columns(2).HeaderText
        oSheet.Range("C1").Value = Griglia.Columns(3).HeaderText
        oSheet.Range("D1").Value = Griglia.Columns(4).HeaderText
        oSheet.Range("E1").Value = Griglia.Columns(5).HeaderText
        oSheet.Range("F1").Value = Griglia.Columns(6).HeaderText
        oSheet.Range("G1").Value = Griglia.Columns(7).HeaderText
        oSheet.Range("H1").Value = Griglia.Columns(8).HeaderText
        oSheet.Range("I1").Value = Griglia.Columns(9).HeaderText

        oSheet.Range("J1").Value = Griglia.Columns(10).HeaderText
        oSheet.Range("K1").Value = Griglia.Columns(11).HeaderText
        oSheet.Range("L1").Value = Griglia.Columns(12).HeaderText
        oSheet.Range("M1").Value = Griglia.Columns(13).HeaderText
        oSheet.Range("N1").Value = Griglia.Columns(14).HeaderText


        oSheet.Range("A1").ColumnWidth = 10
        oSheet.Range("B1").ColumnWidth = 30
        oSheet.Range("C1").ColumnWidth = 10
        oSheet.Range("D1").ColumnWidth = 5
        oSheet.Range("E1").ColumnWidth = 10
        oSheet.Range("F1").ColumnWidth = 10
        oSheet.Range("G1").ColumnWidth = 50
        oSheet.Range("H1").ColumnWidth = 30
        oSheet.Range("I1").ColumnWidth = 10
        oSheet.Range("J1").ColumnWidth = 10
        oSheet.Range("K1").ColumnWidth = 10
        oSheet.Range("L1").ColumnWidth = 10
        oSheet.Range("M1").ColumnWidth = 10
        oSheet.Range("N1").ColumnWidth = 5


        oSheet.Range("A1:B1:C1:D1:E1:F1:G1:H1:I1:J1:K1:L1:M1:N1").Font.Bold = True
        oSheet.Range("A1:B1:C1:D1:E1:F1:G1:H1:I1:J1:K1:L1:M1:N1").Interior.Color = Color.Gray
        oSheet.Range("A1:B1:C1:D1:E1:F1:G1:H1:I1:J1:K1:L1:M1:N1").Font.Color = Color.White


        For i = 0 To Griglia.RowCount - 1

            ' Grid row i goes to sheet row i + 2, so i = 3 fills row 5. Setting the text format
            ' "@" before writing makes Excel keep the formatted grid strings as text rather than
            ' reinterpreting them.
            Cella = "A" & (i + 2) & ":B" & (i + 2) & ":C" & (i + 2) & ":D" & (i + 2) & ":E" & (i + 2) & ":F" & (i + 2) & ":G" & (i + 2) & ":H" & (i + 2) & ":I" & (i + 2) & ":K" & (i + 2) & ":N" & (i + 2)

            oSheet.Range(Cella).NumberFormat = "@"

            ' K also appears in the text range above. Because this assignment runs later, K ends
            ' up with g_FormatoNumeri like L and M.
            Cella = "K" & (i + 2) & ":L" & (i + 2) & ":M" & (i + 2)
            oSheet.Range(Cella).NumberFormat = g_FormatoNumeri

            Cella = "A" & (i + 2)
            oSheet.Range(Cella).Value = Griglia.Rows(i).Cells(1).FormattedValue
            Cella = "B" & (i + 2)
            oSheet.Range(Cella).Value = Griglia.Rows(i).Cells(2).FormattedValue
            Cella = "C" & (i + 2)
            oSheet.Range(Cella).Value = Griglia.Rows(i).Cells(3).FormattedValue
            Cella = "D" & (i + 2)
            oSheet.Range(Cella).Value = Griglia.Rows(i).Cells(4).FormattedValue
            Cella = "E" & (i + 2)
            oSheet.Range(Cella).Value = Griglia.Rows(i).Cells(5).FormattedValue
            Cella = "F" & (i + 2)
            oSheet.Range(Cella).Value = Griglia.Rows(i).Cells(6).FormattedValue
            Cella = "G" & (i + 2)
            oSheet.Range(Cella).Value = Griglia.Rows(i).Cells(7).FormattedValue
            Cella = "H" & (i + 2)
            oSheet.Range(Cella).Value = Griglia.Rows(i).Cells(8).FormattedValue
            Cella = "I" & (i + 2)
            oSheet.Range(Cella).Value = Griglia.Rows(i).Cells(9).FormattedValue

            Cella = "J" & (i + 2)
            oSheet.Range(Cella).Value = Griglia.Rows(i).Cells(10).FormattedValue
            Cella = "K" & (i + 2)
            ' Columns K, L and M go through ConvertiInNumero, so they receive converted values
            ' instead of the displayed strings the other columns get.
            oSheet.Range(Cella).Value = ConvertiInNumero(Griglia.Rows(i).Cells(11).FormattedValue)
            Cella = "L" & (i + 2)
            oSheet.Range(Cella).Value = ConvertiInNumero(Griglia.Rows(i).Cells(12).FormattedValue)

            Cella = "M" & (i + 2)
            oSheet.Range(Cella).Value = ConvertiInNumero(Griglia.Rows(i).Cells(13).FormattedValue)
            Cella = "N" & (i + 2)
            oSheet.Range(Cella).Value = Griglia.Rows(i).Cells(14).FormattedValue

            ProgressBarMenu.Value = ProgressBarMenu.Value + 1
        Next

        ' The workbook is saved to the path chosen in the dialog, which was cleared of any earlier
        ' file above.
        oBooks.SaveAs(sNomeFileExcel)

        oExcel.Quit()
        Me.Cursor = Cursors.Default

        MsgBox("Esportazione completata!", MsgBoxStyle.Information)
        ' The timer starts only after the user has dismissed the completion message.
        TimerProgressBarEsportazione.Start()
        Me.BringToFront()

        On Error GoTo 0
        Exit Sub
gestioneerrori:
        Me.Cursor = Cursors.Default
        ' Error 57 is reported as a file in use. Any other error shows its number and description.
        If Err.Number = 57 Then
            MsgBox("File in uso!", MsgBoxStyle.Critical)
        Else
            MsgBox("Esportazione completata con errori:" & Chr(13) & Chr(10) & Err.Number & " - " & Err.Description, MsgBoxStyle.Exclamation)
        End If

        ' Whatever the error, the user can switch to EsportaTXTStandard, which runs only on a Yes
        ' answer.
        If MsgBox("Esportare i dati in un file di testo?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            EsportaTXTStandard()
        End If

    End Sub

End Class
