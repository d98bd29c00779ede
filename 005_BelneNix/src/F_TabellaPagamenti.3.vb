' Loads the payment terms from MySQL into a grid, mirrors the selected row into the edit fields,
' and deletes a term through the icon column or the Delete key. AggiornaGriglia builds 26 columns
' by hand and binds them to a grouped query, where the last column marks terms already used by
' documents. It shows only code, description, active flag and the icon, then restores a saved
' sort. Griglia_Click reads cells by fixed position, so its indexes must follow the insertion
' order in AggiornaGriglia. The NoGrigliaClick and NoSelectionChangeGriglia flags gate the click
' and selection handlers. Sorting by header is stored by SalvaOrdinamentoGriglia and read back by
' CaricaOrdinamentoGriglia at the next rebuild.
Imports MySql.Data.MySqlClient
Partial Public Class F_TabellaPagamenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the grid from scratch on every call: old binding and columns are dropped, new
    ''' columns are inserted at fixed positions 0–25, and the DataView from the query is bound to
    ''' them.
    ''' </summary>
    Sub AggiornaGriglia()
        ' The grid stays hidden during the rebuild. Clearing DataSource and setting ColumnCount to
        ' 0 removes the previous columns, so the Insert calls below always start from an empty
        ' grid.
        Griglia.Visible = False
        Griglia.DataSource = Nothing
        Griglia.RowCount = 1
        Griglia.CurrentCell = Nothing
        Griglia.ColumnCount = 0
        Griglia.Refresh()
        ' With auto-generation off, binding adds no columns of its own. Each inserted column is
        ' filled through its DataPropertyName matching an alias in the query.
        Griglia.AutoGenerateColumns = False
        Dim Sql As String
        Dim IndiceColonna As Integer
        ' The LEFT JOIN yields one row per document that uses the payment code, and GROUP BY
        ' Indice folds them back to one row per payment term. The MIN over the term's own fields
        ' returns their single value. MIN(NumeroDocumento) is NULL when no document uses the code,
        ' otherwise the lowest document number. For example, a term used by documents 12 and 40
        ' gives 12.
        Sql = "Select MIN(TabellaPagamenti.Indice) as Indice, MIN(Codice) as Codice, MIN(Descrizione) as Descrizione, MIN(Attivo) as Attivo, MIN(NumeroRate) as NumeroRate, MIN(MesiPrimaRata) as MesiPrimaRata, MIN(MesiPrimaRataPiuGiorni) as MesiPrimaRataPiuGiorni, MIN(MesiTraRate) as MesiTraRate, MIN(MesiTraRatePiuGiorni) as MesiTraRatePiuGiorni, MIN(RipartizioneIva) as RipartizioneIva, MIN(DecorrenzaPrimaRata) as DecorrenzaPrimaRata, MIN(DecorrenzaPrimaRataPiuGiorni) as DecorrenzaPrimaRataPiuGiorni, MIN(ImpostaDocumentoComePagato) as ImpostaDocumentoComePagato, MIN(TipoRiba) as TipoRiba, MIN(TipoBonificoBancario) as TipoBonificoBancario, MIN(Conto) as Conto, MIN(CodicePerFatturaPA) as CodicePerFatturaPA, MIN(TabellaPagamenti.DescrizioneSpeseIncasso) as DescrizioneSpeseIncasso, MIN(TabellaPagamenti.ImportoSpeseIncasso) as ImportoSpeseIncasso, MIN(TabellaPagamenti.CodiceIvaSpeseIncasso) as CodiceIvaSpeseIncasso, MIN(RateDiAgosto) as RateDiAgosto, MIN(GiorniPosticipaAgosto) as GiorniPosticipaAgosto, MIN(RateDiDicembre) as RateDiDicembre, MIN(GiorniPosticipaDicembre) as GiorniPosticipaDicembre, MIN(NumeroDocumento) as NumeroDocumento From TabellaPagamenti LEFT OUTER JOIN TabellaDocumenti ON TabellaDocumenti.CodicePagamento = TabellaPagamenti.Codice GROUP BY TabellaPagamenti.Indice "
        Try
            ' The variable numbers do not match grid positions. Only the Insert calls below decide
            ' the order. Column 1 is the checkbox for Attivo, and column 19 is the image column
            ' used as the delete button.
            Dim MydataGridViewColumn1 As New DataGridViewCheckBoxColumn
            Dim MydataGridViewColumn2 As New DataGridViewTextBoxColumn
            Dim MydataGridViewColumn3 As New DataGridViewTextBoxColumn
            Dim MydataGridViewColumn4 As New DataGridViewTextBoxColumn
            Dim MydataGridViewColumn5 As New DataGridViewTextBoxColumn
            Dim MydataGridViewColumn6 As New DataGridViewTextBoxColumn
            Dim MydataGridViewColumn7 As New DataGridViewTextBoxColumn
            Dim MydataGridViewColumn8 As New DataGridViewTextBoxColumn
            Dim MydataGridViewColumn9 As New DataGridViewTextBoxColumn
            Dim MydataGridViewColumn10 As New DataGridViewTextBoxColumn
            Dim MydataGridViewColumn11 As New DataGridViewTextBoxColumn
            Dim MydataGridViewColumn12 As New DataGridViewTextBoxColumn
            Dim MydataGridViewColumn13 As New DataGridViewTextBoxColumn
            Dim MydataGridViewColumn14 As New DataGridViewTextBoxColumn
            Dim MydataGridViewColumn15 As New DataGridViewTextBoxColumn
            Dim MydataGridViewColumn16 As New DataGridViewTextBoxColumn
            Dim MydataGridViewColumn17 As New DataGridViewTextBoxColumn
            Dim MydataGridViewColumn18 As New DataGridViewTextBoxColumn
            Dim MydataGridViewColumn19 As New DataGridViewImageColumn
            Dim MydataGridViewColumn20 As New DataGridViewTextBoxColumn
            Dim MydataGridViewColumn21 As New DataGridViewTextBoxColumn
            Dim MydataGridViewColumn22 As New DataGridViewTextBoxColumn
            Dim MydataGridViewColumn23 As New DataGridViewTextBoxColumn
            Dim MydataGridViewColumn24 As New DataGridViewTextBoxColumn
            Dim MydataGridViewColumn25 As New DataGridViewTextBoxColumn
            Dim MydataGridViewColumn26 As New DataGridViewTextBoxColumn
            Dim Ds As New DataSet
            Dim SqlComm As New MySqlDataAdapter(Sql, ConnessioneDB)
            ' Any connection or SQL error raised here skips the column setup and binding and goes
            ' to the Catch.
            SqlComm.Fill(Ds, "TabellaPagamenti")
            MydataGridViewColumn2.DataPropertyName = "Indice"
            MydataGridViewColumn2.HeaderText = "Indice"
            MydataGridViewColumn2.Name = "Indice"
            IndiceColonna = 1
            MydataGridViewColumn3.DataPropertyName = "Codice"
            MydataGridViewColumn3.HeaderText = "Codice"
            MydataGridViewColumn3.Name = "Codice"
            MydataGridViewColumn3.Width = 80
            MydataGridViewColumn4.DataPropertyName = "Descrizione"
            MydataGridViewColumn4.HeaderText = "Descrizione"
            MydataGridViewColumn4.Name = "Descrizione"
            MydataGridViewColumn4.Width = 100
            ' Fill mode lets the description take whatever width the other visible columns leave.
            MydataGridViewColumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
            MydataGridViewColumn1.DataPropertyName = "Attivo"
            MydataGridViewColumn1.HeaderText = "Attivo"
            MydataGridViewColumn1.Name = "Attivo"
            MydataGridViewColumn1.Width = 50
            MydataGridViewColumn25.DataPropertyName = "NumeroRate"
            MydataGridViewColumn25.HeaderText = "NumeroRate"
            MydataGridViewColumn25.Name = "NumeroRate"
            MydataGridViewColumn25.Width = 100
            MydataGridViewColumn22.DataPropertyName = "MesiPrimaRata"
            MydataGridViewColumn22.HeaderText = "MesiPrimaRata"
            MydataGridViewColumn22.Name = "MesiPrimaRata"
            MydataGridViewColumn22.Width = 100
            MydataGridViewColumn23.DataPropertyName = "MesiPrimaRataPiuGiorni"
            MydataGridViewColumn23.HeaderText = "MesiPrimaRataPiuGiorni"
            MydataGridViewColumn23.Name = "MesiPrimaRataPiuGiorni"
            MydataGridViewColumn23.Width = 100
            MydataGridViewColumn24.DataPropertyName = "MesiTraRate"
            MydataGridViewColumn24.HeaderText = "MesiTraRate"
            MydataGridViewColumn24.Name = "MesiTraRate"
            MydataGridViewColumn24.Width = 100
            MydataGridViewColumn26.DataPropertyName = "MesiTraRatePiuGiorni"
            MydataGridViewColumn26.HeaderText = "MesiTraRatePiuGiorni"
            MydataGridViewColumn26.Name = "MesiTraRatePiuGiorni"
            MydataGridViewColumn26.Width = 100
            MydataGridViewColumn18.DataPropertyName = "RipartizioneIva"
            MydataGridViewColumn18.HeaderText = "RipartizioneIva"
            MydataGridViewColumn18.Name = "RipartizioneIva"
            MydataGridViewColumn18.Width = 100
            MydataGridViewColumn11.DataPropertyName = "DecorrenzaPrimaRata"
            MydataGridViewColumn11.HeaderText = "DecorrenzaPrimaRata"
            MydataGridViewColumn11.Name = "DecorrenzaPrimaRata"
            MydataGridViewColumn11.Width = 100
            MydataGridViewColumn12.DataPropertyName = "DecorrenzaPrimaRataPiuGiorni"
            MydataGridViewColumn12.HeaderText = "DecorrenzaPrimaRataPiuGiorni"
            MydataGridViewColumn12.Name = "DecorrenzaPrimaRataPiuGiorni"
            MydataGridViewColumn12.Width = 100
            MydataGridViewColumn13.DataPropertyName = "ImpostaDocumentoComePagato"
            MydataGridViewColumn13.HeaderText = "ImpostaDocumentoComePagato"
            MydataGridViewColumn13.Name = "ImpostaDocumentoComePagato"
            MydataGridViewColumn13.Width = 100
            MydataGridViewColumn14.DataPropertyName = "TipoRiba"
            MydataGridViewColumn14.HeaderText = "TipoRiba"
            MydataGridViewColumn14.Name = "TipoRiba"
            MydataGridViewColumn14.Width = 100
            MydataGridViewColumn15.DataPropertyName = "TipoBonificoBancario"
            MydataGridViewColumn15.HeaderText = "TipoBonificoBancario"
            MydataGridViewColumn15.Name = "TipoBonificoBancario"
            MydataGridViewColumn15.Width = 100
            MydataGridViewColumn16.DataPropertyName = "Conto"
            MydataGridViewColumn16.HeaderText = "Conto"
            MydataGridViewColumn16.Name = "Conto"
            MydataGridViewColumn16.Width = 100
            MydataGridViewColumn17.DataPropertyName = "CodicePerFatturaPA"
            MydataGridViewColumn17.HeaderText = "CodicePerFatturaPA"
            MydataGridViewColumn17.Name = "CodicePerFatturaPA"
            MydataGridViewColumn17.Width = 100
            ' The image column is unbound: every row shows the picture of PulsantePerImmagine.
            ' Clicks on it are caught by column index 17 in Griglia_Click.
            MydataGridViewColumn19.Image = PulsantePerImmagine.Image
            MydataGridViewColumn19.DataPropertyName = ""
            MydataGridViewColumn19.HeaderText = ""
            MydataGridViewColumn19.Name = ""
            MydataGridViewColumn19.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
            MydataGridViewColumn19.Width = 30
            MydataGridViewColumn5.DataPropertyName = "DescrizioneSpeseIncasso"
            MydataGridViewColumn5.HeaderText = "DescrizioneSpeseIncasso"
            MydataGridViewColumn5.Name = "DescrizioneSpeseIncasso"
            MydataGridViewColumn5.Width = 100
            MydataGridViewColumn6.DataPropertyName = "ImportoSpeseIncasso"
            MydataGridViewColumn6.HeaderText = "ImportoSpeseIncasso"
            MydataGridViewColumn6.Name = "ImportoSpeseIncasso"
            MydataGridViewColumn6.Width = 100
            MydataGridViewColumn7.DataPropertyName = "CodiceIvaSpeseIncasso"
            MydataGridViewColumn7.HeaderText = "CodiceIvaSpeseIncasso"
            MydataGridViewColumn7.Name = "CodiceIvaSpeseIncasso"
            MydataGridViewColumn7.Width = 100
            MydataGridViewColumn8.DataPropertyName = "RateDiAgosto"
            MydataGridViewColumn8.HeaderText = "RateDiAgosto"
            MydataGridViewColumn8.Name = "RateDiAgosto"
            MydataGridViewColumn8.Width = 100
            MydataGridViewColumn9.DataPropertyName = "GiorniPosticipaAgosto"
            MydataGridViewColumn9.HeaderText = "GiorniPosticipaAgosto"
            MydataGridViewColumn9.Name = "GiorniPosticipaAgosto"
            MydataGridViewColumn9.Width = 100
            MydataGridViewColumn10.DataPropertyName = "RateDiDicembre"
            MydataGridViewColumn10.HeaderText = "RateDiDicembre"
            MydataGridViewColumn10.Name = "RateDiDicembre"
            MydataGridViewColumn10.Width = 100
            MydataGridViewColumn21.DataPropertyName = "GiorniPosticipaDicembre"
            MydataGridViewColumn21.HeaderText = "GiorniPosticipaDicembre"
            MydataGridViewColumn21.Name = "GiorniPosticipaDicembre"
            MydataGridViewColumn21.Width = 100
            MydataGridViewColumn20.DataPropertyName = "NumeroDocumento"
            MydataGridViewColumn20.HeaderText = "NumeroDocumento"
            MydataGridViewColumn20.Name = "NumeroDocumento"
            MydataGridViewColumn20.Width = 100


            ' These positions are what Griglia_Click, the visibility lines and the column-17
            ' checks rely on. Moving a column means updating every one of those indexes.
            Griglia.Columns.Insert(0, MydataGridViewColumn2)
            Griglia.Columns.Insert(1, MydataGridViewColumn3)
            Griglia.Columns.Insert(2, MydataGridViewColumn4)
            Griglia.Columns.Insert(3, MydataGridViewColumn1)
            Griglia.Columns.Insert(4, MydataGridViewColumn25)
            Griglia.Columns.Insert(5, MydataGridViewColumn22)
            Griglia.Columns.Insert(6, MydataGridViewColumn23)
            Griglia.Columns.Insert(7, MydataGridViewColumn24)
            Griglia.Columns.Insert(8, MydataGridViewColumn26)
            Griglia.Columns.Insert(9, MydataGridViewColumn18)
            Griglia.Columns.Insert(10, MydataGridViewColumn11)
            Griglia.Columns.Insert(11, MydataGridViewColumn12)
            Griglia.Columns.Insert(12, MydataGridViewColumn13)
            Griglia.Columns.Insert(13, MydataGridViewColumn14)
            Griglia.Columns.Insert(14, MydataGridViewColumn15)
            Griglia.Columns.Insert(15, MydataGridViewColumn16)
            Griglia.Columns.Insert(16, MydataGridViewColumn17)
            Griglia.Columns.Insert(17, MydataGridViewColumn19)
            Griglia.Columns.Insert(18, MydataGridViewColumn5)
            Griglia.Columns.Insert(19, MydataGridViewColumn6)
            Griglia.Columns.Insert(20, MydataGridViewColumn7)
            Griglia.Columns.Insert(21, MydataGridViewColumn8)
            Griglia.Columns.Insert(22, MydataGridViewColumn9)
            Griglia.Columns.Insert(23, MydataGridViewColumn10)
            Griglia.Columns.Insert(24, MydataGridViewColumn21)
            Griglia.Columns.Insert(25, MydataGridViewColumn20)

            ' Binding the table's DefaultView lets Griglia.Sort reorder the rows without another
            ' query.
            Griglia.DataSource = Ds.Tables("TabellaPagamenti").DefaultView
        Catch ex As Exception
            ' The error is only shown; execution continues to the column settings after the Try.
            MessageBox.Show(ex.Message)
        Finally

        End Try

        ' Only positions 1, 2, 3 and 17 stay visible (code, description, active flag and icon).
        ' The hidden cells still carry the values Griglia_Click copies into the fields.
        Griglia.Columns(0).Visible = False
        Griglia.Columns(4).Visible = False
        Griglia.Columns(5).Visible = False
        Griglia.Columns(6).Visible = False
        Griglia.Columns(7).Visible = False
        Griglia.Columns(8).Visible = False
        Griglia.Columns(9).Visible = False
        Griglia.Columns(10).Visible = False
        Griglia.Columns(11).Visible = False
        Griglia.Columns(12).Visible = False
        Griglia.Columns(13).Visible = False
        Griglia.Columns(14).Visible = False
        Griglia.Columns(15).Visible = False
        Griglia.Columns(16).Visible = False
        Griglia.Columns(18).Visible = False
        Griglia.Columns(19).Visible = False
        Griglia.Columns(20).Visible = False
        Griglia.Columns(21).Visible = False
        Griglia.Columns(22).Visible = False
        Griglia.Columns(23).Visible = False
        Griglia.Columns(24).Visible = False
        Griglia.Columns(25).Visible = False

        ' The checkbox and icon columns cannot be sorted by clicking their headers.
        Griglia.Columns(3).SortMode = DataGridViewColumnSortMode.NotSortable
        Griglia.Columns(17).SortMode = DataGridViewColumnSortMode.NotSortable
        ' The saved column index and direction come from the values SalvaOrdinamentoGriglia
        ' stored. An order stored as 0 or 1 matches ascending or descending ListSortDirection.
        Griglia.Sort(Griglia.Columns(CaricaOrdinamentoGriglia(Me.Name, Griglia.Name, "Colonna")), CaricaOrdinamentoGriglia(Me.Name, Griglia.Name, "Ordinamento"))

        Griglia.Visible = True
        ' The flag is cleared before ClearSelection, so the selection change that follows goes
        ' through Griglia_SelectionChanged.
        NoSelectionChangeGriglia = False
        Griglia.ClearSelection()
    End Sub
    ''' <summary>
    ''' Resets the edit panel for a new entry: active, one instalment, VAT on all instalments,
    ''' counting from the invoice date. It re-enables the controls Griglia_Click locks for terms in
    ''' use. With On Error Resume Next, a failing assignment is skipped and the rest still run.
    ''' </summary>
    Sub PulisciCampi()
        On Error Resume Next

        IndicePagamento.Text = ""
        Codice.Enabled = True
        Descrizione.Enabled = True
        Codice.Text = ""
        Descrizione.Text = ""
        Attivo.Checked = True
        NumeroRate.Text = "1"
        MesiPrimaRata.Text = ""
        MesiPrimaRataPiuGiorni.Text = ""
        MesiTraRate.Text = ""
        MesiTraRatePiuGiorni.Text = ""
        RipartizioneIva.Text = "Iva su tutte le rate"
        DecorrenzaPrimaRata.Text = "Data fattura"
        DecorrenzaPrimaRataPiuGiorni.Text = ""
        ImpostaDocumentoComePagato.Checked = False
        TipoRiba.Checked = False
        TipoBonificoBancario.Checked = False
        Conto.Text = ""
        CodicePerFatturaPA.Text = ""
        DescrizioneSpeseIncasso.Text = ""
        ImportoSpeseIncasso.Text = ""
        CodiceIvaSpeseIncasso.Text = ""
        RateDiAgosto.Text = ""
        RateDiDicembre.Text = ""
        GiorniPosticipaAgosto.Text = ""
        GiorniPosticipaDicembre.Text = ""
        TipoRiba.Enabled = True
        TipoBonificoBancario.Enabled = True
        GroupBox3.Enabled = True
        GroupBox5.Enabled = True
        Inserisci.Enabled = True

        Griglia.ClearSelection()
        Scadenze.Items.Clear()
        Codice.Focus()

        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Copies the current row into the fields by cell position. It exits when nothing is selected
    ''' or the grid has at most one column, meaning it has not been built yet.
    ''' </summary>
    Private Sub Griglia_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Griglia.Click
        On Error Resume Next
        If Griglia.SelectedRows.Count = 0 Or Griglia.ColumnCount <= 1 Then Exit Sub
        ' NoGrigliaClick is set after an icon-click delete attempt. Until a new MouseDown clears
        ' it, a click only deselects.
        If NoGrigliaClick = True Then
            Griglia.ClearSelection()
            Exit Sub
        End If

        IndicePagamento.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(0).FormattedValue
        Codice.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(1).FormattedValue
        Descrizione.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(2).FormattedValue
        ' Val of the formatted cell decides the checkbox: 0 or empty gives unchecked, anything
        ' else checked.
        Attivo.Checked = IIf(Val(Griglia.Rows(Griglia.CurrentRow.Index).Cells(3).FormattedValue) = 0, 0, 1)
        NumeroRate.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(4).FormattedValue
        MesiPrimaRata.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(5).FormattedValue
        MesiPrimaRataPiuGiorni.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(6).FormattedValue
        MesiTraRate.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(7).FormattedValue
        MesiTraRatePiuGiorni.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(8).FormattedValue
        RipartizioneIva.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(9).FormattedValue
        DecorrenzaPrimaRata.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(10).FormattedValue
        DecorrenzaPrimaRataPiuGiorni.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(11).FormattedValue
        ImpostaDocumentoComePagato.Checked = IIf(Val(Griglia.Rows(Griglia.CurrentRow.Index).Cells(12).FormattedValue) = 0, 0, 1)
        TipoRiba.Checked = IIf(Val(Griglia.Rows(Griglia.CurrentRow.Index).Cells(13).FormattedValue) = 0, 0, 1)
        TipoBonificoBancario.Checked = IIf(Val(Griglia.Rows(Griglia.CurrentRow.Index).Cells(14).FormattedValue) = 0, 0, 1)
        Conto.Text = ""
        Conto.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(15).FormattedValue
        CodicePerFatturaPA.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(16).FormattedValue
        DescrizioneSpeseIncasso.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(18).FormattedValue
        ' The amount is converted to a number and shown with g_DecimaliValuta decimals. The next
        ' line blanks it when it is zero.
        ImportoSpeseIncasso.Text = FormatNumber(ConvertiInNumeroPerDB(Griglia.Rows(Griglia.CurrentRow.Index).Cells(19).FormattedValue), g_DecimaliValuta)
        CodiceIvaSpeseIncasso.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(20).FormattedValue
        If ConvertiInNumeroPerDB(ImportoSpeseIncasso.Text) = 0 Then ImportoSpeseIncasso.Text = ""
        RateDiAgosto.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(21).FormattedValue
        GiorniPosticipaAgosto.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(22).FormattedValue
        RateDiDicembre.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(23).FormattedValue
        GiorniPosticipaDicembre.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(24).FormattedValue
        ColoraSpeseIncasso()

        ' Zero and empty database values both show as blank fields. For example, MesiTraRate "0"
        ' becomes "".
        If Val(NumeroRate.Text) = 0 Then NumeroRate.Text = ""
        If Val(MesiPrimaRata.Text) = 0 Then MesiPrimaRata.Text = ""
        If Val(MesiPrimaRataPiuGiorni.Text) = 0 Then MesiPrimaRataPiuGiorni.Text = ""
        If Val(MesiTraRate.Text) = 0 Then MesiTraRate.Text = ""
        If Val(MesiTraRatePiuGiorni.Text) = 0 Then MesiTraRatePiuGiorni.Text = ""
        If Val(DecorrenzaPrimaRataPiuGiorni.Text) = 0 Then DecorrenzaPrimaRataPiuGiorni.Text = ""
        If Val(GiorniPosticipaAgosto.Text) = 0 Then GiorniPosticipaAgosto.Text = ""
        If Val(GiorniPosticipaDicembre.Text) = 0 Then GiorniPosticipaDicembre.Text = ""
        ' Cell 25 holds MIN(NumeroDocumento), so a value above 0 on a saved term (Indice not 0)
        ' means documents use it. The code, RiBa and bank-transfer flags and GroupBox5 are then
        ' locked, and no icon delete is attempted.
        If ConvertiInNumeroPerDB(Griglia.Rows(Griglia.CurrentRow.Index).Cells(25).FormattedValue) > 0 And Val(IndicePagamento.Text) <> 0 Then
            TipoRiba.Enabled = False
            TipoBonificoBancario.Enabled = False
            Codice.Enabled = False
            GroupBox5.Enabled = False
        Else
            TipoRiba.Enabled = True
            TipoBonificoBancario.Enabled = True
            Codice.Enabled = True
            GroupBox5.Enabled = True
            NoGrigliaClick = False
            ' Position 17 is the icon column. A click there deletes the term through
            ' CancellaPagamento unless cell 25 shows documents using it.
            If Griglia.CurrentCellAddress.X = 17 Then
                If ConvertiInNumeroPerDB(Griglia.Rows(Griglia.CurrentRow.Index).Cells(25).FormattedValue) > 0 Then
                    MsgBox("Attenzione esistono documenti con questo tipo di pagamento, impossibile eliminare!", MsgBoxStyle.Critical)
                Else
                    CancellaPagamento()
                End If
                ' Setting the flag makes any further Click without a new mouse press only clear
                ' the selection.
                NoGrigliaClick = True
            End If
        End If
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Leaving a cell restores the cursor that CellMouseMove may have set to a hand.
    ''' </summary>
    Private Sub Griglia_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Griglia.CellMouseLeave
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The hand cursor marks the icon column at position 17 as clickable.
    ''' </summary>
    Private Sub Griglia_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Griglia.CellMouseMove
        If e.ColumnIndex = 17 Then
            Cursor = Cursors.Hand
        Else
            Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' A real mouse press re-arms Griglia_Click after the flag was set by an icon click.
    ''' </summary>
    Private Sub Griglia_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Griglia.MouseDown
        NoGrigliaClick = False
    End Sub

    ''' <summary>
    ''' Keys.Escape equals the ASCII code of Escape (27), so comparing it with Asc(KeyChar) catches
    ''' the key. Escape clears the fields and the selection.
    ''' </summary>
    Private Sub Griglia_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Griglia.KeyPress
        Dim Tasto As Short
        Tasto = Asc(e.KeyChar)
        Select Case Tasto
            Case Keys.Escape
                PulisciCampi()
        End Select
    End Sub

    ''' <summary>
    ''' When the rebuild flag is set, selection events are ignored. With a row selected,
    ''' Griglia_Click is passed to ClickDaSelezione. With none selected, the fields are cleared
    ''' unless SelezioneInSpostamento returns True.
    ''' </summary>
    Private Sub Griglia_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Griglia.SelectionChanged
        If NoSelectionChangeGriglia = True Then Exit Sub
        If Griglia.SelectedRows.Count > 0 Then
            ClickDaSelezione(Griglia, Sub() Griglia_Click("", AcceptButton))
        ElseIf Not SelezioneInSpostamento(Griglia) Then
            PulisciCampi()
        End If
    End Sub

    ''' <summary>
    ''' Suppressing Enter keeps the grid from moving to the next row. Delete calls CancellaPagamento
    ''' directly.
    ''' </summary>
    Private Sub Griglia_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Griglia.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If
        If e.KeyCode = Keys.Delete Then
            CancellaPagamento()
        End If
    End Sub

    ''' <summary>
    ''' Clicking a header clears the fields and stores the grid's sort column and direction.
    ''' </summary>
    Private Sub Griglia_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Griglia.ColumnHeaderMouseClick
        PulisciCampi()
        SalvaOrdinamentoGriglia(Me.Name, Griglia.Name, e.ColumnIndex)
    End Sub
    ''' <summary>
    ''' Keeps one TabellaOrdinamentoGriglia row per form and grid, inserting it the first time and
    ''' updating it afterwards. The column index and order are written into the SQL text, while the
    ''' names go in as parameters.
    ''' </summary>
    Sub SalvaOrdinamentoGriglia(ByVal NomeForm As String, ByVal NomeGriglia As String, ByVal NumeroColonnaCliccata As Integer)
        Dim Comando As MySqlCommand = New MySqlCommand
        Dim Leggi As MySqlDataReader

        g_Comando = "Select Indice from TabellaOrdinamentoGriglia WHERE Form = @Form and Griglia = @Griglia"
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Comando.Parameters.AddWithValue("@Form", NomeForm)
        Comando.Parameters.AddWithValue("@Griglia", NomeGriglia)
        Leggi = Comando.ExecuteReader
        ' Only one row is read: HasRows alone decides between INSERT and UPDATE.
        Leggi.Read()
        If Not Leggi.HasRows Then
            g_Comando = "INSERT INTO TabellaOrdinamentoGriglia (Form,Griglia,Colonna,NomeColonnaDB,Ordinamento) "
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "@Form,"
            g_Comando = g_Comando & "@Griglia,"
            ' Columns(...).DataGridView is the grid itself, so the saved index is the sorted
            ' column, whichever header was clicked.
            g_Comando = g_Comando & "" & Val(Griglia.Columns(NumeroColonnaCliccata).DataGridView.SortedColumn.Index) & ","
            g_Comando = g_Comando & "@NomeColonnaDB,"
            ' SortOrder minus 1 maps Ascending (1) to 0 and Descending (2) to 1, the
            ' ListSortDirection values AggiornaGriglia passes to Sort. An unsorted grid (None, 0)
            ' would store -1.
            g_Comando = g_Comando & "" & Val(Griglia.Columns(NumeroColonnaCliccata).DataGridView.SortOrder) - 1 & ""
            g_Comando = g_Comando & ")"
        Else
            g_Comando = "UPDATE TabellaOrdinamentoGriglia SET "
            g_Comando = g_Comando & "Form = @Form, "
            g_Comando = g_Comando & "Griglia = @Griglia, "
            g_Comando = g_Comando & "Colonna = " & Val(Griglia.Columns(NumeroColonnaCliccata).DataGridView.SortedColumn.Index) & ", "
            g_Comando = g_Comando & "NomeColonnaDB = @NomeColonnaDB, "
            g_Comando = g_Comando & "Ordinamento = " & Val(Griglia.Columns(NumeroColonnaCliccata).DataGridView.SortOrder) - 1 & " "
            g_Comando = g_Comando & "WHERE Form = @Form and Griglia = @Griglia"
        End If

        ' The reader must be closed before the same connection runs the INSERT or UPDATE.
        Leggi.Close()

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        ' @Form and @Griglia are still on the command from the SELECT. Only @NomeColonnaDB is
        ' added, taken from the clicked column's DataPropertyName.
        Comando.Parameters.AddWithValue("@NomeColonnaDB", Griglia.Columns(NumeroColonnaCliccata).DataPropertyName)
        Comando.ExecuteNonQuery()

        Comando.Dispose()
    End Sub

    ''' <summary>
    ''' Enter moves focus to Descrizione. Marking the key as handled stops the Enter character from
    ''' reaching the text box.
    ''' </summary>
    Private Sub Codice_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Codice.KeyPress
        Dim Tasto As Short
        Tasto = Asc(e.KeyChar)
        Select Case Tasto
            Case Keys.Enter
                Descrizione.Focus()
        End Select
        Dim KeyAscii As Integer = Convert.ToInt32(e.KeyChar)
        If KeyAscii = Keys.Enter Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus on to NumeroRate and is marked handled in the same way.
    ''' </summary>
    Private Sub Descrizione_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Descrizione.KeyPress
        Dim Tasto As Short
        Tasto = Asc(e.KeyChar)
        Select Case Tasto
            Case Keys.Enter
                NumeroRate.Focus()
        End Select
        Dim KeyAscii As Integer = Convert.ToInt32(e.KeyChar)
        If KeyAscii = Keys.Enter Then
            e.Handled = True
        End If
    End Sub

End Class
