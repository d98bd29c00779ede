' Validates the registry card form and writes it to TabellaAnagrafiche over MySQL, choosing UPDATE
' or INSERT by whether a row with the form's Indice already exists. The Save click handler first
' runs ordered checks that stop with a message. It then normalises some fields (derived business
' name, default recipient code, cleared expense and withholding groups), asks for confirmation and
' builds one SQL string in the shared g_Comando. That string, plus the text from
' StringaScriviValoreAggiornamentoDB, runs on the shared ConnessioneDB. For a new record the
' highest Indice is then read back into the form, before image and destination saving, dataset
' reloads and logging.
Imports MySql.Data.MySqlClient

Partial Public Class F_SchedaAnagrafica
    Inherits System.Windows.Forms.Form

    ' evento scatenato premendo il bottone salva
    Private Sub Salva_Click(sender As System.Object, e As System.EventArgs) Handles Salva.Click

        ' The read-only licence check comes first, so that installation is refused before any
        ' field is validated or changed.
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' Checks run in a fixed order. Each failure shows a message and leaves the method with
        ' nothing written and no field altered, so only the first failing rule is reported per
        ' click.
        If Not TipologiaSelezionata() Then
            MsgBox("Selezionare almeno una tipologia!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Only an exactly empty code is rejected here; a code made only of spaces passes this test
        ' and is trimmed when it is placed in the SQL.
        If Codice.Text = "" Then
            MsgBox("Valorizzare il codice anagrafica!", MsgBoxStyle.Critical)
            Codice.Focus()
            Exit Sub
        End If

        ' faccio vedere all'utente che ha inserito tutto
        If Trim(RagioneSociale.Text) = "" And Trim(Cognome.Text) = "" Then
            ' Reached when both RagioneSociale and Cognome are blank after trimming; because of
            ' this rule, whenever RagioneSociale is blank further down, Cognome holds non-blank
            ' text, so the derived business name is never empty.
            MsgBox("Valorizzare i campi obbligatori!", MsgBoxStyle.Critical)
            RagioneSociale.Focus()
            Exit Sub
        End If

        ' A non-empty birth date must pass IsDateCris while an empty one is allowed, so the later
        ' SQL branches that write NULL for DataNascita are reached only for empty text.
        If DataNascita.Text <> "" Then
            If Not IsDateCris(DataNascita.Text) Then
                MsgBox("Data di nascita non corretta!", MsgBoxStyle.Critical)
                DataNascita.Focus()
                Exit Sub
            End If
        End If

        ' The outer test uses the untrimmed length, so text made only of spaces enters the block;
        ' its trimmed length is then 0, which differs from MaxLength, and the save is refused.
        If (PubblicaAmministrazione.Checked Or AziendaPrivata.Checked) And CodiceUfficio.Text.Length() <> 0 Then ' se è stato compilato il CodiceUfficio allora deve rispettare il formato a 6 O 7 caratteri
            ' The required length is whatever MaxLength the textbox has at this moment, not a
            ' fixed number: with MaxLength 7 a trimmed code 'ABC12' has length 5 and is rejected,
            ' while 'ABC1234' passes.
            If Trim(CodiceUfficio.Text).Length() <> CodiceUfficio.MaxLength Then
                MsgBox("Valorizzare correttamente il codice destinatario!", MsgBoxStyle.Critical)
                CodiceUfficio.Focus()
                Exit Sub
            End If
        End If

        ' A PEC made only of whitespace counts as empty and skips the FormatoEmailCorretto check.
        If Trim(PEC.Text) <> "" Then ' significa che è stata valorizzata la PEC, allora controllo che sia valida
            If Not FormatoEmailCorretto(PEC.Text) Then
                MsgBox("Indirizzo PEC non valido!", MsgBoxStyle.Critical)
                PEC.Focus()
                Exit Sub
            End If
        End If


        ' This applies on top of the earlier RagioneSociale/Cognome rule: a private user needs
        ' both names, and focus goes to Cognome first when both are empty.
        If UtentePrivato.Checked = True Then
            If Cognome.Text = "" Or Nome.Text = "" Then
                MsgBox("I campi ""Cognome"" e ""Nome"" sono obbligatori se si seleziona la tipologia ""Utente privato"" per la fatturazione elettronica!", MsgBoxStyle.Critical)
                If Cognome.Text = "" Then
                    Cognome.Focus()
                Else
                    Nome.Focus()
                End If
                Exit Sub
            End If
        End If

        ' While the warning label is visible the user must confirm creating another card;
        ' DefaultButton2 makes No the default, so pressing Enter cancels the save.
        If AttenzioneAnagraficaEsistente.Visible = True Then
            If MsgBox("Attenzione, verrà creata una nuova scheda anagrafica, continuare?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.No Then Exit Sub
        End If

        ' se l'utente non ha inserito una ragione sociale allora me la creo io
        If Trim(RagioneSociale.Text) = "" Then
            ' The flag is True only while code assigns RagioneSociale, so anything that checks it
            ' can tell this change from user typing. When one of the two names is empty they are
            ' joined without a space: Cognome 'Rossi' with Nome '' gives 'Rossi', while Cognome
            ' 'Rossi' with Nome 'Mario' gives 'Rossi Mario'.
            NonFareSelectChangeRagioneSociale = True
            If Cognome.Text = "" Or Nome.Text = "" Then
                RagioneSociale.Text = Cognome.Text & Nome.Text
            Else
                RagioneSociale.Text = Cognome.Text & " " & Nome.Text
            End If
            NonFareSelectChangeRagioneSociale = False
        End If

        ' This runs after the format check at the top, so a default code filled in here is never
        ' measured against MaxLength. PubblicaAmministrazione is not part of this test, so its
        ' empty code stays empty.
        If (AziendaPrivata.Checked Or UtentePrivato.Checked) And Trim(CodiceUfficio.Text) = "" Then
            ' Stato is compared case-insensitively after trimming: '', ' it ', 'Italia' or
            ' 'ITALIANA' give '0000000', while 'FR' or 'Francia' give 'XXXXXXX'.
            If Trim(Stato.Text) = "" Or UCase(Trim(Stato.Text)) = UCase("IT") Or UCase(Trim(Stato.Text)) = UCase("Italia") Or UCase(Trim(Stato.Text)) = UCase("Italiana") Then
                CodiceUfficio.Text = "0000000"
            Else
                CodiceUfficio.Text = "XXXXXXX"
            End If
        End If

        ' The three expense fields are kept all-or-nothing. For example, Descrizione 'Trasporto'
        ' with Iva '22' and Importo '' gives an importo of 0, so all three fields are cleared.
        ' Later an importo of 0 or less is written as NULL.
        If Trim(DescrizioneSpese.Text) <> "" Or IvaSpese.Text <> "" Or ConvertiInNumero(ImportoSpese.Text) <> 0 Then ' se ha inserito solo uno di questi che non rispetta i vincoli di obbligatorietà allora resetto i campi 
            If Trim(DescrizioneSpese.Text) = "" Or IvaSpese.Text = "" Or ConvertiInNumero(ImportoSpese.Text) = 0 Then
                DescrizioneSpese.Text = ""
                IvaSpese.Text = ""
                ImportoSpese.Text = ""
            End If
        End If

        ' Withholding also works as a pair: RitenutaAcconto 20 with PercentualeCalcoloRitenuta 0
        ' clears both and unticks ApplicaRitenutaATutteLeRighe, so the SQL below writes NULL for
        ' both and 0 for the flag.
        If ConvertiInNumero(RitenutaAcconto.Text) = 0 Or ConvertiInNumero(PercentualeCalcoloRitenuta.Text) = 0 Then
            RitenutaAcconto.Text = ""
            PercentualeCalcoloRitenuta.Text = ""
            ApplicaRitenutaATutteLeRighe.Checked = False
        End If

        ' cerco se il codice che sto inserendo è già presente su un'altra scheda anagrafica, l'utente può decidere se inserire codici uguali
        If EsistenzaCodice(CLng(Val(Indice.Text)), Codice.Text) Then Exit Sub

        ' EsistenzaCodice has returned False to get here; a True result ends the save before any
        ' database work. The field rewrites above are already on the form if that check or the
        ' confirmation below cancels. Sconto1 is recomputed from ScontoTEXT on every save because
        ' both SQL branches read Sconto1.
        Sconto1.Text = CalcolaValorePercentualeDaTesto(ScontoTEXT.Text) ' calcolo l'eventuale sconto

        ' Val of an empty or non-numeric Indice is 0, which marks a new card and skips the
        ' confirmation; NoMSGConfermaOperazione suppresses it for existing cards too.
        If Val(Indice.Text) <> 0 Then ' un solo controllo, devo vedere se sto salvando un nuove contatto o se sto modificando uno esistente (quindi indice > 0)
            If Not NoMSGConfermaOperazione Then
                If MsgBox("Attenzione, salvare le modifiche apportate alla scheda anagrafica selezionata?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            End If
        End If


        ' mi preparo il campo OrdinamentoNumerico (con il codice senza il testo)
        Dim CampoOrdinamentoNumerico As Double

        ' Codes longer than 20 characters get OrdinamentoNumerico 0 and shorter ones go through
        ' ConvertiInNumero. The Double is later written with Str, which always uses a period as
        ' decimal separator and prefixes a space to non-negative values (Str(0) is ' 0').
        If Codice.Text.Length() > 20 Then
            CampoOrdinamentoNumerico = 0
        Else
            CampoOrdinamentoNumerico = ConvertiInNumero(Codice.Text)
        End If

        ' Semaforo gets Rosso here and Verde only at the very end, so every early Exit Sub above
        ' leaves it untouched. The background worker starts next while this method carries on with
        ' the MySQL save on the UI thread; RunWorkerAsync throws InvalidOperationException if the
        ' worker is still busy.
        Semaforo("Rosso")

        ' inserisco o modifico la tabella AnagraficaWeb
        BackgroundWorker1.RunWorkerAsync()

        ' Both outcome flags are reset before the branch, so exactly one ends True. The SELECT
        ' looks up Val(Indice.Text), so a new card queries indice 0 and, when no row matches,
        ' takes the insert branch.
        AnagraficaCreata = False
        AnagraficaModificata = False
        g_Comando = "Select Indice from TabellaAnagrafiche where indice = " & Val(Indice.Text) & " "
        Dim cmd As New MySqlCommand
        cmd.CommandText = g_Comando
        cmd.Connection = ConnessioneDB
        Dim reader As MySqlDataReader
        reader = cmd.ExecuteReader()

        ' HasRows only tells whether the index exists; the reader is never read and stays open
        ' until it is closed before the write.
        If reader.HasRows Then ' modifica

            ' Booleans are written as numbers: Checked.GetHashCode gives 1 for True and 0 for
            ' False, while grid cells and some checkboxes go through ConvertiTrueFalse. Grid rows
            ' 0, 1 and 2 map to Cliente, Fornitore and Vettore, and row 3 to Dipendente, so the
            ' grid needs at least four rows in that order.
            g_Comando = "UPDATE TabellaAnagrafiche SET " & "Attiva = " & Attiva.Checked.GetHashCode & ", " & "Cliente = " & ConvertiTrueFalse(GrigliaTipologiaAnagrafica.Rows(0).Cells(1).Value) & ", " & "Fornitore = " & ConvertiTrueFalse(GrigliaTipologiaAnagrafica.Rows(1).Cells(1).Value) & ", " & "Vettore = " & ConvertiTrueFalse(GrigliaTipologiaAnagrafica.Rows(2).Cells(1).Value) & ", " & "Codice = '" & ConvertiInStringa(Trim(Codice.Text)) & "', " & "RagioneSociale = '" & ConvertiInStringa(Trim(RagioneSociale.Text)) & "', " & "Cognome = '" & ConvertiInStringa(Trim(Cognome.Text)) & "', " & "Nome = '" & ConvertiInStringa(Trim(Nome.Text)) & "', " & "Indirizzo = '" & ConvertiInStringa(Trim(Indirizzo.Text)) & "', " & "Cap = '" & ConvertiInStringa(Trim(Cap.Text)) & "', " & "Comune = '" & ConvertiInStringa(Trim(Comune.Text)) & "', " & "Provincia = '" & ConvertiInStringa(Trim(Provincia.Text)) & "', " & "PartitaIva = '" & ConvertiInStringa(Trim(PartitaIva.Text)) & "', " & "CodiceFiscale = '" & ConvertiInStringa(Trim(CodiceFiscale.Text)) & "', " & "NumeroIscrizioneAlbo = '" & ConvertiInStringa(NumeroIscrizioneAlbo.Text) & "', " & "NumeroRea = '" & ConvertiInStringa(NumeroRea.Text) & "', " & "Stato = '" & ConvertiInStringa(Stato.Text) & "', "
            If IsDateCris(DataNascita.Text) Then
                g_Comando = g_Comando & "DataNascita = '" & ConvertiInDataPerDBMySQL(DateValue(DataNascita.Text)) & "', "
            Else
                g_Comando = g_Comando & "DataNascita = NULL, " ' in caso di stringa inserisco sempre Null al posto della data
            End If
            g_Comando = g_Comando & "LuogoNascita = '" & ConvertiInStringa(LuogoNascita.Text) & "', " & "StatoNascita = '" & ConvertiInStringa(StatoNascita.Text) & "', " & "RiferimentoPersona = '" & ConvertiInStringa(RiferimentoPersona.Text) & "', " & "TelefonoCasa = '" & ConvertiInStringa(TelefonoCasa.Text) & "', " & "TelefonoUfficio = '" & ConvertiInStringa(TelefonoUfficio.Text) & "', " & "CellularePrivato = '" & ConvertiInStringa(CellularePrivato.Text) & "', " & "CellulareUfficio = '" & ConvertiInStringa(CellulareUfficio.Text) & "', " & "Fax = '" & ConvertiInStringa(Fax.Text) & "', " & "Email1 = '" & ConvertiInStringa(Email1.Text) & "', " & "PredefinitoEmail1 = " & ConvertiTrueFalse(PredefinitoEmail1.Checked) & ", " & "Email2 = '" & ConvertiInStringa(Email2.Text) & "', " & "PredefinitoEmail2 = " & ConvertiTrueFalse(PredefinitoEmail2.Checked) & ", " & "SitoWeb1 = '" & ConvertiInStringa(SitoWeb1.Text) & "', " & "PredefinitoSitoWeb1 = " & ConvertiTrueFalse(PredefinitoSitoWeb1.Checked) & ", " & "SitoWeb2 = '" & ConvertiInStringa(SitoWeb2.Text) & "', " & "PredefinitoSitoWeb2 = " & ConvertiTrueFalse(PredefinitoSitoWeb2.Checked) & ", " & "Note = '" & ConvertiInStringa(Note.Text) & "', " & "Maschio = " & Maschio.Checked.GetHashCode & ", " & "Femmina = " & Femmina.Checked.GetHashCode & ", " & "ImmagineAnagrafica = " & ImmagineAnagrafica.Checked.GetHashCode & ", " & "Campo1 = '" & ConvertiInStringa(Campo1.Text) & "', " & "Campo2 = '" & ConvertiInStringa(Campo2.Text) & "', " & "Campo3 = '" & ConvertiInStringa(Campo3.Text) & "', " & "Campo4 = '" & ConvertiInStringa(Campo4.Text) & "', " & "Campo5 = '" & ConvertiInStringa(Campo5.Text) & "', " & "Campo6 = '" & ConvertiInStringa(Campo6.Text) & "', " & "Campo7 = '" & ConvertiInStringa(Campo7.Text) & "', " & "Campo8 = '" & ConvertiInStringa(Campo8.Text) & "', " & "Campo9 = '" & ConvertiInStringa(Campo9.Text) & "', " & "Banca = '" & ConvertiInStringa(Banca.Text) & "', " & "Agenzia = '" & ConvertiInStringa(Agenzia.Text) & "', " & "Iban = '" & ConvertiInStringa(Iban.Text) & "', " & "Bic = '" & ConvertiInStringa(Bic.Text) & "', " & "NoteBanca = '" & ConvertiInStringa(NoteBanca.Text) & "', " & "CodiceBancaAssociata = '" & ConvertiInStringa(CodiceBancaAssociata.Text) & "', " & "CodicePagamento = '" & ConvertiInStringa(CodicePagamento.Text) & "', " & "Pagamento = '" & ConvertiInStringa(Pagamento.Text) & "', " & "Listino = '" & ConvertiInStringa(Listino.Text) & "', " & "Sconto1 = " & Str(ConvertiInNumero(Sconto1.Text)) & ", " & "Sconto2 = " & Str(ConvertiInNumero(Sconto2.Text)) & ", " & "CodiceIva = '" & ConvertiInStringa(CodiceIva.Text) & "', " & "CodiceAgente = '" & ConvertiInStringa(CodiceAgente.Text) & "', " & "Agente = '" & ConvertiInStringa(Agente.Text) & "', " & "OrdinamentoNumerico = " & Str(CampoOrdinamentoNumerico) & ", "

            ' An amount of zero or less, including any text ConvertiInNumero turns into 0, is
            ' stored as NULL rather than 0; the same rule applies to ImportoSpese, RitenutaAcconto
            ' and PercentualeCalcoloRitenuta.
            If ConvertiInNumero(ImportoFido.Text) > 0 Then
                g_Comando = g_Comando & "ImportoFido = " & Str(ConvertiInNumero(ImportoFido.Text)) & ", "
            Else
                g_Comando = g_Comando & "ImportoFido = Null,"
            End If

            g_Comando = g_Comando & "NoteFido = '" & ConvertiInStringa(NoteFido.Text) & "', " & "BloccaSuperamentoFido = " & BloccaSuperamentoFido.Checked.GetHashCode & ", " & "BloccaSuperamentoFidoSoloSeAmministratore = " & SoloSeAmministratore.Checked.GetHashCode & ", " & "Dipendente = " & ConvertiTrueFalse(GrigliaTipologiaAnagrafica.Rows(3).Cells(1).Value) & ", " & "PubblicaAmministrazione = " & PubblicaAmministrazione.Checked.GetHashCode & ", " & "AziendaPrivata = " & AziendaPrivata.Checked.GetHashCode & ", " & "CodiceUfficio = '" & ConvertiInStringa(CodiceUfficio.Text) & "', " & "PEC = '" & ConvertiInStringa(PEC.Text) & "', " & "IndirizzoStabileOrganizzazione = '" & ConvertiInStringa(IndirizzoStabileOrganizzazione.Text) & "', " & "CapStabileOrganizzazione = '" & ConvertiInStringa(CapStabileOrganizzazione.Text) & "', " & "ComuneStabileOrganizzazione = '" & ConvertiInStringa(ComuneStabileOrganizzazione.Text) & "', " & "NazioneStabileOrganizzazione = '" & ConvertiInStringa(NazioneStabileOrganizzazione.Text) & "', " & "DescrizioneSpese = '" & ConvertiInStringa(DescrizioneSpese.Text) & "', " & "IvaSpese = '" & ConvertiInStringa(IvaSpese.Text) & "', "

            If ConvertiInNumero(ImportoSpese.Text) > 0 Then
                g_Comando = g_Comando & "ImportoSpese = " & Str(ConvertiInNumero(ImportoSpese.Text)) & ", "
            Else
                g_Comando = g_Comando & "ImportoSpese = Null, "
            End If

            g_Comando = g_Comando & "Altro = '" & ConvertiInStringa(Altro.Text) & "', " & "DicituraIva = '" & ConvertiInStringa(DicituraIva.Text) & "', " & "UtentePrivato = " & UtentePrivato.Checked.GetHashCode & ", " & "AvvisaSuperamentoFidoInTuttiIDocumenti = " & AvvisaSuperamentoFidoInTuttiIDocumenti.Checked.GetHashCode & ", " & "SplitPayment = " & SplitPayment.Checked.GetHashCode & ", " & "ApplicaRitenutaATutteLeRighe = " & ApplicaRitenutaATutteLeRighe.Checked.GetHashCode & ", "

            If ConvertiInNumero(RitenutaAcconto.Text) > 0 Then
                g_Comando = g_Comando & "RitenutaAcconto = " & Str(ConvertiInNumero(RitenutaAcconto.Text)) & ", "
            Else
                g_Comando = g_Comando & "RitenutaAcconto = Null, "
            End If

            If ConvertiInNumero(PercentualeCalcoloRitenuta.Text) > 0 Then
                g_Comando = g_Comando & "PercentualeCalcoloRitenuta = " & Str(ConvertiInNumero(PercentualeCalcoloRitenuta.Text)) & ", "
            Else
                g_Comando = g_Comando & "PercentualeCalcoloRitenuta = Null, "
            End If

            g_Comando = g_Comando & "ScontoText = '" & ConvertiInStringa(ScontoTEXT.Text) & "', "

            ' StringaCampiDestinazione supplies each destination value by name; ZonaDestinazione
            ' closes the SET list without a comma, so a column added after it needs a comma placed
            ' before it.
            g_Comando = g_Comando & "CreazioneMultiplaDocumenti = " & CreazioneMultiplaDocumenti.Checked.GetHashCode & ", " & "CodiceDestinazione = '" & ConvertiInStringa(StringaCampiDestinazione("CodiceDestinazione")) & "', " & "RagioneSocialeDestinazione = '" & ConvertiInStringa(StringaCampiDestinazione("RagioneSocialeDestinazione")) & "', " & "IndirizzoDestinazione = '" & ConvertiInStringa(StringaCampiDestinazione("IndirizzoDestinazione")) & "', " & "CapDestinazione = '" & ConvertiInStringa(StringaCampiDestinazione("CapDestinazione")) & "', " & "ComuneDestinazione = '" & ConvertiInStringa(StringaCampiDestinazione("ComuneDestinazione")) & "', " & "ProvinciaDestinazione = '" & ConvertiInStringa(StringaCampiDestinazione("ProvinciaDestinazione")) & "', " & "StatoDestinazione = '" & ConvertiInStringa(StringaCampiDestinazione("StatoDestinazione")) & "', " & "TelefonoDestinazione = '" & ConvertiInStringa(StringaCampiDestinazione("TelefonoDestinazione")) & "', " & "ZonaDestinazione = '" & ConvertiInStringa(StringaCampiDestinazione("ZonaDestinazione")) & "' "

            ' The WHERE uses the same Val(Indice.Text) as the lookup SELECT, and the trailing '; '
            ' lets the update-counter text be appended as a second statement.
            g_Comando = g_Comando & "WHERE indice = " & Val(Indice.Text) & "; "

            AnagraficaModificata = True

        Else ' inserimento

            ' Each VALUES piece appended below must sit in the same position as its column in this
            ' list; the values follow it one-to-one, including the conditional NULLs.
            g_Comando = "INSERT INTO TabellaAnagrafiche " & "(Attiva, Cliente, Fornitore, Vettore, " & "Codice, RagioneSociale, Cognome, Nome, Indirizzo, Cap, Comune, Provincia, PartitaIva, CodiceFiscale, NumeroIscrizioneAlbo, NumeroRea, Stato, DataNascita, LuogoNascita, StatoNascita, RiferimentoPersona, TelefonoCasa, TelefonoUfficio, CellularePrivato, CellulareUfficio, Fax, Email1, PredefinitoEmail1, Email2, PredefinitoEmail2, SitoWeb1, PredefinitoSitoWeb1, SitoWeb2, PredefinitoSitoWeb2, Note, Maschio, Femmina, ImmagineAnagrafica, Campo1, Campo2, Campo3, Campo4, Campo5, Campo6, Campo7, Campo8, Campo9, Banca, Agenzia, Iban, Bic, NoteBanca, CodiceBancaAssociata, CodicePagamento, Pagamento, Listino, Sconto1, Sconto2, CodiceIva, CodiceAgente, Agente, OrdinamentoNumerico, ImportoFido, NoteFido, BloccaSuperamentoFido, BloccaSuperamentoFidoSoloSeAmministratore, Dipendente, PubblicaAmministrazione, AziendaPrivata, CodiceUfficio, PEC, IndirizzoStabileOrganizzazione, CapStabileOrganizzazione, ComuneStabileOrganizzazione, NazioneStabileOrganizzazione, DescrizioneSpese, IvaSpese, ImportoSpese, Altro, DicituraIva, UtentePrivato, AvvisaSuperamentoFidoInTuttiIDocumenti, SplitPayment, ApplicaRitenutaATutteLeRighe, RitenutaAcconto, PercentualeCalcoloRitenuta, ScontoText, CreazioneMultiplaDocumenti, CodiceDestinazione, RagioneSocialeDestinazione, IndirizzoDestinazione, CapDestinazione, ComuneDestinazione, ProvinciaDestinazione, StatoDestinazione, TelefonoDestinazione, ZonaDestinazione) "
            g_Comando = g_Comando & "VALUES ("

            g_Comando = g_Comando & "" & Attiva.Checked.GetHashCode & ", "

            g_Comando = g_Comando & "" & ConvertiTrueFalse(GrigliaTipologiaAnagrafica.Rows(0).Cells(1).Value) & ", "
            g_Comando = g_Comando & "" & ConvertiTrueFalse(GrigliaTipologiaAnagrafica.Rows(1).Cells(1).Value) & ", "
            g_Comando = g_Comando & "" & ConvertiTrueFalse(GrigliaTipologiaAnagrafica.Rows(2).Cells(1).Value) & ", "

            g_Comando = g_Comando & "'" & ConvertiInStringa(Trim(Codice.Text)) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Trim(RagioneSociale.Text)) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Trim(Cognome.Text)) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Trim(Nome.Text)) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Trim(Indirizzo.Text)) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Trim(Cap.Text)) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Trim(Comune.Text)) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Trim(Provincia.Text)) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Trim(PartitaIva.Text)) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Trim(CodiceFiscale.Text)) & "', "

            g_Comando = g_Comando & "'" & ConvertiInStringa(NumeroIscrizioneAlbo.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(NumeroRea.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Stato.Text) & "', "
            If IsDateCris(DataNascita.Text) Then
                g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(DataNascita.Text)) & "', "
            Else
                g_Comando = g_Comando & "NULL, " ' in caso di stringa inserisco sempre Null al posto della data
            End If
            g_Comando = g_Comando & "'" & ConvertiInStringa(LuogoNascita.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(StatoNascita.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(RiferimentoPersona.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(TelefonoCasa.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(TelefonoUfficio.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(CellularePrivato.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(CellulareUfficio.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Fax.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Email1.Text) & "', "
            g_Comando = g_Comando & "" & ConvertiTrueFalse(PredefinitoEmail1.Checked) & ", "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Email2.Text) & "', "
            g_Comando = g_Comando & "" & ConvertiTrueFalse(PredefinitoEmail2.Checked) & ", "
            g_Comando = g_Comando & "'" & ConvertiInStringa(SitoWeb1.Text) & "', "
            g_Comando = g_Comando & "" & ConvertiTrueFalse(PredefinitoSitoWeb1.Checked) & ", "
            g_Comando = g_Comando & "'" & ConvertiInStringa(SitoWeb2.Text) & "', "
            g_Comando = g_Comando & "" & ConvertiTrueFalse(PredefinitoSitoWeb2.Checked) & ", "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Note.Text) & "', "
            g_Comando = g_Comando & "" & Maschio.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "" & Femmina.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "" & ImmagineAnagrafica.Checked.GetHashCode & ", "

            g_Comando = g_Comando & "'" & ConvertiInStringa(Campo1.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Campo2.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Campo3.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Campo4.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Campo5.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Campo6.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Campo7.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Campo8.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Campo9.Text) & "', "

            g_Comando = g_Comando & "'" & ConvertiInStringa(Banca.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Agenzia.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Iban.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Bic.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(NoteBanca.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(CodiceBancaAssociata.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(CodicePagamento.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Pagamento.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Listino.Text) & "', "
            ' Str formats with a period whatever the Windows locale, so a value of 12.5 becomes '
            ' 12.5' and no decimal comma splits the VALUES list.
            g_Comando = g_Comando & "" & Str(ConvertiInNumero(Sconto1.Text)) & ", "
            g_Comando = g_Comando & "" & Str(ConvertiInNumero(Sconto2.Text)) & ", "
            g_Comando = g_Comando & "'" & ConvertiInStringa(CodiceIva.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(CodiceAgente.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Agente.Text) & "', "
            g_Comando = g_Comando & "" & Str(CampoOrdinamentoNumerico) & ", "

            ' This is the same NULL-for-non-positive rule as the update branch, so inserted and
            ' updated rows store amounts alike.
            If ConvertiInNumero(ImportoFido.Text) > 0 Then
                g_Comando = g_Comando & "" & Str(ConvertiInNumero(ImportoFido.Text)) & ", "
            Else
                g_Comando = g_Comando & "Null,"
            End If

            g_Comando = g_Comando & "'" & ConvertiInStringa(NoteFido.Text) & "', "
            g_Comando = g_Comando & "" & BloccaSuperamentoFido.Checked.GetHashCode & ", "

            g_Comando = g_Comando & "" & SoloSeAmministratore.Checked.GetHashCode & ", "
            ' Grid row 3 (Dipendente) is placed here, apart from rows 0 to 2, because its column
            ' sits at this position in the column list.
            g_Comando = g_Comando & "" & ConvertiTrueFalse(GrigliaTipologiaAnagrafica.Rows(3).Cells(1).Value) & ", "
            g_Comando = g_Comando & "" & PubblicaAmministrazione.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "" & AziendaPrivata.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "'" & ConvertiInStringa(CodiceUfficio.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(PEC.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(IndirizzoStabileOrganizzazione.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(CapStabileOrganizzazione.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(ComuneStabileOrganizzazione.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(NazioneStabileOrganizzazione.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(DescrizioneSpese.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(IvaSpese.Text) & "', "

            If ConvertiInNumero(ImportoSpese.Text) > 0 Then
                g_Comando = g_Comando & "" & Str(ConvertiInNumero(ImportoSpese.Text)) & ", "
            Else
                g_Comando = g_Comando & "Null, "
            End If

            g_Comando = g_Comando & "'" & ConvertiInStringa(Altro.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(DicituraIva.Text) & "', "
            g_Comando = g_Comando & "" & UtentePrivato.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "" & AvvisaSuperamentoFidoInTuttiIDocumenti.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "" & SplitPayment.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "" & ApplicaRitenutaATutteLeRighe.Checked.GetHashCode & ", "

            If ConvertiInNumero(RitenutaAcconto.Text) > 0 Then
                g_Comando = g_Comando & "" & Str(ConvertiInNumero(RitenutaAcconto.Text)) & ", "
            Else
                g_Comando = g_Comando & "Null, "
            End If

            If ConvertiInNumero(PercentualeCalcoloRitenuta.Text) > 0 Then
                g_Comando = g_Comando & "" & Str(ConvertiInNumero(PercentualeCalcoloRitenuta.Text)) & ", "
            Else
                g_Comando = g_Comando & "Null, "
            End If

            g_Comando = g_Comando & "'" & ConvertiInStringa(ScontoTEXT.Text) & "', "

            g_Comando = g_Comando & "" & CreazioneMultiplaDocumenti.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "'" & ConvertiInStringa(StringaCampiDestinazione("CodiceDestinazione")) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(StringaCampiDestinazione("RagioneSocialeDestinazione")) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(StringaCampiDestinazione("IndirizzoDestinazione")) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(StringaCampiDestinazione("CapDestinazione")) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(StringaCampiDestinazione("ComuneDestinazione")) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(StringaCampiDestinazione("ProvinciaDestinazione")) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(StringaCampiDestinazione("StatoDestinazione")) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(StringaCampiDestinazione("TelefonoDestinazione")) & "', "
            ' ZonaDestinazione is the last value and has no comma before the closing parenthesis
            ' appended next.
            g_Comando = g_Comando & "'" & ConvertiInStringa(StringaCampiDestinazione("ZonaDestinazione")) & "' "

            g_Comando = g_Comando & "); "


            AnagraficaCreata = True

        End If

        ' The lookup reader must be closed before another command runs on ConnessioneDB, because a
        ' MySQL connection allows only one open reader at a time.
        reader.Close()

        ' The update or insert and the text from StringaScriviValoreAggiornamentoDB run in a
        ' single ExecuteNonQuery call, separated by the '; ' that ends g_Comando.
        cmd.CommandText = g_Comando & StringaScriviValoreAggiornamentoDB("Anagrafiche", False)
        cmd.Connection = ConnessioneDB
        cmd.ExecuteNonQuery()
        cmd.Dispose()

        ' se era un nuovo inserimento allora devo prendermi l'indice della nuova anagrafica
        If AnagraficaCreata Then

            ' The new index is taken as the largest Indice above 0, read from the first row of a
            ' descending sort. It is written back into the form so later steps and any later save
            ' treat the card as existing.
            g_Comando = "Select Indice from TabellaAnagrafiche where indice > 0 order by indice desc"
            cmd.CommandText = g_Comando
            cmd.Connection = ConnessioneDB
            reader = cmd.ExecuteReader()

            If reader.HasRows Then
                reader.Read()
                Indice.Text = reader.Item("Indice")
            End If
            reader.Close()

        End If

        ' Salvo immagine (solo se modificato)
        SalvaImmagine()

        ' salvo le eventuali destinazioni
        SalvaDestinazioni()
        ' SalvaImmagine and SalvaDestinazioni run only after Indice holds the saved record's
        ' index. The destination input fields are cleared only after SalvaDestinazioni, since
        ' their values were already read into the SQL above.
        PulisciCampiDestinazione()

        ' Carico il database di appoggio
        CaricaDatasetGenericoDiAppoggio("TabellaVettori")
        ' TabellaVettori, TabellaAnagrafiche and TabellaDestinazioniAnagrafica are reloaded after
        ' every write, so the reloaded data includes this save.
        CaricaDatasetGenericoDiAppoggio("TabellaAnagrafiche")
        CaricaDatasetGenericoDiAppoggio("TabellaDestinazioniAnagrafica")

        If Not g_DisabilitaLogOperazioni Then
            ' The log text uses the final Codice and RagioneSociale, including a RagioneSociale
            ' derived from Cognome and Nome above; g_DisabilitaLogOperazioni suppresses both
            ' messages.
            If AnagraficaCreata Then ' se è stata creata posso scrivere il log, altrimenti avevo detto che non dovevo inserire log nel caso di update
                ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Creazione anagrafica (" & Codice.Text & " - " & RagioneSociale.Text & ")", False)
            Else
                ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Modifica anagrafica (" & Codice.Text & " - " & RagioneSociale.Text & ")", False)
            End If
        End If

        ' The form returns to a clean state: the warning label is hidden, the fiscal code and VAT
        ' backgrounds go back to white, Modificato becomes False and RegistrazioneCompletata
        ' becomes True.
        RagioneSociale.Focus()
        AttenzioneAnagraficaEsistente.Visible = False
        CodiceFiscale.BackColor = Color.White
        PartitaIva.BackColor = Color.White
        NonFareSelectChangeRagioneSociale = False
        RegistrazioneCompletata = True
        Modificato = False

        ' Verde is set only after every step above has finished, pairing with the Rosso call made
        ' before the database work.
        Semaforo("Verde")
        g_ChiudiFormComunicazioneDatabaseWeb = True ' per non far chiudere il form sono se in caso stesse cercando di salvarlo in remoto

    End Sub

End Class
