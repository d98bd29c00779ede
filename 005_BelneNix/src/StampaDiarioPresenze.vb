' Prints a monthly attendance diary with one detail row per employee, for the year and month typed
' on F_DiarioPresenze. ReportStart picks the logo control, opens a private connection and binds
' the report to a reader over the diary rows joined with the personal-data table. ReportEnd
' releases the logos and closes that connection. Each page header reads the configuration table
' through the shared ConnessioneDB and styles the company heading from it. Before each detail row
' prints, it hands its employee index to the single embedded sub-report.
Option Explicit On
Imports MySql.Data.MySqlClient

Public Class StampaDiarioPresenze

    ''' <summary>
    ''' Holds the diary query built in ReportStart.
    ''' </summary>
    Dim sqlString As String
    ''' <summary>
    ''' The reader is the report's data source and is read row by row while the report runs, so it
    ''' stays open until ReportEnd closes its connection.
    ''' </summary>
    Dim reader As MySqlDataReader

    ''' <summary>
    ''' A separate connection is needed because a MySQL connection allows only one open reader at a
    ''' time, and the page header opens its own reader on ConnessioneDB while this one is still in
    ''' use. One sub-report instance is created and reused for every detail row.
    ''' </summary>
    Dim ConnessioneDBTMP As New MySqlConnection(), SottoReportDiarioPresenze As New SRDiarioPresenze()
    Private Sub StampaGenericaV_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd
        ' The image is detached first so that the shared g_LogoAzienda is kept out of the
        ' control's disposal.
        Logo.Image = Nothing
        Logo.Dispose()

        LogoFull.Image = Nothing
        LogoFull.Dispose()

        ' Closes the connection that the data reader was using.
        ConnessioneDBTMP.Close()
    End Sub

    Private Sub StampaGenericaV_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        Dim Comando As MySqlCommand

        On Error Resume Next
        LogoFull.Image = Nothing
        Logo.Image = Nothing
        ' g_LogoFullAzienda chooses which of the two picture controls shows the logo, and the
        ' other one is hidden.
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

        ' The year goes through Val, so a non-numeric entry becomes 0 and matches no rows, while
        ' the month text is bound as @Mese. Rows with an empty CodiceDipendente are dropped. The
        ' LEFT JOIN keeps diary rows whose code has no personal-data record, and those rows get
        ' null name and tax-code fields. Sorting by Indice keeps the diary order.
        sqlString = "Select * from TabellaDiarioPresenze LEFT JOIN TabellaAnagrafiche ON TabellaAnagrafiche.Codice = TabellaDiarioPresenze.CodiceDipendente where Anno = " & Val(F_DiarioPresenze.Anno.Text) & " and Mese = @Mese and CodiceDipendente <> '' ORDER BY TabellaDiarioPresenze.Indice "
        Comando = New MySqlCommand(sqlString, ConnessioneDBTMP)
        Comando.Parameters.AddWithValue("@Mese", F_DiarioPresenze.Mese.Text)

        reader = Comando.ExecuteReader()
        DataSource = reader
        Periodo.Text = F_DiarioPresenze.Mese.Text & " / " & F_DiarioPresenze.Anno.Text
        ' These DataField names map controls to the reader's columns; RagioneSociale and
        ' CodiceFiscale come from the joined personal-data table.
        IndiceDipendente.DataField = "IndiceDipendente"
        CodiceDipendente.DataField = "CodiceDipendente"
        Dipendente.DataField = "RagioneSociale"
        CodiceFiscaleDipendente.DataField = "CodiceFiscale"

        ' Detail1_Format sets this sub-report's parameter for each row.
        SubReportDiarioPresenze.Report = SottoReportDiarioPresenze

        ' With month M and year A, Periodo reads "M / A" and the footer reads "M / A -  Pagina
        ' {PageNumber} di {PageCount}", with the report engine filling in both tokens.
        Pagine.FormatString = Periodo.Text & " -  Pagina {PageNumber} di {PageCount}"

    End Sub

    ''' <summary>
    ''' Runs for every page header and queries the configuration again each time, reading only the
    ''' first row with indice above 0; it also overwrites the global g_Comando text.
    ''' </summary>
    Private Sub PageHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader1.Format

        Dim tabella As MySqlCommand = New MySqlCommand, Comando As MySqlDataReader

        g_Comando = "Select * from TabellaConfigurazioni where indice > 0"
        tabella.CommandText = g_Comando
        tabella.Connection = ConnessioneDB
        Comando = tabella.ExecuteReader()

        If Comando.HasRows = True Then
            Comando.Read()
            ' Without a logo, every heading element moves to left 0.1 to take the logo's place;
            ' otherwise only the Logo control is pinned there.
            If Comando("VisualizzaLogoInStampa") = 0 Then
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

            If Comando("VisualizzaIntestazioneInStampa") = 1 Then
                Intestazione_RagioneSociale.Text = Comando("RagioneSociale")
                Intestazione_Riga1.Text = Comando("Indirizzo") & " - " & Comando("Cap") & " " & Comando("Comune") & " (" & Comando("Provincia") & ") - " & Comando("Nazione")
                ' g_PIvaConIT adds the "IT" prefix in front of the VAT number.
                If g_PIvaConIT = True Then
                    Intestazione_Riga2.Text = "P.Iva IT" & Comando("PIva") & " - C.F. " & Comando("CodiceFiscale")
                Else
                    Intestazione_Riga2.Text = "P.Iva " & Comando("PIva") & " - C.F. " & Comando("CodiceFiscale")
                End If
                Intestazione_Riga3.Text = Comando("Riga1")
                Intestazione_Riga4.Text = Comando("Riga2")
                Intestazione_Riga5.Text = Comando("Riga3")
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
        If Comando("VisualizzaLogoInStampa") = 0 And Comando("LogoFull") = 0 And Comando("VisualizzaIntestazioneInStampa") = 0 Then
            PageHeader1.Visible = False
        End If

        ' Only the red column is tested for null; if it is null, the line falls back to RGB 0, 0,
        ' 192.
        If IsDBNull(Comando("ColoreLineaIntestazioneR")) = False Then
            LineaIntestazione.LineColor = Color.FromArgb(Comando("ColoreLineaIntestazioneR"), Comando("ColoreLineaIntestazioneG"), Comando("ColoreLineaIntestazioneB"))
        Else
            LineaIntestazione.LineColor = Color.FromArgb(0, 0, 192)
        End If

        ' Visibility of the rule line is set here only when the heading is on, because the
        ' heading-off branch has already hidden it.
        If Comando("VisualizzaIntestazioneInStampa") = 1 Then
            LineaIntestazione.Visible = Converti10(Comando("VisualizzaLineaInStampa"))
        End If


        ' Bold is the starting style, and one of the four flag combinations below then replaces
        ' it; if either flag is neither 0 nor 1, bold remains. For example, italic 1 with bold 1
        ' gives Bold Or Italic.
        Intestazione_RagioneSociale.Font = New Font(Comando("FontRagioneSociale").ToString, Comando("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Bold)

        If Comando("RagioneSocialeInCorsivo") = 0 And Comando("RagioneSocialeGrassetto") = 0 Then Intestazione_RagioneSociale.Font = New Font(Comando("FontRagioneSociale").ToString, Comando("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Regular)
        If Comando("RagioneSocialeInCorsivo") = 1 And Comando("RagioneSocialeGrassetto") = 0 Then Intestazione_RagioneSociale.Font = New Font(Comando("FontRagioneSociale").ToString, Comando("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Italic)
        If Comando("RagioneSocialeInCorsivo") = 0 And Comando("RagioneSocialeGrassetto") = 1 Then Intestazione_RagioneSociale.Font = New Font(Comando("FontRagioneSociale").ToString, Comando("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Bold)
        If Comando("RagioneSocialeInCorsivo") = 1 And Comando("RagioneSocialeGrassetto") = 1 Then Intestazione_RagioneSociale.Font = New Font(Comando("FontRagioneSociale").ToString, Comando("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Bold Or FontStyle.Italic)

        Intestazione_RagioneSociale.ForeColor = Color.FromArgb(Comando("ColoreRagioneSocialeR"), Comando("ColoreRagioneSocialeG"), Comando("ColoreRagioneSocialeB"))

        ' The five lines follow the same pattern with Regular as the starting style, and the
        ' italic and bold flags decide the final style for all five together.
        Intestazione_Riga1.Font = New Font(Comando("FontRighe").ToString, Comando("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga2.Font = New Font(Comando("FontRighe").ToString, Comando("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga3.Font = New Font(Comando("FontRighe").ToString, Comando("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga4.Font = New Font(Comando("FontRighe").ToString, Comando("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga5.Font = New Font(Comando("FontRighe").ToString, Comando("DimensioneCarattereRigheInStampa"), FontStyle.Regular)

        If Comando("RigheInCorsivo") = 0 And Comando("RigheGrassetto") = 0 Then
            Intestazione_Riga1.Font = New Font(Comando("FontRighe").ToString, Comando("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga2.Font = New Font(Comando("FontRighe").ToString, Comando("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga3.Font = New Font(Comando("FontRighe").ToString, Comando("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga4.Font = New Font(Comando("FontRighe").ToString, Comando("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga5.Font = New Font(Comando("FontRighe").ToString, Comando("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        End If
        If Comando("RigheInCorsivo") = 1 And Comando("RigheGrassetto") = 0 Then
            Intestazione_Riga1.Font = New Font(Comando("FontRighe").ToString, Comando("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga2.Font = New Font(Comando("FontRighe").ToString, Comando("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga3.Font = New Font(Comando("FontRighe").ToString, Comando("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga4.Font = New Font(Comando("FontRighe").ToString, Comando("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga5.Font = New Font(Comando("FontRighe").ToString, Comando("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
        End If
        If Comando("RigheInCorsivo") = 0 And Comando("RigheGrassetto") = 1 Then
            Intestazione_Riga1.Font = New Font(Comando("FontRighe").ToString, Comando("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga2.Font = New Font(Comando("FontRighe").ToString, Comando("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga3.Font = New Font(Comando("FontRighe").ToString, Comando("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga4.Font = New Font(Comando("FontRighe").ToString, Comando("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga5.Font = New Font(Comando("FontRighe").ToString, Comando("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
        End If
        If Comando("RigheInCorsivo") = 1 And Comando("RigheGrassetto") = 1 Then
            Intestazione_Riga1.Font = New Font(Comando("FontRighe").ToString, Comando("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga2.Font = New Font(Comando("FontRighe").ToString, Comando("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga3.Font = New Font(Comando("FontRighe").ToString, Comando("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga4.Font = New Font(Comando("FontRighe").ToString, Comando("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga5.Font = New Font(Comando("FontRighe").ToString, Comando("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
        End If

        ' All five lines share one RGB colour taken from the configuration row.
        Intestazione_Riga1.ForeColor = Color.FromArgb(Comando("ColoreRigheR"), Comando("ColoreRigheG"), Comando("ColoreRigheB"))
        Intestazione_Riga2.ForeColor = Color.FromArgb(Comando("ColoreRigheR"), Comando("ColoreRigheG"), Comando("ColoreRigheB"))
        Intestazione_Riga3.ForeColor = Color.FromArgb(Comando("ColoreRigheR"), Comando("ColoreRigheG"), Comando("ColoreRigheB"))
        Intestazione_Riga4.ForeColor = Color.FromArgb(Comando("ColoreRigheR"), Comando("ColoreRigheG"), Comando("ColoreRigheB"))
        Intestazione_Riga5.ForeColor = Color.FromArgb(Comando("ColoreRigheR"), Comando("ColoreRigheG"), Comando("ColoreRigheB"))

        ' Closing the reader frees ConnessioneDB for the next page header's query, since a second
        ' reader cannot open while this one is still open.
        Comando.Close()
    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
        ' The hidden employee index passes the sub-report its filter (IndiceDipendente) before
        ' the sub-report prints for this row.
        SottoReportDiarioPresenze.Parameters(0).Value = IndiceDipendente.Text
        ' The "C.F. " prefix is added only when there is a tax code, so employees without one
        ' print an empty field.
        If CodiceFiscaleDipendente.Text <> "" Then
            CodiceFiscaleDipendente.Text = "C.F. " & CodiceFiscaleDipendente.Text
        End If

    End Sub

    ''' <summary>
    ''' The footer has no per-page code, because its page text comes from the FormatString set in
    ''' ReportStart.
    ''' </summary>
    Private Sub PageFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format
    End Sub
End Class
