' Handles the clicks, keys and mouse moves on the Griglia grid and the date-filter controls of the
' sent-invoice form. In the grid, the clicked column picks the action: column 2 shows the row's
' ID, column 8 downloads an outcome file through LanvaNix_Hub1 and opens it in F_AnteprimaXML with
' a stylesheet chosen from column 14, column 10 opens a PDF link in the browser, column 11 emails
' a courtesy copy, and column 12 toggles a check. The Dal, Al, Mese and Anno controls share the
' NonFareSelectedIndexChanged flag and g_DataSelezionata, and each change of the period ends by
' calling AggiornaGriglia to reload the grid.
Partial Public Class F_FEInviate
    Inherits System.Windows.Forms.Form

    Private Sub Griglia_Click(sender As Object, e As EventArgs) Handles Griglia.Click

        ' Any runtime error skips to the next statement, so a failed download or parse still
        ' reaches the cursor resets further down.
        On Error Resume Next

        Dim nomexslt As String

        Dim Filtro As com.welretec.ElectronicInvoiceLegalStorageStatusFilter
        Dim Stato2 As com.welretec.ElectronicInvoiceLegalStorageStatusResponse

        Dim Richiesta As New com.welretec.FileInvoice
        Dim Stato As New com.welretec.FileOutcome
        Dim Mail As New com.welretec.SendEmail

        Dim sFileXMLDaAprire As String

        Dim sFileName As String
        Dim IdFatturaXMLTemp As String

        Filtro = New com.welretec.ElectronicInvoiceLegalStorageStatusFilter
        Stato2 = New com.welretec.ElectronicInvoiceLegalStorageStatusResponse

        ' Timestamp at one-second resolution, so two clicks within the same second reuse the same
        ' temporary file name.
        IdFatturaXMLTemp = "XMLTemp-" & Format(Now, "ddMMyyyyHHmmss") & ".xml"

        nomexslt = ""

        ' Leaves when no row is selected or the grid has at most one column, before any column
        ' index below is read.
        If Griglia.SelectedRows.Count = 0 Or Griglia.ColumnCount <= 1 Then Exit Sub 'gestione errore new%
        FunzioniGenerali.AggiornaCSSPerVisualizzazioneXML(g_CartellaCondivisaFileTemporanei, "Tutti")

        If Griglia.CurrentCellAddress.X = 2 Then
            MsgBox("ID SdI: " & Griglia.Rows(Griglia.CurrentRow.Index).Cells(1).FormattedValue, MsgBoxStyle.Information)
        End If

        If Griglia.CurrentCellAddress.X = 8 Then
            If Griglia.Rows(Griglia.CurrentRow.Index).Cells(9).FormattedValue <> "" Then
                ' Mid with length Len-1 drops the last character of the status text, so "Ricevuta
                ' di consegna." becomes the prompt "Visualizzare il file della ricevuta di
                ' consegna?".
                If MsgBox("Visualizzare il file della " & Mid(LCase(Griglia.Rows(Griglia.CurrentRow.Index).Cells(8).FormattedValue), 1, Len(Griglia.Rows(Griglia.CurrentRow.Index).Cells(8).FormattedValue) - 1) & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then

                    Me.Cursor = Cursors.WaitCursor

                    ' Column 9 holds the outcome id sent to the service; an empty value skipped
                    ' this whole block above.
                    Stato.IdOutcome = Griglia.Rows(Griglia.CurrentRow.Index).Cells(9).FormattedValue 'indexId

                    ' The service is called once for the file name and again below for the file
                    ' bytes, both with the same Stato request.
                    sFileName = LanvaNix_Hub1.GetFileElectronicInvoiceOutcome(Autentificazione, Stato).Filename

                    Dim xmlDoc As System.Xml.XmlDocument

                    ' The raw bytes are written to disk and reloaded as an XmlDocument so InnerXml
                    ' yields the document as text for the header check below.
                    System.IO.File.WriteAllBytes(g_CartellaCondivisaFileTemporanei & "\" & IdFatturaXMLTemp, LanvaNix_Hub1.GetFileElectronicInvoiceOutcome(Autentificazione, Stato).File)
                    xmlDoc = New System.Xml.XmlDocument
                    xmlDoc.Load(g_CartellaCondivisaFileTemporanei & "\" & IdFatturaXMLTemp)

                    sFileXMLDaAprire = xmlDoc.InnerXml
                    ' Column 14 holds the outcome type, and it picks both the stylesheet file and
                    ' the processing instruction inserted after the XML declaration; any unknown
                    ' type falls back to the NE stylesheet.
                    Select Case Griglia.Rows(Griglia.CurrentRow.Index).Cells(14).FormattedValue
                        Case "NE_ACCETTAZIONE"
                            ' The declaration is exactly 38 characters long and is compared
                            ' case-insensitively, so Mid(..., 39) is the rest of the document. If
                            ' the text starts differently, no stylesheet instruction is inserted,
                            ' but nomexslt is still set.
                            If LCase(Mid(sFileXMLDaAprire, 1, 38)) = LCase("<?xml version=""1.0"" encoding=""utf-8""?>") Then
                                sFileXMLDaAprire = "<?xml version=""1.0"" encoding=""utf-8""?>" & vbCr & "<?xml-stylesheet type='text/xsl' href='NE_v1_0.xsl'?>" & vbCr & Mid(sFileXMLDaAprire, 39)
                            End If
                            nomexslt = "NE_v1_0.xsl"
                        Case "NS"
                            If LCase(Mid(sFileXMLDaAprire, 1, 38)) = LCase("<?xml version=""1.0"" encoding=""utf-8""?>") Then
                                sFileXMLDaAprire = "<?xml version=""1.0"" encoding=""utf-8""?>" & vbCr & "<?xml-stylesheet type='text/xsl' href='NS_v1_1.xsl'?>" & vbCr & Mid(sFileXMLDaAprire, 39)
                            End If
                            nomexslt = "NS_v1_1.xsl"
                        Case "RC"
                            If LCase(Mid(sFileXMLDaAprire, 1, 38)) = LCase("<?xml version=""1.0"" encoding=""utf-8""?>") Then
                                sFileXMLDaAprire = "<?xml version=""1.0"" encoding=""utf-8""?>" & vbCr & "<?xml-stylesheet type='text/xsl' href='RC_v1_1.xsl'?>" & vbCr & Mid(sFileXMLDaAprire, 39)
                            End If
                            nomexslt = "RC_v1_1.xsl"
                        Case "MC"
                            If LCase(Mid(sFileXMLDaAprire, 1, 38)) = LCase("<?xml version=""1.0"" encoding=""utf-8""?>") Then
                                sFileXMLDaAprire = "<?xml version=""1.0"" encoding=""utf-8""?>" & vbCr & "<?xml-stylesheet type='text/xsl' href='MC_v1_1.xsl'?>" & vbCr & Mid(sFileXMLDaAprire, 39)
                            End If
                            nomexslt = "MC_v1_1.xsl"
                        Case "DT"
                            If LCase(Mid(sFileXMLDaAprire, 1, 38)) = LCase("<?xml version=""1.0"" encoding=""utf-8""?>") Then
                                sFileXMLDaAprire = "<?xml version=""1.0"" encoding=""utf-8""?>" & vbCr & "<?xml-stylesheet type='text/xsl' href='DT_v1_0.xsl'?>" & vbCr & Mid(sFileXMLDaAprire, 39)
                            End If
                            nomexslt = "DT_v1_0.xsl"
                        Case Else
                            If LCase(Mid(sFileXMLDaAprire, 1, 38)) = LCase("<?xml version=""1.0"" encoding=""utf-8""?>") Then
                                sFileXMLDaAprire = "<?xml version=""1.0"" encoding=""utf-8""?>" & vbCr & "<?xml-stylesheet type='text/xsl' href='NE_v1_0.xsl'?>" & vbCr & Mid(sFileXMLDaAprire, 39)
                            End If
                            nomexslt = "NE_v1_0.xsl"
                    End Select

                    ' Mid is 1-based, so for "abc.xml" (length 7) Mid(s, 4, 4) is ".xml". Any
                    ' other name gets ".xml" appended so the preview treats it as XML.
                    If Mid(sFileName, sFileName.Length - 3, 4) <> ".xml" Then
                        System.IO.File.WriteAllText(g_CartellaCondivisaFileTemporanei & "\" & sFileName & ".xml", sFileXMLDaAprire)
                        sFileName = sFileName & ".xml"
                    Else
                        System.IO.File.WriteAllText(g_CartellaCondivisaFileTemporanei & "\" & sFileName, sFileXMLDaAprire)
                    End If

                    If System.IO.File.Exists(g_CartellaCondivisaFileTemporanei & "\" & sFileName) = True Then

                        ' Disposing the default instance first makes the next access to
                        ' F_AnteprimaXML create a fresh form, so each preview starts clean.
                        F_AnteprimaXML.Dispose()
                        ' The stylesheet path is looked up in the same shared temporary folder
                        ' that AggiornaCSSPerVisualizzazioneXML refreshed at the start.
                        F_AnteprimaXML.CSS.Text = g_CartellaCondivisaFileTemporanei & "\" & nomexslt 'Nome XSLT da utilizzare per la visualizzazione xml
                        F_AnteprimaXML.FileDaVisualizzare.Text = g_CartellaCondivisaFileTemporanei & "\" & sFileName ' Imposto il percorso e il nome del file da visualizzare
                        ' CaricaXML reads the CSS and FileDaVisualizzare fields, so both must be
                        ' set before it is called.
                        F_AnteprimaXML.CaricaXML()
                        F_AnteprimaXML.Show()
                    End If
                    Me.Cursor = Cursors.Default
                End If

            End If
        End If

        If Griglia.CurrentCellAddress.X = 10 Then

            Me.Cursor = Cursors.WaitCursor
            If VersioneOriginale.Checked Then
                ' The link is built from CriptaPartitaIvaFE of the configured VAT number and the
                ' id in column 0. The VersioneOriginale check only switches the final segment
                ' between ORI-PDF and AS-PDF.
                Diagnostics.Process.Start("https://www.fatturab2b.it/pdfxml/I/" & CriptaPartitaIvaFE(g_PartitaIvaInseritaInConfigurazioni) & "/" & Griglia.Rows(Griglia.CurrentRow.Index).Cells(0).FormattedValue & "/ORI-PDF")
            Else
                Diagnostics.Process.Start("https://www.fatturab2b.it/pdfxml/I/" & CriptaPartitaIvaFE(g_PartitaIvaInseritaInConfigurazioni) & "/" & Griglia.Rows(Griglia.CurrentRow.Index).Cells(0).FormattedValue & "/AS-PDF")
            End If
            Me.Cursor = Cursors.Default
        End If

        If Griglia.CurrentCellAddress.X = 11 Then
            ' A courtesy copy is offered only when column 8 shows one of these three exact outcome
            ' texts; any other status ignores the click.
            If Griglia.Rows(Griglia.CurrentRow.Index).Cells(8).FormattedValue = "Notifica di esito Accettazione." Or Griglia.Rows(Griglia.CurrentRow.Index).Cells(8).FormattedValue = "Ricevuta di consegna." Or Griglia.Rows(Griglia.CurrentRow.Index).Cells(8).FormattedValue = "Mancata consegna." Then
                If MsgBox("Inviare una copia della fattura al cessionario tramite email?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then

                    Dim Destinatario As String

                    Me.Cursor = Cursors.WaitCursor

                    ' The prompt is pre-filled with an email found from columns 17 and 18.
                    ' Cancelling returns an empty string, which fails the format check, so nothing
                    ' is sent.
                    Destinatario = InputBox("Inserire l'indirizzo al quale inviare la fattura di cortesia:", "Invio Fattura Cortesia", TrovaEmailAnagraficaDaPIvaCF(Griglia.Rows(Griglia.CurrentRow.Index).Cells(17).FormattedValue, Griglia.Rows(Griglia.CurrentRow.Index).Cells(18).FormattedValue))

                    If FunzioniGenerali.FormatoEmailCorretto(Trim(Destinatario)) = True Then

                        ' Sends the trimmed address together with columns 1, 16, 17, 18 and 6 and
                        ' the configured company name and VAT number.
                        FunzioniGenerali.InviaFatturaDiCortesiaTramiteEmail(Griglia.Rows(Griglia.CurrentRow.Index).Cells(1).FormattedValue, g_RagioneSocialeInseritaInConfigurazioni, g_PartitaIvaInseritaInConfigurazioni, Griglia.Rows(Griglia.CurrentRow.Index).Cells(16).FormattedValue, Griglia.Rows(Griglia.CurrentRow.Index).Cells(17).FormattedValue, Griglia.Rows(Griglia.CurrentRow.Index).Cells(18).FormattedValue, Trim(Destinatario), Griglia.Rows(Griglia.CurrentRow.Index).Cells(6).FormattedValue, "BelneNix")

                        ' Lets the form repaint before the modal confirmation appears.
                        Application.DoEvents()
                        MsgBox("Email inviata correttamente!", MsgBoxStyle.Information)

                    End If
                    Me.Cursor = Cursors.Default
                End If
            End If
        End If

        On Error GoTo 0
    End Sub

    Private Sub Griglia_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Griglia.CellContentClick

        On Error Resume Next

        ' Column 12 is toggled by hand. A cell whose Value is Nothing compares equal to False in
        ' VB, so an unset check becomes True on the first click.
        If Griglia.CurrentCell.ColumnIndex = 12 Then
            If Griglia.CurrentCell.Value = False Then
                Griglia.CurrentCell.Value = True
            Else
                Griglia.CurrentCell.Value = False
            End If
            ' Clearing the selection afterwards stops the toggled row from staying highlighted.
            Griglia.ClearSelection()
        End If

        On Error GoTo 0
    End Sub

    Private Sub Griglia_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Griglia.KeyPress
        ' The key character code 27 matches Keys.Escape, so Esc deselects all rows.
        If Asc(e.KeyChar) = Keys.Escape Then Griglia.ClearSelection()
    End Sub

    Private Sub Griglia_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles Griglia.CellMouseLeave
        ' While CompressioneFileIncorso is set, the cursor is left as it is instead of being
        ' reset.
        If CompressioneFileIncorso = True Then Exit Sub
        Cursor = Cursors.Default
    End Sub

    Private Sub Griglia_CellMouseMove(sender As Object, e As DataGridViewCellMouseEventArgs) Handles Griglia.CellMouseMove
        If CompressioneFileIncorso = True Then Exit Sub
        ' Columns 2, 8, 10 and 11 react in Griglia_Click, 12 (the check) in Griglia_CellContentClick.
        If e.ColumnIndex = 2 Or e.ColumnIndex = 8 Or e.ColumnIndex = 10 Or e.ColumnIndex = 11 Or e.ColumnIndex = 12 Then
            Cursor = Cursors.Hand
        End If
    End Sub

    Private Sub MeseCorrente_Click(sender As Object, e As EventArgs) Handles MeseCorrente.Click

        ' The flag makes Anno_SelectedIndexChanged exit early while Anno.Text is assigned, so the
        ' period is not recomputed and the grid is refreshed only once, at the end.
        NonFareSelectedIndexChanged = True
        ' The month is not zero-padded, so March gives "01/3/" followed by the year, and the last
        ' day comes from GiorniMese.
        Dal.Text = "01/" & Now.Month & "/" & Now.Year
        Al.Text = GiorniMese(Now.Month, Now.Year) & "/" & Now.Month & "/" & Now.Year
        Mese.Text = ConvertiMeseInStringa(Now.Month)
        Anno.Text = Now.Year
        NonFareSelectedIndexChanged = False
        AggiornaGriglia()

    End Sub

    Private Sub LabelDal_Click(sender As Object, e As EventArgs) Handles LabelDal.Click

        On Error Resume Next

        ' The current value seeds the calendar, and F_Calendario reports back through the same
        ' global; an empty result means nothing was chosen and the field is kept.
        g_DataSelezionata = Dal.Text
        F_Calendario.ShowDialog()

        If g_DataSelezionata <> "" Then
            Dal.Text = g_DataSelezionata
            AggiornaGriglia()
        End If
        ' Returning focus runs Dal_GotFocus, which hides the label and selects the text.
        Dal.Focus()

        On Error GoTo 0

    End Sub

    Private Sub Dal_GotFocus(sender As Object, e As EventArgs) Handles Dal.GotFocus
        ' LabelDal sits over the empty field as a clickable prompt, so it is hidden as soon as the
        ' field gains focus.
        LabelDal.Visible = False
        If Dal.Text <> "" Then Dal.SelectAll()
    End Sub

    Private Sub Dal_LostFocus(sender As Object, e As EventArgs) Handles Dal.LostFocus

        If Dal.Text = "" Then
            LabelDal.Visible = True
        Else
            LabelDal.Visible = False
        End If

        ' Typed text is normalised by ConvertiInData, and anything IsDateCris rejects is cleared,
        ' so Dal holds either a valid date or nothing.
        Dal.Text = FunzioniGenerali.ConvertiInData(Dal.Text)

        If IsDateCris(Dal.Text) = False Then Dal.Text = ""

    End Sub

    Private Sub Dal_TextChanged(sender As Object, e As EventArgs) Handles Dal.TextChanged

        ' The label shows only when the field is both empty and unfocused, for example after
        ' ResetDalAl clears it.
        If Dal.Text = "" And Dal.Focused = False Then
            LabelDal.Visible = True
        Else
            LabelDal.Visible = False
        End If

    End Sub

    Private Sub LabelAl_Click(sender As Object, e As EventArgs) Handles LabelAl.Click

        On Error Resume Next

        ' Same calendar round trip as LabelDal_Click, applied to the end date.
        g_DataSelezionata = Al.Text
        F_Calendario.ShowDialog()

        If g_DataSelezionata <> "" Then
            Al.Text = g_DataSelezionata
            AggiornaGriglia()
        End If
        Al.Focus()

        On Error GoTo 0

    End Sub

    Private Sub Al_GotFocus(sender As Object, e As EventArgs) Handles Al.GotFocus
        LabelAl.Visible = False
        If Al.Text <> "" Then Al.SelectAll()
    End Sub

    Private Sub Al_LostFocus(sender As Object, e As EventArgs) Handles Al.LostFocus

        If Al.Text = "" Then
            LabelAl.Visible = True
        Else
            LabelAl.Visible = False
        End If

        ' Same normalise-then-validate rule as Dal_LostFocus: an invalid end date is cleared.
        Al.Text = FunzioniGenerali.ConvertiInData(Al.Text)

        If IsDateCris(Al.Text) = False Then Al.Text = ""

    End Sub

    Private Sub Al_TextChanged(sender As Object, e As EventArgs) Handles Al.TextChanged

        If Al.Text = "" And Al.Focused = False Then
            LabelAl.Visible = True
        Else
            LabelAl.Visible = False
        End If

    End Sub
    Private Sub ResetDalAl_Click(sender As Object, e As EventArgs) Handles ResetDalAl.Click

        ' Blanking Anno would otherwise fire Anno_SelectedIndexChanged and refresh the grid a
        ' second time.
        NonFareSelectedIndexChanged = True
        Dal.Text = ""
        Al.Text = ""
        Mese.Text = ""
        Anno.Text = ""
        NonFareSelectedIndexChanged = False

        AggiornaGriglia()

    End Sub

    Private Sub Anno_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Anno.SelectedIndexChanged

        ' Skips the handler while code is setting the filter fields itself.
        If NonFareSelectedIndexChanged = True Then Exit Sub

        ' Clearing the year clears the whole period, including the month.
        If Anno.Text = "" Then
            Dal.Text = ""
            Al.Text = ""
            Mese.Text = ""
        Else
            If Mese.Text <> "" Then
                Select Case Mese.Text
                    Case "Gennaio"
                        Dal.Text = "01/01/" & Anno.Text
                        Al.Text = "31/01/" & Anno.Text
                    Case "Febbraio"
                        Dal.Text = "01/02/" & Anno.Text
                        ' Only February asks GiorniMese for its length, so leap years give 29; the
                        ' other months use fixed last days.
                        Al.Text = GiorniMese(2, Anno.Text) & "/02/" & Anno.Text
                    Case "Marzo"
                        Dal.Text = "01/03/" & Anno.Text
                        Al.Text = "31/03/" & Anno.Text
                    Case "Aprile"
                        Dal.Text = "01/04/" & Anno.Text
                        Al.Text = "30/04/" & Anno.Text
                    Case "Maggio"
                        Dal.Text = "01/05/" & Anno.Text
                        Al.Text = "31/05/" & Anno.Text
                    Case "Giugno"
                        Dal.Text = "01/06/" & Anno.Text
                        Al.Text = "30/06/" & Anno.Text
                    Case "Luglio"
                        Dal.Text = "01/07/" & Anno.Text
                        Al.Text = "31/07/" & Anno.Text
                    Case "Agosto"
                        Dal.Text = "01/08/" & Anno.Text
                        Al.Text = "31/08/" & Anno.Text
                    Case "Settembre"
                        Dal.Text = "01/09/" & Anno.Text
                        Al.Text = "30/09/" & Anno.Text
                    Case "Ottobre"
                        Dal.Text = "01/10/" & Anno.Text
                        Al.Text = "31/10/" & Anno.Text
                    Case "Novembre"
                        Dal.Text = "01/11/" & Anno.Text
                        Al.Text = "30/11/" & Anno.Text
                    Case "Dicembre"
                        Dal.Text = "01/12/" & Anno.Text
                        Al.Text = "31/12/" & Anno.Text
                End Select
            Else
                ' With no month chosen, the period covers the whole year, from 01/01 to 31/12.
                Dal.Text = "01/01/" & Anno.Text
                Al.Text = "31/12/" & Anno.Text
            End If
        End If

        AggiornaGriglia()

    End Sub

    Private Sub Dal_DoubleClick(sender As Object, e As EventArgs) Handles Dal.DoubleClick

        On Error Resume Next

        g_DataSelezionata = Dal.Text
        F_Calendario.ShowDialog()

        If g_DataSelezionata <> "" Then

            Dal.Text = g_DataSelezionata

            ' Keeps the period ordered: a start date after the current end date pulls the end
            ' forward to the same day. The check runs only when Al already holds a valid date.
            If IsDateCris(Al.Text) = True Then
                If DateValue(Dal.Text) > DateValue(Al.Text) Then Al.Text = Dal.Text
            End If
        End If

        ' Unlike LabelDal_Click, the grid is refreshed even when the calendar returns no date.
        AggiornaGriglia()

        On Error GoTo 0

    End Sub

    Private Sub Al_DoubleClick(sender As Object, e As EventArgs) Handles Al.DoubleClick

        On Error Resume Next

        g_DataSelezionata = Al.Text
        F_Calendario.ShowDialog()

        If g_DataSelezionata <> "" Then

            Al.Text = g_DataSelezionata

            If IsDateCris(Dal.Text) = True Then
                ' Mirror of Dal_DoubleClick: an end date before the start date moves the start
                ' back to it.
                If DateValue(Al.Text) < DateValue(Dal.Text) Then Dal.Text = Al.Text
            End If
        End If


        AggiornaGriglia()

        On Error GoTo 0

    End Sub

End Class
