' Lists service cards of one kind, external interventions (INT) or repairs (RIP), filtered by the
' fields of the window, and opens the chosen card on double click. Load and a change of type first
' set the title, the destination box and the two combo lists with NonAggiornareGriglia raised,
' then call AggiornaGriglia once. AggiornaGriglia builds a parameterized SELECT from the filled
' filters, fills a DataSet and binds it to hand-built columns in fixed positions. Selecting a row
' copies its hidden Indice (column 0) into the Indice box, and a double click hands that value to
' F_SchedaAssistenza through g_IndiceSchedaAssistenza. Activated reads the list again only when
' g_AggiornaF_ElencoAssistenzeInActivated is set.
Imports MySql.Data.MySqlClient

Partial Public Class F_ElencoInterventiRiparazioni
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Vero mentre Load imposta tipo e liste, così il cambio di tipo non ricarica la griglia prima
    ''' del tempo.
    ''' </summary>
    Private NonAggiornareGriglia As Boolean

    Private Sub F_ElencoInterventiRiparazioni_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        ' Come F_ElencoSchedeProduzione_Shown.
        If IO.File.Exists(g_CartellaCondivisa + "\ResizeForm.ini") Then
            ' "No" means a saved size: Width and Height are read back and the window is centred in
            ' the working area with integer division. For example, a 1920×1040 area and an 800×600
            ' window give Left 560 and Top 220. "Si" maximizes, any other value changes nothing,
            ' and without the ini file the designer size stays.
            If LeggiSuIni(g_CartellaCondivisa + "\ResizeForm.ini", Me.Name, "Full", "", False) = "No" Then
                ' The ini values come back as text and are assigned to the Integer size properties
                ' through implicit conversion.
                Me.Width = LeggiSuIni(g_CartellaCondivisa + "\ResizeForm.ini", Me.Name, "Width", "", False)
                Me.Height = LeggiSuIni(g_CartellaCondivisa + "\ResizeForm.ini", Me.Name, "Height", "", False)
                Me.Top = My.Computer.Screen.WorkingArea.Height \ 2 - Me.Height \ 2
                Me.Left = My.Computer.Screen.WorkingArea.Width \ 2 - Me.Width \ 2
            Else
                If LeggiSuIni(g_CartellaCondivisa + "\ResizeForm.ini", Me.Name, "Full", "", False) = "Si" Then
                    Me.WindowState = FormWindowState.Maximized
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' As F_ElencoSchedeProduzione: the list is read again, once, when another screen flagged the
    ''' service cards as changed (documents grouped from them and marked as invoiced).
    ''' </summary>
    Private Sub F_ElencoInterventiRiparazioni_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        ' The flag is shared with other screens and is cleared only after the reload, so later
        ' activations do not read the list again until some screen sets it once more.
        If g_AggiornaF_ElencoAssistenzeInActivated = True Then
            AggiornaGriglia()
            g_AggiornaF_ElencoAssistenzeInActivated = False
        End If
    End Sub

    Private Sub F_ElencoInterventiRiparazioni_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Width, height and window state are handed to SalvaDimensioniDelForm on every close,
        ' whatever way the window is closed.
        SalvaDimensioniDelForm(Me.Name, Me.Width, Me.Height, Me.WindowState)
    End Sub

    Private Sub F_ElencoInterventiRiparazioni_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)
        If g_IconaFormImposta Then Me.Icon = g_IconaForm
        Me.Text = "BelneNix    -    Elenco Interventi / Riparazioni"

        Griglia.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        Griglia.DefaultCellStyle.ForeColor = Color.Black

        ' With the flag up, the SelectedIndexChanged raised by setting TipoSchedaAssistenza.Text,
        ' and any AggiornaGriglia call, return early. The list is then read only once, at the end
        ' of Load, with the final type and the date filter already in place.
        NonAggiornareGriglia = True
        ' Si parte dagli interventi esterni dell'anno in corso.
        If CodiceSchedaAssistenza.Text = "" Then CodiceSchedaAssistenza.Text = "INT"
        ' A code already set before Load is kept, and any code other than INT is shown as
        ' "Riparazione".
        If CodiceSchedaAssistenza.Text = "INT" Then
            TipoSchedaAssistenza.Text = "Intervento Esterno"
        Else
            TipoSchedaAssistenza.Text = "Riparazione"
        End If
        ' The day/month/year text is parsed later by DateValue in AggiornaGriglia, so it depends
        ' on the local date format.
        Dal.Text = "01/01/" & Now.Year
        ' AggiornaGriglia tests only SoloFatturati and SoloNonFatturati, so checking Tutti adds no
        ' invoice condition.
        Tutti.Checked = True
        PreparaTipoElenco()
        NonAggiornareGriglia = False

        AggiornaGriglia()
    End Sub

    Private Sub Chiudi_Click(sender As System.Object, e As System.EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub

    Private Sub TipoSchedaAssistenza_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TipoSchedaAssistenza.SelectedIndexChanged
        Select Case TipoSchedaAssistenza.Text
            Case "Intervento Esterno"
                ' Only the two known descriptions change the code; any other text leaves it as it
                ' was.
                CodiceSchedaAssistenza.Text = "INT"
            Case "Riparazione"
                CodiceSchedaAssistenza.Text = "RIP"
        End Select
        ' During Load the flag is already up, so only the code changes here and Load does the
        ' rest. Otherwise the flag blocks AggiornaGriglia while PreparaTipoElenco refills the
        ' lists, and the list is read once afterwards with the new type.
        If NonAggiornareGriglia = True Then Exit Sub
        NonAggiornareGriglia = True
        PreparaTipoElenco()
        NonAggiornareGriglia = False
        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' Titolo, filtri e liste del tipo scelto: per gli interventi lo stato dell'intervento e la
    ''' destinazione, per le riparazioni la fase di avanzamento (come la scheda assistenza).
    ''' </summary>
    Public Sub PreparaTipoElenco()
        If CodiceSchedaAssistenza.Text = "INT" Then
            LabelMenuTitolo.Text = "» elenco interventi ..."
            ' The destination filters exist only for interventions; AggiornaGriglia checks the
            ' code too, so values left in the hidden box do not filter repairs.
            GroupBoxDestinazione.Visible = True
        Else
            LabelMenuTitolo.Text = "» elenco riparazioni ..."
            GroupBoxDestinazione.Visible = False
        End If
        CaricaComboStati()
        CaricaComboIncaricati()
    End Sub

    ''' <summary>
    ''' Stati della scheda: per INT la lista "F_SchedaAssistenza_Stati_INT", per RIP le fasi di
    ''' avanzamento "F_SchedaAssistenza_StatiAvanzamento_RIP" (con le cinque predefinite di
    ''' F_SchedaAssistenza.CaricaStatiAvanzamento quando non configurate).
    ''' </summary>
    Public Sub CaricaComboStati()
        ' Errors are skipped statement by statement instead of being reported, so a failed read
        ' can leave the list with only its first blank item.
        On Error Resume Next

        Dim Comando As New MySqlCommand
        Dim Rs As MySqlDataReader

        ' The state filter is reset on every refill, unlike the operator in CaricaComboIncaricati.
        ' The blank first item stands for "no filter", because AggiornaGriglia adds the state
        ' condition only for non-empty text.
        Stato.Text = ""
        Stato.Items.Clear()
        Stato.Items.Add("")

        g_Comando = "Select * From TabellaDatiCombo Where RiferimentoCombo = @RiferimentoCombo ORDER BY NumeroRiga"
        Comando.CommandText = g_Comando
        If CodiceSchedaAssistenza.Text = "INT" Then
            Comando.Parameters.AddWithValue("@RiferimentoCombo", "F_SchedaAssistenza_Stati_" & CodiceSchedaAssistenza.Text)
        Else
            Comando.Parameters.AddWithValue("@RiferimentoCombo", "F_SchedaAssistenza_StatiAvanzamento_" & CodiceSchedaAssistenza.Text)
        End If
        Comando.Connection = ConnessioneDB
        Rs = Comando.ExecuteReader
        If Rs.HasRows Then
            Do While Rs.Read()
                ' Empty descriptions are skipped, so the blank entry stays the only empty one.
                If Rs("Descrizione") <> "" Then
                    Stato.Items.Add(Rs("Descrizione"))
                End If
            Loop
        End If
        Rs.Close()

        ' A count of 1 means only the blank item is there, i.e. no configured phases, so repairs
        ' get the five defaults. An intervention list with no configured states stays with the
        ' blank item alone.
        If CodiceSchedaAssistenza.Text <> "INT" And Stato.Items.Count = 1 Then
            Stato.Items.Add("Accettato")
            Stato.Items.Add("Preso in carico")
            Stato.Items.Add("In riparazione")
            Stato.Items.Add("Riparato")
            Stato.Items.Add("Riconsegnato")
        End If
        On Error GoTo 0
    End Sub

    Public Sub CaricaComboIncaricati()
        On Error Resume Next

        Dim Comando As New MySqlCommand
        Dim Rs As MySqlDataReader
        Dim Appoggio As String

        ' The chosen or typed operator survives the refill; the text is put back even if it is no
        ' longer in the list.
        Appoggio = Incaricato.Text
        Incaricato.Text = ""
        Incaricato.Items.Clear()
        Incaricato.Items.Add("")

        ' The same operator list serves both types, unlike the states.
        g_Comando = "Select * From TabellaDatiCombo Where RiferimentoCombo = 'F_SchedaAssistenza_Incaricati' ORDER BY NumeroRiga"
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
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Elenco delle schede del tipo scelto con i filtri della finestra. Colonne in posizione fissa,
    ''' lette dalle esportazioni: 0 Indice, 1 IndiceAnagrafica e 2 Codice (nascoste), 3 N°, 4 Data,
    ''' 5 Codice cliente, 6 Ragione sociale, 7-9 importi, 10 Stato, solo per gli interventi 11 Data
    ''' intervento e 12 Destinazione.
    ''' </summary>
    Public Sub AggiornaGriglia()
        Dim Accoda As String

        ' Returns while Load or a type change is still preparing the lists.
        If NonAggiornareGriglia = True Then Exit Sub

        ' The grid is hidden while it is rebuilt. Unbinding and ColumnCount = 0 drop the columns
        ' of the previous reading, which are built again below, so nothing from the other type is
        ' left over.
        Griglia.Visible = False
        Griglia.DataSource = Nothing
        Griglia.RowCount = 1
        Griglia.CurrentCell = Nothing
        Griglia.ColumnCount = 0
        Griglia.Refresh()
        ' Without automatic columns, only the thirteen columns built below appear, even though the
        ' query selects every field.
        Griglia.AutoGenerateColumns = False

        ' "Indice > 0" is a fixed first condition, so each later filter can simply be appended
        ' with "and". The type always comes in as a parameter.
        Accoda = "Select * From TabellaSchedaAssistenza WHERE Indice > 0 and CodiceSchedaAssistenza = @CodiceSchedaAssistenza "

        ' Val keeps only a leading number: "12a" gives 12, while text with no leading digits gives
        ' 0 and adds no filter.
        If Val(NumeroDocumento.Text) <> 0 Then
            Accoda = Accoda + " and NumeroSchedaAssistenza = " & Val(NumeroDocumento.Text) & " "
        End If

        ' Each bound applies only when IsDateCris accepts the text, and both bounds are inclusive.
        ' An empty or invalid "Al" leaves the range open at the top.
        If IsDateCris(Dal.Text) Then Accoda = Accoda + " and DataSchedaAssistenza >= '" & ConvertiInDataPerDBMySQL(DateValue(Dal.Text)) & "' "
        If IsDateCris(Al.Text) Then Accoda = Accoda + " and DataSchedaAssistenza <= '" & ConvertiInDataPerDBMySQL(DateValue(Al.Text)) & "' "
        If IsDateCris(DalIntervento.Text) Then Accoda = Accoda + " and DataInterventoRiparazione >= '" & ConvertiInDataPerDBMySQL(DateValue(DalIntervento.Text)) & "' "
        If IsDateCris(AlIntervento.Text) Then Accoda = Accoda + " and DataInterventoRiparazione <= '" & ConvertiInDataPerDBMySQL(DateValue(AlIntervento.Text)) & "' "

        ' Cliente: l'anagrafica scelta (ricerca, partita iva, codice fiscale) oppure il testo scritto.
        If Val(IndiceAnagrafica.Text) <> 0 Then
            ' A chosen client record wins: its index filters exactly and the four text fields are
            ' ignored even if filled. Otherwise each filled field adds a LIKE on %text%, so "ros"
            ' matches "Rossi Srl". The test trims the text, but the parameter keeps its spaces.
            Accoda = Accoda + " and IndiceAnagrafica = " & Val(IndiceAnagrafica.Text) & " "
        Else
            If Trim(CodiceAnagrafica.Text) <> "" Then Accoda = Accoda + " and CodiceAnagrafica like @CodiceAnagrafica "
            If Trim(RagioneSociale.Text) <> "" Then Accoda = Accoda + " and RagioneSociale like @RagioneSociale "
            If Trim(PartitaIva.Text) <> "" Then Accoda = Accoda + " and PartitaIva like @PartitaIva "
            If Trim(CodiceFiscale.Text) <> "" Then Accoda = Accoda + " and CodiceFiscale like @CodiceFiscale "
        End If

        ' The destination conditions follow the same %text% rule and apply only to interventions,
        ' matching the visible group box.
        If CodiceSchedaAssistenza.Text = "INT" Then
            If Trim(CodiceDestinazione.Text) <> "" Then Accoda = Accoda + " and CodiceDestinazione like @CodiceDestinazione "
            If Trim(RagioneSocialeDestinazione.Text) <> "" Then Accoda = Accoda + " and RagioneSocialeDestinazione like @RagioneSocialeDestinazione "
            If Trim(IndirizzoDestinazione.Text) <> "" Then Accoda = Accoda + " and IndirizzoDestinazione like @IndirizzoDestinazione "
            If Trim(CapDestinazione.Text) <> "" Then Accoda = Accoda + " and CapDestinazione like @CapDestinazione "
            If Trim(ComuneDestinazione.Text) <> "" Then Accoda = Accoda + " and ComuneDestinazione like @ComuneDestinazione "
            If Trim(ProvinciaDestinazione.Text) <> "" Then Accoda = Accoda + " and ProvinciaDestinazione like @ProvinciaDestinazione "
            If Trim(StatoDestinazione.Text) <> "" Then Accoda = Accoda + " and StatoDestinazione like @StatoDestinazione "
            If Trim(TelefonoDestinazione.Text) <> "" Then Accoda = Accoda + " and TelefonoDestinazione like @TelefonoDestinazione "
        End If

        ' Lo stato di un intervento è StatoIntervento, quello di una riparazione la fase di avanzamento.
        If Stato.Text <> "" Then
            If CodiceSchedaAssistenza.Text = "INT" Then
                ' Both the state and the operator use equality, so the text must match the stored
                ' value exactly, as the list entries do.
                Accoda = Accoda + " and StatoIntervento = @Stato "
            Else
                Accoda = Accoda + " and DicituraAvanzamentoRiparazione = @Stato "
            End If
        End If
        If Incaricato.Text <> "" Then Accoda = Accoda + " and Incaricato = @Incaricato "

        ' "Solo non fatturati" counts NULL as not invoiced, so cards that were never marked still
        ' appear.
        If SoloFatturati.Checked = True Then Accoda = Accoda + " and Fatturato = 1 "
        If SoloNonFatturati.Checked = True Then Accoda = Accoda + " and (Fatturato = 0 or Fatturato IS NULL) "

        ' Articolo: schede che hanno almeno una riga con quel codice / descrizione.
        If Trim(CodiceArticolo.Text) <> "" Or Trim(DescrizioneArticolo.Text) <> "" Then
            ' The subquery keeps a card when at least one of its rows matches every filled article
            ' filter. Code "AB" together with description "vite" therefore needs a single row that
            ' has both.
            Accoda = Accoda + " and Indice IN (Select IndiceSchedaAssistenza From TabellaRigheSchedaAssistenza Where Indice > 0 "
            If Trim(CodiceArticolo.Text) <> "" Then Accoda = Accoda + " and Codice like @CodiceArticolo "
            If Trim(DescrizioneArticolo.Text) <> "" Then Accoda = Accoda + " and Descrizione like @DescrizioneArticolo "
            Accoda = Accoda + ") "
        End If

        ' Newest first, and cards with the same date are ordered by number, highest first.
        Accoda = Accoda + " ORDER BY DataSchedaAssistenza DESC, NumeroSchedaAssistenza DESC "

        Try
            Dim Data3 As New DataSet
            Dim adp4 As New MySqlDataAdapter(Accoda, ConnessioneDB)
            ' Every parameter is always added, even when its condition is not in the SQL;
            ' parameters the text never mentions are simply not used.
            With adp4.SelectCommand.Parameters
                .AddWithValue("@CodiceSchedaAssistenza", CodiceSchedaAssistenza.Text)
                .AddWithValue("@CodiceAnagrafica", "%" & CodiceAnagrafica.Text & "%")
                .AddWithValue("@RagioneSociale", "%" & RagioneSociale.Text & "%")
                .AddWithValue("@PartitaIva", "%" & PartitaIva.Text & "%")
                .AddWithValue("@CodiceFiscale", "%" & CodiceFiscale.Text & "%")
                .AddWithValue("@CodiceDestinazione", "%" & CodiceDestinazione.Text & "%")
                .AddWithValue("@RagioneSocialeDestinazione", "%" & RagioneSocialeDestinazione.Text & "%")
                .AddWithValue("@IndirizzoDestinazione", "%" & IndirizzoDestinazione.Text & "%")
                .AddWithValue("@CapDestinazione", "%" & CapDestinazione.Text & "%")
                .AddWithValue("@ComuneDestinazione", "%" & ComuneDestinazione.Text & "%")
                .AddWithValue("@ProvinciaDestinazione", "%" & ProvinciaDestinazione.Text & "%")
                .AddWithValue("@StatoDestinazione", "%" & StatoDestinazione.Text & "%")
                .AddWithValue("@TelefonoDestinazione", "%" & TelefonoDestinazione.Text & "%")
                .AddWithValue("@Stato", Stato.Text)
                .AddWithValue("@Incaricato", Incaricato.Text)
                .AddWithValue("@CodiceArticolo", "%" & CodiceArticolo.Text & "%")
                .AddWithValue("@DescrizioneArticolo", "%" & DescrizioneArticolo.Text & "%")
            End With
            adp4.Fill(Data3, "TabellaSchedaAssistenza")

            Dim ColonnaIndice As New DataGridViewTextBoxColumn
            ColonnaIndice.DataPropertyName = "Indice"
            ColonnaIndice.HeaderText = "Indice"
            ColonnaIndice.Name = "Indice"

            Dim ColonnaIndiceAnagrafica As New DataGridViewTextBoxColumn
            ColonnaIndiceAnagrafica.DataPropertyName = "IndiceAnagrafica"
            ColonnaIndiceAnagrafica.HeaderText = "IndiceAnagrafica"
            ColonnaIndiceAnagrafica.Name = "IndiceAnagrafica"

            Dim ColonnaCodice As New DataGridViewTextBoxColumn
            ColonnaCodice.DataPropertyName = "CodiceSchedaAssistenza"
            ColonnaCodice.HeaderText = "Codice"
            ColonnaCodice.Name = "CodiceSchedaAssistenza"

            Dim ColonnaNumero As New DataGridViewTextBoxColumn
            ColonnaNumero.DataPropertyName = "NumeroSchedaAssistenza"
            ColonnaNumero.HeaderText = "N°"
            ColonnaNumero.Name = "NumeroSchedaAssistenza"
            ColonnaNumero.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ' Number and date take the back colour of the Indice box, which sets them apart from
            ' the other columns.
            ColonnaNumero.DefaultCellStyle.BackColor = Indice.BackColor
            ColonnaNumero.Width = 50

            Dim ColonnaData As New DataGridViewTextBoxColumn
            ColonnaData.DataPropertyName = "DataSchedaAssistenza"
            ColonnaData.HeaderText = "Data"
            ColonnaData.Name = "DataSchedaAssistenza"
            ColonnaData.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ColonnaData.DefaultCellStyle.BackColor = Indice.BackColor
            ' "d" is the short date pattern of the current culture.
            ColonnaData.DefaultCellStyle.Format = "d"
            ColonnaData.Width = 80

            Dim ColonnaCodiceAnagrafica As New DataGridViewTextBoxColumn
            ColonnaCodiceAnagrafica.DataPropertyName = "CodiceAnagrafica"
            ColonnaCodiceAnagrafica.HeaderText = "Codice"
            ColonnaCodiceAnagrafica.Name = "CodiceAnagrafica"
            ColonnaCodiceAnagrafica.Width = 70

            Dim ColonnaRagioneSociale As New DataGridViewTextBoxColumn
            ColonnaRagioneSociale.DataPropertyName = "RagioneSociale"
            ColonnaRagioneSociale.HeaderText = "Cliente"
            ColonnaRagioneSociale.Name = "RagioneSociale"
            ColonnaRagioneSociale.Width = 250
            ' Fill mode lets the client column take the width the fixed columns leave free.
            ColonnaRagioneSociale.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            Dim ColonnaImponibile As New DataGridViewTextBoxColumn
            ColonnaImponibile.DataPropertyName = "TotaleImponibile"
            ColonnaImponibile.HeaderText = "Imponibile"
            ColonnaImponibile.Name = "TotaleImponibile"
            ColonnaImponibile.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' The three amount columns share the g_FormatoNumeri format.
            ColonnaImponibile.DefaultCellStyle.Format = g_FormatoNumeri
            ColonnaImponibile.Width = 80

            Dim ColonnaIva As New DataGridViewTextBoxColumn
            ColonnaIva.DataPropertyName = "TotaleIva"
            ColonnaIva.HeaderText = "Iva"
            ColonnaIva.Name = "TotaleIva"
            ColonnaIva.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ColonnaIva.DefaultCellStyle.Format = g_FormatoNumeri
            ColonnaIva.Width = 70

            Dim ColonnaTotale As New DataGridViewTextBoxColumn
            ColonnaTotale.DataPropertyName = "TotaleDocumento"
            ColonnaTotale.HeaderText = "Totale"
            ColonnaTotale.Name = "TotaleDocumento"
            ColonnaTotale.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ColonnaTotale.DefaultCellStyle.Format = g_FormatoNumeri
            ColonnaTotale.Width = 80

            Dim ColonnaStato As New DataGridViewTextBoxColumn
            ' The state column is bound to the same field the state filter uses for this type.
            If CodiceSchedaAssistenza.Text = "INT" Then
                ColonnaStato.DataPropertyName = "StatoIntervento"
            Else
                ColonnaStato.DataPropertyName = "DicituraAvanzamentoRiparazione"
            End If
            ColonnaStato.HeaderText = "Stato"
            ColonnaStato.Name = "Stato"
            ColonnaStato.Width = 110

            Dim ColonnaDataIntervento As New DataGridViewTextBoxColumn
            ColonnaDataIntervento.DataPropertyName = "DataInterventoRiparazione"
            ColonnaDataIntervento.HeaderText = "Data Int."
            ColonnaDataIntervento.Name = "DataInterventoRiparazione"
            ColonnaDataIntervento.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ColonnaDataIntervento.DefaultCellStyle.Format = "d"
            ColonnaDataIntervento.Width = 80

            Dim ColonnaDestinazione As New DataGridViewTextBoxColumn
            ColonnaDestinazione.DataPropertyName = "RagioneSocialeDestinazione"
            ColonnaDestinazione.HeaderText = "Destinazione"
            ColonnaDestinazione.Name = "RagioneSocialeDestinazione"
            ColonnaDestinazione.Width = 180

            ' The positions are fixed: Griglia_Click reads column 0, the code below hides columns
            ' by index, and the exports read them by position. A column inserted earlier would
            ' shift all of them.
            Griglia.Columns.Insert(0, ColonnaIndice)
            Griglia.Columns.Insert(1, ColonnaIndiceAnagrafica)
            Griglia.Columns.Insert(2, ColonnaCodice)
            Griglia.Columns.Insert(3, ColonnaNumero)
            Griglia.Columns.Insert(4, ColonnaData)
            Griglia.Columns.Insert(5, ColonnaCodiceAnagrafica)
            Griglia.Columns.Insert(6, ColonnaRagioneSociale)
            Griglia.Columns.Insert(7, ColonnaImponibile)
            Griglia.Columns.Insert(8, ColonnaIva)
            Griglia.Columns.Insert(9, ColonnaTotale)
            Griglia.Columns.Insert(10, ColonnaStato)
            Griglia.Columns.Insert(11, ColonnaDataIntervento)
            Griglia.Columns.Insert(12, ColonnaDestinazione)

            Griglia.DataSource = Data3.Tables("TabellaSchedaAssistenza").DefaultView

        Catch ex As Exception
            ' A failed query only shows its message. The grid may then have few or no columns, and
            ' the next block is skipped.
            MessageBox.Show(ex.Message)
        End Try

        ' More than 12 columns means all thirteen were inserted. Only then are the index-based
        ' hiding and the sort settings applied.
        If Griglia.ColumnCount > 12 Then
            Griglia.Columns(0).Visible = False
            Griglia.Columns(1).Visible = False
            Griglia.Columns(2).Visible = False
            ' Data intervento e destinazione sono dei soli interventi esterni.
            Griglia.Columns(11).Visible = (CodiceSchedaAssistenza.Text = "INT")
            Griglia.Columns(12).Visible = (CodiceSchedaAssistenza.Text = "INT")

            ' With sorting off, the order stays the one from ORDER BY.
            For NumeroColonna = 0 To Griglia.ColumnCount - 1
                Griglia.Columns(NumeroColonna).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        End If

        Griglia.Visible = True
        ' No row starts selected, so a card is opened only after the user picks a row.
        Griglia.ClearSelection()
    End Sub

    Private Sub Griglia_Click(sender As System.Object, e As System.EventArgs) Handles Griglia.Click
        ' Errors here, such as having no current row, are skipped.
        On Error Resume Next
        If Griglia.SelectedRows.Count = 0 Or Griglia.ColumnCount <= 1 Then Exit Sub
        ' Column 0 is the hidden Indice of the card; its formatted text is what the double click
        ' reads back.
        Indice.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(0).FormattedValue
        On Error GoTo 0
    End Sub

    Private Sub Griglia_DoubleClick(sender As Object, e As System.EventArgs) Handles Griglia.DoubleClick
        ' La scheda si riapre da capo e carica g_IndiceSchedaAssistenza nel suo Load.
        If Val(Indice.Text) <> 0 Then
            g_IndiceSchedaAssistenza = Val(Indice.Text)
            ' Closing first means a card that is already open is replaced, not just brought to the
            ' front.
            F_SchedaAssistenza.Close()
            F_SchedaAssistenza.Show()
        End If
    End Sub

    Private Sub Griglia_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Griglia.KeyDown
        ' Enter is swallowed, so the grid does not move to the next row, and the card in Indice
        ' stays the one the user picked.
        If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True
    End Sub

    Private Sub Griglia_SelectionChanged(sender As Object, e As System.EventArgs) Handles Griglia.SelectionChanged
        If Griglia.SelectedRows.Count > 0 Then
            ' Selection changes made with the keyboard or by code update Indice the same way a
            ' click does; the handler ignores its arguments. With no selection Indice is emptied,
            ' so a double click opens nothing.
            Griglia_Click("", Me.AcceptButton)
        Else
            Indice.Text = ""
        End If
    End Sub

End Class
