' Handles the edit events of a record form for a customer or supplier. Most field edits set
' Modificato, the dirty flag that Chiudi_Click and QRCode_Click pass through VerificaModificato
' before they leave the record. Decimal boxes turn a typed period into a comma and tidy their text
' when focus leaves. Combo lists are loaded from TabellaDatiCombo on the shared ConnessioneDB, and
' each reader is closed before the method returns. Fields are also filled from global variables
' that the QR-code dialog and the web-service lookups set, and the three customer-type boxes keep
' their bold font in step with which one is checked.
Imports MySql.Data.MySqlClient
Imports MySql.Data
Imports Ionic.Zip.ZipFile
Imports System.Xml.XPath
Partial Public Class F_SchedaAnagrafica
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Like the other one-line TextChanged and SelectedIndexChanged handlers in this file, it only
    ''' raises Modificato, so any edit counts as an unsaved change when the form is closed.
    ''' </summary>
    Private Sub CapStabileOrganizzazione_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CapStabileOrganizzazione.TextChanged
        Modificato = True
    End Sub

    Private Sub ComuneStabileOrganizzazione_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComuneStabileOrganizzazione.TextChanged
        Modificato = True
    End Sub

    Private Sub NazioneStabileOrganizzazione_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NazioneStabileOrganizzazione.TextChanged
        Modificato = True
    End Sub

    Private Sub ImportoSpese_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ImportoSpese.KeyPress
        Dim scelta As Short

        ' Key code 46 is the period; it is swapped for a comma so that a period typed here becomes
        ' the decimal comma.
        scelta = Asc(e.KeyChar)
        If scelta = 46 Then
            e.KeyChar = ","
        End If
        If scelta = 13 Then
            e.Handled = True
        End If

        Dim result As Integer = Convert.ToInt32(e.KeyChar)
        e.Handled = (result = 13)
    End Sub

    Private Sub IvaSpese_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles IvaSpese.SelectedIndexChanged
        Modificato = True
    End Sub

    Private Sub ImportoSpese_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImportoSpese.LostFocus
        ' On leaving the box the text is reparsed by ConvertiInNumero and rewritten with
        ' g_DecimaliValuta decimals. For example, with 2 decimals a value of 12.5 comes back as
        ' 12.50, written in the current culture's notation.
        ImportoSpese.Text = FormatNumber(ConvertiInNumero(ImportoSpese.Text), g_DecimaliValuta)
    End Sub

    Private Sub ImportoSpese_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImportoSpese.TextChanged
        Modificato = True
    End Sub

    Private Sub DescrizioneSpese_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DescrizioneSpese.SelectedIndexChanged
        Modificato = True
    End Sub

    ''' <summary>
    ''' Rebuilds the shipping-cost description list: a fixed first entry, then every
    ''' TabellaDatiCombo row whose key is F_Documenti_DescrizioneSpeseDiTrasporto. Because
    ''' RiferimentoCombo is constant in the filter, NumeroRiga alone sets the order.
    ''' </summary>
    Public Sub CaricaDescrizioneSpese()
        Dim Rs As MySqlDataReader
        Dim cmd As New MySqlCommand
        Dim Descrizione As String

        ' The typed description is saved before the list is cleared and written back afterwards,
        ' so reloading the items keeps what the user already entered.
        Descrizione = DescrizioneSpese.Text
        DescrizioneSpese.Text = ""
        DescrizioneSpese.Items.Clear()
        DescrizioneSpese.Text = Descrizione

        DescrizioneSpese.Items.Add("Spese di Trasporto")
        g_Comando = "Select * From TabellaDatiCombo Where RiferimentoCombo = 'F_Documenti_DescrizioneSpeseDiTrasporto' ORDER BY RiferimentoCombo, NumeroRiga "
        cmd.CommandText = g_Comando
        cmd.Connection = ConnessioneDB
        Rs = cmd.ExecuteReader()
        If Rs.HasRows Then
            Do While Rs.Read()
                DescrizioneSpese.Items.Add(Rs("Descrizione"))
            Loop
        End If
        ' Closing the reader frees ConnessioneDB for the next command, since a MySQL connection
        ' allows only one open reader at a time.
        Rs.Close()

    End Sub

    Private Sub InfoBancaAssociata_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles InfoBancaAssociata.Click
        ' Bank details are shown only when a bank code is set. Each pair vbLf & vbCr starts a new
        ' line in the message box.
        If CodiceBancaAssociata.Text <> "" Then
            MsgBox("Agenzia: " & AgenziaAssociata.Text & vbLf & vbCr & "Iban: " & IbanAssociata.Text & vbLf & vbCr & "BIC: " & BicAssociata.Text, MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub LabelCampoAltro_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelCampoAltro.Click
        ' Errors are swallowed here. With an empty label, Length - 1 is -1 and Mid would raise, so
        ' the handler just ends.
        On Error Resume Next
        Dim NomeCampo As String

        NomeCampo = InputBox("Nome campo:", "Nome campo parametrico", Mid(LabelCampoAltro.Text, 1, LabelCampoAltro.Text.Length - 1))
        ' Only a name of at least 2 non-blank characters is stored under
        ' LabelCampoAltro_Anagrafica. Cancelling the InputBox returns an empty string, which
        ' leaves both the setting and the label unchanged.
        If Trim(NomeCampo).Length >= 2 Then
            ScriviVarString("LabelCampoAltro_Anagrafica", Trim(NomeCampo))
            LabelCampoAltro.Text = Trim(NomeCampo) & ":"
        End If

        On Error GoTo 0
    End Sub

    Private Sub Chiudi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chiudi.Click
        On Error Resume Next

        If Modificato Then
            ' When there are unsaved edits, a False answer from VerificaModificato cancels the
            ' close.
            If VerificaModificato() = False Then Exit Sub
        End If
        Me.Close()

        On Error GoTo 0
    End Sub

    Private Sub InfoAltro_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles InfoAltro.Click
        MsgBox("Campo aggiuntivo parametrico presente tra i dati dell'intestatario del documento ...", MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Uses the same unsaved-changes guard as Chiudi before opening the QR-code dialog.
    ''' </summary>
    Private Sub QRCode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles QRCode.Click
        If Modificato Then
            If VerificaModificato() = False Then Exit Sub
        End If
        ApertoFormQRCode = True
        ' Disposing the default instance first makes ShowDialog open a freshly created F_QrCode
        ' rather than one that still holds earlier state.
        F_QrCode.Dispose()
        F_QrCode.ShowDialog()
        ' ActivatedDopoShowDialog(Me) runs only after the modal dialog has returned.
        ActivatedDopoShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Fills the form from the g_*QRCode globals. An empty VAT number does nothing. If a record is
    ''' already loaded (Indice non-zero), Nuova_Click runs first so that the data goes into a new
    ''' record.
    ''' </summary>
    Public Sub CaricaDatiQRCodeInCampi()
        If g_PartitaIvaQRCode = "" Then
            Exit Sub
        End If

        If Val(Indice.Text) <> 0 Then
            Nuova_Click("", AcceptButton)
        End If
        If g_PartitaIvaQRCode <> "" Then
            PartitaIva.Text = g_PartitaIvaQRCode
            If CercaAnagraficaDa("PartitaIva") Then
                If MsgBox("La partita iva corrisponde ad un'anagrafica esistente, caricarla?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    CaricaDatiAnagrafica("PartitaIva")
                    If MsgBox("Aggiornare i campi con quelli appena letti tramite QR-Code?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                        ' NonFareSelectChangeRagioneSociale is held True only while these fields
                        ' are written from the QR data and is reset right after. PartitaIva is not
                        ' rewritten because it already holds the QR value.
                        NonFareSelectChangeRagioneSociale = True
                        RagioneSociale.Text = g_RagioneSocialeQRCode
                        Indirizzo.Text = g_IndirizzoQRCode
                        Cap.Text = g_CapQRCode
                        Comune.Text = g_ComuneQRCode
                        Provincia.Text = g_ProvinciaQRCode
                        CodiceFiscale.Text = g_CodiceFiscaleQRCode
                        If g_CodiceDestinatarioQRCode <> "" Then
                            ' The length of the recipient code picks the customer type: 7
                            ' characters checks AziendaPrivata and 6 checks
                            ' PubblicaAmministrazione. Any other length leaves both boxes
                            ' unchanged, but the code is still copied into CodiceUfficio.
                            If g_CodiceDestinatarioQRCode.Length = 7 Then
                                AziendaPrivata.Checked = True
                                PubblicaAmministrazione.Checked = False
                            End If
                            If g_CodiceDestinatarioQRCode.Length = 6 Then
                                AziendaPrivata.Checked = False
                                PubblicaAmministrazione.Checked = True
                            End If
                            ' In this branch AggiornaSituazioneCampiPA runs after the type boxes
                            ' are set and before CodiceUfficio is written.
                            AggiornaSituazioneCampiPA()
                            CodiceUfficio.Text = g_CodiceDestinatarioQRCode
                        End If
                        PEC.Text = g_PECQRCode
                        NonFareSelectChangeRagioneSociale = False
                    End If
                    CodiceFiscale.Focus()
                    Exit Sub
                End If
            End If
        End If

        ' This is the new-record path. It writes every QR field, including PartitaIva, and applies
        ' the same 7/6 length rule without calling AggiornaSituazioneCampiPA.
        NonFareSelectChangeRagioneSociale = True
        RagioneSociale.Text = g_RagioneSocialeQRCode
        Indirizzo.Text = g_IndirizzoQRCode
        Cap.Text = g_CapQRCode
        Comune.Text = g_ComuneQRCode
        Provincia.Text = g_ProvinciaQRCode
        PartitaIva.Text = g_PartitaIvaQRCode
        CodiceFiscale.Text = g_CodiceFiscaleQRCode
        If g_CodiceDestinatarioQRCode <> "" Then
            If g_CodiceDestinatarioQRCode.Length = 7 Then
                AziendaPrivata.Checked = True
                PubblicaAmministrazione.Checked = False
            End If
            If g_CodiceDestinatarioQRCode.Length = 6 Then
                AziendaPrivata.Checked = False
                PubblicaAmministrazione.Checked = True
            End If
            CodiceUfficio.Text = g_CodiceDestinatarioQRCode
        End If
        PEC.Text = g_PECQRCode
        NonFareSelectChangeRagioneSociale = False

        CodiceFiscale.Focus()
    End Sub

    ''' <summary>
    ''' The three CheckedChanged handlers share one rule: the checked box is bold and the other two
    ''' are regular, and all three are regular when none is checked. If this box becomes unchecked
    ''' while another is checked, nothing changes here, and that other box's own handler sets the
    ''' bold font.
    ''' </summary>
    Private Sub AziendaPrivata_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AziendaPrivata.CheckedChanged
        If PubblicaAmministrazione.Checked = False And AziendaPrivata.Checked = False And UtentePrivato.Checked = False Then
            AziendaPrivata.Font = New Font("Arial", 9, FontStyle.Regular)
            PubblicaAmministrazione.Font = New Font("Arial", 9, FontStyle.Regular)
            UtentePrivato.Font = New Font("Arial", 9, FontStyle.Regular)
        Else
            If AziendaPrivata.Checked = True Then
                AziendaPrivata.Font = New Font("Arial", 9, FontStyle.Bold)
                PubblicaAmministrazione.Font = New Font("Arial", 9, FontStyle.Regular)
                UtentePrivato.Font = New Font("Arial", 9, FontStyle.Regular)
            End If
        End If
    End Sub

    Private Sub PubblicaAmministrazione_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PubblicaAmministrazione.CheckedChanged
        If PubblicaAmministrazione.Checked = False And AziendaPrivata.Checked = False And UtentePrivato.Checked = False Then
            AziendaPrivata.Font = New Font("Arial", 9, FontStyle.Regular)
            PubblicaAmministrazione.Font = New Font("Arial", 9, FontStyle.Regular)
            UtentePrivato.Font = New Font("Arial", 9, FontStyle.Regular)
        Else
            If PubblicaAmministrazione.Checked Then
                PubblicaAmministrazione.Font = New Font("Arial", 9, FontStyle.Bold)
                AziendaPrivata.Font = New Font("Arial", 9, FontStyle.Regular)
                UtentePrivato.Font = New Font("Arial", 9, FontStyle.Regular)
            End If
        End If
    End Sub

    Private Sub UtentePrivato_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UtentePrivato.CheckedChanged
        If PubblicaAmministrazione.Checked = False And AziendaPrivata.Checked = False And UtentePrivato.Checked = False Then
            AziendaPrivata.Font = New Font("Arial", 9, FontStyle.Regular)
            PubblicaAmministrazione.Font = New Font("Arial", 9, FontStyle.Regular)
            UtentePrivato.Font = New Font("Arial", 9, FontStyle.Regular)
        Else
            If UtentePrivato.Checked Then
                UtentePrivato.Font = New Font("Arial", 9, FontStyle.Bold)
                AziendaPrivata.Font = New Font("Arial", 9, FontStyle.Regular)
                PubblicaAmministrazione.Font = New Font("Arial", 9, FontStyle.Regular)
            End If
        End If
    End Sub

    Private Sub SplitPayment_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SplitPayment.CheckedChanged
        Modificato = True
    End Sub

    Private Sub AggiornaAnagraficaWebService_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AggiornaAnagraficaWebService.Click
        On Error Resume Next
        Dim inputString As String
        Dim AnagraficaNuova As Boolean

        ' The whole lookup is skipped unless g_AggiornamentoDatiAnagraficaTramiteWebService is on.
        If g_AggiornamentoDatiAnagraficaTramiteWebService = False Then
            Exit Sub
        End If

        Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' An 11-character VAT number is used as typed. A 13-character one has its first two
        ' characters upper-cased, so "it12345678901" becomes "IT12345678901". Any other length
        ' restores the cursor and exits.
        If Len(Trim(PartitaIva.Text)) = 11 Then
            inputString = Trim(PartitaIva.Text)
        Else
            If Len(Trim(PartitaIva.Text)) = 13 Then
                inputString = UCase(Mid(Trim(PartitaIva.Text), 1, 2)) & Mid(Trim(PartitaIva.Text), 3, Len(Trim(PartitaIva.Text)))
            Else
                Cursor = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If
        End If
        ' A number that ControllaPIVA rejects also stops the lookup, after the wait cursor is
        ' restored.
        If ControllaPIVA(inputString) = False Then
            Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If
        ' AnagraficaNuova becomes True when Indice holds a positive value, or when no stored
        ' record matches the VAT number. When a match is found, the user may load it, and the web
        ' download is then skipped.
        If Val(Indice.Text) > 0 Then
            AnagraficaNuova = True
        Else
            If CercaAnagraficaDa("PartitaIva") Then
                If MsgBox("La partita iva esiste corrisponde ad un'anagrafica presente in archivio, caricarla?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    CaricaDatiAnagrafica("PartitaIva")
                End If
            Else
                AnagraficaNuova = True
            End If
        End If
        If AnagraficaNuova Then
            If MsgBox("Scaricare dal web i dati relativi alla partita iva inserita?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Ricerca Web dati anagrafica - Versione BETA") = MsgBoxResult.Yes Then
                ScaricaDatiAnagraficiDaWebService(inputString)
                ' The fields are overwritten only when the service reports "Positivo". Cognome and
                ' Nome are cleared because the service returns a company name in place of a
                ' personal one.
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
            ' This second, optional report is gated on g_PartitaIvaInseritaInConfigurazioni, the
            ' configured number, rather than on the number that was typed.
            If PartitaIvaAbilitataAScaricareReportCreditSafe(g_PartitaIvaInseritaInConfigurazioni) Then
                If MsgBox("Visualizzare i dati aggiuntivi relativi alla partita iva inserita?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                    ScaricaReportAziendaleWebService(inputString)
                    If g_EsitoRichiestaReportAnagraficiWebService = "Positivo" Then
                        ' Picks one of four messages, depending on whether the start date and the
                        ' production value are empty. Risk and rating are shown in every case, and
                        ' the production value is formatted with g_DecimaliValuta decimals.
                        If g_DataRegistrazionePartitaIva <> "" Then
                            If g_ValoreUltimaProduzione <> "" Then
                                MsgBox("Data inizio: " & g_DataRegistrazionePartitaIva & vbLf & vbCr & "Valore Produzione: " & FormatNumber(ConvertiInNumero(g_ValoreUltimaProduzione), g_DecimaliValuta) & " €" & vbLf & vbCr & "Rischio: " & g_Rischio & " (" & g_RischioValore & ")" & vbLf & vbCr & "Punteggio Rating: " & g_ValoreRating & "/100", MsgBoxStyle.Information)
                            Else
                                MsgBox("Data inizio: " & g_DataRegistrazionePartitaIva & vbLf & vbCr & "Rischio: " & g_Rischio & " (" & g_RischioValore & ")" & vbLf & vbCr & "Punteggio Rating: " & g_ValoreRating & "/100", MsgBoxStyle.Information)
                            End If
                        Else
                            If g_ValoreUltimaProduzione <> "" Then
                                MsgBox("Valore Produzione: " & FormatNumber(ConvertiInNumero(g_ValoreUltimaProduzione), g_DecimaliValuta) & " €" & vbLf & vbCr & "Rischio: " & g_Rischio & " (" & g_RischioValore & ")" & vbLf & vbCr & "Punteggio Rating: " & g_ValoreRating & "/100", MsgBoxStyle.Information)
                            Else
                                MsgBox("Rischio: " & g_Rischio & " (" & g_RischioValore & ")" & vbLf & vbCr & "Punteggio Rating: " & g_ValoreRating & "/100", MsgBoxStyle.Information)
                            End If
                        End If
                    End If
                End If
            End If
        End If
        ' Under On Error Resume Next a failing call moves on to the next statement, so this
        ' restore of the cursor and caret still runs. The caret is placed at the end of
        ' PartitaIva.
        Cursor = System.Windows.Forms.Cursors.Default
        PartitaIva.Focus()
        PartitaIva.SelectionStart = PartitaIva.Text.Length

        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' This is a one-shot tick. When the web feature is on it shows the lookup button and narrows
    ''' PartitaIva to 121 px to make room for it, and it then stops and disables itself in every
    ''' case.
    ''' </summary>
    Private Sub TimerAggiornamentoAnagraficaTramiteWebService_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerAggiornamentoAnagraficaTramiteWebService.Tick
        If g_AggiornamentoDatiAnagraficaTramiteWebService Then
            AggiornaAnagraficaWebService.Visible = True
            PartitaIva.Width = 121
        End If
        TimerAggiornamentoAnagraficaTramiteWebService.Stop()
        TimerAggiornamentoAnagraficaTramiteWebService.Enabled = False
    End Sub

    Private Sub ConfiguraZone_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ConfiguraZone.Click
        On Error Resume Next

        ' Disposing F_DatiCombo is guarded because it may fail. The shared settings below are
        ' prepared before the dialog opens.
        F_DatiCombo.Dispose()

        On Error GoTo 0

        F_DatiCombo.LabelTitolo.Text = "Zone Assistenza"
        ' g_RiferimentoCombo and AggiornaCombo are set before ShowDialog and read while the dialog
        ' runs. g_RiferimentoCombo is cleared once the dialog returns.
        g_RiferimentoCombo = "Zone_Assistenza"
        AggiornaCombo = True
        F_DatiCombo.ShowDialog()
        ActivatedDopoShowDialog(Me)
        g_RiferimentoCombo = ""
    End Sub

    ''' <summary>
    ''' Reloads the zone combo and the nine Campo combos in one query. Each list starts with an
    ''' empty item, so a blank choice is always available.
    ''' </summary>
    Public Sub CaricaCombo()
        Dim Rs As MySqlDataReader
        Dim cmd As New MySqlCommand

        ZonaDestinazione.Items.Clear()
        Campo1.Items.Clear()
        Campo2.Items.Clear()
        Campo3.Items.Clear()
        Campo4.Items.Clear()
        Campo5.Items.Clear()
        Campo6.Items.Clear()
        Campo7.Items.Clear()
        Campo8.Items.Clear()
        Campo9.Items.Clear()

        ZonaDestinazione.Items.Add("")
        Campo1.Items.Add("")
        Campo2.Items.Add("")
        Campo3.Items.Add("")
        Campo4.Items.Add("")
        Campo5.Items.Add("")
        Campo6.Items.Add("")
        Campo7.Items.Add("")
        Campo8.Items.Add("")
        Campo9.Items.Add("")
        ' ORDER BY RiferimentoCombo, NumeroRiga groups the rows by key, and each key's rows arrive
        ' in NumeroRiga order, which is the order they are added to their combo.
        g_Comando = "Select * From TabellaDatiCombo Where RiferimentoCombo = 'Zone_Assistenza' or RiferimentoCombo = 'Campo1_Anagrafica' or RiferimentoCombo = 'Campo2_Anagrafica' or RiferimentoCombo = 'Campo3_Anagrafica' or RiferimentoCombo = 'Campo4_Anagrafica' or RiferimentoCombo = 'Campo5_Anagrafica' or RiferimentoCombo = 'Campo6_Anagrafica' or RiferimentoCombo = 'Campo7_Anagrafica' or RiferimentoCombo = 'Campo8_Anagrafica' or RiferimentoCombo = 'Campo9_Anagrafica' ORDER BY RiferimentoCombo, NumeroRiga"
        cmd.CommandText = g_Comando
        cmd.Connection = ConnessioneDB
        Rs = cmd.ExecuteReader()
        If Rs.HasRows Then
            Do While Rs.Read()
                ' Each row goes to the combo named by its RiferimentoCombo. The WHERE clause
                ' returns only these ten keys, so every row matches one Case.
                Select Case Rs("RiferimentoCombo")
                    Case "Zone_Assistenza"
                        ZonaDestinazione.Items.Add(Rs("Descrizione"))
                    Case "Campo1_Anagrafica"
                        Campo1.Items.Add(Rs("Descrizione"))
                    Case "Campo2_Anagrafica"
                        Campo2.Items.Add(Rs("Descrizione"))
                    Case "Campo3_Anagrafica"
                        Campo3.Items.Add(Rs("Descrizione"))
                    Case "Campo4_Anagrafica"
                        Campo4.Items.Add(Rs("Descrizione"))
                    Case "Campo5_Anagrafica"
                        Campo5.Items.Add(Rs("Descrizione"))
                    Case "Campo6_Anagrafica"
                        Campo6.Items.Add(Rs("Descrizione"))
                    Case "Campo7_Anagrafica"
                        Campo7.Items.Add(Rs("Descrizione"))
                    Case "Campo8_Anagrafica"
                        Campo8.Items.Add(Rs("Descrizione"))
                    Case "Campo9_Anagrafica"
                        Campo9.Items.Add(Rs("Descrizione"))
                End Select
            Loop
        End If
        Rs.Close()
    End Sub

    ''' <summary>
    ''' Copies the main address into the destination fields. Predefinita is unchecked and
    ''' RigaSelezionata is cleared after the copy.
    ''' </summary>
    Private Sub CopiaDatiFiscali_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles CopiaDatiFiscali.LinkClicked
        RagioneSocialeDestinazione.Text = RagioneSociale.Text
        IndirizzoDestinazione.Text = Indirizzo.Text
        CapDestinazione.Text = Cap.Text
        ComuneDestinazione.Text = Comune.Text
        ProvinciaDestinazione.Text = Provincia.Text
        StatoDestinazione.Text = Stato.Text
        Predefinita.Checked = False
        RigaSelezionata.Text = ""
    End Sub

    ''' <summary>
    ''' Here the only change is period to comma; Enter is not intercepted, unlike in ImportoSpese.
    ''' </summary>
    Private Sub PercentualeCalcoloRitenuta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PercentualeCalcoloRitenuta.KeyPress
        Dim scelta As Short
        scelta = Asc(e.KeyChar)
        If scelta = 46 Then
            e.KeyChar = ","
        End If
    End Sub

    Private Sub RitenutaAcconto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles RitenutaAcconto.KeyPress
        Dim scelta As Short
        scelta = Asc(e.KeyChar)
        If scelta = 46 Then
            e.KeyChar = ","
        End If
    End Sub

    Private Sub PercentualeCalcoloRitenuta_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PercentualeCalcoloRitenuta.LostFocus
        ' The text is replaced by its converted number, and any value below 0 or above 100 is
        ' blanked. For example, 120 gives an empty box, while 100 and 0 are kept.
        PercentualeCalcoloRitenuta.Text = ConvertiInNumero(PercentualeCalcoloRitenuta.Text)
        If ConvertiInNumero(PercentualeCalcoloRitenuta.Text) > 100 Or ConvertiInNumero(PercentualeCalcoloRitenuta.Text) < 0 Then
            PercentualeCalcoloRitenuta.Text = ""
        End If
    End Sub

    Private Sub RitenutaAcconto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles RitenutaAcconto.LostFocus
        ' Uses the same 0 to 100 rule as PercentualeCalcoloRitenuta: the value is converted first
        ' and blanked when out of range.
        RitenutaAcconto.Text = ConvertiInNumero(RitenutaAcconto.Text)
        If ConvertiInNumero(RitenutaAcconto.Text) > 100 Or ConvertiInNumero(RitenutaAcconto.Text) < 0 Then
            RitenutaAcconto.Text = ""
        End If
    End Sub

    Private Sub RitenutaAcconto_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RitenutaAcconto.TextChanged
        Modificato = True
    End Sub

    Private Sub PercentualeCalcoloRitenuta_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PercentualeCalcoloRitenuta.TextChanged
        Modificato = True
    End Sub

    ''' <summary>
    ''' Modificato is raised when the mouse button is released over this control.
    ''' </summary>
    Private Sub ApplicaRitenutaATutteLeRighe_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ApplicaRitenutaATutteLeRighe.MouseUp
        Modificato = True
    End Sub

    ''' <summary>
    ''' Enter is discarded by the final Handled assignment, so it is never typed into DicituraIva;
    ''' every other key passes through.
    ''' </summary>
    Private Sub DicituraIva_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DicituraIva.KeyPress
        Dim scelta As Short
        scelta = Asc(e.KeyChar)
        If scelta = 13 Then
            e.Handled = True
        End If

        Dim result As Integer = Convert.ToInt32(e.KeyChar)
        e.Handled = (result = 13)
    End Sub

    Private Sub DicituraIva_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DicituraIva.TextChanged
        Modificato = True
    End Sub
End Class
