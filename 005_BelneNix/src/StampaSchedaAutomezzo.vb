' Builds the printable sheet for one company vehicle from the data currently shown in the
' F_SchedaAutomezzo form. At report start it opens a private connection and binds a reader over
' that vehicle's detail rows as the data source. It attaches the insurance, road-tax and
' maintenance subreports only when the matching form grid has rows, and copies the header fields
' and deadlines from the form. On every page header it reads the company settings from
' TabellaConfigurazioni to lay out the logo, letterhead text, fonts and colours. At report end it
' releases the logo images and closes the private connection, so the reader is usable only between
' the start and end events.
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

Public Class StampaSchedaAutomezzo
    ''' <summary>
    ''' Holds the detail query text built in ReportStart.
    ''' </summary>
    Dim sqlString As String
    ''' <summary>
    ''' The report's data source. It is kept as a field because the engine reads from it after
    ''' ReportStart returns, until ConnessioneDBTMP is closed in ReportEnd.
    ''' </summary>
    Dim reader As MySql.Data.MySqlClient.MySqlDataReader
    ''' <summary>
    ''' A connection owned by this report, separate from the global ConnessioneDB used by the page
    ''' header query. The detail reader keeps this one busy for the whole run, and a MySQL
    ''' connection allows only one open reader at a time.
    ''' </summary>
    Dim ConnessioneDBTMP As New MySql.Data.MySqlClient.MySqlConnection
    ''' <summary>
    ''' The three subreport instances are created once with the report and attached in ReportStart
    ''' only when their grid has data.
    ''' </summary>
    Dim SottoReportAssicurazioni As New SRAssicurazioni
    Dim SottoReportBolli As New SRBolli
    Dim SottoReportManutenzioni As New SRManutenzioni


    ''' <summary>
    ''' Runs once after the last page. It releases both logo controls and closes the private
    ''' connection, which also ends the detail reader that fed the report.
    ''' </summary>
    Private Sub StampaSituazioneCreditiDebitiAnagrafica_ReportEnd(sender As Object, e As EventArgs) Handles Me.ReportEnd
        Me.Logo.Image = Nothing
        Me.Logo.Dispose()
        Me.LogoFull.Image = Nothing
        Me.LogoFull.Dispose()
        ConnessioneDBTMP.Close()

    End Sub
    ''' <summary>
    ''' Prepares data and static fields before any section is formatted. The connection must be open
    ''' before ExecuteReader, and DataSource must be set here so the detail section has rows to
    ''' iterate.
    ''' </summary>
    Private Sub StampaGenericaV_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

        ' Errors while assigning the logo are ignored, so a missing or bad image does not stop the
        ' print. Only the control chosen by g_LogoFullAzienda receives the image and is shown.
        On Error Resume Next
        Me.LogoFull.Image = Nothing
        Me.Logo.Image = Nothing
        If g_LogoFullAzienda = True Then
            Me.LogoFull.Image = g_LogoAzienda
            Me.LogoFull.Visible = True
            Me.Logo.Visible = False
        Else
            Me.Logo.Image = g_LogoAzienda
            Me.Logo.Visible = True
            Me.LogoFull.Visible = False
        End If
        ' Restores normal error handling, so a failure opening the database or running the query
        ' raises an error instead of being skipped.
        On Error GoTo 0

        ConnessioneDBTMP.ConnectionString = g_StringaConnessioneDB
        ConnessioneDBTMP.Open()

        ' Val turns the form's index text into a number, for example "12" becomes 12. Text that
        ' does not start with digits gives 0, so the filter becomes IndiceAutomezzo = 0.
        sqlString = "Select * From TabellaRigheAutomezziAziendali Where IndiceAutomezzo = " & Val(F_SchedaAutomezzo.Indice.Text) & " "
        Dim comando As New MySql.Data.MySqlClient.MySqlCommand(sqlString, ConnessioneDBTMP)
        reader = comando.ExecuteReader
        Me.DataSource = reader

        ' A group is shown and its subreport attached only if the corresponding grid on the form
        ' has at least one row. Otherwise the whole group is hidden, and the subreport control
        ' keeps no report.
        If F_SchedaAutomezzo.GrigliaAssicurazione.RowCount > 0 Then
            Me.SubReportAssicurazioni.Report = SottoReportAssicurazioni
            Me.GroupAssicurazione.Visible = True
        Else
            Me.GroupAssicurazione.Visible = False
        End If
        If F_SchedaAutomezzo.GrigliaBollo.RowCount > 0 Then
            Me.SubReportBolli.Report = SottoReportBolli
            Me.GroupBollo.Visible = True
        Else
            Me.GroupBollo.Visible = False
        End If
        If F_SchedaAutomezzo.Griglia.RowCount > 0 Then
            Me.SubReportManutenzioni.Report = SottoReportManutenzioni
            Me.GroupManutenzioni.Visible = True
        Else
            Me.GroupManutenzioni.Visible = False
        End If

        Me.DataDiStampa.Text = "Data di stampa: " & FormatDateTime(Now.Date, DateFormat.ShortDate)
        ' The year note is appended only when the reference year is strictly inside the bounds in
        ' the check. An empty box gives Val 0, so no note is added.
        If Val(F_SchedaAutomezzo.AnnoDiRiferimento.Text) > 1990 And Val(F_SchedaAutomezzo.AnnoDiRiferimento.Text) < 2050 Then
            Me.DataDiStampa.Text = Me.DataDiStampa.Text & "  (solo movimenti relativi all'anno " & F_SchedaAutomezzo.AnnoDiRiferimento.Text & ")"
        End If

        ' The vehicle data is taken from the form's controls as displayed, not from the database,
        ' so it reflects any unsaved edits.
        Me.Automezzo.Text = F_SchedaAutomezzo.Codice.Text & " - " & F_SchedaAutomezzo.Descrizione.Text
        Me.Tipologia.Text = F_SchedaAutomezzo.Tipologia.Text
        Me.Targa.Text = F_SchedaAutomezzo.Targa.Text
        Me.Immatricolazione.Text = F_SchedaAutomezzo.DataImmatricolazione.Text
        Me.Telaio.Text = F_SchedaAutomezzo.NumeroTelaio.Text


        ' Each deadline is printed only when its enable checkbox is ticked. Otherwise the field
        ' keeps its designer text. Insurance shows the day padded to two digits plus the month
        ' text and year, for example day 5 becomes "05". Road tax and inspection omit the day.
        If F_SchedaAutomezzo.AbilitaScadenzaAssicurazione.Checked = True Then
            Me.ScadenzaAssicurazione.Text = Format(F_SchedaAutomezzo.ScadenzaAssicurazione.Value.Day, "00") & " " & ConvertiMeseInStringa(F_SchedaAutomezzo.ScadenzaAssicurazione.Value.Month) & " " & F_SchedaAutomezzo.ScadenzaAssicurazione.Value.Year
        End If
        If F_SchedaAutomezzo.AbilitaScadenzaBollo.Checked = True Then
            Me.ScadenzaBollo.Text = ConvertiMeseInStringa(F_SchedaAutomezzo.ScadenzaBollo.Value.Month) & " " & F_SchedaAutomezzo.ScadenzaBollo.Value.Year
        End If
        If F_SchedaAutomezzo.AbilitaScadenzaRevisione.Checked = True Then
            Me.ScadenzaRevisione.Text = ConvertiMeseInStringa(F_SchedaAutomezzo.ScadenzaRevisione.Value.Month) & " " & F_SchedaAutomezzo.ScadenzaRevisione.Value.Year
        End If

    End Sub


    ''' <summary>
    ''' Runs each time the page header is formatted, so the settings are queried again for every
    ''' page. It uses the global ConnessioneDB because the private connection is occupied by the
    ''' detail reader.
    ''' </summary>
    Private Sub PageHeader1_Format(sender As Object, e As EventArgs) Handles PageHeader1.Format

        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand
        g_Comando = "Select * from TabellaConfigurazioni where indice > 0"
        cmd.CommandText = g_Comando
        cmd.Connection = ConnessioneDB
        Dim ReaderConfig As MySql.Data.MySqlClient.MySqlDataReader = cmd.ExecuteReader
        If ReaderConfig.HasRows = True Then

            ' Only the first settings row returned is used.
            ReaderConfig.Read()

            ' With the logo disabled, the letterhead text and line are moved to the left edge at
            ' 0.1 to take the logo's place. With it enabled, only the Logo control is positioned
            ' and shown here.
            If ReaderConfig("VisualizzaLogoInStampa") = 0 Then
                Me.Logo.Visible = False
                Me.Intestazione_RagioneSociale.Left = 0.1
                Me.LineaIntestazione.Left = 0.1
                Me.Intestazione_Riga1.Left = 0.1
                Me.Intestazione_Riga2.Left = 0.1
                Me.Intestazione_Riga3.Left = 0.1
                Me.Intestazione_Riga4.Left = 0.1
                Me.Intestazione_Riga5.Left = 0.1
            Else
                Me.Logo.Left = 0.1
                Me.Logo.Visible = True
            End If

            If ReaderConfig("VisualizzaIntestazioneInStampa") = 1 Then
                Me.Intestazione_RagioneSociale.Text = ReaderConfig("RagioneSociale")
                Me.Intestazione_Riga1.Text = ReaderConfig("Indirizzo") & " - " & ReaderConfig("Cap") & " " & ReaderConfig("Comune") & " (" & ReaderConfig("Provincia") & ") - " & ReaderConfig("Nazione")
                ' g_PIvaConIT decides whether the VAT number is printed with the IT prefix
                ' directly before it.
                If g_PIvaConIT = True Then
                    Me.Intestazione_Riga2.Text = "P.Iva IT" & ReaderConfig("PIva") & " - C.F. " & ReaderConfig("CodiceFiscale")
                Else
                    Me.Intestazione_Riga2.Text = "P.Iva " & ReaderConfig("PIva") & " - C.F. " & ReaderConfig("CodiceFiscale")
                End If
                Me.Intestazione_Riga3.Text = ReaderConfig("Riga1")
                Me.Intestazione_Riga4.Text = ReaderConfig("Riga2")
                Me.Intestazione_Riga5.Text = ReaderConfig("Riga3")
            Else
                ' When the letterhead is disabled, the company name, the line and all five text
                ' rows are hidden rather than emptied.
                Me.Intestazione_RagioneSociale.Visible = False
                Me.LineaIntestazione.Visible = False
                Me.Intestazione_Riga1.Visible = False
                Me.Intestazione_Riga2.Visible = False
                Me.Intestazione_Riga3.Visible = False
                Me.Intestazione_Riga4.Visible = False
                Me.Intestazione_Riga5.Visible = False
            End If
        End If

        ' The whole page header is hidden only when the logo flag, the LogoFull flag and the
        ' letterhead flag are all 0.
        If ReaderConfig("VisualizzaLogoInStampa") = 0 And ReaderConfig("LogoFull") = 0 And ReaderConfig("VisualizzaIntestazioneInStampa") = 0 Then
            Me.PageHeader1.Visible = False
        End If

        ' Only the red component is tested for null. G and B are expected to be present whenever R
        ' is. A null R falls back to a fixed RGB colour.
        If Not IsDBNull(ReaderConfig("ColoreLineaIntestazioneR")) Then
            Me.LineaIntestazione.LineColor = Color.FromArgb(ReaderConfig("ColoreLineaIntestazioneR"), ReaderConfig("ColoreLineaIntestazioneG"), ReaderConfig("ColoreLineaIntestazioneB"))
        Else
            Me.LineaIntestazione.LineColor = Color.FromArgb(0, 0, 192)
        End If

        ' The line's visibility follows VisualizzaLineaInStampa through Converti10, but only when
        ' the letterhead is enabled. Otherwise it stays hidden from the branch above.
        If ReaderConfig("VisualizzaIntestazioneInStampa") = 1 Then
            Me.LineaIntestazione.Visible = Converti10(ReaderConfig("VisualizzaLineaInStampa"))
        End If

        ' Bold is set first as the default. One of the four checks below then overrides it for
        ' each 0/1 combination, for example italic 1 with bold 0 gives Italic. Flag values other
        ' than 0 or 1 leave it bold.
        Me.Intestazione_RagioneSociale.Font = New Font(ReaderConfig("FontRagioneSociale").ToString(), ReaderConfig("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Bold)
        If ReaderConfig("RagioneSocialeInCorsivo") = 0 And ReaderConfig("RagioneSocialeGrassetto") = 0 Then
            Me.Intestazione_RagioneSociale.Font = New Font(ReaderConfig("FontRagioneSociale").ToString(), ReaderConfig("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Regular)
        End If
        If ReaderConfig("RagioneSocialeInCorsivo") = 1 And ReaderConfig("RagioneSocialeGrassetto") = 0 Then
            Me.Intestazione_RagioneSociale.Font = New Font(ReaderConfig("FontRagioneSociale").ToString(), ReaderConfig("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Italic)
        End If
        If ReaderConfig("RagioneSocialeInCorsivo") = 0 And ReaderConfig("RagioneSocialeGrassetto") = 1 Then
            Me.Intestazione_RagioneSociale.Font = New Font(ReaderConfig("FontRagioneSociale").ToString(), ReaderConfig("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Bold)
        End If
        If ReaderConfig("RagioneSocialeInCorsivo") = 1 And ReaderConfig("RagioneSocialeGrassetto") = 1 Then
            Me.Intestazione_RagioneSociale.Font = New Font(ReaderConfig("FontRagioneSociale").ToString(), ReaderConfig("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Bold Or FontStyle.Italic)
        End If
        Me.Intestazione_RagioneSociale.ForeColor = Color.FromArgb(ReaderConfig("ColoreRagioneSocialeR"), ReaderConfig("ColoreRagioneSocialeG"), ReaderConfig("ColoreRagioneSocialeB"))

        ' The five rows start as Regular, and the checks below restyle them by the italic and bold
        ' flags. Flag values other than 0 or 1 keep them Regular.
        Me.Intestazione_Riga1.Font = New Font(ReaderConfig("FontRighe").ToString(), ReaderConfig("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Me.Intestazione_Riga2.Font = New Font(ReaderConfig("FontRighe").ToString(), ReaderConfig("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Me.Intestazione_Riga3.Font = New Font(ReaderConfig("FontRighe").ToString(), ReaderConfig("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Me.Intestazione_Riga4.Font = New Font(ReaderConfig("FontRighe").ToString(), ReaderConfig("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Me.Intestazione_Riga5.Font = New Font(ReaderConfig("FontRighe").ToString(), ReaderConfig("DimensioneCarattereRigheInStampa"), FontStyle.Regular)

        If ReaderConfig("RigheInCorsivo") = 0 And ReaderConfig("RigheGrassetto") = 0 Then
            Me.Intestazione_Riga1.Font = New Font(ReaderConfig("FontRighe").ToString(), ReaderConfig("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Me.Intestazione_Riga2.Font = New Font(ReaderConfig("FontRighe").ToString(), ReaderConfig("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Me.Intestazione_Riga3.Font = New Font(ReaderConfig("FontRighe").ToString(), ReaderConfig("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Me.Intestazione_Riga4.Font = New Font(ReaderConfig("FontRighe").ToString(), ReaderConfig("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Me.Intestazione_Riga5.Font = New Font(ReaderConfig("FontRighe").ToString(), ReaderConfig("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        End If

        If ReaderConfig("RigheInCorsivo") = 1 And ReaderConfig("RigheGrassetto") = 0 Then
            Me.Intestazione_Riga1.Font = New Font(ReaderConfig("FontRighe").ToString(), ReaderConfig("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Me.Intestazione_Riga2.Font = New Font(ReaderConfig("FontRighe").ToString(), ReaderConfig("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Me.Intestazione_Riga3.Font = New Font(ReaderConfig("FontRighe").ToString(), ReaderConfig("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Me.Intestazione_Riga4.Font = New Font(ReaderConfig("FontRighe").ToString(), ReaderConfig("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Me.Intestazione_Riga5.Font = New Font(ReaderConfig("FontRighe").ToString(), ReaderConfig("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
        End If

        If ReaderConfig("RigheInCorsivo") = 0 And ReaderConfig("RigheGrassetto") = 1 Then
            Me.Intestazione_Riga1.Font = New Font(ReaderConfig("FontRighe").ToString(), ReaderConfig("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Me.Intestazione_Riga2.Font = New Font(ReaderConfig("FontRighe").ToString(), ReaderConfig("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Me.Intestazione_Riga3.Font = New Font(ReaderConfig("FontRighe").ToString(), ReaderConfig("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Me.Intestazione_Riga4.Font = New Font(ReaderConfig("FontRighe").ToString(), ReaderConfig("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Me.Intestazione_Riga5.Font = New Font(ReaderConfig("FontRighe").ToString(), ReaderConfig("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
        End If

        If ReaderConfig("RigheInCorsivo") = 1 And ReaderConfig("RigheGrassetto") = 1 Then
            Me.Intestazione_Riga1.Font = New Font(ReaderConfig("FontRighe").ToString(), ReaderConfig("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Me.Intestazione_Riga2.Font = New Font(ReaderConfig("FontRighe").ToString(), ReaderConfig("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Me.Intestazione_Riga3.Font = New Font(ReaderConfig("FontRighe").ToString(), ReaderConfig("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Me.Intestazione_Riga4.Font = New Font(ReaderConfig("FontRighe").ToString(), ReaderConfig("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Me.Intestazione_Riga5.Font = New Font(ReaderConfig("FontRighe").ToString(), ReaderConfig("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
        End If


        ' All five letterhead rows share one colour taken from the ColoreRighe components.
        Me.Intestazione_Riga1.ForeColor = Color.FromArgb(ReaderConfig("ColoreRigheR"), ReaderConfig("ColoreRigheG"), ReaderConfig("ColoreRigheB"))
        Me.Intestazione_Riga2.ForeColor = Color.FromArgb(ReaderConfig("ColoreRigheR"), ReaderConfig("ColoreRigheG"), ReaderConfig("ColoreRigheB"))
        Me.Intestazione_Riga3.ForeColor = Color.FromArgb(ReaderConfig("ColoreRigheR"), ReaderConfig("ColoreRigheG"), ReaderConfig("ColoreRigheB"))
        Me.Intestazione_Riga4.ForeColor = Color.FromArgb(ReaderConfig("ColoreRigheR"), ReaderConfig("ColoreRigheG"), ReaderConfig("ColoreRigheB"))
        Me.Intestazione_Riga5.ForeColor = Color.FromArgb(ReaderConfig("ColoreRigheR"), ReaderConfig("ColoreRigheG"), ReaderConfig("ColoreRigheB"))

        ' Closing the reader frees ConnessioneDB for the next page header and for other code that
        ' uses the global connection.
        ReaderConfig.Close()

    End Sub

    ''' <summary>
    ''' No per-section formatting is done here or in the handlers below, so these sections print
    ''' with their designer layout.
    ''' </summary>
    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format


    End Sub

    Private Sub PageFooter1_Format(sender As Object, e As EventArgs) Handles PageFooter1.Format

    End Sub

    Private Sub GroupHeader1_Format(sender As Object, e As EventArgs) Handles GroupHeader1.Format

    End Sub

    Private Sub GroupFooter1_Format(sender As Object, e As EventArgs) Handles GroupFooter1.Format

    End Sub
End Class
