' Shows, for a chosen period and party type, one row per CodiceAnagrafica with the summed taxable,
' VAT and total amounts from TabellaDocumenti, and below it a grid with the documents of the
' selected party. AggiornaGriglia drives a refresh: it counts the groups for the progress bar,
' fills Griglia from a grouped query, then reloads DataTableDocumentiDettaglio with every matching
' document for the detailed export. Selecting a summary row copies its P.Iva and C.F. into
' PartitaIvaRigaSelezionata and CodiceFiscaleRigaSelezionata, and AggiornaGrigliaDettaglio reads
' those two boxes to query that party's documents. Filters come from Dal, Al, Tipologia and
' ImportoMinimo; the last two are saved on close and restored on load. Griglia can be exported to
' an xlsx workbook through Excel automation or to a semicolon-separated text file.
Imports MySql.Data.MySqlClient
Imports System.IO
Imports MySql.Data.Types
Imports System.Math

Public Class F_ElencoClientiFornitori

    ''' <summary>
    ''' When True, Griglia_SelectionChanged returns at once and leaves the detail grid as it is;
    ''' Griglia_Click sets it back to False, and as a Boolean field it starts False.
    ''' </summary>
    Dim NonAggiornareDettaglio As Boolean
    ''' <summary>
    ''' Holds one row per document matching the current filters, keyed by CodiceAnagrafica.
    ''' CaricaDatasetDettaglio rebuilds it on every refresh, and EsportaExcelDettagliata reads it to
    ''' nest document lines under their summary rows.
    ''' </summary>
    Dim DataTableDocumentiDettaglio As New DataTable

    ''' <summary>
    ''' Restores the size saved in ResizeForm.ini in the shared folder, under a section named after
    ''' the form. With Full = No the form is sized from Width and Height and centred in the working
    ''' area by integer division: a 1200 x 800 form in a 1920 x 1040 area gets Left 960 - 600 = 360
    ''' and Top 520 - 400 = 120. With Full = Si it is maximised; any other value, or a missing file,
    ''' keeps the designer size.
    ''' </summary>
    Private Sub F_ElencoClientiFornitori_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        If System.IO.File.Exists(g_CartellaCondivisa & "\ResizeForm.ini") = True Then
            If LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "No" Then ' non massimizzato
                Me.Width = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Width", "", False)
                Me.Height = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Height", "", False)
                Me.Top = My.Computer.Screen.WorkingArea.Height \ 2 - Me.Height \ 2
                Me.Left = My.Computer.Screen.WorkingArea.Width \ 2 - Me.Width \ 2
            Else
                If LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "Si" Then
                    Me.WindowState = FormWindowState.Maximized ' maximizzato
                End If
            End If
        End If
    End Sub

    Private Sub F_ElencoClientiFornitori_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Chiudo anteprima stampa se aperta...
        On Error Resume Next
        ' Any error from closing the print preview is ignored; On Error GoTo 0 then restores
        ' normal error handling for the saves below.
        F_AnteprimaDiStampa.Close()
        On Error GoTo 0

        ' ImportoMinimo shows formatted text with a " €" suffix; it is stored here as a Double,
        ' and Load formats it again when the form next opens.
        ScriviVarDouble("F_ElencoClientiFornitori_ImportoMinimo", ConvertiInNumero(ImportoMinimo.Text))
        ScriviVarString("F_ElencoClientiFornitori_Tipologia", Tipologia.Text)
        SalvaDimensioniDelForm(Me.Name, Me.Width, Me.Height, Me.WindowState)
    End Sub

    ''' <summary>
    ''' Sets fonts and icon, defaults the period to the whole current year, restores the saved
    ''' minimum amount and party type, and builds the empty summary grid. No query runs here: data
    ''' appears only after Aggiorna or a click on a date label.
    ''' </summary>
    Private Sub F_ElencoClientiFornitori_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)

        If g_IconaFormImposta = True Then
            Me.Icon = g_IconaForm
        End If
        Me.Text = "BelneNix    -    Elenco Clienti / Fornitori"

        Griglia.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        Griglia.DefaultCellStyle.ForeColor = Color.Black

        GrigliaDettaglio.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        GrigliaDettaglio.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaDettaglio.DefaultCellStyle.ForeColor = Color.Black

        Dal.Text = "01/01/" & Now.Date.Year
        Al.Text = "31/12/" & Now.Date.Year
        ' The saved Double is shown with g_DecimaliValuta decimals plus " €"; every reader of
        ' ImportoMinimo passes the text through ConvertiInNumero before using it as a number.
        ImportoMinimo.Text = FormatNumber(LeggiVarDouble("F_ElencoClientiFornitori_ImportoMinimo"), g_DecimaliValuta) & " €"
        Tipologia.Text = LeggiVarString("F_ElencoClientiFornitori_Tipologia")
        ' An empty saved value, as on first use, falls back to Clienti, which adds a party-type
        ' filter to the queries.
        If Tipologia.Text = "" Then
            Tipologia.Text = "Clienti"
        End If

        DimensionaGriglia()

    End Sub

    Private Sub Chiudi_Click(sender As System.Object, e As System.EventArgs) Handles Chiudi.Click
        Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the seven unbound summary columns from nothing and leaves the grid without data
    ''' rows. It also serves to empty the summary grid when the dates are picked by calendar or
    ''' Tipologia changes. AggiornaGriglia fills cells by index 0 to 6, and both exports read the
    ''' same indexes, so the insertion order below must stay in step with them.
    ''' </summary>
    Sub DimensionaGriglia()

        Griglia.Visible = False

        Griglia.DataSource = Nothing

        Griglia.RowCount = 1
        Griglia.CurrentCell = Nothing
        ' Setting ColumnCount to 0 removes every column and, with them, every row, including the
        ' one created by RowCount = 1, so the grid restarts empty.
        Griglia.ColumnCount = 0
        Griglia.Refresh()

        Dim CampoCodiceAnagrafica As New DataGridViewTextBoxColumn
        CampoCodiceAnagrafica.HeaderText = "Codice"
        CampoCodiceAnagrafica.Width = 80

        Dim CampoRagioneSociale As New DataGridViewTextBoxColumn
        CampoRagioneSociale.HeaderText = "Ragione Sociale"
        CampoRagioneSociale.Width = 521
        ' With Fill, Ragione Sociale takes up whatever width the fixed-width columns leave.
        CampoRagioneSociale.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        Dim CampoPartitaIva As New DataGridViewTextBoxColumn
        CampoPartitaIva.HeaderText = "P.Iva"
        CampoPartitaIva.Width = 130

        Dim CampoCodiceFiscale As New DataGridViewTextBoxColumn
        CampoCodiceFiscale.HeaderText = "C.F."
        CampoCodiceFiscale.Width = 150

        Dim CampoImponibile As New DataGridViewTextBoxColumn
        CampoImponibile.HeaderText = "Imponibile"
        CampoImponibile.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' Amount cells hold numbers and display them with g_FormatoValuta followed by " €". The
        ' exports read FormattedValue, so this suffix reaches the text file as is and goes through
        ' ConvertiInNumero for Excel.
        CampoImponibile.DefaultCellStyle.Format = g_FormatoValuta & " €"
        CampoImponibile.DefaultCellStyle.BackColor = Color.WhiteSmoke
        CampoImponibile.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        CampoImponibile.Width = 115

        Dim CampoIva As New DataGridViewTextBoxColumn
        CampoIva.HeaderText = "Iva"
        CampoIva.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        CampoIva.DefaultCellStyle.Format = g_FormatoValuta & " €"
        CampoIva.DefaultCellStyle.BackColor = Color.WhiteSmoke
        CampoIva.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        CampoIva.Width = 115

        Dim CampoTotale As New DataGridViewTextBoxColumn
        CampoTotale.HeaderText = "Totale"
        CampoTotale.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        CampoTotale.DefaultCellStyle.Format = g_FormatoValuta & " €"
        ' The total column takes its background from the ColoreTotale control, so changing that
        ' control's colour changes this column too.
        CampoTotale.DefaultCellStyle.BackColor = ColoreTotale.BackColor
        CampoTotale.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        CampoTotale.Width = 115

        Griglia.Columns.Insert(0, CampoCodiceAnagrafica)
        Griglia.Columns.Insert(1, CampoRagioneSociale)
        Griglia.Columns.Insert(2, CampoPartitaIva)
        Griglia.Columns.Insert(3, CampoCodiceFiscale)
        Griglia.Columns.Insert(4, CampoImponibile)
        Griglia.Columns.Insert(5, CampoIva)
        Griglia.Columns.Insert(6, CampoTotale)

        ' Sorting is off on every column, so rows keep the order in which they were added, and the
        ' row indexes walked by the exports follow that order.
        For i = 0 To Griglia.ColumnCount - 1
            Griglia.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        Griglia.Visible = True

        Griglia.ClearSelection()

    End Sub

    ''' <summary>
    ''' Rebuilds the nine detail columns and leaves the grid empty. AggiornaGrigliaDettaglio calls
    ''' it first each time, which is why other handlers can empty the detail grid just by setting
    ''' ColumnCount to 0. The columns carry DataPropertyName and Name, but rows are added one by one
    ''' and filled by index 0 to 8, so the order here must match the cell assignments there.
    ''' </summary>
    Sub DimensionaGrigliaDettaglio()

        GrigliaDettaglio.Visible = False

        GrigliaDettaglio.DataSource = Nothing

        GrigliaDettaglio.RowCount = 0
        GrigliaDettaglio.CurrentCell = Nothing
        GrigliaDettaglio.ColumnCount = 0
        GrigliaDettaglio.Refresh()

        Dim CampoCodiceDocumento As New DataGridViewTextBoxColumn
        CampoCodiceDocumento.DataPropertyName = "CodiceDocumento"
        CampoCodiceDocumento.HeaderText = "Codice"
        CampoCodiceDocumento.Name = "CodiceDocumento"
        CampoCodiceDocumento.Width = 80

        Dim CampoNomeDocumento As New DataGridViewTextBoxColumn
        CampoNomeDocumento.DataPropertyName = "TipoDocumento"
        CampoNomeDocumento.HeaderText = "Tipo"
        CampoNomeDocumento.Name = "TipoDocumento"
        CampoNomeDocumento.Width = 200

        Dim CampoNumeroDocumento As New DataGridViewTextBoxColumn
        CampoNumeroDocumento.DataPropertyName = "NumeroDocumento"
        CampoNumeroDocumento.HeaderText = "N°"
        CampoNumeroDocumento.Name = "NumeroDocumento"
        CampoNumeroDocumento.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        CampoNumeroDocumento.Width = 80

        Dim CampoSerieDocumento As New DataGridViewTextBoxColumn
        CampoSerieDocumento.DataPropertyName = "SerieDocumento"
        CampoSerieDocumento.HeaderText = "S."
        CampoSerieDocumento.Name = "SerieDocumento"
        CampoSerieDocumento.Width = 30

        Dim CampoDataDocumento As New DataGridViewTextBoxColumn
        CampoDataDocumento.DataPropertyName = "DataDocumento"
        CampoDataDocumento.HeaderText = "Data"
        CampoDataDocumento.Name = "DataDocumento"
        CampoDataDocumento.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        CampoDataDocumento.Width = 100

        ' Riferimento has no Name or DataPropertyName: AggiornaGrigliaDettaglio composes its text
        ' from three reference fields, and it fills the width the other columns leave.
        Dim CampoDataRiferimento As New DataGridViewTextBoxColumn
        CampoDataRiferimento.HeaderText = "Riferimento"
        CampoDataRiferimento.Width = 391
        CampoDataRiferimento.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        Dim CampoImponibile As New DataGridViewTextBoxColumn
        CampoImponibile.DataPropertyName = "TotaleImponibile"
        CampoImponibile.HeaderText = "Imponibile"
        CampoImponibile.Name = "TotaleImponibile"
        CampoImponibile.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        CampoImponibile.DefaultCellStyle.Format = g_FormatoValuta & " €"
        CampoImponibile.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        CampoImponibile.Width = 115

        Dim CampoIva As New DataGridViewTextBoxColumn
        CampoIva.DataPropertyName = "TotaleIva"
        CampoIva.HeaderText = "Iva"
        CampoIva.Name = "TotaleIva"
        CampoIva.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        CampoIva.DefaultCellStyle.Format = g_FormatoValuta & " €"
        CampoIva.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        CampoIva.Width = 115

        Dim CampoTotale As New DataGridViewTextBoxColumn
        CampoTotale.DataPropertyName = "TotaleDocumento"
        CampoTotale.HeaderText = "Totale"
        CampoTotale.Name = "TotaleDocumento"
        CampoTotale.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        CampoTotale.DefaultCellStyle.Format = g_FormatoValuta & " €"
        CampoTotale.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        CampoTotale.Width = 115

        GrigliaDettaglio.Columns.Insert(0, CampoCodiceDocumento)
        GrigliaDettaglio.Columns.Insert(1, CampoNomeDocumento)
        GrigliaDettaglio.Columns.Insert(2, CampoNumeroDocumento)
        GrigliaDettaglio.Columns.Insert(3, CampoSerieDocumento)
        GrigliaDettaglio.Columns.Insert(4, CampoDataDocumento)
        GrigliaDettaglio.Columns.Insert(5, CampoDataRiferimento)
        GrigliaDettaglio.Columns.Insert(6, CampoImponibile)
        GrigliaDettaglio.Columns.Insert(7, CampoIva)
        GrigliaDettaglio.Columns.Insert(8, CampoTotale)

        For i = 0 To GrigliaDettaglio.ColumnCount - 1
            GrigliaDettaglio.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        GrigliaDettaglio.Visible = True

        GrigliaDettaglio.ClearSelection()

    End Sub

    ''' <summary>
    ''' Counts the summary rows that AggiornaGriglia is about to add by wrapping the same grouped
    ''' query in an outer COUNT over its groups; the result becomes ProgressBarMenu.Maximum. The
    ''' WHERE, Tipologia, date and HAVING pieces must stay identical to those in AggiornaGriglia, or
    ''' the count and the rows added will differ.
    ''' </summary>
    Function NumeroRigheDaInserire() As Integer

        ' Questa funzione calcola il n. delle righe totale da inserire, senza gestire gli eventuali 
        ' duplicati nelle date per i clienti/fornitori
        Dim RecordDB As MySqlDataReader
        Dim ComandoMySql As New MySqlCommand
        Dim Numero As Integer

        ' Only documents with a P.Iva or a codice fiscale take part; documents where both are
        ' empty are dropped before grouping.
        g_Comando = "Select count(*) as SommaRecord FROM ("
        g_Comando = g_Comando & "Select MIN(TabellaDocumenti.CodiceAnagrafica) as PrimoDiCodiceAnagrafica, sum(TabellaDocumenti.TotaleImponibileAssoluto) as SommaDiTotaleImponibile FROM (TabellaTipiDiDocumenti INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaTipiDiDocumenti.Codice) INNER JOIN TabellaDocumenti ON TabellaDocumenti.CodiceDocumento = TabellaTipiDiDocumenti.Codice WHERE (TabellaDocumenti.PartitaIva <> '' or TabellaDocumenti.CodiceFiscale <> '') "
        ' Clienti keeps documents not issued by third parties and Fornitori keeps those issued by
        ' third parties; both require a document type that creates a credit or a debit. Any other
        ' Tipologia text adds no type condition to this query.
        If Tipologia.Text = "Clienti" Then
            g_Comando = g_Comando & " and TabellaParametriDocumenti.DocumentoDaTerzi = 0 and (TabellaParametriDocumenti.CreaCredito = 1 or TabellaParametriDocumenti.CreaDebito = 1) "
        End If
        If Tipologia.Text = "Fornitori" Then
            g_Comando = g_Comando & " and TabellaParametriDocumenti.DocumentoDaTerzi = 1 and (TabellaParametriDocumenti.CreaCredito = 1 or TabellaParametriDocumenti.CreaDebito = 1) "
        End If
        ' Each end of the period applies only when IsDateCris accepts its text: two valid dates
        ' give a closed range, one gives an open range, and none gives no date condition. The
        ' dates are converted by ConvertiInDataPerDBMySQL and quoted into the SQL text.
        If IsDateCris(Dal.Text) = True And IsDateCris(Al.Text) = True Then
            g_Comando = g_Comando & " and TabellaDocumenti.DataDocumento >= '" & ConvertiInDataPerDBMySQL(DateValue(Dal.Text)) & "' " & " and TabellaDocumenti.DataDocumento <= '" & ConvertiInDataPerDBMySQL(DateValue(Al.Text)) & "' "
        End If
        If IsDateCris(Dal.Text) = True And IsDateCris(Al.Text) = False Then
            g_Comando = g_Comando & " and TabellaDocumenti.DataDocumento >= '" & ConvertiInDataPerDBMySQL(DateValue(Dal.Text)) & "' "
        End If
        If IsDateCris(Dal.Text) = False And IsDateCris(Al.Text) = True Then
            g_Comando = g_Comando & " and TabellaDocumenti.DataDocumento <= '" & ConvertiInDataPerDBMySQL(DateValue(Al.Text)) & "' "
        End If
        ' A minimum above zero adds a HAVING on the sum of TotaleImponibileAssoluto for each
        ' CodiceAnagrafica. With a minimum of 1000, a party with 600 + 500 = 1100 is counted and
        ' one with 900 is not. The derived table needs an alias in MySQL, hence SommaRecord2.
        If ConvertiInNumero(ImportoMinimo.Text) > 0 Then
            g_Comando = g_Comando & " Group By TabellaDocumenti.CodiceAnagrafica HAVING sum(TabellaDocumenti.TotaleImponibileAssoluto) >= " & ConvertiInNumero(ImportoMinimo.Text) & ") as SommaRecord2 "
        Else
            g_Comando = g_Comando & " GROUP BY TabellaDocumenti.CodiceAnagrafica ) as SommaRecord2 "
        End If

        ComandoMySql.CommandText = g_Comando
        ComandoMySql.Connection = ConnessioneDB
        RecordDB = ComandoMySql.ExecuteReader

        If RecordDB.HasRows Then
            RecordDB.Read()
            ' COUNT(*) over an empty derived table still returns one row with 0. Numero also stays
            ' at its default of 0 when no row is read.
            If IsDBNull(RecordDB("SommaRecord")) = False Then
                Numero = RecordDB("SommaRecord")
            Else
                Numero = 0
            End If
        End If

        ' ConnessioneDB is shared, and it cannot run another command while this reader is open, so
        ' the reader is closed before returning.
        RecordDB.Close()

        Return Numero

    End Function

    ''' <summary>
    ''' Runs the full refresh: locks the controls, resets both grids, counts the groups for the
    ''' progress bar, fills Griglia from the grouped query, reloads DataTableDocumentiDettaglio
    ''' through CaricaDatasetDettaglio, then unlocks the same controls.
    ''' </summary>
    Sub AggiornaGriglia()

        Dim RecordDB As MySqlDataReader
        Dim ComandoMySql As New MySqlCommand
        Dim Numero As Integer

        ' While these controls are disabled, no other refresh, export or close can be started from
        ' them; the same set is enabled again at the end.
        Aggiorna.Enabled = False
        Esporta.Enabled = False
        Chiudi.Enabled = False
        GroupBox3.Enabled = False
        GroupBox4.Enabled = False
        GroupBox5.Enabled = False
        GroupBox9.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ' DimensionaGriglia empties the summary grid; the detail grid is emptied by dropping its
        ' columns, which AggiornaGrigliaDettaglio rebuilds when it next runs.
        DimensionaGriglia()
        GrigliaDettaglio.RowCount = 0
        GrigliaDettaglio.CurrentCell = Nothing
        GrigliaDettaglio.ColumnCount = 0
        GrigliaDettaglio.Refresh()

        ' DimensionaGriglia left the grid visible; it is hidden again while rows are added and
        ' shown only after the detail table is loaded.
        Griglia.Visible = False

        Numero = NumeroRigheDaInserire()
        ' The maximum comes from the count query, and the loop below adds one step per row read.
        ProgressBarMenu.Maximum = Numero
        ProgressBarMenu.Value = 0

        ' MIN picks a single name, P.Iva and C.F. for each CodiceAnagrafica; when a party's
        ' documents differ, the lowest value is shown. An empty string sorts lowest, so if any
        ' document of the party has an empty P.Iva, the row shows an empty P.Iva.
        g_Comando = "Select MIN(TabellaDocumenti.CodiceDocumento) as PrimoDiCodiceDocumento, MIN(TabellaDocumenti.CodiceAnagrafica) as PrimoDiCodiceAnagrafica, MIN(TabellaDocumenti.RagioneSociale) as PrimoDiRagioneSociale, MIN(TabellaDocumenti.PartitaIva) as PrimoDiPartitaIva, MIN(TabellaDocumenti.CodiceFiscale) as PrimoDiCodiceFiscale, "
        ' Sign rule: documents from third parties that create a credit are subtracted and all
        ' others are added. For a supplier, a purchase with taxable 1000 that creates a debit and
        ' a third-party document of 200 that creates a credit give 1000 - 200 = 800. The same CASE
        ' is repeated for VAT and total, so the three columns follow one rule.
        g_Comando = g_Comando & " sum(CASE WHEN TabellaParametriDocumenti.DocumentoDaTerzi = 1 and TabellaParametriDocumenti.CreaCredito = 1 THEN TabellaDocumenti.TotaleImponibileAssoluto * -1 ELSE TabellaDocumenti.TotaleImponibileAssoluto END) as SommaDiTotaleImponibile, "
        g_Comando = g_Comando & " sum(CASE WHEN TabellaParametriDocumenti.DocumentoDaTerzi = 1 and TabellaParametriDocumenti.CreaCredito = 1 THEN TabellaDocumenti.TotaleIvaAssoluto * -1 ELSE TabellaDocumenti.TotaleIvaAssoluto END) as SommaDiTotaleIva, "
        g_Comando = g_Comando & " sum(CASE WHEN TabellaParametriDocumenti.DocumentoDaTerzi = 1 and TabellaParametriDocumenti.CreaCredito = 1 THEN TabellaDocumenti.TotaleDocumentoAssoluto * -1 ELSE TabellaDocumenti.TotaleDocumentoAssoluto END) as SommaDiTotaleDocumento "
        g_Comando = g_Comando & " FROM (TabellaTipiDiDocumenti INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaTipiDiDocumenti.Codice) "
        g_Comando = g_Comando & " INNER JOIN TabellaDocumenti ON TabellaDocumenti.CodiceDocumento = TabellaTipiDiDocumenti.Codice WHERE (TabellaDocumenti.PartitaIva <> '' or TabellaDocumenti.CodiceFiscale <> '') "
        If Tipologia.Text = "Clienti" Then
            g_Comando = g_Comando & " and TabellaParametriDocumenti.DocumentoDaTerzi = 0 and (TabellaParametriDocumenti.CreaCredito = 1 or TabellaParametriDocumenti.CreaDebito = 1) "
        End If
        If Tipologia.Text = "Fornitori" Then
            g_Comando = g_Comando & " and TabellaParametriDocumenti.DocumentoDaTerzi = 1 and (TabellaParametriDocumenti.CreaCredito = 1 or TabellaParametriDocumenti.CreaDebito = 1) "
        End If
        If IsDateCris(Dal.Text) = True And IsDateCris(Al.Text) = True Then
            g_Comando = g_Comando & " and TabellaDocumenti.DataDocumento >= '" & ConvertiInDataPerDBMySQL(DateValue(Dal.Text)) & "' " & " and TabellaDocumenti.DataDocumento <= '" & ConvertiInDataPerDBMySQL(DateValue(Al.Text)) & "' "
        End If
        If IsDateCris(Dal.Text) = True And IsDateCris(Al.Text) = False Then
            g_Comando = g_Comando & " and TabellaDocumenti.DataDocumento >= '" & ConvertiInDataPerDBMySQL(DateValue(Dal.Text)) & "' "
        End If
        If IsDateCris(Dal.Text) = False And IsDateCris(Al.Text) = True Then
            g_Comando = g_Comando & " and TabellaDocumenti.DataDocumento <= '" & ConvertiInDataPerDBMySQL(DateValue(Al.Text)) & "' "
        End If
        ' The HAVING tests the unsigned TotaleImponibileAssoluto sum, not the signed sum shown in
        ' the grid. With the 1000 and 200 documents above and a minimum of 1100, the party passes
        ' on 1200 while its Imponibile cell shows 800.
        If ConvertiInNumero(ImportoMinimo.Text) > 0 Then
            g_Comando = g_Comando & " Group By TabellaDocumenti.CodiceAnagrafica HAVING sum(TabellaDocumenti.TotaleImponibileAssoluto) >= " & ConvertiInNumero(ImportoMinimo.Text)
        Else
            g_Comando = g_Comando & " Group By TabellaDocumenti.CodiceAnagrafica "
        End If

        ComandoMySql.CommandText = g_Comando
        ComandoMySql.Connection = ConnessioneDB
        RecordDB = ComandoMySql.ExecuteReader

        Dim n As Integer
        n = 0
        If RecordDB.HasRows = True Then
            ' Each reader row becomes a new grid row, written by column index in the order
            ' DimensionaGriglia inserted the columns. The bar advances one step per row, and
            ' Me.Refresh repaints it while this loop holds the form.
            Do While RecordDB.Read()
                Griglia.Rows.Add()
                Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value = RecordDB("PrimoDiCodiceAnagrafica")
                Griglia.Rows(Griglia.RowCount - 1).Cells(1).Value = RecordDB("PrimoDiRagioneSociale")
                Griglia.Rows(Griglia.RowCount - 1).Cells(2).Value = RecordDB("PrimoDiPartitaIva")
                Griglia.Rows(Griglia.RowCount - 1).Cells(3).Value = RecordDB("PrimoDiCodiceFiscale")
                Griglia.Rows(Griglia.RowCount - 1).Cells(4).Value = RecordDB("SommaDiTotaleImponibile")
                Griglia.Rows(Griglia.RowCount - 1).Cells(5).Value = RecordDB("SommaDiTotaleIva")
                Griglia.Rows(Griglia.RowCount - 1).Cells(6).Value = RecordDB("SommaDiTotaleDocumento")
                n = n + 1
                ProgressBarMenu.Value = ProgressBarMenu.Value + 1
                Me.Refresh()
            Loop
        End If

        ' The reader must be closed before CaricaDatasetDettaglio runs its own command on
        ' ConnessioneDB.
        RecordDB.Close()

        '----------------------------------------------------------

        CaricaDatasetDettaglio()

        '----------------------------------------------------------

        'Deseleziono tutto
        Griglia.ClearSelection()

        Griglia.Visible = True

        Aggiorna.Enabled = True
        Esporta.Enabled = True
        Chiudi.Enabled = True
        GroupBox3.Enabled = True
        GroupBox4.Enabled = True
        GroupBox5.Enabled = True
        GroupBox9.Enabled = True
        Me.Cursor = Cursors.Default

        Griglia.Focus()

        ProgressBarMenu.Value = 0

    End Sub

    ''' <summary>
    ''' Lists the documents of the party whose P.Iva or C.F. sits in the two selection boxes, newest
    ''' first, after rebuilding the detail columns. No minimum amount applies here. Clienti e
    ''' Fornitori adds only the credit-or-debit condition.
    ''' </summary>
    Sub AggiornaGrigliaDettaglio()

        Dim RecordDB As MySqlDataReader
        Dim ComandoMySql As New MySqlCommand
        Dim n As Integer

        DimensionaGrigliaDettaglio()
        GrigliaDettaglio.Visible = False

        ' P.Iva takes precedence: when it is not empty, documents are matched on it alone;
        ' otherwise they are matched on the codice fiscale, as happens when MIN returned an empty
        ' P.Iva for the row. Both parameters are added below, although the text names only one of
        ' them.
        If PartitaIvaRigaSelezionata.Text <> "" Then
            g_Comando = "Select * FROM (TabellaTipiDiDocumenti INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaTipiDiDocumenti.Codice) "
            g_Comando = g_Comando & "INNER JOIN TabellaDocumenti ON TabellaDocumenti.CodiceDocumento = TabellaTipiDiDocumenti.Codice WHERE TabellaDocumenti.PartitaIva = @PartitaIva "
        Else
            g_Comando = "Select * FROM (TabellaTipiDiDocumenti INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaTipiDiDocumenti.Codice) "
            g_Comando = g_Comando & "INNER JOIN TabellaDocumenti ON TabellaDocumenti.CodiceDocumento = TabellaTipiDiDocumenti.Codice WHERE TabellaDocumenti.CodiceFiscale = @CodiceFiscale "
        End If
        If Tipologia.Text = "Clienti" Then
            g_Comando = g_Comando & " and TabellaParametriDocumenti.DocumentoDaTerzi = 0 and (TabellaParametriDocumenti.CreaCredito = 1 or TabellaParametriDocumenti.CreaDebito = 1) "
        End If
        If Tipologia.Text = "Fornitori" Then
            g_Comando = g_Comando & " and TabellaParametriDocumenti.DocumentoDaTerzi = 1 and (TabellaParametriDocumenti.CreaCredito = 1 or TabellaParametriDocumenti.CreaDebito = 1) "
        End If
        If Tipologia.Text = "Clienti e Fornitori" Then
            g_Comando = g_Comando & " and (TabellaParametriDocumenti.CreaCredito = 1 or TabellaParametriDocumenti.CreaDebito = 1) "
        End If

        If IsDateCris(Dal.Text) = True And IsDateCris(Al.Text) = True Then
            g_Comando = g_Comando & " and TabellaDocumenti.DataDocumento >= '" & ConvertiInDataPerDBMySQL(DateValue(Dal.Text)) & "' " & " and TabellaDocumenti.DataDocumento <= '" & ConvertiInDataPerDBMySQL(DateValue(Al.Text)) & "' "
        End If
        If IsDateCris(Dal.Text) = True And IsDateCris(Al.Text) = False Then
            g_Comando = g_Comando & " and TabellaDocumenti.DataDocumento >= '" & ConvertiInDataPerDBMySQL(DateValue(Dal.Text)) & "' "
        End If
        If IsDateCris(Dal.Text) = False And IsDateCris(Al.Text) = True Then
            g_Comando = g_Comando & " and TabellaDocumenti.DataDocumento <= '" & ConvertiInDataPerDBMySQL(DateValue(Al.Text)) & "' "
        End If

        g_Comando = g_Comando & " Order By TabellaDocumenti.DataDocumento DESC "

        ComandoMySql.CommandText = g_Comando
        ComandoMySql.Connection = ConnessioneDB
        ComandoMySql.Parameters.AddWithValue("@PartitaIva", PartitaIvaRigaSelezionata.Text)
        ComandoMySql.Parameters.AddWithValue("@CodiceFiscale", CodiceFiscaleRigaSelezionata.Text)
        RecordDB = ComandoMySql.ExecuteReader

        n = 0
        If RecordDB.HasRows = True Then
            Do While RecordDB.Read()
                GrigliaDettaglio.Rows.Add()
                GrigliaDettaglio.Rows(GrigliaDettaglio.RowCount - 1).Cells(0).Value = RecordDB("CodiceDocumento")
                GrigliaDettaglio.Rows(GrigliaDettaglio.RowCount - 1).Cells(1).Value = RecordDB("TipoDocumento")
                GrigliaDettaglio.Rows(GrigliaDettaglio.RowCount - 1).Cells(2).Value = RecordDB("NumeroDocumento")
                GrigliaDettaglio.Rows(GrigliaDettaglio.RowCount - 1).Cells(3).Value = RecordDB("SerieDocumento")
                ' DataDocumento is formatted as a short date string, so this cell holds text
                ' rather than a date.
                GrigliaDettaglio.Rows(GrigliaDettaglio.RowCount - 1).Cells(4).Value = FormatDateTime(RecordDB("DataDocumento"), DateFormat.ShortDate)
                ' The reference text is built only when DataRiferimento is not NULL, as
                ' Riferimento, then N° and NumeroRiferimento, then del and that date. Otherwise
                ' the cell is empty, even if Riferimento has a value.
                If IsDBNull(RecordDB("DataRiferimento")) = False Then
                    GrigliaDettaglio.Rows(GrigliaDettaglio.RowCount - 1).Cells(5).Value = RecordDB("Riferimento") & " N° " & RecordDB("NumeroRiferimento") & " del " & FormatDateTime(RecordDB("DataRiferimento"), DateFormat.ShortDate)
                Else
                    GrigliaDettaglio.Rows(GrigliaDettaglio.RowCount - 1).Cells(5).Value = ""
                End If
                GrigliaDettaglio.Rows(GrigliaDettaglio.RowCount - 1).Cells(6).Value = RecordDB("TotaleImponibile")
                GrigliaDettaglio.Rows(GrigliaDettaglio.RowCount - 1).Cells(7).Value = RecordDB("TotaleIva")
                GrigliaDettaglio.Rows(GrigliaDettaglio.RowCount - 1).Cells(8).Value = RecordDB("TotaleDocumento")
            Loop
        End If

        RecordDB.Close()

        'Deseleziono tutto
        GrigliaDettaglio.ClearSelection()

        GrigliaDettaglio.Visible = True

    End Sub

    ''' <summary>
    ''' Rebuilds DataTableDocumentiDettaglio with one row per document matching Tipologia and the
    ''' period, newest first, each holding CodiceAnagrafica, a one-line description and three
    ''' amounts. Neither the P.Iva/C.F. condition nor the minimum amount applies here.
    ''' EsportaExcelDettagliata picks rows by CodiceAnagrafica for each summary row, so only
    ''' documents of listed parties reach the export.
    ''' </summary>
    Sub CaricaDatasetDettaglio()

        ' Recupero da DB e scarico sul DataTableDocumentiDettaglio tutti i documenti del periodo

        Dim RecordDB As MySqlDataReader
        Dim ComandoMySql As New MySqlCommand
        Dim Comando As String

        ' Rows and columns are cleared and recreated on every call, so the table always has
        ' exactly these five columns, in the order Rows.Add passes values below.
        DataTableDocumentiDettaglio.Rows.Clear()
        DataTableDocumentiDettaglio.Columns.Clear()
        DataTableDocumentiDettaglio.Columns.Add("CodiceAnagrafica", Type.GetType("System.String"))
        DataTableDocumentiDettaglio.Columns.Add("Documento", Type.GetType("System.String"))
        DataTableDocumentiDettaglio.Columns.Add("Imponibile", Type.GetType("System.Decimal"))
        DataTableDocumentiDettaglio.Columns.Add("Iva", Type.GetType("System.Decimal"))
        DataTableDocumentiDettaglio.Columns.Add("Totale", Type.GetType("System.Decimal"))

        Comando = "Select * FROM (TabellaTipiDiDocumenti INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaTipiDiDocumenti.Codice) "
        ' Indice > 0 gives the WHERE a first condition, so every optional filter below can start
        ' with "and"; it also leaves out rows whose Indice is not positive.
        Comando = Comando & "INNER JOIN TabellaDocumenti ON TabellaDocumenti.CodiceDocumento = TabellaTipiDiDocumenti.Codice WHERE TabellaDocumenti.Indice > 0 "
        If Tipologia.Text = "Clienti" Then
            Comando = Comando & " and TabellaParametriDocumenti.DocumentoDaTerzi = 0 and (TabellaParametriDocumenti.CreaCredito = 1 or TabellaParametriDocumenti.CreaDebito = 1) "
        End If
        If Tipologia.Text = "Fornitori" Then
            Comando = Comando & " and TabellaParametriDocumenti.DocumentoDaTerzi = 1 and (TabellaParametriDocumenti.CreaCredito = 1 or TabellaParametriDocumenti.CreaDebito = 1) "
        End If
        If Tipologia.Text = "Clienti e Fornitori" Then
            Comando = Comando & " and (TabellaParametriDocumenti.CreaCredito = 1 or TabellaParametriDocumenti.CreaDebito = 1) "
        End If
        If IsDateCris(Dal.Text) = True And IsDateCris(Al.Text) = True Then
            Comando = Comando & " and TabellaDocumenti.DataDocumento >= '" & ConvertiInDataPerDBMySQL(DateValue(Dal.Text)) & "' " & " and TabellaDocumenti.DataDocumento <= '" & ConvertiInDataPerDBMySQL(DateValue(Al.Text)) & "' "
        End If
        If IsDateCris(Dal.Text) = True And IsDateCris(Al.Text) = False Then
            Comando = Comando & " and TabellaDocumenti.DataDocumento >= '" & ConvertiInDataPerDBMySQL(DateValue(Dal.Text)) & "' "
        End If
        If IsDateCris(Dal.Text) = False And IsDateCris(Al.Text) = True Then
            Comando = Comando & " and TabellaDocumenti.DataDocumento <= '" & ConvertiInDataPerDBMySQL(DateValue(Al.Text)) & "' "
        End If

        Comando = Comando & " Order By TabellaDocumenti.DataDocumento DESC "

        ComandoMySql.CommandText = Comando
        ComandoMySql.Connection = ConnessioneDB
        RecordDB = ComandoMySql.ExecuteReader

        If RecordDB.HasRows = True Then
            Do While RecordDB.Read()
                If IsDBNull(RecordDB("DataRiferimento")) = False Then
                    ' For code D1, type Fattura, number 15 and series A, the description reads D1
                    ' - Fattura n° 15A del followed by the short date, with " - rif. ..." appended
                    ' when DataRiferimento is present; number and series are joined with no
                    ' separator. The amounts are the plain TotaleImponibile, TotaleIva and
                    ' TotaleDocumento, without the summary's sign rule.
                    DataTableDocumentiDettaglio.Rows.Add(RecordDB("CodiceAnagrafica"), RecordDB("CodiceDocumento") & " - " & RecordDB("TipoDocumento") & " n° " & RecordDB("NumeroDocumento") & RecordDB("SerieDocumento") & " del " & FormatDateTime(RecordDB("DataDocumento"), DateFormat.ShortDate) & " - rif. " & RecordDB("Riferimento") & " N° " & RecordDB("NumeroRiferimento") & " del " & FormatDateTime(RecordDB("DataRiferimento"), DateFormat.ShortDate), RecordDB("TotaleImponibile"), RecordDB("TotaleIva"), RecordDB("TotaleDocumento"))
                Else
                    DataTableDocumentiDettaglio.Rows.Add(RecordDB("CodiceAnagrafica"), RecordDB("CodiceDocumento") & " - " & RecordDB("TipoDocumento") & " n° " & RecordDB("NumeroDocumento") & RecordDB("SerieDocumento") & " del " & FormatDateTime(RecordDB("DataDocumento"), DateFormat.ShortDate), RecordDB("TotaleImponibile"), RecordDB("TotaleIva"), RecordDB("TotaleDocumento"))
                End If
            Loop
        End If

        RecordDB.Close()

    End Sub

    ''' <summary>
    ''' Copies the P.Iva and C.F. of the current row into the selection boxes, or blanks them if
    ''' that row is not selected. The detail is not reloaded here; Griglia_SelectionChanged does
    ''' that. On Error Resume Next lets the handler carry on when CurrentRow is Nothing.
    ''' </summary>
    Private Sub Griglia_Click(sender As Object, e As System.EventArgs) Handles Griglia.Click
        On Error Resume Next
        NonAggiornareDettaglio = False
        ' There is nothing to read when no row is selected or the grid has at most one column, as
        ' after it has been emptied.
        If Griglia.SelectedRows.Count = 0 Or Griglia.ColumnCount <= 1 Then
            Exit Sub
        End If
        PartitaIvaRigaSelezionata.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(2).FormattedValue
        CodiceFiscaleRigaSelezionata.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(3).FormattedValue
        If Griglia.Rows(Griglia.CurrentRow.Index).Selected = False Then
            PartitaIvaRigaSelezionata.Text = ""
            CodiceFiscaleRigaSelezionata.Text = ""
        End If
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' By default, Enter moves the grid to the next row, which changes the selection and reloads
    ''' the detail.
    ''' </summary>
    Private Sub Griglia_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Griglia.KeyDown
        'evita di selezionare la riga premendo invio
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' Escape (character code 27) clears the selection and both selection boxes and empties the
    ''' detail grid by dropping its columns; the next AggiornaGrigliaDettaglio rebuilds them.
    ''' </summary>
    Private Sub Griglia_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Griglia.KeyPress

        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 27 Then
            'Azzero i testi della riga selezionata...
            PartitaIvaRigaSelezionata.Text = ""
            CodiceFiscaleRigaSelezionata.Text = ""

            Griglia.ClearSelection()

            GrigliaDettaglio.RowCount = 0
            GrigliaDettaglio.CurrentCell = Nothing
            GrigliaDettaglio.ColumnCount = 0
            GrigliaDettaglio.Refresh()

        End If
    End Sub

    ''' <summary>
    ''' The columns are not sortable, so a header click only clears the selection; SelectionChanged
    ''' then exits early because no row is selected, and the detail grid keeps its last content.
    ''' </summary>
    Private Sub Griglia_ColumnHeaderMouseClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Griglia.ColumnHeaderMouseClick
        'Deseleziono tutto
        Griglia.ClearSelection()
    End Sub

    ''' <summary>
    ''' Stores the current sort of Griglia in TabellaOrdinamentoGriglia, one row per Form and
    ''' Griglia pair: it inserts when no row exists and updates it otherwise. Colonna is the sorted
    ''' column index, NomeColonnaDB is that column's DataPropertyName, and Ordinamento is SortOrder
    ''' minus 1, so None, Ascending and Descending (0, 1, 2) are stored as -1, 0 and 1.
    ''' </summary>
    Sub SalvaOrdinamentoGriglia(ByVal NomeForm As String, ByVal NomeGriglia As String, ByVal NumeroColonnaCliccata As Integer)

        Dim ComandoMySql As New MySqlCommand
        Dim RecordDB As MySqlDataReader

        g_Comando = "Select Indice from TabellaOrdinamentoGriglia WHERE Form = '" & ConvertiInStringa(NomeForm) & "' and Griglia = '" & ConvertiInStringa(NomeGriglia) & "'"
        ComandoMySql.CommandText = g_Comando
        ComandoMySql.Connection = ConnessioneDB
        RecordDB = ComandoMySql.ExecuteReader

        ' Read runs before HasRows is tested; HasRows reflects the whole result, so a single
        ' matching row is enough to choose UPDATE.
        RecordDB.Read()

        If RecordDB.HasRows = False Then
            g_Comando = "INSERT INTO TabellaOrdinamentoGriglia (Form,Griglia,Colonna,NomeColonnaDB,Ordinamento) "
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "'" & ConvertiInStringa(NomeForm) & "',"
            g_Comando = g_Comando & "'" & ConvertiInStringa(NomeGriglia) & "',"
            g_Comando = g_Comando & "" & Val(Griglia.Columns(NumeroColonnaCliccata).DataGridView.SortedColumn.Index) & ","
            g_Comando = g_Comando & "'" & ConvertiInStringa(Griglia.Columns(NumeroColonnaCliccata).DataPropertyName) & "',"
            g_Comando = g_Comando & "" & (Val(Griglia.Columns(NumeroColonnaCliccata).DataGridView.SortOrder) - 1) & ""
            g_Comando = g_Comando & ")"
        Else
            g_Comando = "UPDATE TabellaOrdinamentoGriglia SET "
            g_Comando = g_Comando & "Form = '" & ConvertiInStringa(NomeForm) & "', "
            g_Comando = g_Comando & "Griglia = '" & ConvertiInStringa(NomeGriglia) & "', "
            g_Comando = g_Comando & "Colonna = " & Val(Griglia.Columns(NumeroColonnaCliccata).DataGridView.SortedColumn.Index) & ", "
            g_Comando = g_Comando & "NomeColonnaDB = '" & ConvertiInStringa(Griglia.Columns(NumeroColonnaCliccata).DataPropertyName) & "', "
            g_Comando = g_Comando & "Ordinamento = " & (Val(Griglia.Columns(NumeroColonnaCliccata).DataGridView.SortOrder) - 1) & " "
            g_Comando = g_Comando & "WHERE Form = '" & ConvertiInStringa(NomeForm) & "' and Griglia = '" & ConvertiInStringa(NomeGriglia) & "'"
        End If

        ' The SELECT reader is closed before the same command object and connection run the INSERT
        ' or UPDATE.
        RecordDB.Close()

        ComandoMySql.CommandText = g_Comando
        ComandoMySql.Connection = ConnessioneDB
        ComandoMySql.ExecuteNonQuery()

        ComandoMySql.Dispose()

    End Sub

    ''' <summary>
    ''' Makes the detail grid follow the summary selection. It refreshes the selection boxes from
    ''' the current row, then either empties the detail grid, when both boxes are empty or the
    ''' current row is not selected, or reloads it. Errors raised here, including inside
    ''' AggiornaGrigliaDettaglio, are skipped by On Error Resume Next.
    ''' </summary>
    Private Sub Griglia_SelectionChanged(sender As Object, e As System.EventArgs) Handles Griglia.SelectionChanged
        On Error Resume Next
        'Questo lo metto qua altrimenti mi da errore alla creazione
        If NonAggiornareDettaglio = True Then Exit Sub
        If Griglia.SelectedRows.Count = 0 Or Griglia.ColumnCount <= 1 Then
            Exit Sub
        End If
        If Griglia.Rows(Griglia.CurrentRow.Index).Selected = True Then
            PartitaIvaRigaSelezionata.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(2).FormattedValue
            CodiceFiscaleRigaSelezionata.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(3).FormattedValue
        Else
            PartitaIvaRigaSelezionata.Text = ""
            CodiceFiscaleRigaSelezionata.Text = ""
        End If

        ' With both boxes empty there is nothing to match, so the detail grid is emptied by
        ' dropping its columns instead of running a query.
        If PartitaIvaRigaSelezionata.Text = "" And CodiceFiscaleRigaSelezionata.Text = "" Then
            GrigliaDettaglio.RowCount = 0
            GrigliaDettaglio.CurrentCell = Nothing
            GrigliaDettaglio.ColumnCount = 0
            GrigliaDettaglio.Refresh()
        Else
            AggiornaGrigliaDettaglio()
        End If

        On Error GoTo 0
    End Sub

    Private Sub Aggiorna_Click(sender As System.Object, e As System.EventArgs) Handles Aggiorna.Click
        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' Blanking both dates removes the date condition from every query; both grids lose their rows
    ''' but keep their columns, and data returns only with the next refresh.
    ''' </summary>
    Private Sub ResetDate_Click(sender As System.Object, e As System.EventArgs) Handles ResetDate.Click
        Dal.Text = ""
        Al.Text = ""
        Griglia.RowCount = 0
        Griglia.Refresh()
        GrigliaDettaglio.RowCount = 0
        GrigliaDettaglio.Refresh()
    End Sub

    ''' <summary>
    ''' Reuses F_Password as a plain number prompt: the current minimum is proposed without the " €"
    ''' suffix, masking is off, and the answer comes back in g_PasswordValore. An empty answer
    ''' leaves the minimum as it was; any other answer empties the summary grid and is shown again
    ''' with g_DecimaliValuta decimals and " €".
    ''' </summary>
    Private Sub ImportoMinimo_Click(sender As System.Object, e As System.EventArgs) Handles ImportoMinimo.Click

        F_Password.Titolo.Text = "Inserire un importo:"
        F_Password.ValoreProposto.Text = FormatNumber(ConvertiInNumero(ImportoMinimo.Text), g_DecimaliValuta)
        F_Password.AbilitaPasswordChar.Checked = False
        F_Password.ShowDialog()
        If g_PasswordValore <> "" Then
            Griglia.RowCount = 0
            Griglia.Refresh()
            ImportoMinimo.Text = FormatNumber(ConvertiInNumero(g_PasswordValore), g_DecimaliValuta) & " €"
        End If

    End Sub

    ''' <summary>
    ''' Opens F_Calendario with the current text in g_DataSelezionata and takes its value back; an
    ''' empty result keeps the old date. The summary grid is then emptied even when the date is
    ''' unchanged, so the user has to refresh.
    ''' </summary>
    Private Sub Dal_DoubleClick(sender As Object, e As System.EventArgs) Handles Dal.DoubleClick
        On Error Resume Next
        g_DataSelezionata = Dal.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then
            Dal.Text = g_DataSelezionata
        End If
        DimensionaGriglia()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Same flow as Dal_DoubleClick, for the end date.
    ''' </summary>
    Private Sub Al_DoubleClick(sender As Object, e As System.EventArgs) Handles Al.DoubleClick
        On Error Resume Next
        g_DataSelezionata = Al.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then
            Al.Text = g_DataSelezionata
        End If
        DimensionaGriglia()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' The queries only test whether ConvertiInNumero of this text is above zero; when it is not,
    ''' they leave out the HAVING clause and every party is listed.
    ''' </summary>
    Private Sub ResetImportoMinimo_Click(sender As System.Object, e As System.EventArgs) Handles ResetImportoMinimo.Click
        ImportoMinimo.Text = "0,00 €"
        Griglia.RowCount = 0
        Griglia.Refresh()
        GrigliaDettaglio.RowCount = 0
        GrigliaDettaglio.Refresh()
    End Sub

    ''' <summary>
    ''' Empties the summary grid, so no rows computed for the previous party type stay on screen;
    ''' the detail grid is not touched here.
    ''' </summary>
    Private Sub Tipologia_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Tipologia.SelectedIndexChanged
        DimensionaGriglia()
    End Sub

    Private Sub EsportazioneStandard_Click(sender As System.Object, e As System.EventArgs) Handles EsportazioneStandard.Click
        EsportaExcelStandard()
    End Sub

    ''' <summary>
    ''' Writes the summary grid to a new xlsx file through Excel automation: the header row comes
    ''' from the column headers, and grid row i goes on sheet row i + 2. Text columns get the @
    ''' format, so codes keep leading zeros; amount columns get g_FormatoNumeri and numeric values.
    ''' Any error jumps to L0, which restores the cursor, reports the error and offers the text
    ''' export instead.
    ''' </summary>
    Sub EsportaExcelStandard()
        On Error GoTo L0

        If Griglia.RowCount = 0 Then
            MsgBox("Attenzione, nessun record da esportare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim file_name As String

        SaveFileDialog1.Filter = "File EXCEL|*.xlsx"
        SaveFileDialog1.FileName = "BelneNix_Elenco_Clienti_Fornitori"
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file xlsx"
        SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            file_name = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        Dim ServizioMacro As String

        Dim i As Integer
        ProgressBarMenu.Maximum = Griglia.RowCount
        ProgressBarMenu.Value = 0

        ' Any existing file at the chosen path is deleted first, so SaveAs writes a new file
        ' there.
        If System.IO.File.Exists(file_name) = True Then
            System.IO.File.Delete(file_name)
        End If
        Me.Cursor = Cursors.WaitCursor

        'Apre una vecchia applicazione o ne crea una nuova.
        Dim AppExcel
        Dim Foglio
        Dim Cela

        ' CreateObject starts Excel through COM. The variables are untyped Objects, so every Excel
        ' member below is resolved at run time, and a wrong member name fails only when it is
        ' reached.
        AppExcel = CreateObject("Excel.Application")

        ' Aggiunge una cartella di lavoro utilizzando il template di Excel.
        Foglio = AppExcel.Workbooks.Add
        Cela = Foglio.Worksheets(1)

        ' creo le intestazioni
        Cela.Range("A1").Value = Griglia.Columns.Item(0).HeaderText
        Cela.Range("B1").Value = Griglia.Columns.Item(1).HeaderText
        Cela.Range("C1").Value = Griglia.Columns.Item(2).HeaderText
        Cela.Range("D1").Value = Griglia.Columns.Item(3).HeaderText
        Cela.Range("E1").Value = Griglia.Columns.Item(4).HeaderText
        Cela.Range("F1").Value = Griglia.Columns.Item(5).HeaderText
        Cela.Range("G1").Value = Griglia.Columns.Item(6).HeaderText

        ' imposto larghezza delle colonne
        Cela.Range("A1").ColumnWidth = 10
        Cela.Range("B1").ColumnWidth = 50
        Cela.Range("C1").ColumnWidth = 15
        Cela.Range("D1").ColumnWidth = 18
        Cela.Range("E1").ColumnWidth = 10
        Cela.Range("F1").ColumnWidth = 10
        Cela.Range("G1").ColumnWidth = 10

        ' imposto lo stile della prima riga
        Cela.Range("A1:B1:C1:D1:E1:F1:G1").Font.Bold = True
        ' A chained colon range such as A1:B1:...:G1 covers the block from A1 to G1, so these
        ' lines style the whole header row.
        Cela.Range("A1:B1:C1:D1:E1:F1:G1").Interior.Color = Color.Gray
        Cela.Range("A1:B1:C1:D1:E1:F1:G1").Font.Color = Color.White

        ' creo le righe con i valori della griglia
        For i = 0 To Griglia.RowCount - 1

            ' Formats are set row by row before the values are written: columns A to D as text, E
            ' to G with g_FormatoNumeri.
            ServizioMacro = "A" & (i + 2) & ":B" & (i + 2) & ":C" & (i + 2) & ":D" & (i + 2)
            Cela.Range(ServizioMacro).NumberFormat = "@"

            ServizioMacro = "E" & (i + 2) & ":F" & (i + 2) & ":G" & (i + 2)
            Cela.Range(ServizioMacro).NumberFormat = g_FormatoNumeri

            ServizioMacro = "A" & (i + 2)
            Cela.Range(ServizioMacro).Value = Griglia.Rows(i).Cells(0).FormattedValue

            ServizioMacro = "B" & (i + 2)
            Cela.Range(ServizioMacro).Value = Griglia.Rows(i).Cells(1).FormattedValue

            ServizioMacro = "C" & (i + 2)
            Cela.Range(ServizioMacro).Value = Griglia.Rows(i).Cells(2).FormattedValue

            ServizioMacro = "D" & (i + 2)
            Cela.Range(ServizioMacro).Value = Griglia.Rows(i).Cells(3).FormattedValue

            ServizioMacro = "E" & (i + 2)
            ' Amounts are read from FormattedValue, which carries the currency format and " €",
            ' and ConvertiInNumero turns them back into numbers, so Excel stores numbers rather
            ' than text.
            Cela.Range(ServizioMacro).Value = ConvertiInNumero(Griglia.Rows(i).Cells(4).FormattedValue)

            ServizioMacro = "F" & (i + 2)
            Cela.Range(ServizioMacro).Value = ConvertiInNumero(Griglia.Rows(i).Cells(5).FormattedValue)

            ServizioMacro = "G" & (i + 2)
            Cela.Range(ServizioMacro).Value = ConvertiInNumero(Griglia.Rows(i).Cells(6).FormattedValue)

            ProgressBarMenu.Value = ProgressBarMenu.Value + 1

        Next i

        ' SaveAs writes the workbook to the chosen path, then Quit closes the Excel instance
        ' started above.
        Foglio.SaveAs(file_name)
        AppExcel.Quit()
        Me.Cursor = Cursors.Default

        MsgBox("Esportazione completata!", MsgBoxStyle.Information)

        ' The timer clears the bar later, so the full bar stays visible until its first tick.
        TimerProgressBarEsportazione.Start()
        Me.BringToFront()

        On Error GoTo 0
        Exit Sub

L0:
        Me.Cursor = Cursors.Default

        ' Error number 57 is reported as a file in use; any other error shows its number and
        ' description.
        If Err.Number = 57 Then
            MsgBox("File in uso!", MsgBoxStyle.Critical)
        Else
            MsgBox("Esportazione completata con errori:" & vbCrLf &
                   Err.Number & " - " & Err.Description, MsgBoxStyle.Exclamation)
        End If

        ' After any error, the user can fall back to the text export, which does not use Excel.
        If MsgBox("Esportare i dati in un file di testo?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            EsportaTXTStandard()
        End If

    End Sub

    ''' <summary>
    ''' Writes one semicolon-separated line per summary row, with seven fields, a trailing semicolon
    ''' and no header line. Values are the displayed strings, so amounts keep g_FormatoValuta and "
    ''' €". The file is deleted first, so opening the writer in append mode still starts from an
    ''' empty file.
    ''' </summary>
    Sub EsportaTXTStandard()

        Dim file_name As String

        SaveFileDialog1.Filter = "File TXT|*.txt"
        SaveFileDialog1.FileName = "BelneNix_Elenco_Clienti_Fornitori"
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file txt"
        SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            file_name = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        Dim i As Integer
        ProgressBarMenu.Maximum = Griglia.RowCount
        ProgressBarMenu.Value = 0

        If System.IO.File.Exists(file_name) = True Then
            System.IO.File.Delete(file_name)
        End If
        Me.Cursor = Cursors.WaitCursor

        Dim MyFile As New System.IO.StreamWriter(file_name, True)

        For i = 0 To Griglia.RowCount - 1

            MyFile.WriteLine(Griglia.Rows(i).Cells(0).FormattedValue & ";" & Griglia.Rows(i).Cells(1).FormattedValue & ";" & Griglia.Rows(i).Cells(2).FormattedValue & ";" & Griglia.Rows(i).Cells(3).FormattedValue & ";" & Griglia.Rows(i).Cells(4).FormattedValue & ";" & Griglia.Rows(i).Cells(5).FormattedValue & ";" & Griglia.Rows(i).Cells(6).FormattedValue & ";")

            ProgressBarMenu.Value = ProgressBarMenu.Value + 1

        Next

        ' Close flushes the buffered lines to disk and releases the file.
        MyFile.Close()
        Me.Cursor = Cursors.Default

        MsgBox("Esportazione completata!", MsgBoxStyle.Information)

        TimerProgressBarEsportazione.Start()
        Me.BringToFront()

        On Error GoTo 0
    End Sub

    Private Sub EsportazioneDettagliata_Click(sender As System.Object, e As System.EventArgs) Handles EsportazioneDettagliata.Click
        EsportaExcelDettagliata()
    End Sub

    ''' <summary>
    ''' Works like the standard Excel export, but under each summary row it writes that party's
    ''' documents from DataTableDocumentiDettaglio. Each document line has » in column A, the
    ''' description in B, blank C and D, and the amounts in grey. The sheet row is tracked by righe,
    ''' not by i, because each party takes one row plus one row per document.
    ''' </summary>
    Sub EsportaExcelDettagliata()

        On Error GoTo L0

        If Griglia.RowCount = 0 Then
            MsgBox("Attenzione, nessun record da esportare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim file_name As String

        SaveFileDialog1.Filter = "File EXCEL|*.xlsx"
        SaveFileDialog1.FileName = "BelneNix_Elenco_Clienti_Fornitori"
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file xlsx"
        SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            file_name = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        Dim ServizioMacro As String

        ' righe counts the sheet rows written after the header, so the current row is righe + 2.
        ' If the first party has three documents, its summary goes on row 2 and the documents on
        ' rows 3, 4 and 5; righe then reaches 4, and the next party starts on row 6.
        Dim righe As Integer = 0

        Dim j As Integer
        Dim i As Integer
        ProgressBarMenu.Maximum = Griglia.RowCount
        ProgressBarMenu.Value = 0

        If System.IO.File.Exists(file_name) = True Then
            System.IO.File.Delete(file_name)
        End If
        Me.Cursor = Cursors.WaitCursor

        'Apre una vecchia applicazione o ne crea una nuova.
        Dim AppExcel
        Dim Foglio
        Dim Cela

        AppExcel = CreateObject("Excel.Application")

        ' Aggiunge una cartella di lavoro utilizzando il template di Excel.
        Foglio = AppExcel.Workbooks.Add
        Cela = Foglio.Worksheets(1)

        ' creo le intestazioni
        Cela.Range("A1").Value = Griglia.Columns.Item(0).HeaderText
        Cela.Range("B1").Value = Griglia.Columns.Item(1).HeaderText
        Cela.Range("C1").Value = Griglia.Columns.Item(2).HeaderText
        Cela.Range("D1").Value = Griglia.Columns.Item(3).HeaderText
        Cela.Range("E1").Value = Griglia.Columns.Item(4).HeaderText
        Cela.Range("F1").Value = Griglia.Columns.Item(5).HeaderText
        Cela.Range("G1").Value = Griglia.Columns.Item(6).HeaderText

        ' imposto larghezza delle colonne
        Cela.Range("A1").ColumnWidth = 10
        Cela.Range("B1").ColumnWidth = 70
        Cela.Range("C1").ColumnWidth = 15
        Cela.Range("D1").ColumnWidth = 15
        Cela.Range("E1").ColumnWidth = 10
        Cela.Range("F1").ColumnWidth = 10
        Cela.Range("G1").ColumnWidth = 10

        ' imposto lo stile della prima riga
        Cela.Range("A1:B1:C1:D1:E1:F1:G1").Font.Bold = True
        Cela.Range("A1:B1:C1:D1:E1:F1:G1").Interior.Color = Color.Gray
        Cela.Range("A1:B1:C1:D1:E1:F1:G1").Font.Color = Color.White

        ' creo le righe con i valori della griglia
        For i = 0 To Griglia.RowCount - 1
            ServizioMacro = "A" & righe + 2 & ":B" & righe + 2 & ":C" & righe + 2 & ":D" & righe + 2
            Cela.Range(ServizioMacro).NumberFormat = "@"

            ServizioMacro = "E" & righe + 2 & ":F" & righe + 2 & ":G" & righe + 2
            Cela.Range(ServizioMacro).NumberFormat = g_FormatoNumeri

            ServizioMacro = "A" & righe + 2
            Cela.Range(ServizioMacro).Value = Griglia.Rows(i).Cells(0).FormattedValue

            ServizioMacro = "B" & righe + 2
            Cela.Range(ServizioMacro).Value = Griglia.Rows(i).Cells(1).FormattedValue

            ServizioMacro = "C" & righe + 2
            Cela.Range(ServizioMacro).Value = Griglia.Rows(i).Cells(2).FormattedValue

            ServizioMacro = "D" & righe + 2
            Cela.Range(ServizioMacro).Value = Griglia.Rows(i).Cells(3).FormattedValue

            ServizioMacro = "E" & righe + 2
            Cela.Range(ServizioMacro).Value = ConvertiInNumero(Griglia.Rows(i).Cells(4).FormattedValue)

            ServizioMacro = "F" & righe + 2
            Cela.Range(ServizioMacro).Value = ConvertiInNumero(Griglia.Rows(i).Cells(5).FormattedValue)

            ServizioMacro = "G" & righe + 2
            Cela.Range(ServizioMacro).Value = ConvertiInNumero(Griglia.Rows(i).Cells(6).FormattedValue)

            ' Each summary row scans every document in the table, so the work grows with parties
            ' times documents. The match compares the stored CodiceAnagrafica with the displayed
            ' code text of the summary row.
            For j = 0 To DataTableDocumentiDettaglio.Rows.Count - 1
                If DataTableDocumentiDettaglio.Rows(j).Item("CodiceAnagrafica") = Griglia.Rows(i).Cells(0).FormattedValue Then
                    righe = righe + 1
                    ServizioMacro = "A" & righe + 2 & ":B" & righe + 2 & ":C" & righe + 2 & ":D" & righe + 2
                    Cela.Range(ServizioMacro).NumberFormat = "@"

                    ServizioMacro = "E" & righe + 2 & ":F" & righe + 2 & ":G" & righe + 2
                    Cela.Range(ServizioMacro).NumberFormat = g_FormatoNumeri

                    ServizioMacro = "A" & righe + 2
                    ' The » mark in column A sets document lines apart from party rows; C and D
                    ' are left blank for them.
                    Cela.Range(ServizioMacro).Value = "»"

                    ServizioMacro = "B" & righe + 2
                    Cela.Range(ServizioMacro).Value = DataTableDocumentiDettaglio.Rows(j).Item("Documento")

                    ServizioMacro = "C" & righe + 2
                    Cela.Range(ServizioMacro).Value = ""

                    ServizioMacro = "D" & righe + 2
                    Cela.Range(ServizioMacro).Value = ""

                    ServizioMacro = "E" & righe + 2
                    ' The amounts come from the table as Decimal and go through ToString and
                    ' ConvertiInNumero before being written; they are grey, unlike the summary
                    ' row's amounts.
                    Cela.Range(ServizioMacro).Value = ConvertiInNumero(DataTableDocumentiDettaglio.Rows(j).Item("Imponibile").ToString)
                    Cela.Range(ServizioMacro).Font.Color = Color.Gray

                    ServizioMacro = "F" & righe + 2
                    Cela.Range(ServizioMacro).Value = ConvertiInNumero(DataTableDocumentiDettaglio.Rows(j).Item("Iva").ToString)
                    Cela.Range(ServizioMacro).Font.Color = Color.Gray

                    ServizioMacro = "G" & righe + 2
                    Cela.Range(ServizioMacro).Value = ConvertiInNumero(DataTableDocumentiDettaglio.Rows(j).Item("Totale").ToString)
                    Cela.Range(ServizioMacro).Font.Color = Color.Gray
                End If
            Next

            ' Moves past the summary row before the next party; the progress bar counts parties,
            ' not sheet rows.
            righe = righe + 1
            ProgressBarMenu.Value = ProgressBarMenu.Value + 1

        Next i

        Foglio.SaveAs(file_name)
        AppExcel.Quit()
        Me.Cursor = Cursors.Default

        MsgBox("Esportazione completata!", MsgBoxStyle.Information)

        TimerProgressBarEsportazione.Start()
        Me.BringToFront()

        On Error GoTo 0
        Exit Sub

L0:
        Me.Cursor = Cursors.Default

        If Err.Number = 57 Then
            MsgBox("File in uso!", MsgBoxStyle.Critical)
        Else
            MsgBox("Esportazione completata con errori:" & vbCrLf &
                   Err.Number & " - " & Err.Description, MsgBoxStyle.Exclamation)
        End If

        ' The fallback is EsportaTXTDettagliata, whose output holds only the summary lines.
        If MsgBox("Esportare i dati in un file di testo?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            EsportaTXTDettagliata()
        End If

    End Sub

    ''' <summary>
    ''' Writes the same seven-field semicolon lines as EsportaTXTStandard, one per summary row;
    ''' DataTableDocumentiDettaglio is not read here, so the file has no document lines.
    ''' </summary>
    Sub EsportaTXTDettagliata()

        Dim file_name As String

        SaveFileDialog1.Filter = "File TXT|*.txt"
        SaveFileDialog1.FileName = "BelneNix_Elenco_Clienti_Fornitori"
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file txt"
        SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            file_name = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        Dim i As Integer
        ProgressBarMenu.Maximum = Griglia.RowCount
        ProgressBarMenu.Value = 0

        If System.IO.File.Exists(file_name) = True Then
            System.IO.File.Delete(file_name)
        End If
        Me.Cursor = Cursors.WaitCursor

        Dim MyFile As New System.IO.StreamWriter(file_name, True)

        For i = 0 To Griglia.RowCount - 1

            MyFile.WriteLine(Griglia.Rows(i).Cells(0).FormattedValue & ";" & Griglia.Rows(i).Cells(1).FormattedValue & ";" & Griglia.Rows(i).Cells(2).FormattedValue & ";" & Griglia.Rows(i).Cells(3).FormattedValue & ";" & Griglia.Rows(i).Cells(4).FormattedValue & ";" & Griglia.Rows(i).Cells(5).FormattedValue & ";" & Griglia.Rows(i).Cells(6).FormattedValue & ";")

            ProgressBarMenu.Value = ProgressBarMenu.Value + 1

        Next

        MyFile.Close()
        Me.Cursor = Cursors.Default

        MsgBox("Esportazione completata!", MsgBoxStyle.Information)

        TimerProgressBarEsportazione.Start()
        Me.BringToFront()

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Runs after an export: it clears the bar and stops itself, so the bar resets one timer
    ''' interval after the completion message is closed.
    ''' </summary>
    Private Sub TimerProgressBarEsportazione_Tick(sender As System.Object, e As System.EventArgs) Handles TimerProgressBarEsportazione.Tick
        ProgressBarMenu.Value = 0
        TimerProgressBarEsportazione.Stop()
        TimerProgressBarEsportazione.Enabled = False
    End Sub

    ''' <summary>
    ''' Clicking the placeholder label picks a date with F_Calendario, as a double-click on Dal
    ''' does, but then runs AggiornaGriglia at once instead of only emptying the grid. Moving focus
    ''' to Dal then hides the label through Dal_GotFocus.
    ''' </summary>
    Private Sub LabelDal_Click(sender As System.Object, e As System.EventArgs) Handles LabelDal.Click
        On Error Resume Next
        g_DataSelezionata = Dal.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then
            Dal.Text = g_DataSelezionata
        End If
        AggiornaGriglia()
        Dal.Focus()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' LabelDal acts as a placeholder over the empty box: it is hidden while Dal has focus and
    ''' shown again when Dal is empty and unfocused.
    ''' </summary>
    Private Sub Dal_GotFocus(sender As Object, e As System.EventArgs) Handles Dal.GotFocus
        LabelDal.Visible = False
        If Dal.Text <> "" Then Dal.SelectAll()
    End Sub

    ''' <summary>
    ''' The label is set from the text as typed; if the text is blanked below, Dal_TextChanged runs
    ''' again and decides the label from the empty box.
    ''' </summary>
    Private Sub Dal_LostFocus(sender As Object, e As System.EventArgs) Handles Dal.LostFocus
        If Dal.Text = "" Then
            LabelDal.Visible = True
        Else
            LabelDal.Visible = False
        End If

        ' Normalizes the text and blanks anything IsDateCris rejects. The queries then see
        ' either a valid date or an empty box, which drops that end of the range.
        Dal.Text = ConvertiInData(Dal.Text)
        If Not IsDateCris(Dal.Text) Then
            Dal.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Also handles text set by code, such as ResetDate or the calendar, which changes the box
    ''' without raising the focus events.
    ''' </summary>
    Private Sub Dal_TextChanged(sender As Object, e As System.EventArgs) Handles Dal.TextChanged
        If Dal.Text = "" And Dal.Focused = False Then
            LabelDal.Visible = True
        Else
            LabelDal.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same as LabelDal_Click, for the end date; this too refreshes the summary at once.
    ''' </summary>
    Private Sub LabelAl_Click(sender As System.Object, e As System.EventArgs) Handles LabelAl.Click
        On Error Resume Next
        g_DataSelezionata = Al.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then
            Al.Text = g_DataSelezionata
        End If
        AggiornaGriglia()
        Al.Focus()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Same placeholder handling as Dal_GotFocus.
    ''' </summary>
    Private Sub Al_GotFocus(sender As Object, e As System.EventArgs) Handles Al.GotFocus
        LabelAl.Visible = False
        If Al.Text <> "" Then Al.SelectAll()
    End Sub

    Private Sub Al_LostFocus(sender As Object, e As System.EventArgs) Handles Al.LostFocus
        If Al.Text = "" Then
            LabelAl.Visible = True
        Else
            LabelAl.Visible = False
        End If

        ' As for Dal, the end date ends up either accepted by IsDateCris or empty, and an empty
        ' box removes the upper bound from the queries.
        Al.Text = ConvertiInData(Al.Text)
        If Not IsDateCris(Al.Text) Then
            Al.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Same placeholder rule as Dal_TextChanged.
    ''' </summary>
    Private Sub Al_TextChanged(sender As Object, e As System.EventArgs) Handles Al.TextChanged
        If Al.Text = "" And Al.Focused = False Then
            LabelAl.Visible = True
        Else
            LabelAl.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The detail grid is for display only: any selection made by a click is cleared on mouse up.
    ''' </summary>
    Private Sub GrigliaDettaglio_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles GrigliaDettaglio.MouseUp
        'Deseleziono
        GrigliaDettaglio.ClearSelection()
    End Sub

    ''' <summary>
    ''' Clears any selection made without the mouse, such as by keyboard, so the detail grid never
    ''' keeps a highlighted row.
    ''' </summary>
    Private Sub GrigliaDettaglio_SelectionChanged(sender As Object, e As System.EventArgs) Handles GrigliaDettaglio.SelectionChanged
        'Deseleziono
        GrigliaDettaglio.ClearSelection()
    End Sub

End Class
