' Prints a repair intake document for a service record as an ActiveReports report, with two
' matching copies side by side: every field in the "1" set has a twin in the "2" set further
' right. ReportStart picks either the compact or the full-width logo controls based on
' g_LogoFullAzienda. Each time PageHeader1 is formatted, both copies are filled from global
' company settings and from the controls currently on the F_SchedaAssistenza form.
' CaricaIntestazione applies fonts and colours from TabellaConfigurazioni to the company lines, so
' it must run before the report renders for its styling to show. ReportEnd clears and disposes the
' four logo controls.
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

Public Class StampaAccettazione

    ''' <summary>
    ''' Runs after rendering. Each Image is set to Nothing before its control is disposed, so no
    ''' control still points at the shared g_LogoAzienda picture when it is disposed. The global
    ''' image itself is left alone and stays available for later prints.
    ''' </summary>
    Private Sub StampaAccettazione_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportEnd

        Logo1.Image = Nothing
        Logo1.Dispose()
        Logo2.Image = Nothing
        Logo2.Dispose()
        Logo1Full.Image = Nothing
        Logo1Full.Dispose()
        Logo2Full.Image = Nothing
        Logo2Full.Dispose()

    End Sub

    ''' <summary>
    ''' Chooses which logo pair shows the company image. All four images are cleared first, so a
    ''' logo from the variant that is not chosen cannot still appear on the page.
    ''' </summary>
    Private Sub StampaAccettazione_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart

        ' A failing assignment here is skipped and the next statement runs, so a logo problem
        ' cannot stop the report from starting. On Error GoTo 0 at the end turns normal error
        ' handling back on for the rest of the handler.
        On Error Resume Next

        Logo1Full.Image = Nothing
        Logo1.Image = Nothing
        Logo2Full.Image = Nothing
        Logo2.Image = Nothing

        ' In full-logo mode the wide controls on both copies get the image and become visible, and
        ' the compact ones are hidden. The else branch does the opposite, so exactly one logo
        ' variant per copy is visible after this block.
        If (g_LogoFullAzienda = True) Then
            Logo1Full.Image = g_LogoAzienda
            Logo1Full.Visible = True
            Logo1.Visible = False
            Logo2Full.Image = g_LogoAzienda
            Logo2Full.Visible = True
            Logo2.Visible = False
        Else
            Logo1.Image = g_LogoAzienda
            Logo1.Visible = True
            Logo1Full.Visible = False
            Logo2.Image = g_LogoAzienda
            Logo2.Visible = True
            Logo2Full.Visible = False
        End If

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Empty handler; it changes nothing during printing.
    ''' </summary>
    Private Sub PageHeader1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader1.BeforePrint

    End Sub

    ''' <summary>
    ''' Runs whenever the page header section is formatted. It reads the form's controls at that
    ''' moment, so the printout shows whatever is on F_SchedaAssistenza when the report runs, not
    ''' values saved earlier.
    ''' </summary>
    Private Sub PageHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader1.Format

        ' A logo prints only when it exists and logo printing is enabled; the compact logos then
        ' sit at the top-left of each copy (left 0.07 and 5.78, top 0.13, in report units).
        ' Otherwise both compact logos are hidden and the fourteen company lines move left to
        ' those same offsets to take the empty space. The full-width logos are not touched here
        ' and keep the visibility set in ReportStart.
        If g_EsistenzaLogoAzienda = True And g_VisualizzaLogoInStampaDocumenti = True Then
            Logo1.Left = 0.07
            Logo1.Top = 0.13
            Logo2.Left = 5.78
            Logo2.Top = 0.13
        Else
            Logo1.Visible = False
            Logo2.Visible = False
            Intestazione1_1.Left = 0.07
            Intestazione1_2.Left = 0.07
            Intestazione1_3.Left = 0.07
            Intestazione1_4.Left = 0.07
            Intestazione1_5.Left = 0.07
            Intestazione1_6.Left = 0.07
            Intestazione1_7.Left = 0.07
            Intestazione2_1.Left = 5.78
            Intestazione2_2.Left = 5.78
            Intestazione2_3.Left = 5.78
            Intestazione2_4.Left = 5.78
            Intestazione2_5.Left = 5.78
            Intestazione2_6.Left = 5.78
            Intestazione2_7.Left = 5.78

        End If

        ' When the full-width logo is chosen, all seven company lines on both copies are hidden.
        ' This test does not check g_EsistenzaLogoAzienda, so the lines are hidden whenever both
        ' flags are True, even if no logo exists.
        If g_VisualizzaLogoInStampaDocumenti = True And g_LogoFullAzienda = True Then
            Intestazione1_1.Visible = False
            Intestazione1_2.Visible = False
            Intestazione1_3.Visible = False
            Intestazione1_4.Visible = False
            Intestazione1_5.Visible = False
            Intestazione1_6.Visible = False
            Intestazione1_7.Visible = False
            Intestazione2_1.Visible = False
            Intestazione2_2.Visible = False
            Intestazione2_3.Visible = False
            Intestazione2_4.Visible = False
            Intestazione2_5.Visible = False
            Intestazione2_6.Visible = False
            Intestazione2_7.Visible = False
        End If

        ' The company text is assigned even when the lines were just hidden, so hiding only
        ' controls visibility. The third line joins postcode, town, province in brackets and
        ' country with two spaces before the country; for example "12345", "Town", "XX", "Country"
        ' gives "12345 Town (XX)  Country". The fourth line always prints both labels, even when a
        ' value is blank, for example "P.Iva 123 - C.F. ABC".
        Intestazione1_1.Text = g_RagioneSocialeInseritaInConfigurazioni
        Intestazione1_2.Text = g_IndirizzoInseritoInConfigurazioni
        Intestazione1_3.Text = g_CapInseritoInConfigurazioni & " " & g_ComuneInseritoInConfigurazioni & " (" & g_ProvinciaInseritaInConfigurazioni & ")  " & g_NazioneInseritoInConfigurazioni
        Intestazione1_4.Text = "P.Iva " & g_PartitaIvaInseritaInConfigurazioni & " - C.F. " & g_CodiceFiscaleInseritoInConfigurazioni
        Intestazione1_5.Text = g_Riga1InseritoInConfigurazioni
        Intestazione1_6.Text = g_Riga2InseritoInConfigurazioni
        Intestazione1_7.Text = g_Riga3InseritoInConfigurazioni

        ' Second copy of the company header, built by the same rules as the first.
        Intestazione2_1.Text = g_RagioneSocialeInseritaInConfigurazioni
        Intestazione2_2.Text = g_IndirizzoInseritoInConfigurazioni
        Intestazione2_3.Text = g_CapInseritoInConfigurazioni & " " & g_ComuneInseritoInConfigurazioni & " (" & g_ProvinciaInseritaInConfigurazioni & ")  " & g_NazioneInseritoInConfigurazioni
        Intestazione2_4.Text = "P.Iva " & g_PartitaIvaInseritaInConfigurazioni & " - C.F. " & g_CodiceFiscaleInseritoInConfigurazioni
        Intestazione2_5.Text = g_Riga1InseritoInConfigurazioni
        Intestazione2_6.Text = g_Riga2InseritoInConfigurazioni
        Intestazione2_7.Text = g_Riga3InseritoInConfigurazioni


        ' Customer block of the first copy, taken from the service form's controls. The province
        ' and its brackets are added only when the province is not blank after trimming, so a
        ' customer with none prints "12345 Town" and not "12345 Town ()".
        Cliente1_1.Text = F_SchedaAssistenza.RagioneSociale.Text
        Cliente1_2.Text = F_SchedaAssistenza.Indirizzo.Text
        If Not (Trim(F_SchedaAssistenza.Provincia.Text) = "") Then
            Cliente1_3.Text = F_SchedaAssistenza.Cap.Text & " " & F_SchedaAssistenza.Comune.Text & " (" & F_SchedaAssistenza.Provincia.Text & ")"
        Else
            Cliente1_3.Text = F_SchedaAssistenza.Cap.Text & " " & F_SchedaAssistenza.Comune.Text
        End If
        Cliente1_4.Text = F_SchedaAssistenza.Stato.Text
        ' Builds the tax ID line from whichever IDs are present. VAT only gives "P.Iva V"; both
        ' give "P.Iva V - C.F. X"; tax code only gives "C.F. X". With neither present, Cliente1_5
        ' is not assigned and keeps the text it already had.
        If Not (Trim(F_SchedaAssistenza.PartitaIva.Text) = "") Then
            Cliente1_5.Text = "P.Iva " & F_SchedaAssistenza.PartitaIva.Text
        End If
        If Not (Trim(F_SchedaAssistenza.CodiceFiscale.Text) = "") Then
            If Not (Cliente1_5.Text = "") Then
                Cliente1_5.Text = Cliente1_5.Text & " - C.F. " & F_SchedaAssistenza.CodiceFiscale.Text
            Else
                Cliente1_5.Text = "C.F. " & F_SchedaAssistenza.CodiceFiscale.Text
            End If
        End If

        ' The document type is copied as it stands from the form's type control.
        TipoDocumento1.Text = F_SchedaAssistenza.TipoSchedaAssistenza.Text

        ' Formats the document number from the global numbering style. With number 15 and a date
        ' in year 1999, "N.ro" gives "N° 15", "N.ro/AAAA" gives "N° 15/1999", and "N.ro/AA" gives
        ' "N° 15/99", because Mid takes the year text from its third character on. Any other style
        ' leaves NumeroDocumento1 unchanged. DateValue parses the date text using the current
        ' culture, and text it cannot parse raises an error that this handler does not trap.
        Select Case g_FormatoNumerazioneDocumenti
            Case "N.ro"
                NumeroDocumento1.Text = "N° " & F_SchedaAssistenza.NumeroSchedaAssistenza.Text
            Case "N.ro/AAAA"
                NumeroDocumento1.Text = "N° " & F_SchedaAssistenza.NumeroSchedaAssistenza.Text & "/" & Year(DateValue(F_SchedaAssistenza.DataSchedaAssistenza.Text))
            Case "N.ro/AA"
                NumeroDocumento1.Text = "N° " & F_SchedaAssistenza.NumeroSchedaAssistenza.Text & "/" & Mid(Year(DateValue(F_SchedaAssistenza.DataSchedaAssistenza.Text)), 3, 4)
        End Select

        ' The date is copied as text, so it prints exactly as typed on the form, with no
        ' reformatting.
        DataDocumento1.Text = F_SchedaAssistenza.DataSchedaAssistenza.Text


        ' Customer block of the second copy, following the same province and tax ID rules as the
        ' first.
        Cliente2_1.Text = F_SchedaAssistenza.RagioneSociale.Text
        Cliente2_2.Text = F_SchedaAssistenza.Indirizzo.Text
        If Not (Trim(F_SchedaAssistenza.Provincia.Text) = "") Then
            Cliente2_3.Text = F_SchedaAssistenza.Cap.Text & " " & F_SchedaAssistenza.Comune.Text & " (" & F_SchedaAssistenza.Provincia.Text & ")"
        Else
            Cliente2_3.Text = F_SchedaAssistenza.Cap.Text & " " & F_SchedaAssistenza.Comune.Text
        End If
        Cliente2_4.Text = F_SchedaAssistenza.Stato.Text
        If Not (Trim(F_SchedaAssistenza.PartitaIva.Text) = "") Then
            Cliente2_5.Text = "P.Iva " & F_SchedaAssistenza.PartitaIva.Text
        End If
        If Not (Trim(F_SchedaAssistenza.CodiceFiscale.Text) = "") Then
            If Not (Cliente2_5.Text = "") Then
                Cliente2_5.Text = Cliente2_5.Text & " - C.F. " & F_SchedaAssistenza.CodiceFiscale.Text
            Else
                Cliente2_5.Text = "C.F. " & F_SchedaAssistenza.CodiceFiscale.Text
            End If
        End If

        ' Document type and number for the second copy, using the same numbering-style selection
        ' as above.
        TipoDocumento2.Text = F_SchedaAssistenza.TipoSchedaAssistenza.Text

        Select Case g_FormatoNumerazioneDocumenti
            Case "N.ro"
                NumeroDocumento2.Text = "N° " & F_SchedaAssistenza.NumeroSchedaAssistenza.Text
            Case "N.ro/AAAA"
                NumeroDocumento2.Text = "N° " & F_SchedaAssistenza.NumeroSchedaAssistenza.Text & "/" & Year(DateValue(F_SchedaAssistenza.DataSchedaAssistenza.Text))
            Case "N.ro/AA"
                NumeroDocumento2.Text = "N° " & F_SchedaAssistenza.NumeroSchedaAssistenza.Text & "/" & Mid(Year(DateValue(F_SchedaAssistenza.DataSchedaAssistenza.Text)), 3, 4)
        End Select

        ' The second copy's date is also copied as raw text.
        DataDocumento2.Text = F_SchedaAssistenza.DataSchedaAssistenza.Text

        ' Each item field carries its label prefix, so the label still prints when the form value
        ' is empty, for example "Seriale: " with nothing after it.
        DescrizioneArticolo1.Text = "Descrizione: " & F_SchedaAssistenza.DescrizioneArticolo.Text
        MarcaArticolo1.Text = "Marca: " & F_SchedaAssistenza.MarcaArticolo.Text
        ModelloArticolo1.Text = "Modello: " & F_SchedaAssistenza.ModelloArticolo.Text
        SerialeArticolo1.Text = "Seriale: " & F_SchedaAssistenza.SerialeArticolo.Text
        AccessoriArticolo1.Text = "Accessori: " & F_SchedaAssistenza.AccessoriArticolo.Text
        NoteArticolo1.Text = "Note: " & F_SchedaAssistenza.NoteArticolo.Text

        DescrizioneArticolo2.Text = "Descrizione: " & F_SchedaAssistenza.DescrizioneArticolo.Text
        MarcaArticolo2.Text = "Marca: " & F_SchedaAssistenza.MarcaArticolo.Text
        ModelloArticolo2.Text = "Modello: " & F_SchedaAssistenza.ModelloArticolo.Text
        SerialeArticolo2.Text = "Seriale: " & F_SchedaAssistenza.SerialeArticolo.Text
        AccessoriArticolo2.Text = "Accessori: " & F_SchedaAssistenza.AccessoriArticolo.Text
        NoteArticolo2.Text = "Note: " & F_SchedaAssistenza.NoteArticolo.Text

        ' The requested repair text from the form goes unchanged into both copies.
        Difetto1.Text = F_SchedaAssistenza.InterventoRiparazioneRichiesta.Text
        Difetto2.Text = F_SchedaAssistenza.InterventoRiparazioneRichiesta.Text

        ' Both copies print the same repair clauses, read from the global setting.
        Clausole1.Text = g_ClausoleRiparazioni
        Clausole2.Text = g_ClausoleRiparazioni

        ' The status link is the configured base URL followed directly by the form's web id, with
        ' no separator added, so the setting must already end where the id should be appended. The
        ' QR code encodes the same string, so scanning it opens exactly the printed link.
        LinkStatoRiparazione.Text = My.Settings.URLStatoRiparazione + F_SchedaAssistenza.IdWeb.Text
        QRCodeStatoRiparazione.Text = LinkStatoRiparazione.Text

    End Sub
    Public Sub CaricaIntestazione()
        Dim readerParFatt As MySql.Data.MySqlClient.MySqlDataReader
        Dim cmdTrovaParametriInstallazione As New MySql.Data.MySqlClient.MySqlCommand

        ' Only the first row the reader returns is used. The query has no ORDER BY, so if several
        ' rows have indice > 0, the database decides which one applies.
        g_Comando = ("Select * from TabellaConfigurazioni where indice > 0")
        cmdTrovaParametriInstallazione.CommandText = g_Comando
        cmdTrovaParametriInstallazione.Connection = ConnessioneDB

        readerParFatt = cmdTrovaParametriInstallazione.ExecuteReader()

        ' With no matching row, nothing is changed, the controls keep their design-time fonts and
        ' colours, and the reader is still closed at the end.
        If (readerParFatt.HasRows) Then
            readerParFatt.Read()
            ' Bold is set first as the default, and one of the four flag pairs below then replaces
            ' it; for example italic=1 and bold=0 gives Italic. If either flag holds a value other
            ' than 0 or 1, no pair matches and Bold remains.
            Intestazione1_1.Font = New Font(readerParFatt("FontRagioneSociale").ToString(), CSng(readerParFatt("DimensioneCarattereRagioneSocialeInStampa")), FontStyle.Bold)
            If ((readerParFatt("RagioneSocialeInCorsivo") = 0) And (readerParFatt("RagioneSocialeGrassetto") = 0)) Then Intestazione1_1.Font = New Font(readerParFatt("FontRagioneSociale").ToString(), CSng(readerParFatt("DimensioneCarattereRagioneSocialeInStampa")), FontStyle.Regular)
            If ((readerParFatt("RagioneSocialeInCorsivo") = 1) And (readerParFatt("RagioneSocialeGrassetto") = 0)) Then Intestazione1_1.Font = New Font(readerParFatt("FontRagioneSociale").ToString(), CSng(readerParFatt("DimensioneCarattereRagioneSocialeInStampa")), FontStyle.Italic)
            If ((readerParFatt("RagioneSocialeInCorsivo") = 0) And (readerParFatt("RagioneSocialeGrassetto") = 1)) Then Intestazione1_1.Font = New Font(readerParFatt("FontRagioneSociale").ToString(), CSng(readerParFatt("DimensioneCarattereRagioneSocialeInStampa")), FontStyle.Bold)
            If ((readerParFatt("RagioneSocialeInCorsivo") = 1) And (readerParFatt("RagioneSocialeGrassetto") = 1)) Then Intestazione1_1.Font = New Font(readerParFatt("FontRagioneSociale").ToString(), CSng(readerParFatt("DimensioneCarattereRagioneSocialeInStampa")), FontStyle.Italic Or FontStyle.Bold)
            ' The colour comes from three separate R, G and B columns. Color.FromArgb with three
            ' integers needs each value between 0 and 255; for example 0, 0, 128 gives dark blue.
            Intestazione1_1.ForeColor = Color.FromArgb(CInt(readerParFatt("ColoreRagioneSocialeR")), CInt(readerParFatt("ColoreRagioneSocialeG")), CInt(readerParFatt("ColoreRagioneSocialeB")))
            ' The second copy's business name gets the same font, style and colour as the first.
            Intestazione2_1.Font = New Font(readerParFatt("FontRagioneSociale").ToString(), CSng(readerParFatt("DimensioneCarattereRagioneSocialeInStampa")), FontStyle.Bold)
            If ((readerParFatt("RagioneSocialeInCorsivo") = 0) And (readerParFatt("RagioneSocialeGrassetto") = 0)) Then Intestazione2_1.Font = New Font(readerParFatt("FontRagioneSociale").ToString(), CSng(readerParFatt("DimensioneCarattereRagioneSocialeInStampa")), FontStyle.Regular)
            If ((readerParFatt("RagioneSocialeInCorsivo") = 1) And (readerParFatt("RagioneSocialeGrassetto") = 0)) Then Intestazione2_1.Font = New Font(readerParFatt("FontRagioneSociale").ToString(), CSng(readerParFatt("DimensioneCarattereRagioneSocialeInStampa")), FontStyle.Italic)
            If ((readerParFatt("RagioneSocialeInCorsivo") = 0) And (readerParFatt("RagioneSocialeGrassetto") = 1)) Then Intestazione2_1.Font = New Font(readerParFatt("FontRagioneSociale").ToString(), CSng(readerParFatt("DimensioneCarattereRagioneSocialeInStampa")), FontStyle.Bold)
            If ((readerParFatt("RagioneSocialeInCorsivo") = 1) And (readerParFatt("RagioneSocialeGrassetto") = 1)) Then Intestazione2_1.Font = New Font(readerParFatt("FontRagioneSociale").ToString(), CSng(readerParFatt("DimensioneCarattereRagioneSocialeInStampa")), FontStyle.Italic Or FontStyle.Bold)
            Intestazione2_1.ForeColor = Color.FromArgb(CInt(readerParFatt("ColoreRagioneSocialeR")), CInt(readerParFatt("ColoreRagioneSocialeG")), CInt(readerParFatt("ColoreRagioneSocialeB")))

            Intestazione1_2.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Regular)
            Intestazione1_3.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Regular)
            Intestazione1_4.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Regular)
            Intestazione1_5.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Regular)
            Intestazione1_6.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Regular)
            Intestazione1_7.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Regular)
            Intestazione2_2.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Regular)
            Intestazione2_3.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Regular)
            Intestazione2_4.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Regular)
            Intestazione2_5.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Regular)
            Intestazione2_6.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Regular)
            Intestazione2_7.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Regular)

            ' Neither italic nor bold: Regular is set again, which gives the same result as the
            ' default above.
            If ((readerParFatt("RigheInCorsivo") = 0) And (readerParFatt("RigheGrassetto") = 0)) Then
                Intestazione1_2.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Regular)
                Intestazione1_3.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Regular)
                Intestazione1_4.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Regular)
                Intestazione1_5.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Regular)
                Intestazione1_6.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Regular)
                Intestazione1_7.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Regular)
                Intestazione2_2.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Regular)
                Intestazione2_3.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Regular)
                Intestazione2_4.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Regular)
                Intestazione2_5.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Regular)
                Intestazione2_6.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Regular)
                Intestazione2_7.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Regular)
            End If

            ' Italic only.
            If ((readerParFatt("RigheInCorsivo") = 1) And (readerParFatt("RigheGrassetto") = 0)) Then
                Intestazione1_2.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Italic)
                Intestazione1_3.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Italic)
                Intestazione1_4.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Italic)
                Intestazione1_5.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Italic)
                Intestazione1_6.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Italic)
                Intestazione1_7.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Italic)
                Intestazione2_2.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Italic)
                Intestazione2_3.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Italic)
                Intestazione2_4.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Italic)
                Intestazione2_5.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Italic)
                Intestazione2_6.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Italic)
                Intestazione2_7.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Italic)
            End If

            ' Bold only.
            If ((readerParFatt("RigheInCorsivo") = 0) And (readerParFatt("RigheGrassetto") = 1)) Then
                Intestazione1_2.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Bold)
                Intestazione1_3.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Bold)
                Intestazione1_4.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Bold)
                Intestazione1_5.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Bold)
                Intestazione1_6.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Bold)
                Intestazione1_7.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Bold)
                Intestazione2_2.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Bold)
                Intestazione2_3.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Bold)
                Intestazione2_4.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Bold)
                Intestazione2_5.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Bold)
                Intestazione2_6.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Bold)
                Intestazione2_7.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Bold)
            End If

            ' Bold and italic together, combined with Or into one FontStyle value.
            If ((readerParFatt("RigheInCorsivo") = 1) And (readerParFatt("RigheGrassetto") = 1)) Then
                Intestazione1_2.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Bold Or FontStyle.Italic)
                Intestazione1_3.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Bold Or FontStyle.Italic)
                Intestazione1_4.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Bold Or FontStyle.Italic)
                Intestazione1_5.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Bold Or FontStyle.Italic)
                Intestazione1_6.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Bold Or FontStyle.Italic)
                Intestazione1_7.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Bold Or FontStyle.Italic)
                Intestazione2_2.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Bold Or FontStyle.Italic)
                Intestazione2_3.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Bold Or FontStyle.Italic)
                Intestazione2_4.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Bold Or FontStyle.Italic)
                Intestazione2_5.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Bold Or FontStyle.Italic)
                Intestazione2_6.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Bold Or FontStyle.Italic)
                Intestazione2_7.Font = New Font(readerParFatt("FontRighe").ToString(), CSng(readerParFatt("DimensioneCarattereRigheInStampa")), FontStyle.Bold Or FontStyle.Italic)
            End If

            ' All twelve detail lines of both copies share one colour built from the ColoreRighe
            ' R, G and B columns.
            Intestazione1_2.ForeColor = Color.FromArgb(CInt(readerParFatt("ColoreRigheR")), CInt(readerParFatt("ColoreRigheG")), CInt(readerParFatt("ColoreRigheB")))
            Intestazione1_3.ForeColor = Color.FromArgb(CInt(readerParFatt("ColoreRigheR")), CInt(readerParFatt("ColoreRigheG")), CInt(readerParFatt("ColoreRigheB")))
            Intestazione1_4.ForeColor = Color.FromArgb(CInt(readerParFatt("ColoreRigheR")), CInt(readerParFatt("ColoreRigheG")), CInt(readerParFatt("ColoreRigheB")))
            Intestazione1_5.ForeColor = Color.FromArgb(CInt(readerParFatt("ColoreRigheR")), CInt(readerParFatt("ColoreRigheG")), CInt(readerParFatt("ColoreRigheB")))
            Intestazione1_6.ForeColor = Color.FromArgb(CInt(readerParFatt("ColoreRigheR")), CInt(readerParFatt("ColoreRigheG")), CInt(readerParFatt("ColoreRigheB")))
            Intestazione1_7.ForeColor = Color.FromArgb(CInt(readerParFatt("ColoreRigheR")), CInt(readerParFatt("ColoreRigheG")), CInt(readerParFatt("ColoreRigheB")))
            Intestazione2_2.ForeColor = Color.FromArgb(CInt(readerParFatt("ColoreRigheR")), CInt(readerParFatt("ColoreRigheG")), CInt(readerParFatt("ColoreRigheB")))
            Intestazione2_3.ForeColor = Color.FromArgb(CInt(readerParFatt("ColoreRigheR")), CInt(readerParFatt("ColoreRigheG")), CInt(readerParFatt("ColoreRigheB")))
            Intestazione2_4.ForeColor = Color.FromArgb(CInt(readerParFatt("ColoreRigheR")), CInt(readerParFatt("ColoreRigheG")), CInt(readerParFatt("ColoreRigheB")))
            Intestazione2_5.ForeColor = Color.FromArgb(CInt(readerParFatt("ColoreRigheR")), CInt(readerParFatt("ColoreRigheG")), CInt(readerParFatt("ColoreRigheB")))
            Intestazione2_6.ForeColor = Color.FromArgb(CInt(readerParFatt("ColoreRigheR")), CInt(readerParFatt("ColoreRigheG")), CInt(readerParFatt("ColoreRigheB")))
            Intestazione2_7.ForeColor = Color.FromArgb(CInt(readerParFatt("ColoreRigheR")), CInt(readerParFatt("ColoreRigheG")), CInt(readerParFatt("ColoreRigheB")))

        End If


        ' Closing the reader frees the shared connection, which allows only one open reader at a
        ' time, so the next command on ConnessioneDB can run.
        readerParFatt.Close()
    End Sub

    ''' <summary>
    ''' Empty handler; the detail section is printed without extra formatting.
    ''' </summary>
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format

    End Sub

End Class
