''' <summary>
''' Sets the form icon when one is configured and fixes the window title on load.
''' </summary>
Public Class F_LorvoTiaLPL80107_DatiCommessa

    Private Sub F_LorvoTiaLPL80107_DatiCommessa_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        If (g_IconaFormImposta = True) Then Me.Icon = g_IconaForm
        Me.Text = "BelneNix    -    LorvoTia (Lucidatrice LPL 80/107)"

    End Sub

End Class
