' Produces a single A5 sales document report from the open document form, global settings and the
' document's rows in the database. ReportStart opens ConnessioneDBTMP, binds a reader over the
' rows as the data source, and chooses the logo, the column layout and the closing message.
' PageHeader1_Format fills the company block, customer block and document number each time a page
' header is laid out. ReportEnd releases both logo pictures and closes the connection that
' ReportStart left open for the reader, so the two handlers work as a pair.
Imports MySql.Data.MySqlClient
Partial Public Class StampaDocumentoA5Singolo
    Inherits DataDynamics.ActiveReports.ActiveReport

    Private WithEvents MessaggioFineDocumento1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents DataScadenza1_1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents ImportoScadenza1_1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents DataScadenza1_2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents ImportoScadenza1_2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents DataScadenza1_3 As DataDynamics.ActiveReports.TextBox
    Private WithEvents ImportoScadenza1_3 As DataDynamics.ActiveReports.TextBox
    Private WithEvents DataScadenza1_4 As DataDynamics.ActiveReports.TextBox
    Private WithEvents ImportoScadenza1_4 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Line7 As DataDynamics.ActiveReports.Line
    Private WithEvents DataScadenza1_5 As DataDynamics.ActiveReports.TextBox
    Private WithEvents ImportoScadenza1_5 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Pagine As DataDynamics.ActiveReports.ReportInfo
    Private WithEvents PagineTotali As DataDynamics.ActiveReports.TextBox
    Private WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents Label14 As DataDynamics.ActiveReports.Label
    Private WithEvents TextTotali3 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextLabelTotali3 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Line12 As DataDynamics.ActiveReports.Line
    Private WithEvents LabelTotale3 As DataDynamics.ActiveReports.Label
    Private WithEvents MessaggioFineDocumento3 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Totale3 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Pagamento3 As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' The controls with the Ric suffix hold the column positions and widths for the fiscal receipt
    ''' layout; ReportStart copies them onto the regular columns.
    ''' </summary>
    Private WithEvents PrezzoUnitario1Ric As DataDynamics.ActiveReports.TextBox
    Private WithEvents PrezzoTotale1Ric As DataDynamics.ActiveReports.TextBox
    Private WithEvents Qta1Ric As DataDynamics.ActiveReports.TextBox
    Private WithEvents ImmagineFinePaginaDocumentiA5 As DataDynamics.ActiveReports.Picture
    Private WithEvents Logo1Full As DataDynamics.ActiveReports.Picture
    Private WithEvents CodiceAnagrafica As DataDynamics.ActiveReports.Label

    ''' <summary>
    ''' Runs once rendering is finished. The connection stays open until here because the reader
    ''' bound as DataSource needs it while records are printed.
    ''' </summary>
    Private Sub StampaDocumentoA5Doppio_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd
        Logo1.Image = Nothing
        Logo1.Dispose()
        Logo1Full.Image = Nothing
        Logo1Full.Dispose()
        ConnessioneDBTMP.Close()
    End Sub

    Private Sub StampaDocumentoA5Doppio_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        ' The page counter is hidden only when the total page text is exactly 1. Val returns 0 for
        ' empty or non-numeric text, so in that case the counter stays visible.
        If Val(PagineTotali.Text) = 1 Then
            Pagine.Visible = False
        Else
            Pagine.Visible = True
        End If

        ' Errors while assigning images are skipped so that a missing image does not stop the
        ' report. On Error GoTo 0 below restores normal errors before the database is opened, so a
        ' connection failure is raised.
        On Error Resume Next

        Logo1Full.Image = Nothing
        Logo1.Image = Nothing

        ' Only one of the two logo pictures is visible: the full-width one or the normal one.
        If g_LogoFullAzienda = True Then
            Logo1Full.Image = g_LogoAzienda
            Logo1Full.Visible = True
            Logo1.Visible = False
        Else
            Logo1.Image = g_LogoAzienda
            Logo1.Visible = True
            Logo1Full.Visible = False
        End If

        If g_EsistenzaImmagineFinePaginaDocumenti = True Then
            ImmagineFinePaginaDocumentiA5.Image = g_ImmagineFineDocumentiA5
            ImmagineFinePaginaDocumentiA5.Visible = True
        End If

        On Error GoTo 0
        ConnessioneDBTMP.ConnectionString = g_StringaConnessioneDB
        ConnessioneDBTMP.Open()

        ' The customer code is filled only when the form field has text and is disabled. Its
        ' visibility then follows a stored option keyed by the document code.
        If F_Documenti.CodiceAnagrafica.Text <> "" And F_Documenti.CodiceAnagrafica.Enabled = False Then
            CodiceAnagrafica.Text = "cod. " & F_Documenti.CodiceAnagrafica.Text
            CodiceAnagrafica.Visible = Converti10(LeggiVarInteger("F_OpzioniStampaDocumento_StampaCodiceAnagrafica_" & F_Documenti.CodiceDocumento.Text))
        End If

        ' The index is passed through Val and then converted to text before it is concatenated.
        ' For example, "12" gives "12", and non-numeric text gives "0". Rows come back sorted by
        ' their own Indice.
        sqlString = "Select * FROM TabellaRighe Where IndiceDocumento = " & CType(Val(F_Documenti.Indice.Text), String) & " ORDER BY Indice"
        Dim sqlCommand As New MySqlCommand(sqlString, ConnessioneDBTMP)
        ' Each row of the reader becomes one detail record. The reader is not closed here; closing
        ' the connection in ReportEnd ends it.
        reader = sqlCommand.ExecuteReader()
        DataSource = reader

        If Val(PagineTotali.Text) = 1 Then
            Pagine.Visible = False
        Else
            Pagine.Visible = True
        End If

        ' For a fiscal receipt, GroupFooter1 is shown, the column heading is rewritten, the VAT
        ' code column is hidden, and quantity and price columns are moved to the Ric template
        ' positions. Any other type shows ReportFooter1 instead.
        If F_Documenti.TipologiaParametriDocumento.Text = "Ricevuta Fiscale" Then
            GroupFooter1.Visible = True
            Label3.Text = "DESCRIZIONE                                                                        Q.TA'           IMPORTO         TOTALE"
            CodiceIva1.Visible = False
            Qta1.Left = Qta1Ric.Left
            PrezzoUnitario1.Width = PrezzoUnitario1Ric.Width
            PrezzoUnitario1.Left = PrezzoUnitario1Ric.Left
            PrezzoTotale1.Width = PrezzoTotale1Ric.Width
            PrezzoTotale1.Left = PrezzoTotale1Ric.Left
        Else
            ReportFooter1.Visible = True
        End If

        Dim MessaggioFineDocumento As String

        ' Both message boxes get the same text, so the message appears whichever footer is
        ' visible. When the option is off, both are cleared.
        If F_Documenti.AbilitaMessaggioFineDocumento.Checked = True Then
            MessaggioFineDocumento = TrovaParametriDocumento(F_Documenti.CodiceDocumento.Text, "MessaggioFineDocumento")
            MessaggioFineDocumento3.Text = MessaggioFineDocumento
            MessaggioFineDocumento1.Text = MessaggioFineDocumento
        Else
            MessaggioFineDocumento3.Text = ""
            MessaggioFineDocumento1.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Repeats the page counter check each time the page header prints, so visibility follows the
    ''' text PagineTotali holds at that moment.
    ''' </summary>
    Private Sub PageHeader1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader1.BeforePrint

        If Val(PagineTotali.Text) = 1 Then
            Pagine.Visible = False
        Else
            Pagine.Visible = True
        End If


    End Sub

    ''' <summary>
    ''' CaricaIntestazione runs first, and the fields below are then set on every page header.
    ''' </summary>
    Private Sub PageHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader1.Format
        CaricaIntestazione()

        ' When the logo is not printed, all seven header lines are moved to 0.07 so they take the
        ' space the logo would use.
        If g_EsistenzaLogoAzienda = True And g_VisualizzaLogoInStampaDocumenti = True Then
            Logo1.Left = 0.07
            Logo1.Top = 0.13
        Else
            Logo1.Visible = False
            Intestazione1_1.Left = 0.07
            Intestazione1_2.Left = 0.07
            Intestazione1_3.Left = 0.07
            Intestazione1_4.Left = 0.07
            Intestazione1_5.Left = 0.07
            Intestazione1_6.Left = 0.07
            Intestazione1_7.Left = 0.07
        End If

        Intestazione1_1.Text = g_RagioneSocialeInseritaInConfigurazioni
        Intestazione1_2.Text = g_IndirizzoInseritoInConfigurazioni
        Intestazione1_3.Text = g_CapInseritoInConfigurazioni & " " & g_ComuneInseritoInConfigurazioni & " (" & g_ProvinciaInseritaInConfigurazioni & ")  " & g_NazioneInseritoInConfigurazioni
        Intestazione1_4.Text = "P.Iva " & g_PartitaIvaInseritaInConfigurazioni & " - C.F. " & g_CodiceFiscaleInseritoInConfigurazioni
        Intestazione1_5.Text = g_Riga1InseritoInConfigurazioni
        Intestazione1_6.Text = g_Riga2InseritoInConfigurazioni
        Intestazione1_7.Text = g_Riga3InseritoInConfigurazioni

        Cliente1_1.Text = F_Documenti.RagioneSociale.Text
        Cliente1_2.Text = F_Documenti.Indirizzo.Text

        ' The province is added in parentheses only when it is not blank.
        If Trim(F_Documenti.Provincia.Text) <> "" Then
            Cliente1_3.Text = F_Documenti.Cap.Text & " " & F_Documenti.Comune.Text & " (" & F_Documenti.Provincia.Text & ")"
        Else
            Cliente1_3.Text = F_Documenti.Cap.Text & " " & F_Documenti.Comune.Text
        End If

        Cliente1_4.Text = F_Documenti.Stato.Text

        ' With both values present the line reads "P.Iva X - C.F. Y". With only the fiscal code it
        ' reads "C.F. Y".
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

        Dim FormatoNumerazioneDocumenti As String

        FormatoNumerazioneDocumenti = g_FormatoNumerazioneDocumenti

        ' The year comes from parsing the document date text. In "N.ro/AA", Mid from position 3
        ' keeps the last two digits of a four-digit year. For number 15 and series A this gives
        ' "N° 15/" followed by those two digits and "A". A format not listed here leaves
        ' NumeroDocumento1 unchanged.
        Select Case FormatoNumerazioneDocumenti
            Case "N.ro"
                NumeroDocumento1.Text = "N° " & F_Documenti.NumeroDocumento.Text & F_Documenti.SerieDocumento.Text
            Case "N.ro/AAAA"
                NumeroDocumento1.Text = "N° " & F_Documenti.NumeroDocumento.Text & "/" & Year(DateValue(F_Documenti.DataDocumento.Text)) & F_Documenti.SerieDocumento.Text
            Case "N.ro/AA"
                NumeroDocumento1.Text = "N° " & F_Documenti.NumeroDocumento.Text & "/" & Mid(CStr(Year(DateValue(F_Documenti.DataDocumento.Text))), 3, 4) & F_Documenti.SerieDocumento.Text
        End Select

        DataDocumento1.Text = F_Documenti.DataDocumento.Text

        ' The page footer and its image are shown only when both the display option and the
        ' image's existence flag are set.
        If g_VisualizzaImmagineFinePaginaInDocumenti = True And g_EsistenzaImmagineFinePaginaDocumentiA5 = True Then
            PageFooter1.Visible = True
            ImmagineFinePaginaDocumentiA5.Visible = True
        Else
            PageFooter1.Visible = False
            ImmagineFinePaginaDocumentiA5.Visible = False
        End If

    End Sub
End Class
