' Lists service sheets from TabellaSchedaAssistenza in GrigliaDocumenti, filtered by the form's
' fields, and keeps a second grid, GrigliaDocumentiDaRaggruppare, with no data binding; its rows
' can be removed one at a time by clicking the image column. It also fills the target-document
' fields. Choosing a code in CodiceDocumentoArrivo syncs DocArrivo, reads type, numbering group
' and series from the in-memory TabellaTipologieDocumenti, then proposes the next number from
' TabellaDocumenti. EsistenzaDocumentoDaCreareInTrasformazione checks whether that code, number,
' series and year already exist. Both grid builders recreate every column, so the hidden and
' clickable columns are addressed by fixed indexes that depend on the order columns are inserted.
Partial Public Class F_RaggruppamentoDocumenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the sheet grid from scratch on each call. The grid is hidden, unbound and stripped
    ''' of its columns, and a parameterised query is built from the filter fields. The grid is then
    ''' refilled and shown again.
    ''' </summary>
    Public Sub AggiornaGrigliaInterventi()
        GrigliaDocumenti.Visible = False
        GrigliaDocumenti.DataSource = Nothing
        GrigliaDocumenti.RowCount = 1
        ' Under Mono removing columns below a current cell fails: the cell is released first.
        GrigliaDocumenti.CurrentCell = Nothing
        GrigliaDocumenti.ColumnCount = 0
        GrigliaDocumenti.Refresh()
        ' Without this, binding the DataView would add a column for every table field next to the
        ' ones inserted below.
        GrigliaDocumenti.AutoGenerateColumns = False

        Dim ComandoSql As New MySql.Data.MySqlClient.MySqlCommand
        Dim StringaSql As String
        ' The start-code condition is always present, so every optional filter below can simply
        ' append " and ..." to it.
        StringaSql = "Select * From TabellaSchedaAssistenza WHERE CodiceSchedaAssistenza = @CodiceDocumentoPartenza "
        ComandoSql.Parameters.AddWithValue("@CodiceDocumentoPartenza", CodiceDocumentoPartenza.Text)

        ' The three date branches exclude each other. If both fields pass IsDateCris, a closed
        ' range is used. If only Dal passes, only a lower bound is used, for example Dal valid and
        ' Al empty gives ">= @Dal". If only Al passes, only an upper bound is used. If neither
        ' passes, no date filter is added.
        If IsDateCris(Dal.Text) And (IsDateCris(Al.Text)) Then
            StringaSql = StringaSql & " and DataSchedaAssistenza >= @Dal " & " and DataSchedaAssistenza <= @Al "
            ComandoSql.Parameters.AddWithValue("@Dal", ConvertiInDataPerDBMySQL(DateValue(Dal.Text)))
            ComandoSql.Parameters.AddWithValue("@Al", ConvertiInDataPerDBMySQL(DateValue(Al.Text)))
        End If
        If IsDateCris(Dal.Text) And (Not IsDateCris(Al.Text)) Then
            StringaSql = StringaSql & " and DataSchedaAssistenza >= @Dal "
            ComandoSql.Parameters.AddWithValue("@Dal", ConvertiInDataPerDBMySQL(DateValue(Dal.Text)))
        End If
        If (Not IsDateCris(Dal.Text)) And (IsDateCris(Al.Text)) Then
            StringaSql = StringaSql & " and DataSchedaAssistenza <= @Al "
            ComandoSql.Parameters.AddWithValue("@Al", ConvertiInDataPerDBMySQL(DateValue(Al.Text)))
        End If
        ' Each checkbox adds its clause on its own. With neither checked, invoiced and
        ' non-invoiced sheets are both listed. A NULL in Fatturato counts as not invoiced.
        If SoloFatturati.Checked = True Then
            StringaSql = StringaSql & " and Fatturato = 1"
        End If
        If SoloNonFatturati.Checked = True Then
            StringaSql = StringaSql & " and (Fatturato = 0 or Fatturato IS NULL)"
        End If
        ' The test uses the numeric value of IndiceAnagrafica, so an empty or non-numeric field
        ' (Val gives 0) adds no filter, but the value bound is the text of CodiceAnagrafica.
        If Val(IndiceAnagrafica.Text) <> 0 Then
            StringaSql = StringaSql & " and CodiceAnagrafica = @CodiceAnagrafica "
            ComandoSql.Parameters.AddWithValue("@CodiceAnagrafica", CodiceAnagrafica.Text)
        End If

        ' Each destination field is matched as a substring: the text is wrapped in % on both
        ' sides, so "Ros" matches "Rossi". An empty field adds no clause.
        If RagioneSocialeDestinazione.Text <> "" Then
            StringaSql = StringaSql & " and RagioneSocialeDestinazione like @RagioneSocialeDestinazione "
            ComandoSql.Parameters.AddWithValue("@RagioneSocialeDestinazione", "%" & RagioneSocialeDestinazione.Text & "%")
        End If

        If IndirizzoDestinazione.Text <> "" Then
            StringaSql = StringaSql & " and IndirizzoDestinazione like @IndirizzoDestinazione "
            ComandoSql.Parameters.AddWithValue("@IndirizzoDestinazione", "%" & IndirizzoDestinazione.Text & "%")
        End If

        If CapDestinazione.Text <> "" Then
            StringaSql = StringaSql & " and CapDestinazione like @CapDestinazione "
            ComandoSql.Parameters.AddWithValue("@CapDestinazione", "%" & CapDestinazione.Text & "%")
        End If

        If ComuneDestinazione.Text <> "" Then
            StringaSql = StringaSql & " and ComuneDestinazione like @ComuneDestinazione "
            ComandoSql.Parameters.AddWithValue("@ComuneDestinazione", "%" & ComuneDestinazione.Text & "%")
        End If

        If ProvinciaDestinazione.Text <> "" Then
            StringaSql = StringaSql & " and ProvinciaDestinazione like @ProvinciaDestinazione "
            ComandoSql.Parameters.AddWithValue("@ProvinciaDestinazione", "%" & ProvinciaDestinazione.Text & "%")
        End If

        If StatoDestinazione.Text <> "" Then
            StringaSql = StringaSql & " and StatoDestinazione like @StatoDestinazione "
            ComandoSql.Parameters.AddWithValue("@StatoDestinazione", "%" & StatoDestinazione.Text & "%")
        End If

        If TelefonoDestinazione.Text <> "" Then
            StringaSql = StringaSql & " and TelefonoDestinazione like @TelefonoDestinazione "
            ComandoSql.Parameters.AddWithValue("@TelefonoDestinazione", "%" & TelefonoDestinazione.Text & "%")
        End If

        ' Descending order is the default, used when the stored setting is "Desc" or empty; any
        ' other value gives ascending. The sheet number orders sheets that share the same date.
        If LeggiVarString("F_RaggruppamentoDocumenti_Ordinamento") = "Desc" Or LeggiVarString("F_RaggruppamentoDocumenti_Ordinamento") = "" Then
            StringaSql = StringaSql & " order by DataSchedaAssistenza desc, NumeroSchedaAssistenza Desc "
        Else
            StringaSql = StringaSql & " order by DataSchedaAssistenza, NumeroSchedaAssistenza "
        End If

        ' Any failure while querying or building columns is only shown in a message box. Execution
        ' then carries on to the column settings after the block.
        Try
            Dim NuovoDataSet As System.Data.DataSet
            Dim NuovoDataAdapter As MySql.Data.MySqlClient.MySqlDataAdapter
            NuovoDataSet = New System.Data.DataSet
            ComandoSql.CommandText = StringaSql
            ComandoSql.Connection = ConnessioneDB
            NuovoDataAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter(ComandoSql)
            NuovoDataAdapter.Fill(NuovoDataSet, "TabellaSchedaAssistenza")

            ' Columns are mapped to table fields through DataPropertyName. Name lets a column be
            ' found by name as well as by position.
            Dim COLONNAINDICE As New DataGridViewTextBoxColumn
            COLONNAINDICE.DataPropertyName = "Indice"
            COLONNAINDICE.HeaderText = "Indice"
            COLONNAINDICE.Name = "Indice"
            Dim Posizione As Integer = 1

            ' With UseColumnTextForButtonValue every row shows the same "Apri" caption instead of
            ' a field value.
            Dim COLONNAAPRI As New DataGridViewButtonColumn
            COLONNAAPRI.Text = "Apri"
            COLONNAAPRI.DefaultCellStyle.Font = New Font("Arial", 8.0!, FontStyle.Regular)
            COLONNAAPRI.DataPropertyName = ""
            COLONNAAPRI.UseColumnTextForButtonValue = True
            COLONNAAPRI.HeaderText = ""
            COLONNAAPRI.Name = ""
            COLONNAAPRI.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            COLONNAAPRI.Width = 50

            Dim CodiceSchedaAssistenza As New DataGridViewTextBoxColumn
            CodiceSchedaAssistenza.DataPropertyName = "CodiceSchedaAssistenza"
            CodiceSchedaAssistenza.HeaderText = "Codice"
            CodiceSchedaAssistenza.Name = "CodiceSchedaAssistenza"
            CodiceSchedaAssistenza.Width = 60

            Dim TipoSchedaAssistenza As New DataGridViewTextBoxColumn
            TipoSchedaAssistenza.DataPropertyName = "TipoSchedaAssistenza"
            TipoSchedaAssistenza.HeaderText = "Tipo"
            TipoSchedaAssistenza.Name = "TipoSchedaAssistenza"
            TipoSchedaAssistenza.Width = 140

            Dim NumeroSchedaAssistenza As New DataGridViewTextBoxColumn
            NumeroSchedaAssistenza.DataPropertyName = "NumeroSchedaAssistenza"
            NumeroSchedaAssistenza.HeaderText = "N°"
            NumeroSchedaAssistenza.Name = "NumeroSchedaAssistenza"
            NumeroSchedaAssistenza.Width = 50
            NumeroSchedaAssistenza.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            ' VUOTO and VUOTO2 have an empty DataPropertyName, so no table field feeds them.
            Dim VUOTO As New DataGridViewTextBoxColumn
            VUOTO.DataPropertyName = ""
            VUOTO.HeaderText = ""
            VUOTO.Name = ""
            VUOTO.Width = 50

            Dim DataSchedaAssistenza As New DataGridViewTextBoxColumn
            DataSchedaAssistenza.DataPropertyName = "DataSchedaAssistenza"
            DataSchedaAssistenza.HeaderText = "Data"
            DataSchedaAssistenza.Name = "DataSchedaAssistenza"
            DataSchedaAssistenza.Width = 75

            Dim IndiceCliente As New DataGridViewTextBoxColumn
            IndiceCliente.DataPropertyName = "IndiceAnagrafica"
            IndiceCliente.HeaderText = "IndiceAnagrafica"
            IndiceCliente.Name = "IndiceAnagrafica"
            IndiceCliente.Width = 170

            Dim CodiceCliente As New DataGridViewTextBoxColumn
            CodiceCliente.DataPropertyName = "CodiceAnagrafica"
            CodiceCliente.HeaderText = "Codice"
            CodiceCliente.Name = "CodiceAnagrafica"
            CodiceCliente.Width = 80

            Dim RagioneSociale As New DataGridViewTextBoxColumn
            RagioneSociale.DataPropertyName = "RagioneSociale"
            RagioneSociale.HeaderText = "Ragione Sociale"
            RagioneSociale.Name = "RagioneSociale"
            RagioneSociale.Width = 290
            ' Fill mode makes this column take the grid's spare width, so it grows and shrinks
            ' with the form.
            RagioneSociale.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Dim VUOTO2 As New DataGridViewTextBoxColumn
            VUOTO2.DataPropertyName = ""
            VUOTO2.HeaderText = ""
            VUOTO2.Name = ""
            VUOTO2.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' Right-aligned, bold and formatted with g_FormatoValuta, so any value placed here
            ' displays as currency.
            VUOTO2.DefaultCellStyle.Format = g_FormatoValuta
            VUOTO2.DefaultCellStyle.Font = New Font("Arial", 9.0!, FontStyle.Bold)
            VUOTO2.DefaultCellStyle.BackColor = Color.WhiteSmoke
            VUOTO2.Width = 100


            Dim COLONNAINSERISCI As New DataGridViewButtonColumn
            COLONNAINSERISCI.Text = "Inserisci"
            COLONNAINSERISCI.DefaultCellStyle.Font = New Font("Verdana", 8.0!, FontStyle.Regular)
            COLONNAINSERISCI.DataPropertyName = ""
            COLONNAINSERISCI.UseColumnTextForButtonValue = True
            COLONNAINSERISCI.HeaderText = ""
            COLONNAINSERISCI.Name = ""
            COLONNAINSERISCI.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            COLONNAINSERISCI.Width = 70

            Dim IvaInclusa As New DataGridViewTextBoxColumn
            IvaInclusa.DataPropertyName = "IvaInclusa"
            IvaInclusa.HeaderText = "IvaInclusa"
            IvaInclusa.Name = "IvaInclusa"
            IvaInclusa.Width = 80


            ' Insertion order fixes the indexes used below. 0 is Indice, 1 is Apri, 5 is VUOTO, 7
            ' is IndiceAnagrafica, 10 is VUOTO2 and 12 is IvaInclusa.
            GrigliaDocumenti.Columns.Insert(0, COLONNAINDICE)
            GrigliaDocumenti.Columns.Insert(1, COLONNAAPRI)
            GrigliaDocumenti.Columns.Insert(2, CodiceSchedaAssistenza)
            GrigliaDocumenti.Columns.Insert(3, TipoSchedaAssistenza)
            GrigliaDocumenti.Columns.Insert(4, NumeroSchedaAssistenza)
            GrigliaDocumenti.Columns.Insert(5, VUOTO)
            GrigliaDocumenti.Columns.Insert(6, DataSchedaAssistenza)
            GrigliaDocumenti.Columns.Insert(7, IndiceCliente)
            GrigliaDocumenti.Columns.Insert(8, CodiceCliente)
            GrigliaDocumenti.Columns.Insert(9, RagioneSociale)
            GrigliaDocumenti.Columns.Insert(10, VUOTO2)
            GrigliaDocumenti.Columns.Insert(11, COLONNAINSERISCI)
            GrigliaDocumenti.Columns.Insert(12, IvaInclusa)

            ' Binding happens after the columns exist, so the rows fill the inserted columns
            ' through their DataPropertyName. AutoGenerateColumns is False, so nothing else is
            ' added.
            GrigliaDocumenti.DataSource = NuovoDataSet.Tables("TabellaSchedaAssistenza").DefaultView

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally

        End Try

        ' These columns stay in each row but are not displayed.
        GrigliaDocumenti.Columns(0).Visible = False
        GrigliaDocumenti.Columns(1).Visible = False
        GrigliaDocumenti.Columns(5).Visible = False
        GrigliaDocumenti.Columns(7).Visible = False
        GrigliaDocumenti.Columns(10).Visible = False
        GrigliaDocumenti.Columns(12).Visible = False

        ' Header clicks cannot re-sort the rows, so the grid keeps the ORDER BY chosen in the
        ' query.
        For Posizione As Integer = 0 To GrigliaDocumenti.ColumnCount - 1
            GrigliaDocumenti.Columns(Posizione).SortMode = DataGridViewColumnSortMode.NotSortable
        Next Posizione

        GrigliaDocumenti.Visible = True

        ' Leaves no row highlighted after the reload.
        GrigliaDocumenti.ClearSelection()

    End Sub


    ''' <summary>
    ''' Clears GrigliaDocumentiDaRaggruppare and defines its nine columns without binding any data,
    ''' so every row already in the grid is discarded. CancellazioneMultipla_Click relies on this to
    ''' empty the list.
    ''' </summary>
    Public Sub AggiornaGrigliaDocumentiDaRaggruppare()

        GrigliaDocumentiDaRaggruppare.Visible = False
        GrigliaDocumentiDaRaggruppare.DataSource = Nothing
        GrigliaDocumentiDaRaggruppare.RowCount = 1
        ' Setting ColumnCount to 0 removes the old columns and their rows before the new ones are
        ' inserted.
        ' Under Mono removing columns below a current cell fails: the cell is released first.
        GrigliaDocumentiDaRaggruppare.CurrentCell = Nothing
        GrigliaDocumentiDaRaggruppare.ColumnCount = 0
        GrigliaDocumentiDaRaggruppare.Refresh()

        ' None of these columns has a DataPropertyName; they are plain unbound columns addressed
        ' by position.
        Dim Colonna2 As New DataGridViewTextBoxColumn
        Colonna2.HeaderText = "Indice"
        Colonna2.Width = 50

        Dim Colonna3 As New DataGridViewTextBoxColumn
        Colonna3.HeaderText = "Codice"
        Colonna3.Width = 70

        Dim Colonna4 As New DataGridViewTextBoxColumn
        Colonna4.HeaderText = "Documento"
        Colonna4.Width = 140

        Dim Colonna5 As New DataGridViewTextBoxColumn
        Colonna5.HeaderText = "N°"
        Colonna5.Width = 50
        Colonna5.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter


        Dim Colonna6 As New DataGridViewTextBoxColumn
        Colonna6.HeaderText = "S."
        Colonna6.Width = 30

        Dim Colonna7 As New DataGridViewTextBoxColumn
        Colonna7.HeaderText = "Data"
        Colonna7.Width = 75

        Dim Colonna8 As New DataGridViewTextBoxColumn
        Colonna8.HeaderText = "Ragione Sociale"
        Colonna8.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill


        ' Every cell of this column shows the image taken from the PulsantePerImmagine control. It
        ' sits at index 7, which the click and mouse-move handlers test to act as a remove button.
        Dim PULSANTECARRELLO As New DataGridViewImageColumn
        PULSANTECARRELLO.Image = PulsantePerImmagine.Image
        PULSANTECARRELLO.DataPropertyName = ""
        PULSANTECARRELLO.HeaderText = ""
        PULSANTECARRELLO.Name = ""
        PULSANTECARRELLO.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        PULSANTECARRELLO.Width = 29

        ' Colonna9 goes to index 8 and is hidden below.
        Dim Colonna9 As New DataGridViewTextBoxColumn
        Colonna9.HeaderText = "PrezziIvaInclusa"
        Colonna9.Width = 240


        GrigliaDocumentiDaRaggruppare.Columns.Insert(0, Colonna2)
        GrigliaDocumentiDaRaggruppare.Columns.Insert(1, Colonna3)
        GrigliaDocumentiDaRaggruppare.Columns.Insert(2, Colonna4)
        GrigliaDocumentiDaRaggruppare.Columns.Insert(3, Colonna5)
        GrigliaDocumentiDaRaggruppare.Columns.Insert(4, Colonna6)
        GrigliaDocumentiDaRaggruppare.Columns.Insert(5, Colonna7)
        GrigliaDocumentiDaRaggruppare.Columns.Insert(6, Colonna8)
        GrigliaDocumentiDaRaggruppare.Columns.Insert(7, PULSANTECARRELLO)
        GrigliaDocumentiDaRaggruppare.Columns.Insert(8, Colonna9)


        ' Hides the Indice, Documento and PrezziIvaInclusa columns at indexes 0, 2 and 8.
        GrigliaDocumentiDaRaggruppare.Columns(0).Visible = False
        GrigliaDocumentiDaRaggruppare.Columns(2).Visible = False
        GrigliaDocumentiDaRaggruppare.Columns(8).Visible = False

        Dim Posizione As Integer
        ' Sorting is disabled so rows stay in the order they were added.
        For Posizione = 0 To GrigliaDocumentiDaRaggruppare.ColumnCount - 1
            GrigliaDocumentiDaRaggruppare.Columns(Posizione).SortMode = DataGridViewColumnSortMode.NotSortable
        Next Posizione

        GrigliaDocumentiDaRaggruppare.Visible = True
        GrigliaDocumentiDaRaggruppare.ClearSelection()

    End Sub


    Private Sub CancellazioneMultipla_Click(sender As Object, e As EventArgs) Handles CancellazioneMultipla.Click
        ' Answering No leaves the grid as it is; Yes rebuilds it empty.
        If MsgBox("Attenzione annullare il raggruppamento dei documenti inseriti?", MsgBoxStyle.Question + vbYesNo) = vbNo Then Exit Sub
        AggiornaGrigliaDocumentiDaRaggruppare()

    End Sub

    Private Sub GrigliaDocumentiDaRaggruppare_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles GrigliaDocumentiDaRaggruppare.CellContentClick
        GrigliaDocumentiDaRaggruppare.ClearSelection()
    End Sub

    Private Sub GrigliaDocumentiDaRaggruppare_Click(sender As Object, e As EventArgs) Handles GrigliaDocumentiDaRaggruppare.Click
        ' CurrentCellAddress.X is the column of the current cell after the click. When it is 7,
        ' the image column, the current row is removed; a click anywhere else only clears the
        ' selection.
        If GrigliaDocumentiDaRaggruppare.CurrentCellAddress.X = 7 Then
            GrigliaDocumentiDaRaggruppare.Rows.RemoveAt(GrigliaDocumentiDaRaggruppare.CurrentRow.Index)
        End If
        GrigliaDocumentiDaRaggruppare.ClearSelection()
    End Sub

    Private Sub GrigliaDocumentiDaRaggruppare_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles GrigliaDocumentiDaRaggruppare.CellMouseLeave
        ' Puts back the normal cursor whenever the pointer leaves a cell, so the hand set for
        ' column 7 does not stay on.
        Me.Cursor = Cursors.Default
    End Sub


    Private Sub GrigliaDocumentiDaRaggruppare_CellMouseMove(sender As Object, e As DataGridViewCellMouseEventArgs) Handles GrigliaDocumentiDaRaggruppare.CellMouseMove
        ' Shows a hand over the remove-image column as a sign that it is clickable. Every other
        ' column, and the row header with index -1, gets the default cursor.
        If e.ColumnIndex = 7 Then
            Me.Cursor = Cursors.Hand
        Else
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub GrigliaDocumentiDaRaggruppare_DoubleClick(sender As Object, e As EventArgs) Handles GrigliaDocumentiDaRaggruppare.DoubleClick
    End Sub


    ''' <summary>
    ''' Fills SerieDocumentoArrivo with the Serie of the first TabellaTipologieDocumenti row whose
    ''' Codice equals the selected target code.
    ''' </summary>
    Public Sub CaricaSerieTrasforma()


        ' Clearing first means an unknown code leaves the series empty instead of showing the
        ' previous one.
        SerieDocumentoArrivo.Text = ""

        Dim MioRifDocumento() As System.Data.DataRow
        Dim MioRifDoc As System.Data.DataRow

        ' DataTable.Select returns an array of matching rows, empty when nothing matches. The code
        ' is placed between single quotes in the filter expression.
        MioRifDocumento = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Select("Codice = '" & ConvertiInStringa(CodiceDocumentoArrivo.Text) & "'")

        If MioRifDocumento.Count > 0 Then
            ' Only the first matching row is used; Exit Sub leaves after it.
            For Each MioRifDoc In MioRifDocumento
                SerieDocumentoArrivo.Text = MioRifDoc.Item("Serie")
                Exit Sub
            Next MioRifDoc
        End If

    End Sub

    ''' <summary>
    ''' Copies Documento and Gruppo from the first matching type row. The fields are not cleared
    ''' first, so when no row matches they keep their previous values.
    ''' </summary>
    Public Sub CaricaTipoDocumentoTrasforma()

        Dim MioRifDocumento() As System.Data.DataRow
        Dim MioRifDoc As System.Data.DataRow

        MioRifDocumento = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Select("Codice = '" & ConvertiInStringa(CodiceDocumentoArrivo.Text) & "'")

        If MioRifDocumento.Count > 0 Then
            For Each MioRifDoc In MioRifDocumento
                ' GruppoNumerazioneArrivo decides, in ProponiNumeroDocumentoArrivo, whether
                ' numbering is per code or shared by a group.
                TipoDocumentoArrivo.Text = MioRifDoc.Item("Documento")
                GruppoNumerazioneArrivo.Text = MioRifDoc.Item("Gruppo")
                Exit Sub
            Next MioRifDoc
        End If

    End Sub

    ''' <summary>
    ''' KeyDown and KeyPress are both marked handled, so typing cannot change the series. It is
    ''' meant to be set by CaricaSerieTrasforma.
    ''' </summary>
    Private Sub SerieDocumentoArrivo_KeyDown(sender As Object, e As KeyEventArgs) Handles SerieDocumentoArrivo.KeyDown
        e.Handled = True
    End Sub

    Private Sub SerieDocumentoArrivo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles SerieDocumentoArrivo.KeyPress
        e.Handled = True
    End Sub

    Private Sub CodiceDocumentoArrivo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CodiceDocumentoArrivo.SelectedIndexChanged
        ' Keeps DocArrivo on the same index as the code combo.
        DocArrivo.SelectedIndex = CodiceDocumentoArrivo.SelectedIndex
        ' The order matters here. Type and group must be loaded before the number is proposed,
        ' because ProponiNumeroDocumentoArrivo picks its query from GruppoNumerazioneArrivo.
        CaricaTipoDocumentoTrasforma()
        CaricaSerieTrasforma()
        ProponiNumeroDocumentoArrivo()
    End Sub

    ''' <summary>
    ''' Proposes the next document number for the target type within the year of
    ''' DataDocumentoArrivo. Rows are sorted by NumeroDocumento descending, so the first row holds
    ''' the highest number and the proposal is that number plus one. For example, a highest of 41
    ''' gives 42, and no rows at all gives 1.
    ''' </summary>
    Public Sub ProponiNumeroDocumentoArrivo()

        ' Skipped while NonFareAggiornaGriglia is True.
        If NonFareAggiornaGriglia = True Then Exit Sub

        Dim WCommand As New MySql.Data.MySqlClient.MySqlCommand
        Dim WReadeR As MySql.Data.MySqlClient.MySqlDataReader

        If GruppoNumerazioneArrivo.Text = "" Then
            ' With no group, numbering counts only documents with this exact CodiceDocumento.
            g_Comando = " Select NumeroDocumento FROM TabellaDocumenti WHERE year(DataDocumento) = " & Year(DateValue(DataDocumentoArrivo.Text)) & "  and CodiceDocumento = @CodiceDocumento order by NumeroDocumento desc"
            WCommand.Parameters.AddWithValue("@CodiceDocumento", CodiceDocumentoArrivo.Text)
        Else
            ' With a group, the join finds every document type that shares the group. All of them
            ' then draw from one sequence, so the highest number among all of them is used.
            g_Comando = " Select NumeroDocumento FROM TabellaDocumenti LEFT JOIN TabellaTipiDiDocumenti ON TabellaTipiDiDocumenti.Codice = TabellaDocumenti.CodiceDocumento  WHERE TabellaTipiDiDocumenti.Gruppo = @Gruppo and year(TabellaDocumenti.DataDocumento) = " & Year(DateValue(DataDocumentoArrivo.Text)) & "  order by TabellaDocumenti.NumeroDocumento desc"
            WCommand.Parameters.AddWithValue("@Gruppo", GruppoNumerazioneArrivo.Text)
        End If
        WCommand.CommandText = g_Comando
        WCommand.Connection = ConnessioneDB
        WReadeR = WCommand.ExecuteReader()

        If WReadeR.HasRows = True Then
            WReadeR.Read()
            ' The field is read and incremented as a number, and the sum is stored as text.
            NumeroDocumentoArrivo.Text = WReadeR.Item("NumeroDocumento") + 1
        Else
            NumeroDocumentoArrivo.Text = "1"
        End If

        ' Closing the reader frees the connection; MySQL Connector/NET allows only one open reader
        ' per connection.
        WReadeR.Close()

    End Sub

    ''' <summary>
    ''' Returns True, after a critical message, when TabellaDocumenti already holds a document with
    ''' the target code, number, series and year of DataDocumentoArrivo; otherwise it returns False.
    ''' Unlike the number proposal, this check includes the series.
    ''' </summary>
    Public Function EsistenzaDocumentoDaCreareInTrasformazione() As Boolean
        Dim WCommand As New MySql.Data.MySqlClient.MySqlCommand
        EsistenzaDocumentoDaCreareInTrasformazione = False

        Dim WReadeR As MySql.Data.MySqlClient.MySqlDataReader
        ' The number is added to the query as Val of the text, so "42" becomes 42 and non-numeric
        ' text becomes 0.
        g_Comando = " Select Indice FROM TabellaDocumenti WHERE year(DataDocumento) = " & Year(DateValue(DataDocumentoArrivo.Text)) & "  and CodiceDocumento = @CodiceDocumento and NumeroDocumento = " & Val(NumeroDocumentoArrivo.Text) & "  and SerieDocumento = @SerieDocumento "
        WCommand.Parameters.AddWithValue("@CodiceDocumento", CodiceDocumentoArrivo.Text)
        WCommand.Parameters.AddWithValue("@SerieDocumento", SerieDocumentoArrivo.Text)
        WCommand.CommandText = g_Comando
        WCommand.Connection = ConnessioneDB
        WReadeR = WCommand.ExecuteReader()

        ' Any row at all is enough to block creation. Only the presence of rows is checked; their
        ' values are not read.
        If WReadeR.HasRows = True Then
            EsistenzaDocumentoDaCreareInTrasformazione = True
            MsgBox("Attenzione il documento " & TipoDocumentoArrivo.Text & " N° " & NumeroDocumentoArrivo.Text & " esiste già impossibile crearlo!", MsgBoxStyle.Critical)
        End If
        ' Closed here on both outcomes, so the shared ConnessioneDB can run the next command.
        WReadeR.Close()

    End Function

End Class
