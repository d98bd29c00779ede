''' <summary>
''' Conferma di operazione eseguita: si chiude da sola dopo poco (o al clic), sia aperta con Show
''' sia con ShowDialog.
''' </summary>
Public Class F_MsgBox

    Private Sub F_MsgBox_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        If g_IconaFormImposta Then
            Me.Icon = g_IconaForm
        End If
        TimerChiusura.Start()
    End Sub

    Private Sub TimerChiusura_Tick(sender As Object, e As System.EventArgs) Handles TimerChiusura.Tick
        TimerChiusura.Stop()
        ChiudiForm(Me)
    End Sub

    Private Sub LabelMessaggio_Click(sender As Object, e As System.EventArgs) Handles LabelMessaggio.Click
        TimerChiusura.Stop()
        ChiudiForm(Me)
    End Sub

End Class
