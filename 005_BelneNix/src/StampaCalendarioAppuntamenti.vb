' Prints an appointment or intervention calendar from the filters currently set on the
' F_CalendarioAppuntamenti form, as an ActiveReports report. ReportStart picks the logo control,
' opens a private connection and builds the query from the form's calendar type, daily or range
' mode and zone. It then binds the resulting data reader as the report's DataSource, and ReportEnd
' releases the logos and closes that connection. The report header reads TabellaConfigurazioni
' through the shared ConnessioneDB to lay out and style the company heading. Each detail row
' composes its summary and contact text from bound fields, and the form must stay open with its
' fields filled while the report runs.
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

Imports MySql.Data.MySqlClient

Public Class StampaCalendarioAppuntamenti
    ''' <summary>
    ''' Query text built in ReportStart: the type filter comes first, then the date filter, then the
    ''' optional zone filter, with ORDER BY appended last.
    ''' </summary>
    Dim sqlString As String
    ''' <summary>
    ''' Stays open as the report's DataSource while rows are printed; the report pulls from it after
    ''' ReportStart returns.
    ''' </summary>
    Dim reader As MySqlDataReader
    ''' <summary>
    ''' Kept apart from the global ConnessioneDB because this connection is held by the detail
    ''' reader until ReportEnd, while the header runs its own query on ConnessioneDB, and a MySQL
    ''' connection serves one open reader at a time.
    ''' </summary>
    Dim ConnessioneDBTMP As New MySqlConnection

    ''' <summary>
    ''' The Image references are cleared before each picture control is disposed, so neither control
    ''' still points at g_LogoAzienda when it is disposed; closing the connection last ends the
    ''' reader bound in ReportStart.
    ''' </summary>
    Private Sub StampaInventario_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd
        Logo.Image = Nothing
        Logo.Dispose()

        LogoFull.Image = Nothing
        LogoFull.Dispose()

        ConnessioneDBTMP.Close()
    End Sub

    Private Sub StampaGenericaV_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        On Error Resume Next
        LogoFull.Image = Nothing
        Logo.Image = Nothing

        ' Exactly one of the two picture controls shows the company logo, and the other is hidden.
        If g_LogoFullAzienda = True Then
            LogoFull.Image = g_LogoAzienda
            LogoFull.Visible = True
            Logo.Visible = False
        Else
            Logo.Image = g_LogoAzienda
            Logo.Visible = True
            LogoFull.Visible = False
        End If

        On Error GoTo 0

        ConnessioneDBTMP.ConnectionString = g_StringaConnessioneDB
        ConnessioneDBTMP.Open()

        Label6.Text = "Calendario " & F_CalendarioAppuntamenti.TipoCalendario.Text
        ' Any type text other than "Appuntamenti" gets the intervention query; the appointment
        ' query also accepts rows whose Tipo is empty or NULL.
        If F_CalendarioAppuntamenti.TipoCalendario.Text = "Appuntamenti" Then
            Label200.Text = "Riferimento:"
            sqlString = "Select * FROM TabellaAppuntamenti Where (Tipo = 'Appuntamento' or Tipo = '' or Tipo IS NULL) and Riferimento = @Riferimento"
        Else
            Label200.Text = "Incaricato:"
            sqlString = "Select * FROM TabellaAppuntamenti Where Tipo = 'Intervento' and Riferimento = @Riferimento"
        End If

        ' Daily mode matches only the Dal date, while range mode keeps Dal through Al inclusive.
        ' The dates are parsed with DateValue, so unparsable text raises here, and they are
        ' inlined as quoted literals rather than passed as parameters.
        If F_CalendarioAppuntamenti.VisualizzazioneGiornaliera.Checked = True Then
            sqlString = sqlString & " and Data = '" & ConvertiInDataPerDBMySQL(DateValue(F_CalendarioAppuntamenti.Dal.Text)) & "' "
        Else
            sqlString = sqlString & " and Data >= '" & ConvertiInDataPerDBMySQL(DateValue(F_CalendarioAppuntamenti.Dal.Text)) & "' and Data <= '" & ConvertiInDataPerDBMySQL(DateValue(F_CalendarioAppuntamenti.Al.Text)) & "' "
        End If

        ' The zone clause is added only when the type is exactly "Interventi" and a zone is typed,
        ' so an empty zone prints every zone.
        If F_CalendarioAppuntamenti.TipoCalendario.Text = "Interventi" Then
            If F_CalendarioAppuntamenti.ZonaDestinazione.Text <> "" Then
                sqlString = sqlString & " and ZonaDestinazione = @ZonaDestinazione "
            End If
        End If

        ' Must stay the final clause, since every filter is appended before it; it makes detail
        ' rows print in chronological order.
        sqlString = sqlString & " Order By DataCompleta "

        Dim _Comando = New MySqlCommand(sqlString, ConnessioneDBTMP)
        _Comando.Parameters.AddWithValue("@Riferimento", F_CalendarioAppuntamenti.Riferimento.Text)
        _Comando.Parameters.AddWithValue("@ZonaDestinazione", F_CalendarioAppuntamenti.ZonaDestinazione.Text)
        ' Rows are read only as the report formats them, which is why ConnessioneDBTMP stays open
        ' until ReportEnd.
        reader = _Comando.ExecuteReader()
        DataSource = reader

        ' Echoes the chosen period and reference in the printout so the filter is visible on
        ' paper.
        PeriodoAppuntamentiRic.Text = F_CalendarioAppuntamenti.LabelIntervalloSelezionato.Text
        RiferimentoRic.Text = F_CalendarioAppuntamenti.Riferimento.Text

        If F_CalendarioAppuntamenti.TipoCalendario.Text = "Interventi" Then
            If F_CalendarioAppuntamenti.ZonaDestinazione.Text <> "" Then
                RiferimentoRic.Text = RiferimentoRic.Text & " - Zona: " & F_CalendarioAppuntamenti.ZonaDestinazione.Text
            End If
        End If

        ' In daily mode every row shares one date, so only the time is shown; range mode adds
        ' weekday, day and month so rows from different days can be told apart.
        If F_CalendarioAppuntamenti.VisualizzazioneGiornaliera.Checked = True Then
            DataCompleta.OutputFormat = "HH:mm"
        Else
            DataCompleta.OutputFormat = "dddd dd MMM HH:mm"
        End If

    End Sub

    ''' <summary>
    ''' Reads the configuration table on the shared ConnessioneDB and uses only its first row to
    ''' position, fill and style the heading; it also overwrites the global g_Comando.
    ''' </summary>
    Private Sub ReportHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.Format
        Dim comando As New MySqlCommand
        Dim ReaderS As MySqlDataReader

        g_Comando = "Select * from TabellaConfigurazioni where indice > 0"
        comando.CommandText = g_Comando
        comando.Connection = ConnessioneDB
        ReaderS = comando.ExecuteReader

        If ReaderS.HasRows = True Then


            ReaderS.Read()

            ' With the logo off, the heading controls move to the left edge to take its place.
            If ReaderS("VisualizzaLogoInStampa") = 0 Then
                Logo.Visible = False

                Intestazione_RagioneSociale.Left = 0.1
                LineaIntestazione.Left = 0.1
                Intestazione_Riga1.Left = 0.1
                Intestazione_Riga2.Left = 0.1
                Intestazione_Riga3.Left = 0.1
                Intestazione_Riga4.Left = 0.1
                Intestazione_Riga5.Left = 0.1

            Else
                Logo.Left = 0.1
                Logo.Visible = True
            End If

            ' Riga1 reads "Indirizzo - Cap Comune (Provincia) - Nazione", and when g_PIvaConIT is
            ' set the VAT number gets an "IT" prefix.
            If ReaderS("VisualizzaIntestazioneInStampa") = 1 Then

                Intestazione_RagioneSociale.Text = ReaderS("RagioneSociale")

                Intestazione_Riga1.Text = ReaderS("Indirizzo") & " - " & ReaderS("Cap") & " " & ReaderS("Comune") & " (" & ReaderS("Provincia") & ") - " & ReaderS("Nazione")
                If g_PIvaConIT = True Then
                    Intestazione_Riga2.Text = "P.Iva IT" & ReaderS("PIva") & " - C.F. " & ReaderS("CodiceFiscale")
                Else
                    Intestazione_Riga2.Text = "P.Iva " & ReaderS("PIva") & " - C.F. " & ReaderS("CodiceFiscale")
                End If
                Intestazione_Riga3.Text = ReaderS("Riga1")
                Intestazione_Riga4.Text = ReaderS("Riga2")
                Intestazione_Riga5.Text = ReaderS("Riga3")
            Else

                ' With the heading off, every text row and the separator line are hidden, leaving
                ' at most the logo.
                Intestazione_RagioneSociale.Visible = False
                LineaIntestazione.Visible = False
                Intestazione_Riga1.Visible = False
                Intestazione_Riga2.Visible = False
                Intestazione_Riga3.Visible = False
                Intestazione_Riga4.Visible = False
                Intestazione_Riga5.Visible = False

            End If

        End If

        ' When logo, full logo and heading flags are all 0, the whole header section is dropped.
        If ReaderS("VisualizzaLogoInStampa") = 0 And ReaderS("LogoFull") = 0 And ReaderS("VisualizzaIntestazioneInStampa") = 0 Then
            ReportHeader1.Visible = False
        End If

        ' Only the red column is checked for NULL; when it is NULL the line falls back to RGB (0,
        ' 0, 192).
        If Not IsDBNull(ReaderS("ColoreLineaIntestazioneR")) Then
            LineaIntestazione.LineColor = Color.FromArgb(CInt(ReaderS("ColoreLineaIntestazioneR")), CInt(ReaderS("ColoreLineaIntestazioneG")), CInt(ReaderS("ColoreLineaIntestazioneB")))
        Else
            LineaIntestazione.LineColor = Color.FromArgb(0, 0, 192)
        End If
        If ReaderS("VisualizzaIntestazioneInStampa") = 1 Then
            LineaIntestazione.Visible = Converti10(ReaderS("VisualizzaLineaInStampa"))
        End If

        'Ragione sociale

        Intestazione_RagioneSociale.Font = New Font(ReaderS("FontRagioneSociale").ToString, ReaderS("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Bold)
        ' The font starts as Bold, and one of the four flag combinations replaces it; for example
        ' RagioneSocialeInCorsivo = 1 and RagioneSocialeGrassetto = 0 gives Italic, while flag
        ' values other than 0 or 1 keep the Bold default.
        If ReaderS("RagioneSocialeInCorsivo") = 0 And ReaderS("RagioneSocialeGrassetto") = 0 Then
            Intestazione_RagioneSociale.Font = New Font(ReaderS("FontRagioneSociale").ToString, ReaderS("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Regular)
        End If
        If ReaderS("RagioneSocialeInCorsivo") = 1 And ReaderS("RagioneSocialeGrassetto") = 0 Then
            Intestazione_RagioneSociale.Font = New Font(ReaderS("FontRagioneSociale").ToString, ReaderS("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Italic)
        End If
        If ReaderS("RagioneSocialeInCorsivo") = 0 And ReaderS("RagioneSocialeGrassetto") = 1 Then
            Intestazione_RagioneSociale.Font = New Font(ReaderS("FontRagioneSociale").ToString, ReaderS("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Bold)
        End If
        If ReaderS("RagioneSocialeInCorsivo") = 1 And ReaderS("RagioneSocialeGrassetto") = 1 Then
            Intestazione_RagioneSociale.Font = New Font(ReaderS("FontRagioneSociale").ToString, ReaderS("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Bold Or FontStyle.Italic)
        End If
        ' Each colour channel is converted with CInt, so the stored values must lie within 0–255
        ' for Color.FromArgb to accept them.
        Intestazione_RagioneSociale.ForeColor = Color.FromArgb(CInt(ReaderS("ColoreRagioneSocialeR")), CInt(ReaderS("ColoreRagioneSocialeG")), CInt(ReaderS("ColoreRagioneSocialeB")))

        'Resto intestazione

        Intestazione_Riga1.Font = New Font(ReaderS("FontRighe").ToString, ReaderS("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga2.Font = New Font(ReaderS("FontRighe").ToString, ReaderS("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga3.Font = New Font(ReaderS("FontRighe").ToString, ReaderS("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga4.Font = New Font(ReaderS("FontRighe").ToString, ReaderS("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga5.Font = New Font(ReaderS("FontRighe").ToString, ReaderS("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        ' The five rows follow the same scheme as the company name, but with Regular as the
        ' default set just above; a combination outside 0/1 leaves them Regular.
        If ReaderS("RigheInCorsivo") = 0 And ReaderS("RigheGrassetto") = 0 Then
            Intestazione_Riga1.Font = New Font(ReaderS("FontRighe").ToString, ReaderS("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga2.Font = New Font(ReaderS("FontRighe").ToString, ReaderS("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga3.Font = New Font(ReaderS("FontRighe").ToString, ReaderS("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga4.Font = New Font(ReaderS("FontRighe").ToString, ReaderS("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga5.Font = New Font(ReaderS("FontRighe").ToString, ReaderS("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        End If
        If ReaderS("RigheInCorsivo") = 1 And ReaderS("RigheGrassetto") = 0 Then
            Intestazione_Riga1.Font = New Font(ReaderS("FontRighe").ToString, ReaderS("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga2.Font = New Font(ReaderS("FontRighe").ToString, ReaderS("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga3.Font = New Font(ReaderS("FontRighe").ToString, ReaderS("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga4.Font = New Font(ReaderS("FontRighe").ToString, ReaderS("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga5.Font = New Font(ReaderS("FontRighe").ToString, ReaderS("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
        End If
        If ReaderS("RigheInCorsivo") = 0 And ReaderS("RigheGrassetto") = 1 Then
            Intestazione_Riga1.Font = New Font(ReaderS("FontRighe").ToString, ReaderS("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga2.Font = New Font(ReaderS("FontRighe").ToString, ReaderS("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga3.Font = New Font(ReaderS("FontRighe").ToString, ReaderS("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga4.Font = New Font(ReaderS("FontRighe").ToString, ReaderS("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga5.Font = New Font(ReaderS("FontRighe").ToString, ReaderS("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
        End If
        If ReaderS("RigheInCorsivo") = 1 And ReaderS("RigheGrassetto") = 1 Then
            Intestazione_Riga1.Font = New Font(ReaderS("FontRighe").ToString, ReaderS("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga2.Font = New Font(ReaderS("FontRighe").ToString, ReaderS("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga3.Font = New Font(ReaderS("FontRighe").ToString, ReaderS("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga4.Font = New Font(ReaderS("FontRighe").ToString, ReaderS("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga5.Font = New Font(ReaderS("FontRighe").ToString, ReaderS("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
        End If
        ' All five heading rows share one colour taken from the ColoreRighe columns.
        Intestazione_Riga1.ForeColor = Color.FromArgb(CInt(ReaderS("ColoreRigheR")), CInt(ReaderS("ColoreRigheG")), CInt(ReaderS("ColoreRigheB")))
        Intestazione_Riga2.ForeColor = Color.FromArgb(CInt(ReaderS("ColoreRigheR")), CInt(ReaderS("ColoreRigheG")), CInt(ReaderS("ColoreRigheB")))
        Intestazione_Riga3.ForeColor = Color.FromArgb(CInt(ReaderS("ColoreRigheR")), CInt(ReaderS("ColoreRigheG")), CInt(ReaderS("ColoreRigheB")))
        Intestazione_Riga4.ForeColor = Color.FromArgb(CInt(ReaderS("ColoreRigheR")), CInt(ReaderS("ColoreRigheG")), CInt(ReaderS("ColoreRigheB")))
        Intestazione_Riga5.ForeColor = Color.FromArgb(CInt(ReaderS("ColoreRigheR")), CInt(ReaderS("ColoreRigheG")), CInt(ReaderS("ColoreRigheB")))

        ' Closing the reader frees ConnessioneDB for later commands on that shared connection.
        ReaderS.Close()
    End Sub

    ''' <summary>
    ''' Left empty: the page header prints as designed with no runtime changes.
    ''' </summary>
    Private Sub PageHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader1.Format

    End Sub

    ''' <summary>
    ''' Builds one summary line per row from DataCompleta (already formatted by the OutputFormat
    ''' chosen in ReportStart), an optional duration and the client; for example "09:30", "30 min"
    ''' and client X give "09:30 (30 min)  X", with two spaces before X.
    ''' </summary>
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format

        Dim Recapito As String = ""

        LabelDatiGeneraliAppuntamento.Text = DataCompleta.Text
        If Durata.Text <> "" Then
            LabelDatiGeneraliAppuntamento.Text = LabelDatiGeneraliAppuntamento.Text & " (" & Durata.Text & ") "
        End If
        LabelDatiGeneraliAppuntamento.Text = LabelDatiGeneraliAppuntamento.Text & " " & Cliente.Text

        ' For appointments, each non-empty phone number is appended with its own label and a
        ' trailing space, and the "Recapiti: " prefix is written only if at least one number was
        ' found. Interventions copy the RecapitiIntervento field as it is.
        If F_CalendarioAppuntamenti.TipoCalendario.Text = "Appuntamenti" Then
            If TelefonoCasa.Text <> "" Then
                Recapito = Recapito & "Tel. casa: " & TelefonoCasa.Text & " "
            End If
            If TelefonoUfficio.Text <> "" Then
                Recapito = Recapito & "Tel. uff.: " & TelefonoUfficio.Text & " "
            End If
            If CellularePrivato.Text <> "" Then
                Recapito = Recapito & "Cellulare: " & CellularePrivato.Text & " "
            End If
            If CellulareUfficio.Text <> "" Then
                Recapito = Recapito & "Cellulare uff.: " & CellulareUfficio.Text & " "
            End If
            If Recapito <> "" Then
                Recapiti.Text = "Recapiti: " & Recapito
            End If
        Else
            Recapiti.Text = RecapitiIntervento.Text
        End If


    End Sub

    ''' <summary>
    ''' Left empty: the page footer needs no per-page logic.
    ''' </summary>
    Private Sub PageFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format

    End Sub

    ''' <summary>
    ''' Left empty: the report footer prints as designed.
    ''' </summary>
    Private Sub ReportFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter1.Format

    End Sub
End Class
