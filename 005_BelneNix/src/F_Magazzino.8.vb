' Exports the rows of the warehouse grid to a new Excel workbook through late-bound COM
' automation, and offers a text export if anything fails. The user picks the save path in a
' dialog, and any file already at that path is deleted. Each grid row becomes one sheet row below
' a bold header row, and the progress bar advances once per row. Every runtime error jumps to one
' handler, which resets the cursor, reports the error and can hand off to EsportaArticoliFileTXT.
Imports System.Drawing.Printing
Imports System.IO
Imports Ionic.Zip
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Math
Imports ActiveReports
Imports ActiveReports.Document
Imports System.Security.Cryptography
Imports com.google.zxing
Imports com.google.zxing.common
Imports com.google.zxing.qrcode
Imports System.Net.Mail
Imports System.Web
Imports System.Deployment.Application


Partial Public Class F_Magazzino
    Inherits System.Windows.Forms.Form

    Public Sub EsportaArticoliFileExcel()
        On Error GoTo Errore

        ' An empty grid stops the export before any dialog or Excel instance is opened.
        If Griglia.RowCount = 0 Then
            MsgBox("Attenzione, nessun record da esportare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        SaveFileDialog1.Filter = "File EXCEL|*.xlsx"

        ' When CodiceMagazzino is anything other than "Tutti", the suggested file name takes the
        ' name shown in Magazzino, for example "BelneNix_" followed by that text.
        If CodiceMagazzino.Text <> "Tutti" Then
            SaveFileDialog1.FileName = "BelneNix_" & Magazzino.Text
        Else
            SaveFileDialog1.FileName = "BelneNix_Magazzino"
        End If


        SaveFileDialog1.Title = "Seleziona percorso salvataggio file xlsx"
        SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

        Dim i As Integer
        Dim Percorso As String
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Percorso = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        ' The maximum equals the row count, so the one increment per row in the loop ends exactly
        ' at the maximum.
        ProgressBarMenu.Maximum = Griglia.RowCount
        ProgressBarMenu.Value = 0

        ' The old file is removed first, so SaveAs writes to a path where no file exists yet.
        If File.Exists(Percorso) Then
            File.Delete(Percorso)
        End If

        Cursor = Cursors.WaitCursor

        Dim WL As Object
        ' Excel is created by ProgID, so the export needs Excel installed; if creation fails,
        ' control goes to the error handler.
        Dim XL As Object = CreateObject("Excel.Application")
        WL = XL.Workbooks.Add

        Dim CL As Object
        Dim Valore As String
        CL = WL.Worksheets(1)
        ' Sheet columns A to J take grid columns 1 to 5 and 8 to 12, so grid columns 0, 6 and 7
        ' are not exported.
        CL.Range("A1").Value = Griglia.Columns(1).HeaderText
        CL.Range("B1").Value = Griglia.Columns(2).HeaderText
        CL.Range("C1").Value = Griglia.Columns(3).HeaderText
        CL.Range("D1").Value = Griglia.Columns(4).HeaderText
        CL.Range("E1").Value = Griglia.Columns(5).HeaderText
        CL.Range("F1").Value = Griglia.Columns(8).HeaderText
        CL.Range("G1").Value = Griglia.Columns(9).HeaderText
        CL.Range("H1").Value = Griglia.Columns(10).HeaderText
        CL.Range("I1").Value = Griglia.Columns(11).HeaderText
        CL.Range("J1").Value = Griglia.Columns(12).HeaderText
        CL.Range("A1").ColumnWidth = 10
        CL.Range("B1").ColumnWidth = 50
        CL.Range("C1").ColumnWidth = 5
        CL.Range("D1").ColumnWidth = 10
        CL.Range("E1").ColumnWidth = 10
        CL.Range("F1").ColumnWidth = 15
        CL.Range("G1").ColumnWidth = 8
        CL.Range("H1").ColumnWidth = 8
        CL.Range("I1").ColumnWidth = 8
        CL.Range("J1").ColumnWidth = 8
        CL.Range("A1:B1:C1:D1:E1:F1:G1:H1:I1:J1").Font.Bold = True
        CL.Range("A1:B1:C1:D1:E1:F1:G1:H1:I1:J1").Interior.Color = Color.Gray
        CL.Range("A1:B1:C1:D1:E1:F1:G1:H1:I1:J1").Font.Color = Color.White

        ' Grid row i is written to sheet row i + 2 because row 1 holds the headers; for example,
        ' grid row 0 lands on sheet row 2.
        For i = 0 To Griglia.RowCount - 1
            ' The text format "@" is applied before any value is written, so the values in these
            ' columns are kept as text rather than converted by Excel.
            Valore = "A" & i + 2 & ":B" & i + 2 & ":C" & i + 2 & ":E" & i + 2 & ":F" & i + 2 & ":G" & i + 2
            CL.Range(Valore).NumberFormat = "@"
            Valore = "D" & i + 2
            ' Column D uses the number format g_FormatoNumeri, while columns H to J below use the
            ' quantity format g_FormatoQta.
            CL.Range(Valore).NumberFormat = g_FormatoNumeri
            Valore = "H" & i + 2 & ":I" & i + 2 & ":J" & i + 2
            CL.Range(Valore).NumberFormat = g_FormatoQta
            Valore = "A" & i + 2
            CL.Range(Valore).Value = Griglia.Rows(i).Cells(1).FormattedValue
            Valore = "B" & i + 2
            CL.Range(Valore).Value = Griglia.Rows(i).Cells(2).FormattedValue
            Valore = "C" & i + 2
            CL.Range(Valore).Value = Griglia.Rows(i).Cells(3).FormattedValue
            Valore = "D" & i + 2
            ' Only non-empty text is passed to ConvertiInNumero; an empty grid cell is written as
            ' an empty string instead.
            If Griglia.Rows(i).Cells(4).FormattedValue <> "" Then
                CL.Range(Valore).Value = ConvertiInNumero(Griglia.Rows(i).Cells(4).FormattedValue)
            Else
                CL.Range(Valore).Value = ""
            End If
            Valore = "E" & i + 2
            CL.Range(Valore).Value = Griglia.Rows(i).Cells(5).FormattedValue
            Valore = "F" & i + 2
            CL.Range(Valore).Value = Griglia.Rows(i).Cells(8).FormattedValue
            Valore = "G" & i + 2
            CL.Range(Valore).Value = Griglia.Rows(i).Cells(9).FormattedValue
            Valore = "H" & i + 2
            If Griglia.Rows(i).Cells(10).FormattedValue <> "" Then
                CL.Range(Valore).Value = ConvertiInNumero(Griglia.Rows(i).Cells(10).FormattedValue)
            Else
                CL.Range(Valore).Value = ""
            End If
            Valore = "I" & i + 2
            If Griglia.Rows(i).Cells(11).FormattedValue <> "" Then
                CL.Range(Valore).Value = ConvertiInNumero(Griglia.Rows(i).Cells(11).FormattedValue)
            Else
                CL.Range(Valore).Value = ""
            End If
            Valore = "J" & i + 2
            If Griglia.Rows(i).Cells(12).FormattedValue <> "" Then
                CL.Range(Valore).Value = ConvertiInNumero(Griglia.Rows(i).Cells(12).FormattedValue)
            Else
                CL.Range(Valore).Value = ""
            End If
            ProgressBarMenu.Value += 1
        Next

        WL.SaveAs(Percorso)

        ' Excel is closed only after the save succeeds.
        XL.Quit()

        Cursor = Cursors.Default

        MsgBox("Esportazione completata!", MsgBoxStyle.Information)

        TimerProgressBarEsportazione.Start()

        Me.BringToFront()

        On Error GoTo 0
        Exit Sub
' Every runtime error in the method lands here after Excel has been started or after an earlier
' step.
Errore:

        Cursor = Cursors.Default
        ' Error 57 is reported as the file being in use; any other error shows its number and
        ' description.
        If Err.Number = 57 Then
            MsgBox("File in uso!", MsgBoxStyle.Critical)
        Else
            MsgBox("Esportazione completata con errori:" & vbNewLine & Err.Number & " - " & Err.Description, MsgBoxStyle.Exclamation)
        End If
        ' If the user agrees, the same grid is exported again through EsportaArticoliFileTXT.
        If MsgBox("Esportare i dati in un file di testo?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            EsportaArticoliFileTXT()
        End If
    End Sub
End Class
