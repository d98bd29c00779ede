''' <summary>
''' Strumenti > Statistiche VelraRex (a customer-specific menu item, hidden in the main window's
''' designer). Which figures it showed is not in the code and no table of the schema belongs to
''' it, so the window holds only what its menu line needs.
''' </summary>
Public Class F_StatisticheVelraRex

    Private Sub F_StatisticheVelraRex_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If g_IconaFormImposta Then
            Me.Icon = g_IconaForm
        End If

        Me.Text = "BelneNix    -    Statistiche VelraRex"
    End Sub

    Private Sub Chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub
End Class
