' Prints an incoming document as a report from MySQL data, using the documents form (F_Documenti)
' as the source of the document index, options and labels. ReportStart opens a private connection
' and binds a reader over the document header joined to its rows as the detail data source;
' ReportEnd closes that connection. ReportStart also fixes the layout once: the totals subreport,
' the normal or simplified model, column widths through DimensionaColonne, and font sizes.
' Per-document-code options read with LeggiVarInteger use 1 to mean "don't print". While the
' report renders, the page header reloads the document type and recipient through the shared
' ConnessioneDB, each detail row reformats its numbers and appends serial and lot text, and the
' report footer sets the closing message and subreports.
Imports System.Drawing.Imaging
Imports System.Drawing
Imports System.Data.OleDb
Imports System.Threading.Thread
Imports System.Drawing.Printing
Imports MySql.Data.MySqlClient
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document
Partial Public Class StampaDocumentoInEntrata
    ''' <summary>
    ''' Kept as fields because the reader is the report's DataSource and has to stay open while rows
    ''' are rendered, until ReportEnd closes its connection.
    ''' </summary>
    Dim sqlString As String
    Dim reader As MySqlDataReader
    ''' <summary>
    ''' Separate from ConnessioneDB because the detail reader stays open on it for the whole run,
    ''' and a MySqlConnection serves one open reader at a time, while the header methods open their
    ''' own readers on ConnessioneDB.
    ''' </summary>
    Dim ConnessioneDBTMP As New MySqlConnection
    ''' <summary>
    ''' Subreport instances are created with the report and attached to their containers in
    ''' ReportStart.
    ''' </summary>
    Dim SottoReportDatiAccompagnatori As New SRDatiAccompagnatori
    Dim SottoReportTotali As New SRTotali
    Dim SottoReportTotaliSemplificato As New SRTotaliSemplificato
    Dim SottoReportSezioneModelloSemplificato As New SRSezioneModelloSemplificato
    ''' <summary>
    ''' Cached copies of the per-document-code options, read once in ReportStart; 1 hides prices or
    ''' quantities, and DimensionaColonne uses both to size the description.
    ''' </summary>
    Dim NonStamparePrezziSingoliTMP As Integer
    Dim NonStampareQuantitaTMP As Integer

    Private Sub StampaDocumento_ReportEnd(sender As Object, e As EventArgs) Handles Me.ReportEnd

        ' Closing the connection also ends the detail reader that ran on it.
        ConnessioneDBTMP.Close()

    End Sub

    Private Sub StampaDocumento_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' Val turns non-numeric index text into 0, so the query then asks for document 0.
        ConnessioneDBTMP.ConnectionString = g_StringaConnessioneDB
        ConnessioneDBTMP.Open()
        sqlString = "Select * FROM TabellaDocumenti INNER JOIN TabellaRighe ON TabellaRighe.IndiceDocumento = TabellaDocumenti.Indice "
        sqlString = sqlString & " Where TabellaDocumenti.Indice = " & Val(F_Documenti.Indice.Text) & " order by TabellaRighe.Indice"


        Dim allievicmd As New MySqlCommand(sqlString, ConnessioneDBTMP)

        reader = allievicmd.ExecuteReader()
        ' Rows come back ordered by row index, so the detail section prints them in that order.
        Me.DataSource = reader

        ' Only the chosen totals variant is made visible here; ReportFooter1_Format relies on this
        ' and only ever turns one of them back on.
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

        NonStamparePrezziSingoliTMP = LeggiVarInteger("F_OpzioniStampaDocumento_NonStamparePrezziSingoli_" & F_Documenti.CodiceDocumento.Text)
        NonStampareQuantitaTMP = LeggiVarInteger("F_OpzioniStampaDocumento_NonStampareQuantita_" & F_Documenti.CodiceDocumento.Text)

        ' Hiding the price columns shifts the quantity to 6.6 and puts UM where the row total was,
        ' before DimensionaColonne resizes the remaining columns; that resize runs only for this
        ' report mode.
        If g_ReportStampa = "StampaDocumentoInEntrata" Then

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
                Qta.Left = 6.6
                LabelQta.Left = 6.6

                UM.Location = TotaleRiga.Location
                LabelUM.Location = LabelTotaleRiga.Location


            End If

            DimensionaColonne()

        End If

        ' The simplified model hides every row heading and the whole detail section, printing the
        ' ModelloSemplificato section instead; object and annotations appear only when they are
        ' non-blank after trimming.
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



        If F_Documenti.IvaInclusa.Checked = True Then
            LabelPrezzo.Text = "Prezzo i.i."
            LabelTotaleRiga.Text = "Totale i.i."
        Else
            LabelPrezzo.Text = "Prezzo"
            LabelTotaleRiga.Text = "Totale"
        End If

        ' The same check repeats in PageHeader1_BeforePrint for each page.
        If Val(PagineTotali.Text) = 1 Then


            Pagine.Visible = False

        Else
            Pagine.Visible = True
        End If

        ' Zero is treated as unset and replaced by 9; the value is written back to the global, so
        ' later reads also see 9.
        If g_DimensioneCarattereRigheDocumento = 0 Then g_DimensioneCarattereRigheDocumento = 9

        ' Every row field takes the font family of Codice, so only the size changes across
        ' columns.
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

        If g_DimensioneCarattereOggettoModelloSemplificato = 0 Then g_DimensioneCarattereOggettoModelloSemplificato = 9
        ' Descrizione already carries Codice's family from above, so the object text uses that
        ' family at its own size.
        Oggetto.Font = New Font(Descrizione.Font.Name, g_DimensioneCarattereOggettoModelloSemplificato)
        LabelOggetto.Font = New Font(Descrizione.Font.Name, g_DimensioneCarattereOggettoModelloSemplificato, FontStyle.Bold)

    End Sub


    ''' <summary>
    ''' Fits the code, description, discount, price and total columns to the data. The code and
    ''' description widths share a fixed combined total, so one only grows when the other shrinks.
    ''' </summary>
    Sub DimensionaColonne()
        Dim LarghezzaColonnaCodice As Double = 99.15
        Dim LarghezzaUnitadiMisura As Double = 127.34

        ' Captured before either width changes, so it holds the designed combined width of both
        ' columns.
        Dim LarghezzaDescrizioneCodice As Double = Descrizione.Width + Codice.Width
        Dim CodiceArticoloPresente As Boolean = True
        Dim ScontoRigaPresente As Boolean = True

        ' The last grid row is left out of both scans. The flag starts True and stays True only if
        ' no row has a real code; an empty code or one starting with "#" (a comment row) doesn't
        ' count. Example: codes "", "#note", "A1" set it False on the third row.
        For CicloControlloCodiceArticolo = 0 To F_Documenti.Righe.RowCount - 2

            If F_Documenti.Righe.Rows(CicloControlloCodiceArticolo).Cells(0).FormattedValue <> "" And Mid(Trim(F_Documenti.Righe.Rows(CicloControlloCodiceArticolo).Cells(0).FormattedValue), 1, 1) <> "#" Then CodiceArticoloPresente = False : Exit For  ' Verifica se ci sono codici articolo, nel caso non sia presente non stampo la sua colonna e amplio quella della descrizione


        Next

        For CicloControlloScontoRiga = 0 To F_Documenti.Righe.RowCount - 2
            ' Columns 7 and 8 of the grid hold the row discount values; any non-empty one in a
            ' scanned row sets the flag False and keeps the discount column.
            If F_Documenti.Righe.Rows(CicloControlloScontoRiga).Cells(7).FormattedValue <> "" Or F_Documenti.Righe.Rows(CicloControlloScontoRiga).Cells(8).FormattedValue <> "" Then ScontoRigaPresente = False : Exit For  ' Verifica se è presente lo sconto di riga nel caso non sia presente non stampo la sua colonna e amplio quella del prezzo e totale riga
        Next

        ' *********** Con LeggiVarInteger mi comunica se devo stampare o meno la colonn codice articolo ****************
        If LeggiVarInteger("F_OpzioniStampaDocumento_NonStampareCodiceArticolo_" & F_Documenti.CodiceDocumento.Text) = 1 Or CodiceArticoloPresente = True Then
            ' A True flag means no real codes, so the column is hidden and the description starts
            ' where the code began and takes the full combined width.
            Codice.Visible = False
            LabelCodice.Visible = False
            Descrizione.Width = LarghezzaDescrizioneCodice
            Descrizione.Location = Codice.Location
            LabelDescrizione.Size = Descrizione.Size

            LabelDescrizione.Location = New PointF(Descrizione.Location.X, LabelDescrizione.Location.Y)

            Riferimenti.Location = New PointF(Descrizione.Location.X, Riferimenti.Location.Y)

        Else
            Codice.Visible = True
            LabelCodice.Visible = True
            ' Converts the grid column width to report units by dividing by 99.15; a 198.3-wide
            ' grid column gives 2.0. The description then gets the rest, for example 5.0 − 2.0 =
            ' 3.0, and starts right after the code.
            Codice.Width = CSng(ConvertiInNumero(F_Documenti.Righe.Columns(0).Width) / LarghezzaColonnaCodice)
            Descrizione.Width = CSng(LarghezzaDescrizioneCodice - Codice.Width)
            Descrizione.Location = New PointF(Codice.Left + Codice.Width, Descrizione.Location.Y)
            LabelCodice.Size = Codice.Size
            LabelDescrizione.Size = Descrizione.Size

            LabelDescrizione.Location = New PointF(Descrizione.Location.X, LabelDescrizione.Location.Y)
            Riferimenti.Location = New PointF(Descrizione.Location.X, Riferimenti.Location.Y)

        End If

        ' With no discounts the price and total take their width and left edge from the two layout
        ' labels meant for the no-discount layout. Otherwise only the heading is made visible
        ' here.
        If ScontoRigaPresente = True Then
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


        ' These widths override the ones set above, so they must come last. Example: PrintWidth
        ' 7.5, margins 1 and 1, code 2.0 gives 7.5 − 1 + 1 − 2.0 − 0.2 = 5.3, and 3.8 when
        ' quantities still print (the extra − 1.5).
        If NonStamparePrezziSingoliTMP = 1 And NonStampareQuantitaTMP = 1 Then

            If Codice.Visible = True Then
                Descrizione.Width = (Me.PrintWidth - Me.PageSettings.Margins.Left + Me.PageSettings.Margins.Right - Codice.Width) - 0.2
            Else
                Descrizione.Width = (Me.PrintWidth - Me.PageSettings.Margins.Left + Me.PageSettings.Margins.Right) - 0.2
            End If

        End If
        If NonStamparePrezziSingoliTMP = 1 And NonStampareQuantitaTMP = 0 Then

            If Codice.Visible = True Then
                Descrizione.Width = (Me.PrintWidth - Me.PageSettings.Margins.Left + Me.PageSettings.Margins.Right - Codice.Width) - 0.2 - 1.5
            Else
                Descrizione.Width = (Me.PrintWidth - Me.PageSettings.Margins.Left + Me.PageSettings.Margins.Right) - 0.2 - 1.5
            End If

        End If

    End Sub

    Private Sub ReportHeader1_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format
    End Sub

    Private Sub PageHeader1_BeforePrint(sender As Object, e As EventArgs) Handles PageHeader1.BeforePrint

        ' Runs before each page header prints, repeating the ReportStart check so a single-page
        ' document shows no page counter.
        If Val(PagineTotali.Text) = 1 Then


            Pagine.Visible = False

        Else
            Pagine.Visible = True
        End If

    End Sub

    Private Sub PageHeader1_Format(sender As Object, e As EventArgs) Handles PageHeader1.Format
        ' Runs each time the page header is formatted, so both queries run once per page on
        ' ConnessioneDB, which must already be open.
        CaricaTipoDocumento()
        CaricaDestinatarioeDestinazione()

        ' Heading visibility is set again here from the stored options rather than from the cached
        ' fields.
        If LeggiVarInteger("F_OpzioniStampaDocumento_NonStamparePrezziSingoli_" & F_Documenti.CodiceDocumento.Text) = 1 Then
            LabelTotaleRiga.Visible = False
            LabelScontoRiga.Visible = False
            LabelPrezzo.Visible = False
            LabelIva.Visible = False
        End If

        If LeggiVarInteger("F_OpzioniStampaDocumento_NonStampareQuantita_" & F_Documenti.CodiceDocumento.Text) = 1 Then
            LabelQta.Visible = False
            LabelUM.Visible = False
        End If

    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

        ' Marks the row with R, E or R|E when its withholding or Enasarco flag is "1"; an empty
        ' flag counts as "0". Nothing is marked unless one of the two features is enabled on the
        ' form.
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

        ' Zero or empty values become blank instead of "0"; others are formatted with the
        ' configured decimals in the current culture, so 2.5 with 2 decimals prints as 2.50 or
        ' 2,50.
        If ConvertiInNumero(Qta.Text) <> 0 Then

            Qta.Text = FormatNumber(ConvertiInNumero(Qta.Text), g_DecimaliQtaIngresso)
        Else
            Qta.Text = ""
        End If

        If ConvertiInNumero(PrezzoUnitario.Text) <> 0 Then

            PrezzoUnitario.Text = FormatNumber(ConvertiInNumero(PrezzoUnitario.Text), g_DecimaliPrezzoIngresso)
        Else
            PrezzoUnitario.Text = ""
        End If

        If ConvertiInNumero(TotaleRiga.Text) <> 0 Then

            TotaleRiga.Text = FormatNumber(ConvertiInNumero(TotaleRiga.Text), g_DecimaliValuta)
        Else
            TotaleRiga.Text = ""
        End If

        ' Tested after the zero values are blanked, so a row with only zero amounts and no text
        ' counts as empty and loses its separator line. The "#" code is cleared only later, so
        ' comment rows keep the line.
        If Codice.Text = "" And Descrizione.Text = "" And Qta.Text = "" And UM.Text = "" And PrezzoUnitario.Text = "" Then
            Line4.Visible = False
        Else
            Line4.Visible = True
        End If

        ' Hiding persists on the shared controls, so once hidden they stay hidden for the rest of
        ' the rows.
        If LeggiVarInteger("F_OpzioniStampaDocumento_NonStampareCodiceArticolo_" & F_Documenti.CodiceDocumento.Text) = 1 Then
            Codice.Visible = False
            LabelCodice.Visible = False
        End If


        If LeggiVarInteger("F_OpzioniStampaDocumento_NonStamparePrezziSingoli_" & F_Documenti.CodiceDocumento.Text) = 1 Then
            TotaleRiga.Visible = False
            ScontoRiga.Visible = False
            Ritenuta.Visible = False
            PrezzoUnitario.Visible = False
            CodiceIva.Visible = False
        End If

        If LeggiVarInteger("F_OpzioniStampaDocumento_NonStampareQuantita_" & F_Documenti.CodiceDocumento.Text) = 1 Then
            Qta.Visible = False
            UM.Visible = False
        End If

        ' The serial goes on a new line of the description, prefixed with "» " and the configured
        ' identifier name; when not printed it is cleared and the description trimmed.
        If Seriale.Text <> "" And (LeggiVarInteger("F_OpzioniStampaDocumento_NonStampareSeriali_" & F_Documenti.CodiceDocumento.Text) <> 1) Then
            Descrizione.Text = Descrizione.Text & Chr(13) & "» " & g_NomeCodiceIdentificativoArticolo & ": " & Seriale.Text
        Else
            Seriale.Text = ""
            Descrizione.Text = Trim(Descrizione.Text)
        End If

        If Lotto.Text <> "" And LeggiVarInteger("F_OpzioniStampaDocumento_NonStampareLotti_" & F_Documenti.CodiceDocumento.Text) <> 1 Then

            ' The expiry date is added in short date format only when IsDateCris accepts it;
            ' otherwise only the lot number goes on the new line.
            If IsDateCris(ScadenzaLotto.Text) = True Then
                Descrizione.Text = Descrizione.Text & Chr(13) & "» Lotto N° " & Lotto.Text & " scadenza: " & FormatDateTime(DateValue(ScadenzaLotto.Text), DateFormat.ShortDate)
            Else
                Descrizione.Text = Descrizione.Text & Chr(13) & "» Lotto N° " & Lotto.Text
            End If

        Else

            Lotto.Text = ""

            Descrizione.Text = Trim(Descrizione.Text)

        End If

        ' Elimino il codice articolo se è un commento
        If Mid(Trim(ConvertiInStringa(Codice.Text)), 1, 1) = "#" Then
            Codice.Text = ""
        End If


    End Sub

    Private Sub GroupFooter2_Format(sender As Object, e As EventArgs) Handles GroupFooter2.Format
    End Sub

    Private Sub PageFooter1_Format(sender As Object, e As EventArgs) Handles PageFooter1.Format


    End Sub
    Sub CaricaTipoDocumento()

        Dim Comando As New MySqlCommand
        ' Reads only the first matching row; if none exists the type and reference fields keep
        ' whatever they held before.
        g_Comando = "Select * from TabellaDocumenti where indice = " & Val(F_Documenti.Indice.Text)
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Dim ReaderComando As MySqlDataReader = Comando.ExecuteReader

        If ReaderComando.HasRows Then
            ReaderComando.Read()

            ' The series is inserted between number and date only when it is non-empty.
            If ReaderComando("SerieDocumento") <> "" Then
                TipoDocumento.Text = ReaderComando("CodiceDocumento") & " N° " & ReaderComando("NumeroDocumento") & " " & ReaderComando("SerieDocumento") & " del " & ReaderComando("DataDocumento") & "  (riferimento documento interno)"
            Else
                TipoDocumento.Text = ReaderComando("CodiceDocumento") & " N° " & ReaderComando("NumeroDocumento") & " del " & ReaderComando("DataDocumento") & "  (riferimento documento interno)"
            End If


            If ReaderComando("Riferimento") <> "" Then
                Riferimento.Visible = True
                Riferimento.Text = ReaderComando("Riferimento") & " N° " & ReaderComando("NumeroRiferimento") & " del " & ReaderComando("DataRiferimento")
            Else
                Riferimento.Visible = False
            End If


        End If
        ' Closing the reader frees ConnessioneDB for the next query, which
        ' CaricaDestinatarioeDestinazione runs right after this one.
        ReaderComando.Close()

    End Sub
    ''' <summary>
    ''' Returns "RIFERIMENTI:" and a line break followed by one line per linked document, newest
    ''' date first and then by index; with no links only the heading line comes back.
    ''' </summary>
    Function StringaRiferimenti(IndiceDocumentoTMP As Long) As String
        Dim Comando As New MySqlCommand
        g_Comando = "Select * FROM TabellaRiferimentiDocumenti where IndiceDocumentoAssociato = " & Val(IndiceDocumentoTMP) & " order by DataDocumentoRiferimento DESC, Indice "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Dim ReaderComando As MySqlDataReader = Comando.ExecuteReader
        StringaRiferimenti = "RIFERIMENTI:" & vbCrLf
        If ReaderComando.HasRows Then
            Do While ReaderComando.Read
                StringaRiferimenti = StringaRiferimenti & ReaderComando("DocumentoRiferimento") & " N° " & ReaderComando("NumeroDocumentoRiferimento") & " del " & ReaderComando("DataDocumentoRiferimento") & Chr(13) & Chr(10)
            Loop
        End If
        ReaderComando.Close()
    End Function

    Sub CaricaDestinatarioeDestinazione()
        Dim Comando As New MySqlCommand
        g_Comando = "Select * from TabellaDocumenti where indice = " & Val(F_Documenti.Indice.Text)
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Dim ReaderComando As MySqlDataReader = Comando.ExecuteReader

        If ReaderComando.HasRows Then
            ReaderComando.Read()


            DestinatarioRiga1.Text = ReaderComando("RagioneSociale")
            DestinatarioRiga2.Text = ReaderComando("Indirizzo")

            ' The province is added in parentheses only when it is non-blank.
            If Trim(ReaderComando("Provincia")) <> "" Then
                DestinatarioRiga3.Text = ReaderComando("Cap") & " " & ReaderComando("Comune") & " (" & ReaderComando("Provincia") & ")"
            Else
                DestinatarioRiga3.Text = ReaderComando("Cap") & " " & ReaderComando("Comune")
            End If
            DestinatarioRiga4.Text = ReaderComando("Stato")

            If ReaderComando("PartitaIva") <> "" Then
                DestinatarioRiga5.Text = "P.Iva " & ReaderComando("PartitaIva")
            Else
                DestinatarioRiga5.Text = ""
            End If
            If ReaderComando("CodiceFiscale") <> "" Then
                DestinatarioRiga6.Text = "Cod.Fisc. " & ReaderComando("CodiceFiscale")
            Else
                DestinatarioRiga6.Text = ""
            End If
            ' Only this column is checked for DBNull before it is compared with text.
            If Not IsDBNull(ReaderComando("Altro")) Then
                If ReaderComando("Altro") <> "" Then
                    ' Uses the form's label text minus its last character as the caption, so
                    ' "Note:" gives "Note: value".
                    DestinatarioRiga7.Text = Mid(F_Documenti.LabelCampoAltro.Text, 1, F_Documenti.LabelCampoAltro.Text.Length - 1) & ": " & ReaderComando("Altro")
                Else
                    DestinatarioRiga7.Text = ""
                End If
            Else
                DestinatarioRiga7.Text = ""
            End If

        End If
        ReaderComando.Close()

    End Sub


    Private Sub ReportFooter1_Format(sender As Object, e As EventArgs) Handles ReportFooter1.Format
        ' The closing message comes from the document type's parameters only when the form enables
        ' it, and is blanked otherwise.
        If F_Documenti.AbilitaMessaggioFineDocumento.Checked Then
            MessaggioFineDocumento.Text = TrovaParametriDocumento(F_Documenti.CodiceDocumento.Text, "MessaggioFineDocumento")
        Else
            MessaggioFineDocumento.Text = ""
        End If

        If F_Documenti.DatiAccompagnatori.Checked Then
            SubReportDatiAccompagnatori.Visible = True
        Else
            SubReportDatiAccompagnatori.Visible = False
        End If

        ' When totals are printed only the chosen variant is made visible; the other one stays
        ' hidden from ReportStart.
        If LeggiVarInteger("F_OpzioniStampaDocumento_NonStampareTotali_" & F_Documenti.CodiceDocumento.Text) = 1 Then
            SubReportTotali.Visible = False
            SubReportTotaliSemplificato.Visible = False
        Else
            If F_Documenti.SezioneTotaliInStampa.Text = "Semplificato" Then
                SubReportTotaliSemplificato.Visible = True
            Else
                SubReportTotali.Visible = True
            End If
        End If

    End Sub

End Class
