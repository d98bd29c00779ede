' Lets the user keep a MySQL table of vehicles. AggiornaGriglia reads the whole table into a
' DataSet and binds a grid built with nine columns in a fixed order. Clicking a row copies its
' cells into the edit boxes and its hidden Indice into IndiceSelezione, which switches the save
' button between insert and update. Save, delete and delete-all run SQL on the shared
' ConnessioneDB, often through the global g_Comando, then rebuild the grid and clear the fields.
' The image column deletes a row, the Predefinito check box moves the default flag on mouse
' release, and header clicks store the sort, which every rebuild restores.
Imports MySql.Data.MySqlClient

Public Class F_TabellaAutomezzi

    ''' <summary>
    ''' Set after a delete from the image column so that the next Click only clears the selection.
    ''' MouseDown resets it, and so does a Click that has loaded the fields.
    ''' </summary>
    Private NoGrigliaClick As Boolean
    ''' <summary>
    ''' Griglia_Click sets this when the current cell is in column 8, and Griglia_MouseUp uses it
    ''' and resets it, so the default flag changes only on mouse release.
    ''' </summary>
    Private CliccatoSuPredefinito As Boolean

    Private Sub F_TabellaAutomezzi_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Any error from closing the preview form is ignored, so this form still closes.
        On Error Resume Next

        F_AnteprimaDiStampa.Close()

        On Error GoTo 0
    End Sub

    Private Sub F_TabellaAutomezzi_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        If g_IconaFormImposta Then
            Me.Icon = g_IconaForm
        End If

        Me.Text = "BelneNix    -    Tabella Automezzi"

        Dim toolTip1 As New ToolTip()
        toolTip1.SetToolTip(Me.CancellaTutto, "Cancella tutti gli automezzi")


        Griglia.DefaultCellStyle.Font = New Font("Arial", 9.0, FontStyle.Regular)
        Griglia.DefaultCellStyle.ForeColor = Color.Black
        ' Runs before AggiornaGriglia, which later gives the grid its columns and data.
        CaselleDiControlloGriglia(Griglia)


        AggiornaGriglia()

        Codice.Focus()

    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch on each call. The grid is unbound, stripped of rows and
    ''' columns, filled from a fresh query and given its saved sort back. Other methods use these
    ''' column indices: 0 Indice (hidden), 1 to 5 text, 6 Attivo, 7 delete image, 8 Predefinito.
    ''' </summary>
    Sub AggiornaGriglia()
        Dim comm As String

        ' Hidden while it is rebuilt and shown again at the end of this method.
        Griglia.Visible = False


        ' Unbinding must come first: a data-bound DataGridView throws if RowCount or ColumnCount
        ' is set.
        Griglia.DataSource = Nothing

        Griglia.RowCount = 1
        Griglia.CurrentCell = Nothing
        ' Setting ColumnCount to 0 drops every column made by the previous call, so the Insert
        ' calls below do not add duplicates.
        Griglia.ColumnCount = 0
        Griglia.Refresh()

        ' Without this, binding would add one more column for each table field next to the
        ' hand-built ones.
        Griglia.AutoGenerateColumns = False

        comm = "Select * From TabellaAutomezzi"
        Try

            Dim dataset As New DataSet
            Dim data As New MySqlDataAdapter(comm, ConnessioneDB)

            data.Fill(dataset, "TabellaAutomezzi")

            Dim Indice As New DataGridViewTextBoxColumn
            Indice.DataPropertyName = "Indice"
            Indice.HeaderText = "Indice"
            Indice.Name = "Indice"

            ' Each grid column takes the width of the matching edit control plus this value. For
            ' example, a Codice box 80 pixels wide gives an 81-pixel column.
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

            Dim Modello As New DataGridViewTextBoxColumn
            Modello.DataPropertyName = "Modello"
            Modello.HeaderText = "Modello"
            Modello.Name = "Modello"
            Modello.Width = Me.Modello.Width + DaModificare

            Dim Targa As New DataGridViewTextBoxColumn
            Targa.DataPropertyName = "Targa"
            Targa.HeaderText = "Targa"
            Targa.Name = "Targa"
            Targa.Width = Me.Targa.Width + 1

            Dim Proprietario As New DataGridViewTextBoxColumn
            Proprietario.DataPropertyName = "Proprietario"
            Proprietario.HeaderText = "Proprietario"
            Proprietario.Name = "Proprietario"
            Proprietario.Width = Me.Proprietario.Width + DaModificare


            Dim Attivo As New DataGridViewCheckBoxColumn
            Attivo.DataPropertyName = "Attivo"
            Attivo.HeaderText = "Attivo"
            Attivo.Name = "Attivo"
            ' Attivo gets two more pixels than the other columns.
            Attivo.Width = Me.Attivo.Width + DaModificare + 2

            Dim Predefinito As New DataGridViewCheckBoxColumn
            Predefinito.DataPropertyName = "Predefinito"
            Predefinito.HeaderText = "Predef."
            Predefinito.Name = "Predefinito"
            Predefinito.DefaultCellStyle.BackColor = Color.LightGray
            Predefinito.Width = 60
            ' Fill makes this column stretch over whatever width the other columns leave.
            Predefinito.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill


            ' Has no data property, so every row shows the same PulsantePerImmagine image.
            ' Griglia_Click treats a click here as a delete.
            Dim BottoneDataGriditem As New DataGridViewImageColumn
            BottoneDataGriditem.Image = PulsantePerImmagine.Image
            BottoneDataGriditem.DataPropertyName = ""
            BottoneDataGriditem.HeaderText = ""
            BottoneDataGriditem.Name = ""
            BottoneDataGriditem.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            BottoneDataGriditem.Width = Me.CancellaTutto.Width + DaModificare


            ' These insertion positions set the indices used by Cells(n), CellMouseMove and
            ' Griglia_Click. Predefinito goes last, at 8, after the image column.
            Griglia.Columns.Insert(0, Indice)
            Griglia.Columns.Insert(1, CodiceDataGriditem)
            Griglia.Columns.Insert(2, Descrizione)
            Griglia.Columns.Insert(3, Modello)
            Griglia.Columns.Insert(4, Targa)
            Griglia.Columns.Insert(5, Proprietario)
            Griglia.Columns.Insert(6, Attivo)
            Griglia.Columns.Insert(7, BottoneDataGriditem)
            Griglia.Columns.Insert(8, Predefinito)

            ' Binding to the table's DefaultView lets header sorting work through the DataView.
            Griglia.DataSource = dataset.Tables("TabellaAutomezzi").DefaultView

        Catch ex As Exception
            ' The error is only shown, and execution goes on to the column setup below.
            MessageBox.Show(ex.Message)
        Finally


        End Try

        'Indice
        Griglia.Columns(0).Visible = False

        'Bottone
        Griglia.Columns(6).SortMode = DataGridViewColumnSortMode.NotSortable
        ' The Attivo, image and Predefinito columns (6 to 8) are all made unsortable, so clicks on
        ' their headers do not reorder rows.
        Griglia.Columns(7).SortMode = DataGridViewColumnSortMode.NotSortable
        Griglia.Columns(8).SortMode = DataGridViewColumnSortMode.NotSortable


        ' Reads the column index and the direction stored by SalvaOrdinamentoGriglia for this form
        ' and grid, making one CaricaOrdinamentoGriglia call for each value.
        Griglia.Sort(Griglia.Columns(CaricaOrdinamentoGriglia(Me.Name, Griglia.Name, "Colonna")), CaricaOrdinamentoGriglia(Me.Name, Griglia.Name, "Ordinamento"))

        Griglia.Visible = True

        ' Leaves no row selected after the rebuild, so the edit fields are tied to no row until
        ' the user picks one.
        Griglia.ClearSelection()
    End Sub

    ''' <summary>
    ''' Puts the form back into insert mode. Emptying IndiceSelezione fires
    ''' IndiceSelezione_TextChanged, which relabels the button Inserisci. Val("") is 0, which
    ''' Inserisci_Click and Cancella read as no row selected.
    ''' </summary>
    Sub PulisciCampi()
        On Error Resume Next

        IndiceSelezione.Text = ""

        Codice.Text = ""
        Descrizione.Text = ""
        Modello.Text = ""
        Targa.Text = ""
        Proprietario.Text = ""

        ' A new vehicle starts out active.
        Attivo.Checked = True

        Griglia.ClearSelection()

        Codice.Focus()

        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Loads the current row into the edit fields. Column 8 is checked before copying, so toggling
    ''' the default does not load the row. Column 7 is checked after copying, so Cancella gets the
    ''' clicked row's Indice, Codice and Descrizione.
    ''' </summary>
    Private Sub Griglia_Click(sender As Object, e As System.EventArgs) Handles Griglia.Click
        On Error Resume Next

        ' Ignores clicks when nothing is selected or while AggiornaGriglia has stripped the
        ' columns.
        If Griglia.SelectedRows.Count = 0 Or Griglia.ColumnCount <= 1 Then
            Exit Sub
        End If

        If NoGrigliaClick Then
            Griglia.ClearSelection() : Exit Sub
        End If

        Dim PuntoCella As Point
        PuntoCella = Griglia.CurrentCellAddress
        ' Only records the click. Griglia_MouseUp does the work once the button is released.
        If PuntoCella.X = 8 Then
            CliccatoSuPredefinito = True
            Exit Sub
        End If

        ' The hidden Indice goes into IndiceSelezione, whose TextChanged handler turns the button
        ' into Modifica and reselects this row.
        IndiceSelezione.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(0).FormattedValue
        Codice.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(1).FormattedValue
        Descrizione.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(2).FormattedValue
        Modello.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(3).FormattedValue
        Targa.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(4).FormattedValue
        Proprietario.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(5).FormattedValue

        ' Uses Value, not FormattedValue, because the check box needs the cell's stored value.
        Attivo.Checked = Griglia.Rows(Griglia.CurrentRow.Index).Cells(6).Value

        NoGrigliaClick = False

        PuntoCella = Griglia.CurrentCellAddress
        If PuntoCella.X = 7 Then
            Cancella()
            ' Cancella has by now rebuilt the grid and cleared the fields, so the Click raised by
            ' the new selection is told to clear it instead.
            NoGrigliaClick = True
            Exit Sub
        End If

        On Error GoTo 0
    End Sub

    Private Sub Griglia_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Griglia.CellMouseLeave
        Cursor = Cursors.Default
    End Sub

    Private Sub Griglia_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Griglia.CellMouseMove
        ' The hand cursor marks the two columns that act on click: delete (7) and default (8).
        If e.ColumnIndex = 7 Or e.ColumnIndex = 8 Then
            Cursor = Cursors.Hand
        Else
            Cursor = Cursors.Default
        End If
    End Sub

    Private Sub Griglia_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Griglia.MouseUp
        If CliccatoSuPredefinito Then
            ' Every row's default flag is cleared first. Clicking the current default leaves no
            ' default, and clicking another row makes it the only one.
            ' Mono's check-box cell gives the raw value (NULL for a vehicle made here) where Windows gives a Boolean.
            If Val(Griglia.Rows(Griglia.CurrentRow.Index).Cells(8).Value & "") <> 0 Then
                CancellaPredefiniti()
            Else
                CancellaPredefiniti()
                ' Setting the cell updates the display without a reload. The database row is
                ' updated on the next line, keyed by the hidden Indice in column 0.
                Griglia.Rows(Griglia.CurrentRow.Index).Cells(8).Value = 1
                ImpostaCodiceIvaComePredefinito(Griglia.Rows(Griglia.CurrentRow.Index).Cells(0).FormattedValue)
                Griglia.ClearSelection()
            End If
            CliccatoSuPredefinito = False
            Griglia.ClearSelection()
        End If
    End Sub
    ''' <summary>
    ''' Clears the Predefinito cell on every grid row, then sends one batch of UPDATE statements in
    ''' a single ExecuteNonQuery. For rows with Indice 3 and 7, Comm becomes "UPDATE
    ''' TabellaAutomezzi SET Predefinito = 0 WHERE Indice = 3; UPDATE ... WHERE Indice = 7; ".
    ''' </summary>
    Sub CancellaPredefiniti()
        On Error Resume Next

        Dim Cmd As New MySqlCommand
        Dim K As Integer
        Dim Comm As String


        For K = 0 To Griglia.RowCount Step 1
            Griglia.Rows(K).Cells(8).Value = 0
        Next

        Comm = ""
        For K = 0 To Griglia.RowCount Step 1
            Comm = Comm & "UPDATE TabellaAutomezzi SET Predefinito = 0 WHERE Indice = " & Val(Griglia.Rows(K).Cells(0).FormattedValue) & "; "
        Next

        If Comm <> "" Then
            Cmd.CommandText = Comm
            Cmd.Connection = ConnessioneDB
            Cmd.ExecuteNonQuery()

            Cmd.Dispose()
        End If

        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Sets Predefinito = 1 for a single Indice and uses the shared g_Comando. With On Error Resume
    ''' Next, a failing query raises nothing in the caller.
    ''' </summary>
    Sub ImpostaCodiceIvaComePredefinito(ByVal IndiceTMP As Long)
        On Error Resume Next

        Dim Cmd As New MySqlCommand

        g_Comando = "UPDATE TabellaAutomezzi SET Predefinito = 1 WHERE Indice = " & IndiceTMP & " "

        Cmd.CommandText = g_Comando

        Cmd.Connection = ConnessioneDB
        Cmd.ExecuteNonQuery()

        Cmd.Dispose()

        On Error GoTo 0
    End Sub

    Private Sub Griglia_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Griglia.MouseDown
        ' A real mouse press lets the next Click load fields again, so NoGrigliaClick only blocks
        ' Clicks not started by the user.
        NoGrigliaClick = False
    End Sub

    Private Sub Griglia_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Griglia.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' Escape (27) clears the fields, as it does in each edit box.
        If KeyAscii = 27 Then PulisciCampi()
    End Sub

    Private Sub Griglia_SelectionChanged(sender As Object, e As System.EventArgs) Handles Griglia.SelectionChanged
        If Griglia.SelectedRows.Count > 0 Then
            ' Selection changes reuse Griglia_Click through ClickDaSelezione. Griglia_Click does
            ' not use the sender and argument passed here.
            ClickDaSelezione(Griglia, Sub() Griglia_Click("", AcceptButton))
        ElseIf Not SelezioneInSpostamento(Griglia) Then
            ' With no selected row, the fields are cleared unless SelezioneInSpostamento returns
            ' True.
            PulisciCampi()
        End If
    End Sub

    Private Sub Griglia_KeyDown(sender As Object, e As KeyEventArgs) Handles Griglia.KeyDown
        ' Stops Enter from moving the grid to the next row.
        If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True
        ' Deletes the vehicle whose Indice is in IndiceSelezione, after asking the user to
        ' confirm.
        If e.KeyCode = Keys.Delete Then Cancella()
    End Sub

    Private Sub Griglia_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles Griglia.ColumnHeaderMouseClick
        PulisciCampi()
        ' SalvaOrdinamentoGriglia saves the grid's SortedColumn and SortOrder. The clicked index
        ' is used only to reach the grid and the column's DataPropertyName.
        SalvaOrdinamentoGriglia(Me.Name, Griglia.Name, e.ColumnIndex)
    End Sub
    ''' <summary>
    ''' Upserts one sort row for each form and grid pair: it looks the pair up, then inserts or
    ''' updates it. For example, Targa sorted descending stores Colonna 4, NomeColonnaDB 'Targa' and
    ''' Ordinamento 2 - 1 = 1.
    ''' </summary>
    Sub SalvaOrdinamentoGriglia(ByVal NomeForm As String, ByVal NomeGriglia As String, ByVal NumeroColonnaCliccata As Integer)
        Dim Cmd As New MySqlCommand
        Dim Rs As MySqlDataReader

        g_Comando = "Select Indice from TabellaOrdinamentoGriglia WHERE Form = '" & ConvertiInStringa(NomeForm) & "' and Griglia = '" & ConvertiInStringa(NomeGriglia) & "'"
        Cmd.CommandText = g_Comando

        Cmd.Connection = ConnessioneDB
        Rs = Cmd.ExecuteReader

        Rs.Read()

        ' HasRows shows whether the query matched, whatever the earlier Read returned.
        If Rs.HasRows = False Then
            g_Comando = "INSERT INTO TabellaOrdinamentoGriglia (Form,Griglia,Colonna,NomeColonnaDB,Ordinamento) "
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "'" & ConvertiInStringa(NomeForm) & "',"
            g_Comando = g_Comando & "'" & ConvertiInStringa(NomeGriglia) & "',"
            g_Comando = g_Comando & "" & Val(Griglia.Columns(NumeroColonnaCliccata).DataGridView.SortedColumn.Index) & ","
            g_Comando = g_Comando & "'" & ConvertiInStringa(Griglia.Columns(NumeroColonnaCliccata).DataPropertyName) & "',"
            ' Subtracting 1 maps the grid's SortOrder (Ascending 1, Descending 2) to
            ' ListSortDirection (0, 1), which Griglia.Sort needs when AggiornaGriglia restores the
            ' sort.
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

        ' The reader must be closed before the same connection runs another command.
        Rs.Close()

        Cmd.CommandText = g_Comando

        Cmd.Connection = ConnessioneDB
        Cmd.ExecuteNonQuery()

        Cmd.Dispose()
    End Sub

    ''' <summary>
    ''' Enter moves focus along Codice, Descrizione, Modello, Targa, Proprietario, and from
    ''' Proprietario it saves. Handled is set for Enter so the key press goes no further.
    ''' </summary>
    Private Sub Codice_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Codice.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 13 Then Descrizione.Focus()
        If KeyAscii = 27 Then PulisciCampi()

        e.Handled = Convert.ToInt32(e.KeyChar) = 13
    End Sub

    Private Sub Valore_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Descrizione.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 13 Then Modello.Focus()
        If KeyAscii = 27 Then PulisciCampi()

        e.Handled = Convert.ToInt32(e.KeyChar) = 13
    End Sub

    Private Sub PercentualeBaseImponibile_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Modello.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 13 Then Targa.Focus()
        If KeyAscii = 27 Then PulisciCampi()

        e.Handled = Convert.ToInt32(e.KeyChar) = 13
    End Sub

    Private Sub DicituraInStampa_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Targa.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 13 Then Proprietario.Focus()
        If KeyAscii = 27 Then PulisciCampi()

        e.Handled = Convert.ToInt32(e.KeyChar) = 13
    End Sub

    Private Sub Annotazioni_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Proprietario.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' Enter in the last field saves at once. This handler leaves e.Handled unset.
        If KeyAscii = 13 Then Inserisci_Click("", AcceptButton)
        If KeyAscii = 27 Then PulisciCampi()

    End Sub

    ''' <summary>
    ''' Checks that the fields are filled and that the code is unique. It then chooses UPDATE or
    ''' INSERT by whether a row has Indice = Val(IndiceSelezione.Text); an empty selection gives 0.
    ''' Afterwards it rebuilds the grid, clears the fields and reloads the shared dataset.
    ''' </summary>
    Private Sub Inserisci_Click(sender As Object, e As System.EventArgs) Handles Inserisci.Click
        Dim Cmd As New MySqlCommand
        Dim Rs As MySqlDataReader

        If Trim(Codice.Text) = "" Then
            MsgBox("Attenzione il codice automezzo deve essere valorizzato!", MsgBoxStyle.Critical)
            Codice.Focus()
            Exit Sub
        End If

        If Trim(Descrizione.Text) = "" Then
            MsgBox("Attenzione inserire la descrizione dell'automezzo!", MsgBoxStyle.Critical)
            Descrizione.Focus()
            Exit Sub
        End If

        ' EsistenzaCodice has already shown its own message, so this just stops.
        If EsistenzaCodice(Val(IndiceSelezione.Text), Codice.Text) Then Exit Sub

        g_Comando = "Select Indice FROM TabellaAutomezzi where indice = " & Val(IndiceSelezione.Text) & " "
        Cmd.CommandText = g_Comando

        Cmd.Connection = ConnessioneDB
        Rs = Cmd.ExecuteReader

        If Rs.HasRows Then
            If MsgBox("Attenzione modificare l'automezzo selezionato?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Rs.Close()
                Exit Sub
            Else
                g_Comando = "UPDATE TabellaAutomezzi SET "
                g_Comando = g_Comando & "Codice = '" & ConvertiInStringa(Codice.Text) & "', "
                g_Comando = g_Comando & "Descrizione = '" & ConvertiInStringa(Descrizione.Text) & "', "
                g_Comando = g_Comando & "Modello = '" & ConvertiInStringa(Modello.Text) & "', "
                g_Comando = g_Comando & "Targa = '" & ConvertiInStringa(Targa.Text) & "', "
                g_Comando = g_Comando & "Proprietario = '" & ConvertiInStringa(Proprietario.Text) & "', "
                ' GetHashCode on the CheckState enum gives its number: Unchecked 0, Checked 1.
                g_Comando = g_Comando & "Attivo = " & Attivo.CheckState.GetHashCode & " "
                g_Comando = g_Comando & "WHERE Indice = " & Val(IndiceSelezione.Text) & "; "

                ' The log entry is written before the UPDATE runs.
                If Not g_DisabilitaLogOperazioni Then ScriviLog(g_Utente, My.Computer.Name, Now, "Modifica automezzo (" & Codice.Text & " - " & Descrizione.Text & ")", False)
            End If
        Else
            g_Comando = "INSERT INTO TabellaAutomezzi (Codice, Descrizione, Modello, Targa, Proprietario, Attivo) "
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "'" & ConvertiInStringa(Codice.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Descrizione.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Modello.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Targa.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Proprietario.Text) & "', "
            g_Comando = g_Comando & "" & Attivo.CheckState.GetHashCode & " "
            g_Comando = g_Comando & ");"

            If Not g_DisabilitaLogOperazioni Then ScriviLog(g_Utente, My.Computer.Name, Now, "Creazione automezzo (" & Codice.Text & " - " & Descrizione.Text & ")", False)
        End If

        Rs.Close()

        ' The SQL from StringaScriviValoreAggiornamentoDB runs in the same batch. This is why each
        ' statement above ends with a semicolon.
        Cmd.CommandText = g_Comando & StringaScriviValoreAggiornamentoDB("Configurazioni", False)

        Cmd.Connection = ConnessioneDB
        Cmd.ExecuteNonQuery()

        Cmd.Dispose()

        AggiornaGriglia()

        PulisciCampi()

        ' Called after the database change so the shared copy of TabellaAutomezzi includes it.
        CaricaDatasetGenericoDiAppoggio("TabellaAutomezzi")

        Codice.Focus()


    End Sub
    ''' <summary>
    ''' Returns True only when the code belongs to a row with a different Indice. Editing Indice 5
    ''' with a code held by 5 gives False; a new vehicle (0) with that code gives True. Only the
    ''' first matching row is checked.
    ''' </summary>
    Function EsistenzaCodice(ByVal Indice As Integer, ByVal Codice As String) As Boolean
        Dim Cmd As New MySqlCommand
        Dim Rs As MySqlDataReader

        EsistenzaCodice = False

        g_Comando = "Select Indice FROM TabellaAutomezzi where codice = '" & ConvertiInStringa(Codice) & "' "

        Cmd.CommandText = g_Comando
        Cmd.Connection = ConnessioneDB
        Rs = Cmd.ExecuteReader

        If Rs.HasRows Then
            Rs.Read()
            If Rs("Indice") <> Indice Then
                EsistenzaCodice = True
                MsgBox("Attenzione codice automezzo già esistente, impossibile memorizzare!", MsgBoxStyle.Critical)
            End If
        End If

        Rs.Close()
    End Function
    Sub Cancella()
        Dim Cmd As New MySqlCommand

        ' Val of an empty IndiceSelezione is 0, which means no vehicle has been loaded from the
        ' grid.
        If Val(IndiceSelezione.Text) = 0 Then
            MsgBox("Attenzione selezionare l'automezzo da cancellare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If MsgBox("Attenzione cancellare l'automezzo selezionato?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        g_Comando = "DELETE from TabellaAutomezzi where indice = " & Val(IndiceSelezione.Text) & ";"

        Cmd.CommandText = g_Comando & StringaScriviValoreAggiornamentoDB("Configurazioni", False)

        Cmd.Connection = ConnessioneDB
        Cmd.ExecuteNonQuery()

        Cmd.Dispose()

        CaricaDatasetGenericoDiAppoggio("TabellaAutomezzi")

        ' Logged before PulisciCampi because the message reads Codice and Descrizione from the
        ' fields.
        If Not g_DisabilitaLogOperazioni Then ScriviLog(g_Utente, My.Computer.Name, Now, "Cancellazione automezzo (" & Codice.Text & " - " & Descrizione.Text & ")", False)

        AggiornaGriglia()
        PulisciCampi()

    End Sub


    ''' <summary>
    ''' A nonzero Indice switches the button to Modifica and selects the matching grid row; zero
    ''' switches it back to Inserisci.
    ''' </summary>
    Private Sub IndiceSelezione_TextChanged(sender As Object, e As System.EventArgs) Handles IndiceSelezione.TextChanged
        On Error Resume Next

        If Val(IndiceSelezione.Text) = 0 Then
            Inserisci.Text = "Inserisci"
            ' Takes CancellaTutto's color to restore the button's normal look.
            Inserisci.BackColor = CancellaTutto.BackColor
            Inserisci.UseVisualStyleBackColor = True
            Griglia.ClearSelection()
        Else
            Inserisci.Text = "Modifica"
            Inserisci.UseVisualStyleBackColor = True
            Inserisci.BackColor = Color.LightYellow

            ' TrovaRowSelezionata gives 0 when no match is found, so the first row is then
            ' selected.
            Griglia.Rows(TrovaRowSelezionata(Val(IndiceSelezione.Text))).Selected = True
        End If
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Scans the hidden column 0 for the Indice and returns the first matching row index, or 0 if
    ''' none matches.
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


    Private Sub CancellaTutto_Click(sender As System.Object, e As System.EventArgs) Handles CancellaTutto.Click
        Dim Cmd As New MySqlCommand

        ' With an empty grid the user is told and nothing is deleted.
        If Griglia.RowCount = 0 Then
            MsgBox("Nessun automezzo da cancellare!", MsgBoxStyle.Critical)
            PulisciCampi()
            Exit Sub
        End If

        If MsgBox("Attenzione, cancellare tutti gli automezzi visualizzati?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            PulisciCampi()
            Exit Sub
        End If

        ' Matches every row with a positive Indice. The grid loads the whole table, so these are
        ' the listed vehicles.
        g_Comando = "DELETE from TabellaAutomezzi where indice > 0;"

        Cmd.CommandText = g_Comando & StringaScriviValoreAggiornamentoDB("Configurazioni", False)

        Cmd.Connection = ConnessioneDB
        Cmd.ExecuteNonQuery()

        Cmd.Dispose()

        If Not g_DisabilitaLogOperazioni Then ScriviLog(g_Utente, My.Computer.Name, Now, "Cancellazione multipla automezzi", False)

        AggiornaGriglia()
        PulisciCampi()
    End Sub
End Class
