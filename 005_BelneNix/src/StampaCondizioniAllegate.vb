''' <summary>
''' Prints the attached conditions whose name matches a global value. At report start it opens a
''' connection, runs a parameterized query and binds the open reader as the report's data source.
''' The connection stays open while the rows print and is closed at report end.
''' </summary>
Public Class StampaCondizioniAllegate

    Dim sqlString As String

    Dim reader As MySql.Data.MySqlClient.MySqlDataReader

    ''' <summary>
    ''' Opened in ReportStart and closed in ReportEnd; the reader needs it open until printing
    ''' finishes.
    ''' </summary>
    Dim ConnessioneDBTMP As New MySql.Data.MySqlClient.MySqlConnection

    Private Sub PageFooter1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.BeforePrint

        ' Val gives 0 for non-numeric text, so only a total of exactly one hides the page label.
        If Val(PagineTotali.Text) = 1 Then Pagine.Visible = False Else Pagine.Visible = True

    End Sub


    Private Sub StampaGenericaV_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd

        ConnessioneDBTMP.Close()

    End Sub

    Private Sub StampaGenericaV_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        ConnessioneDBTMP.ConnectionString = g_StringaConnessioneDB
        ConnessioneDBTMP.Open()

        sqlString = "Select * FROM TabellaCondizioniAllegate Where Nome = @Nome"
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand(sqlString, ConnessioneDBTMP)
        ' Binding the name as a parameter keeps its text out of the SQL string.
        cmd.Parameters.AddWithValue("@Nome", g_NomeCondizioniDaAllegare)
        reader = cmd.ExecuteReader()

        Me.DataSource = reader

        If Val(PagineTotali.Text) = 1 Then Pagine.Visible = False Else Pagine.Visible = True

    End Sub

   
    Private Sub PageHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader1.Format

    End Sub

  
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format

    End Sub
End Class
