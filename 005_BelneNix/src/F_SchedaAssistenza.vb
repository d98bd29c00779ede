' Manages the form for a service card of type INT or RIP. Several Carica… routines fill combo
' boxes from TabellaDatiCombo, each using its own RiferimentoCombo key, and some keys add the card
' code so each type keeps its own list. PreparaTipoScheda switches labels, group boxes and print
' buttons by card code, then loads per-type settings. The Modificato flag is raised by type and
' date edits and read when the user clicks the type, so unsaved work prompts a warning. The
' attachment label shows a count read from a separate file connection.
Imports MySql.Data.MySqlClient

Partial Public Class F_SchedaAssistenza
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set True when a stored card's type text changes or the intervention date changes;
    ''' CodiceSchedaAssistenza_Click reads it to decide whether to warn about losing edits.
    ''' </summary>
    Dim Modificato As Boolean
    ''' <summary>
    ''' True only while CaricaComboIncaricati rebuilds the Incaricato list; it is set before the
    ''' list is cleared and reset after the text is restored.
    ''' </summary>
    Dim NonEseguireSelectIndexChangedIncaricato As Boolean


    ''' <summary>
    ''' The key is "F_SchedaAssistenza_Stati_" plus the card code, so INT and RIP cards read
    ''' different state lists. The typed text is saved in Appoggio and put back at the end, so a
    ''' value not present in the new list survives the reload. The leading empty item lets the user
    ''' clear the field.
    ''' </summary>
    Public Sub CaricaComboStati()
        ' With Resume Next, a failed query or read moves on to the next statement, so the combo
        ' can end up holding only the blank item and the restored text.
        On Error Resume Next

        Dim Comando As New MySqlCommand
        Dim Rs As MySqlDataReader
        Dim Appoggio As String

        Appoggio = StatoIntervento.Text
        StatoIntervento.Text = ""
        StatoIntervento.Items.Clear()
        StatoIntervento.Items.Add("")

        g_Comando = "Select * From TabellaDatiCombo Where RiferimentoCombo = @RiferimentoCombo ORDER BY NumeroRiga"
        Comando.CommandText = g_Comando
        Comando.Parameters.AddWithValue("@RiferimentoCombo", "F_SchedaAssistenza_Stati_" & CodiceSchedaAssistenza.Text)
        Comando.Connection = ConnessioneDB
        Rs = Comando.ExecuteReader
        If Rs.HasRows Then
            Do While Rs.Read()
                ' Rows with an empty Descrizione are skipped, so blank rows in the table add no
                ' empty choices beyond the first one.
                If Rs("Descrizione") <> "" Then
                    StatoIntervento.Items.Add(Rs("Descrizione"))
                End If
            Loop
        End If
        Rs.Close()
        StatoIntervento.Text = Appoggio
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Unlike the other loaders, this one adds no blank item and does not restore the previous
    ''' text. If the per-type key returns no usable rows, five built-in stages are used instead.
    ''' </summary>
    Public Sub CaricaStatiAvanzamento()
        On Error Resume Next

        Dim Comando As New MySqlCommand
        Dim Rs As MySqlDataReader

        ComboStatiAvanzamento.Text = ""
        ComboStatiAvanzamento.Items.Clear()

        g_Comando = "Select * From TabellaDatiCombo Where RiferimentoCombo = @RiferimentoCombo ORDER BY NumeroRiga"
        Comando.CommandText = g_Comando
        Comando.Parameters.AddWithValue("@RiferimentoCombo", "F_SchedaAssistenza_StatiAvanzamento_" & CodiceSchedaAssistenza.Text)
        Comando.Connection = ConnessioneDB
        Rs = Comando.ExecuteReader
        If Rs.HasRows Then
            Do While Rs.Read()
                If Rs("Descrizione") <> "" Then
                    ComboStatiAvanzamento.Items.Add(Rs("Descrizione"))
                End If
            Loop
        End If
        Rs.Close()

        If ComboStatiAvanzamento.Items.Count = 0 Then
            ComboStatiAvanzamento.Items.Add("Accettato")
            ComboStatiAvanzamento.Items.Add("Preso in carico")
            ComboStatiAvanzamento.Items.Add("In riparazione")
            ComboStatiAvanzamento.Items.Add("Riparato")
            ComboStatiAvanzamento.Items.Add("Riconsegnato")
        End If

        ' Each list index becomes one slider position: with the five default stages, Maximum is 5
        ' - 1 = 4, giving positions 0 to 4. A single row would give Maximum 0.
        AvanzamentoRiparazione.Maximum = ComboStatiAvanzamento.Items.Count - 1

        ' Called only after the list and the slider range are final, so the progress display is
        ' rebuilt against the new range.
        AggiornaStatoAvanzamento()
        On Error GoTo 0
    End Sub


    Public Sub CaricaComboIncaricati()
        On Error Resume Next

        Dim Comando As New MySqlCommand
        Dim Rs As MySqlDataReader
        Dim Appoggio As String

        NonEseguireSelectIndexChangedIncaricato = True
        Appoggio = Incaricato.Text
        Incaricato.Text = ""
        Incaricato.Items.Clear()
        Incaricato.Items.Add("")

        ' This key has no card code appended, so INT and RIP cards share one list of assignees.
        g_Comando = "Select * From TabellaDatiCombo Where RiferimentoCombo = '" & "F_SchedaAssistenza_Incaricati" & "' ORDER BY NumeroRiga"
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Rs = Comando.ExecuteReader
        If Rs.HasRows Then
            Do While Rs.Read()
                If Rs("Descrizione") <> "" Then
                    Incaricato.Items.Add(Rs("Descrizione"))
                End If
            Loop
        End If
        Rs.Close()

        Incaricato.Text = Appoggio
        NonEseguireSelectIndexChangedIncaricato = False
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Follows the same pattern as CaricaComboStati but uses a fixed key. CaricaComboMarcaArticolo
    ''' and CaricaComboModelloArticolo below work the same way with their own keys.
    ''' </summary>
    Public Sub CaricaComboDescrizioneArticolo()
        On Error Resume Next

        Dim Comando As New MySqlCommand
        Dim Rs As MySqlDataReader
        Dim Appoggio As String

        Appoggio = DescrizioneArticolo.Text
        DescrizioneArticolo.Text = ""
        DescrizioneArticolo.Items.Clear()
        DescrizioneArticolo.Items.Add("")

        g_Comando = "Select * From TabellaDatiCombo Where RiferimentoCombo = '" & "F_SchedaAssistenza_DescrizioneArticolo" & "' ORDER BY NumeroRiga"
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Rs = Comando.ExecuteReader
        If Rs.HasRows Then
            Do While Rs.Read()
                If Rs("Descrizione") <> "" Then
                    DescrizioneArticolo.Items.Add(Rs("Descrizione"))
                End If
            Loop
        End If
        Rs.Close()

        DescrizioneArticolo.Text = Appoggio
        On Error GoTo 0
    End Sub

    Public Sub CaricaComboMarcaArticolo()
        On Error Resume Next

        Dim Comando As New MySqlCommand
        Dim Rs As MySqlDataReader
        Dim Appoggio As String

        Appoggio = MarcaArticolo.Text
        MarcaArticolo.Text = ""
        MarcaArticolo.Items.Clear()
        MarcaArticolo.Items.Add("")

        g_Comando = "Select * From TabellaDatiCombo Where RiferimentoCombo = '" & "F_SchedaAssistenza_MarcaArticolo" & "' ORDER BY NumeroRiga"
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Rs = Comando.ExecuteReader
        If Rs.HasRows Then
            Do While Rs.Read()
                If Rs("Descrizione") <> "" Then
                    MarcaArticolo.Items.Add(Rs("Descrizione"))
                End If
            Loop
        End If
        Rs.Close()

        MarcaArticolo.Text = Appoggio
        On Error GoTo 0
    End Sub

    Public Sub CaricaComboModelloArticolo()
        On Error Resume Next

        Dim Comando As New MySqlCommand
        Dim Rs As MySqlDataReader
        Dim Appoggio As String

        Appoggio = ModelloArticolo.Text
        ModelloArticolo.Text = ""
        ModelloArticolo.Items.Clear()
        ModelloArticolo.Items.Add("")

        g_Comando = "Select * From TabellaDatiCombo Where RiferimentoCombo = '" & "F_SchedaAssistenza_ModelloArticolo" & "' ORDER BY NumeroRiga"
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Rs = Comando.ExecuteReader
        If Rs.HasRows Then
            Do While Rs.Read()
                If Rs("Descrizione") <> "" Then
                    ModelloArticolo.Items.Add(Rs("Descrizione"))
                End If
            Loop
        End If
        Rs.Close()

        ModelloArticolo.Text = Appoggio
        On Error GoTo 0
    End Sub


    ''' <summary>
    ''' Fills two combos in step, one with document codes and one with "Documento  (Codice)" labels.
    ''' Because rows are added to both in the same order, index i refers to the same document in
    ''' each, and the selected index is copied from one to the other. A row with Predefinito = 1
    ''' becomes the selection; if several rows have it, the last one read wins.
    ''' </summary>
    Public Sub CaricaDocumentiTrasforma()
        On Error Resume Next

        Dim Comando As New MySqlCommand
        Dim Rs As MySqlDataReader
        Dim Appoggio As String
        Dim Trovato As Boolean

        Appoggio = CodiceDocumentoTrasforma.Text
        CodiceDocumentoTrasforma.Text = ""
        CodiceDocumentoTrasforma.Items.Clear()
        ' The previous text is put back right after Clear, so a code typed earlier stays visible
        ' unless a Predefinito row replaces it.
        CodiceDocumentoTrasforma.Text = Appoggio
        GruppoNumerazioneTrasforma.Text = ""

        Appoggio = DocTrasforma.Text
        DocTrasforma.Text = ""
        DocTrasforma.Items.Clear()
        DocTrasforma.Text = Appoggio
        GruppoNumerazioneTrasforma.Text = ""

        ' Sorting on DocumentoDaTerzi first lists rows with value 0 before other rows. Rows with 0
        ' are sorted by Ordinamento; the rest by OrdinamentoIngresso.
        g_Comando = "Select * FROM TabellaTipiDiDocumenti INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaTipiDiDocumenti.Codice where Attivo = 1 ORDER BY DocumentoDaTerzi, IF(DocumentoDaTerzi = 0, Ordinamento, OrdinamentoIngresso) "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB

        Rs = Comando.ExecuteReader
        If Rs.HasRows Then
            Do While Rs.Read()
                CodiceDocumentoTrasforma.Items.Add(Rs("Codice"))
                DocTrasforma.Items.Add(Rs("Documento") & "  (" & Rs("Codice") & ")")
                If Rs("Predefinito") = 1 Then
                    CodiceDocumentoTrasforma.Text = Rs("Codice")
                    ' Setting the code combo's Text to one of its items selects that item, so its
                    ' SelectedIndex is valid here and can be copied to the label combo.
                    DocTrasforma.SelectedIndex = CodiceDocumentoTrasforma.SelectedIndex
                    GruppoNumerazioneTrasforma.Text = Rs("Gruppo")
                    Trovato = True
                End If
            Loop
        End If
        Rs.Close()

        ' Trovato starts False. With no Predefinito row, the first active document by Ordinamento
        ' is chosen, read from TabellaTipiDiDocumenti alone without the parameters join.
        If Trovato = False Then
            g_Comando = "Select * FROM TabellaTipiDiDocumenti WHERE attivo = 1 order by Ordinamento "
            Comando.CommandText = g_Comando
            Comando.Connection = ConnessioneDB

            Rs = Comando.ExecuteReader
            If Rs.HasRows Then
                ' Only the first row is read; it is the lowest Ordinamento among active documents.
                Rs.Read()
                CodiceDocumentoTrasforma.Text = Rs("Codice")
                DocTrasforma.SelectedIndex = CodiceDocumentoTrasforma.SelectedIndex
                GruppoNumerazioneTrasforma.Text = Rs("Gruppo")
            End If
            Rs.Close()
        End If
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' As the document type of F_Documenti: with unsaved changes a click on the card type warns,
    ''' once until the type changes.
    ''' </summary>
    Private Sub CodiceSchedaAssistenza_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceSchedaAssistenza.Click, TipoSchedaAssistenza.Click
        ' A Yes answer stores True, so later clicks do not ask again until the selection changes.
        ' A No answer leaves the flag False, so the next click asks again.
        If Modificato = True And FareSelectionChangeTipoDocumento = False Then
            FareSelectionChangeTipoDocumento = MsgBox("Attenzione, la scheda è stata modificata, continuando le modifiche apportate andranno perse, continuare?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes
        End If
    End Sub

    Private Sub CodiceSchedaAssistenza_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceSchedaAssistenza.SelectedIndexChanged
        ' Clearing the flag after an actual type change means the next click with unsaved edits
        ' warns again.
        FareSelectionChangeTipoDocumento = False
    End Sub

    ''' <summary>
    ''' A stored card whose type changes has a change to save; a new one (the menu opens it as INT
    ''' or RIP) only takes its type.
    ''' </summary>
    Private Sub CodiceSchedaAssistenza_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceSchedaAssistenza.TextChanged
        ' Val of an empty or non-numeric Indice gives 0, so such a card counts as new and no
        ' change is recorded.
        If Val(Indice.Text) <> 0 Then Modificato = True
    End Sub

    ''' <summary>
    ''' INT shows destination, state, duration and time fields. RIP shows progress and article
    ''' information instead. Any other code leaves the layout as it is, but the per-type settings
    ''' below are still loaded using that code.
    ''' </summary>
    Public Sub PreparaTipoScheda()
        Select Case CodiceSchedaAssistenza.Text
            Case "INT"

                Label1.Text = "Data / Ora Intervento ..."

                LabelInterventoRiparazioneRichiesta.Text = "Intervento Richiesto"
                LabelInterventoRiparazioneEffettuata.Text = "Intervento Effettuato"

                GroupBoxDestinazione.Visible = True
                GroupBoxStatoIntervento.Visible = True
                GroupBoxAvanzamentoRiparazione.Visible = False
                GroupBoxDurataIntervento.Visible = True
                OraIntervento.Visible = True
                GroupBoxInformazioniArticolo.Visible = False

                GroupBox1.Height = 74

                ' The 25-pixel move between 192 for INT and 167 for RIP matches the height
                ' difference of GroupBox1 (74 - 49 = 25), so the gap above Incaricato stays the
                ' same.
                GroupBoxIncaricato.Location = New Point(4, 192)
                GroupBoxInterventoRiparazioneEffettuata.Visible = True
                GroupBoxInterventoRiparazioneRichiesta.Height = 108
                GroupBoxInterventoRiparazioneRichiesta.Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top

                StampaModuloDiUscita.Visible = True
                StampaSchedaIntervento.Visible = True
                StampaAccettazione.Visible = False
                StampaSchedaRiparazione.Visible = False

                NonRiportareInterventoRiparazioneEffettuata.Text = "Non riportare descrizione " & Chr(34) & "Intervento Effettuato" & Chr(34)

                AggiornaComboOrario()

                Email.BackColor = Color.White
                LabelEmail.BackColor = Email.BackColor

                LinkVisualizzaSchedaOnLine.Visible = False

            Case "RIP"

                Label1.Text = "Data Accettazione ..."

                LabelInterventoRiparazioneRichiesta.Text = "Malfunzionamento Riscontrato"
                LabelInterventoRiparazioneEffettuata.Text = "Riparazione Effettuata"

                GroupBoxDestinazione.Visible = False
                GroupBoxStatoIntervento.Visible = False
                GroupBoxAvanzamentoRiparazione.Visible = True
                GroupBoxDurataIntervento.Visible = False
                OraIntervento.Visible = False
                GroupBoxInformazioniArticolo.Visible = True

                GroupBox1.Height = 49

                GroupBoxIncaricato.Location = New Point(4, 167)
                GroupBoxInterventoRiparazioneEffettuata.Visible = True
                GroupBoxInterventoRiparazioneRichiesta.Height = 108
                GroupBoxInterventoRiparazioneRichiesta.Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top

                StampaAccettazione.Visible = True
                StampaSchedaRiparazione.Visible = True
                StampaModuloDiUscita.Visible = False
                StampaSchedaIntervento.Visible = False

                NonRiportareInterventoRiparazioneEffettuata.Text = "Non riportare descrizione " & Chr(34) & "Riparazione Effettuata" & Chr(34)

                ' When mail to the customer is enabled for repairs, the email field takes the same
                ' back colour as RagioneSociale, and its label copies that colour.
                If g_InviaMailAClienteRiparazioni = True Then
                    Email.BackColor = RagioneSociale.BackColor
                Else
                    Email.BackColor = Color.White
                End If
                LabelEmail.BackColor = Email.BackColor

                If g_PubblicaStatoRiparazione = True Then
                    LinkVisualizzaSchedaOnLine.Visible = True
                End If

            Case Else

        End Select

        ' The settings are keyed by card code. The price-list key has no underscore before the
        ' code (for example "F_SchedaAssistenza_ListinoInUsoRIP"), unlike the IVA key.
        IvaInclusa.Checked = Converti10(LeggiVarInteger("F_SchedaAssistenza_IvaInclusa_" & CodiceSchedaAssistenza.Text))

        ' An empty stored price list is replaced by "Vendita 1" and written back, so the read
        ' below and later opens find a value.
        If LeggiVarString("F_SchedaAssistenza_ListinoInUso" & CodiceSchedaAssistenza.Text) = "" Then
            ScriviVarString("F_SchedaAssistenza_ListinoInUso" & CodiceSchedaAssistenza.Text, "Vendita 1")
        End If

        Listino.Text = LeggiVarString("F_SchedaAssistenza_ListinoInUso" & CodiceSchedaAssistenza.Text)
        CreaSempreSchedaAnagrafica.Checked = Converti10(LeggiVarInteger("F_SchedaAssistenza_" & CodiceSchedaAssistenza.Text & "_CreaSempreSchedaAnagrafica"))

        ColoraLabelTitolo()
        CaricaTipoAnagraficaPredefinita()
    End Sub
    ''' <summary>
    ''' Reads the default customer type for this ticket type from the per-user configuration file
    ''' under AppData\BelneNix. An empty or unknown value leaves the radio buttons unchanged.
    ''' </summary>
    Public Sub CaricaTipoAnagraficaPredefinita()
        Dim TipoAnafrafica As String


        ' The key is "PredefinitoTipoUtente_" plus the card code, so INT and RIP can default to
        ' different customer types.
        TipoAnafrafica = LeggiSuIni(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\" & g_FileConfigurazioni, "Configurazioni", "PredefinitoTipoUtente_" & CodiceSchedaAssistenza.Text, "", False)

        Select Case TipoAnafrafica
            Case "AziendaPrivata"
                AziendaPrivata.Checked = True
            Case "UtentePrivato"
                UtentePrivato.Checked = True
            Case "PubblicaAmministrazione"
                PubblicaAmministrazione.Checked = True
            Case Else
        End Select

    End Sub

    ''' <summary>
    ''' The label is reset to its default before counting, so it shows the plain text and image if
    ''' the count cannot be read. A count of 3 shows "Allegati (3)" with the other image.
    ''' </summary>
    Public Sub AggiornaLabelAllegati()
        Dim Numero As Integer

        Numero = 0
        Allegati.Text = "Allegati ..."
        Allegati.Image = ImmagineAllegati1.Image

        Numero = ContaNumeroAllegati(Val(Indice.Text))

        If Numero > 0 Then
            Allegati.Text = "Allegati (" & Numero & ")"
            Allegati.Image = ImmagineAllegati.Image
        Else
            Allegati.Text = "Allegati ..."
            Allegati.Image = ImmagineAllegati1.Image
        End If
    End Sub

    ''' <summary>
    ''' The count comes from the ConnessioneDB_FILE connection and covers only rows with Tipo
    ''' 'SchedaAssistenza'. count(*) returns one row, so the result is the number of attachments, or
    ''' 0 when there are none.
    ''' </summary>
    Public Function ContaNumeroAllegati(ByVal IndiceDocumentoTMP As Long) As Integer
        Dim Rs As MySqlDataReader
        Dim Comando As New MySqlCommand
        Dim Appoggio As String

        Appoggio = " select count(*) as SommaFile from TabellaAllegati where IndiceAssociato = " & Val(Indice.Text) & " and Tipo = 'SchedaAssistenza'"
        Comando.CommandText = Appoggio
        Comando.Connection = ConnessioneDB_FILE
        Rs = Comando.ExecuteReader
        If Rs.HasRows = True Then
            Rs.Read()
            If Not IsDBNull(Rs("SommaFile")) Then
                ContaNumeroAllegati = Rs("SommaFile")
            Else
                ContaNumeroAllegati = 0
            End If
        Else
            ContaNumeroAllegati = 0
        End If
        Rs.Close()
    End Function

    Private Sub Allegati_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Allegati.Click
        ' With the read-only licence the attachments window never opens, and the label is not
        ' refreshed.
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione " & Chr(34) & "Read" & Chr(34) & "!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Set before the modal dialog opens; after it closes, the label is recounted so it
        ' reflects any added or removed files.
        g_ChiChiamaFinestraAllegati = "SchedaAssistenza"
        F_Allegati.ShowDialog()
        AggiornaLabelAllegati()
    End Sub

    Private Sub DataInterventoRiparazione_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataInterventoRiparazione.ValueChanged
        ' A date change refreshes the appointment grid for the new date and marks the card as
        ' having unsaved changes.
        AggiornaSituazioneGrigliaAppuntamenti()
        Modificato = True
    End Sub
End Class
