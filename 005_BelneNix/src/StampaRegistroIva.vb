' Prints a VAT register report whose page header is built from the company settings table and
' whose body is two subreports. ReportStart opens a private connection, binds a reader over
' TabellaConfigurazioni as the data source and attaches the two subreport instances. The page
' header then reads the settings again on the shared ConnessioneDB connection to set visibility,
' text, fonts and colours. The group header takes the title and period from F_RegistroIva and
' g_QuerySelezioneReport. ReportEnd releases the logos and closes the private connection, so the
' reader bound in ReportStart stays usable for the whole run.
Imports MySql.Data.MySqlClient
Public Class StampaRegistroIva

    ''' <summary>
    ''' sqlString and reader are set in ReportStart; reader remains open as the report's data source
    ''' until ReportEnd closes its connection.
    ''' </summary>
    Dim sqlString As String
    Dim reader As MySqlDataReader
    ''' <summary>
    ''' A connection of its own is needed because a MySQL connection allows one open reader at a
    ''' time, and the data-source reader stays open while the page header runs its own query on
    ''' ConnessioneDB.
    ''' </summary>
    Dim ConnessioneDBTMP As New MySqlConnection

    ''' <summary>
    ''' Created once with the report and assigned to the subreport controls in ReportStart.
    ''' </summary>
    Dim SottoReportRegistroIva As New SRRegistroIva
    Dim SottoReportRiepilogoRegistroIva As New SRRiepilogoRegistroIva


    Private Sub StampaRegistroIva_PageStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.PageStart
        ' Runs at the start of every page, so the label shows that page's number.
        Pagina.Text = "Pagina " & Me.PageNumber
    End Sub

    Private Sub StampaRegistroIva_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd
        ' Each image is detached before its control is disposed; the image is the shared global
        ' g_LogoAzienda assigned in ReportStart and is still needed after this report ends.
        Logo.Image = Nothing
        Logo.Dispose()
        LogoFull.Image = Nothing
        LogoFull.Dispose()
        ' Closing this connection also ends the reader used as DataSource, so this must stay in
        ' ReportEnd and not run earlier.
        ConnessioneDBTMP.Close()
    End Sub

    Private Sub StampaRegistroIva_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        ' Errors while loading the logo are ignored so that a missing or invalid image does not
        ' stop the report; On Error GoTo 0 below restores normal error handling before the
        ' connection is opened.
        On Error Resume Next
        LogoFull.Image = Nothing
        Logo.Image = Nothing
        ' Exactly one of the two logo controls is shown: LogoFull when g_LogoFullAzienda is True,
        ' otherwise Logo.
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

        sqlString = "Select * FROM TabellaConfigurazioni "
        Dim mycmd As New MySqlCommand(sqlString, ConnessioneDBTMP)
        reader = mycmd.ExecuteReader
        ' Every row of TabellaConfigurazioni drives the detail section; the reader is not closed
        ' here because the report reads from it while it runs.
        DataSource = reader

        SubReportRegistroIva.Report = SottoReportRegistroIva
        SubReportRiepilogoRegistroIva.Report = SottoReportRiepilogoRegistroIva
    End Sub


    ''' <summary>
    ''' Runs each time the page header is formatted, so the settings query is repeated for every
    ''' page.
    ''' </summary>
    Private Sub PageHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader1.Format

        Dim ComandMySql As New MySqlCommand
        Dim LeggiImpostazioni As MySqlDataReader

        ' This writes the global g_Comando, so any other code relying on its earlier value sees
        ' this query afterwards.
        g_Comando = "Select * from TabellaConfigurazioni where indice > 0"

        ComandMySql.CommandText = g_Comando
        ' Uses the application-wide ConnessioneDB, which must already be open because nothing here
        ' opens it; the private connection is busy with the data-source reader.
        ComandMySql.Connection = ConnessioneDB
        LeggiImpostazioni = ComandMySql.ExecuteReader

        ' Only the first settings row with indice > 0 is used.
        If LeggiImpostazioni.HasRows Then
            LeggiImpostazioni.Read()

            ' With the logo hidden, the company name, line and five header rows all move to the
            ' left edge at 0.1 to take the logo's place.
            If LeggiImpostazioni.Item("VisualizzaLogoInStampa") = 0 Then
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

            If LeggiImpostazioni.Item("VisualizzaIntestazioneInStampa") = 1 Then

                Intestazione_RagioneSociale.Text = LeggiImpostazioni.Item("RagioneSociale")
                ' Builds address, postcode, town, province in brackets and country into one line,
                ' joined by " - " and spaces.
                Intestazione_Riga1.Text = LeggiImpostazioni.Item("Indirizzo") & " - " & LeggiImpostazioni.Item("Cap") & " " & LeggiImpostazioni.Item("Comune") & " (" & LeggiImpostazioni.Item("Provincia") & ") - " & LeggiImpostazioni.Item("Nazione")
                ' g_PIvaConIT adds the prefix IT directly in front of the VAT number.
                If g_PIvaConIT = True Then
                    Intestazione_Riga2.Text = "P.Iva IT" & LeggiImpostazioni.Item("PIva") & " - C.F. " & LeggiImpostazioni.Item("CodiceFiscale")
                Else
                    Intestazione_Riga2.Text = "P.Iva " & LeggiImpostazioni.Item("PIva") & " - C.F. " & LeggiImpostazioni.Item("CodiceFiscale")
                End If
                Intestazione_Riga3.Text = LeggiImpostazioni.Item("Riga1")
                Intestazione_Riga4.Text = LeggiImpostazioni.Item("Riga2")
                Intestazione_Riga5.Text = LeggiImpostazioni.Item("Riga3")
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

        ' The whole page header is hidden only when the logo, full logo and header flags are all
        ' 0.
        If LeggiImpostazioni.Item("VisualizzaLogoInStampa") = 0 And LeggiImpostazioni.Item("LogoFull") = 0 And LeggiImpostazioni.Item("VisualizzaIntestazioneInStampa") = 0 Then Me.PageHeader1.Visible = False

        ' Only the red column is tested for NULL; when it is present, green and blue are read too,
        ' and when it is NULL the line falls back to RGB (0, 0, 192).
        If Not IsDBNull(LeggiImpostazioni.Item("ColoreLineaIntestazioneR")) Then
            LineaIntestazione.LineColor = Color.FromArgb(LeggiImpostazioni.Item("ColoreLineaIntestazioneR"), LeggiImpostazioni.Item("ColoreLineaIntestazioneG"), LeggiImpostazioni.Item("ColoreLineaIntestazioneB"))
        Else
            LineaIntestazione.LineColor = Color.FromArgb(0, 0, 192)
        End If

        ' When the header is shown, the separator line's visibility comes from the stored
        ' VisualizzaLineaInStampa value passed through Converti10.
        If LeggiImpostazioni.Item("VisualizzaIntestazioneInStampa") = 1 Then
            LineaIntestazione.Visible = Converti10(LeggiImpostazioni.Item("VisualizzaLineaInStampa"))
        End If

        ' FontStyle.Regular is 0, so Bold Or Regular is just Bold; this bold font stays when the
        ' italic and bold flags match none of the four 0/1 pairs tested below.
        Intestazione_RagioneSociale.Font = New Font(LeggiImpostazioni.Item("FontRagioneSociale").ToString, LeggiImpostazioni.Item("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Bold Or FontStyle.Regular)

        ' The four checks below cover each 0/1 combination of italic and bold, so at most one of
        ' them replaces the default font.
        If LeggiImpostazioni.Item("RagioneSocialeInCorsivo") = 0 And LeggiImpostazioni.Item("RagioneSocialeGrassetto") = 0 Then
            Intestazione_RagioneSociale.Font = New Font(LeggiImpostazioni.Item("FontRagioneSociale").ToString, LeggiImpostazioni.Item("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Regular)
        End If
        If LeggiImpostazioni.Item("RagioneSocialeInCorsivo") = 1 And LeggiImpostazioni.Item("RagioneSocialeGrassetto") = 0 Then
            Intestazione_RagioneSociale.Font = New Font(LeggiImpostazioni.Item("FontRagioneSociale").ToString, LeggiImpostazioni.Item("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Italic)
        End If
        If LeggiImpostazioni.Item("RagioneSocialeInCorsivo") = 0 And LeggiImpostazioni.Item("RagioneSocialeGrassetto") = 1 Then
            Intestazione_RagioneSociale.Font = New Font(LeggiImpostazioni.Item("FontRagioneSociale").ToString, LeggiImpostazioni.Item("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Bold)
        End If
        If LeggiImpostazioni.Item("RagioneSocialeInCorsivo") = 1 And LeggiImpostazioni.Item("RagioneSocialeGrassetto") = 1 Then
            Intestazione_RagioneSociale.Font = New Font(LeggiImpostazioni.Item("FontRagioneSociale").ToString, LeggiImpostazioni.Item("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Bold Or FontStyle.Italic)
        End If
        ' Color.FromArgb throws when a component is outside 0 to 255, so the stored RGB values
        ' must stay in that range.
        Intestazione_RagioneSociale.ForeColor = Color.FromArgb(LeggiImpostazioni.Item("ColoreRagioneSocialeR"), LeggiImpostazioni.Item("ColoreRagioneSocialeG"), LeggiImpostazioni.Item("ColoreRagioneSocialeB"))

        ' Unlike the company name, the five rows default to Regular when the italic and bold flags
        ' are not 0 or 1.
        Intestazione_Riga1.Font = New Font(LeggiImpostazioni.Item("FontRighe").ToString, LeggiImpostazioni.Item("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga2.Font = New Font(LeggiImpostazioni.Item("FontRighe").ToString, LeggiImpostazioni.Item("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga3.Font = New Font(LeggiImpostazioni.Item("FontRighe").ToString, LeggiImpostazioni.Item("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga4.Font = New Font(LeggiImpostazioni.Item("FontRighe").ToString, LeggiImpostazioni.Item("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga5.Font = New Font(LeggiImpostazioni.Item("FontRighe").ToString, LeggiImpostazioni.Item("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        If LeggiImpostazioni.Item("RigheInCorsivo") = 0 And LeggiImpostazioni.Item("RigheGrassetto") = 0 Then
            Intestazione_Riga1.Font = New Font(LeggiImpostazioni.Item("FontRighe").ToString, LeggiImpostazioni.Item("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga2.Font = New Font(LeggiImpostazioni.Item("FontRighe").ToString, LeggiImpostazioni.Item("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga3.Font = New Font(LeggiImpostazioni.Item("FontRighe").ToString, LeggiImpostazioni.Item("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga4.Font = New Font(LeggiImpostazioni.Item("FontRighe").ToString, LeggiImpostazioni.Item("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga5.Font = New Font(LeggiImpostazioni.Item("FontRighe").ToString, LeggiImpostazioni.Item("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        End If
        If LeggiImpostazioni.Item("RigheInCorsivo") = 1 And LeggiImpostazioni.Item("RigheGrassetto") = 0 Then
            Intestazione_Riga1.Font = New Font(LeggiImpostazioni.Item("FontRighe").ToString, LeggiImpostazioni.Item("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga2.Font = New Font(LeggiImpostazioni.Item("FontRighe").ToString, LeggiImpostazioni.Item("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga3.Font = New Font(LeggiImpostazioni.Item("FontRighe").ToString, LeggiImpostazioni.Item("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga4.Font = New Font(LeggiImpostazioni.Item("FontRighe").ToString, LeggiImpostazioni.Item("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga5.Font = New Font(LeggiImpostazioni.Item("FontRighe").ToString, LeggiImpostazioni.Item("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
        End If
        If LeggiImpostazioni.Item("RigheInCorsivo") = 0 And LeggiImpostazioni.Item("RigheGrassetto") = 1 Then
            Intestazione_Riga1.Font = New Font(LeggiImpostazioni.Item("FontRighe").ToString, LeggiImpostazioni.Item("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga2.Font = New Font(LeggiImpostazioni.Item("FontRighe").ToString, LeggiImpostazioni.Item("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga3.Font = New Font(LeggiImpostazioni.Item("FontRighe").ToString, LeggiImpostazioni.Item("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga4.Font = New Font(LeggiImpostazioni.Item("FontRighe").ToString, LeggiImpostazioni.Item("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga5.Font = New Font(LeggiImpostazioni.Item("FontRighe").ToString, LeggiImpostazioni.Item("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
        End If
        If LeggiImpostazioni.Item("RigheInCorsivo") = 1 And LeggiImpostazioni.Item("RigheGrassetto") = 1 Then
            Intestazione_Riga1.Font = New Font(LeggiImpostazioni.Item("FontRighe").ToString, LeggiImpostazioni.Item("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga2.Font = New Font(LeggiImpostazioni.Item("FontRighe").ToString, LeggiImpostazioni.Item("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga3.Font = New Font(LeggiImpostazioni.Item("FontRighe").ToString, LeggiImpostazioni.Item("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga4.Font = New Font(LeggiImpostazioni.Item("FontRighe").ToString, LeggiImpostazioni.Item("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga5.Font = New Font(LeggiImpostazioni.Item("FontRighe").ToString, LeggiImpostazioni.Item("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
        End If


        Intestazione_Riga1.ForeColor = Color.FromArgb(LeggiImpostazioni.Item("ColoreRigheR"), LeggiImpostazioni.Item("ColoreRigheG"), LeggiImpostazioni.Item("ColoreRigheB"))
        Intestazione_Riga2.ForeColor = Color.FromArgb(LeggiImpostazioni.Item("ColoreRigheR"), LeggiImpostazioni.Item("ColoreRigheG"), LeggiImpostazioni.Item("ColoreRigheB"))
        Intestazione_Riga3.ForeColor = Color.FromArgb(LeggiImpostazioni.Item("ColoreRigheR"), LeggiImpostazioni.Item("ColoreRigheG"), LeggiImpostazioni.Item("ColoreRigheB"))
        Intestazione_Riga4.ForeColor = Color.FromArgb(LeggiImpostazioni.Item("ColoreRigheR"), LeggiImpostazioni.Item("ColoreRigheG"), LeggiImpostazioni.Item("ColoreRigheB"))
        Intestazione_Riga5.ForeColor = Color.FromArgb(LeggiImpostazioni.Item("ColoreRigheR"), LeggiImpostazioni.Item("ColoreRigheG"), LeggiImpostazioni.Item("ColoreRigheB"))

        ' The reader must be closed because ConnessioneDB is shared; a reader left open would
        ' block the next query on it, including this handler on the next page.
        LeggiImpostazioni.Close()


    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format


    End Sub

    Private Sub PageFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format

    End Sub

    Private Sub GroupHeader1_Format(sender As Object, e As EventArgs) Handles GroupHeader1.Format

        ' The title is "REGISTRO IVA " followed by the current value of g_QuerySelezioneReport.
        Label1.Text = "REGISTRO IVA " & g_QuerySelezioneReport

        ' The period comes from the options on F_RegistroIva: month and year, quarter and year, or
        ' year alone. If several are checked, the last match wins; if none is, LabelPeriodo keeps
        ' its existing text.
        If F_RegistroIva.Mensile.Checked = True Then
            LabelPeriodo.Text = "Periodo di riferimento: " & F_RegistroIva.Mese.Text & "  " & F_RegistroIva.Anno.Text
        End If
        If F_RegistroIva.Trimestrale.Checked = True Then
            LabelPeriodo.Text = "Periodo di riferimento: " & F_RegistroIva.Trimestre.Text & "  " & F_RegistroIva.Anno.Text
        End If
        If F_RegistroIva.Annuale.Checked = True Then
            LabelPeriodo.Text = "Periodo di riferimento: " & F_RegistroIva.Anno.Text
        End If


    End Sub
End Class
