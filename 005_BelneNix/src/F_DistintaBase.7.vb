Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports BelneNix.ListinoDett

Partial Public Class F_DistintaBase
    Inherits System.Windows.Forms.Form

    Private Sub Esporta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        EsportaArticoliFileExcel()
    End Sub

    ''' <summary>
    ''' One-shot: the first tick clears the export progress bar, then stops the timer so it won't
    ''' fire again until restarted.
    ''' </summary>
    Private Sub TimerProgressBarEsportazione_Tick(sender As Object, e As EventArgs)
        ProgressBarMenu.Value = 0
        TimerProgressBarEsportazione.Stop()
        TimerProgressBarEsportazione.Enabled = False
    End Sub
End Class
