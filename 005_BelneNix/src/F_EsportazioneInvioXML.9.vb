' Keeps the additional reference rows in TabellaDatiAggiuntiviPA for the invoice whose index is in
' g_IndiceFatturaDaEsportareInviare, and also holds a few input helpers on the same form. The
' entry fields feed InserisciRiferimentiDocumenti_Click. It updates the row named by the hidden
' IndiceSelezionatoRiferimentoDocumenti field when that index matches a stored row, and inserts a
' new row otherwise. Clicking a grid row copies its cells back into those fields, and clicking the
' last column deletes that row. Every change runs SQL on the shared ConnessioneDB, may write a log
' entry, then clears the fields, rebuilds the grid and calls ControllaErrori, in that order. Other
' handlers move focus on Enter, show a placeholder label over the email box and save the chosen
' export folder.
Imports MySql.Data.MySqlClient
Imports System.IO
Imports System.Windows.Forms.VisualStyles.VisualStyleElement

Partial Public Class F_EsportazioneInvioXML
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes every reference row of the current invoice after a Yes/No prompt, then runs the same
    ''' clear, reload and check sequence used after single edits so the fields and grid match the
    ''' emptied table.
    ''' </summary>
    Private Sub CancellaTuttoRiferimentiDocumenti_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancellaTuttoRiferimentiDocumenti.Click

        Dim MyCommand As New MySqlCommand


        ' Answering No returns before any SQL is built, so the database and the fields stay as
        ' they were.
        If MsgBox("Attenzione, eliminare tutti i riferimenti?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub

        End If

        ' The filter is IndiceDocumento, not Indice, so every row of this invoice is removed, not
        ' only the selected one; the text goes through the shared g_Comando global.
        g_Comando = "DELETE from TabellaDatiAggiuntiviPA where IndiceDocumento = " & g_IndiceFatturaDaEsportareInviare

        MyCommand.CommandText = g_Comando
        MyCommand.Connection = ConnessioneDB
        MyCommand.ExecuteNonQuery()
        MyCommand.Dispose()

        ' Logging is skipped entirely when g_DisabilitaLogOperazioni is True.
        If g_DisabilitaLogOperazioni = False Then
            ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Cancellazione di tutti i riferimenti fattura (ID Fattura: " & g_IndiceFatturaDaEsportareInviare & ")", False)
        End If

        ' Clearing first empties the hidden selected index, so the next save starts from index 0
        ' instead of a deleted row's index; the grid is then reloaded from the database before
        ' ControllaErrori runs.
        PulisciCampiRiferimentiDocumenti()
        AggiornaGrigliaRiferimentiDocumenti(g_IndiceFatturaDaEsportareInviare)
        ControllaErrori()

        GrigliaRiferimentiDocumenti.ClearSelection()

    End Sub

    ''' <summary>
    ''' Saves the entry fields as one reference row. A number is required, and an unparsable date is
    ''' blanked and stored as Null. With no row selected, a Tipo/Numero pair already in the grid is
    ''' rejected. Otherwise a SELECT on the selected index chooses between UPDATE (after
    ''' confirmation) and INSERT. Both statements are built into g_Comando and run by one
    ''' ExecuteNonQuery after the reader is closed.
    ''' </summary>
    Private Sub InserisciRiferimentiDocumenti_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles InserisciRiferimentiDocumenti.Click

        Dim MyCommand As New MySqlCommand
        Dim MyReader As MySqlDataReader


        ' Trim makes a number made only of spaces count as empty; focus goes back to the field so
        ' the user can type it.
        If Trim(NumeroRiferimentiDocumenti.Text) = "" Then
            MsgBox("Valorizzare il numero del documento di riferimento!", MsgBoxStyle.Critical)
            NumeroRiferimentiDocumenti.Focus()
            Exit Sub
        End If


        ' An invalid date is wiped rather than rejected, so the Null branches below are taken for
        ' it.
        If IsDateCris(DataRiferimentiDocumenti.Text) = False Then
            DataRiferimentiDocumenti.Text = ""
        End If

        ' The duplicate check applies only when no row is selected (Val of the empty hidden index
        ' is 0). Example: Tipo and Numero match a grid row and the fields were just cleared, so
        ' the message appears and nothing is saved. When editing, a non-zero index skips the
        ' check. And does not short-circuit, so EsistenzaDocumentoInGrigliaRiferimenti is called
        ' every time.
        If EsistenzaDocumentoInGrigliaRiferimenti(TipoRiferimentiDocumenti.Text, NumeroRiferimentiDocumenti.Text) And Val(IndiceSelezionatoRiferimentoDocumenti.Text) = 0 Then
            MsgBox("Riferimento già presente, impossibile aggiungere!", MsgBoxStyle.Critical)
        Else

            ' Val turns an empty or non-numeric hidden index into 0, so a fresh entry queries
            ' Indice = 0, and HasRows then decides between edit and new.
            g_Comando = "Select Indice FROM TabellaDatiAggiuntiviPA where indice = " & Val(IndiceSelezionatoRiferimentoDocumenti.Text) & " "

            MyCommand.CommandText = g_Comando
            MyCommand.Connection = ConnessioneDB
            ' The reader stays open while the prompt is shown; a MySqlConnection allows only one
            ' open reader, so it must be closed before the command runs again on the same
            ' connection.
            MyReader = MyCommand.ExecuteReader()

            If MyReader.HasRows Then

                ' Answering No closes the reader and leaves the fields filled, so the user can
                ' still change them.
                If MsgBox("Attenzione modificare il riferimento selezionato?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
                    MyReader.Close()
                    Exit Sub
                Else

                    ' The UPDATE rewrites every column, including IndiceDocumento, which it sets
                    ' to the current invoice.
                    g_Comando = "UPDATE TabellaDatiAggiuntiviPA SET "
                    g_Comando = g_Comando & "IndiceDocumento = " & Val(g_IndiceFatturaDaEsportareInviare) & ", "
                    g_Comando = g_Comando & "Tipo = '" + ConvertiInStringa(Trim(TipoRiferimentiDocumenti.Text)) & "', "
                    ' DateValue is reached only when IsDateCris accepted the text; otherwise the
                    ' column is set to Null.
                    If IsDateCris(DataRiferimentiDocumenti.Text) Then
                        g_Comando = g_Comando & "Data = '" & ConvertiInDataPerDBMySQL(DateValue(DataRiferimentiDocumenti.Text)) & "', "
                    Else
                        g_Comando = g_Comando & "Data = Null, "
                    End If
                    g_Comando = g_Comando & "Numero = '" & ConvertiInStringa(Trim(NumeroRiferimentiDocumenti.Text)) & "', "
                    g_Comando = g_Comando & "CodiceCommessaConvenzione = '" & ConvertiInStringa(Trim(CodiceCommessaRiferimentiDocumenti.Text)) & "', "
                    g_Comando = g_Comando & "CodiceCUP = '" & ConvertiInStringa(Trim(CodiceCUPRiferimentiDocumenti.Text)) & "', "
                    g_Comando = g_Comando & "CodiceCIG = '" & ConvertiInStringa(Trim(CodiceCIGRiferimentiDocumenti.Text)) & "' "
                    g_Comando = g_Comando & "WHERE Indice = " & Val(IndiceSelezionatoRiferimentoDocumenti.Text) & " "

                    ' The log entry is written while the statement is only built; it is executed
                    ' after the If block.
                    If g_DisabilitaLogOperazioni = False Then
                        ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Modifica riferimento fattura (ID: " & g_IndiceFatturaDaEsportareInviare & ")", False)
                    End If

                End If


            Else
                ' The column list and the VALUES list below follow the same order: invoice index,
                ' type, date, number, then the three codes.
                g_Comando = "INSERT INTO TabellaDatiAggiuntiviPA (IndiceDocumento, Tipo, Data, Numero, CodiceCommessaConvenzione, CodiceCUP, CodiceCIG) "
                g_Comando = g_Comando & "VALUES ("
                g_Comando = g_Comando & "" & Val(g_IndiceFatturaDaEsportareInviare) & ", "
                g_Comando = g_Comando & "'" & ConvertiInStringa(Trim(TipoRiferimentiDocumenti.Text)) & "', "
                If IsDateCris(DataRiferimentiDocumenti.Text) Then
                    g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(DataRiferimentiDocumenti.Text)) & "', "
                Else
                    g_Comando = g_Comando & "Null, "
                End If
                g_Comando = g_Comando & "'" & ConvertiInStringa(Trim(NumeroRiferimentiDocumenti.Text)) & "', "
                g_Comando = g_Comando & "'" & ConvertiInStringa(Trim(CodiceCommessaRiferimentiDocumenti.Text)) & "', "
                g_Comando = g_Comando & "'" & ConvertiInStringa(Trim(CodiceCUPRiferimentiDocumenti.Text)) & "', "
                g_Comando = g_Comando & "'" & ConvertiInStringa(Trim(CodiceCIGRiferimentiDocumenti.Text)) & "' "
                g_Comando = g_Comando & ")"

                If g_DisabilitaLogOperazioni = False Then
                    ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Inserimento riferimento fattura (ID Fattura: " & g_IndiceFatturaDaEsportareInviare & ")", False)
                End If

            End If

            ' The reader must be closed here on both the update and insert paths, before
            ' ExecuteNonQuery reuses the connection.
            MyReader.Close()

            ' Single execution point for whichever statement, UPDATE or INSERT, was built above.
            MyCommand.CommandText = g_Comando
            MyCommand.Connection = ConnessioneDB
            MyCommand.ExecuteNonQuery()
            MyCommand.Dispose()

            ' Same refresh order as after deletions; focus then returns to the date field, ready
            ' for the next entry.
            PulisciCampiRiferimentiDocumenti()
            AggiornaGrigliaRiferimentiDocumenti(g_IndiceFatturaDaEsportareInviare)
            ControllaErrori()

            GrigliaRiferimentiDocumenti.ClearSelection()

            DataRiferimentiDocumenti.Focus()

        End If

    End Sub

    ''' <summary>
    ''' Enter moves to the commessa field when it is enabled; otherwise it saves straight away,
    ''' because there is no next field to move to.
    ''' </summary>
    Private Sub NumeroRiferimentiDocumenti_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NumeroRiferimentiDocumenti.KeyPress

        Select Case Asc(e.KeyChar)

            Case Keys.Enter

                If CodiceCommessaRiferimentiDocumenti.Enabled Then
                    CodiceCommessaRiferimentiDocumenti.Focus()
                Else
                    ' The click handler is called directly; it ignores both its sender and its
                    ' event arguments, so the values passed here carry no meaning.
                    InserisciRiferimentiDocumenti_Click("", AcceptButton)
                End If


        End Select

        ' Handled is True only for Enter, so other keys type normally while Enter is consumed by
        ' the box after moving focus.
        e.Handled = e.KeyChar = Chr(Keys.Enter)

    End Sub

    ''' <summary>
    ''' Part of the Enter chain commessa → CUP → CIG, following the on-screen order of the fields.
    ''' </summary>
    Private Sub CodiceCommessaRiferimentiDocumenti_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CodiceCommessaRiferimentiDocumenti.KeyPress

        Select Case Asc(e.KeyChar)

            Case Keys.Enter
                CodiceCUPRiferimentiDocumenti.Focus()

        End Select

        e.Handled = e.KeyChar = Chr(Keys.Enter)

    End Sub

    ''' <summary>
    ''' Enter moves from CUP to CIG, the last field of the chain.
    ''' </summary>
    Private Sub CodiceCUPRiferimentiDocumenti_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CodiceCUPRiferimentiDocumenti.KeyPress

        Select Case Asc(e.KeyChar)

            Case Keys.Enter
                CodiceCIGRiferimentiDocumenti.Focus()

        End Select

        e.Handled = e.KeyChar = Chr(Keys.Enter)

    End Sub

    ''' <summary>
    ''' Enter on the last field saves the row. Unlike the other fields, Handled is not set here.
    ''' </summary>
    Private Sub CodiceCIGRiferimentiDocumenti_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CodiceCIGRiferimentiDocumenti.KeyPress

        Select Case Asc(e.KeyChar)

            Case Keys.Enter
                InserisciRiferimentiDocumenti_Click("", AcceptButton)

        End Select

    End Sub

    ''' <summary>
    ''' Empties the hidden index fields too, which turns the next save into an insert.
    ''' TipoRiferimentiDocumenti is not cleared, so the chosen type carries over to the next entry.
    ''' </summary>
    Sub PulisciCampiRiferimentiDocumenti()

        IndiceSelezionatoRiferimentoDocumenti.Text = ""
        IndiceDocumentoRiferimentoDocumenti.Text = ""
        DataRiferimentiDocumenti.Text = ""
        NumeroRiferimentiDocumenti.Text = ""
        CodiceCommessaRiferimentiDocumenti.Text = ""
        CodiceCUPRiferimentiDocumenti.Text = ""
        CodiceCIGRiferimentiDocumenti.Text = ""

        GrigliaRiferimentiDocumenti.ClearSelection()

    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch. It unbinds the grid, drops the old columns, defines nine
    ''' columns by hand and binds them to the query's DefaultView. The fixed positions matter: the
    ''' Click handler reads cells 0–7 and treats column 8 as delete. A load error is shown in a
    ''' message box, and the code after the Try still runs.
    ''' </summary>
    Sub AggiornaGrigliaRiferimentiDocumenti(ByVal IndiceDocumentoTMP As Long)

        ' The grid is hidden while it is rebuilt and shown again at the end of the method.
        GrigliaRiferimentiDocumenti.Visible = False
        GrigliaRiferimentiDocumenti.DataSource = Nothing
        GrigliaRiferimentiDocumenti.RowCount = 1
        GrigliaRiferimentiDocumenti.CurrentCell = Nothing
        ' Resetting to zero columns removes those inserted by the previous call, since each call
        ' inserts a fresh set.
        GrigliaRiferimentiDocumenti.ColumnCount = 0
        GrigliaRiferimentiDocumenti.Refresh()
        ' With AutoGenerateColumns off, binding shows only the columns defined below, even though
        ' SELECT * returns the whole row.
        GrigliaRiferimentiDocumenti.AutoGenerateColumns = False

        ' ORDER BY Tipo sets the row order the user sees; sorting is disabled later so that order
        ' is kept.
        Dim ComandoGriglia As String = "Select * From TabellaDatiAggiuntiviPA where IndiceDocumento = " & IndiceDocumentoTMP & " ORDER BY Tipo "


        Try
            Dim MyDataSet As New DataSet
            Dim MyDataAdapter As MySqlDataAdapter

            MyDataAdapter = New MySqlDataAdapter(ComandoGriglia, ConnessioneDB)
            MyDataAdapter.Fill(MyDataSet, "TabellaDatiAggiuntiviPA")

            'Define Indice field column
            Dim Campo1Column As New DataGridViewTextBoxColumn()
            Campo1Column.DataPropertyName = "Indice"
            Campo1Column.HeaderText = "Indice"
            Campo1Column.Name = "Indice"

            Dim Campo2Column As New DataGridViewTextBoxColumn()
            Campo2Column.DataPropertyName = "IndiceDocumento"
            Campo2Column.HeaderText = "IndiceDocumento"
            Campo2Column.Name = "IndiceDocumento"

            Dim Campo3Column As New DataGridViewTextBoxColumn()
            Campo3Column.DataPropertyName = "Tipo"
            Campo3Column.HeaderText = "Tipo"
            Campo3Column.Name = "Tipo"
            ' Column widths copy the widths of the matching entry boxes, so each column lines up
            ' with its field.
            Campo3Column.Width = TipoRiferimentiDocumenti.Width

            Dim Campo4Column As New DataGridViewTextBoxColumn()
            Campo4Column.DataPropertyName = "Data"
            Campo4Column.HeaderText = "Data"
            Campo4Column.Name = "Data"
            Campo4Column.Width = DataRiferimentiDocumenti.Width
            Campo4Column.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            Dim Campo5Column As New DataGridViewTextBoxColumn()
            Campo5Column.DataPropertyName = "Numero"
            Campo5Column.HeaderText = "N°"
            Campo5Column.Name = "Numero"
            ' Width is an Integer, so the sum is rounded: a 100-pixel box gives 100.6, which is
            ' stored as 101.
            Campo5Column.Width = NumeroRiferimentiDocumenti.Width + 0.6

            Dim Campo6Column As New DataGridViewTextBoxColumn()
            Campo6Column.DataPropertyName = "CodiceCommessaConvenzione"
            Campo6Column.HeaderText = "Codice Commessa/Convenzione"
            Campo6Column.Name = "CodiceCommessaConvenzione"
            Campo6Column.Width = CodiceCommessaRiferimentiDocumenti.Width + 0.6

            Dim Campo7Column As New DataGridViewTextBoxColumn()
            Campo7Column.DataPropertyName = "CodiceCUP"
            Campo7Column.HeaderText = "CUP"
            Campo7Column.Name = "CodiceCUP"
            Campo7Column.Width = CodiceCUPRiferimentiDocumenti.Width + 0.6

            Dim Campo8Column As New DataGridViewTextBoxColumn()
            Campo8Column.DataPropertyName = "CodiceCIG"
            Campo8Column.HeaderText = "CIG"
            Campo8Column.Name = "CodiceCIG"
            Campo8Column.Width = CodiceCIGRiferimentiDocumenti.Width

            ' Unbound image column that shows PulsantePerImmagine's image on every row; it becomes
            ' index 8, the delete column used by the mouse-move and click handlers.
            Dim CancellaColumn As New DataGridViewImageColumn()
            CancellaColumn.Image = PulsantePerImmagine.Image
            CancellaColumn.DataPropertyName = ""
            CancellaColumn.HeaderText = ""
            CancellaColumn.Name = ""
            CancellaColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            CancellaColumn.Width = CancellaTuttoRiferimentiDocumenti.Width

            'add new columns
            GrigliaRiferimentiDocumenti.Columns.Insert(0, Campo1Column)
            GrigliaRiferimentiDocumenti.Columns.Insert(1, Campo2Column)
            GrigliaRiferimentiDocumenti.Columns.Insert(2, Campo3Column)
            GrigliaRiferimentiDocumenti.Columns.Insert(3, Campo4Column)
            GrigliaRiferimentiDocumenti.Columns.Insert(4, Campo5Column)
            GrigliaRiferimentiDocumenti.Columns.Insert(5, Campo6Column)
            GrigliaRiferimentiDocumenti.Columns.Insert(6, Campo7Column)
            GrigliaRiferimentiDocumenti.Columns.Insert(7, Campo8Column)
            GrigliaRiferimentiDocumenti.Columns.Insert(8, CancellaColumn)
            'set DataSource of DataGridView to the DataView
            GrigliaRiferimentiDocumenti.DataSource = MyDataSet.Tables("TabellaDatiAggiuntiviPA").DefaultView
            ' Mono adds the bound rows without RowsAdded, which sets the associations button on Windows.
            AbilitaDisabilitaPulsanteAssociazioni()


        Catch ex As Exception
            ' The exception text is shown and the method goes on, so the grid is still made
            ' visible.
            MessageBox.Show(ex.Message)
        Finally
        End Try

        ' Indice and IndiceDocumento stay in the grid so the Click handler can read them, but the
        ' user does not see them.
        GrigliaRiferimentiDocumenti.Columns(0).Visible = False
        GrigliaRiferimentiDocumenti.Columns(1).Visible = False

        ' Every column is made not sortable, so the displayed order stays the query order.
        For z = 0 To GrigliaRiferimentiDocumenti.ColumnCount - 1

            GrigliaRiferimentiDocumenti.Columns(z).SortMode = DataGridViewColumnSortMode.NotSortable

        Next

        GrigliaRiferimentiDocumenti.Visible = True
        GrigliaRiferimentiDocumenti.ClearSelection()

    End Sub

    ''' <summary>
    ''' Restores the normal cursor whenever the pointer leaves a cell.
    ''' </summary>
    Private Sub GrigliaRiferimentiDocumenti_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GrigliaRiferimentiDocumenti.CellMouseLeave

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' The hand cursor appears only over column 8, the delete image column.
    ''' </summary>
    Private Sub GrigliaRiferimentiDocumenti_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GrigliaRiferimentiDocumenti.CellMouseMove

        If e.ColumnIndex = 8 Then
            Me.Cursor = Cursors.Hand
        Else
            Me.Cursor = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' Copies the clicked row into the entry fields, then deletes it if the click was on column 8.
    ''' On Error Resume Next skips lines that fail, for example when CurrentRow is Nothing. Values
    ''' come from FormattedValue, so the date arrives as the text the grid displays.
    ''' </summary>
    Private Sub GrigliaRiferimentiDocumenti_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrigliaRiferimentiDocumenti.Click

        On Error Resume Next

        ' NoGrigliaClick is set after a deletion and cleared by MouseDown, so only a Click that
        ' comes without a mouse press is stopped here; it just clears the selection.
        If NoGrigliaClick = True Then
            GrigliaRiferimentiDocumenti.ClearSelection()
            Exit Sub
        End If

        IndiceSelezionatoRiferimentoDocumenti.Text = (GrigliaRiferimentiDocumenti.Rows(GrigliaRiferimentiDocumenti.CurrentRow.Index).Cells(0).FormattedValue)
        IndiceDocumentoRiferimentoDocumenti.Text = (GrigliaRiferimentiDocumenti.Rows(GrigliaRiferimentiDocumenti.CurrentRow.Index).Cells(1).FormattedValue)
        TipoRiferimentiDocumenti.Text = (GrigliaRiferimentiDocumenti.Rows(GrigliaRiferimentiDocumenti.CurrentRow.Index).Cells(2).FormattedValue)
        DataRiferimentiDocumenti.Text = (GrigliaRiferimentiDocumenti.Rows(GrigliaRiferimentiDocumenti.CurrentRow.Index).Cells(3).FormattedValue)
        NumeroRiferimentiDocumenti.Text = (GrigliaRiferimentiDocumenti.Rows(GrigliaRiferimentiDocumenti.CurrentRow.Index).Cells(4).FormattedValue)
        CodiceCommessaRiferimentiDocumenti.Text = (GrigliaRiferimentiDocumenti.Rows(GrigliaRiferimentiDocumenti.CurrentRow.Index).Cells(5).FormattedValue)
        CodiceCUPRiferimentiDocumenti.Text = (GrigliaRiferimentiDocumenti.Rows(GrigliaRiferimentiDocumenti.CurrentRow.Index).Cells(6).FormattedValue)
        CodiceCIGRiferimentiDocumenti.Text = (GrigliaRiferimentiDocumenti.Rows(GrigliaRiferimentiDocumenti.CurrentRow.Index).Cells(7).FormattedValue)

        NoGrigliaClick = False

        ' CurrentCellAddress.X is the column index. The fields were filled first, so
        ' CancellaRiferimentoDocumento finds the clicked row's Indice in the hidden field.
        Select Case GrigliaRiferimentiDocumenti.CurrentCellAddress.X
            Case 8
                CancellaRiferimentoDocumento()
                NoGrigliaClick = True
        End Select

        ' ControllaErrori runs after every loading click, whether or not a delete happened.
        ControllaErrori()

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Each mouse press clears the flag, so a real mouse click always loads the row.
    ''' </summary>
    Private Sub GrigliaRiferimentiDocumenti_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GrigliaRiferimentiDocumenti.MouseDown

        NoGrigliaClick = False

    End Sub

    ''' <summary>
    ''' A change in the number of rows re-evaluates the associations button, which also closes the
    ''' associations form.
    ''' </summary>
    Private Sub GrigliaRiferimentiDocumenti_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles GrigliaRiferimentiDocumenti.RowsAdded

        AbilitaDisabilitaPulsanteAssociazioni()

    End Sub

    ''' <summary>
    ''' Escape clears the fields and the selection, so the next save becomes an insert.
    ''' </summary>
    Private Sub GrigliaRiferimentiDocumenti_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles GrigliaRiferimentiDocumenti.KeyPress

        Select Case Asc(e.KeyChar)

            Case Keys.Escape
                PulisciCampiRiferimentiDocumenti()

        End Select

    End Sub

    ''' <summary>
    ''' Row removals trigger the same button update as additions.
    ''' </summary>
    Private Sub GrigliaRiferimentiDocumenti_RowsRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles GrigliaRiferimentiDocumenti.RowsRemoved

        AbilitaDisabilitaPulsanteAssociazioni()

    End Sub

    ''' <summary>
    ''' Enter normalizes the date text with ConvertiInDataSenzaMsgbox, blanks it if it is still
    ''' invalid, then moves to the number field.
    ''' </summary>
    Private Sub DataRiferimentiDocumenti_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataRiferimentiDocumenti.KeyPress

        Select Case Asc(e.KeyChar)

            Case Keys.Enter
                DataRiferimentiDocumenti.Text = ConvertiInDataSenzaMsgbox(DataRiferimentiDocumenti.Text)
                If IsDateCris(DataRiferimentiDocumenti.Text) = False Then
                    DataRiferimentiDocumenti.Text = ""
                End If
                NumeroRiferimentiDocumenti.Focus()

        End Select

        e.Handled = e.KeyChar = Chr(Keys.Enter)

    End Sub

    ''' <summary>
    ''' The current text is handed to the calendar through the global g_DataSelezionata; the result
    ''' is copied back only when it is not empty. Errors from the dialog are skipped.
    ''' </summary>
    Private Sub DataRiferimentiDocumenti_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataRiferimentiDocumenti.DoubleClick

        On Error Resume Next
        g_DataSelezionata = DataRiferimentiDocumenti.Text
        F_Calendario.ShowDialog()

        If g_DataSelezionata <> "" Then
            DataRiferimentiDocumenti.Text = g_DataSelezionata
        End If

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Applies the same normalization as Enter, so leaving the field with the mouse also cleans the
    ''' date.
    ''' </summary>
    Private Sub DataRiferimentiDocumenti_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataRiferimentiDocumenti.LostFocus

        DataRiferimentiDocumenti.Text = ConvertiInDataSenzaMsgbox(DataRiferimentiDocumenti.Text)

        If IsDateCris(DataRiferimentiDocumenti.Text) = False Then
            DataRiferimentiDocumenti.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' The label acts as a placeholder drawn over the email box; clicking it hides it and moves
    ''' focus to the box.
    ''' </summary>
    Private Sub LabelEmailCortesia_Click(sender As Object, e As EventArgs) Handles LabelEmailCortesia.Click
        LabelEmailCortesia.Visible = False
        EmailPresaVisione.Focus()
    End Sub

    ''' <summary>
    ''' Selecting all existing text on focus means typing replaces it.
    ''' </summary>
    Private Sub EmailPresaVisione_GotFocus(sender As Object, e As EventArgs) Handles EmailPresaVisione.GotFocus

        LabelEmailCortesia.Visible = False

        If EmailPresaVisione.Text <> "" Then
            EmailPresaVisione.SelectAll()
        End If

    End Sub

    ''' <summary>
    ''' The placeholder is shown again only when the box is left empty.
    ''' </summary>
    Private Sub EmailPresaVisione_LostFocus(sender As Object, e As EventArgs) Handles EmailPresaVisione.LostFocus

        If EmailPresaVisione.Text = "" Then
            LabelEmailCortesia.Visible = True
        Else
            LabelEmailCortesia.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Also covers text changed by code: the placeholder shows only when the box is empty and does
    ''' not have focus.
    ''' </summary>
    Private Sub EmailPresaVisione_TextChanged(sender As Object, e As EventArgs) Handles EmailPresaVisione.TextChanged

        If EmailPresaVisione.Text = "" And EmailPresaVisione.Focused = False Then
            LabelEmailCortesia.Visible = True
        Else
            LabelEmailCortesia.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Enables ApriAssociazioni when the grid has any row. It then closes
    ''' F_AssociazioneDocumentiFatturaPA on every call, ignoring errors from ChiudiForm, so each
    ''' change in grid rows closes that form.
    ''' </summary>
    Sub AbilitaDisabilitaPulsanteAssociazioni()

        Dim Attivita As Boolean = False

        If GrigliaRiferimentiDocumenti.RowCount > 0 Then
            Attivita = True
        End If

        If Attivita = True Then
            ApriAssociazioni.Enabled = True
        Else
            ApriAssociazioni.Enabled = False
        End If

        On Error Resume Next
        ChiudiForm(F_AssociazioneDocumentiFatturaPA)
        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Scans the rows and returns True at the first selected one; an empty grid or a grid with no
    ''' selection returns False.
    ''' </summary>
    Function ControllaSeEsisteUnaRigaSelezionata() As Boolean

        Dim Indice As Integer
        ControllaSeEsisteUnaRigaSelezionata = False

        If GrigliaRiferimentiDocumenti.RowCount > 0 Then
            For Indice = 0 To GrigliaRiferimentiDocumenti.RowCount - 1
                If GrigliaRiferimentiDocumenti.Rows(Indice).Selected = True Then
                    ControllaSeEsisteUnaRigaSelezionata = True
                    Exit For
                End If
            Next
        End If

    End Function

    ''' <summary>
    ''' Deletes the single row whose Indice is in the hidden field. An empty or zero index exits
    ''' silently, and answering No clears the fields. The log message carries the invoice ID, not
    ''' the row's Indice.
    ''' </summary>
    Sub CancellaRiferimentoDocumento()

        Dim MyCommand As New MySqlCommand


        ' Val of an empty or non-numeric index is 0, which means no row is selected, so nothing is
        ' asked or deleted.
        If Val(IndiceSelezionatoRiferimentoDocumenti.Text) = 0 Then
            Exit Sub
        End If

        If MsgBox("Attenzione, eliminare il riferimento selezionato?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            PulisciCampiRiferimentiDocumenti()
            Exit Sub
        End If

        ' This deletion is keyed by the row's Indice, unlike the delete-all handler, which filters
        ' on IndiceDocumento.
        g_Comando = "DELETE from TabellaDatiAggiuntiviPA where Indice = " & Val(IndiceSelezionatoRiferimentoDocumenti.Text)

        MyCommand.CommandText = g_Comando
        MyCommand.Connection = ConnessioneDB
        MyCommand.ExecuteNonQuery()
        MyCommand.Dispose()

        If g_DisabilitaLogOperazioni = False Then
            ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Cancellazione riferimento fattura (ID Fattura: " & g_IndiceFatturaDaEsportareInviare & ")", False)
        End If

        ' Same clear, reload and check order as the other changes, so the grid reflects the
        ' deletion.
        PulisciCampiRiferimentiDocumenti()
        AggiornaGrigliaRiferimentiDocumenti(g_IndiceFatturaDaEsportareInviare)
        ControllaErrori()

        GrigliaRiferimentiDocumenti.ClearSelection()

    End Sub

    ''' <summary>
    ''' When checked, the email box takes the back color of CodiceDestinatarioTrasmissione; when
    ''' unchecked, it goes back to white.
    ''' </summary>
    Private Sub InviaEmailPerVisione_CheckedChanged(sender As Object, e As EventArgs) Handles InviaEmailPerVisione.CheckedChanged

        If InviaEmailPerVisione.Checked Then
            EmailPresaVisione.BackColor = CodiceDestinatarioTrasmissione.BackColor
        Else
            EmailPresaVisione.BackColor = Color.White
        End If

    End Sub

    Private Sub SelezionaPercorso_Click(sender As Object, e As EventArgs) Handles SelezionaPercorso.Click

        ' With the new-folder button hidden, only existing folders can be picked in the dialog.
        FolderBrowserDialog1.ShowNewFolderButton = False

        ' The dialog opens at the current path if that folder exists, otherwise at the Desktop.
        If System.IO.Directory.Exists(Trim(PercorsoFile.Text)) Then
            FolderBrowserDialog1.SelectedPath = Trim(PercorsoFile.Text)
        Else
            FolderBrowserDialog1.SelectedPath = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        End If

        FolderBrowserDialog1.ShowDialog()

        ' A non-empty SelectedPath is written to the field and saved under the key
        ' F_EsportazioneXML_PercorsoFile through ScriviVarString.
        If FolderBrowserDialog1.SelectedPath <> "" Then
            PercorsoFile.Text = FolderBrowserDialog1.SelectedPath
            ScriviVarString("F_EsportazioneXML_PercorsoFile", PercorsoFile.Text)
        End If

    End Sub
End Class
