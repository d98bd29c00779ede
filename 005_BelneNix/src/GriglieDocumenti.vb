''' <summary>
''' Helpers shared by the line grids of the document screens (F_Documenti, F_CreazioneMultiplaDocumenti,
''' F_GestioneEvasi), whose cells are edited as soon as they are entered (EditOnEnter).
''' </summary>
Module GriglieDocumenti

    ''' <summary>
    ''' Called from CellValueChanged. When the code writes into the cell that is open for editing
    ''' and the user has typed nothing there, the editor is refreshed with the new value: under Mono
    ''' leaving the cell commits the editor's old text even when it is not dirty, which would wipe
    ''' what the code wrote (for example the article code set by InserisciArticoloInRiga). What the
    ''' user types is still committed as usual. Returns True when the editor was refreshed, so the
    ''' caller can take the written value as the one the cell had on entry (Mono starts editing the
    ''' current cell even when the grid has no focus, so the end of that edit must not look like a
    ''' change typed by the user).
    ''' </summary>
    Public Function MantieniValoreCellaInModifica(ByVal Griglia As DataGridView, ByVal e As DataGridViewCellEventArgs) As Boolean
        If Griglia.CurrentCell Is Nothing Then Return False
        If e.RowIndex <> Griglia.CurrentCell.RowIndex Or e.ColumnIndex <> Griglia.CurrentCell.ColumnIndex Then Return False
        If Griglia.IsCurrentCellInEditMode And Not Griglia.IsCurrentCellDirty Then
            ' Mono's RefreshEdit knows no cell edited without a control (the check boxes): its value is
            ' refreshed as Windows' RefreshEdit does.
            If Griglia.EditingControl Is Nothing Then
                CType(Griglia.CurrentCell, IDataGridViewEditingCell).EditingCellFormattedValue = Griglia.CurrentCell.FormattedValue
            Else
                Griglia.RefreshEdit()
            End If
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Called from CellBeginEdit. As on Windows, a cell is edited only while the grid has the focus:
    ''' Mono also opens the current cell of a grid that has none, so the end of that edit (when
    ''' another control takes the focus) wrote the cell again and marked the document as modified.
    ''' </summary>
    Public Sub ModificaSoloConFocus(ByVal Griglia As DataGridView, ByVal e As DataGridViewCellCancelEventArgs)
        If Not Griglia.Focused And Not Griglia.ContainsFocus Then e.Cancel = True
    End Sub

    ''' <summary>
    ''' Called from GotFocus: with EditOnEnter the current cell is opened when the grid gets the
    ''' focus, as Windows does (Mono does not). Mono also gives the focus back to the grid while it
    ''' moves from one cell to the next (its end of the edit): the cell is opened once that is over,
    ''' if it is still closed, so that the cell left does not stay open. A cell of the new row is
    ''' left closed, as Mono leaves it until a key is typed in it (the end of its edit would make it
    ''' a row of the grid).
    ''' </summary>
    Public Sub ModificaAllIngresso(ByVal Griglia As DataGridView)
        If Griglia.EditMode <> DataGridViewEditMode.EditOnEnter Then Exit Sub
        Griglia.BeginInvoke(New MethodInvoker(Sub()
                                                  If Griglia.CurrentCell Is Nothing Then Exit Sub
                                                  If Griglia.IsCurrentCellInEditMode Or Griglia.CurrentCell.ReadOnly Or Griglia.CurrentCell.RowIndex = Griglia.NewRowIndex Then Exit Sub
                                                  Griglia.BeginEdit(False)
                                              End Sub))
    End Sub

End Module
