''' <summary>
''' Lets the user order the seven start-up sections, mark which are visible and pick one as the
''' default, keeping the layout in named string settings. DimensionaGrigliaSezioni builds the grid
''' columns and fills the rows either from a built-in list or from the keys
''' F_PrimoAvvio_NomeSezione0..6, F_PrimoAvvio_VisualizzaSezione0..6 and
''' F_PrimoAvvio_SezionePredefinita. SalvaSituazioneSezioni writes the same keys back when the form
''' closes. Clicks are split across two events: Click toggles visibility and records a click on the
''' default column in CliccatoSuPredefinito, and MouseUp then moves rows with the arrow buttons or
''' applies the new default.
''' </summary>
Public Class F_SezioniAvvio

    ''' <summary>
    ''' Set by the Click handler when column 3 is hit, then consumed and reset by MouseUp, which
    ''' WinForms raises after Click for the same press.
    ''' </summary>
    Dim CliccatoSuPredefinito As Boolean

    Private Sub F_SezioniAvvio_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' Saving is skipped while the grid holds one row or none, so a grid in that state does not
        ' overwrite the stored section keys.
        If GrigliaSezioni.RowCount > 1 Then
            SalvaSituazioneSezioni()
        End If
    End Sub

    Private Sub F_SezioniAvvio_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)
        If (g_IconaFormImposta) Then Me.Icon = g_IconaForm
        DimensionaGrigliaSezioni()
    End Sub

    Public Sub DimensionaGrigliaSezioni()

        ' Binding, rows and columns are cleared before rebuilding, so the method can run again on
        ' an already populated grid, as the reset link does.
        GrigliaSezioni.DataSource = Nothing
        GrigliaSezioni.RowCount = 0
        GrigliaSezioni.CurrentCell = Nothing
        GrigliaSezioni.ColumnCount = 0
        GrigliaSezioni.Refresh()

        Dim SezColonnaNome As New DataGridViewTextBoxColumn
        SezColonnaNome.HeaderText = "Sezione"
        SezColonnaNome.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        SezColonnaNome.Width = 126


        Dim Colonna_Su As New DataGridViewButtonColumn
        Colonna_Su.Text = "↑"
        Colonna_Su.DefaultCellStyle.Font = New Font("Verdana", 8, FontStyle.Regular)
        Colonna_Su.DefaultCellStyle.ForeColor = Color.FromArgb(&H40, &H40, &H40)
        Colonna_Su.DataPropertyName = ""
        ' Every button cell shows the column Text, so rows need no value in columns 1 and 2.
        Colonna_Su.UseColumnTextForButtonValue = True
        Colonna_Su.HeaderText = ""
        Colonna_Su.Name = ""
        Colonna_Su.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Colonna_Su.Width = 25

        Dim Colonna_Giu As New DataGridViewButtonColumn
        Colonna_Giu.Text = "↓"
        Colonna_Giu.DefaultCellStyle.Font = New Font("Verdana", 8, FontStyle.Regular)
        Colonna_Giu.DefaultCellStyle.ForeColor = Color.FromArgb(&H40, &H40, &H40)
        Colonna_Giu.DataPropertyName = ""
        Colonna_Giu.UseColumnTextForButtonValue = True
        Colonna_Giu.HeaderText = ""
        Colonna_Giu.Name = ""
        Colonna_Giu.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Colonna_Giu.Width = 25

        Dim SezColonnaVisibile As New DataGridViewCheckBoxColumn
        SezColonnaVisibile.HeaderText = "Visib."
        SezColonnaVisibile.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        SezColonnaVisibile.Width = 30

        Dim SezColonnaPredefinita As New DataGridViewImageColumn
        SezColonnaPredefinita.HeaderText = "Pred."
        SezColonnaPredefinita.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        SezColonnaPredefinita.Width = 30


        ' Holds 1 for the default section and 0 otherwise; the image in column 3 is only what the
        ' user sees, and saving reads this column instead.
        Dim SezColonnaCheckPredefinita As New DataGridViewCheckBoxColumn
        SezColonnaCheckPredefinita.HeaderText = "CheckPred."
        SezColonnaCheckPredefinita.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        SezColonnaCheckPredefinita.Width = 30


        ' Column layout by index is 0 name, 1 up arrow, 2 down arrow, 3 default marker image, 4
        ' visible checkbox, 5 hidden default flag, and every handler below addresses cells by
        ' these indexes.
        GrigliaSezioni.Columns.Insert(0, SezColonnaNome)
        GrigliaSezioni.Columns.Insert(1, Colonna_Su)
        GrigliaSezioni.Columns.Insert(2, Colonna_Giu)
        GrigliaSezioni.Columns.Insert(3, SezColonnaPredefinita)
        GrigliaSezioni.Columns.Insert(4, SezColonnaVisibile)
        GrigliaSezioni.Columns.Insert(5, SezColonnaCheckPredefinita)

        ' Sorting is off on every column, so header clicks cannot reorder rows; only the arrow
        ' buttons change the order.
        GrigliaSezioni.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaSezioni.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaSezioni.Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaSezioni.Columns(3).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaSezioni.Columns(4).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaSezioni.Columns(5).SortMode = DataGridViewColumnSortMode.NotSortable

        GrigliaSezioni.Columns(5).Visible = False

        ' An empty first name key means no layout has been saved, or the reset link has cleared
        ' it, so the built-in list is used with Dashboard as the default and all seven sections
        ' visible.
        If LeggiVarString("F_PrimoAvvio_NomeSezione0") = "" Then

            GrigliaSezioni.RowCount = 7

            GrigliaSezioni.Rows(0).Cells(0).Value = "Dashboard"
            GrigliaSezioni.Rows(1).Cells(0).Value = "Documenti"
            GrigliaSezioni.Rows(2).Cells(0).Value = "Scadenze"
            GrigliaSezioni.Rows(3).Cells(0).Value = "Sottoscorta"
            GrigliaSezioni.Rows(4).Cells(0).Value = "Memo"
            GrigliaSezioni.Rows(5).Cells(0).Value = "Automezzi"
            GrigliaSezioni.Rows(6).Cells(0).Value = "Lavagna"


            GrigliaSezioni.Rows(0).Cells(3).Value = ImmagineSezionePredefinita.Image
            GrigliaSezioni.Rows(0).Cells(5).Value = 1


            GrigliaSezioni.Rows(1).Cells(3).Value = ImmagineVuota.Image
            GrigliaSezioni.Rows(2).Cells(3).Value = ImmagineVuota.Image
            GrigliaSezioni.Rows(3).Cells(3).Value = ImmagineVuota.Image
            GrigliaSezioni.Rows(4).Cells(3).Value = ImmagineVuota.Image
            GrigliaSezioni.Rows(5).Cells(3).Value = ImmagineVuota.Image
            GrigliaSezioni.Rows(6).Cells(3).Value = ImmagineVuota.Image

            GrigliaSezioni.Rows(0).Cells(4).Value = 1
            GrigliaSezioni.Rows(1).Cells(4).Value = 1
            GrigliaSezioni.Rows(2).Cells(4).Value = 1
            GrigliaSezioni.Rows(3).Cells(4).Value = 1
            GrigliaSezioni.Rows(4).Cells(4).Value = 1
            GrigliaSezioni.Rows(5).Cells(4).Value = 1
            GrigliaSezioni.Rows(6).Cells(4).Value = 1

        Else

            ' Reads the seven saved slots in order. A row is marked as default when its name
            ' equals the stored default name, so two rows with the same name would both be marked.
            For Ndx As Integer = 0 To 6

                GrigliaSezioni.Rows.Add()

                GrigliaSezioni.Rows(Ndx).Cells(0).Value = LeggiVarString("F_PrimoAvvio_NomeSezione" & Ndx)

                If LeggiVarString("F_PrimoAvvio_SezionePredefinita") = LeggiVarString("F_PrimoAvvio_NomeSezione" & Ndx) Then
                    GrigliaSezioni.Rows(Ndx).Cells(3).Value = ImmagineSezionePredefinita.Image
                    GrigliaSezioni.Rows(Ndx).Cells(5).Value = 1
                Else
                    GrigliaSezioni.Rows(Ndx).Cells(3).Value = ImmagineVuota.Image
                    GrigliaSezioni.Rows(Ndx).Cells(5).Value = 0
                End If

                ' Only the exact text "si" counts as visible; any other value, including an empty
                ' one, shows the section as hidden.
                If LeggiVarString("F_PrimoAvvio_VisualizzaSezione" & Ndx) = "si" Then
                    GrigliaSezioni.Rows(Ndx).Cells(4).Value = 1
                Else
                    GrigliaSezioni.Rows(Ndx).Cells(4).Value = 0
                End If
            Next

        End If

        GrigliaSezioni.ClearSelection()

    End Sub


    Private Sub GrigliaSezioni_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GrigliaSezioni.CellMouseLeave

        Cursor = Cursors.Default

    End Sub

    Private Sub GrigliaSezioni_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GrigliaSezioni.CellMouseMove
        ' The hand cursor appears over the clickable columns 1 to 4. The name column shows the
        ' default cursor, and CellMouseLeave restores it when the pointer leaves a cell.
        If (e.ColumnIndex = 1 Or e.ColumnIndex = 2 Or e.ColumnIndex = 3 Or e.ColumnIndex = 4) Then
            Cursor = Cursors.Hand
        Else
            Cursor = Cursors.Default
        End If
    End Sub

    Private Sub GrigliaSezioni_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrigliaSezioni.Click

        ' A click on column 3 is only recorded here; the marker is moved in MouseUp.
        If GrigliaSezioni.CurrentCellAddress.X = 3 Then
            CliccatoSuPredefinito = True
            GrigliaSezioni.ClearSelection()

        ElseIf GrigliaSezioni.CurrentCellAddress.X = 4 Then
            ' Flips the visible value: 1 becomes 0, and any other value becomes 1.
            If GrigliaSezioni.Rows(GrigliaSezioni.CurrentRow.Index).Cells(4).Value = 1 Then
                GrigliaSezioni.Rows(GrigliaSezioni.CurrentRow.Index).Cells(4).Value = 0
            Else
                GrigliaSezioni.Rows(GrigliaSezioni.CurrentRow.Index).Cells(4).Value = 1
            End If
            GrigliaSezioni.ClearSelection()
        Else
        End If

    End Sub

    Private Sub GrigliaSezioni_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GrigliaSezioni.MouseUp

        ' The name column takes no action on mouse-up.
        If GrigliaSezioni.CurrentCellAddress.X = 0 Then
        Else

            If GrigliaSezioni.CurrentCellAddress.X = 1 Then

                Dim NR As Integer = GrigliaSezioni.CurrentRow.Index

                ' The first row cannot move up.
                If NR > 0 Then
                    Dim ImagePredef As Image
                    Dim TestoNomeSez As String
                    Dim Val_Predefinita As Integer
                    Dim Val_Visibile As Integer

                    ' Moves the row up through a blank row. With NR = 2, inserting at 1 pushes old
                    ' row 1 to index 2 and the clicked row to index 3 (NR + 1). Its values are
                    ' copied, index 3 is removed, and the values are written into the blank row at
                    ' 1, leaving the clicked row above its former neighbour.
                    GrigliaSezioni.Rows.Insert(NR - 1, 1)

                    TestoNomeSez = GrigliaSezioni.Rows(NR + 1).Cells(0).FormattedValue
                    ImagePredef = GrigliaSezioni.Rows(NR + 1).Cells(3).Value

                    Val_Visibile = Val(GrigliaSezioni.Rows(NR + 1).Cells(4).Value)
                    Val_Predefinita = Val(GrigliaSezioni.Rows(NR + 1).Cells(5).Value)

                    GrigliaSezioni.Rows.RemoveAt(NR + 1)

                    GrigliaSezioni.Rows(NR - 1).Cells(0).Value = TestoNomeSez
                    GrigliaSezioni.Rows(NR - 1).Cells(3).Value = ImagePredef
                    GrigliaSezioni.Rows(NR - 1).Cells(4).Value = Val_Visibile
                    GrigliaSezioni.Rows(NR - 1).Cells(5).Value = Val_Predefinita

                End If

            End If

            If GrigliaSezioni.CurrentCellAddress.X = 2 Then

                Dim NR As Integer = GrigliaSezioni.CurrentRow.Index

                ' The last row cannot move down.
                If NR < GrigliaSezioni.RowCount - 1 Then
                    Dim ImagePredef As Image
                    Dim TestoNomeSez As String
                    Dim Val_Predefinita As Integer
                    Dim Val_Visibile As Integer

                    ' Moves down by lifting the next row over the clicked one. With NR = 3, a
                    ' blank row at 3 pushes the clicked row to 4 and the next row to 5 (NR + 2).
                    ' That row's values go into the blank row at 3 and index 5 is removed, so the
                    ' clicked row now sits below it.
                    GrigliaSezioni.Rows.Insert(NR, 1)

                    TestoNomeSez = GrigliaSezioni.Rows(NR + 2).Cells(0).FormattedValue
                    ImagePredef = GrigliaSezioni.Rows(NR + 2).Cells(3).Value

                    Val_Visibile = Val(GrigliaSezioni.Rows(NR + 2).Cells(4).Value)
                    Val_Predefinita = Val(GrigliaSezioni.Rows(NR + 2).Cells(5).Value)

                    GrigliaSezioni.Rows.RemoveAt(NR + 2)

                    GrigliaSezioni.Rows(NR).Cells(0).Value = TestoNomeSez
                    GrigliaSezioni.Rows(NR).Cells(3).Value = ImagePredef
                    GrigliaSezioni.Rows(NR).Cells(4).Value = Val_Visibile
                    GrigliaSezioni.Rows(NR).Cells(5).Value = Val_Predefinita
                End If

            End If

            ' Applies a default-column click recorded by Click. All markers are cleared first,
            ' then the current row gets the marker image and flag 1, so exactly one row is flagged
            ' afterwards.
            If CliccatoSuPredefinito Then
                CancellaPredefiniti()
                GrigliaSezioni.Rows(GrigliaSezioni.CurrentRow.Index).Cells(3).Value = ImmagineSezionePredefinita.Image
                GrigliaSezioni.Rows(GrigliaSezioni.CurrentRow.Index).Cells(5).Value = 1
                CliccatoSuPredefinito = False
            End If

            GrigliaSezioni.ClearSelection()

        End If
    End Sub

    ''' <summary>
    ''' Resets the marker image and hidden flag of every row; the caller then marks the chosen row.
    ''' </summary>
    Public Sub CancellaPredefiniti()
        On Error Resume Next
        For i As Integer = 0 To GrigliaSezioni.RowCount - 1
            GrigliaSezioni.Rows(i).Cells(3).Value = ImmagineVuota.Image
            GrigliaSezioni.Rows(i).Cells(5).Value = 0
        Next
        On Error GoTo 0

    End Sub


    ''' <summary>
    ''' Writes each row's name and visibility under the slot matching its row index, so the saved
    ''' order is the grid order. The default key is written from the flagged row and stays unchanged
    ''' when no row is flagged.
    ''' </summary>
    Public Sub SalvaSituazioneSezioni()
        For Riga As Integer = 0 To GrigliaSezioni.RowCount - 1

            ScriviVarString("F_PrimoAvvio_NomeSezione" & Riga, GrigliaSezioni.Rows(Riga).Cells(0).FormattedValue)

            If ConvertiTrueFalse(GrigliaSezioni.Rows(Riga).Cells(5).Value) = 1 Then
                ScriviVarString("F_PrimoAvvio_SezionePredefinita", GrigliaSezioni.Rows(Riga).Cells(0).FormattedValue)
            End If

            If ConvertiTrueFalse(GrigliaSezioni.Rows(Riga).Cells(4).Value) = 1 Then
                ScriviVarString("F_PrimoAvvio_VisualizzaSezione" & Riga, "si")
            Else
                ScriviVarString("F_PrimoAvvio_VisualizzaSezione" & Riga, "no")
            End If

        Next

    End Sub

    ''' <summary>
    ''' Clearing on every selection change keeps rows from ever showing as selected. The handlers
    ''' rely on CurrentCellAddress and CurrentRow, which ClearSelection leaves in place.
    ''' </summary>
    Private Sub GrigliaSezioni_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrigliaSezioni.SelectionChanged
        GrigliaSezioni.ClearSelection()
    End Sub

    Private Sub ReimpostaPredefinite_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles ReimpostaPredefinite.LinkClicked

        ' DefaultButton2 makes No the preselected answer.
        If MsgBox("Reimpostare la situazione predefinita delle sezioni?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2) = MsgBoxResult.No Then
            Exit Sub
        End If

        GrigliaSezioni.DataSource = Nothing
        GrigliaSezioni.RowCount = 1
        GrigliaSezioni.CurrentCell = Nothing
        GrigliaSezioni.ColumnCount = 0
        GrigliaSezioni.Refresh()

        ' Emptying the first name key makes DimensionaGrigliaSezioni fall back to the built-in
        ' list.
        ScriviVarString("F_PrimoAvvio_NomeSezione0", "")

        If Not g_DisabilitaLogOperazioni Then ScriviLog(g_Utente, My.Computer.Name, Date.Now(), "Reimpostazione predefinita sezioni finestra di avvio", False)

        DimensionaGrigliaSezioni()
        ' Closing raises FormClosing, which saves the rebuilt seven-row default layout because
        ' RowCount is now above 1.
        Me.Close()

    End Sub


End Class
