' Event handlers that keep the form's date range in step with its filters: choosing a month,
' pressing the current-month or reset buttons, or leaving the Al box rewrites the Dal and Al
' boxes. Mese and Anno drive the range, and Dal and Al carry its start and end. Every handler then
' calls AggiornaGriglia, so the grid is refreshed after each change.
Partial Public Class F_SollecitiPagamenti
    Inherits System.Windows.Forms.Form

    Private Sub Al_LostFocus(sender As System.Object, e As System.EventArgs) Handles Al.LostFocus
        ' The typed end date is replaced with the result of ConvertiInDataSenzaMsgbox before the
        ' grid is refreshed.
        Al.Text = ConvertiInDataSenzaMsgbox(Al.Text)
        AggiornaGriglia()
    End Sub

    Private Sub Mese_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Mese.SelectedIndexChanged
        ' A month change with no year does nothing, and the grid is not refreshed.
        If Anno.Text = "" Then Exit Sub
        Select Case Mese.Text
            Case "Gennaio"
                ' Each month gets fixed first and last days, so Aprile with a year of 2024 gives
                ' Dal 01/04/2024 and Al 30/04/2024.
                Dal.Text = "01/01/" & Anno.Text
                Al.Text = "31/01/" & Anno.Text
            Case "Febbraio"
                Dal.Text = "01/02/" & Anno.Text
                ' February's last day comes from GiorniMese with month 2 and the year, because it
                ' is the only month here whose length varies.
                Al.Text = GiorniMese(2, Anno.Text) & "/02/" & Anno.Text
            Case "Marzo"
                Dal.Text = "01/03/" & Anno.Text
                Al.Text = "31/03/" & Anno.Text
            Case "Aprile"
                Dal.Text = "01/04/" & Anno.Text
                Al.Text = "30/04/" & Anno.Text
            Case "Maggio"
                Dal.Text = "01/05/" & Anno.Text
                Al.Text = "31/05/" & Anno.Text
            Case "Giugno"
                Dal.Text = "01/06/" & Anno.Text
                Al.Text = "30/06/" & Anno.Text
            Case "Luglio"
                Dal.Text = "01/07/" & Anno.Text
                Al.Text = "31/07/" & Anno.Text
            Case "Agosto"
                Dal.Text = "01/08/" & Anno.Text
                Al.Text = "31/08/" & Anno.Text
            Case "Settembre"
                Dal.Text = "01/09/" & Anno.Text
                Al.Text = "30/09/" & Anno.Text
            Case "Ottobre"
                Dal.Text = "01/10/" & Anno.Text
                Al.Text = "31/10/" & Anno.Text
            Case "Novembre"
                Dal.Text = "01/11/" & Anno.Text
                Al.Text = "30/11/" & Anno.Text
            Case "Dicembre"
                Dal.Text = "01/12/" & Anno.Text
                Al.Text = "31/12/" & Anno.Text
            ' With no month chosen, the range covers the whole year.
            Case ""
                If Anno.Text <> "" Then
                    Dal.Text = "01/01/" & Anno.Text
                    Al.Text = "31/12/" & Anno.Text
                Else
                    Dal.Text = ""
                    Al.Text = ""
                End If
        End Select
        AggiornaGriglia()
    End Sub

    Private Sub ResetCampiDate_Click(sender As System.Object, e As System.EventArgs) Handles ResetCampiDate.Click
        Dal.Text = ""
        Al.Text = ""
        Mese.Text = ""
        Anno.Text = ""
        AggiornaGriglia()

    End Sub

    Private Sub MeseCorrente_Click(sender As System.Object, e As System.EventArgs) Handles MeseCorrente.Click
        ' The month is not zero-padded, so month 3 gives "01/3/" followed by the year.
        Dal.Text = "01/" & Now.Month & "/" & Now.Year
        Al.Text = GiorniMese(Now.Month, Now.Year) & "/" & Now.Month & "/" & Now.Year
        Mese.Text = ConvertiMeseInStringa(Now.Month)
        Anno.Text = Now.Year
        AggiornaGriglia()

    End Sub
End Class
