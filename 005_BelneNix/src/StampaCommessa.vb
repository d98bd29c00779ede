' Prints one record of TabellaCommesse, chosen by the index shown on form F_Commessa, as a report
' with four optional subreports: documents, due dates to pay, paid due dates and articles.
' ReportStart sets the logo, opens a private connection and binds its data reader as the report's
' DataSource. It also switches each subreport group on or off from the form's grids and
' checkboxes. The page header rebuilds the company heading from TabellaConfigurazioni on the
' shared ConnessioneDB connection each time it is formatted. ReportEnd releases the logo controls
' and closes the private connection, so ReportStart must run before any section and ReportEnd
' last.
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document
Imports MySql.Data
Imports MySql.Data.MySqlClient

Public Class StampaCommessa

    ''' <summary>
    ''' Query text for the main record; built in ReportStart and also held after the command is
    ''' created.
    ''' </summary>
    Dim sqlString As String
    ''' <summary>
    ''' Data reader bound as the report's DataSource; it reads from ConnessioneDBTMP, so that
    ''' connection must stay open for as long as the report reads rows.
    ''' </summary>
    Dim reader As MySqlDataReader
    ''' <summary>
    ''' Connection owned by this report: opened in ReportStart and closed in ReportEnd, and kept
    ''' apart from the shared ConnessioneDB used by the page header.
    ''' </summary>
    Dim ConnessioneDBTMP As New MySqlConnection
    ''' <summary>
    ''' The four subreport instances are created with the report, but each is attached to its
    ''' subreport control only when its group is shown in ReportStart.
    ''' </summary>
    Dim SottoReportCommesseDocumenti As New SRCommesseDocumenti
    Dim SottoReportCommesseScadenzeDaSaldare As New SRCommesseScadenzeDaSaldare
    Dim SottoReportCommesseScadenzeSaldate As New SRCommesseScadenzeSaldate
    Dim SottoReportCommesseArticoli As New SRCommesseArticoli

    Private Sub StampaSituazioneCreditiDebitiAnagrafica_ReportEnd(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.ReportEnd
        ' This event is raised after the rendering is
        ' completed and before the intermediate document
        ' is disposed.
        Logo.Image = Nothing
        ' The picture controls are disposed here, so this report instance is not meant to be run a
        ' second time.
        Logo.Dispose()
        LogoFull.Image = Nothing
        LogoFull.Dispose()
        ' Closing the connection also ends the reader used as DataSource, which is no longer
        ' needed once rendering is complete.
        ConnessioneDBTMP.Close()
    End Sub
    
    Private Sub StampaGenericaV_ReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
       
        ' Any error while the logo is assigned is skipped and execution goes on, so a bad or
        ' missing g_LogoAzienda image never stops the print.
        On Error Resume Next
        LogoFull.Image = Nothing
        Logo.Image = Nothing

        ' Only one of the two picture controls is shown: LogoFull when g_LogoFullAzienda is True,
        ' Logo otherwise.
        If g_LogoFullAzienda = True Then
            LogoFull.Image = g_LogoAzienda
            LogoFull.Visible = True
            Logo.Visible = False
        Else
            Logo.Image = g_LogoAzienda
            Logo.Visible = True
            LogoFull.Visible = False
        End If

        ' Normal error handling is restored here, so a failure to open the connection or run the
        ' query raises an error instead of being silently skipped.
        On Error GoTo 0

        ConnessioneDBTMP.ConnectionString = g_StringaConnessioneDB
        ConnessioneDBTMP.Open()
        ' Val keeps only the leading number of the text, for example "12abc" gives 12 and "abc"
        ' gives 0, so the query always compares Indice with a number.
        sqlString = "Select * FROM TabellaCommesse where Indice = " & Val(F_Commessa.IndiceCommessa.Text)
        Dim commandtmp As New MySqlCommand(sqlString, ConnessioneDBTMP)
        reader = commandtmp.ExecuteReader
        ' The report reads its rows from this open reader, so ConnessioneDBTMP must not be closed
        ' before ReportEnd.
        Me.DataSource = reader
        ' And evaluates both conditions, and a group prints only when its grid on F_Commessa has
        ' at least one row and its checkbox is ticked. The next three blocks follow the same rule
        ' for their own grid and checkbox.
        If F_Commessa.GrigliaDocumenti.RowCount > 0 And F_Commessa.StampaDocumenti.Checked = True Then
            ' The subreport is attached only when its group is visible, so hidden groups never run
            ' their subreport.
            SubReportCommesseDocumenti.Report = SottoReportCommesseDocumenti
            GroupDocumenti.Visible = True
        Else
            GroupDocumenti.Visible = False
        End If
        If F_Commessa.GrigliaScadenzeDaSaldare.RowCount > 0 And F_Commessa.StampaScadenzeDaSaldare.Checked = True Then
            SubReportCommesseScadenzeDaSaldare.Report = SottoReportCommesseScadenzeDaSaldare
            GroupScadenzeDaSaldare.Visible = True
        Else
            GroupScadenzeDaSaldare.Visible = False
        End If
        If F_Commessa.GrigliaScadenzeSaldate.RowCount > 0 And F_Commessa.StampaScadenzeSaldate.Checked = True Then
            SubReportCommesseScadenzeSaldate.Report = SottoReportCommesseScadenzeSaldate
            GroupScadenzeSaldate.Visible = True
        Else
            GroupScadenzeSaldate.Visible = False
        End If
        If F_Commessa.GrigliaArticoli.RowCount > 0 And F_Commessa.StampaArticoli.Checked = True Then
            SubReportCommesseArticoli.Report = SottoReportCommesseArticoli
            GroupArticoli.Visible = True
        Else
            GroupArticoli.Visible = False
        End If

        ' FormatDateTime with ShortDate follows the current culture's short date pattern.
        DataDiStampa.Text = "Data di stampa: " & FormatDateTime(Now.Date, DateFormat.ShortDate)

        ' The heading is the job code and description from the form, joined by " - ".
        Commessa.Text = F_Commessa.CodiceCommessa.Text & " - " & F_Commessa.DescrizioneCommessa.Text

    End Sub

    ''' <summary>
    ''' Runs each time the page header is formatted, so the configuration is read again on every
    ''' page. It uses the shared ConnessioneDB, which must already be open.
    ''' </summary>
    Private Sub PageHeader1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageHeader1.Format

        Dim command As New MySqlCommand
        g_Comando = "Select * from TabellaConfigurazioni where indice > 0"
        command.CommandText = g_Comando
        command.Connection = ConnessioneDB
        ' This local reader hides the class field of the same name, so the report's own DataSource
        ' reader on ConnessioneDBTMP is left untouched.
        Dim reader As MySqlDataReader
        reader = command.ExecuteReader

        If reader.HasRows Then
            ' Only the first row returned by the query is used.
            reader.Read()

            ' With the logo turned off, the heading text and its line move to the left edge at 0.1
            ' to take the logo's place; otherwise the logo itself is placed there.
            If reader.Item("VisualizzaLogoInStampa") = 0 Then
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

            ' The heading text is filled only when the flag is 1; any other value hides all seven
            ' heading controls in the Else branch.
            If reader.Item("VisualizzaIntestazioneInStampa") = 1 Then

                Intestazione_RagioneSociale.Text = reader.Item("RagioneSociale")

                Intestazione_Riga1.Text = reader.Item("Indirizzo") & " - " & reader.Item("Cap") & " " & reader.Item("Comune") & " (" & _
                                                reader.Item("Provincia") & ") - " & reader.Item("Nazione")

                ' When g_PIvaConIT is True, "IT" is placed directly before the VAT number, giving
                ' for example "P.Iva IT" followed by the stored digits.
                If g_PIvaConIT = True Then
                    Intestazione_Riga2.Text = "P.Iva IT" & reader.Item("PIva") & " - C.F. " & reader.Item("CodiceFiscale")
                Else
                    Intestazione_Riga2.Text = "P.Iva " & reader.Item("PIva") & " - C.F. " & reader.Item("CodiceFiscale")
                End If

                Intestazione_Riga3.Text = reader.Item("Riga1")
                Intestazione_Riga4.Text = reader.Item("Riga2")
                Intestazione_Riga5.Text = reader.Item("Riga3")

            Else

                Intestazione_RagioneSociale.Visible = False
                LineaIntestazione.Visible = False
                Intestazione_Riga1.Visible = False
                Intestazione_Riga2.Visible = False
                Intestazione_Riga3.Visible = False
                Intestazione_Riga4.Visible = False
                Intestazione_Riga5.Visible = False

            End If

        End If

        ' The whole page header is hidden only when the logo, full-logo and heading flags are all
        ' 0.
        If reader.Item("VisualizzaLogoInStampa") = 0 And reader.Item("LogoFull") = 0 And reader.Item("VisualizzaIntestazioneInStampa") = 0 Then
            PageHeader1.Visible = False
        End If

        ' Only the R column is tested for DBNull. If it is null, the fixed colour 0,0,192 is used
        ' instead of the stored one.
        If Not IsDBNull(reader.Item("ColoreLineaIntestazioneR")) Then
            LineaIntestazione.LineColor = Color.FromArgb(reader.Item("ColoreLineaIntestazioneR"), reader.Item("ColoreLineaIntestazioneG"),
                                                         reader.Item("ColoreLineaIntestazioneB"))
        Else
            LineaIntestazione.LineColor = Color.FromArgb(0, 0, 192)
        End If

        If reader.Item("VisualizzaIntestazioneInStampa") = 1 Then
            ' The line's visibility follows VisualizzaLineaInStampa only when the heading is
            ' printed; otherwise it stays hidden by the Else branch above.
            LineaIntestazione.Visible = Converti10(reader.Item("VisualizzaLineaInStampa"))
        End If

        ' The company-name font is Bold by default. The four checks below cover every 0/1 pair of
        ' the italic and bold flags, for example italic 1 and bold 1 gives Bold Or Italic. Any
        ' other value keeps this Bold default.
        Intestazione_RagioneSociale.Font = New Font(reader.Item("FontRagioneSociale").ToString, CSng(reader.Item("DimensioneCarattereRagioneSocialeInStampa")), System.Drawing.FontStyle.Bold)

        If reader.Item("RagioneSocialeInCorsivo") = 0 And reader.Item("RagioneSocialeGrassetto") = 0 Then
            Intestazione_RagioneSociale.Font = New Font(reader.Item("FontRagioneSociale").ToString, CSng(reader.Item("DimensioneCarattereRagioneSocialeInStampa")), System.Drawing.FontStyle.Regular)
        End If

        If reader.Item("RagioneSocialeInCorsivo") = 1 And reader.Item("RagioneSocialeGrassetto") = 0 Then
            Intestazione_RagioneSociale.Font = New Font(reader.Item("FontRagioneSociale").ToString, CSng(reader.Item("DimensioneCarattereRagioneSocialeInStampa")), System.Drawing.FontStyle.Italic)
        End If

        If reader.Item("RagioneSocialeInCorsivo") = 0 And reader.Item("RagioneSocialeGrassetto") = 1 Then
            Intestazione_RagioneSociale.Font = New Font(reader.Item("FontRagioneSociale").ToString, CSng(reader.Item("DimensioneCarattereRagioneSocialeInStampa")), System.Drawing.FontStyle.Bold)
        End If

        If reader.Item("RagioneSocialeInCorsivo") = 1 And reader.Item("RagioneSocialeGrassetto") = 1 Then
            Intestazione_RagioneSociale.Font = New Font(reader.Item("FontRagioneSociale").ToString, CSng(reader.Item("DimensioneCarattereRagioneSocialeInStampa")), System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic)
        End If

        ' The company-name colour is built straight from its three stored RGB columns, with no
        ' DBNull fallback as the line colour has.
        Intestazione_RagioneSociale.ForeColor = Color.FromArgb(reader.Item("ColoreRagioneSocialeR"), reader.Item("ColoreRagioneSocialeG"),
                                                               reader.Item("ColoreRagioneSocialeB"))

        ' The five heading rows are set to Regular by default, unlike the company name. The four
        ' blocks below then override all five rows together from the RigheInCorsivo and
        ' RigheGrassetto flags, and values outside 0/1 keep Regular.
        Intestazione_Riga1.Font = New Font(reader.Item("FontRighe").ToString, CSng(reader.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Regular)
        Intestazione_Riga2.Font = New Font(reader.Item("FontRighe").ToString, CSng(reader.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Regular)
        Intestazione_Riga3.Font = New Font(reader.Item("FontRighe").ToString, CSng(reader.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Regular)
        Intestazione_Riga4.Font = New Font(reader.Item("FontRighe").ToString, CSng(reader.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Regular)
        Intestazione_Riga5.Font = New Font(reader.Item("FontRighe").ToString, CSng(reader.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Regular)

        If reader.Item("RigheInCorsivo") = 0 And reader.Item("RigheGrassetto") = 0 Then
            Intestazione_Riga1.Font = New Font(reader.Item("FontRighe").ToString, CSng(reader.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Regular)
            Intestazione_Riga2.Font = New Font(reader.Item("FontRighe").ToString, CSng(reader.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Regular)
            Intestazione_Riga3.Font = New Font(reader.Item("FontRighe").ToString, CSng(reader.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Regular)
            Intestazione_Riga4.Font = New Font(reader.Item("FontRighe").ToString, CSng(reader.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Regular)
            Intestazione_Riga5.Font = New Font(reader.Item("FontRighe").ToString, CSng(reader.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Regular)
        End If

        If reader.Item("RigheInCorsivo") = 1 And reader.Item("RigheGrassetto") = 0 Then
            Intestazione_Riga1.Font = New Font(reader.Item("FontRighe").ToString, CSng(reader.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Italic)
            Intestazione_Riga2.Font = New Font(reader.Item("FontRighe").ToString, CSng(reader.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Italic)
            Intestazione_Riga3.Font = New Font(reader.Item("FontRighe").ToString, CSng(reader.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Italic)
            Intestazione_Riga4.Font = New Font(reader.Item("FontRighe").ToString, CSng(reader.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Italic)
            Intestazione_Riga5.Font = New Font(reader.Item("FontRighe").ToString, CSng(reader.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Italic)
        End If

        If reader.Item("RigheInCorsivo") = 0 And reader.Item("RigheGrassetto") = 1 Then
            Intestazione_Riga1.Font = New Font(reader.Item("FontRighe").ToString, CSng(reader.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Bold)
            Intestazione_Riga2.Font = New Font(reader.Item("FontRighe").ToString, CSng(reader.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Bold)
            Intestazione_Riga3.Font = New Font(reader.Item("FontRighe").ToString, CSng(reader.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Bold)
            Intestazione_Riga4.Font = New Font(reader.Item("FontRighe").ToString, CSng(reader.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Bold)
            Intestazione_Riga5.Font = New Font(reader.Item("FontRighe").ToString, CSng(reader.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Bold)
        End If

        If reader.Item("RigheInCorsivo") = 1 And reader.Item("RigheGrassetto") = 1 Then
            Intestazione_Riga1.Font = New Font(reader.Item("FontRighe").ToString, CSng(reader.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic)
            Intestazione_Riga2.Font = New Font(reader.Item("FontRighe").ToString, CSng(reader.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic)
            Intestazione_Riga3.Font = New Font(reader.Item("FontRighe").ToString, CSng(reader.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic)
            Intestazione_Riga4.Font = New Font(reader.Item("FontRighe").ToString, CSng(reader.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic)
            Intestazione_Riga5.Font = New Font(reader.Item("FontRighe").ToString, CSng(reader.Item("DimensioneCarattereRigheInStampa")), System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic)
        End If

        ' All five heading rows share one colour taken from the ColoreRighe RGB columns.
        Intestazione_Riga1.ForeColor = Color.FromArgb(reader.Item("ColoreRigheR"), reader.Item("ColoreRigheG"),
                                                      reader.Item("ColoreRigheB"))
        Intestazione_Riga2.ForeColor = Color.FromArgb(reader.Item("ColoreRigheR"), reader.Item("ColoreRigheG"),
                                                      reader.Item("ColoreRigheB"))
        Intestazione_Riga3.ForeColor = Color.FromArgb(reader.Item("ColoreRigheR"), reader.Item("ColoreRigheG"),
                                                      reader.Item("ColoreRigheB"))
        Intestazione_Riga4.ForeColor = Color.FromArgb(reader.Item("ColoreRigheR"), reader.Item("ColoreRigheG"),
                                                      reader.Item("ColoreRigheB"))
        Intestazione_Riga5.ForeColor = Color.FromArgb(reader.Item("ColoreRigheR"), reader.Item("ColoreRigheG"),
                                                      reader.Item("ColoreRigheB"))

        ' Closing this reader frees the shared ConnessioneDB for other commands before the next
        ' page runs this handler again.
        reader.Close()

    End Sub

    ''' <summary>
    ''' No code runs for the detail section; it prints with the designer's settings alone.
    ''' </summary>
    Private Sub Detail1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Detail1.Format

    End Sub

    ''' <summary>
    ''' No code runs for the page footer, which keeps its designer layout.
    ''' </summary>
    Private Sub PageFooter1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageFooter1.Format

    End Sub

    ''' <summary>
    ''' This group header and the footer below have no code and rely entirely on designer settings.
    ''' </summary>
    Private Sub GroupHeader1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupHeader1.Format

    End Sub

    Private Sub GroupFooter1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupFooter1.Format

    End Sub


End Class
