' On load, applies the shared form icon when the global flag is set, then chooses a help page by
' the global caller key and shows it in the embedded browser. The Close button dismisses the form.
Imports System.Windows.Forms


Public Class F_InformazioniNEW

    Private Sub F_InformazioniNEW_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If DichiarazioniGenerali.g_IconaFormImposta Then
            Me.Icon = DichiarazioniGenerali.g_IconaForm
        End If


        ' Only these two caller keys start a navigation. Any other value, including an empty one,
        ' loads no page here.
        Select Case DichiarazioniGenerali.g_ChiChiamaInformazioni
            Case "NaturaCodiciIva"
                Me.WebBrowser1.Url = New Uri("https://www.gestionale-manuale.example/manuale/varie/informazioni/naturaaliquoteiva.html")
                Me.WebBrowser1.Navigate("https://www.gestionale-manuale.example/manuale/varie/informazioni/naturaaliquoteiva.html")

            Case "TipologieFatturaElettronica"
                Me.WebBrowser1.Url = New Uri("https://www.gestionale-manuale.example/manuale/varie/informazioni/tipologiefatturaelettronica.html")
                Me.WebBrowser1.Navigate("https://www.gestionale-manuale.example/manuale/varie/informazioni/tipologiefatturaelettronica.html")
        End Select

    End Sub

    Private Sub Chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub
End Class
