' Saves the document shown in the form when the save button is clicked. It first validates the
' header, applies the customer credit-limit policy, and can create the customer and article
' records. It then writes one TabellaDocumenti row, as an UPDATE when a row with the current
' Indice exists and as an INSERT otherwise. Once the header row exists and, for a new document,
' its index has been read back into Indice, the steps that save rows, lots, reference documents,
' the VAT grid, due dates, bank receipts, down-payment cash entries, the VAT settlement movement
' and agent commissions run in that order, all keyed by Indice. While it runs the form is disabled
' and the traffic light is red; at the end the saved document is reloaded and dependent screens
' are flagged for refresh.
Imports MySql.Data.MySqlClient

Partial Public Class F_Documenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Header values are read from the form controls at the moment each SQL fragment is appended.
    ''' Every adjustment the earlier steps make to a control (generic customer, composed name,
    ''' cleared agent, zeroed extras, latest reference) is therefore what reaches TabellaDocumenti.
    ''' Exits taken before the form is disabled leave the screen as it was. After that point the
    ''' form is re-enabled by the row-check exit or by the normal end of the method.
    ''' </summary>
    Public Sub SalvaDocumento_Click(sender As System.Object, e As System.EventArgs) Handles SalvaDocumento.Click

        ' While this handler is active, a runtime error jumps to LabelErroreAll. There it either
        ' restarts at the document-number check or shows one message and resumes after the failing
        ' statement. A failing step therefore does not stop the save steps that follow it.
        On Error GoTo LabelErroreAll

        Dim RagioneSocialeLiquidazione As String
        ' Used for the existence check on Indice and again to read back a new document's index. A
        ' MySQL connection allows only one open reader at a time, so the reader is closed before
        ' the next command runs on the shared connection.
        Dim MyDataReader As MySqlDataReader
        ' One command object is reused for every statement in this method, each time with fresh
        ' CommandText and the shared DichiarazioniGenerali connection.
        Dim MySqlCmd As New MySqlCommand
        ' Account returned by TrovaDatiPagamentoDaCodice for the down-payment payment code. It
        ' becomes the account of the first-note cash entry for the down payment.
        Dim ContoAcconto As String
        ' Set to Immediata only when LabelEsigibilitaIva shows IMMEDIATA wrapped in double quotes,
        ' and to Differita for any other text, including empty. It is passed to the VAT settlement
        ' movement.
        Dim TipoEsigibilita As String
        ' NettoDaPagare when that is non-zero, otherwise TotaleDocumento. Example: net 0 and total
        ' 122 give 122; net 100 gives 100 whatever the total.
        Dim TotaleDocumentoLiquidazione As Double
        Dim MyStopWatchDocumento As New Stopwatch

        ' True only when TipologiaParametriDocumento reads Autofattura. It skips due dates, bank
        ' receipts, the down-payment entries and agent movements. It also makes the VAT settlement
        ' name the supplier reference instead of RagioneSociale.
        Dim B_DocumentoAutofattura As Boolean

        ' True only when the INSERT branch built the statement. It triggers reading the generated
        ' Indice back and selects the creation message in the log.
        Dim CreazioneDocumento As Boolean

        ' Loop counter reused by the withholding loop over Righe and by the scan of
        ' GrigliaRiferimenti.
        Dim I_Contatore As Integer

        ' Together with D_DataUltimoDocumento, these keep the reference row with the latest date
        ' found in GrigliaRiferimenti. They are written both to the reference text boxes and to
        ' the reference columns of the document row.
        Dim S_RiferimentoUltimoDocumento As String
        Dim S_NumeroUltimoDocumento As String

        Dim D_DataUltimoDocumento As Date

        ' A read-only licence stops here, before any check runs or anything is written.
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)

            Exit Sub
        End If

        ' With Resume Next continuing after each failure, several statements can fail in one save.
        ' This flag makes the generic error message appear at most once per save.
        Dim Annullato_Dialogo_Duplicazione_Documento As Boolean = False

        Dim DataDocumentoControllo As Date

        ' Focusing the grid and moving its current cell to the last row ends any cell edit in
        ' progress. The edited value is then in the grid before totals and row checks read it.
        ' Item(0, RowCount - 1) needs at least one row; with none, the call raises an error that
        ' goes to the handler.
        Righe.Focus()
        Righe.CurrentCell = Righe.Item(0, Righe.RowCount - 1)

        ' DateValue raises an error for text that is not a date, and that error goes to the
        ' handler. A date later than today only produces a warning; the save continues.
        DataDocumentoControllo = DateValue(DataDocumento.Text)

        If DataDocumentoControllo > Now.Date Then
            MsgBox("Attenzione, si sta creando un documento con data successiva a quella odierna!", MsgBoxStyle.Exclamation)
        End If

        ' First blocking validation. It runs after the future-date warning, so that warning can
        ' appear even for a document that then fails here.
        If ControllaCampi() = False Then

            Exit Sub

        End If

        ' When the VAT settlement date is editable but blank or not a date, it defaults to the
        ' document date, or to DataRiferimento for DaTerzi documents. The copy is taken now,
        ' before the reference-grid scan further down may replace DataRiferimento with the latest
        ' reference date.
        If DataLiquidazioneIva.Enabled = True Then
            If DaTerzi.Checked = False Then
                If IsDate(DataLiquidazioneIva.Text) = False Or Trim(DataLiquidazioneIva.Text) = "" Then
                    DataLiquidazioneIva.Text = DataDocumento.Text
                End If
            Else
                If IsDate(DataLiquidazioneIva.Text) = False Or Trim(DataLiquidazioneIva.Text) = "" Then
                    DataLiquidazioneIva.Text = DataRiferimento.Text
                End If
            End If
        End If

        ' An existing document (Val of Indice non-zero) asks for confirmation before being
        ' overwritten, unless the global suppression flag or NoMSGConfermaOperazione is set. A new
        ' document has Val of Indice equal to 0, falls into the empty branch and is never
        ' prompted.
        If g_NonVisualizzareMessaggioConfermaRegistrazioneDocumenti = False Then
            If Val(Indice.Text) = 0 Then

            Else
                If NoMSGConfermaOperazione = False Then
                    If MsgBox("Attenzione salvare le modifiche apportate al documento visualizzato?", vbQuestion + vbYesNo) = vbNo Then

                        Exit Sub

                    End If
                End If
            End If
        End If

        'Se è superato il fido il salvataggio viene bloccato, se abilitato per anagrafica
        If Val(IndiceAnagrafica.Text) <> 0 And (Val(Indice.Text) = 0 Or DocumentoEsistenteMaSenzaCliente() = True Or DocumentoEsistenteMaConImportoDiverso()) Then

            'Fido anagrafica: se maggiore di zero (0) si è impostato il fido su Anagrafica Clienti
            If FidoAnagrafica > 0 Then

                ' The limit test runs only for a linked customer, and only for a new document, one
                ' saved without a customer, or one whose amount changed. VB And/Or evaluate every
                ' operand, so both DocumentoEsistente helpers run even when Indice is 0. Exposure
                ' is existing debts plus this document's due amounts, and reaching the limit
                ' counts: limit 1000, debts 800 and due dates 200 give 1000 >= 1000.
                If CalcolaDebitiDebitiVersoAnagrafica(Val(Indice.Text), Val(IndiceAnagrafica.Text)) + SommaImportiScadenze() >= FidoAnagrafica Then

                    ' Blocking applies only when the document creates a credit or a debit and is
                    ' not marked as paid. If BloccaSuperamentoFidoAnagrafica is off, the user only
                    ' gets a warning. If it is on, the save stops, except that with the
                    ' administrator-exemption option also on, the user named Amministratore gets
                    ' just a warning and continues.
                    If (CreaCredito.Checked = True Or CreaDebito.Checked = True) And ImpostaDocumentoComePagato.Checked = False Then

                        'Vado a determinare se la variabile è stata impostata a TRUE (1)
                        'Nel Pannello registrazione amministratore, se FALSE solo avviso altrimenti blocco documento

                        'Messaggio SOlo se FIDO TOTALE superato
                        If BloccaSuperamentoFidoAnagrafica = True Then

                            'Messaggio Se il Fido è abilitato blocca documento
                            'Se l'AMMINISTRATORE è autorizzato può procedere

                            If BloccaSuperamentoFidoAnagraficaSoloSeNonAmministratore = True Then

                                ' The exemption compares the current user name with the literal
                                ' Amministratore exactly, so a different spelling or casing is
                                ' blocked.
                                If g_Utente <> "Amministratore" Then

                                    MsgBox("Impossibile salvare il documento, fido superato!", MsgBoxStyle.Critical)

                                    Exit Sub
                                Else
                                    MsgBox("Attenzione, fido superato!", MsgBoxStyle.Exclamation)
                                End If

                            Else
                                MsgBox("Impossibile salvare il documento, fido superato!", MsgBoxStyle.Critical)

                                Exit Sub
                            End If

                        Else

                            'Messaggio solo Avviso se FIDO TOTALE superato
                            'Quindi non blocco le operazioni se autorizzato 

                            MsgBox("Attenzione, fido superato!", MsgBoxStyle.Exclamation)

                        End If

                    Else

                        'Qui l'utente entra se ha superato il fido ma
                        'il tipo di documento selezionato è "NESSUNO"

                        If AvvisaSuperamentoFidoInTuttiIDocumenti = True Then

                            ' Documents that create neither credit nor debit, or are marked as
                            ' paid, never block. They show an informational note only when
                            ' AvvisaSuperamentoFidoInTuttiIDocumenti is on.
                            MsgBox("Attenzione, fido superato!", MsgBoxStyle.Information)

                        End If


                    End If

                End If

            End If

        End If

        ' A simplified electronic invoice always gets the generic code and name. Because the next
        ' test skips the generic code, no customer record is created for it.
        If TipoFatturaElettronicaSemplificata.Checked = True Then

            CodiceAnagrafica.Text = "CLIGEN"
            RagioneSociale.Text = "CLIENTE GENERICO"

        End If

        ' Every customer handling below is skipped for the generic code CLIGEN, whichever way it
        ' was entered.
        If CodiceAnagrafica.Text <> "CLIGEN" Then


            'Se si tratta di utente privato ed è valorizzato  "Cognome" e/o "Nome" imposta RagioneSociale automaticamente
            If UtentePrivato.Checked = True And RagioneSociale.Text = "" Then

                ' Setting RagioneSociale.Text raises its change events immediately. The flag is
                ' True only while this assignment runs, so handlers that read
                ' NonAggiornareAnagrafica see it set during that event.
                NonAggiornareAnagrafica = True

                ' The name is composed as Cognome, a space, then Nome: Cognome A and Nome B give
                ' "A B". With both empty the result is a single space, which the Trim test further
                ' down treats as empty.
                RagioneSociale.Text = Cognome.Text & " " & Nome.Text

                NonAggiornareAnagrafica = False

            End If

            ' Nothing is created when a customer is already linked (IndiceAnagrafica non-zero).
            ' When the helper does not allow creation and no customer is linked, the code box is
            ' emptied, so no code without a customer record is stored on the document.
            If ControlloPerVerificareSeCreareAnagrafica() = True Or Val(IndiceAnagrafica.Text) <> 0 Then

                If Val(IndiceAnagrafica.Text) = 0 Then

                    ' Creation needs a code. A blank code stops the save with the cursor in the
                    ' code box.
                    If (Trim(CodiceAnagrafica.Text)) = "" Then

                        MsgBox("Attenzione, inserire il codice anagrafica!", MsgBoxStyle.Critical)

                        CodiceAnagrafica.Focus()

                        Exit Sub

                    End If

                    ' With an empty RagioneSociale no record is created and the save continues
                    ' unlinked; the empty-document test below may still stop it.
                    If RagioneSociale.Text <> "" Then

                        ' IndiceAnagrafica is 0 here, so the duplicate test is against every
                        ' customer code in the archive; a match stops the save.
                        If EsistenzaCodiceAnagrafica(Val(IndiceAnagrafica.Text), CodiceAnagrafica.Text) = True Then

                            MsgBox("Attenzione il codice anagrafica è già presente in archivio!", MsgBoxStyle.Critical)

                            Exit Sub

                        End If

                        ' CreaSchedaAnagrafica runs before the document row is written. Emptying
                        ' TipoAnagraficheCaricate afterwards means no customer type counts as
                        ' loaded any more, for any code that compares against it.
                        CreaSchedaAnagrafica()


                        TipoAnagraficheCaricate = ""

                    End If

                End If


            Else

                ' Clears the code so an unlinked document stores no customer code, in both the
                ' UPDATE and INSERT branches.
                CodiceAnagrafica.Text = ""

            End If

        End If

        ' A document is refused only when both conditions hold: a blank name after Trim and at
        ' most one grid row. A nameless document with two or more rows is still saved.
        If Trim(RagioneSociale.Text) = "" And Righe.RowCount <= 1 Then

            MsgBox("Attenzione, impossibile memorizzare un documento vuoto, la ""Ragione Sociale"" deve essere valorizzata!", MsgBoxStyle.Critical)

            ' Focus goes to the field the user must fill. In the simplified-invoice group that is
            ' the VAT number or the tax code, depending on PredefinitoPartitaIva, with the caret
            ' placed at the end of the existing text.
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

            Exit Sub

        End If

        ' With agents unchecked, the agent code and name are blanked and CaricaDatiAgente is
        ' called again. The stored agent columns then come from whatever that call leaves in the
        ' agent controls.
        If Agenti.Checked = False Then

            CodiceAgente.Text = ""
            Agente.Text = ""

            CaricaDatiAgente()

        End If

' The error handler jumps back to this label, so an error-5 failure repeats the save from the
' number and date checks onward.
LabelEliminaNumeroDocumento:
        'Controllo numero documento già esistente
        If EsistenzaNumeroDocumento() = True Then

            ' A number already in use always ends this attempt. Answering Yes only fills in the
            ' proposed number, and the user has to press save again.
            If MsgBox("Proporre il primo numero disponibile?", MsgBoxStyle.Question + vbYesNo) = vbYes Then

                ProponiNumeroDocumento()

                MsgBox("Procedere nuovamente con la registrazione ...", MsgBoxStyle.Information)

            End If

            Exit Sub

        End If

        ' A date earlier than a previous document ends the save with focus on the date;
        ' EsistenzaDataDocumentoAntecedente shows any message itself.
        If EsistenzaDataDocumentoAntecedente() = True Then

            DataDocumento.Focus()

            Exit Sub

        End If

        ' When the customer forces withholding on every line, each row with a non-zero line total
        ' gets its withholding flag set. Example: totals 100, 0 and -20 mark the first and third
        ' rows. A zero row keeps whatever flag it already had, because the loop never clears
        ' flags.
        If ApplicaRitenutaATutteLeRigheAnagrafica = True And AbilitaRitenuta.Checked = True Then

            For I_Contatore = 0 To Righe.RowCount - 1

                Dim ImportoVerificaRipetizione As Double

                ' FormattedValue is the displayed text, so ConvertiInNumeroPerDB must turn the
                ' grid's display format back into a number.
                ImportoVerificaRipetizione = FunzioniGenerali.ConvertiInNumeroPerDB(Righe.Rows(I_Contatore).Cells(NumColPrezzoTotale).FormattedValue)

                If ImportoVerificaRipetizione <> 0 Then
                    Righe.Rows(I_Contatore).Cells(NumColRitenuta).Value = True
                End If

            Next

        Else

            ' Withholding enabled with no row selected for it is switched off, together with
            ' withholding on expenses and withholding paid. The stored flags then agree with the
            ' rows.
            If AbilitaRitenuta.Checked = True And NessunaRitenutaSelezionata() = True Then

                AbilitaRitenuta.Checked = False
                RitenutaSuSpese.Checked = False
                RitenutaPagata.Checked = False

            End If

        End If

        ' Same rule for Enasarco: enabled with no row selected turns off both the enable and the
        ' paid flag before they are stored.
        If AbilitaEnasarco.Checked = True And NessunEnasarcoSelezionato() = True Then

            AbilitaEnasarco.Checked = False
            EnasarcoPagato.Checked = False

        End If

        ' A net-to-pay discount with a percentage of zero or less (blank, 0 or negative) is
        ' removed. The stored percentage becomes whatever ConvertiInNumero returns for the emptied
        ' box, and the flag becomes 0.
        If AbilitaScontoNettoDaPagare.Checked = True And ConvertiInNumero(PercentualeScontoNettoDaPagare.Text) <= 0 Then

            PercentualeScontoNettoDaPagare.Text = ""
            AbilitaScontoNettoDaPagare.Checked = False

        End If

        ' From here on the form is disabled and shows the wait cursor until the normal end of the
        ' method or the row-check exit.
        Cursor = Cursors.WaitCursor

        ' NonAggiornareMenu stays True for the rest of the save and is set back to False just
        ' before the form is re-enabled at the end.
        NonAggiornareMenu = True

        Me.Enabled = False

        ' The background worker runs only when confirmation messages are enabled, the same
        ' condition under which ChiudiComunicazioneDatabaseWeb is called at the end. Cancelling
        ' first and ignoring errors from these two calls means a worker that is still running does
        ' not abort the save.
        If g_NonVisualizzareMessaggioConfermaRegistrazioneDocumenti = False Then

            On Error Resume Next

            BackgroundWorker1.CancelAsync()

            BackgroundWorker1.RunWorkerAsync()

            On Error GoTo 0

        End If


        '
        'Verifica righe documento prima che la griglia venga invertita o non vi sia più il focus
        '
        If ControllaCorrettezzaRighe() = False Then

            'Riattiva il form e sblocca il mouse
            '
            Me.Enabled = True
            ' A failed row check ends the save after the form was disabled, so this exit has to
            ' re-enable the form and restore the cursor itself. The document row has not been
            ' written at this point.
            Cursor = Cursors.Default
            Exit Sub

        End If

        ' The flag is only ever set True here; it starts False as a local Boolean.
        If TipologiaParametriDocumento.Text = "Autofattura" Then
            B_DocumentoAutofattura = True
        End If

        ' Hides the articles panel and resets its toggle caption, so the grid is no longer edited
        ' through that panel while the save runs.
        GroupBoxArticoli.Visible = False
        ApriMagazzino.Text = "Apri Elenco Articoli"

        ' Times the rest of the save. The result is shown in TempoRegistrazione at the end.
        MyStopWatchDocumento.Start()

        ' Totals must be recalculated before any total text box is read into the SQL below.
        ' Otherwise stale totals would be stored and later used for the due dates and the VAT
        ' settlement.
        CalcolaTotali()

        ' Lets pending window messages run so the wait cursor and disabled state are painted
        ' before the long database work starts.
        Application.DoEvents()

        ' Red for the duration of the save. It goes back to green near the end of the method and
        ' in the error-5 handler.
        Semaforo("Rosso")

        'CALCOLO CODICE ANAGRAFICA
        Dim CodiceAnagraficaPredefinita As String

        ' The default customer code is compared with CodiceAnagrafica when the row is built. When
        ' the two match and the name is empty, an empty code is stored instead of the default.
        CodiceAnagraficaPredefinita = CalcolaCodiceAnagrafica()

        '
        'Controllo azzeramento campi spese se l'importo spese è zero
        '
        If ConvertiInNumero(ImportoSpese.Text) = 0 Then
            DescrizioneSpese.Text = ""
            ImportoSpese.Text = ""
            IvaSpese.Text = ""
        End If

        '
        'Controllo azzeramento campi acconto se l'importo acconto è zero
        '
        If ConvertiInNumero(ImportoAcconto.Text) = 0 Then
            DescrizioneAcconto.Text = ""
            CodicePagamentoAcconto.Text = ""
            PagamentoAcconto.Text = ""
            ImportoAcconto.Text = ""
        End If
        '
        'Controllo azzeramento campi bollo se l'importo bollo è zero
        '
        If ConvertiInNumero(ImportoBollo.Text) = 0 Then
            DescrizioneBollo.Text = ""
            NumeroBollo.Text = ""
            ImportoBollo.Text = ""
            IvaBollo.Text = ""
        End If
        '
        'Controllo azzeramento campi arrotendamenti se l'importo è zero
        '
        If ConvertiInNumero(ImportoSottraiAggiungi.Text) = 0 Then
            DescrizioneSottraiAggiungi.Text = ""
            ImportoSottraiAggiungi.Text = ""
        End If

        ' CreaAnagraficheArticoli runs before the rows are saved, so the rows are stored after any
        ' new articles exist.
        If CreaAutomaticamenteAnagraficaArticolo.Checked = True Then

            CreaAnagraficheArticoli()

        End If

        '---------------------------------------------------------
        'GESTIONE PRENDI DATI DA ULTIMO RIFERIMENTO
        '
        D_DataUltimoDocumento = DateValue("01/01/1990")
        S_RiferimentoUltimoDocumento = ""
        S_NumeroUltimoDocumento = ""

        Dim Trovato As Boolean

        Trovato = False

        'Cerco il riferimento più recente nella griglia dei documenti di riferimento
        If GrigliaRiferimenti.RowCount > 0 Then

            ' Columns 3, 4 and 5 of each reference row are read as reference type, number and
            ' date. DateValue raises an error for a row whose date cell is not a valid date.
            For I_Contatore = 0 To GrigliaRiferimenti.RowCount - 1

                'Cerco la data maggiore tra una data e l'altra
                If DateValue(GrigliaRiferimenti.Rows(I_Contatore).Cells(5).FormattedValue) > D_DataUltimoDocumento Then

                    D_DataUltimoDocumento = DateValue(GrigliaRiferimenti.Rows(I_Contatore).Cells(5).FormattedValue)

                    S_RiferimentoUltimoDocumento = GrigliaRiferimenti.Rows(I_Contatore).Cells(3).FormattedValue
                    S_NumeroUltimoDocumento = GrigliaRiferimenti.Rows(I_Contatore).Cells(4).FormattedValue

                    Trovato = True

                End If

            Next

        End If

        'Scrivo riferimento maggiore
        If Trovato = True Then

            Riferimento.Text = S_RiferimentoUltimoDocumento
            NumeroRiferimento.Text = S_NumeroUltimoDocumento
            DataRiferimento.Text = FormatDateTime(D_DataUltimoDocumento, DateFormat.ShortDate)

        End If

        '------------------------------------------------------------
        DichiarazioniGenerali.g_Comando = ("Select Indice from TabellaDocumenti where indice = " & Val(Indice.Text) & " ")

        MySqlCmd.CommandText = DichiarazioniGenerali.g_Comando
        MySqlCmd.Connection = DichiarazioniGenerali.ConnessioneDB
        ' The reader stays open while the statement text is assembled and is closed only just
        ' before the statement runs.
        MyDataReader = MySqlCmd.ExecuteReader()

        ' Choosing UPDATE or INSERT from the presence of the row, rather than from the text of
        ' Indice, also covers a non-zero index whose row is gone: that case is inserted as a new
        ' row.
        If MyDataReader.HasRows = True Then

            '
            'Aggiornamento record di tabella documenti
            '
            DichiarazioniGenerali.g_Comando = "UPDATE TabellaDocumenti SET "
            ' Each text value is passed through ConvertiInStringa and wrapped in single quotes.
            ' Numbers come from Val or Str, and missing dates become NULL. The two branches below
            ' must store the same columns with the same rules.
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "CodiceDocumento = '" & ConvertiInStringa(CodiceDocumento.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "TipoDocumento = '" & ConvertiInStringa(TipoDocumento.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "NumeroDocumento = " & Val(NumeroDocumento.Text) & ", "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "SerieDocumento = '" & ConvertiInStringa(SerieDocumento.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "DataDocumento = '" & ConvertiInDataPerDBMySQL(DateValue(DataDocumento.Text)) & "', "

            ' With no reference found, the reference type and number become empty and the
            ' reference date becomes NULL.
            If Trovato = True Then

                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "Riferimento = '" & ConvertiInStringa(S_RiferimentoUltimoDocumento) & "', "
                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "DataRiferimento = '" & ConvertiInDataPerDBMySQL(DateValue(D_DataUltimoDocumento)) & "', "
                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "NumeroRiferimento = '" & ConvertiInStringa(S_NumeroUltimoDocumento) & "', "

            Else

                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "Riferimento = '', "
                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "DataRiferimento = NULL, "
                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "NumeroRiferimento = '', "

            End If

            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "IndiceAnagrafica = " & Val(IndiceAnagrafica.Text) & ", "

            ' An unchanged default code with an empty name is stored as an empty code rather than
            ' the default.
            If CodiceAnagrafica.Text = CodiceAnagraficaPredefinita And RagioneSociale.Text = "" Then
                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "CodiceAnagrafica = '', "
            Else
                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "CodiceAnagrafica = '" & ConvertiInStringa(CodiceAnagrafica.Text) & "', "
            End If
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "RagioneSociale = '" & ConvertiInStringa(RagioneSociale.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "Indirizzo = '" & ConvertiInStringa(Indirizzo.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "Cap = '" & ConvertiInStringa(Cap.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "Comune = '" & ConvertiInStringa(Comune.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "Provincia = '" & ConvertiInStringa(Provincia.Text) & "', "

            ' While the simplified-invoice group is visible, the VAT number and tax code come from
            ' that group's fields instead of the standard customer fields.
            If GroupBoxIntestatarioFatturaSemplificata.Visible = True Then

                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "PartitaIva = '" & ConvertiInStringa(PartitaIvaFatturaSemplificata.Text) & "', "
                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "CodiceFiscale = '" & ConvertiInStringa(CodiceFiscaleFatturaSemplificata.Text) & "', "

            Else

                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "PartitaIva = '" & ConvertiInStringa(PartitaIva.Text) & "', "
                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "CodiceFiscale = '" & ConvertiInStringa(CodiceFiscale.Text) & "', "

            End If

            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "Stato = '" & ConvertiInStringa(Stato.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "CodiceBanca = '" & ConvertiInStringa(CodiceBanca.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "Banca = '" & ConvertiInStringa(Banca.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "Agenzia = '" & ConvertiInStringa(Agenzia.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "Iban = '" & ConvertiInStringa(Trim(Iban.Text)) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "Bic = '" & ConvertiInStringa(Bic.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "CodicePagamento = '" & ConvertiInStringa(CodicePagamento.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "Pagamento = '" & ConvertiInStringa(Pagamento.Text) & "', "
            ' Boolean.GetHashCode returns 1 for True and 0 for False, so checkbox states go into
            ' the statement as 1 or 0.
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ScadenzeAutomatiche = " & ScadenzeAutomatiche.Checked.GetHashCode() & ", "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ScadenzeManuali = " & ScadenzeManuali.Checked.GetHashCode() & ", "
            ' Both bank reference columns are set to NULL on every save. The bank text columns
            ' below are filled from the form instead.
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "BancaCliente = null, "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "BancaPropria = null, "

            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "NoteDocumento = '" & ConvertiInStringa(NoteDocumento.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "TrasportoAMezzoDi = '" & ConvertiInStringa(TrasportoAMezzoDi.Text) & "', "

            ' Only dates accepted by IsDateCris are converted for MySQL; anything else, including
            ' blank, stores NULL. The settlement, Enasarco and RiferimentoData dates follow the
            ' same rule.
            If IsDateCris(DataInizioTrasporto.Text) = True Then

                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "DataInizioTrasporto = '" & ConvertiInDataPerDBMySQL(DateValue(DataInizioTrasporto.Text)) & "', "

            Else

                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "DataInizioTrasporto = NULL, "

            End If

            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "OraInizioTrasporto = '" & ConvertiInStringa(OraInizioTrasporto.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "Causale = '" & ConvertiInStringa(Causale.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "Porto = '" & ConvertiInStringa(Porto.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "Aspetto = '" & ConvertiInStringa(Aspetto.Text) & "', "
            ' Str always uses a period as the decimal separator and puts a leading space before
            ' positive numbers. A value of 12.5 therefore goes in as " 12.5" regardless of the
            ' regional settings.
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "Colli = " & Str(ConvertiInNumero(Colli.Text)) & ", "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "Peso = " & Str(ConvertiInNumero(Peso.Text)) & ", "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "UMPeso = '" & ConvertiInStringa(UMPeso.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "CodiceAutomezzo = '" & ConvertiInStringa(CodiceAutomezzo.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "DescrizioneAutomezzo = '" & ConvertiInStringa(DescrizioneAutomezzo.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "Modello = '" & ConvertiInStringa(Modello.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "Targa = '" & ConvertiInStringa(Targa.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "Proprietario = '" & ConvertiInStringa(Proprietario.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "RagioneSocialeDestinazione = '" & ConvertiInStringa(RagioneSocialeDestinazione.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "IndirizzoDestinazione = '" & ConvertiInStringa(IndirizzoDestinazione.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "CapDestinazione = '" & ConvertiInStringa(CapDestinazione.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ComuneDestinazione = '" & ConvertiInStringa(ComuneDestinazione.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ProvinciaDestinazione = '" & ConvertiInStringa(ProvinciaDestinazione.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "StatoDestinazione = '" & ConvertiInStringa(StatoDestinazione.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "TelefonoDestinazione = '" & ConvertiInStringa(TelefonoDestinazione.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "NoteDestinazione = '" & ConvertiInStringa(NoteDestinazione.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "IndiceVettore = " & Val(IndiceVettore.Text) & ", "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "CodiceVettore = '" & ConvertiInStringa(CodiceVettore.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "RagioneSocialeVettore = '" & ConvertiInStringa(RagioneSocialeVettore.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "IndirizzoVettore = '" & ConvertiInStringa(IndirizzoVettore.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "CapVettore = '" & ConvertiInStringa(CapVettore.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ComuneVettore = '" & ConvertiInStringa(ComuneVettore.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ProvinciaVettore = '" & ConvertiInStringa(ProvinciaVettore.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "PartitaIvaVettore = '" & ConvertiInStringa(PartitaIvaVettore.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "NumeroIscrizioneAlboVettore = '" & ConvertiInStringa(NumeroIscrizioneAlboVettore.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "DescrizioneSpese = '" & ConvertiInStringa(DescrizioneSpese.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ImportoSpese = " & Str(ConvertiInNumero(ImportoSpese.Text)) & ", "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "IvaSpese = '" & ConvertiInStringa(IvaSpese.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "DescrizioneAcconto = '" & ConvertiInStringa(DescrizioneAcconto.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "CodicePagamentoAcconto = '" & ConvertiInStringa(CodicePagamentoAcconto.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "PagamentoAcconto = '" & ConvertiInStringa(PagamentoAcconto.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ImportoAcconto = " & Str(ConvertiInNumero(ImportoAcconto.Text)) & ", "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "DescrizioneBollo = '" & ConvertiInStringa(DescrizioneBollo.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ImportoBollo = " & Str(ConvertiInNumero(ImportoBollo.Text)) & ", "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "IvaBollo = '" & ConvertiInStringa(IvaBollo.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "DescrizioneSottraiAggiungi = '" & ConvertiInStringa(DescrizioneSottraiAggiungi.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ImportoSottraiAggiungi = " & Str(ConvertiInNumero(ImportoSottraiAggiungi.Text)) & ", "

            '
            'Percentuale ritenuta, totale ritenuta e abilitazione ritenuta
            '

            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "PercentualeRitenuta = " & Str(ConvertiInNumero(PercentualeRitenuta.Text)) & ", "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "TotaleRitenuta = " & Str(ConvertiInNumero(TotaleRitenuta.Text)) & ", "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "AbilitaRitenuta = " & AbilitaRitenuta.Checked.GetHashCode() & ", "

            ' With ModelloX checked, VAT and taxable totals come from CalcolaTotaleIvaOFT and
            ' CalcolaTotaleImponibileOFT, and the document total from TotaleOFT, instead of the
            ' standard total boxes.
            If ModelloX.Checked = False Then

                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "TotaleIva = " & Str(ConvertiInNumero(TotaleIva.Text)) & ", "
                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "TotaleImponibile = " & Str(ConvertiInNumero(TotaleImponibile.Text)) & ", "
                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "TotaleDocumento = " & Str(ConvertiInNumero(TotaleDocumento.Text)) & ", "

            Else

                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "TotaleIva = " & Str(CalcolaTotaleIvaOFT()) & ", "
                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "TotaleImponibile = " & Str(CalcolaTotaleImponibileOFT()) & ", "
                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "TotaleDocumento = " & Str(ConvertiInNumero(TotaleOFT.Text)) & ", "

            End If

            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "NettoDaPagare = " & Str(ConvertiInNumero(NettoDaPagare.Text)) & ", "
            ' RitenutaSpese is always written as 0; whether withholding applies to expenses is
            ' stored separately in RitenutaSuSpese.
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "RitenutaSpese = " & 0 & ", "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "Fatturato = " & Fatturato.Checked.GetHashCode() & ", "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "NascondiScadenzeInStampa = " & NascondiScadenzeInStampa.Checked.GetHashCode() & ", "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "TotaleImponibileRitenuta = " & Str(ConvertiInNumero(TotaleImponibileRitenuta.Text)) & ", "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "DescrizioneBancaCliente = '" & ConvertiInStringa(DescrizioneBancaCliente.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "AgenziaBancaCliente = '" & ConvertiInStringa(AgenziaBancaCliente.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "IbanBancaCliente = '" & ConvertiInStringa(Trim(IbanBancaCliente.Text)) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "BicBancaCliente = '" & ConvertiInStringa(BicBancaCliente.Text) & "', "

            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "CodiceAgente = '" & ConvertiInStringa(CodiceAgente.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "Agente = '" & ConvertiInStringa(Agente.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "PercentualeProvvigioneAgente = " & Str(ConvertiInNumero(PercentualeProvvigioneAgente.Text)) & ", "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ModelloX = " & ModelloX.Checked.GetHashCode() & ", "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "OggettoOFT = '" & ConvertiInStringa(OggettoOFT.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "AnnotazioniOFT = '" & ConvertiInStringa(AnnotazioniOFT.Text) & "', "

            ' The Assoluto totals are negated only when CreaCreditoDebito reads Debito and DaTerzi
            ' is unchecked. Example: a debit document with total 122 stores
            ' TotaleDocumentoAssoluto -122, while the same document from third parties stores 122.
            If ModelloX.Checked = False Then

                If CreaCreditoDebito.Text = "Debito" And DaTerzi.Checked = False Then
                    DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "TotaleImponibileAssoluto = " & Str(ConvertiInNumero(TotaleImponibile.Text) * -1) & ", "
                    DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "TotaleIvaAssoluto = " & Str(ConvertiInNumero(TotaleIva.Text) * -1) & ", "
                    DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "TotaleDocumentoAssoluto = " & Str(ConvertiInNumero(TotaleDocumento.Text) * -1) & ", "
                Else
                    DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "TotaleImponibileAssoluto = " & Str(ConvertiInNumero(TotaleImponibile.Text)) & ", "
                    DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "TotaleIvaAssoluto = " & Str(ConvertiInNumero(TotaleIva.Text)) & ", "
                    DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "TotaleDocumentoAssoluto = " & Str(ConvertiInNumero(TotaleDocumento.Text)) & ", "
                End If
                'Se il totale netto da pagare è = 0 (Zero) allora vado a visualizzare
                'il totale del documento in cerca documenti.
                'In caso contrario vado a visualizzare la cifra contenuta nella casella 'TotaleDaVisualizzareInCercaDocumenti'
                '
                If ConvertiInNumero(NettoDaPagare.Text) = 0 Then
                    ' Example: NettoDaPagare 0 and TotaleDocumento 122 store 122; NettoDaPagare
                    ' 100 stores 100 whatever the total.
                    DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "TotaleDaVisualizzareInCercaDocumenti = " & Str(ConvertiInNumero(TotaleDocumento.Text)) & ", "
                Else
                    DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "TotaleDaVisualizzareInCercaDocumenti = " & Str(ConvertiInNumero(NettoDaPagare.Text)) & ", "
                End If

            Else

                If CreaCreditoDebito.Text = "Debito" And DaTerzi.Checked = False Then
                    DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "TotaleImponibileAssoluto = " & Str(CalcolaTotaleImponibileOFT() * -1) & ", "
                    DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "TotaleIvaAssoluto = " & Str(CalcolaTotaleIvaOFT() * -1) & ", "
                    DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "TotaleDocumentoAssoluto = " & Str(ConvertiInNumero(TotaleOFT.Text) * -1) & ", "
                Else
                    DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "TotaleImponibileAssoluto = " & Str(CalcolaTotaleImponibileOFT()) & ", "
                    DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "TotaleIvaAssoluto = " & Str(CalcolaTotaleIvaOFT()) & ", "
                    DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "TotaleDocumentoAssoluto = " & Str(ConvertiInNumero(TotaleOFT.Text)) & ", "
                End If

                ' Under ModelloX the search total is always TotaleOFT, and NettoDaPagare is
                ' ignored.
                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "TotaleDaVisualizzareInCercaDocumenti = " & Str(ConvertiInNumero(TotaleOFT.Text)) & ", "

            End If

            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "IvaInclusa = " & IvaInclusa.Checked.GetHashCode() & ", "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "NumeroBollo = '" & ConvertiInStringa(NumeroBollo.Text) & "', "

            ' The electronic-invoice progressive is taken from a label, so it is stored as
            ' currently displayed and is not recalculated here.
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ProgressivoInvioFatturaPA = '" & ConvertiInStringa(LabelProgressivoFE.Text) & "', "

            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "FatturaPA = " & EsportazioneXML.Checked.GetHashCode() & ", "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "DescrizioneSpeseIncasso = '" & ConvertiInStringa(DescrizioneSpeseIncasso.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ImportoSpeseIncasso = " & Str(ConvertiInNumero(ImportoSpeseIncasso.Text)) & ", "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "CodiceIvaSpeseIncasso = '" & ConvertiInStringa(CodiceIvaSpeseIncasso.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "PercentualeCalcoloRitenuta = " & Str(ConvertiInNumero(PercentualeCalcoloRitenuta.Text)) & ", "

            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "CodiceMagazzino = '" & ConvertiInStringa(CodiceMagazzino.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "SplitPayment = " & SplitPayment.Checked.GetHashCode() & ", "

            ' The settlement date was defaulted at the top of the method when its field was
            ' editable, so here it is normally a valid date. It stays NULL only when the field was
            ' disabled and not a date.
            If IsDateCris(DataLiquidazioneIva.Text) Then

                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "DataLiquidazioneIva = '" & ConvertiInDataPerDBMySQL(DateValue(DataLiquidazioneIva.Text)) & "', "

            Else

                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "DataLiquidazioneIva = Null, "

            End If

            '
            'Inserimento TipoSottraiAggiungi
            '

            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "TipoSottraiAggiungi = '" & ConvertiInStringa(TipoSottraiAggiungi.Text) & "', "

            ' Only a positive commessa index links a commessa. Zero or blank stores a NULL index
            ' and an empty code, dropping any text left in CodiceCommessa.
            If Val(IndiceCommessa.Text) > 0 Then
                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "IndiceCommessa = " & Val(IndiceCommessa.Text) & ", "
                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "CodiceCommessa = '" & ConvertiInStringa(CodiceCommessa.Text) & "', "
            Else
                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "IndiceCommessa = Null, "
                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "CodiceCommessa = '', "
            End If


            ' The signed totals depend on the CreaCredito and CreaDebito checkboxes, not on
            ' CreaCreditoDebito.Text, which the Assoluto columns use. Credit and no choice store
            ' positive values; debit stores negated values.
            If CreaCredito.Checked = True Or CreaDebito.Checked = True Then

                If CreaCredito.Checked = True Then

                    If ModelloX.Checked = False Then

                        DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "TotaleImponibileConSegno = " & Str(ConvertiInNumero(TotaleImponibile.Text)) & ", "

                    Else

                        DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "TotaleImponibileConSegno = " & Str(CalcolaTotaleImponibileOFT()) & ", "

                    End If

                    If ConvertiInNumero(NettoDaPagare.Text) = 0 Then

                        DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "TotaleDaVisualizzareInCercaDocumentiConSegno = " & Str(ConvertiInNumero(TotaleDocumento.Text)) & ", "

                    Else

                        DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "TotaleDaVisualizzareInCercaDocumentiConSegno = " & Str(ConvertiInNumero(NettoDaPagare.Text)) & ", "

                    End If

                Else

                    If ModelloX.Checked = False Then

                        ' For debits the minus sign is left to MySQL: Str(80) followed by " * -1"
                        ' becomes " 80 * -1", which the server evaluates to -80.
                        DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "TotaleImponibileConSegno = " & Str(ConvertiInNumero(TotaleImponibile.Text)) & " * -1, "

                    Else

                        DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "TotaleImponibileConSegno = " & Str(CalcolaTotaleImponibileOFT()) & " * -1, "

                    End If

                    ' The signed search total chooses between NettoDaPagare and TotaleDocumento
                    ' even under ModelloX, unlike the unsigned search total above, which uses
                    ' TotaleOFT.
                    If ConvertiInNumero(NettoDaPagare.Text) = 0 Then

                        DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "TotaleDaVisualizzareInCercaDocumentiConSegno = " & Str(ConvertiInNumero(TotaleDocumento.Text)) & " * -1, "

                    Else

                        DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "TotaleDaVisualizzareInCercaDocumentiConSegno = " & Str(ConvertiInNumero(NettoDaPagare.Text)) & " * -1,  "

                    End If

                End If

            Else

                If ModelloX.Checked = False Then

                    DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "TotaleImponibileConSegno = " & Str(ConvertiInNumero(TotaleImponibile.Text)) & ", "

                Else

                    DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "TotaleImponibileConSegno = " & Str(CalcolaTotaleImponibileOFT()) & ", "

                End If

                '
                'Se il totale netto da pagare è = 0 (Zero) allora vado a visualizzare
                'il totale del documento in cerca documenti.
                'In caso contrario vado a visualizzare la cifra contenuta nella casella 'TotaleDaVisualizzareInCercaDocumenti'
                '
                If ConvertiInNumero(NettoDaPagare.Text) = 0 Then

                    DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "TotaleDaVisualizzareInCercaDocumentiConSegno = " & Str(ConvertiInNumero(TotaleDocumento.Text)) & ", "

                Else

                    DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "TotaleDaVisualizzareInCercaDocumentiConSegno = " & Str(ConvertiInNumero(NettoDaPagare.Text)) & ", "

                End If

            End If

            ' Withholding-on-expenses, withholding-paid and Enasarco flags are stored after any
            ' switching-off done in the checks above.
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "RitenutaSuSpese = " & RitenutaSuSpese.Checked.GetHashCode() & ", "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "RitenutaPagata = " & RitenutaPagata.Checked.GetHashCode() & ", "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "Altro = '" & ConvertiInStringa(Altro.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "PercentualeEnasarco = " & Str(ConvertiInNumero(PercentualeEnasarco.Text)) & ", "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "TotaleEnasarco = " & Str(ConvertiInNumero(TotaleEnasarco.Text)) & ", "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "AbilitaEnasarco = " & AbilitaEnasarco.Checked.GetHashCode() & ", "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "TotaleImponibileEnasarco = " & Str(ConvertiInNumero(TotaleImponibileEnasarco.Text)) & ", "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "PercentualeCalcoloEnasarco = " & Str(ConvertiInNumero(PercentualeCalcoloEnasarco.Text)) & ", "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "EnasarcoPagato = " & EnasarcoPagato.Checked.GetHashCode() & ", "

            ' DataRiferimentoEnasarco follows the same rule as the other optional dates: converted
            ' when IsDateCris accepts it, NULL otherwise.
            If IsDateCris(DataRiferimentoEnasarco.Text) Then


                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "DataRiferimentoEnasarco = '" & ConvertiInDataPerDBMySQL(DateValue(DataRiferimentoEnasarco.Text)) & "', "

            Else

                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "DataRiferimentoEnasarco = Null, "

            End If

            ' Simplified invoices take the office code and PEC from the simplified-invoice group,
            ' all other documents from the standard customer fields.
            If TipoFatturaElettronicaSemplificata.Checked = True Then

                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "CodiceUfficio = '" & ConvertiInStringa(CodiceUfficioFatturaSemplificata.Text) & "', "
                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "PEC = '" & ConvertiInStringa(PECFatturaSemplificata.Text) & "', "

            Else

                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "CodiceUfficio = '" & ConvertiInStringa(CodiceUfficio.Text) & "', "
                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "PEC = '" & ConvertiInStringa(PEC.Text) & "', "

            End If

            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ComboRiferimentoDocumento = '" & ConvertiInStringa(ComboRiferimentoDocumento.Text) & "', "

            ' Cognome and Nome are trimmed after conversion, so leading or trailing spaces typed
            ' by the user are not stored.
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "Cognome = '" & Trim(ConvertiInStringa(Cognome.Text)) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "Nome = '" & Trim(ConvertiInStringa(Nome.Text)) & "', "

            '
            'Aggiornamento campo TipoAnagrafica
            '
            If AziendaPrivata.Checked = True Then

                ' Each checked customer-type option adds its own TipoAnagrafica assignment. Which
                ' of the three is checked decides the stored value.
                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "TipoAnagrafica = 'AziendaPrivata', "

            End If

            If UtentePrivato.Checked = True Then

                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "TipoAnagrafica = 'UtentePrivato', "

            End If

            If PubblicaAmministrazione.Checked = True Then

                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "TipoAnagrafica = 'PubblicaAmministrazione', "

            End If

            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "NoteBancaCliente = '" & ConvertiInStringa(Trim(NoteBancaCliente.Text)) & "', "

            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "AbilitaScontoNettoDaPagare = " & AbilitaScontoNettoDaPagare.Checked.GetHashCode() & ", "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "PercentualeScontoNettoDaPagare = " & Str(ConvertiInNumero(PercentualeScontoNettoDaPagare.Text)) & ", "

            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "CodiceDestinazione = '" & ConvertiInStringa(CodiceDestinazione.Text) & "', "

            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "CausaleFE = '" & ConvertiInStringa(Trim(CausaleFE.Text)) & "', "

            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "TipoDato = '" & ConvertiInStringa(Trim(TipoDato.Text)) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "RiferimentoTesto = '" & ConvertiInStringa(Trim(RiferimentoTesto.Text)) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "RiferimentoNumero = " & Str(ConvertiInNumero(RiferimentoNumero.Text)) & ", "

            If IsDateCris(RiferimentoData.Text) Then

                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "RiferimentoData = '" & ConvertiInDataPerDBMySQL(DateValue(RiferimentoData.Text)) & "', "

            Else

                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "RiferimentoData = Null, "

            End If

            'Scrittura campo con creato da
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "CreatoDa = 'Software' "

            ' CreatoDa is fixed to Software on every save. The WHERE clause limits the update to
            ' the single row whose index was found above.
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "WHERE indice = " & Val(Indice.Text) & " "

            ' DocumentoModificato and DocumentoCreatoTMP are form fields left for other code to
            ' read. Only the local CreazioneDocumento controls what happens next in this method.
            CreazioneDocumento = False

            DocumentoModificato = True

            DocumentoCreatoTMP = False

        Else

            '
            'Inserimento nuovo record in tabella documenti
            '
            DichiarazioniGenerali.g_Comando = ("INSERT INTO TabellaDocumenti (" _
                                & "CodiceDocumento, " _
                                & "TipoDocumento, " _
                                & "NumeroDocumento, " _
                                & "SerieDocumento, " _
                                & "DataDocumento, " _
                                & "Riferimento, " _
                                & "DataRiferimento, " _
                                & "NumeroRiferimento,  " _
                                & "IndiceAnagrafica, " _
                                & "CodiceAnagrafica, " _
                                & "RagioneSociale, " _
                                & "Indirizzo, " _
                                & "Cap, " _
                                & "Comune, " _
                                & "Provincia, " _
                                & "PartitaIva, " _
                                & "CodiceFiscale, " _
                                & "Stato, " _
                                & " CodiceBanca, " _
                                & "Banca, " _
                                & "Agenzia, " _
                                & "Iban, " _
                                & "Bic, " _
                                & "CodicePagamento, " _
                                & "Pagamento, " _
                                & "ScadenzeAutomatiche, " _
                                & "ScadenzeManuali, " _
                                & "BancaCliente, " _
                                & "BancaPropria, " _
                                & "NoteDocumento, " _
                                & " TrasportoAMezzoDi, " _
                                & "DataInizioTrasporto, " _
                                & "OraInizioTrasporto, " _
                                & "Causale, " _
                                & "Porto, " _
                                & "Aspetto, " _
                                & "Colli, " _
                                & "Peso, " _
                                & "UMPeso, " _
                                & " CodiceAutomezzo, " _
                                & "DescrizioneAutomezzo,  " _
                                & "Modello, " _
                                & "Targa, " _
                                & "Proprietario, " _
                                & "RagioneSocialeDestinazione, " _
                                & "IndirizzoDestinazione,  " _
                                & "CapDestinazione, " _
                                & "ComuneDestinazione, " _
                                & "ProvinciaDestinazione, " _
                                & "StatoDestinazione, " _
                                & "TelefonoDestinazione, " _
                                & "NoteDestinazione, " _
                                & "IndiceVettore, " _
                                & "CodiceVettore, " _
                                & " RagioneSocialeVettore, " _
                                & "IndirizzoVettore, " _
                                & "CapVettore, " _
                                & "ComuneVettore, " _
                                & "ProvinciaVettore, " _
                                & "PartitaIvaVettore, " _
                                & "NumeroIscrizioneAlboVettore,  " _
                                & "DescrizioneSpese, " _
                                & "ImportoSpese,  " _
                                & "IvaSpese, " _
                                & "DescrizioneAcconto, " _
                                & "CodicePagamentoAcconto, " _
                                & "PagamentoAcconto, " _
                                & "ImportoAcconto, " _
                                & "DescrizioneBollo, " _
                                & "ImportoBollo, " _
                                & "IvaBollo, " _
                                & "DescrizioneSottraiAggiungi, " _
                                & "ImportoSottraiAggiungi, " _
                                & " PercentualeRitenuta, " _
                                & "TotaleRitenuta, " _
                                & "AbilitaRitenuta, " _
                                & "TotaleIva, " _
                                & "TotaleImponibile, " _
                                & "TotaleDocumento, " _
                                & "NettoDaPagare, " _
                                & "RitenutaSpese, " _
                                & "Fatturato, " _
                                & " NascondiScadenzeInStampa, " _
                                & "TotaleImponibileRitenuta, " _
                                & "DescrizioneBancaCliente, " _
                                & "AgenziaBancaCliente, " _
                                & "IbanBancaCliente, " _
                                & "BicBancaCliente, " _
                                & " CodiceAgente, " _
                                & "Agente, " _
                                & "PercentualeProvvigioneAgente, " _
                                & "ModelloX, " _
                                & "OggettoOFT, " _
                                & "AnnotazioniOFT, " _
                                & "TotaleImponibileAssoluto, " _
                                & "TotaleIvaAssoluto, " _
                                & "TotaleDocumentoAssoluto, " _
                                & "TotaleDaVisualizzareInCercaDocumenti,  " _
                                   & "IvaInclusa, " _
                            & "NumeroBollo, " _
                            & "ProgressivoInvioFatturaPA, " _
                            & "FatturaPA, " _
                            & "DescrizioneSpeseIncasso, " _
                            & "ImportoSpeseIncasso, " _
                            & "CodiceIvaSpeseIncasso, " _
                            & "PercentualeCalcoloRitenuta, " _
                                & "EsigibilitaIva, " _
                                & "CodiceMagazzino, " _
                                & "SplitPayment, " _
                              & " DataLiquidazioneIva, " _
                               & "TipoSottraiAggiungi, " _
                               & "IndiceCommessa, " _
                               & "CodiceCommessa, " _
                                & "TotaleImponibileConSegno, " _
                                & "TotaleDaVisualizzareInCercaDocumentiConSegno, " _
                                & "RitenutaSuSpese, " _
                                & "RitenutaPagata, " _
                                & "Altro, " _
                                & " PercentualeEnasarco, " _
                                & "TotaleEnasarco, " _
                                & "AbilitaEnasarco, " _
                                & "TotaleImponibileEnasarco, " _
                                & "PercentualeCalcoloEnasarco, " _
                                & "EnasarcoPagato, " _
                              & "DataRiferimentoEnasarco, " _
                              & "CodiceUfficio, " _
                              & "PEC, " _
                              & "ComboRiferimentoDocumento, " _
                              & " Cognome, " _
                              & "Nome, " _
                              & "TipoAnagrafica, " _
                              & "NoteBancaCliente, " _
                              & "AbilitaScontoNettoDaPagare, " _
                              & "PercentualeScontoNettoDaPagare, " _
                              & "CodiceDestinazione, " _
                               & "CausaleFE, " _
                              & "TipoDato, " _
                              & "RiferimentoTesto, " _
                              & "RiferimentoNumero, " _
                              & "RiferimentoData, " _
                              & "CreatoDa )")

            ' The values must be appended in exactly the order of the column list above. Adding or
            ' moving a column means changing both places, or values land in the wrong columns.
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & ("VALUES (")
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(CodiceDocumento.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(TipoDocumento.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Val(NumeroDocumento.Text) & ", "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(SerieDocumento.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(DataDocumento.Text)) & "', "

            If Trovato = True Then

                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(S_RiferimentoUltimoDocumento) & "', "
                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(D_DataUltimoDocumento)) & "', "
                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(S_NumeroUltimoDocumento) & "', "

            Else

                ' Without a reference, the type and number are stored as empty strings and the
                ' date as NULL, mirroring the UPDATE branch.
                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "''" & ", "
                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "NULL" & ", "
                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "''" & ", "

            End If

            ' IndiceAnagrafica is stored through Val, so an unlinked document stores 0.
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Val(IndiceAnagrafica.Text) & ", "

            If CodiceAnagrafica.Text = CodiceAnagraficaPredefinita And RagioneSociale.Text = "" Then
                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "''" & ", "
            Else
                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(CodiceAnagrafica.Text) & "', "
            End If
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(RagioneSociale.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(Indirizzo.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(Cap.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(Comune.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(Provincia.Text) & "', "

            If GroupBoxIntestatarioFatturaSemplificata.Visible = True Then

                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(PartitaIvaFatturaSemplificata.Text) & "', "
                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(CodiceFiscaleFatturaSemplificata.Text) & "', "

            Else

                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(PartitaIva.Text) & "', "
                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(CodiceFiscale.Text) & "', "

            End If

            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(Stato.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(CodiceBanca.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(Banca.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(Agenzia.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(Trim(Iban.Text)) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(Bic.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(CodicePagamento.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(Pagamento.Text) & "', "

            ' Checkbox states are again stored as 1 or 0 through GetHashCode.
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & ScadenzeAutomatiche.Checked.GetHashCode() & ", "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & ScadenzeManuali.Checked.GetHashCode() & ", "

            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "null" & ", "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "null" & ", "

            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(NoteDocumento.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(TrasportoAMezzoDi.Text) & "', "

            If IsDateCris(DataInizioTrasporto.Text) = True Then

                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(DataInizioTrasporto.Text)) & "', "

            Else

                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "NULL, "

            End If

            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(OraInizioTrasporto.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(Causale.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(Porto.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(Aspetto.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Str(ConvertiInNumero(Colli.Text)) & ", "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Str(ConvertiInNumero(Peso.Text)) & ", "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(UMPeso.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(CodiceAutomezzo.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(DescrizioneAutomezzo.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(Modello.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(Targa.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(Proprietario.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(RagioneSocialeDestinazione.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(IndirizzoDestinazione.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(CapDestinazione.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(ComuneDestinazione.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(ProvinciaDestinazione.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(StatoDestinazione.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(TelefonoDestinazione.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(NoteDestinazione.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Val(IndiceVettore.Text) & ", "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(CodiceVettore.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(RagioneSocialeVettore.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(IndirizzoVettore.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(CapVettore.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(ComuneVettore.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(ProvinciaVettore.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(PartitaIvaVettore.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(NumeroIscrizioneAlboVettore.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(DescrizioneSpese.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Str(ConvertiInNumero(ImportoSpese.Text)) & ", "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(IvaSpese.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(DescrizioneAcconto.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(CodicePagamentoAcconto.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(PagamentoAcconto.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Str(ConvertiInNumero(ImportoAcconto.Text)) & ", "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(DescrizioneBollo.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Str(ConvertiInNumero(ImportoBollo.Text)) & ", "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(IvaBollo.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(DescrizioneSottraiAggiungi.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Str(ConvertiInNumero(ImportoSottraiAggiungi.Text)) & ", "

            '
            'Percentuale ritenuta, totale ritenuta e abilitazione ritenuta
            '
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Str(ConvertiInNumero(PercentualeRitenuta.Text)) & ", "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Str(ConvertiInNumero(TotaleRitenuta.Text)) & ", "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & AbilitaRitenuta.Checked.GetHashCode() & ", "

            ' The choice between standard and ModelloX totals must stay identical to the UPDATE
            ' branch, so a document does not change totals when it is saved a second time.
            If ModelloX.Checked = False Then
                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Str(ConvertiInNumero(TotaleIva.Text)) & ", "
                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Str(ConvertiInNumero(TotaleImponibile.Text)) & ", "
                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Str(ConvertiInNumero(TotaleDocumento.Text)) & ", "
            Else
                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Str(CalcolaTotaleIvaOFT()) & ", "
                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Str(CalcolaTotaleImponibileOFT()) & ", "
                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Str(ConvertiInNumero(TotaleOFT.Text)) & ", "
            End If

            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Str(ConvertiInNumero(NettoDaPagare.Text)) & ", "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & 0 & ", "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Fatturato.Checked.GetHashCode() & ", "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & NascondiScadenzeInStampa.Checked.GetHashCode() & ", "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Str(ConvertiInNumero(TotaleImponibileRitenuta.Text)) & ", "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(DescrizioneBancaCliente.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(AgenziaBancaCliente.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(Trim(IbanBancaCliente.Text)) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(BicBancaCliente.Text) & "', "

            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(CodiceAgente.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(Agente.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Str(ConvertiInNumero(PercentualeProvvigioneAgente.Text)) & ", "

            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & ModelloX.Checked.GetHashCode() & ", "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(OggettoOFT.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(AnnotazioniOFT.Text) & "', "

            ' The Assoluto sign rule is the same as on update: negated only for Debito when
            ' DaTerzi is unchecked.
            If ModelloX.Checked = False Then
                If CreaCreditoDebito.Text = "Debito" And DaTerzi.Checked = False Then
                    DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Str(ConvertiInNumero(TotaleImponibile.Text) * -1) & ", "
                    DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Str(ConvertiInNumero(TotaleIva.Text) * -1) & ", "
                    DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Str(ConvertiInNumero(TotaleDocumento.Text) * -1) & ", "
                Else
                    DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Str(ConvertiInNumero(TotaleImponibile.Text)) & ", "
                    DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Str(ConvertiInNumero(TotaleIva.Text)) & ", "
                    DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Str(ConvertiInNumero(TotaleDocumento.Text)) & ", "
                End If
                'Se il totale netto da pagare è = 0 (Zero) allora vado a visualizzare
                'il totale del documento in cerca documenti.
                'In caso contrario vado a visualizzare la cifra contenuta nella casella 'TotaleDaVisualizzareInCercaDocumenti'
                '
                If ConvertiInNumero(NettoDaPagare.Text) = 0 Then
                    DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Str(ConvertiInNumero(TotaleDocumento.Text)) & ", "
                Else
                    DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Str(ConvertiInNumero(NettoDaPagare.Text)) & ", "
                End If
            Else

                If CreaCreditoDebito.Text = "Debito" And DaTerzi.Checked = False Then
                    DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Str(CalcolaTotaleImponibileOFT() * -1) & ", "
                    DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Str(CalcolaTotaleIvaOFT() * -1) & ", "
                    DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Str(ConvertiInNumero(TotaleOFT.Text) * -1) & ", "
                Else
                    DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Str(CalcolaTotaleImponibileOFT()) & ", "
                    DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Str(CalcolaTotaleIvaOFT()) & ", "
                    DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Str(ConvertiInNumero(TotaleOFT.Text)) & ", "
                End If

                ' Under ModelloX the search total is TotaleOFT, as in the UPDATE branch.
                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Str(ConvertiInNumero(TotaleOFT.Text)) & ", "

            End If

            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & IvaInclusa.Checked.GetHashCode() & ", "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(NumeroBollo.Text) & "', "

            '
            'Progressivo invio fattura elettronica
            '
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(LabelProgressivoFE.Text) & "', "
            ' FatturaPA records whether EsportazioneXML is checked, as 1 or 0.
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & EsportazioneXML.Checked.GetHashCode() & ", "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(DescrizioneSpeseIncasso.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Str(ConvertiInNumero(ImportoSpeseIncasso.Text)) & ", "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(CodiceIvaSpeseIncasso.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Str(ConvertiInNumero(PercentualeCalcoloRitenuta.Text)) & ", "

            ' EsigibilitaIva is written only at creation, from g_IvaPerCassa. The UPDATE branch
            ' never touches it, so later saves keep the value chosen when the row was inserted.
            If g_IvaPerCassa = True Then
                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & "Differita" & "', "
            Else
                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & "Immediata" & "', "
            End If

            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(CodiceMagazzino.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & SplitPayment.Checked.GetHashCode() & ", "

            If IsDateCris(DataLiquidazioneIva.Text) Then

                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(DataLiquidazioneIva.Text)) & "', "

            Else

                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "Null, "

            End If

            '
            'Inserimento TipoSottraiAggiungi
            '
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(TipoSottraiAggiungi.Text) & "', "

            If Val(IndiceCommessa.Text) > 0 Then

                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Val(IndiceCommessa.Text) & ", "
                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(CodiceCommessa.Text) & "', "
            Else

                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "Null, "
                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'', "

            End If


            ' Signed totals use the same credit, debit and no-choice rule as the UPDATE branch,
            ' with debits negated by the server-side " * -1".
            If CreaCredito.Checked = True Or CreaDebito.Checked = True Then

                If CreaCredito.Checked = True Then

                    If ModelloX.Checked = False Then

                        DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Str(ConvertiInNumero(TotaleImponibile.Text)) & ", "

                    Else

                        DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Str(CalcolaTotaleImponibileOFT()) & ", "

                    End If

                    If ConvertiInNumero(NettoDaPagare.Text) = 0 Then

                        DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Str(ConvertiInNumero(TotaleDocumento.Text)) & ", "

                    Else

                        DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Str(ConvertiInNumero(NettoDaPagare.Text)) & ", "

                    End If

                Else

                    If ModelloX.Checked = False Then

                        ' Debit values are negated by MySQL, so the statement contains an
                        ' expression such as " 80 * -1" instead of -80.
                        DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Str(ConvertiInNumero(TotaleImponibile.Text)) & " * -1, "

                    Else

                        DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Str(CalcolaTotaleImponibileOFT()) & " * -1, "

                    End If

                    If ConvertiInNumero(NettoDaPagare.Text) = 0 Then

                        DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Str(ConvertiInNumero(TotaleDocumento.Text)) & " * -1, "

                    Else

                        DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Str(ConvertiInNumero(NettoDaPagare.Text)) & " * -1,  "

                    End If

                End If

            Else

                If ModelloX.Checked = False Then

                    DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Str(ConvertiInNumero(TotaleImponibile.Text)) & ", "

                Else

                    DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Str(CalcolaTotaleImponibileOFT()) & ", "

                End If

                '
                'Se il totale netto da pagare è = 0 (Zero) allora vado a visualizzare
                'il totale del documento in cerca documenti.
                'In caso contrario vado a visualizzare la cifra contenuta nella casella 'TotaleDaVisualizzareInCercaDocumenti'
                '
                If ConvertiInNumero(NettoDaPagare.Text) = 0 Then

                    DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Str(ConvertiInNumero(TotaleDocumento.Text)) & ", "

                Else

                    DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Str(ConvertiInNumero(NettoDaPagare.Text)) & ", "

                End If

            End If

            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & RitenutaSuSpese.Checked.GetHashCode() & ", "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & RitenutaPagata.Checked.GetHashCode() & ", "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(Altro.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Str(ConvertiInNumero(PercentualeEnasarco.Text)) & ", "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Str(ConvertiInNumero(TotaleEnasarco.Text)) & ", "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & AbilitaEnasarco.Checked.GetHashCode() & ", "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Str(ConvertiInNumero(TotaleImponibileEnasarco.Text)) & ", "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Str(ConvertiInNumero(PercentualeCalcoloEnasarco.Text)) & ", "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & EnasarcoPagato.Checked.GetHashCode() & ", "

            If IsDateCris(DataRiferimentoEnasarco.Text) Then

                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(DataRiferimentoEnasarco.Text)) & "', "

            Else

                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "Null, "

            End If

            If TipoFatturaElettronicaSemplificata.Checked = True Then

                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(CodiceUfficioFatturaSemplificata.Text) & "', "
                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(PECFatturaSemplificata.Text) & "', "

            Else

                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(CodiceUfficio.Text) & "', "
                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(PEC.Text) & "', "

            End If

            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(ComboRiferimentoDocumento.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & Trim(ConvertiInStringa(Cognome.Text)) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & Trim(ConvertiInStringa(Nome.Text)) & "', "

            '
            'Aggiornamento campo TipoAnagrafica
            '
            If AziendaPrivata.Checked = True Then

                ' Each checked customer-type option contributes its own value, in the position of
                ' the TipoAnagrafica column.
                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & "AziendaPrivata" & "', "

            End If

            If UtentePrivato.Checked = True Then

                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & "UtentePrivato" & "', "

            End If

            If PubblicaAmministrazione.Checked = True Then

                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & "PubblicaAmministrazione" & "', "

            End If


            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(Trim(NoteBancaCliente.Text)) & "', "

            'AbilitaScontoNettoDaPagare, PercentualeScontoNettoDaPagare
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & AbilitaScontoNettoDaPagare.Checked.GetHashCode() & ", "

            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Str(ConvertiInNumero(PercentualeScontoNettoDaPagare.Text)) & ", "

            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(CodiceDestinazione.Text) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(Trim(CausaleFE.Text)) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(Trim(TipoDato.Text)) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInStringa(Trim(RiferimentoTesto.Text)) & "', "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "" & Str(ConvertiInNumero(RiferimentoNumero.Text)) & ", "

            If IsDateCris(RiferimentoData.Text) Then

                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(RiferimentoData.Text)) & "', "

            Else

                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "Null, "

            End If

            ' CreatoDa is the last column, so its value ends without a comma and the statement is
            ' closed just after.
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "'" & "Software" & "' "
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & ") "

            ' For a new document, DocumentoCreatoTMP is set True alongside DocumentoModificato.
            CreazioneDocumento = True

            DocumentoModificato = True

            DocumentoCreatoTMP = True

        End If

        ' The existence-check reader must be closed before ExecuteNonQuery, because the connection
        ' accepts no other command while a reader is open.
        MyDataReader.Close()


        ' The header row is written in a single statement. If it fails, the handler shows its
        ' message and resumes with the next statements, which still use the current value of
        ' Indice.
        MySqlCmd.CommandText = DichiarazioniGenerali.g_Comando
        MySqlCmd.Connection = DichiarazioniGenerali.ConnessioneDB
        MySqlCmd.ExecuteNonQuery()
        MySqlCmd.Dispose()

        Application.DoEvents()

        Cursor = Cursors.WaitCursor

        ' A new row's index is known only to the database. It must be read back before any step
        ' below that builds queries from Val of Indice, or those steps would use 0.
        If CreazioneDocumento = True Then

            '
            'Recupero l'indice del documento appena creato
            '
            DichiarazioniGenerali.g_Comando = "Select Indice from TabellaDocumenti where CodiceDocumento = '" & ConvertiInStringa(CodiceDocumento.Text) & "' and NumeroDocumento = " & Val(NumeroDocumento.Text) & " and SerieDocumento = '" & ConvertiInStringa(SerieDocumento.Text) & "' and DataDocumento = '" & ConvertiInDataPerDBMySQL(DateValue(DataDocumento.Text)) & "' "

            ' The row is found by code, number, series and date. The earlier duplicate-number
            ' check is what makes this combination point to the new row; if several rows matched,
            ' the first one read is used.
            MySqlCmd.CommandText = DichiarazioniGenerali.g_Comando
            MySqlCmd.Connection = DichiarazioniGenerali.ConnessioneDB
            MyDataReader = MySqlCmd.ExecuteReader()

            If MyDataReader.HasRows = True Then
                MyDataReader.Read()
                ' Writing the index into Indice is what links every record saved from here on to
                ' the new document.
                Indice.Text = MyDataReader.Item("Indice")
            End If

            MyDataReader.Close()

        End If

        Application.DoEvents()

        ' The document rows are saved only after the header row and its index exist.
        SalvaRigheDocumento()

        ' Lots are created only when CreaAutomaticamenteLotto is checked, after the rows are
        ' saved.
        If CreaAutomaticamenteLotto.Checked = True Then

            Application.DoEvents()

            CreaLotti()

        End If

        ' The delete of this document's VAT settlement rows is built now but runs only after the
        ' two saves below. Any text those calls add to QueryDaInviareGenericaSalvataggio runs in
        ' the same batch.
        QueryDaInviareGenericaSalvataggio = "DELETE from TabellaLiquidazioneIva where IndiceDocumento = " & Val(Indice.Text) & ";"

        'Salvo DDT
        SalvaDocumentiDiRiferimento()

        '---------------------------------------------------
        'Salvataggio "DataLiquidazione IVA"
        SalvaGrigliaIva()

        ' Running the batch deletes the old settlement rows before the new settlement movement is
        ' inserted further down. Re-saving a document therefore does not duplicate its settlement
        ' entry.
        MySqlCmd.CommandText = QueryDaInviareGenericaSalvataggio
        MySqlCmd.Connection = DichiarazioniGenerali.ConnessioneDB
        MySqlCmd.ExecuteNonQuery()
        MySqlCmd.Dispose()

        Application.DoEvents()

        Cursor = Cursors.WaitCursor

        ' Self-invoices skip due dates, bank receipts, down-payment cash entries and the
        ' scheduled-payment refresh entirely.
        If B_DocumentoAutofattura = False Then

            'SCADENZE DOCUMENTO
            '
            If CreaCreditoDebito.Text <> "" Then

                ' In automatic mode, an empty payment code gives a single automatic due date, and
                ' a payment code generates due dates from it. In manual mode, an automatic due
                ' date is added only when the due-date grid is empty, so manual rows are kept.
                If UtilizzaScadenzeManuali.Checked = False Then
                    If CodicePagamento.Text = "" Then

                        CreaScadenzaAutomatica()

                    End If

                    If CodicePagamento.Text <> "" Then

                        CreaScadenze()

                    End If

                Else

                    ' A manual grid with at least one row is saved as entered.
                    If GrigliaScadenze.RowCount = 0 Then
                        CreaScadenzaAutomatica()
                    End If

                End If

            End If

            ' SalvaScadenze runs even when CreaCreditoDebito is empty; in that case
            ' CancellaScadenzeAssociate below also runs.
            SalvaScadenze()

            '
            'Se si crea credito verso un cliente, va a salvare le ricevute bancarie
            'appena inserite nella griglia delle ricevute bancarie
            '
            If CreaCreditoDebito.Text = "Credito" Then

                ' Bank receipts are saved only for credit documents.
                SalvaRiba()

            End If

            Application.DoEvents()

            If CreaCreditoDebito.Text <> "" Then

                ' AggionaSituazioneScadenze updates the payment status before any down-payment
                ' entry is recorded.
                AggionaSituazioneScadenze()

                'Registrazione automatica movimento di cassa sull'importo di ACCONTO
                If ConvertiInNumero(ImportoAcconto.Text) > 0 Then

                    ' Existing first-note movements for this document are deleted first, so saving
                    ' the document again replaces the down-payment entry instead of adding a
                    ' second one.
                    CancellaMovimentiInPrimaNota(0, Val(Indice.Text))

                    ' The account comes from the down-payment payment code, not from the
                    ' document's main payment code.
                    ContoAcconto = TrovaDatiPagamentoDaCodice(CodicePagamentoAcconto.Text, "Conto")

                    If CreaCreditoDebito.Text = "Credito" Then

                        ' A credit is recorded as income, described by this document's own type,
                        ' number and date plus the down-payment description. Example: type T,
                        ' number 12, date X gives "T N° 12 del X  " followed by the description.
                        InserisciMovimentoInPrimaNota(Val(Indice.Text), 0, DateValue(DataDocumento.Text) _
                                                      , ContoAcconto, TipoDocumento.Text & " N° " & NumeroDocumento.Text & " del " & DataDocumento.Text & "  " & DescrizioneAcconto.Text, CodicePagamentoAcconto.Text, RagioneSociale.Text, ConvertiInNumero(ImportoAcconto.Text), "Entrate", 0, 0, CodicePagamentoAcconto.Text, PagamentoAcconto.Text)

                    End If

                    If CreaCreditoDebito.Text = "Debito" Then

                        ' A debit is recorded as an outflow and described by the supplier
                        ' reference (Riferimento, NumeroRiferimento and DataRiferimento) instead
                        ' of this document's numbering.
                        InserisciMovimentoInPrimaNota(Val(Indice.Text), 0, DateValue(DataDocumento.Text) _
                                                      , ContoAcconto, Riferimento.Text & " N° " & NumeroRiferimento.Text & " del " & DataRiferimento.Text & "  " & DescrizioneAcconto.Text, CodicePagamentoAcconto.Text, RagioneSociale.Text, ConvertiInNumero(ImportoAcconto.Text), "Uscite", 0, 0, CodicePagamentoAcconto.Text, PagamentoAcconto.Text)

                    End If

                End If

            Else

                ' A document that creates neither credit nor debit has its associated due dates
                ' removed.
                CancellaScadenzeAssociate()

            End If

        End If

        Application.DoEvents()

        '
        'Determina se il documento è "IVA FATTURA IVA PER CASSA"
        '
        If LabelEsigibilitaIva.Text = """IMMEDIATA""" Then

            ' The quotes are part of the compared text, so the label must read IMMEDIATA between
            ' double quotes to select Immediata.
            TipoEsigibilita = "Immediata"

        Else

            TipoEsigibilita = "Differita"

        End If

        ' NettoDaPagare takes priority when non-zero, otherwise TotaleDocumento is used.
        If ConvertiInNumero(NettoDaPagare.Text) <> 0 Then

            TotaleDocumentoLiquidazione = ConvertiInNumero(NettoDaPagare.Text)

        Else

            TotaleDocumentoLiquidazione = ConvertiInNumero(TotaleDocumento.Text)

        End If

        ' With split payment, the VAT credit or debit sent to the settlement is 0. The field
        ' itself is changed, so any later reader of TotaleIvaACreditoDebito sees 0 as well.
        If SplitPayment.Checked = True Then
            TotaleIvaACreditoDebito = 0
        End If

        ' For a self-invoice, the settlement carries the supplier reference text in place of
        ' RagioneSociale.
        If B_DocumentoAutofattura = True Then
            RagioneSocialeLiquidazione = "rif. " & Riferimento.Text & " N° " & NumeroRiferimento.Text & " del " & DataRiferimento.Text
        Else
            RagioneSocialeLiquidazione = RagioneSociale.Text
        End If

        '
        'VERIFICO ESISTENZA DATA LIQUIDAZIONE IVA
        '
        If RegistroIva.Text <> "" And IsDateCris(DataLiquidazioneIva.Text) Then

            ' A movement is written only for a non-empty register and a settlement date accepted
            ' by IsDateCris. Because the delete batch has already run, a document with no register
            ' or no such date ends up with no settlement movement. Register text matching none of
            ' the six cases writes nothing either.
            Select Case RegistroIva.Text

                Case Is = "Vendite +"

                    InserisciMovimentoLiquidazioneIva(Val(Indice.Text) _
                                                  , "Vendita" _
                                                  , "" _
                                                  , ConvertiInStringa(TipoDocumento.Text) _
                                                  , ConvertiInStringa(NumeroDocumento.Text), ConvertiInStringa(SerieDocumento.Text), DateValue(DataDocumento.Text), ConvertiInStringa(RagioneSocialeLiquidazione) _
                                                  , TotaleDocumentoLiquidazione, ConvertiInNumero(TotaleIva.Text) _
                                                  , TotaleIvaACreditoDebito _
                                                , TipoEsigibilita, "Documento", DateValue(DataLiquidazioneIva.Text), SplitPayment.Checked.GetHashCode)

                Case Is = "Vendite -"

                    ' The minus registers negate the total, the VAT and the VAT credit or debit.
                    ' Example: total 122 and VAT 22 become -122 and -22.
                    InserisciMovimentoLiquidazioneIva(Val(Indice.Text) _
                                                  , "Vendita" _
                                                  , "" _
                                                  , ConvertiInStringa(TipoDocumento.Text) _
                                                  , ConvertiInStringa(NumeroDocumento.Text), ConvertiInStringa(SerieDocumento.Text), DateValue(DataDocumento.Text), ConvertiInStringa(RagioneSocialeLiquidazione) _
                                                  , TotaleDocumentoLiquidazione * -1, ConvertiInNumero(TotaleIva.Text) * -1 _
                                                  , TotaleIvaACreditoDebito * -1 _
                                                , TipoEsigibilita, "Documento", DateValue(DataLiquidazioneIva.Text), SplitPayment.Checked.GetHashCode)

                Case Is = "Acquisti +"

                    ' Purchase registers describe the movement with this document's code, number,
                    ' series and date. They pass the supplier reference number and DataRiferimento
                    ' as the movement's own numbering and date; a DataRiferimento that is not a
                    ' date raises an error here.
                    InserisciMovimentoLiquidazioneIva(Val(Indice.Text) _
                                                  , "Acquisto" _
                                                  , ConvertiInStringa(CodiceDocumento.Text) & " N° " & ConvertiInStringa(NumeroDocumento.Text) & ConvertiInStringa(SerieDocumento.Text) & " del " & DateValue(DataDocumento.Text) _
                                                 , ConvertiInStringa(Riferimento.Text), ConvertiInStringa(NumeroRiferimento.Text), "", DateValue(DataRiferimento.Text), ConvertiInStringa(RagioneSocialeLiquidazione) _
                                                  , TotaleDocumentoLiquidazione, ConvertiInNumero(TotaleIva.Text) _
                                                  , TotaleIvaACreditoDebito _
                                                , TipoEsigibilita, "Documento", DateValue(DataLiquidazioneIva.Text), SplitPayment.Checked.GetHashCode)

                Case Is = "Acquisti -"

                    InserisciMovimentoLiquidazioneIva(Val(Indice.Text) _
                                                  , "Acquisto" _
                                                  , ConvertiInStringa(CodiceDocumento.Text) & " N° " & ConvertiInStringa(NumeroDocumento.Text) & ConvertiInStringa(SerieDocumento.Text) & " del " & DateValue(DataDocumento.Text) _
                                                  , ConvertiInStringa(Riferimento.Text), ConvertiInStringa(NumeroRiferimento.Text), "", DateValue(DataRiferimento.Text), ConvertiInStringa(RagioneSocialeLiquidazione) _
                                                  , TotaleDocumentoLiquidazione * -1, ConvertiInNumero(TotaleIva.Text) * -1 _
                                                  , TotaleIvaACreditoDebito * -1 _
                                                , TipoEsigibilita, "Documento", DateValue(DataLiquidazioneIva.Text), SplitPayment.Checked.GetHashCode)

                Case Is = "Corrispettivi (Vendite) +"

                    InserisciMovimentoLiquidazioneIva(Val(Indice.Text) _
                                                  , "Corrispettivo" _
                                                  , "" _
                                            , ConvertiInStringa(TipoDocumento.Text) _
                                                  , ConvertiInStringa(NumeroDocumento.Text), ConvertiInStringa(SerieDocumento.Text), DateValue(DataDocumento.Text), ConvertiInStringa(RagioneSocialeLiquidazione) _
                                                  , TotaleDocumentoLiquidazione, ConvertiInNumero(TotaleIva.Text) _
                                                  , TotaleIvaACreditoDebito _
                                                  , TipoEsigibilita, "Documento", DateValue(DataLiquidazioneIva.Text), SplitPayment.Checked.GetHashCode)

                Case Is = "Corrispettivi (Vendite) -"
                    InserisciMovimentoLiquidazioneIva(Val(Indice.Text) _
                                                  , "Corrispettivo" _
                                                  , "" _
                                             , ConvertiInStringa(TipoDocumento.Text) _
                                                  , ConvertiInStringa(NumeroDocumento.Text), ConvertiInStringa(SerieDocumento.Text), DateValue(DataDocumento.Text), ConvertiInStringa(RagioneSocialeLiquidazione) _
                                                  , TotaleDocumentoLiquidazione * -1, ConvertiInNumero(TotaleIva.Text) * -1 _
                                                  , TotaleIvaACreditoDebito * -1 _
                                                  , TipoEsigibilita, "Documento", DateValue(DataLiquidazioneIva.Text), SplitPayment.Checked.GetHashCode)

            End Select

        End If

        Application.DoEvents()

        If B_DocumentoAutofattura = False Then

            ' Agent movements are written first, then the agent's accrued commissions are
            ' recalculated for this document.
            If g_EsistenzaAgenti = True Then

                InserisciMovimentoInTabellaMovimentiAgenti()

                AggiornaSituazioneProvvigioniMaturateAgente(Val(Indice.Text))

            End If

        End If

        ' Logging runs unless disabled. Counter-sale creation takes priority, then creation, then
        ' modification; DocumentoModificato is set True in both branches above.
        If g_DisabilitaLogOperazioni = False Then
            If g_CreazioneDocumentoDaBanco = True Then
                ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Creazione documento da banco (" & TipoDocumento.Text & " N° " & NumeroDocumento.Text & " " & SerieDocumento.Text & " del " & DataDocumento.Text & ")", False)
            Else
                If CreazioneDocumento = True Then

                    ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Creazione documento (" & TipoDocumento.Text & " N° " & NumeroDocumento.Text & " " & SerieDocumento.Text & " del " & DataDocumento.Text & ")", False)

                Else
                    If DocumentoModificato = True Then

                        ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Modifica documento (" & TipoDocumento.Text & " N° " & NumeroDocumento.Text & " " & SerieDocumento.Text & " del " & DataDocumento.Text & ")", False)

                    End If

                End If

            End If

        End If

        ' Back to green before the document is reloaded.
        Semaforo("Verde")

        Application.DoEvents()

        ' CliccatoPulsanteSalva is True only while CaricaDocumento reloads the document, so code
        ' called during that reload can tell it apart from a normal load.
        CliccatoPulsanteSalva = True

        '
        'Ricarica il documento appena salvato
        '
        CaricaDocumento()

        CliccatoPulsanteSalva = False

        '
        'Aggiornamento dataset di appoggio per la gestione degli articoli
        '
        CaricaDatasetGenericoDiAppoggio("TabellaArticoliCheNonMovimentano")
        CaricaDatasetGenericoDiAppoggio("TabellaArticoli")

        ' Marks the Articoli area as updated in the database.
        StringaScriviValoreAggiornamentoDB("Articoli", True)

        '
        'Disabilito gestione aggiorna prezzi articoli
        '
        If AggiornaPrezziArticoli.Visible = True Then

            ' The price-update option is unchecked after every save, so it applies to one save at
            ' a time.
            AggiornaPrezziArticoli.Checked = False

        End If

        'I documenti visualizzati in uscita, devono essere aggiornati
        F_PrimoAvvio.AggiornaSituazioneDashboardInActivated = True
        ' F_PrimoAvvio refreshes its dashboard and document lists when next activated, instead of
        ' immediately.
        F_PrimoAvvio.AggiornaSituazioneDocumentiInActivated = True

        If F_SituazioneCompletaPagamentiDocumenti.Visible = True Then

            ' The payments-situation window is flagged for refresh only if it is currently
            ' visible.
            g_AggiornaF_SituazionePagamentiDocumenti = True

        End If


        Cursor = Cursors.Default

        ' RegistrazioneCompletata and Modificato = False tell the rest of the form that the saved
        ' state matches the screen.
        RegistrazioneCompletata = True

        Modificato = False

        MyStopWatchDocumento.Stop()

        ' Elapsed seconds are shown with two decimals; 1.234 seconds appear as 1.23 in the local
        ' number format.
        TempoRegistrazione.Text = FormatNumber(MyStopWatchDocumento.Elapsed.TotalSeconds, 2)

        MyStopWatchDocumento.Reset()

        NonAggiornareMenu = False

        Me.Enabled = True

        ' Web database communication is closed under the same condition that started the
        ' background worker.
        If g_NonVisualizzareMessaggioConfermaRegistrazioneDocumenti = False Then
            ChiudiComunicazioneDatabaseWeb()
        End If

        If g_NonVisualizzareMessaggioConfermaRegistrazioneDocumenti = True Then

            ' The suppression flag works for a single save: after a save made with prompts
            ' suppressed, the next save shows the confirmation again.
            g_NonVisualizzareMessaggioConfermaRegistrazioneDocumenti = False

        End If

        On Error GoTo 0

        Exit Sub

LabelErroreAll:

        ' For error number 5 the handler restores the cursor and the green light, closes web
        ' communication under the usual condition, and jumps back to the number check. The save is
        ' repeated from there onward.
        If Err.Number = 5 Then

            Cursor = Cursors.Default

            Semaforo("Verde")


            If g_NonVisualizzareMessaggioConfermaRegistrazioneDocumenti = False Then
                ChiudiComunicazioneDatabaseWeb()
            End If

            ' The early checks before the label are not repeated; the retry starts from the
            ' duplicate-number check.
            GoTo LabelEliminaNumeroDocumento

        Else

            If Annullato_Dialogo_Duplicazione_Documento = False Then

                ' Any other error shows the generic message once per save, guarded by the flag set
                ' just below.
                MsgBox("Errore durante la registrazione del documento, ripetere l'operazione!", MsgBoxStyle.Exclamation)

                Annullato_Dialogo_Duplicazione_Documento = True

            End If

            ' Execution continues with the statement after the one that failed, so the remaining
            ' save steps still run with whatever state the failure left.
            Resume Next

        End If

    End Sub

End Class
