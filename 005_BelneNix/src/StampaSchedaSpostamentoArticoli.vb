' Builds a printable item-movement sheet whose heading, logo and styling come from the company
' configuration. ReportStart runs first: it picks which of the two logo controls shows the global
' company logo, binds the detail rows to an OleDb reader over TabellaStampa ordered by Indice, and
' puts the reference date from the movement form into Info1. ReportHeader1_Format then reads the
' first configuration row from MySQL and sets the heading text, visibility, positions, fonts and
' colours, which can override the logo visibility chosen earlier. Each detail row reformats its
' quantity, and ReportEnd releases both logo controls once the report has finished.
Imports DataDynamics.ActiveReports

Public Class StampaSchedaSpostamentoArticoli

    ''' <summary>
    ''' Holds the query text that ReportStart builds and runs.
    ''' </summary>
    Dim sqlString As String
    ''' <summary>
    ''' Kept at class level because the report reads its rows through DataSource after ReportStart
    ''' has returned, so it cannot be a local of that handler.
    ''' </summary>
    Dim reader As OleDb.OleDbDataReader

    ''' <summary>
    ''' Runs once the report has finished. Each logo control's image is detached first, so the
    ''' control no longer holds the shared g_LogoAzienda image when it is disposed.
    ''' </summary>
    Private Sub StampaListinoPrezzi_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd

        Logo.Image = Nothing
        Logo.Dispose()

        LogoFull.Image = Nothing
        LogoFull.Dispose()

    End Sub

    ''' <summary>
    ''' Runs before any section is formatted, so the choices made here are the starting state that
    ''' ReportHeader1_Format can later change.
    ''' </summary>
    Private Sub StampaGenericaV_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' Any error while assigning the logo is skipped, so the report still prints, without a
        ' logo, if the image cannot be set.
        On Error Resume Next

        ' Both images are cleared first so only the control chosen below ends up holding the logo.
        LogoFull.Image = Nothing
        Logo.Image = Nothing

        ' Exactly one of the two controls receives the logo and is made visible. When
        ' g_LogoFullAzienda is True, LogoFull is used; otherwise the smaller Logo control is used.
        If g_LogoFullAzienda = True Then

            LogoFull.Image = g_LogoAzienda

            LogoFull.Visible = True
            Logo.Visible = False

        Else

            Logo.Image = g_LogoAzienda

            Logo.Visible = True
            LogoFull.Visible = False

        End If

        ' Restores normal error handling, so a failure in the query below raises instead of being
        ' ignored.
        On Error GoTo 0

        sqlString = "Select * FROM TabellaStampa ORDER BY TabellaStampa.Indice"

        Dim cmd As New OleDb.OleDbCommand(sqlString, ConnessioneDBL)
        ' The reader stays open on ConnessioneDBL while the report consumes it.
        reader = cmd.ExecuteReader

        ' Every detail row of the report is drawn from this reader, one row per TabellaStampa
        ' record, in Indice order.
        Me.DataSource = reader

        ' The date shown is the text currently in the movement form's reference date field, read
        ' at report start.
        Info1.Text = "Data di spostamento: " & F_SpostamentoArticoli.DataRiferimentoSpostamentoArticoli.Text

    End Sub


    ''' <summary>
    ''' Styles the report header from the first TabellaConfigurazioni row with indice &gt; 0. Only
    ''' that first row is read.
    ''' </summary>
    Private Sub ReportHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.Format

        Dim CommandTestata As New MySql.Data.MySqlClient.MySqlCommand
        Dim ReaderTestata As MySql.Data.MySqlClient.MySqlDataReader

        g_Comando = "Select * from TabellaConfigurazioni where indice > 0"

        CommandTestata.CommandText = g_Comando
        CommandTestata.Connection = ConnessioneDB

        ReaderTestata = CommandTestata.ExecuteReader

        ' The logo and heading text are set only when a configuration row exists.
        If ReaderTestata.HasRows Then
            ReaderTestata.Read()

            ' With the logo off, the heading controls move to the left margin (0.1) to take the
            ' space the logo would use. With the logo on, only the Logo control is moved there and
            ' shown; LogoFull is not touched in this handler.
            If ReaderTestata("VisualizzaLogoInStampa") = 0 Then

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

            ' A value of 1 fills the heading from the configuration fields. Any other value hides
            ' the company name, the line and all five heading rows.
            If ReaderTestata("VisualizzaIntestazioneInStampa") = 1 Then

                Intestazione_RagioneSociale.Text = ReaderTestata("RagioneSociale")
                Intestazione_Riga1.Text = ReaderTestata("Indirizzo") & " - " & ReaderTestata("Cap") & " " & ReaderTestata("Comune") _
                    & " (" & ReaderTestata("Provincia") & ") - " & ReaderTestata("Nazione")

                ' g_PIvaConIT only adds the "IT" prefix in front of the VAT number. For example, a
                ' VAT number of 123 prints as "P.Iva IT123" instead of "P.Iva 123".
                If g_PIvaConIT = True Then

                    Intestazione_Riga2.Text = "P.Iva IT" & ReaderTestata("PIva") & " - C.F. " & ReaderTestata("CodiceFiscale")

                Else

                    Intestazione_Riga2.Text = "P.Iva " & ReaderTestata("PIva") & " - C.F. " & ReaderTestata("CodiceFiscale")

                End If

                Intestazione_Riga3.Text = ReaderTestata("Riga1")
                Intestazione_Riga4.Text = ReaderTestata("Riga2")
                Intestazione_Riga5.Text = ReaderTestata("Riga3")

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

        ' The whole header section is hidden only when the logo, full-logo and heading flags are
        ' all 0. For example, VisualizzaLogoInStampa = 0 with LogoFull = 1 still keeps the
        ' section.
        If ReaderTestata("VisualizzaLogoInStampa") = 0 And ReaderTestata("LogoFull") = 0 And ReaderTestata("VisualizzaIntestazioneInStampa") = 0 Then

            Me.ReportHeader1.Visible = False

        End If

        'Se configurata la visualizzazione della riga dell'intestazione
        If Not IsDBNull(ReaderTestata!ColoreLineaIntestazioneR) Then

            LineaIntestazione.LineColor = System.Drawing.Color.FromArgb(ReaderTestata!ColoreLineaIntestazioneR, _
                                ReaderTestata!ColoreLineaIntestazioneG, ReaderTestata!ColoreLineaIntestazioneB)

        Else

            ' Used when no line colour is configured: a blue of RGB(0, 0, 192).
            LineaIntestazione.LineColor = System.Drawing.Color.FromArgb(0, 0, 192)

        End If

        ' Line visibility follows VisualizzaLineaInStampa only when the heading is shown.
        ' Otherwise the line stays hidden by the branch above.
        If ReaderTestata("VisualizzaIntestazioneInStampa") = 1 Then

            LineaIntestazione.Visible = Converti10(ReaderTestata("VisualizzaLineaInStampa"))

        End If

        'Fonts
        Intestazione_RagioneSociale.Font = New System.Drawing.Font(ReaderTestata("FontRagioneSociale").ToString(),
                                ReaderTestata("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Bold)

        'RagioneSociale
        If ReaderTestata("RagioneSocialeInCorsivo") = 0 And ReaderTestata("RagioneSocialeGrassetto") = 0 Then

            ' The company name starts out bold. The four checks on the italic and bold flags (0 or
            ' 1 each) override that default. A flag with any other value matches none of them, so
            ' the name stays bold.
            Intestazione_RagioneSociale.Font = New System.Drawing.Font(ReaderTestata("FontRagioneSociale").ToString(),
                                ReaderTestata("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Regular)

        End If
        If ReaderTestata("RagioneSocialeInCorsivo") = 1 And ReaderTestata("RagioneSocialeGrassetto") = 0 Then

            Intestazione_RagioneSociale.Font = New System.Drawing.Font(ReaderTestata("FontRagioneSociale").ToString(),
                                ReaderTestata("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Italic)

        End If
        If ReaderTestata("RagioneSocialeInCorsivo") = 0 And ReaderTestata("RagioneSocialeGrassetto") = 1 Then

            Intestazione_RagioneSociale.Font = New System.Drawing.Font(ReaderTestata("FontRagioneSociale").ToString(),
                                ReaderTestata("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Bold)

        End If
        If ReaderTestata("RagioneSocialeInCorsivo") = 1 And ReaderTestata("RagioneSocialeGrassetto") = 1 Then

            ' Bold appears twice in this OR. Because combining flags is idempotent, the result is
            ' simply bold italic.
            Intestazione_RagioneSociale.Font = New System.Drawing.Font(ReaderTestata("FontRagioneSociale").ToString(),
                                ReaderTestata("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Bold Or FontStyle.Italic Or FontStyle.Bold)

        End If

        Intestazione_RagioneSociale.ForeColor = System.Drawing.Color.FromArgb(ReaderTestata!ColoreRagioneSocialeR, _
                            ReaderTestata!ColoreRagioneSocialeG, ReaderTestata!ColoreRagioneSocialeB)

        'Righe
        Intestazione_Riga1.Font = New System.Drawing.Font(ReaderTestata("FontRighe").ToString(),
                                ReaderTestata("DimensioneCarattereRigheInStampa"), FontStyle.Regular)

        ' The five heading rows start in regular style with the shared font and size. The checks
        ' below replace this only for 0/1 combinations of RigheInCorsivo and RigheGrassetto, so
        ' any other value leaves the rows regular.
        Intestazione_Riga2.Font = New System.Drawing.Font(ReaderTestata("FontRighe").ToString(),
                                ReaderTestata("DimensioneCarattereRigheInStampa"), FontStyle.Regular)

        Intestazione_Riga3.Font = New System.Drawing.Font(ReaderTestata("FontRighe").ToString(),
                                ReaderTestata("DimensioneCarattereRigheInStampa"), FontStyle.Regular)

        Intestazione_Riga4.Font = New System.Drawing.Font(ReaderTestata("FontRighe").ToString(),
                                ReaderTestata("DimensioneCarattereRigheInStampa"), FontStyle.Regular)

        Intestazione_Riga5.Font = New System.Drawing.Font(ReaderTestata("FontRighe").ToString(),
                                ReaderTestata("DimensioneCarattereRigheInStampa"), FontStyle.Regular)

        If ReaderTestata("RigheInCorsivo") = 0 And ReaderTestata("RigheGrassetto") = 0 Then

            Intestazione_Riga1.Font = New System.Drawing.Font(ReaderTestata("FontRighe").ToString(),
                                ReaderTestata("DimensioneCarattereRigheInStampa"), FontStyle.Regular)

            Intestazione_Riga2.Font = New System.Drawing.Font(ReaderTestata("FontRighe").ToString(),
                                ReaderTestata("DimensioneCarattereRigheInStampa"), FontStyle.Regular)

            Intestazione_Riga3.Font = New System.Drawing.Font(ReaderTestata("FontRighe").ToString(),
                                ReaderTestata("DimensioneCarattereRigheInStampa"), FontStyle.Regular)

            Intestazione_Riga4.Font = New System.Drawing.Font(ReaderTestata("FontRighe").ToString(),
                                ReaderTestata("DimensioneCarattereRigheInStampa"), FontStyle.Regular)

            Intestazione_Riga5.Font = New System.Drawing.Font(ReaderTestata("FontRighe").ToString(),
                                ReaderTestata("DimensioneCarattereRigheInStampa"), FontStyle.Regular)

        End If
        If ReaderTestata("RigheInCorsivo") = 1 And ReaderTestata("RigheGrassetto") = 0 Then

            Intestazione_Riga1.Font = New System.Drawing.Font(ReaderTestata("FontRighe").ToString(),
                                ReaderTestata("DimensioneCarattereRigheInStampa"), FontStyle.Italic)

            Intestazione_Riga2.Font = New System.Drawing.Font(ReaderTestata("FontRighe").ToString(),
                                ReaderTestata("DimensioneCarattereRigheInStampa"), FontStyle.Italic)

            Intestazione_Riga3.Font = New System.Drawing.Font(ReaderTestata("FontRighe").ToString(),
                                ReaderTestata("DimensioneCarattereRigheInStampa"), FontStyle.Italic)

            Intestazione_Riga4.Font = New System.Drawing.Font(ReaderTestata("FontRighe").ToString(),
                                ReaderTestata("DimensioneCarattereRigheInStampa"), FontStyle.Italic)

            Intestazione_Riga5.Font = New System.Drawing.Font(ReaderTestata("FontRighe").ToString(),
                                ReaderTestata("DimensioneCarattereRigheInStampa"), FontStyle.Italic)

        End If
        If ReaderTestata("RigheInCorsivo") = 0 And ReaderTestata("RigheGrassetto") = 1 Then

            Intestazione_Riga1.Font = New System.Drawing.Font(ReaderTestata("FontRighe").ToString(),
                                ReaderTestata("DimensioneCarattereRigheInStampa"), FontStyle.Bold)

            Intestazione_Riga2.Font = New System.Drawing.Font(ReaderTestata("FontRighe").ToString(),
                                ReaderTestata("DimensioneCarattereRigheInStampa"), FontStyle.Bold)

            Intestazione_Riga3.Font = New System.Drawing.Font(ReaderTestata("FontRighe").ToString(),
                                ReaderTestata("DimensioneCarattereRigheInStampa"), FontStyle.Bold)

            Intestazione_Riga4.Font = New System.Drawing.Font(ReaderTestata("FontRighe").ToString(),
                                ReaderTestata("DimensioneCarattereRigheInStampa"), FontStyle.Bold)

            Intestazione_Riga5.Font = New System.Drawing.Font(ReaderTestata("FontRighe").ToString(),
                                ReaderTestata("DimensioneCarattereRigheInStampa"), FontStyle.Bold)

        End If
        ' Both flags set to 1 gives the rows bold italic.
        If ReaderTestata("RigheInCorsivo") = 1 And ReaderTestata("RigheGrassetto") = 1 Then

            Intestazione_Riga1.Font = New System.Drawing.Font(ReaderTestata("FontRighe").ToString(),
                                ReaderTestata("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)

            Intestazione_Riga2.Font = New System.Drawing.Font(ReaderTestata("FontRighe").ToString(),
                                ReaderTestata("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)

            Intestazione_Riga3.Font = New System.Drawing.Font(ReaderTestata("FontRighe").ToString(),
                                ReaderTestata("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)

            Intestazione_Riga4.Font = New System.Drawing.Font(ReaderTestata("FontRighe").ToString(),
                                ReaderTestata("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)

            Intestazione_Riga5.Font = New System.Drawing.Font(ReaderTestata("FontRighe").ToString(),
                                ReaderTestata("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)

        End If

        ' All five rows share one colour taken from ColoreRigheR/G/B.
        Intestazione_Riga1.ForeColor = System.Drawing.Color.FromArgb(ReaderTestata!ColoreRigheR, _
                            ReaderTestata!ColoreRigheG, ReaderTestata!ColoreRigheB)

        Intestazione_Riga2.ForeColor = System.Drawing.Color.FromArgb(ReaderTestata!ColoreRigheR, _
                            ReaderTestata!ColoreRigheG, ReaderTestata!ColoreRigheB)

        Intestazione_Riga3.ForeColor = System.Drawing.Color.FromArgb(ReaderTestata!ColoreRigheR, _
                            ReaderTestata!ColoreRigheG, ReaderTestata!ColoreRigheB)

        Intestazione_Riga4.ForeColor = System.Drawing.Color.FromArgb(ReaderTestata!ColoreRigheR, _
                            ReaderTestata!ColoreRigheG, ReaderTestata!ColoreRigheB)

        Intestazione_Riga5.ForeColor = System.Drawing.Color.FromArgb(ReaderTestata!ColoreRigheR, _
                            ReaderTestata!ColoreRigheG, ReaderTestata!ColoreRigheB)

        ' Closed here because the configuration reader is local to this handler and is not needed
        ' after the header is styled.
        ReaderTestata.Close()

    End Sub

    Private Sub PageHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader1.Format


    End Sub

    ''' <summary>
    ''' Runs for each detail row after its fields are bound.
    ''' </summary>
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format

        ' Rewrites the bound quantity with g_DecimaliQta decimals after ConvertiInNumero turns the
        ' text into a number. For example, a quantity of 3 with g_DecimaliQta = 2 prints as 3,00
        ' or 3.00, depending on the regional number format.
        Qta.Text = FormatNumber(ConvertiInNumero(Qta.Text), g_DecimaliQta)

    End Sub

    Private Sub PageFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format


    End Sub

End Class
