' Prints an ActiveReports listing of the TabellaRiba rows marked RibaSelezionata = 1, filtered and
' titled from the filter controls on F_RiBa. ReportStart opens a private connection, builds the
' query, binds the open data reader as the report's DataSource and maps controls to its columns.
' The page header reads TabellaConfigurazioni on the shared ConnessioneDB to lay out and style the
' company heading. Each detail row adds its amount to TotaleRiba, which the group footer prints as
' the total. ReportEnd releases the logo images and closes the private connection, which also ends
' the reader the report was reading.
Imports MySql.Data.MySqlClient
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

Partial Public Class StampaRiba

    ''' <summary>
    ''' Query text built in ReportStart and used only to create the data command.
    ''' </summary>
    Dim sqlString As String
    ''' <summary>
    ''' Reader bound as DataSource; it stays open on ConnessioneDBTMP for the whole run.
    ''' </summary>
    Dim reader As MySqlDataReader
    ''' <summary>
    ''' Kept separate from ConnessioneDB because MySQL allows one open reader per connection, and
    ''' the page header opens its own reader on ConnessioneDB while this one is still streaming
    ''' rows.
    ''' </summary>
    Dim ConnessioneDBTMP As New MySqlConnection

    ''' <summary>
    ''' Running sum of ImportoScadenza; it starts at zero with the instance and is only added to in
    ''' Detail1_Format.
    ''' </summary>
    Dim TotaleRiba As Double


    ''' <summary>
    ''' Runs after the last row, so closing the connection here does not cut off rows still to be
    ''' read.
    ''' </summary>
    Private Sub StampaRiba_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd
        Logo.Image = Nothing
        Logo.Dispose()
        LogoFull.Image = Nothing
        LogoFull.Dispose()
        ConnessioneDBTMP.Close()
    End Sub

    Private Sub StampaGenericaV_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' Errors while assigning the logo are ignored so that a missing or bad image cannot stop
        ' the report; the GoTo 0 below restores normal error handling before the database work.
        On Error Resume Next
        LogoFull.Image = Nothing
        Logo.Image = Nothing
        ' Two image controls hold the same logo, and g_LogoFullAzienda picks which one is visible;
        ' the other is hidden.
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
        ' Only selected rows are printed; every optional filter below is appended with "and".
        sqlString = "Select * FROM TabellaRiba WHERE RibaSelezionata = 1 "

        ' Both dates valid gives an inclusive range; only Dal gives a lower bound; only Al gives
        ' an upper bound; neither gives no date filter. For example, with Dal valid and Al empty,
        ' only "DataScadenza >= '...'" is added.
        If IsDateCris(F_RiBa.Dal.Text) And IsDateCris(F_RiBa.Al.Text) Then
            sqlString = sqlString & " and DataScadenza >= '" & ConvertiInDataPerDBMySQL(DateValue(F_RiBa.Dal.Text)) & "'  and DataScadenza <= '" & ConvertiInDataPerDBMySQL(DateValue(F_RiBa.Al.Text)) & "' "
        End If
        If IsDateCris(F_RiBa.Dal.Text) And IsDateCris(F_RiBa.Al.Text) = False Then
            sqlString = sqlString & " and DataScadenza >= '" & ConvertiInDataPerDBMySQL(DateValue(F_RiBa.Dal.Text)) & "' "

        End If
        If IsDateCris(F_RiBa.Dal.Text) = False And IsDateCris(F_RiBa.Al.Text) Then
            sqlString = sqlString & " and DataScadenza <= '" & ConvertiInDataPerDBMySQL(DateValue(F_RiBa.Al.Text)) & "' "
        End If

        ' This check must stay identical to the one before AddWithValue, so that the @CodiceBanca
        ' placeholder and its value are always added together.
        If F_RiBa.CodiceBanca.Text <> "" Then
            sqlString = sqlString & " and CodiceBancaPropria = @CodiceBanca"
        End If

        ' The IS NULL branch is needed because in SQL "NULL = 0" is not true, so rows never
        ' flagged would otherwise be hidden too.
        If F_RiBa.NascondiEsportateStampate.Checked = True Then
            sqlString += " and (EsportataStampata = 0 or EsportataStampata IS NULL)"
        End If

        ' Rows are ordered by due date, so the details print in that order.
        sqlString += " ORDER BY DataScadenza "

        Dim comando As New MySqlCommand(sqlString, ConnessioneDBTMP)
        If F_RiBa.CodiceBanca.Text <> "" Then
            comando.Parameters.AddWithValue("@CodiceBanca", F_RiBa.CodiceBanca.Text)
        End If

        reader = comando.ExecuteReader
        ' Handing the open reader to the report means rows are read as the report formats them,
        ' not loaded in advance.
        DataSource = reader

        ' These DataField names must match TabellaRiba column names, because the report fills each
        ' control from the column of that name.
        Cliente.DataField = "RagioneSociale"
        Indirizzo.DataField = "Indirizzo"
        Cap.DataField = "Cap"
        Comune.DataField = "Comune"
        Provincia.DataField = "Provincia"
        PartitaIva.DataField = "PartitaIva"
        TabellaRiba_CodiceFiscale.DataField = "CodiceFiscale"
        Banca.DataField = "BancaCliente"
        Iban.DataField = "IbanBancaCliente"
        Bic.DataField = "BicBancaCliente"
    End Sub

    ''' <summary>
    ''' Runs each time the page header is formatted, so the configuration row is read again for
    ''' every page.
    ''' </summary>
    Private Sub PageHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader1.Format
        Dim ComandoTMP As New MySqlCommand
        g_Comando = "Select * from TabellaConfigurazioni where indice > 0"
        ComandoTMP.CommandText = g_Comando
        ComandoTMP.Connection = ConnessioneDB
        Dim ReaderTMP As MySqlDataReader
        ReaderTMP = ComandoTMP.ExecuteReader
        If ReaderTMP.HasRows Then
            ReaderTMP.Read()

            ' Without a logo, the heading text and line move to the left edge where the logo would
            ' sit.
            If ReaderTMP.Item("VisualizzaLogoInStampa") = 0 Then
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

            If ReaderTMP.Item("VisualizzaIntestazioneInStampa") = 1 Then
                Intestazione_RagioneSociale.Text = ReaderTMP.Item("RagioneSociale")
                Intestazione_Riga1.Text = ReaderTMP.Item("Indirizzo") & " - " & ReaderTMP.Item("Cap") & " " & ReaderTMP.Item("Comune") & " (" & ReaderTMP.Item("Provincia") & ") - " & ReaderTMP.Item("Nazione")
                ' With g_PIvaConIT set, "IT" is put in front of the stored PIva.
                If g_PIvaConIT = True Then : Intestazione_Riga2.Text = "P.Iva IT" & ReaderTMP.Item("PIva") & " - C.F. " & ReaderTMP.Item("CodiceFiscale")
                Else : Intestazione_Riga2.Text = "P.Iva " & ReaderTMP.Item("PIva") & " - C.F. " & ReaderTMP.Item("CodiceFiscale")
                End If
                Intestazione_Riga3.Text = ReaderTMP.Item("Riga1")
                Intestazione_Riga4.Text = ReaderTMP.Item("Riga2")
                Intestazione_Riga5.Text = ReaderTMP.Item("Riga3")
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

        ' The whole header is hidden only when the logo, LogoFull and the heading are all switched
        ' off.
        If ReaderTMP.Item("VisualizzaLogoInStampa") = 0 And ReaderTMP.Item("LogoFull") = 0 And ReaderTMP.Item("VisualizzaIntestazioneInStampa") = 0 Then PageHeader1.Visible = False
        ' Only the R column is checked for DBNull; when it is null, the default colour (0, 0, 192)
        ' is used.
        If Not IsDBNull(ReaderTMP.Item("ColoreLineaIntestazioneR")) Then
            LineaIntestazione.LineColor = Color.FromArgb(ReaderTMP.Item("ColoreLineaIntestazioneR"), ReaderTMP.Item("ColoreLineaIntestazioneG"), ReaderTMP.Item("ColoreLineaIntestazioneB"))
        Else : LineaIntestazione.LineColor = Color.FromArgb(0, 0, 192)
        End If
        ' The line's own flag applies only when the heading is shown; otherwise the line stays
        ' hidden from the Else branch above.
        If ReaderTMP.Item("VisualizzaIntestazioneInStampa") = 1 Then
            LineaIntestazione.Visible = Converti10(ReaderTMP.Item("VisualizzaLineaInStampa"))
        End If

        ' Bold is the starting style, and the flag pairs below replace it; for example,
        ' RagioneSocialeInCorsivo = 1 with RagioneSocialeGrassetto = 0 ends as Italic, and values
        ' other than 0 or 1 leave it Bold.
        Intestazione_RagioneSociale.Font = New Font(ReaderTMP.Item("FontRagioneSociale").ToString, ReaderTMP.Item("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Bold)
        If ReaderTMP.Item("RagioneSocialeInCorsivo") = 0 And ReaderTMP.Item("RagioneSocialeGrassetto") = 0 Then Intestazione_RagioneSociale.Font = New Font(ReaderTMP.Item("FontRagioneSociale").ToString, ReaderTMP.Item("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Regular)
        If ReaderTMP.Item("RagioneSocialeInCorsivo") = 1 And ReaderTMP.Item("RagioneSocialeGrassetto") = 0 Then Intestazione_RagioneSociale.Font = New Font(ReaderTMP.Item("FontRagioneSociale").ToString, ReaderTMP.Item("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Italic)
        If ReaderTMP.Item("RagioneSocialeInCorsivo") = 0 And ReaderTMP.Item("RagioneSocialeGrassetto") = 1 Then Intestazione_RagioneSociale.Font = New Font(ReaderTMP.Item("FontRagioneSociale").ToString, ReaderTMP.Item("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Bold)
        If ReaderTMP.Item("RagioneSocialeInCorsivo") = 1 And ReaderTMP.Item("RagioneSocialeGrassetto") = 1 Then Intestazione_RagioneSociale.Font = New Font(ReaderTMP.Item("FontRagioneSociale").ToString, ReaderTMP.Item("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Bold Or FontStyle.Italic)

        Intestazione_RagioneSociale.ForeColor = Color.FromArgb(ReaderTMP.Item("ColoreRagioneSocialeR"), ReaderTMP.Item("ColoreRagioneSocialeG"), ReaderTMP.Item("ColoreRagioneSocialeB"))

        ' All five rows share one font, size and colour; Regular is the default, and the four flag
        ' combinations below may replace it.
        Intestazione_Riga1.Font = New Font(ReaderTMP.Item("FontRighe").ToString, ReaderTMP.Item("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga2.Font = New Font(ReaderTMP.Item("FontRighe").ToString, ReaderTMP.Item("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga3.Font = New Font(ReaderTMP.Item("FontRighe").ToString, ReaderTMP.Item("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga4.Font = New Font(ReaderTMP.Item("FontRighe").ToString, ReaderTMP.Item("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga5.Font = New Font(ReaderTMP.Item("FontRighe").ToString, ReaderTMP.Item("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        If ReaderTMP.Item("RigheInCorsivo") = 0 And ReaderTMP.Item("RigheGrassetto") = 0 Then
            Intestazione_Riga1.Font = New Font(ReaderTMP.Item("FontRighe").ToString, ReaderTMP.Item("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga2.Font = New Font(ReaderTMP.Item("FontRighe").ToString, ReaderTMP.Item("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga3.Font = New Font(ReaderTMP.Item("FontRighe").ToString, ReaderTMP.Item("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga4.Font = New Font(ReaderTMP.Item("FontRighe").ToString, ReaderTMP.Item("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga5.Font = New Font(ReaderTMP.Item("FontRighe").ToString, ReaderTMP.Item("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        End If
        If ReaderTMP.Item("RigheInCorsivo") = 1 And ReaderTMP.Item("RigheGrassetto") = 0 Then
            Intestazione_Riga1.Font = New Font(ReaderTMP.Item("FontRighe").ToString, ReaderTMP.Item("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga2.Font = New Font(ReaderTMP.Item("FontRighe").ToString, ReaderTMP.Item("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga3.Font = New Font(ReaderTMP.Item("FontRighe").ToString, ReaderTMP.Item("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga4.Font = New Font(ReaderTMP.Item("FontRighe").ToString, ReaderTMP.Item("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga5.Font = New Font(ReaderTMP.Item("FontRighe").ToString, ReaderTMP.Item("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
        End If
        If ReaderTMP.Item("RigheInCorsivo") = 0 And ReaderTMP.Item("RigheGrassetto") = 1 Then
            Intestazione_Riga1.Font = New Font(ReaderTMP.Item("FontRighe").ToString, ReaderTMP.Item("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga2.Font = New Font(ReaderTMP.Item("FontRighe").ToString, ReaderTMP.Item("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga3.Font = New Font(ReaderTMP.Item("FontRighe").ToString, ReaderTMP.Item("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga4.Font = New Font(ReaderTMP.Item("FontRighe").ToString, ReaderTMP.Item("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga5.Font = New Font(ReaderTMP.Item("FontRighe").ToString, ReaderTMP.Item("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
        End If
        If ReaderTMP.Item("RigheInCorsivo") = 1 And ReaderTMP.Item("RigheGrassetto") = 1 Then
            Intestazione_Riga1.Font = New Font(ReaderTMP.Item("FontRighe").ToString, ReaderTMP.Item("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga2.Font = New Font(ReaderTMP.Item("FontRighe").ToString, ReaderTMP.Item("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga3.Font = New Font(ReaderTMP.Item("FontRighe").ToString, ReaderTMP.Item("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga4.Font = New Font(ReaderTMP.Item("FontRighe").ToString, ReaderTMP.Item("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga5.Font = New Font(ReaderTMP.Item("FontRighe").ToString, ReaderTMP.Item("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
        End If
        Intestazione_Riga1.ForeColor = Color.FromArgb(ReaderTMP.Item("ColoreRigheR"), ReaderTMP.Item("ColoreRigheG"), ReaderTMP.Item("ColoreRigheB"))

        Intestazione_Riga2.ForeColor = Color.FromArgb(ReaderTMP.Item("ColoreRigheR"), ReaderTMP.Item("ColoreRigheG"), ReaderTMP.Item("ColoreRigheB"))

        Intestazione_Riga3.ForeColor = Color.FromArgb(ReaderTMP.Item("ColoreRigheR"), ReaderTMP.Item("ColoreRigheG"), ReaderTMP.Item("ColoreRigheB"))

        Intestazione_Riga4.ForeColor = Color.FromArgb(ReaderTMP.Item("ColoreRigheR"), ReaderTMP.Item("ColoreRigheG"), ReaderTMP.Item("ColoreRigheB"))

        Intestazione_Riga5.ForeColor = Color.FromArgb(ReaderTMP.Item("ColoreRigheR"), ReaderTMP.Item("ColoreRigheG"), ReaderTMP.Item("ColoreRigheB"))

        ' Closing the reader frees ConnessioneDB for the next page header and for any other
        ' command on that connection.
        ReaderTMP.Close()

    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
        ' The amount is added while ImportoScadenza still holds the bound value, before the next
        ' lines overwrite it with formatted text ending in " €".
        TotaleRiba += ConvertiInNumero(ImportoScadenza.Text)
        ' The bound date is converted and shown in the short date format.
        DataScadenza.Text = FormatDateTime(CDate(DataScadenza.Text), vbShortDate)
        ImportoScadenza.Text = FormatNumber(ImportoScadenza.Text, g_DecimaliValuta) & " €"
        ' TotaleDocumento is rounded to g_DecimaliValuta decimals and wrapped in its caption.
        TotaleDocumento.Text = "Totale documento: " & FormatNumber(ConvertiInNumero(TotaleDocumento.Text), g_DecimaliValuta) & " €  "


        ' Label7 is shown only when the row has a Bic, and Label8 only when it has an Iban.
        If Bic.Text = "" Then
            Label7.Visible = False
        Else
            Label7.Visible = True
        End If
        If Iban.Text = "" Then
            Label8.Visible = False
        Else
            Label8.Visible = True
        End If

    End Sub

    Private Sub PageFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format

    End Sub

    Private Sub GroupHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader1.Format
        ' Title examples: Dal "01/03" with Al empty gives "Scadenze Ri.Ba. dal 01/03"; when both
        ' are empty, none of the three lines runs and Label1 keeps its existing text.
        If F_RiBa.Dal.Text <> "" And F_RiBa.Al.Text <> "" Then Label1.Text = "Scadenze Ri.Ba. dal " & F_RiBa.Dal.Text & " al " & F_RiBa.Al.Text
        If F_RiBa.Dal.Text = "" And F_RiBa.Al.Text <> "" Then Label1.Text = "Scadenze Ri.Ba. al " & F_RiBa.Al.Text
        If F_RiBa.Dal.Text <> "" And F_RiBa.Al.Text = "" Then Label1.Text = "Scadenze Ri.Ba. dal " & F_RiBa.Dal.Text
        LabelBancaPropria.Text = "Su: " & F_RiBa.Banca.Text & " Iban " & F_RiBa.Iban.Text
        ' The own-bank label is shown only when CodiceBanca is set, which is the same condition
        ' that adds the bank filter to the query.
        If F_RiBa.CodiceBanca.Text = "" Then
            LabelBancaPropria.Visible = False
        Else
            LabelBancaPropria.Visible = True
        End If

        ' The print date appears only when F_RiBa.Data holds a valid date; otherwise
        ' LabelDataDiStampa keeps its existing text.
        If IsDateCris(F_RiBa.Data.Text) Then LabelDataDiStampa.Text = "Data di stampa: " & F_RiBa.Data.Text
    End Sub

    Private Sub GroupFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter1.Format
        ' Prints the sum collected by Detail1_Format, rounded to g_DecimaliValuta decimals; for
        ' example, 100.5 + 49.5 prints as "150.00 €" with two decimals.
        Totale.Text = FormatNumber(TotaleRiba, g_DecimaliValuta) & " €"

    End Sub
End Class
