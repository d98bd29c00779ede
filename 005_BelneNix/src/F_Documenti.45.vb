' Lays out the customer-details area of the document form for the chosen customer type: company,
' public administration or private person. It also fetches company data by VAT number from web
' services, applies a percentage discount to every row price, and checks the simplified-invoice
' VAT number and tax code as they are typed. It copies the transport fields from the latest
' document of the same code, and keeps the discount, withholding and Enasarco percentages between
' 0 and 100. Every path that changes the document's totals ends in CalcolaTotali, and edits set
' Modificato. The layout is rebuilt by AggiornaSituazioneTipologiaCliente whenever any of the
' three type options changes.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Runtime.InteropServices

Partial Public Class F_Documenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the field layout for whichever type option is checked. The three blocks are
    ''' separate If tests, not ElseIf, so if more than one option were checked the later block would
    ''' win. If none is checked, only the TabStop lines at the end run. Fields that a type does not
    ''' use are moved to PosizioneNascosta instead of being hidden, so they keep their text and
    ''' values.
    ''' </summary>
    Sub AggiornaSituazioneTipologiaCliente()

        ' Each label sits 1 px right of and 3 px below its field, e.g. field (3,53) gives label
        ' (4,56). RagioneSociale and Cognome share the same slot, so their label points are equal.
        Dim PosizioneCognome As New Point(3, 53)
        Dim PosizioneLabelRagioneSociale As New Point(4, 56)
        Dim PosizioneLabelCognome As New Point(4, 56)

        Dim PosizioneNome As New Point(174, 53)
        Dim PosizioneLabelNome As New Point(175, 56)



        If AziendaPrivata.Checked = True Then

            ' The checked option is shown in bold and the other two in regular type, so the active
            ' type stands out.
            AziendaPrivata.Font = New Font("Arial", 9, FontStyle.Bold)
            UtentePrivato.Font = New Font("Arial", 9, FontStyle.Regular)
            PubblicaAmministrazione.Font = New Font("Arial", 9, FontStyle.Regular)


            LabelRagioneSociale.Location = PosizioneLabelRagioneSociale
            RagioneSociale.Location = PosizioneCognome
            LabelCognome.Location = PosizioneNascosta
            Cognome.Location = PosizioneNascosta
            LabelNome.Location = PosizioneNascosta
            Nome.Location = PosizioneNascosta

            ' A company shows the VAT number at the left (x=3) with the web-lookup button beside
            ' it at x=116. The tax code moves right to x=142 and is narrowed to 151 so both fit
            ' before CodiceUfficio at x=294.
            CodiceFiscale.Location = New Point(142, 121)
            LabelCodiceFiscale.Location = New Point(143, 123)
            CodiceFiscale.Width = 151
            LabelCodiceFiscale.Width = CodiceFiscale.Width - 3

            LabelPartitaIva.Location = New Point(4, 123)
            PartitaIva.Location = New Point(3, 121)
            AggiornaAnagraficaWebService.Location = New Point(116, 120)


            LabelCodiceUfficio.Location = New Point(295, 123)
            CodiceUfficio.Location = New Point(294, 121)


            CodiceFiscale.BackColor = Color.White
            LabelCodiceFiscale.BackColor = Color.White
            ' CodiceUfficio accepts 7 characters for a company; the public administration block
            ' sets 6 and the private block sets 7.
            CodiceUfficio.MaxLength = 7
            Nome.TabStop = False
            Cognome.TabStop = False
            RagioneSociale.TabStop = True

            ' When the simplified-invoice box is visible, focus goes to its VAT or tax-code field,
            ' depending on PredefinitoPartitaIva, with the caret at the end of the text. Otherwise
            ' it goes to the first name field of the main layout.
            If GroupBoxIntestatarioFatturaSemplificata.Visible = True Then

                If PredefinitoPartitaIva.Checked = True Then
                    PartitaIvaFatturaSemplificata.Focus()
                    PartitaIvaFatturaSemplificata.SelectionStart = PartitaIvaFatturaSemplificata.Text.Length
                Else
                    CodiceFiscaleFatturaSemplificata.Focus()
                    CodiceFiscaleFatturaSemplificata.SelectionStart = CodiceFiscaleFatturaSemplificata.Text.Length
                End If

            Else
                RagioneSociale.Focus()
            End If

        End If


        If PubblicaAmministrazione.Checked = True Then

            AziendaPrivata.Font = New Font("Arial", 9, FontStyle.Regular)
            UtentePrivato.Font = New Font("Arial", 9, FontStyle.Regular)
            PubblicaAmministrazione.Font = New Font("Arial", 9, FontStyle.Bold)


            LabelRagioneSociale.Location = PosizioneLabelRagioneSociale
            RagioneSociale.Location = PosizioneCognome
            LabelCognome.Location = PosizioneNascosta
            Cognome.Location = PosizioneNascosta
            LabelNome.Location = PosizioneNascosta
            Nome.Location = PosizioneNascosta

            ' A public administration has no VAT field, so the tax code takes the left slot and
            ' widens to 290, up to CodiceUfficio at x=294.
            CodiceFiscale.Location = New Point(3, 121)
            LabelCodiceFiscale.Location = New Point(4, 123)
            CodiceFiscale.Width = 290
            LabelCodiceFiscale.Width = CodiceFiscale.Width - 3

            LabelPartitaIva.Location = PosizioneNascosta
            PartitaIva.Location = PosizioneNascosta
            AggiornaAnagraficaWebService.Location = PosizioneNascosta


            LabelCodiceUfficio.Location = New Point(295, 123)
            CodiceUfficio.Location = New Point(294, 121)


            CodiceFiscale.BackColor = Color.White
            LabelCodiceFiscale.BackColor = Color.White
            CodiceUfficio.MaxLength = 6
            Nome.TabStop = False
            Cognome.TabStop = False
            RagioneSociale.TabStop = True

            If GroupBoxIntestatarioFatturaSemplificata.Visible = True Then

                If PredefinitoPartitaIva.Checked = True Then
                    PartitaIvaFatturaSemplificata.Focus()
                    PartitaIvaFatturaSemplificata.SelectionStart = PartitaIvaFatturaSemplificata.Text.Length
                Else
                    CodiceFiscaleFatturaSemplificata.Focus()
                    CodiceFiscaleFatturaSemplificata.SelectionStart = CodiceFiscaleFatturaSemplificata.Text.Length
                End If

            Else
                RagioneSociale.Focus()
            End If

        End If

        If UtentePrivato.Checked = True Then


            AziendaPrivata.Font = New Font("Arial", 9, FontStyle.Regular)
            UtentePrivato.Font = New Font("Arial", 9, FontStyle.Bold)
            PubblicaAmministrazione.Font = New Font("Arial", 9, FontStyle.Regular)


            ' A private person uses Cognome and Nome side by side in place of RagioneSociale. The
            ' tab stops are switched so that Tab skips the hidden field.
            LabelRagioneSociale.Location = PosizioneNascosta
            RagioneSociale.Location = PosizioneNascosta
            LabelCognome.Location = PosizioneLabelCognome
            Cognome.Location = PosizioneCognome
            LabelNome.Location = PosizioneLabelNome
            Nome.Location = PosizioneNome
            Nome.TabStop = True
            Cognome.TabStop = True
            RagioneSociale.TabStop = False

            CodiceFiscale.Location = New Point(3, 121)
            LabelCodiceFiscale.Location = New Point(4, 123)
            ' With VAT and CodiceUfficio both hidden, the tax code spans the full row at width
            ' 375, and its label is 4 px narrower instead of 3.
            CodiceFiscale.Width = 375
            LabelCodiceFiscale.Width = CodiceFiscale.Width - 4

            LabelPartitaIva.Location = PosizioneNascosta
            PartitaIva.Location = PosizioneNascosta
            AggiornaAnagraficaWebService.Location = PosizioneNascosta

            LabelCodiceUfficio.Location = PosizioneNascosta
            CodiceUfficio.Location = PosizioneNascosta
            CodiceUfficio.MaxLength = 7


            ' The tax code takes RagioneSociale's back color rather than white, so for a private
            ' person it looks different from the other two types.
            CodiceFiscale.BackColor = RagioneSociale.BackColor
            LabelCodiceFiscale.BackColor = RagioneSociale.BackColor

            If GroupBoxIntestatarioFatturaSemplificata.Visible = True Then

                If PredefinitoPartitaIva.Checked = True Then
                    PartitaIvaFatturaSemplificata.Focus()
                    PartitaIvaFatturaSemplificata.SelectionStart = PartitaIvaFatturaSemplificata.Text.Length
                Else
                    CodiceFiscaleFatturaSemplificata.Focus()
                    CodiceFiscaleFatturaSemplificata.SelectionStart = CodiceFiscaleFatturaSemplificata.Text.Length
                End If

            Else
                Cognome.Focus()
            End If


        End If

        ' All three options leave the tab order, so Tab moves only between the data fields.
        AziendaPrivata.TabStop = False
        PubblicaAmministrazione.TabStop = False
        UtentePrivato.TabStop = False

    End Sub

    ''' <summary>
    ''' Each option's CheckedChanged simply re-runs the layout, so changes made in code relayout the
    ''' form as well as user clicks do.
    ''' </summary>
    Private Sub AziendaPrivata_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AziendaPrivata.CheckedChanged

        AggiornaSituazioneTipologiaCliente()

    End Sub

    Private Sub UtentePrivato_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UtentePrivato.CheckedChanged

        AggiornaSituazioneTipologiaCliente()

    End Sub

    Private Sub PubblicaAmministrazione_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PubblicaAmministrazione.CheckedChanged

        AggiornaSituazioneTipologiaCliente()

    End Sub

    ''' <summary>
    ''' Loads the existing record found by company name and closes the info box that offered it.
    ''' </summary>
    Private Sub CaricaAnagraficaGiaPresente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CaricaAnagraficaGiaPresente.Click

        CaricaDatiAnagrafica("RagioneSociale")
        GroupBoxInfoAnagrafica.Visible = False
    End Sub


    ''' <summary>
    ''' Validates the VAT number, then either offers an archived record with the same number or
    ''' downloads company data and an optional credit report. Because of On Error Resume Next, a
    ''' failing statement is skipped and the next one runs.
    ''' </summary>
    Private Sub AggiornaAnagraficaWebService_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AggiornaAnagraficaWebService.Click
        On Error Resume Next

        If g_AggiornamentoDatiAnagraficaTramiteWebService = True Then 'Aggiornamento abilitato solo per chi ha acquistato il servizio

            Cursor = Cursors.WaitCursor

            Dim PartitaIvaCorretta As String

            ' Only two lengths go ahead: 11 characters, or 13 with a two-letter country prefix.
            ' Any other length restores the cursor and returns silently.
            If Len(Trim(PartitaIva.Text)) = 11 Then
                PartitaIvaCorretta = Trim(PartitaIva.Text)
            ElseIf Len(Trim(PartitaIva.Text)) = 13 Then
                ' The prefix is upper-cased and the rest kept as typed, e.g. "it01234567890"
                ' becomes "IT01234567890".
                PartitaIvaCorretta = UCase(Mid(Trim(PartitaIva.Text), 1, 2)) & Mid(Trim(PartitaIva.Text), 3, Len(Trim(PartitaIva.Text)))
            Else
                Cursor = Cursors.Default
                Exit Sub
            End If

            If ControllaPIVA(PartitaIvaCorretta) = False Then
                Cursor = Cursors.Default
                Exit Sub
            End If


            Dim OperazioneParziale As Boolean

            ' A positive IndiceAnagrafica means a record is already loaded, so the download is
            ' offered directly. Otherwise the archive is searched by VAT number first. If a match
            ' is found and the user declines to load it, OperazioneParziale stays False and
            ' nothing is downloaded.
            If Val(IndiceAnagrafica.Text) > 0 Then
                OperazioneParziale = True
            Else

                If CercaAnagraficaDa("PartitaIva") = True Then

                    If MsgBox("La partita iva esiste corrisponde ad un'anagrafica presente in archivio, caricarla?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                        CaricaDatiAnagrafica("PartitaIva")
                    End If

                Else
                    OperazioneParziale = True
                End If
            End If

            If OperazioneParziale = True Then
                If MsgBox("Scaricare dal web i dati relativi alla partita iva inserita?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question, "Ricerca Web dati anagrafica - Versione BETA") = MsgBoxResult.Yes Then
                    ScaricaDatiAnagraficiDaWebService(PartitaIvaCorretta)

                    ' Fields are overwritten only on a "Positivo" outcome. Cognome and Nome are
                    ' cleared because web data always describes a company name.
                    If g_EsitoRichiestaDatiAnagraficiWebService = "Positivo" Then


                        RagioneSociale.Text = g_RagioneSocialeWebService
                        Cognome.Text = ""
                        Nome.Text = ""

                        Indirizzo.Text = g_IndirizzoWebService
                        Cap.Text = g_CapWebService
                        Comune.Text = g_ComuneWebService
                        Provincia.Text = g_ProvinciaWebService

                        CodiceFiscale.Text = g_CodiceFiscaleWebService

                    End If
                End If

                ' The report offer depends on the VAT number saved in the configuration, not on
                ' the one typed in the form.
                If PartitaIvaAbilitataAScaricareReportCreditSafe(g_PartitaIvaInseritaInConfigurazioni) = True Then
                    If MsgBox("Visualizzare i dati aggiuntivi relativi alla partita iva inserita?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                        ScaricaReportAziendaleWebService(PartitaIvaCorretta)

                        If g_EsitoRichiestaReportAnagraficiWebService = "Positivo" Then

                            ' Four message variants cover whether the registration date and the
                            ' production value came back non-empty. Risk and rating are always
                            ' shown.
                            If g_DataRegistrazionePartitaIva <> "" Then
                                If g_ValoreUltimaProduzione <> "" Then
                                    MsgBox("Data inizio: " &
                                           g_DataRegistrazionePartitaIva &
                                           Chr(10) & Chr(13) & "Valore Produzione: " & FormatNumber(ConvertiInNumero(g_ValoreUltimaProduzione), g_DecimaliValuta) & " €" &
                                           Chr(10) & Chr(13) & "Rischio: " & g_Rischio & " (" & g_RischioValore & ")" &
                                           Chr(10) & Chr(13) & "Punteggio Rating: " & g_ValoreRating & "/100", MsgBoxStyle.Information)
                                Else
                                    MsgBox("Data inizio: " &
                                           g_DataRegistrazionePartitaIva &
                                           Chr(10) & Chr(13) & "Rischio: " & g_Rischio & " (" & g_RischioValore & ")" &
                                           Chr(10) & Chr(13) & "Punteggio Rating: " & g_ValoreRating & "/100", MsgBoxStyle.Information)
                                End If
                            Else
                                If g_ValoreUltimaProduzione <> "" Then
                                    MsgBox("Valore Produzione: " & FormatNumber(ConvertiInNumero(g_ValoreUltimaProduzione), g_DecimaliValuta) & " €" &
                                           Chr(10) & Chr(13) & "Rischio: " & g_Rischio & " (" & g_RischioValore & ")" &
                                           Chr(10) & Chr(13) & "Punteggio Rating: " & g_ValoreRating & "/100", MsgBoxStyle.Information)
                                Else
                                    MsgBox("Rischio: " & g_Rischio & " (" & g_RischioValore & ")" &
                                           Chr(10) & Chr(13) & "Punteggio Rating: " & g_ValoreRating & "/100", MsgBoxStyle.Information)
                                End If
                            End If
                        End If
                    End If
                End If
            End If


            ' Restores the cursor and puts the caret at the end of the VAT field after every path
            ' that got past the validation checks.
            Cursor = Cursors.Default

            PartitaIva.Focus()
            PartitaIva.SelectionStart = PartitaIva.Text.Length


        End If
        ' Turns normal error handling back on for the rest of the method.
        On Error GoTo 0

    End Sub


    ''' <summary>
    ''' Runs once: if the service is enabled, it shows the lookup button and narrows the VAT field
    ''' to make room, then stops its own timer so it does not fire again.
    ''' </summary>
    Private Sub TimerAggiornamentoAnagraficaTramiteWebService_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerAggiornamentoAnagraficaTramiteWebService.Tick
        If g_AggiornamentoDatiAnagraficaTramiteWebService = True Then 'Abilita il pulsante solo per chi ha acquistato il servizio
            AggiornaAnagraficaWebService.Visible = True
            LabelPartitaIva.Width = 110
            PartitaIva.Width = 113
        End If


        TimerAggiornamentoAnagraficaTramiteWebService.Stop()
        TimerAggiornamentoAnagraficaTramiteWebService.Enabled = False


    End Sub

    ''' <summary>
    ''' The chosen type is saved as the default in the settings INI under a key that ends with the
    ''' document code, so each document kind remembers its own default. MouseUp is used so that only
    ''' user clicks are saved, not changes made in code.
    ''' </summary>
    Private Sub AziendaPrivata_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles AziendaPrivata.MouseUp

        Modificato = True
        ScriviSuIni(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\" & g_FileConfigurazioni, "Configurazioni", "PredefinitoTipoUtente_" & CodiceDocumento.Text, "AziendaPrivata", False)
    End Sub

    Private Sub UtentePrivato_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles UtentePrivato.MouseUp

        Modificato = True
        ScriviSuIni(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\" & g_FileConfigurazioni, "Configurazioni", "PredefinitoTipoUtente_" & CodiceDocumento.Text, "UtentePrivato", False)
    End Sub

    Private Sub PubblicaAmministrazione_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PubblicaAmministrazione.MouseUp

        Modificato = True
        ScriviSuIni(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\" & g_FileConfigurazioni, "Configurazioni", "PredefinitoTipoUtente_" & CodiceDocumento.Text, "PubblicaAmministrazione", False)
    End Sub

    ''' <summary>
    ''' Opens the XML import form, or brings it back to normal size if minimized, and puts focus on
    ''' its file selector.
    ''' </summary>
    Private Sub ImportaRigheDaExcelXMLToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImportaRigheDaExcelXMLToolStripMenuItem.Click
        On Error Resume Next

        Cursor = Cursors.WaitCursor

        F_ImportaDaXML.Show()
        F_ImportaDaXML.WindowState = FormWindowState.Normal

        Cursor = Cursors.Default

        F_ImportaDaXML.SelezionaFile.Focus()
        On Error GoTo 0
    End Sub


    ''' <summary>
    ''' Lowers the unit price in column 4 of each row by a typed percentage, rewrites the row total
    ''' and recomputes the document totals.
    ''' </summary>
    Private Sub ScontaRigheDocumentoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ScontaRigheDocumentoToolStripMenuItem.Click

        Dim PercentualeSconto As Double = 0
        Dim RigaCicloCambioPrezzo As Integer

        Dim PrezzoUnitarioConvertito As Double = 0

        Dim TestoSconto As String = ""

        ' With one row or fewer there is nothing to discount, because the loop below stops before
        ' the final row.
        If Righe.RowCount <= 1 Then
            Exit Sub
        End If

        TestoSconto = InputBox("Inserire la percentuale di sconto da applicare ai prezzi unitari presenti nel documento:", "Sconto multiplo", "")

        If TestoSconto = "" Then
            Exit Sub
        End If

        ' A dot is turned into a comma, so "12.5" and "12,5" are read as the same percentage.
        TestoSconto = TestoSconto.Replace(".", ",")

        PercentualeSconto = ConvertiInNumero(TestoSconto)

        Cursor = Cursors.WaitCursor


        ' Rows 0 to RowCount-2 are processed, so the final row is never changed. Rows whose price
        ' is zero, and any zero percentage, are left as they are.
        For RigaCicloCambioPrezzo = 0 To Righe.RowCount - 2

            PrezzoUnitarioConvertito = ConvertiInNumeroPerDB(Righe.Rows(RigaCicloCambioPrezzo).Cells(4).FormattedValue)

            If PercentualeSconto <> 0 And PrezzoUnitarioConvertito <> 0 Then

                ' New price = price - price/100*percent, e.g. 200 with 15 gives 200 - 30 = 170,
                ' formatted to g_DecimaliPrezzo decimals. The row total is written after the
                ' price.
                Righe.Rows(RigaCicloCambioPrezzo).Cells(4).Value = FormatNumber(PrezzoUnitarioConvertito - PrezzoUnitarioConvertito / 100 * PercentualeSconto, g_DecimaliPrezzo)
                Righe.Rows(RigaCicloCambioPrezzo).Cells(NumColPrezzoTotale).Value = FormatNumber(TotaleRiga(RigaCicloCambioPrezzo), g_DecimaliValuta)

            End If

        Next

        CalcolaTotali()

        Cursor = Cursors.Default

        Righe.Focus()
        ' Puts the current cell in column 0 of the final row when done.
        Righe.CurrentCell = Righe(0, Righe.RowCount - 1)

    End Sub

    Private Sub CodiceFiscaleFatturaSemplificata_GotFocus(sender As Object, e As EventArgs) Handles CodiceFiscaleFatturaSemplificata.GotFocus
        'Riporta il cursore alla fine del testo presente nella casella di testo, altrimenti se si modifica L'input Mask lo stesso inizia inserendo le cifre da sinistra
        If CodiceFiscaleFatturaSemplificata.Text <> "" Then
            CodiceFiscaleFatturaSemplificata.SelectionStart = Len(CodiceFiscaleFatturaSemplificata.Text)
        End If

        ' A 16-character tax code turns red if ControllaCF rejects it; any other length stays
        ' white, so partial input is never flagged.
        If Len(Trim(CodiceFiscaleFatturaSemplificata.Text)) = 16 Then
            If ControllaCF(CodiceFiscaleFatturaSemplificata.Text) = False Then
                CodiceFiscaleFatturaSemplificata.BackColor = Color.Red
            Else
                CodiceFiscaleFatturaSemplificata.BackColor = Color.White
            End If
        Else
            CodiceFiscaleFatturaSemplificata.BackColor = Color.White
        End If


    End Sub

    Private Sub PartitaIvaFatturaSemplificata_GotFocus(sender As Object, e As EventArgs) Handles PartitaIvaFatturaSemplificata.GotFocus
        'Riporta il cursore alla fine del testo presente nella casella di testo, altrimenti se si modifica L'input Mask la stessa inizia inserendo le cifre da sinistra
        If PartitaIvaFatturaSemplificata.Text <> "" Then
            PartitaIvaFatturaSemplificata.SelectionStart = Len(PartitaIvaFatturaSemplificata.Text)
        End If

        ' Same check for the VAT number, applied only once it reaches 11 characters.
        If Len(Trim(PartitaIvaFatturaSemplificata.Text)) = 11 Then
            If ControllaPIVA(PartitaIvaFatturaSemplificata.Text) = False Then
                PartitaIvaFatturaSemplificata.BackColor = Color.Red
            Else
                PartitaIvaFatturaSemplificata.BackColor = Color.White
            End If
        Else
            PartitaIvaFatturaSemplificata.BackColor = Color.White
        End If


    End Sub

    ''' <summary>
    ''' Enter in the VAT field moves focus on to the tax code. Marking the key handled stops it from
    ''' reaching the text box.
    ''' </summary>
    Private Sub PartitaIvaFatturaSemplificata_KeyPress(sender As Object, e As KeyPressEventArgs) Handles PartitaIvaFatturaSemplificata.KeyPress

        Select Case Asc(e.KeyChar)
            Case 13
                CodiceFiscaleFatturaSemplificata.Focus()
        End Select

        Dim KeyAscii As Integer = Convert.ToInt32(e.KeyChar)
        If KeyAscii = 13 Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Enter is swallowed here too, but focus stays in the tax-code field.
    ''' </summary>
    Private Sub CodiceFiscaleFatturaSemplificata_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CodiceFiscaleFatturaSemplificata.KeyPress

        Dim KeyAscii As Integer = Convert.ToInt32(e.KeyChar)
        If KeyAscii = 13 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Repeats the focus-time check after each key, so the color follows the text as it is typed.
    ''' </summary>
    Private Sub CodiceFiscaleFatturaSemplificata_KeyUp(sender As Object, e As KeyEventArgs) Handles CodiceFiscaleFatturaSemplificata.KeyUp

        If Len(Trim(CodiceFiscaleFatturaSemplificata.Text)) = 16 Then
            If ControllaCF(CodiceFiscaleFatturaSemplificata.Text) = False Then
                CodiceFiscaleFatturaSemplificata.BackColor = Color.Red
            Else
                CodiceFiscaleFatturaSemplificata.BackColor = Color.White
            End If
        Else
            CodiceFiscaleFatturaSemplificata.BackColor = Color.White
        End If

    End Sub

    Private Sub PartitaIvaFatturaSemplificata_KeyUp(sender As Object, e As KeyEventArgs) Handles PartitaIvaFatturaSemplificata.KeyUp
        If Len(Trim(PartitaIvaFatturaSemplificata.Text)) = 11 Then
            If ControllaPIVA(PartitaIvaFatturaSemplificata.Text) = False Then
                PartitaIvaFatturaSemplificata.BackColor = Color.Red
            Else
                PartitaIvaFatturaSemplificata.BackColor = Color.White
            End If
        Else
            PartitaIvaFatturaSemplificata.BackColor = Color.White
        End If
    End Sub

    ''' <summary>
    ''' Leaving the field clears the red flag and trims the spaces, so the stored value carries no
    ''' padding.
    ''' </summary>
    Private Sub CodiceFiscaleFatturaSemplificata_LostFocus(sender As Object, e As EventArgs) Handles CodiceFiscaleFatturaSemplificata.LostFocus
        CodiceFiscaleFatturaSemplificata.BackColor = Color.White
        CodiceFiscaleFatturaSemplificata.Text = Trim(CodiceFiscaleFatturaSemplificata.Text)
    End Sub

    Private Sub PartitaIvaFatturaSemplificata_LostFocus(sender As Object, e As EventArgs) Handles PartitaIvaFatturaSemplificata.LostFocus
        PartitaIvaFatturaSemplificata.BackColor = Color.White
        PartitaIvaFatturaSemplificata.Text = Trim(PartitaIvaFatturaSemplificata.Text)
    End Sub


    Private Sub CodiceFiscaleFatturaSemplificata_TextChanged(sender As Object, e As EventArgs) Handles CodiceFiscaleFatturaSemplificata.TextChanged
        Modificato = True
    End Sub

    Private Sub PECFatturaSemplificata_TextChanged(sender As Object, e As EventArgs) Handles PECFatturaSemplificata.TextChanged
        Modificato = True
    End Sub

    Private Sub CodiceUfficioFatturaSemplificata_TextChanged(sender As Object, e As EventArgs) Handles CodiceUfficioFatturaSemplificata.TextChanged
        Modificato = True
    End Sub

    Private Sub PartitaIvaFatturaSemplificata_TextChanged(sender As Object, e As EventArgs) Handles PartitaIvaFatturaSemplificata.TextChanged
        Modificato = True
    End Sub

    ''' <summary>
    ''' Picking a default identifier type moves the caret straight to the matching field.
    ''' </summary>
    Private Sub PredefinitoPartitaIva_MouseUp(sender As Object, e As MouseEventArgs) Handles PredefinitoPartitaIva.MouseUp
        PartitaIvaFatturaSemplificata.Focus()
    End Sub

    Private Sub PredefinitoCodiceFiscale_MouseUp(sender As Object, e As MouseEventArgs) Handles PredefinitoCodiceFiscale.MouseUp
        CodiceFiscaleFatturaSemplificata.Focus()
    End Sub

    Private Sub SiglaNazioneFatturaSemplificata_TextChanged(sender As Object, e As EventArgs) Handles SiglaNazioneFatturaSemplificata.TextChanged
        Modificato = True
    End Sub

    ''' <summary>
    ''' Fills the transport fields from the most recent document with the same code: latest date
    ''' first, and the highest number within that date.
    ''' </summary>
    Private Sub CaricaDatiUltimoDocumento_Click(sender As Object, e As EventArgs) Handles CaricaDatiUltimoDocumento.Click
        Dim comm As New MySqlCommand
        Dim OrologioVeloceFatture As New Stopwatch

        g_Comando = " select * from TabellaDocumenti where CodiceDocumento = @CodiceDocumento ORDER BY DataDocumento Desc, NumeroDocumento DESC "
        comm.CommandText = g_Comando
        comm.Parameters.AddWithValue("@CodiceDocumento", CodiceDocumento.Text)
        comm.Connection = ConnessioneDB
        Dim Lettore As MySqlDataReader = comm.ExecuteReader

        ' The fields are cleared first, so they stay empty when no earlier document exists.
        TrasportoAMezzoDi.Text = ""
        Causale.Text = ""
        Porto.Text = ""
        Aspetto.Text = ""


        If Lettore.HasRows Then

            Lettore.Read()

            ' Only Porto is checked for DBNull; the other three columns are assigned directly.
            TrasportoAMezzoDi.Text = Lettore("TrasportoAMezzoDi")
            Causale.Text = Lettore("Causale")
            If Not IsDBNull(Lettore("Porto")) Then
                Porto.Text = Lettore("Porto")
            Else
                Porto.Text = ""
            End If
            Aspetto.Text = Lettore("Aspetto")


        End If

        ' Closes the reader so the shared ConnessioneDB can run other commands, since a MySQL
        ' connection allows only one open reader at a time.
        Lettore.Close()

    End Sub

    ''' <summary>
    ''' In all five percentage fields, a typed dot (code 46) is replaced with a comma before it
    ''' reaches the text.
    ''' </summary>
    Private Sub PercentualeScontoNettoDaPagare_KeyPress(sender As Object, e As KeyPressEventArgs) Handles PercentualeScontoNettoDaPagare.KeyPress, PercentualeRitenuta.KeyPress, PercentualeCalcoloRitenuta.KeyPress, PercentualeEnasarco.KeyPress, PercentualeCalcoloEnasarco.KeyPress

        Select Case Asc(e.KeyChar)

            Case 46
                e.KeyChar = ","c
        End Select
    End Sub

    Private Sub PercentualeScontoNettoDaPagare_KeyUp(sender As Object, e As KeyEventArgs) Handles PercentualeScontoNettoDaPagare.KeyUp


        ' A value of zero or less, or text that is not a number, empties the field. Anything over
        ' 100 becomes "100" and is selected, so the next keystroke replaces it; e.g. typing 150
        ' leaves 100.
        If ConvertiInNumero(PercentualeScontoNettoDaPagare.Text) <= 0 Then
            PercentualeScontoNettoDaPagare.Text = ""
        End If


        If ConvertiInNumero(PercentualeScontoNettoDaPagare.Text) > 100 Then

            PercentualeScontoNettoDaPagare.Text = "100"
            PercentualeScontoNettoDaPagare.SelectAll()

        End If

        If PercentualeScontoNettoDaPagare.Text = "100" Then

            CalcolaTotali()

        End If

        ' Totals are recomputed on every key release, so the amount due follows the typing.
        CalcolaTotali()
        Modificato = True

    End Sub

    Private Sub PercentualeScontoNettoDaPagare_LostFocus(sender As Object, e As EventArgs) Handles PercentualeScontoNettoDaPagare.LostFocus

        ' On leaving, any value still outside 1–100 is cleared and the totals are recomputed
        ' without it.
        If ConvertiInNumero(PercentualeScontoNettoDaPagare.Text) <= 0 Or ConvertiInNumero(PercentualeScontoNettoDaPagare.Text) > 100 Then

            PercentualeScontoNettoDaPagare.Text = ""
            CalcolaTotali()

        End If


    End Sub

    ''' <summary>
    ''' The withholding and Enasarco rates and the shares of the taxable they apply to are
    ''' percentages as the discount above: up to 100, the totals follow what is typed.
    ''' </summary>
    Private Sub PercentualiRitenutaEnasarco_KeyUp(sender As Object, e As KeyEventArgs) Handles PercentualeRitenuta.KeyUp, PercentualeCalcoloRitenuta.KeyUp, PercentualeEnasarco.KeyUp, PercentualeCalcoloEnasarco.KeyUp
        ' One handler serves four fields, so the field is taken from sender rather than named.
        Dim Campo As TextBox = CType(sender, TextBox)
        If ConvertiInNumero(Campo.Text) <= 0 Then Campo.Text = ""
        If ConvertiInNumero(Campo.Text) > 100 Then
            Campo.Text = "100"
            Campo.SelectAll()
        End If
        CalcolaTotali()
    End Sub

    Private Sub PercentualiRitenutaEnasarco_LostFocus(sender As Object, e As EventArgs) Handles PercentualeRitenuta.LostFocus, PercentualeCalcoloRitenuta.LostFocus, PercentualeEnasarco.LostFocus, PercentualeCalcoloEnasarco.LostFocus
        Dim Campo As TextBox = CType(sender, TextBox)
        ' Same check on leaving as for the discount: out-of-range values are emptied and the
        ' totals are recomputed.
        If ConvertiInNumero(Campo.Text) <= 0 Or ConvertiInNumero(Campo.Text) > 100 Then
            Campo.Text = ""
            CalcolaTotali()
        End If
    End Sub

End Class
