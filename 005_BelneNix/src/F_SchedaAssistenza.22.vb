' Runs the service card form for on-site interventions (code INT) and repairs (code RIP). On load
' it restores the saved window size and fills lists and options from stored settings. It then
' loads the card whose index a caller left in g_IndiceSchedaAssistenza, or proposes the next
' number for a new card. ImpostaTipoScheda keeps the type combo, title and per-type lists in step
' with CodiceSchedaAssistenza, and sets NonFareSelectChangeTipoDocumento so its own combo
' assignment does not re-enter the change handler. Numbering and Avanti/Indietro browsing work per
' code and per year of the card date. Deleting a card removes the card, its rows, stock movements,
' calendar entry and attachments, then realigns stock; CreaAppuntamento rewrites an intervention's
' calendar entry.
Imports MySql.Data.MySqlClient

Partial Public Class F_SchedaAssistenza
    Inherits System.Windows.Forms.Form

#Region "Apertura e chiusura della scheda"

    ''' <summary>
    ''' Size comes from the ResizeForm.ini section named after the form. Full = No applies the
    ''' stored width and height and centres the form in the screen's working area, Full = Si
    ''' maximises it, and with no file or any other value the designer size stays. Example: a 1000 x
    ''' 600 form on a 1920 x 1040 working area gets Top 1040\2 − 600\2 = 220 and Left 1920\2 −
    ''' 1000\2 = 460.
    ''' </summary>
    Private Sub F_SchedaAssistenza_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Come F_SchedaProduzione_Shown: dimensioni salvate da SalvaDimensioniDelForm.
        If System.IO.File.Exists(g_CartellaCondivisa & "\ResizeForm.ini") Then
            If LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "No" Then
                Me.Width = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Width", "", False)
                Me.Height = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Height", "", False)
                Me.Top = (My.Computer.Screen.WorkingArea.Height \ 2) - (Me.Height \ 2)
                Me.Left = (My.Computer.Screen.WorkingArea.Width \ 2) - (Me.Width \ 2)
            Else
                If LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "Si" Then
                    Me.WindowState = FormWindowState.Maximized
                End If
            End If
        End If
    End Sub

    Private Sub F_SchedaAssistenza_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If g_IconaFormImposta Then Me.Icon = g_IconaForm

        Dim Tip As New ToolTip
        Tip.SetToolTip(ResetCampiAnagrafica, "Reset campi anagrafica")
        Tip.SetToolTip(ResetCampiDestinazione, "Reset campi destinazione")
        Tip.SetToolTip(CopiaInDestinazione, "Copia dati intestatario in dati destinazione")
        Tip.SetToolTip(ApriSchedaAnagrafica, "Apri scheda anagrafica")
        Tip.SetToolTip(AnnullaIncolla, "Annulla incolla anagrafica")
        Tip.SetToolTip(StampaFoglioAdesivoPerPacchi, "Stampa etichetta per pacchi")
        Tip.SetToolTip(QtaInserimentoArticoloInGriglia, "Quantità proposta per inserimento articoli")
        Tip.SetToolTip(VisualizzaMagazziniInRighe, "Visualizza codici magazzino in righe")
        Tip.SetToolTip(ComboPrezziIvaInclusa, "Tipo prezzi: Imponibili / Iva inclusa")

        RigheAssistenza.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        RigheAssistenza.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        RigheAssistenza.DefaultCellStyle.ForeColor = Color.Black
        GrigliaArticoli.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaArticoli.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaArticoli.DefaultCellStyle.ForeColor = Color.Black
        Griglia.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        Griglia.DefaultCellStyle.ForeColor = Color.Black

        CodiceAnagrafica.BackColor = g_ColoreCampiObbligatori
        RagioneSociale.BackColor = g_ColoreCampiObbligatori
        LabelRagioneSociale.BackColor = g_ColoreCampiObbligatori
        Nome.BackColor = g_ColoreCampiObbligatori
        LabelNome.BackColor = g_ColoreCampiObbligatori
        Cognome.BackColor = g_ColoreCampiObbligatori
        LabelCognome.BackColor = g_ColoreCampiObbligatori
        DescrizioneArticolo.BackColor = g_ColoreCampiObbligatori
        LabelDescrizioneArticolo.BackColor = g_ColoreCampiObbligatori

        CapTrovato.BackColor = g_ColoreCampiSelezioneComuni
        ComuneTrovato.BackColor = g_ColoreCampiSelezioneComuni
        ProvinciaTrovata.BackColor = g_ColoreCampiSelezioneComuni
        ComuniTrovati.BackColor = g_ColoreCampiSelezioneComuni
        CapTrovato2.BackColor = g_ColoreCampiSelezioneComuni
        ComuneTrovato2.BackColor = g_ColoreCampiSelezioneComuni
        ProvinciaTrovata2.BackColor = g_ColoreCampiSelezioneComuni
        ComuniTrovati2.BackColor = g_ColoreCampiSelezioneComuni

        If LeggiVarString("LabelCampoAltro_Anagrafica") <> "" Then
            LabelCampoAltro.Text = LeggiVarString("LabelCampoAltro_Anagrafica") & " ..."
        End If

        ' Aggiornamento automatico anagrafica tramite web service (come F_Documenti_Load)
        If g_AggiornamentoDatiAnagraficaTramiteWebService = True Then
            AggiornaAnagraficaWebService.Visible = True
            LabelPartitaIva.Width = 110
            PartitaIva.Width = 113
        Else
            TimerAggiornamentoAnagraficaTramiteWebService.Enabled = True
            TimerAggiornamentoAnagraficaTramiteWebService.Start()
        End If

        ' Magazzini
        CaricaMagazzini()
        ' With a single warehouse the choice is locked and its label greyed out.
        If g_EsistenzaPiuMagazzini = True Then
            Magazzino.Enabled = True
            LabelMagazzino.BackColor = g_ColoreLabelMagazzino
        Else
            Magazzino.Enabled = False
            LabelMagazzino.BackColor = Color.Silver
        End If

        ' Elenco articoli
        LabelCampo1.Text = g_NomeCampo1Articolo
        LabelCampo2.Text = g_NomeCampo2Articolo
        LabelCampo3.Text = g_NomeCampo3Articolo
        LabelCampo4.Text = g_NomeCampo4Articolo
        CaricaComboArticoli()
        CercaIniziali.Checked = Converti10(LeggiVarInteger("F_SchedaAssistenza_CercaIniziali"))
        CercaInQualunqueParte.Checked = Converti10(LeggiVarInteger("F_SchedaAssistenza_CercaInQualunqueParte"))
        ' At least one search mode is always selected: if both saved options are off, search by
        ' initials is switched on.
        If CercaIniziali.Checked = False And CercaInQualunqueParte.Checked = False Then CercaIniziali.Checked = True
        NascondiPrezzoDiAcquisto.Checked = Converti10(LeggiVarInteger("F_SchedaAssistenza_NascondiPrezzoDiAcquisto"))
        ' The proposed quantity uses the documents form's stored setting, formatted to the
        ' configured quantity decimals; a stored 0 falls back to 1.
        QtaInserimentoArticoloInGriglia.Text = FormatNumber(LeggiVarDouble("F_Documenti_QtaInserimentoArticoloInGriglia"), g_DecimaliQta)
        If ConvertiInNumero(QtaInserimentoArticoloInGriglia.Text) = 0 Then
            QtaInserimentoArticoloInGriglia.Text = FormatNumber(1, g_DecimaliQta)
        End If

        NonMovimentareMagazzino.Checked = Converti10(LeggiVarInteger("F_SchedaAssistenza_NonMovimentareMagazzino"))
        ImpostaComeFatturato.Checked = Converti10(LeggiVarInteger("F_SchedaAssistenza_ImpostaComeFatturato"))

        ' Genera documento
        DataDocumentoTrasforma.Text = Now.Date
        CaricaDocumentiTrasforma()
        CaricaSerieTrasforma()

        ' Griglia degli appuntamenti del giorno (stessi intervalli del calendario interventi)
        CaricaIntervalli()

        CaricaComboIncaricati()
        ' Aperta dal calendario: il tecnico è quello selezionato nel calendario (GroupBoxIncaricato
        ' disabilitato), impostato prima che la combo avesse le voci.
        If GroupBoxIncaricato.Enabled = False Then
            ' The guard flag keeps the Incaricato change handler from reacting to this assignment;
            ' PulisciCampi uses the same guard when it empties the field.
            NonEseguireSelectIndexChangedIncaricato = True
            Incaricato.Text = F_CalendarioAppuntamenti.Riferimento.Text
            NonEseguireSelectIndexChangedIncaricato = False
        End If
        CaricaComboDescrizioneArticolo()
        CaricaComboMarcaArticolo()
        CaricaComboModelloArticolo()

        PulisciGrigliaRighe()

        ' Il tipo di scheda preimpostato dal chiamante (calendario: "INT") resta; altrimenti
        ' intervento esterno.
        If CodiceSchedaAssistenza.Text = "" Then CodiceSchedaAssistenza.Text = "INT"

        PulisciCampi()
        ImpostaTipoScheda()

        ' Scheda da aprire indicata dal chiamante (calendario, movimenti articolo, elenco interventi)
        If g_IndiceSchedaAssistenza <> 0 Then
            CaricaTipoSchedaDaArchivio(g_IndiceSchedaAssistenza)
            Indice.Text = g_IndiceSchedaAssistenza
            CaricaSchedaAssistenza()
            ' Cleared after use, so a later opening with no caller starts a new card.
            g_IndiceSchedaAssistenza = 0
        Else
            ProponiNumeroSchedaAssistenza()
            AggiornaSituazioneGrigliaAppuntamenti()
        End If

        ' Cleared last, so the loading steps above leave no pending save prompt.
        Modificato = False
    End Sub

    ''' <summary>
    ''' Each list has its own flag, so only the lists reconfigured while the card was open are
    ''' reloaded, once each, and then the flag is cleared.
    ''' </summary>
    Private Sub F_SchedaAssistenza_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Liste riconfigurate con F_DatiCombo mentre la scheda era aperta
        If AggiornaComboStati = True Then
            CaricaComboStati()
            AggiornaComboStati = False
        End If
        If AggiornaStatiAvanzamento = True Then
            CaricaStatiAvanzamento()
            AggiornaStatiAvanzamento = False
        End If
        If AggiornaComboIncaricati = True Then
            CaricaComboIncaricati()
            AggiornaComboIncaricati = False
        End If
        If AggiornaComboDescrizioneArticolo = True Then
            CaricaComboDescrizioneArticolo()
            AggiornaComboDescrizioneArticolo = False
        End If
        If AggiornaComboMarcaArticolo = True Then
            CaricaComboMarcaArticolo()
            AggiornaComboMarcaArticolo = False
        End If
        If AggiornaComboModelloArticolo = True Then
            CaricaComboModelloArticolo()
            AggiornaComboModelloArticolo = False
        End If

        ' Anagrafica aperta dalla scheda (come F_Documenti_Activated)
        If g_AnagraficaRichiamataDaDocumento = True Then
            ' The customer is reloaded by index only when this card opened the registry form and a
            ' record index came back; the request flag is cleared either way, so a later
            ' activation does not reload it.
            If g_IndiceAnagrafica <> 0 Then
                IndiceAnagrafica.Text = g_IndiceAnagrafica
                CaricaDatiAnagrafica("Indice")
                g_IndiceAnagrafica = 0
            End If
        End If
        g_AnagraficaRichiamataDaDocumento = False

        ' The paste and undo-paste buttons appear only while a copied customer index is pending in
        ' g_IndiceAnagraficaCopiata.
        If g_IndiceAnagraficaCopiata <> 0 Then
            IncollaAnagrafica.Visible = True
            AnnullaIncolla.Visible = True
        Else
            IncollaAnagrafica.Visible = False
            AnnullaIncolla.Visible = False
        End If
    End Sub

    Private Sub F_SchedaAssistenza_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Errors are suppressed so that closing the preview, refreshing the interventions list or
        ' saving the window size cannot stop the close.
        On Error Resume Next
        F_AnteprimaDiStampa.Close()

        g_AnagraficaRichiamataDaDocumento = False

        ' L'elenco interventi aperto si aggiorna se la scheda è stata creata, modificata o cancellata.
        If F_ElencoInterventiRiparazioni.Visible = True And (SchedaCancellata = True Or SchedaCreata = True Or SchedaModificata = True) Then
            F_ElencoInterventiRiparazioni.AggiornaGriglia()
            ' The three flags are cleared only together with the refresh, so they stay set while
            ' the interventions list is not open.
            SchedaModificata = False
            SchedaCancellata = False
            SchedaCreata = False
        End If

        ' Stores width, height and window state, which the Shown handler reads back on the next
        ' opening.
        SalvaDimensioniDelForm(Me.Name, Me.Width, Me.Height, Me.WindowState)
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Ora di inizio e fine e intervallo della griglia del giorno, quelli del calendario di tipo
    ''' "Interventi" (chiavi lette da F_CalendarioAppuntamenti.CaricaIntervalli).
    ''' </summary>
    Public Sub CaricaIntervalli()
        ' With stored settings, all three fields are filled while NonAggiornareParametriIntervalli
        ' is set. Without them the day runs 09:00 to 19:00, and an empty interval becomes 30 min.
        ' in both cases.
        If LeggiVarString("F_CalendarioInterventi_OraInizio") <> "" Then
            NonAggiornareParametriIntervalli = True
            OraInizio.Text = LeggiVarString("F_CalendarioInterventi_OraInizio")
            OraFine.Text = LeggiVarString("F_CalendarioInterventi_OraFine")
            Intervallo.Text = LeggiVarString("F_CalendarioInterventi_Intervallo")
            NonAggiornareParametriIntervalli = False
        Else
            OraInizio.Text = "09:00"
            OraFine.Text = "19:00"
        End If

        If Intervallo.Text = "" Then
            Intervallo.Text = "30 min."
        End If
    End Sub

    Private Sub TipoSchedaAssistenza_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TipoSchedaAssistenza.SelectedIndexChanged
        ' Durante il caricamento di una scheda (CaricaSchedaAssistenza) codice e tipo arrivano dall'archivio.
        If NonFareSelectChangeTipoDocumento = True Then Exit Sub

        ' Any other combo text leaves the code unchanged, so ImpostaTipoScheda puts the combo back
        ' to the current type.
        Select Case TipoSchedaAssistenza.Text
            Case "Intervento Esterno"
                CodiceSchedaAssistenza.Text = "INT"
            Case "Riparazione"
                CodiceSchedaAssistenza.Text = "RIP"
        End Select

        ImpostaTipoScheda()

        ' Una scheda nuova prende il primo numero libero del suo tipo; cambiare il tipo di una
        ' scheda salvata è una modifica da salvare.
        If Val(Indice.Text) = 0 Then
            ' Example: switching a new card from Riparazione to Intervento Esterno sets code INT
            ' and proposes the next INT number of the card's year.
            ProponiNumeroSchedaAssistenza()
        Else
            Modificato = True
        End If
    End Sub

    ''' <summary>
    ''' Allinea tipo, titolo, aspetto e liste della scheda al codice INT / RIP.
    ''' </summary>
    Public Sub ImpostaTipoScheda()
        ' Without this flag, setting the combo text would re-enter
        ' TipoSchedaAssistenza_SelectedIndexChanged, which would propose a new number or mark the
        ' card modified.
        NonFareSelectChangeTipoDocumento = True
        ' An unknown code leaves the type text and title as they are, but the per-type preparation
        ' and both lists are still reloaded.
        Select Case CodiceSchedaAssistenza.Text
            Case "INT"
                TipoSchedaAssistenza.Text = "Intervento Esterno"
                Me.Text = "BelneNix    -    Scheda Intervento"
                LabelMenuTitolo.Text = "» scheda intervento ..."
            Case "RIP"
                TipoSchedaAssistenza.Text = "Riparazione"
                Me.Text = "BelneNix    -    Scheda Riparazione"
                LabelMenuTitolo.Text = "» scheda riparazione ..."
        End Select
        NonFareSelectChangeTipoDocumento = False

        PreparaTipoScheda()
        CaricaComboStati()
        CaricaStatiAvanzamento()
    End Sub

    ''' <summary>
    ''' Prima di caricare una scheda dall'archivio ne imposta il tipo, perché stati e fasi di
    ''' avanzamento (liste per tipo) devono esserci quando CaricaSchedaAssistenza li assegna.
    ''' </summary>
    Public Sub CaricaTipoSchedaDaArchivio(ByVal IndiceTMP As Long)
        Dim Comando As New MySqlCommand
        Dim Rs As MySqlDataReader

        ' Only the code is read; if no card has that index, the current code stays and its type is
        ' applied anyway.
        g_Comando = "Select CodiceSchedaAssistenza From TabellaSchedaAssistenza Where Indice = " & IndiceTMP & " "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Rs = Comando.ExecuteReader
        If Rs.HasRows Then
            Rs.Read()
            CodiceSchedaAssistenza.Text = Rs("CodiceSchedaAssistenza")
        End If
        Rs.Close()

        ImpostaTipoScheda()
    End Sub

    Private Sub Indice_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Indice.TextChanged
        On Error Resume Next
        ' Index 0 or empty means a card not yet saved. The save button reads Crea, and delete,
        ' print, attachments and conversion are disabled; any saved index enables them. The
        ' conversion box is hidden only on the unsaved side.
        If Val(Indice.Text) = 0 Then
            SalvaSchedaAssistenza.Text = "Crea"
            CancellaSchedaAssistenza.Enabled = False
            Stampa.Enabled = False
            Allegati.Enabled = False
            TrasformaDocumento.Enabled = False
            GroupBoxTrasformaIn.Visible = False
        Else
            SalvaSchedaAssistenza.Text = "Salva"
            CancellaSchedaAssistenza.Enabled = True
            Stampa.Enabled = True
            Allegati.Enabled = True
            TrasformaDocumento.Enabled = True
        End If
        On Error GoTo 0
    End Sub

#End Region

#Region "Pulizia, numerazione e controlli"

    Public Sub PulisciCampi()
        ' The list of article codes to realign is rebuilt with a single Codice column and no rows.
        ' CancellaSchedaAssistenza realigns stock only when this table has rows, so right after a
        ' reset there is nothing to realign.
        DataTableArticoliDaImpostareComeDaRiallinare.Columns.Clear()
        DataTableArticoliDaImpostareComeDaRiallinare.TableName = "ArticoliDaImpostareComeDaRiallinare"
        DataTableArticoliDaImpostareComeDaRiallinare.Columns.Add("Codice", Type.GetType("System.String"))
        DataTableArticoliDaImpostareComeDaRiallinare.Rows.Clear()

        ' Svuotare Indice rimette la scheda in modalità creazione (Indice_TextChanged).
        Indice.Text = ""
        DataSchedaAssistenza.Text = Now.Date
        DataInterventoRiparazione.Value = Now.Date
        OraIntervento.Text = ""
        DurataIntervento.Text = ""
        ' Il tecnico fissato dal calendario resta.
        If GroupBoxIncaricato.Enabled = True Then
            NonEseguireSelectIndexChangedIncaricato = True
            Incaricato.Text = ""
            NonEseguireSelectIndexChangedIncaricato = False
        End If
        StatoIntervento.Text = ""
        Annotazioni.Text = ""

        PulisciCampiAnagrafica()
        IndiceDestinazione.Text = ""
        CodiceDestinazione.Text = ""
        RagioneSocialeDestinazione.Text = ""
        IndirizzoDestinazione.Text = ""
        CapDestinazione.Text = ""
        ComuneDestinazione.Text = ""
        ProvinciaDestinazione.Text = ""
        StatoDestinazione.Text = ""
        TelefonoDestinazione.Text = ""
        NoteDestinazione.Text = ""
        ZonaDestinazione.Text = ""
        RagioneSocialeDestinazione.Items.Clear()
        IndiceDestinazione.Items.Clear()

        ' With automatic codes on, a blank card proposes a fresh customer code.
        If g_ProponiCodiceAnagraficaAutomaticamente = True Then
            CodiceAnagrafica.Text = CalcolaCodiceAnagrafica()
        End If

        InterventoRiparazioneRichiesta.Text = ""
        InterventoRiparazioneEffettuata.Text = ""
        AvanzamentoRiparazione.Value = 0
        AggiornaStatoAvanzamento()
        StatoSchedaTMP = ""
        Fatturato.Checked = False
        DocumentoDiRiferimento.Text = ""

        DescrizioneArticolo.Text = ""
        MarcaArticolo.Text = ""
        ModelloArticolo.Text = ""
        SerialeArticolo.Text = ""
        AccessoriArticolo.Text = ""
        NoteArticolo.Text = ""
        IdWeb.Text = ""

        ' Setting RowCount to 1 drops every row after the first.
        RigheAssistenza.RowCount = 1
        RigheAssistenza.ClearSelection()

        ' Le scelte per tipo (iva inclusa, listino, tipo anagrafica) tornano quelle salvate; le righe
        ' sono già vuote, così il cambio di listino non chiede di riprezzarle.
        PreparaTipoScheda()
        InfoRighe.Text = ""
        AbilitaDisabilitaGroupBoxArticoli("Disabilita")
        GroupBoxTrasformaIn.Visible = False
        GroupBoxProblemiDiCalcoloSuScheda.Visible = False

        ' Totals are recomputed on the emptied rows, and the attachments label for the now empty
        ' index is refreshed.
        CalcolaTotali()
        AggiornaLabelAllegati()
    End Sub

    ''' <summary>
    ''' Primo numero libero per codice e anno della data scheda (come
    ''' F_SchedaProduzione.ProponiNumeroSchedaProduzione).
    ''' </summary>
    Public Sub ProponiNumeroSchedaAssistenza()
        Dim Comando As New MySqlCommand
        Dim Rs As MySqlDataReader

        ' With an invalid date nothing is proposed and the number field keeps its value.
        If Not IsDateCris(DataSchedaAssistenza.Text) Then Exit Sub

        ' Takes the highest number for the code in the card date's year and adds one. Example: INT
        ' cards 1, 2 and 5 in the year give 6, not the gap 3; a first card of the year gets 1, and
        ' numbers from other years or the other code do not count.
        g_Comando = " Select NumeroSchedaAssistenza FROM TabellaSchedaAssistenza " _
        & "WHERE year(DataSchedaAssistenza) = " & Year(DateValue(DataSchedaAssistenza.Text)) _
        & " and CodiceSchedaAssistenza = @CodiceSchedaAssistenza order by NumeroSchedaAssistenza desc"
        Comando.CommandText = g_Comando
        Comando.Parameters.AddWithValue("@CodiceSchedaAssistenza", CodiceSchedaAssistenza.Text)
        Comando.Connection = ConnessioneDB
        Rs = Comando.ExecuteReader
        If Rs.HasRows Then
            Rs.Read()
            NumeroSchedaAssistenza.Text = Rs("NumeroSchedaAssistenza") + 1
        Else
            NumeroSchedaAssistenza.Text = 1
        End If
        Rs.Close()
    End Sub

    ''' <summary>
    ''' Come F_SchedaProduzione.ControllaCampi: il primo controllo che fallisce avvisa e blocca il
    ''' salvataggio.
    ''' </summary>
    Public Function ControllaCampi() As Boolean
        ControllaCampi = True

        If Trim(CodiceSchedaAssistenza.Text) = "" Then
            MsgBox("Attenzione, selezionare il tipo di scheda!", MsgBoxStyle.Critical)
            TipoSchedaAssistenza.Focus()
            ControllaCampi = False
        ElseIf IsDateCris(DataSchedaAssistenza.Text) = False Then
            MsgBox("Attenzione, la data della scheda non è corretta!", MsgBoxStyle.Critical)
            DataSchedaAssistenza.Focus()
            ControllaCampi = False
        ElseIf Val(NumeroSchedaAssistenza.Text) <= 0 Then
            MsgBox("Attenzione, il numero della scheda non è corretto!", MsgBoxStyle.Critical)
            NumeroSchedaAssistenza.Focus()
            ControllaCampi = False
        End If
    End Function

    ''' <summary>
    ''' Come F_Documenti.VerificaModificato: True quando si può proseguire (salvato o modifiche
    ''' scartate), False su Annulla o salvataggio non riuscito.
    ''' </summary>
    Public Function VerificaModificato() As Boolean
        Select Case MsgBox("Salvare le modifiche apportate?", vbYesNoCancel + vbQuestion)
            Case vbYes
                RegistrazioneCompletata = False
                ' Only this save runs without the confirmation message; RegistrazioneCompletata,
                ' reset just before, tells whether the save went through.
                NoMSGConfermaOperazione = True
                SalvaSchedaAssistenza_Click("", AcceptButton)
                NoMSGConfermaOperazione = False
                If RegistrazioneCompletata = True Then
                    VerificaModificato = True
                Else
                    VerificaModificato = False
                End If
            Case vbNo
                VerificaModificato = True
            Case vbCancel
                Exit Function
        End Select
    End Function

#End Region

#Region "Nuovo, cancella, avanti, indietro"

    ''' <summary>
    ''' Unsaved changes are offered for saving first, and Cancel or a failed save keeps the current
    ''' card. The new card then gets the next number, and focus goes to the surname for a private
    ''' customer, otherwise to the company name.
    ''' </summary>
    Private Sub NuovoSchedaAssistenza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuovoSchedaAssistenza.Click
        If Modificato = True Then
            If VerificaModificato() = False Then Exit Sub
        End If
        PulisciCampi()
        ProponiNumeroSchedaAssistenza()
        AggiornaSituazioneGrigliaAppuntamenti()
        Modificato = False
        If UtentePrivato.Checked = True Then
            Cognome.Focus()
        Else
            RagioneSociale.Focus()
        End If
    End Sub

    Private Sub CancellaSchedaAssistenza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancellaSchedaAssistenza.Click
        Dim CMD As New MySqlCommand

        ' The read-only licence type cannot delete.
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If Val(Indice.Text) = 0 Then
            MsgBox("Nessuna scheda da cancellare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If MsgBox("Attenzione, cancellare la scheda: " & TipoSchedaAssistenza.Text & " N° " & NumeroSchedaAssistenza.Text & " del " & DataSchedaAssistenza.Text & " ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then Exit Sub

        Cursor = Cursors.WaitCursor

        ' Scheda, righe, movimenti di magazzino e appuntamento dell'intervento in un solo comando.
        g_Comando = "DELETE FROM TabellaSchedaAssistenza WHERE indice = " & Val(Indice.Text) & "; "
        g_Comando = g_Comando & "DELETE FROM TabellaRigheSchedaAssistenza WHERE IndiceSchedaAssistenza = " & Val(Indice.Text) & "; "
        ' Movements are matched on the card's code as well as its index, so movements of other
        ' document codes that share the same index are left alone.
        g_Comando = g_Comando & "DELETE from TabellaMovimentiArticoli where IndiceDocumento = " & Val(Indice.Text) & " and CodiceDocumento = '" & ConvertiInStringa(CodiceSchedaAssistenza.Text) & "'; "
        g_Comando = g_Comando & "DELETE from TabellaAppuntamenti where Tipo = 'Intervento' and IndiceIntervento = " & Val(Indice.Text) & "; "
        CMD.CommandText = g_Comando
        CMD.Connection = ConnessioneDB
        CMD.ExecuteNonQuery()
        CMD.Dispose()

        ' Gli allegati stanno nel database dei file.
        g_Comando = "DELETE from TabellaAllegati where IndiceAssociato = " & Val(Indice.Text) & " and Tipo = 'SchedaAssistenza';"
        CMD.CommandText = g_Comando
        CMD.Connection = ConnessioneDB_FILE
        CMD.ExecuteNonQuery()
        CMD.Dispose()

        ' La riparazione pubblicata sparisce anche dalla pagina on-line.
        If CodiceSchedaAssistenza.Text = "RIP" And g_PubblicaStatoRiparazione = True Then
            CancellaStatoRiparazioneOnLine()
            CancellaStatoRiparazioneOnLine_ServerVecchio()
        End If

        ' Le giacenze degli articoli delle righe si riallineano, come dopo SalvaRighe.
        If DataTableArticoliDaImpostareComeDaRiallinare.Rows.Count > 0 Then
            ImpostaArticoliDaRiallineare("")
            For i = 0 To DataSetGenericoDiAppoggio.Tables("TabellaMagazzini").Rows.Count - 1
                RiallineaGiacenzeGruppoArticoli(DataSetGenericoDiAppoggio.Tables("TabellaMagazzini").Rows(i).Item("Codice").ToString)
            Next
            ImpostaArticoliDaRiallineareComeNonDaRiallineare()
        End If

        CaricaDatasetGenericoDiAppoggio("TabellaArticoli")

        Cursor = Cursors.Default
        SchedaCancellata = True

        ' Only interventions appear in the calendar. The start-up form rechecks today's
        ' appointments on its next activation, and an open calendar is flagged to refresh.
        If CodiceSchedaAssistenza.Text = "INT" Then
            F_PrimoAvvio.EseguiControlloPresenzaAppuntamentoOdiernoInActivated = True
            If F_CalendarioAppuntamenti.Visible = True Then
                F_CalendarioAppuntamenti.AppuntamentoCreatoModificato = True
            End If
        End If
        ' The below-minimum stock check is rerun for both card types, since deleted rows may
        ' change stock.
        F_PrimoAvvio.AggiornaSituazioneSottoscortaInActivated = True

        If g_DisabilitaLogOperazioni = False Then
            ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Cancellazione scheda assistenza (" & TipoSchedaAssistenza.Text & " n° " & NumeroSchedaAssistenza.Text & " del " & DataSchedaAssistenza.Text & ")", False)
        End If

        ' The form then becomes a blank new card with the next number, as after
        ' NuovoSchedaAssistenza.
        PulisciCampi()
        ProponiNumeroSchedaAssistenza()
        AggiornaSituazioneGrigliaAppuntamenti()
        Modificato = False
    End Sub

    ''' <summary>
    ''' Scheda successiva dello stesso codice (come F_SchedaProduzione.Avanti_Click): passo di uno
    ''' nell'anno, poi la prima dell'anno dopo.
    ''' </summary>
    Private Sub Avanti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Avanti.Click
        Dim Cmd As New MySqlCommand
        Dim It As MySqlDataReader
        Dim NumeroRecord As Long
        Dim IndiceTrovato As Long

        If Modificato Then
            If VerificaModificato() = False Then
                Exit Sub
            End If
        End If

        If Not IsDateCris(DataSchedaAssistenza.Text) Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        ' The parameter is added once and reused by every query below, since they all run on the
        ' same command.
        Cmd.Parameters.AddWithValue("@CodiceSchedaAssistenza", CodiceSchedaAssistenza.Text)

        ' This query only tests whether any higher number exists in the year. The target is then
        ' the current number plus one, not the next number that actually exists.
        g_Comando = " select Indice from TabellaSchedaAssistenza" &
                    " where NumeroSchedaAssistenza > " & Val(NumeroSchedaAssistenza.Text) &
                    " and CodiceSchedaAssistenza = @CodiceSchedaAssistenza" &
                    " and year(DataSchedaAssistenza) = " & Year(DateValue(DataSchedaAssistenza.Text)) &
                    " order by NumeroSchedaAssistenza "
        Cmd.CommandText = g_Comando
        Cmd.Connection = ConnessioneDB
        It = Cmd.ExecuteReader

        If It.HasRows Then
            It.Close()
            NumeroSchedaAssistenza.Text = Val(NumeroSchedaAssistenza.Text) + 1
            NumeroRecord = Val(NumeroSchedaAssistenza.Text)
            g_Comando = " select Indice from TabellaSchedaAssistenza" &
                    " where NumeroSchedaAssistenza = " & Val(NumeroSchedaAssistenza.Text) &
                    " and CodiceSchedaAssistenza = @CodiceSchedaAssistenza" &
                    " and year(DataSchedaAssistenza) = " & Year(DateValue(DataSchedaAssistenza.Text)) & " "
            Cmd.CommandText = g_Comando
            Cmd.Connection = ConnessioneDB
            It = Cmd.ExecuteReader

            If It.HasRows Then
                It.Read()
                IndiceTrovato = It.Item("Indice")
                It.Close()
                PulisciCampi()
                Indice.Text = IndiceTrovato
                CaricaSchedaAssistenza()
            Else
                It.Close()
                PulisciCampi()
                NumeroSchedaAssistenza.Text = NumeroRecord
                AggiornaSituazioneGrigliaAppuntamenti()
            End If
        Else
            ' With no higher number in this year, it jumps to the lowest-numbered card of the next
            ' year, or stays on the current card if that year has none.
            It.Close()
            g_Comando = " select Indice from TabellaSchedaAssistenza" &
                        " where CodiceSchedaAssistenza = @CodiceSchedaAssistenza" &
                        " and year(DataSchedaAssistenza) = " & Year(DateValue(DataSchedaAssistenza.Text)) + 1 &
                        " order by NumeroSchedaAssistenza"
            Cmd.CommandText = g_Comando
            Cmd.Connection = ConnessioneDB
            It = Cmd.ExecuteReader

            If It.HasRows Then
                It.Read()
                IndiceTrovato = It.Item("Indice")
                It.Close()
                PulisciCampi()
                Indice.Text = IndiceTrovato
                CaricaSchedaAssistenza()
            Else
                It.Close()
            End If
        End If

        Me.Cursor = Cursors.Default

        ' Reset even when nothing moved, so the current card is treated as unmodified.
        Modificato = False
    End Sub

    ''' <summary>
    ''' Scheda precedente dello stesso codice (come F_SchedaProduzione.Indietro_Click): passo di
    ''' uno nell'anno, poi l'ultima dell'anno prima.
    ''' </summary>
    Private Sub Indietro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Indietro.Click
        Dim Cmd As New MySqlCommand
        Dim It As MySqlDataReader
        Dim NumeroRecord As Long
        Dim IndiceTrovato As Long

        If Modificato Then
            If VerificaModificato() = False Then
                Exit Sub
            End If
        End If

        If Not IsDateCris(DataSchedaAssistenza.Text) Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        Cmd.Parameters.AddWithValue("@CodiceSchedaAssistenza", CodiceSchedaAssistenza.Text)

        ' As in Avanti_Click, this only tests for a lower number in the year. The step is then the
        ' current number minus one, and a gap yields a blank card with that number.
        g_Comando = " select Indice from TabellaSchedaAssistenza" &
                    " where NumeroSchedaAssistenza < " & Val(NumeroSchedaAssistenza.Text) &
                    " and CodiceSchedaAssistenza = @CodiceSchedaAssistenza" &
                    " and year(DataSchedaAssistenza) = " & Year(DateValue(DataSchedaAssistenza.Text)) &
                    " order by NumeroSchedaAssistenza "
        Cmd.CommandText = g_Comando
        Cmd.Connection = ConnessioneDB
        It = Cmd.ExecuteReader

        If It.HasRows Then
            It.Close()
            NumeroSchedaAssistenza.Text = Val(NumeroSchedaAssistenza.Text) - 1
            NumeroRecord = Val(NumeroSchedaAssistenza.Text)
            g_Comando = " select Indice from TabellaSchedaAssistenza" &
                    " where NumeroSchedaAssistenza = " & Val(NumeroSchedaAssistenza.Text) &
                    " and CodiceSchedaAssistenza = @CodiceSchedaAssistenza" &
                    " and year(DataSchedaAssistenza) = " & Year(DateValue(DataSchedaAssistenza.Text)) & " "
            Cmd.CommandText = g_Comando
            Cmd.Connection = ConnessioneDB
            It = Cmd.ExecuteReader

            If It.HasRows Then
                It.Read()
                IndiceTrovato = It.Item("Indice")
                It.Close()
                PulisciCampi()
                Indice.Text = IndiceTrovato
                CaricaSchedaAssistenza()
            Else
                It.Close()
                PulisciCampi()
                NumeroSchedaAssistenza.Text = NumeroRecord
                AggiornaSituazioneGrigliaAppuntamenti()
            End If
        Else
            It.Close()
            ' With no lower number in this year, the descending order picks the highest-numbered
            ' card of the previous year.
            g_Comando = " select Indice from TabellaSchedaAssistenza" &
                        " where CodiceSchedaAssistenza = @CodiceSchedaAssistenza" &
                        " and year(DataSchedaAssistenza) = " & Year(DateValue(DataSchedaAssistenza.Text)) - 1 &
                        " order by NumeroSchedaAssistenza desc"
            Cmd.CommandText = g_Comando
            Cmd.Connection = ConnessioneDB
            It = Cmd.ExecuteReader

            If It.HasRows Then
                It.Read()
                IndiceTrovato = It.Item("Indice")
                It.Close()
                PulisciCampi()
                Indice.Text = IndiceTrovato
                CaricaSchedaAssistenza()
            Else
                It.Close()
            End If
        End If

        Me.Cursor = Cursors.Default

        Modificato = False
    End Sub

#End Region

#Region "Appuntamento dell'intervento"

    ''' <summary>
    ''' L'intervento (INT) compare nel calendario "Interventi" come riga di TabellaAppuntamenti con
    ''' Tipo = 'Intervento' e IndiceIntervento = Indice della scheda, alla data e ora
    ''' dell'intervento, per il tecnico incaricato (Riferimento), con la durata in "NN min." (colonne
    ''' come F_SchedaAppuntamento.Salva_Click; le rilegge F_CalendarioAppuntamenti e
    ''' CaricaGrigliaTempGiornaliero). Senza ora non c'è posto nella griglia: resta solo la
    ''' cancellazione del precedente.
    ''' </summary>
    Public Sub CreaAppuntamento()
        Dim Comando As New MySqlCommand
        Dim Rs As MySqlDataReader
        Dim DataOra As Date
        Dim TelefonoCasa As String = ""
        Dim TelefonoUfficio As String = ""
        Dim CellularePrivato As String = ""
        Dim CellulareUfficio As String = ""

        ' Any earlier entry for this card is deleted first, so the insert below replaces it
        ' instead of adding a second one.
        g_Comando = "DELETE FROM TabellaAppuntamenti WHERE Tipo = 'Intervento' and IndiceIntervento = " & Val(Indice.Text) & " "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()

        ' An unsaved card, or time text that is not a time, gets no entry; only the deletion above
        ' takes effect.
        If Val(Indice.Text) = 0 Or Not IsDate(OraIntervento.Text) Then
            Comando.Dispose()
            Exit Sub
        End If

        ' The day comes from the intervention date picker and the time of day from OraIntervento;
        ' for example, a picked day and 14:30 give that day at 14:30.
        DataOra = DateValue(DataInterventoRiparazione.Value).Add(TimeValue(OraIntervento.Text).TimeOfDay)

        ' I recapiti del cliente vengono dalla sua scheda anagrafica.
        If Val(IndiceAnagrafica.Text) <> 0 Then
            g_Comando = "Select TelefonoCasa, TelefonoUfficio, CellularePrivato, CellulareUfficio From TabellaAnagrafiche Where Indice = " & Val(IndiceAnagrafica.Text) & " "
            Comando.CommandText = g_Comando
            Rs = Comando.ExecuteReader
            If Rs.HasRows Then
                Rs.Read()
                TelefonoCasa = Rs("TelefonoCasa").ToString
                TelefonoUfficio = Rs("TelefonoUfficio").ToString
                CellularePrivato = Rs("CellularePrivato").ToString
                CellulareUfficio = Rs("CellulareUfficio").ToString
            End If
            Rs.Close()
        End If

        g_Comando = "INSERT INTO TabellaAppuntamenti (DataCompleta, Data, Ora, Durata, Tipologia, Gruppo, Riferimento, IndiceAnagrafica, Codice, RagioneSociale, TelefonoCasa, TelefonoUfficio, CellularePrivato, CellulareUfficio, Email, Descrizione, Annotazioni, Tipo, IndiceIntervento, ZonaDestinazione) "
        g_Comando = g_Comando & "VALUES ("
        ' DataCompleta and Ora both receive the full date and time, while Data receives only the
        ' date.
        g_Comando = g_Comando & "'" & ConvertiInDataEdOraPerDBMySQL(DataOra) & "', "
        g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DataOra) & "', "
        g_Comando = g_Comando & "'" & ConvertiInDataEdOraPerDBMySQL(DataOra) & "', "
        g_Comando = g_Comando & "'" & ConvertiInStringa(DurataIntervento.Text) & "', "
        ' Tipologia and Gruppo are left empty; the technician goes into Riferimento, which the
        ' calendar uses to place the entry.
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "'" & ConvertiInStringa(Incaricato.Text) & "', "
        g_Comando = g_Comando & "" & Val(IndiceAnagrafica.Text) & ", "
        g_Comando = g_Comando & "'" & ConvertiInStringa(CodiceAnagrafica.Text) & "', "
        g_Comando = g_Comando & "'" & ConvertiInStringa(RagioneSociale.Text) & "', "
        g_Comando = g_Comando & "'" & ConvertiInStringa(TelefonoCasa) & "', "
        g_Comando = g_Comando & "'" & ConvertiInStringa(TelefonoUfficio) & "', "
        g_Comando = g_Comando & "'" & ConvertiInStringa(CellularePrivato) & "', "
        g_Comando = g_Comando & "'" & ConvertiInStringa(CellulareUfficio) & "', "
        g_Comando = g_Comando & "'" & ConvertiInStringa(Email.Text) & "', "
        ' The entry's description is the requested work, trimmed, and the card's notes become the
        ' entry's notes.
        g_Comando = g_Comando & "'" & Trim(ConvertiInStringa(InterventoRiparazioneRichiesta.Text)) & "', "
        g_Comando = g_Comando & "'" & Trim(ConvertiInStringa(Annotazioni.Text)) & "', "
        g_Comando = g_Comando & "'Intervento', "
        g_Comando = g_Comando & "" & Val(Indice.Text) & ", "
        g_Comando = g_Comando & "'" & ConvertiInStringa(ZonaDestinazione.Text) & "' "
        g_Comando = g_Comando & ")"
        Comando.CommandText = g_Comando
        Comando.ExecuteNonQuery()
        Comando.Dispose()
    End Sub

#End Region

End Class
