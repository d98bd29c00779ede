' Prints an ActiveReports list of the documents of one job, read from MySQL and filtered by the
' options on the F_Commessa form. ReportStart opens a private connection, builds the query and
' binds the data reader as the data source. ReportEnd closes that connection. Each detail row gets
' a composed description and totals rounded to g_DecimaliValuta decimals. The group footer is
' shown only when a credit/debit filter is checked, and it copies its totals from the form's
' document grid.
Imports MySql.Data
Imports DataDynamics.ActiveReports

Partial Public Class SRCommesseDocumenti
  Dim sqlString As String
  Dim reader As MySql.Data.MySqlClient.MySqlDataReader
  ''' <summary>
  ''' Opened at ReportStart and closed at ReportEnd; the reader bound as DataSource reads through
  ''' it, so it has to stay open for the whole report run.
  ''' </summary>
  Dim ConnessioneDBTMP As New MySql.Data.MySqlClient.MySqlConnection


  Dim i As Integer

  Private Sub SRCommesseDocumenti_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportEnd
    ConnessioneDBTMP.Close()
  End Sub

  Private Sub StampaGenericaV_ReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart

    ConnessioneDBTMP.ConnectionString = g_StringaConnessioneDB
    ConnessioneDBTMP.Open()
    ' Val turns non-numeric text into 0, and reads leading digits only, so "12abc" selects job 12.
    sqlString = "Select * From TabellaDocumenti INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaDocumenti.CodiceDocumento " &
                "Where TabellaDocumenti.IndiceCommessa = " & Val(F_Commessa.IndiceCommessa.Text)

    If F_Commessa.SoloDocumentiCheCreanoCreditoDebito.Checked = True Then
      sqlString = sqlString & " and (TabellaParametriDocumenti.CreaDebito = 1 or TabellaParametriDocumenti.CreaCredito = 1) "
    End If
    ' If both checkboxes are ticked, both clause sets are ANDed together.
    If F_Commessa.SoloDocumentiCheNonCreanoCreditoDebito.Checked = True Then
      sqlString = sqlString & " and TabellaParametriDocumenti.CreaDebito = 0 and TabellaParametriDocumenti.CreaCredito = 0 "
    End If

    ' The cutoff is applied only when the text parses as a date; documents dated on or before that
    ' date are kept.
    If IsDateCris(F_Commessa.SituazioneAl.Text) = True Then
      sqlString = sqlString & " and TabellaDocumenti.DataDocumento <=  '" & FunzioniGenerali.ConvertiInDataPerDBMySQL(DateValue(F_Commessa.SituazioneAl.Text)) & "' "
    End If

    ' Indice breaks ties between documents on the same date, so their print order stays fixed.
    sqlString = sqlString & " ORDER BY TabellaDocumenti.DataDocumento, TabellaDocumenti.Indice"

    Dim Comando As New MySql.Data.MySqlClient.MySqlCommand(sqlString, ConnessioneDBTMP)
    reader = Comando.ExecuteReader()

    Me.DataSource = reader

    ' The footer totals only make sense when one of the credit/debit filters is active.
    If F_Commessa.SoloDocumentiCheCreanoCreditoDebito.Checked = True Or F_Commessa.SoloDocumentiCheNonCreanoCreditoDebito.Checked = True Then
      Me.GroupFooter1.Visible = True
    Else
      Me.GroupFooter1.Visible = False
    End If
  End Sub

  Private Sub PageHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader1.Format

  End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
        ' For example, type "Fattura", number "5" and series "A" give "Fattura n° 5A del "
        ' followed by the short date and the company name.
        Me.Documento.Text = TipoDocumento.Text & " n° " & NumeroDocumento.Text & SerieDocumento.Text & " del " & FormatDateTime(DateValue(DataDocumento.Text), DateFormat.ShortDate) & " " & RagioneSociale.Text

        TotaleIva.Text = FormatNumber(ConvertiInNumero(TotaleIva.Text), g_DecimaliValuta)
        TotaleImponibile.Text = FormatNumber(ConvertiInNumero(TotaleImponibile.Text), g_DecimaliValuta)
        TotaleDocumento.Text = FormatNumber(ConvertiInNumero(TotaleDocumento.Text), g_DecimaliValuta)
        TotaleDaVisualizzareInCercaDocumenti.Text = FormatNumber(ConvertiInNumero(TotaleDaVisualizzareInCercaDocumenti.Text), g_DecimaliValuta)
    End Sub

  Private Sub PageFooter1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageFooter1.Format

  End Sub

  Private Sub GroupFooter1_Format(sender As Object, e As EventArgs) Handles GroupFooter1.Format
    ' The totals come from the last row of the form's grid, cells 7 to 10, so the grid needs at
    ' least one row.
    TotaleIva2.Text = FormatNumber(ConvertiInNumeroPerDB(F_Commessa.GrigliaDocumenti.Rows(F_Commessa.GrigliaDocumenti.RowCount - 1).Cells(7).FormattedValue), g_DecimaliValuta)
    TotaleImponibile2.Text = FormatNumber(ConvertiInNumeroPerDB(F_Commessa.GrigliaDocumenti.Rows(F_Commessa.GrigliaDocumenti.RowCount - 1).Cells(8).FormattedValue), g_DecimaliValuta)
    TotaleDocumento2.Text = FormatNumber(ConvertiInNumeroPerDB(F_Commessa.GrigliaDocumenti.Rows(F_Commessa.GrigliaDocumenti.RowCount - 1).Cells(9).FormattedValue), g_DecimaliValuta)
    TotaleDaVisualizzareInCercaDocumenti2.Text = FormatNumber(ConvertiInNumeroPerDB(F_Commessa.GrigliaDocumenti.Rows(F_Commessa.GrigliaDocumenti.RowCount - 1).Cells(10).FormattedValue), g_DecimaliValuta)

  End Sub
End Class
