Imports MySql.Data.MySqlClient
''' <summary>
''' Edits the list of presence-diary types in a grid and a set of edit fields. Clicking a row loads
''' it into the fields. Inserisci updates the loaded row, or inserts a new one when no row is
''' loaded. Clicking the image column or pressing Delete removes a type together with its diary
''' entries.
''' </summary>
Public Class F_TipologieDiarioPresenze
    ''' <summary>
    ''' Set to True after a click on the image column has run Cancella, so later selection-driven
    ''' calls to Griglia_Click only clear the selection instead of reloading the fields. It is reset
    ''' by the next MouseDown and at each fully processed click.
    ''' </summary>
    Dim NoGrigliaClick As Boolean
    Private Sub F_TipologieDiarioPresenze_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close, whatever was changed, with the same table name that the queries
        ' below use.
        CaricaDatasetGenericoDiAppoggio("TabellaTipologieDiarioPresenze")
    End Sub

    Private Sub F_TipologieDiarioPresenze_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The global icon is applied only when the shared flag says one has been set.
        If g_IconaFormImposta = True Then Me.Icon = g_IconaForm
        Me.Text = "BelneNix" & "    -    " & "Tipologie"

        Griglia.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        Griglia.DefaultCellStyle.ForeColor = Color.Black
        CaselleDiControlloGriglia(Griglia)
        ' The wait cursor covers the database read in AggiornaGriglia and is restored right after
        ' it.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        AggiornaGriglia()

        Me.Cursor = System.Windows.Forms.Cursors.Default
        ' Clearing after the load leaves no row selected and the fields empty, so the form opens
        ' ready to insert.
        PulisciCampi()

        Ordinamento.Focus()
    End Sub

    ''' <summary>
    ''' Resets the form to insert mode: an empty IndiceSelezione gives Val = 0, which makes
    ''' Inserisci_Click take the INSERT branch. Errors from any step are ignored and the remaining
    ''' steps still run.
    ''' </summary>
    Sub PulisciCampi()
        On Error Resume Next
        ' Clearing this fires IndiceSelezione_TextChanged, which also clears the grid selection.
        IndiceSelezione.Text = ""
        Ordinamento.Text = ""
        Tipologia.Text = ""
        Attiva.Checked = True
        ' Re-enabling undoes the lock that Griglia_Click applies to the protected "Ordinario" row.
        Ordinamento.Enabled = True
        Tipologia.Enabled = True
        Attiva.Enabled = True
        Inserisci.Enabled = True

        Griglia.ClearSelection()
        Ordinamento.Focus()

        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch on each call. It removes the old columns, defines five new
    ''' ones and binds a fresh DataSet. Other handlers rely on this column order: 0 Indice (hidden),
    ''' 1 Ordinamento, 2 Tipologia, 3 Attiva, 4 image.
    ''' </summary>
    Sub AggiornaGriglia()
        Griglia.Visible = False

        ' The grid is unbound and all columns removed first, so the inserts below do not add a
        ' second set of columns on a refresh.
        Griglia.DataSource = Nothing
        Griglia.RowCount = 1
        Griglia.CurrentCell = Nothing
        Griglia.ColumnCount = 0
        Griglia.Refresh()
        ' With auto-generation off, only the columns defined here appear, even though the query
        ' selects every field.
        Griglia.AutoGenerateColumns = False

        Dim Cmd As String


        ' Rows arrive in the user-defined Ordinamento order; header sorting is disabled further
        ' down so that order is kept.
        Cmd = "Select * From TabellaTipologieDiarioPresenze ORDER BY Ordinamento"
        Try
            Dim DS As DataSet = New DataSet()

            Dim ConAlias As New MySqlDataAdapter(Cmd, ConnessioneDB)
            ConAlias.Fill(DS, "TabellaTipologieDiarioPresenze")

            Dim Col2 As New DataGridViewTextBoxColumn()
            Col2.DataPropertyName = "Indice"
            Col2.HeaderText = "Indice"
            Col2.Name = "Indice"

            ' Each text column is one pixel wider than its edit box, e.g. a 60-pixel Ordinamento
            ' box gives a 61-pixel column; the check column is 4 pixels narrower than Attiva.
            Dim g As Integer = 1

            Dim Colonna1 As New DataGridViewTextBoxColumn()
            Colonna1.DataPropertyName = "Ordinamento"
            Colonna1.HeaderText = "Ord."
            Colonna1.Name = "Ordinamento"
            Colonna1.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            Colonna1.Width = Ordinamento.Width + g


            Dim Colonna2 As New DataGridViewTextBoxColumn()
            Colonna2.DataPropertyName = "Tipologia"
            Colonna2.HeaderText = "Tipologia"
            Colonna2.Name = "Tipologia"
            Colonna2.Width = Tipologia.Width + g

            Dim Col3 As New DataGridViewCheckBoxColumn()
            Col3.DataPropertyName = "Attiva"
            Col3.HeaderText = "Attiva"
            Col3.Name = "Attiva"
            Col3.DefaultCellStyle.BackColor = Color.LightYellow
            Col3.Width = Attiva.Width - 4

            ' This column is not bound to data and shows the same image on every row; a click on
            ' it (column index 4) deletes the row through Griglia_Click.
            Dim Col4 As New DataGridViewImageColumn()
            Col4.Image = PulsantePerImmagine.Image
            Col4.DataPropertyName = ""
            Col4.HeaderText = ""
            Col4.Name = ""
            Col4.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Col4.Width = 30

            Griglia.Columns.Insert(0, Col2)
            Griglia.Columns.Insert(1, Colonna1)
            Griglia.Columns.Insert(2, Colonna2)
            Griglia.Columns.Insert(3, Col3)
            Griglia.Columns.Insert(4, Col4)

            ' Binding to DefaultView lets the DataPropertyName of each column pick its field from
            ' the filled table.
            Griglia.DataSource = DS.Tables("TabellaTipologieDiarioPresenze").DefaultView

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
        End Try

        ' Indice stays hidden but is still read as cell 0 by Griglia_Click and
        ' TrovaRowSelezionata.
        Griglia.Columns.Item(0).Visible = False

        Griglia.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
        Griglia.Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable

        Griglia.Visible = True
        Griglia.ClearSelection()

    End Sub

    ''' <summary>
    ''' Copies the current row into the edit fields, locks the protected row, and deletes the row
    ''' when the click landed on the image column. It also runs from Griglia_SelectionChanged with
    ''' placeholder arguments, which it ignores.
    ''' </summary>
    Private Sub Griglia_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Griglia.Click
        On Error Resume Next

        ' Stops when nothing is selected or when the grid has not been built yet.
        If Griglia.SelectedRows.Count = 0 Or Griglia.ColumnCount <= 1 Then
            Exit Sub
        End If

        If NoGrigliaClick = True Then
            Griglia.ClearSelection()
            Exit Sub
        End If

        ' IndiceSelezione is filled first; its TextChanged handler then selects the grid row with
        ' that Indice.
        IndiceSelezione.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(0).FormattedValue
        Ordinamento.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(1).FormattedValue
        Tipologia.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(2).FormattedValue
        ' The raw Boolean Value is used here, not the formatted text.
        Attiva.Checked = Griglia.Rows(Griglia.CurrentRow.Index).Cells(3).Value

        ' The row with Ordinamento 1 named "Ordinario" cannot be changed from the fields: they and
        ' the save button are disabled while it is loaded.
        If Val(Ordinamento.Text) = 1 And Tipologia.Text = "Ordinario" Then
            Ordinamento.Enabled = False
            Tipologia.Enabled = False
            Attiva.Enabled = False
            Inserisci.Enabled = False
        Else
            Ordinamento.Enabled = True
            Tipologia.Enabled = True
            Attiva.Enabled = True
            Inserisci.Enabled = True
        End If
        NoGrigliaClick = False
        Dim Cella As Point
        ' X is the column index of the current cell; 4 is the image column.
        Cella = Griglia.CurrentCellAddress

        If Cella.X = 4 Then
            Cancella()
            NoGrigliaClick = True
        End If
        On Error GoTo 0
    End Sub

    Private Sub Griglia_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Griglia.MouseDown
        ' Any new mouse press re-enables the normal click handling that a delete switched off.
        NoGrigliaClick = False
    End Sub
    Private Sub Griglia_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Griglia.KeyPress
        Dim keyAscii As Int16 = CShort(Asc(e.KeyChar))
        If keyAscii = Windows.Forms.Keys.Escape Then
            PulisciCampi()
        End If
    End Sub
    ''' <summary>
    ''' Undoes the hand cursor that CellMouseMove sets over the image column.
    ''' </summary>
    Private Sub Griglia_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Griglia.CellMouseLeave
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub Griglia_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Griglia.CellMouseMove
        If e.ColumnIndex = 4 Then
            Me.Cursor = System.Windows.Forms.Cursors.Hand
        Else
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If
    End Sub

    Private Sub Griglia_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Griglia.SelectionChanged
        If Griglia.SelectedRows.Count > 0 Then
            ' While rows are selected, ClickDaSelezione gets a callback that runs Griglia_Click.
            ' With no selection, the fields are cleared unless SelezioneInSpostamento returns
            ' True.
            ClickDaSelezione(Griglia, Sub() Griglia_Click("", AcceptButton))
        ElseIf Not SelezioneInSpostamento(Griglia) Then
            PulisciCampi()
        End If

    End Sub

    Private Sub Griglia_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Griglia.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Suppressing Enter keeps the grid from handling the key itself.
            e.SuppressKeyPress = True
        End If

        If e.KeyCode = Keys.Delete Then
            ' Delete acts on the row whose Indice is loaded in IndiceSelezione, not directly on
            ' the grid cursor.
            Cancella()
        End If

    End Sub

    Private Sub Griglia_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Griglia.ColumnHeaderMouseClick
        ' A header click drops the loaded row and returns to insert mode.
        PulisciCampi()
    End Sub


    Private Sub Ordinamento_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Ordinamento.KeyPress
        Dim keyAscii As Int16 = CShort(Asc(e.KeyChar))
        ' Enter moves on to the Tipologia field instead of being typed.
        If keyAscii = 13 Then
            Tipologia.Focus()
        End If
        If keyAscii = Windows.Forms.Keys.Escape Then
            PulisciCampi()
        End If

        Select Case Convert.ToInt32(e.KeyChar)
            Case 13
                ' Marking Enter as handled stops the text box from processing it further.
                e.Handled = True
            Case Else
                e.Handled = False
        End Select

    End Sub


    Private Sub Tipologia_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Tipologia.KeyPress
        Dim keyAscii As Int16 = CShort(Asc(e.KeyChar))
        If keyAscii = 13 Then
            ' Enter in the last field saves, just like pressing Inserisci.
            Inserisci_Click("", AcceptButton)
        End If
        If keyAscii = Windows.Forms.Keys.Escape Then
            PulisciCampi()
        End If

        Select Case Convert.ToInt32(e.KeyChar)
            Case 13
                e.Handled = True
            Case Else
                e.Handled = False
        End Select
    End Sub

    ''' <summary>
    ''' Checks the input, then updates or inserts depending on whether a row with the loaded Indice
    ''' exists. It then reloads the grid and clears the fields.
    ''' </summary>
    Private Sub Inserisci_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Inserisci.Click
        Dim Comando As New MySqlCommand
        Dim Lettore As MySqlDataReader

        ' Val reads the leading number: "abc" gives 0 and is rejected, while "3a" gives 3 and is
        ' accepted.
        If Val(Ordinamento.Text) = 0 Then
            MsgBox("Attenzione l'ordinamento deve essere valorizzato!", vbCritical)
            Ordinamento.Focus()
            Exit Sub
        End If

        If Trim(Tipologia.Text) = "" Then
            MsgBox("Attenzione inserire la tipologia!", vbCritical)
            Tipologia.Focus()
            Exit Sub
        End If

        ' The duplicate check passes the loaded Indice so that the row being edited is not counted
        ' against itself.
        If EsistenzaTipologia(Val(IndiceSelezione.Text), Tipologia.Text) = True Then
            Exit Sub
        End If

        ' In insert mode Val gives 0, so this lookup finds no row unless one has Indice 0, and the
        ' INSERT branch is taken.
        g_Comando = "Select Indice FROM TabellaTipologieDiarioPresenze where indice = " & Val(IndiceSelezione.Text) & " "

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB

        Lettore = Comando.ExecuteReader()

        If Lettore.HasRows = True Then
            If MsgBox("Attenzione modificare la tipologia selezionata?", vbQuestion + vbYesNo) = vbNo Then
                Lettore.Close()
                Exit Sub
            Else
                g_Comando = "UPDATE TabellaTipologieDiarioPresenze SET "
                g_Comando = g_Comando & "Ordinamento = " & Val(Ordinamento.Text) & ", "
                g_Comando = g_Comando & "Tipologia = @TipologiaDiario, "
                ' For this Integer-based enum, GetHashCode returns its value: Unchecked 0, Checked
                ' 1.
                g_Comando = g_Comando & "Attiva = " & Attiva.CheckState.GetHashCode & " "
                g_Comando = g_Comando & "WHERE Indice = " & Val(IndiceSelezione.Text) & "; "
                ' The log entry is written before the command executes.
                If g_DisabilitaLogOperazioni = False Then ScriviLog(g_Utente, My.Computer.Name, Now, "Modifica tipologia diario presenze (" & Tipologia.Text & ")", False)
            End If
        Else
            g_Comando = "INSERT INTO TabellaTipologieDiarioPresenze (Ordinamento, Tipologia, Attiva) "
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "" & Val(Ordinamento.Text) & ", "
            g_Comando = g_Comando & "@TipologiaDiario, "
            g_Comando = g_Comando & "" & Attiva.CheckState.GetHashCode & " "
            g_Comando = g_Comando & ");"
            If g_DisabilitaLogOperazioni = False Then ScriviLog(g_Utente, My.Computer.Name, Now, "Creazione tipologia diario presenze (" & Tipologia.Text & ")", False)
        End If

        ' The reader must be closed before the same connection can run the write below.
        Lettore.Close()

        ' The extra SQL from StringaScriviValoreAggiornamentoDB runs in the same ExecuteNonQuery
        ' batch as the change.
        Comando.CommandText = g_Comando & StringaScriviValoreAggiornamentoDB("Configurazioni", False)
        Comando.Parameters.AddWithValue("@TipologiaDiario", Trim(Tipologia.Text))
        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()
        Comando.Dispose()

        AggiornaGriglia()
        PulisciCampi()
        Ordinamento.Focus()
    End Sub

    ''' <summary>
    ''' Returns True, after showing a message, when the first row found with this name has a
    ''' different Indice. For example, saving "Ferie" while row 5 is loaded finds Indice 5 and
    ''' passes. Inserting "Ferie" with Indice 0 finds 5, which is not 0, so the save is refused.
    ''' </summary>
    Function EsistenzaTipologia(ByVal Indice As Integer, ByVal Tipologia As String) As Boolean
        Dim Comando As New MySqlCommand
        Dim Lettore As MySqlDataReader
        Dim Trovato As Boolean = False

        g_Comando = "Select Indice FROM TabellaTipologieDiarioPresenze where Tipologia = @TipologiaDiario "

        Comando.CommandText = g_Comando
        Comando.Parameters.AddWithValue("@TipologiaDiario", Tipologia)
        Comando.Connection = ConnessioneDB

        Lettore = Comando.ExecuteReader()

        If Lettore.HasRows = True Then
            Lettore.Read()
            ' The bang syntax reads the Indice field of the current record by name.
            If Lettore!Indice <> Indice Then
                Trovato = True
                MsgBox("Attenzione tipologia già esistente, impossibile memorizzare!", vbCritical)
            End If
        End If

        Lettore.Close()

        EsistenzaTipologia = Trovato

    End Function

    ''' <summary>
    ''' Needs a loaded row and two confirmations. It then deletes the type and every diary row
    ''' holding the same name in one batch. Diary rows are matched on the trimmed text in the
    ''' Tipologia field, not on Indice.
    ''' </summary>
    Sub Cancella()

        Dim Comando As New MySqlCommand

        If Val(IndiceSelezione.Text) = 0 Then
            MsgBox("Attenzione selezionare la tipologia da cancellare!", vbCritical)
            Exit Sub
        End If

        If MsgBox("Cancellare la tipologia selezionata?", vbQuestion + vbYesNo) = vbNo Then
            Exit Sub
        End If

        If MsgBox("Attenzione, la cancellazione della tipologia comporterà l'eliminazione della stessa da tutti i mesi presenti, continuare?", vbQuestion + vbYesNo) = vbNo Then
            Exit Sub
        End If

        g_Comando = "DELETE from TabellaTipologieDiarioPresenze where indice = " & Val(IndiceSelezione.Text) & ";"
        g_Comando = g_Comando & "DELETE from TabellaDiarioPresenze where Tipologia = @TipologiaCancellata; "

        Comando.CommandText = g_Comando & StringaScriviValoreAggiornamentoDB("Configurazioni", False)
        Comando.Parameters.AddWithValue("@TipologiaCancellata", Trim(Tipologia.Text))
        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()
        Comando.Dispose()

        ' Unlike Inserisci_Click, the log entry is written only after the delete has run.
        If g_DisabilitaLogOperazioni = False Then ScriviLog(g_Utente, My.Computer.Name, Now, "Cancellazione tipologia diario presenze (" & Tipologia.Text & ")", False)

        AggiornaGriglia()
        PulisciCampi()
    End Sub

    ''' <summary>
    ''' Keeps the grid selection in step with the loaded Indice: 0 clears the selection, otherwise
    ''' the matching row is selected.
    ''' </summary>
    Private Sub IndiceSelezione_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IndiceSelezione.TextChanged
        On Error Resume Next
        If Val(IndiceSelezione.Text) = 0 Then
            Inserisci.BackColor = Color.LightYellow
            Inserisci.UseVisualStyleBackColor = True
            Griglia.ClearSelection()
        Else
            Inserisci.UseVisualStyleBackColor = True
            Inserisci.BackColor = Color.LightYellow
            Griglia.Rows(TrovaRowSelezionata(Val(IndiceSelezione.Text))).Selected = True
        End If
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Scans the rows for the one whose hidden cell 0 equals IndiceTMP and returns its position.
    ''' For example, Indice 7 in the third row returns 2. If no row matches, or an error occurs, the
    ''' result stays 0 and the first row is used.
    ''' </summary>
    Function TrovaRowSelezionata(ByVal IndiceTMP As Integer) As Integer
        On Error Resume Next
        Dim Appoggio As Integer = 0
        Dim Contatore As Integer = 0
        For Contatore = 0 To Griglia.RowCount - 1
            If Griglia.Rows(Contatore).Cells(0).FormattedValue = IndiceTMP Then
                Appoggio = Contatore
                Exit For
            End If
        Next
        On Error GoTo 0
        Return Appoggio
    End Function

End Class
