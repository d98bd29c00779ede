''' <summary>
''' Aiuto > Termini e Condizioni. The terms are a remote page: the program keeps its address in
''' g_URLTerminiECondizioniIubenda ("i link per aprire la privacy e i termini tramite la pagina web
''' remota", DichiarazioniGenerali), so content appears only with that address and network access.
''' </summary>
Public Class F_ContrattoLicenza

    Private Sub F_ContrattoLicenza_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If g_IconaFormImposta Then
            Me.Icon = g_IconaForm
        End If

        Me.Text = "BelneNix    -    Termini e Condizioni"

        ' Without an address the browser stays blank.
        If g_URLTerminiECondizioniIubenda <> "" Then
            Me.WebBrowser1.Navigate(g_URLTerminiECondizioniIubenda)
        End If

    End Sub

    Private Sub Chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub
End Class
