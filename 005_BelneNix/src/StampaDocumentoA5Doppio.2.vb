' Prints one document from TabellaRighe as an ActiveReports report in which most layout controls
' come in pairs (Logo1/Logo2, Qta1/Qta2, MessaggioFineDocumento1 to 4), and each pair is filled
' with the same values. ReportStart sets logos and images, opens ConnessioneDBTMP, binds a
' MySqlDataReader of the document's rows as DataSource and switches the layout by document type.
' ReportEnd releases the pictures and closes the connection. The connection must stay open for the
' whole run because the report reads the rows from the open reader.
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document
Imports System.Drawing
Imports System.Drawing.Text
Imports MySql.Data.MySqlClient
Partial Public Class StampaDocumentoA5Doppio
    Inherits DataDynamics.ActiveReports.ActiveReport

    Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter

    Private WithEvents Label13 As DataDynamics.ActiveReports.Label
    Private WithEvents TextTotali4 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextLabelTotali4 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Line11 As DataDynamics.ActiveReports.Line
    Private WithEvents LabelTotale4 As DataDynamics.ActiveReports.Label
    Private WithEvents MessaggioFineDocumento4 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Totale4 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Pagamento4 As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' The six Ric text boxes are used only as layout templates: ReportStart copies their Left and
    ''' Width onto the quantity and price columns for a Ricevuta Fiscale.
    ''' </summary>
    Private WithEvents PrezzoUnitario2Ric As DataDynamics.ActiveReports.TextBox
    Private WithEvents PrezzoTotale2Ric As DataDynamics.ActiveReports.TextBox
    Private WithEvents Qta2Ric As DataDynamics.ActiveReports.TextBox
    Private WithEvents PrezzoUnitario1Ric As DataDynamics.ActiveReports.TextBox
    Private WithEvents PrezzoTotale1Ric As DataDynamics.ActiveReports.TextBox
    Private WithEvents Qta1Ric As DataDynamics.ActiveReports.TextBox
    Private WithEvents Label14 As DataDynamics.ActiveReports.Label
    Private WithEvents TextTotali3 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextLabelTotali3 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Line12 As DataDynamics.ActiveReports.Line
    Private WithEvents LabelTotale3 As DataDynamics.ActiveReports.Label
    Private WithEvents MessaggioFineDocumento3 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Totale3 As DataDynamics.ActiveReports.TextBox
    Private WithEvents Pagamento3 As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' These get an image and are made visible only when g_EsistenzaImmagineFinePaginaDocumenti is
    ''' True; otherwise this code leaves their visibility unchanged.
    ''' </summary>
    Private WithEvents ImmagineFinePaginaDocumentiA5_1 As DataDynamics.ActiveReports.Picture
    Private WithEvents ImmagineFinePaginaDocumentiA5_2 As DataDynamics.ActiveReports.Picture
    ''' <summary>
    ''' These are the alternatives to Logo1 and Logo2. ReportStart makes exactly one control of each
    ''' pair visible, chosen by g_LogoFullAzienda.
    ''' </summary>
    Private WithEvents Logo1Full As DataDynamics.ActiveReports.Picture
    Private WithEvents Logo2Full As DataDynamics.ActiveReports.Picture
    Private WithEvents CodiceAnagrafica As DataDynamics.ActiveReports.Label
    Private WithEvents Label15 As DataDynamics.ActiveReports.Label

    ''' <summary>
    ''' Runs after the last record has been read. Closing ConnessioneDBTMP here, and not in
    ''' ReportStart, keeps the reader bound as DataSource usable for the whole run.
    ''' </summary>
    Private Sub StampaDocumentoA5Doppio_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd

        ' Image is set to Nothing before each Dispose so the control drops its reference to the
        ' global image it was given in ReportStart.
        Logo1.Image = Nothing
        Logo1.Dispose()

        Logo2.Image = Nothing
        Logo2.Dispose()

        Logo1Full.Image = Nothing
        Logo1Full.Dispose()

        Logo2Full.Image = Nothing
        Logo2Full.Dispose()

        ImmagineFinePaginaDocumentiA5_1.Image = Nothing
        ImmagineFinePaginaDocumentiA5_1.Dispose()

        ImmagineFinePaginaDocumentiA5_2.Image = Nothing
        ImmagineFinePaginaDocumentiA5_2.Dispose()

        ConnessioneDBTMP.Close()


    End Sub

    Private Sub StampaDocumentoA5Doppio_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart


        ' Val gives 0 for empty or non-numeric text. So an unset PagineTotali shows the page
        ' labels, and only an exact count of 1 hides them.
        If Val(PagineTotali.Text) = 1 Then
            Pagine1.Visible = False
            Pagine2.Visible = False
        Else
            Pagine1.Visible = True
            Pagine2.Visible = True
        End If

        'ASSEGNAZIONE LOGHI
        On Error Resume Next
        ' Each image is cleared first, so an assignment that fails under Resume Next leaves the
        ' control empty.
        Logo1Full.Image = Nothing
        Logo1.Image = Nothing

        Logo2Full.Image = Nothing
        Logo2.Image = Nothing

        If g_LogoFullAzienda = True Then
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


        If g_EsistenzaImmagineFinePaginaDocumenti = True Then
            ImmagineFinePaginaDocumentiA5_1.Image = g_ImmagineFineDocumentiA5
            ImmagineFinePaginaDocumentiA5_1.Visible = True

            ImmagineFinePaginaDocumentiA5_2.Image = g_ImmagineFineDocumentiA5
            ImmagineFinePaginaDocumentiA5_2.Visible = True
        End If

        On Error GoTo 0
        ConnessioneDBTMP.ConnectionString = g_StringaConnessioneDB
        ConnessioneDBTMP.Open()
        ' The code shown only prints when the field is filled and also disabled. Its visibility is
        ' taken from a stored option keyed by the document's CodiceDocumento.
        If F_Documenti.CodiceAnagrafica.Text <> "" And F_Documenti.CodiceAnagrafica.Enabled = False Then
            CodiceAnagrafica.Text = "cod. " & F_Documenti.CodiceAnagrafica.Text
            CodiceAnagrafica.Visible = Converti10(LeggiVarInteger("F_OpzioniStampaDocumento_StampaCodiceAnagrafica_" & F_Documenti.CodiceDocumento.Text))
        End If
        ' Val turns the index text into a number. For example, "12" gives IndiceDocumento = 12,
        ' and text that is not a number gives 0. Ordering by Indice keeps the rows in their stored
        ' order.
        sqlString = "Select * FROM TabellaRighe Where IndiceDocumento = " & Val(F_Documenti.Indice.Text) & " ORDER BY Indice"
        Dim cmd As MySqlCommand = New MySqlCommand(sqlString, ConnessioneDBTMP)
        reader = cmd.ExecuteReader()
        DataSource = reader

        ' Repeats the page-count check from the start of this method, after the data source has
        ' been bound.
        If Val(PagineTotali.Text) = 1 Then
            Pagine1.Visible = False
            Pagine2.Visible = False
        Else
            Pagine1.Visible = True
            Pagine2.Visible = True
        End If


        ' A Ricevuta Fiscale uses GroupFooter1, headers without the VAT column and hidden
        ' CodiceIva fields. For the quantity only Left is copied; for the two price columns both
        ' Left and Width are copied. Any other type shows ReportFooter1 instead.
        If F_Documenti.TipologiaParametriDocumento.Text = "Ricevuta Fiscale" Then
            GroupFooter1.Visible = True
            Label3.Text = "DESCRIZIONE                                                                        Q.TA'           IMPORTO         TOTALE"
            Label9.Text = "DESCRIZIONE                                                                        Q.TA'           IMPORTO         TOTALE"
            CodiceIva1.Visible = False
            CodiceIva2.Visible = False

            Qta1.Left = Qta1Ric.Left
            PrezzoUnitario1.Width = PrezzoUnitario1Ric.Width
            PrezzoUnitario1.Left = PrezzoUnitario1Ric.Left
            PrezzoTotale1.Width = PrezzoTotale1Ric.Width
            PrezzoTotale1.Left = PrezzoTotale1Ric.Left

            Qta2.Left = Qta2Ric.Left
            PrezzoUnitario2.Width = PrezzoUnitario2Ric.Width
            PrezzoUnitario2.Left = PrezzoUnitario2Ric.Left
            PrezzoTotale2.Width = PrezzoTotale2Ric.Width
            PrezzoTotale2.Left = PrezzoTotale2Ric.Left
        Else
            ReportFooter1.Visible = True
        End If

        If F_Documenti.AbilitaMessaggioFineDocumento.Checked = True Then
            ' The message is fetched once and copied into all four boxes. The Else branch clears
            ' them, so no designer text is printed when the option is off.
            Dim MessaggioDiFine As String = TrovaParametriDocumento(F_Documenti.CodiceDocumento.Text, "MessaggioFineDocumento")
            MessaggioFineDocumento1.Text = MessaggioDiFine
            MessaggioFineDocumento2.Text = MessaggioDiFine
            MessaggioFineDocumento3.Text = MessaggioDiFine
            MessaggioFineDocumento4.Text = MessaggioDiFine
        Else
            MessaggioFineDocumento1.Text = ""
            MessaggioFineDocumento2.Text = ""
            MessaggioFineDocumento3.Text = ""
            MessaggioFineDocumento4.Text = ""
        End If


    End Sub

    ''' <summary>
    ''' Re-evaluated at every page header, so label visibility follows the value PagineTotali holds
    ''' when each page is printed.
    ''' </summary>
    Private Sub PageHeader1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader1.BeforePrint
        If Val(PagineTotali.Text) = 1 Then
            Pagine1.Visible = False
            Pagine2.Visible = False
        Else
            Pagine1.Visible = True
            Pagine2.Visible = True
        End If


    End Sub

End Class
