' Lists document rows that carry a serial identifier and works out the stock balance of the rows
' shown. AggiornaGrigliaMovimentiSeriale rebuilds the grid columns on each search, reads
' TabellaRighe joined to TabellaDocumenti, binds the result and then calls CalcolaGiacenza, which
' sums the Scarica and Carica cells by position. Double-clicking a row opens its document through
' g_IndiceDocumento and sets RicompilaInActivated, so the next Activated event lists the rows
' again. Searches run on Enter, on the Cerca button and on ESC, which first clears the text box.
Imports MySql.Data.MySqlClient

''' <summary>
''' Magazzino > Strumenti > Movimenti Seriale (the menu shows g_NomeCodiceIdentificativoArticolo:
''' Seriale, Matricola or IMEI). The identifier is typed in the document rows and stored in
''' TabellaRighe.Seriale, so the movements of one are the document rows that carry it.
''' </summary>
Public Class F_MovimentiSeriale

    Private Sub F_MovimentiSeriale_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)
        If g_IconaFormImposta Then
            Me.Icon = g_IconaForm
        End If
        Me.Text = "BelneNix    -    Movimenti " & g_NomeCodiceIdentificativoArticolo

        LabelSeriale.Text = g_NomeCodiceIdentificativoArticolo

        ' Header and cell fonts are set once here, since the columns are rebuilt on every refresh
        ' but the grid keeps these default styles.
        GrigliaMovimentiSeriale.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        GrigliaMovimentiSeriale.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaMovimentiSeriale.DefaultCellStyle.ForeColor = Color.Black

        AggiornaGrigliaMovimentiSeriale()

        SerialeRic.Focus()
    End Sub

    Private Sub F_MovimentiSeriale_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        ' A document opened from here may have changed its rows.
        If RicompilaInActivated = True Then
            AggiornaGrigliaMovimentiSeriale()
            ' The flag is reset, so later activations, such as switching from another window, do
            ' not query again.
            RicompilaInActivated = False
        End If
    End Sub

    ''' <summary>
    ''' Set when a document is opened from the grid, so the rows are read again on return.
    ''' </summary>
    Private RicompilaInActivated As Boolean

    Private Sub Chiudi_Click(sender As Object, e As EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub

    Public Sub AggiornaGrigliaMovimentiSeriale()

        GrigliaMovimentiSeriale.Visible = False
        GrigliaMovimentiSeriale.DataSource = Nothing
        GrigliaMovimentiSeriale.RowCount = 1
        ' Without a current cell the columns can go (Mono moves the current cell while removing
        ' a column and fails on the hidden ones).
        GrigliaMovimentiSeriale.CurrentCell = Nothing
        GrigliaMovimentiSeriale.ColumnCount = 0
        GrigliaMovimentiSeriale.Refresh()
        GrigliaMovimentiSeriale.AutoGenerateColumns = False

        Dim Comando As String, j As Integer
        ' In a VB Dim with As New, each listed variable gets its own column instance, and one
        ' instance is needed for each grid position.
        Dim ColumnIndice, ColumnIndiceDocumento, ColumnCodiceDocumento, ColumnTipoDocumento, ColumnNumeroDocumento, ColumnSerieDocumento, ColumnDataDocumento As New DataGridViewTextBoxColumn
        Dim ColumnRagioneSociale, ColumnCodice, ColumnDescrizione, ColumnSeriale, ColumnScarica, ColumnCarica As New DataGridViewTextBoxColumn

        ' An empty search lists every row that carries an identifier.
        Comando = "Select R.Indice, R.IndiceDocumento, R.CodiceDocumento, R.TipoDocumento, R.NumeroDocumento, R.SerieDocumento, R.DataDocumento, D.RagioneSociale, R.Codice, R.Descrizione, R.Seriale, R.Scarica, R.Carica " &
                  "From TabellaRighe R LEFT JOIN TabellaDocumenti D ON D.Indice = R.IndiceDocumento " &
                  "WHERE R.Seriale <> '' "
        If Trim(SerialeRic.Text) <> "" Then
            ' The search text is wrapped in % below, so it matches anywhere in the identifier; for
            ' example "123" matches "AB1234".
            Comando = Comando & " and R.Seriale LIKE @Seriale "
        End If
        Comando = Comando & " order by R.DataDocumento desc, R.Indice Desc "

        Try
            Dim ds As New DataSet
            Dim da As New MySqlDataAdapter(Comando, ConnessioneDB)
            ' The parameter is always added, but the statement uses it only when the LIKE clause
            ' was appended above.
            da.SelectCommand.Parameters.AddWithValue("@Seriale", "%" & Trim(SerialeRic.Text) & "%")
            da.Fill(ds, "TabellaRighe")

            ColumnIndice.DataPropertyName = "Indice"
            ColumnIndice.HeaderText = "Indice"
            ColumnIndice.Name = "Indice"

            ColumnIndiceDocumento.DataPropertyName = "IndiceDocumento"
            ColumnIndiceDocumento.HeaderText = "IndiceDocumento"
            ColumnIndiceDocumento.Name = "IndiceDocumento"

            ColumnCodiceDocumento.DataPropertyName = "CodiceDocumento"
            ColumnCodiceDocumento.HeaderText = "CodiceDocumento"
            ColumnCodiceDocumento.Name = "CodiceDocumento"

            ColumnTipoDocumento.DataPropertyName = "TipoDocumento"
            ColumnTipoDocumento.HeaderText = "Documento"
            ColumnTipoDocumento.Name = "TipoDocumento"
            ColumnTipoDocumento.Width = 150

            ColumnNumeroDocumento.DataPropertyName = "NumeroDocumento"
            ColumnNumeroDocumento.HeaderText = "N°"
            ColumnNumeroDocumento.Name = "NumeroDocumento"
            ColumnNumeroDocumento.Width = 50
            ColumnNumeroDocumento.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            ColumnSerieDocumento.DataPropertyName = "SerieDocumento"
            ColumnSerieDocumento.HeaderText = "S."
            ColumnSerieDocumento.Name = "SerieDocumento"
            ColumnSerieDocumento.Width = 30

            ColumnDataDocumento.DataPropertyName = "DataDocumento"
            ColumnDataDocumento.HeaderText = "Data"
            ColumnDataDocumento.Name = "DataDocumento"
            ColumnDataDocumento.Width = 70

            ColumnRagioneSociale.DataPropertyName = "RagioneSociale"
            ColumnRagioneSociale.HeaderText = "Ragione Sociale"
            ColumnRagioneSociale.Name = "RagioneSociale"
            ColumnRagioneSociale.Width = 200

            ColumnCodice.DataPropertyName = "Codice"
            ColumnCodice.HeaderText = "Codice"
            ColumnCodice.Name = "Codice"
            ColumnCodice.Width = 100

            ColumnDescrizione.DataPropertyName = "Descrizione"
            ColumnDescrizione.HeaderText = "Descrizione"
            ColumnDescrizione.Name = "Descrizione"
            ColumnDescrizione.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            ColumnSeriale.DataPropertyName = "Seriale"
            ColumnSeriale.HeaderText = g_NomeCodiceIdentificativoArticolo
            ColumnSeriale.Name = "Seriale"
            ColumnSeriale.DefaultCellStyle.BackColor = Color.WhiteSmoke
            ColumnSeriale.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
            ColumnSeriale.Width = 150

            ColumnScarica.DataPropertyName = "Scarica"
            ColumnScarica.HeaderText = "Scarico"
            ColumnScarica.Name = "Scarica"
            ColumnScarica.Width = 80
            ' Quantities use the shared g_FormatoQta format, the same precision that
            ' CalcolaGiacenza uses through g_DecimaliQta.
            ColumnScarica.DefaultCellStyle.Format = g_FormatoQta
            ColumnScarica.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ColumnScarica.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)

            ColumnCarica.DataPropertyName = "Carica"
            ColumnCarica.HeaderText = "Carico"
            ColumnCarica.Name = "Carica"
            ColumnCarica.Width = 80
            ColumnCarica.DefaultCellStyle.Format = g_FormatoQta
            ColumnCarica.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ColumnCarica.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)

            ' Cells are read by position: 1 IndiceDocumento, 11 Scarica, 12 Carica.
            GrigliaMovimentiSeriale.Columns.Insert(0, ColumnIndice)
            GrigliaMovimentiSeriale.Columns.Insert(1, ColumnIndiceDocumento)
            GrigliaMovimentiSeriale.Columns.Insert(2, ColumnCodiceDocumento)
            GrigliaMovimentiSeriale.Columns.Insert(3, ColumnTipoDocumento)
            GrigliaMovimentiSeriale.Columns.Insert(4, ColumnNumeroDocumento)
            GrigliaMovimentiSeriale.Columns.Insert(5, ColumnSerieDocumento)
            GrigliaMovimentiSeriale.Columns.Insert(6, ColumnDataDocumento)
            GrigliaMovimentiSeriale.Columns.Insert(7, ColumnRagioneSociale)
            GrigliaMovimentiSeriale.Columns.Insert(8, ColumnCodice)
            GrigliaMovimentiSeriale.Columns.Insert(9, ColumnDescrizione)
            GrigliaMovimentiSeriale.Columns.Insert(10, ColumnSeriale)
            GrigliaMovimentiSeriale.Columns.Insert(11, ColumnScarica)
            GrigliaMovimentiSeriale.Columns.Insert(12, ColumnCarica)

            ' Binding after the columns are inserted lets each column find its field by
            ' DataPropertyName, with no extra columns generated.
            GrigliaMovimentiSeriale.DataSource = ds.Tables("TabellaRighe").DefaultView

        Catch ex As Exception
            ' The error is shown, and the steps after the Try still run.
            MessageBox.Show(ex.Message)
        Finally
        End Try

        ' Columns 0 to 2 hold keys, not something to read: the row index, the document index that
        ' double-click uses, and the document code.
        GrigliaMovimentiSeriale.Columns(0).Visible = False
        GrigliaMovimentiSeriale.Columns(1).Visible = False
        GrigliaMovimentiSeriale.Columns(2).Visible = False
        ' Sorting is turned off, so the rows keep the newest-first order of the query.
        For j = 0 To GrigliaMovimentiSeriale.ColumnCount - 1
            GrigliaMovimentiSeriale.Columns(j).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' The totals are worked out after binding because they are read back from the grid cells,
        ' so they always match the rows now shown.
        CalcolaGiacenza()

        GrigliaMovimentiSeriale.Visible = True
        GrigliaMovimentiSeriale.ClearSelection()

    End Sub

    ''' <summary>
    ''' Loaded minus unloaded over the rows shown. For example, one purchase row with Carica 1 and
    ''' one sale row with Scarica 1 give 0.
    ''' </summary>
    Public Sub CalcolaGiacenza()
        Dim TotaleCarica As Double = 0
        Dim TotaleScarica As Double = 0

        ' Each row adds its Scarica cell (11) and Carica cell (12) through ConvertiInNumeroPerDB.
        ' For example, Carica 5 and 2 with Scarica 3 give totals 7 and 3 and a balance of 4,
        ' formatted to g_DecimaliQta decimals.
        For j As Integer = 0 To GrigliaMovimentiSeriale.RowCount - 1
            TotaleScarica = TotaleScarica + ConvertiInNumeroPerDB(GrigliaMovimentiSeriale.Rows(j).Cells(11).Value)
            TotaleCarica = TotaleCarica + ConvertiInNumeroPerDB(GrigliaMovimentiSeriale.Rows(j).Cells(12).Value)
        Next

        TotaleScaricaSeriale.Text = FormatNumber(TotaleScarica, g_DecimaliQta)
        TotaleCaricaSeriale.Text = FormatNumber(TotaleCarica, g_DecimaliQta)
        GiacenzaSeriale.Text = FormatNumber(TotaleCarica - TotaleScarica, g_DecimaliQta)
    End Sub

    Private Sub Cerca_Click(sender As Object, e As EventArgs) Handles Cerca.Click
        AggiornaGrigliaMovimentiSeriale()
        SerialeRic.Focus()
    End Sub

    Private Sub SerialeRic_KeyPress(sender As Object, e As KeyPressEventArgs) Handles SerialeRic.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' Enter searches, ESC clears the search and lists everything again.
        If KeyAscii = 13 Then AggiornaGrigliaMovimentiSeriale()
        ' ESC empties the search box before reloading, so the full list comes back.
        If KeyAscii = 27 Then
            SerialeRic.Text = ""
            AggiornaGrigliaMovimentiSeriale()
        End If
        ' Only Enter is marked handled, so it never reaches the text box.
        e.Handled = (Convert.ToInt32(e.KeyChar) = 13)
    End Sub

    Private Sub GrigliaMovimentiSeriale_DoubleClick(sender As Object, e As EventArgs) Handles GrigliaMovimentiSeriale.DoubleClick
        On Error Resume Next
        Dim IndiceDocumentoTMP As Long

        ' Under On Error Resume Next, having no current row skips this assignment; the index stays
        ' 0 and the exit below follows.
        IndiceDocumentoTMP = Val(GrigliaMovimentiSeriale.Rows(GrigliaMovimentiSeriale.CurrentRow.Index).Cells(1).FormattedValue)
        If IndiceDocumentoTMP = 0 Then Exit Sub

        ' Amministratore always gets through; other users need g_PermessiDocumenti.
        If g_Utente <> "Amministratore" Then
            If g_PermessiDocumenti = False Then Exit Sub
        End If

        ' The flag is set before the document opens, so this list reloads when it gets focus back.
        RicompilaInActivated = True
        g_IndiceDocumento = IndiceDocumentoTMP
        ' Closing first makes the document form load again with the index just set.
        F_Documenti.Close()
        F_Documenti.Show()

        GrigliaMovimentiSeriale.ClearSelection()
        On Error GoTo 0
    End Sub

    Private Sub GrigliaMovimentiSeriale_KeyDown(sender As Object, e As KeyEventArgs) Handles GrigliaMovimentiSeriale.KeyDown
        ' Enter is suppressed so that it does not move the selection down a row.
        If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True
    End Sub

    Private Sub GrigliaMovimentiSeriale_KeyPress(sender As Object, e As KeyPressEventArgs) Handles GrigliaMovimentiSeriale.KeyPress
        ' ESC leaves the rows as they are and only clears the selection.
        If Asc(e.KeyChar) = 27 Then GrigliaMovimentiSeriale.ClearSelection()
    End Sub

End Class
