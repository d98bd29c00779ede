' Keeps an editable list of database names that persists in an INI file at
' g_FileDatabaseLocaliAccesso, under section "ElencoDatabase" with keys NomeDatabase1,
' NomeDatabase2 and so on. On load the grid's columns are built first and the saved names are then
' read into column 0. While the form is open the user adds names from the text box, reorders them
' with the up and down button columns and deletes them through the image column. The names are
' written back to the file only when the form closes.
Imports BelneNix.FunzioniGenerali

Public Class F_DatabaseLocaliAccesso
    ''' <summary>
    ''' Raised only while the delete confirmation is open, so that Griglia_SelectionChanged leaves
    ''' the row to be deleted highlighted.
    ''' </summary>
    Dim NonFareSelectionChanged As Boolean

    Private Sub F_DatabaseLocaliAccesso_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Edits made in the grid reach the file only here.
        SalvaDatabaseSuFile()
    End Sub

    Private Sub F_DatabaseLocaliAccesso_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)

        'Centro il Form nella parte alta dello schermo
        Me.Top = (Screen.PrimaryScreen.WorkingArea.Height / 2) - (Me.Height / 2) - 50

        'Serve per modificare l'icona
        If IO.File.Exists(Application.StartupPath + "\icona.ico") Then
            g_IconaForm = New System.Drawing.Icon(Application.StartupPath + "\icona.ico")
            g_IconaFormImposta = True
        End If

        ' g_IconaFormImposta is a shared flag, so an icon loaded earlier is still applied when
        ' icona.ico is missing now.
        If g_IconaFormImposta = True Then
            Me.Icon = g_IconaForm
        End If

        ' The columns must exist before CaricaDatabase writes into Cells(0).
        DimensionaGriglia()

        If IO.File.Exists(g_FileDatabaseLocaliAccesso) Then
            CaricaDatabase()
        End If

    End Sub

    Sub CaricaDatabase()

        ' Reads keys NomeDatabase1 up to NomeDatabase1000 and stops at the first one that is empty
        ' or missing. If keys 1, 2 and 4 are set, only the first two are loaded.
        If IO.File.Exists(g_FileDatabaseLocaliAccesso) = False Then Exit Sub

        For i As Integer = 1 To 1000
            If LeggiSuIni(g_FileDatabaseLocaliAccesso, "ElencoDatabase", "NomeDatabase" & i, "", False) <> "" Then
                Griglia.Rows.Add()
                Griglia.Rows.Item(Griglia.RowCount - 1).Cells(0).Value = LeggiSuIni(g_FileDatabaseLocaliAccesso, "ElencoDatabase", "NomeDatabase" & i, "", False)
            Else
                Exit For
            End If
        Next

    End Sub

    Sub SalvaDatabaseSuFile()

        ' Deleting the file first removes keys left over from rows deleted since the last save,
        ' because only keys 1 to RowCount are rewritten below.
        If IO.File.Exists(g_FileDatabaseLocaliAccesso) = True Then
            IO.File.Delete(g_FileDatabaseLocaliAccesso)
        End If

        For i As Integer = 0 To Griglia.RowCount - 1
            ' Keys are numbered from 1 and without gaps, which is the shape CaricaDatabase
            ' expects.
            ScriviSuIni(g_FileDatabaseLocaliAccesso, "ElencoDatabase", "NomeDatabase" & i + 1, Trim(Griglia.Rows.Item(i).Cells(0).FormattedValue), False)
        Next

    End Sub

    Sub DimensionaGriglia()

        ' Tearing the grid down to no columns and rebuilding it is also how CancellaTutti empties
        ' the list.
        Griglia.DataSource = Nothing
        Griglia.RowCount = 1
        Griglia.CurrentCell = Nothing
        Griglia.ColumnCount = 0
        Griglia.Refresh()
        Griglia.AutoGenerateColumns = False

        Dim dgc = New DataGridViewTextBoxColumn
        dgc.HeaderText = "Database"
        dgc.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        Dim dgi As DataGridViewImageColumn
        Dim dgButton As DataGridViewButtonColumn

        'Su
        Dim dgButtonSu As DataGridViewButtonColumn
        dgButtonSu = New DataGridViewButtonColumn
        dgButtonSu.Text = "↑"
        dgButtonSu.DefaultCellStyle.Font = New Font("Verdana", 8, FontStyle.Regular)
        dgButtonSu.DefaultCellStyle.ForeColor = Color.FromArgb(64, 64, 64)
        dgButtonSu.DataPropertyName = ""
        dgButtonSu.UseColumnTextForButtonValue = True
        dgButtonSu.HeaderText = ""
        dgButtonSu.Name = ""
        dgButtonSu.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgButtonSu.Width = 20

        'Giu
        dgButton = New DataGridViewButtonColumn
        dgButton.Text = "↓"
        dgButton.DefaultCellStyle.Font = New Font("Verdana", 8, FontStyle.Regular)
        dgButton.DefaultCellStyle.ForeColor = Color.FromArgb(64, 64, 64)
        dgButton.DataPropertyName = ""
        dgButton.UseColumnTextForButtonValue = True
        dgButton.HeaderText = ""
        dgButton.Name = ""
        dgButton.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgButton.Width = 20

        'Immagine
        dgi = New DataGridViewImageColumn
        dgi.Image = PulsantePerImmagine.Image
        dgi.Width = 25
        dgi.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        'Colonna immagine

        Griglia.Columns.Insert(0, dgc)
        Griglia.Columns.Insert(1, dgButtonSu)
        Griglia.Columns.Insert(2, dgButton)
        Griglia.Columns.Insert(3, dgi)

        For Indice As Integer = 0 To Griglia.ColumnCount - 1
            Griglia.Columns(Indice).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

    End Sub

    Private Sub Inserisci_Click(sender As System.Object, e As System.EventArgs) Handles Inserisci.Click
        If Trim(NomeDatabase.Text) = "" Then
            MsgBox("Valorizzare il nome del database!", MsgBoxStyle.Critical)
            NomeDatabase.Focus()
            Exit Sub
        End If

        ' The duplicate check compares the trimmed text with the formatted value of column 0 in
        ' every row.
        If EsistenzaVoce() = True Then
            MsgBox("Elemento già esistente!", MsgBoxStyle.Critical)
            Griglia.ClearSelection()
            Exit Sub
        End If

        Griglia.Rows.Add()
        Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value = NomeDatabase.Text
        NomeDatabase.Text = ""
        Griglia.ClearSelection()
        NomeDatabase.Focus()

    End Sub

    Function EsistenzaVoce() As Boolean

        ' Returns True on the first exact match. If no row matches, the function keeps its default
        ' value of False.
        For Indice As Integer = 0 To Griglia.RowCount - 1
            If Griglia.Rows(Indice).Cells(0).FormattedValue = Trim(NomeDatabase.Text) Then
                EsistenzaVoce = True
                Exit Function
            End If
        Next

    End Function

    Private Sub NomeDatabase_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles NomeDatabase.KeyPress

        ' Enter (character 13) runs the same path as the Inserisci button. Marking the key as
        ' handled keeps it from reaching the text box.
        Select Case Asc(e.KeyChar)
            Case 13
                e.Handled = True
                Inserisci_Click("", AcceptButton)
        End Select

        e.Handled = (Convert.ToInt32(e.KeyChar) = 13)

    End Sub

    Private Sub Griglia_CellMouseLeave(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Griglia.CellMouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Griglia_CellMouseMove(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Griglia.CellMouseMove
        ' The hand cursor marks the three clickable columns. The row header reports -1 and gets
        ' the default cursor.
        If e.ColumnIndex = 1 Or e.ColumnIndex = 2 Or e.ColumnIndex = 3 Then
            Me.Cursor = Cursors.Hand
        Else
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub Griglia_Click(sender As Object, e As System.EventArgs) Handles Griglia.Click

        ' Errors are ignored here, for example when there is no current row to read Index from.
        On Error Resume Next

        If Griglia.CurrentCellAddress.X = 3 Then
            NonFareSelectionChanged = True

            ' The row is highlighted only so the user can see which element the question refers
            ' to.
            Griglia.Rows.Item(Griglia.CurrentRow.Index).Selected = True

            ' vbDefaultButton2 makes No the default answer.
            If MsgBox("Cancellare l'elemento selezionato?", vbQuestion + vbYesNo + vbDefaultButton2) = vbYes Then

                Griglia.Rows.RemoveAt(Griglia.CurrentRow.Index)
            End If

            NonFareSelectionChanged = False
            Griglia.ClearSelection()

        End If

        On Error GoTo 0

    End Sub

    Private Sub Griglia_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Griglia.MouseUp

        On Error Resume Next

        On Error GoTo 0

        ' Moves the row up by swapping it with the one above. For [A,B,C] with B current:
        ' inserting a blank row at 0 gives [_,A,B,C], B is read from index 2 and removed, and it
        ' is written into row 0, giving [B,A,C].
        If Griglia.CurrentCellAddress.X = 1 Then
            Dim Indice As Integer = Griglia.CurrentRow.Index
            If Indice > 0 Then
                Griglia.Rows.Insert(Indice - 1, 1)
                Dim Temp As String = Griglia.Rows.Item(Indice + 1).Cells(0).FormattedValue

                Griglia.Rows.RemoveAt(Indice + 1)
                Griglia.Rows.Item(Indice - 1).Cells(0).Value = Temp

            End If
        End If

        ' Moves the row down by swapping it with the one below. For [A,B,C] with A current:
        ' inserting at 0 gives [_,A,B,C], B is read from index 2 and removed, and it is written
        ' into row 0, giving [B,A,C].
        If Griglia.CurrentCellAddress.X = 2 Then
            Dim Indice As Integer = Griglia.CurrentRow.Index
            If Indice < (Griglia.RowCount - 1) Then
                Griglia.Rows.Insert(Indice, 1)
                Dim Temp As String = Griglia.Rows.Item(Indice + 2).Cells(0).FormattedValue

                Griglia.Rows.RemoveAt(Indice + 2)
                Griglia.Rows.Item(Indice).Cells(0).Value = Temp

            End If
        End If

        Griglia.ClearSelection()

    End Sub

    Private Sub Griglia_SelectionChanged(sender As Object, e As System.EventArgs) Handles Griglia.SelectionChanged
        ' Outside the delete confirmation every selection is cleared at once, so rows never stay
        ' highlighted.
        If NonFareSelectionChanged = True Then

        Else
            Griglia.ClearSelection()
        End If
    End Sub

    Private Sub CancellaTutti_Click(sender As System.Object, e As System.EventArgs) Handles CancellaTutti.Click
        If MsgBox("Cancellare tutti gli elementi?", vbQuestion + vbYesNo + vbDefaultButton2) = vbYes Then
            ' Only the grid is emptied. The file is rewritten when the form closes.
            DimensionaGriglia()
        End If
    End Sub

End Class
