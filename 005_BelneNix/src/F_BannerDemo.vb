Public Class F_BannerDemo

    Private Sub F_BannerDemo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If DichiarazioniGenerali.g_IconaFormImposta Then
            Me.Icon = DichiarazioniGenerali.g_IconaForm
        End If

        ' With AutoSize, Banner takes the image's size here, so the sizing below must follow.
        Banner.Image = DichiarazioniGenerali.g_BannerDemo

        Me.Width = Banner.Width
        Me.Height = Banner.Height

        ' Equal minimum and maximum sizes lock the window, and they override the width and height
        ' set just above.
        Me.MaximumSize = New System.Drawing.Size(Banner.Width + 16, Banner.Height + 39)
        Me.MinimumSize = New System.Drawing.Size(Banner.Width + 16, Banner.Height + 39)

        ' imposta lo schermo in cui va a finire
        Me.StartPosition = Windows.Forms.FormStartPosition.CenterScreen

        'centra il form in cui ci si trova rispetto al centro dello schermo
        Me.Top = Screen.PrimaryScreen.WorkingArea.Height / 2 - Me.Height / 2
        Me.Left = Screen.PrimaryScreen.WorkingArea.Width / 2 - Me.Width / 2

    End Sub

End Class
