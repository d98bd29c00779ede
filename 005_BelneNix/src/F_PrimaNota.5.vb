' Manages the accounts table TabellaContiPrimaNota on the prima nota form and sets the date and
' search filters that refresh the main grid. GrigliaConti is rebuilt from the database by
' AggiornaGrigliaConti. A selected row is copied into the NomeConto / SaldoInizialeConto /
' DataSaldoConto fields, with its key in IndiceConto. InserisciConto_Click and CancellaConto write
' back through the shared ConnessioneDB and often through the shared g_Comando string, then
' rebuild the grid and clear the fields. The NoGrigliaContoClick flag links the grid's mouse,
' selection and click handlers so that a deletion started from the grid does not immediately
' reload the fields.
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports MySql.Data.MySqlClient

Partial Public Class F_PrimaNota
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Rebuilds GrigliaConti from scratch: it unbinds and empties the grid, loads the whole table
    ''' ordered by Conto into a new DataSet, adds five hand-made columns and binds the table's
    ''' DefaultView; with AutoGenerateColumns off, only these columns appear.
    ''' </summary>
    Sub AggiornaGrigliaConti() 'Da usare per modificare la visualizzazione delle colonne
        Dim i As Integer
        Dim ComandoSQL As String
        Dim TabellaOrdini As DataSet
        Dim AdapterOrdini As MySqlDataAdapter
        Dim MyColonna1 As DataGridViewTextBoxColumn
        Dim Colonna1 As DataGridViewTextBoxColumn
        Dim Colonna2 As DataGridViewTextBoxColumn
        Dim Colonna3 As DataGridViewTextBoxColumn
        Dim Colonna4 As DataGridViewImageColumn

        ' The grid stays hidden while its columns are torn down and rebuilt, and is shown again
        ' only after the columns are configured below.
        GrigliaConti.Visible = False
        GrigliaConti.DataSource = Nothing
        GrigliaConti.RowCount = 1
        GrigliaConti.CurrentCell = Nothing
        ' Dropping every column also empties the grid, so the Insert calls below start again from
        ' index 0.
        GrigliaConti.ColumnCount = 0 'elimina tutte le righe
        GrigliaConti.Refresh()
        GrigliaConti.AutoGenerateColumns = False 'Non deve ridisegnare le colonne
        ComandoSQL = "Select * From TabellaContiPrimaNota ORDER BY Conto"

        Try
            TabellaOrdini = New DataSet
            AdapterOrdini = New MySqlDataAdapter(ComandoSQL, ConnessioneDB)
            AdapterOrdini.Fill(TabellaOrdini, "TabellaContiPrimaNota")
            MyColonna1 = New DataGridViewTextBoxColumn
            With MyColonna1
                .DataPropertyName = "Indice"
                .HeaderText = "Indice"
                .Name = "Indice"
            End With
            ' i is a width offset and stays 0, so each column is exactly as wide as the entry
            ' field above it, which keeps grid and fields aligned.
            i = 0
            Colonna1 = New DataGridViewTextBoxColumn
            With Colonna1
                .DataPropertyName = "Conto"
                .HeaderText = "Conto"
                .Name = "Conto"
                .DefaultCellStyle.BackColor = Al.BackColor
                .Width = NomeConto.Width + i
            End With
            Colonna2 = New DataGridViewTextBoxColumn
            With Colonna2
                .DataPropertyName = "SaldoIniziale"
                .HeaderText = "Saldo Iniz."
                .Name = "SaldoIniziale"
                ' The column displays with g_FormatoValuta, so FormattedValue read elsewhere in
                ' this class returns this formatted text, not the raw number.
                .DefaultCellStyle.Format = g_FormatoValuta
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.BackColor = Al.BackColor
                .Width = SaldoInizialeConto.Width + i
            End With
            Colonna3 = New DataGridViewTextBoxColumn
            With Colonna3
                .DataPropertyName = "DataSaldo"
                .HeaderText = "Data Saldo"
                .Name = "DataSaldo"
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Width = DataSaldoConto.Width + i
            End With
            ' Unbound image column that shows the same button image on every row; a click in it
            ' (column index 4) triggers deletion in GrigliaConti_Click.
            Colonna4 = New DataGridViewImageColumn
            With Colonna4
                .Image = PulsantePerImmagine.Image
                .DataPropertyName = ""
                .HeaderText = ""
                .Name = ""
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Width = 30

            End With
            ' The insert order fixes the indexes the handlers rely on: 0 Indice, 1 Conto, 2
            ' SaldoIniziale, 3 DataSaldo, 4 delete image.
            GrigliaConti.Columns.Insert(0, MyColonna1)
            GrigliaConti.Columns.Insert(1, Colonna1)
            GrigliaConti.Columns.Insert(2, Colonna2)
            GrigliaConti.Columns.Insert(3, Colonna3)
            GrigliaConti.Columns.Insert(4, Colonna4)

            GrigliaConti.DataSource = TabellaOrdini.Tables("TabellaContiPrimaNota").DefaultView

        Catch ex As Exception
            MessageBox.Show(ex.Message)

        Finally
        End Try
        ' Indice is hidden but still holds the key that GrigliaConti_Click copies into
        ' IndiceConto.
        GrigliaConti.Columns(0).Visible = False
        GrigliaConti.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaConti.Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaConti.Columns(3).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaConti.Columns(4).SortMode = DataGridViewColumnSortMode.NotSortable


        GrigliaConti.Visible = True
        ' CaricaConti is called only after the grid has been rebound and shown again.
        CaricaConti()
        LabelNumeroConti.Text = "N° conti: " & GrigliaConti.RowCount
        GrigliaConti.ClearSelection()
    End Sub

    ''' <summary>
    ''' Enter (character code 13) moves on to the balance field; marking only that key as handled
    ''' keeps the Enter character out of the text box.
    ''' </summary>
    Private Sub NomeConto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NomeConto.KeyPress
        Dim keyAscii As Short = CShort(Asc(e.KeyChar))
        If keyAscii = 13 Then SaldoInizialeConto.Focus()
        Dim Valore As Integer
        Valore = Convert.ToInt32(e.KeyChar)
        e.Handled = (Valore = 13)
    End Sub
    ''' <summary>
    ''' A typed period (code 46) is replaced by a comma (code 44), so "12.50" is entered as "12,50";
    ''' keyAscii is read before the swap, so the Enter test still works.
    ''' </summary>
    Private Sub SaldoInizialeConto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles SaldoInizialeConto.KeyPress
        Dim keyAscii As Short = CShort(Asc(e.KeyChar))
        If keyAscii = 46 Then
            e.KeyChar = Chr(44)
        End If
        If keyAscii = 13 Then DataSaldoConto.Focus()
        Dim Valore As Integer
        Valore = Convert.ToInt32(e.KeyChar)
        e.Handled = (Valore = 13)
    End Sub
    ''' <summary>
    ''' On Enter, the date is normalised, blanked if IsDateCris rejects it, and the save handler is
    ''' called directly, so Enter in the last field stores the record.
    ''' </summary>
    Private Sub DataSaldoConto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataSaldoConto.KeyPress
        Dim keyAscii As Short = CShort(Asc(e.KeyChar))
        If keyAscii = 13 Then
            DataSaldoConto.Text = ConvertiInData(DataSaldoConto.Text)
            If IsDateCris(DataSaldoConto.Text) = False Then DataSaldoConto.Text = ""
            InserisciConto_Click("", AcceptButton)
        End If
    End Sub
    ''' <summary>
    ''' Saves the edited account as an update or an insert, depending on whether a row with
    ''' IndiceConto's key exists. Only the name is passed as a parameter; the balance and date are
    ''' written into the SQL text, and a zero balance or an invalid date is stored as Null.
    ''' </summary>
    Private Sub InserisciConto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InserisciConto.Click
        Dim MyCommand As New MySqlCommand()
        Dim NuovaScheda As Boolean
        Dim MyRd As MySqlDataReader

        If NomeConto.Text = "" Then
            MsgBox("Attenzione valorizzare il nome del conto!", MsgBoxStyle.Critical)
            NomeConto.Focus()
        Else
            ' Val of an empty IndiceConto is 0, so after the fields are cleared the lookup
            ' searches Indice 0 and normally takes the INSERT branch.
            g_Comando = "Select Indice FROM TabellaContiPrimaNota where indice = " & Val(IndiceConto.Text) & " "
            MyCommand.CommandText = g_Comando
            MyCommand.Connection = ConnessioneDB
            MyRd = MyCommand.ExecuteReader

            If MyRd.HasRows = True Then
                g_Comando = "UPDATE TabellaContiPrimaNota SET "
                g_Comando = g_Comando & "Conto = @Conto, "
                ' Str always uses a period as the decimal separator and puts a leading space
                ' before positive numbers, so a balance of 12,5 is written as " 12.5", which SQL
                ' reads as a number.
                If ConvertiInNumero(SaldoInizialeConto.Text) <> 0 Then
                    g_Comando = g_Comando & "SaldoIniziale = " & Str(ConvertiInNumero(SaldoInizialeConto.Text)) & ", "
                Else
                    g_Comando = g_Comando & "SaldoIniziale = Null, "
                End If
                If IsDateCris(DataSaldoConto.Text) = True Then
                    ' The date must pass IsDateCris before DateValue parses it and
                    ' ConvertiInDataPerDBMySQL turns it into the quoted literal.
                    g_Comando = g_Comando & "DataSaldo = '" & ConvertiInDataPerDBMySQL(DateValue(DataSaldoConto.Text)) & "' "
                Else
                    g_Comando = g_Comando & "DataSaldo = Null "
                End If
                g_Comando = g_Comando & "WHERE Indice = " & Val(IndiceConto.Text) & " "
                NuovaScheda = False
            Else
                g_Comando = "INSERT INTO TabellaContiPrimaNota (Conto, SaldoIniziale, DataSaldo)"
                g_Comando = g_Comando & "VALUES ("
                g_Comando = g_Comando & "@Conto, "
                If ConvertiInNumero(SaldoInizialeConto.Text) <> 0 Then
                    g_Comando = g_Comando & "" & Str(ConvertiInNumero(SaldoInizialeConto.Text)) & ", "
                Else
                    g_Comando = g_Comando & "Null, "
                End If
                If IsDateCris(DataSaldoConto.Text) = True Then
                    g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(DataSaldoConto.Text)) & "' "
                Else
                    g_Comando = g_Comando & "Null "
                End If
                g_Comando = g_Comando & ")"
                NuovaScheda = True
            End If
            ' The reader must be closed before ExecuteNonQuery, because a MySQL connection cannot
            ' run a command while a reader is still open on it.
            MyRd.Close()
            ' The parameter is added after the branch because both the UPDATE and the INSERT text
            ' refer to @Conto.
            MyCommand.Parameters.AddWithValue("@Conto", NomeConto.Text)

            MyCommand.CommandText = g_Comando
            MyCommand.Connection = ConnessioneDB
            MyCommand.ExecuteNonQuery()
            MyCommand.Dispose()
            ' NuovaScheda, set in the branch above, picks the creation or modification log text;
            ' nothing is logged while g_DisabilitaLogOperazioni is True.
            If g_DisabilitaLogOperazioni = False Then
                If NuovaScheda = True Then
                    ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Creazione conto di prima nota (Conto: " & NomeConto.Text & ")", False)
                Else
                    ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Modifica conto di prima nota (Conto: " & NomeConto.Text & ")", False)
                End If
            End If
            ' Both grids are refreshed before the fields are cleared, and focus returns to the
            ' name field, ready for the next entry.
            AggiornaGriglia()
            AggiornaGrigliaConti()
            PulisciCampiConti()
            NomeConto.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Case-insensitive duplicate check: both the stored name and the argument are upper-cased
    ''' before comparing. The function shows the warning itself, so callers only need the Boolean.
    ''' </summary>
    Function EsistenzaNomeConto(ByVal Nome As String) As Boolean
        Dim MyCommand As New MySqlCommand()
        Dim MyRd As MySqlDataReader
        EsistenzaNomeConto = False
        g_Comando = "Select Indice FROM TabellaContiPrimaNota where UPPER(Conto) = @Conto "
        MyCommand.CommandText = g_Comando
        MyCommand.Parameters.AddWithValue("@Conto", UCase(Nome))
        MyCommand.Connection = ConnessioneDB
        MyRd = MyCommand.ExecuteReader

        If MyRd.HasRows = True Then
            MyRd.Read()
            EsistenzaNomeConto = True
            MsgBox("Attenzione il conto già esistente, impossibile memorizzare!", MsgBoxStyle.Critical)
        End If
        MyRd.Close()
    End Function

    ''' <summary>
    ''' Loads the current row into the edit fields. The name field is disabled when ContoUtilizzato
    ''' finds the account in TabellaPrimaNota. A click on the image column starts CancellaConto and
    ''' then sets NoGrigliaContoClick.
    ''' </summary>
    Private Sub GrigliaConti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrigliaConti.Click
        ' With Resume Next, a failing cell read or database check skips ahead, which can leave the
        ' fields only partly filled.
        On Error Resume Next

        ' Nothing is loaded with no selected row, or while the grid has at most one column, as
        ' during AggiornaGrigliaConti.
        If GrigliaConti.SelectedRows.Count = 0 Or GrigliaConti.ColumnCount <= 1 Then
            Exit Sub
        End If
        ' The flag stays True from a deletion until the next MouseDown, so any Click run in
        ' between (for example one routed through SelectionChanged) only clears the selection.
        If NoGrigliaContoClick = True Then
            NomeConto.Enabled = True
            GrigliaConti.ClearSelection()
            Exit Sub
        End If
        ' FormattedValue returns the display text, so the balance reaches the text box already
        ' formatted with g_FormatoValuta.
        IndiceConto.Text = GrigliaConti.Rows(GrigliaConti.CurrentRow.Index).Cells(0).FormattedValue()
        NomeConto.Text = GrigliaConti.Rows(GrigliaConti.CurrentRow.Index).Cells(1).FormattedValue()
        SaldoInizialeConto.Text = GrigliaConti.Rows(GrigliaConti.CurrentRow.Index).Cells(2).FormattedValue()
        DataSaldoConto.Text = GrigliaConti.Rows(GrigliaConti.CurrentRow.Index).Cells(3).FormattedValue()
        If ContoUtilizzato(NomeConto.Text) = True Then
            NomeConto.Enabled = False
        Else
            NomeConto.Enabled = True
        End If
        NoGrigliaContoClick = False
        Dim CellaAttiva As Point
        CellaAttiva = GrigliaConti.CurrentCellAddress
        ' CurrentCellAddress.X is the column index; 4 is the image column added last in
        ' AggiornaGrigliaConti.
        If CellaAttiva.X = 4 Then
            CancellaConto()
            NoGrigliaContoClick = True
        End If
        On Error GoTo 0
    End Sub
    Private Sub GrigliaConti_CellMouseLeave(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GrigliaConti.CellMouseLeave
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The hand cursor marks only the clickable image column; CellMouseLeave puts the default
    ''' cursor back.
    ''' </summary>
    Private Sub GrigliaConti_CellMouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GrigliaConti.CellMouseMove
        If e.ColumnIndex = 4 Then
            Cursor = Cursors.Hand
        Else
            Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Escape (code 27) pressed in the grid clears the edit fields.
    ''' </summary>
    Private Sub GrigliaConti_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles GrigliaConti.KeyPress
        Dim keyAscii As Short = CShort(Asc(e.KeyChar))
        If keyAscii = 27 Then PulisciCampiConti()
    End Sub

    Private Sub GrigliaConti_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GrigliaConti.KeyDown
        ' Suppressing Enter keeps the grid from moving the current cell to the next row.
        If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True
    End Sub
    Private Sub GrigliaConti_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GrigliaConti.MouseDown
        ' MouseDown fires before Click, so a real mouse click always clears the flag left by a
        ' deletion and is processed normally.
        NoGrigliaContoClick = False
    End Sub
    Private Sub GrigliaConti_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GrigliaConti.MouseUp
    End Sub

    ''' <summary>
    ''' When a row is selected, the load goes through ClickDaSelezione, which receives the Click
    ''' handler as a lambda; when nothing is selected, the fields are cleared unless
    ''' SelezioneInSpostamento returns True for this grid.
    ''' </summary>
    Private Sub GrigliaConti_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrigliaConti.SelectionChanged
        If GrigliaConti.SelectedRows.Count > 0 Then
            ClickDaSelezione(GrigliaConti, Sub() GrigliaConti_Click("", AcceptButton))
        ElseIf Not SelezioneInSpostamento(GrigliaConti) Then
            PulisciCampiConti()
        End If
    End Sub

    ''' <summary>
    ''' A header click clears the fields, since it does not select an account.
    ''' </summary>
    Private Sub GrigliaConti_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GrigliaConti.ColumnHeaderMouseClick
        PulisciCampiConti()
    End Sub
    ''' <summary>
    ''' Deletes the selected account only if it has a key, is not used in TabellaPrimaNota, and the
    ''' user confirms. The DELETE and, for every referencing row, an UPDATE blanking Conto in
    ''' TabellaPagamenti and TabellaBanche are joined into one batch and run with a single
    ''' ExecuteNonQuery.
    ''' </summary>
    Sub CancellaConto()
        Dim MyCommand As New MySqlCommand()
        Dim MyComando As String
        Dim MyRd As MySqlDataReader


        If Val(IndiceConto.Text) = 0 Then
            MsgBox("Attenzione selezionare il conto da cancellare!", MsgBoxStyle.Critical)
        Else
            If ContoUtilizzato(NomeConto.Text) = True Then
                MsgBox("Attenzione il conto: «" & NomeConto.Text & "» è stato utilizzato, impossibile cancellarlo!", MsgBoxStyle.Critical)
                PulisciCampiConti()
            Else
                If MsgBox("Attenzione cancellare il conto selezionato?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    PulisciCampiConti()
                    Exit Sub
                End If

                ' Statements are joined with semicolons; for Indice 7, referenced by payment 12,
                ' the batch becomes "DELETE ... indice = 7;UPDATE TabellaPagamenti SET Conto = ''
                ' WHERE Indice = 12; ".
                MyComando = "DELETE from TabellaContiPrimaNota where indice = " & Val(IndiceConto.Text) & ";"

                g_Comando = "Select Indice from TabellaPagamenti Where Conto = @Conto "
                MyCommand.CommandText = g_Comando
                MyCommand.Parameters.AddWithValue("@Conto", NomeConto.Text)
                MyCommand.Connection = ConnessioneDB
                MyRd = MyCommand.ExecuteReader
                If MyRd.HasRows = True Then
                    While MyRd.Read
                        MyComando = MyComando & "UPDATE TabellaPagamenti SET "

                        MyComando = MyComando & "Conto = '' "
                        MyComando = MyComando & "WHERE Indice = " & MyRd.Item("Indice") & "; "

                    End While
                End If
                MyRd.Close()

                ' The @Conto parameter added for the payments query is still on MyCommand, so this
                ' query reuses it without adding it again.
                g_Comando = "Select Indice from TabellaBanche Where Conto = @Conto "
                MyCommand.CommandText = g_Comando
                MyCommand.Connection = ConnessioneDB
                MyRd = MyCommand.ExecuteReader
                If MyRd.HasRows = True Then
                    While MyRd.Read
                        MyComando = MyComando & "UPDATE TabellaBanche SET "

                        MyComando = MyComando & "Conto = '' "
                        MyComando = MyComando & "WHERE Indice = " & MyRd.Item("Indice") & "; "

                    End While
                End If
                MyRd.Close()

                ' The reader was closed above, so the same command and connection can now run the
                ' whole batch.
                MyCommand.CommandText = MyComando
                MyCommand.Connection = ConnessioneDB
                MyCommand.ExecuteNonQuery()
                MyCommand.Dispose()
                If g_DisabilitaLogOperazioni = False Then
                    ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Cancellazione manuale conto di prima nota (Conto: " & NomeConto.Text & ")", False)
                End If

                AggiornaGrigliaConti()
                PulisciCampiConti()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Returns True as soon as any TabellaPrimaNota row carries this account name. Callers use it
    ''' to lock the name field and to block deletion.
    ''' </summary>
    Function ContoUtilizzato(ByVal ContoTMP As String) As Boolean
        Dim MyCommand As New MySqlCommand()
        Dim MyRd As MySqlDataReader


        ContoUtilizzato = False


        g_Comando = "Select Indice FROM TabellaPrimaNota where Conto = @Conto "
        MyCommand.CommandText = g_Comando
        MyCommand.Parameters.AddWithValue("@Conto", ContoTMP)
        MyCommand.Connection = ConnessioneDB
        MyRd = MyCommand.ExecuteReader

        If MyRd.HasRows = True Then
            MyRd.Read()
            ContoUtilizzato = True
        End If
        MyRd.Close()

    End Function
    ''' <summary>
    ''' g_DataSelezionata passes the current date into the modal F_Calendario and carries the choice
    ''' back; an empty result leaves the field unchanged.
    ''' </summary>
    Private Sub DataSaldoConto_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataSaldoConto.DoubleClick
        On Error Resume Next

        g_DataSelezionata = DataSaldoConto.Text
        F_Calendario.ShowDialog()

        If g_DataSelezionata <> "" Then DataSaldoConto.Text = g_DataSelezionata
        On Error GoTo 0
    End Sub
    Private Sub DataSaldoConto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataSaldoConto.LostFocus
        ' Applies the same normalisation as the Enter path, so leaving the field also blanks an
        ' invalid date.
        DataSaldoConto.Text = ConvertiInData(DataSaldoConto.Text)
        If IsDateCris(DataSaldoConto.Text) = False Then DataSaldoConto.Text = ""
    End Sub

    Private Sub DescrizioneRic_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DescrizioneRic.KeyUp
        ' The main grid is filtered again on every key release in the search fields.
        AggiornaGriglia()
    End Sub
    Private Sub SoggettoRic_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SoggettoRic.KeyUp
        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' Shows the selected account's initial balance by scanning GrigliaConti for the first row
    ''' whose Conto text matches and whose balance is not empty; otherwise the label stays hidden
    ''' with "...".
    ''' </summary>
    Private Sub ContoRic_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContoRic.SelectedIndexChanged
        Dim i As Integer
        LabelSaldoInizialeConto.Text = "..."
        LabelSaldoInizialeConto.Visible = False
        If ContoRic.Text <> "" Then
            For i = 0 To GrigliaConti.RowCount - 1 'Cicla per ogni riga della griglia per prelevare i dati
                If GrigliaConti.Rows(i).Cells(1).FormattedValue = ContoRic.Text Then
                    If GrigliaConti.Rows(i).Cells(2).FormattedValue <> "" Then
                        LabelSaldoInizialeConto.Text = GrigliaConti.Rows(i).Cells(2).FormattedValue & " €"
                        LabelSaldoInizialeConto.Visible = True
                        Exit For
                    End If
                End If
            Next i
        End If
        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' Converts year and month into the text date range in Dal and Al (day/month/year). For
    ''' example, Mese "Aprile" gives "01/04/" and "30/04/" followed by the year. With no month, the
    ''' range covers the whole year.
    ''' </summary>
    Private Sub Anno_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Anno.SelectedIndexChanged
        If Anno.Text = "" Then
            Dal.Text = ""
            ' With no year selected, the start is cleared and the end is today's date.
            Al.Text = Now.Date
            Mese.Text = ""
        ElseIf Mese.Text <> "" Then
            Select Case Mese.Text
                Case "Gennaio"
                    Dal.Text = "01/01/" & Anno.Text
                    Al.Text = "31/01/" & Anno.Text
                Case "Febbraio"
                    Dal.Text = "01/02/" & Anno.Text
                    ' February's last day depends on the year, so GiorniMese supplies the day part
                    ' instead of a fixed number.
                    Al.Text = GiorniMese(2, Anno.Text) & "/02/" & Anno.Text
                Case "Marzo"
                    Dal.Text = "01/03/" & Anno.Text
                    Al.Text = "31/03/" & Anno.Text
                Case "Aprile"
                    Dal.Text = "01/04/" & Anno.Text
                    Al.Text = "30/04/" & Anno.Text
                Case "Maggio"
                    Dal.Text = "01/05/" & Anno.Text
                    Al.Text = "31/05/" & Anno.Text
                Case "Giugno"
                    Dal.Text = "01/06/" & Anno.Text
                    Al.Text = "30/06/" & Anno.Text
                Case "Luglio"
                    Dal.Text = "01/07/" & Anno.Text
                    Al.Text = "31/07/" & Anno.Text
                Case "Agosto"
                    Dal.Text = "01/08/" & Anno.Text
                    Al.Text = "31/08/" & Anno.Text
                Case "Settembre"
                    Dal.Text = "01/09/" & Anno.Text
                    Al.Text = "30/09/" & Anno.Text
                Case "Ottobre"
                    Dal.Text = "01/10/" & Anno.Text
                    Al.Text = "31/10/" & Anno.Text
                Case "Novembre"
                    Dal.Text = "01/11/" & Anno.Text
                    Al.Text = "30/11/" & Anno.Text
                Case "Dicembre"
                    Dal.Text = "01/12/" & Anno.Text
                    Al.Text = "31/12/" & Anno.Text
            End Select
        Else
            Dal.Text = "01/01/" & Anno.Text
            Al.Text = "31/12/" & Anno.Text
        End If

        ' A month name not matched by any Case leaves Dal and Al as they were, but the grid is
        ' still refreshed.
        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' The main grid is refreshed after the dialog even when no date was chosen.
    ''' </summary>
    Private Sub Dal_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Dal.DoubleClick
        On Error Resume Next

        g_DataSelezionata = Dal.Text
        F_Calendario.ShowDialog()

        If g_DataSelezionata <> "" Then Dal.Text = g_DataSelezionata
        AggiornaGriglia()
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Works like Dal_DoubleClick, for the end of the range.
    ''' </summary>
    Private Sub Al_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Al.DoubleClick
        On Error Resume Next

        g_DataSelezionata = Al.Text
        F_Calendario.ShowDialog()

        If g_DataSelezionata <> "" Then Al.Text = g_DataSelezionata
        AggiornaGriglia()
        On Error GoTo 0
    End Sub


End Class
