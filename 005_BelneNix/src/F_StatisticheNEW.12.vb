' Exports the rows of the outgoing-documents grid GrigliaUscita to a semicolon-separated text file
' chosen through a save dialog. Each row gives one line built from the formatted values of columns
' 1 to 10, plus column 11 when the form's EsistenzaDocumentiConRitenutaTMP flag is set.
' ProgressBarMenu advances once per row, then the cursor is restored, a confirmation is shown and
' TimerProgressBarEsportazione is started.
Imports System.IO

Partial Public Class F_StatisticheNEW
    Inherits System.Windows.Forms.Form

    Sub EsportaTXTDocumentiUscita()

        Dim i As Integer
        Dim PercorsoFile As String

        SaveFileDialog1.Filter = "File TXT|*.txt"
        SaveFileDialog1.FileName = "BelneNix_DocumentiUscita"
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file txt"

        SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

        ' Cancelling leaves before the progress bar or any file is touched.
        If SaveFileDialog1.ShowDialog = DialogResult.OK Then
            PercorsoFile = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        ' One step per row fills the bar exactly; with 40 rows it ends at 40 of 40.
        ProgressBarMenu.Maximum = GrigliaUscita.RowCount
        ProgressBarMenu.Value = 0

        ' The writer below opens in append mode, so deleting an existing file first makes the
        ' export overwrite it.
        If File.Exists(PercorsoFile) Then File.Delete(PercorsoFile)

        Me.Cursor = Cursors.WaitCursor

        Dim objWriter As New IO.StreamWriter(PercorsoFile, True)

        For i = 0 To GrigliaUscita.RowCount - 1
            ' Column 0 is never written, and every line ends with a trailing semicolon.
            If EsistenzaDocumentiConRitenutaTMP Then
                objWriter.WriteLine(GrigliaUscita.Rows(i).Cells(1).FormattedValue & ";" & GrigliaUscita.Rows(i).Cells(2).FormattedValue & ";" & GrigliaUscita.Rows(i).Cells(3).FormattedValue & ";" & GrigliaUscita.Rows(i).Cells(4).FormattedValue & ";" & GrigliaUscita.Rows(i).Cells(5).FormattedValue & ";" & GrigliaUscita.Rows(i).Cells(6).FormattedValue & ";" & GrigliaUscita.Rows(i).Cells(7).FormattedValue & ";" & GrigliaUscita.Rows(i).Cells(8).FormattedValue & ";" & GrigliaUscita.Rows(i).Cells(9).FormattedValue & ";" & GrigliaUscita.Rows(i).Cells(10).FormattedValue & ";" & GrigliaUscita.Rows(i).Cells(11).FormattedValue & ";")
            Else
                objWriter.WriteLine(GrigliaUscita.Rows(i).Cells(1).FormattedValue & ";" & GrigliaUscita.Rows(i).Cells(2).FormattedValue & ";" & GrigliaUscita.Rows(i).Cells(3).FormattedValue & ";" & GrigliaUscita.Rows(i).Cells(4).FormattedValue & ";" & GrigliaUscita.Rows(i).Cells(5).FormattedValue & ";" & GrigliaUscita.Rows(i).Cells(6).FormattedValue & ";" & GrigliaUscita.Rows(i).Cells(7).FormattedValue & ";" & GrigliaUscita.Rows(i).Cells(8).FormattedValue & ";" & GrigliaUscita.Rows(i).Cells(9).FormattedValue & ";" & GrigliaUscita.Rows(i).Cells(10).FormattedValue & ";")
            End If

            ProgressBarMenu.Value = ProgressBarMenu.Value + 1
        Next

        ' Closing flushes the buffered lines to disk before the completion message appears.
        objWriter.Close()

        Me.Cursor = Cursors.Default

        MsgBox("Esportazione completata!", MsgBoxStyle.Information)

        TimerProgressBarEsportazione.Start()
        Me.BringToFront()

        On Error GoTo 0

    End Sub

End Class
