' Exports the rows of the articles grid to a new Excel workbook through late-bound COM automation,
' writing a header row and then one sheet row per grid row. Grid columns 2 to 8 and 11 map to
' sheet columns A to H, where A to E are written as text and F to H as numbers. The menu progress
' bar tracks the rows, and a timer is started once the export succeeds. On any runtime error the
' handler reports it and offers a text-file export through EsportaArticoliFileTXT.
Imports BelneNix.ConnessioneGenerale
Imports BelneNix.AziendaInUso
Imports BelneNix.FunzioniGenerali

Partial Public Class F_GestioneEvasi
    Inherits System.Windows.Forms.Form

    Public Sub EsportaArticoliFileExcel()
        ' From here every runtime error, including a failure to create or drive Excel, jumps to
        ' Ext.
        On Error GoTo Ext

        Dim NumeroRiga As Integer
        Dim Range As String
        Dim PercorsoSave As String

        ' An empty grid stops the export before the save dialog is shown.
        If GrigliaEvasioneArticoli.RowCount = 0 Then
            MsgBox("Attenzione, nessun record da esportare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        SaveFileDialog1.Filter = "File EXCEL|*.xlsx"
        SaveFileDialog1.FileName = "BelneNix_EvasioneArticoli"
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file xlsx"
        SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            PercorsoSave = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        ' The maximum equals the row count, so the single increment per row ends exactly at the
        ' maximum.
        ProgressBarMenu.Maximum = GrigliaEvasioneArticoli.RowCount
        ProgressBarMenu.Value = 0

        ' The target file is removed before saving; if it is locked, the delete fails and control
        ' goes to Ext.
        If System.IO.File.Exists(PercorsoSave) Then
            System.IO.File.Delete(PercorsoSave)
        End If

        Cursor = Cursors.WaitCursor

        ' Excel is created by ProgID with late binding, so this fails at run time when Excel is
        ' not available.
        Dim objExcel = CreateObject("Excel.Application")

        Dim objWorkbook = objExcel.Workbooks.Add
        Dim objWorkSheet = objWorkbook.Worksheets(1)

        ' Headers come from grid columns 2 to 8 and 11, so grid columns 9 and 10 are not exported.
        objWorkSheet.Range("A1").Value = GrigliaEvasioneArticoli.Columns(2).HeaderText
        objWorkSheet.Range("B1").Value = GrigliaEvasioneArticoli.Columns(3).HeaderText
        objWorkSheet.Range("C1").Value = GrigliaEvasioneArticoli.Columns(4).HeaderText
        objWorkSheet.Range("D1").Value = GrigliaEvasioneArticoli.Columns(5).HeaderText
        objWorkSheet.Range("E1").Value = GrigliaEvasioneArticoli.Columns(6).HeaderText
        objWorkSheet.Range("F1").Value = GrigliaEvasioneArticoli.Columns(7).HeaderText
        objWorkSheet.Range("G1").Value = GrigliaEvasioneArticoli.Columns(8).HeaderText
        objWorkSheet.Range("H1").Value = GrigliaEvasioneArticoli.Columns(11).HeaderText

        objWorkSheet.Range("A1").ColumnWidth = 30
        objWorkSheet.Range("B1").ColumnWidth = 30
        objWorkSheet.Range("C1").ColumnWidth = 15
        objWorkSheet.Range("D1").ColumnWidth = 30
        objWorkSheet.Range("E1").ColumnWidth = 8
        objWorkSheet.Range("F1").ColumnWidth = 10
        objWorkSheet.Range("G1").ColumnWidth = 10
        objWorkSheet.Range("H1").ColumnWidth = 10

        objWorkSheet.Range("A1:B1:C1:D1:E1:F1:G1:H1").Font.Bold = True
        objWorkSheet.Range("A1:B1:C1:D1:E1:F1:G1:H1").Interior.Color = System.Drawing.Color.Gray
        objWorkSheet.Range("A1:B1:C1:D1:E1:F1:G1:H1").Font.Color = System.Drawing.Color.White

        ' Sheet row equals grid row plus 2, because row 1 holds the headers: grid row 0 goes to
        ' sheet row 2.
        For NumeroRiga = 0 To GrigliaEvasioneArticoli.RowCount - 1

            Range = "A" & NumeroRiga + 2 & ":B" & NumeroRiga + 2 & ":C" & NumeroRiga + 2 & ":D" & NumeroRiga + 2 & ":E" & NumeroRiga + 2

            ' The text format is applied before the values are written, so A to E keep the grid's
            ' displayed text as it is.
            objWorkSheet.Range(Range).NumberFormat = "@"

            Range = "F" & NumeroRiga + 2 & ":G" & NumeroRiga + 2 & ":H" & NumeroRiga + 2

            ' The quantity columns F to H use the number format held in g_FormatoQta.
            objWorkSheet.Range(Range).NumberFormat = g_FormatoQta

            Range = "A" & NumeroRiga + 2
            objWorkSheet.Range(Range).Value = GrigliaEvasioneArticoli.Rows(NumeroRiga).Cells(2).FormattedValue

            Range = "B" & NumeroRiga + 2
            objWorkSheet.Range(Range).Value = GrigliaEvasioneArticoli.Rows(NumeroRiga).Cells(3).FormattedValue

            Range = "C" & NumeroRiga + 2
            objWorkSheet.Range(Range).Value = GrigliaEvasioneArticoli.Rows(NumeroRiga).Cells(4).FormattedValue

            Range = "D" & NumeroRiga + 2
            objWorkSheet.Range(Range).Value = GrigliaEvasioneArticoli.Rows(NumeroRiga).Cells(5).FormattedValue

            Range = "E" & NumeroRiga + 2
            objWorkSheet.Range(Range).Value = GrigliaEvasioneArticoli.Rows(NumeroRiga).Cells(6).FormattedValue

            Range = "F" & NumeroRiga + 2
            ' A blank cell is written as an empty string, and only non-blank text is passed to
            ' ConvertiInNumero, so the sheet holds a real number.
            If GrigliaEvasioneArticoli.Rows(NumeroRiga).Cells(7).FormattedValue <> "" Then
                objWorkSheet.Range(Range).Value = FunzioniGenerali.ConvertiInNumero(GrigliaEvasioneArticoli.Rows(NumeroRiga).Cells(7).FormattedValue)
            Else
                objWorkSheet.Range(Range).Value = ""
            End If


            Range = "G" & NumeroRiga + 2
            If GrigliaEvasioneArticoli.Rows(NumeroRiga).Cells(8).FormattedValue <> "" Then
                objWorkSheet.Range(Range).Value = FunzioniGenerali.ConvertiInNumero(GrigliaEvasioneArticoli.Rows(NumeroRiga).Cells(8).FormattedValue)
            Else
                objWorkSheet.Range(Range).Value = ""
            End If

            Range = "H" & NumeroRiga + 2
            If GrigliaEvasioneArticoli.Rows(NumeroRiga).Cells(11).FormattedValue <> "" Then
                objWorkSheet.Range(Range).Value = FunzioniGenerali.ConvertiInNumero(GrigliaEvasioneArticoli.Rows(NumeroRiga).Cells(11).FormattedValue)
            Else
                objWorkSheet.Range(Range).Value = ""
            End If

            ' One step per exported row.
            ProgressBarMenu.Value = ProgressBarMenu.Value + 1

        Next

        objWorkbook.SaveAs(PercorsoSave)
        ' Quit closes the Excel instance created above once the workbook is saved.
        objExcel.Quit()

        Cursor = Cursors.Default

        MsgBox("Esportazione completata!", MsgBoxStyle.Information)

        TimerProgressBarEsportazione.Start()

        BringToFront()

        ' Switches error handling off before the normal exit.
        On Error GoTo 0
        Exit Sub
Ext:
        Cursor = Cursors.Default

        ' Error 57 is reported as the file being in use; any other error shows its number and
        ' description.
        If Err.Number = 57 Then
            MsgBox("File in uso!", MsgBoxStyle.Critical)
        Else
            MsgBox("Esportazione completata con errori:" & vbCrLf & Err.Number & " - " & Err.Description, MsgBoxStyle.Exclamation)
        End If

        ' After any error, the user can choose to export the same data as a text file instead.
        If MsgBox("Esportare i dati in un file di testo?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then

            EsportaArticoliFileTXT()

        End If

    End Sub

End Class
