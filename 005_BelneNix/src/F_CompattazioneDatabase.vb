''' <summary>
''' Deletes the records dated before a cut-off date in the Data box across many MySQL tables, then
''' writes summary stock movements for each article and warehouse so that totals from before the
''' cut-off are kept. The run button checks the date, asks twice for confirmation, and then fills
''' three grids that act as snapshots: movement totals for each article, attachment owners, and
''' documents before the cut-off. CancellaDati then runs the deletes in a fixed order and shows each
''' step in the progress grid and bar. It ends with attachment removal and movement compression, and
''' both of these read only those snapshots. The grids must therefore be filled before any delete
''' runs.
''' </summary>
Public Class F_CompattazioneDatabase

    ''' <summary>
    ''' Prepares the form. The progress grid gets a bold monospace font, the three snapshot grids
    ''' get regular Arial 9, and the date box gets a default cut-off.
    ''' </summary>
    Private Sub F_CompattazioneDatabase_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)
        ' The shared icon is applied only when the global flag says one has been set. Otherwise
        ' the form keeps its own icon.
        If g_IconaFormImposta = True Then Icon = g_IconaForm

        GrigliaRecordCancellati.DefaultCellStyle.Font = New Font("Courier New", 9, FontStyle.Bold)
        GrigliaRecordCancellati.DefaultCellStyle.ForeColor = Color.Black

        GrigliaMovimentiArticoli.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaMovimentiArticoli.DefaultCellStyle.ForeColor = Color.Black

        GrigliaAllegatiDaCancellare.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaAllegatiDaCancellare.DefaultCellStyle.ForeColor = Color.Black


        GrigliaDocumentiDaCancellare.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaDocumentiDaCancellare.DefaultCellStyle.ForeColor = Color.Black

        ' The default cut-off is the first of January of the current year, so a run with the
        ' default removes everything from earlier years. Every query re-parses this text with
        ' DateValue, which follows the current culture.
        Data.Text = "01/01/" & Now.Date.Year
    End Sub
    Public Sub DimensionaGrigliaRecordCancellati()
        'PROCEDURA CHE VA A DIMENSIONARE LE COLONNE DELLA GRIGLIA GrigliaRecordCancellati, DI CONSEGUENZA TUTTE LE FUNZIONI 
        'CHE UTILIZZANO QUESTA GRIGLIA POSSONO RICHIAMARE QUESTA PROCEDURA PER USARE LA STESSA STRUTTURA DI COLONNE

        GrigliaRecordCancellati.DataSource = Nothing
        GrigliaRecordCancellati.RowCount = 1
        GrigliaRecordCancellati.CurrentCell = Nothing
        GrigliaRecordCancellati.ColumnCount = 0

        GrigliaRecordCancellati.Refresh()

        'Dichiaro la colonna "DataGridViewTextBoxColumn"

        Dim ColonnaPercentuale As DataGridViewTextBoxColumn
        ' Single column at index 0 that fills the width. CancellaDati writes every step label into
        ' Cells(0), so this method must run before CancellaDati.
        ColonnaPercentuale = New DataGridViewTextBoxColumn()
        ColonnaPercentuale.HeaderText = "Descrizione"
        ColonnaPercentuale.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        GrigliaRecordCancellati.Columns.Insert(0, ColonnaPercentuale)

    End Sub

    ''' <summary>
    ''' Clears the progress bar and stops the timer on its first tick, so the timer acts as a
    ''' one-shot reset whenever it is started.
    ''' </summary>
    Private Sub TimerProgressBarEsportazione_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerProgressBarEsportazione.Tick
        'COSA FARE QUANDO SCATTA IL TIMER
        ProgressBarMenu.Value = 0
        TimerProgressBarEsportazione.Stop()
        TimerProgressBarEsportazione.Enabled = False

    End Sub

    ''' <summary>
    ''' Selection is cleared on every mouse release and on every selection change. Otherwise the
    ''' selection highlight would cover the light green back color that CancellaDati gives to
    ''' completed steps.
    ''' </summary>
    Private Sub GrigliaRecordCancellati_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles GrigliaRecordCancellati.MouseUp
        GrigliaRecordCancellati.ClearSelection()
    End Sub

    Private Sub GrigliaRecordCancellati_SelectionChanged(sender As Object, e As EventArgs) Handles GrigliaRecordCancellati.SelectionChanged
        GrigliaRecordCancellati.ClearSelection()
    End Sub

    ''' <summary>
    ''' Loads the attachment owners of type 'Documenti' from TabellaAllegati through
    ''' ConnessioneDB_FILE, which is a different connection from the one used for the document
    ''' tables. GROUP BY on both selected columns gives one row per IndiceAssociato. For example,
    ''' three files attached to document 42 become a single row 42. CancellaAllegatiDocumenti reads
    ''' that index from column 0.
    ''' </summary>
    Public Sub AggiornaGrigliaAllegati()
        Dim ComandoSql As String
        Dim DataGridViewAdapter As MySql.Data.MySqlClient.MySqlDataAdapter

        ' Unbinding and setting ColumnCount to 0 removes the columns inserted by an earlier call.
        ' Without this, a second load would add another pair of columns at indices 0 and 1.
        GrigliaAllegatiDaCancellare.DataSource = Nothing
        GrigliaAllegatiDaCancellare.RowCount = 1
        GrigliaAllegatiDaCancellare.CurrentCell = Nothing
        GrigliaAllegatiDaCancellare.ColumnCount = 0
        GrigliaAllegatiDaCancellare.Refresh()
        ' With auto-generation off, the grid shows only the columns built below, in the order that
        ' other methods read by position.
        GrigliaAllegatiDaCancellare.AutoGenerateColumns = False


        ComandoSql = "Select IndiceAssociato, Tipo From TabellaAllegati where Tipo = 'Documenti' GROUP BY IndiceAssociato, Tipo "

        'Creo la dataset che conterrà i risultati della query
        Dim dataSet As New DataSet
        'Definisco e istanzio da classe Adapter l'oggetto dataGridViewAdapter
        Try 'Provo a vedere se riesco ad effettuare la query "ComandoSQL" 
            ' Any failure while querying or binding is caught and shown in a message box. The grid
            ' then has no columns, and the caller carries on without an error.
            DataGridViewAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter(ComandoSql, ConnessioneDB_FILE)
            'Eseguo la query e la inserisco nel datagridview
            DataGridViewAdapter.Fill(dataSet, "TabellaAllegati")

            ' The columns are bound to the table through DataPropertyName, so the order of the
            ' SELECT list does not decide where they appear.
            Dim TRFIndiceAssociato As New DataGridViewTextBoxColumn()
            TRFIndiceAssociato.DataPropertyName = "IndiceAssociato"
            TRFIndiceAssociato.HeaderText = "IndiceAssociato"
            TRFIndiceAssociato.Name = "IndiceAssociato"

            Dim TRFTipo As New DataGridViewTextBoxColumn()
            TRFTipo.DataPropertyName = "Tipo"
            TRFTipo.HeaderText = "Tipo"
            TRFTipo.Name = "Tipo"

            GrigliaAllegatiDaCancellare.Columns.Insert(0, TRFIndiceAssociato)
            GrigliaAllegatiDaCancellare.Columns.Insert(1, TRFTipo)


            GrigliaAllegatiDaCancellare.DataSource = dataSet.Tables("TabellaAllegati").DefaultView
        Catch ex As Exception
            'Stampo il messaggio d'errore
            MessageBox.Show(ex.Message)
        Finally
        End Try
        ' Clears the selection that binding may have set on the first row.
        GrigliaAllegatiDaCancellare.ClearSelection()

    End Sub
    ''' <summary>
    ''' Loads Indice, date, type and number of every document dated strictly before the cut-off,
    ''' through ConnessioneDB. Documents dated on the cut-off day itself are not listed. Column 0
    ''' holds Indice, which CancellaAllegatiDocumenti compares with the attachment owners to choose
    ''' what to delete.
    ''' </summary>
    Public Sub AggiornaGrigliaDocumentiDaCancellare()
        Dim ComandoSql As String
        Dim DataGridViewAdapter As MySql.Data.MySqlClient.MySqlDataAdapter

        GrigliaDocumentiDaCancellare.DataSource = Nothing
        GrigliaDocumentiDaCancellare.RowCount = 1
        GrigliaDocumentiDaCancellare.CurrentCell = Nothing
        GrigliaDocumentiDaCancellare.ColumnCount = 0
        GrigliaDocumentiDaCancellare.Refresh()
        GrigliaDocumentiDaCancellare.AutoGenerateColumns = False

        ' The cut-off is parsed with DateValue, turned into MySQL form by ConvertiInDataPerDBMySQL
        ' and placed in quotes. Every date filter in this form uses the same pattern.
        ComandoSql = "Select Indice, DataDocumento, TipoDocumento, NumeroDocumento From TabellaDocumenti where DataDocumento < '" & ConvertiInDataPerDBMySQL(DateValue(Data.Text)) & "'"


        'Creo la dataset che conterrà i risultati della query
        Dim dataSet As New DataSet
        'Definisco e istanzio da classe Adapter l'oggetto dataGridViewAdapter
        Try 'Provo a vedere se riesco ad effettuare la query "ComandoSQL" 
            ' Same catch-and-show handling as the attachment grid. On failure no columns are added
            ' and the run goes on.
            DataGridViewAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter(ComandoSql, ConnessioneDB)
            'Eseguo la query e la inserisco nel datagridview
            DataGridViewAdapter.Fill(dataSet, "TabellaDocumenti")


            Dim TRFIndice As New DataGridViewTextBoxColumn()
            TRFIndice.DataPropertyName = "Indice"
            TRFIndice.HeaderText = "Indice"
            TRFIndice.Name = "Indice"

            Dim TRFDataDocumento As New DataGridViewTextBoxColumn()
            TRFDataDocumento.DataPropertyName = "DataDocumento"
            TRFDataDocumento.HeaderText = "DataDocumento"
            TRFDataDocumento.Name = "DataDocumento"

            Dim TRFTipoDocumento As New DataGridViewTextBoxColumn()
            TRFTipoDocumento.DataPropertyName = "TipoDocumento"
            TRFTipoDocumento.HeaderText = "TipoDocumento"
            TRFTipoDocumento.Name = "TipoDocumento"

            Dim TRFNumeroDocumento As New DataGridViewTextBoxColumn()
            TRFNumeroDocumento.DataPropertyName = "NumeroDocumento"
            TRFNumeroDocumento.HeaderText = "NumeroDocumento"
            TRFNumeroDocumento.Name = "NumeroDocumento"

            ' Indice must stay at index 0, because CancellaAllegatiDocumenti reads Cells(0) of
            ' each row.
            GrigliaDocumentiDaCancellare.Columns.Insert(0, TRFIndice)
            GrigliaDocumentiDaCancellare.Columns.Insert(1, TRFDataDocumento)
            GrigliaDocumentiDaCancellare.Columns.Insert(2, TRFTipoDocumento)
            GrigliaDocumentiDaCancellare.Columns.Insert(3, TRFNumeroDocumento)


            GrigliaDocumentiDaCancellare.DataSource = dataSet.Tables("TabellaDocumenti").DefaultView
        Catch ex As Exception
            'Stampo il messaggio d'errore
            MessageBox.Show(ex.Message)
        Finally
        End Try
        GrigliaDocumentiDaCancellare.ClearSelection()

    End Sub
    ''' <summary>
    ''' Builds the stock totals for each article that ComprimiMovimentiArticoli later writes back as
    ''' summary movements. A wait cursor is shown while the query runs.
    ''' </summary>
    Public Sub AggiornaGrigliaMovimentiArticoli()
        Me.Cursor = Cursors.WaitCursor

        Dim ComandoSql As String
        Dim DataGridViewAdapter As MySql.Data.MySqlClient.MySqlDataAdapter

        GrigliaMovimentiArticoli.DataSource = Nothing
        GrigliaMovimentiArticoli.RowCount = 1
        GrigliaMovimentiArticoli.CurrentCell = Nothing
        GrigliaMovimentiArticoli.ColumnCount = 0
        GrigliaMovimentiArticoli.Refresh()
        GrigliaMovimentiArticoli.AutoGenerateColumns = False


        ' Produces one row for each pair of Codice and CodiceMagazzino, over movements dated
        ' before the cut-off that have a non-zero Scarica or Carica. Scarica and Carica are
        ' summed, and the other columns go through MIN so they can be selected alongside GROUP BY.
        ' For example, movements Carica 10, Carica 5 and Scarica 3 for one code in one warehouse
        ' become Carica 15, Scarica 3. The LEFT OUTER JOIN keeps movements whose code has no
        ' TabellaArticoli row; their Descrizione is null.
        ComandoSql = "Select MIN(CodiceMagazzino) as CodiceMagazzino, MIN(TabellaMovimentiArticoli.Codice) as Codice, MIN(TabellaArticoli.Descrizione255) as Descrizione, MIN(TabellaMovimentiArticoli.UM) as UM,SUM(TabellaMovimentiArticoli.Scarica) as Scarica, SUM(TabellaMovimentiArticoli.Carica) as Carica from TabellaMovimentiArticoli LEFT OUTER JOIN TabellaArticoli ON TabellaArticoli.Codice = TabellaMovimentiArticoli.Codice where TabellaMovimentiArticoli.DataRiferimentoMovimentoArticoli < '" & ConvertiInDataPerDBMySQL(DateValue(Data.Text)) & "' and (TabellaMovimentiArticoli.Scarica <> 0 or TabellaMovimentiArticoli.Carica <> 0)  GROUP BY TabellaMovimentiArticoli.Codice, TabellaMovimentiArticoli.CodiceMagazzino ORDER BY TabellaMovimentiArticoli.Codice, TabellaMovimentiArticoli.CodiceMagazzino "

        'Creo la dataset che conterrà i risultati della query
        Dim dataSet As New DataSet
        'Definisco e istanzio da classe Adapter l'oggetto dataGridViewAdapter
        Try 'Provo a vedere se riesco ad effettuare la query "ComandoSQL" 
            DataGridViewAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter(ComandoSql, DichiarazioniGenerali.ConnessioneDB)
            'Eseguo la query e la inserisco nel datagridview
            DataGridViewAdapter.Fill(dataSet, "TabellaMovimentiArticoli")


            Dim TRFCodiceMagazzino As New DataGridViewTextBoxColumn()
            TRFCodiceMagazzino.DataPropertyName = "CodiceMagazzino"
            TRFCodiceMagazzino.HeaderText = "CodiceMagazzino"
            TRFCodiceMagazzino.Name = "CodiceMagazzino"

            Dim TRFCodice As New DataGridViewTextBoxColumn()
            TRFCodice.DataPropertyName = "Codice"
            TRFCodice.HeaderText = "Codice"
            TRFCodice.Name = "Codice"

            Dim TRFDescrizione As New DataGridViewTextBoxColumn()
            TRFDescrizione.DataPropertyName = "Descrizione"
            TRFDescrizione.HeaderText = "Descrizione"
            TRFDescrizione.Name = "Descrizione"

            Dim TRFUM As New DataGridViewTextBoxColumn()
            TRFUM.DataPropertyName = "UM"
            TRFUM.HeaderText = "UM"
            TRFUM.Name = "UM"

            Dim TRFScarica As New DataGridViewTextBoxColumn()
            TRFScarica.DataPropertyName = "Scarica"
            TRFScarica.HeaderText = "Scarica"
            TRFScarica.Name = "Scarica"

            Dim TRFCarica As New DataGridViewTextBoxColumn()
            TRFCarica.DataPropertyName = "Carica"
            TRFCarica.HeaderText = "Carica"
            TRFCarica.Name = "Carica"

            ' This order fixes the indices that ComprimiMovimentiArticoli reads: 0 warehouse, 1
            ' code, 2 description, 3 unit, 4 Scarica, 5 Carica.
            GrigliaMovimentiArticoli.Columns.Insert(0, TRFCodiceMagazzino)
            GrigliaMovimentiArticoli.Columns.Insert(1, TRFCodice)
            GrigliaMovimentiArticoli.Columns.Insert(2, TRFDescrizione)
            GrigliaMovimentiArticoli.Columns.Insert(3, TRFUM)
            GrigliaMovimentiArticoli.Columns.Insert(4, TRFScarica)
            GrigliaMovimentiArticoli.Columns.Insert(5, TRFCarica)


            GrigliaMovimentiArticoli.DataSource = dataSet.Tables("TabellaMovimentiArticoli").DefaultView
        Catch ex As Exception
            'Stampo il messaggio d'errore
            MessageBox.Show(ex.Message)
        Finally
        End Try
        GrigliaMovimentiArticoli.ClearSelection()
        ' Restores the default cursor. This also replaces the wait cursor set by the run button,
        ' which sets it again after the three loads.
        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Writes the totals captured in GrigliaMovimentiArticoli back into TabellaMovimentiArticoli as
    ''' 'Manuale' movements dated the day before the cut-off. It runs after CancellaDati has deleted
    ''' the original movements. A row with both totals non-zero produces two inserts, one for
    ''' Scarica and one for Carica, and a row with both zero produces none. Statements are joined
    ''' with semicolons and sent on ConnessioneDB in batches of 100 grid rows.
    ''' </summary>
    Public Sub ComprimiMovimentiArticoli()
        Dim ComandoSql As MySql.Data.MySqlClient.MySqlCommand = New MySql.Data.MySqlClient.MySqlCommand
        Dim ValoreScarica, ValoreCarica As Double
        Dim ContatoreInterno, ContatoreTotale, ContatoreRow As Integer
        Dim Comando As String

        Comando = ""
        ' Every grid row is visited, and ContatoreTotale counts all of them, including rows that
        ' produce no insert.
        For ContatoreRow = 0 To GrigliaMovimentiArticoli.RowCount - 1

            ' Reads the totals by position (cells 4 and 5), so the column order set in
            ' AggiornaGrigliaMovimentiArticoli must not change.
            ValoreScarica = ConvertiInNumero(GrigliaMovimentiArticoli.Rows(ContatoreRow).Cells(4).FormattedValue)
            ValoreCarica = ConvertiInNumero(GrigliaMovimentiArticoli.Rows(ContatoreRow).Cells(5).FormattedValue)
            ' Parameters are added only for rows that will produce at least one insert below,
            ' using the same two conditions.
            If ValoreScarica <> 0 Or ValoreCarica <> 0 Then
                ' Parameter names carry the row index, for example @Codice7 for row 7, so many
                ' rows can share one batched command without name clashes. Both inserts of the
                ' same row reuse these four parameters.
                ComandoSql.Parameters.AddWithValue("@Codice" & ContatoreRow, ConvertiInStringa(GrigliaMovimentiArticoli.Rows(ContatoreRow).Cells(1).FormattedValue))
                ComandoSql.Parameters.AddWithValue("@Descrizione" & ContatoreRow, ConvertiInStringa(GrigliaMovimentiArticoli.Rows(ContatoreRow).Cells(2).FormattedValue))
                ComandoSql.Parameters.AddWithValue("@UM" & ContatoreRow, ConvertiInStringa(GrigliaMovimentiArticoli.Rows(ContatoreRow).Cells(3).FormattedValue))
                ComandoSql.Parameters.AddWithValue("@CodiceMagazzino" & ContatoreRow, ConvertiInStringa(GrigliaMovimentiArticoli.Rows(ContatoreRow).Cells(0).FormattedValue))
            End If
            ' Scarica insert. The total goes into both Qta and Scarica, and Carica is left null.
            If ValoreScarica <> 0 Then
                g_Comando = "INSERT INTO TabellaMovimentiArticoli (IndiceDocumento, DataCreazione, DataModifica, CodiceDocumento, TipoDocumento, NumeroDocumento, SerieDocumento, DataDocumento, IndiceAnagrafica, CodiceAnagrafica, RagioneSociale, Indirizzo, Cap, Comune, Provincia, PartitaIva, CodiceFiscale, Codice, Descrizione, UM, Qta, PrezzoUnitario, PrezzoTotale, CodiceIva, ValoreIva, Scarica, Carica, Impegna, OrdinaPerCliente, OrdinaAFornitore, DataRiferimentoMovimentoArticoli, CodiceMagazzino, NumeroLotto, ScadenzaLotto, TotaleEvasi, TipoMovimento, DescrizioneDocumento) "
                g_Comando = g_Comando & "VALUES ("
                g_Comando = g_Comando & "0, "
                ' DataCreazione and DataModifica get today's date.
                g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(Now.Date)) & "', "
                g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(Now.Date)) & "', "
                g_Comando = g_Comando & "'', "
                g_Comando = g_Comando & "'', "
                g_Comando = g_Comando & "Null, "
                g_Comando = g_Comando & "'', "
                ' DataDocumento is the cut-off minus one day through DateAdd, so the summary row
                ' falls before the cut-off like the movements it replaces.
                g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateAdd("D", -1, DateValue(Data.Text))) & "', "
                g_Comando = g_Comando & "0, "
                g_Comando = g_Comando & "'', "
                g_Comando = g_Comando & "'', "
                g_Comando = g_Comando & "'', "
                g_Comando = g_Comando & "'', "
                g_Comando = g_Comando & "'', "
                g_Comando = g_Comando & "'', "
                g_Comando = g_Comando & "'', "
                g_Comando = g_Comando & "'', "
                ' Codice, Descrizione and UM refer to this row's parameters rather than inline
                ' text.
                g_Comando = g_Comando & "@Codice" & ContatoreRow & ","
                g_Comando = g_Comando & "@Descrizione" & ContatoreRow & ","
                g_Comando = g_Comando & "@UM" & ContatoreRow & ","
                ' Str writes a period as the decimal separator whatever the regional settings are,
                ' and puts a space before non-negative numbers. For example, 12.5 becomes " 12.5",
                ' which is valid inside the VALUES list.
                g_Comando = g_Comando & "" & Str(ValoreScarica) & ","
                g_Comando = g_Comando & "Null,"
                g_Comando = g_Comando & "Null,"
                g_Comando = g_Comando & "'',"
                g_Comando = g_Comando & "Null,"
                g_Comando = g_Comando & "" & Str(ValoreScarica) & ","
                g_Comando = g_Comando & "Null,"
                g_Comando = g_Comando & "null,"
                g_Comando = g_Comando & "null,"
                g_Comando = g_Comando & "null,"
                ' DataRiferimentoMovimentoArticoli gets the same day-before date as DataDocumento.
                ' This is the column the totals query and the movement delete filter on.
                g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateAdd("D", -1, DateValue(Data.Text))) & "', "
                g_Comando = g_Comando & "@CodiceMagazzino" & ContatoreRow & ","
                g_Comando = g_Comando & "'',"
                g_Comando = g_Comando & "Null,"
                g_Comando = g_Comando & "Null,"
                ' TipoMovimento 'Manuale' marks these summary rows. CodiceDocumento and
                ' TipoDocumento are blank and IndiceDocumento is 0, so the rows are not tied to
                ' any document.
                g_Comando = g_Comando & "'Manuale', "
                g_Comando = g_Comando & "''"
                g_Comando = g_Comando & ")"
                ' Each statement ends with a semicolon so that one CommandText can carry the whole
                ' batch.
                Comando = Comando & g_Comando & ";"
            End If

            ' Carica insert, the mirror of the one above: the total goes into Qta and Carica, and
            ' Scarica is left null.
            If ValoreCarica <> 0 Then
                g_Comando = "INSERT INTO TabellaMovimentiArticoli (IndiceDocumento, DataCreazione, DataModifica, CodiceDocumento, TipoDocumento, NumeroDocumento, SerieDocumento, DataDocumento, IndiceAnagrafica, CodiceAnagrafica, RagioneSociale, Indirizzo, Cap, Comune, Provincia, PartitaIva, CodiceFiscale, Codice, Descrizione, UM, Qta, PrezzoUnitario, PrezzoTotale, CodiceIva, ValoreIva, Scarica, Carica, Impegna, OrdinaPerCliente, OrdinaAFornitore, DataRiferimentoMovimentoArticoli, CodiceMagazzino, NumeroLotto, ScadenzaLotto, TotaleEvasi, TipoMovimento, DescrizioneDocumento) "
                g_Comando = g_Comando & "VALUES ("
                g_Comando = g_Comando & "0, "
                g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(Now.Date)) & "', "
                g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(Now.Date)) & "', "
                g_Comando = g_Comando & "'', "
                g_Comando = g_Comando & "'', "
                g_Comando = g_Comando & "Null, "
                g_Comando = g_Comando & "'', "
                g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateAdd("D", -1, DateValue(Data.Text))) & "', "
                g_Comando = g_Comando & "0, "
                g_Comando = g_Comando & "'', "
                g_Comando = g_Comando & "'', "
                g_Comando = g_Comando & "'', "
                g_Comando = g_Comando & "'', "
                g_Comando = g_Comando & "'', "
                g_Comando = g_Comando & "'', "
                g_Comando = g_Comando & "'', "
                g_Comando = g_Comando & "'', "
                g_Comando = g_Comando & "@Codice" & ContatoreRow & ","
                g_Comando = g_Comando & "@Descrizione" & ContatoreRow & ","
                g_Comando = g_Comando & "@UM" & ContatoreRow & ","
                g_Comando = g_Comando & "" & Str(ValoreCarica) & ","
                g_Comando = g_Comando & "Null,"
                g_Comando = g_Comando & "Null,"
                g_Comando = g_Comando & "'',"
                g_Comando = g_Comando & "Null,"
                g_Comando = g_Comando & "null,"
                g_Comando = g_Comando & "" & Str(ValoreCarica) & ","
                g_Comando = g_Comando & "null,"
                g_Comando = g_Comando & "null,"
                g_Comando = g_Comando & "null,"
                g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateAdd("D", -1, DateValue(Data.Text))) & "', "
                g_Comando = g_Comando & "@CodiceMagazzino" & ContatoreRow & ","
                g_Comando = g_Comando & "'',"
                g_Comando = g_Comando & "Null,"
                g_Comando = g_Comando & "Null,"
                g_Comando = g_Comando & "'Manuale', "
                g_Comando = g_Comando & "''"
                g_Comando = g_Comando & ")"
                Comando = Comando & g_Comando & ";"
            End If

            ' ContatoreInterno counts the rows in the current batch and is set back to zero after
            ' each flush.
            ContatoreTotale = ContatoreTotale + 1
            ContatoreInterno = ContatoreInterno + 1
            ' Flushes after every 100th row. The batched statements run, and then the parameters
            ' are cleared so the next batch starts with an empty collection.
            If ContatoreTotale Mod 100 = 0 Then
                ComandoSql.CommandText = Comando
                ComandoSql.Connection = ConnessioneDB
                ComandoSql.ExecuteNonQuery()
                ComandoSql.Parameters.Clear()
                ComandoSql.Dispose()
                Comando = ""
                ContatoreInterno = 0
            ElseIf ContatoreTotale > Val(GrigliaMovimentiArticoli.RowCount) - (Val(GrigliaMovimentiArticoli.RowCount) Mod 100) And ContatoreInterno = Val(GrigliaMovimentiArticoli.RowCount) Mod 100 Then
                ComandoSql.CommandText = Comando
                ComandoSql.Connection = ConnessioneDB
                ComandoSql.ExecuteNonQuery()
                ComandoSql.Parameters.Clear()
                ComandoSql.Dispose()
                Comando = ""
                ContatoreInterno = 0
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs the deletions on ConnessioneDB in a fixed order, and every step follows the same
    ''' pattern. It adds a labelled row to the progress grid and repaints it, executes the
    ''' statement, then colors the row, appends " ... Eseguita" and advances the progress bar. The
    ''' method performs exactly 25 progress-bar increments, matching the Maximum set by the run
    ''' button. Exceptions are not caught here, so they reach the caller's error handler.
    ''' </summary>
    Public Sub CancellaDati()
        Dim ComandoSql As MySql.Data.MySqlClient.MySqlCommand = New MySql.Data.MySqlClient.MySqlCommand

        ' Refresh paints the new label before the blocking statement runs on the UI thread.
        GrigliaRecordCancellati.Rows.Add()
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).Value = "Cancellazione --> Tabella Riferimenti Documenti"
        GrigliaRecordCancellati.Refresh()

        ' References are deleted first. The LEFT JOIN takes the date from the parent document, so
        ' once documents are deleted below, these rows would get a null date and no longer match
        ' the filter.
        g_Comando = "DELETE TabellaRiferimentiDocumenti from "
        g_Comando = g_Comando & "TabellaRiferimentiDocumenti LEFT JOIN TabellaDocumenti ON TabellaRiferimentiDocumenti.IndiceDocumentoAssociato = TabellaDocumenti.Indice  "
        g_Comando = g_Comando & " where TabellaDocumenti.DataDocumento < '" & ConvertiInDataPerDBMySQL(DateValue(Data.Text)) & "'"

        ComandoSql.CommandText = g_Comando
        ComandoSql.Connection = ConnessioneDB
        ComandoSql.ExecuteNonQuery()
        ComandoSql.Dispose()

        ' Completed steps turn light green with gray text.
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).DefaultCellStyle.BackColor = Color.LightGreen
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).DefaultCellStyle.ForeColor = Color.Gray
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).Value = GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).FormattedValue & " ... Eseguita"
        ProgressBarMenu.Value = ProgressBarMenu.Value + 1

        GrigliaRecordCancellati.Rows.Add()
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).Value = "Cancellazione --> Tabella Documenti"
        GrigliaRecordCancellati.Refresh()

        ' Removes every document dated before the cut-off. The comparison is strict, so documents
        ' dated on the cut-off day are kept.
        g_Comando = "DELETE from TabellaDocumenti where DataDocumento < '" & ConvertiInDataPerDBMySQL(DateValue(Data.Text)) & "' "

        ComandoSql.CommandText = g_Comando
        ComandoSql.Connection = ConnessioneDB
        ComandoSql.ExecuteNonQuery()
        ComandoSql.Dispose()

        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).DefaultCellStyle.BackColor = Color.LightGreen
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).DefaultCellStyle.ForeColor = Color.Gray
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).Value = GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).FormattedValue & " ... Eseguita"
        ProgressBarMenu.Value = ProgressBarMenu.Value + 1

        GrigliaRecordCancellati.Rows.Add()
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).Value = "Cancellazione --> Tabella Documenti in Ingresso"
        GrigliaRecordCancellati.Refresh()

        ' Uses the same date filter, limited through TabellaParametriDocumenti to document codes
        ' whose parameters have DocumentoDaTerzi = 1. It has its own progress row.
        g_Comando = "DELETE TabellaDocumenti from "
        g_Comando = g_Comando & "TabellaDocumenti LEFT JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaDocumenti.CodiceDocumento where DataDocumento < '" & ConvertiInDataPerDBMySQL(DateValue(Data.Text)) & "' and TabellaParametriDocumenti.DocumentoDaTerzi = 1 "

        ComandoSql.CommandText = g_Comando
        ComandoSql.Connection = ConnessioneDB
        ComandoSql.ExecuteNonQuery()
        ComandoSql.Dispose()

        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).DefaultCellStyle.BackColor = Color.LightGreen
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).DefaultCellStyle.ForeColor = Color.Gray
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).Value = GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).FormattedValue & " ... Eseguita"
        ProgressBarMenu.Value = ProgressBarMenu.Value + 1

        GrigliaRecordCancellati.Rows.Add()
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).Value = "Cancellazione --> Tabella Righe Documenti"
        GrigliaRecordCancellati.Refresh()

        ' These rows are filtered on their own DataDocumento column rather than through the parent
        ' document, so running after the document delete does not change which rows match.
        g_Comando = "DELETE from TabellaRighe where DataDocumento < '" & ConvertiInDataPerDBMySQL(DateValue(Data.Text)) & "'"

        ComandoSql.CommandText = g_Comando
        ComandoSql.Connection = ConnessioneDB
        ComandoSql.ExecuteNonQuery()
        ComandoSql.Dispose()

        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).DefaultCellStyle.BackColor = Color.LightGreen
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).DefaultCellStyle.ForeColor = Color.Gray
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).Value = GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).FormattedValue & " ... Eseguita"
        ProgressBarMenu.Value = ProgressBarMenu.Value + 1

        GrigliaRecordCancellati.Rows.Add()
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).Value = "Cancellazione --> Tabella Scadenze Documenti"
        GrigliaRecordCancellati.Refresh()

        g_Comando = "DELETE from TabellaScadenzeDocumenti where DataDocumento < '" & ConvertiInDataPerDBMySQL(DateValue(Data.Text)) & "' "

        ComandoSql.CommandText = g_Comando
        ComandoSql.Connection = ConnessioneDB
        ComandoSql.ExecuteNonQuery()
        ComandoSql.Dispose()

        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).DefaultCellStyle.BackColor = Color.LightGreen
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).DefaultCellStyle.ForeColor = Color.Gray
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).Value = GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).FormattedValue & " ... Eseguita"
        ProgressBarMenu.Value = ProgressBarMenu.Value + 1

        GrigliaRecordCancellati.Rows.Add()
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).Value = "Cancellazione --> Tabella Iva del Documento"
        GrigliaRecordCancellati.Refresh()

        g_Comando = "DELETE from TabellaIvaDelDocumento where DataDocumento < '" & ConvertiInDataPerDBMySQL(DateValue(Data.Text)) & "' "

        ComandoSql.CommandText = g_Comando
        ComandoSql.Connection = ConnessioneDB
        ComandoSql.ExecuteNonQuery()
        ComandoSql.Dispose()

        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).DefaultCellStyle.BackColor = Color.LightGreen
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).DefaultCellStyle.ForeColor = Color.Gray
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).Value = GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).FormattedValue & " ... Eseguita"
        ProgressBarMenu.Value = ProgressBarMenu.Value + 1

        ' Manual deadlines are those with no linked document (IndiceDocumentoAssociato 0 or null).
        ' Payments are deleted before their deadlines, because the payment delete joins to
        ' TabellaScadenze and needs those rows in place.
        If ScadenzeManuali.Checked = True Then
            GrigliaRecordCancellati.Rows.Add()
            GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).Value = "Cancellazione --> Tabella Scadenze (Manuali)"
            GrigliaRecordCancellati.Refresh()

            g_Comando = "DELETE TabellaPagamentiScadenza from "
            g_Comando = g_Comando & "TabellaPagamentiScadenza LEFT JOIN TabellaScadenze ON TabellaPagamentiScadenza.IndiceAssociatoScadenza = TabellaScadenze.Indice "

            ' When NonCancellareScadenzeNonSaldate is checked, only settled deadlines (Saldata =
            ' 1) are removed, so unpaid ones survive the cut-off.
            If NonCancellareScadenzeNonSaldate.Checked = True Then
                g_Comando = g_Comando & "where Data < '" & ConvertiInDataPerDBMySQL(DateValue(Data.Text)) & "' and Saldata = 1 and (IndiceDocumentoAssociato = 0 or isnull(IndiceDocumentoAssociato)) "
            Else
                g_Comando = g_Comando & "where Data < '" & ConvertiInDataPerDBMySQL(DateValue(Data.Text)) & "' and (IndiceDocumentoAssociato = 0 or isnull(IndiceDocumentoAssociato))"
            End If

            ComandoSql.CommandText = g_Comando
            ComandoSql.Connection = ConnessioneDB
            ComandoSql.ExecuteNonQuery()
            ComandoSql.Dispose()


            g_Comando = "DELETE from TabellaScadenze "

            If NonCancellareScadenzeNonSaldate.Checked = True Then
                g_Comando = g_Comando & "where Data < '" & ConvertiInDataPerDBMySQL(DateValue(Data.Text)) & "' and Saldata = 1 and (IndiceDocumentoAssociato = 0 or isnull(IndiceDocumentoAssociato)) "
            Else
                g_Comando = g_Comando & "where Data < '" & ConvertiInDataPerDBMySQL(DateValue(Data.Text)) & "' and (IndiceDocumentoAssociato = 0 or isnull(IndiceDocumentoAssociato))"
            End If

            ComandoSql.CommandText = g_Comando
            ComandoSql.Connection = ConnessioneDB
            ComandoSql.ExecuteNonQuery()
            ComandoSql.Dispose()

        End If

        ' This marking and increment run even when the manual option is off. That keeps the count
        ' of increments at 25 whatever options are chosen, and in that case the marking applies to
        ' the last row already in the grid.
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).DefaultCellStyle.BackColor = Color.LightGreen
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).DefaultCellStyle.ForeColor = Color.Gray
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).Value = GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).FormattedValue & " ... Eseguita"
        ProgressBarMenu.Value = ProgressBarMenu.Value + 1

        ' This block has no linked-document condition, so it removes every deadline before the
        ' cut-off, linked or not, together with its payments. Unpaid deadlines are again kept when
        ' NonCancellareScadenzeNonSaldate is checked.
        If ScadenzeAutomatiche.Checked = True Then
            GrigliaRecordCancellati.Rows.Add()
            GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).Value = "Cancellazione --> Tabella Scadenze (automatiche)"
            GrigliaRecordCancellati.Refresh()

            g_Comando = "DELETE TabellaPagamentiScadenza from "
            g_Comando = g_Comando & "TabellaPagamentiScadenza LEFT JOIN TabellaScadenze ON TabellaPagamentiScadenza.IndiceAssociatoScadenza = TabellaScadenze.Indice "

            If NonCancellareScadenzeNonSaldate.Checked = True Then
                g_Comando = g_Comando & "where Data < '" & ConvertiInDataPerDBMySQL(DateValue(Data.Text)) & "' and Saldata = 1 "
            Else
                g_Comando = g_Comando & "where Data < '" & ConvertiInDataPerDBMySQL(DateValue(Data.Text)) & "' "
            End If

            ComandoSql.CommandText = g_Comando
            ComandoSql.Connection = ConnessioneDB
            ComandoSql.ExecuteNonQuery()
            ComandoSql.Dispose()


            g_Comando = "DELETE from TabellaScadenze "

            If NonCancellareScadenzeNonSaldate.Checked = True Then
                g_Comando = g_Comando & "where Data < '" & ConvertiInDataPerDBMySQL(DateValue(Data.Text)) & "' and Saldata = 1 "
            Else
                g_Comando = g_Comando & "where Data < '" & ConvertiInDataPerDBMySQL(DateValue(Data.Text)) & "' "
            End If

            ComandoSql.CommandText = g_Comando
            ComandoSql.Connection = ConnessioneDB
            ComandoSql.ExecuteNonQuery()
            ComandoSql.Dispose()

        End If

        ' Runs whether or not the block above ran, like the marking after the manual block.
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).DefaultCellStyle.BackColor = Color.LightGreen
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).DefaultCellStyle.ForeColor = Color.Gray
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).Value = GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).FormattedValue & " ... Eseguita"
        ProgressBarMenu.Value = ProgressBarMenu.Value + 1


        GrigliaRecordCancellati.Rows.Add()
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).Value = "Cancellazione --> Tabella Movimenti Articoli"
        GrigliaRecordCancellati.Refresh()

        ' Removes the original movements before the cut-off. Their totals were captured in
        ' GrigliaMovimentiArticoli before this method started, and ComprimiMovimentiArticoli
        ' re-inserts them at the end.
        g_Comando = "DELETE from TabellaMovimentiArticoli where DataRiferimentoMovimentoArticoli < '" & ConvertiInDataPerDBMySQL(DateValue(Data.Text)) & "'"

        ComandoSql.CommandText = g_Comando
        ComandoSql.Connection = ConnessioneDB
        ComandoSql.ExecuteNonQuery()
        ComandoSql.Dispose()

        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).DefaultCellStyle.BackColor = Color.LightGreen
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).DefaultCellStyle.ForeColor = Color.Gray
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).Value = GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).FormattedValue & " ... Eseguita"
        ProgressBarMenu.Value = ProgressBarMenu.Value + 1

        GrigliaRecordCancellati.Rows.Add()
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).Value = "Cancellazione --> Tabella Inventario"
        GrigliaRecordCancellati.Refresh()

        ' Inventory headers are filtered on their own reference date.
        g_Comando = "DELETE from TabellaInventario where DataRiferimentoInventario < '" & ConvertiInDataPerDBMySQL(DateValue(Data.Text)) & "'"

        ComandoSql.CommandText = g_Comando
        ComandoSql.Connection = ConnessioneDB
        ComandoSql.ExecuteNonQuery()
        ComandoSql.Dispose()

        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).DefaultCellStyle.BackColor = Color.LightGreen
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).DefaultCellStyle.ForeColor = Color.Gray
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).Value = GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).FormattedValue & " ... Eseguita"
        ProgressBarMenu.Value = ProgressBarMenu.Value + 1

        GrigliaRecordCancellati.Rows.Add()
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).Value = "Cancellazione --> Tabella Righe Inventario"
        GrigliaRecordCancellati.Refresh()

        g_Comando = "DELETE TabellaRigheInventario from "
        g_Comando = g_Comando & "TabellaRigheInventario LEFT JOIN TabellaInventario ON TabellaRigheInventario.IndiceInventario = TabellaInventario.Indice where TabellaInventario.DataRiferimentoInventario < '" & ConvertiInDataPerDBMySQL(DateValue(Data.Text)) & "'"

        ComandoSql.CommandText = g_Comando
        ComandoSql.Connection = ConnessioneDB
        ComandoSql.ExecuteNonQuery()
        ComandoSql.Dispose()

        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).DefaultCellStyle.BackColor = Color.LightGreen
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).DefaultCellStyle.ForeColor = Color.Gray
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).Value = GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).FormattedValue & " ... Eseguita"
        ProgressBarMenu.Value = ProgressBarMenu.Value + 1

        GrigliaRecordCancellati.Rows.Add()
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).Value = "Cancellazione --> Tabella Ri.Ba."
        GrigliaRecordCancellati.Refresh()

        ' The tables from here to the appointments step are each filtered on a single date column
        ' of their own, with no join.
        g_Comando = "DELETE from TabellaRiba where DataDocumento < '" & ConvertiInDataPerDBMySQL(DateValue(Data.Text)) & "'"

        ComandoSql.CommandText = g_Comando
        ComandoSql.Connection = ConnessioneDB
        ComandoSql.ExecuteNonQuery()
        ComandoSql.Dispose()

        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).DefaultCellStyle.BackColor = Color.LightGreen
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).DefaultCellStyle.ForeColor = Color.Gray
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).Value = GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).FormattedValue & " ... Eseguita"
        ProgressBarMenu.Value = ProgressBarMenu.Value + 1

        GrigliaRecordCancellati.Rows.Add()
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).Value = "Cancellazione --> Tabella Liquidazione Iva"
        GrigliaRecordCancellati.Refresh()

        g_Comando = "DELETE from TabellaLiquidazioneIva where Data < '" & ConvertiInDataPerDBMySQL(DateValue(Data.Text)) & "'"

        ComandoSql.CommandText = g_Comando
        ComandoSql.Connection = ConnessioneDB
        ComandoSql.ExecuteNonQuery()
        ComandoSql.Dispose()

        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).DefaultCellStyle.BackColor = Color.LightGreen
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).DefaultCellStyle.ForeColor = Color.Gray
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).Value = GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).FormattedValue & " ... Eseguita"
        ProgressBarMenu.Value = ProgressBarMenu.Value + 1

        GrigliaRecordCancellati.Rows.Add()
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).Value = "Cancellazione --> Tabella Riepilogo Iva"
        GrigliaRecordCancellati.Refresh()

        ' Filters by year instead of date. Anno is converted to an integer and compared with the
        ' year of the cut-off, so a cut-off in year N removes rows up to year N-1. With the
        ' default cut-off on the first of January, this matches the date filters elsewhere.
        g_Comando = "DELETE from TabellaRiepilogoIva where CONVERT(Anno,INT) < " & Val(DateValue(Data.Text).Year) & ""

        ComandoSql.CommandText = g_Comando
        ComandoSql.Connection = ConnessioneDB
        ComandoSql.ExecuteNonQuery()
        ComandoSql.Dispose()

        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).DefaultCellStyle.BackColor = Color.LightGreen
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).DefaultCellStyle.ForeColor = Color.Gray
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).Value = GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).FormattedValue & " ... Eseguita"
        ProgressBarMenu.Value = ProgressBarMenu.Value + 1

        GrigliaRecordCancellati.Rows.Add()
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).Value = "Cancellazione --> Tabella Movimenti Agenti"
        GrigliaRecordCancellati.Refresh()

        g_Comando = "DELETE from TabellaMovimentiAgenti where DataDocumento < '" & ConvertiInDataPerDBMySQL(DateValue(Data.Text)) & "'"

        ComandoSql.CommandText = g_Comando
        ComandoSql.Connection = ConnessioneDB
        ComandoSql.ExecuteNonQuery()
        ComandoSql.Dispose()

        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).DefaultCellStyle.BackColor = Color.LightGreen
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).DefaultCellStyle.ForeColor = Color.Gray
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).Value = GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).FormattedValue & " ... Eseguita"
        ProgressBarMenu.Value = ProgressBarMenu.Value + 1

        GrigliaRecordCancellati.Rows.Add()
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).Value = "Cancellazione --> Tabella Associata Scheda Produzione"
        GrigliaRecordCancellati.Refresh()

        ' Rows associated with a production card are deleted before the cards themselves, because
        ' the LEFT JOIN needs the card's date to select them.
        g_Comando = "DELETE TabellaAssociataSchedaProduzione from "
        g_Comando = g_Comando & "TabellaAssociataSchedaProduzione LEFT JOIN TabellaSchedaProduzione ON TabellaAssociataSchedaProduzione.IndiceAssociatoSchedaProduzione = TabellaSchedaProduzione.Indice "
        g_Comando = g_Comando & "where TabellaSchedaProduzione.DataSchedaProduzione < '" & ConvertiInDataPerDBMySQL(DateValue(Data.Text)) & "'"

        ComandoSql.CommandText = g_Comando
        ComandoSql.Connection = ConnessioneDB
        ComandoSql.ExecuteNonQuery()
        ComandoSql.Dispose()

        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).DefaultCellStyle.BackColor = Color.LightGreen
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).DefaultCellStyle.ForeColor = Color.Gray
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).Value = GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).FormattedValue & " ... Eseguita"
        ProgressBarMenu.Value = ProgressBarMenu.Value + 1

        GrigliaRecordCancellati.Rows.Add()
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).Value = "Cancellazione --> Tabella Scheda Produzione"
        GrigliaRecordCancellati.Refresh()

        ' The cards are deleted only after the associated rows above, so that join could still
        ' find their dates.
        g_Comando = "DELETE From TabellaSchedaProduzione where DataSchedaProduzione < '" & ConvertiInDataPerDBMySQL(DateValue(Data.Text)) & "'"


        ComandoSql.CommandText = g_Comando
        ComandoSql.Connection = ConnessioneDB
        ComandoSql.ExecuteNonQuery()
        ComandoSql.Dispose()

        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).DefaultCellStyle.BackColor = Color.LightGreen
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).DefaultCellStyle.ForeColor = Color.Gray
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).Value = GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).FormattedValue & " ... Eseguita"
        ProgressBarMenu.Value = ProgressBarMenu.Value + 1

        GrigliaRecordCancellati.Rows.Add()
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).Value = "Cancellazione --> Tabella Prima Nota"
        GrigliaRecordCancellati.Refresh()

        g_Comando = "DELETE from TabellaPrimaNota where Data < '" & ConvertiInDataPerDBMySQL(DateValue(Data.Text)) & "'"


        ComandoSql.CommandText = g_Comando
        ComandoSql.Connection = ConnessioneDB
        ComandoSql.ExecuteNonQuery()
        ComandoSql.Dispose()

        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).DefaultCellStyle.BackColor = Color.LightGreen
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).DefaultCellStyle.ForeColor = Color.Gray
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).Value = GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).FormattedValue & " ... Eseguita"
        ProgressBarMenu.Value = ProgressBarMenu.Value + 1

        GrigliaRecordCancellati.Rows.Add()
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).Value = "Cancellazione --> Tabella Spostamento Articoli"
        GrigliaRecordCancellati.Refresh()

        g_Comando = "DELETE from TabellaSpostamentoArticoli where DataRiferimentoSpostamentoArticoli < '" & ConvertiInDataPerDBMySQL(DateValue(Data.Text)) & "'"

        ComandoSql.CommandText = g_Comando
        ComandoSql.Connection = ConnessioneDB
        ComandoSql.ExecuteNonQuery()
        ComandoSql.Dispose()

        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).DefaultCellStyle.BackColor = Color.LightGreen
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).DefaultCellStyle.ForeColor = Color.Gray
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).Value = GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).FormattedValue & " ... Eseguita"
        ProgressBarMenu.Value = ProgressBarMenu.Value + 1

        GrigliaRecordCancellati.Rows.Add()
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).Value = "Cancellazione --> Tabella Righe Spostamento Articoli"
        GrigliaRecordCancellati.Refresh()

        g_Comando = "DELETE from TabellaRigheSpostamentoArticoli where DataRiferimentoSpostamentoArticoli < '" & ConvertiInDataPerDBMySQL(DateValue(Data.Text)) & "'"

        ComandoSql.CommandText = g_Comando
        ComandoSql.Connection = ConnessioneDB
        ComandoSql.ExecuteNonQuery()
        ComandoSql.Dispose()

        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).DefaultCellStyle.BackColor = Color.LightGreen
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).DefaultCellStyle.ForeColor = Color.Gray
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).Value = GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).FormattedValue & " ... Eseguita"
        ProgressBarMenu.Value = ProgressBarMenu.Value + 1

        GrigliaRecordCancellati.Rows.Add()
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).Value = "Cancellazione --> Tabella Memo"
        GrigliaRecordCancellati.Refresh()

        g_Comando = "DELETE from TabellaMemo where Data < '" & ConvertiInDataPerDBMySQL(DateValue(Data.Text)) & "'"

        ComandoSql.CommandText = g_Comando
        ComandoSql.Connection = ConnessioneDB
        ComandoSql.ExecuteNonQuery()
        ComandoSql.Dispose()

        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).DefaultCellStyle.BackColor = Color.LightGreen
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).DefaultCellStyle.ForeColor = Color.Gray
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).Value = GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).FormattedValue & " ... Eseguita"
        ProgressBarMenu.Value = ProgressBarMenu.Value + 1

        GrigliaRecordCancellati.Rows.Add()
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).Value = "Cancellazione --> Tabella Movimenti Automezzi Aziendali"
        GrigliaRecordCancellati.Refresh()

        g_Comando = "DELETE from TabellaRigheAutomezziAziendali where Data < '" & ConvertiInDataPerDBMySQL(DateValue(Data.Text)) & "'"

        ComandoSql.CommandText = g_Comando
        ComandoSql.Connection = ConnessioneDB
        ComandoSql.ExecuteNonQuery()
        ComandoSql.Dispose()

        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).DefaultCellStyle.BackColor = Color.LightGreen
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).DefaultCellStyle.ForeColor = Color.Gray
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).Value = GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).FormattedValue & " ... Eseguita"
        ProgressBarMenu.Value = ProgressBarMenu.Value + 1

        GrigliaRecordCancellati.Rows.Add()
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).Value = "Cancellazione --> Tabella Appuntamenti"
        GrigliaRecordCancellati.Refresh()

        g_Comando = "DELETE from TabellaAppuntamenti where Data < '" & ConvertiInDataPerDBMySQL(DateValue(Data.Text)) & "'"

        ComandoSql.CommandText = g_Comando
        ComandoSql.Connection = ConnessioneDB
        ComandoSql.ExecuteNonQuery()
        ComandoSql.Dispose()

        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).DefaultCellStyle.BackColor = Color.LightGreen
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).DefaultCellStyle.ForeColor = Color.Gray
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).Value = GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).FormattedValue & " ... Eseguita"
        ProgressBarMenu.Value = ProgressBarMenu.Value + 1

        GrigliaRecordCancellati.Rows.Add()
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).Value = "Cancellazione --> Allegati Documenti"
        GrigliaRecordCancellati.Refresh()

        ' Deletes attachments through ConnessioneDB_FILE using the two grids loaded before this
        ' method ran, because the documents they refer to are already gone from the database.
        CancellaAllegatiDocumenti()

        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).DefaultCellStyle.BackColor = Color.LightGreen
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).DefaultCellStyle.ForeColor = Color.Gray
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).Value = GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).FormattedValue & " ... Eseguita"
        ProgressBarMenu.Value = ProgressBarMenu.Value + 1


        GrigliaRecordCancellati.Rows.Add()
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).Value = "Compressione  --> Movimenti Articoli"
        GrigliaRecordCancellati.Refresh()

        ' Runs last, after the movement delete above, so the summary rows it inserts are not
        ' removed by that delete.
        ComprimiMovimentiArticoli()

        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).DefaultCellStyle.BackColor = Color.LightGreen
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).DefaultCellStyle.ForeColor = Color.Gray
        GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).Value = GrigliaRecordCancellati.Rows(GrigliaRecordCancellati.RowCount - 1).Cells(0).FormattedValue & " ... Eseguita"
        ProgressBarMenu.Value = ProgressBarMenu.Value + 1
    End Sub
    ''' <summary>
    ''' Deletes TabellaAllegati rows of type 'Documenti' whose owner index appears among the
    ''' documents in GrigliaDocumentiDaCancellare. All statements are gathered into one string and
    ''' executed once on ConnessioneDB_FILE, and nothing runs when no owner matches. For example,
    ''' owners 4 and 9 checked against documents 9 and 12 produce one DELETE, for 9.
    ''' </summary>
    Public Sub CancellaAllegatiDocumenti()
        Dim ComandoSql As MySql.Data.MySqlClient.MySqlCommand = New MySql.Data.MySqlClient.MySqlCommand
        Dim IndiceAllegato As Long
        Dim ContatoreRowAllegato, ContatoreRowDocumento As Integer
        Dim ComandoDelete As String

        ComandoDelete = ""
        ' Each attachment owner is compared with every listed document, so the work grows with the
        ' product of the two row counts.
        For ContatoreRowAllegato = 0 To GrigliaAllegatiDaCancellare.RowCount - 1
            ' Val reads the leading number of the displayed text and returns 0 when the text does
            ' not start with one.
            IndiceAllegato = Val(GrigliaAllegatiDaCancellare.Rows(ContatoreRowAllegato).Cells(0).FormattedValue)

            For ContatoreRowDocumento = 0 To GrigliaDocumentiDaCancellare.RowCount - 1
                If Val(GrigliaDocumentiDaCancellare.Rows(ContatoreRowDocumento).Cells(0).FormattedValue) = IndiceAllegato Then
                    ComandoDelete = ComandoDelete & "DELETE from TabellaAllegati where IndiceAssociato = " & IndiceAllegato & " and Tipo = 'Documenti';"
                    ' Exit For stops at the first match, so each attachment row gives at most one
                    ' DELETE. The GROUP BY in AggiornaGrigliaAllegati already makes the owners
                    ' unique.
                    Exit For
                End If
            Next
        Next
        If ComandoDelete <> "" Then
            ComandoSql.CommandText = ComandoDelete
            ComandoSql.Connection = ConnessioneDB_FILE
            ComandoSql.ExecuteNonQuery()
            ComandoSql.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Keeps the newest steps in view. With 10 rows, the first displayed row becomes 7, so rows 7
    ''' to 9 are visible.
    ''' </summary>
    Private Sub GrigliaRecordCancellati_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles GrigliaRecordCancellati.RowsAdded
        If GrigliaRecordCancellati.RowCount > 3 Then GrigliaRecordCancellati.FirstDisplayedScrollingRowIndex = GrigliaRecordCancellati.RowCount - 3
    End Sub

    ''' <summary>
    ''' Runs the whole purge. Every runtime error in this handler jumps to Errore, including errors
    ''' raised by CancellaDati and the methods it calls. The three grid loaders catch their own
    ''' exceptions, so a failed load does not reach Errore.
    ''' </summary>
    Private Sub EseguiCompattazione_Click(sender As Object, e As EventArgs) Handles EseguiCompattazione.Click
        On Error GoTo Errore

        ' IsDateCris checks the text before anything else, and an invalid date stops the run here
        ' without touching the database.
        If IsDateCris(Data.Text) = False Then
            MsgBox("Attenzione, inserire la data in modo corretto!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' The first prompt asks the user to confirm that a backup exists and that no other
        ' sessions are open. Cancel stops the run.
        If MsgBox("Attenzione, prima di procedere, è necessario:" & Chr(13) & Chr(10) & " - effettuare un backup (copia di consultazione) del database" & Chr(13) & Chr(10) & " - assicurarsi che non siano aperte altre sessioni di BelneNix", MsgBoxStyle.OkCancel + MsgBoxStyle.Information) = MsgBoxResult.Cancel Then
            Exit Sub
        End If

        ' DefaultButton2 makes No the preselected answer, so pressing Enter does not start the
        ' irreversible step.
        If MsgBox("Attenzione, OPERAZIONE IRREVERSIBILE!" & Chr(10) & Chr(13) & "Eseguire la cancellazione dei dati antecedenti al " & Data.Text & "?" & Chr(10) & Chr(13) & Chr(10) & Chr(13) & "(N.B. questa operazione potrebbe richiedere diversi minuti)", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Exclamation) = MsgBoxResult.No Then
            Exit Sub
        End If

        ' Disabling the form keeps the user from editing Data while the statements below each
        ' re-parse it.
        Me.Enabled = False
        Cursor = Cursors.WaitCursor
        ' The snapshots must be loaded before CancellaDati deletes their source rows, because
        ' compression and attachment removal read only these grids.
        AggiornaGrigliaMovimentiArticoli()
        AggiornaGrigliaAllegati()
        AggiornaGrigliaDocumentiDaCancellare()


        ' Set again because AggiornaGrigliaMovimentiArticoli restores the default cursor when it
        ' finishes.
        Me.Cursor = Cursors.WaitCursor

        ' 25 equals the number of increments CancellaDati performs, so the bar is full at the end.
        ProgressBarMenu.Maximum = 25
        ProgressBarMenu.Value = 0
        ' The start and success entries are logged only when operation logging is enabled. The
        ' disconnect entry below is written either way.
        If g_DisabilitaLogOperazioni = False Then ScriviLog(g_Utente, My.Computer.Name, Now, "Avvio procedura di Ottimizzazione / Cancellazione dati antecedenti al: " & Data.Text, False)

        ' The progress grid needs its single column before CancellaDati writes into Cells(0).
        DimensionaGrigliaRecordCancellati()

        CancellaDati()

        If g_DisabilitaLogOperazioni = False Then ScriviLog(g_Utente, My.Computer.Name, Now, "Procedura di Ottimizzazione / Cancellazione avvenuta con successo", False)

        ScriviLog(g_Utente, My.Computer.Name, Now, "Disconnessione", False)
        ' Log entries are written to the database and then cleared, the same sequence the error
        ' path uses.
        ScriviLogSuDatabase()
        PulisciLog()


        Me.Enabled = True
        Me.Cursor = Cursors.Default

        MsgBox("Cancellazione dati completata con successo!", MsgBoxStyle.Information)
        MsgBox("ATTENZIONE! E' necessario riavviare BelneNix!", MsgBoxStyle.Information)
        ' After success, the database selection form is shown. The global flag is raised only
        ' around ChiudiTuttiFormAperti and lowered again afterwards.
        F_SelezioneDatabase.Show()
        g_PuoiChiudereFormPrimoAvvio = True
        ChiudiTuttiFormAperti("F_SelezioneDatabase")
        g_PuoiChiudereFormPrimoAvvio = False


        ' Turns off the error handler before the normal exit.
        On Error GoTo 0
        Exit Sub
' Error path. It re-enables the form, logs the failure when logging is enabled, advises restoring
' a backup, writes and clears the log, and then End terminates the whole application.
Errore:
        Me.Enabled = True
        If g_DisabilitaLogOperazioni = False Then ScriviLog(g_Utente, My.Computer.Name, Now, "Errore procedura di Ottimizzazione / Cancellazione dati", False)
        MsgBox("La funzione di ottimizzazione / cancellazione dati è andata in errore, è consigliato ripristinare un backup del database.", MsgBoxStyle.Critical)
        ScriviLogSuDatabase()
        PulisciLog()
        End

    End Sub

    Private Sub Chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens F_Calendario modally. The current text goes in through the shared g_DataSelezionata,
    ''' and whatever the dialog leaves there is taken back. On Error Resume Next ignores errors
    ''' during the exchange.
    ''' </summary>
    Private Sub Data_DoubleClick(sender As Object, e As EventArgs) Handles Data.DoubleClick
        On Error Resume Next
        g_DataSelezionata = Data.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then
            Data.Text = g_DataSelezionata
        End If
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' When the box loses focus, ConvertiInData normalises the text and the box is cleared if
    ''' IsDateCris rejects the result. The run button's own check then stops on it.
    ''' </summary>
    Private Sub Data_LostFocus(sender As Object, e As EventArgs) Handles Data.LostFocus
        Data.Text = ConvertiInData(Data.Text)
        If IsDateCris(Data.Text) = False Then
            Data.Text = ""
        End If

    End Sub
End Class
