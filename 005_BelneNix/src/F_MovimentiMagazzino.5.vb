Imports MySql.Data.MySqlClient
Imports System.IO
Partial Public Class F_MovimentiMagazzino
    Inherits Form

    Public Sub EsportaArticoliFileExcel()
        On Error GoTo errorHandler
        Dim Riga As Integer
        Dim PercorsoSalvataggio As String
        If Griglia.RowCount = 0 Then
            MsgBox("Attenzione, nessun record da esportare!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        SaveFileDialog1.Filter = "File EXCEL|*.xlsx"
        SaveFileDialog1.FileName = "BelneNix_Movimenti_Magazzino_" + FunzioniGenerali.ConvertiInDataPerDBMySQL(Now.Date)
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file xlsx"
        SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            PercorsoSalvataggio = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If
        ' Maximum equals the row count and the loop adds exactly one per row, so the bar ends
        ' full.
        ProgressBarMenu.Maximum = Griglia.RowCount
        ProgressBarMenu.Value = 0

        ' The existing file is removed first because SaveAs targets this same path.
        If System.IO.File.Exists(PercorsoSalvataggio) Then
            System.IO.File.Delete(PercorsoSalvataggio)
        End If

        Me.Cursor = Cursors.WaitCursor
        'PORTATO IN 2007 PER VISUALIZZARE BENE I DECIMALI
        Dim oExcel As Object = CreateObject("Excel.Application")
        Dim oBook As Object = oExcel.Workbooks.Add

        Dim oSheet As Object = oBook.Worksheets(1)
        oSheet.Range("A1").Value = Griglia.Columns(0).HeaderText
        oSheet.Range("B1").Value = Griglia.Columns(1).HeaderText
        oSheet.Range("C1").Value = Griglia.Columns(2).HeaderText
        oSheet.Range("D1").Value = Griglia.Columns(3).HeaderText
        oSheet.Range("E1").Value = Griglia.Columns(4).HeaderText
        oSheet.Range("F1").Value = Griglia.Columns(5).HeaderText
        oSheet.Range("G1").Value = Griglia.Columns(6).HeaderText
        oSheet.Range("H1").Value = Griglia.Columns(7).HeaderText
        oSheet.Range("I1").Value = Griglia.Columns(12).HeaderText
        oSheet.Range("J1").Value = Griglia.Columns(13).HeaderText
        If VisualizzaDatiLotto.Checked Then
            ' Lot columns K and L come from grid columns 15 and 16 and are only written when lot
            ' data is shown.
            oSheet.Range("K1").Value = Griglia.Columns(15).HeaderText
            oSheet.Range("L1").Value = Griglia.Columns(16).HeaderText
        End If


        oSheet.Range("A1").ColumnWidth = 10
        oSheet.Range("B1").ColumnWidth = 20
        oSheet.Range("C1").ColumnWidth = 80
        oSheet.Range("D1").ColumnWidth = 5
        oSheet.Range("E1").ColumnWidth = 8
        oSheet.Range("F1").ColumnWidth = 8
        oSheet.Range("G1").ColumnWidth = 10
        oSheet.Range("H1").ColumnWidth = 35
        oSheet.Range("I1").ColumnWidth = 50
        oSheet.Range("J1").ColumnWidth = 5

        If VisualizzaDatiLotto.Checked Then
            oSheet.Range("K1").ColumnWidth = 10
            oSheet.Range("L1").ColumnWidth = 10
        End If

        ' The chained range resolves to the single block A1:L1, so the header style reaches K1 and
        ' L1 even when lot columns are not exported.
        oSheet.Range("A1:B1:C1:D1:E1:F1:G1:H1:I1:J1:K1:L1").Font.Bold = True
        oSheet.Range("A1:B1:C1:D1:E1:F1:G1:H1:I1:J1:K1:L1").Interior.Color = System.Drawing.Color.Gray
        oSheet.Range("A1:B1:C1:D1:E1:F1:G1:H1:I1:J1:K1:L1").Font.Color = System.Drawing.Color.White

        Dim Rng As String

        For Riga = 0 To Griglia.RowCount - 1
            If VisualizzaDatiLotto.Checked Then
                ' Sheet row is Riga + 2 because row 1 holds the headers and Excel rows start at 1:
                ' grid row 0 goes to sheet row 2.
                Rng = "A" & Riga + 2 & ":B" & Riga + 2 & ":C" & Riga + 2 & ":D" & Riga + 2 & ":H" & Riga + 2 & ":I" & Riga + 2 & ":J" & Riga + 2 & ":K" & Riga + 2 & ":L" & Riga + 2
                ' Text format is set before the values are written, so codes and descriptions are
                ' stored as typed instead of being converted by Excel.
                oSheet.Range(Rng).NumberFormat = "@"
            Else
                Rng = "A" & Riga + 2 & ":B" & Riga + 2 & ":C" & Riga + 2 & ":D" & Riga + 2 & ":H" & Riga + 2 & ":I" & Riga + 2 & ":J" & Riga + 2
                oSheet.Range(Rng).NumberFormat = "@"
            End If
            Rng = "E" & Riga + 2 & ":F" & Riga + 2
            oSheet.Range(Rng).NumberFormat = g_FormatoQta
            Rng = "G" & Riga + 2
            oSheet.Range(Rng).NumberFormat = g_FormatoNumeri
            Rng = "A" & Riga + 2
            oSheet.Range(Rng).Value = Griglia.Rows(Riga).Cells(0).FormattedValue
            Rng = "B" & Riga + 2
            oSheet.Range(Rng).Value = Griglia.Rows(Riga).Cells(1).FormattedValue
            Rng = "C" & Riga + 2
            oSheet.Range(Rng).Value = Griglia.Rows(Riga).Cells(2).FormattedValue
            Rng = "D" & Riga + 2
            oSheet.Range(Rng).Value = Griglia.Rows(Riga).Cells(3).FormattedValue
            Rng = "E" & Riga + 2
            ' An empty cell is written as an empty value rather than passed to ConvertiInNumero,
            ' so E keeps the quantity format without a number.
            If Griglia.Rows(Riga).Cells(4).FormattedValue <> "" Then
                oSheet.Range(Rng).Value = FunzioniGenerali.ConvertiInNumero(Griglia.Rows(Riga).Cells(4).FormattedValue)
            Else
                oSheet.Range(Rng).Value = ""
            End If
            Rng = "F" & Riga + 2
            If Griglia.Rows(Riga).Cells(5).FormattedValue <> "" Then
                oSheet.Range(Rng).Value = FunzioniGenerali.ConvertiInNumero(Griglia.Rows(Riga).Cells(5).FormattedValue)
            Else
                oSheet.Range(Rng).Value = ""
            End If
            Rng = "G" & Riga + 2
            If Griglia.Rows(Riga).Cells(6).FormattedValue <> "" Then
                oSheet.Range(Rng).Value = FunzioniGenerali.ConvertiInNumero(Griglia.Rows(Riga).Cells(6).FormattedValue)
            Else
                oSheet.Range(Rng).Value = ""
            End If
            Rng = "H" & Riga + 2
            oSheet.Range(Rng).Value = Griglia.Rows(Riga).Cells(7).FormattedValue
            Rng = "I" & Riga + 2
            oSheet.Range(Rng).Value = Griglia.Rows(Riga).Cells(12).FormattedValue
            Rng = "J" & Riga + 2
            oSheet.Range(Rng).Value = Griglia.Rows(Riga).Cells(13).FormattedValue

            If VisualizzaDatiLotto.Checked Then
                Rng = "K" & Riga + 2
                oSheet.Range(Rng).Value = Griglia.Rows(Riga).Cells(15).FormattedValue
                Rng = "L" & Riga + 2
                oSheet.Range(Rng).Value = Griglia.Rows(Riga).Cells(16).FormattedValue
            End If

            ProgressBarMenu.Value = ProgressBarMenu.Value + 1

        Next Riga
        oBook.SaveAs(PercorsoSalvataggio)
        oExcel.Quit()
        Me.Cursor = Cursors.Default
        MsgBox("Esportazione completata!", MsgBoxStyle.Information)
        TimerProgressBarEsportazione.Start()
        Me.BringToFront()
        On Error GoTo 0
        Exit Sub
errorHandler:
        Me.Cursor = Cursors.Default
        ' Error 57 is reported as the file being in use; every other error shows its number and
        ' description.
        If Err.Number = 57 Then
            MsgBox("File in uso!", MsgBoxStyle.Critical)
        Else
            MsgBox("Esportazione completata con errori:" & vbCrLf & Err.Number & " - " & Err.Description, MsgBoxStyle.Exclamation)
        End If
        ' After any error the user can still get the data through the text export.
        If MsgBox("Esportare i dati in un file di testo?", MsgBoxStyle.Question + vbYesNo) = vbYes Then
            EsportaArticoliFileTXT()
        End If
    End Sub

End Class
