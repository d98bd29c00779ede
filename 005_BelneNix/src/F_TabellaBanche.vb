''' <summary>
''' Keeps the bank table TabellaBanche of the MySQL database in step with one grid and a set of edit
''' fields. On load the account combo is filled and AggiornaGrigliaBanche rebuilds and binds the
''' grid, then reapplies the last saved sort. Clicking or selecting a row copies its cells into the
''' fields and into IndiceSelezione, whose non-zero value switches the save button to edit mode.
''' Saving, deleting or clearing all banks writes to the database, then reloads the grid and empties
''' the fields, in that order. Handlers hard-code the grid column positions (0 is the hidden index,
''' 9 the delete image, 10 the default flag), and two form-level flags carry state between the
''' Click, MouseDown and MouseUp handlers.
''' </summary>
Public Class F_TabellaBanche

    'CONTROLLO  PER USCIRE DALLE GRIGLIE SENZA GENERARE CLICK
    Dim NoGrigliaClick As Boolean

    ''' <summary>
    ''' Set by the grid Click handler when the current cell is in column 10, and read and reset by
    ''' MouseUp, which does the default toggle. The Click handler exits at once in that case, so the
    ''' row is not loaded into the fields.
    ''' </summary>
    Dim CliccatoSuPredefinito As Boolean


    ''' <summary>
    ''' The print preview close runs under On Error Resume Next, so a failure there cannot stop this
    ''' form from closing.
    ''' </summary>
    Private Sub F_TabellaBanche_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        'RESETTA IL FILTRO
        CaricaDatasetGenericoDiAppoggio("TabellaBanche")

        On Error Resume Next
        F_AnteprimaDiStampa.Close()
        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' The account combo is filled before the grid is built. The grid column widths are taken from
    ''' the edit fields, so each column lines up with its field.
    ''' </summary>
    Private Sub F_TabellaBanche_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'CARICA L'ICONA DALLE DICHIARAZIONI GENERALE
        If g_IconaFormImposta = True Then
            Me.Icon = g_IconaForm
        End If

        'NOMINA FORM
        Me.Text = "BelneNix    -    Tabella Banche"

        '/////////////////////////////////////////////////////
        'INSERISCE MESSAGGI AL POSIZIONAMENTO DEL MOUSE
        '/////////////////////////////////////////////////////
        Dim toolTip1 As ToolTip = New ToolTip()
        toolTip1.SetToolTip(CancellaTutto, "Cancella tutte le banche")

        'Imposta il font del datagrid
        GrigliaBanche.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaBanche.DefaultCellStyle.ForeColor = Color.Black
        CaselleDiControlloGriglia(GrigliaBanche)


        'Carica l'elenco dei conti
        CaricaConti()

        'Carica l'elenco delle banche
        AggiornaGrigliaBanche()

        ' Focus starts on the bank code, the first field of the Enter-key chain Codice, Banca,
        ' Agenzia, Iban, Bic, SIA, Conto, which ends in a save.
        CodiceBanca.Focus()

    End Sub


    ''' <summary>
    ''' Rebuilds the grid on every call. It drops the binding and all columns, reads every row of
    ''' TabellaBanche into a new DataSet, inserts eleven columns by hand, binds them to the table's
    ''' DefaultView and reapplies the stored sort. Every insert, update and delete calls it
    ''' afterwards to show the new data.
    ''' </summary>
    Public Sub AggiornaGrigliaBanche()

        Dim DaSQL As MySql.Data.MySqlClient.MySqlDataAdapter
        Dim DSTabella As DataSet
        Dim Comando As String
        Dim Scostamento As Integer

        ' The grid stays hidden while it has no columns and is being rebuilt, and is shown again
        ' only after the sort is reapplied.
        GrigliaBanche.Visible = False
        'Azzera la datasource della griglia banche
        GrigliaBanche.DataSource = Nothing
        'Azzera righe e colonne
        GrigliaBanche.RowCount = 1
        GrigliaBanche.CurrentCell = Nothing
        GrigliaBanche.ColumnCount = 0
        GrigliaBanche.Refresh()
        'QUERY X SELEZIONARE LA  BANCA
        Comando = ("Select * From TabellaBanche")

        ' With auto generation off, only the columns inserted below appear. Their insertion order
        ' fixes the indexes that the other handlers use.
        GrigliaBanche.AutoGenerateColumns = False

        Try
            DSTabella = New DataSet
            DaSQL = New MySql.Data.MySqlClient.MySqlDataAdapter(Comando, ConnessioneDB)
            DaSQL.Fill(DSTabella, "TabellaBanche")

            'INDICE
            Dim ColummnIndice As New DataGridViewTextBoxColumn
            ColummnIndice.DataPropertyName = "Indice"
            ColummnIndice.HeaderText = "Indice"
            ColummnIndice.Name = "Indice"

            ' Each column is one pixel wider than the field above it. For example, a 100-pixel
            ' Banca field gives a 101-pixel Banca column.
            Scostamento = 1

            'CODICE BANCA
            Dim ColummnCodice As New DataGridViewTextBoxColumn
            ColummnCodice.DataPropertyName = "Codice"
            ColummnCodice.HeaderText = "Codice"
            ColummnCodice.Name = "Codice"
            ColummnCodice.Width = CodiceBanca.Width + Scostamento

            'BANCA
            Dim ColummnBanca As New DataGridViewTextBoxColumn
            ColummnBanca.DataPropertyName = "Banca"
            ColummnBanca.HeaderText = "Banca"
            ColummnBanca.Name = "Banca"
            ColummnBanca.Width = Banca.Width + Scostamento

            'AGENZIA
            Dim ColummnAgenzia As New DataGridViewTextBoxColumn
            ColummnAgenzia.DataPropertyName = "Agenzia"
            ColummnAgenzia.HeaderText = "Agenzia"
            ColummnAgenzia.Name = "Agenzia"
            ColummnAgenzia.Width = Agenzia.Width + Scostamento

            'IBAN
            Dim ColummnIban As New DataGridViewTextBoxColumn
            ColummnIban.DataPropertyName = "Iban"
            ColummnIban.HeaderText = "Iban"
            ColummnIban.Name = "Iban"
            ' The sum is a Double and is rounded when stored in the Integer Width. For example, a
            ' 120-pixel field gives 121.3, which becomes 121.
            ColummnIban.Width = Iban.Width + Scostamento + 0.3

            'BIC
            Dim ColummnBic As New DataGridViewTextBoxColumn
            ColummnBic.DataPropertyName = "Bic"
            ColummnBic.HeaderText = "Bic/Swift"
            ColummnBic.Name = "Bic"
            ColummnBic.Width = Bic.Width + Scostamento + 0.3

            'SIA
            Dim ColummnSIA As New DataGridViewTextBoxColumn
            ColummnSIA.DataPropertyName = "SIA"
            ColummnSIA.HeaderText = "SIA"
            ColummnSIA.Name = "SIA"
            ColummnSIA.Width = SIA.Width + Scostamento + 0.3

            'CONTO
            Dim ColummnConto As New DataGridViewTextBoxColumn
            ColummnConto.DataPropertyName = "Conto"
            ColummnConto.HeaderText = "Conto"
            ColummnConto.Name = "Conto"
            ColummnConto.Width = Conto.Width + Scostamento + 0.3

            'ATTIVA
            Dim CheckColumnAttiva As New DataGridViewCheckBoxColumn
            CheckColumnAttiva.DataPropertyName = "Attiva"
            CheckColumnAttiva.HeaderText = "A"
            CheckColumnAttiva.Name = "Attiva"
            ' The check-box column gets four more pixels than the others. For example, a 20-pixel
            ' Attiva box gives a 25-pixel column.
            CheckColumnAttiva.Width = Attiva.Width + Scostamento + 4

            'PREDEFINITO

            Dim CheckColumnPredefinita As New DataGridViewCheckBoxColumn
            CheckColumnPredefinita.DataPropertyName = "Predefinita"
            CheckColumnPredefinita.HeaderText = "Predef."
            CheckColumnPredefinita.Name = "Predefinita"
            CheckColumnPredefinita.DefaultCellStyle.BackColor = Color.LightGray
            ' The 60 is only a starting width. Fill auto-size stretches this last column over the
            ' remaining grid width, and the grey background marks it as the cell that is clicked
            ' to toggle.
            CheckColumnPredefinita.Width = 60
            CheckColumnPredefinita.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            'CANCELLA
            Dim ImmagineCancella As New DataGridViewImageColumn
            ' Every row shows the image taken from PulsantePerImmagine. With an empty
            ' DataPropertyName the column is not bound to any table field.
            ImmagineCancella.Image = PulsantePerImmagine.Image
            ImmagineCancella.DataPropertyName = ""
            ImmagineCancella.HeaderText = ""
            ImmagineCancella.Name = ""
            ImmagineCancella.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ImmagineCancella.Width = CancellaTutto.Width + Scostamento

            'Imposta i controlli nella grid come valori del DB

            GrigliaBanche.Columns.Insert(0, ColummnIndice)
            GrigliaBanche.Columns.Insert(1, ColummnCodice)
            GrigliaBanche.Columns.Insert(2, ColummnBanca)
            GrigliaBanche.Columns.Insert(3, ColummnAgenzia)
            GrigliaBanche.Columns.Insert(4, ColummnIban)
            GrigliaBanche.Columns.Insert(5, ColummnBic)
            GrigliaBanche.Columns.Insert(6, ColummnSIA)
            GrigliaBanche.Columns.Insert(7, ColummnConto)
            GrigliaBanche.Columns.Insert(8, CheckColumnAttiva)
            GrigliaBanche.Columns.Insert(9, ImmagineCancella)
            GrigliaBanche.Columns.Insert(10, CheckColumnPredefinita)

            ' Binding to the DefaultView means a grid sort reorders the view and leaves the
            ' DataTable unchanged.
            GrigliaBanche.DataSource = DSTabella.Tables("TabellaBanche").DefaultView

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' niente
        End Try

        ' The index column is hidden but kept, because row loading, default toggling and row
        ' lookup all read Indice from cell 0.
        GrigliaBanche.Columns(0).Visible = False

        ' The check-box and image columns cannot be sorted, so clicking their headers never
        ' reorders the rows.
        GrigliaBanche.Columns(8).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaBanche.Columns(9).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaBanche.Columns(10).SortMode = DataGridViewColumnSortMode.NotSortable

        'IMPOSTA L'ORDINAMENTO DELLA GRID COME L'ULTIMO IMPOSTATO
        GrigliaBanche.Sort(GrigliaBanche.Columns.Item(CaricaOrdinamentoGriglia(Me.Name, GrigliaBanche.Name, "Colonna")), CaricaOrdinamentoGriglia(Me.Name, GrigliaBanche.Name, "Ordinamento"))

        ' The grid is shown only after the sort saved by SalvaOrdinamentoGrigliaBanche for this
        ' form and grid has been reapplied.
        GrigliaBanche.Visible = True

        ' No row is left highlighted after a reload, which matches the fields that callers clear
        ' next.
        GrigliaBanche.ClearSelection()

    End Sub


    ''' <summary>
    ''' Returns the form to its new-bank state, with errors ignored. Emptying IndiceSelezione fires
    ''' its TextChanged handler, which sets the save button back to "Inserisci". Attiva goes back to
    ''' checked, its default for a new bank.
    ''' </summary>
    Public Sub PulisciCampiBanche()

        On Error Resume Next

        IndiceSelezione.Text = ""
        Banca.Text = ""
        CodiceBanca.Text = ""
        Iban.Text = ""
        Agenzia.Text = ""
        Bic.Text = ""
        SIA.Text = ""
        Conto.Text = ""
        Attiva.Checked = True

        'Pulisce eventuali celle selezionate
        GrigliaBanche.ClearSelection()

        CodiceBanca.Focus()

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Refills the Conto combo with account names from TabellaContiPrimaNota, sorted by name and
    ''' limited to rows whose Indice is above 0. It runs on the shared connection under On Error
    ''' Resume Next.
    ''' </summary>
    Public Sub CaricaConti()

        On Error Resume Next

        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand
        Dim DReader As MySql.Data.MySqlClient.MySqlDataReader

        Conto.Text = ""
        Conto.Items.Clear()
        ' The blank first item lets a bank be saved with no account.
        Conto.Items.Add("")

        g_Comando = "Select Conto FROM TabellaContiPrimaNota WHERE Indice > 0 ORDER BY Conto "
        cmd.CommandText = g_Comando
        cmd.Connection = ConnessioneDB
        DReader = cmd.ExecuteReader()
        If DReader.HasRows Then
            While DReader.Read()
                Conto.Items.Add(DReader("Conto"))
            End While
        End If
        DReader.Close()

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Copies the current row into the edit fields. It also runs on keyboard selection, through
    ''' SelectionChanged and ClickDaSelezione. A click in column 10 is left to MouseUp. A click in
    ''' column 9 loads the row first and then deletes it, because CancellaBanca reads its target
    ''' from IndiceSelezione.
    ''' </summary>
    Private Sub GrigliaBanche_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrigliaBanche.Click

        On Error Resume Next

        'CONTROLLA SE è STATO FATTO CLICK SU UNA GRIGLIA POCO PRIMA, NEL QUAL CASO STORNA LA SELEZIONE
        '--------------------------------------------------------------------------------------
        If NoGrigliaClick = True Then
            ' The flag is set just after a delete from column 9 and cleared by the next MouseDown.
            ' Until then, any call that reaches this handler only drops the selection instead of
            ' loading a row.
            GrigliaBanche.ClearSelection()
            Exit Sub
        End If

        ' In CurrentCellAddress, X is the column index and Y is the row index.
        Dim pos As Point = GrigliaBanche.CurrentCellAddress

        If pos.X = 10 Then
            CliccatoSuPredefinito = True
            Exit Sub
        End If

        ' IndiceSelezione is filled first. Its TextChanged handler switches the button to
        ' "Modifica" and selects the matching row.
        IndiceSelezione.Text = GrigliaBanche.Rows(GrigliaBanche.CurrentRow.Index).Cells(0).FormattedValue
        CodiceBanca.Text = GrigliaBanche.Rows(GrigliaBanche.CurrentRow.Index).Cells(1).FormattedValue
        Banca.Text = GrigliaBanche.Rows(GrigliaBanche.CurrentRow.Index).Cells(2).FormattedValue
        Agenzia.Text = GrigliaBanche.Rows(GrigliaBanche.CurrentRow.Index).Cells(3).FormattedValue
        Iban.Text = GrigliaBanche.Rows(GrigliaBanche.CurrentRow.Index).Cells(4).FormattedValue
        Bic.Text = GrigliaBanche.Rows(GrigliaBanche.CurrentRow.Index).Cells(5).FormattedValue
        SIA.Text = GrigliaBanche.Rows(GrigliaBanche.CurrentRow.Index).Cells(6).FormattedValue
        Conto.Text = GrigliaBanche.Rows(GrigliaBanche.CurrentRow.Index).Cells(7).FormattedValue
        ' Attiva reads the cell Value, not its formatted text, because it is assigned to a Boolean
        ' property.
        Attiva.Checked = GrigliaBanche.Rows(GrigliaBanche.CurrentRow.Index).Cells(8).Value

        NoGrigliaClick = False

        pos = GrigliaBanche.CurrentCellAddress

        ' Column 9 is the delete image. The fields already hold this row, so the confirmation in
        ' CancellaBanca refers to it. The flag then blocks further row loading until a new mouse
        ' press.
        If pos.X = 9 Then
            CancellaBanca()
            NoGrigliaClick = True
        End If

        On Error GoTo 0

    End Sub

    Private Sub GrigliaBanche_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GrigliaBanche.CellMouseLeave
        'Ripristina il puntatore del mouse predefinito
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub GrigliaBanche_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GrigliaBanche.CellMouseMove
        'Imposta il puntatore del mouse come una mano
        If e.ColumnIndex = 9 Or e.ColumnIndex = 10 Then
            Me.Cursor = Cursors.Hand
        Else
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub GrigliaBanche_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GrigliaBanche.MouseDown

        ' Each real mouse press turns row loading back on after the delete path has blocked it.
        NoGrigliaClick = False

    End Sub

    Private Sub GrigliaBanche_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles GrigliaBanche.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))

        ' Esc (27) in the grid clears the fields and the selection.
        If KeyAscii = 27 Then

            PulisciCampiBanche()

        End If

    End Sub


    Private Sub GrigliaBanche_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrigliaBanche.SelectionChanged
        If GrigliaBanche.SelectedRows.Count > 0 Then
            ' A selected row, for example one reached with the arrow keys, is loaded by passing
            ' the Click handler as a lambda to ClickDaSelezione.
            ClickDaSelezione(GrigliaBanche, Sub() GrigliaBanche_Click("", AcceptButton))
        ElseIf Not SelezioneInSpostamento(GrigliaBanche) Then
            ' When no row is selected and SelezioneInSpostamento reports no move under way, the
            ' fields are cleared so they never show a bank that is no longer selected.
            PulisciCampiBanche()
        End If
    End Sub


    Private Sub GrigliaBanche_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GrigliaBanche.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' Enter is suppressed so the grid does not move down a row.
            e.SuppressKeyPress = True
        End If

        If e.KeyCode = Keys.Delete Then
            ' The Delete key removes the bank held in the fields, which is the one last loaded
            ' from the grid.
            CancellaBanca()
        End If

    End Sub


    ''' <summary>
    ''' The default toggle runs here only when the preceding Click landed on column 10, and the flag
    ''' is reset afterwards in both branches.
    ''' </summary>
    Private Sub GrigliaBanche_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GrigliaBanche.MouseUp

        If CliccatoSuPredefinito Then

            ' Toggle: if this row is already the default, all defaults are cleared. Otherwise all
            ' are cleared first and then only this row is set, so at most one bank stays default.
            ' Mono's check-box cell gives the raw value (NULL for a bank made here) where Windows gives a Boolean.
            If Val(GrigliaBanche.Rows(GrigliaBanche.CurrentRow.Index).Cells(10).Value & "") <> 0 Then

                CancellaBancaPredefinita()

            Else

                CancellaBancaPredefinita()

                ' The cell is set to 1 before the database write, so the check shows at once and
                ' matches the value stored by ImpostaBancaComePredefinita.
                GrigliaBanche.Rows(GrigliaBanche.CurrentRow.Index).Cells(10).Value = 1

                ImpostaBancaComePredefinita(GrigliaBanche.Rows(GrigliaBanche.CurrentRow.Index).Cells(0).FormattedValue)

                GrigliaBanche.ClearSelection()

            End If

            CliccatoSuPredefinito = False

            GrigliaBanche.ClearSelection()

        End If


    End Sub

    ''' <summary>
    ''' Clears the default flag on the grid rows, first in the cells and then in the database. All
    ''' the UPDATE statements go out in one ExecuteNonQuery call separated by semicolons. For
    ''' example, rows with Indice 3 and 7 give two statements in one command. Errors are ignored.
    ''' </summary>
    Sub CancellaBancaPredefinita()

        On Error Resume Next

        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand
        Dim ScriviSQL As String
        Dim Ciclo As Integer

        For Ciclo = 0 To GrigliaBanche.RowCount
            GrigliaBanche.Rows(Ciclo).Cells(10).Value = 0
        Next

        ScriviSQL = ""
        For Ciclo = 0 To GrigliaBanche.RowCount
            ' Each statement is keyed by the row's hidden Indice, converted with Val.
            ScriviSQL = ScriviSQL & ("UPDATE TabellaBanche SET Predefinita = 0 WHERE Indice = " & Val(GrigliaBanche.Rows(Ciclo).Cells(0).FormattedValue) & "; ")
        Next

        If ScriviSQL <> "" Then
            cmd.CommandText = ScriviSQL
            cmd.Connection = ConnessioneDB
            cmd.ExecuteNonQuery()
            cmd.Dispose()
        End If

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Sets Predefinita to 1 only for the bank with the given Indice. The caller clears every flag
    ''' first, which keeps at most one bank as the default.
    ''' </summary>
    Sub ImpostaBancaComePredefinita(ByVal IndiceTMP As Long)

        On Error Resume Next

        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand

        g_Comando = "UPDATE TabellaBanche SET Predefinita = 1 WHERE Indice = " & IndiceTMP & " "
        cmd.CommandText = g_Comando
        cmd.Connection = ConnessioneDB
        cmd.ExecuteNonQuery()
        cmd.Dispose()

        On Error GoTo 0

    End Sub

    Private Sub GrigliaBanche_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GrigliaBanche.ColumnHeaderMouseClick

        ' The fields are cleared because a header click reorders the rows.
        PulisciCampiBanche()

        SalvaOrdinamentoGrigliaBanche(Me.Name, GrigliaBanche.Name, e.ColumnIndex)

    End Sub

    ''' <summary>
    ''' Saves the grid sort for this form and grid in TabellaOrdinamentoGriglia as an upsert. It
    ''' looks for an existing row by Form and Griglia, then reuses the same command and its
    ''' parameters for either an INSERT or an UPDATE. Colonna comes from the grid's SortedColumn,
    ''' and Ordinamento is the grid's SortOrder minus one.
    ''' </summary>
    Sub SalvaOrdinamentoGrigliaBanche(ByVal NomeForm As String, ByVal NomeGriglia As String, ByVal NumeroColonnaCliccata As Integer)

        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand
        Dim DReader As MySql.Data.MySqlClient.MySqlDataReader

        g_Comando = "Select Indice from TabellaOrdinamentoGriglia WHERE Form = @Form and Griglia = @Griglia"
        cmd.CommandText = g_Comando
        cmd.Connection = ConnessioneDB
        cmd.Parameters.AddWithValue("@Form", NomeForm)
        cmd.Parameters.AddWithValue("@Griglia", NomeGriglia)
        ' The SELECT does not use @NomeColonnaDB. It is bound here so the same command already
        ' carries it when it runs the INSERT or the UPDATE.
        cmd.Parameters.AddWithValue("@NomeColonnaDB", GrigliaBanche.Columns(NumeroColonnaCliccata).DataPropertyName)
        DReader = cmd.ExecuteReader()

        DReader.Read()
        If Not DReader.HasRows Then

            'Non ha trovato nulla quindi crea un nuovo record
            g_Comando = "INSERT INTO TabellaOrdinamentoGriglia (Form,Griglia,Colonna,NomeColonnaDB,Ordinamento) "
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "@Form,"
            g_Comando = g_Comando & "@Griglia,"
            ' The stored column is the grid's current SortedColumn, reached through the clicked
            ' column's DataGridView, not the clicked index itself.
            g_Comando = g_Comando & "" & Val(GrigliaBanche.Columns(NumeroColonnaCliccata).DataGridView.SortedColumn.Index) & ","
            g_Comando = g_Comando & "@NomeColonnaDB,"
            ' SortOrder is None 0, Ascending 1, Descending 2, so subtracting one stores 0 for
            ' ascending and 1 for descending. These match ListSortDirection Ascending 0 and
            ' Descending 1, the type DataGridView.Sort takes.
            g_Comando = g_Comando & "" & Val(GrigliaBanche.Columns(NumeroColonnaCliccata).DataGridView.SortOrder) - 1 & ""
            g_Comando = g_Comando & ")"

        Else

            'Ha trovato il record quindi aggiorna
            g_Comando = "UPDATE TabellaOrdinamentoGriglia SET "
            g_Comando = g_Comando & "Form = @Form, "
            g_Comando = g_Comando & "Griglia = @Griglia, "
            g_Comando = g_Comando & "Colonna = " & Val(GrigliaBanche.Columns(NumeroColonnaCliccata).DataGridView.SortedColumn.Index) & ", "
            g_Comando = g_Comando & "NomeColonnaDB = @NomeColonnaDB, "
            g_Comando = g_Comando & "Ordinamento = " & Val(GrigliaBanche.Columns(NumeroColonnaCliccata).DataGridView.SortOrder) - 1 & " "
            g_Comando = g_Comando & "WHERE Form = @Form and Griglia = @Griglia"

        End If
        ' The reader must be closed before the command runs again, because a MySQL connection
        ' cannot run a command while a reader is open on it.
        DReader.Close()

        cmd.CommandText = g_Comando
        cmd.Connection = ConnessioneDB
        cmd.ExecuteNonQuery()
        cmd.Dispose()

    End Sub

    ''' <summary>
    ''' Enter (13) moves to the next field in the chain and Esc (27) clears the form. Setting
    ''' Handled on Enter stops the text box from processing the key.
    ''' </summary>
    Private Sub CodiceBanca_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CodiceBanca.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = 13 Then
            Banca.Focus()
        End If
        If KeyAscii = 27 Then
            PulisciCampiBanche()
        End If

        Dim keyEnter As Integer = Convert.ToInt32(e.KeyChar)
        ' If Enter.
        If keyEnter = 13 Then
            ' Handle keypress.
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Same chain: Enter moves on to Agenzia and Esc clears the form.
    ''' </summary>
    Private Sub Banca_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Banca.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = 13 Then
            Agenzia.Focus()
        End If
        If KeyAscii = 27 Then
            PulisciCampiBanche()
        End If

        Dim keyEnter As Integer = Convert.ToInt32(e.KeyChar)
        ' If Enter.
        If keyEnter = 13 Then
            ' Handle keypress.
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Same chain: Enter moves on to Iban.
    ''' </summary>
    Private Sub Agenzia_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Agenzia.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = 13 Then
            Iban.Focus()
        End If
        If KeyAscii = 27 Then
            PulisciCampiBanche()
        End If

        Dim keyEnter As Integer = Convert.ToInt32(e.KeyChar)
        ' If Enter.
        If keyEnter = 13 Then
            ' Handle keypress.
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Same chain: Enter moves on to Bic.
    ''' </summary>
    Private Sub Iban_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Iban.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = 13 Then
            Bic.Focus()
        End If
        If KeyAscii = 27 Then
            PulisciCampiBanche()
        End If

        Dim keyEnter As Integer = Convert.ToInt32(e.KeyChar)
        ' If Enter.
        If keyEnter = 13 Then
            ' Handle keypress.
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Same chain: Enter moves on to SIA.
    ''' </summary>
    Private Sub Bic_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Bic.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = 13 Then
            SIA.Focus()
        End If
        If KeyAscii = 27 Then
            PulisciCampiBanche()
        End If

        Dim keyEnter As Integer = Convert.ToInt32(e.KeyChar)
        ' If Enter.
        If keyEnter = 13 Then
            ' Handle keypress.
            e.Handled = True
        End If

    End Sub


    ''' <summary>
    ''' Same chain: Enter moves on to Conto, the last field.
    ''' </summary>
    Private Sub SIA_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles SIA.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = 13 Then
            Conto.Focus()
        End If
        If KeyAscii = 27 Then
            PulisciCampiBanche()
        End If

        Dim keyEnter As Integer = Convert.ToInt32(e.KeyChar)
        ' If Enter.
        If keyEnter = 13 Then
            ' Handle keypress.
            e.Handled = True
        End If

    End Sub


    ''' <summary>
    ''' Enter on the last field saves through the InserisciBanca handler. Esc clears the form as in
    ''' the other fields.
    ''' </summary>
    Private Sub Conto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Conto.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = 13 Then
            InserisciBanca_Click("", AcceptButton)
        End If
        If KeyAscii = 27 Then
            PulisciCampiBanche()
        End If

    End Sub

    ''' <summary>
    ''' Saves the fields. It checks that code and name are present and that the code is not used by
    ''' another bank. It then picks UPDATE or INSERT by whether IndiceSelezione matches an existing
    ''' row, runs the statement with the suffix from StringaScriviValoreAggiornamentoDB, reloads the
    ''' grid and clears the fields.
    ''' </summary>
    Private Sub InserisciBanca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InserisciBanca.Click

        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand
        Dim DReader As MySql.Data.MySqlClient.MySqlDataReader

        If Trim(CodiceBanca.Text) = "" Then
            MsgBox("Attenzione il codice banca deve essere valorizzato!", MsgBoxStyle.Critical)
            CodiceBanca.Focus()
            Exit Sub
        End If
        If Trim(Banca.Text) = "" Then
            MsgBox("Attenzione inserire la banca!", MsgBoxStyle.Critical)
            Banca.Focus()
            Exit Sub
        End If

        ' EsistenzaCodiceBanca shows its own message, so the handler only needs to stop here.
        If EsistenzaCodiceBanca(Val(IndiceSelezione.Text), CodiceBanca.Text) Then
            Exit Sub
        End If

        ' Val of an empty string is 0, so with no bank loaded the lookup is for Indice 0.
        g_Comando = "Select Indice FROM TabellaBanche where indice = " & Val(IndiceSelezione.Text) & " "
        cmd.CommandText = g_Comando
        cmd.Connection = ConnessioneDB
        DReader = cmd.ExecuteReader()
        If DReader.HasRows Then

            'controlla se è stato annullato
            If (MsgBox("Attenzione modificare la banca selezionata?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)) = MsgBoxResult.No Then
                DReader.Close()
                Exit Sub
            End If

            g_Comando = "UPDATE TabellaBanche SET "
            g_Comando = g_Comando & "Codice = @Codice, "
            g_Comando = g_Comando & "Banca = @Banca, "
            g_Comando = g_Comando & "Agenzia = @Agenzia, "
            g_Comando = g_Comando & "Iban = @Iban, "
            g_Comando = g_Comando & "Bic = @Bic, "
            g_Comando = g_Comando & "SIA = @SIA, "
            g_Comando = g_Comando & "Conto = @Conto, "
            ' GetHashCode on the CheckState enum gives its integer value: 0 for Unchecked, 1 for
            ' Checked, 2 for Indeterminate.
            g_Comando = g_Comando & "Attiva = " & Attiva.CheckState.GetHashCode & " "
            g_Comando = g_Comando & "WHERE Indice = " & Val(IndiceSelezione.Text) & "; "

            If g_DisabilitaLogOperazioni = False Then
                ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Modifica banca (" & CodiceBanca.Text & " - " & Banca.Text & ")", False)
            End If

        Else

            ' Predefinita is not in the column list, so a new bank is never made the default here.
            g_Comando = "INSERT INTO TabellaBanche (Codice, Banca, Agenzia, Iban, Bic, SIA, Conto, Attiva)"
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "@Codice,"
            g_Comando = g_Comando & "@Banca,"
            g_Comando = g_Comando & "@Agenzia,"
            g_Comando = g_Comando & "@Iban,"
            g_Comando = g_Comando & "@Bic,"
            g_Comando = g_Comando & "@SIA, "
            g_Comando = g_Comando & "@Conto, "
            g_Comando = g_Comando & "" & Attiva.CheckState.GetHashCode & ""
            g_Comando = g_Comando & ");"

            If g_DisabilitaLogOperazioni = False Then
                ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Creazione banca (" & CodiceBanca.Text & " - " & Banca.Text & ")", False)
            End If

        End If
        ' The reader is closed before the same command is given parameters and run again.
        DReader.Close()

        ' The parameters are added once, after the statement is chosen. The INSERT and the UPDATE
        ' use the same seven names.
        cmd.Parameters.AddWithValue("@Codice", CodiceBanca.Text)
        cmd.Parameters.AddWithValue("@Banca", Banca.Text)
        cmd.Parameters.AddWithValue("@Agenzia", Agenzia.Text)
        cmd.Parameters.AddWithValue("@Iban", Iban.Text)
        cmd.Parameters.AddWithValue("@Bic", Bic.Text)
        cmd.Parameters.AddWithValue("@SIA", SIA.Text)
        cmd.Parameters.AddWithValue("@Conto", Conto.Text)
        cmd.CommandText = g_Comando & StringaScriviValoreAggiornamentoDB("Configurazioni", False)
        cmd.Connection = ConnessioneDB
        cmd.ExecuteNonQuery()
        cmd.Dispose()

        'Aggiorna la griglia
        AggiornaGrigliaBanche()

        'Pulisce i campi
        PulisciCampiBanche()

        CodiceBanca.Focus()

    End Sub

    ''' <summary>
    ''' Returns True, and shows a message, only when the code belongs to a bank whose Indice differs
    ''' from the one given. Only the first matching row is read. For example, saving bank 5 with its
    ''' own code compares 5 with 5 and returns False, while a new bank (Indice 0) using bank 5's
    ''' code compares 5 with 0 and returns True.
    ''' </summary>
    Function EsistenzaCodiceBanca(ByVal Indice As Integer, ByVal Codice As String) As Boolean

        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand
        Dim DReader As MySql.Data.MySqlClient.MySqlDataReader
        Dim Esiste As Boolean = False

        g_Comando = "Select Indice FROM TabellaBanche where codice = @Codice "
        cmd.CommandText = g_Comando
        cmd.Connection = ConnessioneDB
        cmd.Parameters.AddWithValue("@Codice", Codice)
        DReader = cmd.ExecuteReader()
        If DReader.HasRows Then
            DReader.Read()
            If DReader("Indice") <> Indice Then
                Esiste = True
                MsgBox("Attenzione codice banca già esistente, impossibile memorizzare!", MsgBoxStyle.Critical)
            End If
        End If
        DReader.Close()

        EsistenzaCodiceBanca = Esiste

    End Function

    ''' <summary>
    ''' Deletes the bank whose Indice is in IndiceSelezione, after asking for confirmation. A value
    ''' of 0 means none is loaded. The log entry uses the code and name still in the fields, which
    ''' are cleared only at the end.
    ''' </summary>
    Sub CancellaBanca()

        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand

        'Controlla che sia valorizzato l'ID della banca
        If Val(IndiceSelezione.Text) = 0 Then
            MsgBox("Attenzione selezionare la banca da cancellare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        'Chiede se è sicuro
        If (MsgBox("Attenzione cancellare la banca selezionata?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)) = MsgBoxResult.No Then
            Exit Sub
        End If

        'Crea la stringa SQL per cancellare la banca e la inserisce nel CMD
        g_Comando = "DELETE from TabellaBanche where indice = " & Val(IndiceSelezione.Text) & ";"
        cmd.CommandText = g_Comando & StringaScriviValoreAggiornamentoDB("Configurazioni", False)
        cmd.Connection = ConnessioneDB
        cmd.ExecuteNonQuery()
        cmd.Dispose()

        If g_DisabilitaLogOperazioni = False Then
            ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Cancellazione banca (" & CodiceBanca.Text & " - " & Banca.Text & ")", False)
        End If

        'Aggiorna la griglia
        AggiornaGrigliaBanche()
        'Pulisce i campi
        PulisciCampiBanche()

    End Sub


    ''' <summary>
    ''' IndiceSelezione sets the button mode. A value of 0 gives "Inserisci" with CancellaTutto's
    ''' back colour. Any other value gives "Modifica" in light yellow and selects the matching grid
    ''' row. Errors are ignored.
    ''' </summary>
    Private Sub IndiceSelezione_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IndiceSelezione.TextChanged

        On Error Resume Next

        If Val(IndiceSelezione.Text) = 0 Then
            InserisciBanca.Text = "Inserisci"
            InserisciBanca.BackColor = CancellaTutto.BackColor
            InserisciBanca.UseVisualStyleBackColor = True
            GrigliaBanche.ClearSelection()
        Else
            InserisciBanca.Text = "Modifica"
            InserisciBanca.UseVisualStyleBackColor = True
            InserisciBanca.BackColor = Color.LightYellow
            ' The row index comes from TrovaRowSelezionata. Because it returns 0 when nothing
            ' matches, the first row is selected in that case.
            GrigliaBanche.Rows(TrovaRowSelezionata(Val(IndiceSelezione.Text))).Selected = True
        End If

        On Error GoTo 0

    End Sub
    ''' <summary>
    ''' Scans the rows in order and compares each hidden index cell with IndiceTMP. It returns the
    ''' first matching row, or 0 when nothing matches, which is the same result as a match in the
    ''' first row.
    ''' </summary>
    Public Function TrovaRowSelezionata(ByVal IndiceTMP As Integer) As Integer

        On Error Resume Next

        Dim RigaSelezionata As Integer = 0
        Dim Ciclo As Integer

        For Ciclo = 0 To GrigliaBanche.RowCount - 1
            If GrigliaBanche.Rows(Ciclo).Cells(0).FormattedValue = IndiceTMP Then
                RigaSelezionata = Ciclo
                Exit For
            End If
        Next

        On Error GoTo 0

        TrovaRowSelezionata = RigaSelezionata

    End Function
    Private Sub Chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chiudi.Click

        Me.Close()

    End Sub


    Private Sub Iban_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Iban.KeyUp

        ' The field turns red only when the text is exactly 27 characters long (the length of an
        ' Italian IBAN) and CheckIban.ValidateIBAN rejects it. Any other length leaves the field
        ' white.
        If Len(Iban.Text) = 27 Then
            If CheckIban.ValidateIBAN(Me.Iban.Text) = False Then
                Iban.BackColor = Color.Red
            Else
                Iban.BackColor = Color.White
            End If
        Else
            Iban.BackColor = Color.White
        End If

    End Sub

    Private Sub Iban_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Iban.GotFocus

        ' The same check runs on entering the field, so an IBAN loaded from the grid is flagged as
        ' soon as it gets focus.
        If Len(Iban.Text) = 27 Then
            If CheckIban.ValidateIBAN(Me.Iban.Text) = False Then
                Iban.BackColor = Color.Red
            Else
                Iban.BackColor = Color.White
            End If
        Else
            Iban.BackColor = Color.White
        End If

    End Sub

    Private Sub Iban_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Iban.LostFocus
        ' The colour is reset on leaving, so the red warning shows only while the field is being
        ' edited.
        Iban.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Deletes every bank after confirmation, whatever is selected, and appends the same
    ''' StringaScriviValoreAggiornamentoDB suffix as the other writes. An empty grid only shows a
    ''' message.
    ''' </summary>
    Private Sub CancellaTutto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancellaTutto.Click

        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand

        'Controlla se ci sono banche
        If GrigliaBanche.RowCount = 0 Then
            MsgBox("Nessuna banca da cancellare!", MsgBoxStyle.Critical)
            PulisciCampiBanche()
            Exit Sub
        End If

        'Chiede se è sicuro
        If (MsgBox("Attenzione, cancellare tutte le banche visualizzate?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)) = MsgBoxResult.No Then
            PulisciCampiBanche()
            Exit Sub
        End If

        'Crea la stringa SQL per cancellare le banche e la inserisce nel CMD
        g_Comando = "DELETE from TabellaBanche where indice > 0;"
        cmd.CommandText = g_Comando & StringaScriviValoreAggiornamentoDB("Configurazioni", False)
        cmd.Connection = ConnessioneDB
        cmd.ExecuteNonQuery()
        cmd.Dispose()

        If g_DisabilitaLogOperazioni = False Then
            ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Cancellazione multipla banche", False)
        End If

        'Aggiorna la griglia
        AggiornaGrigliaBanche()
        'Pulisce i campi
        PulisciCampiBanche()

    End Sub

End Class
