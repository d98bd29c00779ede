' Maintains the TabellaUM units of measure in a grid with an edit strip above it. AggiornaGriglia
' rebuilds seven columns at fixed positions, and every handler reads cells by those numbers.
' Clicking a row copies it into the fields and sets IndiceSelezione, which switches Inserisci
' between insert and edit. The image column or the Delete key removes the loaded unit, and the
' Predefinita column is toggled on MouseUp. Every write appends the Configurazioni marker to the
' same command and then reloads the cached table through CaricaDatasetGenericoDiAppoggio. Header
' clicks store the grid's sort in TabellaOrdinamentoGriglia, and each rebuild applies it again.
Imports MySql.Data.MySqlClient

Public Class F_TabellaUM

    ''' <summary>
    ''' Set after a delete from the image column, so the next click raised by the grid reload only
    ''' clears the selection. MouseDown resets it.
    ''' </summary>
    Private NoGrigliaClick As Boolean
    ''' <summary>
    ''' A click on the Predefinita column only raises this flag. The toggle itself happens on
    ''' MouseUp.
    ''' </summary>
    Private CliccatoSuPredefinito As Boolean

    Private Sub F_TabellaUM_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Any error raised while closing the print preview is ignored, so this form still closes.
        On Error Resume Next

        F_AnteprimaDiStampa.Close()

        On Error GoTo 0
    End Sub

    Private Sub F_TabellaUM_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        If g_IconaFormImposta Then
            Me.Icon = g_IconaForm
        End If

        Me.Text = "BelneNix    -    Tabella Unità di Misura"

        Dim toolTip1 As New ToolTip()
        toolTip1.SetToolTip(Me.CancellaTutto, "Cancella tutte le unità di misura")

        Griglia.DefaultCellStyle.Font = New Font("Arial", 9.0, FontStyle.Regular)
        Griglia.DefaultCellStyle.ForeColor = Color.Black
        CaselleDiControlloGriglia(Griglia)

        ' The grid is built before focus moves to Codice, so the first selection and clear happen
        ' on a populated grid.
        AggiornaGriglia()

        Codice.Focus()

    End Sub

    ''' <summary>
    ''' Rebuilds the grid on each call: it hides the grid, unbinds it, drops all columns, recreates
    ''' the seven columns, binds the grid to the table's DefaultView, then applies the saved sort
    ''' again and shows the grid with nothing selected.
    ''' </summary>
    Sub AggiornaGriglia()
        Dim comm As String

        ' The grid stays hidden while its columns are torn down and rebuilt, and is shown again at
        ' the end.
        Griglia.Visible = False

        Griglia.DataSource = Nothing

        Griglia.RowCount = 1
        ' Without a current cell the columns can go (Mono moves the current cell while removing
        ' a column and fails on the hidden ones).
        Griglia.CurrentCell = Nothing
        Griglia.ColumnCount = 0
        Griglia.Refresh()

        ' Only the columns defined below appear; other columns of TabellaUM are bound but not
        ' shown.
        Griglia.AutoGenerateColumns = False

        comm = "Select * From TabellaUM"
        Try

            Dim dataset As New DataSet
            Dim data As New MySqlDataAdapter(comm, ConnessioneDB)

            data.Fill(dataset, "TabellaUM")

            Dim Indice As New DataGridViewTextBoxColumn
            Indice.DataPropertyName = "Indice"
            Indice.HeaderText = "Indice"
            Indice.Name = "Indice"

            ' Each column is its edit box's width plus one, so the columns line up under the
            ' boxes. For example, a 120-pixel Codice box gives a 121-pixel column, and Attiva gets
            ' two more.
            Dim DaModificare As Integer = 1

            Dim CodiceDataGriditem As New DataGridViewTextBoxColumn
            CodiceDataGriditem.DataPropertyName = "Codice"
            CodiceDataGriditem.HeaderText = "Codice"
            CodiceDataGriditem.Name = "Codice"
            CodiceDataGriditem.Width = Codice.Width + DaModificare

            Dim UMDataGriditem As New DataGridViewTextBoxColumn
            UMDataGriditem.DataPropertyName = "UM"
            UMDataGriditem.HeaderText = "U.M."
            UMDataGriditem.Name = "UM"
            UMDataGriditem.DefaultCellStyle.BackColor = Color.PapayaWhip
            UMDataGriditem.Width = UM.Width + DaModificare

            Dim Annotazioni As New DataGridViewTextBoxColumn
            Annotazioni.DataPropertyName = "Annotazioni"
            Annotazioni.HeaderText = "Annotazioni"
            Annotazioni.Name = "Annotazioni"
            Annotazioni.Width = Me.Annotazioni.Width + DaModificare

            Dim Attiva As New DataGridViewCheckBoxColumn
            Attiva.DataPropertyName = "Attiva"
            Attiva.HeaderText = "Attiva"
            Attiva.Name = "Attiva"
            Attiva.DefaultCellStyle.BackColor = Color.LightYellow
            Attiva.Width = Me.Attiva.Width + DaModificare + 2

            Dim Predefinita As New DataGridViewCheckBoxColumn
            Predefinita.DataPropertyName = "Predefinita"
            Predefinita.HeaderText = "Predef."
            Predefinita.Name = "Predefinita"
            Predefinita.DefaultCellStyle.BackColor = Color.LightGray
            Predefinita.Width = 60
            ' Fill mode lets the last column take whatever width the grid has left.
            Predefinita.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            ' The column has no data property, so it is unbound and every row shows the same
            ' delete picture taken from PulsantePerImmagine.
            Dim BottoneDataGriditem As New DataGridViewImageColumn
            BottoneDataGriditem.Image = PulsantePerImmagine.Image
            BottoneDataGriditem.DataPropertyName = ""
            BottoneDataGriditem.HeaderText = ""
            BottoneDataGriditem.Name = ""
            BottoneDataGriditem.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            BottoneDataGriditem.Width = Me.CancellaTutto.Width + DaModificare

            ' Fixed positions read by number in the handlers below: 0 Indice (hidden), 1 Codice,
            ' 2 UM, 3 Annotazioni, 4 Attiva, 5 the delete image, 6 Predefinita.
            Griglia.Columns.Insert(0, Indice)
            Griglia.Columns.Insert(1, CodiceDataGriditem)
            Griglia.Columns.Insert(2, UMDataGriditem)
            Griglia.Columns.Insert(3, Annotazioni)
            Griglia.Columns.Insert(4, Attiva)
            Griglia.Columns.Insert(5, BottoneDataGriditem)
            Griglia.Columns.Insert(6, Predefinita)

            ' Binding comes after the columns exist, so each column picks up the table column
            ' named in its DataPropertyName.
            Griglia.DataSource = dataset.Tables("TabellaUM").DefaultView

        Catch ex As Exception
            ' The error is only shown; the column setup and sort below still run afterwards.
            MessageBox.Show(ex.Message)
        Finally


        End Try

        'Indice
        Griglia.Columns(0).Visible = False

        ' Only columns 0 to 2 keep header sorting; the notes, the two check-box columns and the
        ' delete image do not sort.
        Griglia.Columns(3).SortMode = DataGridViewColumnSortMode.NotSortable
        Griglia.Columns(4).SortMode = DataGridViewColumnSortMode.NotSortable
        Griglia.Columns(5).SortMode = DataGridViewColumnSortMode.NotSortable
        Griglia.Columns(6).SortMode = DataGridViewColumnSortMode.NotSortable

        ' Applies again the column number and direction that SalvaOrdinamentoGriglia stored for
        ' this form and grid.
        Griglia.Sort(Griglia.Columns(CaricaOrdinamentoGriglia(Me.Name, Griglia.Name, "Colonna")), CaricaOrdinamentoGriglia(Me.Name, Griglia.Name, "Ordinamento"))

        Griglia.Visible = True

        ' No row starts selected after a reload, so the edit fields are not refilled by it.
        Griglia.ClearSelection()
    End Sub

    ''' <summary>
    ''' Returns the strip to insert mode: emptying IndiceSelezione sets the button back to Inserisci
    ''' through its TextChanged handler. UM and Attiva are unlocked again after Griglia_Click may
    ''' have locked them, and new units default to active.
    ''' </summary>
    Sub PulisciCampi()
        On Error Resume Next

        IndiceSelezione.Text = ""

        Codice.Text = ""
        UM.Text = ""
        Annotazioni.Text = ""

        Attiva.Checked = True

        UM.Enabled = True
        Attiva.Enabled = True

        Griglia.ClearSelection()

        Codice.Focus()

        On Error GoTo 0
    End Sub

    Private Sub Griglia_Click(sender As Object, e As System.EventArgs) Handles Griglia.Click
        On Error Resume Next

        ' The handler does nothing with no selected row, or while the grid has one column or
        ' fewer, as during a rebuild.
        If Griglia.SelectedRows.Count = 0 Or Griglia.ColumnCount <= 1 Then
            Exit Sub
        End If

        If NoGrigliaClick Then
            Griglia.ClearSelection() : Exit Sub
        End If

        Dim PuntoCella As Point
        PuntoCella = Griglia.CurrentCellAddress
        ' On the Predefinita column the row is not loaded; the flag hands the toggle to
        ' Griglia_MouseUp.
        If PuntoCella.X = 6 Then
            CliccatoSuPredefinito = True
            Exit Sub
        End If

        ' Cell 0 goes into IndiceSelezione, which turns the button into Modifica and selects the
        ' row again.
        IndiceSelezione.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(0).FormattedValue
        Codice.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(1).FormattedValue
        UM.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(2).FormattedValue
        Annotazioni.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(3).FormattedValue

        Attiva.Checked = Griglia.Rows(Griglia.CurrentRow.Index).Cells(4).Value

        NoGrigliaClick = False

        ' Document rows store the unit text, so once documents use this unit its text and active
        ' flag are locked. Code and notes stay editable.
        If CreatiDocumentiConUM(Val(IndiceSelezione.Text)) Then
            UM.Enabled = False
            Attiva.Enabled = False
        Else
            UM.Enabled = True
            Attiva.Enabled = True
        End If

        PuntoCella = Griglia.CurrentCellAddress
        ' Deletion runs only after the row is loaded, because Cancella reads IndiceSelezione and
        ' logs Codice and UM from the fields.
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
        ' The hand cursor marks the two clickable columns, 5 for delete and 6 for default.
        If e.ColumnIndex = 5 Or e.ColumnIndex = 6 Then
            Cursor = Cursors.Hand
        Else
            Cursor = Cursors.Default
        End If
    End Sub

    Private Sub Griglia_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Griglia.MouseUp
        If CliccatoSuPredefinito Then
            ' Clicking the current default leaves no default, clicking another row makes it the
            ' only one.
            ' Mono's check-box cell gives the raw value (NULL or a number) where Windows gives a Boolean.
            If Val(Griglia.Rows(Griglia.CurrentRow.Index).Cells(6).Value & "") <> 0 Then
                ' Clearing every default also clears the clicked one, which leaves the table
                ' without a default.
                CancellaPredefiniti()
            Else
                CancellaPredefiniti()
                ' The cell is set at once so the grid shows the new default without a reload; the
                ' database row is found by the hidden Indice.
                Griglia.Rows(Griglia.CurrentRow.Index).Cells(6).Value = 1
                ImpostaUMComePredefinita(Griglia.Rows(Griglia.CurrentRow.Index).Cells(0).FormattedValue)
                Griglia.ClearSelection()
            End If
            CliccatoSuPredefinito = False
            Griglia.ClearSelection()
            ' The cached copy is refreshed so later readers of the table see the new default.
            CaricaDatasetGenericoDiAppoggio("TabellaUM")
        End If
    End Sub
    ''' <summary>
    ''' Works in two passes over the grid rows. The first zeroes every Predefinita cell on screen.
    ''' The second builds one UPDATE per row, keyed by Indice, and sends them with the configuration
    ''' marker as one command. Only rows present in the grid are reset.
    ''' </summary>
    Sub CancellaPredefiniti()
        On Error Resume Next

        Dim Cmd As New MySqlCommand
        Dim K As Integer
        Dim Comm As String


        For K = 0 To Griglia.RowCount Step 1
            Griglia.Rows(K).Cells(6).Value = 0
        Next

        Comm = ""
        For K = 0 To Griglia.RowCount Step 1
            Comm = Comm & "UPDATE TabellaUM SET Predefinita = 0 WHERE Indice = " & Val(Griglia.Rows(K).Cells(0).FormattedValue) & "; "
        Next

        If Comm <> "" Then
            Cmd.CommandText = Comm & StringaScriviValoreAggiornamentoDB("Configurazioni", False)
            Cmd.Connection = ConnessioneDB
            Cmd.ExecuteNonQuery()

            Cmd.Dispose()
        End If

        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Marks one unit as default by Indice and appends the configuration marker. It does not clear
    ''' other defaults, so callers run CancellaPredefiniti first.
    ''' </summary>
    Sub ImpostaUMComePredefinita(ByVal IndiceTMP As Long)
        On Error Resume Next

        Dim Cmd As New MySqlCommand

        g_Comando = "UPDATE TabellaUM SET Predefinita = 1 WHERE Indice = " & IndiceTMP & "; "

        Cmd.CommandText = g_Comando & StringaScriviValoreAggiornamentoDB("Configurazioni", False)

        Cmd.Connection = ConnessioneDB
        Cmd.ExecuteNonQuery()

        Cmd.Dispose()

        On Error GoTo 0
    End Sub

    Private Sub Griglia_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Griglia.MouseDown
        NoGrigliaClick = False
    End Sub

    Private Sub Griglia_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Griglia.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' Escape abandons the current edit and returns to insert mode.
        If KeyAscii = 27 Then PulisciCampi()
    End Sub

    Private Sub Griglia_SelectionChanged(sender As Object, e As System.EventArgs) Handles Griglia.SelectionChanged
        If Griglia.SelectedRows.Count > 0 Then
            ' A selected row is passed to Griglia_Click through ClickDaSelezione. When nothing is
            ' selected, the fields are cleared unless SelezioneInSpostamento reports that the
            ' selection is being moved.
            ClickDaSelezione(Griglia, Sub() Griglia_Click("", AcceptButton))
        ElseIf Not SelezioneInSpostamento(Griglia) Then
            PulisciCampi()
        End If
    End Sub

    Private Sub Griglia_KeyDown(sender As Object, e As KeyEventArgs) Handles Griglia.KeyDown
        ' Enter is swallowed so the grid does not move to the next row; Delete removes the unit
        ' currently loaded in IndiceSelezione.
        If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True
        If e.KeyCode = Keys.Delete Then Cancella()
    End Sub

    Private Sub Griglia_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles Griglia.ColumnHeaderMouseClick
        ' The fields are cleared because sorting moves rows away from the loaded selection.
        PulisciCampi()
        SalvaOrdinamentoGriglia(Me.Name, Griglia.Name, e.ColumnIndex)
    End Sub
    ''' <summary>
    ''' Stores one sort row per form and grid, inserting it the first time and updating it
    ''' afterwards. Colonna and Ordinamento come from the grid's SortedColumn and SortOrder, not
    ''' from the clicked column. SortOrder Ascending (1) is stored as 0 and Descending (2) as 1,
    ''' which match the ListSortDirection values that Griglia.Sort takes when the grid is rebuilt.
    ''' </summary>
    Sub SalvaOrdinamentoGriglia(ByVal NomeForm As String, ByVal NomeGriglia As String, ByVal NumeroColonnaCliccata As Integer)
        Dim Cmd As New MySqlCommand
        Dim Rs As MySqlDataReader

        g_Comando = "Select Indice from TabellaOrdinamentoGriglia WHERE Form = '" & ConvertiInStringa(NomeForm) & "' and Griglia = '" & ConvertiInStringa(NomeGriglia) & "'"
        Cmd.CommandText = g_Comando

        Cmd.Connection = ConnessioneDB
        Rs = Cmd.ExecuteReader

        Rs.Read()

        ' Whether a row exists for this form and grid decides between INSERT and UPDATE.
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

        ' The reader is closed before the next command runs on the same connection.
        Rs.Close()

        Cmd.CommandText = g_Comando

        Cmd.Connection = ConnessioneDB
        Cmd.ExecuteNonQuery()

        Cmd.Dispose()
    End Sub

    Private Sub Codice_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Codice.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 13 Then
            ' Enter skips the unit box when it is locked by document use.
            If UM.Enabled Then UM.Focus() Else Annotazioni.Focus()
        End If
        If KeyAscii = 27 Then PulisciCampi()

        ' Marking Enter as handled keeps it from reaching the box as a character.
        e.Handled = Convert.ToInt32(e.KeyChar) = 13
    End Sub

    Private Sub UM_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles UM.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 13 Then Annotazioni.Focus()
        If KeyAscii = 27 Then PulisciCampi()

        e.Handled = Convert.ToInt32(e.KeyChar) = 13
    End Sub

    Private Sub Annotazioni_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Annotazioni.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' Enter in the notes box saves the unit, as the button does.
        If KeyAscii = 13 Then Inserisci_Click("", AcceptButton)
        If KeyAscii = 27 Then PulisciCampi()

    End Sub

    Private Sub Inserisci_Click(sender As Object, e As System.EventArgs) Handles Inserisci.Click
        Dim Cmd As New MySqlCommand
        Dim Rs As MySqlDataReader

        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' Code and unit text are both required; the notes may be left empty.
        If Trim(Codice.Text) = "" Then
            MsgBox("Attenzione il codice dell'unità di misura deve essere valorizzato!", MsgBoxStyle.Critical)
            Codice.Focus()
            Exit Sub
        End If

        If Trim(UM.Text) = "" Then
            MsgBox("Attenzione inserire l'unità di misura!", MsgBoxStyle.Critical)
            UM.Focus()
            Exit Sub
        End If

        ' A duplicate code stops the save; EsistenzaCodice has already shown the warning.
        If EsistenzaCodice(Val(IndiceSelezione.Text), Codice.Text) Then Exit Sub

        ' An empty IndiceSelezione gives Val 0. Whether a row with that Indice exists decides
        ' between UPDATE and INSERT.
        g_Comando = "Select Indice FROM TabellaUM where indice = " & Val(IndiceSelezione.Text) & " "
        Cmd.CommandText = g_Comando

        Cmd.Connection = ConnessioneDB
        Rs = Cmd.ExecuteReader

        If Rs.HasRows Then
            If MsgBox("Attenzione modificare l'unità di misura selezionata?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Rs.Close()
                Exit Sub
            Else
                g_Comando = "UPDATE TabellaUM SET "
                g_Comando = g_Comando & "Codice = '" & ConvertiInStringa(Codice.Text) & "', "
                g_Comando = g_Comando & "UM = '" & ConvertiInStringa(Trim(UM.Text)) & "', "
                g_Comando = g_Comando & "Annotazioni = '" & ConvertiInStringa(Annotazioni.Text) & "', "
                ' The hash code of the CheckState enum is its underlying value, so the column gets
                ' 0 when unchecked and 1 when checked.
                g_Comando = g_Comando & "Attiva = " & Attiva.CheckState.GetHashCode & " "
                g_Comando = g_Comando & "WHERE Indice = " & Val(IndiceSelezione.Text) & "; "

                If Not g_DisabilitaLogOperazioni Then ScriviLog(g_Utente, My.Computer.Name, Now, "Modifica unità di misura (" & Codice.Text & " - " & UM.Text & ")", False)
            End If
        Else
            g_Comando = "INSERT INTO TabellaUM (Codice, UM, Annotazioni, Attiva, Predefinita) "
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "'" & ConvertiInStringa(Codice.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Trim(UM.Text)) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Annotazioni.Text) & "', "
            g_Comando = g_Comando & "" & Attiva.CheckState.GetHashCode & ", "
            ' A new unit never starts as the default; that is set only from the grid column.
            g_Comando = g_Comando & "0 "
            g_Comando = g_Comando & ");"

            If Not g_DisabilitaLogOperazioni Then ScriviLog(g_Utente, My.Computer.Name, Now, "Creazione unità di misura (" & Codice.Text & " - " & UM.Text & ")", False)
        End If

        Rs.Close()

        ' The configuration marker is written in the same command, so other workstations reload
        ' TabellaUM (F_SvegliaConnessione).
        Cmd.CommandText = g_Comando & StringaScriviValoreAggiornamentoDB("Configurazioni", False)

        Cmd.Connection = ConnessioneDB
        Cmd.ExecuteNonQuery()

        Cmd.Dispose()

        ' The grid is reloaded before the fields are cleared, so the clear's deselection applies
        ' to the fresh rows.
        AggiornaGriglia()

        PulisciCampi()

        ' The unit combos of articles, documents and service sheets read the cached table.
        CaricaDatasetGenericoDiAppoggio("TabellaUM")

        Codice.Focus()


    End Sub
    ''' <summary>
    ''' Returns True and warns only when the first row with this code has a different Indice.
    ''' </summary>
    Function EsistenzaCodice(ByVal Indice As Integer, ByVal Codice As String) As Boolean
        Dim Cmd As New MySqlCommand
        Dim Rs As MySqlDataReader

        EsistenzaCodice = False

        g_Comando = "Select Indice FROM TabellaUM where codice = '" & ConvertiInStringa(Codice) & "' "

        Cmd.CommandText = g_Comando
        Cmd.Connection = ConnessioneDB
        Rs = Cmd.ExecuteReader

        If Rs.HasRows Then
            Rs.Read()
            If Rs("Indice") <> Indice Then
                EsistenzaCodice = True
                MsgBox("Attenzione codice unità di misura già esistente, impossibile memorizzare!", MsgBoxStyle.Critical)
            End If
        End If

        Rs.Close()
    End Function
    ''' <summary>
    ''' Checks in order that a unit is loaded, that no document uses it, and that the user confirms.
    ''' Then it deletes by Indice with the configuration marker and refreshes the cache and grid.
    ''' </summary>
    Sub Cancella()
        Dim Cmd As New MySqlCommand

        If Val(IndiceSelezione.Text) = 0 Then
            MsgBox("Attenzione selezionare l'unità di misura da cancellare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If CreatiDocumentiConUM(Val(IndiceSelezione.Text)) Then
            MsgBox("Attenzione esistono già dei documenti con l'unità di misura selezionata, impossibile cancellare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If MsgBox("Attenzione cancellare l'unità di misura selezionata?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        g_Comando = "DELETE from TabellaUM where indice = " & Val(IndiceSelezione.Text) & ";"

        Cmd.CommandText = g_Comando & StringaScriviValoreAggiornamentoDB("Configurazioni", False)

        Cmd.Connection = ConnessioneDB
        Cmd.ExecuteNonQuery()

        Cmd.Dispose()

        CaricaDatasetGenericoDiAppoggio("TabellaUM")

        ' The log is written before PulisciCampi, so the fields still hold the code and unit of
        ' the deleted row.
        If Not g_DisabilitaLogOperazioni Then ScriviLog(g_Utente, My.Computer.Name, Now, "Cancellazione unità di misura (" & Codice.Text & " - " & UM.Text & ")", False)

        AggiornaGriglia()
        PulisciCampi()

    End Sub


    ''' <summary>
    ''' IndiceSelezione sets the mode. At 0 the button inserts, any other value means edit of that
    ''' row.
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

            ' The grid row carrying this Indice is selected; TrovaRowSelezionata falls back to row
            ' 0 when none matches.
            Griglia.Rows(TrovaRowSelezionata(Val(IndiceSelezione.Text))).Selected = True
        End If
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Returns 0 when no row has the given Indice.
    ''' </summary>
    Function TrovaRowSelezionata(ByVal IndiceTMP As Integer) As Integer
        On Error Resume Next

        Dim i As Integer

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
    ''' Clearing the whole table is refused once any document or any article with a unit exists.
    ''' </summary>
    Private Sub CancellaTutto_Click(sender As System.Object, e As System.EventArgs) Handles CancellaTutto.Click
        Dim Cmd As New MySqlCommand

        ' With an empty grid there is nothing to delete, so the strip is just reset.
        If Griglia.RowCount = 0 Then
            MsgBox("Nessuna unità di misura da cancellare!", MsgBoxStyle.Critical)
            PulisciCampi()
            Exit Sub
        End If

        If CreatiDocumenti() = True Then
            MsgBox("Attenzione esistono già dei documenti, impossibile cancellare le unità di misura!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If CreatiArticoliConUnitaDiMisuraValorizzata() = True Then
            MsgBox("Attenzione esistono già degli articoli con l'unità di misura valorizzata, impossibile cancellare le unità di misura!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If MsgBox("Attenzione, cancellare tutte le unità di misura visualizzate?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            PulisciCampi()
            Exit Sub
        End If

        ' Deletes every row with a positive Indice in one command together with the configuration
        ' marker, after the document, article and confirmation checks above.
        g_Comando = "DELETE from TabellaUM where indice > 0;"

        Cmd.CommandText = g_Comando & StringaScriviValoreAggiornamentoDB("Configurazioni", False)

        Cmd.Connection = ConnessioneDB
        Cmd.ExecuteNonQuery()

        Cmd.Dispose()

        CaricaDatasetGenericoDiAppoggio("TabellaUM")

        If Not g_DisabilitaLogOperazioni Then ScriviLog(g_Utente, My.Computer.Name, Now, "Cancellazione multipla unità di misura", False)

        AggiornaGriglia()
        PulisciCampi()
    End Sub
End Class
