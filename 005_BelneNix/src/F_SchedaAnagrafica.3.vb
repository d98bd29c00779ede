' Handles the clear-and-new flow of the registry record form: emptying its inputs, proposing a
' code for a new record and asking whether to save pending changes first. Nuova_Click calls
' VerificaModificato only when the shared Modificato flag is set. That call may run the save
' handler with confirmation messages suppressed, and RegistrazioneCompletata reports whether the
' save went through. PulisciCampi then wipes the main, bank, payment, credit, e-invoicing and
' destination fields. The Activated handler consumes one-shot flags set elsewhere (AggiornaCombo,
' ApertoFormQRCode), reloading combos or QR-code data once and clearing the flag.
Imports MySql.Data.MySqlClient

Partial Public Class F_SchedaAnagrafica
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when the caller may leave the current record, and always True for code "CLIGEN"
    ''' without asking. It returns False when the user cancels or the save does not complete.
    ''' </summary>
    Public Function VerificaModificato() As Boolean

        If Me.Codice.Text = "CLIGEN" Then
            VerificaModificato = True
        Else
            ' OkCancel (1) Or AbortRetryIgnore (2) gives 3, the YesNoCancel button set, so the
            ' dialog offers Yes, No and Cancel, which matches the cases below.
            Select Case MsgBox("Salvare le modifiche apportate?", MsgBoxStyle.Question Or MsgBoxStyle.OkCancel Or MsgBoxStyle.AbortRetryIgnore)
                Case MsgBoxResult.Yes
                    ' The flag is raised around Salva_Click so the save runs without its
                    ' confirmation messages, and lowered right after so later saves show them
                    ' again.
                    NoMSGConfermaOperazione = True
                    'sono nel caso in cui sto inserendo una nuova anagrafica e la salvo 
                    'lo faccio sempre in ogni modo (vedi anche test su pulsante controllo stesso)
                    Salva_Click("", Me.AcceptButton)
                    NoMSGConfermaOperazione = False
                    ' If the save did not register, returning False keeps the current record in
                    ' the form.
                    If RegistrazioneCompletata = True Then
                        'non faccio nulla
                        VerificaModificato = True
                    Else
                        VerificaModificato = False
                    End If


                Case MsgBoxResult.No
                    'in questo caso continuo con l'editor, quindi do luogo alla modifiche dell'articolo
                    VerificaModificato = True
                ' Nothing is assigned here, so the function returns the Boolean default False and
                ' the caller stops.
                Case MsgBoxResult.Cancel
            End Select
        End If

    End Function

    Private Sub F_SchedaAnagrafica_Activated(sender As Object, e As EventArgs) Handles Me.Activated

        If Me.ProponiCodiceAutomaticamente.Checked = True Then
            Me.RagioneSociale.Focus()
        Else
            Me.Codice.Focus()
        End If

        ' One-shot flag: the combos are reloaded on this activation only, then the flag is cleared
        ' until something sets it again.
        If AggiornaCombo = True Then
            CaricaCombo()
            AggiornaCombo = False
        End If

        ' The Ricerca button stays disabled while the F_ElencoAnagrafiche list form is open.
        If VerificaFormAperto("F_ElencoAnagrafiche") = True Then
            Me.Ricerca.Enabled = False
        Else
            Me.Ricerca.Enabled = True
        End If

        ' QR-code data is copied into the fields once after that form was used, then the flag is
        ' reset so later activations leave the fields alone.
        If ApertoFormQRCode = True Then
            CaricaDatiQRCodeInCampi()
            ApertoFormQRCode = False
        End If

    End Sub

    Public Sub PulisciCampi()

        ' With this in effect, any assignment that fails is skipped and the clearing carries on
        ' with the next line.
        On Error Resume Next

        ' The type grid resets with only its first row ticked.
        Me.GrigliaTipologiaAnagrafica.Rows(0).Cells(1).Value = True
        Me.GrigliaTipologiaAnagrafica.Rows(1).Cells(1).Value = False
        Me.GrigliaTipologiaAnagrafica.Rows(2).Cells(1).Value = False
        Me.GrigliaTipologiaAnagrafica.Rows(3).Cells(1).Value = False
        Me.Indice.Text = ""
        Me.Attiva.Checked = True
        Me.Codice.Text = ""
        Me.RagioneSociale.Text = ""
        Me.Cognome.Text = ""
        Me.Nome.Text = ""
        Me.Indirizzo.Text = ""
        Me.Cap.Text = ""
        Me.Comune.Text = ""
        Me.Provincia.Text = ""
        Me.Stato.Text = ""
        Me.PartitaIva.Text = ""
        Me.CodiceFiscale.Text = ""
        Me.Altro.Text = ""
        Me.NumeroIscrizioneAlbo.Text = ""
        Me.NumeroRea.Text = ""
        Me.DataNascita.Text = ""
        Me.LuogoNascita.Text = ""
        Me.StatoNascita.Text = ""
        Me.RiferimentoPersona.Text = ""
        Me.TelefonoCasa.Text = ""
        Me.TelefonoUfficio.Text = ""
        Me.CellularePrivato.Text = ""
        Me.CellulareUfficio.Text = ""
        Me.Fax.Text = ""
        Me.Email1.Text = ""
        Me.Email2.Text = ""
        Me.SitoWeb1.Text = ""
        Me.SitoWeb2.Text = ""
        Me.Note.Text = ""
        Me.Campo1.Text = ""
        Me.Campo2.Text = ""
        Me.Campo3.Text = ""
        Me.Campo4.Text = ""
        Me.Campo5.Text = ""
        Me.Campo6.Text = ""
        Me.Campo7.Text = ""
        Me.Campo8.Text = ""
        Me.Campo9.Text = ""
        Me.Maschio.Checked = False
        Me.Femmina.Checked = False
        Me.CreazioneMultiplaDocumenti.Checked = False
        Me.Banca.Text = ""
        Me.Agenzia.Text = ""
        Me.Iban.Text = ""
        Me.Bic.Text = ""
        Me.CodiceBancaAssociata.Text = ""
        Me.BancaAssociata.Text = ""
        Me.AgenziaAssociata.Text = ""
        Me.IbanAssociata.Text = ""
        Me.BicAssociata.Text = ""
        Me.NoteBanca.Text = ""
        Me.CodicePagamento.Text = ""
        Me.Pagamento.Text = ""
        Me.Listino.Text = ""
        Me.Sconto1.Text = ""
        Me.Sconto2.Text = ""
        Me.ScontoTEXT.Text = ""
        Me.CodiceIva.Text = ""
        Me.DicituraIva.Text = ""
        Me.CodiceAgente.Text = ""
        Me.Agente.Text = ""
        Me.ApplicaRitenutaATutteLeRighe.Checked = False
        Me.RitenutaAcconto.Text = ""
        Me.PercentualeCalcoloRitenuta.Text = ""


        Me.DescrizioneSpese.Text = ""
        Me.IvaSpese.Text = ""
        Me.ImportoSpese.Text = ""

        Me.ImportoFido.Text = ""
        Me.NoteFido.Text = ""

        Me.BloccaSuperamentoFido.Checked = False
        Me.SoloSeAmministratore.Checked = False
        Me.AvvisaSuperamentoFidoInTuttiIDocumenti.Checked = False

        ' The e-invoicing and destination sub-resets run inside the same error scope, so a failure
        ' there does not stop the rest of the clearing.
        PulisciCampiFatturaElettronica()

        PulisciCampiDestinazione()
        DimensionaGriglia()

        Me.AttenzioneAnagraficaEsistente.Visible = False

        ' The picture is replaced by the one held in ImmagineNoImage, and the image flag and path
        ' are cleared with it.
        Me.Immagine.Image = Me.ImmagineNoImage.Image
        Me.ImmagineAnagrafica.Checked = False
        Me.PercorsoImmagine.Text = ""

        CaricaDatiBancaDaCodice()

        CaricaStatoDiNascita()

        ChiudiCampiRiceraComuni()

        Me.PredefinitoEmail1.Checked = True
        Me.PredefinitoSitoWeb1.Checked = True

        ' The colours are reset to white so no highlight from the previous record carries over.
        Me.PartitaIva.BackColor = System.Drawing.Color.White
        Me.CodiceFiscale.BackColor = System.Drawing.Color.White

        NoMSGConfermaOperazione = False

        NonFareCodiceBancaAssociataSelectedIndexChanged = False

        AggiornaLabelAllegati()

        ' Normal error handling is restored before returning.
        On Error GoTo 0

    End Sub

    Public Sub PulisciCampiDestinazione()

        Me.CodiceDestinazione.Text = ""
        Me.RagioneSocialeDestinazione.Text = ""
        Me.IndirizzoDestinazione.Text = ""
        Me.CapDestinazione.Text = ""
        Me.ComuneDestinazione.Text = ""
        Me.ProvinciaDestinazione.Text = ""
        Me.StatoDestinazione.Text = ""
        Me.TelefonoDestinazione.Text = ""
        Me.NoteDestinazione.Text = ""
        Me.ZonaDestinazione.Text = ""
        Me.Predefinita.Checked = False
        Me.RigaSelezionata.Text = ""

        Me.Griglia.ClearSelection()

    End Sub

    Public Sub PulisciCampiFatturaElettronica()

        Me.AziendaPrivata.Checked = True
        Me.PubblicaAmministrazione.Checked = False
        Me.UtentePrivato.Checked = False

        ' This runs after the type radios are reset and again after the PA fields are emptied, so
        ' it sees both the new type and the blank fields.
        AggiornaSituazioneCampiPA()

        Me.CodiceUfficio.Text = ""
        Me.PEC.Text = ""
        Me.IndirizzoStabileOrganizzazione.Text = ""
        Me.CapStabileOrganizzazione.Text = ""
        Me.ComuneStabileOrganizzazione.Text = ""
        Me.NazioneStabileOrganizzazione.Text = ""
        Me.SplitPayment.Checked = False

        AggiornaSituazioneCampiPA()
    End Sub

    Private Sub Nuova_Click(sender As Object, e As EventArgs) Handles Nuova.Click

        Dim Cambia As Boolean

        ' The prompt appears only when there are pending changes. A False answer (cancel or failed
        ' save) exits and leaves the current record untouched.
        If Modificato = True Then
            Cambia = VerificaModificato()
            If Cambia = False Then
                Exit Sub
            End If
        End If

        PulisciCampi()

        If Me.ProponiCodiceAutomaticamente.Checked = True Then
            Me.Codice.Text = CalcolaCodiceAnagrafica()
        Else
            Me.Codice.Text = ""
        End If

        ' Focus follows the code actually set, so if the automatic proposal yields an empty string
        ' the user is sent to Codice.
        If Me.Codice.Text <> "" Then
            Me.RagioneSociale.Focus()
        Else
            Me.Codice.Focus()
        End If

        NonFareSelectChangeRagioneSociale = False

        ' This is cleared last, after the fields have been filled, so the new blank record starts
        ' as unmodified.
        Modificato = False


    End Sub

End Class
