' Fills the page header of a report that prints two identical A5 copies of a document on one page,
' a left half starting at offset 0.07 and a right half at 5.78. Each time the header is formatted
' it places the logos, or moves the company lines into their place when no logo is printed. It
' then writes the company details from global settings and the customer and document data from the
' F_Documenti form into both copies. Finally it shows or hides the footer image for both halves.
Imports System.Math
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document
Imports System.Security.Cryptography


Partial Public Class StampaDocumentoA5Doppio
    Inherits DataDynamics.ActiveReports.ActiveReport

    Private Sub PageHeader1_Format(sender As Object, e As EventArgs) Handles PageHeader1.Format
        ' Called before any header setting below is read, so whatever it prepares is already in
        ' place.
        CaricaIntestazione()

        ' Logos are placed only when both flags are True. Otherwise both logos are hidden and the
        ' seven company lines of each copy move to the left edge of their half, where the logo
        ' would sit.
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

        Intestazione1_1.Text = g_RagioneSocialeInseritaInConfigurazioni
        Intestazione1_2.Text = g_IndirizzoInseritoInConfigurazioni
        ' The postal line is CAP, town, province in parentheses, then two spaces and the country.
        ' The parentheses are printed even when the province is empty.
        Intestazione1_3.Text = g_CapInseritoInConfigurazioni & " " & g_ComuneInseritoInConfigurazioni & " (" & g_ProvinciaInseritaInConfigurazioni & ")  " & g_NazioneInseritoInConfigurazioni
        Intestazione1_4.Text = "P.Iva " & g_PartitaIvaInseritaInConfigurazioni & " - C.F. " & g_CodiceFiscaleInseritoInConfigurazioni
        Intestazione1_5.Text = g_Riga1InseritoInConfigurazioni
        Intestazione1_6.Text = g_Riga2InseritoInConfigurazioni
        Intestazione1_7.Text = g_Riga3InseritoInConfigurazioni
        Intestazione2_1.Text = g_RagioneSocialeInseritaInConfigurazioni
        Intestazione2_2.Text = g_IndirizzoInseritoInConfigurazioni
        Intestazione2_3.Text = g_CapInseritoInConfigurazioni & " " & g_ComuneInseritoInConfigurazioni & " (" & g_ProvinciaInseritaInConfigurazioni & ")  " & g_NazioneInseritoInConfigurazioni
        Intestazione2_4.Text = "P.Iva " & g_PartitaIvaInseritaInConfigurazioni & " - C.F. " & g_CodiceFiscaleInseritoInConfigurazioni
        Intestazione2_5.Text = g_Riga1InseritoInConfigurazioni
        Intestazione2_6.Text = g_Riga2InseritoInConfigurazioni
        Intestazione2_7.Text = g_Riga3InseritoInConfigurazioni

        Cliente1_1.Text = F_Documenti.RagioneSociale.Text
        Cliente1_2.Text = F_Documenti.Indirizzo.Text
        ' The customer's province gets parentheses only when it holds non-blank text, so an empty
        ' province leaves just CAP and town.
        If Trim(F_Documenti.Provincia.Text) <> "" Then
            Cliente1_3.Text = F_Documenti.Cap.Text & " " & F_Documenti.Comune.Text & " (" & F_Documenti.Provincia.Text & ")"
        Else
            Cliente1_3.Text = F_Documenti.Cap.Text & " " & F_Documenti.Comune.Text
        End If
        Cliente1_4.Text = F_Documenti.Stato.Text
        ' The VAT number, when present, starts the tax line. The next block appends the fiscal
        ' code after a dash, or uses it alone when no VAT text was set, giving "C.F. " plus the
        ' code.
        If Trim(F_Documenti.PartitaIva.Text) <> "" Then
            Cliente1_5.Text = "P.Iva " & F_Documenti.PartitaIva.Text
        End If
        If Trim(F_Documenti.CodiceFiscale.Text) <> "" Then
            If Cliente1_5.Text <> "" Then
                Cliente1_5.Text = Cliente1_5.Text & " - C.F. " & F_Documenti.CodiceFiscale.Text
            Else
                Cliente1_5.Text = "C.F. " & F_Documenti.CodiceFiscale.Text
            End If
        End If

        TipoDocumento1.Text = F_Documenti.TipoDocumento.Text
        ' "N.ro" prints the number followed by the series, so number 15 and series B give "N°
        ' 15B". "N.ro/AAAA" inserts the four-digit year of the document date, and "N.ro/AA" keeps
        ' the characters from the third onward, which are the last two digits. DateValue raises an
        ' error on unparsable date text. A format matching no case leaves the field unchanged.
        Select Case g_FormatoNumerazioneDocumenti
            Case "N.ro"
                NumeroDocumento1.Text = "N° " & F_Documenti.NumeroDocumento.Text & F_Documenti.SerieDocumento.Text
            Case "N.ro/AAAA"
                NumeroDocumento1.Text = "N° " & F_Documenti.NumeroDocumento.Text & "/" & Year(DateValue(F_Documenti.DataDocumento.Text)) & F_Documenti.SerieDocumento.Text
            Case "N.ro/AA"
                NumeroDocumento1.Text = "N° " & F_Documenti.NumeroDocumento.Text & "/" & Mid(CStr(Year(DateValue(F_Documenti.DataDocumento.Text))), 3, 4) & F_Documenti.SerieDocumento.Text
        End Select
        DataDocumento1.Text = F_Documenti.DataDocumento.Text

        ' The second copy repeats the first copy's customer and document rules, so any change to
        ' one block must be mirrored in the other.
        Cliente2_1.Text = F_Documenti.RagioneSociale.Text
        Cliente2_2.Text = F_Documenti.Indirizzo.Text
        If Trim(F_Documenti.Provincia.Text) <> "" Then
            Cliente2_3.Text = F_Documenti.Cap.Text & " " & F_Documenti.Comune.Text & " (" & F_Documenti.Provincia.Text & ")"
        Else
            Cliente2_3.Text = F_Documenti.Cap.Text & " " & F_Documenti.Comune.Text
        End If
        Cliente2_4.Text = F_Documenti.Stato.Text
        If Trim(F_Documenti.PartitaIva.Text) <> "" Then
            Cliente2_5.Text = "P.Iva " & F_Documenti.PartitaIva.Text
        End If
        If Trim(F_Documenti.CodiceFiscale.Text) <> "" Then
            If Cliente2_5.Text <> "" Then
                Cliente2_5.Text = Cliente2_5.Text & " - C.F. " & F_Documenti.CodiceFiscale.Text
            Else
                Cliente2_5.Text = "C.F. " & F_Documenti.CodiceFiscale.Text
            End If
        End If

        TipoDocumento2.Text = F_Documenti.TipoDocumento.Text
        Select Case g_FormatoNumerazioneDocumenti
            Case "N.ro"
                NumeroDocumento2.Text = "N° " & F_Documenti.NumeroDocumento.Text & F_Documenti.SerieDocumento.Text
            Case "N.ro/AAAA"
                NumeroDocumento2.Text = "N° " & F_Documenti.NumeroDocumento.Text & "/" & Year(DateValue(F_Documenti.DataDocumento.Text)) & F_Documenti.SerieDocumento.Text
            Case "N.ro/AA"
                NumeroDocumento2.Text = "N° " & F_Documenti.NumeroDocumento.Text & "/" & Mid(CStr(Year(DateValue(F_Documenti.DataDocumento.Text))), 3, 4) & F_Documenti.SerieDocumento.Text
        End Select
        DataDocumento2.Text = F_Documenti.DataDocumento.Text

        ' The footer and both end-of-page images are shown only when the image exists and its
        ' display is enabled. Otherwise the whole footer section is hidden.
        If g_VisualizzaImmagineFinePaginaInDocumenti = True And g_EsistenzaImmagineFinePaginaDocumentiA5 = True Then
            PageFooter1.Visible = True
            ImmagineFinePaginaDocumentiA5_1.Visible = True
            ImmagineFinePaginaDocumentiA5_2.Visible = True
        Else
            PageFooter1.Visible = False
            ImmagineFinePaginaDocumentiA5_1.Visible = False
            ImmagineFinePaginaDocumentiA5_2.Visible = False
        End If
    End Sub
End Class
