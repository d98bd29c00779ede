' Prints the due-date register. ReportStart opens a private MySQL connection and binds a reader
' over the due dates, joined with their party and payment and filtered by the text F_Scadenzario
' leaves in g_QuerySelezioneReport. Each detail row adds its Dare, Avere and residue to three
' running sums before formatting them, and GroupFooter1 prints those sums, so the totals cover
' exactly the printed rows. The page header reads the letterhead, and ReportEnd closes the private
' connection.
Imports MySql.Data.MySqlClient
Imports DataDynamics.ActiveReports

''' <summary>
''' Print of the due-date register (F_Scadenzario, menu Stampa): the due dates the register shows,
''' with the filter it passes in g_QuerySelezioneReport, in date order, and the totals of Dare,
''' Avere and Residuo.
''' </summary>
Partial Public Class StampaScadenzario
  Dim sqlString As String
  Dim reader As MySqlDataReader
  Dim ConnessioneDBTMP As New MySqlConnection
  ''' <summary>
  ''' Running sums filled by Detail1_Format and printed by GroupFooter1_Format; ReportStart sets
  ''' them to zero so each run starts from nothing.
  ''' </summary>
  Dim TotaleDareTMP, TotaleAvereTMP, TotaleResiduoTMP As Double

  Private Sub StampaScadenzario_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd
    ' Drops the report's reference to the shared company logo assigned in ReportStart.
    Logo.Image = Nothing
    ConnessioneDBTMP.Close()
  End Sub

  Private Sub StampaScadenzario_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
    Logo.Image = g_LogoAzienda

    ConnessioneDBTMP.ConnectionString = g_StringaConnessioneDB
    ConnessioneDBTMP.Open()
    ' The same tables and filter as the register's grid (F_Scadenzario.AggiornaGriglia).
    sqlString = "select * from (TabellaScadenze LEFT JOIN TabellaAnagrafiche ON TabellaAnagrafiche.Indice = TabellaScadenze.IndiceAnagrafica) " &
                "LEFT JOIN TabellaPagamenti ON TabellaPagamenti.Codice = TabellaScadenze.CodicePagamento " &
                "where TabellaScadenze.indice > 0 " & g_QuerySelezioneReport & " ORDER BY TabellaScadenze.Data, TabellaScadenze.Indice"
    ' g_QuerySelezioneReport is appended right after the fixed condition indice > 0, so it must be
    ' empty or begin with a connective such as and; an empty filter prints every due date.
    Dim Comando As New MySqlCommand(sqlString, ConnessioneDBTMP)
    reader = Comando.ExecuteReader
    Me.DataSource = reader

    TotaleDareTMP = 0
    TotaleAvereTMP = 0
    TotaleResiduoTMP = 0
    DataDiStampa.Text = "Data di stampa: " & FormatDateTime(Now.Date, DateFormat.ShortDate)
  End Sub

  ''' <summary>
  ''' Letterhead from TabellaConfigurazioni, read on ConnessioneDB because ConnessioneDBTMP has the
  ''' report's reader open.
  ''' </summary>
  Private Sub PageHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader1.Format
    Dim ComandoTMP As New MySqlCommand("Select * from TabellaConfigurazioni where indice > 0", ConnessioneDB)
    Dim ReaderTMP As MySqlDataReader = ComandoTMP.ExecuteReader
    ' Only the first configuration row is used; with no row the header fields keep the text they
    ' already have and Logo keeps its visibility.
    If ReaderTMP.Read() Then
      Logo.Visible = ReaderTMP.Item("VisualizzaLogoInStampa") = 1
      If ReaderTMP.Item("VisualizzaIntestazioneInStampa") = 1 Then
        Intestazione_RagioneSociale.Text = ReaderTMP.Item("RagioneSociale")
        Intestazione_Riga1.Text = ReaderTMP.Item("Indirizzo") & " - " & ReaderTMP.Item("Cap") & " " & ReaderTMP.Item("Comune") & " (" & ReaderTMP.Item("Provincia") & ")"
        ' g_PIvaConIT decides whether the VAT number is printed with the IT prefix.
        If g_PIvaConIT = True Then
          Intestazione_Riga2.Text = "P.Iva IT" & ReaderTMP.Item("PIva") & " - C.F. " & ReaderTMP.Item("CodiceFiscale")
        Else
          Intestazione_Riga2.Text = "P.Iva " & ReaderTMP.Item("PIva") & " - C.F. " & ReaderTMP.Item("CodiceFiscale")
        End If
      Else
        Intestazione_RagioneSociale.Text = ""
        Intestazione_Riga1.Text = ""
        Intestazione_Riga2.Text = ""
      End If
    End If
    ReaderTMP.Close()
  End Sub

  Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
    If IsDateCris(Data.Text) Then Data.Text = FormatDateTime(DateValue(Data.Text), DateFormat.ShortDate)
    ' Empty amounts stay empty: a due date is either Dare or Avere.
    If Dare.Text <> "" Then
      ' The raw value is added before the text is replaced by its formatted form, so the sum never
      ' re-reads a formatted string.
      TotaleDareTMP = TotaleDareTMP + ConvertiInNumero(Dare.Text)
      Dare.Text = FormatNumber(ConvertiInNumero(Dare.Text), g_DecimaliValuta)
    End If
    If Avere.Text <> "" Then
      TotaleAvereTMP = TotaleAvereTMP + ConvertiInNumero(Avere.Text)
      Avere.Text = FormatNumber(ConvertiInNumero(Avere.Text), g_DecimaliValuta)
    End If
    If ResiduoDaPagare.Text <> "" Then
      TotaleResiduoTMP = TotaleResiduoTMP + ConvertiInNumero(ResiduoDaPagare.Text)
      ResiduoDaPagare.Text = FormatNumber(ConvertiInNumero(ResiduoDaPagare.Text), g_DecimaliValuta)
    End If
    ' Saldata wins over Insoluta and Insoluta over Aperta: a row with Saldata = 1 and Aperta = 1
    ' prints Saldata, and a row with none of the three set prints an empty state.
    If Val(Saldata.Text) = 1 Then
      Stato.Text = "Saldata"
    ElseIf Val(Insoluta.Text) = 1 Then
      Stato.Text = "Insoluta"
    ElseIf Val(Aperta.Text) = 1 Then
      Stato.Text = "Aperta"
    Else
      Stato.Text = ""
    End If
  End Sub

  Private Sub GroupFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter1.Format
    TotaleDare.Text = FormatNumber(TotaleDareTMP, g_DecimaliValuta)
    TotaleAvere.Text = FormatNumber(TotaleAvereTMP, g_DecimaliValuta)
    TotaleResiduo.Text = FormatNumber(TotaleResiduoTMP, g_DecimaliValuta)
  End Sub
End Class
