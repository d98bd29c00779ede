' Builds an ActiveReports printout of agent commission movements, filtered by what is entered on
' the F_ProvvigioniAgenti form. ReportStart opens a private connection, builds a SELECT on
' TabellaMovimentiAgenti from the form's date, code, location and paid-status filters, and binds
' the open data reader as the report's data source. ReportEnd closes that connection and releases
' the logo controls. PageHeader1 reads the company settings row through the shared ConnessioneDB
' connection to lay out the logo and letterhead. Detail1 formats each row and passes its document
' index to the sub-report, and the group sections print the active filters and the totals the form
' has already computed.
Imports DataDynamics.ActiveReports 
Imports DataDynamics.ActiveReports.Document
Imports MySql.Data.MySqlClient

Public Class StampaProvvigioniAgenti

    ''' <summary>
    ''' Query text assembled in ReportStart; it is only used to build the command there.
    ''' </summary>
    Dim sqlString As String
    ''' <summary>
    ''' Stays open for the whole report run because it is the DataSource the report reads rows from;
    ''' it runs on ConnessioneDBTMP, which ReportEnd closes.
    ''' </summary>
    Dim reader As MySqlDataReader
    ''' <summary>
    ''' Separate connection for the report's long-lived reader, so the shared ConnessioneDB stays
    ''' free for the settings query in PageHeader1 while rows are still being read.
    ''' </summary>
    Dim ConnessioneDBTMP As New MySqlConnection
    ''' <summary>
    ''' One sub-report instance serves every detail row; Detail1 changes its IndiceDocumento
    ''' parameter before each row is printed.
    ''' </summary>
    Dim SottoReportProvvigioniAgenti As New SRProvvigioniAgenti

    ''' <summary>
    ''' Runs after the last page, undoing what ReportStart set up: the logo images and the private
    ''' connection.
    ''' </summary>
    Private Sub StampaProvvigioniAgenti_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd
        ' Each logo control has its image cleared before the control is disposed; the image came
        ' from the global g_LogoAzienda, which every report run assigns again.
        Logo.Image = Nothing
        Me.Logo.Dispose()
        Me.LogoFull.Image = Nothing
        Me.LogoFull.Dispose()

        ' Closes the connection opened in ReportStart that the DataSource reader was using.
        ConnessioneDBTMP.Close()
    End Sub

    ''' <summary>
    ''' Prepares the whole run: picks the logo control, opens the connection, builds and executes
    ''' the filtered query, binds the reader and sub-report, and sizes the detail section for the
    ''' chosen print type.
    ''' </summary>
    Private Sub StampaGenericaV_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        'sistemo il logo in stampa
        On Error Resume Next
        ' Error trapping covers only this logo block up to On Error GoTo 0, so a missing or
        ' unconvertible g_LogoAzienda leaves the logos empty instead of stopping the report.
        Me.LogoFull.Image = Nothing
        Me.Logo.Image = Nothing
        ' g_LogoFullAzienda picks which of the two picture controls shows the company logo; the
        ' other one is hidden.
        If g_LogoFullAzienda = True Then
            Me.LogoFull.Image = CType(g_LogoAzienda, System.Drawing.Image)
            Me.LogoFull.Visible = True
            Me.Logo.Visible = False
        Else
            Me.Logo.Image = CType(g_LogoAzienda, System.Drawing.Image)
            Me.Logo.Visible = True
            Me.LogoFull.Visible = False
        End If
        ' From here on errors are raised normally, so a failing Open or query stops the report
        ' start.
        On Error GoTo 0

        ' The connection string comes from the program-wide setting, so the report reads the same
        ' database as the rest of the program.
        ConnessioneDBTMP.ConnectionString = g_StringaConnessioneDB
        ConnessioneDBTMP.Open()

        ' The always-true condition Indice > 0 lets every optional filter below be appended with a
        ' leading "and".
        sqlString = "Select * FROM TabellaMovimentiAgenti WHERE Indice > 0 "

        ' Three exclusive cases on the date fields: both valid gives an inclusive range, only Dal
        ' gives a lower bound, only Al gives an upper bound. Text that IsDateCris rejects counts
        ' as absent, so neither valid means no date filter.
        If IsDateCris(F_ProvvigioniAgenti.Dal.Text) = True And IsDateCris(F_ProvvigioniAgenti.Al.Text) = True Then
            sqlString = sqlString & " and DataDocumento >= '" & ConvertiInDataPerDBMySQL(DateValue(F_ProvvigioniAgenti.Dal.Text)) & "'  and DataDocumento <= '" & ConvertiInDataPerDBMySQL(DateValue(F_ProvvigioniAgenti.Al.Text)) & "' "
        End If

        If IsDateCris(F_ProvvigioniAgenti.Dal.Text) = True And IsDateCris(F_ProvvigioniAgenti.Al.Text) = False Then
            sqlString = sqlString & " and DataDocumento >= '" & ConvertiInDataPerDBMySQL(DateValue(F_ProvvigioniAgenti.Dal.Text)) & "' "
        End If

        If IsDateCris(F_ProvvigioniAgenti.Dal.Text) = False And IsDateCris(F_ProvvigioniAgenti.Al.Text) = True Then
            sqlString = sqlString & " and DataDocumento <= '" & ConvertiInDataPerDBMySQL(DateValue(F_ProvvigioniAgenti.Al.Text)) & "' "
        End If

        ' Each placeholder is appended only when its form field is not empty, while the command
        ' below always supplies all five parameters.
        If F_ProvvigioniAgenti.CodiceAnagrafica.Text <> "" Then
            sqlString = sqlString & " and CodiceAnagrafica = @CodiceAnagrafica "
        End If

        ' Comune and Provincia use LIKE with the value wrapped in % signs, so they match
        ' substrings: typing "ano" matches "Milano".
        If F_ProvvigioniAgenti.Comune.Text <> "" Then
            sqlString = sqlString & " and Comune like @Comune "
        End If

        If F_ProvvigioniAgenti.Provincia.Text <> "" Then
            sqlString = sqlString & " and Provincia like @Provincia "
        End If

        ' Document code and agent code are exact matches, unlike the LIKE filters above.
        If F_ProvvigioniAgenti.CodiceDocumento.Text <> "" Then
            sqlString = sqlString & " and CodiceDocumento = @CodiceDocumento"
        End If

        If F_ProvvigioniAgenti.CodiceAgente.Text <> "" Then
            sqlString = sqlString & " and CodiceAgente = @CodiceAgente"
        End If

        ' With the box checked, only movements whose ProvvigionePagata is 0 are kept.
        If F_ProvvigioniAgenti.NascondiProvvigioniPagate.Checked = True Then
            sqlString = sqlString & " and ProvvigionePagata = 0 "
        End If

        ' Newest documents print first; rows with the same date are ordered by document number,
        ' highest first.
        sqlString = sqlString & " ORDER BY TabellaMovimentiAgenti.DataDocumento DESC, TabellaMovimentiAgenti.NumeroDocumento DESC "

        Dim comando As New MySqlCommand(sqlString, ConnessioneDBTMP)
        comando.Parameters.AddWithValue("@CodiceAnagrafica", F_ProvvigioniAgenti.CodiceAnagrafica.Text)
        comando.Parameters.AddWithValue("@Comune", "%" & F_ProvvigioniAgenti.Comune.Text & "%")
        comando.Parameters.AddWithValue("@Provincia", "%" & F_ProvvigioniAgenti.Provincia.Text & "%")
        comando.Parameters.AddWithValue("@CodiceDocumento", F_ProvvigioniAgenti.CodiceDocumento.Text)
        comando.Parameters.AddWithValue("@CodiceAgente", F_ProvvigioniAgenti.CodiceAgente.Text)
        ' The reader is not closed here because the report pulls its rows from it while rendering.
        reader = comando.ExecuteReader
        Me.DataSource = reader

        ' The sub-report is attached once; later rows only change its parameter.
        Me.SubReportProvvigioniAgenti.Report = SottoReportProvvigioniAgenti

        ' "Normale" gives a compact 0.46-high row with a separator line. Any other TipoStampa
        ' grows the row to 1.23 to make room for the visible sub-report and shows the highlighter
        ' instead of the line.
        If F_ProvvigioniAgenti.TipoStampa = "Normale" Then
            Me.Detail1.Height = 0.46
            Me.Line2.Visible = True
            Me.Evidenziatore.Visible = False
        Else
            Me.Detail1.Height = 1.23
            Me.SubReportProvvigioniAgenti.Visible = True
            Me.Line2.Visible = False
            Me.Evidenziatore.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Runs each time a page header is formatted and reads the settings through ConnessioneDB,
    ''' which must already be open because it is not opened here.
    ''' </summary>
    Private Sub PageHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader1.Format
        Dim comando As New MySqlCommand
        ' The query text goes through the global g_Comando, overwriting whatever it held before.
        g_Comando = "Select * from TabellaConfigurazioni where indice > 0"

        comando.CommandText = g_Comando
        comando.Connection = ConnessioneDB
        Dim Ris As MySqlDataReader
        Ris = comando.ExecuteReader

        ' Only the first settings row is used.
        If Ris.HasRows = True Then
            Ris.Read()
            ' With the logo switched off, all letterhead items move to left 0.1 to take the logo's
            ' place; otherwise the logo is pinned at left 0.1.
            If Ris("VisualizzaLogoInStampa") = 0 Then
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
            ' Letterhead text is filled only when the flag is 1; any other value hides every
            ' letterhead field and the line.
            If Ris("VisualizzaIntestazioneInStampa") = 1 Then
                'inserire credenziali
                Me.Intestazione_RagioneSociale.Text = Ris("RagioneSociale")
                ' Second line reads as address - postcode town (province) - country.
                Me.Intestazione_Riga1.Text = Ris("Indirizzo") & " - " & Ris("Cap") & " " & Ris("Comune") & " (" & Ris("Provincia") & ") - " & Ris("Nazione")

                ' g_PIvaConIT adds the IT country prefix in front of the VAT number.
                If g_PIvaConIT = True Then
                    Me.Intestazione_Riga2.Text = "P.Iva IT" & Ris("PIva") & " - C.F. " & Ris("CodiceFiscale")
                Else
                    Me.Intestazione_Riga2.Text = "P.Iva " & Ris("PIva") & " - C.F. " & Ris("CodiceFiscale")
                End If

                Me.Intestazione_Riga3.Text = Ris("Riga1")
                Me.Intestazione_Riga4.Text = Ris("Riga2")
                Me.Intestazione_Riga5.Text = Ris("Riga3")
            Else
                Me.Intestazione_RagioneSociale.Visible = False
                Me.LineaIntestazione.Visible = False
                Me.Intestazione_Riga1.Visible = False
                Me.Intestazione_Riga2.Visible = False
                Me.Intestazione_Riga3.Visible = False
                Me.Intestazione_Riga4.Visible = False
                Me.Intestazione_Riga5.Visible = False
            End If
        End If

        ' The whole page header disappears only when logo, full logo and letterhead flags are all
        ' 0.
        If Ris("VisualizzaLogoInStampa") = 0 And Ris("LogoFull") = 0 And Ris("VisualizzaIntestazioneInStampa") = 0 Then
            Me.PageHeader1.Visible = False
        End If

        ' Only the red column is tested for null; when it has a value, the green and blue columns
        ' are used with it. A null red gives the default colour 0,0,192.
        If IsDBNull(Ris("ColoreLineaIntestazioneR")) = False Then
            Me.LineaIntestazione.LineColor = System.Drawing.Color.FromArgb(Ris("ColoreLineaIntestazioneR"), Ris("ColoreLineaIntestazioneG"), Ris("ColoreLineaIntestazioneB"))
        Else
            Me.LineaIntestazione.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        End If

        ' Line visibility follows VisualizzaLineaInStampa only when the letterhead is shown;
        ' otherwise it stays hidden from the branch above.
        If Ris("VisualizzaIntestazioneInStampa") = 1 Then
            Me.LineaIntestazione.Visible = Converti10(Ris("VisualizzaLineaInStampa"))
        End If

        ' Bold is the starting style, and the four checks below replace it for each 0/1
        ' combination of the italic and bold flags, for example 1 and 1 gives italic plus bold.
        ' Values other than 0 or 1 keep bold.
        Me.Intestazione_RagioneSociale.Font = New Font(Ris("FontRagioneSociale").ToString(), Ris("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Bold)
        If Ris("RagioneSocialeInCorsivo") = 0 And Ris("RagioneSocialeGrassetto") = 0 Then
            Me.Intestazione_RagioneSociale.Font = New Font(Ris("FontRagioneSociale").ToString(), Ris("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Regular)
        End If

        If (Ris("RagioneSocialeInCorsivo") = 1 And Ris("RagioneSocialeGrassetto") = 0) Then
            Me.Intestazione_RagioneSociale.Font = New Font(Ris("FontRagioneSociale").ToString(), Ris("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Italic)
        End If

        If (Ris("RagioneSocialeInCorsivo") = 0 And Ris("RagioneSocialeGrassetto") = 1) Then
            Me.Intestazione_RagioneSociale.Font = New Font(Ris("FontRagioneSociale").ToString(), Ris("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Bold)
        End If

        If (Ris("RagioneSocialeInCorsivo") = 1 And Ris("RagioneSocialeGrassetto") = 1) Then
            Me.Intestazione_RagioneSociale.Font = New Font(Ris("FontRagioneSociale").ToString(), Ris("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Italic Or FontStyle.Bold)
        End If
        ' Company name colour is built from its three RGB columns.
        Me.Intestazione_RagioneSociale.ForeColor = System.Drawing.Color.FromArgb(Ris("ColoreRagioneSocialeR"), Ris("ColoreRagioneSocialeG"), Ris("ColoreRagioneSocialeB"))

        'imposto il font delle prime righe di intestazione
        Intestazione_Riga1.Font = New Font(Ris("FontRighe").ToString(), Ris("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga2.Font = New Font(Ris("FontRighe").ToString(), Ris("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga3.Font = New Font(Ris("FontRighe").ToString(), Ris("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga4.Font = New Font(Ris("FontRighe").ToString(), Ris("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga5.Font = New Font(Ris("FontRighe").ToString(), Ris("DimensioneCarattereRigheInStampa"), FontStyle.Regular)

        ' Same four-way italic/bold choice as for the company name, but here any flag value
        ' outside 0 and 1 keeps the regular style set just above.
        If Ris("RigheInCorsivo") = 0 And Ris("RigheGrassetto") = 0 Then
            Intestazione_Riga1.Font = New Font(Ris("FontRighe").ToString(), Ris("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga2.Font = New Font(Ris("FontRighe").ToString(), Ris("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga3.Font = New Font(Ris("FontRighe").ToString(), Ris("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga4.Font = New Font(Ris("FontRighe").ToString(), Ris("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga5.Font = New Font(Ris("FontRighe").ToString(), Ris("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        End If

        If Ris("RigheInCorsivo") = 1 And Ris("RigheGrassetto") = 0 Then
            Intestazione_Riga1.Font = New Font(Ris("FontRighe").ToString(), Ris("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga2.Font = New Font(Ris("FontRighe").ToString(), Ris("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga3.Font = New Font(Ris("FontRighe").ToString(), Ris("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga4.Font = New Font(Ris("FontRighe").ToString(), Ris("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga5.Font = New Font(Ris("FontRighe").ToString(), Ris("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
        End If

        If Ris("RigheInCorsivo") = 0 And Ris("RigheGrassetto") = 1 Then
            Intestazione_Riga1.Font = New Font(Ris("FontRighe").ToString(), Ris("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga2.Font = New Font(Ris("FontRighe").ToString(), Ris("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga3.Font = New Font(Ris("FontRighe").ToString(), Ris("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga4.Font = New Font(Ris("FontRighe").ToString(), Ris("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga5.Font = New Font(Ris("FontRighe").ToString(), Ris("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
        End If

        If Ris("RigheInCorsivo") = 1 And Ris("RigheGrassetto") = 1 Then
            Intestazione_Riga1.Font = New Font(Ris("FontRighe").ToString(), Ris("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga2.Font = New Font(Ris("FontRighe").ToString(), Ris("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga3.Font = New Font(Ris("FontRighe").ToString(), Ris("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga4.Font = New Font(Ris("FontRighe").ToString(), Ris("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga5.Font = New Font(Ris("FontRighe").ToString(), Ris("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
        End If

        ' All five letterhead lines share one colour from the ColoreRighe columns.
        Intestazione_Riga1.ForeColor = System.Drawing.Color.FromArgb(Ris("ColoreRigheR"), Ris("ColoreRigheG"), Ris("ColoreRigheB"))
        Intestazione_Riga2.ForeColor = System.Drawing.Color.FromArgb(Ris("ColoreRigheR"), Ris("ColoreRigheG"), Ris("ColoreRigheB"))
        Intestazione_Riga3.ForeColor = System.Drawing.Color.FromArgb(Ris("ColoreRigheR"), Ris("ColoreRigheG"), Ris("ColoreRigheB"))
        Intestazione_Riga4.ForeColor = System.Drawing.Color.FromArgb(Ris("ColoreRigheR"), Ris("ColoreRigheG"), Ris("ColoreRigheB"))
        Intestazione_Riga5.ForeColor = System.Drawing.Color.FromArgb(Ris("ColoreRigheR"), Ris("ColoreRigheG"), Ris("ColoreRigheB"))

        ' Closing the reader frees ConnessioneDB for the next page header and any other command on
        ' that connection.
        Ris.Close() 'Chiudo Recordset
    End Sub

    ''' <summary>
    ''' Formats each commission row's amounts and points the sub-report at that row's document.
    ''' </summary>
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
        ' The raw value is rewritten with g_DecimaliValuta decimals and a euro sign: with 2
        ' decimals, 12.5 becomes 12.50 € (separators follow the current culture).
        Provvigione.Text = FormatNumber(ConvertiInNumero(Provvigione.Text), g_DecimaliValuta) & " €"

        ' A matured amount of zero prints as an empty cell rather than 0.
        If ConvertiInNumero(ProvvigioneMaturata.Text) <> 0 Then

            ' Grey marks a commission only partly matured, for example 40 matured against 100 due;
            ' black when the matured amount reaches or exceeds the total.
            If ConvertiInNumero(ProvvigioneMaturata.Text) < ConvertiInNumero(Provvigione.Text) Then
                ProvvigioneMaturata.ForeColor = Color.DimGray
            Else
                ProvvigioneMaturata.ForeColor = Color.Black
            End If

            ProvvigioneMaturata.Text = FormatNumber(ConvertiInNumero(ProvvigioneMaturata.Text), g_DecimaliValuta) & " €"
        Else
            ProvvigioneMaturata.Text = ""
        End If

        ' Hands this row's document index to the shared sub-report so it shows the details of this
        ' document.
        Me.SubReportProvvigioniAgenti.Report.Parameters("IndiceDocumento").Value = IndiceDocumentoTMP.Text

    End Sub

    Private Sub PageFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format

    End Sub

    ''' <summary>
    ''' Builds the filter summary printed at the top of the report from the form's fields, one line
    ''' per active filter, each ending in Chr(13).
    ''' </summary>
    Private Sub GroupHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader1.Format

        ' The summary starts with today's date as the print date.
        FiltriRicerca.Text = "Data di stampa: " & Now().Date & Chr(13)

        ' A non-empty Doc field selects the document form of the summary. Here the dates are
        ' checked only for being non-empty, not for being valid as the query requires.
        If F_ProvvigioniAgenti.Doc.Text <> "" Then 'doc filtrato
            FiltriRicerca.Text = "Documenti: " & F_ProvvigioniAgenti.CodiceDocumento.Text & " - " & F_ProvvigioniAgenti.TipoDocumento.Text
            If F_ProvvigioniAgenti.Dal.Text <> "" And F_ProvvigioniAgenti.Al.Text <> "" Then
                FiltriRicerca.Text = FiltriRicerca.Text & "  (dal: " & F_ProvvigioniAgenti.Dal.Text & " al: " & F_ProvvigioniAgenti.Al.Text & ")" & Chr(13)
            End If
            If F_ProvvigioniAgenti.Dal.Text = "" And F_ProvvigioniAgenti.Al.Text <> "" Then
                FiltriRicerca.Text = FiltriRicerca.Text & "  (al: " & F_ProvvigioniAgenti.Al.Text & ")" & Chr(13)
            End If
            If F_ProvvigioniAgenti.Dal.Text <> "" And F_ProvvigioniAgenti.Al.Text = "" Then
                FiltriRicerca.Text = FiltriRicerca.Text & "  (dal: " & F_ProvvigioniAgenti.Dal.Text & ")" & Chr(13)
            End If
        Else 'non era filtrato per doc
            ' Without a document filter, each date combination adds one "Documenti" line; with
            ' both dates empty nothing is added.
            If F_ProvvigioniAgenti.Dal.Text <> "" And F_ProvvigioniAgenti.Al.Text <> "" Then
                FiltriRicerca.Text = FiltriRicerca.Text & "Documenti dal: " & F_ProvvigioniAgenti.Dal.Text & " al: " & F_ProvvigioniAgenti.Al.Text & Chr(13)
            End If
            If F_ProvvigioniAgenti.Dal.Text = "" And F_ProvvigioniAgenti.Al.Text <> "" Then
                FiltriRicerca.Text = FiltriRicerca.Text & "Documenti al: " & F_ProvvigioniAgenti.Al.Text & Chr(13)
            End If
            If F_ProvvigioniAgenti.Dal.Text <> "" And F_ProvvigioniAgenti.Al.Text = "" Then
                FiltriRicerca.Text = FiltriRicerca.Text & "Documenti dal: " & F_ProvvigioniAgenti.Dal.Text & Chr(13)
            End If
        End If

        ' The agent line shows both the code used by the query and the agent name from the form.
        If F_ProvvigioniAgenti.CodiceAgente.Text <> "" Then
            FiltriRicerca.Text = FiltriRicerca.Text & "Agente: " & F_ProvvigioniAgenti.CodiceAgente.Text & " - " & F_ProvvigioniAgenti.Agente.Text & Chr(13)
        End If
        ' The customer line uses the name and VAT number fields, while the query itself filters on
        ' CodiceAnagrafica.
        If F_ProvvigioniAgenti.RagioneSociale.Text <> "" Then
            FiltriRicerca.Text = FiltriRicerca.Text & "Cliente: " & F_ProvvigioniAgenti.RagioneSociale.Text & " P.Iva " & F_ProvvigioniAgenti.PartitaIva.Text & Chr(13)
        End If
        If F_ProvvigioniAgenti.Comune.Text <> "" Then
            FiltriRicerca.Text = FiltriRicerca.Text & "Comune: " & F_ProvvigioniAgenti.Comune.Text & Chr(13)
        End If
        If F_ProvvigioniAgenti.Provincia.Text <> "" Then
            FiltriRicerca.Text = FiltriRicerca.Text & "Provincia: " & F_ProvvigioniAgenti.Provincia.Text & Chr(13)
        End If

    End Sub

    Private Sub GroupFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter1.Format

    End Sub

    ''' <summary>
    ''' The totals are copied as text from the form's total fields, not summed from the printed
    ''' rows, so they show whatever the form last computed.
    ''' </summary>
    Private Sub GroupFooter3_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter3.Format
        ProvvigioniTotali.Text = F_ProvvigioniAgenti.TotaleProvvigioni.Text
        ProvvigioniMaturate.Text = F_ProvvigioniAgenti.TotaleProvvigioniMaturate.Text
        ProvvigioniDaMaturare.Text = F_ProvvigioniAgenti.TotaleProvvigioniDaMaturare.Text
        ProvvigioniDaPagare.Text = F_ProvvigioniAgenti.TotaleProvvigioniDaPagare.Text
        ProvvigioniPagate.Text = F_ProvvigioniAgenti.TotaleProvvigioniPagate.Text
    End Sub

    Private Sub GroupHeader3_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader3.Format

    End Sub

    Private Sub GroupHeader2_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader2.Format

    End Sub

End Class
