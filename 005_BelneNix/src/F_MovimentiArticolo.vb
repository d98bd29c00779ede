' Lists the stock movements of the article open in F_SchedaArticolo for the warehouse in
' g_CodiceMagazzino, showing them newest first in a grid that is rebuilt from
' TabellaMovimentiArticoli on every activation, with running totals beneath it. Grid column
' positions are fixed (0 Indice, 1 IndiceDocumento, 2 CodiceDocumento, 3–13 the visible data, 14
' Impegna, 15 TotaleEvasi, 16 an image), and every handler and both exporters address cells by
' these numbers. Movements with no linked document can be deleted by clicking the image in column
' 16. Double-clicking a linked movement opens the form that owns its document. Before that
' navigation, and before a deletion, the scroll position and selected row are stored in globals,
' and the next Activated restores them.
Option Explicit On
Imports MySql.Data.MySqlClient

Public Class F_MovimentiArticolo
    ''' <summary>
    ''' Kept as a field, unlike the other columns, so the Resize handler can change its width. Each
    ''' grid rebuild removes it and inserts it again, and its width is never set there, so the width
    ''' comes only from Resize.
    ''' </summary>
    Private ColumnRagioneSociale As New DataGridViewTextBoxColumn

    ''' <summary>
    ''' Applies the size saved in ResizeForm.ini in the shared folder, using this form's Name as the
    ''' section. Full = "No" restores Width and Height and centres the form; "Si" maximises it. Any
    ''' other value, or a missing file, keeps the designer size.
    ''' </summary>
    Private Sub F_MovimentiArticolo_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        If System.IO.File.Exists(g_CartellaCondivisa & "\ResizeForm.ini") = True Then
            If LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "No" Then
                Me.Width = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Width", "", False)
                Me.Height = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Height", "", False)
                ' Integer division centres the form on the working area. For example, a 1920x1040
                ' area and a 1400x900 form give Left 260 and Top 70.
                Me.Top = My.Computer.Screen.WorkingArea.Height \ 2 - Me.Height \ 2
                Me.Left = My.Computer.Screen.WorkingArea.Width \ 2 - Me.Width \ 2
            Else
                If LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "Si" Then
                    Me.WindowState = FormWindowState.Maximized
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Activated fires each time the form regains focus, including after a document form opened
    ''' from here is closed. Because of that, the grid is re-queried every time and picks up any
    ''' changes made elsewhere.
    ''' </summary>
    Private Sub F_MovimentiArticolo_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        AggiornaGrigliaMovimentiArticolo()

        ' A stored value of 0 means there is nothing to restore. Each value is cleared after use
        ' so that later activations do not jump back to it.
        If g_PrimaRigaVisualizzataMovimentiArticolo <> 0 Then
            GrigliaMovimentiArticolo.FirstDisplayedScrollingRowIndex = g_PrimaRigaVisualizzataMovimentiArticolo
            g_PrimaRigaVisualizzataMovimentiArticolo = 0
        End If
        If g_RigaSelezionataMovimentiArticolo <> 0 Then
            GrigliaMovimentiArticolo.Focus()
            GrigliaMovimentiArticolo.Rows(g_RigaSelezionataMovimentiArticolo).Selected = True
            ' Copies the restored row's Indice, read from column 0, into IndiceDocumento.
            IndiceDocumento.Text = GrigliaMovimentiArticolo.Rows(g_RigaSelezionataMovimentiArticolo).Cells(0).FormattedValue
            GrigliaMovimentiArticolo.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Subtracting 1280 and adding 300 gives Width − 980 when the Impegna column is shown, and
    ''' Width − 900 when it is hidden. For a 1400-pixel form that is 420 or 500. The 80-pixel
    ''' difference equals the width of column 14, so Ragione Sociale absorbs the space the hidden
    ''' column frees.
    ''' </summary>
    Private Sub F_MovimentiArticolo_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        If g_GestioneImpegnato = True Then
            ColumnRagioneSociale.Width = Me.Width - 1280 + 300
        Else
            ColumnRagioneSociale.Width = Me.Width - 1280 + 380
        End If
    End Sub

    ''' <summary>
    ''' Clears the saved scroll and row so a later reopening starts at the top instead of restoring
    ''' a stale position.
    ''' </summary>
    Private Sub F_MovimentiArticolo_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        g_RigaSelezionataMovimentiArticolo = 0
        g_PrimaRigaVisualizzataMovimentiArticolo = 0

        ' Boolean.GetHashCode gives 1 for True and 0 for False, so the checkbox is stored as an
        ' integer. Load reads it back through Converti10.
        ScriviVarInteger("F_MovimentiArticolo_VisualizzaTutti", VisualizzaTutti.Checked.GetHashCode())

        SalvaDimensioniDelForm(Name, Width, Height, WindowState)
    End Sub

    ''' <summary>
    ''' Sets up the fonts, restores the "show all" choice and takes the article code and description
    ''' from F_SchedaArticolo. That form must therefore hold the article before this one loads.
    ''' </summary>
    Private Sub F_MovimentiArticolo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)
        If g_IconaFormImposta Then
            Me.Icon = g_IconaForm
        End If
        Me.Text = "BelneNix    -    Movimenti Articolo"

        GrigliaMovimentiArticolo.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        GrigliaMovimentiArticolo.DefaultCellStyle.Font = New Font("Arial", 9, [FontStyle].Regular)
        GrigliaMovimentiArticolo.DefaultCellStyle.ForeColor = Color.Black

        ' Restored before the first Activated, because the query built in
        ' AggiornaGrigliaMovimentiArticolo depends on this checkbox.
        VisualizzaTutti.Checked = Converti10(LeggiVarInteger("F_MovimentiArticolo_VisualizzaTutti"))

        ' The title shows code and description. CodiceArticolo keeps the code on its own, and the
        ' balance update after a deletion uses it.
        Titolo.Text = F_SchedaArticolo.Codice.Text & " - " & F_SchedaArticolo.Descrizione.Text
        CodiceArticolo.Text = F_SchedaArticolo.Codice.Text
        Indice.Text = ""
        IndiceDocumento.Text = ""

        ' The totals labels are 81 pixels apart. With the Impegna column hidden they all shift one
        ' slot to the right, so each still sits under its column while TotaleImpegnati is hidden.
        If g_GestioneImpegnato Then
            TotaleScarica.Location = New Point(750, 10)
            TotaleCarica.Location = New Point(831, 10)
            TotaleOrdinaPerCliente.Location = New Point(912, 10)
            TotaleOrdinaAFornitore.Location = New Point(993, 10)
            TotaleImpegnati.Location = New Point(1074, 10)
            TotaleImpegnati.Visible = True
        Else
            TotaleScarica.Location = New Point(831, 10)
            TotaleCarica.Location = New Point(912, 10)
            TotaleOrdinaPerCliente.Location = New Point(993, 10)
            TotaleOrdinaAFornitore.Location = New Point(1074, 10)
            TotaleImpegnati.Location = New Point(1155, 10)
            TotaleImpegnati.Visible = False
        End If

    End Sub

    Private Sub Chiudi_Click(sender As Object, e As EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch: it clears the binding and the columns, builds 17 unbound
    ''' column definitions, inserts them at fixed positions, binds the query result, then hides the
    ''' internal columns and marks the deletable rows. The rest of the form relies on the column
    ''' indices set here.
    ''' </summary>
    Public Sub AggiornaGrigliaMovimentiArticolo()

        ' The grid stays hidden during the rebuild and is shown again at the end, so the
        ' intermediate states are not drawn.
        GrigliaMovimentiArticolo.Visible = False
        GrigliaMovimentiArticolo.DataSource = Nothing
        GrigliaMovimentiArticolo.RowCount = 1
        GrigliaMovimentiArticolo.CurrentCell = Nothing
        ' Removing every column, including the shared ColumnRagioneSociale, lets the inserts below
        ' use positions 0–16 without duplicating columns from the previous load.
        GrigliaMovimentiArticolo.ColumnCount = 0
        GrigliaMovimentiArticolo.Refresh()
        ' With automatic generation off, only the inserted columns appear. They are matched to
        ' table fields by DataPropertyName, and any other field of TabellaMovimentiArticoli stays
        ' out of the grid.
        GrigliaMovimentiArticolo.AutoGenerateColumns = False

        Dim Comando As String, RiferimentoRiga As Integer, j As Integer
        Dim ColumnCodiceDocumento, ColumnTipoDocumento, ColumnNumeroDocumento, ColumnSerieDocumento, ColumnDataDocumento As New DataGridViewTextBoxColumn
        Dim ColumnIndice, ColumnIndiceDocumento, ColumnPrezzoUnitario, ColumnDataRiferimentoMovimentoArticoli As New DataGridViewTextBoxColumn
        Dim ColumnCarica, ColumnScarica, ColumnOrdinaPerCliente, ColumnOrdinaAFornitore, ColumnImpegna, ColumnTotaleEvasi As New DataGridViewTextBoxColumn
        Dim ColumnImmagine As New DataGridViewImageColumn

        ' Filters on both the article code and the current warehouse. Text values go through
        ' ConvertiInStringa before being placed in the SQL.
        Comando = "Select * From TabellaMovimentiArticoli WHERE codice = '" & ConvertiInStringa(F_SchedaArticolo.Codice.Text) & "' and CodiceMagazzino = '" & ConvertiInStringa(g_CodiceMagazzino) & "' "
        ' When "show all" is off, rows whose five quantity fields are all zero are left out.
        ' Turning it on also shows those empty movements.
        If VisualizzaTutti.Checked = False Then
            Comando = Comando & " and (Scarica <> 0 or Carica <> 0 or OrdinaPerCliente <> 0 or OrdinaAFornitore <> 0 or Impegna <> 0) "
        End If
        ' Newest movement date first; for equal dates, the higher Indice comes first. Sorting is
        ' disabled on every column below, so this order is the order the user sees.
        Comando = Comando & " order by DataRiferimentoMovimentoArticoli desc, Indice Desc "

        Try
            Dim ds As New DataSet
            Dim da As New MySqlDataAdapter(Comando, ConnessioneDB)
            da.Fill(ds, "TabellaMovimentiArticoli")

            ColumnIndice.DataPropertyName = "Indice"
            ColumnIndice.HeaderText = "Indice"
            ColumnIndice.Name = "Indice"

            ColumnIndiceDocumento.DataPropertyName = "IndiceDocumento"
            ColumnIndiceDocumento.HeaderText = "IndiceDocumento"
            ColumnIndiceDocumento.Name = "IndiceDocumento"

            RiferimentoRiga = 1

            ColumnCodiceDocumento.DataPropertyName = "CodiceDocumento"
            ColumnCodiceDocumento.HeaderText = "CodiceDocumento"
            ColumnCodiceDocumento.Name = "CodiceDocumento"
            ColumnCodiceDocumento.Width = 110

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

            ' Only the binding and header are set here; the width is left to the Resize handler.
            ColumnRagioneSociale.DataPropertyName = "RagioneSociale"
            ColumnRagioneSociale.HeaderText = "Ragione Sociale"
            ColumnRagioneSociale.Name = "RagioneSociale"

            ColumnPrezzoUnitario.DataPropertyName = "PrezzoUnitario"
            ColumnPrezzoUnitario.HeaderText = "€ Unitario"
            ColumnPrezzoUnitario.Name = "PrezzoUnitario"
            ColumnPrezzoUnitario.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ColumnPrezzoUnitario.DefaultCellStyle.Format = g_FormatoNumeri
            ColumnPrezzoUnitario.Width = 75

            ColumnDataRiferimentoMovimentoArticoli.DataPropertyName = "DataRiferimentoMovimentoArticoli"
            ColumnDataRiferimentoMovimentoArticoli.HeaderText = "Data Mov."
            ColumnDataRiferimentoMovimentoArticoli.Name = "DataRiferimentoMovimentoArticoli"
            ColumnDataRiferimentoMovimentoArticoli.DefaultCellStyle.BackColor = Color.WhiteSmoke
            ColumnDataRiferimentoMovimentoArticoli.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
            ColumnDataRiferimentoMovimentoArticoli.Width = 70

            ColumnScarica.DataPropertyName = "Scarica"
            ColumnScarica.HeaderText = "Scarico"
            ColumnScarica.Name = "Scarica"
            ColumnScarica.Width = 80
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

            ColumnOrdinaPerCliente.DataPropertyName = "OrdinaPerCliente"
            ColumnOrdinaPerCliente.HeaderText = "Ord. Cl."
            ColumnOrdinaPerCliente.Name = "OrdinaPerCliente"
            ColumnOrdinaPerCliente.Width = 80
            ColumnOrdinaPerCliente.DefaultCellStyle.Format = g_FormatoQta
            ColumnOrdinaPerCliente.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ColumnOrdinaPerCliente.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)

            ColumnOrdinaAFornitore.DataPropertyName = "OrdinaAFornitore"
            ColumnOrdinaAFornitore.HeaderText = "Ord. For."
            ColumnOrdinaAFornitore.Name = "OrdinaAFornitore"
            ColumnOrdinaAFornitore.Width = 80
            ColumnOrdinaAFornitore.DefaultCellStyle.Format = g_FormatoQta
            ColumnOrdinaAFornitore.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ColumnOrdinaAFornitore.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)

            ColumnImpegna.DataPropertyName = "Impegna"
            ColumnImpegna.HeaderText = "Impeg."
            ColumnImpegna.Name = "Impegna"
            ColumnImpegna.Width = 80
            ColumnImpegna.DefaultCellStyle.Format = g_FormatoQta
            ColumnImpegna.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ColumnImpegna.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)

            ColumnTotaleEvasi.DataPropertyName = "TotaleEvasi"
            ColumnTotaleEvasi.HeaderText = "Evasi"
            ColumnTotaleEvasi.Name = "TotaleEvasi"
            ColumnTotaleEvasi.Width = 50
            ColumnTotaleEvasi.DefaultCellStyle.Format = g_FormatoQta
            ColumnTotaleEvasi.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ColumnTotaleEvasi.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)

            ' The image column is unbound. Every row starts with the ImmagineBianca image, and the
            ' loop at the end replaces it with the delete button on rows that qualify.
            ColumnImmagine.Image = ImmagineBianca.Image
            ColumnImmagine.DataPropertyName = ""
            ColumnImmagine.HeaderText = ""
            ColumnImmagine.Name = ""
            ColumnImmagine.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ColumnImmagine.Width = 30

            ' The insert positions fix the column indices used by the click handlers,
            ' CalcolaTotali's neighbours and both exporters. Reordering these lines changes which
            ' data every Cells(n) reference reads.
            GrigliaMovimentiArticolo.Columns.Insert(0, ColumnIndice)
            GrigliaMovimentiArticolo.Columns.Insert(1, ColumnIndiceDocumento)
            GrigliaMovimentiArticolo.Columns.Insert(2, ColumnCodiceDocumento)
            GrigliaMovimentiArticolo.Columns.Insert(3, ColumnTipoDocumento)
            GrigliaMovimentiArticolo.Columns.Insert(4, ColumnNumeroDocumento)
            GrigliaMovimentiArticolo.Columns.Insert(5, ColumnSerieDocumento)
            GrigliaMovimentiArticolo.Columns.Insert(6, ColumnDataDocumento)
            GrigliaMovimentiArticolo.Columns.Insert(7, ColumnRagioneSociale)
            GrigliaMovimentiArticolo.Columns.Insert(8, ColumnPrezzoUnitario)
            GrigliaMovimentiArticolo.Columns.Insert(9, ColumnDataRiferimentoMovimentoArticoli)
            GrigliaMovimentiArticolo.Columns.Insert(10, ColumnScarica)
            GrigliaMovimentiArticolo.Columns.Insert(11, ColumnCarica)
            GrigliaMovimentiArticolo.Columns.Insert(12, ColumnOrdinaPerCliente)
            GrigliaMovimentiArticolo.Columns.Insert(13, ColumnOrdinaAFornitore)
            GrigliaMovimentiArticolo.Columns.Insert(14, ColumnImpegna)
            GrigliaMovimentiArticolo.Columns.Insert(15, ColumnTotaleEvasi)
            GrigliaMovimentiArticolo.Columns.Insert(16, ColumnImmagine)

            ' Binding after the columns exist fills them through their DataPropertyName.
            GrigliaMovimentiArticolo.DataSource = ds.Tables("TabellaMovimentiArticoli").DefaultView

        Catch ex As Exception
            ' On a query failure only the message is shown, and the steps after the Try still run.
            MessageBox.Show(ex.Message)
        Finally
        End Try

        GrigliaMovimentiArticolo.Columns(0).Visible = False
        GrigliaMovimentiArticolo.Columns(1).Visible = False
        GrigliaMovimentiArticolo.Columns(2).Visible = False
        ' The Impegna column appears only when commitment management is enabled. This matches the
        ' TotaleImpegnati label and the Resize width.
        GrigliaMovimentiArticolo.Columns(14).Visible = g_GestioneImpegnato
        ' Every column is made not sortable, so clicking a header cannot reorder rows away from
        ' the query order the saved row indices refer to.
        For j = 0 To 16
            GrigliaMovimentiArticolo.Columns(j).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' The totals come from their own SUM query, not from the rows on screen.
        CalcolaTotali()

        ' A row whose IndiceDocumento formats to 0 or empty (Val gives 0 for both) is a movement
        ' not tied to a document. It receives the delete-button image, which the click and
        ' mouse-move handlers test for in the same way.
        For j = 0 To GrigliaMovimentiArticolo.RowCount - 1
            If Val(GrigliaMovimentiArticolo.Rows(j).Cells(1).FormattedValue) = 0 Then
                GrigliaMovimentiArticolo.Rows(j).Cells(16).Value = PulsantePerImmagine.Image
            End If
        Next

        GrigliaMovimentiArticolo.Visible = True
        GrigliaMovimentiArticolo.ClearSelection()

    End Sub

    Private Sub GrigliaMovimentiArticolo_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles GrigliaMovimentiArticolo.CellMouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Shows a hand cursor only over the delete image of a deletable row. On Error Resume Next
    ''' absorbs the header row, where e.RowIndex is −1 and Rows(−1) raises.
    ''' </summary>
    Private Sub GrigliaMovimentiArticolo_CellMouseMove(sender As Object, e As DataGridViewCellMouseEventArgs) Handles GrigliaMovimentiArticolo.CellMouseMove
        On Error Resume Next
        ' The condition matches the loop that placed the image and the check in the Click handler,
        ' so the cursor signals exactly the cells that delete.
        If e.ColumnIndex = 16 And Val(GrigliaMovimentiArticolo.Rows(e.RowIndex).Cells(1).FormattedValue) = 0 Then
            Me.Cursor = Cursors.Hand
        Else
            Me.Cursor = Cursors.Default
        End If
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Handles every click on the grid. Errors are skipped, for instance when no row is current,
    ''' and the delete step runs only when the click lands on column 16 of a row with
    ''' IndiceDocumento 0.
    ''' </summary>
    Private Sub GrigliaMovimentiArticolo_Click(sender As Object, e As EventArgs) Handles GrigliaMovimentiArticolo.Click
        On Error Resume Next
        Dim Comando As New MySqlCommand
        Dim StringaSQL As String

        ' Indice keeps the clicked movement's key for the DELETE below. IndiceDocumento is also
        ' filled here, but MouseUp, which fires after Click, blanks it again.
        Indice.Text = GrigliaMovimentiArticolo.Rows(GrigliaMovimentiArticolo.CurrentRow.Index).Cells(0).FormattedValue
        IndiceDocumento.Text = GrigliaMovimentiArticolo.Rows(GrigliaMovimentiArticolo.CurrentRow.Index).Cells(1).FormattedValue

        ' CurrentCellAddress.X is the clicked column. Only rows without a document can be deleted;
        ' movements that belong to a document are reached by double-click instead.
        If GrigliaMovimentiArticolo.CurrentCellAddress.X = 16 And Val(GrigliaMovimentiArticolo.Rows(GrigliaMovimentiArticolo.CurrentRow.Index).Cells(1).FormattedValue) = 0 Then
            ' Saved before the confirmation so the grid returns to the same place after the
            ' rebuild, through the next Activated.
            g_PrimaRigaVisualizzataMovimentiArticolo = GrigliaMovimentiArticolo.FirstDisplayedScrollingRowIndex
            g_RigaSelezionataMovimentiArticolo = GrigliaMovimentiArticolo.CurrentRow.Index
            If MsgBox("Cancellare il movimento selezionato?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                ' Deletes by the movement's primary key Indice. Val turns an empty Indice into 0.
                StringaSQL = "DELETE from TabellaMovimentiArticoli where indice = " & Val(Indice.Text)
                Comando.CommandText = StringaSQL
                Comando.Connection = ConnessioneDB
                Comando.ExecuteNonQuery()
                Comando.Dispose()
                ' After a movement is removed, the article's stored balance for this warehouse is
                ' recalculated, and then the grid and totals are reloaded.
                AggiornaSaldoArticolo(ConvertiInStringa(CodiceArticolo.Text), g_CodiceMagazzino)
                AggiornaGrigliaMovimentiArticolo()
                ' Flags the article form that its movements changed.
                F_SchedaArticolo.MovimentiArticoloModificati = True
            End If
        End If

        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' A header click clears both the selection and the document index, so no row stays selected
    ''' after it.
    ''' </summary>
    Private Sub GrigliaMovimentiArticolo_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles GrigliaMovimentiArticolo.ColumnHeaderMouseClick
        IndiceDocumento.Text = ""
        GrigliaMovimentiArticolo.ClearSelection()
    End Sub

    ''' <summary>
    ''' Writes the grid's sorted column and sort direction to TabellaOrdinamentoGriglia, keyed by
    ''' form and grid name. It inserts a row the first time and updates it afterwards.
    ''' NumeroColonnaCliccata is used only to reach the grid and to take that column's
    ''' DataPropertyName; the stored column number comes from SortedColumn.
    ''' </summary>
    Public Sub SalvaOrdinamentoGrigliaMovimentiArticolo(ByVal NomeForm As String, ByVal NomeGriglia As String, ByVal NumeroColonnaCliccata As Integer)
        Dim Comando As New MySqlCommand, ConnessioneMsqlReader As MySqlDataReader

        g_Comando = "Select Indice from TabellaOrdinamentoGriglia WHERE Form = '" & ConvertiInStringa(NomeForm) & "' and Griglia = '" & ConvertiInStringa(NomeGriglia) & "'"
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        ConnessioneMsqlReader = Comando.ExecuteReader
        ' HasRows is checked after Read. Either way, the reader is closed before the next command,
        ' because one connection can carry only one open reader.
        ConnessioneMsqlReader.Read()

        ' No row for this form and grid yet, so a new one is inserted.
        If Not ConnessioneMsqlReader.HasRows Then
            g_Comando = "INSERT INTO TabellaOrdinamentoGriglia (Form,Griglia,Colonna,NomeColonnaDB,Ordinamento) "
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "'" & ConvertiInStringa(NomeForm) & "',"
            g_Comando = g_Comando & "'" & ConvertiInStringa(NomeGriglia) & "',"
            ' SortedColumn is the grid's currently sorted column, which may differ from the
            ' clicked one.
            g_Comando = g_Comando & "" & Val(GrigliaMovimentiArticolo.Columns(NumeroColonnaCliccata).DataGridView.SortedColumn.Index) & ","
            g_Comando = g_Comando & "'" & ConvertiInStringa(GrigliaMovimentiArticolo.Columns(NumeroColonnaCliccata).DataPropertyName) & "',"
            ' SortOrder is None=0, Ascending=1, Descending=2, so subtracting 1 stores −1, 0 or 1.
            ' For example, a descending sort is saved as 1.
            g_Comando = g_Comando & "" & Val(GrigliaMovimentiArticolo.Columns(NumeroColonnaCliccata).DataGridView.SortOrder) - 1 & ""
            g_Comando = g_Comando & ")"
        Else
            g_Comando = "UPDATE TabellaOrdinamentoGriglia SET "
            g_Comando = g_Comando & "Form = '" & ConvertiInStringa(NomeForm) & "', "
            g_Comando = g_Comando & "Griglia = '" & ConvertiInStringa(NomeGriglia) & "', "
            g_Comando = g_Comando & "Colonna = " & Val(GrigliaMovimentiArticolo.Columns(NumeroColonnaCliccata).DataGridView.SortedColumn.Index) & ", "
            g_Comando = g_Comando & "NomeColonnaDB = '" & ConvertiInStringa(GrigliaMovimentiArticolo.Columns(NumeroColonnaCliccata).DataPropertyName) & "', "
            g_Comando = g_Comando & "Ordinamento = " & Val(GrigliaMovimentiArticolo.Columns(NumeroColonnaCliccata).DataGridView.SortOrder) - 1 & " "
            g_Comando = g_Comando & "WHERE Form = '" & ConvertiInStringa(NomeForm) & "' and Griglia = '" & ConvertiInStringa(NomeGriglia) & "'"
        End If

        ' The reader has to be closed here; otherwise ExecuteNonQuery on the same connection
        ' fails.
        ConnessioneMsqlReader.Close()

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()
        Comando.Dispose()
    End Sub

    ''' <summary>
    ''' Opens the document behind the double-clicked movement. The index is read from the grid
    ''' again, because MouseUp has already blanked the IndiceDocumento box.
    ''' </summary>
    Private Sub GrigliaMovimentiArticolo_DoubleClick(sender As Object, e As EventArgs) Handles GrigliaMovimentiArticolo.DoubleClick
        On Error Resume Next
        IndiceDocumento.Text = GrigliaMovimentiArticolo.Rows(GrigliaMovimentiArticolo.CurrentRow.Index).Cells(1).FormattedValue

        ' Movements with no document (index 0) have nothing to open; they are handled by the
        ' delete image instead.
        If Val(IndiceDocumento.Text) = 0 Then Exit Sub

        ' The Amministratore user always passes. Other users need g_PermessiDocumenti.
        If g_Utente <> "Amministratore" Then
            If g_PermessiDocumenti = False Then Exit Sub
        End If

        ' Sets the flag and saves the scroll and row, so that when this form is activated again
        ' the grid reloads at the same spot.
        g_ModificatoMovimentoArticolo = True
        g_PrimaRigaVisualizzataMovimentiArticolo = GrigliaMovimentiArticolo.FirstDisplayedScrollingRowIndex
        g_RigaSelezionataMovimentiArticolo = GrigliaMovimentiArticolo.CurrentRow.Index
        ' CodiceDocumento in column 2 chooses the target form: INV inventory, SP production sheet,
        ' SPA article transfer, INT or RIP service sheet, and anything else the general documents
        ' form. Each branch sets its own index global before calling ChiudiForm and Show.
        Select Case GrigliaMovimentiArticolo.Rows(GrigliaMovimentiArticolo.CurrentRow.Index).Cells(2).FormattedValue
            Case "INV"
                g_IndiceInventario = Val(IndiceDocumento.Text)
                ChiudiForm(F_Inventario)
                F_Inventario.Show()
            Case "SP"
                g_IndiceSchedaProduzione = Val(IndiceDocumento.Text)
                ChiudiForm(F_SchedaProduzione)
                F_SchedaProduzione.Show()
            Case "SPA"
                g_IndiceSchedaSpostamentoArticoli = Val(IndiceDocumento.Text)
                ChiudiForm(F_SpostamentoArticoli)
                F_SpostamentoArticoli.Show()
            Case "INT", "RIP"
                g_IndiceSchedaAssistenza = Val(IndiceDocumento.Text)
                ChiudiForm(F_SchedaAssistenza)
                F_SchedaAssistenza.Show()

            Case Else
                g_IndiceDocumento = Val(IndiceDocumento.Text)
                ChiudiForm(F_Documenti)
                F_Documenti.Show()
        End Select

        IndiceDocumento.Text = ""
        GrigliaMovimentiArticolo.ClearSelection()


        On Error GoTo 0
    End Sub

    Private Sub GrigliaMovimentiArticolo_KeyDown(sender As Object, e As KeyEventArgs) Handles GrigliaMovimentiArticolo.KeyDown
        ' Suppresses Enter so the grid does not move the current row down when the key is pressed.
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub GrigliaMovimentiArticolo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles GrigliaMovimentiArticolo.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' ESC (27) clears the document index and the selection, like a header click.
        Select Case KeyAscii
            Case 27 'ESC
                IndiceDocumento.Text = ""
                GrigliaMovimentiArticolo.ClearSelection()
        End Select
    End Sub

    ''' <summary>
    ''' Runs after Click, so IndiceDocumento is blank once a mouse click finishes, while Indice
    ''' keeps the clicked movement.
    ''' </summary>
    Private Sub GrigliaMovimentiArticolo_MouseUp(sender As Object, e As MouseEventArgs) Handles GrigliaMovimentiArticolo.MouseUp
        IndiceDocumento.Text = ""
    End Sub

    ''' <summary>
    ''' Fills the five totals labels from one SUM query over the same article and warehouse. The
    ''' query always applies the non-zero filter, but rows with all quantities zero add nothing, so
    ''' the totals are the same whether or not "show all" is checked.
    ''' </summary>
    Public Sub CalcolaTotali()
        Dim Comando As New MySqlCommand, ConnessioneMsqlReader As MySqlDataReader
        Dim StringaSQL As String

        ' Without GROUP BY, the aggregate returns one row even when nothing matches. Its sums are
        ' then NULL, which the IsDBNull branches display as zero.
        StringaSQL = "Select sum(Scarica) as TotaleScarica, sum(Carica) as TotaleCarica, sum(OrdinaPerCliente) as TotaleOrdinaPerCliente, sum(OrdinaAFornitore) as TotaleOrdinaAFornitore, sum(Impegna) as TotaleImpegnati " & _
                    "From TabellaMovimentiArticoli " & _
                    "WHERE codice = '" & ConvertiInStringa(F_SchedaArticolo.Codice.Text) & "' and CodiceMagazzino = '" & ConvertiInStringa(g_CodiceMagazzino) & "' and " & _
                    "(Scarica <> 0 or Carica <> 0 or OrdinaPerCliente <> 0 or OrdinaAFornitore <> 0 or Impegna <> 0)"

        Comando.CommandText = StringaSQL
        Comando.Connection = ConnessioneDB
        ConnessioneMsqlReader = Comando.ExecuteReader

        ' HasRows is expected to be true because of the single aggregate row. Each column is still
        ' checked separately for NULL.
        If ConnessioneMsqlReader.HasRows Then
            ConnessioneMsqlReader.Read()

            If Not IsDBNull(ConnessioneMsqlReader.Item("TotaleScarica")) Then
                TotaleScarica.Text = FormatNumber(ConvertiInNumeroPerDB(ConnessioneMsqlReader.Item("TotaleScarica")), g_DecimaliQta)
            Else
                ' The zero is formatted through the same path as real totals, so it shows the same
                ' number of decimals, g_DecimaliQta.
                TotaleScarica.Text = FormatNumber(ConvertiInNumeroPerDB("0"), g_DecimaliQta)
            End If
            If Not IsDBNull(ConnessioneMsqlReader.Item("TotaleCarica")) Then
                TotaleCarica.Text = FormatNumber(ConvertiInNumeroPerDB(ConnessioneMsqlReader.Item("TotaleCarica")), g_DecimaliQta)
            Else
                TotaleCarica.Text = FormatNumber(ConvertiInNumeroPerDB("0"), g_DecimaliQta)
            End If
            If Not IsDBNull(ConnessioneMsqlReader.Item("TotaleOrdinaPerCliente")) Then
                TotaleOrdinaPerCliente.Text = FormatNumber(ConvertiInNumeroPerDB(ConnessioneMsqlReader.Item("TotaleOrdinaPerCliente")), g_DecimaliQta)
            Else
                TotaleOrdinaPerCliente.Text = FormatNumber(ConvertiInNumeroPerDB("0"), g_DecimaliQta)
            End If
            If Not IsDBNull(ConnessioneMsqlReader.Item("TotaleOrdinaAFornitore")) Then
                TotaleOrdinaAFornitore.Text = FormatNumber(ConvertiInNumeroPerDB(ConnessioneMsqlReader.Item("TotaleOrdinaAFornitore")), g_DecimaliQta)
            Else
                TotaleOrdinaAFornitore.Text = FormatNumber(ConvertiInNumeroPerDB("0"), g_DecimaliQta)
            End If
            If Not IsDBNull(ConnessioneMsqlReader.Item("TotaleImpegnati")) Then
                TotaleImpegnati.Text = FormatNumber(ConvertiInNumeroPerDB(ConnessioneMsqlReader.Item("TotaleImpegnati")), g_DecimaliQta)
            Else
                TotaleImpegnati.Text = FormatNumber(ConvertiInNumeroPerDB("0"), g_DecimaliQta)
            End If
        End If

        ConnessioneMsqlReader.Close()

    End Sub

    Private Sub Esporta_Click(sender As Object, e As EventArgs) Handles Esporta.Click
        EsportaExcel()
    End Sub

    ''' <summary>
    ''' Writes grid columns 3–13 (document to ordered-from-supplier) to a new workbook through Excel
    ''' automation, one sheet row per grid row. Any failure jumps to ErroreExcel, which reports the
    ''' error and offers the text export instead. Impegna and Evasi are not exported.
    ''' </summary>
    Public Sub EsportaExcel()
        Dim RiferimentoRiga As Integer, Percorso As String, VarRiferimento As String, Excel, Cartella

        On Error GoTo ErroreExcel

        ' An empty grid stops the export before the save dialog opens.
        If GrigliaMovimentiArticolo.RowCount = 0 Then
            MsgBox("Attenzione, nessun record da esportare!", vbCritical)
            Exit Sub
        End If

        SaveFileDialog1.Filter = "File EXCEL|*.xlsx"
        SaveFileDialog1.FileName = "BelneNix_MovimentiArticolo"

        SaveFileDialog1.Title = "Seleziona percorso salvataggio file xlsx"
        SaveFileDialog1.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Percorso = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        ProgressBarMenu.Maximum = (GrigliaMovimentiArticolo.RowCount)
        ProgressBarMenu.Value = 0

        ' The existing file is removed first so SaveAs writes a fresh workbook at that path. A
        ' file locked by another program makes Delete fail, which ends in the error-57 branch.
        If System.IO.File.Exists(Percorso) = True Then
            System.IO.File.Delete(Percorso)
        End If

        Me.Cursor = Cursors.WaitCursor

        ' Late binding through CreateObject needs an installed Excel but no compile-time
        ' reference. If Excel cannot be created, control goes to ErroreExcel.
        Excel = CreateObject("Excel.Application")
        Cartella = Excel.Workbooks.Add

        ' Row 1 holds the grid headers of columns 3–13 in sheet columns A–K. Data starts at row 2.
        With Cartella.Worksheets(1)
            .Range("A1").Value = GrigliaMovimentiArticolo.Columns(3).HeaderText
            .Range("B1").Value = GrigliaMovimentiArticolo.Columns(4).HeaderText
            .Range("C1").Value = GrigliaMovimentiArticolo.Columns(5).HeaderText
            .Range("D1").Value = GrigliaMovimentiArticolo.Columns(6).HeaderText
            .Range("E1").Value = GrigliaMovimentiArticolo.Columns(7).HeaderText
            .Range("F1").Value = GrigliaMovimentiArticolo.Columns(8).HeaderText
            .Range("G1").Value = GrigliaMovimentiArticolo.Columns(9).HeaderText
            .Range("H1").Value = GrigliaMovimentiArticolo.Columns(10).HeaderText
            .Range("I1").Value = GrigliaMovimentiArticolo.Columns(11).HeaderText
            .Range("J1").Value = GrigliaMovimentiArticolo.Columns(12).HeaderText
            .Range("K1").Value = GrigliaMovimentiArticolo.Columns(13).HeaderText
            .Range("A1").ColumnWidth = 20 'documento
            .Range("B1").ColumnWidth = 10 'num.
            .Range("C1").ColumnWidth = 5 'serie
            .Range("D1").ColumnWidth = 10 'data
            .Range("E1").ColumnWidth = 40 'rag.soc.
            .Range("F1").ColumnWidth = 10 'Unit
            .Range("G1").ColumnWidth = 10 'd.m.art
            .Range("H1").ColumnWidth = 10 'scarico
            .Range("I1").ColumnWidth = 10 'carico
            .Range("J1").ColumnWidth = 10 ' ord. cl.
            .Range("K1").ColumnWidth = 10 ' ord. for.
            .Range("A1:B1:C1:D1:E1:F1:G1:H1:I1:J1:K1").Font.Bold = True
            .Range("A1:B1:C1:D1:E1:F1:G1:H1:I1:J1:K1").Interior.Color = Color.Gray
            .Range("A1:B1:C1:D1:E1:F1:G1:H1:I1:J1:K1").Font.Color = Color.White

            ' Grid row n goes to sheet row n + 2; for example, grid row 0 is written to row 2,
            ' below the header.
            For RiferimentoRiga = 0 To GrigliaMovimentiArticolo.RowCount - 1

                ' Text format "@" on document, number, series, date, company name and movement
                ' date keeps Excel from converting these values to numbers or dates.
                VarRiferimento = "A" & RiferimentoRiga + 2 & ":B" & RiferimentoRiga + 2 & ":C" & RiferimentoRiga + 2 & ":D" & RiferimentoRiga + 2 & ":E" & RiferimentoRiga + 2 & ":G" & RiferimentoRiga + 2
                .Range(VarRiferimento).NumberFormat = "@"

                VarRiferimento = "F" & RiferimentoRiga + 2
                .Range(VarRiferimento).NumberFormat = g_FormatoNumeri

                VarRiferimento = "H" & RiferimentoRiga + 2 & ":I" & RiferimentoRiga + 2 & ":J" & RiferimentoRiga + 2 & ":K" & RiferimentoRiga + 2
                .Range(VarRiferimento).NumberFormat = g_FormatoQta

                VarRiferimento = "A" & RiferimentoRiga + 2
                ' Text columns take the grid's FormattedValue, so dates and numbers keep the look
                ' they have on screen.
                .Range(VarRiferimento).Value = GrigliaMovimentiArticolo.Rows(RiferimentoRiga).Cells(3).FormattedValue

                VarRiferimento = "B" & RiferimentoRiga + 2
                .Range(VarRiferimento).Value = GrigliaMovimentiArticolo.Rows(RiferimentoRiga).Cells(4).FormattedValue

                VarRiferimento = "C" & RiferimentoRiga + 2
                .Range(VarRiferimento).Value = GrigliaMovimentiArticolo.Rows(RiferimentoRiga).Cells(5).FormattedValue

                VarRiferimento = "D" & RiferimentoRiga + 2
                .Range(VarRiferimento).Value = GrigliaMovimentiArticolo.Rows(RiferimentoRiga).Cells(6).FormattedValue

                VarRiferimento = "E" & RiferimentoRiga + 2
                .Range(VarRiferimento).Value = GrigliaMovimentiArticolo.Rows(RiferimentoRiga).Cells(7).FormattedValue

                VarRiferimento = "F" & RiferimentoRiga + 2
                ' Price and quantity cells are parsed back to numbers with ConvertiInNumeroPerDB.
                ' A zero is written as an empty cell, so only real amounts appear in the sheet.
                If ConvertiInNumeroPerDB(GrigliaMovimentiArticolo.Rows(RiferimentoRiga).Cells(8).FormattedValue) = 0 Then
                    .Range(VarRiferimento).Value = ""
                Else
                    .Range(VarRiferimento).Value = ConvertiInNumeroPerDB(GrigliaMovimentiArticolo.Rows(RiferimentoRiga).Cells(8).FormattedValue)
                End If

                VarRiferimento = "G" & RiferimentoRiga + 2
                .Range(VarRiferimento).Value = GrigliaMovimentiArticolo.Rows(RiferimentoRiga).Cells(9).FormattedValue

                VarRiferimento = "H" & RiferimentoRiga + 2
                If ConvertiInNumeroPerDB(GrigliaMovimentiArticolo.Rows(RiferimentoRiga).Cells(10).FormattedValue) = 0 Then
                    .Range(VarRiferimento).Value = ""
                Else
                    .Range(VarRiferimento).Value = ConvertiInNumeroPerDB(GrigliaMovimentiArticolo.Rows(RiferimentoRiga).Cells(10).FormattedValue)
                End If

                VarRiferimento = "I" & RiferimentoRiga + 2
                If ConvertiInNumeroPerDB(GrigliaMovimentiArticolo.Rows(RiferimentoRiga).Cells(11).FormattedValue) = 0 Then
                    .Range(VarRiferimento).Value = ""
                Else
                    .Range(VarRiferimento).Value = ConvertiInNumeroPerDB(GrigliaMovimentiArticolo.Rows(RiferimentoRiga).Cells(11).FormattedValue)
                End If

                VarRiferimento = "J" & RiferimentoRiga + 2
                If ConvertiInNumeroPerDB(GrigliaMovimentiArticolo.Rows(RiferimentoRiga).Cells(12).FormattedValue) = 0 Then
                    .Range(VarRiferimento).Value = ""
                Else
                    .Range(VarRiferimento).Value = ConvertiInNumeroPerDB(GrigliaMovimentiArticolo.Rows(RiferimentoRiga).Cells(12).FormattedValue)
                End If

                VarRiferimento = "K" & RiferimentoRiga + 2
                If ConvertiInNumeroPerDB(GrigliaMovimentiArticolo.Rows(RiferimentoRiga).Cells(13).FormattedValue) = 0 Then
                    .Range(VarRiferimento).Value = ""
                Else
                    .Range(VarRiferimento).Value = ConvertiInNumeroPerDB(GrigliaMovimentiArticolo.Rows(RiferimentoRiga).Cells(13).FormattedValue)
                End If

                ' The progress bar's maximum is the row count, so it is full when the last row is
                ' written.
                ProgressBarMenu.Value = ProgressBarMenu.Value + 1

            Next RiferimentoRiga
        End With

        ' The workbook is saved before Quit, and Excel is closed only after a successful save.
        Cartella.SaveAs(Percorso)

        Excel.Quit()

        Me.Cursor = Cursors.Default

        MsgBox("Esportazione completata!", vbInformation)

        ' The timer resets the progress bar after its interval, so the full bar stays visible for
        ' a moment.
        TimerProgressBarEsportazione.Start()
        Me.BringToFront()

        On Error GoTo 0

        Exit Sub
' Error 57 is reported as a file in use. Any other error shows its number and description. Both
' cases then offer a text export of the same columns.
ErroreExcel:
        Me.Cursor = Cursors.Default
        ' Restores the cursor first, because the error may have happened while the wait cursor was
        ' set.
        If Err.Number = 57 Then
            MsgBox("File in uso!", vbCritical)
        Else
            MsgBox("Esportazione completata con errori:" & vbNewLine & Err.Number & " - " & Err.Description, vbExclamation)
        End If

        ' The text fallback runs only if the user agrees.
        If MsgBox("Esportare i dati in un file di testo?", vbYesNo + vbQuestion) = vbYes Then
            EsportaTXT()
        End If

    End Sub

    ''' <summary>
    ''' Writes the same grid columns 3–13 as semicolon-separated lines, one per row, with no header
    ''' line and a trailing semicolon. This path needs no Excel.
    ''' </summary>
    Public Sub EsportaTXT()
        Dim RiferimentoRiga As Integer, Percorso As String

        SaveFileDialog1.Filter = "File TXT|*.txt"
        SaveFileDialog1.FileName = "BelneNix_Inventario"

        SaveFileDialog1.Title = "Seleziona percorso salvataggio file txt"
        SaveFileDialog1.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Percorso = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        ProgressBarMenu.Maximum = (GrigliaMovimentiArticolo.RowCount)
        ProgressBarMenu.Value = 0

        ' The old file is deleted first. The writer is opened in append mode, so without this step
        ' new lines would be added after the old content.
        If System.IO.File.Exists(Percorso) = True Then
            System.IO.File.Delete(Percorso)
        End If

        Me.Cursor = Cursors.WaitCursor

        'salva il file di testo
        Dim w As New System.IO.StreamWriter(Percorso, True)

        ' Each line holds the on-screen FormattedValue of every cell, so the quantities keep the
        ' grid's g_FormatoQta formatting instead of raw numbers.
        For RiferimentoRiga = 0 To GrigliaMovimentiArticolo.RowCount - 1
            w.WriteLine(GrigliaMovimentiArticolo.Rows(RiferimentoRiga).Cells(3).FormattedValue & ";" & GrigliaMovimentiArticolo.Rows(RiferimentoRiga).Cells(4).FormattedValue & ";" & GrigliaMovimentiArticolo.Rows(RiferimentoRiga).Cells(5).FormattedValue _
                        & ";" & GrigliaMovimentiArticolo.Rows(RiferimentoRiga).Cells(6).FormattedValue & ";" & GrigliaMovimentiArticolo.Rows(RiferimentoRiga).Cells(7).FormattedValue & ";" & GrigliaMovimentiArticolo.Rows(RiferimentoRiga).Cells(8).FormattedValue _
                        & ";" & GrigliaMovimentiArticolo.Rows(RiferimentoRiga).Cells(9).FormattedValue & ";" & GrigliaMovimentiArticolo.Rows(RiferimentoRiga).Cells(10).FormattedValue & ";" & GrigliaMovimentiArticolo.Rows(RiferimentoRiga).Cells(11).FormattedValue _
                        & ";" & GrigliaMovimentiArticolo.Rows(RiferimentoRiga).Cells(12).FormattedValue & ";" & GrigliaMovimentiArticolo.Rows(RiferimentoRiga).Cells(13).FormattedValue & ";")

            ProgressBarMenu.Value = ProgressBarMenu.Value + 1
        Next RiferimentoRiga

        w.Close()

        Me.Cursor = Cursors.Default

        MsgBox("Esportazione completata!", vbInformation)

        TimerProgressBarEsportazione.Start()
        Me.BringToFront()

        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Fires once after an export to empty the progress bar, then stops itself so it does not run
    ''' again until the next export starts it.
    ''' </summary>
    Private Sub TimerProgressBarEsportazione_Tick(sender As Object, e As EventArgs) Handles TimerProgressBarEsportazione.Tick
        ProgressBarMenu.Value = 0
        TimerProgressBarEsportazione.Stop()
        TimerProgressBarEsportazione.Enabled = False
    End Sub

    ''' <summary>
    ''' Reloads the grid when the mouse is released on the checkbox, so the query runs with the new
    ''' "show all" setting.
    ''' </summary>
    Private Sub VisualizzaTutti_MouseUp(sender As object, e As MouseEventArgs) handles VisualizzaTutti.MouseUp
        AggiornaGrigliaMovimentiArticolo
    End Sub

End Class
