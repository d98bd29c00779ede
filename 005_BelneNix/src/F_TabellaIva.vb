' Maintains the VAT rate table TabellaIva through one grid and a row of edit fields.
' AggiornaGriglia reloads every row into Griglia with hand-built columns, and the rest of the form
' reads cells by fixed index: 0 Indice (hidden), 1 Codice, 2 Valore, 3 Detraibilita, 4 Classe, 5
' DicituraInStampa, 6 Annotazioni, 7 Attiva, 8 delete image, 9 Predefinita. Clicking a row copies
' it into the fields, and a non-zero IndiceSelezione switches Inserisci from inserting to
' updating. Each write goes straight to ConnessioneDB, is often followed by a log entry, and ends
' with a grid reload and a field reset. Two form flags carry state between the grid's Click,
' MouseDown and MouseUp handlers, and the sort column and direction are kept per form and grid in
' TabellaOrdinamentoGriglia.
Imports MySql.Data.MySqlClient

Public Class F_TabellaIva
    ''' <summary>
    ''' While True, Griglia_Click only clears the selection. It is set after a delete started from
    ''' the image column and is reset by every MouseDown on the grid.
    ''' </summary>
    Dim NoGrigliaClick As Boolean
    ''' <summary>
    ''' Set by Griglia_Click when the current cell is in the Predefinita column. Griglia_MouseUp,
    ''' which the grid raises after Click, acts on it and resets it.
    ''' </summary>
    Dim CliccatoSuPredefinito As Boolean
    Private Sub F_TabellaIva_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' CaricaParametri runs first on closing. Any error from closing F_AnteprimaDiStampa is
        ' then ignored, so this form still closes.
        CaricaParametri()
        On Error Resume Next
        F_AnteprimaDiStampa.Close()
        On Error GoTo 0
    End Sub
    Private Sub F_TabellaIva_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The custom icon is applied only when the global flag says one has been set.
        If g_IconaFormImposta = True Then Me.Icon = g_IconaForm
        Me.Text = "BelneNix    -    Tabella Iva"
        Dim toolTip1 As New System.Windows.Forms.ToolTip()
        toolTip1.SetToolTip(Me.CancellaTutto, "Cancella tutte le aliquote")
        toolTip1.SetToolTip(Me.Valore, "Valore percentuale Iva")
        Griglia.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        Griglia.DefaultCellStyle.ForeColor = Color.Black
        ' Grid setup must finish before AggiornaGriglia, which builds the columns and binds the
        ' data.
        CaselleDiControlloGriglia(Griglia)
        AggiornaGriglia() ' Riempimento griglia iva
        Codice.Focus()
    End Sub
    ''' <summary>
    ''' Rebuilds Griglia from scratch on each call. It drops the data source and all columns, reads
    ''' the whole of TabellaIva into a new DataSet and binds its DefaultView. With
    ''' AutoGenerateColumns off, only the ten columns created here appear, and most widths follow
    ''' the width of the matching edit control so the grid lines up under the fields.
    ''' </summary>
    Sub AggiornaGriglia() ' Sub che riempe la griglia al caricamento e ai sucessivi aggiornamenti
        Dim Comando As String
        Dim Adattatore As MySqlDataAdapter
        Dim TabellaClienti As DataSet
        ' The grid stays hidden while it is torn down and rebuilt, and is shown again at the end.
        Griglia.Visible = False
        Griglia.DataSource = Nothing
        ' Clearing rows, the current cell and all columns before inserting the new ones keeps
        ' repeated calls from stacking duplicate columns.
        Griglia.RowCount = 1
        Griglia.CurrentCell = Nothing
        Griglia.ColumnCount = 0
        Griglia.Refresh()
        Griglia.AutoGenerateColumns = False
        Comando = "Select * From TabellaIva"
        Try
            TabellaClienti = New DataSet
            Adattatore = New MySqlDataAdapter(Comando, ConnessioneDB)
            Adattatore.Fill(TabellaClienti, "TabellaIva")
            Dim MostraCampo As DataGridViewTextBoxColumn
            Dim MostraCampo1 As DataGridViewTextBoxColumn
            Dim MostraCampo2 As DataGridViewTextBoxColumn
            Dim MostraCampo3 As DataGridViewTextBoxColumn
            Dim MostraCampo4 As DataGridViewTextBoxColumn
            Dim MostraCampo5 As DataGridViewCheckBoxColumn
            Dim MostraCampo6 As DataGridViewTextBoxColumn
            Dim MostraCampo9 As DataGridViewImageColumn
            Dim MostraCampo10 As DataGridViewTextBoxColumn
            Dim MostraCampo11 As DataGridViewCheckBoxColumn
            Dim Spazio As Integer
            MostraCampo10 = New DataGridViewTextBoxColumn
            MostraCampo10.DataPropertyName = "Indice"
            MostraCampo10.HeaderText = "Indice"
            MostraCampo10.Name = "Indice"
            ' One extra pixel per column: if Codice is 80 wide, the Codice column is 81.
            Spazio = 1
            MostraCampo1 = New DataGridViewTextBoxColumn
            MostraCampo1.DataPropertyName = "Codice"
            MostraCampo1.HeaderText = "Codice"
            MostraCampo1.Name = "Codice"
            MostraCampo1.Width = Codice.Width + Spazio
            MostraCampo6 = New DataGridViewTextBoxColumn
            MostraCampo6.DataPropertyName = "Valore"
            MostraCampo6.HeaderText = "Val. %"
            MostraCampo6.Name = "Valore"
            MostraCampo6.DefaultCellStyle.BackColor = Color.PapayaWhip
            MostraCampo6.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            MostraCampo6.Width = Valore.Width + Spazio
            MostraCampo2 = New DataGridViewTextBoxColumn
            MostraCampo2.DataPropertyName = "Detraibilita"
            MostraCampo2.HeaderText = "Det. %"
            MostraCampo2.Name = "Detraibilita"
            MostraCampo2.DefaultCellStyle.BackColor = Color.PapayaWhip
            MostraCampo2.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            MostraCampo2.Width = Detraibilita.Width + Spazio
            MostraCampo = New DataGridViewTextBoxColumn
            MostraCampo.DataPropertyName = "Classe"
            MostraCampo.HeaderText = "Classe / Natura"
            MostraCampo.Name = "Classe"
            MostraCampo.Width = Classe.Width + 23
            MostraCampo3 = New DataGridViewTextBoxColumn
            MostraCampo3.DataPropertyName = "DicituraInStampa"
            MostraCampo3.HeaderText = "Dicitura"
            MostraCampo3.Name = "DicituraInStampa"
            MostraCampo3.Width = DicituraInStampa.Width + 1
            MostraCampo4 = New DataGridViewTextBoxColumn
            MostraCampo4.DataPropertyName = "Annotazioni"
            MostraCampo4.HeaderText = "Annotazioni"
            MostraCampo4.Name = "Annotazioni"
            MostraCampo4.Width = Annotazioni.Width + 2
            MostraCampo5 = New DataGridViewCheckBoxColumn
            MostraCampo5.DataPropertyName = "Attiva"
            MostraCampo5.HeaderText = "Attiva"
            MostraCampo5.Name = "Attiva"
            MostraCampo5.DefaultCellStyle.BackColor = Color.LightYellow
            MostraCampo5.Width = Attiva.Width + 4
            MostraCampo11 = New DataGridViewCheckBoxColumn
            MostraCampo11.DataPropertyName = "Predefinita"
            MostraCampo11.HeaderText = "Predef."
            MostraCampo11.Name = "Predefinita"
            MostraCampo11.DefaultCellStyle.BackColor = Color.LightGray
            MostraCampo11.Width = 60
            ' Fill lets this last column take whatever width the grid has left.
            MostraCampo11.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            ' No data property is set, so every row shows the same PulsantePerImmagine image; a
            ' click on this column deletes the row through Griglia_Click.
            MostraCampo9 = New DataGridViewImageColumn
            MostraCampo9.Image = PulsantePerImmagine.Image
            MostraCampo9.DataPropertyName = ""
            MostraCampo9.HeaderText = ""
            MostraCampo9.Name = ""
            MostraCampo9.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            MostraCampo9.Width = CancellaTutto.Width + Spazio
            ' This insertion order fixes the column indices that Griglia_Click, Griglia_MouseUp,
            ' CancellaPredefiniti, TrovaRowSelezionata and the sort-mode lines below all rely on.
            Griglia.Columns.Insert(0, MostraCampo10)
            Griglia.Columns.Insert(1, MostraCampo1)
            Griglia.Columns.Insert(2, MostraCampo6)
            Griglia.Columns.Insert(3, MostraCampo2)
            Griglia.Columns.Insert(4, MostraCampo)
            Griglia.Columns.Insert(5, MostraCampo3)
            Griglia.Columns.Insert(6, MostraCampo4)
            Griglia.Columns.Insert(7, MostraCampo5)
            Griglia.Columns.Insert(8, MostraCampo9)
            Griglia.Columns.Insert(9, MostraCampo11)
            ' Each DataPropertyName above must match a column name in TabellaIva for its cells to
            ' fill.
            Griglia.DataSource = TabellaClienti.Tables("TabellaIva").DefaultView
        Catch ex As Exception
            ' On failure only the message is shown; the lines after the Try still run on whatever
            ' columns exist.
            MessageBox.Show(ex.Message)
        Finally
        End Try
        ' Indice stays as column 0 although hidden, because row lookups and every UPDATE or DELETE
        ' key on it.
        Griglia.Columns(0).Visible = False
        ' Columns 6 to 9 cannot be sorted by header click, so only these first columns can produce
        ' a saved sort.
        Griglia.Columns(6).SortMode = DataGridViewColumnSortMode.NotSortable
        Griglia.Columns(7).SortMode = DataGridViewColumnSortMode.NotSortable
        Griglia.Columns(8).SortMode = DataGridViewColumnSortMode.NotSortable
        Griglia.Columns(9).SortMode = DataGridViewColumnSortMode.NotSortable
        ' Column and direction come from CaricaOrdinamentoGriglia with the keys "Colonna" and
        ' "Ordinamento", the same fields SalvaOrdinamentoGriglia writes for this form and grid.
        Griglia.Sort(Griglia.Columns(CaricaOrdinamentoGriglia(Me.Name, Griglia.Name, "Colonna")), CaricaOrdinamentoGriglia(Me.Name, Griglia.Name, "Ordinamento"))
        Griglia.Visible = True
        ' The reload ends with no row selected, so the fields are not filled from a row by
        ' accident.
        Griglia.ClearSelection() ' Senza selezione iniziale
    End Sub
    ''' <summary>
    ''' Returns the fields to a new-entry state: Classe "Imponibile", Attiva checked, and the
    ''' controls that Griglia_Click may have locked enabled again. Clearing IndiceSelezione raises
    ''' IndiceSelezione_TextChanged, which relabels the button back to Inserisci. Any error is
    ''' skipped.
    ''' </summary>
    Sub PulisciCampi() ' Reset del form all'originale
        On Error Resume Next
        IndiceSelezione.Text = ""
        Codice.Text = ""
        Valore.Text = ""
        Detraibilita.Text = ""
        DicituraInStampa.Text = ""
        Annotazioni.Text = ""
        Classe.Text = "Imponibile"
        Attiva.Checked = True
        Codice.Enabled = True
        Valore.Enabled = True
        Detraibilita.Enabled = True
        Attiva.Enabled = True
        Griglia.ClearSelection()
        Codice.Focus()
        On Error GoTo 0
    End Sub
    Private Sub Griglia_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Griglia.Click
        On Error Resume Next
        ' Nothing happens with no selected row or with one column or fewer, as when the grid is
        ' cleared during a rebuild.
        If Griglia.SelectedRows.Count = 0 Or Griglia.ColumnCount <= 1 Then Exit Sub
        If NoGrigliaClick = True Then
            Griglia.ClearSelection()
            Exit Sub
        End If
        Dim PosizioneCella As New Point
        PosizioneCella = Griglia.CurrentCellAddress
        ' A click on Predefinita loads nothing into the fields; it only sets the flag that
        ' Griglia_MouseUp handles.
        If PosizioneCella.X = 9 Then
            CliccatoSuPredefinito = True
            Exit Sub
        End If
        ' Cells are copied by fixed index. FormattedValue gives the display text for the text
        ' boxes, while Attiva takes the raw cell Value for its check state.
        IndiceSelezione.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(0).FormattedValue
        Codice.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(1).FormattedValue
        Valore.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(2).FormattedValue
        Detraibilita.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(3).FormattedValue
        Classe.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(4).FormattedValue
        DicituraInStampa.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(5).FormattedValue
        Annotazioni.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(6).FormattedValue
        Attiva.Checked = Griglia.Rows(Griglia.CurrentRow.Index).Cells(7).Value
        NoGrigliaClick = False
        ' If either check returns True, the code, rate, deductibility and Attiva are locked and
        ' only the descriptive fields stay editable. An empty IndiceSelezione gives Val 0.
        If CreatiDocumentiConIVA(Val(IndiceSelezione.Text)) = True Or IvaAssociataAdAnagrafica(Codice.Text) = True Then '  Se sono già stati creati dei documenti
            Codice.Enabled = False
            Valore.Enabled = False
            Detraibilita.Enabled = False
            Attiva.Enabled = False
        Else
            Codice.Enabled = True
            Valore.Enabled = True
            Detraibilita.Enabled = True
            Attiva.Enabled = True
        End If
        ' For the image column, the row is loaded first so Cancella knows which Indice to delete
        ' and asks to confirm. The flag is then set, so later Click calls only clear the selection
        ' until the next MouseDown.
        PosizioneCella = Griglia.CurrentCellAddress
        If PosizioneCella.X = 8 Then
            Cancella()
            NoGrigliaClick = True
        End If
        On Error GoTo 0
    End Sub
    Private Sub Griglia_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Griglia.CellMouseLeave
        Cursor = Cursors.Default
    End Sub
    Private Sub Griglia_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Griglia.CellMouseMove
        ' The hand cursor marks the two clickable action columns, delete and default.
        If e.ColumnIndex = 8 Or e.ColumnIndex = 9 Then
            Cursor = Cursors.Hand
        Else
            Cursor = Cursors.Default
        End If
    End Sub
    Private Sub Griglia_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Griglia.MouseUp
        If CliccatoSuPredefinito = True Then
            ' Clicking a row that is already default clears every default and leaves none.
            ' Clicking any other row makes it the only default.
            ' Mono's check-box cell gives the raw value (NULL for a code made here) where Windows gives a Boolean.
            If Val(Griglia.Rows(Griglia.CurrentRow.Index).Cells(9).Value & "") <> 0 Then
                CancellaPredefiniti()
            Else
                CancellaPredefiniti()
                ' Setting the cell to 1 here shows the new default at once without reloading the
                ' grid.
                Griglia.Rows(Griglia.CurrentRow.Index).Cells(9).Value = 1
                ' The hidden Indice in column 0 identifies the row in the database.
                ImpostaCodiceIvaComePredefinito(Griglia.Rows(Griglia.CurrentRow.Index).Cells(0).FormattedValue)
                Griglia.ClearSelection()
            End If
            CliccatoSuPredefinito = False
            Griglia.ClearSelection()
        End If
    End Sub
    ''' <summary>
    ''' Unchecks Predefinita in every grid row, then builds one batch of UPDATE statements keyed by
    ''' Indice and sends it in a single ExecuteNonQuery. For rows with Indice 3 and 7, T becomes
    ''' "UPDATE TabellaIva SET Predefinita = 0 WHERE Indice = 3; UPDATE TabellaIva SET Predefinita =
    ''' 0 WHERE Indice = 7; ". Errors are skipped and execution continues with the next statement.
    ''' </summary>
    Sub CancellaPredefiniti()
        On Error Resume Next
        ' Cancella tutte le aliquote predefinite
        Dim Comando As New MySqlCommand
        Dim Riga As Integer
        Dim T As String
        For Riga = 0 To Griglia.RowCount
            Griglia.Rows(Riga).Cells(9).Value = 0
        Next
        T = ""
        For Riga = 0 To Griglia.RowCount
            T = T + "UPDATE TabellaIva SET Predefinita = " & 0 & " WHERE Indice = " & Val(Griglia.Rows(Riga).Cells(0).FormattedValue) & "; "
        Next
        ' T stays empty only if no statement was appended, and then nothing is sent.
        If T <> "" Then
            Comando.CommandText = T
            Comando.Connection = ConnessioneDB
            Comando.ExecuteNonQuery()
            Comando.Dispose()
        End If
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Marks a single Indice as the default. It overwrites the shared g_Comando and has no error
    ''' handling, so a failure reaches the caller.
    ''' </summary>
    Sub ImpostaCodiceIvaComePredefinito(ByVal IndiceTMP As Long)
        Dim Comando As New MySqlCommand
        ' Imposta il codice iva corrente come predefinito
        g_Comando = "UPDATE TabellaIva SET Predefinita = " & 1 & " WHERE Indice = " & IndiceTMP & " "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()
        Comando.Dispose()
    End Sub
    Private Sub Griglia_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Griglia.MouseDown
        ' MouseDown comes before Click, so resetting the flag here lets a real mouse click load a
        ' row again after a delete.
        NoGrigliaClick = False
    End Sub
    Private Sub Griglia_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Griglia.KeyPress
        ' Escape in the grid clears the fields and the selection.
        Dim Tasto As Short = Asc(e.KeyChar)
        If Tasto = Keys.Escape Then PulisciCampi()
    End Sub
    Private Sub Griglia_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Griglia.SelectionChanged
        If Griglia.SelectedRows.Count > 0 Then
            ' When a row is selected, ClickDaSelezione is passed a callback that runs
            ' Griglia_Click. The "" and AcceptButton only fill the handler's parameters, which
            ' Griglia_Click never reads. When the selection empties and SelezioneInSpostamento
            ' returns False, the fields are reset.
            ClickDaSelezione(Griglia, Sub() Griglia_Click("", AcceptButton))
        ElseIf Not SelezioneInSpostamento(Griglia) Then
            PulisciCampi()
        End If
    End Sub
    Private Sub Griglia_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Griglia.KeyDown
        ' Enter is swallowed so it does not move to the next row. Delete removes the row whose
        ' Indice is in IndiceSelezione.
        If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True
        If e.KeyCode = Keys.Delete Then Cancella()
    End Sub
    Private Sub Griglia_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Griglia.ColumnHeaderMouseClick
        ' The fields are reset because the loaded row no longer matches the reordered selection.
        ' The sort is then saved from the grid's SortedColumn and SortOrder at that moment.
        PulisciCampi()
        SalvaOrdinamentoGriglia(Me.Name, Griglia.Name, e.ColumnIndex)
    End Sub
    ''' <summary>
    ''' Keeps one TabellaOrdinamentoGriglia row per form and grid pair. It inserts that row when the
    ''' lookup finds none and updates it otherwise. Colonna stores the index of the sorted column,
    ''' and NomeColonnaDB stores the DataPropertyName of the clicked column.
    ''' </summary>
    Sub SalvaOrdinamentoGriglia(ByVal NomeForm As String, ByVal NomeGriglia As String, ByVal NumeroColonnaCliccata As Integer)
        Dim Comando As New MySqlCommand
        Dim Lettore As MySqlDataReader
        g_Comando = "Select Indice from TabellaOrdinamentoGriglia WHERE Form = @Form and Griglia = @Griglia"
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Comando.Parameters.AddWithValue("@Form", NomeForm)
        Comando.Parameters.AddWithValue("@Griglia", NomeGriglia)
        ' @NomeColonnaDB is unused by the SELECT, but it is added now because the same Parameters
        ' collection is reused by the INSERT or UPDATE below.
        Comando.Parameters.AddWithValue("@NomeColonnaDB", Griglia.Columns(NumeroColonnaCliccata).DataPropertyName)
        Lettore = Comando.ExecuteReader
        Lettore.Read()
        ' HasRows alone decides between insert and update.
        If Not Lettore.HasRows Then
            g_Comando = "INSERT INTO TabellaOrdinamentoGriglia (Form,Griglia,Colonna,NomeColonnaDB,Ordinamento) "
            g_Comando = g_Comando + "VALUES ("
            g_Comando = g_Comando + "@Form,"
            g_Comando = g_Comando + "@Griglia,"
            g_Comando = g_Comando + "" & Val(Griglia.Columns.Item(NumeroColonnaCliccata).DataGridView.SortedColumn.Index) & ","
            g_Comando = g_Comando + "@NomeColonnaDB,"
            ' SortOrder minus one stores Ascending (1) as 0 and Descending (2) as 1, and this
            ' stored value is passed back to Griglia.Sort as the direction.
            g_Comando = g_Comando + "" & Val(Griglia.Columns.Item(NumeroColonnaCliccata).DataGridView.SortOrder) - 1 & ""
            g_Comando = g_Comando + ")"
        Else
            g_Comando = "UPDATE TabellaOrdinamentoGriglia SET "
            g_Comando = g_Comando + "Form = @Form, "
            g_Comando = g_Comando + "Griglia = @Griglia, "
            g_Comando = g_Comando + "Colonna = " & Val(Griglia.Columns.Item(NumeroColonnaCliccata).DataGridView.SortedColumn.Index) & ", "
            g_Comando = g_Comando + "NomeColonnaDB = @NomeColonnaDB, "
            g_Comando = g_Comando + "Ordinamento = " & Val(Griglia.Columns.Item(NumeroColonnaCliccata).DataGridView.SortOrder) - 1 & " "
            g_Comando = g_Comando + "WHERE Form = @Form and Griglia = @Griglia"
        End If
        ' The reader must be closed before the same connection runs the next command.
        Lettore.Close()
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()
        Comando.Dispose()
    End Sub
    ''' <summary>
    ''' Enter moves focus through Codice, Valore, Detraibilita, Classe, DicituraInStampa and
    ''' Annotazioni, and Annotazioni then submits. Marking Enter as handled keeps the key from
    ''' reaching the text box, and Escape resets the form from any field.
    ''' </summary>
    Private Sub Codice_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Codice.KeyPress
        Dim Tasto As Short = Asc(e.KeyChar)
        If Tasto = Keys.Enter Then Valore.Focus()
        If Tasto = Keys.Escape Then PulisciCampi()
        Dim keychar As Integer = Convert.ToInt32(e.KeyChar)
        e.Handled = keychar = Keys.Enter
    End Sub
    Private Sub Valore_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Valore.KeyPress
        Dim Tasto As Short = Asc(e.KeyChar)
        ' A typed period (46) becomes a comma, so "22.5" is entered as "22,5" before
        ' ConvertiInNumero reads it.
        If Tasto = 46 Then e.KeyChar = ","
        If Tasto = Keys.Enter Then Detraibilita.Focus()
        If Tasto = Keys.Escape Then PulisciCampi()
        Dim keychar As Integer = Convert.ToInt32(e.KeyChar)
        e.Handled = keychar = Keys.Enter
    End Sub
    Private Sub Detraibilita_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detraibilita.GotFocus
        ' An empty deductibility becomes 100 on focus, so a new rate is fully deductible unless
        ' changed.
        If Detraibilita.Text = "" Then Detraibilita.Text = 100
    End Sub
    Private Sub Detraibilita_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Detraibilita.KeyPress
        Dim Tasto As Short = Asc(e.KeyChar)
        If Tasto = 46 Then e.KeyChar = ","
        If Tasto = Keys.Enter Then Classe.Focus()
        If Tasto = Keys.Escape Then PulisciCampi()
        Dim keychar As Integer = Convert.ToInt32(e.KeyChar)
        e.Handled = keychar = Keys.Enter
    End Sub
    Private Sub Classe_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Classe.KeyPress
        Dim Tasto As Short = Asc(e.KeyChar)
        If Tasto = Keys.Enter Then DicituraInStampa.Focus()
        If Tasto = Keys.Escape Then PulisciCampi()
        Dim keychar As Integer = Convert.ToInt32(e.KeyChar)
        e.Handled = keychar = Keys.Enter
    End Sub
    Private Sub DicituraInStampa_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DicituraInStampa.KeyPress
        Dim Tasto As Short = Asc(e.KeyChar)
        If Tasto = Keys.Enter Then Annotazioni.Focus()
        If Tasto = Keys.Escape Then PulisciCampi()
        Dim keychar As Integer = Convert.ToInt32(e.KeyChar)
        e.Handled = keychar = Keys.Enter
    End Sub
    Private Sub Annotazioni_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Annotazioni.KeyPress
        Dim Tasto As Short = Asc(e.KeyChar)
        ' Enter here submits through Inserisci_Click, with the same placeholder arguments used
        ' elsewhere.
        If Tasto = Keys.Enter Then Inserisci_Click("", AcceptButton)
        If Tasto = Keys.Escape Then PulisciCampi()
    End Sub
    ''' <summary>
    ''' Validates in this order: code, rate, deductibility between 0 and 100, class, a 50-code limit
    ''' for new entries, and a duplicate code check. It then checks whether the selected Indice
    ''' exists, building an UPDATE after confirmation or an INSERT otherwise, and runs that
    ''' statement with the shared suffix in one batch.
    ''' </summary>
    Private Sub Inserisci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Inserisci.Click
        Dim Comando As New MySqlCommand
        Dim Lettore As MySqlDataReader
        If Trim(Codice.Text) = "" Then
            MsgBox("Attenzione il codice iva deve essere valorizzato!", MsgBoxStyle.Critical)
            Codice.Focus()
            Exit Sub
        End If
        If Trim(Valore.Text) = "" Then
            MsgBox("Attenzione inserire il valore dell'iva!", MsgBoxStyle.Critical)
            Valore.Focus()
            Exit Sub
        End If
        If ConvertiInNumero(Detraibilita.Text) < 0 Or ConvertiInNumero(Detraibilita.Text) > 100 Then
            MsgBox("Attenzione la percentuale di detraibilità dell'iva deve esser compresa tra 0 e 100!", MsgBoxStyle.Critical)
            Detraibilita.Focus()
            Exit Sub
        End If
        If Trim(Classe.Text) = "" Then
            MsgBox("Attenzione inserire la classe dell'iva!", MsgBoxStyle.Critical)
            Classe.Focus()
            Exit Sub
        End If
        ' The limit applies only to new entries: with 50 rows and no selection the insert is
        ' refused, while editing an existing row is still allowed.
        If Griglia.RowCount >= 50 And IndiceSelezione.Text = "" Then
            MsgBox("Raggiunto il limite massimo di codici iva inseribili!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' EsistenzaCodice shows its own message, so this exit is silent.
        If EsistenzaCodice(Val(IndiceSelezione.Text), Codice.Text) = True Then Exit Sub
        ' With no selection Val gives 0, and the branch below depends only on whether a row with
        ' that Indice is found.
        g_Comando = "Select Indice FROM TabellaIva where indice = " & Val(IndiceSelezione.Text) & " "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Lettore = Comando.ExecuteReader
        ' The reader stays open during the question and is closed on both paths before the next
        ' command runs.
        If Lettore.HasRows = True Then
            If MsgBox("Attenzione modificare l'aliquota selezionata?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Lettore.Close()
                Exit Sub
            End If
            g_Comando = "UPDATE TabellaIva SET "
            g_Comando = g_Comando + "Codice = @Codice, "
            ' Str always writes a period and a leading space for positive numbers, e.g. 22.5
            ' becomes " 22.5", whatever the regional separator.
            g_Comando = g_Comando + "Valore = " & Str(ConvertiInNumero(Valore.Text)) & ", "
            g_Comando = g_Comando + "DicituraInStampa = @DicituraInStampa, "
            g_Comando = g_Comando + "Annotazioni = @Annotazioni, "
            ' The CheckState enum's hash code is its numeric value: 1 for Checked and 0 for
            ' Unchecked.
            g_Comando = g_Comando + "Attiva = " & Attiva.CheckState.GetHashCode & ", "
            g_Comando = g_Comando + "Detraibilita = " & Str(ConvertiInNumero(Detraibilita.Text)) & ", "
            g_Comando = g_Comando + "Classe = @Classe "
            g_Comando = g_Comando + "WHERE Indice = " & Val(IndiceSelezione.Text) & "; "
            ' The log entry is written before the statement runs.
            If g_DisabilitaLogOperazioni = False Then ScriviLog(g_Utente, My.Computer.Name, DateTime.Now, "Modifica aliquota iva (" & Codice.Text & ")", False)
        Else
            g_Comando = "INSERT INTO TabellaIva (Codice, Valore, DicituraInStampa, Annotazioni, Attiva, Detraibilita, Classe) "
            g_Comando = g_Comando + "VALUES ("
            g_Comando = g_Comando + "@Codice,"
            g_Comando = g_Comando + "" & Str(ConvertiInNumero(Valore.Text)) & ","
            g_Comando = g_Comando + "@DicituraInStampa, "
            g_Comando = g_Comando + "@Annotazioni,"
            g_Comando = g_Comando + "" & Attiva.CheckState.GetHashCode & ", "
            g_Comando = g_Comando + "" & Str(ConvertiInNumero(Detraibilita.Text)) & ", "
            g_Comando = g_Comando + "@Classe "
            g_Comando = g_Comando + ");"
            If g_DisabilitaLogOperazioni = False Then ScriviLog(g_Utente, My.Computer.Name, DateTime.Now, "Creazione nuova aliquota iva (" & Codice.Text & ")", False)
        End If
        Lettore.Close()
        ' The text from StringaScriviValoreAggiornamentoDB follows the terminating ";" and runs in
        ' the same ExecuteNonQuery.
        Comando.CommandText = g_Comando & StringaScriviValoreAggiornamentoDB("Configurazioni", False)
        Comando.Connection = ConnessioneDB
        ' The four text fields are bound as parameters, and both the UPDATE and the INSERT use all
        ' four placeholders.
        Comando.Parameters.AddWithValue("@Codice", Codice.Text)
        Comando.Parameters.AddWithValue("@DicituraInStampa", DicituraInStampa.Text)
        Comando.Parameters.AddWithValue("@Annotazioni", Annotazioni.Text)
        Comando.Parameters.AddWithValue("@Classe", Classe.Text)
        Comando.ExecuteNonQuery()
        Comando.Dispose()
        ' Reloading and then resetting shows the saved row and returns the form to insert mode.
        AggiornaGriglia()
        PulisciCampi()
        Codice.Focus()
    End Sub
    ''' <summary>
    ''' Returns True only when another row already holds this code. When editing Indice 4 with code
    ''' "22", a match at Indice 4 returns False, so the code can be kept; a match at Indice 9
    ''' returns True and shows the message. Only the first row returned is compared.
    ''' </summary>
    Function EsistenzaCodice(ByVal Indice As Integer, ByVal Codice As String) As Boolean
        EsistenzaCodice = False
        Dim Comando As New MySqlCommand
        g_Comando = "Select Indice FROM TabellaIva where codice = @Codice "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Comando.Parameters.AddWithValue("@Codice", Codice)
        Dim Lettore As MySqlDataReader = Comando.ExecuteReader
        If Lettore.HasRows = True Then
            Lettore.Read()
            If Lettore("Indice") <> Indice Then
                EsistenzaCodice = True
                MsgBox("Attenzione codice iva già esistente, impossibile memorizzare!", MsgBoxStyle.Critical)
            End If
        End If
        Lettore.Close()
    End Function
    ''' <summary>
    ''' Deletes the row whose Indice is in IndiceSelezione, after confirmation, in one batch with
    ''' the shared suffix. Codice.Text still holds the deleted code when the log is written, because
    ''' PulisciCampi runs only afterwards.
    ''' </summary>
    Sub Cancella()
        Dim Comando As New MySqlCommand
        If Val(IndiceSelezione.Text) = 0 Then
            MsgBox("Attenzione selezionare l'aliquota da cancellare!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If MsgBox("Attenzione cancellare l'aliquota selezionata?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        g_Comando = "DELETE from TabellaIva where indice = " & Val(IndiceSelezione.Text) & ";"
        Comando.CommandText = g_Comando & StringaScriviValoreAggiornamentoDB("Configurazioni", False)
        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()
        Comando.Dispose()
        If g_DisabilitaLogOperazioni = False Then ScriviLog(g_Utente, My.Computer.Name, DateTime.Now, "Cancellazione aliquota iva (" & Codice.Text & ")", False)
        AggiornaGriglia()
        PulisciCampi()
    End Sub
    ''' <summary>
    ''' Any non-zero Indice turns the button into Modifica and reselects the matching grid row; 0 or
    ''' empty returns it to Inserisci. Errors are skipped.
    ''' </summary>
    Private Sub IndiceSelezione_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles IndiceSelezione.TextChanged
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
            ' TrovaRowSelezionata returns 0 when nothing matches, so the first row is selected in
            ' that case.
            Griglia.Rows(TrovaRowSelezionata(Val(IndiceSelezione.Text))).Selected = True
        End If
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Scans the rows in order, comparing the text of hidden column 0 with the number, and returns
    ''' the first matching row index; it returns 0 when nothing matches or an error occurs.
    ''' </summary>
    Function TrovaRowSelezionata(ByVal IndiceTMP As Integer) As Integer
        On Error Resume Next
        Dim i As Integer
        TrovaRowSelezionata = 0
        For i = 0 To Griglia.RowCount - 1
            If Griglia.Rows(i).Cells(0).FormattedValue = IndiceTMP Then
                TrovaRowSelezionata = i
                Exit For
            End If
        Next
        On Error GoTo 0
    End Function
    Private Sub Chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub
    Private Sub CancellaTutto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancellaTutto.Click
        Dim Comando As New MySqlCommand
        ' The refusals come first: no rows at all, documents already created, or articles already
        ' created. Only after these does it ask for confirmation.
        If Griglia.RowCount = 0 Then
            MsgBox("Nessuna aliquota da cancellare!", MsgBoxStyle.Critical)
            PulisciCampi()
            Exit Sub
        End If
        If CreatiDocumenti() = True Then
            MsgBox("Attenzione esistono già dei documenti, impossibile reimpostare le aliquote di default!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If CreatiArticoli() = True Then
            MsgBox("Attenzione esistono già degli articoli, impossibile reimpostare le aliquote di default!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If MsgBox("Attenzione, cancellare tutte le aliquote visualizzate?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            PulisciCampi()
            Exit Sub
        End If
        ' Removes every row with an Indice above 0, in one batch with the shared suffix, then
        ' logs, reloads and resets.
        g_Comando = "DELETE from TabellaIva where indice > 0;"
        Comando.CommandText = g_Comando & StringaScriviValoreAggiornamentoDB("Configurazioni", False)
        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()
        Comando.Dispose()
        If g_DisabilitaLogOperazioni = False Then ScriviLog(g_Utente, My.Computer.Name, DateTime.Now, "Cancellazione multipla aliquote iva", False)
        AggiornaGriglia()
        PulisciCampi()
    End Sub
    Private Sub InformazioniNature_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles InformazioniNature.Click
        On Error Resume Next
        ' The global is set before F_InformazioniNEW is closed and shown again, so the form is
        ' opened anew on each click with that value in place. Errors are skipped.
        g_ChiChiamaInformazioni = "NaturaCodiciIva"
        F_InformazioniNEW.Close()
        F_InformazioniNEW.Show()
        On Error GoTo 0
    End Sub
End Class
