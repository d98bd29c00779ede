Imports MySql.Data
Imports DataDynamics.ActiveReports

''' <summary>
''' Sub-report of StampaCommessa: the open due dates (not paid, not unpaid) of the documents of the
''' job order, with what is still to be paid on the Dare or Avere side. Same rows as the
''' GrigliaScadenzeDaSaldare grid of F_Commessa.
''' </summary>
Partial Public Class SRCommesseScadenzeDaSaldare
  Dim sqlString As String
  Dim reader As MySql.Data.MySqlClient.MySqlDataReader
  Dim ConnessioneDBTMP As New MySql.Data.MySqlClient.MySqlConnection

  Private Sub SRCommesseScadenzeDaSaldare_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportEnd
    ConnessioneDBTMP.Close()
  End Sub

  Private Sub SRCommesseScadenzeDaSaldare_ReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
    ConnessioneDBTMP.ConnectionString = g_StringaConnessioneDB
    ConnessioneDBTMP.Open()
    ' The same selection as F_Commessa.InserisciScadenze for the grid of the open due dates.
    sqlString = "Select * From TabellaScadenze INNER JOIN TabellaDocumenti ON TabellaScadenze.IndiceDocumentoAssociato = TabellaDocumenti.Indice " &
                "Where TabellaScadenze.IndiceCommessa = " & Val(F_Commessa.IndiceCommessa.Text) & " and Saldata = 0 and Insoluta = 0 "
    If IsDateCris(F_Commessa.SituazioneAl.Text) = True Then
      sqlString = sqlString & " and DataDocumento <= '" & FunzioniGenerali.ConvertiInDataPerDBMySQL(DateValue(F_Commessa.SituazioneAl.Text)) & "' "
    End If
    sqlString = sqlString & " ORDER BY Data, TabellaScadenze.Indice"

    Dim Comando As New MySql.Data.MySqlClient.MySqlCommand(sqlString, ConnessioneDBTMP)
    reader = Comando.ExecuteReader()
    ' The reader is read while the report runs; ReportEnd closes the connection.
    Me.DataSource = reader
  End Sub

  Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
    Data.Text = FormatDateTime(DateValue(Data.Text), DateFormat.ShortDate)
    ' The residue goes on the side (Dare or Avere) that the due date has a value in.
    If DareScadenza.Text <> "" Then
      Dare.Text = FormatNumber(ConvertiInNumero(ResiduoDaPagare.Text), g_DecimaliValuta)
    Else
      Dare.Text = ""
    End If
    If AvereScadenza.Text <> "" Then
      Avere.Text = FormatNumber(ConvertiInNumero(ResiduoDaPagare.Text), g_DecimaliValuta)
    Else
      Avere.Text = ""
    End If
  End Sub

  Private Sub GroupFooter1_Format(sender As Object, e As EventArgs) Handles GroupFooter1.Format
    ' Totals come from the last row of the F_Commessa grid (cells 5 and 6), as in SRCommesseDocumenti.
    TotaleDare.Text = FormatNumber(ConvertiInNumeroPerDB(F_Commessa.GrigliaScadenzeDaSaldare.Rows(F_Commessa.GrigliaScadenzeDaSaldare.RowCount - 1).Cells(5).FormattedValue), g_DecimaliValuta)
    TotaleAvere.Text = FormatNumber(ConvertiInNumeroPerDB(F_Commessa.GrigliaScadenzeDaSaldare.Rows(F_Commessa.GrigliaScadenzeDaSaldare.RowCount - 1).Cells(6).FormattedValue), g_DecimaliValuta)
  End Sub
End Class
