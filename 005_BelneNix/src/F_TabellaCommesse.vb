' Maintains the TabellaCommesse table through a grid and a set of entry fields. AggiornaGriglia
' rebuilds the grid's fixed columns and binds it to a fresh query. A row click or a selection
' copies the row into the fields. Inserisci_Click, Cancella and CancellaTutto_Click write to the
' database and then reload both the grid and the shared dataset. IndiceSelezione is the state
' these steps share: blank or 0 means a new commessa, and any other value is the Indice of the row
' being edited. Header clicks store the chosen sort, and AggiornaGriglia reapplies it on the next
' rebuild.
Imports MySql.Data.MySqlClient

''' <summary>
''' Tabella delle commesse (TabellaCommesse: Codice, Descrizione, Annotazioni, Attiva), costruita come
''' F_TabellaAutomezzi. Dopo ogni modifica ricarica DataSetGenericoDiAppoggio("TabellaCommesse"), da cui
''' leggono F_Commessa, F_Documenti, F_InserimentoScadenza, F_RaggruppamentoDocumenti e F_SaldaPiuScadenze.
''' </summary>
Public Class F_TabellaCommesse

    ''' <summary>
    ''' Griglia_Click sets this after a delete started from the image column, so the click that
    ''' follows the grid reload only clears the selection and loads no row. Griglia_MouseDown clears
    ''' it at the next real mouse press.
    ''' </summary>
    Private NoGrigliaClick As Boolean

    Private Sub F_TabellaCommesse_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' F_AnteprimaDiStampa is closed along with this window, and On Error Resume Next keeps any
        ' error from that close from stopping this form's own closing.
        On Error Resume Next

        F_AnteprimaDiStampa.Close()

        On Error GoTo 0
    End Sub

    Private Sub F_TabellaCommesse_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        If g_IconaFormImposta Then
            Me.Icon = g_IconaForm
        End If

        Me.Text = "BelneNix    -    Tabella Commesse"

        Dim toolTip1 As New ToolTip()
        toolTip1.SetToolTip(Me.CancellaTutto, "Cancella tutte le commesse")

        Griglia.DefaultCellStyle.Font = New Font("Arial", 9.0, FontStyle.Regular)
        Griglia.DefaultCellStyle.ForeColor = Color.Black
        CaselleDiControlloGriglia(Griglia)

        ' The grid is built after its font, colour and CaselleDiControlloGriglia setup, so the new
        ' columns show with that default cell style.
        AggiornaGriglia()

        Codice.Focus()

    End Sub

    ''' <summary>
    ''' Rebuilds the grid from nothing on each call. It unbinds the grid, drops all columns, creates
    ''' six columns in a fixed order and binds them to a new query of the whole table. It then hides
    ''' Indice, blocks header sorting on the checkbox and image columns, and reapplies the saved
    ''' sort. The grid stays hidden until the end, so the half-built state never shows.
    ''' </summary>
    Sub AggiornaGriglia()
        Dim comm As String

        Griglia.Visible = False

        ' The old binding must be removed before rows and columns can be reset by hand.
        Griglia.DataSource = Nothing

        Griglia.RowCount = 1
        ' The current cell is cleared before the columns are removed, so dropping them does not
        ' have to move the current cell onto another column.
        Griglia.CurrentCell = Nothing
        Griglia.ColumnCount = 0
        Griglia.Refresh()

        ' Only the columns defined below appear; without this, every field of Select * would add a
        ' column of its own.
        Griglia.AutoGenerateColumns = False

        comm = "Select * From TabellaCommesse"
        Try

            Dim dataset As New DataSet
            Dim data As New MySqlDataAdapter(comm, ConnessioneDB)

            data.Fill(dataset, "TabellaCommesse")

            Dim Indice As New DataGridViewTextBoxColumn
            Indice.DataPropertyName = "Indice"
            Indice.HeaderText = "Indice"
            Indice.Name = "Indice"

            ' Each grid column is one pixel wider than the entry field above it, and the checkbox
            ' column three pixels wider, so the columns line up with Codice, Descrizione,
            ' Annotazioni and Attiva. Example: a 120-pixel Codice box gives a 121-pixel column.
            Dim DaModificare As Integer = 1

            Dim CodiceDataGriditem As New DataGridViewTextBoxColumn
            CodiceDataGriditem.DataPropertyName = "Codice"
            CodiceDataGriditem.HeaderText = "Codice"
            CodiceDataGriditem.Name = "Codice"
            CodiceDataGriditem.Width = Codice.Width + DaModificare

            Dim Descrizione As New DataGridViewTextBoxColumn
            Descrizione.DataPropertyName = "Descrizione"
            Descrizione.HeaderText = "Descrizione"
            Descrizione.Name = "Descrizione"
            Descrizione.Width = Me.Descrizione.Width + DaModificare

            Dim Annotazioni As New DataGridViewTextBoxColumn
            Annotazioni.DataPropertyName = "Annotazioni"
            Annotazioni.HeaderText = "Annotazioni"
            Annotazioni.Name = "Annotazioni"
            Annotazioni.Width = Me.Annotazioni.Width + DaModificare

            Dim Attiva As New DataGridViewCheckBoxColumn
            Attiva.DataPropertyName = "Attiva"
            Attiva.HeaderText = "Attiva"
            Attiva.Name = "Attiva"
            Attiva.Width = Me.Attiva.Width + DaModificare + 2

            Dim BottoneDataGriditem As New DataGridViewImageColumn
            BottoneDataGriditem.Image = PulsantePerImmagine.Image
            BottoneDataGriditem.DataPropertyName = ""
            BottoneDataGriditem.HeaderText = ""
            BottoneDataGriditem.Name = ""
            BottoneDataGriditem.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            BottoneDataGriditem.Width = Me.CancellaTutto.Width + DaModificare
            ' The delete image column stretches over whatever width the other columns leave.
            BottoneDataGriditem.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            ' Colonne in posizione fissa, lette per numero da Griglia_Click e Griglia_CellMouseMove:
            ' 0 Indice (nascosta), 1 Codice, 2 Descrizione, 3 Annotazioni, 4 Attiva, 5 cancellazione.
            Griglia.Columns.Insert(0, Indice)
            Griglia.Columns.Insert(1, CodiceDataGriditem)
            Griglia.Columns.Insert(2, Descrizione)
            Griglia.Columns.Insert(3, Annotazioni)
            Griglia.Columns.Insert(4, Attiva)
            Griglia.Columns.Insert(5, BottoneDataGriditem)

            ' Binding the DefaultView lets header clicks and Griglia.Sort reorder the rows without
            ' a new query.
            Griglia.DataSource = dataset.Tables("TabellaCommesse").DefaultView

        Catch ex As Exception
            ' Errors from the query or the fill are only shown to the user; the steps after End
            ' Try still run.
            MessageBox.Show(ex.Message)
        Finally


        End Try

        'Indice
        Griglia.Columns(0).Visible = False

        'Bottone
        Griglia.Columns(4).SortMode = DataGridViewColumnSortMode.NotSortable
        ' The Attiva checkbox column and the delete image column do not sort on a header click.
        Griglia.Columns(5).SortMode = DataGridViewColumnSortMode.NotSortable

        ' Reapplies the earlier sort, asking CaricaOrdinamentoGriglia for the Colonna and
        ' Ordinamento values that SalvaOrdinamentoGriglia stores for this form and grid.
        ' Ordinamento is passed straight as the sort direction, where 0 is ascending and 1 is
        ' descending.
        Griglia.Sort(Griglia.Columns(CaricaOrdinamentoGriglia(Me.Name, Griglia.Name, "Colonna")), CaricaOrdinamentoGriglia(Me.Name, Griglia.Name, "Ordinamento"))

        Griglia.Visible = True

        ' No row starts selected, so the fields stay empty and the button stays in insert mode.
        Griglia.ClearSelection()
    End Sub

    ''' <summary>
    ''' Returns the form to insert mode. Emptying IndiceSelezione raises
    ''' IndiceSelezione_TextChanged, which relabels the button as Inserisci and drops the grid
    ''' selection.
    ''' </summary>
    Sub PulisciCampi()
        On Error Resume Next

        IndiceSelezione.Text = ""

        Codice.Text = ""
        Descrizione.Text = ""
        Annotazioni.Text = ""

        ' Una nuova commessa nasce attiva, come nel designer.
        Attiva.Checked = True

        Griglia.ClearSelection()

        Codice.Focus()

        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Copies the current row into the fields and, when the current cell is in the image column,
    ''' deletes that row. IndiceSelezione is set first, which switches the form to edit mode and
    ''' reselects the row through IndiceSelezione_TextChanged. Under On Error Resume Next, a copy
    ''' that fails is skipped and the rest still runs.
    ''' </summary>
    Private Sub Griglia_Click(sender As Object, e As System.EventArgs) Handles Griglia.Click
        On Error Resume Next

        ' There is nothing to load when no row is selected, or when the grid has no data columns,
        ' as while AggiornaGriglia has stripped them.
        If Griglia.SelectedRows.Count = 0 Or Griglia.ColumnCount <= 1 Then
            Exit Sub
        End If

        If NoGrigliaClick Then
            Griglia.ClearSelection() : Exit Sub
        End If

        Dim PuntoCella As Point

        IndiceSelezione.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(0).FormattedValue
        Codice.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(1).FormattedValue
        Descrizione.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(2).FormattedValue
        Annotazioni.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(3).FormattedValue

        ' Attiva is a checkbox column, so its raw Value feeds Checked rather than the formatted
        ' text.
        Attiva.Checked = Griglia.Rows(Griglia.CurrentRow.Index).Cells(4).Value

        NoGrigliaClick = False

        PuntoCella = Griglia.CurrentCellAddress
        ' Column 5 is the delete image. Cancella works on the IndiceSelezione filled in just
        ' above, and the flag then swallows the click that follows the reload.
        If PuntoCella.X = 5 Then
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
        ' The hand cursor appears only over the delete image column.
        If e.ColumnIndex = 5 Then
            Cursor = Cursors.Hand
        Else
            Cursor = Cursors.Default
        End If
    End Sub

    Private Sub Griglia_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Griglia.MouseDown
        ' A real mouse press always re-enables row loading, so NoGrigliaClick only blocks clicks
        ' raised without one.
        NoGrigliaClick = False
    End Sub

    Private Sub Griglia_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Griglia.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' Esc in the grid drops the loaded row and clears the fields.
        If KeyAscii = 27 Then PulisciCampi()
    End Sub

    Private Sub Griglia_SelectionChanged(sender As Object, e As System.EventArgs) Handles Griglia.SelectionChanged
        ' Keyboard or code selection also loads the row. With a selected row, a call to
        ' Griglia_Click is handed to ClickDaSelezione, and Griglia_Click ignores its arguments.
        ' With no selection, the fields are cleared unless SelezioneInSpostamento reports the
        ' selection as moving.
        If Griglia.SelectedRows.Count > 0 Then
            ClickDaSelezione(Griglia, Sub() Griglia_Click("", AcceptButton))
        ElseIf Not SelezioneInSpostamento(Griglia) Then
            PulisciCampi()
        End If
    End Sub

    Private Sub Griglia_KeyDown(sender As Object, e As KeyEventArgs) Handles Griglia.KeyDown
        ' Enter is suppressed so the grid stays on the current row. Delete asks to remove the
        ' commessa currently loaded in the fields.
        If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True
        If e.KeyCode = Keys.Delete Then Cancella()
    End Sub

    Private Sub Griglia_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles Griglia.ColumnHeaderMouseClick
        ' Clears the fields and the selection, then stores the grid's sort for the next
        ' AggiornaGriglia.
        PulisciCampi()
        SalvaOrdinamentoGriglia(Me.Name, Griglia.Name, e.ColumnIndex)
    End Sub

    ''' <summary>
    ''' Keeps one TabellaOrdinamentoGriglia row per form and grid, updating it when one exists and
    ''' inserting it otherwise. Colonna is the grid's SortedColumn index and NomeColonnaDB is the
    ''' clicked column's DataPropertyName. Ordinamento is SortOrder minus 1, which turns Ascending
    ''' (1) and Descending (2) into 0 and 1. Example: Descrizione sorted descending stores Colonna
    ''' 2, 'Descrizione' and 1.
    ''' </summary>
    Sub SalvaOrdinamentoGriglia(ByVal NomeForm As String, ByVal NomeGriglia As String, ByVal NumeroColonnaCliccata As Integer)
        Dim Cmd As New MySqlCommand
        Dim Rs As MySqlDataReader

        g_Comando = "Select Indice from TabellaOrdinamentoGriglia WHERE Form = '" & ConvertiInStringa(NomeForm) & "' and Griglia = '" & ConvertiInStringa(NomeGriglia) & "'"
        Cmd.CommandText = g_Comando

        Cmd.Connection = ConnessioneDB
        Rs = Cmd.ExecuteReader

        Rs.Read()

        If Rs.HasRows = False Then
            g_Comando = "INSERT INTO TabellaOrdinamentoGriglia (Form,Griglia,Colonna,NomeColonnaDB,Ordinamento) "
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "'" & ConvertiInStringa(NomeForm) & "',"
            g_Comando = g_Comando & "'" & ConvertiInStringa(NomeGriglia) & "',"
            g_Comando = g_Comando & "" & Val(Griglia.Columns(NumeroColonnaCliccata).DataGridView.SortedColumn.Index) & ","
            g_Comando = g_Comando & "'" & ConvertiInStringa(Griglia.Columns(NumeroColonnaCliccata).DataPropertyName) & "',"
            g_Comando = g_Comando & "" & Val(Griglia.Columns(NumeroColonnaCliccata).DataGridView.SortOrder) - 1 & ""
            g_Comando = g_Comando & ")"
        Else
            g_Comando = "UPDATE TabellaOrdinamentoGriglia SET "
            g_Comando = g_Comando & "Form = '" & ConvertiInStringa(NomeForm) & "', "
            g_Comando = g_Comando & "Griglia = '" & ConvertiInStringa(NomeGriglia) & "', "
            g_Comando = g_Comando & "Colonna = " & Val(Griglia.Columns(NumeroColonnaCliccata).DataGridView.SortedColumn.Index) & ", "
            g_Comando = g_Comando & "NomeColonnaDB = '" & ConvertiInStringa(Griglia.Columns(NumeroColonnaCliccata).DataPropertyName) & "', "
            g_Comando = g_Comando & "Ordinamento = " & Val(Griglia.Columns(NumeroColonnaCliccata).DataGridView.SortOrder) - 1 & " "
            g_Comando = g_Comando & "WHERE Form = '" & ConvertiInStringa(NomeForm) & "' and Griglia = '" & ConvertiInStringa(NomeGriglia) & "'"
        End If

        ' The reader must be closed before the same connection can run the INSERT or UPDATE.
        Rs.Close()

        Cmd.CommandText = g_Comando

        Cmd.Connection = ConnessioneDB
        Cmd.ExecuteNonQuery()

        Cmd.Dispose()
    End Sub

    Private Sub Codice_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Codice.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' Enter walks from Codice to Descrizione to Annotazioni, and Esc clears the form. Marking
        ' Enter as handled keeps the text box from processing the key itself.
        If KeyAscii = 13 Then Descrizione.Focus()
        If KeyAscii = 27 Then PulisciCampi()

        e.Handled = Convert.ToInt32(e.KeyChar) = 13
    End Sub

    Private Sub Descrizione_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Descrizione.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 13 Then Annotazioni.Focus()
        If KeyAscii = 27 Then PulisciCampi()

        e.Handled = Convert.ToInt32(e.KeyChar) = 13
    End Sub

    Private Sub Annotazioni_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Annotazioni.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' Invio nell'ultimo campo memorizza, come il pulsante Inserisci.
        If KeyAscii = 13 Then Inserisci_Click("", AcceptButton)
        If KeyAscii = 27 Then PulisciCampi()

        e.Handled = Convert.ToInt32(e.KeyChar) = 13
    End Sub

    ''' <summary>
    ''' Validates the fields, then builds either an UPDATE of the row whose Indice is in
    ''' IndiceSelezione or an INSERT. It runs the statement in one command and reloads the grid and
    ''' the shared dataset.
    ''' </summary>
    Private Sub Inserisci_Click(sender As Object, e As System.EventArgs) Handles Inserisci.Click
        Dim Cmd As New MySqlCommand
        Dim Rs As MySqlDataReader

        If Trim(Codice.Text) = "" Then
            MsgBox("Attenzione il codice commessa deve essere valorizzato!", MsgBoxStyle.Critical)
            Codice.Focus()
            Exit Sub
        End If

        If Trim(Descrizione.Text) = "" Then
            MsgBox("Attenzione inserire la descrizione della commessa!", MsgBoxStyle.Critical)
            Descrizione.Focus()
            Exit Sub
        End If

        ' Stops on a code already used by a different commessa. An edit that keeps its own code
        ' passes, because EsistenzaCodice ignores the row with the same Indice.
        If EsistenzaCodice(Val(IndiceSelezione.Text), Codice.Text) Then Exit Sub

        ' A blank IndiceSelezione gives Val 0, so unless a row has Indice 0 this lookup is empty
        ' and the Else branch inserts a new commessa.
        g_Comando = "Select Indice FROM TabellaCommesse where indice = " & Val(IndiceSelezione.Text) & " "
        Cmd.CommandText = g_Comando

        Cmd.Connection = ConnessioneDB
        Rs = Cmd.ExecuteReader

        If Rs.HasRows Then
            If MsgBox("Attenzione modificare la commessa selezionata?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                ' The reader is still open on the connection, so it is closed before leaving.
                Rs.Close()
                Exit Sub
            Else
                g_Comando = "UPDATE TabellaCommesse SET "
                g_Comando = g_Comando & "Codice = '" & ConvertiInStringa(Codice.Text) & "', "
                g_Comando = g_Comando & "Descrizione = '" & ConvertiInStringa(Descrizione.Text) & "', "
                g_Comando = g_Comando & "Annotazioni = '" & ConvertiInStringa(Annotazioni.Text) & "', "
                ' GetHashCode of the CheckState enum yields its integer value, so a checked box
                ' writes 1 and an unchecked one writes 0.
                g_Comando = g_Comando & "Attiva = " & Attiva.CheckState.GetHashCode & " "
                g_Comando = g_Comando & "WHERE Indice = " & Val(IndiceSelezione.Text) & "; "

                If Not g_DisabilitaLogOperazioni Then ScriviLog(g_Utente, My.Computer.Name, Now, "Modifica commessa (" & Codice.Text & " - " & Descrizione.Text & ")", False)
            End If
        Else
            g_Comando = "INSERT INTO TabellaCommesse (Codice, Descrizione, Annotazioni, Attiva) "
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "'" & ConvertiInStringa(Codice.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Descrizione.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Annotazioni.Text) & "', "
            g_Comando = g_Comando & "" & Attiva.CheckState.GetHashCode & " "
            g_Comando = g_Comando & ");"

            If Not g_DisabilitaLogOperazioni Then ScriviLog(g_Utente, My.Computer.Name, Now, "Creazione commessa (" & Codice.Text & " - " & Descrizione.Text & ")", False)
        End If

        Rs.Close()

        ' The configuration marker from StringaScriviValoreAggiornamentoDB is appended to the
        ' statement, so both run in a single ExecuteNonQuery.
        Cmd.CommandText = g_Comando & StringaScriviValoreAggiornamentoDB("Configurazioni", False)

        Cmd.Connection = ConnessioneDB
        Cmd.ExecuteNonQuery()

        Cmd.Dispose()

        AggiornaGriglia()

        PulisciCampi()

        CaricaDatasetGenericoDiAppoggio("TabellaCommesse")

        Codice.Focus()

    End Sub

    ''' <summary>
    ''' True, con avviso, quando il codice appartiene a un'altra commessa (Indice diverso).
    ''' </summary>
    Function EsistenzaCodice(ByVal Indice As Integer, ByVal Codice As String) As Boolean
        Dim Cmd As New MySqlCommand
        Dim Rs As MySqlDataReader

        EsistenzaCodice = False

        g_Comando = "Select Indice FROM TabellaCommesse where codice = '" & ConvertiInStringa(Codice) & "' "

        Cmd.CommandText = g_Comando
        Cmd.Connection = ConnessioneDB
        Rs = Cmd.ExecuteReader

        ' Only the first row with the code is read. Example: editing Indice 7 with a code that
        ' Indice 3 holds returns True, while keeping the code of Indice 7 itself returns False.
        If Rs.HasRows Then
            Rs.Read()
            If Rs("Indice") <> Indice Then
                EsistenzaCodice = True
                MsgBox("Attenzione codice commessa già esistente, impossibile memorizzare!", MsgBoxStyle.Critical)
            End If
        End If

        Rs.Close()
    End Function

    ''' <summary>
    ''' Deletes the row whose Indice is in IndiceSelezione after a confirmation, so a row must have
    ''' been loaded by Griglia_Click first.
    ''' </summary>
    Sub Cancella()
        Dim Cmd As New MySqlCommand

        ' A blank or non-numeric IndiceSelezione gives 0, which means no commessa is loaded.
        If Val(IndiceSelezione.Text) = 0 Then
            MsgBox("Attenzione selezionare la commessa da cancellare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If MsgBox("Attenzione cancellare la commessa selezionata?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        g_Comando = "DELETE from TabellaCommesse where indice = " & Val(IndiceSelezione.Text) & ";"

        Cmd.CommandText = g_Comando & StringaScriviValoreAggiornamentoDB("Configurazioni", False)

        Cmd.Connection = ConnessioneDB
        Cmd.ExecuteNonQuery()

        Cmd.Dispose()

        CaricaDatasetGenericoDiAppoggio("TabellaCommesse")

        ' The log reads Codice and Descrizione before PulisciCampi empties them, so this line must
        ' stay above the final clear.
        If Not g_DisabilitaLogOperazioni Then ScriviLog(g_Utente, My.Computer.Name, Now, "Cancellazione commessa (" & Codice.Text & " - " & Descrizione.Text & ")", False)

        AggiornaGriglia()
        PulisciCampi()

    End Sub

    ''' <summary>
    ''' Sets the button mode from IndiceSelezione. At 0 or blank it shows Inserisci in the normal
    ''' colour with no selection. Any other value shows Modifica in light yellow and selects the
    ''' grid row with that Indice.
    ''' </summary>
    Private Sub IndiceSelezione_TextChanged(sender As Object, e As System.EventArgs) Handles IndiceSelezione.TextChanged
        On Error Resume Next

        If Val(IndiceSelezione.Text) = 0 Then
            Inserisci.Text = "Inserisci"
            Inserisci.BackColor = CancellaTutto.BackColor
            Inserisci.UseVisualStyleBackColor = True
            Griglia.ClearSelection()
        Else
            Inserisci.Text = "Modifica"
            Inserisci.UseVisualStyleBackColor = True
            Inserisci.BackColor = Color.LightYellow

            Griglia.Rows(TrovaRowSelezionata(Val(IndiceSelezione.Text))).Selected = True
        End If
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Scans the rows for the one whose hidden Indice cell equals the given value and returns its
    ''' position, or 0 when none matches. The cell text is compared as a number: for 17, it returns
    ''' the index of the row where column 0 reads 17.
    ''' </summary>
    Function TrovaRowSelezionata(ByVal IndiceTMP As Integer) As Integer
        On Error Resume Next

        Dim i As Integer

        i = 0

        TrovaRowSelezionata = 0

        For i = 0 To Griglia.RowCount - 1 Step 1
            If Griglia.Rows(i).Cells(0).FormattedValue = IndiceTMP Then
                TrovaRowSelezionata = i
                Exit For
            End If
        Next

        On Error GoTo 0
    End Function

    Private Sub Chiudi_Click(sender As System.Object, e As System.EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' After one confirmation, deletes every row with a positive Indice, which is the whole table
    ''' as AggiornaGriglia loads it. An empty grid or a refusal only clears the fields.
    ''' </summary>
    Private Sub CancellaTutto_Click(sender As System.Object, e As System.EventArgs) Handles CancellaTutto.Click
        Dim Cmd As New MySqlCommand

        If Griglia.RowCount = 0 Then
            MsgBox("Nessuna commessa da cancellare!", MsgBoxStyle.Critical)
            PulisciCampi()
            Exit Sub
        End If

        If MsgBox("Attenzione, cancellare tutte le commesse visualizzate?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            PulisciCampi()
            Exit Sub
        End If

        g_Comando = "DELETE from TabellaCommesse where indice > 0;"

        Cmd.CommandText = g_Comando & StringaScriviValoreAggiornamentoDB("Configurazioni", False)

        Cmd.Connection = ConnessioneDB
        Cmd.ExecuteNonQuery()

        Cmd.Dispose()

        CaricaDatasetGenericoDiAppoggio("TabellaCommesse")

        If Not g_DisabilitaLogOperazioni Then ScriviLog(g_Utente, My.Computer.Name, Now, "Cancellazione multipla commesse", False)

        AggiornaGriglia()
        PulisciCampi()
    End Sub
End Class
