' Maintains TabellaDicitureDocumenti, the table of codes that stand for a fixed text typed into
' document rows, through a grid and entry fields. AggiornaGriglia rebuilds the fixed columns and
' binds them to a fresh query. A row click or a selection copies the row into Codice, Dicitura and
' Attiva. Inserisci_Click, Cancella and CancellaTutto_Click write to the database, then reload the
' grid and the shared dataset of the same name. A save is refused when the code belongs to another
' dicitura or to a warehouse article. The header sort the user picks is stored and reapplied on
' the next rebuild.
Imports MySql.Data.MySqlClient

Public Class F_TabellaDiciture

    ''' <summary>
    ''' Set after a delete from the image column, so the next click raised by the grid reload only
    ''' clears the selection. MouseDown resets it.
    ''' </summary>
    Private NoGrigliaClick As Boolean

    Private Sub F_TabellaDiciture_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' F_AnteprimaDiStampa is closed along with this window, and On Error Resume Next keeps any
        ' error there from blocking the close.
        On Error Resume Next

        F_AnteprimaDiStampa.Close()

        On Error GoTo 0
    End Sub

    Private Sub F_TabellaDiciture_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        If g_IconaFormImposta Then
            Me.Icon = g_IconaForm
        End If

        Me.Text = "BelneNix    -    Tabella Diciture"

        Dim toolTip1 As New ToolTip()
        toolTip1.SetToolTip(Me.CancellaTutto, "Cancella tutte le diciture")
        toolTip1.SetToolTip(Me.Codice, "Codice da digitare nelle righe dei documenti per inserire la dicitura")

        Griglia.DefaultCellStyle.Font = New Font("Arial", 9.0, FontStyle.Regular)
        Griglia.DefaultCellStyle.ForeColor = Color.Black
        CaselleDiControlloGriglia(Griglia)

        ' The grid is built after the style setup, so the new columns show with that font and
        ' colour.
        AggiornaGriglia()

        Codice.Focus()

    End Sub

    ''' <summary>
    ''' Rebuilds the grid completely on each call, so the column order created here is the one every
    ''' handler below relies on. The grid stays hidden until the saved sort has been reapplied.
    ''' </summary>
    Sub AggiornaGriglia()
        Dim comm As String

        Griglia.Visible = False

        ' The old binding has to go before rows and columns can be reset by hand.
        Griglia.DataSource = Nothing

        Griglia.RowCount = 1
        ' Without a current cell the columns can go (Mono moves the current cell while removing
        ' a column and fails on the hidden ones).
        Griglia.CurrentCell = Nothing
        Griglia.ColumnCount = 0
        Griglia.Refresh()

        ' Only the five columns built here appear, instead of one for each field of Select *.
        Griglia.AutoGenerateColumns = False

        comm = "Select * From TabellaDicitureDocumenti"
        Try

            Dim dataset As New DataSet
            Dim data As New MySqlDataAdapter(comm, ConnessioneDB)

            data.Fill(dataset, "TabellaDicitureDocumenti")

            Dim Indice As New DataGridViewTextBoxColumn
            Indice.DataPropertyName = "Indice"
            Indice.HeaderText = "Indice"
            Indice.Name = "Indice"

            ' Grid columns are one pixel wider than the entry field above them, and the checkbox
            ' column three pixels wider, so they line up with Codice, Dicitura and Attiva.
            ' Example: a 300-pixel Dicitura box gives a 301-pixel column.
            Dim DaModificare As Integer = 1

            Dim CodiceDataGriditem As New DataGridViewTextBoxColumn
            CodiceDataGriditem.DataPropertyName = "Codice"
            CodiceDataGriditem.HeaderText = "Codice"
            CodiceDataGriditem.Name = "Codice"
            CodiceDataGriditem.Width = Codice.Width + DaModificare

            Dim DicituraDataGriditem As New DataGridViewTextBoxColumn
            DicituraDataGriditem.DataPropertyName = "Dicitura"
            DicituraDataGriditem.HeaderText = "Dicitura"
            DicituraDataGriditem.Name = "Dicitura"
            DicituraDataGriditem.Width = Dicitura.Width + DaModificare

            Dim Attiva As New DataGridViewCheckBoxColumn
            Attiva.DataPropertyName = "Attiva"
            Attiva.HeaderText = "Attiva"
            Attiva.Name = "Attiva"
            Attiva.DefaultCellStyle.BackColor = Color.LightYellow
            Attiva.Width = Me.Attiva.Width + DaModificare + 2

            Dim BottoneDataGriditem As New DataGridViewImageColumn
            BottoneDataGriditem.Image = PulsantePerImmagine.Image
            BottoneDataGriditem.DataPropertyName = ""
            BottoneDataGriditem.HeaderText = ""
            BottoneDataGriditem.Name = ""
            BottoneDataGriditem.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            BottoneDataGriditem.Width = Me.CancellaTutto.Width + DaModificare
            ' The delete image column stretches over the width the other columns leave.
            BottoneDataGriditem.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            ' Fixed positions read by number in the handlers below: 0 Indice (hidden), 1 Codice,
            ' 2 Dicitura, 3 Attiva, 4 the delete image.
            Griglia.Columns.Insert(0, Indice)
            Griglia.Columns.Insert(1, CodiceDataGriditem)
            Griglia.Columns.Insert(2, DicituraDataGriditem)
            Griglia.Columns.Insert(3, Attiva)
            Griglia.Columns.Insert(4, BottoneDataGriditem)

            ' Binding the DefaultView lets the grid sort the rows itself without a new query.
            Griglia.DataSource = dataset.Tables("TabellaDicitureDocumenti").DefaultView

        Catch ex As Exception
            ' Errors from the query are only shown; the steps after End Try still run.
            MessageBox.Show(ex.Message)
        Finally


        End Try

        'Indice
        Griglia.Columns(0).Visible = False

        ' The Attiva checkbox and the delete image do not sort on a header click.
        Griglia.Columns(3).SortMode = DataGridViewColumnSortMode.NotSortable
        Griglia.Columns(4).SortMode = DataGridViewColumnSortMode.NotSortable

        ' Reapplies the sort stored by SalvaOrdinamentoGriglia, read back through
        ' CaricaOrdinamentoGriglia as a column number and a direction, where 0 is ascending and 1
        ' is descending.
        Griglia.Sort(Griglia.Columns(CaricaOrdinamentoGriglia(Me.Name, Griglia.Name, "Colonna")), CaricaOrdinamentoGriglia(Me.Name, Griglia.Name, "Ordinamento"))

        Griglia.Visible = True

        ' The grid starts with no row selected, so the form opens in insert mode.
        Griglia.ClearSelection()
    End Sub

    ''' <summary>
    ''' Puts the form back in insert mode. Clearing IndiceSelezione raises
    ''' IndiceSelezione_TextChanged, which relabels the button and drops the grid selection. Attiva
    ''' returns to checked for a new dicitura.
    ''' </summary>
    Sub PulisciCampi()
        On Error Resume Next

        IndiceSelezione.Text = ""

        Codice.Text = ""
        Dicitura.Text = ""

        Attiva.Checked = True

        Griglia.ClearSelection()

        Codice.Focus()

        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Loads the current row into the fields, setting IndiceSelezione first so the form switches to
    ''' edit mode. A click on column 4 then deletes that row through Cancella and sets
    ''' NoGrigliaClick. Under On Error Resume Next, the rest still runs if one copy fails.
    ''' </summary>
    Private Sub Griglia_Click(sender As Object, e As System.EventArgs) Handles Griglia.Click
        On Error Resume Next

        ' Skips when nothing is selected or when the columns are gone, as during AggiornaGriglia.
        If Griglia.SelectedRows.Count = 0 Or Griglia.ColumnCount <= 1 Then
            Exit Sub
        End If

        If NoGrigliaClick Then
            Griglia.ClearSelection() : Exit Sub
        End If

        IndiceSelezione.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(0).FormattedValue
        Codice.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(1).FormattedValue
        Dicitura.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(2).FormattedValue

        ' The checkbox cell's raw Value feeds Checked, not its formatted text.
        Attiva.Checked = Griglia.Rows(Griglia.CurrentRow.Index).Cells(3).Value

        NoGrigliaClick = False

        Dim PuntoCella As Point
        PuntoCella = Griglia.CurrentCellAddress
        If PuntoCella.X = 4 Then
            Cancella()
            NoGrigliaClick = True
            Exit Sub
        End If

        On Error GoTo 0
    End Sub

    Private Sub Griglia_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Griglia.CellMouseLeave
        Cursor = Cursors.Default
    End Sub

    Private Sub Griglia_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Griglia.CellMouseMove
        ' The hand cursor appears only over the delete image column.
        If e.ColumnIndex = 4 Then
            Cursor = Cursors.Hand
        Else
            Cursor = Cursors.Default
        End If
    End Sub

    Private Sub Griglia_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Griglia.MouseDown
        NoGrigliaClick = False
    End Sub

    Private Sub Griglia_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Griglia.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' Esc in the grid drops the loaded row and clears the fields.
        If KeyAscii = 27 Then PulisciCampi()
    End Sub

    Private Sub Griglia_SelectionChanged(sender As Object, e As System.EventArgs) Handles Griglia.SelectionChanged
        ' Selection made with the keyboard or by code loads the row too. A selected row hands a
        ' call to Griglia_Click to ClickDaSelezione, and Griglia_Click ignores its arguments. No
        ' selection clears the fields unless SelezioneInSpostamento reports the selection as
        ' moving.
        If Griglia.SelectedRows.Count > 0 Then
            ClickDaSelezione(Griglia, Sub() Griglia_Click("", AcceptButton))
        ElseIf Not SelezioneInSpostamento(Griglia) Then
            PulisciCampi()
        End If
    End Sub

    Private Sub Griglia_KeyDown(sender As Object, e As KeyEventArgs) Handles Griglia.KeyDown
        ' Enter is suppressed so the grid stays on the row. Delete asks to remove the dicitura
        ' currently loaded in the fields.
        If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True
        If e.KeyCode = Keys.Delete Then Cancella()
    End Sub

    Private Sub Griglia_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles Griglia.ColumnHeaderMouseClick
        ' Clears the fields and the selection, then stores the grid's sort for the next rebuild.
        PulisciCampi()
        SalvaOrdinamentoGriglia(Me.Name, Griglia.Name, e.ColumnIndex)
    End Sub
    ''' <summary>
    ''' Updates or inserts one TabellaOrdinamentoGriglia row per form and grid. Colonna is the
    ''' grid's SortedColumn index, NomeColonnaDB is the clicked column's DataPropertyName, and
    ''' Ordinamento is SortOrder minus 1, which turns Ascending (1) and Descending (2) into 0 and 1.
    ''' Example: Dicitura sorted ascending stores Colonna 2, 'Dicitura' and 0.
    ''' </summary>
    Sub SalvaOrdinamentoGriglia(ByVal NomeForm As String, ByVal NomeGriglia As String, ByVal NumeroColonnaCliccata As Integer)
        Dim Cmd As New MySqlCommand
        Dim Rs As MySqlDataReader

        g_Comando = "Select Indice from TabellaOrdinamentoGriglia WHERE Form = '" & ConvertiInStringa(NomeForm) & "' and Griglia = '" & ConvertiInStringa(NomeGriglia) & "'"
        Cmd.CommandText = g_Comando

        Cmd.Connection = ConnessioneDB
        Rs = Cmd.ExecuteReader

        Rs.Read()

        ' HasRows tells whether a matching row exists, independently of the Read above.
        If Rs.HasRows = False Then
            g_Comando = "INSERT INTO TabellaOrdinamentoGriglia (Form,Griglia,Colonna,NomeColonnaDB,Ordinamento) "
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "'" & ConvertiInStringa(NomeForm) & "',"
            g_Comando = g_Comando & "'" & ConvertiInStringa(NomeGriglia) & "',"
            g_Comando = g_Comando & "" & Val(Griglia.Columns(NumeroColonnaCliccata).DataGridView.SortedColumn.Index) & ","
            g_Comando = g_Comando & "'" & ConvertiInStringa(Griglia.Columns(NumeroColonnaCliccata).DataPropertyName) & "',"
            g_Comando = g_Comando & "" & Val(Griglia.Columns(NumeroColonnaCliccata).DataGridView.SortOrder) - 1 & ""
            g_Comando = g_Comando & ")"
        Else
            g_Comando = "UPDATE TabellaOrdinamentoGriglia SET "
            g_Comando = g_Comando & "Form = '" & ConvertiInStringa(NomeForm) & "', "
            g_Comando = g_Comando & "Griglia = '" & ConvertiInStringa(NomeGriglia) & "', "
            g_Comando = g_Comando & "Colonna = " & Val(Griglia.Columns(NumeroColonnaCliccata).DataGridView.SortedColumn.Index) & ", "
            g_Comando = g_Comando & "NomeColonnaDB = '" & ConvertiInStringa(Griglia.Columns(NumeroColonnaCliccata).DataPropertyName) & "', "
            g_Comando = g_Comando & "Ordinamento = " & Val(Griglia.Columns(NumeroColonnaCliccata).DataGridView.SortOrder) - 1 & " "
            g_Comando = g_Comando & "WHERE Form = '" & ConvertiInStringa(NomeForm) & "' and Griglia = '" & ConvertiInStringa(NomeGriglia) & "'"
        End If

        ' The reader is closed before the connection runs the next command.
        Rs.Close()

        Cmd.CommandText = g_Comando

        Cmd.Connection = ConnessioneDB
        Cmd.ExecuteNonQuery()

        Cmd.Dispose()
    End Sub

    Private Sub Codice_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Codice.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' Enter moves from Codice to Dicitura, and in Dicitura it saves; Esc clears the form.
        ' Marking Enter as handled keeps the key from reaching the text box.
        If KeyAscii = 13 Then Dicitura.Focus()
        If KeyAscii = 27 Then PulisciCampi()

        e.Handled = Convert.ToInt32(e.KeyChar) = 13
    End Sub

    Private Sub Dicitura_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Dicitura.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 13 Then Inserisci_Click("", AcceptButton)
        If KeyAscii = 27 Then PulisciCampi()

        e.Handled = Convert.ToInt32(e.KeyChar) = 13
    End Sub

    Private Sub Inserisci_Click(sender As Object, e As System.EventArgs) Handles Inserisci.Click
        Dim Cmd As New MySqlCommand
        Dim Rs As MySqlDataReader

        ' When the licence type has the value tested here, the save is refused before any check or
        ' query.
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If Trim(Codice.Text) = "" Then
            MsgBox("Attenzione il codice della dicitura deve essere valorizzato!", MsgBoxStyle.Critical)
            Codice.Focus()
            Exit Sub
        End If

        If Trim(Dicitura.Text) = "" Then
            MsgBox("Attenzione inserire la dicitura!", MsgBoxStyle.Critical)
            Dicitura.Focus()
            Exit Sub
        End If

        ' A code typed in a document row is first looked up among the diciture, so it must not
        ' also be an article code (F_SchedaArticolo refuses the opposite case).
        If TrovaIndiceArticoloDaCodice(Codice.Text) <> 0 Then
            MsgBox("Attenzione esiste già un articolo in magazzino con questo codice: """ & Codice.Text & """." & Chr(13) & "Impossibile memorizzare!", MsgBoxStyle.Critical)
            Codice.Focus()
            Exit Sub
        End If

        ' Stops when another dicitura already has this code. An edit that keeps its own code
        ' passes, since EsistenzaCodice skips the matching Indice.
        If EsistenzaCodice(Val(IndiceSelezione.Text), Codice.Text) Then Exit Sub

        ' A blank IndiceSelezione gives Val 0, so unless a row has Indice 0 the lookup is empty
        ' and the Else branch inserts.
        g_Comando = "Select Indice FROM TabellaDicitureDocumenti where indice = " & Val(IndiceSelezione.Text) & " "
        Cmd.CommandText = g_Comando

        Cmd.Connection = ConnessioneDB
        Rs = Cmd.ExecuteReader

        If Rs.HasRows Then
            If MsgBox("Attenzione modificare la dicitura selezionata?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                ' The reader is still open, so it is closed before leaving.
                Rs.Close()
                Exit Sub
            Else
                g_Comando = "UPDATE TabellaDicitureDocumenti SET "
                ' The code is trimmed both here and in EsistenzaCodice, so a code typed with
                ' surrounding spaces is checked and stored without them.
                g_Comando = g_Comando & "Codice = '" & ConvertiInStringa(Trim(Codice.Text)) & "', "
                g_Comando = g_Comando & "Dicitura = '" & ConvertiInStringa(Dicitura.Text) & "', "
                ' CheckState.GetHashCode returns the enum's integer, so a checked box writes 1 and
                ' an unchecked one writes 0.
                g_Comando = g_Comando & "Attiva = " & Attiva.CheckState.GetHashCode & " "
                g_Comando = g_Comando & "WHERE Indice = " & Val(IndiceSelezione.Text) & "; "

                If Not g_DisabilitaLogOperazioni Then ScriviLog(g_Utente, My.Computer.Name, Now, "Modifica dicitura (" & Codice.Text & ")", False)
            End If
        Else
            g_Comando = "INSERT INTO TabellaDicitureDocumenti (Codice, Dicitura, Attiva) "
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "'" & ConvertiInStringa(Trim(Codice.Text)) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Dicitura.Text) & "', "
            g_Comando = g_Comando & "" & Attiva.CheckState.GetHashCode & " "
            g_Comando = g_Comando & ");"

            If Not g_DisabilitaLogOperazioni Then ScriviLog(g_Utente, My.Computer.Name, Now, "Creazione dicitura (" & Codice.Text & ")", False)
        End If

        Rs.Close()

        ' The configuration marker is written in the same command, so other workstations reload
        ' TabellaDicitureDocumenti (F_SvegliaConnessione).
        Cmd.CommandText = g_Comando & StringaScriviValoreAggiornamentoDB("Configurazioni", False)

        Cmd.Connection = ConnessioneDB
        Cmd.ExecuteNonQuery()

        Cmd.Dispose()

        AggiornaGriglia()

        PulisciCampi()

        ' Document rows expand a typed code from the cached table (InserisciDicituraInRiga).
        CaricaDatasetGenericoDiAppoggio("TabellaDicitureDocumenti")

        Codice.Focus()


    End Sub
    ''' <summary>
    ''' Returns True and warns only when the first row with this code has a different Indice.
    ''' </summary>
    Function EsistenzaCodice(ByVal Indice As Integer, ByVal Codice As String) As Boolean
        Dim Cmd As New MySqlCommand
        Dim Rs As MySqlDataReader

        EsistenzaCodice = False

        g_Comando = "Select Indice FROM TabellaDicitureDocumenti where codice = '" & ConvertiInStringa(Trim(Codice)) & "' "

        Cmd.CommandText = g_Comando
        Cmd.Connection = ConnessioneDB
        Rs = Cmd.ExecuteReader

        If Rs.HasRows Then
            Rs.Read()
            ' Only the first row with the code is read. Example: saving code X as a new dicitura
            ' (Indice 0) while Indice 5 has X returns True, while editing Indice 5 itself returns
            ' False.
            If Rs("Indice") <> Indice Then
                EsistenzaCodice = True
                MsgBox("Attenzione codice dicitura già esistente, impossibile memorizzare!", MsgBoxStyle.Critical)
            End If
        End If

        Rs.Close()
    End Function
    ''' <summary>
    ''' Deletes the dicitura whose Indice is in IndiceSelezione after a confirmation. A blank value
    ''' or 0 means nothing is loaded, and only a warning is shown.
    ''' </summary>
    Sub Cancella()
        Dim Cmd As New MySqlCommand

        If Val(IndiceSelezione.Text) = 0 Then
            MsgBox("Attenzione selezionare la dicitura da cancellare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If MsgBox("Attenzione cancellare la dicitura selezionata?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        g_Comando = "DELETE from TabellaDicitureDocumenti where indice = " & Val(IndiceSelezione.Text) & ";"

        Cmd.CommandText = g_Comando & StringaScriviValoreAggiornamentoDB("Configurazioni", False)

        Cmd.Connection = ConnessioneDB
        Cmd.ExecuteNonQuery()

        Cmd.Dispose()

        ' The cached table is reloaded right after the delete, before the grid, so lookups from it
        ' no longer find the removed code.
        CaricaDatasetGenericoDiAppoggio("TabellaDicitureDocumenti")

        ' The log uses Codice before PulisciCampi empties it, so this line must stay above the
        ' final clear.
        If Not g_DisabilitaLogOperazioni Then ScriviLog(g_Utente, My.Computer.Name, Now, "Cancellazione dicitura (" & Codice.Text & ")", False)

        AggiornaGriglia()
        PulisciCampi()

    End Sub


    ''' <summary>
    ''' IndiceSelezione sets the mode. At 0 the button inserts, any other value means edit of that
    ''' row.
    ''' </summary>
    Private Sub IndiceSelezione_TextChanged(sender As Object, e As System.EventArgs) Handles IndiceSelezione.TextChanged
        On Error Resume Next

        If Val(IndiceSelezione.Text) = 0 Then
            Inserisci.Text = "Inserisci"
            Inserisci.BackColor = CancellaTutto.BackColor
            Inserisci.UseVisualStyleBackColor = True
            Griglia.ClearSelection()
        Else
            Inserisci.Text = "Modifica"
            Inserisci.UseVisualStyleBackColor = True
            Inserisci.BackColor = Color.LightYellow

            ' Selects the grid row that holds this Indice, located by TrovaRowSelezionata.
            Griglia.Rows(TrovaRowSelezionata(Val(IndiceSelezione.Text))).Selected = True
        End If
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Returns 0 when no row has the given Indice.
    ''' </summary>
    Function TrovaRowSelezionata(ByVal IndiceTMP As Integer) As Integer
        On Error Resume Next

        Dim i As Integer

        TrovaRowSelezionata = 0

        ' The hidden Indice cell's text is compared with the number, so a cell reading 12 matches
        ' 12.
        For i = 0 To Griglia.RowCount - 1 Step 1
            If Griglia.Rows(i).Cells(0).FormattedValue = IndiceTMP Then
                TrovaRowSelezionata = i
                Exit For
            End If
        Next

        On Error GoTo 0
    End Function

    Private Sub Chiudi_Click(sender As System.Object, e As System.EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Deletes every row with a positive Indice, which covers the whole table that AggiornaGriglia
    ''' loads. An empty grid or a refusal only clears the fields.
    ''' </summary>
    Private Sub CancellaTutto_Click(sender As System.Object, e As System.EventArgs) Handles CancellaTutto.Click
        Dim Cmd As New MySqlCommand

        If Griglia.RowCount = 0 Then
            MsgBox("Nessuna dicitura da cancellare!", MsgBoxStyle.Critical)
            PulisciCampi()
            Exit Sub
        End If

        If MsgBox("Attenzione, cancellare tutte le diciture visualizzate?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            PulisciCampi()
            Exit Sub
        End If

        g_Comando = "DELETE from TabellaDicitureDocumenti where indice > 0;"

        ' The configuration marker runs in the same command as the delete.
        Cmd.CommandText = g_Comando & StringaScriviValoreAggiornamentoDB("Configurazioni", False)

        Cmd.Connection = ConnessioneDB
        Cmd.ExecuteNonQuery()

        Cmd.Dispose()

        CaricaDatasetGenericoDiAppoggio("TabellaDicitureDocumenti")

        If Not g_DisabilitaLogOperazioni Then ScriviLog(g_Utente, My.Computer.Name, Now, "Cancellazione multipla diciture", False)

        AggiornaGriglia()
        PulisciCampi()
    End Sub
End Class
