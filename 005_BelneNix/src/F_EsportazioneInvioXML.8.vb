' Checks the data of an electronic invoice form before it is sent or exported, and holds a few
' helpers used around that step. ControllaErrori clears the message text, sizes the error grid and
' runs a long series of checks on the form's controls, adding one message through
' InserisciMessaggio for each rule that fails. Its last check is ControllaSeAssociazioniEseguite,
' which compares the references grid with the grid linking references to document rows.
' CaricaDatiVariAnagrafica copies VAT and secondary-address fields of one registry record from the
' shared MySQL connection into form controls. The remaining members open related forms and turn
' strings into the shapes the XML needs.
Partial Public Class F_EsportazioneInvioXML
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Does not stop at the first failure, so the user sees every broken rule at once, listed in
    ''' the order of the checks below. The result is the set of messages added, not a return value.
    ''' </summary>
    Public Sub ControllaErrori()
        ' controlla tutti i dati

        Messaggi.Text = ""

        DimensionaGrigliaErrori()

        ' A third-party invoice gets a single explanatory message and an early exit, so none of
        ' the later checks run; the grid selection is still cleared before leaving.
        If FatturaContoTerzi.Checked = True Then

            InserisciMessaggio("- Fattura conto terzi: non è possibile effettuare il controllo sulla coerenza dei dati")
            GrigliaErrori.ClearSelection()
            Exit Sub
        End If

        ' Credential checks apply only to sending, whether it comes from the clicked button or
        ' from the global flag; a plain export skips them.
        If TipoDiPulsanteCliccato = "Invio" Or g_InviaEsportaFattura = "Invia" Then

            ' The company code must be exactly 7 characters, so an empty value also fails the
            ' length test.
            If g_IdentificativoAziendaleFatturaElettronica = "" Or g_IdentificativoAziendaleFatturaElettronica.Length <> 7 Then

                InserisciMessaggio("- Codice SdI aziendale non inserito correttamente nelle configurazioni")

            End If

            ' Trim makes a value made only of spaces count as missing.
            If Trim(g_CodiceClientezalvoVo) = "" Or Trim(g_PasswordCifratazalvoVo) = "" Then

                InserisciMessaggio("- Credenziali FE errate o mancanti")

            End If

        End If

        If Trim(TipoDocumento.Text) = "" Then

            InserisciMessaggio("- Tipo di documento mancante o non corretto")

        End If

        ' The PEC address is optional and is validated only when something has been typed.
        If PECDestinatario.Text <> "" Then

            If FormatoEmailCorretto(PECDestinatario.Text) = False Then

                InserisciMessaggio("- Indirizzo PEC destinatario non corretto")

            End If

        End If

        ' The trimmed country code must be exactly two characters, e.g. "IT"; " IT " passes after
        ' trimming, "ITA" fails.
        If Len(Trim(IDPaeseTrasmittente.Text)) <> 2 Then

            InserisciMessaggio("- Paese trasmittente non valido")

        End If

        If Trim(IDCodiceTrasmittente.Text) = "" Then

            InserisciMessaggio("- Codice Fiscale aziendale non valorizzato (controllare nelle configurazioni di BelneNix)")

        Else

            ' The transmitter code is accepted if it passes either the fiscal code check or the
            ' VAT number check; the message appears only when both reject it.
            If ControllaCF(Trim(IDCodiceTrasmittente.Text)) = False And ControllaPIVA(Trim(IDCodiceTrasmittente.Text)) = False Then

                InserisciMessaggio("- Codice Fiscale aziendale non corretto (controllare nelle configurazioni di BelneNix)")

            End If

        End If

        If Trim(FormatoTrasmissione.Text) = "" Then

            InserisciMessaggio("- Formato trasmissione non valorizzato")

        End If

        ' The required length comes from the text box's MaxLength, so changing MaxLength in the
        ' designer changes this rule too.
        If Len(Trim(CodiceDestinatarioTrasmissione.Text)) <> CodiceDestinatarioTrasmissione.MaxLength Then

            InserisciMessaggio("- Codice Destinatario non valido")

        End If

        If Len(Trim(IDPaeseCedente.Text)) <> 2 Then

            InserisciMessaggio("- Sigla paese cedente non valida (es. IT), modificare in ""Dati Aziendali""...")

        End If

        ' Trimmed length must be from 1 to 28 characters.
        If Len(Trim(IDCodiceCedente.Text)) < 1 Or Len(Trim(IDCodiceCedente.Text)) > 28 Then

            InserisciMessaggio("- Identificativo fiscale cedente non valido, modificare in ""Dati Aziendali""...")

        End If

        ' The legal-person and natural-person blocks are independent: one checks the company name,
        ' the other first and last name, each from 1 to 80 characters.
        If PersonaGiuridica.Checked = True Then

            If Len(Trim(DenominazioneCedente.Text)) < 1 Or Len(Trim(DenominazioneCedente.Text)) > 80 Then

                InserisciMessaggio("- La ragione sociale del cedente non può esser vuota o più lunga di 80 caratteri, modificare in ""Dati Aziendali""...")

            End If

        End If

        If PersonaFisica.Checked = True Then

            If Len(Trim(NomeCedente.Text)) < 1 Or Len(Trim(NomeCedente.Text)) > 80 Then

                InserisciMessaggio("- Il nome del cedente non può esser vuoto o più lungo di 80 caratteri, modificare in ""Dati Aziendali""...")

            End If

            If Len(Trim(CognomeCedente.Text)) < 1 Or Len(Trim(CognomeCedente.Text)) > 80 Then

                InserisciMessaggio("- Il cognome del cedente non può esser vuoto o più lungo di 80 caratteri, modificare in ""Dati Aziendali""...")

            End If

        End If

        If RegimeFiscaleCedente.Text = "" Then

            InserisciMessaggio("- Regime fiscale del cedente non selezionato, modificare in ""Dati Aziendali""...")

        End If

        If Len(Trim(IndirizzoCedente.Text)) < 1 Or Len(Trim(IndirizzoCedente.Text)) > 60 Then

            InserisciMessaggio("- L'indirizzo del cedente non può esser vuoto o più lungo di 60 caratteri, modificare in ""Dati Aziendali""...")

        End If

        If Len(Trim(CapCedente.Text)) <> 5 Then

            InserisciMessaggio("- Cap cedente non valorizzato, modificare in ""Dati Aziendali""...")

        End If

        If Len(Trim(ComuneCedente.Text)) < 1 Or Len(Trim(ComuneCedente.Text)) > 60 Then

            InserisciMessaggio("- Comune cedente non può esser vuoto o più lungo di 60 caratteri, modificare in ""Dati Aziendali""...")

        End If

        If Len(Trim(NazioneCedente.Text)) <> 2 Then

            InserisciMessaggio("- Sigla nazione cedente non è stata correttamente valorizzata (es. IT), modificare in ""Dati Aziendali""...")

        End If

        ' The secondary office block runs only when its address is not empty. An address of three
        ' spaces gets in here, then its trimmed length of 0 fails the inner check.
        If IndirizzoStabileOrganizzazione.Text <> "" Then

            If Len(Trim(IndirizzoStabileOrganizzazione.Text)) < 1 Or Len(Trim(IndirizzoStabileOrganizzazione.Text)) > 60 Then

                InserisciMessaggio("- L'indirizzo stabile organizzazione del cedente non può esser vuoto o più lungo di 60 caratteri, modificare in ""Dati Aziendali""...")

            End If

            If Len(Trim(CapStabileOrganizzazione.Text)) <> 5 Then

                InserisciMessaggio("- Cap stabile organizzazione del cedente non valorizzato, modificare in ""Dati Aziendali""...")

            End If

            If Len(Trim(ComuneStabileOrganizzazione.Text)) < 1 Or Len(Trim(ComuneStabileOrganizzazione.Text)) > 60 Then

                InserisciMessaggio("- Comune stabile organizzazione cedente non può esser vuoto o più lungo di 60 caratteri, modificare in ""Dati Aziendali""...")

            End If

            If Len(Trim(NazioneStabileOrganizzazione.Text)) <> 2 Then

                InserisciMessaggio("- Sigla nazione stabile organizzazione cedente non è stata correttamente valorizzata (es. IT), modificare in ""Dati Aziendali""...")

            End If

        End If

        ' Office, REA number and share capital are checked only when the office field is filled;
        ' the office must be a two-letter code such as "RM".
        If Ufficio.Text <> "" Then

            If Len(Trim(Ufficio.Text)) <> 2 Then

                InserisciMessaggio("- L'ufficio del cedente non è stato correttamente valorizzato (es. RM, MI), modificare in ""Dati Aziendali""...")

            End If

            If Len(Trim(NumeroREA.Text)) < 1 Or Len(Trim(NumeroREA.Text)) > 20 Then

                InserisciMessaggio("- Il REA non è stato correttamente valorizzato, modificare in ""Dati Aziendali""...")

            End If

            If CapitaleSociale.Text <> "" Then

                ' Share capital must be 4 to 15 trimmed characters and positive after
                ' ConvertiInNumero; "10000,00" has 8 characters and passes, "100" fails on length.
                If Len(Trim(CapitaleSociale.Text)) < 4 Or Len(Trim(CapitaleSociale.Text)) > 15 Or ConvertiInNumero(CapitaleSociale.Text) <= 0 Then

                    InserisciMessaggio("- Capitale sociale non valido, modificare in ""Dati Aziendali""...")

                End If

            End If

        End If

        ' The fiscal representative block is keyed on the trimmed company name. The name checks
        ' inside depend on PersonaGiuridica for the company name and on
        ' PersonaFisicaRappresentanteFiscale for first and last name.
        If Trim(DenominazioneRappresentanteFiscale.Text) <> "" Then

            If Len(Trim(IDPaeseRappresentanteFiscale.Text)) <> 2 Then

                InserisciMessaggio("- Sigla paese rappresentante fiscale non valida (es. IT), modificare in ""Dati Aziendali""...")

            End If

            If Len(Trim(IDCodiceRappresentanteFiscale.Text)) < 1 Or Len(Trim(IDCodiceRappresentanteFiscale.Text)) > 28 Then

                InserisciMessaggio("- Identificativo fiscale rappresentante legale non valido, modificare in ""Dati Aziendali""...")

            End If

            If PersonaGiuridica.Checked = True Then

                If Len(Trim(DenominazioneRappresentanteFiscale.Text)) < 1 Or Len(Trim(DenominazioneRappresentanteFiscale.Text)) > 80 Then

                    InserisciMessaggio("- La ragione sociale del rappresentante fiscale non può esser vuota o più lunga di 80 caratteri, modificare in ""Dati Aziendali""...")

                End If

            End If

            If PersonaFisicaRappresentanteFiscale.Checked = True Then

                If Len(Trim(NomeRappresentanteFiscale.Text)) < 1 Or Len(Trim(NomeRappresentanteFiscale.Text)) > 80 Then

                    InserisciMessaggio("- Il nome del rappresentante fiscale non può esser vuoto o più lungo di 80 caratteri, modificare in ""Dati Aziendali""...")

                End If

                If Len(Trim(CognomeRappresentanteFiscale.Text)) < 1 Or Len(Trim(CognomeRappresentanteFiscale.Text)) > 80 Then

                    InserisciMessaggio("- Il cognome del rappresentante fiscale non può esser vuoto o più lungo di 80 caratteri, modificare in ""Dati Aziendali""...")

                End If

            End If

        End If

        If Trim(CodiceFiscale.Text) <> "" Then

            ' Any trimmed length from 11 to 16 is accepted, which covers both an 11-character VAT
            ' number and a 16-character personal fiscal code.
            If Len(Trim(CodiceFiscale.Text)) < 11 Or Len(Trim(CodiceFiscale.Text)) > 16 Then

                InserisciMessaggio("- Codice fiscale del cliente non valido")

            End If

        End If

        ' A simplified invoice skips every customer check in this block.
        If FatturaSemplificata.Checked = False Then

            ' The customer country must be two characters only when a country or a VAT number has
            ' been entered.
            If Stato.Text <> "" Or PartitaIva.Text <> "" Then

                If Len(Trim(Stato.Text)) <> 2 Then

                    InserisciMessaggio("- Sigla paese cliente non valida (es. IT)")

                End If

            End If

            ' Either the fiscal code or the VAT number is enough; the message appears only when
            ' both are blank.
            If Trim(Me.CodiceFiscale.Text) = "" And Trim(PartitaIva.Text) = "" Then

                InserisciMessaggio("- Valorizzare almeno il codice fiscale del cliente")

            End If

            If AziendaPrivata.Checked = True Then

                If Len(Trim(RagioneSociale.Text)) < 1 Or Len(Trim(RagioneSociale.Text)) > 80 Then

                    InserisciMessaggio("- La ragione sociale del cliente non può esser vuota o più lunga di 80 caratteri")

                End If

            End If

            If UtentePrivato.Checked = True Then

                If Len(Trim(Nome.Text)) < 1 Or Len(Trim(Nome.Text)) > 80 Then

                    InserisciMessaggio("- Il nome del cliente non può esser vuoto o più lungo di 80 caratteri")

                End If

                If Len(Trim(Cognome.Text)) < 1 Or Len(Trim(Cognome.Text)) > 80 Then

                    InserisciMessaggio("- Il cognome del cliente non può esser vuoto o più lungo di 80 caratteri")

                End If

            End If

            If Len(Trim(Indirizzo.Text)) < 1 Or Len(Trim(Indirizzo.Text)) > 60 Then

                InserisciMessaggio("- L'indirizzo del cliente non può esser vuoto o più lungo di 60 caratteri")

            End If

            If Len(Trim(Cap.Text)) <> 5 Then

                InserisciMessaggio("- Cap del cliente non valorizzato")

            End If

            If Len(Trim(Comune.Text)) < 1 Or Len(Trim(Comune.Text)) > 60 Then

                InserisciMessaggio("- Comune del cliente non può esser vuoto o più lungo di 60 caratteri")

            End If

        End If

        If AbilitaRitenuta.Checked = True Then

            If Trim(CodiceCausalePagamentoRitenuta.Text) = "" Then

                ' The first three characters of the transmission format choose which tax form the
                ' message names: "FPA12" gives 770S, "FPR12" gives CU.
                If Mid(FormatoTrasmissione.Text, 1, 3) = "FPA" Then
                    InserisciMessaggio("- Valorizzare, tra i ""Dati Aziendali"", il codice della causale del pagamento ritenuta (modello 770S)")
                Else
                    InserisciMessaggio("- Valorizzare, tra i ""Dati Aziendali"", il codice della causale del pagamento ritenuta (modello CU)")
                End If
            End If

        End If

        If AbilitaEnasarco.Checked = True Then

            If Trim(CodiceCausalePagamentoEnasarco.Text) = "" Then

                If Mid(FormatoTrasmissione.Text, 1, 3) = "FPA" Then
                    InserisciMessaggio("- Valorizzare, tra i ""Dati Aziendali"", il codice della causale del pagamento Enasarco (modello 770S)")
                Else
                    InserisciMessaggio("- Valorizzare, tra i ""Dati Aziendali"", il codice della causale del pagamento Enasarco (modello CU)")
                End If

            End If

        End If

        If CodicePagamento.Text <> "" Then

            ' An empty result from TrovaDatiPagamentoDaCodice means the selected payment has no
            ' export code configured.
            If TrovaDatiPagamentoDaCodice(CodicePagamento.Text, "CodicePerFatturaPA") = "" Then

                InserisciMessaggio("- Codice di esportazione non impostato per la tipologia di pagamento selezionata (controllare le impostazioni del pagamento in ""Tabella Pagamenti"")")

            End If

        End If

        ' A payment counts as missing when none is selected, or when manual schedules are used
        ' without RiBa or bank transfer. This is reported only when withholding tax or Enasarco is
        ' enabled.
        If Pagamento.Text = "" Or (ScadenzeManuali.Checked = True And RiBaPagamentoManuale.Checked = False And BonificoPagamentoManuale.Checked = False) Then

            If AbilitaEnasarco.Checked = True Or AbilitaRitenuta.Checked = True Then

                InserisciMessaggio("- Nessuna tipologia di pagamento selezionata nel documento")

            End If

        End If

        If ControllaSeAssociazioniEseguite() = False Then

            InserisciMessaggio("- Collegamenti tra i riferimenti inseriti e righe del documento non coerenti o mancanti.")

        End If

        ' Clears the selection so no error row appears highlighted after the grid is filled.
        GrigliaErrori.ClearSelection()

    End Sub

    ''' <summary>
    ''' Returns True when linking is not needed or is complete. Rows of types other than the six
    ''' listed are not counted, but they still join the row-by-row match further down.
    ''' </summary>
    Public Function ControllaSeAssociazioniEseguite() As Boolean
        Dim TipoRiferimento As Object
        Dim PosizioneRiferimento As Integer
        Dim PosizioneRigaAssociata As Integer
        Dim AssociazioneOK As Boolean = False


        Dim NumeroDDT As Integer = 0
        Dim NumeroOrdini As Integer = 0
        Dim NumeroContratti As Integer = 0
        Dim NumeroConvenzioni As Integer = 0
        Dim NumeroFattureCollegate As Integer = 0
        Dim NumeroRicezione As Integer = 0

        ' With zero or one reference row there is nothing to disambiguate, so no link is needed.
        If GrigliaRiferimentiDocumenti.RowCount <= 1 Then

            Return True

        End If

        For PosizioneRiferimento = 0 To GrigliaRiferimentiDocumenti.RowCount - 1
            TipoRiferimento = GrigliaRiferimentiDocumenti.Rows(PosizioneRiferimento).Cells(2).FormattedValue

            If TipoRiferimento = "DDT" Then
                NumeroDDT = NumeroDDT + 1
            ElseIf TipoRiferimento = "Ordine" Then
                NumeroOrdini = NumeroOrdini + 1
            ElseIf TipoRiferimento = "Contratto" Then
                NumeroContratti = NumeroContratti + 1
            ElseIf TipoRiferimento = "Convenzione" Then
                NumeroConvenzioni = NumeroConvenzioni + 1
            ElseIf TipoRiferimento = "Ricezione" Then
                NumeroRicezione = NumeroRicezione + 1
            ElseIf TipoRiferimento = "Fatture Collegate" Then
                NumeroFattureCollegate = NumeroFattureCollegate + 1
            End If

        Next PosizioneRiferimento

        ' Links are needed only when some type appears at least twice: one DDT and one Ordine
        ' returns True here, while two DDT rows continue to the matching below.
        If NumeroDDT <= 1 And NumeroOrdini <= 1 And NumeroContratti <= 1 And NumeroConvenzioni <= 1 And NumeroRicezione <= 1 And NumeroFattureCollegate <= 1 Then

            Return True

        End If

        ' Repeated references with an empty link grid can never match, so this returns False at
        ' once.
        If GrigliaCollegamentiRigheRiferimentiDocumenti.RowCount = 0 Then

            Return False

        End If

        ' Every reference row must have a link, including rows whose type appears only once, and
        ' the first unlinked row ends the check with False.
        For PosizioneRiferimento = 0 To GrigliaRiferimentiDocumenti.RowCount - 1
            AssociazioneOK = False
            For PosizioneRigaAssociata = 0 To GrigliaCollegamentiRigheRiferimentiDocumenti.RowCount - 1

                ' A match needs the reference's cell 2 to equal the link's cell 0 and its cell 4
                ' to equal the link's cell 1. The comparison uses the displayed FormattedValue
                ' text.
                If GrigliaRiferimentiDocumenti.Rows(PosizioneRiferimento).Cells(2).FormattedValue = GrigliaCollegamentiRigheRiferimentiDocumenti.Rows(PosizioneRigaAssociata).Cells(0).FormattedValue And GrigliaRiferimentiDocumenti.Rows(PosizioneRiferimento).Cells(4).FormattedValue = GrigliaCollegamentiRigheRiferimentiDocumenti.Rows(PosizioneRigaAssociata).Cells(1).FormattedValue Then
                    AssociazioneOK = True
                    Exit For
                End If
            Next PosizioneRigaAssociata

            If AssociazioneOK = False Then

                Return False

            End If
        Next PosizioneRiferimento

        Return True

    End Function

    ''' <summary>
    ''' Loads the record selected by IndiceAnagrafica. Val turns non-numeric text into 0. The reader
    ''' is closed at the end, so the shared ConnessioneDB must be open and have no other reader open
    ''' when this is called.
    ''' </summary>
    Public Sub CaricaDatiVariAnagrafica()
        Dim RecordsetLocale As MySql.Data.MySqlClient.MySqlDataReader
        Dim ComandoLocale As New MySql.Data.MySqlClient.MySqlCommand

        ComandoLocale.CommandText = "Select CodiceIva, DicituraIva, IndirizzoStabileOrganizzazione, CapStabileOrganizzazione, ComuneStabileOrganizzazione, NazioneStabileOrganizzazione from TabellaAnagrafiche " & "WHERE Indice = " & Val(IndiceAnagrafica.Text) & ""
        ComandoLocale.Connection = ConnessioneDB
        RecordsetLocale = ComandoLocale.ExecuteReader

        ' The target fields are cleared first, so a missing record leaves them empty and no values
        ' remain from a previously loaded record.
        IndirizzoCessionarioStabileOrganizzazione.Text = ""
        CapCessionarioStabileOrganizzazione.Text = ""
        ComuneCessionarioStabileOrganizzazione.Text = ""
        NazioneCessionarioStabileOrganizzazione.Text = ""
        CodiceIvaAnagrafica.Text = ""
        DicituraIvaAnagrafica.Text = ""

        If RecordsetLocale.HasRows = True Then

            ' Only the first returned row is used.
            RecordsetLocale.Read()

            If IsDBNull(RecordsetLocale.Item("IndirizzoStabileOrganizzazione")) = False Then
                IndirizzoCessionarioStabileOrganizzazione.Text = RecordsetLocale.Item("IndirizzoStabileOrganizzazione")
            Else
                IndirizzoCessionarioStabileOrganizzazione.Text = ""
            End If

            If IsDBNull(RecordsetLocale.Item("CapStabileOrganizzazione")) = False Then
                CapCessionarioStabileOrganizzazione.Text = RecordsetLocale.Item("CapStabileOrganizzazione")
            Else
                CapCessionarioStabileOrganizzazione.Text = ""
            End If

            If IsDBNull(RecordsetLocale.Item("ComuneStabileOrganizzazione")) = False Then
                ComuneCessionarioStabileOrganizzazione.Text = RecordsetLocale.Item("ComuneStabileOrganizzazione")
            Else
                ComuneCessionarioStabileOrganizzazione.Text = ""
            End If

            If IsDBNull(RecordsetLocale.Item("NazioneStabileOrganizzazione")) = False Then
                ' Country, VAT code and VAT wording are upper-cased, while address, postal code
                ' and municipality are copied as stored.
                NazioneCessionarioStabileOrganizzazione.Text = UCase(RecordsetLocale.Item("NazioneStabileOrganizzazione"))
            Else
                NazioneCessionarioStabileOrganizzazione.Text = ""
            End If


            If IsDBNull(RecordsetLocale.Item("CodiceIva")) = False Then
                CodiceIvaAnagrafica.Text = UCase(RecordsetLocale.Item("CodiceIva"))
            Else
                CodiceIvaAnagrafica.Text = ""
            End If

            If IsDBNull(RecordsetLocale.Item("DicituraIva")) = False Then
                DicituraIvaAnagrafica.Text = UCase(RecordsetLocale.Item("DicituraIva"))
            Else
                DicituraIvaAnagrafica.Text = ""
            End If

        End If

        RecordsetLocale.Close()

    End Sub

    Private Sub InformazioniNature_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InformazioniNature.Click
        ' Errors while closing and reopening the information form are ignored, and normal error
        ' handling is restored at the end.
        On Error Resume Next
        ' The caller marker is set before ChiudiForm and Show are called on F_InformazioniNEW.
        g_ChiChiamaInformazioni = "TipologieFatturaElettronica"
        ChiudiForm(F_InformazioniNEW)
        F_InformazioniNEW.Show()

        On Error GoTo 0
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' The flag is set before the modal company data dialog opens. After the dialog closes,
        ' ActivatedDopoShowDialog is called for this form.
        CaricaDatiAziendali = True
        F_DatiAziendaliFE.ShowDialog()
        ActivatedDopoShowDialog(Me)
    End Sub


    ''' <summary>
    ''' Removes every dot, not only a leading one: ".xml" becomes "xml" and "a.b.c" becomes "abc";
    ''' an empty input returns "".
    ''' </summary>
    Public Function TogliPuntoDaEstensione(ByVal FileTMP As String) As String
        Dim PosizioneLettera As Integer
        Dim CarattereCorrente As String
        Dim Estensione As String = ""

        For PosizioneLettera = 1 To Len(FileTMP)
            CarattereCorrente = Mid(FileTMP, PosizioneLettera, 1)

            If CarattereCorrente <> "." Then
                Estensione = Estensione & CarattereCorrente
            End If
        Next PosizioneLettera

        Return Estensione
    End Function

    ''' <summary>
    ''' Turns an Italian-format number into XML decimal text: "1.234,56" loses its thousands dot and
    ''' its comma becomes a point, giving "1234.56". Input must therefore use a comma for decimals;
    ''' "12.50" would give "1250". An empty input returns "".
    ''' </summary>
    Public Function ConvertiInNumeroPerXML(ByVal NumeroTMP As String) As String
        Dim PosizioneLettera As Integer
        Dim NumeroDaElaborare As String = ""
        Dim CarattereCorrente As String

        For PosizioneLettera = 1 To Len(NumeroTMP)

            CarattereCorrente = Mid(NumeroTMP, PosizioneLettera, 1)

            ' Dot removal must be tested before the comma swap. Each character is handled once, so
            ' a comma turned into "." is kept; with the two tests reversed, every decimal point
            ' would then be removed.
            If CarattereCorrente = "." Then
                CarattereCorrente = ""
            End If

            If CarattereCorrente = "," Then
                CarattereCorrente = "."
            End If

            NumeroDaElaborare = NumeroDaElaborare & CarattereCorrente

        Next PosizioneLettera

        Return NumeroDaElaborare

    End Function

End Class
