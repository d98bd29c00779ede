' Handles events of the document form: exporting the line grid Righe to a new Excel workbook, and
' reloading the payment code when a due-date payment description is picked. The export takes a
' save path from the user, starts Excel through late-bound COM and writes a bold header row. It
' then copies chosen grid cells row by row, converting numeric columns, and saves and closes
' Excel. Any error jumps to a single handler that restores the cursor and reports the error.
Partial Public Class F_Documenti
    Inherits System.Windows.Forms.Form

#Region "Eventi"
    Private Sub EsportaRigheInExcel_Click(sender As System.Object, e As System.EventArgs) Handles EsportaRigheInExcel.Click

        ' Every failure from here on, including COM calls to Excel, lands in errorhandler rather
        ' than propagating.
        On Error GoTo errorhandler
        If Righe.RowCount = 0 Then
            MsgBox("Attenzione, nessun record da esportare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim myFile As String, mystring1 As String
        Dim objExcel As Object, objWorkbook As Object, objWorksheet As Object
        Dim nExc As Integer

        SaveFileDialog1.Filter = "File EXCEL|*.xlsx"
        ' The suggested name joins the document type, number and date; the date is first passed
        ' through ConvertiInDataPerDBMySQL.
        SaveFileDialog1.FileName = "BelneNix_RigheDocumento_" & TipoDocumento.Text & "_" & NumeroDocumento.Text & "_" & ConvertiInDataPerDBMySQL(DataDocumento.Text)
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file xlsx"
        SaveFileDialog1.InitialDirectory = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop)

        If SaveFileDialog1.ShowDialog = DialogResult.OK Then
            myFile = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        ' The old file is removed first so SaveAs writes a fresh workbook at that path.
        If System.IO.File.Exists(myFile) Then
            System.IO.File.Delete(myFile)
        End If

        Me.Cursor = Cursors.WaitCursor

        ' CreateObject needs Excel to be installed; all workbook calls below are late-bound, so
        ' member names are only checked at run time.
        objExcel = CreateObject("Excel.Application")
        objWorkbook = objExcel.Workbooks.Add
        objWorksheet = objWorkbook.Worksheets(1)

        '   Carica le intestazioni di colonna
        objWorksheet.Range("A1").Value = "Codice"
        objWorksheet.Range("B1").Value = "Descrizione"
        objWorksheet.Range("C1").Value = "UM"
        objWorksheet.Range("D1").Value = "Prezzo"
        objWorksheet.Range("E1").Value = "Q.tà"
        objWorksheet.Range("F1").Value = "Sconto"
        objWorksheet.Range("G1").Value = "Cod.IVA"
        objWorksheet.Range("H1").Value = "Totale"

        ' NumColPrezzoTotale serves both as a column width here and as a grid cell index when
        ' column H is filled.
        objWorksheet.Range("A1").ColumnWidth = NumColPrezzoTotale
        objWorksheet.Range("B1").ColumnWidth = 50
        objWorksheet.Range("C1").ColumnWidth = 8
        objWorksheet.Range("D1").ColumnWidth = NumColPrezzoTotale
        objWorksheet.Range("E1").ColumnWidth = NumColPrezzoTotale
        objWorksheet.Range("F1").ColumnWidth = NumColPrezzoTotale
        objWorksheet.Range("G1").ColumnWidth = NumColPrezzoTotale
        objWorksheet.Range("H1").ColumnWidth = NumColPrezzoTotale


        objWorksheet.Range("A1:B1:C1:D1:E1:F1:G1:H1").Font.Bold = True
        objWorksheet.Range("A1:B1:C1:D1:E1:F1:G1:H1").Interior.Color = ColorTranslator.ToOle(Color.Gray)
        objWorksheet.Range("A1:B1:C1:D1:E1:F1:G1:H1").Font.Color = ColorTranslator.ToOle(Color.White)

        '   Carica le righe
        For nExc = 0 To Righe.RowCount - 2
            ' Grid row nExc goes to sheet row nExc + 2 because row 1 holds headers; for example,
            ' grid row 0 fills sheet row 2. The "@" text format makes Excel keep the codes and
            ' descriptions as typed.
            mystring1 = "A" & (nExc + 2) & ":B" & (nExc + 2) & ":C" & (nExc + 2) & ":F" & (nExc + 2) & ":G" & (nExc + 2)
            objWorksheet.Range(mystring1).NumberFormat = "@"
            mystring1 = "D" & (nExc + 2)
            objWorksheet.Range(mystring1).NumberFormat = g_FormatoQta
            mystring1 = "E" & (nExc + 2)
            objWorksheet.Range(mystring1).NumberFormat = g_FormatoNumeri
            mystring1 = "H" & (nExc + 2)
            objWorksheet.Range(mystring1).NumberFormat = g_FormatoNumeri

            mystring1 = "A" & (nExc + 2)
            objWorksheet.Range(mystring1).Value = Righe.Rows(nExc).Cells(0).FormattedValue
            mystring1 = "B" & (nExc + 2)
            objWorksheet.Range(mystring1).Value = Righe.Rows(nExc).Cells(1).FormattedValue
            mystring1 = "C" & (nExc + 2)
            objWorksheet.Range(mystring1).Value = Righe.Rows(nExc).Cells(2).FormattedValue
            mystring1 = "D" & (nExc + 2)
            ' Column D is always converted, while E and H are converted only when the cell text is
            ' non-empty and are left blank otherwise.
            objWorksheet.Range(mystring1).Value = ConvertiInNumeroPerDB(Righe.Rows(nExc).Cells(3).FormattedValue)
            mystring1 = "E" & (nExc + 2)
            If Righe.Rows(nExc).Cells(4).FormattedValue <> "" Then
                objWorksheet.Range(mystring1).Value = ConvertiInNumero(Righe.Rows(nExc).Cells(4).FormattedValue)
            Else
                objWorksheet.Range(mystring1).Value = ""
            End If
            mystring1 = "F" & (nExc + 2)
            ' Grid cells 6 and 9 fill columns F and G; the other grid columns are not exported.
            objWorksheet.Range(mystring1).Value = Righe.Rows(nExc).Cells(6).FormattedValue
            mystring1 = "G" & (nExc + 2)
            objWorksheet.Range(mystring1).Value = Righe.Rows(nExc).Cells(9).FormattedValue
            mystring1 = "H" & (nExc + 2)
            If Righe.Rows(nExc).Cells(NumColPrezzoTotale).FormattedValue <> "" Then
                objWorksheet.Range(mystring1).Value = ConvertiInNumero(Righe.Rows(nExc).Cells(NumColPrezzoTotale).FormattedValue)
            Else
                objWorksheet.Range(mystring1).Value = ""
            End If

        Next nExc
        objWorkbook.SaveAs(myFile)
        objExcel.Quit()

        Me.Cursor = Cursors.Default

        MsgBox("Esportazione completata!", MsgBoxStyle.Information)

        On Error GoTo 0
        Exit Sub
' The cursor is restored first so it is not left as a wait cursor whichever message follows.
errorhandler:
        Me.Cursor = Cursors.Default
        ' Error 57 gets its own "file in use" message; every other error is reported with its
        ' number and description.
        If Err.Number = 57 Then
            MsgBox("File in uso!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        MsgBox("Esportazione completata con errori:" & Chr(13) & Chr(10) & Err.Number & " - " & Err.Description, MsgBoxStyle.Exclamation)

    End Sub

    Private Sub DescrizionePagamentoScadenza_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DescrizionePagamentoScadenza.SelectedIndexChanged
        ' Keeps the payment code in step with the description chosen in the list.
        CaricaCodicePagamentoScadenza()
    End Sub

    Private Sub ImportoSpeseIncasso_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImportoSpeseIncasso.VisibleChanged

    End Sub

#End Region


End Class
