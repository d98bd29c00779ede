' Runs the inventory screen. It clears the fields, fills four article attribute combos from
' TabellaDatiCombo, proposes the next inventory number, loads an inventory header by its Indice,
' and loads that inventory's rows into a grid bound to a DataTable, which can then be filtered by
' code, additional code, description and the four attributes. Indice.Text is the key for every
' load, IndiceSelezione holds the Indice of the row being worked on, and each reader on the shared
' ConnessioneDB is closed before the next command runs. Griglia_Click turns grid columns 8, 16 and
' 18 into actions, which depend on the column order that AggiornaGriglia builds.
Partial Public Class F_Inventario
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the form to a blank new-inventory state, with today's date and the default warehouse
    ''' code from g_CodiceMagazzino.
    ''' </summary>
    Public Sub PulisciCampi()

        Indice.Text = ""
        NumeroInventario.Text = ""
        DataInventario.Text = Now.Date
        DataRiferimentoInventario.Text = ""
        Annotazioni.Text = ""
        PrezzoDaListino.Checked = False
        PrezzoMedio.Checked = False
        CodiceMagazzino.Text = g_CodiceMagazzino

        ' Columns are cleared and rebuilt before the rows are cleared, so the table always ends up
        ' with just one string column, Codice, and no rows, whatever it held before.
        DataTableArticoliDaImpostareComeDaRiallinare.Columns.Clear()
        DataTableArticoliDaImpostareComeDaRiallinare.TableName = "ArticoliDaImpostareComeDaRiallinare"
        DataTableArticoliDaImpostareComeDaRiallinare.Columns.Add("Codice", Type.GetType("System.String"))
        DataTableArticoliDaImpostareComeDaRiallinare.Rows.Clear()

        ' Resets the remembered scroll position and selected row that Griglia_Click records, so a
        ' new inventory starts from the top.
        PrimaRigaVisualizzata = 0
        RigaSelezionata = 0

    End Sub

    ''' <summary>
    ''' Fills the four attribute combos from TabellaDatiCombo, routing each row to a combo by its
    ''' RiferimentoCombo value.
    ''' </summary>
    Public Sub CaricaComboArticoli()

        Dim QueryCommand As New MySql.Data.MySqlClient.MySqlCommand
        Dim DatiComboArticoli As MySql.Data.MySqlClient.MySqlDataReader

        Campo1.Items.Clear()
        Campo2.Items.Clear()
        Campo3.Items.Clear()
        Campo4.Items.Clear()

        ' A blank first entry lets the user pick nothing, and CercaInGriglia adds no attribute
        ' condition when a combo's text is blank.
        Campo1.Items.Add("")
        Campo2.Items.Add("")
        Campo3.Items.Add("")
        Campo4.Items.Add("")

        ' The ORDER BY groups rows by combo and keeps NumeroRiga order inside each group, so items
        ' appear in each list in NumeroRiga order.
        g_Comando = "Select * From TabellaDatiCombo Where RiferimentoCombo = 'Campo1_Articolo' or RiferimentoCombo = 'Campo2_Articolo' or RiferimentoCombo = 'Campo3_Articolo' or RiferimentoCombo = 'Campo4_Articolo' ORDER BY RiferimentoCombo, NumeroRiga"

        QueryCommand.CommandText = g_Comando
        QueryCommand.Connection = ConnessioneDB
        DatiComboArticoli = QueryCommand.ExecuteReader()

        If DatiComboArticoli.HasRows = True Then
            Do While DatiComboArticoli.Read()
                ' The WHERE clause admits only the four references handled below, so no row falls
                ' outside the Select Case.
                Select Case DatiComboArticoli("RiferimentoCombo")
                    Case "Campo1_Articolo"
                        Campo1.Items.Add(DatiComboArticoli("Descrizione"))
                    Case "Campo2_Articolo"
                        Campo2.Items.Add(DatiComboArticoli("Descrizione"))
                    Case "Campo3_Articolo"
                        Campo3.Items.Add(DatiComboArticoli("Descrizione"))
                    Case "Campo4_Articolo"
                        Campo4.Items.Add(DatiComboArticoli("Descrizione"))
                End Select
            Loop

        End If

        ' The reader must be closed before any other command can run on the shared ConnessioneDB.
        DatiComboArticoli.Close()

    End Sub

    ''' <summary>
    ''' Proposes the next NumeroInventario within the year of DataInventario for the current
    ''' CodiceInventario. DataInventario.Text must hold a date that DateValue can parse, or the call
    ''' fails.
    ''' </summary>
    Public Sub ProponiNumeroInventario()

        Dim Query As New MySql.Data.MySqlClient.MySqlCommand
        Dim ProssimoNumero As MySql.Data.MySqlClient.MySqlDataReader

        ' Sorting descending puts the highest number used that year first, so one Read is enough.
        g_Comando = " Select NumeroInventario FROM TabellaInventario WHERE year(DataInventario) = " & Year(DateValue(DataInventario.Text)) & "  and CodiceInventario = @CodiceInventario order by NumeroInventario desc"
        Query.CommandText = g_Comando
        Query.Parameters.AddWithValue("@CodiceInventario", CodiceInventario.Text)
        Query.Connection = ConnessioneDB
        ProssimoNumero = Query.ExecuteReader()

        If ProssimoNumero.HasRows = True Then
            ProssimoNumero.Read()
            ' Example: if the highest number for that year and code is 7, the proposal is 8.
            NumeroInventario.Text = ProssimoNumero("NumeroInventario") + 1
        Else
            ' When no inventory exists yet for that year and code, numbering starts again at 1.
            NumeroInventario.Text = "1"
        End If

        ProssimoNumero.Close()

    End Sub

    ''' <summary>
    ''' Loads the header of the inventory whose Indice is in Indice.Text, sets which buttons are
    ''' available, and then reloads the rows grid.
    ''' </summary>
    Public Sub CaricaInventario()

        Dim DatiInventario As New MySql.Data.MySqlClient.MySqlCommand
        Dim LeggiDatiInventario As MySql.Data.MySqlClient.MySqlDataReader

        Cursor = Cursors.WaitCursor

        ' Val turns text that is not numeric into 0, so the query then looks for indice = 0.
        g_Comando = " select * from TabellaInventario where indice = " & Val(Indice.Text) & " "

        DatiInventario.CommandText = g_Comando
        DatiInventario.Connection = ConnessioneDB
        LeggiDatiInventario = DatiInventario.ExecuteReader()

        If LeggiDatiInventario.HasRows = True Then

            LeggiDatiInventario.Read()

            NumeroInventario.Text = LeggiDatiInventario.Item("NumeroInventario")
            DataInventario.Text = LeggiDatiInventario.Item("DataInventario")
            DataRiferimentoInventario.Text = LeggiDatiInventario.Item("DataRiferimentoInventario")
            Annotazioni.Text = LeggiDatiInventario.Item("Annotazioni")
            ' A TipoCalcolo value other than these two leaves both check boxes as they were.
            ' PulisciCampi clears both boxes.
            If LeggiDatiInventario.Item("TipoCalcolo") = "DaListino" Then
                PrezzoDaListino.Checked = True
            ElseIf LeggiDatiInventario.Item("TipoCalcolo") = "Medio" Then
                PrezzoMedio.Checked = True
            End If
            CodiceMagazzino.Text = LeggiDatiInventario.Item("CodiceMagazzino")

        End If

        LeggiDatiInventario.Close()

        ' Realigning the warehouse and importing stock counts from Excel are enabled only when
        ' UltimoInventarioFatto returns True. Price realignment is always enabled.
        If UltimoInventarioFatto() = True Then
            RiallineaMagazzino.Enabled = True
            ImportaGiacenzeDaExcel.Enabled = True
        Else
            RiallineaMagazzino.Enabled = False
            ImportaGiacenzeDaExcel.Enabled = False
        End If
        RiallineaPrezzi.Enabled = True

        AggiornaGriglia()

        Cursor = Cursors.Default

        ' This is done last, after the grid reload, so the inventory just loaded starts out as
        ' unmodified and cannot be saved until something changes.
        SalvaInventario.Enabled = False
        Modificato = False

    End Sub

    ''' <summary>
    ''' Rebuilds the whole grid from the database for the inventory in Indice.Text. It then applies
    ''' styles, the saved sort order and the current filter, recalculates the value and restores the
    ''' scroll position.
    ''' </summary>
    Public Sub AggiornaGriglia()

        Dim Tabella As New DataTable
        Dim Comando As New MySql.Data.MySqlClient.MySqlCommand
        Dim DatiInventario As MySql.Data.MySqlClient.MySqlDataReader
        Dim IndiceColonnaOrdinamento As Integer
        Dim ColonnaImmagine As New DataGridViewImageColumn

        Dim ComandoString As String

        Cursor = Cursors.WaitCursor

        ' The grid stays hidden while it is unbound and rebuilt, and is shown again only after
        ' formatting, sorting and filtering.
        Griglia.Visible = False

        Griglia.DataSource = Nothing
        Griglia.RowCount = 1
        Griglia.CurrentCell = Nothing
        Griglia.ColumnCount = 0
        Griglia.Refresh()

        ' The column order here fixes the grid indices used elsewhere: Indice 0, Codice 1, Prezzo
        ' 4, ModificaPrezzo 8, Qta 10, QtaEffettiva 11, Campo1 to Campo4 12 to 15, ModificaQta 16
        ' and CodiciAggiuntivi 17. The image column added later becomes 18.
        Tabella.TableName = "RigheInventario"

        Tabella.Columns.Add("Indice", Type.GetType("System.Int64"))
        Tabella.Columns.Add("Codice", Type.GetType("System.String"))
        Tabella.Columns.Add("Descrizione", Type.GetType("System.String"))
        Tabella.Columns.Add("UM", Type.GetType("System.String"))
        Tabella.Columns.Add("Prezzo", Type.GetType("System.Decimal"))
        Tabella.Columns.Add("Sconto", Type.GetType("System.String"))
        Tabella.Columns.Add("Sconto1Acquisto", Type.GetType("System.Decimal"))
        Tabella.Columns.Add("Sconto2Acquisto", Type.GetType("System.Decimal"))
        Tabella.Columns.Add("ModificaPrezzo", Type.GetType("System.String"))
        Tabella.Columns.Add("Iva", Type.GetType("System.Decimal"))
        Tabella.Columns.Add("Qta", Type.GetType("System.Decimal"))
        Tabella.Columns.Add("QtaEffettiva", Type.GetType("System.Decimal"))
        Tabella.Columns.Add("Campo1", Type.GetType("System.String"))
        Tabella.Columns.Add("Campo2", Type.GetType("System.String"))
        Tabella.Columns.Add("Campo3", Type.GetType("System.String"))
        Tabella.Columns.Add("Campo4", Type.GetType("System.String"))
        Tabella.Columns.Add("ModificaQta", Type.GetType("System.String"))
        Tabella.Columns.Add("CodiciAggiuntivi", Type.GetType("System.String"))

        ' GROUP BY Codice with MIN on every other column returns one row per article code, even
        ' when the inventory holds more than one row for that code. The LEFT JOIN keeps rows whose
        ' code is missing from TabellaArticoli, with null attribute fields.
        ComandoString = "Select MIN(TabellaRigheInventario.Indice) as Indice, TabellaRigheInventario.Codice as Codice, MIN(TabellaRigheInventario.Descrizione255) as Descrizione255, MIN(TabellaRigheInventario.UM) as UM, MIN(TabellaRigheInventario.Prezzo) as Prezzo, MIN(TabellaRigheInventario.ScontoAcquistoTEXT) as ScontoAcquistoTEXT, MIN(TabellaRigheInventario.Sconto1Acquisto) as Sconto1Acquisto, MIN(TabellaRigheInventario.Sconto2Acquisto) as Sconto2Acquisto, MIN(TabellaRigheInventario.ValoreIva) as ValoreIva, MIN(TabellaRigheInventario.Qta) as Qta, MIN(TabellaRigheInventario.QtaEffettiva) as QtaEffettiva, MIN(TabellaArticoli.Campo1) as Campo1, MIN(TabellaArticoli.Campo2) as Campo2, MIN(TabellaArticoli.Campo3) as Campo3, MIN(TabellaArticoli.Campo4) as Campo4, MIN(TabellaArticoli.CodiciAggiuntivi) as CodiciAggiuntivi From TabellaRigheInventario LEFT JOIN TabellaArticoli ON TabellaArticoli.Codice = TabellaRigheInventario.Codice WHERE TabellaRigheInventario.IndiceInventario = " & Val(Indice.Text) & " GROUP BY TabellaRigheInventario.Codice "

        Comando.CommandText = ComandoString
        Comando.Connection = ConnessioneDB

        DatiInventario = Comando.ExecuteReader()

        If DatiInventario.HasRows = True Then

            Do While DatiInventario.Read()
                ' Values are added by position, so they must match the column order above. The two
                ' fixed strings fill the ModificaPrezzo and ModificaQta link columns.
                Tabella.Rows.Add(DatiInventario.Item("Indice"), DatiInventario.Item("Codice"), DatiInventario.Item("Descrizione255"), DatiInventario.Item("UM"), DatiInventario.Item("Prezzo"), DatiInventario.Item("ScontoAcquistoTEXT"), DatiInventario.Item("Sconto1Acquisto"), DatiInventario.Item("Sconto2Acquisto"), "« Modifica Prezzo", DatiInventario.Item("ValoreIva"), DatiInventario.Item("Qta"), DatiInventario.Item("QtaEffettiva"), DatiInventario.Item("Campo1"), DatiInventario.Item("Campo2"), DatiInventario.Item("Campo3"), DatiInventario.Item("Campo4"), "« Modifica Q.tà", DatiInventario.Item("CodiciAggiuntivi"))

            Loop

        End If

        DatiInventario.Close()

        Griglia.DataSource = Tabella

        ' The hidden columns stay in the DataTable, so the attributes and additional codes can
        ' still be filtered in CercaInGriglia.
        Griglia.Columns("Indice").Visible = False
        Griglia.Columns("Sconto1Acquisto").Visible = False
        Griglia.Columns("Sconto2Acquisto").Visible = False
        Griglia.Columns("Campo1").Visible = False
        Griglia.Columns("Campo2").Visible = False
        Griglia.Columns("Campo3").Visible = False
        Griglia.Columns("Campo4").Visible = False
        Griglia.Columns("CodiciAggiuntivi").Visible = False

        Griglia.Columns("Prezzo").DefaultCellStyle.Format = g_FormatoNumeri
        Griglia.Columns("Prezzo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Griglia.Columns("Iva").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Griglia.Columns("Qta").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Griglia.Columns("Qta").DefaultCellStyle.Format = g_FormatoQta
        Griglia.Columns("Qta").DefaultCellStyle.BackColor = Color.WhiteSmoke
        Griglia.Columns("QtaEffettiva").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Griglia.Columns("QtaEffettiva").DefaultCellStyle.Format = g_FormatoQta
        Griglia.Columns("QtaEffettiva").DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)

        Griglia.Columns("Codice").Width = 120
        ' The description column takes up the width left by the form. Example: a form 1280 wide
        ' gives 1280 - 1280 + 290 = 290.
        Griglia.Columns("Descrizione").Width = Me.Width - 1280 + 290
        Griglia.Columns("UM").Width = 30
        Griglia.Columns("Prezzo").Width = 80
        Griglia.Columns("Sconto").Width = 50
        Griglia.Columns("Iva").Width = 40
        Griglia.Columns("Qta").Width = 140
        ' The header shows the reference date only when IsDateCris accepts it.
        If IsDateCris(DataRiferimentoInventario.Text) = True Then
            Griglia.Columns("Qta").HeaderText = "Q.tà al " & DataRiferimentoInventario.Text
        Else
            Griglia.Columns("Qta").HeaderText = "Q.tà al ..."
        End If
        Griglia.Columns("QtaEffettiva").Width = 85
        Griglia.Columns("QtaEffettiva").HeaderText = "Q.tà eff."
        Griglia.Columns("ModificaPrezzo").Width = 110
        Griglia.Columns("ModificaPrezzo").DefaultCellStyle.Font = New Font("Verdana", 8, FontStyle.Underline)
        Griglia.Columns("ModificaPrezzo").DefaultCellStyle.ForeColor = Color.FromArgb(0, 0, 255)
        Griglia.Columns("ModificaQta").Width = 95
        Griglia.Columns("ModificaQta").DefaultCellStyle.Font = New Font("Verdana", 8, FontStyle.Underline)
        Griglia.Columns("ModificaQta").DefaultCellStyle.ForeColor = Color.FromArgb(0, 0, 255)

        ' The unbound image column is inserted at the end, index 18, and acts as the delete button
        ' in Griglia_Click.
        ColonnaImmagine.Image = PulsantePerImmagine.Image
        ColonnaImmagine.DataPropertyName = ""
        ColonnaImmagine.HeaderText = ""
        ColonnaImmagine.Name = ""
        ColonnaImmagine.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ColonnaImmagine.Width = 29
        Griglia.Columns.Insert(Griglia.ColumnCount, ColonnaImmagine)

        ' When UltimoInventarioFatto is True, the grid's columns 12 and 13 (Campo1 and Campo2 by
        ' the layout above) cannot be sorted.
        If UltimoInventarioFatto() = True Then
            Griglia.Columns(12).SortMode = DataGridViewColumnSortMode.NotSortable
            Griglia.Columns(13).SortMode = DataGridViewColumnSortMode.NotSortable
        End If

        IndiceColonnaOrdinamento = CaricaOrdinamentoGriglia(Me.Name, Griglia.Name, "Colonna")
        ' A saved sort column of 0, 8, 11, 16 or 17 is not used, and the grid sorts by Codice
        ' (column 1) instead, in the saved direction.
        If IndiceColonnaOrdinamento <> 0 And IndiceColonnaOrdinamento <> 8 And IndiceColonnaOrdinamento <> 11 And IndiceColonnaOrdinamento <> 16 And IndiceColonnaOrdinamento <> 17 Then
            Griglia.Sort(Griglia.Columns(IndiceColonnaOrdinamento), CaricaOrdinamentoGriglia(Me.Name, Griglia.Name, "Ordinamento"))
        Else
            Griglia.Sort(Griglia.Columns(1), CaricaOrdinamentoGriglia(Me.Name, Griglia.Name, "Ordinamento"))
        End If

        ' Filtering runs after every rebuild because the new DataTable starts with no RowFilter.
        CercaInGriglia()
        ' Calls the value calculation handler directly, passing AcceptButton as the sender, so the
        ' total matches the rows just loaded.
        CalcolaValoreInventario_Click("", AcceptButton)

        If UltimoInventarioFatto() = True Then
            CancellaInventario.Enabled = True
        Else
            CancellaInventario.Enabled = False
        End If
        ' An Indice of 0 means no stored inventory is loaded, so deletion stays disabled whatever
        ' UltimoInventarioFatto returns.
        If Val(Indice.Text) = 0 Then
            CancellaInventario.Enabled = False
        End If

        Griglia.Visible = True
        ' RowCount is read after the filter has been applied, so the label shows the number of
        ' rows the filter lets through.
        LabelNumeroArticoli.Text = "Articoli inseriti: " & Griglia.RowCount

        ReimpostaPosizioneGriglia()

        Griglia.ClearSelection()

    End Sub

    ''' <summary>
    ''' Builds a DataView RowFilter from the search fields and applies it to the grid's DataTable.
    ''' Every non-empty condition is joined with "and".
    ''' </summary>
    Public Sub CercaInGriglia()

        Dim Filtro As String = ""

        ' Before the first AggiornaGriglia the grid has no table to filter.
        If Griglia.DataSource Is Nothing Then
            Exit Sub
        End If

        ' The three search mode boxes are checked in turn, so if more than one is set, the last
        ' one checked here decides. Example: code "AB" with CercaIniziali gives SUBSTRING(Codice,
        ' 1, 2) = 'AB'.
        If Trim(Codice.Text) <> "" Then
            If CercaIniziali.Checked = True Then
                Filtro = "SUBSTRING(Codice, 1, " & Len(Codice.Text) & ") = '" & ConvertiInStringa(Codice.Text) & "' "
            End If
            If CercaEsatta.Checked = True Then
                Filtro = "Codice = '" & ConvertiInStringa(Codice.Text) & "' "
            End If
            If CercaInQualunqueParte.Checked = True Then
                Filtro = "Codice like '%" & ConvertiInStringa(Codice.Text) & "%' "
            End If
        End If
        ' A non-empty additional code replaces any code condition built just above; it is not
        ' joined to it.
        If Trim(CodiceAggiuntivo.Text) <> "" Then
            Filtro = "CodiciAggiuntivi like '%" & ConvertiInStringa(CodiceAggiuntivo.Text) & "%' "
        End If
        ' The description uses the same three search modes as the code and is joined to any
        ' earlier condition with "and".
        If Trim(Descrizione.Text) <> "" Then
            If Filtro <> "" Then
                Filtro &= " and "
            End If
            If CercaIniziali.Checked = True Then
                Filtro &= "SUBSTRING(Descrizione, 1, " & Len(Descrizione.Text) & ") = '" & ConvertiInStringa(Descrizione.Text) & "' "
            End If
            If CercaEsatta.Checked = True Then
                Filtro &= "Descrizione = '" & ConvertiInStringa(Descrizione.Text) & "' "
            End If
            If CercaInQualunqueParte.Checked = True Then
                Filtro &= "Descrizione like '%" & ConvertiInStringa(Descrizione.Text) & "%' "
            End If
        End If
        ' The attribute combos always match exactly, whatever search mode is selected.
        If Trim(Campo1.Text) <> "" Then
            If Filtro <> "" Then
                Filtro &= " and "
            End If
            Filtro &= "Campo1 = '" & ConvertiInStringa(Campo1.Text) & "' "
        End If
        If Trim(Campo2.Text) <> "" Then
            If Filtro <> "" Then
                Filtro &= " and "
            End If
            Filtro &= "Campo2 = '" & ConvertiInStringa(Campo2.Text) & "' "
        End If
        If Trim(Campo3.Text) <> "" Then
            If Filtro <> "" Then
                Filtro &= " and "
            End If
            Filtro &= "Campo3 = '" & ConvertiInStringa(Campo3.Text) & "' "
        End If
        If Trim(Campo4.Text) <> "" Then
            If Filtro <> "" Then
                Filtro &= " and "
            End If
            Filtro &= "Campo4 = '" & ConvertiInStringa(Campo4.Text) & "' "
        End If
        ' The filter string is passed through String.Format, so it goes through format parsing
        ' before it becomes the RowFilter.
        If Filtro <> "" Then
            TryCast(Griglia.DataSource, DataTable).DefaultView.RowFilter = String.Format(Filtro)
        Else
            ' With no search criteria, "Indice > 0" replaces any earlier filter and keeps the rows
            ' whose Indice is positive.
            TryCast(Griglia.DataSource, DataTable).DefaultView.RowFilter = String.Format("Indice > 0")
        End If
        Griglia.ClearSelection()
    End Sub

    ''' <summary>
    ''' Handles clicks on the action columns. Column 18 deletes the row, column 16 edits the
    ''' effective quantity and column 8 edits the price. Each action ends with a grid reload.
    ''' </summary>
    Private Sub Griglia_Click(sender As System.Object, e As System.EventArgs) Handles Griglia.Click

        Dim PrimaRiga As Long
        Dim RigaCorrente As Long

        ' With Resume Next, an error on any line below is skipped and the handler carries on with
        ' the next line.
        On Error Resume Next

        ' Does nothing when no row is selected, or while the grid is being rebuilt and has at most
        ' one column.
        If Griglia.SelectedRows().Count() = 0 Or Griglia.ColumnCount <= 1 Then Exit Sub

        ' Cell 0 holds the row's Indice, which the delete and edit helpers use as their key.
        IndiceSelezione.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(0).FormattedValue

        ' Records the scroll position and the selected row in the form-level fields, before any
        ' reload changes them.
        PrimaRigaVisualizzata = Griglia.FirstDisplayedScrollingRowIndex()
        RigaSelezionata = Griglia.CurrentRow.Index

        ' A click on column 18 (the delete image) deletes the row and reloads the grid, but only
        ' when UltimoInventarioFatto returns True.
        If Griglia.CurrentCellAddress.X = 18 And UltimoInventarioFatto() = True Then
            CancellaRiga()
            AggiornaGriglia()
        End If

        ' Quantity edits are allowed only when UltimoInventarioFatto returns True. Price edits in
        ' column 8 have no such condition.
        If Griglia.CurrentCellAddress.X = 16 And UltimoInventarioFatto() = True Then

            PrimaRiga = Griglia.FirstDisplayedScrollingRowIndex()
            RigaCorrente = Griglia.CurrentRow.Index

            F_Password.Titolo.Text = "Inserire quantità effettiva:"
            ' The dialog proposes the current Qta (cell 10). The typed value then comes back in
            ' g_PasswordValore.
            F_Password.ValoreProposto.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(10).FormattedValue
            F_Password.AbilitaPasswordChar.Checked = False
            F_Password.ShowDialog()

            ' An empty g_PasswordValore is treated as a cancel: nothing is saved and the selection
            ' is cleared.
            If g_PasswordValore = "" Then
                IndiceSelezione.Text = ""
                Griglia.ClearSelection()
                Exit Sub
            Else
                ' The row key is read from IndiceSelezione, which was set before the dialog
                ' opened, so it still identifies the clicked row.
                InserisciQtaEffettiva(Val(IndiceSelezione.Text), g_PasswordValore)
                Call AggiornaGriglia()
                RiallineaMagazzino.Enabled = True
                ' A saved position of 0 is skipped, because the rebuilt grid already starts at the
                ' first row.
                If PrimaRiga <> 0 Then
                    Griglia.FirstDisplayedScrollingRowIndex = PrimaRiga
                End If
                If RigaCorrente <> 0 Then
                    Griglia.Rows(RigaCorrente).Selected = True
                    IndiceSelezione.Text = Griglia.Rows(RigaCorrente).Cells(0).FormattedValue
                End If
                ' Whatever was restored above, the handler ends with no row selected and
                ' IndiceSelezione empty.
                IndiceSelezione.Text = ""
                Griglia.ClearSelection()
            End If

        End If

        If Griglia.CurrentCellAddress.X = 8 Then

            PrimaRiga = Griglia.FirstDisplayedScrollingRowIndex()
            RigaCorrente = Griglia.CurrentRow.Index

            F_Password.Titolo.Text = "Inserire Imponibile:"
            ' The dialog proposes the current Prezzo (cell 4). The value entered is written by
            ' InserisciPrezzo, and price realignment is then enabled.
            F_Password.ValoreProposto.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(4).FormattedValue
            F_Password.AbilitaPasswordChar.Checked = False
            F_Password.ShowDialog()

            If g_PasswordValore = "" Then
                IndiceSelezione.Text = ""
                Griglia.ClearSelection()
                Exit Sub
            Else
                Call InserisciPrezzo(Val(IndiceSelezione.Text), g_PasswordValore)
                Call AggiornaGriglia()
                RiallineaPrezzi.Enabled = True
                If PrimaRiga <> 0 Then
                    Griglia.FirstDisplayedScrollingRowIndex = PrimaRiga
                End If
                If RigaCorrente <> 0 Then
                    Griglia.Rows(RigaCorrente).Selected = True
                    IndiceSelezione.Text = Griglia.Rows(RigaCorrente).Cells(0).FormattedValue
                End If
                IndiceSelezione.Text = ""
                Griglia.ClearSelection()
            End If

        End If

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Puts back the normal cursor when the pointer leaves a cell, undoing the hand cursor set by
    ''' CellMouseMove.
    ''' </summary>
    Private Sub Griglia_CellMouseLeave(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Griglia.CellMouseLeave

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Sets the cursor from the column under the pointer, for every mouse move over a cell.
    ''' </summary>
    Private Sub Griglia_CellMouseMove(sender As System.Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Griglia.CellMouseMove

        ' The hand cursor marks columns 8, 16 and 18, which act on click.
        If e.ColumnIndex = 8 Or e.ColumnIndex = 16 Or e.ColumnIndex = 18 Then
            Me.Cursor = Cursors.Hand
        Else
            Me.Cursor = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' The row reached with the keyboard is the selected one, as a click makes it (the link columns
    ''' act only on a click); Esc clears the selection.
    ''' </summary>
    Private Sub Griglia_SelectionChanged(sender As Object, e As System.EventArgs) Handles Griglia.SelectionChanged
        If Griglia.SelectedRows.Count > 0 And Griglia.ColumnCount > 1 Then
            IndiceSelezione.Text = Griglia.SelectedRows(0).Cells(0).FormattedValue
        Else
            IndiceSelezione.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Esc (character code 27) clears both the selection and IndiceSelezione.
    ''' </summary>
    Private Sub Griglia_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Griglia.KeyPress
        If Asc(e.KeyChar) = 27 Then
            IndiceSelezione.Text = ""
            Griglia.ClearSelection()
        End If
    End Sub

    ''' <summary>
    ''' A header click clears the selection and stores the clicked column index. AggiornaGriglia
    ''' reads it back through CaricaOrdinamentoGriglia.
    ''' </summary>
    Private Sub Griglia_ColumnHeaderMouseClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Griglia.ColumnHeaderMouseClick

        IndiceSelezione.Text = ""
        Griglia.ClearSelection()
        SalvaOrdinamentoGriglia(Me.Name, Griglia.Name, e.ColumnIndex)

    End Sub

End Class
