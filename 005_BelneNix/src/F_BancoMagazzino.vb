''' <summary>
''' Shows a searchable list of active articles stocked in the current warehouse, so the user can
''' pick one and pass its code to F_Banco.InserisciArticolo. Load restores the purchase-price
''' checkbox and then calls AggiornaGrigliaArticoli. That method copies rows from the shared
''' TabellaArticoli into a new DataTable bound to the grid, and picks the visible columns from the
''' checkbox, the price list shown on F_Banco and the warehouse setup. Each key release in the
''' search box reruns CercaInGriglia to filter that table, and selection changes copy the current
''' row's code into CodiceArticolo. Enter or a double-click inserts that code and closes the form,
''' and closing saves the checkbox state.
''' </summary>
Public Class F_BancoMagazzino


    Private Sub F_BancoMagazzino_FormClosing(sender As Object, e As Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Boolean.GetHashCode yields 1 for True and 0 for False, so the checkbox is stored as 1 or
        ' 0 and read back in Load under the same key.
        ScriviVarInteger("F_BancoMagazzino_NascondiPrezzoDiAcquisto", NascondiPrezzoDiAcquisto.Checked.GetHashCode)
    End Sub


    ' As in F_EsportazioneInvioXML: the window is fixed at its size, Windows scales MinimumSize/MaximumSize
    ' with the form's font scaling (AutoScaleMode), Mono does not and cut off the edge of the window.
    Protected Overrides Sub ScaleControl(ByVal factor As SizeF, ByVal specified As BoundsSpecified)
        ' The base call runs first so that Size already holds the scaled size; copying it into
        ' both limits then stops the user resizing the window.
        MyBase.ScaleControl(factor, specified)
        MinimumSize = Size : MaximumSize = Size
    End Sub

    Private Sub F_BancoMagazzino_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)

        If g_IconaFormImposta Then
            Me.Icon = g_IconaForm
        End If
        Me.Text = "BelneNix    -    Elenco Articoli"
        GrigliaArticoli.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        GrigliaArticoli.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaArticoli.DefaultCellStyle.ForeColor = Color.Black


        ' The checkbox must be restored before AggiornaGrigliaArticoli runs, because that method
        ' reads Checked to decide whether the purchase columns are shown.
        NascondiPrezzoDiAcquisto.Checked = LeggiVarInteger("F_BancoMagazzino_NascondiPrezzoDiAcquisto")

        AggiornaGrigliaArticoli()

    End Sub


    ''' <summary>
    ''' Rebuilds the grid from scratch on every call: it makes a new table, copies the matching
    ''' articles, binds it, then sets column visibility, format and headers. Because a new table
    ''' replaces the old one, any RowFilter set by CercaInGriglia is dropped until the next search
    ''' keystroke. It is called from Load and from the checkbox handler, and it reads F_Banco's
    ''' price-list label, so F_Banco must exist.
    ''' </summary>
    Public Sub AggiornaGrigliaArticoli()

        Dim Tabella As New DataTable
        Tabella.TableName = "Articoli"

        ' The order in which columns are added here must match the order of values in Rows.Add
        ' below, because that call fills columns by position. Indice is column 0 and Codice is
        ' column 1, and other handlers read the code as Cells(1).
        Tabella.Columns.Add("Indice", System.Type.GetType("System.Int64"))
        Tabella.Columns.Add("Codice", System.Type.GetType("System.String"))
        Tabella.Columns.Add("Descrizione", System.Type.GetType("System.String"))
        Tabella.Columns.Add("CodiceIva", System.Type.GetType("System.String"))
        Tabella.Columns.Add("PrezzoAcquisto", System.Type.GetType("System.Decimal"))
        Tabella.Columns.Add("PrezzoAcquistoIvaInclusa", System.Type.GetType("System.Decimal"))
        Tabella.Columns.Add("ScontoAcquistoTEXT", System.Type.GetType("System.String"))
        Tabella.Columns.Add("PrezzoVendita1", System.Type.GetType("System.Decimal"))
        Tabella.Columns.Add("PrezzoVendita1IvaInclusa", System.Type.GetType("System.Decimal"))
        Tabella.Columns.Add("ScontoVendita1TEXT", System.Type.GetType("System.String"))
        Tabella.Columns.Add("PrezzoVendita2", System.Type.GetType("System.Decimal"))
        Tabella.Columns.Add("PrezzoVendita2IvaInclusa", System.Type.GetType("System.Decimal"))
        Tabella.Columns.Add("ScontoVendita2TEXT", System.Type.GetType("System.String"))
        Tabella.Columns.Add("PrezzoVendita3", System.Type.GetType("System.Decimal"))
        Tabella.Columns.Add("PrezzoVendita3IvaInclusa", System.Type.GetType("System.Decimal"))
        Tabella.Columns.Add("ScontoVendita3TEXT", System.Type.GetType("System.String"))
        Tabella.Columns.Add("PrezzoVendita4", System.Type.GetType("System.Decimal"))
        Tabella.Columns.Add("PrezzoVendita4IvaInclusa", System.Type.GetType("System.Decimal"))
        Tabella.Columns.Add("ScontoVendita4TEXT", System.Type.GetType("System.String"))
        Tabella.Columns.Add("PrezzoVendita5", System.Type.GetType("System.Decimal"))
        Tabella.Columns.Add("PrezzoVendita5IvaInclusa", System.Type.GetType("System.Decimal"))
        Tabella.Columns.Add("ScontoVendita5TEXT", System.Type.GetType("System.String"))

        Tabella.Columns.Add("Magazzino01", System.Type.GetType("System.Boolean"))
        Tabella.Columns.Add("QtaMagazzino01", System.Type.GetType("System.Decimal"))
        Tabella.Columns.Add("Magazzino02", System.Type.GetType("System.Boolean"))
        Tabella.Columns.Add("QtaMagazzino02", System.Type.GetType("System.Decimal"))
        Tabella.Columns.Add("Magazzino03", System.Type.GetType("System.Boolean"))
        Tabella.Columns.Add("QtaMagazzino03", System.Type.GetType("System.Decimal"))
        Tabella.Columns.Add("Magazzino04", System.Type.GetType("System.Boolean"))
        Tabella.Columns.Add("QtaMagazzino04", System.Type.GetType("System.Decimal"))
        Tabella.Columns.Add("Magazzino05", System.Type.GetType("System.Boolean"))
        Tabella.Columns.Add("QtaMagazzino05", System.Type.GetType("System.Decimal"))
        Tabella.Columns.Add("Magazzino06", System.Type.GetType("System.Boolean"))
        Tabella.Columns.Add("QtaMagazzino06", System.Type.GetType("System.Decimal"))
        Tabella.Columns.Add("Magazzino07", System.Type.GetType("System.Boolean"))
        Tabella.Columns.Add("QtaMagazzino07", System.Type.GetType("System.Decimal"))
        Tabella.Columns.Add("Magazzino08", System.Type.GetType("System.Boolean"))
        Tabella.Columns.Add("QtaMagazzino08", System.Type.GetType("System.Decimal"))
        Tabella.Columns.Add("Magazzino09", System.Type.GetType("System.Boolean"))
        Tabella.Columns.Add("QtaMagazzino09", System.Type.GetType("System.Decimal"))
        Tabella.Columns.Add("Magazzino10", System.Type.GetType("System.Boolean"))
        Tabella.Columns.Add("QtaMagazzino10", System.Type.GetType("System.Decimal"))
        Tabella.Columns.Add("Magazzino11", System.Type.GetType("System.Boolean"))
        Tabella.Columns.Add("QtaMagazzino11", System.Type.GetType("System.Decimal"))
        Tabella.Columns.Add("Magazzino12", System.Type.GetType("System.Boolean"))
        Tabella.Columns.Add("QtaMagazzino12", System.Type.GetType("System.Decimal"))
        Tabella.Columns.Add("Magazzino13", System.Type.GetType("System.Boolean"))
        Tabella.Columns.Add("QtaMagazzino13", System.Type.GetType("System.Decimal"))
        Tabella.Columns.Add("Magazzino14", System.Type.GetType("System.Boolean"))
        Tabella.Columns.Add("QtaMagazzino14", System.Type.GetType("System.Decimal"))
        Tabella.Columns.Add("Magazzino15", System.Type.GetType("System.Boolean"))
        Tabella.Columns.Add("QtaMagazzino15", System.Type.GetType("System.Decimal"))
        Tabella.Columns.Add("Magazzino16", System.Type.GetType("System.Boolean"))
        Tabella.Columns.Add("QtaMagazzino16", System.Type.GetType("System.Decimal"))
        Tabella.Columns.Add("Magazzino17", System.Type.GetType("System.Boolean"))
        Tabella.Columns.Add("QtaMagazzino17", System.Type.GetType("System.Decimal"))
        Tabella.Columns.Add("Magazzino18", System.Type.GetType("System.Boolean"))
        Tabella.Columns.Add("QtaMagazzino18", System.Type.GetType("System.Decimal"))
        Tabella.Columns.Add("Magazzino19", System.Type.GetType("System.Boolean"))
        Tabella.Columns.Add("QtaMagazzino19", System.Type.GetType("System.Decimal"))
        Tabella.Columns.Add("Magazzino20", System.Type.GetType("System.Boolean"))
        Tabella.Columns.Add("QtaMagazzino20", System.Type.GetType("System.Decimal"))
        Tabella.Columns.Add("Qta", System.Type.GetType("System.Decimal"))


        ' Keeps only active articles flagged for the current warehouse, sorted by description.
        ' g_CodiceMagazzino is concatenated into the column name, so it must give the two-digit
        ' form used by the columns: "03" builds the filter on Magazzino03. No match leaves the
        ' table empty, and the grid and counter then show 0.
        Dim FiltroArticoli() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaArticoli").Select("ArticoloAttivo = 1 and Magazzino" & g_CodiceMagazzino & " = 1", "Descrizione")
        If FiltroArticoli.Count > 0 Then
            For Each Riga In FiltroArticoli
                ' Values are positional: adding a column above means adding its value at the same
                ' place here.
                Tabella.Rows.Add(Riga("Indice"), Riga("Codice"), Riga("Descrizione"), Riga("CodiceIva"), Riga("PrezzoAcquisto"), Riga("PrezzoAcquistoIvaInclusa"), Riga("ScontoAcquistoTEXT"), Riga("PrezzoVendita1"), Riga("PrezzoVendita1IvaInclusa"), Riga("ScontoVendita1TEXT"), Riga("PrezzoVendita2"), Riga("PrezzoVendita2IvaInclusa"), Riga("ScontoVendita2TEXT"), Riga("PrezzoVendita3"), Riga("PrezzoVendita3IvaInclusa"), Riga("ScontoVendita3TEXT"), Riga("PrezzoVendita4"), Riga("PrezzoVendita4IvaInclusa"), Riga("ScontoVendita4TEXT"), Riga("PrezzoVendita5"), Riga("PrezzoVendita5IvaInclusa"), Riga("ScontoVendita5TEXT"), Riga("Magazzino01"), Riga("QtaMagazzino01"), Riga("Magazzino02"), Riga("QtaMagazzino02"), Riga("Magazzino03"), Riga("QtaMagazzino03"), Riga("Magazzino04"), Riga("QtaMagazzino04"), Riga("Magazzino05"), Riga("QtaMagazzino05"), Riga("Magazzino06"), Riga("QtaMagazzino06"), Riga("Magazzino07"), Riga("QtaMagazzino07"), Riga("Magazzino08"), Riga("QtaMagazzino08"), Riga("Magazzino09"), Riga("QtaMagazzino09"), Riga("Magazzino10"), Riga("QtaMagazzino10"), Riga("Magazzino11"), Riga("QtaMagazzino11"), Riga("Magazzino12"), Riga("QtaMagazzino12"), Riga("Magazzino13"), Riga("QtaMagazzino13"), Riga("Magazzino14"), Riga("QtaMagazzino14"), Riga("Magazzino15"), Riga("QtaMagazzino15"), Riga("Magazzino16"), Riga("QtaMagazzino16"), Riga("Magazzino17"), Riga("QtaMagazzino17"), Riga("Magazzino18"), Riga("QtaMagazzino18"), Riga("Magazzino19"), Riga("QtaMagazzino19"), Riga("Magazzino20"), Riga("QtaMagazzino20"), Riga("Qta"))
            Next
        End If

        ' Binding creates the grid columns from the table, so every Columns.Item lookup below
        ' depends on this line.
        GrigliaArticoli.DataSource = Tabella

        GrigliaArticoli.Columns.Item("Indice").Visible = False
        GrigliaArticoli.Columns.Item("Codice").Width = 150


        ' Fill makes the description column take all width left over by the fixed-width columns.
        GrigliaArticoli.Columns.Item("Descrizione").AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill

        GrigliaArticoli.Columns.Item("CodiceIva").Visible = True
        GrigliaArticoli.Columns.Item("CodiceIva").HeaderText = "Iva"
        GrigliaArticoli.Columns.Item("CodiceIva").Width = 45
        GrigliaArticoli.Columns.Item("CodiceIva").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' The net purchase price is hidden in both branches. Only the VAT-inclusive price and its
        ' discount text can appear, and only when the checkbox is cleared.
        If NascondiPrezzoDiAcquisto.Checked Then
            GrigliaArticoli.Columns.Item("PrezzoAcquisto").Visible = False
            GrigliaArticoli.Columns.Item("PrezzoAcquistoIvaInclusa").Visible = False
            GrigliaArticoli.Columns.Item("ScontoAcquistoTEXT").Visible = False
        Else
            GrigliaArticoli.Columns.Item("PrezzoAcquisto").Visible = False
            GrigliaArticoli.Columns.Item("PrezzoAcquistoIvaInclusa").Visible = True
            GrigliaArticoli.Columns.Item("ScontoAcquistoTEXT").Visible = True
            GrigliaArticoli.Columns.Item("PrezzoAcquistoIvaInclusa").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            GrigliaArticoli.Columns.Item("ScontoAcquistoTEXT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            GrigliaArticoli.Columns.Item("PrezzoAcquistoIvaInclusa").DefaultCellStyle.Format = g_FormatoNumeri
            GrigliaArticoli.Columns.Item("ScontoAcquistoTEXT").DefaultCellStyle.Format = g_FormatoNumeri
            GrigliaArticoli.Columns.Item("PrezzoAcquistoIvaInclusa").HeaderText = "Acquisto i.i."
            GrigliaArticoli.Columns.Item("ScontoAcquistoTEXT").HeaderText = "Sconto"
            GrigliaArticoli.Columns.Item("ScontoAcquistoTEXT").Width = 70
        End If


        ' All five sales price groups are hidden first; the checks below then show at most one
        ' group.
        GrigliaArticoli.Columns.Item("PrezzoVendita1").Visible = False
        GrigliaArticoli.Columns.Item("PrezzoVendita1IvaInclusa").Visible = False
        GrigliaArticoli.Columns.Item("ScontoVendita1TEXT").Visible = False

        GrigliaArticoli.Columns.Item("PrezzoVendita2").Visible = False
        GrigliaArticoli.Columns.Item("PrezzoVendita2IvaInclusa").Visible = False
        GrigliaArticoli.Columns.Item("ScontoVendita2TEXT").Visible = False

        GrigliaArticoli.Columns.Item("PrezzoVendita3").Visible = False
        GrigliaArticoli.Columns.Item("PrezzoVendita3IvaInclusa").Visible = False
        GrigliaArticoli.Columns.Item("ScontoVendita3TEXT").Visible = False

        GrigliaArticoli.Columns.Item("PrezzoVendita4").Visible = False
        GrigliaArticoli.Columns.Item("PrezzoVendita4IvaInclusa").Visible = False
        GrigliaArticoli.Columns.Item("ScontoVendita4TEXT").Visible = False

        GrigliaArticoli.Columns.Item("PrezzoVendita5").Visible = False
        GrigliaArticoli.Columns.Item("PrezzoVendita5IvaInclusa").Visible = False
        GrigliaArticoli.Columns.Item("ScontoVendita5TEXT").Visible = False

        ' Each check compares F_Banco's price-list label case-insensitively with a fixed caption.
        ' If the label matches none of the five, no sales price column is visible. As with
        ' purchase prices, only the VAT-inclusive price and discount are shown.
        If UCase(F_Banco.ListinoInUso.Text) = UCase("Listino in uso: Vendita 1") Then
            GrigliaArticoli.Columns.Item("PrezzoVendita1").Visible = False
            GrigliaArticoli.Columns.Item("PrezzoVendita1IvaInclusa").Visible = True
            GrigliaArticoli.Columns.Item("ScontoVendita1TEXT").Visible = True
            GrigliaArticoli.Columns.Item("PrezzoVendita1IvaInclusa").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            GrigliaArticoli.Columns.Item("ScontoVendita1TEXT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            GrigliaArticoli.Columns.Item("PrezzoVendita1IvaInclusa").DefaultCellStyle.Format = g_FormatoNumeri
            GrigliaArticoli.Columns.Item("ScontoVendita1TEXT").DefaultCellStyle.Format = g_FormatoNumeri
            GrigliaArticoli.Columns.Item("PrezzoVendita1IvaInclusa").HeaderText = "Vendita 1 i.i."
            GrigliaArticoli.Columns.Item("ScontoVendita1TEXT").HeaderText = "Sconto"
            GrigliaArticoli.Columns.Item("ScontoVendita1TEXT").Width = 70
        End If

        If UCase(F_Banco.ListinoInUso.Text) = UCase("Listino in uso: Vendita 2") Then
            GrigliaArticoli.Columns.Item("PrezzoVendita2").Visible = False
            GrigliaArticoli.Columns.Item("PrezzoVendita2IvaInclusa").Visible = True
            GrigliaArticoli.Columns.Item("ScontoVendita2TEXT").Visible = True
            GrigliaArticoli.Columns.Item("PrezzoVendita2IvaInclusa").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            GrigliaArticoli.Columns.Item("ScontoVendita2TEXT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            GrigliaArticoli.Columns.Item("PrezzoVendita2IvaInclusa").DefaultCellStyle.Format = g_FormatoNumeri
            GrigliaArticoli.Columns.Item("ScontoVendita2TEXT").DefaultCellStyle.Format = g_FormatoNumeri
            GrigliaArticoli.Columns.Item("PrezzoVendita2IvaInclusa").HeaderText = "Vendita 2 i.i."
            GrigliaArticoli.Columns.Item("ScontoVendita2TEXT").HeaderText = "Sconto"
            GrigliaArticoli.Columns.Item("ScontoVendita2TEXT").Width = 70
        End If

        If UCase(F_Banco.ListinoInUso.Text) = UCase("Listino in uso: Vendita 3") Then
            GrigliaArticoli.Columns.Item("PrezzoVendita3").Visible = False
            GrigliaArticoli.Columns.Item("PrezzoVendita3IvaInclusa").Visible = True
            GrigliaArticoli.Columns.Item("ScontoVendita3TEXT").Visible = True
            GrigliaArticoli.Columns.Item("PrezzoVendita3IvaInclusa").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            GrigliaArticoli.Columns.Item("ScontoVendita3TEXT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            GrigliaArticoli.Columns.Item("PrezzoVendita3IvaInclusa").DefaultCellStyle.Format = g_FormatoNumeri
            GrigliaArticoli.Columns.Item("ScontoVendita3TEXT").DefaultCellStyle.Format = g_FormatoNumeri
            GrigliaArticoli.Columns.Item("PrezzoVendita3IvaInclusa").HeaderText = "Vendita 3 i.i."
            GrigliaArticoli.Columns.Item("ScontoVendita3TEXT").HeaderText = "Sconto"
            GrigliaArticoli.Columns.Item("ScontoVendita3TEXT").Width = 70
        End If

        If UCase(F_Banco.ListinoInUso.Text) = UCase("Listino in uso: Vendita 4") Then
            GrigliaArticoli.Columns.Item("PrezzoVendita4").Visible = False
            GrigliaArticoli.Columns.Item("PrezzoVendita4IvaInclusa").Visible = True
            GrigliaArticoli.Columns.Item("ScontoVendita4TEXT").Visible = True
            GrigliaArticoli.Columns.Item("PrezzoVendita4IvaInclusa").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            GrigliaArticoli.Columns.Item("ScontoVendita4TEXT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            GrigliaArticoli.Columns.Item("PrezzoVendita4IvaInclusa").DefaultCellStyle.Format = g_FormatoNumeri
            GrigliaArticoli.Columns.Item("ScontoVendita4TEXT").DefaultCellStyle.Format = g_FormatoNumeri
            GrigliaArticoli.Columns.Item("PrezzoVendita4IvaInclusa").HeaderText = "Vendita 4 i.i."
            GrigliaArticoli.Columns.Item("ScontoVendita4TEXT").HeaderText = "Sconto"
            GrigliaArticoli.Columns.Item("ScontoVendita4TEXT").Width = 70
        End If

        If UCase(F_Banco.ListinoInUso.Text) = UCase("Listino in uso: Vendita 5") Then
            GrigliaArticoli.Columns.Item("PrezzoVendita5").Visible = False
            GrigliaArticoli.Columns.Item("PrezzoVendita5IvaInclusa").Visible = True
            GrigliaArticoli.Columns.Item("ScontoVendita5TEXT").Visible = True
            GrigliaArticoli.Columns.Item("PrezzoVendita5IvaInclusa").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            GrigliaArticoli.Columns.Item("ScontoVendita5TEXT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            GrigliaArticoli.Columns.Item("PrezzoVendita5IvaInclusa").DefaultCellStyle.Format = g_FormatoNumeri
            GrigliaArticoli.Columns.Item("ScontoVendita5TEXT").DefaultCellStyle.Format = g_FormatoNumeri
            GrigliaArticoli.Columns.Item("PrezzoVendita5IvaInclusa").HeaderText = "Vendita 5 i.i."
            GrigliaArticoli.Columns.Item("ScontoVendita5TEXT").HeaderText = "Sconto"
            GrigliaArticoli.Columns.Item("ScontoVendita5TEXT").Width = 70
        End If

        ' All stock columns are hidden first, then exactly one quantity column is shown, depending
        ' on whether several warehouses exist.
        GrigliaArticoli.Columns.Item("Qta").Visible = False
        For indice As Integer = 1 To 20
            GrigliaArticoli.Columns.Item("Magazzino" & Format(indice, "00")).Visible = False
            GrigliaArticoli.Columns.Item("QtaMagazzino" & Format(indice, "00")).Visible = False
        Next

        If g_EsistenzaPiuMagazzini = False Then
            GrigliaArticoli.Columns.Item("Qta").Visible = True
            GrigliaArticoli.Columns.Item("Qta").DefaultCellStyle.Format = g_FormatoQta
            GrigliaArticoli.Columns.Item("Qta").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            GrigliaArticoli.Columns.Item("Qta").HeaderText = "Q.tà"
            GrigliaArticoli.Columns.Item("Qta").Width = 70
        Else
            ' The flag column stays hidden because the Select filter above already guarantees it
            ' is 1 for every row.
            GrigliaArticoli.Columns.Item("Magazzino" & g_CodiceMagazzino).Visible = False

            GrigliaArticoli.Columns.Item("QtaMagazzino" & g_CodiceMagazzino).Visible = True
            GrigliaArticoli.Columns.Item("QtaMagazzino" & g_CodiceMagazzino).DefaultCellStyle.Format = g_FormatoQta
            GrigliaArticoli.Columns.Item("QtaMagazzino" & g_CodiceMagazzino).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            GrigliaArticoli.Columns.Item("QtaMagazzino" & g_CodiceMagazzino).HeaderText = "Q.tà"
            GrigliaArticoli.Columns.Item("QtaMagazzino" & g_CodiceMagazzino).Width = 70
        End If

        ' The current cell is set on column 1 (Codice) because column 0 is hidden, and the current
        ' cell must be a visible one. Selecting row 0 also raises SelectionChanged, which fills
        ' CodiceArticolo.
        If GrigliaArticoli.RowCount > 0 Then
            GrigliaArticoli.Rows(0).Selected = True
            GrigliaArticoli.CurrentCell = GrigliaArticoli.Item(1, 0)
        End If

        ' A saved scroll position, set by the checkbox handler before it rebuilds the grid, is
        ' applied once and then cleared. Later refreshes therefore start at the top again.
        If g_PrimaRigaVisualizzata <> Nothing Then
            GrigliaArticoli.FirstDisplayedScrollingRowIndex = g_PrimaRigaVisualizzata
            g_PrimaRigaVisualizzata = Nothing
        End If

        LabelNumeroArticoli.Text = "Numero Articoli visualizzati: " & GrigliaArticoli.RowCount

    End Sub


    Public Sub CercaInGriglia()

        ' The grid shows the table's DefaultView, so setting its RowFilter re-filters the visible
        ' rows without rebuilding the table.
        Dim Ricerca As System.Data.DataView = TryCast(GrigliaArticoli.DataSource, System.Data.DataTable).DefaultView
        ' Substring match on either code or description: typing "vit" keeps rows whose Codice or
        ' Descrizione contains "vit" anywhere. DataView LIKE follows the table's CaseSensitive
        ' setting, which is off by default for a new DataTable.
        Ricerca.RowFilter = "Codice like '%" & ConvertiInStringa(CodiceDescrizioneRic.Text) & "%' or " & "Descrizione like '%" & ConvertiInStringa(CodiceDescrizioneRic.Text) & "%'"

        ' RowCount now counts only the rows that pass the filter, so the label shows the filtered
        ' total.
        LabelNumeroArticoli.Text = "Numero Articoli visualizzati: " & GrigliaArticoli.RowCount

    End Sub

    ''' <summary>
    ''' With KeyPreview off, keystrokes typed in the search box are not first passed to the form's
    ''' own key events.
    ''' </summary>
    Private Sub CodiceRic_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceDescrizioneRic.GotFocus
        '----------------------------------------------------------------------------------
        ' Disabilita KeyPreview
        '----------------------------------------------------------------------------------
        Me.KeyPreview = False
    End Sub

    ''' <summary>
    ''' Turns form-level key preview back on once focus leaves the search box.
    ''' </summary>
    Private Sub CodiceRic_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceDescrizioneRic.LostFocus
        '----------------------------------------------------------------------------------
        ' Abilita KeyPreview
        '----------------------------------------------------------------------------------
        Me.KeyPreview = True
    End Sub

    ''' <summary>
    ''' Up or Down moves focus to the grid, so the user can go from typing straight to browsing the
    ''' results.
    ''' </summary>
    Private Sub CodiceRic_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CodiceDescrizioneRic.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            GrigliaArticoli.Focus()
        End If
    End Sub

    Private Sub CodiceRic_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CodiceDescrizioneRic.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))

        If KeyAscii = 27 Then
            ' Chiusura del form premendo Esc
            Me.Close()
        End If

        ' Enter inserts the code that selection changes last copied into CodiceArticolo. Nothing
        ' happens when the filter leaves no rows.
        If KeyAscii = 13 Then
            ' premendo il tasto Enter
            If GrigliaArticoli.RowCount > 0 Then
                F_Banco.InserisciArticolo(0, CodiceArticolo.Text)
                Me.Close()
            End If
        End If

        ' Marking Enter as handled keeps the TextBox from processing that character itself. Every
        ' other key passes through as normal typing.
        Dim keyAsciiValue As Integer = Convert.ToInt32(e.KeyChar)
        e.Handled = (keyAsciiValue = 13)

    End Sub

    Private Sub DescrizioneRic_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        '----------------------------------------------------------------------------------
        ' Disabilita KeyPreview
        '----------------------------------------------------------------------------------
        Me.KeyPreview = False
    End Sub

    Private Sub DescrizioneRic_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        '----------------------------------------------------------------------------------
        ' Abilita KeyPreview
        '----------------------------------------------------------------------------------
        Me.KeyPreview = True
    End Sub

    Private Sub DescrizioneRic_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            GrigliaArticoli.Focus()
        End If
    End Sub

    Private Sub DescrizioneRic_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))

        If KeyAscii = 27 Then
            ' Chiusura del form premendo Esc
            Me.Close()
        End If

        If KeyAscii = 13 Then
            ' premendo il tasto Enter
            If GrigliaArticoli.RowCount > 0 Then
                F_Banco.InserisciArticolo(0, CodiceArticolo.Text)
                Me.Close()
            End If
        End If

        Dim keyAsciiValue As Integer = Convert.ToInt32(e.KeyChar)
        e.Handled = (keyAsciiValue = 13)

    End Sub


    ''' <summary>
    ''' The filter is rerun on every key release, so the grid follows the search text as it is
    ''' typed.
    ''' </summary>
    Private Sub CodiceRic_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CodiceDescrizioneRic.KeyUp
        CercaInGriglia()
    End Sub

    Private Sub DescrizioneRic_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        CercaInGriglia()
    End Sub

    ''' <summary>
    ''' Copies the Codice cell (column 1) of the current row into CodiceArticolo, which the Enter
    ''' and double-click paths then insert. Both branches read the same cell of the current row.
    ''' </summary>
    Private Sub GrigliaArticoli_Click(sender As Object, e As EventArgs) Handles GrigliaArticoli.Click
        ' When CurrentRow is Nothing, for example on an empty grid, the error is ignored and
        ' CodiceArticolo keeps its previous text.
        On Error Resume Next
        If GrigliaArticoli.CurrentRow.Index = 0 Then
            CodiceArticolo.Text = GrigliaArticoli.Rows(0).Cells(1).FormattedValue
        Else
            CodiceArticolo.Text = GrigliaArticoli.Rows(GrigliaArticoli.CurrentRow.Index).Cells(1).FormattedValue
        End If
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Keeps CodiceArticolo in step when the selection moves by keyboard or by the selection set in
    ''' AggiornaGrigliaArticoli, not only on mouse clicks.
    ''' </summary>
    Private Sub GrigliaArticoli_SelectionChanged(sender As Object, e As EventArgs) Handles GrigliaArticoli.SelectionChanged
        If GrigliaArticoli.SelectedRows.Count > 0 Then
            ' The arguments are placeholders; the click handler does not read them.
            GrigliaArticoli_Click("", AcceptButton)
        End If
    End Sub

    ''' <summary>
    ''' Inserts whatever CodiceArticolo holds, which the click and selection handlers have already
    ''' set to the double-clicked row's code.
    ''' </summary>
    Private Sub GrigliaArticoli_DoubleClick(sender As Object, e As EventArgs) Handles GrigliaArticoli.DoubleClick
        F_Banco.InserisciArticolo(0, CodiceArticolo.Text)
        Me.Close()
    End Sub


    ''' <summary>
    ''' Handles keys while the grid has focus. Enter accepts a code, Esc closes, and Backspace,
    ''' letters and keypad digits are sent back to the search box, so the user can keep refining the
    ''' search without clicking it.
    ''' </summary>
    Private Sub GrigliaArticoli_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GrigliaArticoli.KeyDown

        Dim CodiceDaInserire As String = ""
        ' With no rows there is nothing to accept, so focus goes back to a non-empty search box to
        ' let the user change the text.
        If GrigliaArticoli.RowCount = 0 Then
            If CodiceDescrizioneRic.Text <> "" Then
                CodiceDescrizioneRic.Focus()
            End If
        Else
            Select Case e.KeyCode
                ' SuppressKeyPress stops the DataGridView's own Enter handling, which would
                ' otherwise move the current row down before the code is read.
                Case Keys.Enter ' 13 
                    'Accetta valore
                    e.SuppressKeyPress = True

                    ' Falls back to the first row's code when no code has been copied yet. An
                    ' empty result inserts nothing and leaves the form open.
                    If CodiceArticolo.Text = "" Then
                        CodiceDaInserire = GrigliaArticoli.Rows(0).Cells(1).FormattedValue
                    Else
                        CodiceDaInserire = CodiceArticolo.Text
                    End If

                    If CodiceDaInserire <> "" Then
                        F_Banco.InserisciArticolo(0, CodiceDaInserire)
                        Me.Close()
                    End If


                Case Keys.Escape ' 27
                    Me.Close()

                ' Focus moves to the search box before the key is released, so that box's KeyUp
                ' handler reruns CercaInGriglia with the shortened text. The caret is put at the
                ' end so typing continues after the last character.
                Case Keys.Back ' 8
                    CodiceDescrizioneRic.Focus()
                    If Len(CodiceDescrizioneRic.Text) > 0 Then
                        CodiceDescrizioneRic.Text = Mid(CodiceDescrizioneRic.Text, 1, Len(CodiceDescrizioneRic.Text) - 1)
                    End If
                    CodiceDescrizioneRic.SelectionStart = Len(CodiceDescrizioneRic.Text)

                Case Else
                    ' The enum's hash code is its numeric key value; Keys.A to Keys.Z are 65 to
                    ' 90. Pressing M (77) appends "m" to the search text, and focus moving first
                    ' lets the search box's KeyUp rerun the filter.
                    If e.KeyCode.GetHashCode >= 49 And e.KeyCode.GetHashCode <= 90 Then
                        CodiceDescrizioneRic.Focus()
                        CodiceDescrizioneRic.Text = CodiceDescrizioneRic.Text + LCase(e.KeyCode.ToString)
                        CodiceDescrizioneRic.SelectionStart = Len(CodiceDescrizioneRic.Text)
                    End If

                    If e.KeyCode.GetHashCode >= 96 And e.KeyCode.GetHashCode <= 105 Then '0 a 9
                        CodiceDescrizioneRic.Focus()
                        ' Keypad keys are 96 to 105, so subtracting Keys.NumPad0 gives the digit:
                        ' NumPad7 is 103, minus 96, which appends "7".
                        CodiceDescrizioneRic.Text = CodiceDescrizioneRic.Text & CStr(CInt(e.KeyCode) - CInt(Keys.NumPad0))
                        CodiceDescrizioneRic.SelectionStart = Len(CodiceDescrizioneRic.Text)
                    End If

            End Select
        End If
    End Sub

    ''' <summary>
    ''' The grid is rebuilt so that the purchase-price columns follow the checkbox state.
    ''' </summary>
    Private Sub NascondiPrezzoDiAcquisto_MouseUp(sender As Object, e As MouseEventArgs) Handles NascondiPrezzoDiAcquisto.MouseUp
        ' The scroll position is saved before the rebuild, because rebinding resets it;
        ' AggiornaGrigliaArticoli then restores it once.
        g_PrimaRigaVisualizzata = GrigliaArticoli.FirstDisplayedScrollingRowIndex
        AggiornaGrigliaArticoli()
    End Sub

End Class
