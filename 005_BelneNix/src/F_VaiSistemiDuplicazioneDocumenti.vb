''' <summary>
''' Strumenti > Duplicazione Documenti (a customer-specific menu item, hidden in the main window's
''' designer). Which documents it duplicated and how is not in the code, so the window holds only
''' what its menu line needs.
''' </summary>
Public Class F_VaiSistemiDuplicazioneDocumenti

    Private Sub F_VaiSistemiDuplicazioneDocumenti_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If g_IconaFormImposta Then
            Me.Icon = g_IconaForm
        End If

        Me.Text = "BelneNix    -    Duplicazione Documenti"
    End Sub

    Private Sub Chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub
End Class
