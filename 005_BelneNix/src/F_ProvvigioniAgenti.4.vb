' Two routines rebuild the detail grid GrigliaDettaglio for the document whose index is typed in
' IndiceDocumento. Each one reads the TabellaRighe rows of that document that carry a nonzero
' agent commission percentage, then hand-builds eight columns and binds the result. Both routines
' use the same query, fields and layout; only the price and total headers differ. Both depend on
' the shared ConnessioneDB connection and the g_FormatoQta and g_FormatoValuta format strings, and
' each rebuild fully replaces the previous columns and data. A grid click clears the selection,
' and the Esporta button starts the Excel export.
Imports MySql.Data.MySqlClient
Partial Public Class F_ProvvigioniAgenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the grid from scratch with net-price headers. Val turns the text box into a number,
    ''' so "57" gives "IndiceDocumento = 57", "12abc" gives 12, and an empty or non-numeric box
    ''' gives 0.
    ''' </summary>
    Public Sub AggiornaGrigliaDettaglio()

        ' The grid stays hidden while it is torn down and rebuilt, and is shown again after the
        ' USCITA label on both the success and error paths.
        GrigliaDettaglio.Visible = False
        ' Unbinding must come first, because RowCount and ColumnCount cannot be set while the grid
        ' has a DataSource.
        GrigliaDettaglio.DataSource = Nothing
        GrigliaDettaglio.RowCount = 1
        GrigliaDettaglio.CurrentCell = Nothing
        ' Setting ColumnCount to 0 drops every column from the previous load, so the inserts at
        ' positions 0 to 7 start from an empty collection.
        GrigliaDettaglio.ColumnCount = 0
        GrigliaDettaglio.Refresh()

        ' Without this, binding to the result of Select * would add a column for every field of
        ' TabellaRighe; only the eight columns defined below are shown.
        GrigliaDettaglio.AutoGenerateColumns = False

        ' Rows with a zero commission percentage are excluded, and ordering by Indice keeps the
        ' rows in their stored sequence, since sorting is disabled later.
        Dim ComandoLettura As String = "Select * From TabellaRighe WHERE IndiceDocumento = " & Val(IndiceDocumento.Text) & " and PercentualeProvvigioneAgente <> 0 order by Indice "

        Try
            Dim DataSetLetto As New DataSet
            Dim DataAdapterLetto As New MySqlDataAdapter(ComandoLettura, ConnessioneDB)

            ' Fill names the new table "TabellaRighe", which is the name used to fetch it at
            ' binding time. If no rows match, the table is empty and the grid shows no data rows.
            DataAdapterLetto.Fill(DataSetLetto, "TabellaRighe")
            '--- colonna Codice ---
            Dim Codice = New DataGridViewTextBoxColumn
            ' DataPropertyName ties the column to the result field of that name, while Name is the
            ' key for looking the column up in the grid.
            Codice.DataPropertyName = "Codice"
            Codice.HeaderText = "Codice"
            Codice.Name = "Codice"
            Codice.Width = 140
            '--- colonna Descrizione ---
            Dim Descrizione = New DataGridViewTextBoxColumn
            Descrizione.DataPropertyName = "Descrizione"
            Descrizione.HeaderText = "Descrizione"
            Descrizione.Name = "Descrizione"
            Descrizione.Width = 390
            ' In Fill mode the description column takes up the width left over by the fixed-width
            ' columns.
            Descrizione.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            '--- colonna Qta ---
            Dim Qta = New DataGridViewTextBoxColumn
            Qta.DataPropertyName = "Qta"
            Qta.HeaderText = "Q.tà"
            Qta.Name = "Qta"
            ' The format string only changes how the quantity is displayed; the bound value stays
            ' as it was read.
            Qta.DefaultCellStyle.Format = g_FormatoQta
            Qta.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Qta.Width = 60

            Dim PrezzoUnitario = New DataGridViewTextBoxColumn
            PrezzoUnitario.DataPropertyName = "PrezzoUnitario"
            PrezzoUnitario.HeaderText = "Prezzo €"
            PrezzoUnitario.Name = "PrezzoUnitario"
            PrezzoUnitario.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            PrezzoUnitario.DefaultCellStyle.Format = g_FormatoValuta
            PrezzoUnitario.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
            PrezzoUnitario.Width = 120
            '--- colonna Sconti ---
            Dim Sconto = New DataGridViewTextBoxColumn
            ' ScontoTEXT is shown as text, so it gets no numeric format and is left-aligned,
            ' unlike the amount columns.
            Sconto.DataPropertyName = "ScontoTEXT"
            Sconto.HeaderText = "Sconti"
            Sconto.Name = "ScontoTEXT"
            Sconto.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            Sconto.Width = 80
            '--- colonna importo --
            Dim Importo = New DataGridViewTextBoxColumn
            ' This column is named "Totale" after its field, not after the variable Importo.
            Importo.DataPropertyName = "Totale"
            Importo.HeaderText = "Totale €"
            Importo.Name = "Totale"
            Importo.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Importo.DefaultCellStyle.Format = g_FormatoValuta
            Importo.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
            Importo.DefaultCellStyle.BackColor = Color.WhiteSmoke
            Importo.Width = 120

            Dim PercentualeProvvigioneAgente = New DataGridViewTextBoxColumn
            PercentualeProvvigioneAgente.DataPropertyName = "PercentualeProvvigioneAgente"
            PercentualeProvvigioneAgente.HeaderText = "% P."
            PercentualeProvvigioneAgente.Name = "PercentualeProvvigioneAgente"
            ' No Format is set, so the percentage appears as stored, centred in a narrow 40-pixel
            ' column.
            PercentualeProvvigioneAgente.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            PercentualeProvvigioneAgente.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
            PercentualeProvvigioneAgente.DefaultCellStyle.BackColor = Color.WhiteSmoke

            PercentualeProvvigioneAgente.Width = 40

            Dim ProvvigioneAgente = New DataGridViewTextBoxColumn
            ProvvigioneAgente.DataPropertyName = "ProvvigioneAgente"
            ProvvigioneAgente.HeaderText = "Provvigione €"
            ProvvigioneAgente.Name = "ProvvigioneAgente"
            ProvvigioneAgente.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' The commission amount uses the same currency format as the price and total, so all
            ' money columns display alike.
            ProvvigioneAgente.DefaultCellStyle.Format = g_FormatoValuta
            ProvvigioneAgente.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
            ProvvigioneAgente.DefaultCellStyle.BackColor = Color.WhiteSmoke
            ProvvigioneAgente.Width = 100
            '------------------------------------------
            'L' ordine di visualizzazione è quello de codice sotto
            '------------------------------------------

            GrigliaDettaglio.Columns.Insert(0, Codice)
            GrigliaDettaglio.Columns.Insert(1, Descrizione)
            GrigliaDettaglio.Columns.Insert(2, Qta)
            GrigliaDettaglio.Columns.Insert(3, PrezzoUnitario)
            GrigliaDettaglio.Columns.Insert(4, Sconto)
            GrigliaDettaglio.Columns.Insert(5, Importo)
            GrigliaDettaglio.Columns.Insert(6, PercentualeProvvigioneAgente)
            GrigliaDettaglio.Columns.Insert(7, ProvvigioneAgente)

            ' Binding happens only after all eight columns exist, so their DataPropertyName values
            ' match fields of the DataView.
            GrigliaDettaglio.DataSource = DataSetLetto.Tables("TabellaRighe").DefaultView

        Catch ex As Exception
            ' The error text is shown, and control continues to USCITA so the grid is made visible
            ' again.
            MessageBox.Show(ex.Message)
            GoTo USCITA
        End Try

USCITA:

        ' Indices 0 to 7 are the eight columns inserted above. Making them not sortable stops
        ' header clicks from reordering rows away from the Indice order.
        For Colonna = 0 To 7
            GrigliaDettaglio.Columns(Colonna).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        GrigliaDettaglio.Visible = True
        ' Binding leaves a current cell highlighted, so the selection is cleared for a neutral
        ' display.
        GrigliaDettaglio.ClearSelection()
    End Sub

    ''' <summary>
    ''' Same query, fields, widths and formats as AggiornaGrigliaDettaglio. The only difference is
    ''' the headers of the price and total columns, labelled "i.i.", while they still bind to
    ''' PrezzoUnitario and Totale.
    ''' </summary>
    Public Sub AggiornaGrigliaDettaglioIvaInclusa()

        GrigliaDettaglio.Visible = False
        GrigliaDettaglio.DataSource = Nothing
        GrigliaDettaglio.RowCount = 1
        GrigliaDettaglio.CurrentCell = Nothing
        GrigliaDettaglio.ColumnCount = 0
        GrigliaDettaglio.Refresh()

        GrigliaDettaglio.AutoGenerateColumns = False

        Dim ComandoLettura As String = "Select * From TabellaRighe WHERE IndiceDocumento = " & Val(IndiceDocumento.Text) & " and PercentualeProvvigioneAgente <> 0 order by Indice "

        Try
            Dim DataSetLetto As New DataSet
            Dim DataAdapterLetto As New MySqlDataAdapter(ComandoLettura, ConnessioneDB)

            DataAdapterLetto.Fill(DataSetLetto, "TabellaRighe")
            '--- colonna Codice ---
            Dim Codice = New DataGridViewTextBoxColumn
            Codice.DataPropertyName = "Codice"
            Codice.HeaderText = "Codice"
            Codice.Name = "Codice"
            Codice.Width = 140
            '--- colonna Descrizione ---
            Dim Descrizione = New DataGridViewTextBoxColumn
            Descrizione.DataPropertyName = "Descrizione"
            Descrizione.HeaderText = "Descrizione"
            Descrizione.Name = "Descrizione"
            Descrizione.Width = 390
            Descrizione.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            '--- colonna Qta ---
            Dim Qta = New DataGridViewTextBoxColumn
            Qta.DataPropertyName = "Qta"
            Qta.HeaderText = "Q.tà"
            Qta.Name = "Qta"
            Qta.DefaultCellStyle.Format = g_FormatoQta
            Qta.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Qta.Width = 60

            Dim PrezzoUnitario = New DataGridViewTextBoxColumn
            PrezzoUnitario.DataPropertyName = "PrezzoUnitario"
            ' This header and the total header are the only points where this routine differs from
            ' the net version.
            PrezzoUnitario.HeaderText = "Prezzo i.i. €"
            PrezzoUnitario.Name = "PrezzoUnitario"
            PrezzoUnitario.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            PrezzoUnitario.DefaultCellStyle.Format = g_FormatoValuta
            PrezzoUnitario.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
            PrezzoUnitario.Width = 120
            '--- colonna Sconti ---
            Dim Sconto = New DataGridViewTextBoxColumn
            Sconto.DataPropertyName = "ScontoTEXT"
            Sconto.HeaderText = "Sconti"
            Sconto.Name = "ScontoTEXT"
            Sconto.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            Sconto.Width = 80
            '--- colonna importo --
            Dim Importo = New DataGridViewTextBoxColumn
            Importo.DataPropertyName = "Totale"
            ' The header changes, but the bound field is the same Totale as in the net version.
            Importo.HeaderText = "Totale i.i. €"
            Importo.Name = "Totale"
            Importo.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Importo.DefaultCellStyle.Format = g_FormatoValuta
            Importo.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
            Importo.DefaultCellStyle.BackColor = Color.WhiteSmoke
            Importo.Width = 120

            Dim PercentualeProvvigioneAgente = New DataGridViewTextBoxColumn
            PercentualeProvvigioneAgente.DataPropertyName = "PercentualeProvvigioneAgente"
            PercentualeProvvigioneAgente.HeaderText = "% P."
            PercentualeProvvigioneAgente.Name = "PercentualeProvvigioneAgente"
            PercentualeProvvigioneAgente.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            PercentualeProvvigioneAgente.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
            PercentualeProvvigioneAgente.DefaultCellStyle.BackColor = Color.WhiteSmoke

            PercentualeProvvigioneAgente.Width = 40

            Dim ProvvigioneAgente = New DataGridViewTextBoxColumn
            ProvvigioneAgente.DataPropertyName = "ProvvigioneAgente"
            ProvvigioneAgente.HeaderText = "Provvigione €"
            ProvvigioneAgente.Name = "ProvvigioneAgente"
            ProvvigioneAgente.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ProvvigioneAgente.DefaultCellStyle.Format = g_FormatoValuta
            ProvvigioneAgente.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
            ProvvigioneAgente.DefaultCellStyle.BackColor = Color.WhiteSmoke
            ProvvigioneAgente.Width = 100
            '------------------------------------------
            'L' ordine di visualizzazione è quello de codice sotto
            '------------------------------------------

            GrigliaDettaglio.Columns.Insert(0, Codice)
            GrigliaDettaglio.Columns.Insert(1, Descrizione)
            GrigliaDettaglio.Columns.Insert(2, Qta)
            GrigliaDettaglio.Columns.Insert(3, PrezzoUnitario)
            GrigliaDettaglio.Columns.Insert(4, Sconto)
            GrigliaDettaglio.Columns.Insert(5, Importo)
            GrigliaDettaglio.Columns.Insert(6, PercentualeProvvigioneAgente)
            GrigliaDettaglio.Columns.Insert(7, ProvvigioneAgente)

            GrigliaDettaglio.DataSource = DataSetLetto.Tables("TabellaRighe").DefaultView

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            GoTo USCITA
        End Try

USCITA:

        ' As in the net version, this covers the eight columns just inserted and keeps rows in
        ' Indice order.
        For Colonna = 0 To 7
            GrigliaDettaglio.Columns(Colonna).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        GrigliaDettaglio.Visible = True
        GrigliaDettaglio.ClearSelection()
    End Sub

    Private Sub GrigliaDettaglio_Click(sender As Object, e As EventArgs) Handles GrigliaDettaglio.Click
        ' Every click clears the selection, so no cell or row stays highlighted in the grid.
        GrigliaDettaglio.ClearSelection()
    End Sub

    Private Sub Esporta_Click(sender As Object, e As EventArgs) Handles Esporta.Click
        ' The button only hands off to EsportaExcel and passes along no grid state or document
        ' index.
        EsportaExcel()
    End Sub


End Class
