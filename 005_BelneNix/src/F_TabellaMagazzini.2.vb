' Form whose Load handler applies the shared icon when g_IconaFormImposta is set, sets the title
' and calls CaricaMagazzini; Chiudi closes it, and BackgroundWorker1 hands a window to
' ApriFinestraDaWorker.
Partial Public Class F_TabellaMagazzini
    Inherits System.Windows.Forms.Form


    Private Sub Chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chiudi.Click

        Me.Close()

    End Sub

    Private Sub F_TabellaMagazzini_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If g_IconaFormImposta Then
            Me.Icon = g_IconaForm
        End If


        Me.Text = "BelneNix    -    Tabella Magazzini"


        CaricaMagazzini()

    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork

        ' The lambda reads F_ComunicazioneDataBaseWeb only when the delegate is invoked, not here.
        ApriFinestraDaWorker(Me, Function() F_ComunicazioneDataBaseWeb)

    End Sub


End Class
