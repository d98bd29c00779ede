Public Class DataGridViewEnterChangeCellAndNotRow
    Inherits DataGridView

    Public Sub New()
        ' EditOnEnter puts each cell into edit mode as soon as it becomes current, which is what
        ' routes Enter through ProcessDialogKey.
        Me.EditMode = DataGridViewEditMode.EditOnEnter
    End Sub

    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
        ' Enter reaches this method while a cell editor has focus, and ProcessDataGridViewKey
        ' otherwise, so both send it to the next cell. Tab is swallowed and does nothing.
        If keyData = Keys.Enter Then
            Me.MoveToNextCell("Destra")
            Return True
        ElseIf keyData = Keys.Tab Then
            Return True
        End If

        Return MyBase.ProcessDialogKey(keyData)

    End Function

    Protected Overrides Function ProcessDataGridViewKey(ByVal e As System.Windows.Forms.KeyEventArgs) As Boolean

        ' Arrow keys never use the default movement. In grids whose names are not listed in
        ' MoveToNextCell, Right, Down and Left do nothing, and only Up still moves.
        Select Case e.KeyData
            Case Keys.Enter
                Me.MoveToNextCell("Destra")
                Return True
            Case Keys.Right
                Me.MoveToNextCell("Destra")
                Return True
            Case Keys.Down
                Me.MoveToNextCell("Giu")
                Return True
            Case Keys.Up
                Me.MoveToNextCell("Su")
                Return True
            Case Keys.Left
                Me.MoveToNextCell("Sinistra")
                Return True
            Case Keys.Escape
                ' Mono's ProcessDialogKey hands Escape back to this method (endless, the program
                ' died on Esc in the lines). As on Windows, a cell edited on entry (EditOnEnter) stays in edit
                ' mode with its value given back (Mono's CancelEdit closed it, and a click back on it opened it
                ' with no CellEnter: the KeyPreview of the Scheda Intervento stayed off, its total still).
                If Me.EditMode = DataGridViewEditMode.EditOnEnter AndAlso Me.EditingControl IsNot Nothing AndAlso CampoMono("isCurrentCellDirty", False) Then Return Me.RefreshEdit()
                ' Mono's own Escape handling closes any other cell, and raises no CellEndEdit of it: raised here.
                Dim Cella As Point = Me.CurrentCellAddress, InModifica As Boolean = Me.IsCurrentCellInEditMode
                ProcessDataGridViewKey = MyBase.ProcessDataGridViewKey(e)
                If InModifica AndAlso Not Me.IsCurrentCellInEditMode AndAlso CampoMono("isCurrentCellDirty", False) Then Me.OnCellEndEdit(New DataGridViewCellEventArgs(Cella.X, Cella.Y))
                ' Mono's CancelEdit takes away the editor, which has the focus, and leaves the focus nowhere
                ' (its EndEdit gives it back to the grid, as Windows keeps it there): given back to the grid.
                Me.Focus()
            Case Keys.Space
                ' Mono ticks a check-box cell on Space only here (Windows in the cell's key-up).
                Return MyBase.ProcessDataGridViewKey(e)
            Case Else
                Return MyBase.ProcessDialogKey(e.KeyData)
        End Select

    End Function

    Private Sub MoveToNextCell(ByVal Dove As String)
        Dim iColIndex As Integer = CurrentCell.ColumnIndex
        Dim iRowIndex As Integer = CurrentCell.RowIndex

        If Dove = "Destra" Then

            ' Navigation depends on the control's Name and on fixed column indexes, so renaming a
            ' grid or reordering its columns changes where Enter and the arrows lead. Home
            ' followed by Down goes to the first column of the next row.
            If Me.Name = "Righe" Then
                ' On the last row nothing happens at column 9. From 17, Right still moves to 18,
                ' and column 18 never moves further.
                If (iColIndex = 9 Or iColIndex = 17) AndAlso iRowIndex <> Me.RowCount - 1 Then
                    MyBase.ProcessDataGridViewKey(New KeyEventArgs(Keys.Home))
                    MyBase.ProcessDataGridViewKey(New KeyEventArgs(Keys.Down))
                ElseIf iColIndex <> 9 And iColIndex <> 18 Then
                    MyBase.ProcessDataGridViewKey(New KeyEventArgs(Keys.Right))
                End If
            End If

            If Me.Name = "RigheAssistenza" Or Me.Name = "RigheCreazioneMultiplaDocumenti" Then
                If iColIndex = 7 AndAlso iRowIndex <> Me.RowCount - 1 Then
                    MyBase.ProcessDataGridViewKey(New KeyEventArgs(Keys.Home))
                    MyBase.ProcessDataGridViewKey(New KeyEventArgs(Keys.Down))
                ElseIf iColIndex < 7 Then
                    MyBase.ProcessDataGridViewKey(New KeyEventArgs(Keys.Right))
                ElseIf iColIndex > 7 Then
                    MyBase.ProcessDataGridViewKey(New KeyEventArgs(Keys.Home))
                    MyBase.ProcessDataGridViewKey(New KeyEventArgs(Keys.Down))
                End If
            End If

            If Me.Name = "GrigliaSpostamento" Then
                If iColIndex = 5 AndAlso iRowIndex <> Me.RowCount - 1 Then
                    ' The grid wraps only when the first cell of the row has a value. An empty or
                    ' Nothing value counts as "".
                    If Me.Rows(Me.CurrentRow.Index).Cells(0).Value <> "" Then
                        MyBase.ProcessDataGridViewKey(New KeyEventArgs(Keys.Home))
                        MyBase.ProcessDataGridViewKey(New KeyEventArgs(Keys.Down))
                    End If
                ElseIf iColIndex <> 5 Then
                    If iColIndex <> 0 Then
                        MyBase.ProcessDataGridViewKey(New KeyEventArgs(Keys.Right))
                    Else
                        ' Three Right moves from column 0 skip columns 1 and 2. The three Left
                        ' moves from column 3 below mirror this.
                        MyBase.ProcessDataGridViewKey(New KeyEventArgs(Keys.Right))
                        MyBase.ProcessDataGridViewKey(New KeyEventArgs(Keys.Right))
                        MyBase.ProcessDataGridViewKey(New KeyEventArgs(Keys.Right))
                    End If
                End If
            End If

            If Me.Name = "GrigliaContribuisci" Then
                If iColIndex = 3 AndAlso iRowIndex <> Me.RowCount - 1 Then
                    MyBase.ProcessDataGridViewKey(New KeyEventArgs(Keys.Home))
                    MyBase.ProcessDataGridViewKey(New KeyEventArgs(Keys.Down))
                ElseIf iColIndex <> 3 Then
                    MyBase.ProcessDataGridViewKey(New KeyEventArgs(Keys.Right))
                End If
            End If

            If Me.Name = "GrigliaEvasioneArticoli" Then
                ' In this grid only column 9 moves on, going down in the same column; every other
                ' column stays put, and Left does nothing.
                If iColIndex = 9 AndAlso iRowIndex <> Me.RowCount - 1 Then
                    MyBase.ProcessDataGridViewKey(New KeyEventArgs(Keys.Down))
                End If
            End If

            If Me.Name = "GrigliaStampaEtichette" Then
                If iColIndex = 7 AndAlso iRowIndex <> Me.RowCount - 1 Then
                    MyBase.ProcessDataGridViewKey(New KeyEventArgs(Keys.Home))
                    MyBase.ProcessDataGridViewKey(New KeyEventArgs(Keys.Down))
                ElseIf iColIndex <> 7 Then
                    MyBase.ProcessDataGridViewKey(New KeyEventArgs(Keys.Right))
                End If
            End If

            If Me.Name = "GrigliaEtichette" Then
                If iColIndex = 6 AndAlso iRowIndex <> Me.RowCount - 1 Then
                    MyBase.ProcessDataGridViewKey(New KeyEventArgs(Keys.Home))
                    MyBase.ProcessDataGridViewKey(New KeyEventArgs(Keys.Down))
                ElseIf iColIndex <> 6 Then
                    MyBase.ProcessDataGridViewKey(New KeyEventArgs(Keys.Right))
                End If
            End If


        End If

        If Dove = "Giu" Then
            If Me.Name = "Righe" Or Me.Name = "RigheAssistenza" Or Me.Name = "RigheCreazioneMultiplaDocumenti" Then
                MyBase.ProcessDataGridViewKey(New KeyEventArgs(Keys.Down))
            End If

            If Me.Name = "GrigliaSpostamento" Then
                If Me.Rows(Me.CurrentRow.Index).Cells(0).Value <> "" Then
                    MyBase.ProcessDataGridViewKey(New KeyEventArgs(Keys.Down))
                End If
            End If

            If Me.Name = "GrigliaContribuisci" Then
                If Me.Rows(Me.CurrentRow.Index).Cells(0).Value <> "" Then
                    MyBase.ProcessDataGridViewKey(New KeyEventArgs(Keys.Down))
                End If
            End If

            If Me.Name = "GrigliaEvasioneArticoli" Then
                MyBase.ProcessDataGridViewKey(New KeyEventArgs(Keys.Down))
            End If

            If Me.Name = "GrigliaStampaEtichette" Then
                MyBase.ProcessDataGridViewKey(New KeyEventArgs(Keys.Down))
            End If

            If Me.Name = "GrigliaEtichette" Then
                MyBase.ProcessDataGridViewKey(New KeyEventArgs(Keys.Down))
            End If

        End If

        If Dove = "Su" Then
            MyBase.ProcessDataGridViewKey(New KeyEventArgs(Keys.Up))
        End If

        If Dove = "Sinistra" Then
            If Me.Name = "Righe" Or Me.Name = "RigheAssistenza" Or Me.Name = "RigheCreazioneMultiplaDocumenti" Then
                MyBase.ProcessDataGridViewKey(New KeyEventArgs(Keys.Left))
            End If
            If Me.Name = "GrigliaSpostamento" Then
                If iColIndex = 3 Then
                    MyBase.ProcessDataGridViewKey(New KeyEventArgs(Keys.Left))
                    MyBase.ProcessDataGridViewKey(New KeyEventArgs(Keys.Left))
                    MyBase.ProcessDataGridViewKey(New KeyEventArgs(Keys.Left))
                Else
                    MyBase.ProcessDataGridViewKey(New KeyEventArgs(Keys.Left))
                End If
            End If
            If Me.Name = "GrigliaContribuisci" Then
                MyBase.ProcessDataGridViewKey(New KeyEventArgs(Keys.Left))
            End If
            If Me.Name = "GrigliaStampaEtichette" Then
                MyBase.ProcessDataGridViewKey(New KeyEventArgs(Keys.Left))
            End If
            If Me.Name = "GrigliaEtichette" Then
                MyBase.ProcessDataGridViewKey(New KeyEventArgs(Keys.Left))
            End If

        End If
    End Sub

    ''' <summary>
    ''' As on Windows, EndEdit of a grid whose cells are edited on entry (EditOnEnter) only commits the
    ''' text of the open cell, which stays open (the description timers call it after each key; Mono's
    ''' closed the cell, and on the new row went down to the next one).
    ''' </summary>
    Public Shadows Function EndEdit() As Boolean
        If Me.EditMode <> DataGridViewEditMode.EditOnEnter Or Not Me.IsCurrentCellInEditMode Then Return MyBase.EndEdit()
        EndEdit = Me.CommitEdit(DataGridViewDataErrorContexts.Parsing Or DataGridViewDataErrorContexts.Commit)
        CampoMono("isCurrentCellDirty", False)
    End Function

    Private TastoDellaGriglia As Boolean

    ''' <summary>
    ''' Mono's grid hands each key it takes on to the open cell's editor (Windows only the key that opens
    ''' the cell): ProcessKeyPreview knows the key of the grid itself.
    ''' </summary>
    Protected Overrides Function ProcessKeyEventArgs(ByRef m As Message) As Boolean
        TastoDellaGriglia = True
        Try
            Return MyBase.ProcessKeyEventArgs(m)
        Finally
            TastoDellaGriglia = False
        End Try
    End Function

    ''' <summary>
    ''' Under Mono the editing control does not tell the grid what the user types: the open cell never
    ''' turns dirty, and the new row stays the new row until its edit ends (its cells read empty
    ''' meanwhile, and that end moves the current cell down to the next new row). As on Windows, a
    ''' character typed in the open cell makes it dirty until the edit begins again or is committed,
    ''' and makes the new row a row of the grid with a new row below it, as Mono's end of the edit does.
    ''' </summary>
    Protected Overrides Function ProcessKeyPreview(ByRef m As Message) As Boolean
        If m.Msg = &H102 AndAlso Me.IsCurrentCellInEditMode AndAlso CampoMono("isCurrentCellDirty", True) Then
            If Me.CurrentCellAddress.Y = Me.NewRowIndex Then
                CampoMono("new_row_editing", False)
                CampoMono("editing_row", Nothing)
                GetType(DataGridView).GetMethod("PrepareEditingRow", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Me, New Object() {True, False})
            End If
        End If
        ' As on Windows, an F-key pressed in the cell's editor is previewed by the form too (F4, F8... of
        ' the documents' KeyDown); Mono's grid keeps the keys its editor takes from the form. A key of the
        ' grid itself, which the form has already previewed, is not previewed again when the grid hands it
        ' on to the editor (F12 on the lines opened "Ultimi prezzi" again as soon as it was closed).
        Dim Tasto As Keys = CType(m.WParam.ToInt32(), Keys)
        If m.Msg = &H100 AndAlso Tasto >= Keys.F1 AndAlso Tasto <= Keys.F24 AndAlso Me.IsCurrentCellInEditMode AndAlso Me.Parent IsNot Nothing AndAlso Type.GetType("Mono.Runtime") IsNot Nothing Then
            If TastoDellaGriglia Then Return False
            Return GetType(Control).GetMethod("ProcessKeyPreview", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Me.Parent, New Object() {m})
        End If
        Return MyBase.ProcessKeyPreview(m)
    End Function

    ''' <summary>
    ''' Mono's leave (a click on another control) disposes of the open cell's editor, which has the
    ''' focus, before that control gets it, and then gives it only to a form that still has it: the
    ''' focus stayed nowhere (a click on a cell opened none, keys were lost). The grid takes it back
    ''' for Mono to pass it on, as Windows gives it to the control clicked first. The cell of the new
    ''' row, which Mono leaves closed, ends its edit as on Windows (the documents' KeyPreview).
    ''' </summary>
    Protected Overrides Sub OnLeave(ByVal e As EventArgs)
        Dim XplatUI As Type = GetType(Control).Assembly.GetType("System.Windows.Forms.XplatUI")
        Dim Editore As Control = If(Me.EditingControl IsNot Nothing AndAlso Me.EditingControl.ContainsFocus, Me.EditingControl, Nothing)
        If XplatUI IsNot Nothing AndAlso Me.EditMode = DataGridViewEditMode.EditOnEnter AndAlso Me.CurrentCellAddress.X >= 0 AndAlso Me.CurrentCellAddress.Y = Me.NewRowIndex AndAlso Not Me.IsCurrentCellInEditMode Then Me.OnCellEndEdit(New DataGridViewCellEventArgs(Me.CurrentCellAddress.X, Me.CurrentCellAddress.Y))
        MyBase.OnLeave(e)
        If XplatUI IsNot Nothing AndAlso Editore IsNot Nothing AndAlso Editore.IsDisposed Then XplatUI.GetMethod("SetFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).Invoke(Nothing, New Object() {Me.Handle})
    End Sub

    ''' <summary>
    ''' Mono's Rows.Insert and Rows.RemoveAt move the current cell with its row (or, the row removed,
    ''' to the next one) but leave CurrentCellAddress on the index it had: after ↑ on the line above
    ''' the new row it pointed past the rows and the next Right or Enter ended the program. As on
    ''' Windows, the current cell is left and entered again at its row's new index.
    ''' </summary>
    Protected Overrides Sub OnRowsAdded(ByVal e As DataGridViewRowsAddedEventArgs)
        RientraNellaCellaCorrente()
        MyBase.OnRowsAdded(e)
    End Sub

    Protected Overrides Sub OnRowsRemoved(ByVal e As DataGridViewRowsRemovedEventArgs)
        RientraNellaCellaCorrente()
        MyBase.OnRowsRemoved(e)
    End Sub

    Private Sub RientraNellaCellaCorrente()
        Dim Cella As DataGridViewCell = Me.CurrentCell
        If Type.GetType("Mono.Runtime") Is Nothing OrElse Cella Is Nothing OrElse Cella.RowIndex = Me.CurrentCellAddress.Y Then Return
        Me.CurrentCell = Nothing
        Me.CurrentCell = Cella
    End Sub

    ''' <summary>
    ''' As on Windows, a grid entered with no current cell makes its first displayed cell current (Mono
    ''' left none: a click under the lines, then Enter or an arrow, ended the program in MoveToNextCell).
    ''' Mono's FirstDisplayedScrollingRowIndex only keeps what the code set (lines since gone): the first cell.
    ''' </summary>
    Protected Overrides Sub OnEnter(ByVal e As EventArgs)
        MyBase.OnEnter(e)
        If Me.CurrentCell Is Nothing AndAlso Me.RowCount > 0 AndAlso Type.GetType("Mono.Runtime") IsNot Nothing Then Me.CurrentCell = Me(0, 0)
    End Sub

    Protected Overrides Sub OnCellBeginEdit(ByVal e As DataGridViewCellCancelEventArgs)
        CampoMono("isCurrentCellDirty", False)
        MyBase.OnCellBeginEdit(e)
    End Sub

    ''' <summary>Sets a private field of Mono's DataGridView; False where there is none (Windows).</summary>
    Private Function CampoMono(ByVal Nome As String, ByVal Valore As Object) As Boolean
        Dim Campo As Reflection.FieldInfo = GetType(DataGridView).GetField(Nome, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        If Campo IsNot Nothing Then Campo.SetValue(Me, Valore)
        Return Campo IsNot Nothing
    End Function

End Class
