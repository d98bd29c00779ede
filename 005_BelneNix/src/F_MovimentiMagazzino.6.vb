' Exports the rows of the Griglia grid to a semicolon-separated text file chosen through a save
' dialog, advancing ProgressBarMenu once per row and clearing it later from a timer tick. Each
' line holds columns 0–7, 12 and 13, plus lot columns 15 and 16 when VisualizzaDatiLotto is
' checked. The Esporta button routes to EsportaArticoliFileExcel, and the Dal and Al controls
' swallow the Enter key.
Imports MySql.Data.MySqlClient
Imports System.Math
Imports System.IO
Imports BelneNix.ClsVariabiliDaPassare
Imports BelneNix.FunzioniGenerali
Partial Public Class F_MovimentiMagazzino
    Inherits System.Windows.Forms.Form

    Public Sub EsportaArticoliFileTXT()
        SaveFileDialog1.Filter = "File TXT|*.txt"
        ' The suggested name ends with today's date as formatted by ConvertiInDataPerDBMySQL.
        SaveFileDialog1.FileName = "BelneNix_Movimenti_Magazzino_" & FunzioniGenerali.ConvertiInDataPerDBMySQL(Now.Date) & ""
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file txt"
        SaveFileDialog1.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

        Dim PathScelta As String
        ' Cancelling leaves before the progress bar or any file is touched.
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            PathScelta = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        Dim i As Integer
        ' With Maximum equal to the row count, one increment per row ends exactly at Maximum; zero
        ' rows write an empty file.
        ProgressBarMenu.Maximum = Griglia.RowCount
        ProgressBarMenu.Value = 0

        ' The writer below opens in append mode, so deleting first keeps old content out of the
        ' new export.
        If File.Exists(PathScelta) Then
            File.Delete(PathScelta)
        End If
        Me.Cursor = Windows.Forms.Cursors.WaitCursor

        Dim sw As New StreamWriter(PathScelta, True)

        For i = 0 To Griglia.RowCount - 1
            ' The lot line has 12 fields; the other line has 10 fields plus a trailing separator.
            If VisualizzaDatiLotto.Checked = True Then
                sw.WriteLine(Griglia.Rows(i).Cells(0).FormattedValue & ";" & Griglia.Rows(i).Cells(1).FormattedValue & ";" & Griglia.Rows(i).Cells(2).FormattedValue & ";" & Griglia.Rows(i).Cells(3).FormattedValue & ";" & Griglia.Rows(i).Cells(4).FormattedValue & ";" & Griglia.Rows(i).Cells(5).FormattedValue & ";" & Griglia.Rows(i).Cells(6).FormattedValue & ";" & Griglia.Rows(i).Cells(7).FormattedValue & ";" & Griglia.Rows(i).Cells(12).FormattedValue & ";" & Griglia.Rows(i).Cells(13).FormattedValue & ";" & Griglia.Rows(i).Cells(15).FormattedValue & ";" & Griglia.Rows(i).Cells(16).FormattedValue)
            Else
                sw.WriteLine(Griglia.Rows(i).Cells(0).FormattedValue & ";" & Griglia.Rows(i).Cells(1).FormattedValue & ";" & Griglia.Rows(i).Cells(2).FormattedValue & ";" & Griglia.Rows(i).Cells(3).FormattedValue & ";" & Griglia.Rows(i).Cells(4).FormattedValue & ";" & Griglia.Rows(i).Cells(5).FormattedValue & ";" & Griglia.Rows(i).Cells(6).FormattedValue & ";" & Griglia.Rows(i).Cells(7).FormattedValue & ";" & Griglia.Rows(i).Cells(12).FormattedValue & ";" & Griglia.Rows(i).Cells(13).FormattedValue & ";")
            End If
            ProgressBarMenu.Value = ProgressBarMenu.Value + 1


        Next
        ' Closing flushes the buffered text before completion is reported.
        sw.Close()

        Me.Cursor = Windows.Forms.Cursors.Default
        MsgBox("Esportazione completata!", MsgBoxStyle.Information)

        ' The bar stays full until the timer's first tick resets it.
        TimerProgressBarEsportazione.Start()

        Me.BringToFront()

        On Error GoTo 0
    End Sub

    Private Sub Esporta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Esporta.Click
        EsportaArticoliFileExcel()
    End Sub

    ''' <summary>
    ''' One-shot handler: it zeroes the bar and stops the timer on its first tick.
    ''' </summary>
    Private Sub TimerProgressBarEsportazione_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerProgressBarEsportazione.Tick
        ProgressBarMenu.Value = 0
        TimerProgressBarEsportazione.Stop()
        TimerProgressBarEsportazione.Enabled = False
    End Sub

    ''' <summary>
    ''' Handled ends up True only for character code 13 (Enter), so Enter is discarded while every
    ''' other key reaches the control.
    ''' </summary>
    Private Sub Dal_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Dal.KeyPress
        e.Handled = True
        Dim AscVal As Integer
        AscVal = Convert.ToInt32(e.KeyChar)
        e.Handled = AscVal = 13
    End Sub
    Private Sub Al_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Al.KeyPress
        e.Handled = True
        Dim AscVal As Integer
        AscVal = Convert.ToInt32(e.KeyChar)
        e.Handled = AscVal = 13
    End Sub

End Class
