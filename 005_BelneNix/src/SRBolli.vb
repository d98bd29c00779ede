Imports DataDynamics.ActiveReports

''' <summary>
''' Sub-report of StampaSchedaAutomezzo: the road tax entries of the vehicle open in
''' F_SchedaAutomezzo (the rows of its GrigliaBollo grid) and their total.
''' </summary>
Partial Public Class SRBolli
  Dim sqlString As String
  Dim reader As MySql.Data.MySqlClient.MySqlDataReader
  Dim ConnessioneDBTMP As New MySql.Data.MySqlClient.MySqlConnection
  Dim Totale As Double

  Private Sub SRBolli_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportEnd
    ConnessioneDBTMP.Close()
  End Sub

  Private Sub SRBolli_ReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
    ConnessioneDBTMP.ConnectionString = g_StringaConnessioneDB
    ConnessioneDBTMP.Open()
    ' The same selection as the road tax grid of F_SchedaAutomezzo, year filter included.
    sqlString = "Select * From TabellaRigheAutomezziAziendali Where IndiceAutomezzo = " & Val(F_SchedaAutomezzo.Indice.Text) & " and TipoManutenzione = 'Bollo' "
    If Val(F_SchedaAutomezzo.AnnoDiRiferimento.Text) > 1990 And Val(F_SchedaAutomezzo.AnnoDiRiferimento.Text) < 2050 Then
      sqlString = sqlString & " and Year(Data) = " & Val(F_SchedaAutomezzo.AnnoDiRiferimento.Text) & " "
    End If
    sqlString = sqlString & " ORDER BY Data "
    Dim Comando As New MySql.Data.MySqlClient.MySqlCommand(sqlString, ConnessioneDBTMP)
    reader = Comando.ExecuteReader()
    Me.DataSource = reader
    Totale = 0
  End Sub

  Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
    If IsDateCris(Data.Text) Then Data.Text = FormatDateTime(DateValue(Data.Text), DateFormat.ShortDate)
    Totale = Totale + ConvertiInNumero(Imponibile.Text)
    Imponibile.Text = FormatNumber(ConvertiInNumero(Imponibile.Text), g_DecimaliValuta)
  End Sub

  Private Sub GroupFooter1_Format(sender As Object, e As EventArgs) Handles GroupFooter1.Format
    TotaleImponibile.Text = FormatNumber(Totale, g_DecimaliValuta)
  End Sub
End Class
