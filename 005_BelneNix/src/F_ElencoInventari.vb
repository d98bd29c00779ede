' Shows the TabellaInventario records in a read-only grid, filtered by an inclusive date range and
' listed newest first. AggiornaGriglia rebuilds the whole grid, columns included, from a fresh
' MySQL query each time it runs: on load, on each activation, and after the date boxes change by
' typing, by the calendar or by the reset button. A single click copies the hidden Indice of the
' current row into the Indice box. A double click hands that value to F_Inventario through
' g_IndiceInventario. Because every refresh empties the Indice box, a double click after a refresh
' opens nothing until a row is clicked again.
Imports MySql.Data.MySqlClient

''' <summary>
''' List of the inventories (TabellaInventario) in a date range. A double click opens the
''' inventory in F_Inventario.
''' </summary>
Public Class F_ElencoInventari

    Private Sub F_ElencoInventari_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)
        If g_IconaFormImposta Then Me.Icon = g_IconaForm
        Me.Text = "BelneNix    -    Elenco Inventari"

        ' The default range starts on 1 January of the current year, and Al starts empty, so at
        ' first only the lower bound filters the list.
        Dal.Text = "01/01/" & Now.Year

        ' Activated also fires when the form is first shown, so on opening the list is read by
        ' this call and again by the Activated handler.
        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' The list is read again each time the form comes back to the front, so an inventory just
    ''' created, saved or deleted in F_Inventario shows up at once.
    ''' </summary>
    Private Sub F_ElencoInventari_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        AggiornaGriglia()
    End Sub

    Private Sub Chiudi_Click(sender As System.Object, e As System.EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub

    Public Sub AggiornaGriglia()
        Dim Accoda As String

        ' Clearing DataSource and setting ColumnCount to 0 removes the columns inserted by the
        ' previous run; without this, the Columns.Insert calls below would add a second set of
        ' nine columns.
        Griglia.Visible = False
        Griglia.DataSource = Nothing
        Griglia.RowCount = 1
        Griglia.CurrentCell = Nothing
        Griglia.ColumnCount = 0
        Griglia.Refresh()
        ' With automatic generation off, only the nine columns defined below appear, not every
        ' field that Select * returns.
        Griglia.AutoGenerateColumns = False

        ' "Indice > 0" gives the query a WHERE clause, so each optional filter can simply append "
        ' and ...".
        Accoda = "Select * From TabellaInventario WHERE Indice > 0 "
        ' Both bounds are inclusive; a box without a valid date adds no filter.
        If IsDateCris(Dal.Text) Then Accoda = Accoda + " and DataInventario >= '" & ConvertiInDataPerDBMySQL(DateValue(Dal.Text)) & "' "
        If IsDateCris(Al.Text) Then Accoda = Accoda + " and DataInventario <= '" & ConvertiInDataPerDBMySQL(DateValue(Al.Text)) & "' "
        ' The newest date comes first, and within one date the highest NumeroInventario comes
        ' first.
        Accoda = Accoda + " ORDER BY DataInventario DESC, NumeroInventario DESC "

        Try
            Dim Data3 As New DataSet
            Dim adp4 As New MySqlDataAdapter(Accoda, ConnessioneDB)
            ' Fill opens ConnessioneDB if it is closed and leaves it in the state it found it.
            adp4.Fill(Data3, "TabellaInventario")

            ' Each column binds to a TabellaInventario field through DataPropertyName, so the grid
            ' shows only fields named here.
            Dim ColonnaIndice As New DataGridViewTextBoxColumn()
            ColonnaIndice.DataPropertyName = "Indice"
            ColonnaIndice.HeaderText = "Indice"
            ColonnaIndice.Name = "Indice"

            Dim ColonnaCodice As New DataGridViewTextBoxColumn()
            ColonnaCodice.DataPropertyName = "CodiceInventario"
            ColonnaCodice.HeaderText = "Codice"
            ColonnaCodice.Name = "CodiceInventario"
            ColonnaCodice.Width = 70

            Dim ColonnaTipo As New DataGridViewTextBoxColumn()
            ColonnaTipo.DataPropertyName = "TipoInventario"
            ColonnaTipo.HeaderText = "Tipo"
            ColonnaTipo.Name = "TipoInventario"
            ColonnaTipo.Width = 120

            Dim ColonnaNumero As New DataGridViewTextBoxColumn()
            ColonnaNumero.DataPropertyName = "NumeroInventario"
            ColonnaNumero.HeaderText = "N°"
            ColonnaNumero.Name = "NumeroInventario"
            ColonnaNumero.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ColonnaNumero.Width = 50

            Dim ColonnaData As New DataGridViewTextBoxColumn()
            ColonnaData.DataPropertyName = "DataInventario"
            ColonnaData.HeaderText = "Data"
            ColonnaData.Name = "DataInventario"
            ColonnaData.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ColonnaData.Width = 90

            Dim ColonnaDataRiferimento As New DataGridViewTextBoxColumn()
            ColonnaDataRiferimento.DataPropertyName = "DataRiferimentoInventario"
            ColonnaDataRiferimento.HeaderText = "Data Riferimento"
            ColonnaDataRiferimento.Name = "DataRiferimentoInventario"
            ColonnaDataRiferimento.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ColonnaDataRiferimento.Width = 120

            Dim ColonnaMagazzino As New DataGridViewTextBoxColumn()
            ColonnaMagazzino.DataPropertyName = "CodiceMagazzino"
            ColonnaMagazzino.HeaderText = "Mag."
            ColonnaMagazzino.Name = "CodiceMagazzino"
            ColonnaMagazzino.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ColonnaMagazzino.Width = 50

            Dim ColonnaTipoCalcolo As New DataGridViewTextBoxColumn()
            ColonnaTipoCalcolo.DataPropertyName = "TipoCalcolo"
            ColonnaTipoCalcolo.HeaderText = "Prezzo"
            ColonnaTipoCalcolo.Name = "TipoCalcolo"
            ColonnaTipoCalcolo.Width = 80

            Dim ColonnaAnnotazioni As New DataGridViewTextBoxColumn()
            ColonnaAnnotazioni.DataPropertyName = "Annotazioni"
            ColonnaAnnotazioni.HeaderText = "Annotazioni"
            ColonnaAnnotazioni.Name = "Annotazioni"
            ' Annotazioni takes whatever width the fixed-width columns leave.
            ColonnaAnnotazioni.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            ' Column 0 holds the Indice read by Griglia_Click.
            Griglia.Columns.Insert(0, ColonnaIndice)
            Griglia.Columns.Insert(1, ColonnaCodice)
            Griglia.Columns.Insert(2, ColonnaTipo)
            Griglia.Columns.Insert(3, ColonnaNumero)
            Griglia.Columns.Insert(4, ColonnaData)
            Griglia.Columns.Insert(5, ColonnaDataRiferimento)
            Griglia.Columns.Insert(6, ColonnaMagazzino)
            Griglia.Columns.Insert(7, ColonnaTipoCalcolo)
            Griglia.Columns.Insert(8, ColonnaAnnotazioni)

            ' The columns must exist before the DefaultView is bound, so each one takes its field
            ' by name.
            Griglia.DataSource = Data3.Tables("TabellaInventario").DefaultView

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        ' Indice stays in the grid for Griglia_Click but is hidden; sorting is switched off on
        ' every column so the rows keep the order of the query.
        Griglia.Columns(0).Visible = False
        For NumeroColonna = 0 To Griglia.ColumnCount - 1
            Griglia.Columns(NumeroColonna).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        Griglia.Visible = True
        ' After a refresh no row counts as chosen, so the Indice box and the selection start empty
        ' together.
        Griglia.ClearSelection()
        Indice.Text = ""
    End Sub

    Private Sub ResetDate_Click(sender As System.Object, e As System.EventArgs) Handles ResetDate.Click
        ' With both boxes empty, the query has no date filter and lists every inventory with
        ' Indice > 0.
        Dal.Text = ""
        Al.Text = ""
        AggiornaGriglia()
    End Sub

    Private Sub Dal_DoubleClick(sender As Object, e As System.EventArgs) Handles Dal.DoubleClick
        ' Any error in the calendar or in the refresh is skipped and the handler carries on.
        On Error Resume Next
        ' g_DataSelezionata is set to the current text before the dialog and read after it; if it
        ' comes back empty, the box keeps its text.
        g_DataSelezionata = Dal.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then Dal.Text = g_DataSelezionata
        AggiornaGriglia()
        On Error GoTo 0
    End Sub

    Private Sub Dal_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Dal.KeyUp
        ' A refresh runs only on a full valid date or an empty box.
        If IsDateCris(Dal.Text) Or Dal.Text = "" Then
            AggiornaGriglia()
        End If
    End Sub

    Private Sub Al_DoubleClick(sender As Object, e As System.EventArgs) Handles Al.DoubleClick
        On Error Resume Next
        g_DataSelezionata = Al.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then Al.Text = g_DataSelezionata
        AggiornaGriglia()
        On Error GoTo 0
    End Sub

    Private Sub Al_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Al.KeyUp
        ' As with Dal, a partly typed date does not start a query.
        If IsDateCris(Al.Text) Or Al.Text = "" Then
            AggiornaGriglia()
        End If
    End Sub

    Private Sub Griglia_Click(sender As System.Object, e As System.EventArgs) Handles Griglia.Click
        On Error Resume Next
        ' With no selected row, or with a grid that has no data columns (count of 1 or less), the
        ' Indice box keeps its value.
        If Griglia.SelectedRows.Count = 0 Or Griglia.ColumnCount <= 1 Then Exit Sub
        ' Cells(0) is the hidden Indice column; the value is read from the current row.
        Indice.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(0).FormattedValue
        On Error GoTo 0
    End Sub

    Private Sub Griglia_DoubleClick(sender As Object, e As System.EventArgs) Handles Griglia.DoubleClick
        ' Val of an empty box is 0, so a double click with no clicked row opens nothing.
        If Val(Indice.Text) <> 0 Then
            g_IndiceInventario = Val(Indice.Text)
            ' Closing the default instance first makes F_Inventario load the chosen inventory.
            F_Inventario.Close()
            F_Inventario.Show()
            F_Inventario.WindowState = FormWindowState.Normal
        End If
    End Sub

    Private Sub Griglia_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Griglia.KeyPress
        ' Character 27 is Escape; it clears the chosen index so a following double click does
        ' nothing.
        If Asc(e.KeyChar) = 27 Then
            Indice.Text = ""
            Griglia.ClearSelection()
        End If
    End Sub

End Class
