' Maintains the agents table and each agent's per-category commission percentages through the
' shared MySQL connection, and can recompute matured commissions for unpaid agent movements. Load
' fills the category combo, then rebuilds the agents grid and the category grid; both grids
' recreate their columns on every refresh, and other handlers read cells by fixed column index.
' Selecting an agent row copies its cells into the edit fields, and the text of IndiceSelezione
' decides whether Inserisci inserts or modifies and whether the category box is enabled. Every
' write builds SQL in the shared g_Comando, runs it on ConnessioneDB and then rebuilds the
' affected grid. The realignment reads each agent's commission type from the agents grid, so that
' grid has to be loaded first.
Imports MySql.Data.MySqlClient
Imports BelneNix.FunzioniGenerali

Public Class F_TabellaAgenti
    ''' <summary>
    ''' Set to True after the delete-image cell has triggered Cancella, so the next Click without a
    ''' mouse press only clears the selection. Griglia_MouseDown sets it back to False.
    ''' </summary>
    Dim NoGrigliaClick As Boolean
    ''' <summary>
    ''' Plays the same role as NoGrigliaClick for the category grid and its delete column 3.
    ''' GrigliaProvvigioniGruppo_MouseDown resets it.
    ''' </summary>
    Dim NoGrigliaProvvigioneClick As Boolean

    Private Sub F_TabellaAgenti_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Errors are ignored here so that a failure while closing the preview or reloading does
        ' not stop the form from closing.
        On Error Resume Next

        F_AnteprimaDiStampa.Close()

        ' Hands the table name to a general helper while the form closes, so whatever that helper
        ' loads reflects the edits made here.
        FunzioniGenerali.CaricaDatasetGenericoDiAppoggio("TabellaAgenti")

        On Error GoTo 0
    End Sub

    Private Sub F_TabellaAgenti_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)
        If g_IconaFormImposta = True Then Me.Icon = g_IconaForm
        Me.Text = "BelneNix    -    Tabella Agenti"

        Dim MioToolTip = New ToolTip()

        MioToolTip.SetToolTip(CancellaTutto, "Cancella tutti gli agenti")

        ' Column widths are taken from the edit controls above each grid, so the font is fixed
        ' here to keep the grid text in step with those fields.
        Griglia.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        Griglia.DefaultCellStyle.ForeColor = Color.Black

        GrigliaProvvigioniGruppo.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaProvvigioniGruppo.DefaultCellStyle.ForeColor = Color.Black

        GrigliaMovimentiAgenti.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaMovimentiAgenti.DefaultCellStyle.ForeColor = Color.Black

        ' The combo is filled before the category grid is built. At load Codice is still empty, so
        ' the category grid lists only rows whose CodiceAgente is the empty code.
        CaricaGruppoProvvigione()

        AggiornaGriglia()

        AggiornaGrigliaGruppoProvvigione()

        Codice.Focus()
    End Sub

    ''' <summary>
    ''' Refills the group combo with the distinct, non-empty Campo5 values of TabellaArticoli in
    ''' sorted order, after a blank first entry. Errors are ignored, so a failed query leaves only
    ''' what was added before the failure.
    ''' </summary>
    Sub CaricaGruppoProvvigione()
        On Error Resume Next
        'Carica categorie articoli
        Dim MySQLCmd As New MySqlCommand
        Dim Rs As MySqlDataReader
        Dim TestoDaScaricare As String

        ' The typed text is saved and put back because clearing Items can blank the combo's text.
        TestoDaScaricare = GruppoProvvigione.Text

        GruppoProvvigione.Text = ""
        GruppoProvvigione.Items.Clear()
        GruppoProvvigione.Text = TestoDaScaricare

        ' The blank entry lets the user pick "no group", which InserisciProvvigioneGruppo_Click
        ' then rejects with a message.
        GruppoProvvigione.Items.Add("")
        g_Comando = "Select Campo5 FROM TabellaArticoli WHERE Campo5 <> '' group by Campo5 order by Campo5 "
        MySQLCmd.CommandText = g_Comando
        MySQLCmd.Connection = ConnessioneDB
        Rs = MySQLCmd.ExecuteReader

        If Rs.HasRows Then
            While Rs.Read()
                GruppoProvvigione.Items.Add(Rs("Campo5"))
            End While
        End If
        Rs.Close()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Rebuilds the agents grid from scratch each time. It unbinds the data, drops to one row,
    ''' releases the current cell, removes every column, then adds seven unbound-style columns bound
    ''' by DataPropertyName. Positions are fixed: 0 Indice (hidden), 1 Codice, 2 Agente, 3
    ''' percentage, 4 type, 5 Attivo, 6 delete image. Griglia_Click, the mouse cursor handlers,
    ''' TrovaRowSelezionata and TrovaTipoPercentualeAgenteSuGriglia all depend on these indexes.
    ''' </summary>
    Sub AggiornaGriglia()
        ' The grid is hidden while its columns are swapped so the half-built state is never
        ' painted.
        Griglia.Visible = False
        Griglia.DataSource = Nothing
        Griglia.RowCount = 1
        ' Removing columns under a current cell can fail, so the cell is released before
        ' ColumnCount is set to zero.
        Griglia.CurrentCell = Nothing
        Griglia.ColumnCount = 0
        Griglia.Refresh()
        ' With auto generation off, only the columns added below appear, even though Select *
        ' returns more fields.
        Griglia.AutoGenerateColumns = False

        Dim Variazione As Integer

        Dim Comando As String
        Comando = "Select * From TabellaAgenti"

        Try
            Dim Tabella As New DataSet
            Dim DataAdapter As New MySqlDataAdapter(Comando, ConnessioneDB)

            DataAdapter.Fill(Tabella, "TabellaAgenti")

            Dim Colonna6 As New DataGridViewTextBoxColumn()
            Colonna6.DataPropertyName = "Indice"
            Colonna6.HeaderText = "Indice"
            Colonna6.Name = "Indice"

            ' Adds one pixel to several widths. For example, a 60-pixel PercentualeProvvigione box
            ' gives a 61-pixel column.
            Variazione = 1

            Dim Colonna0 As New DataGridViewTextBoxColumn()
            Colonna0.DataPropertyName = "Codice"
            Colonna0.HeaderText = "Codice"
            Colonna0.Name = "Codice"
            Colonna0.Width = Codice.Width

            Dim Colonna1 As New DataGridViewTextBoxColumn()
            Colonna1.DataPropertyName = "Agente"
            Colonna1.HeaderText = "Agente"
            Colonna1.Name = "Agente"
            Colonna1.Width = Agente.Width

            Dim Colonna3 As New DataGridViewTextBoxColumn()
            Colonna3.DataPropertyName = "PercentualeProvvigione"
            Colonna3.HeaderText = "% P."
            Colonna3.Name = "PercentualeProvvigione"
            Colonna3.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Colonna3.DefaultCellStyle.BackColor = g_ColoreAgente
            Colonna3.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
            Colonna3.Width = PercentualeProvvigione.Width + Variazione

            Dim Colonna1X As New DataGridViewTextBoxColumn()
            Colonna1X.DataPropertyName = "TipoProvvigione"
            Colonna1X.HeaderText = "Tipo"
            Colonna1X.Name = "TipoProvvigione"
            Colonna1X.Width = TipoProvvigione.Width + 1

            Dim Colonna2 As New DataGridViewCheckBoxColumn()
            Colonna2.DataPropertyName = "Attivo"
            Colonna2.HeaderText = "Attivo"
            Colonna2.Name = "Attivo"
            Colonna2.Width = Attivo.Width

            ' An image column with no bound property shows the same picture in every row. Clicking
            ' it (column 6) deletes the agent in Griglia_Click.
            Dim Colonna4 As New DataGridViewImageColumn()
            Colonna4.Image = PulsantePerImmagine.Image
            Colonna4.DataPropertyName = ""
            Colonna4.HeaderText = ""
            Colonna4.Name = ""
            Colonna4.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Colonna4.Width = CancellaTutto.Width + Variazione
            ' Fill lets the image column take whatever width is left, so the grid has no empty
            ' band at the right.
            Colonna4.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            Griglia.Columns.Insert(0, Colonna6)
            Griglia.Columns.Insert(1, Colonna0)
            Griglia.Columns.Insert(2, Colonna1)
            Griglia.Columns.Insert(3, Colonna3)
            Griglia.Columns.Insert(4, Colonna1X)
            Griglia.Columns.Insert(5, Colonna2)
            Griglia.Columns.Insert(6, Colonna4)

            ' Binding to DefaultView instead of the table lets the Sort call below order the rows
            ' without another query.
            Griglia.DataSource = Tabella.Tables("TabellaAgenti").DefaultView
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
        End Try

        ' These settings run after the Try as well, so they act on whatever columns were built.
        Griglia.Columns(0).Visible = False

        ' NotSortable stops a header click from resorting the grid. Ordering comes only from the
        ' saved setting applied below.
        Griglia.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
        Griglia.Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
        Griglia.Columns(3).SortMode = DataGridViewColumnSortMode.NotSortable
        Griglia.Columns(4).SortMode = DataGridViewColumnSortMode.NotSortable
        Griglia.Columns(5).SortMode = DataGridViewColumnSortMode.NotSortable
        Griglia.Columns(6).SortMode = DataGridViewColumnSortMode.NotSortable

        ' Restores the saved column and direction. SalvaOrdinamentoGriglia stores the direction as
        ' SortOrder minus one, so 0 maps to ListSortDirection.Ascending and 1 to Descending.
        Griglia.Sort(Griglia.Columns(CaricaOrdinamentoGriglia(Me.Name, Griglia.Name, "Colonna")), CType(CaricaOrdinamentoGriglia(Me.Name, Griglia.Name, "Ordinamento"), System.ComponentModel.ListSortDirection))

        Griglia.Visible = True

        ' The grid is bound with no row selected, so no agent counts as loaded until the user
        ' picks one.
        Griglia.ClearSelection()
    End Sub

    ''' <summary>
    ''' Rebuilds the category grid in the same way as AggiornaGriglia, keeping only the rows for the
    ''' agent code now in Codice. Fixed positions are 0 Indice (hidden), 1 group, 2 percentage, 3
    ''' delete image, and GrigliaProvvigioniGruppo_Click and its cursor handler read these indexes.
    ''' </summary>
    Sub AggiornaGrigliaGruppoProvvigione()
        GrigliaProvvigioniGruppo.Visible = False
        GrigliaProvvigioniGruppo.DataSource = Nothing
        GrigliaProvvigioniGruppo.RowCount = 1
        ' Under Mono removing columns below a current cell fails: the cell is released first.
        GrigliaProvvigioniGruppo.CurrentCell = Nothing
        GrigliaProvvigioniGruppo.ColumnCount = 0
        GrigliaProvvigioniGruppo.Refresh()
        GrigliaProvvigioniGruppo.AutoGenerateColumns = False

        Dim Variazione As Integer

        Dim Comando As String
        ' The filter uses the agent's code, not its Indice, so the rows follow whatever code is in
        ' the Codice box when this runs.
        Comando = "Select * From TabellaGruppiProvvigioniAgenti Where CodiceAgente = '" & Trim(ConvertiInStringa(Codice.Text)) & "'"

        Try
            Dim Tabella As New DataSet
            Dim DataAdapter As New MySqlDataAdapter(Comando, ConnessioneDB)

            DataAdapter.Fill(Tabella, "TabellaGruppiProvvigioniAgenti")

            Dim ColonnaX As New DataGridViewTextBoxColumn()
            ColonnaX.DataPropertyName = "Indice"
            ColonnaX.HeaderText = "Indice"
            ColonnaX.Name = "Indice"

            Variazione = 1

            Dim Colonna0 As New DataGridViewTextBoxColumn()
            Colonna0.DataPropertyName = "GruppoProvvigione"
            Colonna0.HeaderText = "Gruppo"
            Colonna0.Name = "GruppoProvvigione"
            Colonna0.Width = GruppoProvvigione.Width + Variazione

            Dim Colonna3 As New DataGridViewTextBoxColumn()
            Colonna3.DataPropertyName = "PercentualeProvvigione"
            Colonna3.HeaderText = "% P."
            Colonna3.Name = "PercentualeProvvigione"
            Colonna3.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Colonna3.DefaultCellStyle.BackColor = g_ColoreAgente
            Colonna3.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
            Colonna3.Width = PercentualeProvvigioneGruppo.Width + Variazione

            Dim Colonna4 As New DataGridViewImageColumn()
            Colonna4.Image = PulsantePerImmagine.Image
            Colonna4.DataPropertyName = ""
            Colonna4.HeaderText = ""
            Colonna4.Name = ""
            Colonna4.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ' The width is borrowed from the CancellaTutto button so both grids' delete columns
            ' start at the same size before Fill takes over.
            Colonna4.Width = CancellaTutto.Width + Variazione
            Colonna4.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            GrigliaProvvigioniGruppo.Columns.Insert(0, ColonnaX)
            GrigliaProvvigioniGruppo.Columns.Insert(1, Colonna0)
            GrigliaProvvigioniGruppo.Columns.Insert(2, Colonna3)
            GrigliaProvvigioniGruppo.Columns.Insert(3, Colonna4)

            GrigliaProvvigioniGruppo.DataSource = Tabella.Tables("TabellaGruppiProvvigioniAgenti").DefaultView
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
        End Try

        GrigliaProvvigioniGruppo.Columns(0).Visible = False

        GrigliaProvvigioniGruppo.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaProvvigioniGruppo.Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaProvvigioniGruppo.Columns(3).SortMode = DataGridViewColumnSortMode.NotSortable

        GrigliaProvvigioniGruppo.Visible = True


        GrigliaProvvigioniGruppo.ClearSelection()
    End Sub

    ''' <summary>
    ''' Loads agent movements whose ProvvigionePagata is not 1, ordered by agent code, into three
    ''' columns at fixed positions: 0 IndiceDocumento, 1 CodiceAgente, 2 Provvigione.
    ''' AggiornaSituazioneProvvigioniMaturateAgenti reads them by these indexes. Under SQL
    ''' comparison rules a NULL ProvvigionePagata does not satisfy "&lt;&gt; 1", so such rows are
    ''' left out.
    ''' </summary>
    Sub AggiornaGrigliaMovimentiAgenti()
        GrigliaMovimentiAgenti.DataSource = Nothing
        GrigliaMovimentiAgenti.RowCount = 1
        GrigliaMovimentiAgenti.CurrentCell = Nothing
        GrigliaMovimentiAgenti.ColumnCount = 0
        GrigliaMovimentiAgenti.Refresh()
        GrigliaMovimentiAgenti.AutoGenerateColumns = False

        Dim Comando As String
        Comando = "Select * FROM TabellaMovimentiAgenti where ProvvigionePagata <> 1 Order By CodiceAgente "

        Try
            Dim Tabella As New DataSet
            Dim DataAdapter As New MySqlDataAdapter(Comando, ConnessioneDB)

            DataAdapter.Fill(Tabella, "TabellaMovimentiAgenti")


            Dim Colonna1 As New DataGridViewTextBoxColumn()
            Colonna1.DataPropertyName = "IndiceDocumento"
            Colonna1.HeaderText = "IndiceDocumento"
            Colonna1.Name = "IndiceDocumento"

            Dim Colonna0 As New DataGridViewTextBoxColumn()
            Colonna0.DataPropertyName = "CodiceAgente"
            Colonna0.HeaderText = "CodiceAgente"
            Colonna0.Name = "CodiceAgente"

            Dim Colonna2 As New DataGridViewTextBoxColumn()
            Colonna2.DataPropertyName = "Provvigione"
            Colonna2.HeaderText = "Provvigione"
            Colonna2.Name = "Provvigione"

            GrigliaMovimentiAgenti.Columns.Insert(0, Colonna1)
            GrigliaMovimentiAgenti.Columns.Insert(1, Colonna0)
            GrigliaMovimentiAgenti.Columns.Insert(2, Colonna2)

            GrigliaMovimentiAgenti.DataSource = Tabella.Tables("TabellaMovimentiAgenti").DefaultView
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
        End Try

        GrigliaMovimentiAgenti.ClearSelection()
    End Sub

    ''' <summary>
    ''' Resets the agent fields to insert defaults: the type is "Su fatturato" and Attivo is
    ''' checked. Emptying IndiceSelezione fires its TextChanged handler, which switches the form to
    ''' insert mode and clears and disables the category fields.
    ''' </summary>
    Sub PulisciCampi()
        On Error Resume Next

        IndiceSelezione.Text = ""
        Codice.Text = ""
        Agente.Text = ""
        PercentualeProvvigione.Text = ""
        TipoProvvigione.Text = "Su fatturato"
        Attivo.Checked = True

        Griglia.ClearSelection()

        Codice.Focus()

        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Clears the category edit fields. Emptying IndiceProvvigioneGruppo fires its TextChanged
    ''' handler, which calls this method again. That second call raises no further event because the
    ''' text is already empty.
    ''' </summary>
    Sub PulisciCampiProvvigioni()
        On Error Resume Next

        IndiceProvvigioneGruppo.Text = ""
        GruppoProvvigione.Text = ""
        PercentualeProvvigioneGruppo.Text = ""

        GrigliaProvvigioniGruppo.ClearSelection()

        On Error GoTo 0
    End Sub

    Private Sub Griglia_Click(sender As Object, e As EventArgs) Handles Griglia.Click
        On Error Resume Next

        ' A ColumnCount of 1 or less means the grid is being rebuilt or the build failed, so there
        ' are no cells to read.
        If Griglia.SelectedRows.Count = 0 Or Griglia.ColumnCount <= 1 Then Exit Sub

        If NoGrigliaClick = True Then
            Griglia.ClearSelection()

            Exit Sub
        End If

        ' IndiceSelezione is set first. Its TextChanged handler switches Inserisci to "Modifica",
        ' locks Codice and reselects this agent's row before the other fields are filled.
        IndiceSelezione.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(0).FormattedValue
        Codice.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(1).FormattedValue
        Agente.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(2).FormattedValue
        PercentualeProvvigione.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(3).FormattedValue
        TipoProvvigione.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(4).FormattedValue
        ' The checkbox cell's raw Value is used, not its formatted text, because Checked needs a
        ' Boolean.
        Attivo.Checked = Griglia.Rows(Griglia.CurrentRow.Index).Cells(5).Value
        ' Runs after Codice has been set, so the category grid shows the agent just loaded.
        AggiornaGrigliaGruppoProvvigione()

        NoGrigliaClick = False

        ' The delete is checked only after the fields are filled, so Cancella sees this row's
        ' Indice and Codice. X = 6 is the image column.
        Dim Cella As Point = Griglia.CurrentCellAddress
        If Cella.X = 6 Then
            Cancella()

            ' Blocks the loading in the next Click that arrives without a mouse press, such as one
            ' raised from selection changes after the grid is rebuilt.
            NoGrigliaClick = True
        End If

        On Error GoTo 0
    End Sub

    Private Sub Griglia_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles Griglia.CellMouseLeave
        Cursor = Cursors.Default
    End Sub

    Private Sub Griglia_CellMouseMove(sender As Object, e As DataGridViewCellMouseEventArgs) Handles Griglia.CellMouseMove
        ' Shows a hand over the delete-image column so the user can see it is clickable.
        If e.ColumnIndex = 6 Or e.ColumnIndex = 7 Then
            Cursor = Cursors.Hand
        Else
            Cursor = Cursors.Default
        End If
    End Sub

    Private Sub Griglia_MouseDown(sender As Object, e As MouseEventArgs) Handles Griglia.MouseDown
        ' A real mouse press re-enables loading, so a click that follows a delete works normally
        ' again.
        NoGrigliaClick = False
    End Sub

    Private Sub Griglia_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Griglia.KeyPress
        Dim x As Short

        x = Asc(e.KeyChar)

        Select Case x
            ' Esc reloads the category grid while the old code is still in Codice, then clears the
            ' agent fields, which puts the form back in insert mode.
            Case 27
                AggiornaGrigliaGruppoProvvigione()
                PulisciCampi()
        End Select
    End Sub

    Private Sub Griglia_SelectionChanged(sender As Object, e As EventArgs) Handles Griglia.SelectionChanged
        If Griglia.SelectedRows.Count > 0 Then
            ' Griglia_Click is handed to ClickDaSelezione as the action to run for a selected row,
            ' so keyboard selection loads the row the same way a click does.
            ClickDaSelezione(Griglia, Sub() Griglia_Click("", AcceptButton))
        ElseIf Not SelezioneInSpostamento(Griglia) Then
            PulisciCampi()
        End If

        ' With no agent selected the category query uses the code ''. A loaded agent's categories
        ' are reloaded by Griglia_Click, also when a mouse click leaves the load to the Click (Mono).
        AggiornaGrigliaGruppoProvvigione()
    End Sub

    Private Sub Griglia_KeyDown(sender As Object, e As KeyEventArgs) Handles Griglia.KeyDown
        ' Enter is swallowed so the grid does not move to the next row. Entries are confirmed with
        ' the Inserisci button instead.
        If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True ' Blocca enter Windows

        ' Delete acts on the agent whose Indice is in IndiceSelezione, that is the one last
        ' loaded, not just the highlighted row.
        If e.KeyCode = Keys.Delete Then Cancella()
    End Sub

    Private Sub Griglia_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles Griglia.ColumnHeaderMouseClick
        ' Fields are cleared first so no stale agent stays in modify mode while the ordering is
        ' saved.
        PulisciCampi()

        SalvaOrdinamentoGriglia(Me.Name, Griglia.Name, e.ColumnIndex)
    End Sub

    ''' <summary>
    ''' Stores or updates a single ordering row for each Form/Griglia pair, by trying a Select first
    ''' and then choosing INSERT or UPDATE. Colonna and Ordinamento come from the grid's current
    ''' sort state, and NomeColonnaDB from the clicked column. Example: a grid sorted descending on
    ''' column 2 gives Colonna 2, and SortOrder Descending (2) minus 1 gives Ordinamento 1.
    ''' </summary>
    Sub SalvaOrdinamentoGriglia(ByVal NomeForm As String, ByVal NomeGriglia As String, ByVal NumeroColonnaCliccata As Integer)
        Dim Rs As MySqlDataReader
        Dim MySQLCmd As New MySqlCommand

        g_Comando = "Select Indice from TabellaOrdinamentoGriglia WHERE Form = '" & FunzioniGenerali.ConvertiInStringa(NomeForm) & "' and Griglia = '" & FunzioniGenerali.ConvertiInStringa(NomeGriglia) & "'"

        MySQLCmd.CommandText = g_Comando
        MySQLCmd.Connection = ConnessioneDB
        Rs = MySQLCmd.ExecuteReader
        ' Read is called before HasRows is tested. Only whether a row exists matters here, not its
        ' contents.
        Rs.Read()
        If Rs.HasRows = False Then
            g_Comando = "INSERT INTO TabellaOrdinamentoGriglia (Form,Griglia,Colonna,NomeColonnaDB,Ordinamento) "
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "'" & FunzioniGenerali.ConvertiInStringa(NomeForm) & "',"
            g_Comando = g_Comando & "'" & FunzioniGenerali.ConvertiInStringa(NomeGriglia) & "',"
            ' CType of an Integer index to String, then Val, yields the same number as text, for
            ' example 2 becomes "2".
            g_Comando = g_Comando & "" & Val(CType(Griglia.Columns(NumeroColonnaCliccata).DataGridView.SortedColumn.Index, String)) & ","
            g_Comando = g_Comando & "'" & FunzioniGenerali.ConvertiInStringa(Griglia.Columns(NumeroColonnaCliccata).DataPropertyName) & "',"
            ' VB converts an enum to a String through its numeric value, so Ascending gives 1 and
            ' Descending gives 2. Subtracting 1 stores 0 or 1, matching ListSortDirection.
            g_Comando = g_Comando & "" & Val(CType(Griglia.Columns(NumeroColonnaCliccata).DataGridView.SortOrder, String)) - 1 & ""
            g_Comando = g_Comando & ")"

        Else
            g_Comando = "UPDATE TabellaOrdinamentoGriglia SET "
            g_Comando = g_Comando & "Form = '" & FunzioniGenerali.ConvertiInStringa(NomeForm) & "', "
            g_Comando = g_Comando & "Griglia = '" & FunzioniGenerali.ConvertiInStringa(NomeGriglia) & "', "
            g_Comando = g_Comando & "Colonna = " & Val(CType(Griglia.Columns(NumeroColonnaCliccata).DataGridView.SortedColumn.Index, String)) & ", "
            g_Comando = g_Comando & "NomeColonnaDB = '" & FunzioniGenerali.ConvertiInStringa(Griglia.Columns(NumeroColonnaCliccata).DataPropertyName) & "', "
            g_Comando = g_Comando & "Ordinamento = " & Val(CType(Griglia.Columns(NumeroColonnaCliccata).DataGridView.SortOrder, String)) - 1 & " "
            g_Comando = g_Comando & "WHERE Form = '" & FunzioniGenerali.ConvertiInStringa(NomeForm) & "' and Griglia = '" & FunzioniGenerali.ConvertiInStringa(NomeGriglia) & "'"
        End If

        ' The reader has to be closed before ExecuteNonQuery, because a MySqlConnection cannot run
        ' a second command while a reader is open on it.
        Rs.Close()

        MySQLCmd.CommandText = g_Comando
        MySQLCmd.Connection = ConnessioneDB
        MySQLCmd.ExecuteNonQuery()
        MySQLCmd.Dispose()
    End Sub

    Private Sub Codice_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Codice.KeyPress
        Dim x As Short

        x = Asc(e.KeyChar)

        Select Case x
            ' Enter moves through the fields in order: Codice, then Agente, then percentage, then
            ' type.
            Case 13
                e.Handled = True
                Agente.Focus()
            Case 27
                PulisciCampi()
        End Select

        ' This final assignment overrides the Select above. Only Enter (character 13, equal to
        ' Keys.Enter) stays handled, so Esc and every other key reach the text box.
        Dim KeyChar = Convert.ToInt32(e.KeyChar)
        e.Handled = (KeyChar = Keys.Enter)
    End Sub

    Private Sub Agente_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Agente.KeyPress
        Dim x As Short

        x = Asc(e.KeyChar)

        Select Case x
            Case 13
                e.Handled = True
                PercentualeProvvigione.Focus()
            Case 27
                PulisciCampi()
        End Select

        Dim KeyChar = Convert.ToInt32(e.KeyChar)
        e.Handled = (KeyChar = Keys.Enter)
    End Sub

    Private Sub PercentualeProvvigione_KeyPress(sender As Object, e As KeyPressEventArgs) Handles PercentualeProvvigione.KeyPress
        Dim x As Short

        x = Asc(e.KeyChar)

        Select Case x
            Case 13
                e.Handled = True
                TipoProvvigione.Focus()
            ' A typed period (46) is replaced with a comma, so decimals are entered with a comma
            ' separator whichever key the user presses.
            Case 46
                e.KeyChar = ","
            Case 27
                PulisciCampi()
        End Select

        Dim KeyChar = Convert.ToInt32(e.KeyChar)
        e.Handled = (KeyChar = Keys.Enter)
    End Sub

    Private Sub TipoProvvigione_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TipoProvvigione.KeyPress
        Dim x As Short

        x = Asc(e.KeyChar)

        Select Case x
            Case 13
                ' Enter in the last field submits the agent, as if Inserisci had been clicked.
                Inserisci_Click("", AcceptButton)
            Case 27
                PulisciCampi()
        End Select
    End Sub

    ''' <summary>
    ''' Validates in a fixed order: code, name, type, a percentage above 0 and at most 100, then
    ''' code uniqueness. It then chooses UPDATE or INSERT by checking whether IndiceSelezione names
    ''' an existing row. An empty IndiceSelezione gives Val 0, so a new agent goes down the INSERT
    ''' branch. After the write, the grid is rebuilt and the form is reset to insert mode.
    ''' </summary>
    Private Sub Inserisci_Click(sender As Object, e As EventArgs) Handles Inserisci.Click
        Dim MySQLCmd As New MySqlCommand
        Dim Rs As MySqlDataReader

        If Trim(Codice.Text) = "" Then
            MsgBox("Attenzione il codice agente deve essere valorizzato!", vbCritical)

            Codice.Focus()

            Exit Sub
        End If

        If Trim(Agente.Text) = "" Then
            MsgBox("Attenzione inserire il nome dell'agente!", vbCritical)

            Agente.Focus()

            Exit Sub
        End If

        If Trim(TipoProvvigione.Text) = "" Then
            MsgBox("Attenzione il tipo di provvigione dell'agente!", vbCritical)

            Agente.Focus()

            Exit Sub
        End If

        ' The percentage must lie in (0, 100]. For example, 0 and 100,5 are rejected, while 0,5
        ' and 100 are accepted.
        If ConvertiInNumero(PercentualeProvvigione.Text) <= 0 Then
            MsgBox("Attenzione inserire la percentuale di provvigione dell'agente!", vbCritical)

            PercentualeProvvigione.Focus()

            Exit Sub
        End If

        If ConvertiInNumero(PercentualeProvvigione.Text) > 100 Then
            MsgBox("Attenzione la percentuale di provvigione dell'agente non può superare il 100%!", vbCritical)

            PercentualeProvvigione.Focus()

            Exit Sub
        End If

        ' The current Indice is passed so that saving an agent over its own code does not count as
        ' a duplicate.
        If EsistenzaCodice(CInt(Val(IndiceSelezione.Text)), Codice.Text) = True Then Exit Sub

        g_Comando = "Select Indice FROM TabellaAgenti where indice = " & Val(IndiceSelezione.Text) & " "

        MySQLCmd.CommandText = g_Comando
        MySQLCmd.Connection = ConnessioneDB
        Rs = MySQLCmd.ExecuteReader

        If Rs.HasRows Then
            If MsgBox("Attenzione modificare l'agente selezionato?", vbYesNo + vbQuestion) = vbNo Then
                Rs.Close()

                Exit Sub
            End If

            g_Comando = "UPDATE TabellaAgenti SET "
            g_Comando = g_Comando & "Codice = '" + ConvertiInStringa(Codice.Text) & "', "
            g_Comando = g_Comando & "Agente = '" + ConvertiInStringa(Agente.Text) & "', "
            ' Str always writes a period as the decimal separator and a leading space for positive
            ' numbers. For example, 12,5 typed in the box becomes " 12.5" in the SQL.
            g_Comando = g_Comando & "PercentualeProvvigione = " & Str(ConvertiInNumero(PercentualeProvvigione.Text)) & ", "
            g_Comando = g_Comando & "TipoProvvigione = '" + ConvertiInStringa(TipoProvvigione.Text) & "', "
            ' For this enum, GetHashCode returns the underlying value: Checked gives 1 and
            ' Unchecked gives 0.
            g_Comando = g_Comando & "Attivo = " & Attivo.CheckState.GetHashCode & " "
            ' The statement ends with a semicolon because a further statement is appended to the
            ' same command text before it is executed.
            g_Comando = g_Comando & "WHERE Indice = " & Val(IndiceSelezione.Text) & "; "

            If g_DisabilitaLogOperazioni = False Then ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Modifica agente (" & Codice.Text & " - " & Agente.Text & ")", False)
        Else
            g_Comando = "INSERT INTO TabellaAgenti (Codice, Agente, PercentualeProvvigione, TipoProvvigione, Attivo) "
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "'" + ConvertiInStringa(Codice.Text) & "', "
            g_Comando = g_Comando & "'" + ConvertiInStringa(Agente.Text) & "', "
            g_Comando = g_Comando & "" & Str(ConvertiInNumero(PercentualeProvvigione.Text)) & ", "
            g_Comando = g_Comando & "'" + ConvertiInStringa(TipoProvvigione.Text) & "', "
            g_Comando = g_Comando & "" & Attivo.CheckState.GetHashCode & " "
            g_Comando = g_Comando & ");"

            ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Creazione agente (" & Codice.Text & " - " & Agente.Text & ")", False)
        End If
        ' Closed before the write below runs on the same connection.
        Rs.Close()

        ' The SQL returned by StringaScriviValoreAggiornamentoDB is sent in the same batch,
        ' straight after the agent statement.
        MySQLCmd.CommandText = g_Comando + StringaScriviValoreAggiornamentoDB("Configurazioni", False)
        MySQLCmd.Connection = ConnessioneDB
        MySQLCmd.ExecuteNonQuery()
        MySQLCmd.Dispose()

        ' The grid is rebuilt before the fields are cleared, so the reset happens on the fresh
        ' grid.
        AggiornaGriglia()
        PulisciCampi()

        Codice.Focus()
    End Sub

    ''' <summary>
    ''' Reports True, with a message, when a row with this code exists under a different Indice.
    ''' Only the first row returned is examined. Example: editing Indice 5 with code A1 returns
    ''' False if the matching row is Indice 5, while a new agent (Indice 0) returns True for any
    ''' match.
    ''' </summary>
    Function EsistenzaCodice(ByVal Indice As Integer, ByVal Codice As String) As Boolean
        Dim MySQLCmd As New MySqlCommand
        Dim Rs As MySqlDataReader
        Dim Esiste As Boolean

        Esiste = False

        g_Comando = "Select Indice FROM TabellaAgenti where codice = '" + ConvertiInStringa(Codice) & "' "

        MySQLCmd.CommandText = g_Comando
        MySQLCmd.Connection = ConnessioneDB
        Rs = MySQLCmd.ExecuteReader

        If Rs.HasRows Then
            Rs.Read()

            If Rs("Indice") <> Indice Then
                Esiste = True

                MsgBox("Attenzione codice agente già esistente, impossibile memorizzare!", vbCritical)
            End If
        End If

        Rs.Close()

        EsistenzaCodice = Esiste
    End Function

    Sub Cancella()
        Dim MySQLCmd As New MySqlCommand

        ' An empty or zero IndiceSelezione means no agent is loaded, so there is nothing to
        ' delete.
        If Val(IndiceSelezione.Text) = 0 Then
            MsgBox("Attenzione selezionare l'agente da cancellare!", vbCritical)

            Exit Sub
        End If

        ' An agent reported as in use gets an extra confirmation before the normal one, so two Yes
        ' answers are needed to delete it.
        If AgenteUtilizzato(Codice.Text) Then
            If MsgBox("Attenzione l'agente che si sta per cancellare è stato utilizzato nei documenti e/o altro, l'eliminazione potrebbe causa dei disallineamenti di dati. Continuare ugualmente?", vbYesNo + vbQuestion) = vbNo Then Exit Sub
        End If

        If MsgBox("Attenzione cancellare l'agente selezionato?", vbYesNo + vbQuestion) = vbNo Then Exit Sub

        ' The row is deleted by Indice. The same configuration statement used in Inserisci_Click
        ' is appended to the batch.
        g_Comando = "DELETE from TabellaAgenti where indice = " & Val(IndiceSelezione.Text) & ";"
        MySQLCmd.CommandText = g_Comando + StringaScriviValoreAggiornamentoDB("Configurazioni", False)
        MySQLCmd.Connection = ConnessioneDB
        MySQLCmd.ExecuteNonQuery()
        MySQLCmd.Dispose()

        ' The log is written before PulisciCampi, while Codice and Agente still hold the deleted
        ' agent's values.
        If g_DisabilitaLogOperazioni = False Then ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Cancellazione agente (" & Codice.Text & " - " & Agente.Text & ")", False)

        AggiornaGriglia()
        PulisciCampi()
    End Sub

    ''' <summary>
    ''' Switches the form between modes according to IndiceSelezione. A value of 0 or empty selects
    ''' insert mode: Codice is editable, the category box is disabled and cleared, and the heading
    ''' is blanked. Any other value selects modify mode: the agent's row is reselected, Codice is
    ''' locked and the category box is enabled. Category rows point back to the agent through
    ''' CodiceAgente.
    ''' </summary>
    Private Sub IndiceSelezione_TextChanged(sender As Object, e As EventArgs) Handles IndiceSelezione.TextChanged
        On Error Resume Next

        If Val(IndiceSelezione.Text) = 0 Then
            Inserisci.Text = "Inserisci"
            Inserisci.BackColor = CancellaTutto.BackColor
            Inserisci.UseVisualStyleBackColor = True

            Codice.Enabled = True

            Label18.Text = ""

            PulisciCampiProvvigioni()

            GroupBoxProvvigioniGruppo.Enabled = False

            Griglia.ClearSelection()
            GrigliaProvvigioniGruppo.ClearSelection()
        Else
            Inserisci.Text = "Modifica"
            Inserisci.UseVisualStyleBackColor = True
            Inserisci.BackColor = Color.LightYellow

            ' TrovaRowSelezionata returns 0 when the Indice is not found, so in that case the
            ' first row is the one selected.
            Griglia.Rows(TrovaRowSelezionata(CInt(Val(IndiceSelezione.Text)))).Selected = True

            Codice.Enabled = False

            'Gruppi provvigioni per categoria

            Label18.Text = "PROVVIGIONI PER CATEGORIA"

            GroupBoxProvvigioniGruppo.Enabled = True

        End If

        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Scans the agents grid for the row whose hidden cell 0 equals IndiceTMP and returns its
    ''' position. It returns 0 when there is no match, which cannot be told apart from a match on
    ''' the first row.
    ''' </summary>
    Function TrovaRowSelezionata(ByVal IndiceTMP As Integer) As Integer
        On Error Resume Next

        Dim x As Integer
        Dim r As Integer

        r = 0

        For x = 0 To Griglia.RowCount - 1
            If Griglia.Rows(x).Cells(0).FormattedValue = IndiceTMP Then
                r = x

                Exit For
            End If
        Next

        On Error GoTo 0

        Return r
    End Function

    Private Sub Chiudi_Click(sender As Object, e As EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub

    Private Sub CancellaTutto_Click(sender As Object, e As EventArgs) Handles CancellaTutto.Click
        Dim MySQLCmd As New MySqlCommand

        ' With no rows in the grid there is nothing to delete, so only the fields are reset.
        If Griglia.RowCount = 0 Then
            MsgBox("Nessun agente da cancellare!", vbCritical)

            PulisciCampi()

            Exit Sub
        End If

        If MsgBox("Attenzione, cancellare tutti gli agenti visualizzati?", vbYesNo + vbQuestion) = vbNo Then
            PulisciCampi()

            Exit Sub
        End If

        ' The statement removes every agent with Indice above 0 in the table, whatever the grid
        ' shows. The configuration statement is appended as in Cancella.
        g_Comando = "DELETE from TabellaAgenti where indice > 0;"
        MySQLCmd.CommandText = g_Comando + StringaScriviValoreAggiornamentoDB("Configurazioni", False)
        MySQLCmd.Connection = ConnessioneDB
        MySQLCmd.ExecuteNonQuery()
        MySQLCmd.Dispose()

        If g_DisabilitaLogOperazioni = False Then ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Cancellazione multipla agenti", False)

        AggiornaGriglia()
        PulisciCampi()
    End Sub

    ''' <summary>
    ''' The steps run in order: reload unpaid movements, let the UI repaint, recompute matured
    ''' commissions, log, restore the cursor, show the message form, and start the timer that clears
    ''' the progress bar on its first tick.
    ''' </summary>
    Private Sub RiallineaPagamentiAgenti_Click(sender As Object, e As EventArgs) Handles RiallineaPagamentiAgenti.Click
        If MsgBox("Attenzione l'operazione di riallineamento delle provvigioni maturate dagli agenti potrebbe richiedere diversi minuti!" & vbCr & "Procedere con il riallineamento?", vbQuestion + vbCritical + vbYesNo) = vbNo Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        AggiornaGrigliaMovimentiAgenti()

        ' DoEvents lets the wait cursor and the rebuilt grid paint before the long loop, which
        ' runs on the UI thread.
        Application.DoEvents()

        AggiornaSituazioneProvvigioniMaturateAgenti()
        If g_DisabilitaLogOperazioni = False Then ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Riallineamento situazione provvigioni agenti", False)

        Me.Cursor = Cursors.Default

        F_MsgBox.Show()
        Me.TimerProgressBar.Start()
    End Sub
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' Runs on the worker thread and passes this form and a function that returns
        ' F_ComunicazioneDataBaseWeb to ApriFinestraDaWorker.
        ApriFinestraDaWorker(Me, Function() F_ComunicazioneDataBaseWeb)
    End Sub

    ''' <summary>
    ''' For each unpaid movement row, looks up the agent's commission type in the agents grid. Only
    ''' agents of type "Al saldo del documento" are handled. Each document's payment state then
    ''' decides the update. "Pagata" sets the full commission. "Pagata Parzialmente" sets a
    ''' pro-rated amount and sets ProvvigionePagata to 0. "Non Pagata" sets ProvvigioneMaturata to
    ''' null. Any other state adds nothing. All statements are collected into one batch and sent
    ''' once.
    ''' </summary>
    Sub AggiornaSituazioneProvvigioniMaturateAgenti()
        Dim MySQLCmd As New MySqlCommand

        Dim x As Integer
        Dim IndiceDoc As Long
        Dim TestoPost As String
        Dim Percentuale As Double
        Dim StringaSQL As String
        Dim StatoPagamento As String

        StatoPagamento = ""
        StringaSQL = ""
        Percentuale = 0

        ' The bar is sized to the number of rows and advances by one per row, whether or not that
        ' row produced a statement.
        ProgressBarMenu.Maximum = GrigliaMovimentiAgenti.RowCount
        ProgressBarMenu.Value = 0

        For x = 0 To GrigliaMovimentiAgenti.RowCount - 1
            IndiceDoc = Val(GrigliaMovimentiAgenti.Rows(x).Cells(0).FormattedValue)

            ' An agent code missing from the agents grid yields "" here, so that movement is
            ' skipped.
            If TrovaTipoPercentualeAgenteSuGriglia(GrigliaMovimentiAgenti.Rows(x).Cells(1).FormattedValue) = "Al saldo del documento" Then

                StatoPagamento = ControllaStatoPagamentoDocumento(IndiceDoc)

                If StatoPagamento = "Pagata" Then
                    TestoPost = "UPDATE TabellaMovimentiAgenti SET "
                    TestoPost = TestoPost & "ProvvigioneMaturata = " & Str(ConvertiInNumeroPerDB(GrigliaMovimentiAgenti.Rows(x).Cells(2).FormattedValue)) & " "
                    TestoPost = TestoPost & "WHERE IndiceDocumento = " & Val(IndiceDoc) & " "
                    StringaSQL = StringaSQL & TestoPost & ";"
                End If

                If StatoPagamento = "Pagata Parzialmente" Then
                    Percentuale = CalcolaPercentualePagataDocumento(IndiceDoc)

                    TestoPost = "UPDATE TabellaMovimentiAgenti SET "
                    ' The commission is scaled by the paid percentage and rounded to 2 decimals.
                    ' For example, 83,33 with 37,5% paid gives 83,33 / 100 × 37,5 = 31,24875,
                    ' which rounds to 31,25.
                    TestoPost = TestoPost & "ProvvigioneMaturata = " & Str(ConvertiInNumeroPerDB(FormatNumber(ConvertiInNumeroPerDB(GrigliaMovimentiAgenti.Rows(x).Cells(2).FormattedValue) / 100 * Percentuale, 2))) & ", "
                    TestoPost = TestoPost & "ProvvigionePagata = 0 "
                    TestoPost = TestoPost & "WHERE IndiceDocumento = " & Val(IndiceDoc) & " "
                    StringaSQL = StringaSQL & TestoPost & ";"
                End If

                If StatoPagamento = "Non Pagata" Then
                    TestoPost = "UPDATE TabellaMovimentiAgenti SET "
                    TestoPost = TestoPost & "ProvvigioneMaturata = null "
                    TestoPost = TestoPost & "WHERE IndiceDocumento = " & Val(IndiceDoc) & " "
                    StringaSQL = StringaSQL & TestoPost & ";"
                End If

            End If

            ProgressBarMenu.Value += 1
        Next

        ' No command is sent when no row qualified, which avoids executing an empty batch.
        If StringaSQL <> "" Then
            'Esegui aggiornamenti a database locale
            MySQLCmd.CommandText = StringaSQL
            MySQLCmd.Connection = ConnessioneDB
            MySQLCmd.ExecuteNonQuery()
            MySQLCmd.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Returns the trimmed type text (cell 4) from the first agents-grid row whose trimmed code
    ''' (cell 1) equals CodiceAgente, or "" when none matches. The local named Percentuale holds
    ''' that type text, not a number.
    ''' </summary>
    Function TrovaTipoPercentualeAgenteSuGriglia(ByVal CodiceAgente As String) As String
        Dim x As Integer
        Dim Percentuale As String

        Percentuale = ""
        For x = 0 To Griglia.RowCount - 1
            If Trim(Griglia.Rows(x).Cells(1).FormattedValue) = CodiceAgente Then
                Percentuale = Trim(Griglia.Rows(x).Cells(4).FormattedValue)

                Exit For
            End If
        Next

        Return Percentuale
    End Function

    Private Sub GruppoProvvigione_KeyPress(sender As Object, e As KeyPressEventArgs) Handles GruppoProvvigione.KeyPress
        Dim x As Short

        x = Asc(e.KeyChar)

        Select Case x
            ' Enter moves from the group combo to its percentage, and Esc clears only the category
            ' fields.
            Case 13
                e.Handled = True
                PercentualeProvvigioneGruppo.Focus()
            Case 27
                PulisciCampiProvvigioni()
        End Select

        Dim KeyChar = Convert.ToInt32(e.KeyChar)
        e.Handled = (KeyChar = Keys.Enter)
    End Sub

    Private Sub PercentualeProvvigioneGruppo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles PercentualeProvvigioneGruppo.KeyPress
        Dim x As Short

        x = Asc(e.KeyChar)

        Select Case x
            Case 13
                e.Handled = True
                ' Enter in the percentage submits the category, as if InserisciProvvigioneGruppo
                ' had been clicked.
                InserisciProvvigioneGruppo_Click("", AcceptButton)
            Case 46
                e.KeyChar = ","
            Case 27
                PulisciCampiProvvigioni()
        End Select

        Dim KeyChar = Convert.ToInt32(e.KeyChar)
        e.Handled = (KeyChar = Keys.Enter)
    End Sub

    ''' <summary>
    ''' Works like Griglia_Click for the category grid. Errors are ignored, so if CurrentRow is
    ''' Nothing the failing assignments are skipped and the fields keep their earlier values.
    ''' </summary>
    Private Sub GrigliaProvvigioniGruppo_Click(sender As Object, e As EventArgs) Handles GrigliaProvvigioniGruppo.Click
        On Error Resume Next

        If NoGrigliaProvvigioneClick = True Then
            GrigliaProvvigioniGruppo.ClearSelection()

            Exit Sub
        End If

        ' Setting the index first fires its TextChanged handler, which turns the button into
        ' "Modifica" before the other fields are filled.
        IndiceProvvigioneGruppo.Text = GrigliaProvvigioniGruppo.Rows(GrigliaProvvigioniGruppo.CurrentRow.Index).Cells(0).FormattedValue
        GruppoProvvigione.Text = GrigliaProvvigioniGruppo.Rows(GrigliaProvvigioniGruppo.CurrentRow.Index).Cells(1).FormattedValue
        PercentualeProvvigioneGruppo.Text = GrigliaProvvigioniGruppo.Rows(GrigliaProvvigioniGruppo.CurrentRow.Index).Cells(2).FormattedValue

        NoGrigliaProvvigioneClick = False

        Dim Cella As Point = GrigliaProvvigioniGruppo.CurrentCellAddress
        ' Column 3 is the delete image. The delete runs after the fields are loaded, so
        ' CancellaProvvigioneGruppo sees this row's Indice.
        If Cella.X = 3 Then
            CancellaProvvigioneGruppo()

            NoGrigliaProvvigioneClick = True
        End If

        On Error GoTo 0
    End Sub

    Private Sub GrigliaProvvigioniGruppo_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles GrigliaProvvigioniGruppo.CellMouseLeave
        Cursor = Cursors.Default
    End Sub

    Private Sub GrigliaProvvigioniGruppo_CellMouseMove(sender As Object, e As DataGridViewCellMouseEventArgs) Handles GrigliaProvvigioniGruppo.CellMouseMove
        If e.ColumnIndex = 3 Then
            Cursor = Cursors.Hand
        Else
            Cursor = Cursors.Default
        End If
    End Sub
    Private Sub GrigliaProvvigioniGruppo_MouseDown(sender As Object, e As MouseEventArgs) Handles GrigliaProvvigioniGruppo.MouseDown
        NoGrigliaProvvigioneClick = False
    End Sub
    Private Sub GrigliaProvvigioniGruppo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles GrigliaProvvigioniGruppo.KeyPress
        Dim x As Short

        x = Asc(e.KeyChar)

        Select Case x
            Case 27
                ' Esc rebuilds the category grid for the current agent code and then clears the
                ' category fields.
                AggiornaGrigliaGruppoProvvigione()
                PulisciCampiProvvigioni()
        End Select
    End Sub

    Private Sub GrigliaProvvigioniGruppo_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles GrigliaProvvigioniGruppo.ColumnHeaderMouseClick
        ' Clearing on a header click keeps the fields from pointing at a row whose position may
        ' have changed.
        PulisciCampiProvvigioni()
    End Sub

    ''' <summary>
    ''' Deletes the loaded category row by Indice after a confirmation. Unlike the agent writes, no
    ''' configuration statement is appended. The log entry is written before the fields are cleared,
    ''' so it still names the deleted group.
    ''' </summary>
    Sub CancellaProvvigioneGruppo()
        Dim MySQLCmd As New MySqlCommand

        If Val(IndiceProvvigioneGruppo.Text) = 0 Then
            MsgBox("Attenzione selezionare la provvigione da cancellare!", vbCritical)

            Exit Sub
        End If

        If MsgBox("Attenzione cancellare la provvigione selezionata?", vbYesNo + vbQuestion) = vbNo Then Exit Sub

        g_Comando = "DELETE from TabellaGruppiProvvigioniAgenti where indice = " & Val(IndiceProvvigioneGruppo.Text)
        MySQLCmd.CommandText = g_Comando
        MySQLCmd.Connection = ConnessioneDB
        MySQLCmd.ExecuteNonQuery()
        MySQLCmd.Dispose()

        If g_DisabilitaLogOperazioni = False Then ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Cancellazione gruppo provvigione (Agente: " & Agente.Text & " - Gruppo provvigione: " & GruppoProvvigione.Text & ")", False)

        AggiornaGrigliaGruppoProvvigione()
        PulisciCampiProvvigioni()
    End Sub

    ''' <summary>
    ''' Needs a loaded agent code, a group, and a percentage above 0 and at most 100, and the
    ''' agent/group pair must be unused elsewhere. It chooses UPDATE or INSERT by whether
    ''' IndiceProvvigioneGruppo names an existing row. Each row stores both the agent's Indice and
    ''' its code, while the category grid filters by code. Focus returns to the group combo so the
    ''' next category can be entered straight away.
    ''' </summary>
    Private Sub InserisciProvvigioneGruppo_Click(sender As Object, e As EventArgs) Handles InserisciProvvigioneGruppo.Click
        Dim MySQLCmd As New MySqlCommand
        Dim Rs As MySqlDataReader

        If Trim(Codice.Text) = "" Then
            MsgBox("Attenzione selezionare un agente al quale associare la provvigione!", vbCritical)

            Exit Sub
        End If

        If Trim(GruppoProvvigione.Text) = "" Then
            MsgBox("Attenzione selezionare il gruppo al quale associare la provvigione!", vbCritical)

            GruppoProvvigione.Focus()

            Exit Sub
        End If

        If ConvertiInNumero(PercentualeProvvigioneGruppo.Text) <= 0 Then
            MsgBox("Attenzione inserire la percentuale di provvigione dell'agente!", vbCritical)

            PercentualeProvvigioneGruppo.Focus()

            Exit Sub
        End If

        If ConvertiInNumero(PercentualeProvvigioneGruppo.Text) > 100 Then
            MsgBox("Attenzione la percentuale di provvigione dell'agente non può superare il 100%!", vbCritical)

            PercentualeProvvigioneGruppo.Focus()

            Exit Sub
        End If

        ' A duplicate agent/group pair stops the save here. EsistenzaGruppoAgente has already
        ' shown the message.
        If EsistenzaGruppoAgente() = True Then Exit Sub

        g_Comando = "Select Indice FROM TabellaGruppiProvvigioniAgenti where indice = " & Val(IndiceProvvigioneGruppo.Text) & " "

        MySQLCmd.CommandText = g_Comando
        MySQLCmd.Connection = ConnessioneDB
        Rs = MySQLCmd.ExecuteReader

        If Rs.HasRows Then
            If MsgBox("Attenzione modificare la provvigione selezionata?", vbYesNo + vbQuestion) = vbNo Then
                Rs.Close()

                Exit Sub
            End If

            g_Comando = "UPDATE TabellaGruppiProvvigioniAgenti SET "
            g_Comando = g_Comando & "IndiceAgente = " & Val(IndiceSelezione.Text) & ", "
            g_Comando = g_Comando & "CodiceAgente = '" + ConvertiInStringa(Codice.Text) & "', "
            g_Comando = g_Comando & "GruppoProvvigione = '" + ConvertiInStringa(GruppoProvvigione.Text) & "', "
            g_Comando = g_Comando & "PercentualeProvvigione = " & Str(ConvertiInNumero(PercentualeProvvigioneGruppo.Text)) & " "
            g_Comando = g_Comando & "WHERE Indice = " & Val(IndiceProvvigioneGruppo.Text) & " "

            If g_DisabilitaLogOperazioni = False Then ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Modifica gruppo provvigione (Agente: " & Agente.Text & " - Gruppo provvigione: " & GruppoProvvigione.Text & ")", False)
        Else
            g_Comando = "INSERT INTO TabellaGruppiProvvigioniAgenti (IndiceAgente, CodiceAgente, GruppoProvvigione, PercentualeProvvigione) "
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "" & Val(IndiceSelezione.Text) & ", "
            g_Comando = g_Comando & "'" + ConvertiInStringa(Codice.Text) & "', "
            g_Comando = g_Comando & "'" + ConvertiInStringa(GruppoProvvigione.Text) & "', "
            g_Comando = g_Comando & "" & Str(ConvertiInNumero(PercentualeProvvigioneGruppo.Text)) & " "
            g_Comando = g_Comando & ")"

            If g_DisabilitaLogOperazioni = False Then ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Creazione gruppo provvigione (Agente: " & Agente.Text & " - Gruppo provvigione: " & GruppoProvvigione.Text & ")", False)
        End If
        ' Closed before the write below runs on the same connection.
        Rs.Close()

        MySQLCmd.CommandText = g_Comando
        MySQLCmd.Connection = ConnessioneDB
        MySQLCmd.ExecuteNonQuery()
        MySQLCmd.Dispose()

        AggiornaGrigliaGruppoProvvigione()
        PulisciCampiProvvigioni()

        GruppoProvvigione.Focus()
    End Sub

    ''' <summary>
    ''' Reports True, with a message, when this agent code already has the chosen group under a
    ''' different category Indice. The group text is trimmed in the query but the code is not.
    ''' Example: re-saving row 12 with its own group returns False, while adding that group again as
    ''' a new row (Indice 0) returns True.
    ''' </summary>
    Function EsistenzaGruppoAgente() As Boolean
        Dim MySQLCmd As New MySqlCommand
        Dim Rs As MySqlDataReader
        Dim Esiste As Boolean

        Esiste = False

        g_Comando = "Select Indice FROM TabellaGruppiProvvigioniAgenti where CodiceAgente = '" & ConvertiInStringa(Codice.Text) & "' and GruppoProvvigione = '" & Trim(ConvertiInStringa(GruppoProvvigione.Text)) & "' "
        MySQLCmd.CommandText = g_Comando
        MySQLCmd.Connection = ConnessioneDB
        Rs = MySQLCmd.ExecuteReader

        If Rs.HasRows Then
            Rs.Read()
            ' Comparing against the loaded category Indice lets a row be saved over its own
            ' agent/group pair.
            If Rs("Indice") <> Val(IndiceProvvigioneGruppo.Text) Then
                Esiste = True

                MsgBox("Attenzione il gruppo selezionato è già stato associato all' agente, impossibile memorizzare!", vbCritical)
            End If
        End If
        Rs.Close()

        EsistenzaGruppoAgente = Esiste
    End Function

    ''' <summary>
    ''' Switches the category button between "Inserisci" (index 0 or empty) and "Modifica". In
    ''' insert mode it also clears the category fields, and that clearing does not call back here
    ''' because the index text is already empty.
    ''' </summary>
    Private Sub IndiceProvvigioneGruppo_TextChanged(sender As Object, e As EventArgs) Handles IndiceProvvigioneGruppo.TextChanged
        On Error Resume Next

        If Val(IndiceProvvigioneGruppo.Text) = 0 Then
            InserisciProvvigioneGruppo.Text = "Inserisci"
            InserisciProvvigioneGruppo.BackColor = CancellaTutto.BackColor
            InserisciProvvigioneGruppo.UseVisualStyleBackColor = True

            PulisciCampiProvvigioni()

            GrigliaProvvigioniGruppo.ClearSelection()
        Else
            InserisciProvvigioneGruppo.Text = "Modifica"
            InserisciProvvigioneGruppo.UseVisualStyleBackColor = True
            InserisciProvvigioneGruppo.BackColor = Color.LightYellow
        End If

        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' A one-shot reset: the first tick after the realignment empties the progress bar and stops
    ''' the timer until the next realignment starts it.
    ''' </summary>
    Private Sub TimerProgressBar_Tick(sender As Object, e As EventArgs) Handles TimerProgressBar.Tick
        ProgressBarMenu.Value = 0

        TimerProgressBar.Stop()
        TimerProgressBar.Enabled = False
    End Sub
End Class
