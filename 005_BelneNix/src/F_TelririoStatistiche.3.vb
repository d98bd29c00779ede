' Exports the rows of the statistics grid Griglia to a new Excel workbook through late-bound COM
' automation (CreateObject with Object variables). The click handler asks for a target path,
' deletes any existing file there, writes a styled header row, then copies chosen grid cells row
' by row into columns A to P, converting dates and numbers and advancing the progress bar. After
' saving and quitting Excel it optionally logs the export and starts TimerProgressBarEsportazione.
' Any runtime error jumps to errori, which restores the cursor and shows error 57 with its own
' message.
Imports System.IO
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Windows.Forms

Partial Public Class F_TelririoStatistiche
    Inherits System.Windows.Forms.Form

    'esportazio xls
    Private Sub Esporta_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Esporta.Click
        On Error GoTo errori
        ' Shared width of 20, applied to columns B, C, G and H.
        Dim y As Integer = 20
        Dim CompletePath As String
        Dim sFile As String
        Dim xlApp As Object
        Dim xlBook As Object
        Dim xlSheet As Object

        ' An empty grid stops the export before the dialog opens or Excel is started.
        If Griglia.RowCount = 0 Then
            _
                MsgBox("Attenzione, nessun record da esportare!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The maximum equals the row count, so the one step per row at the end of the loop ends
        ' exactly at the maximum.
        ProgressBarMenu.Maximum = Griglia.RowCount
        ProgressBarMenu.Value = 0

        SaveFileDialog1.Filter = "File EXCEL|*.xlsx"
        SaveFileDialog1.FileName = "Statistiche"
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file xlsx"
        SaveFileDialog1.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            CompletePath = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        ' The old file is removed before Excel saves, and a failed delete jumps to errori.
        If File.Exists(CompletePath) Then
            File.Delete(CompletePath)
        End If

        Me.Cursor = Cursors.WaitCursor

        xlApp = CreateObject("Excel.Application")
        xlBook = xlApp.Workbooks.Add
        ' COM collections are 1-based, so index 1 is the first sheet of the new workbook.
        xlSheet = xlBook.Worksheets(1)

        xlSheet.Range("A1").Value = "Categoria"
        xlSheet.Range("B1").Value = "Cod. Gruppo Acquisto"
        xlSheet.Range("C1").Value = "Gruppo Acquisto"
        xlSheet.Range("D1").Value = "Cod. Cliente"
        xlSheet.Range("E1").Value = "Cliente"
        xlSheet.Range("F1").Value = "Provincia"
        xlSheet.Range("G1").Value = "Agente"
        xlSheet.Range("H1").Value = "Cod. Destinazione"
        xlSheet.Range("I1").Value = "Destinazione"
        xlSheet.Range("J1").Value = "Provincia"
        xlSheet.Range("K1").Value = "Nro Fattura"
        xlSheet.Range("L1").Value = "Data Fattura"
        xlSheet.Range("M1").Value = "Codice Articolo"
        xlSheet.Range("N1").Value = "Descrizione Articolo"
        xlSheet.Range("O1").Value = "Q.tà"
        xlSheet.Range("P1").Value = "Totale"

        ' ColumnWidth set through a single header cell applies to the whole column.
        xlSheet.Range("A1").ColumnWidth = 15
        xlSheet.Range("B1").ColumnWidth = y
        xlSheet.Range("C1").ColumnWidth = y
        xlSheet.Range("D1").ColumnWidth = 15
        xlSheet.Range("E1").ColumnWidth = 50
        xlSheet.Range("F1").ColumnWidth = 10
        xlSheet.Range("G1").ColumnWidth = y
        xlSheet.Range("H1").ColumnWidth = y
        xlSheet.Range("I1").ColumnWidth = 50
        xlSheet.Range("J1").ColumnWidth = 10
        xlSheet.Range("K1").ColumnWidth = 10
        xlSheet.Range("L1").ColumnWidth = 15
        xlSheet.Range("M1").ColumnWidth = 15
        xlSheet.Range("N1").ColumnWidth = 50
        xlSheet.Range("O1").ColumnWidth = 10
        xlSheet.Range("P1").ColumnWidth = 10

        'grassettatura colori xls
        xlSheet.Range("A1:B1:C1:D1:E1:F1:G1:H1:I1:J1:K1:L1:M1:N1:O1:P1").Font.Bold = True
        ' The chained address covers the header cells A1 through P1.
        xlSheet.Range("A1:B1:C1:D1:E1:F1:G1:H1:I1:J1:K1:L1:M1:N1:O1:P1").Interior.Color = System.Drawing.Color.Green
        xlSheet.Range("A1:B1:C1:D1:E1:F1:G1:H1:I1:J1:K1:L1:M1:N1:O1:P1").Font.Color = System.Drawing.Color.White
        For I As Integer = 0 To Griglia.RowCount - 1
            sFile = "A" & I + 3 & ":B" & I + 3 & ":C" & I + 3 & ":D" & I + 3 & ":E" & I + 3 & ":F" & I + 3 & ":G" & I + 3 & ":H" & I + 3 & ":I" & I + 3 & ":J" & I + 3 & ":M" & I + 3 & ":N" & I + 3
            ' Text format "@" is set before the values are written, so Excel stores those cells as
            ' text instead of converting them.
            xlSheet.Range(sFile).NumberFormat = "@"

            sFile = "K" & I + 3 & ":O" & I + 3 'qta
            xlSheet.Range(sFile).NumberFormat = g_FormatoQta

            sFile = "P" & I + 3 'imponibile
            xlSheet.Range(sFile).NumberFormat = g_FormatoValuta

            sFile = "L" & I + 3 'data 
            ' L lies inside K:O, so this date format must come after the quantity format or L
            ' would keep g_FormatoQta.
            xlSheet.Range(sFile).NumberFormat = "dd/mm/yyyy"

            sFile = "A" & I + 3 'categoria
            xlSheet.Range(sFile).Value = Griglia.Rows(I).Cells(20).FormattedValue


            ' The purchase group cell is split by position: the first two characters go to B,
            ' everything from index 3 goes to C. For example, "AB-XYZ" gives "AB" and "XYZ". A
            ' value shorter than three characters makes Substring raise an error, which jumps to
            ' errori.
            If Griglia.Rows(I).Cells(21).FormattedValue <> "" Then 'gruppo acquisto
                sFile = "B" & I + 3
                xlSheet.Range(sFile).Value = Griglia.Rows(I).Cells(21).FormattedValue.ToString.Substring(0, 2)
                sFile = "C" & I + 3
                xlSheet.Range(sFile).Value = Griglia.Rows(I).Cells(21).FormattedValue.ToString.Substring(3)
            Else
                sFile = "B" & I + 3
                xlSheet.Range(sFile).Value = ""
                sFile = "C" & I + 3
                xlSheet.Range(sFile).Value = ""
            End If

            sFile = "D" & I + 3 'codice cliente
            xlSheet.Range(sFile).Value = Griglia.Rows(I).Cells(13).FormattedValue

            sFile = "E" & I + 3 'cliente
            xlSheet.Range(sFile).Value = Griglia.Rows(I).Cells(14).FormattedValue

            sFile = "F" & I + 3 'provincia
            xlSheet.Range(sFile).Value = Griglia.Rows(I).Cells(15).FormattedValue

            sFile = "G" & I + 3 'agente
            xlSheet.Range(sFile).Value = Griglia.Rows(I).Cells(12).FormattedValue

            sFile = "H" & I + 3 'cod. destinazione
            xlSheet.Range(sFile).Value = Griglia.Rows(I).Cells(16).FormattedValue

            sFile = "I" & I + 3 'destinazione
            xlSheet.Range(sFile).Value = Griglia.Rows(I).Cells(17).FormattedValue

            sFile = "J" & I + 3 'provincia
            xlSheet.Range(sFile).Value = Griglia.Rows(I).Cells(18).FormattedValue

            sFile = "K" & I + 3 'nr fattura
            xlSheet.Range(sFile).Value = Griglia.Rows(I).Cells(2).FormattedValue

            sFile = "L" & I + 3 'data fattura
            ' The grid shows the date as text, so DateValue parses it and Excel receives a real
            ' date for the dd/mm/yyyy format.
            xlSheet.Range(sFile).Value = CDate(DateValue(Griglia.Rows(I).Cells(3).FormattedValue))

            sFile = "M" & I + 3 'cod articolo
            xlSheet.Range(sFile).Value = Griglia.Rows(I).Cells(4).FormattedValue

            sFile = "N" & I + 3 'des articolo
            xlSheet.Range(sFile).Value = Griglia.Rows(I).Cells(5).FormattedValue

            sFile = "O" & I + 3 'qta
            ' Quantity and total pass through ConvertiInNumero before writing, so the numeric
            ' formats above apply to them.
            xlSheet.Range(sFile).Value = ConvertiInNumero(Griglia.Rows(I).Cells(6).FormattedValue)
            sFile = "P" & I + 3 'totale imp.
            xlSheet.Range(sFile).Value = ConvertiInNumero(Griglia.Rows(I).Cells(11).FormattedValue)

            ProgressBarMenu.Value = ProgressBarMenu.Value + 1
        Next I

        ' The workbook is saved only after all rows are written, then Excel is closed.
        xlBook.SaveAs(CompletePath)
        xlApp.Quit()
        If Not g_DisabilitaLogOperazioni Then
            ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Esportazione statistiche in Excel", False)
        End If
        Me.Cursor = Cursors.Default
        MsgBox("Esportazione completata!", MsgBoxStyle.Information)
        ' MsgBox blocks until it is dismissed, so the timer starts only after the user closes the
        ' message.
        TimerProgressBarEsportazione.Start()
        ' Clears the handler, and Exit Sub keeps a successful run from falling into the errori
        ' block.
        On Error GoTo 0
        Exit Sub
errori:

        Me.Cursor = Cursors.Default

        ' Error 57 gets the "file in use" message. Any other error shows its description.
        If Err.Number = 57 Then
            MsgBox("File in uso!", MsgBoxStyle.Critical)
        Else
            MsgBox("Esportazione completata con errori:" & vbCrLf & Err.Description, MsgBoxStyle.Exclamation)
        End If
    End Sub

End Class
