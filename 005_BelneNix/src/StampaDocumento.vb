' Prints a sales document as an ActiveReports report. Its detail rows come from a MySQL join of
' one document with its rows, while the heading, recipient, reference and totals content comes
' from the open F_Documenti form, global settings and separate queries. ReportStart opens a
' private connection, binds the detail reader as DataSource, attaches the subreports, picks the
' full or simplified layout and calls DimensionaColonne to fit the columns. Each page header
' reloads the company heading, document title and addresses through the Carica methods on the
' shared ConnessioneDB. Detail1_Format reformats and hides each row's fields, and the report
' footer chooses which totals and accompanying-data subreports show. ReportEnd releases the images
' and closes the private connection, so the form and globals have to stay unchanged for the whole
' run.
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document
Imports MySql.Data.MySqlClient

Public Class StampaDocumento


    ''' <summary>
    ''' Holds the detail query text built in ReportStart; the header queries use the shared
    ''' g_Comando instead.
    ''' </summary>
    Dim sqlString As String
    ''' <summary>
    ''' Detail reader is kept at class level because it is the report's DataSource and has to stay
    ''' open while every detail row prints; it runs on ConnessioneDBTMP.
    ''' </summary>
    Dim reader As MySqlDataReader
    ''' <summary>
    ''' Private connection for the detail reader, opened in ReportStart and closed in ReportEnd. A
    ''' MySQL connection allows only one open reader at a time, so keeping the detail reader here
    ''' leaves ConnessioneDB free for the per-page header queries.
    ''' </summary>
    Dim ConnessioneDBTMP As New MySqlConnection
    ''' <summary>
    ''' Subreport instances are created once with the report and are only attached to their
    ''' SubReport controls in ReportStart.
    ''' </summary>
    Private SottoReportDatiAccompagnatori As New SRDatiAccompagnatori
    Private SottoReportTotali As New SRTotali
    Private SottoReportTotaliSemplificato As New SRTotaliSemplificato
    Private SottoReportSezioneModelloSemplificato As New SRSezioneModelloSemplificato
    ''' <summary>
    ''' Per-document print options cached in ReportStart, where 1 means hide; DimensionaColonne
    ''' reads them to resize the description column.
    ''' </summary>
    Dim NonStamparePrezziSingoliTMP As Integer
    Dim NonStampareQuantitaTMP As Integer


    ''' <summary>
    ''' Runs after the last page. Each picture control has its Image cleared before it is disposed,
    ''' so it drops its reference to the shared global picture; the private connection is closed
    ''' last.
    ''' </summary>
    Private Sub StampaDocumento_ReportEnd(sender As Object, e As System.EventArgs) Handles Me.ReportEnd
        Logo.Image = Nothing
        Logo.Dispose()
        LogoFull.Image = Nothing
        LogoFull.Dispose()
        ImmagineFinePaginaDocumenti.Image = Nothing
        ImmagineFinePaginaDocumenti.Dispose()
        ConnessioneDBTMP.Close()
    End Sub


    Private Sub StampaDocumento_ReportStart(sender As Object, e As System.EventArgs) Handles Me.ReportStart
        ' Image errors are ignored so that a missing or unreadable logo cannot stop the report.
        ' Only one of Logo and LogoFull is shown, depending on g_LogoFullAzienda.
        On Error Resume Next
        LogoFull.Image = Nothing
        Logo.Image = Nothing
        If g_LogoFullAzienda = True Then
            LogoFull.Image = g_LogoAzienda
            LogoFull.Visible = True
            Logo.Visible = False
        Else
            Logo.Image = g_LogoAzienda
            Logo.Visible = True
            LogoFull.Visible = False
        End If
        ' The footer picture is only turned on here; CaricaIntestazione later decides on each page
        ' whether the page footer shows.
        If g_EsistenzaImmagineFinePaginaDocumenti = True Then
            ImmagineFinePaginaDocumenti.Image = g_ImmagineFineDocumenti
            ImmagineFinePaginaDocumenti.Visible = True
        End If
        ' Error trapping is restored so that failures opening the database or running the query
        ' below are raised normally.
        On Error GoTo 0


        ConnessioneDBTMP.ConnectionString = g_StringaConnessioneDB
        ConnessioneDBTMP.Open()

        ' Returns one record per document row, each also carrying the document's columns, in
        ' TabellaRighe.Indice order. Val turns the index text into a number, so non-numeric text
        ' becomes 0, which matches no document and gives an empty report body.
        sqlString = "Select * FROM TabellaDocumenti INNER JOIN TabellaRighe ON TabellaRighe.IndiceDocumento =  TabellaDocumenti.Indice Where TabellaDocumenti.indice = " & Val(F_Documenti.Indice.Text) & " order by TabellaRighe.Indice"
        Dim Comando As MySqlCommand = New MySqlCommand(sqlString, ConnessioneDBTMP)
        reader = Comando.ExecuteReader
        ' The report reads its detail rows straight from this open reader, which is why
        ' ConnessioneDBTMP stays open until ReportEnd.
        DataSource = reader


        ' Only the chosen totals subreport is attached and made visible; ReportFooter1_Format can
        ' still hide both when the totals option is set.
        If F_Documenti.SezioneTotaliInStampa.Text = "Semplificato" Then
            SubReportTotaliSemplificato.Report = SottoReportTotaliSemplificato
            SubReportTotali.Visible = False
            SubReportTotaliSemplificato.Visible = True
        Else
            SubReportTotali.Report = SottoReportTotali
            SubReportTotali.Visible = True
            SubReportTotaliSemplificato.Visible = False
        End If

        SubReportDatiAccompagnatori.Report = SottoReportDatiAccompagnatori
        SubReportModelloSemplificato.Report = SottoReportSezioneModelloSemplificato

        ' Options are stored per document code: for code FAPFL the first key is
        ' F_OpzioniStampaDocumento_NonStamparePrezziSingoli_FAPFL. Both values are cached for
        ' DimensionaColonne, while the header and detail handlers read the same keys again
        ' themselves.
        NonStamparePrezziSingoliTMP = LeggiVarInteger("F_OpzioniStampaDocumento_NonStamparePrezziSingoli_" & F_Documenti.CodiceDocumento.Text)
        NonStampareQuantitaTMP = LeggiVarInteger("F_OpzioniStampaDocumento_NonStampareQuantita_" & F_Documenti.CodiceDocumento.Text)

        ' The customer code prints only when the form field holds a code and is disabled; its
        ' visibility then comes from the per-document option, passed through Converti10.
        If F_Documenti.CodiceAnagrafica.Text <> "" And F_Documenti.CodiceAnagrafica.Enabled = False Then
            CodiceAnagrafica.Text = "cod. " & F_Documenti.CodiceAnagrafica.Text
            CodiceAnagrafica.Visible = Converti10(LeggiVarInteger("F_OpzioniStampaDocumento_StampaCodiceAnagrafica_" & F_Documenti.CodiceDocumento.Text))
        End If

        ' Full layout. When prices are hidden, the price, discount, total, VAT and withholding
        ' columns vanish, quantity moves to 6.6 report units from the left and the unit of measure
        ' takes the place of the total column.
        If g_ReportStampa = "StampaDocumento" Then

            If NonStamparePrezziSingoliTMP = 1 Then
                LabelPrezzo.Visible = False
                LabelScontoRiga.Visible = False
                LabelTotaleRiga.Visible = False
                LabelIva.Visible = False
                PrezzoUnitario.Visible = False
                ScontoRiga.Visible = False
                TotaleRiga.Visible = False
                CodiceIva.Visible = False
                Ritenuta.Visible = False
                Qta.Left = 6.6 'visualizzo più a destra
                LabelQta.Left = 6.6 'visualizzo più a destra
                ' UM takes the exact location of TotaleRiga, and its label that of
                ' LabelTotaleRiga, so the freed right-hand space is reused.
                UM.Location = TotaleRiga.Location
                LabelUM.Location = LabelTotaleRiga.Location
            End If

            ' Column widths are fitted only in the full layout; the simplified layout hides the
            ' detail section instead.
            DimensionaColonne()
        End If

        ' Simplified layout: every column heading and the whole detail section are hidden and the
        ' ModelloSemplificato block prints instead. Subject and annotations come from the form and
        ' print only when they are not blank after trimming, so text made only of spaces hides
        ' them.
        If g_ReportStampa = "StampaSemplificato" Then
            LabelPrezzo.Visible = False
            LabelScontoRiga.Visible = False
            LabelTotaleRiga.Visible = False
            LabelIva.Visible = False
            LabelQta.Visible = False
            LabelUM.Visible = False
            LabelDescrizione.Visible = False
            LabelCodice.Visible = False
            Detail1.Visible = False
            ModelloSemplificato.Visible = True
            If Trim(F_Documenti.OggettoOFT.Text) <> "" Then
                Oggetto.Text = F_Documenti.OggettoOFT.Text
                OggettoModelloSemplificato.Visible = True
            Else
                OggettoModelloSemplificato.Visible = False
            End If
            If Trim(F_Documenti.AnnotazioniOFT.Text) <> "" Then
                GroupHeaderAnnotazioniOFT.Visible = True
                AnnotazioniOFT.Text = F_Documenti.AnnotazioniOFT.Text
                AnnotazioniOFT.Visible = True
            Else
                GroupHeaderAnnotazioniOFT.Visible = False
                AnnotazioniOFT.Visible = False
            End If
        End If

        ' Headings say that prices include VAT when the form's IvaInclusa box is checked; the
        ' simplified layout has already hidden these labels, so the text matters only for the full
        ' layout.
        If F_Documenti.IvaInclusa.Checked = True Then
            LabelPrezzo.Text = "Prezzo i.i."
            LabelTotaleRiga.Text = "Totale i.i."
        Else
            LabelPrezzo.Text = "Prezzo"
            LabelTotaleRiga.Text = "Totale"
        End If

        ' No page has been laid out at this point, so the same check is repeated for every page in
        ' PageHeader1_BeforePrint; a total of 1 hides the page counter.
        If Val(PagineTotali.Text) = 1 Then
            Pagine.Visible = False
        Else
            Pagine.Visible = True
        End If


        ' A size of 0 means unset and becomes 9; the default is written back to the global, so
        ' later reports in the same session also get 9.
        If g_DimensioneCarattereRigheDocumento = 0 Then
            g_DimensioneCarattereRigheDocumento = 9
        End If
        ' Every row field gets Codice's font face at the configured size, so all columns share one
        ' face. Codice is set first, so the lines after it copy its already-updated face.
        Codice.Font = New Font(Codice.Font.Name, g_DimensioneCarattereRigheDocumento)
        Descrizione.Font = New Font(Codice.Font.Name, g_DimensioneCarattereRigheDocumento)
        UM.Font = New Font(Codice.Font.Name, g_DimensioneCarattereRigheDocumento)
        Qta.Font = New Font(Codice.Font.Name, g_DimensioneCarattereRigheDocumento)
        PrezzoUnitario.Font = New Font(Codice.Font.Name, g_DimensioneCarattereRigheDocumento)
        ScontoRiga.Font = New Font(Codice.Font.Name, g_DimensioneCarattereRigheDocumento)
        TotaleRiga.Font = New Font(Codice.Font.Name, g_DimensioneCarattereRigheDocumento)
        CodiceIva.Font = New Font(Codice.Font.Name, g_DimensioneCarattereRigheDocumento)
        Ritenuta.Font = New Font(Codice.Font.Name, g_DimensioneCarattereRigheDocumento)
        Riferimenti.Font = New Font(Codice.Font.Name, g_DimensioneCarattereRigheDocumento)

        If g_DimensioneCarattereOggettoModelloSemplificato = 0 Then
            g_DimensioneCarattereOggettoModelloSemplificato = 9
        End If
        ' The subject font uses Descrizione's face, which the lines above have just set to
        ' Codice's face; the label gets the same size in bold.
        Oggetto.Font = New Font(Descrizione.Font.Name, g_DimensioneCarattereOggettoModelloSemplificato)
        LabelOggetto.Font = New Font(Descrizione.Font.Name, g_DimensioneCarattereOggettoModelloSemplificato, FontStyle.Bold)

    End Sub


    ''' <summary>
    ''' Fits the code and description columns to the content of the form's row grid and to the
    ''' hidden-column options. It has to run after ReportStart caches NonStamparePrezziSingoliTMP
    ''' and NonStampareQuantitaTMP, because the last two blocks read them.
    ''' </summary>
    Sub DimensionaColonne()
        Dim Conversione As Double = 99.15
        Dim Conversione2 As Double = 127.34
        Dim LarghezzaTotaleDescrizionePiùCodice As Double
        Dim StampaTestoLibero As Boolean
        Dim StampaTestoSoloLotti As Boolean

        ' Total space of code plus description, saved before any change so that the description
        ' can absorb whatever the code column gives up.
        LarghezzaTotaleDescrizionePiùCodice = Descrizione.Width + Codice.Width

        StampaTestoLibero = True
        StampaTestoSoloLotti = True
        ' The last grid row is left out of both scans. StampaTestoLibero stays True only when
        ' every scanned row has an empty code or one starting with #: codes "" and "#NOTA" keep it
        ' True, while any code such as "A1" makes it False and ends the loop.
        For x As Integer = 0 To F_Documenti.Righe.RowCount - 2
            If F_Documenti.Righe.Rows(x).Cells(0).FormattedValue <> "" And Mid(Trim(F_Documenti.Righe.Rows(x).Cells(0).FormattedValue), 1, 1) <> "#" Then
                StampaTestoLibero = False
                Exit For
            End If
        Next

        ' StampaTestoSoloLotti stays True only when every scanned row has empty text in both grid
        ' columns 7 and 8; one filled cell in either column ends the scan.
        For x As Integer = 0 To F_Documenti.Righe.RowCount - 2
            If F_Documenti.Righe.Rows(x).Cells(7).FormattedValue <> "" Or F_Documenti.Righe.Rows(x).Cells(8).FormattedValue <> "" Then
                StampaTestoSoloLotti = False
                Exit For
            End If
        Next

        ' The code column is dropped when the option asks for it or when the rows hold only free
        ' text; the description then starts at Codice's old position and spans the combined width.
        If LeggiVarInteger("F_OpzioniStampaDocumento_NonStampareCodiceArticolo_" + F_Documenti.CodiceDocumento.Text) = 1 Or StampaTestoLibero = True Then
            Codice.Visible = False
            LabelCodice.Visible = False
            Descrizione.Width = LarghezzaTotaleDescrizionePiùCodice
            Descrizione.Location = Codice.Location
            LabelDescrizione.Size = Descrizione.Size
            LabelDescrizione.Location = New PointF(Descrizione.Location.X, LabelDescrizione.Location.Y)
            Riferimenti.Location = New PointF(Descrizione.Location.X, Riferimenti.Location.Y)
        Else
            Codice.Visible = True
            LabelCodice.Visible = True
            ' The code width follows the on-screen grid column divided by Conversione, so a grid
            ' column 198.3 wide gives 2.0. The description keeps the rest of the combined width
            ' and starts right after the code.
            Codice.Width = ConvertiInNumero(F_Documenti.Righe.Columns(0).Width) / Conversione
            Descrizione.Width = LarghezzaTotaleDescrizionePiùCodice - Codice.Width
            Descrizione.Location = New PointF(Codice.Left + Codice.Width, Descrizione.Location.Y)
            LabelCodice.Size = Codice.Size
            LabelDescrizione.Size = Descrizione.Size
            LabelDescrizione.Location = New PointF(Descrizione.Location.X, LabelDescrizione.Location.Y)
            Riferimenti.Location = New PointF(Descrizione.Location.X, Riferimenti.Location.Y)
        End If
        ' With no values in those two grid columns, the discount column is hidden and the price
        ' and total take the wider geometry of the two sizing labels.
        If StampaTestoSoloLotti = True Then
            LabelScontoRiga.Visible = False
            ScontoRiga.Visible = False
            'IMPOSTO PREZZO UNITARIO SU TUTTA LA LARGHEZZA DESCRIZIONE
            LabelPrezzo.Width = LabelDimensionePrezzoSenzaSconto.Width
            PrezzoUnitario.Width = LabelDimensionePrezzoSenzaSconto.Width
            LabelPrezzo.Left = LabelDimensionePrezzoSenzaSconto.Left
            PrezzoUnitario.Left = LabelDimensionePrezzoSenzaSconto.Left
            'IMPOSTO PREZZO TOTALERIGA SU TUTTA LA LARGHEZZA DESCRIZIONE
            LabelTotaleRiga.Width = LabelDimesioneTotaleSenzaSconto.Width
            TotaleRiga.Width = LabelDimesioneTotaleSenzaSconto.Width
            LabelTotaleRiga.Left = LabelDimesioneTotaleSenzaSconto.Left
            TotaleRiga.Left = LabelDimesioneTotaleSenzaSconto.Left
        Else
            ' Only the heading is shown again here; ScontoRiga keeps the visibility it got from
            ' the designer or from ReportStart.
            LabelScontoRiga.Visible = True
        End If

        ' With prices and quantity both hidden, the description stretches across the page using
        ' PrintWidth and the margins, minus the code width when the code shows and minus a 0.2
        ' gap.
        If NonStamparePrezziSingoliTMP = 1 And NonStampareQuantitaTMP = 1 Then
            If Codice.Visible = True Then
                Descrizione.Width = PrintWidth - PageSettings.Margins.Left + PageSettings.Margins.Right - Codice.Width - 0.2
            Else
                Descrizione.Width = PrintWidth - PageSettings.Margins.Left + PageSettings.Margins.Right - 0.2
            End If
        End If
        ' With only prices hidden, a further 1.5 is kept free for the quantity and unit columns
        ' that ReportStart moved to the right.
        If NonStamparePrezziSingoliTMP = 1 And NonStampareQuantitaTMP = 0 Then
            If Codice.Visible = True Then
                Descrizione.Width = PrintWidth - PageSettings.Margins.Left + PageSettings.Margins.Right - Codice.Width - 0.2 - 1.5
            Else
                Descrizione.Width = PrintWidth - PageSettings.Margins.Left + PageSettings.Margins.Right - 0.2 - 1.5
            End If
        End If
    End Sub


    Private Sub ReportHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.Format

    End Sub


    ''' <summary>
    ''' Repeats the ReportStart check for each page, so the counter follows the value that
    ''' PagineTotali holds when that page prints.
    ''' </summary>
    Private Sub PageHeader1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader1.BeforePrint
        If Val(PagineTotali.Text) = 1 Then
            Pagine.Visible = False
        Else
            Pagine.Visible = True
        End If
    End Sub


    ''' <summary>
    ''' Runs for every page, so the company heading, document title and addresses are read from the
    ''' database again each time. They use ConnessioneDB because the private connection is busy with
    ''' the detail reader.
    ''' </summary>
    Private Sub PageHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader1.Format

        CaricaIntestazione()
        CaricaTipoDocumento()
        CaricaDestinatarioeDestinazione()

        ' Column headings follow the same per-document options that Detail1_Format applies to the
        ' row fields, so headings and values stay in step on every page.
        If LeggiVarInteger("F_OpzioniStampaDocumento_NonStamparePrezziSingoli_" + F_Documenti.CodiceDocumento.Text) = 1 Then
            LabelTotaleRiga.Visible = False
            LabelScontoRiga.Visible = False
            LabelPrezzo.Visible = False
            LabelIva.Visible = False
        End If

        If LeggiVarInteger("F_OpzioniStampaDocumento_NonStampareQuantita_" + F_Documenti.CodiceDocumento.Text) = 1 Then
            LabelQta.Visible = False
            LabelUM.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Runs once per detail row before it is laid out. It rewrites the bound field texts, so each
    ''' step sees the values already changed by the steps above it.
    ''' </summary>
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format

        ' The marker appears only when withholding or Enasarco is enabled on the form. A row flag
        ' of 1 sets it and an empty flag counts like 0: Ritenuta 1 with Enasarco empty prints R,
        ' and both at 0 hide it.
        If F_Documenti.AbilitaRitenuta.Checked = True Or F_Documenti.AbilitaEnasarco.Checked = True Then
            If Ritenuta.Text = "1" And Enasarco.Text = "1" Then
                LabelRitenutaEnasarco.Visible = True
                LabelRitenutaEnasarco.Text = "R|E"
            ElseIf Ritenuta.Text = "1" And (Enasarco.Text = "0" Or Enasarco.Text = "") Then
                LabelRitenutaEnasarco.Visible = True
                LabelRitenutaEnasarco.Text = "R"
            ElseIf Enasarco.Text = "1" And (Ritenuta.Text = "0" Or Ritenuta.Text = "") Then
                LabelRitenutaEnasarco.Visible = True
                LabelRitenutaEnasarco.Text = "E"
            Else
                LabelRitenutaEnasarco.Visible = False
            End If
        Else
            LabelRitenutaEnasarco.Visible = False
        End If

        ' Values that ConvertiInNumero turns into 0 print blank instead of 0. Others are
        ' reformatted with the configured decimals, so Qta 2 with g_DecimaliQta 2 prints as 2 with
        ' two decimal places in the current culture.
        If ConvertiInNumero(Qta.Text) <> 0 Then
            Qta.Text = FormatNumber(ConvertiInNumero(Qta.Text), g_DecimaliQta)
        Else
            Qta.Text = ""
        End If

        If ConvertiInNumero(PrezzoUnitario.Text) <> 0 Then
            PrezzoUnitario.Text = FormatNumber(ConvertiInNumero(PrezzoUnitario.Text), g_DecimaliPrezzo)
        Else
            PrezzoUnitario.Text = ""
        End If

        If ConvertiInNumero(TotaleRiga.Text) <> 0 Then
            TotaleRiga.Text = FormatNumber(ConvertiInNumero(TotaleRiga.Text), g_DecimaliValuta)
        Else
            TotaleRiga.Text = ""
        End If

        ' The blanking above runs first, so a row with empty code, description and unit and with
        ' zero quantity and price counts as empty and loses its separator line.
        If Codice.Text = "" And Descrizione.Text = "" And Qta.Text = "" And UM.Text = "" And PrezzoUnitario.Text = "" Then
            Line4.Visible = False
        Else
            Line4.Visible = True
        End If

        ' Hiding is applied again on each row from the same per-document options that the headings
        ' use.
        If LeggiVarInteger("F_OpzioniStampaDocumento_NonStampareCodiceArticolo_" + F_Documenti.CodiceDocumento.Text) = 1 Then
            Codice.Visible = False
            LabelCodice.Visible = False
        End If

        If LeggiVarInteger("F_OpzioniStampaDocumento_NonStamparePrezziSingoli_" + F_Documenti.CodiceDocumento.Text) = 1 Then
            TotaleRiga.Visible = False
            ScontoRiga.Visible = False
            Ritenuta.Visible = False
            PrezzoUnitario.Visible = False
            CodiceIva.Visible = False
        End If

        If LeggiVarInteger("F_OpzioniStampaDocumento_NonStampareQuantita_" + F_Documenti.CodiceDocumento.Text) = 1 Then
            Qta.Visible = False
            UM.Visible = False
        End If

        'INSERIMENTO SERIALI
        If Seriale.Text <> "" And LeggiVarInteger("F_OpzioniStampaDocumento_NonStampareSeriali_" + F_Documenti.CodiceDocumento.Text) <> 1 Then
            ' The serial is appended to the description on a new line, after a » marker and the
            ' configured identifier name. When it is absent or suppressed, the serial field is
            ' cleared and the description is only trimmed.
            Descrizione.Text = Descrizione.Text & Chr(13) & "» " & g_NomeCodiceIdentificativoArticolo & ": " & Seriale.Text
        Else
            Seriale.Text = ""
            Descrizione.Text = Trim(Descrizione.Text)
        End If

        'INSERIMENTO LOTTI
        If Lotto.Text <> "" And LeggiVarInteger("F_OpzioniStampaDocumento_NonStampareLotti_" + F_Documenti.CodiceDocumento.Text) <> 1 Then
            ' The lot line includes the expiry in short date form only when IsDateCris accepts
            ' ScadenzaLotto; otherwise only the lot number is added.
            If IsDateCris(ScadenzaLotto.Text) = True Then
                Descrizione.Text = Descrizione.Text & Chr(13) & "» Lotto N° " & Lotto.Text & " scadenza: " & FormatDateTime(DateValue(ScadenzaLotto.Text), DateFormat.ShortDate)
            Else
                Descrizione.Text = Descrizione.Text & Chr(13) & "» Lotto N° " & Lotto.Text
            End If
        Else
            Lotto.Text = ""
            Descrizione.Text = Trim(Descrizione.Text)
        End If

        ' Codes starting with # print blank, matching the # rule DimensionaColonne uses to detect
        ' free-text rows.
        If Mid(Trim(ConvertiInStringa(Codice.Text)), 1, 1) = "#" Then
            Codice.Text = ""
        End If

    End Sub

    Private Sub GroupFooter2_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter2.Format


    End Sub


    Private Sub PageFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format

    End Sub

    ''' <summary>
    ''' Fills the company heading from the configuration table and applies its logo, colour and font
    ''' settings. It reads one record and closes its reader before the full-logo check at the end.
    ''' </summary>
    Sub CaricaIntestazione()
        'INTESTAZIONE
        Dim Comando As New MySqlCommand
        Dim Reader As MySqlDataReader

        ' Only the first record with indice above 0 is used, in whatever order the server returns
        ' the records.
        g_Comando = "Select * from TabellaConfigurazioni where indice > 0"
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Reader = Comando.ExecuteReader
        If Reader.HasRows Then
            Reader.Read()

            ' With the logo switched off, the heading text and the line shift left to where the
            ' logo was, and the line extends to the right end of Line3.
            If Reader("VisualizzaLogoInDocumenti") = 0 Then
                Logo.Visible = False
                Intestazione_RagioneSociale.Left = Logo.Left
                LineaIntestazione.Left = Logo.Left : LineaIntestazione.X2 = Line3.X2
                Intestazione_Riga1.Left = Logo.Left
                Intestazione_Riga2.Left = Logo.Left
                Intestazione_Riga3.Left = Logo.Left
                Intestazione_Riga4.Left = Logo.Left
                Intestazione_Riga5.Left = Logo.Left
            Else
                Logo.Visible = True
            End If
            Intestazione_RagioneSociale.Text = Reader("RagioneSociale")
            Intestazione_Riga1.Text = Reader("Indirizzo") & " - " & Reader("Cap") & " " & Reader("Comune") & " (" & Reader("Provincia") & ") - " & Reader("Nazione")
            If g_PIvaConIT = True Then
                Intestazione_Riga2.Text = "P.Iva IT" & Reader("PIva") & " - C.F. " & Reader("CodiceFiscale")
            Else
                Intestazione_Riga2.Text = "P.Iva " & Reader("PIva") & " - C.F. " & Reader("CodiceFiscale")
            End If
            Intestazione_Riga3.Text = Reader("Riga1")
            Intestazione_Riga4.Text = Reader("Riga2")
            Intestazione_Riga5.Text = Reader("Riga3")

            ' The page footer prints only when the configuration enables it and a footer image
            ' exists; this runs on every page and overrides the visibility set in ReportStart.
            If Reader("VisualizzaImmagineFinePaginaInDocumenti") = 1 And g_EsistenzaImmagineFinePaginaDocumenti = True Then
                PageFooter1.Visible = True
                ImmagineFinePaginaDocumenti.Visible = True
            Else
                PageFooter1.Visible = False
                ImmagineFinePaginaDocumenti.Visible = False
            End If

        End If
        If Not IsDBNull(Reader("ColoreLineaIntestazioneR")) Then
            LineaIntestazione.LineColor = Color.FromArgb(Reader("ColoreLineaIntestazioneR"), Reader("ColoreLineaIntestazioneG"), Reader("ColoreLineaIntestazioneB"))
        Else
            ' A NULL red component selects the fixed default colour for the line; the green and
            ' blue columns are then not read.
            LineaIntestazione.LineColor = Drawing.Color.FromArgb(0, 0, 192)
        End If
        LineaIntestazione.Visible = Converti10(Reader("VisualizzaLineaInStampa"))
        ' Bold is the starting style. The four checks below replace it for each 0/1 combination of
        ' the italic and bold flags, so any other flag value leaves it bold.
        Intestazione_RagioneSociale.Font = New Font(Reader("FontRagioneSociale").ToString, Reader("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Bold)
        If Reader("RagioneSocialeInCorsivo") = 0 And Reader("RagioneSocialeGrassetto") = 0 Then
            Intestazione_RagioneSociale.Font = New Font(Reader("FontRagioneSociale").ToString, Reader("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Regular)
        End If
        If Reader("RagioneSocialeInCorsivo") = 1 And Reader("RagioneSocialeGrassetto") = 0 Then
            Intestazione_RagioneSociale.Font = New Font(Reader("FontRagioneSociale").ToString, Reader("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Italic)
        End If
        If Reader("RagioneSocialeInCorsivo") = 0 And Reader("RagioneSocialeGrassetto") = 1 Then
            Intestazione_RagioneSociale.Font = New Font(Reader("FontRagioneSociale").ToString, Reader("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Bold)
        End If
        If Reader("RagioneSocialeInCorsivo") = 1 And Reader("RagioneSocialeGrassetto") = 1 Then
            Intestazione_RagioneSociale.Font = New Font(Reader("FontRagioneSociale").ToString, Reader("DimensioneCarattereRagioneSocialeInStampa"), Drawing.FontStyle.Bold Or Drawing.FontStyle.Italic)
        End If
        Intestazione_RagioneSociale.ForeColor = Color.FromArgb(Reader("ColoreRagioneSocialeR"), Reader("ColoreRagioneSocialeG"), Reader("ColoreRagioneSocialeB"))
        ' Heading rows start regular and are then restyled by the same four flag combinations,
        ' using their own font, size and colour columns.
        Intestazione_Riga1.Font = New Font(Reader("FontRighe").ToString, Reader("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga2.Font = New Font(Reader("FontRighe").ToString, Reader("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga3.Font = New Font(Reader("FontRighe").ToString, Reader("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga4.Font = New Font(Reader("FontRighe").ToString, Reader("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga5.Font = New Font(Reader("FontRighe").ToString, Reader("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        If Reader("RigheInCorsivo") = 0 And Reader("RigheGrassetto") = 0 Then
            Intestazione_Riga1.Font = New Font(Reader("FontRighe").ToString, Reader("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga2.Font = New Font(Reader("FontRighe").ToString, Reader("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga3.Font = New Font(Reader("FontRighe").ToString, Reader("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga4.Font = New Font(Reader("FontRighe").ToString, Reader("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga5.Font = New Font(Reader("FontRighe").ToString, Reader("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        End If
        If Reader("RigheInCorsivo") = 1 And Reader("RigheGrassetto") = 0 Then
            Intestazione_Riga1.Font = New Font(Reader("FontRighe").ToString, Reader("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga2.Font = New Font(Reader("FontRighe").ToString, Reader("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga3.Font = New Font(Reader("FontRighe").ToString, Reader("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga4.Font = New Font(Reader("FontRighe").ToString, Reader("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga5.Font = New Font(Reader("FontRighe").ToString, Reader("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
        End If
        If Reader("RigheInCorsivo") = 0 And Reader("RigheGrassetto") = 1 Then
            Intestazione_Riga1.Font = New Font(Reader("FontRighe").ToString, Reader("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga2.Font = New Font(Reader("FontRighe").ToString, Reader("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga3.Font = New Font(Reader("FontRighe").ToString, Reader("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga4.Font = New Font(Reader("FontRighe").ToString, Reader("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga5.Font = New Font(Reader("FontRighe").ToString, Reader("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
        End If
        If Reader("RigheInCorsivo") = 1 And Reader("RigheGrassetto") = 1 Then
            Intestazione_Riga1.Font = New Font(Reader("FontRighe").ToString, Reader("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga2.Font = New Font(Reader("FontRighe").ToString, Reader("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga3.Font = New Font(Reader("FontRighe").ToString, Reader("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga4.Font = New Font(Reader("FontRighe").ToString, Reader("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga5.Font = New Font(Reader("FontRighe").ToString, Reader("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
        End If
        Intestazione_Riga1.ForeColor = Color.FromArgb(Reader("ColoreRigheR"), Reader("ColoreRigheG"), Reader("ColoreRigheB"))
        Intestazione_Riga2.ForeColor = Color.FromArgb(Reader("ColoreRigheR"), Reader("ColoreRigheG"), Reader("ColoreRigheB"))
        Intestazione_Riga3.ForeColor = Color.FromArgb(Reader("ColoreRigheR"), Reader("ColoreRigheG"), Reader("ColoreRigheB"))
        Intestazione_Riga4.ForeColor = Color.FromArgb(Reader("ColoreRigheR"), Reader("ColoreRigheG"), Reader("ColoreRigheB"))
        Intestazione_Riga5.ForeColor = Color.FromArgb(Reader("ColoreRigheR"), Reader("ColoreRigheG"), Reader("ColoreRigheB"))
        Reader.Close()

        ' When a full-width logo prints, all heading text and the line are hidden, overriding the
        ' settings just applied.
        If g_VisualizzaLogoInStampaDocumenti = True And g_LogoFullAzienda = True Then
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
    ''' Builds the document title line and the references block from the document record and the
    ''' form's references grid.
    ''' </summary>
    Sub CaricaTipoDocumento()
        Dim Comando As New MySqlCommand
        Dim Reader As MySqlDataReader

        ' Reads the same document record as the detail query again, this time on ConnessioneDB,
        ' for its title and reference fields.
        g_Comando = "Select * from TabellaDocumenti where indice = " & Val(F_Documenti.Indice.Text)
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Reader = Comando.ExecuteReader
        If Reader.HasRows Then
            Reader.Read()

            ' When the configured partita IVA equals this literal, these six document codes print
            ' type and date without a number (the same rule as F_Documenti.NumeroEsclusoDalNomeFile
            ' for the PDF name and the e-mail subject).
            If g_PartitaIvaInseritaInConfigurazioni = "12345678901" And (Reader("CodiceDocumento") = "FAPFL" Or Reader("CodiceDocumento") = "FAPLOR" Or Reader("CodiceDocumento") = "FAPPIA" Or Reader("CodiceDocumento") = "FAPCON" Or Reader("CodiceDocumento") = "FAPPAG" Or Reader("CodiceDocumento") = "FAPEDP") Then
                TipoDocumento.Text = Reader("TipoDocumento") & " del " & Reader("DataDocumento")
            Else
                ' The number format follows g_FormatoNumerazioneDocumenti, and the series is added
                ' after the number only when it is not empty. For number 15 and series A, N.ro/AA
                ' gives N° 15/ plus characters 3 and 4 of the document year, then A. A format
                ' outside the three cases leaves the title unchanged.
                Select Case g_FormatoNumerazioneDocumenti
                    Case "N.ro"
                        If Reader("SerieDocumento") <> "" Then
                            TipoDocumento.Text = Reader("TipoDocumento") & " N° " & Reader("NumeroDocumento") & " " & Reader("SerieDocumento") & " del " & Reader("DataDocumento")
                        Else
                            TipoDocumento.Text = Reader("TipoDocumento") & " N° " & Reader("NumeroDocumento") & " del " & Reader("DataDocumento")
                        End If
                    Case "N.ro/AAAA"
                        If Reader("SerieDocumento") <> "" Then
                            TipoDocumento.Text = Reader("TipoDocumento") & " N° " & Reader("NumeroDocumento") & "/" & Year(DateValue(Reader("DataDocumento"))) & " " & Reader("SerieDocumento") & " del " & Reader("DataDocumento")
                        Else
                            TipoDocumento.Text = Reader("TipoDocumento") & " N° " & Reader("NumeroDocumento") & "/" & Year(DateValue(Reader("DataDocumento"))) & " del " & Reader("DataDocumento")
                        End If
                    Case "N.ro/AA"
                        If Reader("SerieDocumento") <> "" Then
                            TipoDocumento.Text = Reader("TipoDocumento") & " N° " & Reader("NumeroDocumento") & "/" & Mid(Year(DateValue(Reader("DataDocumento"))), 3, 4) & " " & Reader("SerieDocumento") & " del " & Reader("DataDocumento")
                        Else
                            TipoDocumento.Text = Reader("TipoDocumento") & " N° " & Reader("NumeroDocumento") & "/" & Mid(Year(DateValue(Reader("DataDocumento"))), 3, 4) & " del " & Reader("DataDocumento")
                        End If
                End Select
            End If

            ' References print only when the form's grid has rows. Last-reference mode uses grid
            ' row 0, columns 3 to 5. All-references mode uses the document's own reference fields
            ' when there is one row and the full list when there are several.
            If F_Documenti.GrigliaRiferimenti.RowCount > 0 Then


                If F_Documenti.StampaUltimoRiferimento.Checked = True Then
                    If F_Documenti.GrigliaRiferimenti.Rows(0).Cells(3).FormattedValue <> "" Then
                        Riferimento.Visible = True
                        Riferimento.Text = "Rif. " & F_Documenti.GrigliaRiferimenti.Rows(0).Cells(3).FormattedValue & " N° " & F_Documenti.GrigliaRiferimenti.Rows(0).Cells(4).FormattedValue & " del " & F_Documenti.GrigliaRiferimenti.Rows(0).Cells(5).FormattedValue
                    End If
                End If


                If F_Documenti.StampaTuttiRiferimenti.Checked = True Then
                    If F_Documenti.GrigliaRiferimenti.RowCount = 1 Then
                        Riferimento.Visible = True
                        Riferimento.Text = "Rif. " & Reader("Riferimento") & " N° " & Reader("NumeroRiferimento") & " del " & Reader("DataRiferimento")
                    ElseIf F_Documenti.GrigliaRiferimenti.RowCount > 1 Then
                        Riferimento.Visible = False
                        GroupFooter2.Visible = True

                        ' The document reader is closed first because StringaRiferimenti opens
                        ' another reader on the same ConnessioneDB, and a MySQL connection accepts
                        ' only one open reader.
                        Reader.Close()
                        ' The multi-line list goes to Riferimenti inside GroupFooter2, while the
                        ' single Riferimento label stays hidden.
                        Riferimenti.Text = StringaRiferimenti(Val(F_Documenti.Indice.Text))
                    End If
                End If


                ' Checked last, so choosing not to print references wins over both print options
                ' for the single label.
                If F_Documenti.NonStampareRiferimenti.Checked = True Then
                    Riferimento.Visible = False
                End If

            Else
                Riferimento.Visible = False
            End If

        End If
        Reader.Close()

    End Sub


    ''' <summary>
    ''' Returns RIFERIMENTI: followed by one CR LF terminated line per linked reference, newest
    ''' reference date first and by Indice within the same date. With no references, only the
    ''' heading line is returned.
    ''' </summary>
    Public Function StringaRiferimenti(ByVal IndiceDocumentoTMP As Long) As String
        Dim Comando As New MySqlCommand
        Dim Reader As MySqlDataReader

        g_Comando = "Select * FROM TabellaRiferimentiDocumenti where IndiceDocumentoAssociato = " & Val(IndiceDocumentoTMP) & " order by DataDocumentoRiferimento DESC, Indice "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Reader = Comando.ExecuteReader

        StringaRiferimenti = "RIFERIMENTI:" & vbCrLf

        If Reader.HasRows Then
            Do While Reader.Read()
                StringaRiferimenti = StringaRiferimenti & Reader("DocumentoRiferimento") & " N° " & Reader("NumeroDocumentoRiferimento") & " del " & Reader("DataDocumentoRiferimento") & Chr(13) & Chr(10)
            Loop
        End If
        Reader.Close()
    End Function


    ''' <summary>
    ''' Fills the recipient and destination blocks from the document record. Provincia, partita IVA,
    ''' codice fiscale and the extra field each drop out of their line when empty.
    ''' </summary>
    Sub CaricaDestinatarioeDestinazione()

        Dim Comando As New MySqlCommand
        Dim Reader As MySqlDataReader

        g_Comando = "Select * from TabellaDocumenti where indice = " & Val(F_Documenti.Indice.Text)
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Reader = Comando.ExecuteReader
        If Reader.HasRows Then
            Reader.Read()
            DestinatarioRiga1.Text = Reader("RagioneSociale")
            DestinatarioRiga2.Text = Reader("Indirizzo")
            If Trim(Reader("Provincia")) <> "" Then
                DestinatarioRiga3.Text = Reader("Cap") & " " & Reader("Comune") & " (" & Reader("Provincia") & ")"
            Else
                DestinatarioRiga3.Text = Reader("Cap") & " " & Reader("Comune")
            End If

            DestinatarioRiga4.Text = Reader("Stato")
            If Reader("PartitaIva") <> "" Then
                DestinatarioRiga5.Text = "P.Iva " & Reader("PartitaIva")
            Else
                DestinatarioRiga5.Text = ""
            End If
            If Reader("CodiceFiscale") <> "" Then
                DestinatarioRiga6.Text = "Cod.Fisc. " & Reader("CodiceFiscale")
            Else
                DestinatarioRiga6.Text = ""
            End If

            If IsDBNull(Reader("Altro")) = False Then
                If Reader("Altro") <> "" Then
                    ' The extra line takes its caption from the form label minus its last
                    ' character, so a label Note: prints as Note: followed by the value.
                    DestinatarioRiga7.Text = Mid(F_Documenti.LabelCampoAltro.Text, 1, F_Documenti.LabelCampoAltro.Text.Length - 1) & ": " & Reader("Altro")
                Else
                    DestinatarioRiga7.Text = ""
                End If
            Else
                DestinatarioRiga7.Text = ""
            End If

            ' The destination box shows only when a destination company name is stored; otherwise
            ' all its lines are cleared and the box and its shape are hidden.
            If Reader("RagioneSocialeDestinazione") <> "" Then
                DestinazioneRiga1.Text = Reader("RagioneSocialeDestinazione")
                DestinazioneRiga2.Text = Reader("IndirizzoDestinazione")

                If Trim(Reader("ProvinciaDestinazione")) <> "" Then
                    DestinazioneRiga3.Text = Reader("CapDestinazione") & " " & Reader("ComuneDestinazione") & " (" & Reader("ProvinciaDestinazione") & ")"
                Else
                    DestinazioneRiga3.Text = Reader("CapDestinazione") & " " & Reader("ComuneDestinazione")
                End If

                ' Row 4 joins state and phone: with both it reads state - Tel. phone, with only
                ' the phone it reads Tel. phone, and with neither it stays empty.
                DestinazioneRiga4.Text = ""
                If Reader("StatoDestinazione") <> "" Then
                    DestinazioneRiga4.Text = Reader("StatoDestinazione")
                    If Reader("TelefonoDestinazione") <> "" Then
                        DestinazioneRiga4.Text = DestinazioneRiga4.Text & " - " & "Tel. " & Reader("TelefonoDestinazione")
                    End If
                Else
                    If Reader("TelefonoDestinazione") <> "" Then
                        DestinazioneRiga4.Text = "Tel. " & Reader("TelefonoDestinazione")
                    End If
                End If
                ' Notes take row 5 and switch on LineDestinazione; without notes the line is
                ' hidden.
                If Reader("NoteDestinazione") <> "" Then
                    DestinazioneRiga5.Text = Reader("NoteDestinazione")
                    LineDestinazione.Visible = True
                Else
                    DestinazioneRiga5.Text = ""
                    LineDestinazione.Visible = False
                End If

                ShapeDestinazione.Visible = True
                Destinazione.Visible = True
            Else
                DestinazioneRiga1.Text = ""
                DestinazioneRiga2.Text = ""
                DestinazioneRiga3.Text = ""
                DestinazioneRiga4.Text = ""
                DestinazioneRiga5.Text = ""
                ShapeDestinazione.Visible = False
                Destinazione.Visible = False
            End If
        End If

        Reader.Close()

        If Destinazione.Visible = True Then
            Destinatario.Visible = True
        Else
            Destinatario.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Runs once at the end of the document. It sets the closing message, shows the
    ''' accompanying-data subreport when the form asks for it and settles which totals subreport is
    ''' visible.
    ''' </summary>
    Private Sub ReportFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter1.Format
        If F_Documenti.AbilitaMessaggioFineDocumento.Checked = True Then
            MessaggioFineDocumento.Text = TrovaParametriDocumento(F_Documenti.CodiceDocumento.Text, "MessaggioFineDocumento")
        Else
            MessaggioFineDocumento.Text = ""
        End If
        'STAMPA SEZIONE DATI ACCOMPAGNATORI
        If F_Documenti.DatiAccompagnatori.Checked = True Then
            SubReportDatiAccompagnatori.Visible = True
        Else
            SubReportDatiAccompagnatori.Visible = False
        End If

        ' The totals option hides both subreports; otherwise only the chosen one is turned on, and
        ' the other keeps the hidden state ReportStart gave it.
        If LeggiVarInteger("F_OpzioniStampaDocumento_NonStampareTotali_" + F_Documenti.CodiceDocumento.Text) = 1 Then
            SubReportTotali.Visible = False
            SubReportTotaliSemplificato.Visible = False
        ElseIf F_Documenti.SezioneTotaliInStampa.Text = "Semplificato" Then
            SubReportTotaliSemplificato.Visible = True
        Else
            SubReportTotali.Visible = True
        End If


    End Sub


End Class
