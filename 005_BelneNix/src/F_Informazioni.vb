''' <summary>
''' On load, applies the shared icon when its global flag is set and shows the shared information
''' text.
''' </summary>
Public Class F_Informazioni


    Private Sub F_Informazioni_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If DichiarazioniGenerali.g_IconaFormImposta Then
            Me.Icon = DichiarazioniGenerali.g_IconaForm
        End If

        Me.TestoInformazioni.Text = DichiarazioniGenerali.g_TestoInformazioni
    End Sub


End Class
