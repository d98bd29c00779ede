' Rebuilds the article picker grid on the service-sheet form from an article table that is already
' loaded in DataSetGenericoDiAppoggio. Only active articles that are flagged for the warehouse in
' CodiceMagazzino are copied, sorted by code, into a freshly built DataTable. That table is then
' bound to GrigliaArticoli. The visible columns are chosen from three inputs: the price list saved
' for the current service sheet, the IvaInclusa and NascondiPrezzoDiAcquisto check boxes, and the
' global g_EsistenzaPiuMagazzini flag. The grid is hidden during the rebuild, and afterwards its
' first row is left selected.
Imports System.Data.OleDb
Imports System.Data.Common
Imports MySql.Data.MySqlClient
Imports zxing
Imports zxing.common


Partial Public Class F_SchedaAssistenza
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Call this again after changing the warehouse, the price list or either check box, because
    ''' every column visibility is decided only here. Preconditions: "TabellaArticoli" must exist in
    ''' DataSetGenericoDiAppoggio with every column read below, and CodiceMagazzino.Text must be a
    ''' two-digit code such as "01" to "20".
    ''' </summary>
    Public Sub AggiornaGrigliaArticoli()
        ' A new table is built on every call, so rebinding replaces any rows and column settings
        ' left from the previous call instead of adding to them.
        Dim TabellaArticoliGriglia As New DataTable

        ' The grid stays hidden until all column settings below are applied and is shown again
        ' near the end of the method.
        GrigliaArticoli.Visible = False

        TabellaArticoliGriglia.TableName = "Articoli"

        ' The order of these columns matters, because Rows.Add further down passes the values by
        ' position rather than by name. Adding, removing or reordering a column here needs the
        ' same change in that call. It also needs a check of the index-based lookups at the end of
        ' the method.
        TabellaArticoliGriglia.Columns.Add("Indice", Type.GetType("System.Int64"))
        TabellaArticoliGriglia.Columns.Add("Codice", Type.GetType("System.String"))
        TabellaArticoliGriglia.Columns.Add("Descrizione", Type.GetType("System.String"))
        TabellaArticoliGriglia.Columns.Add("CodiceIva", Type.GetType("System.String"))

        ' Each price list has three columns: the net price, the VAT-inclusive price and the
        ' discount kept as text. The visibility code shows one price column of a list and its
        ' discount column, choosing between net and VAT-inclusive with IvaInclusa.
        TabellaArticoliGriglia.Columns.Add("PrezzoAcquisto", Type.GetType("System.Decimal"))
        TabellaArticoliGriglia.Columns.Add("PrezzoAcquistoIvaInclusa", Type.GetType("System.Decimal"))
        TabellaArticoliGriglia.Columns.Add("ScontoAcquistoTEXT", Type.GetType("System.String"))

        TabellaArticoliGriglia.Columns.Add("PrezzoVendita1", Type.GetType("System.Decimal"))
        TabellaArticoliGriglia.Columns.Add("PrezzoVendita1IvaInclusa", Type.GetType("System.Decimal"))
        TabellaArticoliGriglia.Columns.Add("ScontoVendita1TEXT", Type.GetType("System.String"))

        TabellaArticoliGriglia.Columns.Add("PrezzoVendita2", Type.GetType("System.Decimal"))
        TabellaArticoliGriglia.Columns.Add("PrezzoVendita2IvaInclusa", Type.GetType("System.Decimal"))
        TabellaArticoliGriglia.Columns.Add("ScontoVendita2TEXT", Type.GetType("System.String"))

        TabellaArticoliGriglia.Columns.Add("PrezzoVendita3", Type.GetType("System.Decimal"))
        TabellaArticoliGriglia.Columns.Add("PrezzoVendita3IvaInclusa", Type.GetType("System.Decimal"))
        TabellaArticoliGriglia.Columns.Add("ScontoVendita3TEXT", Type.GetType("System.String"))

        TabellaArticoliGriglia.Columns.Add("PrezzoVendita4", Type.GetType("System.Decimal"))
        TabellaArticoliGriglia.Columns.Add("PrezzoVendita4IvaInclusa", Type.GetType("System.Decimal"))
        TabellaArticoliGriglia.Columns.Add("ScontoVendita4TEXT", Type.GetType("System.String"))

        TabellaArticoliGriglia.Columns.Add("PrezzoVendita5", Type.GetType("System.Decimal"))
        TabellaArticoliGriglia.Columns.Add("PrezzoVendita5IvaInclusa", Type.GetType("System.Decimal"))
        TabellaArticoliGriglia.Columns.Add("ScontoVendita5TEXT", Type.GetType("System.String"))

        ' There are twenty warehouse pairs, each a membership flag and a stock quantity. The
        ' suffix is always two digits, so the names match the filter built from
        ' CodiceMagazzino.Text and the Format(i, "00") loop that hides them.
        TabellaArticoliGriglia.Columns.Add("Magazzino01", Type.GetType("System.Boolean"))
        TabellaArticoliGriglia.Columns.Add("QtaMagazzino01", Type.GetType("System.Decimal"))
        TabellaArticoliGriglia.Columns.Add("Magazzino02", Type.GetType("System.Boolean"))
        TabellaArticoliGriglia.Columns.Add("QtaMagazzino02", Type.GetType("System.Decimal"))
        TabellaArticoliGriglia.Columns.Add("Magazzino03", Type.GetType("System.Boolean"))
        TabellaArticoliGriglia.Columns.Add("QtaMagazzino03", Type.GetType("System.Decimal"))
        TabellaArticoliGriglia.Columns.Add("Magazzino04", Type.GetType("System.Boolean"))
        TabellaArticoliGriglia.Columns.Add("QtaMagazzino04", Type.GetType("System.Decimal"))
        TabellaArticoliGriglia.Columns.Add("Magazzino05", Type.GetType("System.Boolean"))
        TabellaArticoliGriglia.Columns.Add("QtaMagazzino05", Type.GetType("System.Decimal"))
        TabellaArticoliGriglia.Columns.Add("Magazzino06", Type.GetType("System.Boolean"))
        TabellaArticoliGriglia.Columns.Add("QtaMagazzino06", Type.GetType("System.Decimal"))
        TabellaArticoliGriglia.Columns.Add("Magazzino07", Type.GetType("System.Boolean"))
        TabellaArticoliGriglia.Columns.Add("QtaMagazzino07", Type.GetType("System.Decimal"))
        TabellaArticoliGriglia.Columns.Add("Magazzino08", Type.GetType("System.Boolean"))
        TabellaArticoliGriglia.Columns.Add("QtaMagazzino08", Type.GetType("System.Decimal"))
        TabellaArticoliGriglia.Columns.Add("Magazzino09", Type.GetType("System.Boolean"))
        TabellaArticoliGriglia.Columns.Add("QtaMagazzino09", Type.GetType("System.Decimal"))
        TabellaArticoliGriglia.Columns.Add("Magazzino10", Type.GetType("System.Boolean"))
        TabellaArticoliGriglia.Columns.Add("QtaMagazzino10", Type.GetType("System.Decimal"))
        TabellaArticoliGriglia.Columns.Add("Magazzino11", Type.GetType("System.Boolean"))
        TabellaArticoliGriglia.Columns.Add("QtaMagazzino11", Type.GetType("System.Decimal"))
        TabellaArticoliGriglia.Columns.Add("Magazzino12", Type.GetType("System.Boolean"))
        TabellaArticoliGriglia.Columns.Add("QtaMagazzino12", Type.GetType("System.Decimal"))
        TabellaArticoliGriglia.Columns.Add("Magazzino13", Type.GetType("System.Boolean"))
        TabellaArticoliGriglia.Columns.Add("QtaMagazzino13", Type.GetType("System.Decimal"))
        TabellaArticoliGriglia.Columns.Add("Magazzino14", Type.GetType("System.Boolean"))
        TabellaArticoliGriglia.Columns.Add("QtaMagazzino14", Type.GetType("System.Decimal"))
        TabellaArticoliGriglia.Columns.Add("Magazzino15", Type.GetType("System.Boolean"))
        TabellaArticoliGriglia.Columns.Add("QtaMagazzino15", Type.GetType("System.Decimal"))
        TabellaArticoliGriglia.Columns.Add("Magazzino16", Type.GetType("System.Boolean"))
        TabellaArticoliGriglia.Columns.Add("QtaMagazzino16", Type.GetType("System.Decimal"))
        TabellaArticoliGriglia.Columns.Add("Magazzino17", Type.GetType("System.Boolean"))
        TabellaArticoliGriglia.Columns.Add("QtaMagazzino17", Type.GetType("System.Decimal"))
        TabellaArticoliGriglia.Columns.Add("Magazzino18", Type.GetType("System.Boolean"))
        TabellaArticoliGriglia.Columns.Add("QtaMagazzino18", Type.GetType("System.Decimal"))
        TabellaArticoliGriglia.Columns.Add("Magazzino19", Type.GetType("System.Boolean"))
        TabellaArticoliGriglia.Columns.Add("QtaMagazzino19", Type.GetType("System.Decimal"))
        TabellaArticoliGriglia.Columns.Add("Magazzino20", Type.GetType("System.Boolean"))
        TabellaArticoliGriglia.Columns.Add("QtaMagazzino20", Type.GetType("System.Decimal"))

        ' Overall quantity, shown in place of a per-warehouse quantity when the program runs with
        ' a single warehouse.
        TabellaArticoliGriglia.Columns.Add("Qta", Type.GetType("System.Decimal"))

        ' These four extra text fields are copied with each article but are hidden unconditionally
        ' further down.
        TabellaArticoliGriglia.Columns.Add("Campo1", Type.GetType("System.String"))
        TabellaArticoliGriglia.Columns.Add("Campo2", Type.GetType("System.String"))
        TabellaArticoliGriglia.Columns.Add("Campo3", Type.GetType("System.String"))
        TabellaArticoliGriglia.Columns.Add("Campo4", Type.GetType("System.String"))

        Dim dr As DataRow

        ' The filter is built by concatenation. For example, CodiceMagazzino.Text = "03" gives
        ' "ArticoloAttivo = 1 and Magazzino03 = 1", sorted by Codice. If the text does not name an
        ' existing MagazzinoNN column, DataTable.Select raises an exception and the grid is left
        ' hidden.
        Dim ArticoliFiltro As DataRow() = DataSetGenericoDiAppoggio.Tables("TabellaArticoli").Select("ArticoloAttivo = 1 and Magazzino" & CodiceMagazzino.Text & " = 1", "Codice")
        ' When no article matches, the table stays empty but is still bound below, so the grid
        ' shows the configured columns with no rows.
        If ArticoliFiltro.Count > 0 Then
            For Each rowIndirizzo As DataRow In ArticoliFiltro
                dr = rowIndirizzo
                ' Values are read by name from the source row but added by position. This list
                ' must therefore follow the exact column order defined above, with 67 values in
                ' total.
                TabellaArticoliGriglia.Rows.Add(dr("Indice"), dr("Codice"), dr("Descrizione"), dr("CodiceIva"), _
                   dr("PrezzoAcquisto"), dr("PrezzoAcquistoIvaInclusa"), dr("ScontoAcquistoTEXT"), _
                   dr("PrezzoVendita1"), dr("PrezzoVendita1IvaInclusa"), dr("ScontoVendita1TEXT"), _
                   dr("PrezzoVendita2"), dr("PrezzoVendita2IvaInclusa"), dr("ScontoVendita2TEXT"), _
                   dr("PrezzoVendita3"), dr("PrezzoVendita3IvaInclusa"), dr("ScontoVendita3TEXT"), _
                   dr("PrezzoVendita4"), dr("PrezzoVendita4IvaInclusa"), dr("ScontoVendita4TEXT"), _
                   dr("PrezzoVendita5"), dr("PrezzoVendita5IvaInclusa"), dr("ScontoVendita5TEXT"), _
                   dr("Magazzino01"), dr("QtaMagazzino01"), dr("Magazzino02"), dr("QtaMagazzino02"), dr("Magazzino03"), dr("QtaMagazzino03"), dr("Magazzino04"), dr("QtaMagazzino04"), dr("Magazzino05"), dr("QtaMagazzino05"), _
                   dr("Magazzino06"), dr("QtaMagazzino06"), dr("Magazzino07"), dr("QtaMagazzino07"), dr("Magazzino08"), dr("QtaMagazzino08"), dr("Magazzino09"), dr("QtaMagazzino09"), dr("Magazzino10"), dr("QtaMagazzino10"), _
                   dr("Magazzino11"), dr("QtaMagazzino11"), dr("Magazzino12"), dr("QtaMagazzino12"), dr("Magazzino13"), dr("QtaMagazzino13"), dr("Magazzino14"), dr("QtaMagazzino14"), dr("Magazzino15"), dr("QtaMagazzino15"), _
                   dr("Magazzino16"), dr("QtaMagazzino16"), dr("Magazzino17"), dr("QtaMagazzino17"), dr("Magazzino18"), dr("QtaMagazzino18"), dr("Magazzino19"), dr("QtaMagazzino19"), dr("Magazzino20"), dr("QtaMagazzino20"), _
                   dr("Qta"), dr("Campo1"), dr("Campo2"), dr("Campo3"), dr("Campo4"))
            Next
        End If
        ' Binding generates one grid column per DataTable column with the same names. Every
        ' Columns("...") lookup that follows relies on those generated names.
        GrigliaArticoli.DataSource = TabellaArticoliGriglia

        ' Indice is the internal key carried with each row. It stays in the data for code that
        ' reads the selected row, but the user never sees it.
        GrigliaArticoli.Columns("Indice").Visible = False

        GrigliaArticoli.Columns("Codice").Width = 150
        ' Codice has a fixed width and Descrizione fills whatever width is left.
        GrigliaArticoli.Columns("Descrizione").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        GrigliaArticoli.Columns("CodiceIva").Visible = True
        GrigliaArticoli.Columns("CodiceIva").HeaderText = "Iva"
        GrigliaArticoli.Columns("CodiceIva").Width = 45
        GrigliaArticoli.Columns("CodiceIva").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' The price list is stored per service sheet, because the key includes
        ' CodiceSchedaAssistenza.Text. When nothing is saved, an empty string comes back and
        ' "Vendita 1" is used. Expected values are "Acquisto" or "Vendita 1" to "Vendita 5".
        Dim ListinoInUsoAssistenza As String = LeggiVarString("F_SchedaAssistenza_ListinoInUso" & CodiceSchedaAssistenza.Text)
        If ListinoInUsoAssistenza = "" Then ListinoInUsoAssistenza = "Vendita 1"
        ' Purchase columns appear when the purchase list is the one in use, or whenever the hide
        ' check box is cleared. So with "Acquisto" selected, the purchase price is shown even if
        ' NascondiPrezzoDiAcquisto is checked. With "Vendita 2" selected and the box cleared, both
        ' the purchase and the "Vendita 2" prices are shown.
        If ListinoInUsoAssistenza = "Acquisto" Or NascondiPrezzoDiAcquisto.Checked = False Then
            ' Only one of the two purchase price columns is visible at a time: net when IvaInclusa
            ' is unchecked, VAT-inclusive when it is checked. The discount column is shown in both
            ' cases.
            If IvaInclusa.Checked = False Then
                GrigliaArticoli.Columns("PrezzoAcquisto").Visible = True
                GrigliaArticoli.Columns("PrezzoAcquistoIvaInclusa").Visible = False
            Else
                GrigliaArticoli.Columns("PrezzoAcquisto").Visible = False
                GrigliaArticoli.Columns("PrezzoAcquistoIvaInclusa").Visible = True
            End If
            GrigliaArticoli.Columns("ScontoAcquistoTEXT").Visible = True
            GrigliaArticoli.Columns("PrezzoAcquisto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            GrigliaArticoli.Columns("PrezzoAcquistoIvaInclusa").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            GrigliaArticoli.Columns("ScontoAcquistoTEXT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            GrigliaArticoli.Columns("PrezzoAcquisto").DefaultCellStyle.Format = g_FormatoNumeri
            GrigliaArticoli.Columns("PrezzoAcquistoIvaInclusa").DefaultCellStyle.Format = g_FormatoNumeri
            GrigliaArticoli.Columns("ScontoAcquistoTEXT").DefaultCellStyle.Format = g_FormatoNumeri
            GrigliaArticoli.Columns("PrezzoAcquisto").HeaderText = "Acquisto"
            GrigliaArticoli.Columns("PrezzoAcquistoIvaInclusa").HeaderText = "Acquisto i.i."
            GrigliaArticoli.Columns("ScontoAcquistoTEXT").HeaderText = "Sconto"
            GrigliaArticoli.Columns("ScontoAcquistoTEXT").Width = 70
            ' Light background and bold font mark the price columns of the list in use. The same
            ' styling is repeated in each sales-list block below.
            GrigliaArticoli.Columns("PrezzoAcquisto").DefaultCellStyle.BackColor = Color.WhiteSmoke
            GrigliaArticoli.Columns("PrezzoAcquistoIvaInclusa").DefaultCellStyle.BackColor = Color.WhiteSmoke
            GrigliaArticoli.Columns("PrezzoAcquisto").DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
            GrigliaArticoli.Columns("PrezzoAcquistoIvaInclusa").DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        Else
            GrigliaArticoli.Columns("PrezzoAcquisto").Visible = False
            GrigliaArticoli.Columns("PrezzoAcquistoIvaInclusa").Visible = False
            GrigliaArticoli.Columns("ScontoAcquistoTEXT").Visible = False
        End If

        ' All sales-list columns are hidden first, and then at most one of the blocks below shows
        ' its own list again. As a result, no more than one sales list is ever visible. When the
        ' list is "Acquisto" or any unrecognised value, no sales columns show.
        GrigliaArticoli.Columns("PrezzoVendita1").Visible = False
        GrigliaArticoli.Columns("PrezzoVendita1IvaInclusa").Visible = False
        GrigliaArticoli.Columns("ScontoVendita1TEXT").Visible = False
        GrigliaArticoli.Columns("PrezzoVendita2").Visible = False
        GrigliaArticoli.Columns("PrezzoVendita2IvaInclusa").Visible = False
        GrigliaArticoli.Columns("ScontoVendita2TEXT").Visible = False
        GrigliaArticoli.Columns("PrezzoVendita3").Visible = False
        GrigliaArticoli.Columns("PrezzoVendita3IvaInclusa").Visible = False
        GrigliaArticoli.Columns("ScontoVendita3TEXT").Visible = False
        GrigliaArticoli.Columns("PrezzoVendita4").Visible = False
        GrigliaArticoli.Columns("PrezzoVendita4IvaInclusa").Visible = False
        GrigliaArticoli.Columns("ScontoVendita4TEXT").Visible = False
        GrigliaArticoli.Columns("PrezzoVendita5").Visible = False
        GrigliaArticoli.Columns("PrezzoVendita5IvaInclusa").Visible = False
        GrigliaArticoli.Columns("ScontoVendita5TEXT").Visible = False

        ' The extra text fields are never shown in this grid, whatever the settings.
        GrigliaArticoli.Columns("Campo1").Visible = False
        GrigliaArticoli.Columns("Campo2").Visible = False
        GrigliaArticoli.Columns("Campo3").Visible = False
        GrigliaArticoli.Columns("Campo4").Visible = False

        ' The five sales-list blocks are identical except for the list number. The matching header
        ' text reads, for example, "Vendita 1" for the net price and "Vendita 1 i.i." for the
        ' VAT-inclusive price. A new list would need its columns above, its values in Rows.Add and
        ' another block like these.
        If ListinoInUsoAssistenza = "Vendita 1" Then
            If IvaInclusa.Checked = False Then
                GrigliaArticoli.Columns("PrezzoVendita1").Visible = True
                GrigliaArticoli.Columns("PrezzoVendita1IvaInclusa").Visible = False
            Else
                GrigliaArticoli.Columns("PrezzoVendita1").Visible = False
                GrigliaArticoli.Columns("PrezzoVendita1IvaInclusa").Visible = True
            End If
            GrigliaArticoli.Columns("ScontoVendita1TEXT").Visible = True
            GrigliaArticoli.Columns("PrezzoVendita1").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            GrigliaArticoli.Columns("PrezzoVendita1IvaInclusa").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            GrigliaArticoli.Columns("ScontoVendita1TEXT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            GrigliaArticoli.Columns("PrezzoVendita1").DefaultCellStyle.Format = g_FormatoNumeri
            GrigliaArticoli.Columns("PrezzoVendita1IvaInclusa").DefaultCellStyle.Format = g_FormatoNumeri
            GrigliaArticoli.Columns("ScontoVendita1TEXT").DefaultCellStyle.Format = g_FormatoNumeri
            GrigliaArticoli.Columns("PrezzoVendita1").HeaderText = "Vendita 1"
            GrigliaArticoli.Columns("PrezzoVendita1IvaInclusa").HeaderText = "Vendita 1 i.i."
            GrigliaArticoli.Columns("ScontoVendita1TEXT").HeaderText = "Sconto"
            GrigliaArticoli.Columns("ScontoVendita1TEXT").Width = 70
            GrigliaArticoli.Columns("PrezzoVendita1").DefaultCellStyle.BackColor = Color.WhiteSmoke
            GrigliaArticoli.Columns("PrezzoVendita1IvaInclusa").DefaultCellStyle.BackColor = Color.WhiteSmoke
            GrigliaArticoli.Columns("PrezzoVendita1").DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
            GrigliaArticoli.Columns("PrezzoVendita1IvaInclusa").DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        End If
        ' The tests are separate If statements rather than ElseIf, but the stored value can equal
        ' only one list name, so at most one block runs.
        If ListinoInUsoAssistenza = "Vendita 2" Then
            If IvaInclusa.Checked = False Then
                GrigliaArticoli.Columns("PrezzoVendita2").Visible = True
                GrigliaArticoli.Columns("PrezzoVendita2IvaInclusa").Visible = False
            Else
                GrigliaArticoli.Columns("PrezzoVendita2").Visible = False
                GrigliaArticoli.Columns("PrezzoVendita2IvaInclusa").Visible = True
            End If
            GrigliaArticoli.Columns("ScontoVendita2TEXT").Visible = True
            GrigliaArticoli.Columns("PrezzoVendita2").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            GrigliaArticoli.Columns("PrezzoVendita2IvaInclusa").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            GrigliaArticoli.Columns("ScontoVendita2TEXT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            GrigliaArticoli.Columns("PrezzoVendita2").DefaultCellStyle.Format = g_FormatoNumeri
            GrigliaArticoli.Columns("PrezzoVendita2IvaInclusa").DefaultCellStyle.Format = g_FormatoNumeri
            GrigliaArticoli.Columns("ScontoVendita2TEXT").DefaultCellStyle.Format = g_FormatoNumeri
            GrigliaArticoli.Columns("PrezzoVendita2").HeaderText = "Vendita 2"
            GrigliaArticoli.Columns("PrezzoVendita2IvaInclusa").HeaderText = "Vendita 2 i.i."
            GrigliaArticoli.Columns("ScontoVendita2TEXT").HeaderText = "Sconto"
            GrigliaArticoli.Columns("ScontoVendita2TEXT").Width = 70
            GrigliaArticoli.Columns("PrezzoVendita2").DefaultCellStyle.BackColor = Color.WhiteSmoke
            GrigliaArticoli.Columns("PrezzoVendita2IvaInclusa").DefaultCellStyle.BackColor = Color.WhiteSmoke
            GrigliaArticoli.Columns("PrezzoVendita2").DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
            GrigliaArticoli.Columns("PrezzoVendita2IvaInclusa").DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        End If

        If ListinoInUsoAssistenza = "Vendita 3" Then
            If IvaInclusa.Checked = False Then
                GrigliaArticoli.Columns("PrezzoVendita3").Visible = True
                GrigliaArticoli.Columns("PrezzoVendita3IvaInclusa").Visible = False
            Else
                GrigliaArticoli.Columns("PrezzoVendita3").Visible = False
                GrigliaArticoli.Columns("PrezzoVendita3IvaInclusa").Visible = True
            End If
            GrigliaArticoli.Columns("ScontoVendita3TEXT").Visible = True
            GrigliaArticoli.Columns("PrezzoVendita3").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            GrigliaArticoli.Columns("PrezzoVendita3IvaInclusa").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            GrigliaArticoli.Columns("ScontoVendita3TEXT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            GrigliaArticoli.Columns("PrezzoVendita3").DefaultCellStyle.Format = g_FormatoNumeri
            GrigliaArticoli.Columns("PrezzoVendita3IvaInclusa").DefaultCellStyle.Format = g_FormatoNumeri
            GrigliaArticoli.Columns("ScontoVendita3TEXT").DefaultCellStyle.Format = g_FormatoNumeri
            GrigliaArticoli.Columns("PrezzoVendita3").HeaderText = "Vendita 3"
            GrigliaArticoli.Columns("PrezzoVendita3IvaInclusa").HeaderText = "Vendita 3 i.i."
            GrigliaArticoli.Columns("ScontoVendita3TEXT").HeaderText = "Sconto"
            GrigliaArticoli.Columns("ScontoVendita3TEXT").Width = 70
            GrigliaArticoli.Columns("PrezzoVendita3").DefaultCellStyle.BackColor = Color.WhiteSmoke
            GrigliaArticoli.Columns("PrezzoVendita3IvaInclusa").DefaultCellStyle.BackColor = Color.WhiteSmoke
            GrigliaArticoli.Columns("PrezzoVendita3").DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
            GrigliaArticoli.Columns("PrezzoVendita3IvaInclusa").DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        End If

        If ListinoInUsoAssistenza = "Vendita 4" Then
            If IvaInclusa.Checked = False Then
                GrigliaArticoli.Columns("PrezzoVendita4").Visible = True
                GrigliaArticoli.Columns("PrezzoVendita4IvaInclusa").Visible = False
            Else
                GrigliaArticoli.Columns("PrezzoVendita4").Visible = False
                GrigliaArticoli.Columns("PrezzoVendita4IvaInclusa").Visible = True
            End If
            GrigliaArticoli.Columns("ScontoVendita4TEXT").Visible = True
            GrigliaArticoli.Columns("PrezzoVendita4").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            GrigliaArticoli.Columns("PrezzoVendita4IvaInclusa").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            GrigliaArticoli.Columns("ScontoVendita4TEXT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            GrigliaArticoli.Columns("PrezzoVendita4").DefaultCellStyle.Format = g_FormatoNumeri
            GrigliaArticoli.Columns("PrezzoVendita4IvaInclusa").DefaultCellStyle.Format = g_FormatoNumeri
            GrigliaArticoli.Columns("ScontoVendita4TEXT").DefaultCellStyle.Format = g_FormatoNumeri
            GrigliaArticoli.Columns("PrezzoVendita4").HeaderText = "Vendita 4"
            GrigliaArticoli.Columns("PrezzoVendita4IvaInclusa").HeaderText = "Vendita 4 i.i."
            GrigliaArticoli.Columns("ScontoVendita4TEXT").HeaderText = "Sconto"
            GrigliaArticoli.Columns("ScontoVendita4TEXT").Width = 70
            GrigliaArticoli.Columns("PrezzoVendita4").DefaultCellStyle.BackColor = Color.WhiteSmoke
            GrigliaArticoli.Columns("PrezzoVendita4IvaInclusa").DefaultCellStyle.BackColor = Color.WhiteSmoke
            GrigliaArticoli.Columns("PrezzoVendita4").DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
            GrigliaArticoli.Columns("PrezzoVendita4IvaInclusa").DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        End If

        If ListinoInUsoAssistenza = "Vendita 5" Then
            If IvaInclusa.Checked = False Then
                GrigliaArticoli.Columns("PrezzoVendita5").Visible = True
                GrigliaArticoli.Columns("PrezzoVendita5IvaInclusa").Visible = False
            Else
                GrigliaArticoli.Columns("PrezzoVendita5").Visible = False
                GrigliaArticoli.Columns("PrezzoVendita5IvaInclusa").Visible = True
            End If
            GrigliaArticoli.Columns("ScontoVendita5TEXT").Visible = True
            GrigliaArticoli.Columns("PrezzoVendita5").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            GrigliaArticoli.Columns("PrezzoVendita5IvaInclusa").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            GrigliaArticoli.Columns("ScontoVendita5TEXT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            GrigliaArticoli.Columns("PrezzoVendita5").DefaultCellStyle.Format = g_FormatoNumeri
            GrigliaArticoli.Columns("PrezzoVendita5IvaInclusa").DefaultCellStyle.Format = g_FormatoNumeri
            GrigliaArticoli.Columns("ScontoVendita5TEXT").DefaultCellStyle.Format = g_FormatoNumeri
            GrigliaArticoli.Columns("PrezzoVendita5").HeaderText = "Vendita 5"
            GrigliaArticoli.Columns("PrezzoVendita5IvaInclusa").HeaderText = "Vendita 5 i.i."
            GrigliaArticoli.Columns("ScontoVendita5TEXT").HeaderText = "Sconto"
            GrigliaArticoli.Columns("ScontoVendita5TEXT").Width = 70
            GrigliaArticoli.Columns("PrezzoVendita5").DefaultCellStyle.BackColor = Color.WhiteSmoke
            GrigliaArticoli.Columns("PrezzoVendita5IvaInclusa").DefaultCellStyle.BackColor = Color.WhiteSmoke
            GrigliaArticoli.Columns("PrezzoVendita5").DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
            GrigliaArticoli.Columns("PrezzoVendita5IvaInclusa").DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        End If

        ' All quantity columns are hidden first, so that exactly one quantity column is shown
        ' afterwards, whichever branch runs.
        GrigliaArticoli.Columns("Qta").Visible = False
        ' The loop builds names from "01" to "20" with Format(i, "00"), matching the zero-padded
        ' column names created above. Both the flag and the quantity column of each warehouse are
        ' hidden.
        For i As Integer = 1 To 20
            GrigliaArticoli.Columns("Magazzino" & Format(i, "00")).Visible = False
            GrigliaArticoli.Columns("QtaMagazzino" & Format(i, "00")).Visible = False
        Next
        ' In a single-warehouse setup, the overall Qta column is shown. Otherwise only the stock
        ' of the selected warehouse is shown, for example QtaMagazzino03 when CodiceMagazzino.Text
        ' is "03". Both branches use the same header "Q.tà", so the user sees one quantity column
        ' either way.
        If Not g_EsistenzaPiuMagazzini Then
            GrigliaArticoli.Columns("Qta").Visible = True
            GrigliaArticoli.Columns("Qta").DefaultCellStyle.Format = g_FormatoQta
            GrigliaArticoli.Columns("Qta").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            GrigliaArticoli.Columns("Qta").HeaderText = "Q.tà"
            GrigliaArticoli.Columns("Qta").Width = 70
        Else
            GrigliaArticoli.Columns("Magazzino" & CodiceMagazzino.Text).Visible = False
            ' This lookup uses the same CodiceMagazzino.Text as the row filter. A value that
            ' passed the filter therefore also names an existing column here.
            GrigliaArticoli.Columns("QtaMagazzino" & CodiceMagazzino.Text).Visible = True
            GrigliaArticoli.Columns("QtaMagazzino" & CodiceMagazzino.Text).DefaultCellStyle.Format = g_FormatoQta
            GrigliaArticoli.Columns("QtaMagazzino" & CodiceMagazzino.Text).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            GrigliaArticoli.Columns("QtaMagazzino" & CodiceMagazzino.Text).HeaderText = "Q.tà"
            GrigliaArticoli.Columns("QtaMagazzino" & CodiceMagazzino.Text).Width = 70
        End If

        ' Column 0 is Indice, because it was the first column added to the table.
        GrigliaArticoli.Columns(0).Visible = False

        ' The grid becomes visible only after every column has its final visibility, width, format
        ' and header.
        GrigliaArticoli.Visible = True

        ' The first row is selected only when there is at least one article, since an empty grid
        ' has no row 0. The current cell is placed in column 1 (Codice) rather than column 0,
        ' because a DataGridView cannot make a cell in a hidden column current and throws if asked
        ' to.
        If GrigliaArticoli.RowCount > 0 Then
            GrigliaArticoli.Rows(0).Selected = True
            GrigliaArticoli.CurrentCell = GrigliaArticoli(1, 0)
        End If
    End Sub

End Class
