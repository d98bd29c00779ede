' Exports the rows currently shown in the outgoing-documents grid to a new Excel workbook through
' late-bound COM automation. The method first checks that the grid has rows and asks for a
' destination path. It then deletes any existing file at that path, writes a styled header row,
' and writes one worksheet row per grid row before saving and closing Excel. Whether an eleventh
' column is exported depends on the form-level flag EsistenzaDocumentiConRitenutaTMP, which must
' already match the grid's columns. Any runtime error jumps to a single handler that restores the
' cursor, reports the error and offers a plain-text export instead.
Imports BelneNix.DichiarazioniGenerali
Imports MySql.Data.MySqlClient
Imports System.Math
Imports System.IO

Partial Public Class F_StatisticheNEW
    Inherits System.Windows.Forms.Form
    '
    '#######################################################################################
    '
    '   ESPORTAZIONE DI UNA QUERY DOCUMENTI DI USCITA IN FORMATO EXCEL
    '
    '#######################################################################################
    '
    Public Sub EsportaExcelDocumentiUscita()

        ' From here on, every runtime error, including COM errors raised by Excel, jumps to the
        ' Errore label at the end of the method.
        On Error GoTo Errore

        '
        ' Controllo che siano stati restituiti documenti, altrimenti esco
        '
        If GrigliaUscita.RowCount = 0 Then
            MsgBox("Attenzione, nessun record da esportare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        '
        ' Seleziona il path e il nome del file
        '
        SaveFileDialog1.Filter = "File EXCEL|*.xlsx"
        SaveFileDialog1.FileName = "BelneNix_DocumentiUscita"
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file xlsx"
        SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

        Dim PathFile As String

        ' Cancelling the dialog leaves the method before any file is deleted or Excel is started.
        If SaveFileDialog1.ShowDialog = DialogResult.OK Then
            PathFile = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        Dim i As Integer
        Dim w As String

        ' The bar advances one step per grid row, so after the loop it reaches exactly its
        ' Maximum.
        ProgressBarMenu.Maximum = GrigliaUscita.RowCount
        ProgressBarMenu.Value = 0

        '
        ' Elimino il file se gia' esiste
        '
        If System.IO.File.Exists(PathFile) Then
            ' If the file is open in another program the Delete fails, and control passes to the
            ' error handler before Excel is started.
            System.IO.File.Delete(PathFile)
        End If

        Me.Cursor = Cursors.WaitCursor

        ' These are declared without types, so Excel members are resolved at run time by late
        ' binding. This needs Option Strict Off and an Excel installation registered on the
        ' machine.
        Dim objExcel, objWorkBook, objWorkSheets

        objExcel = CreateObject("Excel.Application")
        objWorkBook = objExcel.Workbooks.Add()
        ' Only the first worksheet of the new workbook is filled.
        objWorkSheets = objWorkBook.Worksheets(1)

        '
        ' Nomi campi
        '
        objWorkSheets.Range("A1").Value = GrigliaUscita.Columns(1).HeaderText
        ' Header cells take grid columns 1 to 10 into sheet columns A to J, so grid column 0 is
        ' never exported.
        objWorkSheets.Range("B1").Value = GrigliaUscita.Columns(2).HeaderText
        objWorkSheets.Range("C1").Value = GrigliaUscita.Columns(3).HeaderText
        objWorkSheets.Range("D1").Value = GrigliaUscita.Columns(4).HeaderText
        objWorkSheets.Range("E1").Value = GrigliaUscita.Columns(5).HeaderText
        objWorkSheets.Range("F1").Value = GrigliaUscita.Columns(6).HeaderText
        objWorkSheets.Range("G1").Value = GrigliaUscita.Columns(7).HeaderText
        objWorkSheets.Range("H1").Value = GrigliaUscita.Columns(8).HeaderText
        objWorkSheets.Range("I1").Value = GrigliaUscita.Columns(9).HeaderText
        objWorkSheets.Range("J1").Value = GrigliaUscita.Columns(10).HeaderText
        ' Column K is added only when the flag is set, and the grid must then have a column 11, or
        ' the indexing raises an error that goes to the handler.
        If EsistenzaDocumentiConRitenutaTMP = True Then
            objWorkSheets.Range("K1").Value = GrigliaUscita.Columns(11).HeaderText
        End If

        With objWorkSheets

            .Range("A1").ColumnWidth = 10
            .Range("B1").ColumnWidth = 30
            .Range("C1").ColumnWidth = 10
            .Range("D1").ColumnWidth = 8
            .Range("E1").ColumnWidth = 10
            .Range("F1").ColumnWidth = 10
            .Range("G1").ColumnWidth = 50
            .Range("H1").ColumnWidth = 10
            .Range("I1").ColumnWidth = 10
            .Range("J1").ColumnWidth = 10
            If EsistenzaDocumentiConRitenutaTMP = True Then
                .Range("K1").ColumnWidth = 10
            End If

            If EsistenzaDocumentiConRitenutaTMP = True Then
                .Range("A1:B1:C1:D1:E1:F1:G1:H1:I1:J1:K1").Font.Bold = True
                .Range("A1:B1:C1:D1:E1:F1:G1:H1:I1:J1:K1").Interior.Color = Color.Gray
                .Range("A1:B1:C1:D1:E1:F1:G1:H1:I1:J1:K1").Font.Color = Color.White
            Else
                .Range("A1:B1:C1:D1:E1:F1:G1:H1:I1:J1").Font.Bold = True
                .Range("A1:B1:C1:D1:E1:F1:G1:H1:I1:J1").Interior.Color = Color.Gray
                .Range("A1:B1:C1:D1:E1:F1:G1:H1:I1:J1").Font.Color = Color.White
            End If

        End With

        ' Grid row i is written to sheet row i + 2 because row 1 holds the headers; for example,
        ' the first grid row (i = 0) fills cells A2 to J2, or A2 to K2 with the flag.
        For i = 0 To GrigliaUscita.RowCount - 1

            w = "A" & i + 2 & ":B" & i + 2 & ":C" & i + 2 & ":D" & i + 2 & ":E" & i + 2 & ":F" & i + 2 & ":G" & i + 2

            ' Testo
            With objWorkSheets
                ' Setting text format on A to G before the values are written makes Excel keep
                ' dates and document numbers as the typed strings instead of converting them.
                .Range(w).NumberFormat = "@"
            End With

            w = "H" & i + 2 & ":I" & i + 2 & ":J" & i + 2 & ":K" & i + 2

            ' Importi
            With objWorkSheets
                .Range(w).NumberFormat = g_FormatoNumeri
            End With

            '
            ' Valorizzazione cella e sua formattazione
            ' Data registrazione
            '
            w = "A" & i + 2
            With objWorkSheets
                ' FormattedValue is the text as displayed in the grid, so the sheet receives the
                ' same formatting the user sees.
                .Range(w).Value = GrigliaUscita.Rows(i).Cells(1).FormattedValue
            End With

            '
            ' Numero registrazione
            '
            w = "B" & i + 2
            With objWorkSheets
                .Range(w).Value = GrigliaUscita.Rows(i).Cells(2).FormattedValue
            End With

            '
            ' Cliente/fornitore
            '
            w = "C" & i + 2
            With objWorkSheets
                .Range(w).Value = GrigliaUscita.Rows(i).Cells(3).FormattedValue
            End With

            '
            ' Tipo d.
            '
            w = "D" & i + 2
            With objWorkSheets
                .Range(w).Value = GrigliaUscita.Rows(i).Cells(4).FormattedValue
            End With

            '
            ' Numero doc.
            '
            w = "E" & i + 2
            With objWorkSheets
                .Range(w).Value = GrigliaUscita.Rows(i).Cells(5).FormattedValue
            End With

            '
            ' Data doc.
            '
            w = "F" & i + 2
            With objWorkSheets
                .Range(w).Value = GrigliaUscita.Rows(i).Cells(6).FormattedValue
            End With

            '
            ' Descrizione
            '
            w = "G" & i + 2
            With objWorkSheets
                .Range(w).Value = GrigliaUscita.Rows(i).Cells(7).FormattedValue
            End With

            '
            ' Debito
            '
            w = "H" & i + 2
            ' An amount that converts to zero is written as an empty string, which leaves the cell
            ' blank instead of showing 0. Any other amount is stored as the converted number,
            ' formatted by g_FormatoNumeri. The same rule repeats below for credit, residual and
            ' withholding.
            If ConvertiInNumeroPerDB(GrigliaUscita.Rows(i).Cells(8).FormattedValue) = 0 Then
                With objWorkSheets
                    .Range(w).Value = ""
                End With
            Else
                With objWorkSheets
                    .Range(w).Value = ConvertiInNumeroPerDB(GrigliaUscita.Rows(i).Cells(8).FormattedValue)
                End With
            End If

            '
            ' Credito
            '
            w = "I" & i + 2
            If ConvertiInNumeroPerDB(GrigliaUscita.Rows(i).Cells(9).FormattedValue) = 0 Then
                With objWorkSheets
                    .Range(w).Value = ""
                End With
            Else
                With objWorkSheets
                    .Range(w).Value = ConvertiInNumeroPerDB(GrigliaUscita.Rows(i).Cells(9).FormattedValue)
                End With
            End If

            '
            ' Residuo
            '
            w = "J" & i + 2
            If ConvertiInNumeroPerDB(GrigliaUscita.Rows(i).Cells(10).FormattedValue) = 0 Then
                With objWorkSheets
                    .Range(w).Value = ""
                End With
            Else
                With objWorkSheets
                    .Range(w).Value = ConvertiInNumeroPerDB(GrigliaUscita.Rows(i).Cells(10).FormattedValue)
                End With
            End If

            '
            ' Ritenuta
            '
            If EsistenzaDocumentiConRitenutaTMP = True Then
                ' Column K is filled only under the same flag that produced its header.
                w = "K" & i + 2
                If ConvertiInNumeroPerDB(GrigliaUscita.Rows(i).Cells(11).FormattedValue) = 0 Then
                    With objWorkSheets
                        .Range(w).Value = ""
                    End With
                Else
                    With objWorkSheets
                        .Range(w).Value = ConvertiInNumeroPerDB(GrigliaUscita.Rows(i).Cells(11).FormattedValue)
                    End With
                End If
            End If

            '
            ' Aggiorno la progress bar
            '
            ProgressBarMenu.Value = ProgressBarMenu.Value + 1

        Next

        ' SaveAs writes to the path chosen in the dialog, and Quit then closes the Excel instance
        ' started above.
        objWorkBook.SaveAs(PathFile)

        objExcel.Quit()

        Me.Cursor = Cursors.Default

        ' The progress-bar timer is started only after the user closes this message.
        MsgBox("Esportazione completata!", MsgBoxStyle.Information)

        '
        ' Avvio il timer progress bar
        '
        TimerProgressBarEsportazione.Start()

        Me.BringToFront()
        ' The handler is switched off and the method exits here, so the normal path never runs the
        ' Errore block.
        On Error GoTo 0
        Exit Sub

Errore:

        Me.Cursor = Cursors.Default

        ' Only error 57 is reported as a file in use; every other error shows its number and
        ' description. Nothing is saved on this path, so the chosen file is not written by the
        ' failed run.
        If Err.Number = 57 Then

            MsgBox("File in uso!", MsgBoxStyle.Critical)

        Else

            MsgBox("Esportazione completata con errori:" & vbNewLine & Err.Number & " - " & Err.Description, MsgBoxStyle.Exclamation)

        End If

        ' On Yes, the same grid data is exported again as text through EsportaTXTDocumentiUscita,
        ' as a fallback when the Excel export failed.
        If MsgBox("Esportare i dati in un file di testo?", MsgBoxStyle.Question + +MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

            EsportaTXTDocumentiUscita()

        End If

    End Sub

End Class
