' Keeps TabellaProgrammazioneInterventi up to date through a grid and a row of entry fields.
' Clients and destinations come from DataSetGenericoDiAppoggio in memory, intervention
' descriptions from TabellaDatiCombo, and the grid rows from a fresh query on each
' AggiornaGriglia. Clicking a row copies its cells into the fields and sets IndiceSelezione, which
' turns Inserisci into an update button. Column 8 or the Delete key calls Cancella. After every
' save or delete, the grid is reloaded, the fields are cleared, and F_InterventiProgrammati is
' flagged to refresh. Two form flags control event re-entry while a row is loaded or deleted.
Imports MySql.Data.MySqlClient

''' <summary>
''' Programmazione degli interventi periodici (TabellaProgrammazioneInterventi): per ogni cliente e
''' destinazione il mese, la descrizione e la cadenza (Annuale, Biennale, Triennale) da cui
''' F_InterventiProgrammati.AggiornaSituazioneInterventiProgrammati genera le visite. Costruita come
''' F_TabellaAutomezzi (griglia, campi in riga, Inserisci/Modifica, cancellazione dalla griglia).
''' </summary>
Public Class F_ProgrammazioneInterventi

    ''' <summary>
    ''' Set to True after a delete from column 8. It makes Griglia_Click only clear the selection
    ''' until the next MouseDown resets it, so a click raised without the mouse, such as through
    ''' Griglia_SelectionChanged, loads nothing.
    ''' </summary>
    Private NoGrigliaClick As Boolean
    ''' <summary>
    ''' True only while Griglia_Click sets the client. It stops RagioneSociale_SelectedIndexChanged
    ''' from reloading destinations and proposing the default one.
    ''' </summary>
    Private NonCaricareDestinazioni As Boolean

    Private Sub F_ProgrammazioneInterventi_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        On Error Resume Next

        ' Also closes the print preview that may have been opened from this form. Errors are
        ' ignored.
        ChiudiForm(F_AnteprimaDiStampa)

        On Error GoTo 0
    End Sub

    Private Sub F_ProgrammazioneInterventi_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)
        If g_IconaFormImposta Then
            Me.Icon = g_IconaForm
        End If

        Me.Text = "BelneNix    -    Programmazione Interventi"

        Dim toolTip1 As New ToolTip()
        toolTip1.SetToolTip(Me.ConfiguraDescrizioneInterventoProgrammato, "Configura descrizioni interventi programmati")

        Griglia.DefaultCellStyle.Font = New Font("Arial", 9.0, FontStyle.Regular)
        Griglia.DefaultCellStyle.ForeColor = Color.Black

        ' The combos are loaded before the grid, so the client and description lists are ready
        ' before a row can be clicked.
        CaricaComboRagioneSociale()
        CaricaComboDescrizioneInterventoProgrammato()

        AggiornaGriglia()

        RagioneSociale.Focus()

    End Sub

    ''' <summary>
    ''' Clienti attivi (DataSetGenericoDiAppoggio), in due combo parallele: ragione sociale e indice.
    ''' </summary>
    Sub CaricaComboRagioneSociale()
        RagioneSociale.Items.Clear()
        IndiceAnagrafica.Items.Clear()

        ' Active clients only (Indice > 0, Cliente = '1'), sorted by name. Names and indexes go
        ' into two combos in the same order, so one SelectedIndex maps a name to its Indice.
        Dim Righe() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Indice > 0 and Cliente = '1'", "RagioneSociale")
        For Each Riga As DataRow In Righe
            RagioneSociale.Items.Add(Riga("RagioneSociale").ToString)
            IndiceAnagrafica.Items.Add(Riga("Indice").ToString)
        Next
    End Sub

    ''' <summary>
    ''' Destinazioni del cliente scelto, descritte come "ragione sociale - indirizzo, comune (pr)";
    ''' la prima voce vuota vuol dire la sede del cliente.
    ''' </summary>
    Sub CaricaComboDestinazioni()
        DescrizioneDestinazione.Items.Clear()
        IndiceDestinazione.Items.Clear()
        ' Position 0 is always the blank entry with index "0", meaning the client's own site. It
        ' is added even when no client is chosen.
        DescrizioneDestinazione.Items.Add("")
        IndiceDestinazione.Items.Add("0")

        If Val(IndiceAnagrafica.Text) = 0 Then Exit Sub

        ' The destinations of the chosen client, sorted by name, again in two combos kept in step
        ' by position.
        Dim Righe() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaDestinazioniAnagrafica").Select("IndiceAnagrafica = " & Val(IndiceAnagrafica.Text), "RagioneSocialeDestinazione")
        For Each Riga As DataRow In Righe
            DescrizioneDestinazione.Items.Add(DescriviDestinazione(Riga))
            IndiceDestinazione.Items.Add(Riga("Indice").ToString)
        Next
    End Sub

    Function DescriviDestinazione(ByVal Riga As DataRow) As String
        Dim Testo As String = Riga("RagioneSocialeDestinazione").ToString
        If Riga("IndirizzoDestinazione").ToString <> "" Then Testo = Testo & " - " & Riga("IndirizzoDestinazione").ToString
        If Riga("ComuneDestinazione").ToString <> "" Then Testo = Testo & ", " & Riga("ComuneDestinazione").ToString
        If Riga("ProvinciaDestinazione").ToString <> "" Then Testo = Testo & " (" & Riga("ProvinciaDestinazione").ToString & ")"
        Return Testo
    End Function

    Sub CaricaComboDescrizioneInterventoProgrammato()
        Dim Comando As New MySqlCommand
        Dim Rs As MySqlDataReader
        Dim Appoggio As String

        ' The text typed or chosen is saved before Items.Clear and put back at the end, so
        ' reloading the list does not empty the field.
        Appoggio = DescrizioneInterventoProgrammato.Text
        DescrizioneInterventoProgrammato.Items.Clear()

        g_Comando = "Select * From TabellaDatiCombo Where RiferimentoCombo = 'F_ProgrammazioneInterventi_DescrizioneInterventoProgrammato' ORDER BY NumeroRiga"
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Rs = Comando.ExecuteReader
        If Rs.HasRows Then
            Do While Rs.Read()
                ' Blank descriptions in TabellaDatiCombo are skipped.
                If Rs("Descrizione") <> "" Then
                    DescrizioneInterventoProgrammato.Items.Add(Rs("Descrizione"))
                End If
            Loop
        End If
        Rs.Close()

        DescrizioneInterventoProgrammato.Text = Appoggio
    End Sub

    Sub AggiornaGriglia()
        Dim comm As String

        ' The grid stays hidden while it is unbound and its columns are rebuilt, then is shown
        ' again at the end, whether or not the query succeeded.
        Griglia.Visible = False

        Griglia.DataSource = Nothing

        Griglia.RowCount = 1
        Griglia.CurrentCell = Nothing
        Griglia.ColumnCount = 0
        Griglia.Refresh()

        ' Without AutoGenerateColumns, only the nine columns defined below appear, not one column
        ' for each field of the SELECT *.
        Griglia.AutoGenerateColumns = False

        comm = "Select * From TabellaProgrammazioneInterventi WHERE Indice > 0 ORDER BY RagioneSociale, Indice"
        Try

            Dim dataset As New DataSet
            Dim data As New MySqlDataAdapter(comm, ConnessioneDB)

            data.Fill(dataset, "TabellaProgrammazioneInterventi")

            ' Each visible column is sized from the entry control of the same field plus this 1
            ' pixel. Resizing a field on the form also resizes its grid column.
            Dim DaModificare As Integer = 1

            Dim Indice As New DataGridViewTextBoxColumn
            Indice.DataPropertyName = "Indice"
            Indice.HeaderText = "Indice"
            Indice.Name = "Indice"

            Dim IndiceAnagraficaColonna As New DataGridViewTextBoxColumn
            IndiceAnagraficaColonna.DataPropertyName = "IndiceAnagrafica"
            IndiceAnagraficaColonna.HeaderText = "IndiceAnagrafica"
            IndiceAnagraficaColonna.Name = "IndiceAnagrafica"

            Dim IndiceDestinazioneColonna As New DataGridViewTextBoxColumn
            IndiceDestinazioneColonna.DataPropertyName = "IndiceDestinazione"
            IndiceDestinazioneColonna.HeaderText = "IndiceDestinazione"
            IndiceDestinazioneColonna.Name = "IndiceDestinazione"

            Dim RagioneSocialeColonna As New DataGridViewTextBoxColumn
            RagioneSocialeColonna.DataPropertyName = "RagioneSociale"
            RagioneSocialeColonna.HeaderText = "Cliente"
            RagioneSocialeColonna.Name = "RagioneSociale"
            RagioneSocialeColonna.Width = Me.RagioneSociale.Width + DaModificare

            Dim DestinazioneColonna As New DataGridViewTextBoxColumn
            DestinazioneColonna.DataPropertyName = "DescrizioneDestinazione"
            DestinazioneColonna.HeaderText = "Destinazione"
            DestinazioneColonna.Name = "DescrizioneDestinazione"
            DestinazioneColonna.Width = Me.DescrizioneDestinazione.Width + DaModificare

            Dim MeseColonna As New DataGridViewTextBoxColumn
            MeseColonna.DataPropertyName = "Mese"
            MeseColonna.HeaderText = "Mese"
            MeseColonna.Name = "Mese"
            MeseColonna.Width = Me.Mese.Width + DaModificare

            Dim DescrizioneColonna As New DataGridViewTextBoxColumn
            DescrizioneColonna.DataPropertyName = "DescrizioneInterventoProgrammato"
            DescrizioneColonna.HeaderText = "Intervento"
            DescrizioneColonna.Name = "DescrizioneInterventoProgrammato"
            ' The intervention column spans both the description combo and the configure button
            ' beside it.
            DescrizioneColonna.Width = Me.DescrizioneInterventoProgrammato.Width + Me.ConfiguraDescrizioneInterventoProgrammato.Width + DaModificare

            Dim CadenzaColonna As New DataGridViewTextBoxColumn
            CadenzaColonna.DataPropertyName = "Cadenza"
            CadenzaColonna.HeaderText = "Cadenza"
            CadenzaColonna.Name = "Cadenza"
            CadenzaColonna.Width = Me.Cadenza.Width + DaModificare

            Dim BottoneDataGriditem As New DataGridViewImageColumn
            BottoneDataGriditem.Image = PulsantePerImmagine.Image
            BottoneDataGriditem.DataPropertyName = ""
            BottoneDataGriditem.HeaderText = ""
            BottoneDataGriditem.Name = ""
            BottoneDataGriditem.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ' Unbound image column that shows the delete picture in every row and fills the
            ' remaining width.
            BottoneDataGriditem.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            ' Posizioni fisse, lette per numero da Griglia_Click e Griglia_CellMouseMove: 0 Indice,
            ' 1 IndiceAnagrafica, 2 IndiceDestinazione (nascoste), 3 Cliente, 4 Destinazione, 5 Mese,
            ' 6 Intervento, 7 Cadenza, 8 cancellazione.
            Griglia.Columns.Insert(0, Indice)
            Griglia.Columns.Insert(1, IndiceAnagraficaColonna)
            Griglia.Columns.Insert(2, IndiceDestinazioneColonna)
            Griglia.Columns.Insert(3, RagioneSocialeColonna)
            Griglia.Columns.Insert(4, DestinazioneColonna)
            Griglia.Columns.Insert(5, MeseColonna)
            Griglia.Columns.Insert(6, DescrizioneColonna)
            Griglia.Columns.Insert(7, CadenzaColonna)
            Griglia.Columns.Insert(8, BottoneDataGriditem)

            Griglia.DataSource = dataset.Tables("TabellaProgrammazioneInterventi").DefaultView

        Catch ex As Exception
            ' On a failed query, the message is shown and the grid keeps only the columns already
            ' inserted.
            MessageBox.Show(ex.Message)
        End Try

        ' More than 8 columns means all nine were inserted. The three index columns are then
        ' hidden and sorting is disabled.
        If Griglia.ColumnCount > 8 Then
            Griglia.Columns(0).Visible = False
            Griglia.Columns(1).Visible = False
            Griglia.Columns(2).Visible = False
            For NumeroColonna = 0 To Griglia.ColumnCount - 1
                Griglia.Columns(NumeroColonna).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        End If

        Griglia.Visible = True

        ' With no row selected, no row is loaded into the fields.
        Griglia.ClearSelection()
    End Sub

    Sub PulisciCampi()
        On Error Resume Next

        ' Emptying IndiceSelezione fires IndiceSelezione_TextChanged, which turns the button back
        ' into "Inserisci".
        IndiceSelezione.Text = ""

        ' Nothing toglie anche la voce scelta nelle liste dei clienti (Mono con "" la tiene)
        RagioneSociale.Text = Nothing
        IndiceAnagrafica.Text = Nothing
        CodiceAnagrafica.Text = ""
        ' The destination lists are emptied completely, without even the blank entry, until a
        ' client is chosen again.
        DescrizioneDestinazione.Items.Clear()
        IndiceDestinazione.Items.Clear()
        DescrizioneDestinazione.Text = ""
        IndiceDestinazione.Text = ""
        Mese.Text = ""
        DescrizioneInterventoProgrammato.Text = ""
        ' "Annuale" is the preset cadence for a new entry.
        Cadenza.Text = "Annuale"

        Griglia.ClearSelection()

        RagioneSociale.Focus()

        On Error GoTo 0
    End Sub

    Private Sub RagioneSociale_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles RagioneSociale.SelectedIndexChanged
        If RagioneSociale.SelectedIndex < 0 Then Exit Sub
        ' The client's index comes from the parallel combo at the same position, and
        ' CodiceAnagrafica from its row in TabellaAnagrafiche.
        IndiceAnagrafica.Text = IndiceAnagrafica.Items(RagioneSociale.SelectedIndex)

        Dim Righe() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Indice = " & Val(IndiceAnagrafica.Text))
        If Righe.Count > 0 Then
            CodiceAnagrafica.Text = Righe(0)("Codice").ToString
        End If

        If NonCaricareDestinazioni = False Then
            CaricaComboDestinazioni()
            ' Si propone la destinazione predefinita del cliente.
            Dim Predefinite() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaDestinazioniAnagrafica").Select("IndiceAnagrafica = " & Val(IndiceAnagrafica.Text) & " and Predefinita = 1")
            If Predefinite.Count > 0 Then
                ' Both texts come from DescriviDestinazione, so the default matches a combo item.
                ' Selecting that item fires DescrizioneDestinazione_SelectedIndexChanged, which
                ' sets IndiceDestinazione.
                DescrizioneDestinazione.Text = DescriviDestinazione(Predefinite(0))
            Else
                ' With no default destination, the blank entry is chosen, which gives
                ' IndiceDestinazione "0" (the client's site).
                DescrizioneDestinazione.SelectedIndex = 0
            End If
        End If
    End Sub

    Private Sub DescrizioneDestinazione_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles DescrizioneDestinazione.SelectedIndexChanged
        If DescrizioneDestinazione.SelectedIndex < 0 Then Exit Sub
        ' The matching index is picked by position from the parallel combo.
        IndiceDestinazione.Text = IndiceDestinazione.Items(DescrizioneDestinazione.SelectedIndex)
    End Sub

    Private Sub ConfiguraDescrizioneInterventoProgrammato_Click(sender As Object, e As System.EventArgs) Handles ConfiguraDescrizioneInterventoProgrammato.Click
        On Error Resume Next
        ' The combo editor is disposed so a fresh instance opens. Errors are ignored in case there
        ' is nothing to dispose.
        F_DatiCombo.Dispose()
        On Error GoTo 0
        F_DatiCombo.LabelTitolo.Text = "Descrizioni Interventi Programmati"
        ' The same key used by the SELECT in CaricaComboDescrizioneInterventoProgrammato. It is
        ' set only while the editor is open, then cleared, and the list is reloaded with the
        ' current text kept.
        g_RiferimentoCombo = "F_ProgrammazioneInterventi_DescrizioneInterventoProgrammato"
        F_DatiCombo.ShowDialog()
        g_RiferimentoCombo = ""
        CaricaComboDescrizioneInterventoProgrammato()
    End Sub

    Private Sub Griglia_Click(sender As Object, e As System.EventArgs) Handles Griglia.Click
        On Error Resume Next

        ' Does nothing when no row is selected or the grid has not been built.
        If Griglia.SelectedRows.Count = 0 Or Griglia.ColumnCount <= 1 Then
            Exit Sub
        End If

        If NoGrigliaClick Then
            Griglia.ClearSelection() : Exit Sub
        End If

        Dim PuntoCella As Point
        Dim Riga As Integer = Griglia.CurrentRow.Index

        ' Hidden column 0 holds the row's Indice. A nonzero value puts the form in update mode.
        IndiceSelezione.Text = Griglia.Rows(Riga).Cells(0).FormattedValue

        ' Cliente e destinazione salvati: la destinazione si riseleziona per indice.
        NonCaricareDestinazioni = True
        ' Setting the name selects the client and fires RagioneSociale_SelectedIndexChanged
        ' without loading destinations. The saved index then overwrites IndiceAnagrafica, so the
        ' stored client wins when two clients share a name.
        IndiceAnagrafica.Text = ""
        RagioneSociale.Text = Griglia.Rows(Riga).Cells(3).FormattedValue
        IndiceAnagrafica.Text = Griglia.Rows(Riga).Cells(1).FormattedValue
        NonCaricareDestinazioni = False
        CaricaComboDestinazioni()
        ' Selecting the saved index (0 for the client's site) moves the description combo to the
        ' same position. If that destination no longer exists, the saved description is shown as
        ' plain text instead.
        IndiceDestinazione.Text = Val(Griglia.Rows(Riga).Cells(2).FormattedValue)
        If IndiceDestinazione.SelectedIndex >= 0 Then
            DescrizioneDestinazione.SelectedIndex = IndiceDestinazione.SelectedIndex
        Else
            DescrizioneDestinazione.Text = Griglia.Rows(Riga).Cells(4).FormattedValue
        End If

        Mese.Text = Griglia.Rows(Riga).Cells(5).FormattedValue
        DescrizioneInterventoProgrammato.Text = Griglia.Rows(Riga).Cells(6).FormattedValue
        Cadenza.Text = Griglia.Rows(Riga).Cells(7).FormattedValue

        NoGrigliaClick = False

        PuntoCella = Griglia.CurrentCellAddress
        ' A click in column 8 deletes the row just loaded, because Cancella reads IndiceSelezione
        ' and the fields filled above.
        If PuntoCella.X = 8 Then
            Cancella()
            NoGrigliaClick = True
            Exit Sub
        End If

        On Error GoTo 0
    End Sub

    Private Sub Griglia_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Griglia.CellMouseLeave
        Cursor = Cursors.Default
    End Sub

    Private Sub Griglia_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Griglia.CellMouseMove
        ' The hand cursor marks only the delete column.
        If e.ColumnIndex = 8 Then
            Cursor = Cursors.Hand
        Else
            Cursor = Cursors.Default
        End If
    End Sub

    Private Sub Griglia_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Griglia.MouseDown
        NoGrigliaClick = False
    End Sub

    Private Sub Griglia_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Griglia.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' Esc (ASCII 27) clears the fields and leaves update mode.
        If KeyAscii = 27 Then PulisciCampi()
    End Sub

    Private Sub Griglia_SelectionChanged(sender As Object, e As System.EventArgs) Handles Griglia.SelectionChanged
        If Griglia.SelectedRows.Count > 0 Then
            ' A selected row is loaded as if it had been clicked. With no row selected, the fields
            ' are cleared unless SelezioneInSpostamento reports that the selection is moving.
            ClickDaSelezione(Griglia, Sub() Griglia_Click("", AcceptButton))
        ElseIf Not SelezioneInSpostamento(Griglia) Then
            PulisciCampi()
        End If
    End Sub

    Private Sub Griglia_KeyDown(sender As Object, e As KeyEventArgs) Handles Griglia.KeyDown
        ' Enter is swallowed so it does not move to the next row. Delete removes the row currently
        ' loaded.
        If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True
        If e.KeyCode = Keys.Delete Then Cancella()
    End Sub

    Private Sub Inserisci_Click(sender As Object, e As System.EventArgs) Handles Inserisci.Click
        Dim Cmd As New MySqlCommand
        Dim Rs As MySqlDataReader
        Dim Destinazione() As DataRow = Nothing

        If Val(IndiceAnagrafica.Text) = 0 Then
            MsgBox("Attenzione, selezionare il cliente!", MsgBoxStyle.Critical)
            RagioneSociale.Focus()
            Exit Sub
        End If

        ' A zero from ConvertiMeseInNumero means the text is not a month.
        If ConvertiMeseInNumero(Mese.Text) = 0 Then
            MsgBox("Attenzione, selezionare il mese dell'intervento!", MsgBoxStyle.Critical)
            Mese.Focus()
            Exit Sub
        End If

        If Trim(DescrizioneInterventoProgrammato.Text) = "" Then
            MsgBox("Attenzione, inserire la descrizione dell'intervento!", MsgBoxStyle.Critical)
            DescrizioneInterventoProgrammato.Focus()
            Exit Sub
        End If

        If Cadenza.Text = "" Then
            MsgBox("Attenzione, selezionare la cadenza dell'intervento!", MsgBoxStyle.Critical)
            Cadenza.Focus()
            Exit Sub
        End If

        ' I dati della destinazione si copiano nella programmazione, come li copia poi la visita.
        If Val(IndiceDestinazione.Text) <> 0 Then
            Destinazione = DataSetGenericoDiAppoggio.Tables("TabellaDestinazioniAnagrafica").Select("Indice = " & Val(IndiceDestinazione.Text))
        End If
        Dim RagioneSocialeDestinazione As String = ""
        Dim IndirizzoDestinazione As String = ""
        Dim CapDestinazione As String = ""
        Dim ComuneDestinazione As String = ""
        Dim ProvinciaDestinazione As String = ""
        Dim StatoDestinazione As String = ""
        Dim TelefonoDestinazione As String = ""
        Dim ZonaDestinazione As String = ""
        If Destinazione IsNot Nothing Then
            If Destinazione.Count > 0 Then
                RagioneSocialeDestinazione = Destinazione(0)("RagioneSocialeDestinazione").ToString
                IndirizzoDestinazione = Destinazione(0)("IndirizzoDestinazione").ToString
                CapDestinazione = Destinazione(0)("CapDestinazione").ToString
                ComuneDestinazione = Destinazione(0)("ComuneDestinazione").ToString
                ProvinciaDestinazione = Destinazione(0)("ProvinciaDestinazione").ToString
                StatoDestinazione = Destinazione(0)("StatoDestinazione").ToString
                TelefonoDestinazione = Destinazione(0)("TelefonoDestinazione").ToString
                ZonaDestinazione = Destinazione(0)("ZonaDestinazione").ToString
            End If
        End If

        ' The update path runs only when a row with Indice IndiceSelezione exists. With
        ' IndiceSelezione empty, Val gives 0 and the grid shows only Indice > 0, so a new entry is
        ' inserted.
        g_Comando = "Select Indice FROM TabellaProgrammazioneInterventi where indice = " & Val(IndiceSelezione.Text) & " "
        Cmd.CommandText = g_Comando
        Cmd.Connection = ConnessioneDB
        Rs = Cmd.ExecuteReader

        If Rs.HasRows Then
            ' Answering No closes the reader and leaves the table unchanged.
            If MsgBox("Attenzione modificare la programmazione selezionata?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Rs.Close()
                Exit Sub
            Else
                g_Comando = "UPDATE TabellaProgrammazioneInterventi SET "
                g_Comando = g_Comando & "IndiceAnagrafica = " & Val(IndiceAnagrafica.Text) & ", "
                g_Comando = g_Comando & "CodiceAnagrafica = '" & ConvertiInStringa(CodiceAnagrafica.Text) & "', "
                g_Comando = g_Comando & "RagioneSociale = '" & ConvertiInStringa(RagioneSociale.Text) & "', "
                g_Comando = g_Comando & "IndiceDestinazione = " & Val(IndiceDestinazione.Text) & ", "
                g_Comando = g_Comando & "DescrizioneDestinazione = '" & ConvertiInStringa(DescrizioneDestinazione.Text) & "', "
                g_Comando = g_Comando & "RagioneSocialeDestinazione = '" & ConvertiInStringa(RagioneSocialeDestinazione) & "', "
                g_Comando = g_Comando & "IndirizzoDestinazione = '" & ConvertiInStringa(IndirizzoDestinazione) & "', "
                g_Comando = g_Comando & "CapDestinazione = '" & ConvertiInStringa(CapDestinazione) & "', "
                g_Comando = g_Comando & "ComuneDestinazione = '" & ConvertiInStringa(ComuneDestinazione) & "', "
                g_Comando = g_Comando & "ProvinciaDestinazione = '" & ConvertiInStringa(ProvinciaDestinazione) & "', "
                g_Comando = g_Comando & "StatoDestinazione = '" & ConvertiInStringa(StatoDestinazione) & "', "
                g_Comando = g_Comando & "TelefonoDestinazione = '" & ConvertiInStringa(TelefonoDestinazione) & "', "
                g_Comando = g_Comando & "ZonaDestinazione = '" & ConvertiInStringa(ZonaDestinazione) & "', "
                g_Comando = g_Comando & "Mese = '" & ConvertiInStringa(Mese.Text) & "', "
                g_Comando = g_Comando & "DescrizioneInterventoProgrammato = '" & ConvertiInStringa(DescrizioneInterventoProgrammato.Text) & "', "
                g_Comando = g_Comando & "Cadenza = '" & ConvertiInStringa(Cadenza.Text) & "' "
                g_Comando = g_Comando & "WHERE Indice = " & Val(IndiceSelezione.Text) & "; "

                If Not g_DisabilitaLogOperazioni Then ScriviLog(g_Utente, My.Computer.Name, Now, "Modifica programmazione intervento (" & RagioneSociale.Text & " - " & DescrizioneInterventoProgrammato.Text & ")", False)
            End If
        Else
            g_Comando = "INSERT INTO TabellaProgrammazioneInterventi (IndiceAnagrafica, CodiceAnagrafica, RagioneSociale, IndiceDestinazione, DescrizioneDestinazione, RagioneSocialeDestinazione, IndirizzoDestinazione, CapDestinazione, ComuneDestinazione, ProvinciaDestinazione, StatoDestinazione, TelefonoDestinazione, ZonaDestinazione, Mese, DescrizioneInterventoProgrammato, Cadenza) "
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "" & Val(IndiceAnagrafica.Text) & ", "
            g_Comando = g_Comando & "'" & ConvertiInStringa(CodiceAnagrafica.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(RagioneSociale.Text) & "', "
            g_Comando = g_Comando & "" & Val(IndiceDestinazione.Text) & ", "
            g_Comando = g_Comando & "'" & ConvertiInStringa(DescrizioneDestinazione.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(RagioneSocialeDestinazione) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(IndirizzoDestinazione) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(CapDestinazione) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(ComuneDestinazione) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(ProvinciaDestinazione) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(StatoDestinazione) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(TelefonoDestinazione) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(ZonaDestinazione) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Mese.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(DescrizioneInterventoProgrammato.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Cadenza.Text) & "' "
            g_Comando = g_Comando & ");"

            If Not g_DisabilitaLogOperazioni Then ScriviLog(g_Utente, My.Computer.Name, Now, "Creazione programmazione intervento (" & RagioneSociale.Text & " - " & DescrizioneInterventoProgrammato.Text & ")", False)
        End If

        ' The reader must be closed before ExecuteNonQuery runs on the same connection.
        Rs.Close()

        Cmd.CommandText = g_Comando
        Cmd.Connection = ConnessioneDB
        Cmd.ExecuteNonQuery()
        Cmd.Dispose()

        ' Alla chiusura F_InterventiProgrammati rigenera le visite dalla programmazione.
        F_InterventiProgrammati.AggiornaGrigliaInterventiInActivated = True

        AggiornaGriglia()

        ' Clearing after the save returns the form to insert mode with the preset cadence.
        PulisciCampi()

    End Sub

    Sub Cancella()
        Dim Cmd As New MySqlCommand

        ' Works only on a row loaded through the grid. IndiceSelezione 0 or empty means nothing is
        ' selected.
        If Val(IndiceSelezione.Text) = 0 Then
            MsgBox("Attenzione selezionare la programmazione da cancellare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If MsgBox("Attenzione cancellare la programmazione selezionata?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        g_Comando = "DELETE from TabellaProgrammazioneInterventi where indice = " & Val(IndiceSelezione.Text) & ";"

        Cmd.CommandText = g_Comando
        Cmd.Connection = ConnessioneDB
        Cmd.ExecuteNonQuery()
        Cmd.Dispose()

        ' The log uses the client and description still shown in the fields, which is why
        ' PulisciCampi runs only at the end.
        If Not g_DisabilitaLogOperazioni Then ScriviLog(g_Utente, My.Computer.Name, Now, "Cancellazione programmazione intervento (" & RagioneSociale.Text & " - " & DescrizioneInterventoProgrammato.Text & ")", False)

        F_InterventiProgrammati.AggiornaGrigliaInterventiInActivated = True

        AggiornaGriglia()
        PulisciCampi()

    End Sub

    Private Sub IndiceSelezione_TextChanged(sender As Object, e As System.EventArgs) Handles IndiceSelezione.TextChanged
        On Error Resume Next

        ' IndiceSelezione drives the button. Zero gives "Inserisci" with the standard colour. Any
        ' other value gives "Modifica" on light yellow, the state Inserisci_Click turns into an
        ' UPDATE.
        If Val(IndiceSelezione.Text) = 0 Then
            Inserisci.Text = "Inserisci"
            Inserisci.UseVisualStyleBackColor = True
            Griglia.ClearSelection()
        Else
            Inserisci.Text = "Modifica"
            Inserisci.UseVisualStyleBackColor = True
            Inserisci.BackColor = Color.LightYellow
        End If
        On Error GoTo 0
    End Sub

    Private Sub Chiudi_Click(sender As System.Object, e As System.EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub

End Class
