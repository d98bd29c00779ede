' Manages the vehicle record form's insurance and road-tax ("Bollo") rows in
' TabellaRigheAutomezziAziendali, along with a few smaller form behaviours: the fuel-only litres
' field, the Km/Ore label, printing, the expiry check boxes and the attachment grid. Clicking a
' grid row copies its cells into the edit fields. The hidden index held in those fields then
' decides whether a save becomes an UPDATE or an INSERT, and which row a delete removes. After
' every write the section grid and the summary grid are rebuilt, and the fields are cleared. The
' handlers share the NoGriglia…Click flags, g_Comando, ConnessioneDB and Modificato.
Imports MySql.Data.MySqlClient

Partial Public Class F_SchedaAutomezzo
    Inherits Form

#Region "ASSICURAZIONE"
    ''' <summary>
    ''' Cells 0 and 2–6 of the current row are copied into the edit fields, and cell 1 is skipped;
    ''' On Error Resume Next means a missing CurrentRow skips each failing assignment instead of
    ''' raising.
    ''' </summary>
    Private Sub GrigliaAssicurazione_Click(sender As Object, e As EventArgs) Handles GrigliaAssicurazione.Click
        On Error Resume Next
        ' After a delete through the icon column this flag stays True until the next mouse press,
        ' so clicks coming from selection changes in between only clear the selection and don't
        ' reload the fields.
        If NoGrigliaAssicurazioneClick Then
            GrigliaAssicurazione.ClearSelection()

            Exit Sub
        End If
        'Indice
        IndiceAssicurazione.Text = GrigliaAssicurazione.Rows(GrigliaAssicurazione.CurrentRow.Index).Cells(0).FormattedValue
        'Data
        DataAssicurazione.Text = GrigliaAssicurazione.Rows(GrigliaAssicurazione.CurrentRow.Index).Cells(2).FormattedValue
        'Tipologia
        TipologiaAssicurazione.Text = GrigliaAssicurazione.Rows(GrigliaAssicurazione.CurrentRow.Index).Cells(3).FormattedValue
        'Compagnia
        CompagniaAssicurazione.Text = GrigliaAssicurazione.Rows(GrigliaAssicurazione.CurrentRow.Index).Cells(4).FormattedValue
        'Numero Polizza
        NumeroPolizzaAssicurazione.Text = GrigliaAssicurazione.Rows(GrigliaAssicurazione.CurrentRow.Index).Cells(5).FormattedValue
        'Importo
        ImportoAssicurazione.Text = GrigliaAssicurazione.Rows(GrigliaAssicurazione.CurrentRow.Index).Cells(6).FormattedValue

        NoGrigliaAssicurazioneClick = False
        ' CurrentCellAddress.X is the column index; column 7 is the clickable delete column, so
        ' the row is first loaded into the fields and then deleted by the index just copied.
        If GrigliaAssicurazione.CurrentCellAddress.X = 7 Then
            CancellaAssicurazione()
            NoGrigliaAssicurazioneClick = True
        End If
        On Error GoTo 0
    End Sub
    Private Sub GrigliaAssicurazione_CellMouseLeave(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GrigliaAssicurazione.CellMouseLeave
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    ''' <summary>
    ''' The hand cursor marks column 7 as the clickable delete cell.
    ''' </summary>
    Private Sub GrigliaAssicurazione_CellMouseMove(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GrigliaAssicurazione.CellMouseMove
        If e.ColumnIndex = 7 Then
            Me.Cursor = System.Windows.Forms.Cursors.Hand
        Else
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' A real mouse press re-enables loading rows on click.
    ''' </summary>
    Private Sub GrigliaAssicurazione_MouseDown(sender As Object, e As MouseEventArgs) Handles GrigliaAssicurazione.MouseDown
        NoGrigliaAssicurazioneClick = False
    End Sub
    Private Sub GrigliaAssicurazione_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles GrigliaAssicurazione.KeyPress
        Dim keynum As Int16 = Nothing
        keynum = Asc(e.KeyChar)

        ' Asc of the Escape character is 27, which equals Keys.Escape, so the comparison works on
        ' the typed character.
        If keynum = Keys.Escape Then
            PulisciCampiAssicurazione()
        End If
    End Sub
    Private Sub GrigliaAssicurazione_SelectionChanged(sender As Object, e As EventArgs) Handles GrigliaAssicurazione.SelectionChanged
        If GrigliaAssicurazione.SelectedRows.Count > 0 Then
            ' With a selected row, ClickDaSelezione receives a lambda that runs the click handler,
            ' so keyboard navigation loads fields the same way a mouse click does; with no
            ' selection the fields are cleared unless SelezioneInSpostamento returns True for this
            ' grid.
            ClickDaSelezione(GrigliaAssicurazione, Sub() GrigliaAssicurazione_Click("", AcceptButton))
        ElseIf Not SelezioneInSpostamento(GrigliaAssicurazione) Then
            PulisciCampiAssicurazione()
        End If
    End Sub
    Private Sub GrigliaAssicurazione_KeyDown(sender As Object, e As KeyEventArgs) Handles GrigliaAssicurazione.KeyDown
        ' Suppressing Enter stops the grid from moving to the next row; Delete removes whatever
        ' row the index field currently holds.
        If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True
        If e.KeyCode = Keys.Delete Then
            CancellaAssicurazione()
        End If
    End Sub
    Private Sub GrigliaAssicurazione_ColumnHeaderMouseClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GrigliaAssicurazione.ColumnHeaderMouseClick
        PulisciCampiAssicurazione()
    End Sub
    ''' <summary>
    ''' An empty index field gives Val 0, which means no row is loaded. Answering No also clears the
    ''' fields. The delete goes by primary key alone, and both grids are refreshed before the fields
    ''' are cleared.
    ''' </summary>
    Public Sub CancellaAssicurazione()
        Dim ComandoAccessDB As New MySql.Data.MySqlClient.MySqlCommand

        If Val(IndiceAssicurazione.Text) = 0 Then
            MsgBox("Attenzione selezionare il movimento da cancellare!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If MsgBox("Attenzione cancellare il movimento selezionato?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            PulisciCampiAssicurazione()
            Exit Sub
        End If

        ' Val keeps only the leading number, so for example "12" or "12abc" both produce "where
        ' indice = 12".
        g_Comando = "DELETE from TabellaRigheAutomezziAziendali where indice = " & Val(IndiceAssicurazione.Text)
        ComandoAccessDB.CommandText = g_Comando
        ComandoAccessDB.Connection = ConnessioneDB
        ComandoAccessDB.ExecuteNonQuery()
        ComandoAccessDB.Dispose()
        AggiornaGrigliaAssicurazione()
        AggiornaGrigliaRiepilogo()
        PulisciCampiAssicurazione()
    End Sub
    Private Sub ResetCampiAssicurazione_Click(sender As Object, e As EventArgs) Handles ResetCampiAssicurazione.Click
        PulisciCampiAssicurazione()
    End Sub
#End Region

#Region "BOLLO"
    ''' <summary>
    ''' Clearing IndiceBollo matters: InserisciBollo_Click looks up Val("") = 0 to decide between
    ''' update and insert.
    ''' </summary>
    Public Sub PulisciCampiBollo()
        IndiceBollo.Text = ""
        DataBollo.Text = ""
        NumeroIdentificativoBollo.Text = ""
        ImportoBollo.Text = ""
        GrigliaBollo.ClearSelection()
    End Sub
    ''' <summary>
    ''' Rebuilds the road-tax grid from scratch: it removes the old binding and columns, queries the
    ''' rows of type 'Bollo' for the vehicle in Indice, and builds six fixed columns before binding.
    ''' </summary>
    Public Sub AggiornaGrigliaBollo()
        GrigliaBollo.DataSource = Nothing
        GrigliaBollo.RowCount = 1
        ' Under Mono removing columns below a current cell fails: the cell is released first.
        GrigliaBollo.CurrentCell = Nothing
        ' Dropping every column here keeps repeated calls from stacking new columns, and turning
        ' off AutoGenerateColumns means only the six columns inserted below appear.
        GrigliaBollo.ColumnCount = 0
        GrigliaBollo.AutoGenerateColumns = False

        Dim Sql As String = "Select * From TabellaRigheAutomezziAziendali Where IndiceAutomezzo = " & Val(Indice.Text) & " and TipoManutenzione = 'Bollo' "

        ' The year filter applies only for values strictly between 1990 and 2050; an empty field
        ' gives Val 0, so no year filter is added and every year is listed.
        If Val(AnnoDiRiferimento.Text) > 1990 And Val(AnnoDiRiferimento.Text) < 2050 Then
            Sql = Sql & " and Year(Data) = " & Val(AnnoDiRiferimento.Text) & " "
        End If
        ' Rows come oldest first, which is why the scroll step at the end brings the latest ones
        ' into view.
        Sql = Sql + " ORDER BY Data "

        Try
            Dim DS As New DataSet
            Dim Adattatore As New MySqlDataAdapter(Sql, ConnessioneDB)

            Adattatore.Fill(DS, "TabellaRigheAutomezziAziendali")

            ' Column positions are fixed: 0 Indice, 1 IndiceAutomezzo, 2 Data, 3
            ' NumeroIdentificativoBollo, 4 Imponibile, 5 image. GrigliaBollo_Click and the mouse
            ' handlers read these positions, so reordering the inserts breaks them.
            Dim TextColumn1 As New DataGridViewTextBoxColumn
            Dim TextColumn7 As New DataGridViewTextBoxColumn
            Dim TextColumn9 As New DataGridViewTextBoxColumn
            Dim TextColumn10 As New DataGridViewTextBoxColumn
            Dim TextColumn11 As New DataGridViewTextBoxColumn

            TextColumn1.DataPropertyName = "Indice"
            TextColumn1.HeaderText = "Indice"
            TextColumn1.Name = "Indice"
            TextColumn7.DataPropertyName = "IndiceAutomezzo"
            TextColumn7.HeaderText = "IndiceAutomezzo"
            TextColumn7.Name = "IndiceAutomezzo"
            TextColumn9.DataPropertyName = "Data"
            TextColumn9.HeaderText = "Data"
            TextColumn9.Name = "Data"
            ' Column widths are taken from edit controls, so resizing those controls changes the
            ' grid columns too.
            TextColumn9.Width = DataAssicurazione.Width
            TextColumn10.DataPropertyName = "NumeroIdentificativoBollo"
            TextColumn10.HeaderText = "N° Identificativo"
            TextColumn10.Name = "NumeroIdentificativoBollo"
            TextColumn10.Width = NumeroIdentificativoBollo.Width
            TextColumn11.DataPropertyName = "Imponibile"
            TextColumn11.HeaderText = "Importo"
            TextColumn11.Name = "Imponibile"
            TextColumn11.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' The amount is displayed in g_FormatoValuta; GrigliaBollo_Click copies this formatted
            ' text into ImportoBollo, and ConvertiInNumero turns it back into a number on save.
            TextColumn11.DefaultCellStyle.Format = g_FormatoValuta
            TextColumn11.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
            TextColumn11.DefaultCellStyle.BackColor = Codice.BackColor
            TextColumn11.Width = ImportoBollo.Width


            ' The image column is unbound (empty DataPropertyName) and shows the same picture on
            ' every row; at index 5 it acts as the delete button.
            Dim ImageColumn As New DataGridViewImageColumn
            ImageColumn.Image = PulsantePerImmagine.Image
            ImageColumn.DataPropertyName = ""
            ImageColumn.HeaderText = ""
            ImageColumn.Name = ""
            ImageColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ImageColumn.Width = 30

            GrigliaBollo.Columns.Insert(0, TextColumn1)
            GrigliaBollo.Columns.Insert(1, TextColumn7)
            GrigliaBollo.Columns.Insert(2, TextColumn9)
            GrigliaBollo.Columns.Insert(3, TextColumn10)
            GrigliaBollo.Columns.Insert(4, TextColumn11)
            GrigliaBollo.Columns.Insert(5, ImageColumn)

            ' Binding the DefaultView fills the rows by matching each DataPropertyName to a column
            ' returned by the query.
            GrigliaBollo.DataSource = DS.Tables("TabellaRigheAutomezziAziendali").DefaultView
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
        End Try
        ' The index columns are hidden but still hold values; cell 0 is what GrigliaBollo_Click
        ' copies into IndiceBollo.
        GrigliaBollo.Columns(0).Visible = False
        GrigliaBollo.Columns(1).Visible = False

        ' Making every column non-sortable keeps the rows in date order, so header clicks don't
        ' reorder them.
        For i = 0 To GrigliaBollo.ColumnCount - 1
            GrigliaBollo.Columns.Item(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' With more than two rows the view scrolls to the end; for example, with RowCount 10 the
        ' row at index 8 becomes the first displayed.
        If GrigliaBollo.RowCount > 2 Then GrigliaBollo.FirstDisplayedScrollingRowIndex = GrigliaBollo.RowCount - 2
        GrigliaBollo.ClearSelection()
    End Sub
    ''' <summary>
    ''' The calendar dialog reads and writes g_DataSelezionata; if it comes back empty, the current
    ''' text is kept.
    ''' </summary>
    Private Sub DataBollo_DoubleClick(sender As Object, e As EventArgs) Handles DataBollo.DoubleClick
        On Error Resume Next
        g_DataSelezionata = DataBollo.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then DataBollo.Text = g_DataSelezionata
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' An unparsable date becomes empty, so a later save stops with the "inserire la data" message.
    ''' </summary>
    Private Sub DataBollo_LostFocus(sender As Object, e As EventArgs) Handles DataBollo.LostFocus
        DataBollo.Text = ConvertiInDataSenzaMsgbox(DataBollo.Text)
        If IsDateCris(DataBollo.Text) = False Then DataBollo.Text = ""
    End Sub
    ''' <summary>
    ''' Enter moves from the date to the identifier and then to the amount, where Enter saves;
    ''' marking char 13 as handled keeps Enter from being processed further.
    ''' </summary>
    Private Sub DataBollo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DataBollo.KeyPress
        Dim keynum As Int16 = Nothing
        keynum = Asc(e.KeyChar)
        If keynum = Keys.Enter Then NumeroIdentificativoBollo.Focus()
        e.Handled = (Convert.ToInt32(e.KeyChar) = 13)
    End Sub
    Private Sub NumeroIdentificativoBollo_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles NumeroIdentificativoBollo.KeyPress
        Dim keynum As Int16 = Nothing
        keynum = Asc(e.KeyChar)
        If keynum = Keys.Enter Then ImportoBollo.Focus()
        e.Handled = (Convert.ToInt32(e.KeyChar) = 13)
    End Sub
    Private Sub ImportoBollo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ImportoBollo.KeyPress
        Dim keynum As Int16 = Nothing
        keynum = Asc(e.KeyChar)
        If keynum = Keys.Enter Then
            ' Enter saves directly from the amount field; Escape calls PulisciCampi, not
            ' PulisciCampiBollo.
            InserisciBollo_Click("", AcceptButton)
        End If
        If keynum = Keys.Escape Then
            PulisciCampi()
        End If
        ' Both '.' (46) and ',' (44) are turned into ',', so either key types the decimal
        ' separator as a comma.
        If keynum = 46 Or keynum = 44 Then e.KeyChar = ","c
        e.Handled = (Convert.ToInt32(e.KeyChar) = 13)
    End Sub
    Private Sub ImportoBollo_LostFocus(sender As Object, e As EventArgs) Handles ImportoBollo.LostFocus
        ' The amount is reformatted with g_DecimaliValuta decimals; a zero amount such as "0" is
        ' formatted and then cleared because Val of it is 0.
        ImportoBollo.Text = FormatNumber(ConvertiInNumero(ImportoBollo.Text), g_DecimaliValuta)
        If Val(ImportoBollo.Text) = 0 Then ImportoBollo.Text = ""
    End Sub
    ''' <summary>
    ''' Validates a non-zero amount and a valid date, then looks up IndiceBollo to choose UPDATE or
    ''' INSERT. The identifier is passed as a parameter, while the other values are written into the
    ''' text. Afterwards both grids are refreshed, the fields are cleared and focus returns to the
    ''' date.
    ''' </summary>
    Private Sub InserisciBollo_Click(sender As Object, e As EventArgs) Handles InserisciBollo.Click
        Dim ComandoMySQL As New MySql.Data.MySqlClient.MySqlCommand
        Dim ReadMySQL As MySql.Data.MySqlClient.MySqlDataReader

        If ConvertiInNumero(ImportoBollo.Text) = 0 Then
            MsgBox("Attenzione valorizzare l'importo del bollo!", MsgBoxStyle.Critical)
            ImportoBollo.Focus()
            Exit Sub
        End If

        If IsDateCris(DataBollo.Text) = False Then
            MsgBox("Attenzione inserire la data!", MsgBoxStyle.Critical)
            DataBollo.Focus()
            Exit Sub
        End If

        ' If this lookup returns a row, the edited record is updated; otherwise a new one is
        ' inserted. A cleared index field is looked up as indice = 0.
        g_Comando = "Select Indice FROM TabellaRigheAutomezziAziendali where indice = " & Val(IndiceBollo.Text) & " "
        ComandoMySQL.CommandText = g_Comando
        ComandoMySQL.Connection = ConnessioneDB

        ReadMySQL = ComandoMySQL.ExecuteReader

        If ReadMySQL.HasRows Then
            If MsgBox("Attenzione modificare il movimento selezionato?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                ' The reader is closed on every path out, including this cancel, because the
                ' connection is reused for the write below.
                ReadMySQL.Close()
                Exit Sub
            End If
            g_Comando = "UPDATE TabellaRigheAutomezziAziendali SET "

            g_Comando = g_Comando & "IndiceAutomezzo = " & Val(Indice.Text) & ", "
            g_Comando = g_Comando & "TipoManutenzione = '" & "Bollo" & "', "
            ' DateValue parses the typed text, and ConvertiInDataPerDBMySQL formats it for the
            ' database column.
            g_Comando = g_Comando & "Data = '" & ConvertiInDataPerDBMySQL(DateValue(DataBollo.Text)) & "', "
            g_Comando = g_Comando & "NumeroIdentificativoBollo = @NumeroIdentificativoBollo, "
            If ConvertiInNumero(ImportoBollo.Text) = 0 Then
                g_Comando = g_Comando & "Imponibile = Null "
            Else
                ' Str always uses a period and a leading sign space, so an amount of 12.5 is
                ' written as " 12.5" whatever the regional decimal setting is.
                g_Comando = g_Comando & "Imponibile = " & Str(ConvertiInNumero(ImportoBollo.Text)) & " "
            End If
            g_Comando = g_Comando & "WHERE Indice = " & Val(IndiceBollo.Text) & " "
        Else
            g_Comando = "INSERT INTO TabellaRigheAutomezziAziendali (IndiceAutomezzo, TipoManutenzione, Data, NumeroIdentificativoBollo, Imponibile) "
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "" & Val(Indice.Text) & ", "
            g_Comando = g_Comando & "'" & "Bollo" & "', "
            g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(DataBollo.Text)) & "', "
            g_Comando = g_Comando & "@NumeroIdentificativoBollo, "
            If ConvertiInNumero(ImportoBollo.Text) = 0 Then
                g_Comando = g_Comando & "Null "
            Else
                g_Comando = g_Comando & "" & Str(ConvertiInNumero(ImportoBollo.Text)) & " "
            End If
            g_Comando = g_Comando & ")"
        End If

        ' The reader must be closed before ExecuteNonQuery runs on the same connection.
        ReadMySQL.Close()

        ComandoMySQL.CommandText = g_Comando
        ComandoMySQL.Connection = ConnessioneDB
        ' Both branches contain the @NumeroIdentificativoBollo placeholder exactly once, so this
        ' single parameter serves either statement.
        ComandoMySQL.Parameters.AddWithValue("@NumeroIdentificativoBollo", NumeroIdentificativoBollo.Text)
        ComandoMySQL.ExecuteNonQuery()
        ComandoMySQL.Dispose()
        AggiornaGrigliaBollo()
        AggiornaGrigliaRiepilogo()
        PulisciCampiBollo()
        DataBollo.Focus()
    End Sub
    ''' <summary>
    ''' Mirrors the insurance click handler for the road-tax grid: it copies cells 0 and 2–4 and
    ''' uses column 5 as the delete cell.
    ''' </summary>
    Private Sub GrigliaBollo_Click(sender As Object, e As EventArgs) Handles GrigliaBollo.Click
        On Error Resume Next
        If NoGrigliaBolloClick Then
            GrigliaBollo.ClearSelection()

            Exit Sub
        End If
        'Indice
        IndiceBollo.Text = GrigliaBollo.Rows(GrigliaBollo.CurrentRow.Index).Cells(0).FormattedValue
        'DataBollo
        DataBollo.Text = GrigliaBollo.Rows(GrigliaBollo.CurrentRow.Index).Cells(2).FormattedValue
        'NumeroIdentificativoBollo
        NumeroIdentificativoBollo.Text = GrigliaBollo.Rows(GrigliaBollo.CurrentRow.Index).Cells(3).FormattedValue
        'ImportoBollo
        ImportoBollo.Text = GrigliaBollo.Rows(GrigliaBollo.CurrentRow.Index).Cells(4).FormattedValue

        NoGrigliaBolloClick = False
        ' Column 5 is the image column inserted in AggiornaGrigliaBollo.
        If GrigliaBollo.CurrentCellAddress.X = 5 Then
            CancellaBollo()
            NoGrigliaBolloClick = True
        End If
        On Error GoTo 0
    End Sub
    Private Sub GrigliaBollo_CellMouseLeave(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GrigliaBollo.CellMouseLeave
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    Private Sub GrigliaBollo_CellMouseMove(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GrigliaBollo.CellMouseMove
        If e.ColumnIndex = 5 Then
            Me.Cursor = System.Windows.Forms.Cursors.Hand
        Else
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If
    End Sub
    Private Sub GrigliaBollo_MouseDown(sender As Object, e As MouseEventArgs) Handles GrigliaBollo.MouseDown
        NoGrigliaBolloClick = False
    End Sub
    Private Sub GrigliaBollo_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles GrigliaBollo.KeyPress
        Dim keynum As Int16 = Nothing
        keynum = Asc(e.KeyChar)

        If keynum = Keys.Escape Then
            PulisciCampiBollo()
        End If
    End Sub
    Private Sub GrigliaBollo_SelectionChanged(sender As Object, e As EventArgs) Handles GrigliaBollo.SelectionChanged
        If GrigliaBollo.SelectedRows.Count > 0 Then
            ' Selection changes load the row or clear the fields, following the same rule as the
            ' insurance grid.
            ClickDaSelezione(GrigliaBollo, Sub() GrigliaBollo_Click("", AcceptButton))
        ElseIf Not SelezioneInSpostamento(GrigliaBollo) Then
            PulisciCampiBollo()
        End If
    End Sub
    Private Sub GrigliaBollo_KeyDown(sender As Object, e As KeyEventArgs) Handles GrigliaBollo.KeyDown
        ' Enter is swallowed so the current row doesn't move; Delete removes the row loaded in the
        ' fields.
        If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True
        If e.KeyCode = Keys.Delete Then
            CancellaBollo()
        End If
    End Sub
    Private Sub GrigliaBollo_ColumnHeaderMouseClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GrigliaBollo.ColumnHeaderMouseClick
        PulisciCampiBollo()
    End Sub
    ''' <summary>
    ''' Needs a loaded index (Val not 0) and a Yes answer; it then deletes by primary key and
    ''' refreshes the road-tax and summary grids before clearing.
    ''' </summary>
    Public Sub CancellaBollo()
        Dim ComandoMysql As New MySql.Data.MySqlClient.MySqlCommand

        If Val(IndiceBollo.Text) = 0 Then
            MsgBox("Attenzione selezionare il movimento da cancellare!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If MsgBox("Attenzione cancellare il movimento selezionato?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            PulisciCampiBollo()
            Exit Sub
        End If

        g_Comando = "DELETE from TabellaRigheAutomezziAziendali where indice = " & Val(IndiceBollo.Text)
        ComandoMysql.CommandText = g_Comando
        ComandoMysql.Connection = ConnessioneDB
        ComandoMysql.ExecuteNonQuery()
        ComandoMysql.Dispose()
        AggiornaGrigliaBollo()
        AggiornaGrigliaRiepilogo()
        PulisciCampiBollo()
    End Sub
    Private Sub ResetCampiBollo_Click(sender As Object, e As EventArgs) Handles ResetCampiBollo.Click
        PulisciCampiBollo()
    End Sub
#End Region

#Region "Allegati"
    ''' <summary>
    ''' Entering the tab control starts a timer instead of clearing at once, so the road-tax
    ''' selection is cleared on the first tick after entry.
    ''' </summary>
    Private Sub TabControl1_Enter(sender As Object, e As EventArgs) Handles TabControl1.Enter
        TimerTabBollo.Start()
    End Sub
    Private Sub TimerTabBollo_Tick(sender As Object, e As EventArgs) Handles TimerTabBollo.Tick
        GrigliaBollo.ClearSelection()
        ' The timer stops itself, so the selection is cleared only once for each Enter.
        TimerTabBollo.Stop()
        TimerTabBollo.Enabled = False
    End Sub
#End Region

#Region "MOVIMENTI MANUTENZIONE"
    Private Sub DocumentoDiRiferimento_TextChanged(sender As Object, e As EventArgs) Handles DocumentoDiRiferimento.TextChanged

    End Sub
    ''' <summary>
    ''' Litri is usable only for "Carburante"; choosing another item also empties it, while typed
    ''' text only disables it.
    ''' </summary>
    Private Sub TipoManutenzione_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TipoManutenzione.SelectedIndexChanged
        If TipoManutenzione.Text <> "Carburante" Then
            Litri.Enabled = False
            Litri.Text = ""
        Else
            Litri.Enabled = True
        End If
    End Sub

    Private Sub TipoManutenzione_TextChanged(sender As Object, e As EventArgs) Handles TipoManutenzione.TextChanged
        If TipoManutenzione.Text <> "Carburante" Then
            Litri.Enabled = False
        Else
            Litri.Enabled = True
        End If
    End Sub
    Private Sub LabelKmOre_MouseUp(sender As Object, e As MouseEventArgs) Handles LabelKmOre.MouseUp

        If LabelKmOre.Text = "Km" Then
            LabelKmOre.Text = "Ore"
        Else
            LabelKmOre.Text = "Km"
        End If

        ' The Km/Ore choice is stored per vehicle; for example, with Indice 7 the key is
        ' "F_SchedaAutomezzo_LabelKmOre_7".
        ScriviVarString("F_SchedaAutomezzo_LabelKmOre_" & Val(Indice.Text), LabelKmOre.Text)

    End Sub
    ''' <summary>
    ''' Unsaved changes go through VerificaModificato first, and a False result stops printing. A
    ''' vehicle must be loaded. The two globals tell the preview form which report to build, and the
    ''' form is shown without a modal wait.
    ''' </summary>
    Private Sub Stampa_Click(sender As Object, e As EventArgs) Handles Stampa.Click

        If Modificato Then
            If VerificaModificato() = False Then Exit Sub
        End If

        If Val(Indice.Text) = 0 Then
            MsgBox("Selezionare la scheda automezzo da stampare!", MsgBoxStyle.Critical)
            Codice.Focus()
            Exit Sub
        End If

        g_ReportStampa = "StampaSchedaAutomezzo"
        g_QuerySelezioneReport = ""
        Me.Cursor = Cursors.WaitCursor
        F_AnteprimaDiStampa.Show()
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "SCADENZE"
    Private Sub AbilitaScadenzaAssicurazione_CheckedChanged(sender As Object, e As EventArgs) Handles AbilitaScadenzaAssicurazione.CheckedChanged
        ' A checked box hides its covering control and exposes the expiry field; unchecking covers
        ' it again.
        If AbilitaScadenzaAssicurazione.Checked Then
            CopriScadenzaAssicurazione.Visible = False
        Else
            CopriScadenzaAssicurazione.Visible = True
        End If
    End Sub
    Private Sub AbilitaScadenzaBollo_CheckedChanged(sender As Object, e As EventArgs) Handles AbilitaScadenzaBollo.CheckedChanged
        If AbilitaScadenzaBollo.Checked Then
            CopriScadenzaBollo.Visible = False
        Else
            CopriScadenzaBollo.Visible = True
        End If
    End Sub
    Private Sub AbilitaScadenzaRevisione_CheckedChanged(sender As Object, e As EventArgs) Handles AbilitaScadenzaRevisione.CheckedChanged
        If AbilitaScadenzaRevisione.Checked Then
            CopriScadenzaRevisione.Visible = False
        Else
            CopriScadenzaRevisione.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Clicking the cover applies the same rule, so the cover can only be hidden while the box is
    ''' checked.
    ''' </summary>
    Private Sub CopriScadenzaAssicurazione_Click(sender As Object, e As EventArgs) Handles CopriScadenzaAssicurazione.Click
        If AbilitaScadenzaAssicurazione.Checked Then
            CopriScadenzaAssicurazione.Visible = False
        Else
            CopriScadenzaAssicurazione.Visible = True
        End If
    End Sub
    Private Sub CopriScadenzaBollo_Click(sender As Object, e As EventArgs) Handles CopriScadenzaBollo.Click
        If AbilitaScadenzaBollo.Checked Then
            CopriScadenzaBollo.Visible = False
        Else
            CopriScadenzaBollo.Visible = True
        End If
    End Sub
    Private Sub CopriScadenzaRevisione_Click(sender As Object, e As EventArgs) Handles CopriScadenzaRevisione.Click
        If AbilitaScadenzaRevisione.Checked Then
            CopriScadenzaRevisione.Visible = False
        Else
            CopriScadenzaRevisione.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' MouseUp fires only on user interaction, not when code sets Checked, so loading a record
    ''' doesn't mark it as modified.
    ''' </summary>
    Private Sub AbilitaScadenzaAssicurazione_MouseUp(sender As Object, e As MouseEventArgs) Handles AbilitaScadenzaAssicurazione.MouseUp
        Modificato = True
    End Sub
    Private Sub AbilitaScadenzaBollo_MouseUp(sender As Object, e As MouseEventArgs) Handles AbilitaScadenzaBollo.MouseUp
        Modificato = True
    End Sub
    Private Sub AbilitaScadenzaRevisione_MouseUp(sender As Object, e As MouseEventArgs) Handles AbilitaScadenzaRevisione.MouseUp
        Modificato = True
    End Sub
#End Region

    Private Sub Attivo_CheckedChanged(sender As Object, e As EventArgs) Handles Attivo.CheckedChanged
        ' The label text and colour show the active state.
        If Attivo.Checked = True Then
            Attivo.ForeColor = Color.Green
            Attivo.Text = "Automezzo Attivo"
        Else
            Attivo.ForeColor = Color.Maroon
            Attivo.Text = "Automezzo non Attivo"
        End If
    End Sub
    ''' <summary>
    ''' Loads every attachment whose Tipo is 'Manutenzione Automezzi Aziendali' from
    ''' ConnessioneDB_FILE, newest index first, into a local table. It then binds the table to
    ''' GrigliaAllegati and calls InserisciImmagineAllegato after binding.
    ''' </summary>
    Public Sub AggiornaGrigliaAllegati()

        Dim Lettore As MySql.Data.MySqlClient.MySqlDataReader

        Dim dt_trov As New DataTable
        Dim cmd As New MySqlCommand
        dt_trov.Columns.Add("Indice", Type.GetType("System.Int32"))
        ' Data is a string column because each value is stored already formatted as a short date.
        dt_trov.Columns.Add("Data", Type.GetType("System.String"))
        dt_trov.Columns.Add("IndiceAssociato", Type.GetType("System.String"))
        dt_trov.Columns.Add("Tipo", Type.GetType("System.String"))
        dt_trov.Columns.Add("Nome", Type.GetType("System.String"))
        dt_trov.Columns.Add("Estensione", Type.GetType("System.String"))

        Dim filtro As String = ""

        g_Comando = "Select Indice, Data, IndiceAssociato, Tipo, Nome, Estensione, Dimensione from TabellaAllegati where Tipo = 'Manutenzione Automezzi Aziendali' " &
                           "ORDER BY Indice DESC "
        cmd.CommandText = g_Comando
        cmd.Connection = ConnessioneDB_FILE
        Lettore = cmd.ExecuteReader


        If Lettore.HasRows Then

            Do While Lettore.Read()
                ' Dimensione is read but not copied; FormatDateTime uses the current culture's
                ' short date format.
                dt_trov.Rows.Add(Lettore("Indice"), FormatDateTime(Lettore("Data"), DateFormat.ShortDate), Lettore("IndiceAssociato"), Lettore("Tipo"), Lettore("Nome"), Lettore("Estensione"))
            Loop

        End If

        Lettore.Close()

        GrigliaAllegati.DataSource = dt_trov
        GrigliaAllegati.ClearSelection()

        InserisciImmagineAllegato()

    End Sub
End Class
