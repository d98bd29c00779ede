''' <summary>
''' Prints a service-intervention sheet from the data on the open F_SchedaAssistenza form and from
''' the database. At ReportStart it chooses the logo control and opens its own connection. It then
''' runs one query that joins the sheet header with its rows, binds the reader as the data source,
''' and sizes the columns with DimensionaColonne. Every page header reloads the company heading
''' through CaricaIntestazione on the shared ConnessioneDB and copies the customer, destination and
''' numbering from the form. Each detail row is reformatted and the footer copies the form's totals.
''' ReportEnd releases the logo controls and closes the private connection.
''' </summary>
Public Class StampaSchedaIntervento
    Dim sqlString As String
    ''' <summary>
    ''' Bound as the report's DataSource in ReportStart, so rows are read from it one by one while
    ''' the report renders.
    ''' </summary>
    Dim reader As MySql.Data.MySqlClient.MySqlDataReader
    ''' <summary>
    ''' Private connection for the row query, opened in ReportStart and closed in ReportEnd. The
    ''' bound reader needs it to stay open for the whole render.
    ''' </summary>
    Dim ConnessioneDBTMP As New MySql.Data.MySqlClient.MySqlConnection

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Runs after rendering: drops the logo images, disposes both picture controls and closes the
    ''' connection that fed the detail reader.
    ''' </summary>
    Private Sub StampaSchedaRiparazione_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd
        Logo.Image = Nothing
        Logo.Dispose()
        LogoFull.Image = Nothing
        LogoFull.Dispose()

        ConnessioneDBTMP.Close()
    End Sub

    Private Sub StampaSchedaRiparazione_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' Any error in the logo block is skipped, so a failing image assignment does not stop the
        ' report. On Error GoTo 0 restores normal error raising before the database work starts.
        On Error Resume Next
        LogoFull.Image = Nothing
        Logo.Image = Nothing
        ' Only one logo control is visible: the full-width one when g_LogoFullAzienda is set,
        ' otherwise the small one.
        If g_LogoFullAzienda Then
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

        ' Column captions follow the form's VAT-included checkbox, so a checked box gives "Prezzo
        ' i.i." and "Totale i.i.".
        If F_SchedaAssistenza.IvaInclusa.Checked = True Then
            LabelPrezzo.Text = "Prezzo i.i."
            LabelTotaleRiga.Text = "Totale i.i."
        Else
            LabelPrezzo.Text = "Prezzo"
            LabelTotaleRiga.Text = "Totale"
        End If

        ' Val turns non-numeric text into 0, so "1" hides the page counter while "" or "3" shows
        ' it. PageHeader1_BeforePrint repeats this test for every page.
        If Val(PagineTotali.Text) = 1 Then
            Pagine.Visible = False
        Else
            Pagine.Visible = True
        End If
        ' Each returned record carries the header columns plus one row's columns, in row Indice
        ' order. Val of the form's index text gives the key, so "42" selects sheet 42 and blank
        ' text selects 0.
        sqlString = "Select * FROM TabellaSchedaAssistenza INNER JOIN TabellaRigheSchedaAssistenza ON TabellaRigheSchedaAssistenza.IndiceSchedaAssistenza = TabellaSchedaAssistenza.Indice Where TabellaSchedaAssistenza.Indice = " & Val(F_SchedaAssistenza.Indice.Text) & " ORDER BY TabellaRigheSchedaAssistenza.Indice"

        Dim commandTmp As New MySql.Data.MySqlClient.MySqlCommand(sqlString, ConnessioneDBTMP)
        reader = commandTmp.ExecuteReader
        Me.DataSource = reader 'Imposto la tabella sorgente

        ' Needs the form's RigheAssistenza grid to be filled, because the column widths are
        ' derived from it.
        DimensionaColonne()
        ' The assignee caption and value are only turned on here, never turned off, so a blank
        ' assignee keeps the visibility set in the designer.
        If Not F_SchedaAssistenza.Incaricato.Text = "" Then
            LabelIncaricato.Visible = True
            Incaricato.Text = F_SchedaAssistenza.Incaricato.Text
            Incaricato.Visible = True
        End If
        ' Builds the date text, then " alle ", then the time text, straight from the form fields
        ' without parsing them.
        LabelDataEdOraIntervento.Text = F_SchedaAssistenza.DataInterventoRiparazione.Text & " alle " & F_SchedaAssistenza.OraIntervento.Text
    End Sub

    ''' <summary>
    ''' Same page-counter rule as ReportStart, checked again before each page header prints, when
    ''' PagineTotali holds the value for that point of the run.
    ''' </summary>
    Private Sub PageHeader1_BeforePrint(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageHeader1.BeforePrint
        If Val(PagineTotali.Text) = 1 Then
            Pagine.Visible = False
        Else
            Pagine.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Fills the company heading from the first TabellaConfigurazioni row with indice &gt; 0. It
    ''' runs on the shared ConnessioneDB, not on ConnessioneDBTMP, so that connection must be open
    ''' and have no other reader active. It also overwrites the global g_Comando and runs once per
    ''' page through PageHeader1_Format.
    ''' </summary>
    Sub CaricaIntestazione()
        Dim MyComando As New MySql.Data.MySqlClient.MySqlCommand
        g_Comando = "Select * from TabellaConfigurazioni where indice > 0"

        MyComando.CommandText = g_Comando
        MyComando.Connection = ConnessioneDB
        Dim ReaderConfig As MySql.Data.MySqlClient.MySqlDataReader = MyComando.ExecuteReader()

        ' Only the first matching configuration row is used.
        If ReaderConfig.HasRows Then
            ReaderConfig.Read()
            ' When the logo is switched off, the heading text moves to the logo's left edge and
            ' the rule stretches to Line3's right end, taking over the space the logo would use.
            If ReaderConfig("VisualizzaLogoInDocumenti") = 0 Then
                Logo.Visible = False
                Intestazione_RagioneSociale.Left = Logo.Left
                LineaIntestazione.Left = Logo.Left
                LineaIntestazione.X2 = Line3.X2
                Intestazione_Riga1.Left = Logo.Left
                Intestazione_Riga2.Left = Logo.Left
                Intestazione_Riga3.Left = Logo.Left
                Intestazione_Riga4.Left = Logo.Left
                Intestazione_Riga5.Left = Logo.Left
            Else
                Logo.Visible = True
            End If
            Intestazione_RagioneSociale.Text = ReaderConfig("RagioneSociale")
            Intestazione_Riga1.Text = ReaderConfig("Indirizzo") & " - " & ReaderConfig("Cap") & " " & ReaderConfig("Comune") & " (" & ReaderConfig("Provincia") & ") - " & ReaderConfig("Nazione")

            ' With g_PIvaConIT the prefix is joined with no space, so PIva 12345678901 prints as
            ' "P.Iva IT12345678901".
            If g_PIvaConIT Then
                Intestazione_Riga2.Text = "P.Iva IT" & ReaderConfig("PIva") & " - C.F. " & ReaderConfig("CodiceFiscale")
            Else
                Intestazione_Riga2.Text = "P.Iva " & ReaderConfig("PIva") & " - C.F. " & ReaderConfig("CodiceFiscale")
            End If
            Intestazione_Riga3.Text = ReaderConfig("Riga1")
            Intestazione_Riga4.Text = ReaderConfig("Riga2")
            Intestazione_Riga5.Text = ReaderConfig("Riga3")

            ' The footer image section shows only when the config flag equals 1 and the global
            ' g_EsistenzaImmagineFinePaginaDocumenti is also true.
            If ReaderConfig("VisualizzaImmagineFinePaginaInDocumenti") = 1 And g_EsistenzaImmagineFinePaginaDocumenti Then
                PageFooter1.Visible = True
            Else
                PageFooter1.Visible = False
            End If

        End If

        ' Only the red component is tested for null. If it is null the rule uses RGB(0,0,192),
        ' otherwise all three stored components are used.
        If Not IsDBNull(ReaderConfig("ColoreLineaIntestazioneR")) Then
            LineaIntestazione.LineColor = Color.FromArgb(ReaderConfig("ColoreLineaIntestazioneR"), ReaderConfig("ColoreLineaIntestazioneG"), ReaderConfig("ColoreLineaIntestazioneB"))
        Else
            LineaIntestazione.LineColor = Color.FromArgb(0, 0, 192)
        End If
        LineaIntestazione.Visible = Converti10(CInt(ReaderConfig("VisualizzaLineaInStampa")))

        'Formattazione carattere Ragione sociale
        Intestazione_RagioneSociale.Font = New Font(ReaderConfig("FontRagioneSociale").ToString, ReaderConfig("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Bold)
        ' Bold was set just above as the default. The four tests below replace it for each 0/1
        ' combination, for example italic=1 and bold=1 gives Bold Or Italic, and any other flag
        ' values leave it Bold.
        If ReaderConfig("RagioneSocialeInCorsivo") = 0 And ReaderConfig("RagioneSocialeGrassetto") = 0 Then
            Intestazione_RagioneSociale.Font = New Font(ReaderConfig("FontRagioneSociale").ToString, ReaderConfig("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Regular)
        End If
        If ReaderConfig("RagioneSocialeInCorsivo") = 1 And ReaderConfig("RagioneSocialeGrassetto") = 0 Then
            Intestazione_RagioneSociale.Font = New Font(ReaderConfig("FontRagioneSociale").ToString, ReaderConfig("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Italic)
        End If
        If ReaderConfig("RagioneSocialeInCorsivo") = 0 And ReaderConfig("RagioneSocialeGrassetto") = 1 Then
            Intestazione_RagioneSociale.Font = New Font(ReaderConfig("FontRagioneSociale").ToString, ReaderConfig("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Bold)
        End If
        If ReaderConfig("RagioneSocialeInCorsivo") = 1 And ReaderConfig("RagioneSocialeGrassetto") = 1 Then
            Intestazione_RagioneSociale.Font = New Font(ReaderConfig("FontRagioneSociale").ToString, ReaderConfig("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Bold Or FontStyle.Italic)
        End If
        Intestazione_RagioneSociale.ForeColor = Color.FromArgb(ReaderConfig("ColoreRagioneSocialeR"), ReaderConfig("ColoreRagioneSocialeG"), ReaderConfig("ColoreRagioneSocialeB"))

        'Formattazione Righe
        Intestazione_Riga1.Font = New Font(ReaderConfig("FontRighe").ToString, ReaderConfig("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga2.Font = New Font(ReaderConfig("FontRighe").ToString, ReaderConfig("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga3.Font = New Font(ReaderConfig("FontRighe").ToString, ReaderConfig("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga4.Font = New Font(ReaderConfig("FontRighe").ToString, ReaderConfig("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga5.Font = New Font(ReaderConfig("FontRighe").ToString, ReaderConfig("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        ' The Regular fonts set above stay in place unless one of these 0/1 combinations applies.
        ' The results mirror the company-name rules, except that the fallback here is Regular.
        If ReaderConfig("RigheInCorsivo") = 0 And ReaderConfig("RigheGrassetto") = 0 Then
            Intestazione_Riga1.Font = New Font(ReaderConfig("FontRighe").ToString, ReaderConfig("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga2.Font = New Font(ReaderConfig("FontRighe").ToString, ReaderConfig("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga3.Font = New Font(ReaderConfig("FontRighe").ToString, ReaderConfig("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga4.Font = New Font(ReaderConfig("FontRighe").ToString, ReaderConfig("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga5.Font = New Font(ReaderConfig("FontRighe").ToString, ReaderConfig("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        End If
        If ReaderConfig("RigheInCorsivo") = 1 And ReaderConfig("RigheGrassetto") = 0 Then
            Intestazione_Riga1.Font = New Font(ReaderConfig("FontRighe").ToString, ReaderConfig("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga2.Font = New Font(ReaderConfig("FontRighe").ToString, ReaderConfig("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga3.Font = New Font(ReaderConfig("FontRighe").ToString, ReaderConfig("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga4.Font = New Font(ReaderConfig("FontRighe").ToString, ReaderConfig("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga5.Font = New Font(ReaderConfig("FontRighe").ToString, ReaderConfig("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
        End If
        If ReaderConfig("RigheInCorsivo") = 0 And ReaderConfig("RigheGrassetto") = 1 Then
            Intestazione_Riga1.Font = New Font(ReaderConfig("FontRighe").ToString, ReaderConfig("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga2.Font = New Font(ReaderConfig("FontRighe").ToString, ReaderConfig("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga3.Font = New Font(ReaderConfig("FontRighe").ToString, ReaderConfig("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga4.Font = New Font(ReaderConfig("FontRighe").ToString, ReaderConfig("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga5.Font = New Font(ReaderConfig("FontRighe").ToString, ReaderConfig("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
        End If
        If ReaderConfig("RigheInCorsivo") = 1 And ReaderConfig("RigheGrassetto") = 1 Then
            Intestazione_Riga1.Font = New Font(ReaderConfig("FontRighe").ToString, ReaderConfig("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga2.Font = New Font(ReaderConfig("FontRighe").ToString, ReaderConfig("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga3.Font = New Font(ReaderConfig("FontRighe").ToString, ReaderConfig("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga4.Font = New Font(ReaderConfig("FontRighe").ToString, ReaderConfig("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga5.Font = New Font(ReaderConfig("FontRighe").ToString, ReaderConfig("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
        End If

        ' Every heading line gets the same colour. Color.FromArgb throws if a component is outside
        ' 0–255.
        Intestazione_Riga1.ForeColor = Color.FromArgb(ReaderConfig("ColoreRigheR"), ReaderConfig("ColoreRigheG"), ReaderConfig("ColoreRigheB"))
        Intestazione_Riga2.ForeColor = Color.FromArgb(ReaderConfig("ColoreRigheR"), ReaderConfig("ColoreRigheG"), ReaderConfig("ColoreRigheB"))
        Intestazione_Riga3.ForeColor = Color.FromArgb(ReaderConfig("ColoreRigheR"), ReaderConfig("ColoreRigheG"), ReaderConfig("ColoreRigheB"))
        Intestazione_Riga4.ForeColor = Color.FromArgb(ReaderConfig("ColoreRigheR"), ReaderConfig("ColoreRigheG"), ReaderConfig("ColoreRigheB"))
        Intestazione_Riga5.ForeColor = Color.FromArgb(ReaderConfig("ColoreRigheR"), ReaderConfig("ColoreRigheG"), ReaderConfig("ColoreRigheB"))

        ' Closing the reader frees the shared connection for the next page or for other callers.
        ReaderConfig.Close()


        ' A full-width logo replaces the whole text heading, so this overrides the visibility set
        ' from the configuration row above.
        If g_VisualizzaLogoInStampaDocumenti And g_LogoFullAzienda Then
            Intestazione_RagioneSociale.Visible = False
            LineaIntestazione.Visible = False
            Intestazione_Riga1.Visible = False
            Intestazione_Riga2.Visible = False
            Intestazione_Riga3.Visible = False
            Intestazione_Riga4.Visible = False
            Intestazione_Riga5.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Runs per detail row. A value of zero is shown blank, and any other value is formatted with
    ''' the global decimal count; with g_DecimaliQta = 2, a quantity of 3 becomes "3.00" or "3,00"
    ''' depending on the culture.
    ''' </summary>
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
        If Not ConvertiInNumero(Qta.Text) = 0 Then
            Qta.Text = FormatNumber(ConvertiInNumero(Qta.Text), g_DecimaliQta)
        Else
            Qta.Text = ""
        End If

        If Not ConvertiInNumero(PrezzoUnitario.Text) = 0 Then
            PrezzoUnitario.Text = FormatNumber(ConvertiInNumero(PrezzoUnitario.Text), g_DecimaliPrezzo)
        Else
            PrezzoUnitario.Text = ""
        End If

        If Not ConvertiInNumero(TotaleRiga.Text) = 0 Then
            TotaleRiga.Text = FormatNumber(ConvertiInNumero(TotaleRiga.Text), g_DecimaliValuta)
        Else
            TotaleRiga.Text = ""
        End If

        ' Tests the texts after the blanking above, so a row with only zero quantity and zero
        ' price and no code, description or unit counts as empty and loses its separator line.
        ' TotaleRiga is not part of the test.
        If Codice.Text = "" And Descrizione.Text = "" And Qta.Text = "" And UM.Text = "" And PrezzoUnitario.Text = "" Then
            Line4.Visible = False
        Else
            Line4.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Runs for every page, so the configuration query and the customer copy happen again on each
    ''' page.
    ''' </summary>
    Private Sub PageHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader1.Format
        CaricaIntestazione()

        Cliente1.Text = F_SchedaAssistenza.RagioneSociale.Text
        Cliente2.Text = F_SchedaAssistenza.Indirizzo.Text
        ' The province is added in brackets only when it is not blank: Cap 20100, Comune Milano,
        ' Provincia MI gives "20100 Milano (MI)".
        If Not Trim(F_SchedaAssistenza.Provincia.Text) = "" Then
            Cliente3.Text = F_SchedaAssistenza.Cap.Text & " " & F_SchedaAssistenza.Comune.Text & " (" & F_SchedaAssistenza.Provincia.Text & ")"
        Else
            Cliente3.Text = F_SchedaAssistenza.Cap.Text & " " & F_SchedaAssistenza.Comune.Text
        End If

        Cliente4.Text = F_SchedaAssistenza.Stato.Text
        ' Builds the tax-ID line from what is present: both give "P.Iva X - C.F. Y", and only the
        ' fiscal code gives "C.F. Y".
        If Not Trim(F_SchedaAssistenza.PartitaIva.Text) = "" Then Cliente5.Text = "P.Iva " & F_SchedaAssistenza.PartitaIva.Text
        If Not Trim(F_SchedaAssistenza.CodiceFiscale.Text) = "" Then
            If Not Cliente5.Text = "" Then
                Cliente5.Text = Cliente5.Text & " - C.F. " & F_SchedaAssistenza.CodiceFiscale.Text
            Else
                Cliente5.Text = "C.F. " & F_SchedaAssistenza.CodiceFiscale.Text
            End If
        End If

        ' The destination block is filled only when a destination name exists; otherwise the
        ' Presso fields keep their designer text.
        If Not Trim(F_SchedaAssistenza.RagioneSocialeDestinazione.Text) = "" Then
            Presso1.Text = F_SchedaAssistenza.RagioneSocialeDestinazione.Text
            Presso2.Text = F_SchedaAssistenza.IndirizzoDestinazione.Text
            If Not Trim(F_SchedaAssistenza.ProvinciaDestinazione.Text) = "" Then
                Presso3.Text = F_SchedaAssistenza.CapDestinazione.Text & " " & F_SchedaAssistenza.ComuneDestinazione.Text & " (" & F_SchedaAssistenza.ProvinciaDestinazione.Text & ")"
            Else
                Presso3.Text = F_SchedaAssistenza.CapDestinazione.Text & " " & F_SchedaAssistenza.ComuneDestinazione.Text
            End If
            Presso4.Text = F_SchedaAssistenza.StatoDestinazione.Text
            If Not Trim(F_SchedaAssistenza.TelefonoDestinazione.Text) = "" Then
                Presso5.Text = "Tel. " & F_SchedaAssistenza.TelefonoDestinazione.Text
            End If
        End If

        TipoDocumento1.Text = F_SchedaAssistenza.TipoSchedaAssistenza.Text
        Dim FormatoNumerazione As String
        FormatoNumerazione = g_FormatoNumerazioneDocumenti
        ' The numbering format comes from the global setting. "N.ro/AA" takes Mid of the
        ' four-digit year from position 3, which keeps its last two digits. Both year formats need
        ' DataSchedaAssistenza to parse as a date, and an unknown format leaves the number
        ' unchanged.
        Select Case FormatoNumerazione
            Case "N.ro"
                NumeroDocumento1.Text = "N° " & F_SchedaAssistenza.NumeroSchedaAssistenza.Text
            Case "N.ro/AAAA"
                NumeroDocumento1.Text = "N° " & F_SchedaAssistenza.NumeroSchedaAssistenza.Text & "/" & Year(DateValue(F_SchedaAssistenza.DataSchedaAssistenza.Text))
            Case "N.ro/AA"
                NumeroDocumento1.Text = "N° " & F_SchedaAssistenza.NumeroSchedaAssistenza.Text & "/" & Mid(Year(DateValue(F_SchedaAssistenza.DataSchedaAssistenza.Text)), 3, 4)
        End Select

        DataDocumento1.Text = F_SchedaAssistenza.DataSchedaAssistenza.Text

        ' The intervention group header is hidden when its text is blank and is never made visible
        ' again here.
        If Trim(InterventoRiparazioneEffettuata.Text) = "" Then
            GroupHeader2.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Totals are copied as text from the form, not summed from the printed rows.
    ''' </summary>
    Private Sub ReportFooter1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportFooter1.Format
        TotaleImponibile.Text = F_SchedaAssistenza.TotaleImponibile.Text
        TotaleIva.Text = F_SchedaAssistenza.TotaleIva.Text
        TotaleDocumento.Text = F_SchedaAssistenza.TotaleDocumento.Text
    End Sub
    ''' <summary>
    ''' Decides from the form's grid whether the code and discount columns print, then resizes and
    ''' moves the report's description, price and total columns to fit. The code and description
    ''' columns together keep the width they have in the designer.
    ''' </summary>
    Sub DimensionaColonne()
        Dim FormatoCodice As Double = 99.15
        Dim FormatoSconto As Double = 127.34
        Dim NascondiCodice As Boolean
        Dim NascondiSconto As Boolean
        Dim ColonnaDescrizioneInizialeWidth As Double
        ColonnaDescrizioneInizialeWidth = Descrizione.Width + Codice.Width
        NascondiCodice = True
        NascondiSconto = True
        ' Scans every grid row except the last. With one row or fewer the loops do nothing, so
        ' both columns stay hidden.
        For Conto = 0 To F_SchedaAssistenza.RigheAssistenza.RowCount - 2
            If F_SchedaAssistenza.RigheAssistenza.Rows(Conto).Cells(0).FormattedValue <> "" Then
                NascondiCodice = False
                Exit For
            End If
        Next

        For Conto = 0 To F_SchedaAssistenza.RigheAssistenza.RowCount - 2
            ' Grid cells 6 and 7 are the ones tested for a discount. The first non-empty cell in
            ' either keeps the discount column.
            If F_SchedaAssistenza.RigheAssistenza.Rows(Conto).Cells(6).FormattedValue <> "" Or F_SchedaAssistenza.RigheAssistenza.Rows(Conto).Cells(7).FormattedValue <> "" Then  'Se c'è uno sconto
                NascondiSconto = False
                Exit For
            End If
        Next

        ' A hidden code column hands its space and position to the description, whose caption is
        ' resized and moved to match.
        If NascondiCodice = True Then
            Codice.Visible = False
            LabelCodice.Visible = False
            Descrizione.Width = ColonnaDescrizioneInizialeWidth
            Descrizione.Location = Codice.Location
            LabelDescrizione.Size = Descrizione.Size
            LabelDescrizione.Location = New PointF(Descrizione.Location.X, LabelDescrizione.Location.Y)
        Else
            Codice.Visible = True
            LabelCodice.Visible = True
            ' The grid column's width is divided by 99.15 to get the report width. For example 200
            ' gives about 2.017, and the description gets the rest of the combined width, so 5.0 −
            ' 2.017 ≈ 2.983.
            Codice.Width = ConvertiInNumero(F_SchedaAssistenza.RigheAssistenza.Columns(0).Width) / FormatoCodice
            Descrizione.Width = ColonnaDescrizioneInizialeWidth - Codice.Width

            Descrizione.Location = New PointF(Codice.Left + Codice.Width, Descrizione.Location.Y)
            LabelCodice.Size = Codice.Size
            LabelDescrizione.Size = Descrizione.Size
            LabelDescrizione.Location = New PointF(Descrizione.Location.X, LabelDescrizione.Location.Y)
        End If
        ' With no discount the price and total columns take the sizes and positions of the
        ' LabelDimensionePrezzoSenzaSconto and LabelDimesioneTotaleSenzaSconto controls. Otherwise
        ' only the discount caption is switched on, and ScontoRiga keeps its designer visibility.
        If NascondiSconto = True Then
            LabelScontoRiga.Visible = False
            ScontoRiga.Visible = False
            LabelPrezzo.Width = LabelDimensionePrezzoSenzaSconto.Width
            PrezzoUnitario.Width = LabelDimensionePrezzoSenzaSconto.Width
            LabelPrezzo.Left = LabelDimensionePrezzoSenzaSconto.Left
            PrezzoUnitario.Left = LabelDimensionePrezzoSenzaSconto.Left
            LabelTotaleRiga.Width = LabelDimesioneTotaleSenzaSconto.Width
            TotaleRiga.Width = LabelDimesioneTotaleSenzaSconto.Width
            LabelTotaleRiga.Left = LabelDimesioneTotaleSenzaSconto.Left
            TotaleRiga.Left = LabelDimesioneTotaleSenzaSconto.Left
        Else
            LabelScontoRiga.Visible = True
        End If
    End Sub

End Class
