Public Class F_ComunicazioneDataBaseWeb


    Private Sub F_ComunicazioneDataBaseWeb_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dispose()
    End Sub

    Private Sub F_ComunicazioneDataBaseWeb_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If g_IconaFormImposta = True Then
            Me.Icon = g_IconaForm
        End If

        ImmagineAnimataNEW2.Visible = True
        Me.BringToFront()
        ' Empty falls back to the default text.
        If g_DicituraComunicazioneDatabaseWeb = "" Then
            Label1.Text = "Aggiornamento database" & Chr(13) & Chr(10) & "Cloud in corso ..."
        Else
            Label1.Text = g_DicituraComunicazioneDatabaseWeb
        End If

        'modificato perchè rimaneva chiuso e non via visibile - 20/01/2016
        Timer1.Enabled = True
        Timer1.Start()
        '/modificato perchè rimaneva chiuso e non via visibile - 20/01/2016
        Me.Refresh()


    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' First tick waits 500 ms; later ticks poll every 100 ms.
        Timer1.Interval = 100

        If g_ChiudiFormComunicazioneDatabaseWeb = True Then
            ' The window takes the flag back here, when it closes, not in its Load: it loads on the
            ' worker thread, on a busy machine after the save has already raised the flag.
            g_ChiudiFormComunicazioneDatabaseWeb = False
            ImmagineAnimataNEW2.Image = ImmagineOK.Image
            Label1.Text = "Aggiornamento database" & Chr(13) & Chr(10) & "eseguito con successo!"
            Me.Refresh()

            ' Keeps the success text visible 300 ms; the UI thread is blocked meanwhile.
            System.Threading.Thread.Sleep(300)
            ChiudiForm(Me)
        End If
    End Sub
End Class
