' Builds an ActiveReports VAT settlement printout whose rows come from TabellaStampa on
' ConnessioneDBL. ReportStart picks which logo control shows and binds an OleDb reader as the data
' source, and Detail1_Format styles each row it produces. The page header reads the first
' TabellaConfigurazioni row over the MySQL connection ConnessioneDB to set the company heading's
' text, fonts and colours. The group header and GroupFooter3 copy the period and the settlement
' totals as text from the F_RegistroIva form, so that form must be filled in and still loaded
' while the report runs. ReportEnd clears and disposes the two logo controls.
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document
Imports System.Data.OleDb
Imports System.Drawing.Printing
Public Class StampaLiquidazioneIva
    Dim sqlString As String
    ''' <summary>
    ''' Kept as a field so the reader stays open after ReportStart returns; the report engine walks
    ''' it as DataSource for the whole run, one detail row per record.
    ''' </summary>
    Dim reader As OleDbDataReader
    Dim TotaleResiduoTMP, TotalePagatoTMP, TotaleDareTMP, TotaleAvereTMP As Double

    Private Sub StampaLiquidazioneIva_PageStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.PageStart
        ' PageNumber is the report's running page counter, so each page gets its own label text,
        ' e.g. "Pagina 3".
        Pagina.Text = "Pagina " & PageNumber
    End Sub

    ''' <summary>
    ''' The image references are dropped before Dispose, so the controls no longer point at the
    ''' shared g_LogoAzienda object; that image itself is not disposed here.
    ''' </summary>
    Private Sub StampaLiquidazioneIva_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd
        Logo.Image = Nothing
        Logo.Dispose()
        LogoFull.Image = Nothing
        LogoFull.Dispose()
    End Sub

    Private Sub StampaLiquidazioneIva_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' Any error while assigning the logo is ignored and the report still runs without it; the
        ' On Error GoTo 0 further down restores normal error handling before the query.
        On Error Resume Next
        LogoFull.Image = Nothing
        Logo.Image = Nothing

        ' Only one of the two logo controls ends up visible, chosen by the global
        ' g_LogoFullAzienda flag.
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

        sqlString = "Select * FROM TabellaStampa "

        ' The connection must already be open; the reader built here becomes the report's data
        ' source and is not closed in this method.
        Dim Comando As New OleDbCommand(sqlString, ConnessioneDBL)
        reader = Comando.ExecuteReader()

        Me.DataSource = reader
    End Sub

    ''' <summary>
    ''' Runs each time a page header is formatted, so the configuration row is queried again for
    ''' every page.
    ''' </summary>
    Private Sub PageHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader1.Format
        Dim ComandoIntestazione As New MySql.Data.MySqlClient.MySqlCommand
        Dim ReaderIntestazione As MySql.Data.MySqlClient.MySqlDataReader

        g_Comando = "Select * from TabellaConfigurazioni where indice > 0"

        ComandoIntestazione.CommandText = g_Comando
        ComandoIntestazione.Connection = ConnessioneDB
        ReaderIntestazione = ComandoIntestazione.ExecuteReader()

        If ReaderIntestazione.HasRows = True Then
            ReaderIntestazione.Read()

            ' With the logo off, the logo is hidden and the heading controls move to Left 0.1 to
            ' take its place. Otherwise the logo is placed at 0.1, which overrides the visibility
            ' chosen in ReportStart.
            If ReaderIntestazione("VisualizzaLogoInStampa") = 0 Then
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


            ' A value of 1 fills the heading from the configuration row; any other value hides the
            ' company name, the line and all five heading rows.
            If ReaderIntestazione("VisualizzaIntestazioneInStampa") = 1 Then
                Intestazione_RagioneSociale.Text = ReaderIntestazione("RagioneSociale")
                Intestazione_Riga1.Text = ReaderIntestazione("Indirizzo") & " - " & ReaderIntestazione("Cap") & " " & ReaderIntestazione("Comune") & " (" & ReaderIntestazione("Provincia") & ") - " & ReaderIntestazione("Nazione")
                ' With g_PIvaConIT set, "IT" is put directly before the VAT number, e.g. PIva
                ' 01234567890 gives "P.Iva IT01234567890 - C.F. " followed by the fiscal code.
                If g_PIvaConIT = True Then
                    Intestazione_Riga2.Text = "P.Iva IT" & ReaderIntestazione("PIva") & " - C.F. " & ReaderIntestazione("CodiceFiscale")
                Else
                    Intestazione_Riga2.Text = "P.Iva " & ReaderIntestazione("PIva") & " - C.F. " & ReaderIntestazione("CodiceFiscale")
                End If


                Intestazione_Riga3.Text = ReaderIntestazione("Riga1")
                Intestazione_Riga4.Text = ReaderIntestazione("Riga2")
                Intestazione_Riga5.Text = ReaderIntestazione("Riga3")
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

        ' The whole page header section is hidden only when the logo, full-logo and heading flags
        ' are all 0.
        If ReaderIntestazione("VisualizzaLogoInStampa") = 0 And ReaderIntestazione("LogoFull") = 0 And ReaderIntestazione("VisualizzaIntestazioneInStampa") = 0 Then
            PageHeader1.Visible = False
        End If

        ' Only the red component is tested for null; when it is null the line colour falls back to
        ' dark blue (0, 0, 192).
        If Not IsDBNull(ReaderIntestazione("ColoreLineaIntestazioneR")) Then
            LineaIntestazione.LineColor = Color.FromArgb(ReaderIntestazione("ColoreLineaIntestazioneR"), ReaderIntestazione("ColoreLineaIntestazioneG"), ReaderIntestazione("ColoreLineaIntestazioneB"))
        Else
            LineaIntestazione.LineColor = Color.FromArgb(0, 0, 192)
        End If

        If ReaderIntestazione("VisualizzaIntestazioneInStampa") = 1 Then
            ' The separator line's visibility is set from VisualizzaLineaInStampa through
            ' Converti10, but only when the heading is shown; otherwise it stays hidden as set
            ' above.
            LineaIntestazione.Visible = Converti10(ReaderIntestazione("VisualizzaLineaInStampa"))
        End If

        ' Bold is the starting style, and the four checks below override it by the italic and bold
        ' flags. For example, RagioneSocialeInCorsivo 1 with RagioneSocialeGrassetto 1 gives Bold
        ' Or Italic. If the flags hold values other than 0 or 1, the bold set here remains.
        Intestazione_RagioneSociale.Font = New Font(ReaderIntestazione("FontRagioneSociale").ToString, ReaderIntestazione("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Bold)

        If ReaderIntestazione("RagioneSocialeInCorsivo") = 0 And ReaderIntestazione("RagioneSocialeGrassetto") = 0 Then
            Intestazione_RagioneSociale.Font = New Font(ReaderIntestazione("FontRagioneSociale").ToString, ReaderIntestazione("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Regular)
        End If

        If ReaderIntestazione("RagioneSocialeInCorsivo") = 1 And ReaderIntestazione("RagioneSocialeGrassetto") = 0 Then
            Intestazione_RagioneSociale.Font = New Font(ReaderIntestazione("FontRagioneSociale").ToString, ReaderIntestazione("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Italic)
        End If

        If ReaderIntestazione("RagioneSocialeInCorsivo") = 0 And ReaderIntestazione("RagioneSocialeGrassetto") = 1 Then
            Intestazione_RagioneSociale.Font = New Font(ReaderIntestazione("FontRagioneSociale").ToString, ReaderIntestazione("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Bold)
        End If

        If ReaderIntestazione("RagioneSocialeInCorsivo") = 1 And ReaderIntestazione("RagioneSocialeGrassetto") = 1 Then
            Intestazione_RagioneSociale.Font = New Font(ReaderIntestazione("FontRagioneSociale").ToString, ReaderIntestazione("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Bold Or FontStyle.Italic)
        End If

        Intestazione_RagioneSociale.ForeColor = Color.FromArgb(ReaderIntestazione("ColoreRagioneSocialeR"), ReaderIntestazione("ColoreRagioneSocialeG"), ReaderIntestazione("ColoreRagioneSocialeB"))

        ' The five heading rows share one font family and size. Regular is the starting style, and
        ' the flag checks below replace it in the same way as for the company name.
        Intestazione_Riga1.Font = New Font(ReaderIntestazione("FontRighe").ToString, ReaderIntestazione("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga2.Font = New Font(ReaderIntestazione("FontRighe").ToString, ReaderIntestazione("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga3.Font = New Font(ReaderIntestazione("FontRighe").ToString, ReaderIntestazione("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga4.Font = New Font(ReaderIntestazione("FontRighe").ToString, ReaderIntestazione("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga5.Font = New Font(ReaderIntestazione("FontRighe").ToString, ReaderIntestazione("DimensioneCarattereRigheInStampa"), FontStyle.Regular)

        If ReaderIntestazione("RigheInCorsivo") = 0 And ReaderIntestazione("RigheGrassetto") = 0 Then
            Intestazione_Riga1.Font = New Font(ReaderIntestazione("FontRighe").ToString, ReaderIntestazione("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga2.Font = New Font(ReaderIntestazione("FontRighe").ToString, ReaderIntestazione("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga3.Font = New Font(ReaderIntestazione("FontRighe").ToString, ReaderIntestazione("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga4.Font = New Font(ReaderIntestazione("FontRighe").ToString, ReaderIntestazione("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga5.Font = New Font(ReaderIntestazione("FontRighe").ToString, ReaderIntestazione("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        End If

        If ReaderIntestazione("RigheInCorsivo") = 1 And ReaderIntestazione("RigheGrassetto") = 0 Then
            Intestazione_Riga1.Font = New Font(ReaderIntestazione("FontRighe").ToString, ReaderIntestazione("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga2.Font = New Font(ReaderIntestazione("FontRighe").ToString, ReaderIntestazione("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga3.Font = New Font(ReaderIntestazione("FontRighe").ToString, ReaderIntestazione("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga4.Font = New Font(ReaderIntestazione("FontRighe").ToString, ReaderIntestazione("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga5.Font = New Font(ReaderIntestazione("FontRighe").ToString, ReaderIntestazione("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
        End If

        If ReaderIntestazione("RigheInCorsivo") = 0 And ReaderIntestazione("RigheGrassetto") = 1 Then
            Intestazione_Riga1.Font = New Font(ReaderIntestazione("FontRighe").ToString, ReaderIntestazione("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga2.Font = New Font(ReaderIntestazione("FontRighe").ToString, ReaderIntestazione("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga3.Font = New Font(ReaderIntestazione("FontRighe").ToString, ReaderIntestazione("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga4.Font = New Font(ReaderIntestazione("FontRighe").ToString, ReaderIntestazione("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga5.Font = New Font(ReaderIntestazione("FontRighe").ToString, ReaderIntestazione("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
        End If

        If ReaderIntestazione("RigheInCorsivo") = 1 And ReaderIntestazione("RigheGrassetto") = 1 Then
            Intestazione_Riga1.Font = New Font(ReaderIntestazione("FontRighe").ToString, ReaderIntestazione("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga2.Font = New Font(ReaderIntestazione("FontRighe").ToString, ReaderIntestazione("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga3.Font = New Font(ReaderIntestazione("FontRighe").ToString, ReaderIntestazione("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga4.Font = New Font(ReaderIntestazione("FontRighe").ToString, ReaderIntestazione("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga5.Font = New Font(ReaderIntestazione("FontRighe").ToString, ReaderIntestazione("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
        End If

        ' All five heading rows take the same RGB colour from the ColoreRighe columns.
        Intestazione_Riga1.ForeColor = Color.FromArgb(ReaderIntestazione("ColoreRigheR"), ReaderIntestazione("ColoreRigheG"), ReaderIntestazione("ColoreRigheB"))
        Intestazione_Riga2.ForeColor = Color.FromArgb(ReaderIntestazione("ColoreRigheR"), ReaderIntestazione("ColoreRigheG"), ReaderIntestazione("ColoreRigheB"))
        Intestazione_Riga3.ForeColor = Color.FromArgb(ReaderIntestazione("ColoreRigheR"), ReaderIntestazione("ColoreRigheG"), ReaderIntestazione("ColoreRigheB"))
        Intestazione_Riga4.ForeColor = Color.FromArgb(ReaderIntestazione("ColoreRigheR"), ReaderIntestazione("ColoreRigheG"), ReaderIntestazione("ColoreRigheB"))
        Intestazione_Riga5.ForeColor = Color.FromArgb(ReaderIntestazione("ColoreRigheR"), ReaderIntestazione("ColoreRigheG"), ReaderIntestazione("ColoreRigheB"))

        ' Closing the reader here frees ConnessioneDB, since a MySQL connection allows only one
        ' open data reader at a time.
        ReaderIntestazione.Close()

    End Sub

    ''' <summary>
    ''' Runs for each data record before it is rendered. Colonna1 is bold when the bound
    ''' txtGrassetto1 field holds the text "1".
    ''' </summary>
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format

        ' The new font is built from the control's current font, so only the style changes and the
        ' family and size stay as designed.
        If txtGrassetto1.Text = "1" Then
            Colonna1.Font = New Font(Colonna1.Font, FontStyle.Bold)
        Else
            Colonna1.Font = New Font(Colonna1.Font, FontStyle.Regular)
        End If


        ' The description is indented by four spaces when either amount column is nonzero, so rows
        ' carrying amounts sit under rows without any. Colonna2 is converted with
        ' ConvertiInNumeroPerDB and Colonna3 with ConvertiInNumero here.
        If ConvertiInNumeroPerDB(Colonna2.Text) <> 0 Or ConvertiInNumero(Colonna3.Text) <> 0 Then
            Colonna1.Text = "    " & Colonna1.Text
        End If

        ' Zero amounts are shown in light grey so they fade. A nonzero Colonna2 is dark red (192,
        ' 0, 0), and a nonzero Colonna3 is green.
        If ConvertiInNumeroPerDB(Colonna2.Text) = 0 Then
            Colonna2.ForeColor = Color.LightGray
        Else
            Colonna2.ForeColor = Color.FromArgb(192, 0, 0)
        End If

        If ConvertiInNumeroPerDB(Colonna3.Text) = 0 Then
            Colonna3.ForeColor = Color.LightGray
        Else
            Colonna3.ForeColor = Color.Green
        End If

    End Sub


    Private Sub PageFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format

    End Sub

    ''' <summary>
    ''' The period label is built from F_RegistroIva's month, quarter or year choice, e.g. Annuale
    ''' with year 2023 gives "Periodo di riferimento: 2023". If more than one option is checked, the
    ''' later line wins; if none is, the label keeps its design text.
    ''' </summary>
    Private Sub GroupHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader1.Format
        If F_RegistroIva.Mensile.Checked = True Then LabelPeriodo.Text = "Periodo di riferimento: " & F_RegistroIva.Mese.Text & "  " & F_RegistroIva.Anno.Text
        If F_RegistroIva.Trimestrale.Checked = True Then LabelPeriodo.Text = "Periodo di riferimento: " & F_RegistroIva.Trimestre.Text & "  " & F_RegistroIva.Anno.Text
        If F_RegistroIva.Annuale.Checked = True Then LabelPeriodo.Text = "Periodo di riferimento: " & F_RegistroIva.Anno.Text
    End Sub

    Private Sub GroupFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter1.Format

    End Sub

    ''' <summary>
    ''' The settlement figures are not recalculated here; they are copied as already-formatted text
    ''' from the matching F_RegistroIva controls.
    ''' </summary>
    Private Sub GroupFooter3_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter3.Format
        IvaADebito.Text = F_RegistroIva.IvaADebito.Text
        IvaACredito.Text = F_RegistroIva.IvaACredito.Text
        AccontoGiaVersato.Text = F_RegistroIva.AccontoGiaVersato.Text
        SaldoPrecedenteADebito.Text = F_RegistroIva.SaldoPrecedenteADebito.Text
        SaldoPrecedenteACredito.Text = F_RegistroIva.SaldoPrecedenteACredito.Text
        LabelIvaDaVersare.Text = F_RegistroIva.GroupBoxCalcoli.Text
        IvaDaVersareADebito.Text = F_RegistroIva.IvaDaVersareADebito.Text
        IvaDaVersareACredito.Text = F_RegistroIva.IvaDaVersareACredito.Text

        ' "..." on the form marks an amount that does not apply, and it is printed as an empty
        ' field.
        If IvaDaVersareADebito.Text = "..." Then IvaDaVersareADebito.Text = ""
        If IvaDaVersareACredito.Text = "..." Then IvaDaVersareACredito.Text = ""

        ' A non-empty surcharge is printed with " %" appended, e.g. "1" becomes "1 %". When it is
        ' empty, both the value and its label are hidden.
        If F_RegistroIva.Maggiorazione.Text <> "" Then
            Maggiorazione.Text = F_RegistroIva.Maggiorazione.Text & " %"
            Maggiorazione.Visible = True
            LabelMaggiorazione.Visible = True
        Else
            Maggiorazione.Visible = False
            LabelMaggiorazione.Visible = False
        End If

    End Sub

    Private Sub GroupHeader3_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader3.Format

    End Sub

    Private Sub GroupHeader2_Format(ByVal sender As Object, ByVal e As System.EventArgs)


    End Sub

End Class
