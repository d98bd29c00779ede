' Exports the rows of the Griglia grid to a file the user picks, either as an Excel workbook built
' through late-bound COM automation or as a semicolon-separated text file. Both exports write the
' same seven grid columns (3, 4, 5, 6, 9, 10 and 11), advance ProgressBarMenu by one step per row,
' and start TimerProgressBarEsportazione at the end so that its first tick clears the bar. Both
' reuse SaveFileDialog1 and reset its filter, name and title on each call. When the Excel export
' fails, its error handler offers EsportaTXT, so the same data can still be saved as text.
Imports System.Security.Cryptography
Imports System.IO
Imports MySql.Data.MySqlClient

Partial Public Class F_Scadenzario
    Inherits System.Windows.Forms.Form

#Region "Esportazione"

    ''' <summary>
    ''' Puts the headers in sheet row 1 and grid row riga in sheet row riga + 2. Any runtime error
    ''' jumps to myerror, which restores the cursor, reports the error and offers the text export.
    ''' </summary>
    Sub EsportaExcel()

        On Error GoTo myerror

        Dim xlApp As Object
        Dim xlWb As Object
        Dim xlWs As Object
        Dim riga As Integer
        Dim Nome_File As String

        ' Checked before the save dialog opens, so an empty grid never creates or deletes a file.
        If Griglia.RowCount = 0 Then
            MsgBox("Attenzione, nessun record da esportare!", vbCritical)

            Exit Sub
        End If

        SaveFileDialog1.Filter = "File EXCEL|*.xlsx"
        SaveFileDialog1.FileName = "BelneNix_Scadenzario"
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file xlsx"
        SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Nome_File = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        ProgressBarMenu.Maximum = Griglia.RowCount
        ProgressBarMenu.Value = 0

        ' Clears the chosen path before the workbook is saved there. If the file is locked, the
        ' error goes to myerror like any other failure.
        If File.Exists(Nome_File) Then
            File.Delete(Nome_File)
        End If

        Me.Cursor = Cursors.WaitCursor

        ' Excel is reached by late binding: the variables are typed Object, so every member call
        ' is resolved at run time, and the call fails here if Excel cannot be started.
        xlApp = CreateObject("Excel.Application")
        xlWb = xlApp.Workbooks.Add
        xlWs = xlWb.Worksheets(1)

        xlWs.Range("A1").Value = Griglia.Columns(3).HeaderText
        xlWs.Range("B1").Value = Griglia.Columns(4).HeaderText
        xlWs.Range("C1").Value = Griglia.Columns(5).HeaderText
        xlWs.Range("D1").Value = Griglia.Columns(6).HeaderText
        xlWs.Range("E1").Value = Griglia.Columns(9).HeaderText
        xlWs.Range("F1").Value = Griglia.Columns(10).HeaderText
        xlWs.Range("G1").Value = Griglia.Columns(11).HeaderText

        xlWs.Range("A1").ColumnWidth = 10
        xlWs.Range("B1").ColumnWidth = 50
        xlWs.Range("C1").ColumnWidth = 20
        xlWs.Range("D1").ColumnWidth = 40
        xlWs.Range("E1").ColumnWidth = 10
        xlWs.Range("F1").ColumnWidth = 10
        xlWs.Range("G1").ColumnWidth = 10

        xlWs.Range("A1:B1:C1:D1:E1:F1:G1").Font.Bold = True
        xlWs.Range("A1:B1:C1:D1:E1:F1:G1").Interior.Color = Drawing.Color.Gray
        xlWs.Range("A1:B1:C1:D1:E1:F1:G1").Font.Color = Drawing.Color.White

        For riga = 0 To Griglia.RowCount - 1
            Dim Cella As String

            ' For riga = 0 the text range covers row 2, just below the header. Text format keeps
            ' the values in columns A to D as they are typed, with no conversion to numbers or
            ' dates.
            Cella = "A" & CStr(riga + 2) & ":B" & CStr(riga + 2) & ":C" & CStr(riga + 2) & ":D" & CStr(riga + 2)
            xlWs.Range(Cella).NumberFormat = "@"

            Cella = "E" & CStr(riga + 2) & ":F" & CStr(riga + 2) & ":G" & CStr(riga + 2)
            ' The three amount columns E to G use the program-wide number format in
            ' g_FormatoNumeri.
            xlWs.Range(Cella).NumberFormat = g_FormatoNumeri

            'Cliente
            Cella = "A" & CStr(riga + 2)
            xlWs.Range(Cella).Value = Griglia.Rows(riga).Cells(3).FormattedValue

            'Ragione sociale
            Cella = "B" & CStr(riga + 2)
            xlWs.Range(Cella).Value = Griglia.Rows(riga).Cells(4).FormattedValue

            'Località
            Cella = "C" & CStr(riga + 2)
            xlWs.Range(Cella).Value = Griglia.Rows(riga).Cells(5).FormattedValue

            'Provincia 
            Cella = "D" & CStr(riga + 2)
            xlWs.Range(Cella).Value = Griglia.Rows(riga).Cells(6).FormattedValue

            'Imp. dare
            Cella = "E" & CStr(riga + 2)
            ' A zero amount is written as an empty string, so the cell shows blank instead of 0.
            ' For a non-zero amount the conversion is done a second time to write the value.
            ' Columns F and G follow the same rule.
            If ConvertiInNumeroPerDB(Griglia.Rows(riga).Cells(9).FormattedValue) = 0 Then
                xlWs.Range(Cella).Value = ""
            Else
                xlWs.Range(Cella).Value = ConvertiInNumeroPerDB(Griglia.Rows(riga).Cells(9).FormattedValue)
            End If

            'Imp. avere
            Cella = "F" & CStr(riga + 2)
            If ConvertiInNumeroPerDB(Griglia.Rows(riga).Cells(10).FormattedValue) = 0 Then
                xlWs.Range(Cella).Value = ""
            Else
                xlWs.Range(Cella).Value = ConvertiInNumeroPerDB(Griglia.Rows(riga).Cells(10).FormattedValue)
            End If

            'Tot.
            Cella = "G" & CStr(riga + 2)
            If ConvertiInNumeroPerDB(Griglia.Rows(riga).Cells(11).FormattedValue) = 0 Then
                xlWs.Range(Cella).Value = ""
            Else
                xlWs.Range(Cella).Value = ConvertiInNumeroPerDB(Griglia.Rows(riga).Cells(11).FormattedValue)
            End If

            ProgressBarMenu.Value += 1
        Next

        xlWb.SaveAs(Nome_File)
        xlApp.Quit()

        Me.Cursor = Cursors.Default

        MsgBox("Esportazione completata!", vbInformation)

        ' The bar stays full until the timer's first tick sets it back to zero.
        TimerProgressBarEsportazione.Start()

        'esportazione effettuata correttamente, porto in primo piano Win_Fatt
        Me.BringToFront()

        On Error GoTo 0
        Exit Sub

myerror:

        Me.Cursor = Cursors.Default

        ' Error 57 is reported as a file in use; every other error is shown with its number and
        ' description.
        If Err.Number = 57 Then
            MsgBox("File in uso!", vbCritical)
        Else
            MsgBox("Esportazione completata con errori:" & vbCrLf & Err.Number & " - " & Err.Description, vbExclamation)
        End If

        'esportazione in txt
        If MsgBox("Esportare i dati in un file di testo?", vbYesNo + vbQuestion) = vbYes Then
            EsportaTXT()
        End If

    End Sub

    ''' <summary>
    ''' Writes each grid row as one line of seven FormattedValue fields, each followed by ";", so
    ''' every line ends with a semicolon. There is no empty-grid check, so zero rows give an empty
    ''' file.
    ''' </summary>
    Sub EsportaTXT()

        Dim riga As Integer
        Dim scrivi As StreamWriter
        Dim Nome_File As String

        SaveFileDialog1.Filter = "File TXT|*.txt"
        SaveFileDialog1.FileName = "BelneNix_Scadenzario"
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file txt"
        SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Nome_File = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        ProgressBarMenu.Maximum = Griglia.RowCount
        ProgressBarMenu.Value = 0

        If File.Exists(Nome_File) Then
            File.Delete(Nome_File)
        End If

        Me.Cursor = Cursors.WaitCursor
        ' Append mode is used, but any earlier file was just deleted, so the output always starts
        ' empty.
        scrivi = New StreamWriter(Nome_File, True)

        For riga = 0 To Griglia.RowCount - 1

            scrivi.WriteLine(Griglia.Rows(riga).Cells(3).FormattedValue & ";" & Griglia.Rows(riga).Cells(4).FormattedValue & ";" & Griglia.Rows(riga).Cells(5).FormattedValue & ";" & Griglia.Rows(riga).Cells(6).FormattedValue & ";" & Griglia.Rows(riga).Cells(9).FormattedValue & ";" & Griglia.Rows(riga).Cells(10).FormattedValue & ";" & Griglia.Rows(riga).Cells(11).FormattedValue & ";")

            ProgressBarMenu.Value += 1
        Next

        scrivi.Close()

        Me.Cursor = Cursors.Default

        MsgBox("Esportazione completata!", vbInformation)

        TimerProgressBarEsportazione.Start()

        'esportazione effettuata correttamente, porto in primo piano Win_Fatt
        Me.BringToFront()

        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' The timer acts as a one-shot: it stops itself on its first tick after resetting the bar.
    ''' </summary>
    Private Sub TimerProgressBarEsportazione_Tick(sender As Object, e As EventArgs) Handles TimerProgressBarEsportazione.Tick
        ProgressBarMenu.Value = 0
        TimerProgressBarEsportazione.Stop()
        TimerProgressBarEsportazione.Enabled = False
    End Sub

#End Region
End Class
