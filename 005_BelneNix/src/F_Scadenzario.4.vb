' Works over the rows of TabellaScadenze shown in the grid Griglia. It sums residual and paid
' amounts, opens the entry dialog, deletes rows one at a time or in a batch, saves the grid's sort
' order and colours the filter options. The four totals functions each run one SUM query over
' TabellaScadenze joined to TabellaAnagrafiche and TabellaPagamenti, narrowed by
' QuerySelezioneGenerale, on the shared ConnessioneDB, and each one overwrites the shared
' g_Comando text. A chosen row travels through the Indice text box: clicks copy column 0 into it,
' and the edit dialog and the single delete read it back. Ticks in column 15, scanned by
' SelezioneEffettuata, switch the form between single-row and multi-row actions.
Imports MySql.Data.MySqlClient

Partial Public Class F_Scadenzario
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sums ResiduoDaPagare over rows with a non-null Avere, narrowed by the same filter as the
    ''' grid. A SUM query gives one row even when nothing matches, with a NULL value. The IsDBNull
    ''' branch turns that into 0, so no rows matched returns 0 rather than failing in CDbl.
    ''' </summary>
    Public Function ImportiResiduiAvere() As Double
        ImportiResiduiAvere = 0
        Dim Comando As New MySqlCommand
        ' QuerySelezioneGenerale is joined straight after the IS NOT NULL condition, so whatever
        ' filter text it returns becomes part of this where clause.
        g_Comando = "select sum(ResiduoDaPagare) as SommaDiImportoResiduoAvere from (TabellaScadenze LEFT JOIN TabellaAnagrafiche ON TabellaAnagrafiche.Indice = TabellaScadenze.IndiceAnagrafica) LEFT JOIN TabellaPagamenti ON TabellaPagamenti.Codice = TabellaScadenze.CodicePagamento " & _
                    " where TabellaScadenze.Avere IS NOT NULL " & _
                    QuerySelezioneGenerale

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB

        Dim Rh As MySqlDataReader
        Rh = Comando.ExecuteReader

        If Rh.HasRows Then
            Rh.Read()
            If Not IsDBNull(Rh.Item("SommaDiImportoResiduoAvere")) Then
                ImportiResiduiAvere = CDbl(Rh.Item("SommaDiImportoResiduoAvere"))
            Else
                ImportiResiduiAvere = 0
            End If
        Else
            ImportiResiduiAvere = 0
        End If
        ' Closing the reader frees ConnessioneDB for the next command, because MySqlClient allows
        ' only one open reader per connection.
        Rh.Close()
    End Function
    ''' <summary>
    ''' Same query and null handling as ImportiResiduiAvere, but it counts the rows whose Dare is
    ''' non-null. For example, residuals of 100 and 50.5 on two Dare rows return 150.5, and no Dare
    ''' rows return 0.
    ''' </summary>
    Public Function ImportiResiduiDare() As Double
        ImportiResiduiDare = 0
        Dim Comando As New MySqlCommand
        g_Comando = "select sum(ResiduoDaPagare) as SommaDiImportoResiduoDare from (TabellaScadenze LEFT JOIN TabellaAnagrafiche ON TabellaAnagrafiche.Indice = TabellaScadenze.IndiceAnagrafica) LEFT JOIN TabellaPagamenti ON TabellaPagamenti.Codice = TabellaScadenze.CodicePagamento " & _
                    "where TabellaScadenze.Dare IS NOT NULL " & _
                    QuerySelezioneGenerale
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB

        Dim Rh As MySqlDataReader
        Rh = Comando.ExecuteReader

        If Rh.HasRows Then
            Rh.Read()
            If Not IsDBNull(Rh.Item("SommaDiImportoResiduoDare")) Then
                ImportiResiduiDare = CDbl(Rh.Item("SommaDiImportoResiduoDare"))
            Else
                ImportiResiduiDare = 0
            End If
        Else
            ImportiResiduiDare = 0
        End If
        Rh.Close()
    End Function
    ''' <summary>
    ''' Sums TotaleImportoPagato over the Avere rows under the current filter. A NULL sum, when no
    ''' rows match, is reported as 0.
    ''' </summary>
    Public Function ImportoPagatoAvere() As Double
        ImportoPagatoAvere = 0
        Dim Comando As New MySqlCommand
        g_Comando = "select sum(TotaleImportoPagato) as SommaDiTotaleImportoPagato from (TabellaScadenze LEFT JOIN TabellaAnagrafiche ON TabellaAnagrafiche.Indice = TabellaScadenze.IndiceAnagrafica) LEFT JOIN TabellaPagamenti ON TabellaPagamenti.Codice = TabellaScadenze.CodicePagamento " & _
                    "where TabellaScadenze.Avere IS NOT NULL " & _
                    QuerySelezioneGenerale
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB

        Dim Rh As MySqlDataReader
        Rh = Comando.ExecuteReader

        If Rh.HasRows Then
            Rh.Read()
            If Not IsDBNull(Rh.Item("SommaDiTotaleImportoPagato")) Then
                ImportoPagatoAvere = CDbl(Rh.Item("SommaDiTotaleImportoPagato"))
            Else
                ImportoPagatoAvere = 0
            End If
        Else
            ImportoPagatoAvere = 0
        End If
        Rh.Close()
    End Function
    ''' <summary>
    ''' Dare counterpart of ImportoPagatoAvere. It reads the same column alias, so only the where
    ''' clause differs between the two functions.
    ''' </summary>
    Public Function ImportoPagatoDare() As Double
        ImportoPagatoDare = 0
        Dim Comando As New MySqlCommand
        g_Comando = "select sum(TotaleImportoPagato) as SommaDiTotaleImportoPagato from (TabellaScadenze LEFT JOIN TabellaAnagrafiche ON TabellaAnagrafiche.Indice = TabellaScadenze.IndiceAnagrafica) LEFT JOIN TabellaPagamenti ON TabellaPagamenti.Codice = TabellaScadenze.CodicePagamento " & _
                    "where TabellaScadenze.Dare IS NOT NULL " & _
                    QuerySelezioneGenerale
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB

        Dim Rh As MySqlDataReader
        Rh = Comando.ExecuteReader

        If Rh.HasRows Then
            Rh.Read()
            If Not IsDBNull(Rh.Item("SommaDiTotaleImportoPagato")) Then
                ImportoPagatoDare = CDbl(Rh.Item("SommaDiTotaleImportoPagato"))
            Else
                ImportoPagatoDare = 0
            End If
        Else
            ImportoPagatoDare = 0
        End If
        Rh.Close()
    End Function


    Private Sub Chiudi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' A single click chooses a row for the later actions by copying its column 0 value into
    ''' Indice. A click in column 16 deletes that row at once.
    ''' </summary>
    Private Sub Griglia_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Griglia.Click
        On Error Resume Next

        ' It does nothing when no row is selected or the grid has at most one column, such as
        ' before the data is bound.
        If Griglia.SelectedRows.Count = 0 Or Griglia.ColumnCount <= 1 Then Exit Sub

        ' While any row is ticked, or a click is being ignored after a column 16 delete, the
        ' selection is cleared, so single-row actions cannot act on a highlighted row.
        If NoGrigliaClick Or SelezioneEffettuata() Then
            Griglia.ClearSelection()
            Exit Sub
        End If

        Indice.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(0).FormattedValue

        NoGrigliaClick = False

        ' CurrentCellAddress.X is the column index. Column 16 is the delete cell, which is also
        ' shown with a hand cursor in CellMouseMove.
        If Griglia.CurrentCellAddress.X = 16 Then
            CancellaScadenza()
            Griglia.Focus()
            ' Setting the flag makes Griglia_Click ignore any Click that follows the delete until
            ' Griglia_MouseDown clears it on the next real mouse press.
            NoGrigliaClick = True
        End If

        On Error GoTo 0
    End Sub


    Private Sub Griglia_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Griglia.CellMouseLeave
        Cursor = Cursors.Default
    End Sub


    Private Sub Griglia_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Griglia.CellMouseMove
        ' The hand cursor marks the two clickable columns: 15 for the tick box and 16 for delete.
        If e.ColumnIndex = 15 Or e.ColumnIndex = 16 Then
            Cursor = Cursors.Hand
        Else
            Cursor = Cursors.Default
        End If
    End Sub


    Private Sub Griglia_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Griglia.MouseDown
        ' Resets the flag set after a column 16 delete, so the next mouse click is handled again.
        NoGrigliaClick = False
    End Sub


    ''' <summary>
    ''' A double-click opens the entry dialog on the clicked row. It is refused while rows are
    ''' ticked, or when column 0 does not hold a non-zero index, for example on an empty row.
    ''' </summary>
    Private Sub Griglia_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Griglia.DoubleClick
        On Error Resume Next

        If SelezioneEffettuata() Then
            Griglia.ClearSelection()
            Exit Sub
        End If

        Indice.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(0).FormattedValue
        If Val(Indice.Text) = 0 Then
            Exit Sub
        End If

        g_IndiceScadenza = Val(Indice.Text)
        ' Stores the first visible row index in g_PrimaRigaVisualizzata before the dialog opens
        ' and the grid is refreshed.
        g_PrimaRigaVisualizzata = Griglia.FirstDisplayedScrollingRowIndex
        ' Disposing the default instance first makes the ShowDialog call below build a new form,
        ' so the dialog starts from g_IndiceScadenza and not from a previous session.
        F_InserimentoScadenza.Dispose()
        F_InserimentoScadenza.ShowDialog()
        AggiornaGriglia()
        Indice.Text = ""
        Griglia.ClearSelection()
        On Error GoTo 0
    End Sub


    ''' <summary>
    ''' Opens the entry dialog. If Indice holds a chosen row, the dialog edits that row; if not, it
    ''' passes 0 in g_IndiceScadenza for a new record. Either way the grid is refreshed afterwards.
    ''' </summary>
    Private Sub InserisciScadenza_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles InserisciScadenza.Click
        On Error Resume Next

        ' Users whose licence type matches this value get a warning and the dialog is not opened.
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", vbExclamation)
            Exit Sub
        End If

        If Val(Indice.Text) <> 0 Then
            g_IndiceScadenza = Val(Indice.Text)
            F_InserimentoScadenza.Dispose()
            F_InserimentoScadenza.ShowDialog()
            AggiornaGriglia()
            Indice.Text = ""
            Griglia.ClearSelection()
        Else
            ' An index of 0 is passed when no row is chosen. In this branch the old row choice is
            ' cleared before the dialog opens, not after.
            g_IndiceScadenza = 0
            Indice.Text = ""
            Griglia.ClearSelection()
            F_InserimentoScadenza.Dispose()
            F_InserimentoScadenza.ShowDialog()
            AggiornaGriglia()
        End If
        On Error GoTo 0
    End Sub


    Private Sub Griglia_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Griglia.KeyPress
        Dim key As Short = Asc(e.KeyChar)
        ' 27 is the Escape character. Pressing Escape drops the chosen row and its highlight.
        If key = 27 Then
            Indice.Text = ""
            Griglia.ClearSelection()
        End If
    End Sub


    Private Sub Griglia_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Griglia.KeyDown
        ' Suppressing Enter stops the DataGridView from moving the current cell down a row.
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub Griglia_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Griglia.ColumnHeaderMouseClick
        Griglia.ClearSelection()
        ' Saves the sort that results from clicking this header, so it can be restored for this
        ' form and grid.
        SalvaOrdinamentoGriglia(Me.Name, Griglia.Name, e.ColumnIndex)
        If Griglia.SortOrder = SortOrder.Ascending Then
            ' After an ascending sort the view scrolls near the bottom. With 50 rows the first
            ' displayed row becomes 48.
            If Griglia.RowCount > 2 Then Griglia.FirstDisplayedScrollingRowIndex = Griglia.RowCount - 2
        End If
    End Sub
    ''' <summary>
    ''' Stores the grid's sort in TabellaOrdinamentoGriglia as at most one row per pair of form name
    ''' and grid name. It looks up that row first, then inserts it if missing or updates it if
    ''' present. Colonna takes the index of the grid's sorted column, NomeColonnaDB takes the data
    ''' property of the clicked column, and Ordinamento takes the SortOrder enum value minus 1.
    ''' </summary>
    Public Sub SalvaOrdinamentoGriglia(ByVal NomeForm As String, ByVal NomeGriglia As String, ByVal NumeroColonnaCliccata As Integer)
        Dim Comando As New MySqlCommand
        Dim Rh As MySqlDataReader

        g_Comando = "Select Indice from TabellaOrdinamentoGriglia WHERE " & _
                            "Form = '" & ConvertiInStringa(NomeForm) & "' and " & _
                            "Griglia = '" & ConvertiInStringa(NomeGriglia) & "'"
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB

        Rh = Comando.ExecuteReader
        ' Read is called before HasRows is tested; HasRows reflects the result set either way.
        Rh.Read()

        If Not Rh.HasRows Then
            g_Comando = "INSERT INTO TabellaOrdinamentoGriglia (Form,Griglia,Colonna,NomeColonnaDB,Ordinamento) "
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "'" & ConvertiInStringa(NomeForm) & "',"
            g_Comando = g_Comando & "'" & ConvertiInStringa(NomeGriglia) & "',"
            g_Comando = g_Comando & "" & Val(Griglia.Columns(NumeroColonnaCliccata).DataGridView.SortedColumn.Index) & ","
            g_Comando = g_Comando & "'" & ConvertiInStringa(Griglia.Columns(NumeroColonnaCliccata).DataPropertyName) & "',"
            ' SortOrder is None = 0, Ascending = 1, Descending = 2, so the stored value is -1, 0
            ' or 1. An ascending sort stores 0.
            g_Comando = g_Comando & "" & Val(Griglia.Columns(NumeroColonnaCliccata).DataGridView.SortOrder) - 1 & ""
            g_Comando = g_Comando & ")"
        Else
            g_Comando = "UPDATE TabellaOrdinamentoGriglia SET "
            g_Comando = g_Comando & "Form = '" & ConvertiInStringa(NomeForm) & "', "
            g_Comando = g_Comando & "Griglia = '" & ConvertiInStringa(NomeGriglia) & "', "
            g_Comando = g_Comando & "Colonna = " & Val(Griglia.Columns(NumeroColonnaCliccata).DataGridView.SortedColumn.Index) & ", "
            g_Comando = g_Comando & "NomeColonnaDB = '" & ConvertiInStringa(Griglia.Columns(NumeroColonnaCliccata).DataPropertyName) & "', "
            g_Comando = g_Comando & "Ordinamento = " & Val(Griglia.Columns(NumeroColonnaCliccata).DataGridView.SortOrder) - 1 & " "
            g_Comando = g_Comando & "WHERE " & _
                                "Form = '" & ConvertiInStringa(NomeForm) & "' and " & _
                                "Griglia = '" & ConvertiInStringa(NomeGriglia) & "'"
        End If
        ' The reader must be closed before the same connection can run the INSERT or UPDATE below.
        Rh.Close()

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()
        Comando.Dispose()
    End Sub

    ''' <summary>
    ''' Sets the scroll position after every sort: near the end for ascending and at the top for
    ''' descending. Grids of two rows or fewer are left as they are.
    ''' </summary>
    Private Sub Griglia_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Griglia.Sorted
        On Error Resume Next
        If Griglia.SortOrder = SortOrder.Ascending Then
            If Griglia.RowCount > 2 Then
                Griglia.FirstDisplayedScrollingRowIndex = Griglia.RowCount - 2
            End If
        Else
            If Griglia.RowCount > 2 Then
                Griglia.FirstDisplayedScrollingRowIndex = 0
            End If
        End If
        On Error GoTo 0
    End Sub


    ''' <summary>
    ''' Deletes the row whose index is in Indice, together with its payment rows, after the user
    ''' confirms. The confirm dialog's default button is No. It then calls
    ''' CancellaMovimentiInPrimaNota for that index, and all of this happens before AggiornaGriglia
    ''' refreshes the grid.
    ''' </summary>
    Public Sub CancellaScadenza()
        Dim Comando As New MySqlCommand

        If Val(Indice.Text) = 0 Then
            MsgBox("Selezionare la scadenza da cancellare!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If MsgBox("Attenzione questa operazione cancellerà definitivamente la scadenza selezionata, continuare?", MsgBoxStyle.Question + vbYesNo + vbDefaultButton2) = vbNo Then
            Indice.Text = ""
            Griglia.ClearSelection()
            Exit Sub
        End If

        ' Both DELETE statements go in one command text separated by a semicolon, so a single
        ' ExecuteNonQuery removes the row and its TabellaPagamentiScadenza entries.
        g_Comando = "DELETE from TabellaScadenze where indice = " & Val(Indice.Text) & "; " & _
                    "DELETE from TabellaPagamentiScadenza where IndiceAssociatoScadenza = " & Val(Indice.Text) & ""
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()
        Comando.Dispose()

        ' Indice.Text is read here, before AggiornaGriglia runs below.
        CancellaMovimentiInPrimaNota(Val(Indice.Text), 0)

        AggiornaGriglia()

        F_MsgBox.ShowDialog()

        Griglia.ClearSelection()
    End Sub
    ''' <summary>
    ''' Shows which status filter is checked. The checked option takes ColoreCheck's back colour and
    ''' the others are black. ColoreCheck serves only as a colour holder here.
    ''' </summary>
    Public Sub ColoraStato()
        On Error Resume Next
        If Saldate.Checked Then
            Saldate.ForeColor = ColoreCheck.BackColor
        Else
            Saldate.ForeColor = Color.Black
        End If
        If Insolute.Checked Then
            Insolute.ForeColor = ColoreCheck.BackColor
        Else
            Insolute.ForeColor = Color.Black
        End If
        If Aperte.Checked Then
            Aperte.ForeColor = ColoreCheck.BackColor
        Else
            Aperte.ForeColor = Color.Black
        End If
        If Tutte.Checked Then
            Tutte.ForeColor = ColoreCheck.BackColor
        Else
            Tutte.ForeColor = Color.Black
        End If
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Colour changes follow CheckedChanged, while the grid refresh is wired separately to MouseUp.
    ''' </summary>
    Private Sub Insolute_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Insolute.CheckedChanged
        ColoraStato()
    End Sub

    Private Sub Aperte_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Aperte.CheckedChanged
        ColoraStato()
    End Sub
    Private Sub Saldate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Saldate.CheckedChanged
        ColoraStato()
    End Sub
    Private Sub Tutte_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tutte.CheckedChanged
        ColoraStato()
    End Sub
    ''' <summary>
    ''' The grid is rebuilt on MouseUp, after the click has already changed the checked state, so
    ''' AggiornaGriglia sees the new filter choice.
    ''' </summary>
    Private Sub Aperte_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Aperte.MouseUp
        AggiornaGriglia()
    End Sub
    Private Sub Insolute_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Insolute.MouseUp
        AggiornaGriglia()
    End Sub
    Private Sub Saldate_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Saldate.MouseUp
        AggiornaGriglia()
    End Sub
    Private Sub Tutte_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Tutte.MouseUp
        AggiornaGriglia()
    End Sub
    ''' <summary>
    ''' Same colouring rule as ColoraStato, for the visible, hidden and both filter.
    ''' </summary>
    Sub ColoraVisibiliNascoste()
        On Error Resume Next
        If Visibili.Checked Then
            Visibili.ForeColor = ColoreCheck.BackColor
        Else
            Visibili.ForeColor = Color.Black
        End If
        If Nascoste.Checked Then
            Nascoste.ForeColor = ColoreCheck.BackColor
        Else
            Nascoste.ForeColor = Color.Black
        End If
        If TutteVisibiliNascoste.Checked Then
            TutteVisibiliNascoste.ForeColor = ColoreCheck.BackColor
        Else
            TutteVisibiliNascoste.ForeColor = Color.Black
        End If
        On Error GoTo 0
    End Sub
    Private Sub Visibili_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Visibili.CheckedChanged
        ColoraVisibiliNascoste()
    End Sub
    Private Sub Nascoste_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Nascoste.CheckedChanged
        ColoraVisibiliNascoste()
    End Sub
    Private Sub TutteVisibiliNascoste_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TutteVisibiliNascoste.CheckedChanged
        ColoraVisibiliNascoste()
    End Sub
    Private Sub Visibili_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Visibili.MouseUp
        AggiornaGriglia()
    End Sub
    Private Sub Nascoste_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Nascoste.MouseUp
        AggiornaGriglia()
    End Sub
    Private Sub TutteVisibiliNascoste_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TutteVisibiliNascoste.MouseUp
        AggiornaGriglia()
    End Sub
    ''' <summary>
    ''' Same colouring rule, for the Dare-only, Avere-only and both filter.
    ''' </summary>
    Sub ColoraSoloDareAvere()
        On Error Resume Next
        If SoloDare.Checked Then
            SoloDare.ForeColor = ColoreCheck.BackColor
        Else
            SoloDare.ForeColor = Color.Black
        End If
        If SoloAvere.Checked Then
            SoloAvere.ForeColor = ColoreCheck.BackColor
        Else
            SoloAvere.ForeColor = Color.Black
        End If
        If TutteDareAvere.Checked Then
            TutteDareAvere.ForeColor = ColoreCheck.BackColor
        Else
            TutteDareAvere.ForeColor = Color.Black
        End If
        On Error GoTo 0
    End Sub
    Private Sub SoloDare_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SoloDare.CheckedChanged
        ColoraSoloDareAvere()
    End Sub
    Private Sub SoloAvere_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SoloAvere.CheckedChanged
        ColoraSoloDareAvere()
    End Sub
    Private Sub TutteDareAvere_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TutteDareAvere.CheckedChanged
        ColoraSoloDareAvere()
    End Sub
    Private Sub SoloDare_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SoloDare.MouseUp
        AggiornaGriglia()
    End Sub
    Private Sub SoloAvere_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SoloAvere.MouseUp
        AggiornaGriglia()
    End Sub
    Private Sub TutteDareAvere_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TutteDareAvere.MouseUp
        AggiornaGriglia()
    End Sub
    ''' <summary>
    ''' Same colouring rule, for the clients-only, suppliers-only and both filter.
    ''' </summary>
    Sub ColoraSoloClientiFornitori()
        On Error Resume Next
        If SoloClienti.Checked Then
            SoloClienti.ForeColor = ColoreCheck.BackColor
        Else
            SoloClienti.ForeColor = Color.Black
        End If
        If SoloFornitori.Checked Then
            SoloFornitori.ForeColor = ColoreCheck.BackColor
        Else
            SoloFornitori.ForeColor = Color.Black
        End If
        If TutteClientiFornitori.Checked Then
            TutteClientiFornitori.ForeColor = ColoreCheck.BackColor
        Else
            TutteClientiFornitori.ForeColor = Color.Black
        End If
        On Error GoTo 0
    End Sub
    Private Sub SoloClienti_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SoloClienti.CheckedChanged
        ColoraSoloClientiFornitori()
    End Sub
    Private Sub SoloFornitori_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SoloFornitori.CheckedChanged
        ColoraSoloClientiFornitori()
    End Sub
    Private Sub TutteClientiFornitori_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TutteClientiFornitori.CheckedChanged
        ColoraSoloClientiFornitori()
    End Sub
    Private Sub SoloClienti_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SoloClienti.MouseUp
        AggiornaGriglia()
    End Sub
    Private Sub SoloFornitori_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SoloFornitori.MouseUp
        AggiornaGriglia()
    End Sub
    Private Sub TutteClientiFornitori_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TutteClientiFornitori.MouseUp
        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' Toggles the tick in column 15 by hand and drops any chosen row. It then enables the buttons
    ''' to suit the new state: with ticks, batch delete and SaldaScadenze are enabled and insert is
    ''' disabled; without ticks, the reverse.
    ''' </summary>
    Private Sub Griglia_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Griglia.CellContentClick
        On Error Resume Next

        If Griglia.CurrentCell.ColumnIndex = 15 Then 'colonna associata checkbox
            ' The current value is flipped in code and not left to the cell's own editing, so the
            ' change is in Value at once for SelezioneEffettuata just below.
            If Griglia.CurrentCell.Value = False Then
                Griglia.CurrentCell.Value = True
            Else
                Griglia.CurrentCell.Value = False
            End If
            Griglia.ClearSelection()
            Indice.Text = ""
        End If

        If SelezioneEffettuata() Then
            CancellazioneMultipla.Enabled = True
            InserisciScadenza.Enabled = False
            SaldaScadenze.Enabled = True
        Else
            CancellazioneMultipla.Enabled = False
            InserisciScadenza.Enabled = True
            SaldaScadenze.Enabled = False
        End If
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Deletes every ticked row whose column 1 is zero in one batch of statements. Rows with a
    ''' non-zero column 1 are never deleted here and set ScadenzaAssociata, which triggers the
    ''' warning about rows tied to documents. Each row deleted adds two statements, or three when
    ''' automatic creation of movements is enabled. For example, ticked rows 10 and 12 give four or
    ''' six DELETE statements in a single ExecuteNonQuery.
    ''' </summary>
    Private Sub CancellazioneMultipla_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancellazioneMultipla.Click
        Dim Comando As New MySqlCommand
        Dim I As Integer
        Dim ComandoDelete As String
        Dim ScadenzeCancellate As Integer
        Dim ScadenzaAssociata As Boolean

        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", vbExclamation)
            Exit Sub
        End If
        If Not SelezioneEffettuata() Then
            MsgBox("Attenzione selezionare le scadenze da cancellare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ComandoDelete = ""
        ScadenzeCancellate = 0
        ScadenzaAssociata = False

        If MsgBox("Attenzione questa operazione cancellerà definitivamente le scadenze selezionate, continuare?", MsgBoxStyle.Question + vbYesNo) = vbNo Then
            Exit Sub
        End If

        For I = 0 To Griglia.RowCount - 1
            If Griglia.Rows(I).Cells(15).Value = True And Val(Griglia.Rows(I).Cells(1).FormattedValue) = 0 Then
                ComandoDelete = ComandoDelete & "DELETE from TabellaScadenze where Indice = " & Val(Griglia.Rows(I).Cells(0).Value) & ";"
                ComandoDelete = ComandoDelete & "DELETE from TabellaPagamentiScadenza where IndiceAssociatoScadenza = " & Val(Griglia.Rows(I).Cells(0).Value) & ";"
                ' TabellaPrimaNota rows linked to the record are deleted only when
                ' g_DisabilitaCreazioneAutomaticaMovimenti is off.
                If Not g_DisabilitaCreazioneAutomaticaMovimenti Then ComandoDelete = ComandoDelete & "DELETE from TabellaPrimaNota where IndiceAssociatoScadenza = " & Val(Griglia.Rows(I).Cells(0).Value) & ";"
                ScadenzeCancellate = ScadenzeCancellate + 1
            ElseIf Val(Griglia.Rows(I).Cells(1).FormattedValue) <> 0 Then
                ScadenzaAssociata = True
            End If
        Next I

        ' If no row qualified, no command is run, nothing is logged and no confirmation dialog is
        ' shown. The warning and the refresh still follow.
        If ComandoDelete <> "" Then
            Comando.CommandText = ComandoDelete
            Comando.Connection = ConnessioneDB
            Comando.ExecuteNonQuery()
            Comando.Dispose()

            ' The log entry records how many rows were deleted, counted in ScadenzeCancellate.
            If Not g_DisabilitaLogOperazioni Then ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Cancellazione multipla scadenze (Scadenze cancellate: " & ScadenzeCancellate & ")", False)
            F_MsgBox.ShowDialog()
        End If

        If ScadenzaAssociata Then MsgBox("Attenzione, ci sono una o più scadenze selezionate associate a documenti, pertanto non è stato possibile cancellarle. Per le scadenze associate ai documenti procedere con la cancellazione singola.", MsgBoxStyle.Exclamation)

        AggiornaGriglia()
    End Sub
    ''' <summary>
    ''' Returns True at the first row with a ticked column 15 and stops scanning there. An empty
    ''' grid, or one with no ticks, returns False.
    ''' </summary>
    Public Function SelezioneEffettuata() As Boolean
        On Error Resume Next
        Dim I As Integer
        SelezioneEffettuata = False
        For I = 0 To Griglia.RowCount - 1
            If Griglia.Rows(I).Cells(15).Value = True Then
                SelezioneEffettuata = True
                Exit Function
            End If
        Next I
        On Error GoTo 0
    End Function
End Class
