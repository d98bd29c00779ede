' Prints a production sheet. ReportStart chooses which logo control to show and opens a private
' MySQL connection. It then queries the sheet joined with its associated rows for the index shown
' on the F_SchedaProduzione form, binds the open reader as the report's data source, and copies
' header values from that form. Each page header reads the configuration table on the shared
' ConnessioneDB to set the company heading, fonts and colours. Each detail row reformats
' quantities, colours shortfalls and adds lot details, and ReportEnd releases the logo pictures
' and closes the private connection.
Imports MySql.Data.MySqlClient

Public Class StampaSchedaProduzione
    Dim sqlString As String
    ''' <summary>
    ''' Holds the reader bound as DataSource in ReportStart; the report pulls rows from it while
    ''' formatting detail sections, so it must stay open until the report ends.
    ''' </summary>
    Dim reader As MySqlDataReader
    ''' <summary>
    ''' Private connection opened in ReportStart and closed in ReportEnd; it is separate from
    ''' ConnessioneDB, which PageHeader1_Format uses for another reader while this one is still
    ''' open, since a MySqlConnection supports one open reader at a time.
    ''' </summary>
    Dim ConnessioneDBTMP As New MySqlConnection

    ''' <summary>
    ''' Clears each picture before disposing its control, then closes the connection the bound
    ''' reader was reading from.
    ''' </summary>
    Private Sub StampaSchedaProduzione_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd
        Logo.Image = Nothing
        Logo.Dispose()
        LogoFull.Image = Nothing
        LogoFull.Dispose()
        ConnessioneDBTMP.Close()
    End Sub

    Private Sub StampaGenericaV_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' Errors while assigning the logo image are skipped, so a missing or unusable
        ' g_LogoAzienda leaves the logo empty instead of stopping the report; On Error GoTo 0
        ' below restores normal handling, so connection and query errors still raise.
        On Error Resume Next
        LogoFull.Image = Nothing
        Logo.Image = Nothing
        ' g_LogoFullAzienda selects the wide LogoFull or the normal Logo, and the other control is
        ' hidden; PageHeader1_Format may later change Logo.Visible again from the configuration.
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

        ' Val turns the form's index text into a number before it is concatenated, so "12abc"
        ' becomes 12 and empty text becomes 0. The inner join returns only sheets that have
        ' associated rows, and ORDER BY prints detail lines in the order of the associated table's
        ' Indice.
        sqlString = "Select * FROM TabellaSchedaProduzione INNER JOIN TabellaAssociataSchedaProduzione ON TabellaAssociataSchedaProduzione.IndiceAssociatoSchedaProduzione = TabellaSchedaProduzione.Indice Where TabellaSchedaProduzione.Indice = " & Val(F_SchedaProduzione.Indice.Text) & " ORDER BY TabellaAssociataSchedaProduzione.Indice"

        Dim command1 As MySqlCommand = New MySqlCommand(sqlString, ConnessioneDBTMP)
        reader = command1.ExecuteReader()
        ' Binding the live reader means rows are read during report generation, not here; this is
        ' why the connection is closed only in ReportEnd.
        Me.DataSource = reader

        ' The group footer holding the notes appears only when the form's notes text is non-empty.
        If F_SchedaProduzione.Annotazioni.Text <> "" Then
            GroupFooter1.Visible = True
        Else
            GroupFooter1.Visible = False
        End If

        ArticoloDaProdurre1.Text = F_SchedaProduzione.DataRiferimento.Text
        ArticoloDaProdurre2.Text = F_SchedaProduzione.CodiceArticoloDaProdurre.Text & "  -  " & F_SchedaProduzione.DescrizioneArticoloDaProdurre.Text
        ' The quantity is reformatted with g_DecimaliQta decimals, so with a value of 2 a quantity
        ' of 5 prints with two decimal digits.
        ArticoloDaProdurre3.Text = FormatNumber(ConvertiInNumero(F_SchedaProduzione.QuantitaArticoloDaProdurre.Text), g_DecimaliQta)

        Label13.Text = " n° " & F_SchedaProduzione.NumeroSchedaProduzione.Text & " del " & F_SchedaProduzione.DataSchedaProduzione.Text

        Magazzino.Text = "(" & F_SchedaProduzione.CodiceMagazzino.Text & ") " & F_SchedaProduzione.Magazzino.Text
        ' The expiry is appended to whatever Lotto already holds, so with no lot number it follows
        ' the control's existing text.
        If F_SchedaProduzione.NumeroLotto.Text <> "" Then
            Lotto.Text = "Lotto: " & F_SchedaProduzione.NumeroLotto.Text
        End If
        If F_SchedaProduzione.ScadenzaLotto.Text <> "" Then
            Lotto.Text = Lotto.Text & " - Scad.: " & F_SchedaProduzione.ScadenzaLotto.Text
        End If
    End Sub

    ''' <summary>
    ''' Runs for each page header and reads the first configuration row with indice &gt; 0 through
    ''' the shared ConnessioneDB; the reader is closed at the end so the connection can serve the
    ''' next command.
    ''' </summary>
    Private Sub PageHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader1.Format
        ' This local reader shadows the class field, so the report's bound reader is not touched
        ' here.
        Dim reader As MySqlDataReader
        Dim command As New MySqlCommand

        'LEGGE LA TABELLA DELLE CONFIGURAZIONI
        g_Comando = "Select * from TabellaConfigurazioni where indice > 0"
        command.CommandText = g_Comando
        command.Connection = ConnessioneDB
        reader = command.ExecuteReader()

        If reader.HasRows Then
            reader.Read()
            ' A value of 0 hides Logo and moves the company name, line and heading rows to the
            ' left edge at 0.1; otherwise Logo is placed at 0.1 and shown.
            If reader("VisualizzaLogoInStampa") = 0 Then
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

            ' A value of 1 fills the company name, address and tax lines from the configuration
            ' row; any other value hides all heading controls.
            If reader("VisualizzaIntestazioneInStampa") = 1 Then
                Intestazione_RagioneSociale.Text = reader("RagioneSociale")
                Intestazione_Riga1.Text = reader("Indirizzo") & " - " & reader("Cap") & " " & reader("Comune") & " (" & reader("Provincia") & ") - " & reader("Nazione")
                ' With g_PIvaConIT the VAT number gets an "IT" prefix.
                If g_PIvaConIT = True Then
                    Intestazione_Riga2.Text = "P.Iva IT" & reader("PIva") & " - C.F. " & reader("CodiceFiscale")
                Else
                    Intestazione_Riga2.Text = "P.Iva " & reader("PIva") & " - C.F. " & reader("CodiceFiscale")
                End If
                Intestazione_Riga3.Text = reader("Riga1")
                Intestazione_Riga4.Text = reader("Riga2")
                Intestazione_Riga5.Text = reader("Riga3")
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


        ' The whole page header is hidden only when logo, full logo and heading flags are all 0.
        If reader("VisualizzaLogoInStampa") = 0 And reader("LogoFull") = 0 And reader("VisualizzaIntestazioneInStampa") = 0 Then
            PageHeader1.Visible = False
        End If


        ' Only the red column is checked for null; when it is null the line falls back to RGB (0,
        ' 0, 192).
        If Not IsDBNull(reader("ColoreLineaIntestazioneR")) Then
            LineaIntestazione.LineColor = Color.FromArgb(reader("ColoreLineaIntestazioneR"), reader("ColoreLineaIntestazioneG"), reader("ColoreLineaIntestazioneB"))
        Else
            LineaIntestazione.LineColor = Color.FromArgb(0, 0, 192)
        End If

        ' The line's own visibility flag applies only when the heading is shown; otherwise it
        ' stays hidden as set above.
        If reader("VisualizzaIntestazioneInStampa") = 1 Then
            LineaIntestazione.Visible = Converti10(reader("VisualizzaLineaInStampa"))
        End If

        ' Bold is set first as the default; the four checks below replace it for each 0/1 pair of
        ' italic and bold, e.g. italic 1 and bold 0 gives Italic, while any other values keep
        ' Bold.
        Intestazione_RagioneSociale.Font = New Font(reader("FontRagioneSociale").ToString, reader("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Bold)

        If reader("RagioneSocialeInCorsivo") = 0 And reader("RagioneSocialeGrassetto") = 0 Then
            Intestazione_RagioneSociale.Font = New Font(reader("FontRagioneSociale").ToString, reader("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Regular)
        End If
        If reader("RagioneSocialeInCorsivo") = 1 And reader("RagioneSocialeGrassetto") = 0 Then
            Intestazione_RagioneSociale.Font = New Font(reader("FontRagioneSociale").ToString, reader("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Italic)
        End If
        If reader("RagioneSocialeInCorsivo") = 0 And reader("RagioneSocialeGrassetto") = 1 Then
            Intestazione_RagioneSociale.Font = New Font(reader("FontRagioneSociale").ToString, reader("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Bold)
        End If
        If reader("RagioneSocialeInCorsivo") = 1 And reader("RagioneSocialeGrassetto") = 1 Then
            Intestazione_RagioneSociale.Font = New Font(reader("FontRagioneSociale").ToString, reader("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Bold Or FontStyle.Italic)
        End If
        Intestazione_RagioneSociale.ForeColor = Color.FromArgb(reader("ColoreRagioneSocialeR"), reader("ColoreRagioneSocialeG"), reader("ColoreRagioneSocialeB"))

        ' Same pattern for the five heading rows, with Regular as the default kept when the italic
        ' and bold flags hold values other than 0 or 1.
        Intestazione_Riga1.Font = New Font(reader("FontRighe").ToString, reader("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga2.Font = New Font(reader("FontRighe").ToString, reader("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga3.Font = New Font(reader("FontRighe").ToString, reader("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga4.Font = New Font(reader("FontRighe").ToString, reader("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga5.Font = New Font(reader("FontRighe").ToString, reader("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        If reader("RigheInCorsivo") = 0 And reader("RigheGrassetto") = 0 Then
            Intestazione_Riga1.Font = New Font(reader("FontRighe").ToString, reader("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga2.Font = New Font(reader("FontRighe").ToString, reader("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga3.Font = New Font(reader("FontRighe").ToString, reader("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga4.Font = New Font(reader("FontRighe").ToString, reader("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga5.Font = New Font(reader("FontRighe").ToString, reader("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        End If
        If reader("RigheInCorsivo") = 1 And reader("RigheGrassetto") = 0 Then
            Intestazione_Riga1.Font = New Font(reader("FontRighe").ToString, reader("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga2.Font = New Font(reader("FontRighe").ToString, reader("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga3.Font = New Font(reader("FontRighe").ToString, reader("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga4.Font = New Font(reader("FontRighe").ToString, reader("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga5.Font = New Font(reader("FontRighe").ToString, reader("DimensioneCarattereRigheInStampa"), FontStyle.Italic)

        End If
        If reader("RigheInCorsivo") = 0 And reader("RigheGrassetto") = 1 Then
            Intestazione_Riga1.Font = New Font(reader("FontRighe").ToString, reader("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga2.Font = New Font(reader("FontRighe").ToString, reader("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga3.Font = New Font(reader("FontRighe").ToString, reader("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga4.Font = New Font(reader("FontRighe").ToString, reader("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga5.Font = New Font(reader("FontRighe").ToString, reader("DimensioneCarattereRigheInStampa"), FontStyle.Bold)

        End If
        If reader("RigheInCorsivo") = 1 And reader("RigheGrassetto") = 1 Then
            Intestazione_Riga1.Font = New Font(reader("FontRighe").ToString, reader("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga2.Font = New Font(reader("FontRighe").ToString, reader("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga3.Font = New Font(reader("FontRighe").ToString, reader("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga4.Font = New Font(reader("FontRighe").ToString, reader("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga5.Font = New Font(reader("FontRighe").ToString, reader("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
        End If
        ' All five heading rows share one colour from the ColoreRighe R, G and B columns.
        Intestazione_Riga1.ForeColor = Color.FromArgb(reader("ColoreRigheR"), reader("ColoreRigheG"), reader("ColoreRigheB"))
        Intestazione_Riga2.ForeColor = Color.FromArgb(reader("ColoreRigheR"), reader("ColoreRigheG"), reader("ColoreRigheB"))
        Intestazione_Riga3.ForeColor = Color.FromArgb(reader("ColoreRigheR"), reader("ColoreRigheG"), reader("ColoreRigheB"))
        Intestazione_Riga4.ForeColor = Color.FromArgb(reader("ColoreRigheR"), reader("ColoreRigheG"), reader("ColoreRigheB"))
        Intestazione_Riga5.ForeColor = Color.FromArgb(reader("ColoreRigheR"), reader("ColoreRigheG"), reader("ColoreRigheB"))

        ' Closing this reader frees ConnessioneDB; the next page header opens another reader on
        ' the same connection.
        reader.Close()

    End Sub


    ''' <summary>
    ''' Runs for each detail row after the bound fields are filled and rewrites their text in place,
    ''' so later checks parse the already formatted text again through ConvertiInNumero.
    ''' </summary>
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format

        QuantitaArticolo.Text = FormatNumber(ConvertiInNumero(QuantitaArticolo.Text), g_DecimaliQta)
        TotaleQuantitaArticolo.Text = FormatNumber(ConvertiInNumero(TotaleQuantitaArticolo.Text), g_DecimaliQta)

        Giacenza.Text = FormatNumber(ConvertiInNumero(Giacenza.Text), g_DecimaliQta)

        ' Rows without an article code print empty cells instead of zeros for quantity, total and
        ' stock.
        If ConvertiInNumero(QuantitaArticolo.Text) = 0 And CodiceArticolo.Text = "" Then
            QuantitaArticolo.Text = ""
        End If
        If ConvertiInNumero(TotaleQuantitaArticolo.Text) = 0 And CodiceArticolo.Text = "" Then
            TotaleQuantitaArticolo.Text = ""
        End If
        If ConvertiInNumero(Giacenza.Text) = 0 And CodiceArticolo.Text = "" Then
            Giacenza.Text = ""
        End If

        ' When the required total exceeds stock it is shown in Firebrick, e.g. a total of 12
        ' against stock of 10; otherwise it is shown in black.
        If ConvertiInNumero(TotaleQuantitaArticolo.Text) > ConvertiInNumero(Giacenza.Text) Then
            TotaleQuantitaArticolo.ForeColor = Color.Firebrick
        Else
            TotaleQuantitaArticolo.ForeColor = Color.Black
        End If
        ' With a lot number the row grows to 0.4 to fit the lot line, and the expiry is added only
        ' when ScadenzaLottoOK parses as a date; without one the line is hidden and the row
        ' returns to 0.2, since the section is reused for every row.
        If NumeroLottoOK.Text <> "" Then
            DescrizioneLotto.Text = " » Lotto: " + NumeroLottoOK.Text
            If IsDate(ScadenzaLottoOK.Text) Then
                DescrizioneLotto.Text = DescrizioneLotto.Text + "  -  Scad.: " + FormatDateTime(CDate(ScadenzaLottoOK.Text), DateFormat.ShortDate)
            End If
            DescrizioneLotto.Visible = True
            Detail1.Height = 0.4
        Else
            DescrizioneLotto.Visible = False
            Detail1.Height = 0.2
        End If

    End Sub

    Private Sub PageFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format
    End Sub


End Class
