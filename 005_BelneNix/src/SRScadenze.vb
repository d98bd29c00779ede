Imports MySql.Data.MySqlClient
Imports DataDynamics.ActiveReports

''' <summary>
''' Sub-report of SRTotali: the due dates of the document open in F_Documenti (as saved in
''' TabellaScadenzeDocumenti), one line each: date, amount and payment, in the same form as the
''' fixed Scadenza1..8 boxes of SRTotali.
''' </summary>
Partial Public Class SRScadenze
  Dim sqlString As String
  Dim reader As MySqlDataReader
  Dim ConnessioneDBTMP As New MySqlConnection

  Private Sub SRScadenze_ReportEnd(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportEnd
    ConnessioneDBTMP.Close()
  End Sub

  Private Sub SRScadenze_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
    ConnessioneDBTMP.ConnectionString = g_StringaConnessioneDB
    ConnessioneDBTMP.Open()
    sqlString = "Select * FROM TabellaScadenzeDocumenti where IndiceDocumento = " & Val(F_Documenti.Indice.Text) & " ORDER BY DataScadenza, Indice"
    Dim command As MySqlCommand = New MySqlCommand(sqlString, ConnessioneDBTMP)
    reader = command.ExecuteReader()
    Me.DataSource = reader
  End Sub

  Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
    If IsDateCris(DataScadenza.Text) Then DataScadenza.Text = FormatDateTime(DateValue(DataScadenza.Text), DateFormat.ShortDate) & " »"
    ImportoScadenza.Text = FormatNumber(ConvertiInNumero(ImportoScadenza.Text), g_DecimaliValuta) & " €"
  End Sub
End Class
