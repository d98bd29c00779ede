' Runs the record card for one registry entry (anagrafica) against a MySQL database. The Load
' handler applies styles, user permissions and stored preferences, fills the lookup lists, and may
' open a record whose index another form left in g_IndiceAnagrafica. The Delete handler removes
' the record and its dependent rows from two connections and then resets the form through
' Nuova_Click. Key handlers make Enter move focus along a fixed chain of fields, and leaving a
' name field runs a duplicate-name check. Much state passes through shared globals such as
' g_Comando, g_IndiceAnagrafica and the Modificato flag.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.IO.StringWriter
Imports System.Security.Cryptography
Imports System.Net.Mail
Imports System.Windows.Forms

Partial Public Class F_SchedaAnagrafica
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set-up order matters: the type grid must be filled before its first row is ticked, and the
    ''' grid is sized before a record is loaded. Loading a record fires TextChanged, so Modificato
    ''' is only cleared at the very end.
    ''' </summary>
    Private Sub F_SchedaAnagrafica_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)

        If g_IconaFormImposta = True Then
            Me.Icon = g_IconaForm
        End If

        Me.Text = "BelneNix    -    Scheda Anagrafica"

        Me.GrigliaTipologiaAnagrafica.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9, FontStyle.Regular)
        Me.GrigliaTipologiaAnagrafica.DefaultCellStyle.ForeColor = Color.Black

        Me.Griglia.ColumnHeadersDefaultCellStyle.Font = New System.Drawing.Font("Arial", 9, FontStyle.Regular)
        Me.Griglia.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9, FontStyle.Regular)
        Me.Griglia.DefaultCellStyle.ForeColor = Color.Black

        Dim ToolTipNomeOperatore As New ToolTip()

        ToolTipNomeOperatore.SetToolTip(ProponiCodice, "Proponi codice anagrafica")
        ToolTipNomeOperatore.SetToolTip(StampaFoglioAdesivoPerPacchi, "Stampa etichetta per spedizione pacco")

        Codice.BackColor = g_ColoreCampiObbligatori
        RagioneSociale.BackColor = g_ColoreCampiObbligatori

        CapTrovato.BackColor = g_ColoreCampiSelezioneComuni
        ComuneTrovato.BackColor = g_ColoreCampiSelezioneComuni
        ProvinciaTrovata.BackColor = g_ColoreCampiSelezioneComuni
        ComuniTrovati.BackColor = g_ColoreCampiSelezioneComuni

        ImportoFido.BackColor = g_ColoreCampiObbligatori

        ' Stampa is shown only when the company VAT number equals this exact string.
        If g_PIva = "09876543210" Then
            Stampa.Visible = True
        Else
            Stampa.Visible = False
        End If

        ' Users other than "Amministratore" lose TabPage5 and may lose advanced search and labels,
        ' depending on their permission flags.
        If g_Utente <> "Amministratore" Then
            If g_PermessiAnagraficheRicercaAvanzata = True Then
                Ricerca.Enabled = True
            Else
                Ricerca.Enabled = False
            End If

            TabControl1.TabPages.Remove(Me.TabPage5)

            If g_PermessiStampaEtichette = False Then
                Etichette.Visible = False
            End If
        End If

        ' With web-service updating enabled, the update button appears and PartitaIva is narrowed
        ' to 121 pixels to make room for it; otherwise the update timer is started.
        If g_AggiornamentoDatiAnagraficaTramiteWebService = True Then
            Me.AggiornaAnagraficaWebService.Visible = True
            Me.PartitaIva.Width = 121
        Else
            Me.TimerAggiornamentoAnagraficaTramiteWebService.Enabled = True
            Me.TimerAggiornamentoAnagraficaTramiteWebService.Start()
        End If

        PredefinitoEmail1.TabStop = False
        PredefinitoEmail2.TabStop = False
        PredefinitoSitoWeb1.TabStop = False
        PredefinitoSitoWeb2.TabStop = False

        ' TabPage2 is removed for every user, whatever the permissions.
        TabControl1.TabPages.Remove(Me.TabPage2)

        Call CaricaGrigliaTipologieAnagrafiche()
        ' Ticks the second cell of the first row, so CaricaGrigliaTipologieAnagrafiche must have
        ' produced at least one row.
        GrigliaTipologiaAnagrafica.Rows(0).Cells(1).Value = True

        ' The stored integer setting is turned into the checkbox state by Converti10; when
        ' checked, a new code is proposed below.
        ProponiCodiceAutomaticamente.Checked = Converti10(LeggiVarInteger("F_SchedaAnagrafica_ProponiCodiceAutomaticamente"))

        ' A non-empty stored caption replaces the "Altro" label, with a colon added; an empty one
        ' keeps the designer text.
        If LeggiVarString("LabelCampoAltro_Anagrafica") <> "" Then
            LabelCampoAltro.Text = LeggiVarString("LabelCampoAltro_Anagrafica") & ":"
        End If

        LabelCampo1.Text = g_NomeCampo1Anagrafica
        LabelCampo2.Text = g_NomeCampo2Anagrafica
        LabelCampo3.Text = g_NomeCampo3Anagrafica
        LabelCampo4.Text = g_NomeCampo4Anagrafica
        LabelCampo5.Text = g_NomeCampo5Anagrafica
        LabelCampo6.Text = g_NomeCampo6Anagrafica
        LabelCampo7.Text = g_NomeCampo7Anagrafica
        LabelCampo8.Text = g_NomeCampo8Anagrafica
        LabelCampo9.Text = g_NomeCampo9Anagrafica

        ' Agents are loaded only when the installation uses agents; the other lookup lists are
        ' always filled.
        If g_EsistenzaAgenti = True Then
            CaricaAgenti()
        End If

        CaricaCodiciBanche()
        CaricaPagamenti()
        CaricaCodiciIva()
        CaricaDescrizioneSpese()
        CaricaCombo()
        CaricaStatoDiNascita()

        Call DimensionaGriglia()

        If ProponiCodiceAutomaticamente.Checked = True Then
            Codice.Text = CalcolaCodiceAnagrafica()
        End If

        ' A non-zero g_IndiceAnagrafica means another form asked to open that record. It is reset
        ' to 0 afterwards so the next opening starts on a blank card.
        If g_IndiceAnagrafica <> 0 Then

            Call PulisciCampi()

            Indice.Text = g_IndiceAnagrafica
            Call CaricaDatiAnagrafica("Indice")

            g_IndiceAnagrafica = 0
        End If

        ' The "insert into document" button needs both a call from a document and a loaded record
        ' (non-zero Indice).
        If g_AnagraficaRichiamataDaDocumento = True And Val(Indice.Text) <> 0 Then
            InserisciAnagraficaInDocumento.Visible = True
        Else
            InserisciAnagraficaInDocumento.Visible = False
        End If

        Dim TabSelezionatoTMP As String
        ' Restores the last tab the user selected; any unrecognised stored value falls back to
        ' TabPage1, and an empty value leaves the default tab.
        TabSelezionatoTMP = LeggiVarString("F_SchedaAnagrafica_TabSelezionato")

        If TabSelezionatoTMP <> "" Then
            Select Case TabSelezionatoTMP
                Case "TabPage1"
                    TabControl1.SelectedTab = TabPage1
                Case "TabPage2"
                    TabControl1.SelectedTab = TabPage2
                Case "TabPage3"
                    TabControl1.SelectedTab = TabPage3
                Case "TabPage4"
                    TabControl1.SelectedTab = TabPage4
                Case "TabPage5"
                    TabControl1.SelectedTab = TabPage5
                Case Else
                    TabControl1.SelectedTab = TabPage1
            End Select
        End If

        Codice.Focus()

        ' A private company cannot also be a public administration, so that box is cleared before
        ' the PA-related fields are updated.
        If AziendaPrivata.Checked = True Then
            PubblicaAmministrazione.Checked = False
        End If

        Call AggiornaSituazioneCampiPA()

        ' Cleared last because the field assignments above set Modificato through TextChanged;
        ' PrimoLoad marks set-up as finished.
        Modificato = False
        PrimoLoad = False

    End Sub

    ''' <summary>
    ''' Deletes the current record once the user confirms and no documents reference it, then
    ''' refreshes cached tables, logs the action and resets the form to a new blank card.
    ''' </summary>
    Private Sub Cancella_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancella.Click
        Dim MyCMD As New MySqlCommand

        ' For the licence type tested here, deletion is refused with a message and nothing is
        ' touched.
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
        Else
            If Val(Indice.Text) = 0 Then
                MsgBox("Selezionare l'anagrafica da cancellare!", MsgBoxStyle.Critical)
            Else
                If MsgBox("Attenzione, cancellare l'anagrafica: " & RagioneSociale.Text & " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

                ' A record used as the holder of any document movement cannot be deleted; the
                ' message suggests marking it inactive instead.
                If EsistenzaAnagraficaNeiDocumenti(Val(Indice.Text)) = True Then
                    MsgBox("Attenzione, esistono dei movimenti che hanno come intestatario l'anagrafica selezionata, impossibile cancellare! (si può ovviare impostando l'anagrafica come non Attiva)", MsgBoxStyle.Critical)
                Else
                    ' One batch on the main connection removes the record, its delivery
                    ' destinations, its supplier-article links and its attendance-diary rows, all
                    ' keyed by the same index.
                    g_Comando = "DELETE from TabellaAnagrafiche where indice = " & Val(Indice.Text) & "; "
                    g_Comando = g_Comando & "DELETE from TabellaDestinazioniAnagrafica where IndiceAnagrafica = " & Val(Indice.Text) & "; "
                    g_Comando = g_Comando & "DELETE from TabellaFornitoriArticoli where IndiceFornitore = " & Val(Indice.Text) & "; "
                    g_Comando = g_Comando & "DELETE from TabellaDiarioPresenze where IndiceDipendente = " & Val(Indice.Text) & "; "

                    ' The string from StringaScriviValoreAggiornamentoDB("Anagrafiche", False) is
                    ' appended so it runs in the same batch as the deletes.
                    MyCMD.CommandText = g_Comando & StringaScriviValoreAggiornamentoDB("Anagrafiche", False)
                    MyCMD.Connection = ConnessioneDB
                    MyCMD.ExecuteNonQuery()
                    MyCMD.Dispose()

                    ' Images and attachments are stored through ConnessioneDB_FILE, so they need a
                    ' separate command filtered by index and type.
                    g_Comando = "DELETE from TabellaImmagini where IndiceAssociato = " & Val(Indice.Text) & " and Tipo = 'ImmagineAnagrafica'; "
                    g_Comando = g_Comando & "DELETE from TabellaAllegati where IndiceAssociato = " & Val(Indice.Text) & " and Tipo = 'Anagrafiche';"

                    MyCMD.CommandText = g_Comando
                    MyCMD.Connection = ConnessioneDB_FILE
                    MyCMD.ExecuteNonQuery()
                    MyCMD.Dispose()

                    ' The cached datasets for carriers, registry entries and destinations are
                    ' reloaded so other forms no longer see the deleted record.
                    Call CaricaDatasetGenericoDiAppoggio("TabellaVettori")
                    Call CaricaDatasetGenericoDiAppoggio("TabellaAnagrafiche")
                    Call CaricaDatasetGenericoDiAppoggio("TabellaDestinazioniAnagrafica")

                    If g_DisabilitaLogOperazioni = False Then
                        Call ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Cancellata anagrafica cliente (" & Codice.Text & " - " & RagioneSociale.Text & ")", False)
                    End If

                    ' Modificato is cleared and AnagraficaCancellata is set before Nuova_Click, so
                    ' the form reset treats the deleted record as having no pending edits.
                    NonFareSelectChangeRagioneSociale = False
                    Modificato = False

                    g_RigaSelezionataElencoAnagrafiche = 0

                    AnagraficaCancellata = True

                    Call Nuova_Click("", AcceptButton)

                    F_MsgBox.ShowDialog()
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the selection length to the whole text from the current selection start; with the caret
    ''' at position 0 the full code is selected and the next keystroke replaces it.
    ''' </summary>
    Private Sub Codice_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Codice.Click
        Codice.SelectionLength = Codice.TextLength
    End Sub

    Private Sub Codice_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Codice.GotFocus
        Codice.SelectionLength = Codice.TextLength
    End Sub

    ''' <summary>
    ''' Asc of the typed character is compared with Keys members because Keys.Enter (13) and
    ''' Keys.Escape (27) equal the character codes of carriage return and escape.
    ''' </summary>
    Private Sub Codice_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Codice.KeyPress
        Dim AscX As Short
        AscX = Asc(e.KeyChar)

        If AscX = Keys.Enter Then
            ' Enter on a blank card (Indice 0) tries to load the record with the typed code. On a
            ' loaded record Enter only moves focus, so typing over the code does not switch
            ' records.
            If Val(Indice.Text) = 0 Then
                Call CaricaDatiAnagrafica("Codice")
            End If

            RagioneSociale.Focus()
        End If

        ' Escape closes the form only when g_AperturaConInvio is set.
        If AscX = Keys.Escape And g_AperturaConInvio = True Then
            Me.Close()
        End If

        Dim chCarattere As Integer
        chCarattere = Convert.ToInt32(e.KeyChar)
        ' Marking character 13 as handled stops the single-line box from beeping on Enter; every
        ' other key is processed normally.
        e.Handled = (chCarattere = 13)
    End Sub

    ''' <summary>
    ''' Returns True when at least one registry row matches the current VAT number or tax code. Only
    ''' "PartitaIva" and "CodiceFiscale" set a query; any other value leaves g_Comando as it was
    ''' before the call.
    ''' </summary>
    Function CercaAnagraficaDa(ByVal CercaDa As String) As Boolean
        Dim MyCMD As New MySqlCommand

        CercaAnagraficaDa = False

        If CercaDa = "PartitaIva" Then
            ' A stored VAT number matches with or without the country prefix: typing 12345 matches
            ' rows holding 12345 or IT12345.
            g_Comando = " select Indice from TabellaAnagrafiche where PartitaIva = @PartitaIva or PartitaIva = @PartitaIvaIT "
            MyCMD.Parameters.AddWithValue("@PartitaIva", PartitaIva.Text)
            MyCMD.Parameters.AddWithValue("@PartitaIvaIT", "IT" & PartitaIva.Text)
        End If

        If CercaDa = "CodiceFiscale" Then
            g_Comando = " select Indice from TabellaAnagrafiche where CodiceFiscale = @CodiceFiscale "
            MyCMD.Parameters.AddWithValue("@CodiceFiscale", Me.CodiceFiscale.Text)
        End If

        MyCMD.CommandText = g_Comando
        MyCMD.Connection = ConnessioneDB
        Dim MyReadOC As MySqlDataReader = MyCMD.ExecuteReader()

        If MyReadOC.HasRows Then
            CercaAnagraficaDa = True
        Else
            CercaAnagraficaDa = False
        End If

        MyReadOC.Close()
    End Function

    ''' <summary>
    ''' Fills the birth-country list with the distinct stored values that sort at or after the typed
    ''' text; empty values are skipped.
    ''' </summary>
    Sub CaricaStatoDiNascita()
        Dim MyCMD As New MySqlCommand
        Dim PosizioneCursore As Long
        Dim LunghezzaTestoSelezionato As Long

        ' Items.Clear can move the caret, so the user's selection is saved first and put back
        ' afterwards.
        PosizioneCursore = StatoNascita.SelectionStart
        LunghezzaTestoSelezionato = StatoNascita.SelectionLength
        StatoNascita.Items.Clear()
        StatoNascita.SelectionStart = PosizioneCursore
        StatoNascita.SelectionLength = LunghezzaTestoSelezionato

        g_Comando = " select StatoNascita from TabellaAnagrafiche where StatoNascita >=  @StatoNascita  " & _
                    "group by StatoNascita ORDER by StatoNascita "

        MyCMD.CommandText = g_Comando
        ' The comparison is >=, not a prefix match: typing FR lists FRANCIA and every later value
        ' in sort order. A trailing space is appended to the typed text.
        MyCMD.Parameters.AddWithValue("@StatoNascita", StatoNascita.Text & " ")
        MyCMD.Connection = ConnessioneDB
        Dim MyReadOC = MyCMD.ExecuteReader()

        If MyReadOC.HasRows Then
            While MyReadOC.Read
                If MyReadOC("StatoNascita") <> "" Then StatoNascita.Items.Add(MyReadOC("StatoNascita"))
            End While
        End If

        MyReadOC.Close()

    End Sub

    ''' <summary>
    ''' The duplicate warning is hidden while the name is being edited and is re-evaluated when
    ''' focus leaves a name field.
    ''' </summary>
    Private Sub RagioneSociale_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles RagioneSociale.GotFocus
        AttenzioneAnagraficaEsistente.Visible = False
    End Sub

    Private Sub RagioneSociale_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RagioneSociale.KeyDown
        ' KeyDown runs before the keystroke changes the text, so the search string stored here is
        ' the text as it was before the key being pressed.
        g_StringaDaCercareInGriglia_FormCercaInGriglia = RagioneSociale.Text

        ' F4 opens the search form, which uses the string stored above as its starting text.
        If e.KeyCode = Keys.F4 Then
            Call Ricerca_Click("", AcceptButton)
        End If
    End Sub

    Private Sub Cognome_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Cognome.KeyDown
        ' Same F4 search behaviour as the company-name field, seeded from the surname.
        g_StringaDaCercareInGriglia_FormCercaInGriglia = Cognome.Text

        If e.KeyCode = Keys.F4 Then
            Call Ricerca_Click("", AcceptButton)
        End If
    End Sub

    Private Sub Nome_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Nome.KeyDown
        ' Same F4 search behaviour, seeded from the first name.
        g_StringaDaCercareInGriglia_FormCercaInGriglia = Nome.Text

        If e.KeyCode = Keys.F4 Then
            Call Ricerca_Click("", AcceptButton)
        End If
    End Sub

    Private Sub RagioneSociale_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles RagioneSociale.KeyPress
        Dim AscX As Short
        AscX = Asc(e.KeyChar)

        ' Enter moves from company name to surname, continuing the chain that began at Codice.
        If AscX = Keys.Enter Then
            Cognome.Focus()
        End If

        If AscX = Keys.Escape And g_AperturaConInvio = True Then
            Me.Close()
        End If

        Dim chCarattere As Integer
        chCarattere = Convert.ToInt32(e.KeyChar)
        e.Handled = (chCarattere = 13)
    End Sub

    Private Sub RagioneSociale_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles RagioneSociale.LostFocus

        ' Checks for duplicates as soon as any of the three name fields has text; the check also
        ' runs when surname or first name loses focus.
        If RagioneSociale.Text <> "" Or Nome.Text <> "" Or Cognome.Text <> "" Then
            Call ControllaEsistenzaAnagrafica(Cognome.Text, Nome.Text, RagioneSociale.Text, Codice.Text)
        End If

    End Sub

    Private Sub RagioneSociale_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RagioneSociale.TextChanged
        ' Any edit of the company name marks the record as changed.
        Modificato = True
    End Sub

    ''' <summary>
    ''' Replaces the code with a freshly calculated one on request, whatever the code box held
    ''' before.
    ''' </summary>
    Private Sub ProponiCodice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProponiCodice.Click
        Codice.Text = CalcolaCodiceAnagrafica()
    End Sub

    ''' <summary>
    ''' Works like CaricaStatoDiNascita for the address country: it rebuilds the list from distinct
    ''' stored values at or after the typed text each time the box gains focus.
    ''' </summary>
    Private Sub Stato_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Stato.GotFocus
        Dim MyCMD As New MySqlCommand
        Dim PosizioneCursore As Long
        Dim LunghezzaTestoSelezionato As Long

        PosizioneCursore = Stato.SelectionStart
        LunghezzaTestoSelezionato = Stato.SelectionLength
        Stato.Items.Clear()
        Stato.SelectionStart = PosizioneCursore
        Stato.SelectionLength = LunghezzaTestoSelezionato

        g_Comando = " select Stato from TabellaAnagrafiche where stato >=  @Stato  " &
                    "group by stato ORDER by stato   "

        MyCMD.CommandText = g_Comando
        MyCMD.Parameters.AddWithValue("@Stato", Stato.Text & " ")
        MyCMD.Connection = ConnessioneDB
        Dim MyReadOC = MyCMD.ExecuteReader()

        If MyReadOC.HasRows Then
            While MyReadOC.Read
                If MyReadOC("Stato") <> "" Then Stato.Items.Add(MyReadOC("Stato"))
            End While
        End If

        MyReadOC.Close()
    End Sub

    ''' <summary>
    ''' Hands the current text to the calendar dialog through g_DataSelezionata and reads the choice
    ''' back; an empty result leaves the field unchanged. Errors in this block are ignored.
    ''' </summary>
    Private Sub DataNascita_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataNascita.DoubleClick
        On Error Resume Next

        g_DataSelezionata = DataNascita.Text

        F_Calendario.ShowDialog()

        If g_DataSelezionata <> "" Then
            DataNascita.Text = g_DataSelezionata
        End If

        On Error GoTo 0
    End Sub

    Private Sub DataNascita_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataNascita.KeyPress
        Dim AscX As Short
        AscX = Asc(e.KeyChar)

        If AscX = Keys.Enter Then LuogoNascita.Focus()

        Dim chCarattere As Integer
        chCarattere = Convert.ToInt32(e.KeyChar)
        e.Handled = (chCarattere = 13)
    End Sub

    ''' <summary>
    ''' Leaving the field normalises the typed date without showing messages, and anything
    ''' IsDateCris rejects is cleared instead of being kept.
    ''' </summary>
    Private Sub DataNascita_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataNascita.LostFocus
        DataNascita.Text = ConvertiInDataSenzaMsgbox(DataNascita.Text)

        If IsDateCris(DataNascita.Text) = False Then
            DataNascita.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Shows the "existing record" warning when another row has the same company name, or has a
    ''' company name equal to surname and first name together with matching surname and first name.
    ''' </summary>
    Sub ControllaEsistenzaAnagrafica(ByVal CognomeTMP As String, ByVal NomeTMP As String, ByVal RagioneSocialeTMP As String, ByVal CodiceTMP As String)
        Dim MyCMD As New MySqlCommand
        Dim MyReadOC As MySqlDataReader

        ' Loaded records (non-zero Indice) skip the check, so the warning only applies to records
        ' still being created.
        If Val(Indice.Text) <> 0 Then
            AttenzioneAnagraficaEsistente.Visible = False
            Exit Sub
        End If

        g_Comando = " select Indice from TabellaAnagrafiche where (RagioneSociale = @RagioneSociale)  " &
                    "or (RagioneSociale = @CognomeNome and Cognome = @Cognome and Nome = @Nome) and Codice <> @Codice "

        MyCMD.CommandText = g_Comando
        MyCMD.Parameters.AddWithValue("@RagioneSociale", RagioneSocialeTMP)
        ' The combined name is surname, a space, then first name: surname A with first name B is
        ' searched as "A B".
        MyCMD.Parameters.AddWithValue("@CognomeNome", CognomeTMP & " " & NomeTMP)
        MyCMD.Parameters.AddWithValue("@Cognome", CognomeTMP)
        MyCMD.Parameters.AddWithValue("@Nome", NomeTMP)
        MyCMD.Parameters.AddWithValue("@Codice", CodiceTMP)
        MyCMD.Connection = ConnessioneDB
        MyReadOC = MyCMD.ExecuteReader()

        If MyReadOC.HasRows Then
            AttenzioneAnagraficaEsistente.Visible = True
        Else
            AttenzioneAnagraficaEsistente.Visible = False
        End If

        MyReadOC.Close()
    End Sub

    Private Sub Nome_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Nome.KeyPress
        Dim AscX As Short
        AscX = Asc(e.KeyChar)

        ' Enter moves from first name to the address field.
        If AscX = Keys.Enter Then
            Indirizzo.Focus()
        End If

        Dim chCarattere As Integer
        chCarattere = Convert.ToInt32(e.KeyChar)
        e.Handled = (chCarattere = 13)
    End Sub

    Private Sub Nome_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Nome.LostFocus

        ' Same duplicate check as for the company name, run when the first name loses focus.
        If RagioneSociale.Text <> "" Or Nome.Text <> "" Or Cognome.Text <> "" Then
            Call ControllaEsistenzaAnagrafica(Cognome.Text, Nome.Text, RagioneSociale.Text, Codice.Text)
        End If

    End Sub

    Private Sub Cognome_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Cognome.KeyPress
        Dim AscX As Short
        AscX = Asc(e.KeyChar)

        ' Enter moves from surname to first name.
        If AscX = Keys.Enter Then
            Nome.Focus()
        End If

        Dim chCarattere As Integer
        chCarattere = Convert.ToInt32(e.KeyChar)
        e.Handled = (chCarattere = 13)
    End Sub

    Private Sub Cognome_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cognome.LostFocus

        ' Same duplicate check again, run when the surname loses focus.
        If RagioneSociale.Text <> "" Or Nome.Text <> "" Or Cognome.Text <> "" Then
            Call ControllaEsistenzaAnagrafica(Cognome.Text, Nome.Text, RagioneSociale.Text, Codice.Text)
        End If

    End Sub

    Private Sub Indirizzo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Indirizzo.KeyPress
        Dim AscX As Short
        AscX = Asc(e.KeyChar)

        ' Enter leaves the address for the postcode field (Cap).
        If AscX = Keys.Enter Then
            Cap.Focus()
        End If

        Dim chCarattere As Integer
        chCarattere = Convert.ToInt32(e.KeyChar)
        e.Handled = (chCarattere = 13)
    End Sub

    Private Sub Comune_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Comune.KeyPress
        Dim AscX As Short
        AscX = Asc(e.KeyChar)

        ' The chain continues from town to province.
        If AscX = Keys.Enter Then
            Provincia.Focus()
        End If

        Dim chCarattere As Integer
        chCarattere = Convert.ToInt32(e.KeyChar)
        e.Handled = (chCarattere = 13)
    End Sub

    Private Sub Provincia_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Provincia.KeyPress
        Dim AscX As Short
        AscX = Asc(e.KeyChar)

        ' Province leads to country.
        If AscX = Keys.Enter Then
            Stato.Focus()
        End If

        Dim chCarattere As Integer
        chCarattere = Convert.ToInt32(e.KeyChar)
        e.Handled = (chCarattere = 13)
    End Sub

    Private Sub Stato_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Stato.KeyPress
        Dim AscX As Short
        AscX = Asc(e.KeyChar)

        ' Country leads to VAT number.
        If AscX = Keys.Enter Then
            PartitaIva.Focus()
        End If

        Dim chCarattere As Integer
        chCarattere = Convert.ToInt32(e.KeyChar)
        e.Handled = (chCarattere = 13)
    End Sub

    Private Sub PartitaIva_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PartitaIva.KeyPress
        Dim AscX As Short
        AscX = Asc(e.KeyChar)

        ' VAT number leads to tax code.
        If AscX = Keys.Enter Then
            CodiceFiscale.Focus()
        End If

        Dim chCarattere As Integer
        chCarattere = Convert.ToInt32(e.KeyChar)
        e.Handled = (chCarattere = 13)
    End Sub

    Private Sub CodiceFiscale_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CodiceFiscale.KeyPress
        Dim AscX As Short
        AscX = Asc(e.KeyChar)

        ' Tax code is the last field of this chain and hands focus to Altro.
        If AscX = Keys.Enter Then
            Altro.Focus()
        End If

        Dim chCarattere As Integer
        chCarattere = Convert.ToInt32(e.KeyChar)
        e.Handled = (chCarattere = 13)
    End Sub

    Private Sub LuogoNascita_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles LuogoNascita.KeyPress
        Dim AscX As Short
        AscX = Asc(e.KeyChar)

        ' The birth-data chain runs from birth date through birthplace to birth country.
        If AscX = Keys.Enter Then
            StatoNascita.Focus()
        End If

        Dim chCarattere As Integer
        chCarattere = Convert.ToInt32(e.KeyChar)
        e.Handled = (chCarattere = 13)
    End Sub

    Private Sub StatoNascita_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles StatoNascita.KeyPress
        Dim AscX As Short
        AscX = Asc(e.KeyChar)

        ' From birth country, Enter jumps to the first discount field.
        If AscX = Keys.Enter Then
            Sconto1.Focus()
        End If

        Dim chCarattere As Integer
        chCarattere = Convert.ToInt32(e.KeyChar)
        e.Handled = (chCarattere = 13)
    End Sub

    Private Sub RiferimentoPersona_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles RiferimentoPersona.KeyPress
        Dim AscX As Short
        AscX = Asc(e.KeyChar)

        ' The contact chain starts at the reference person and continues through the phone
        ' numbers.
        If AscX = Keys.Enter Then
            TelefonoCasa.Focus()
        End If

        Dim chCarattere As Integer
        chCarattere = Convert.ToInt32(e.KeyChar)
        e.Handled = (chCarattere = 13)
    End Sub

    Private Sub TelefonoCasa_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TelefonoCasa.KeyPress
        Dim AscX As Short
        AscX = Asc(e.KeyChar)

        ' Home phone leads to office phone.
        If AscX = Keys.Enter Then
            TelefonoUfficio.Focus()
        End If

        Dim chCarattere As Integer
        chCarattere = Convert.ToInt32(e.KeyChar)
        e.Handled = (chCarattere = 13)
    End Sub

    Private Sub TelefonoUfficio_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TelefonoUfficio.KeyPress
        Dim AscX As Short
        AscX = Asc(e.KeyChar)

        ' Office phone leads to private mobile.
        If AscX = Keys.Enter Then
            CellularePrivato.Focus()
        End If

        Dim chCarattere As Integer
        chCarattere = Convert.ToInt32(e.KeyChar)
        e.Handled = (chCarattere = 13)
    End Sub

    Private Sub CellularePrivato_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CellularePrivato.KeyPress
        Dim AscX As Short
        AscX = Asc(e.KeyChar)

        ' Private mobile leads to office mobile.
        If AscX = Keys.Enter Then
            CellulareUfficio.Focus()
        End If

        Dim chCarattere As Integer
        chCarattere = Convert.ToInt32(e.KeyChar)
        e.Handled = (chCarattere = 13)
    End Sub

    Private Sub CellulareUfficio_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CellulareUfficio.KeyPress
        Dim AscX As Short
        AscX = Asc(e.KeyChar)

        ' Office mobile leads to fax.
        If AscX = Keys.Enter Then
            Fax.Focus()
        End If

        Dim chCarattere As Integer
        chCarattere = Convert.ToInt32(e.KeyChar)
        e.Handled = (chCarattere = 13)
    End Sub

    Private Sub Fax_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Fax.KeyPress
        Dim AscX As Short
        AscX = Asc(e.KeyChar)

        ' Fax leads to the first e-mail address.
        If AscX = Keys.Enter Then
            Email1.Focus()
        End If

        Dim chCarattere As Integer
        chCarattere = Convert.ToInt32(e.KeyChar)
        e.Handled = (chCarattere = 13)
    End Sub

    Private Sub Email1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Email1.KeyPress
        Dim AscX As Short
        AscX = Asc(e.KeyChar)

        ' First e-mail leads to second e-mail.
        If AscX = Keys.Enter Then
            Email2.Focus()
        End If

        Dim chCarattere As Integer
        chCarattere = Convert.ToInt32(e.KeyChar)
        e.Handled = (chCarattere = 13)
    End Sub

    Private Sub Email2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Email2.KeyPress
        Dim AscX As Short
        AscX = Asc(e.KeyChar)

        ' Second e-mail leads to the first website.
        If AscX = Keys.Enter Then
            SitoWeb1.Focus()
        End If

        Dim chCarattere As Integer
        chCarattere = Convert.ToInt32(e.KeyChar)
        e.Handled = (chCarattere = 13)
    End Sub

    Private Sub SitoWeb1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles SitoWeb1.KeyPress
        Dim AscX As Short
        AscX = Asc(e.KeyChar)

        ' The contact chain ends by moving from the first website to the second.
        If AscX = Keys.Enter Then
            SitoWeb2.Focus()
        End If

        Dim chCarattere As Integer
        chCarattere = Convert.ToInt32(e.KeyChar)
        e.Handled = (chCarattere = 13)
    End Sub

End Class
