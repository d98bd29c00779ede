''' <summary>
''' Edits the extra references (a type, a text, a number and a date) attached to one document line,
''' identified by RigaDocumento.Text, while that list is kept in F_Documenti.GrigliaAltriDati. On
''' load the grid columns are rebuilt, the type combo is filled with the distinct types stored in
''' the database, and the line's rows are copied in from F_Documenti; on closing, all of that line's
''' rows in F_Documenti are replaced by the local grid. In between, the input fields act as an
''' editor: clicking a row loads it and stores its index in RigaSelezionata, which switches
''' Inserisci from appending to replacing. The NoGrigliaClick flag is shared by the insert, delete
''' and click handlers so that selection changes made by code do not load a row into the fields.
''' </summary>
Public Class F_AltriDatiGestionali

    ''' <summary>
    ''' While True, a grid click or selection change only clears the selection instead of loading
    ''' the current row into the fields; code sets it around its own row additions and removals.
    ''' </summary>
    Private NoGrigliaClick As Boolean

    Private Sub F_AltriDatiGestionali_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        ' The write-back runs before the button is recolored, so F_Documenti's grid already holds
        ' this line's current rows when ColoraPulsanteAltriDati is called.
        AggionaGrigliaAltriDatiInDocumenti()

        F_Documenti.ColoraPulsanteAltriDati()

    End Sub

    ' As in F_EsportazioneInvioXML: the window is fixed at its size, Windows scales MinimumSize/MaximumSize
    ' with the form's font scaling (AutoScaleMode), Mono does not and cut off the edge of the window.
    Protected Overrides Sub ScaleControl(ByVal factor As SizeF, ByVal specified As BoundsSpecified)
        MyBase.ScaleControl(factor, specified)
        MinimumSize = Size : MaximumSize = Size
    End Sub

    Private Sub F_AltriDatiGestionali_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)

        If g_IconaFormImposta = True Then Me.Icon = g_IconaForm
        GrigliaAltriDati.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaAltriDati.DefaultCellStyle.ForeColor = Color.Black
        ' The columns must exist before CaricaDatiDaGrigliaAltriDatiInDocumenti, which fills cells
        ' 0 to 3 by index.
        DimensionaGrigliaAltriDati()

        CaricaTipoDato()

        CaricaDatiDaGrigliaAltriDatiInDocumenti()


    End Sub

    Public Sub CaricaTipoDato()
        ' Errors are skipped rather than reported, so a failed query leaves the combo with no
        ' suggestions while the form still opens.
        On Error Resume Next
        Dim Comando As New MySql.Data.MySqlClient.MySqlCommand
        Dim Riga As MySql.Data.MySqlClient.MySqlDataReader

        Dim CampoPrima As String

        ' The typed text is saved and put back, so clearing the items does not lose what the user
        ' has already entered.
        CampoPrima = TipoDato.Text
        TipoDato.Text = ""
        TipoDato.Items.Clear()
        TipoDato.Text = CampoPrima

        ' GROUP BY returns each stored type only once, sorted, which gives a list of distinct
        ' suggestions.
        g_Comando = "Select TipoDato FROM TabellaAltriDatiRigheDocumento WHERE indice > 0 GROUP BY TipoDato ORDER BY TipoDato "

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Riga = Comando.ExecuteReader

        If Riga.HasRows = True Then
            Do While Riga.Read()
                TipoDato.Items.Add(Riga.Item("TipoDato"))
            Loop
        End If

        Riga.Close()
        On Error GoTo 0
    End Sub

    Private Sub TipoDato_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TipoDato.KeyPress
        Dim t_keyascii As Short
        t_keyascii = Asc(e.KeyChar)
        ' Enter (13) moves through the fields in order: type, text, number, date, then insert.
        ' Marking it handled keeps the key from reaching the control.
        If t_keyascii = 13 Then
            e.Handled = True
            RiferimentoTesto.Focus()
        End If
        e.Handled = (Convert.ToInt32(e.KeyChar) = 13)
    End Sub

    Private Sub RiferimentoTesto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles RiferimentoTesto.KeyPress
        Dim t_keyascii As Short
        t_keyascii = Asc(e.KeyChar)
        If t_keyascii = 13 Then
            e.Handled = True
            RiferimentoNumero.Focus()
        End If
        e.Handled = (Convert.ToInt32(e.KeyChar) = 13)
    End Sub

    Private Sub RiferimentoNumero_KeyPress(sender As Object, e As KeyPressEventArgs) Handles RiferimentoNumero.KeyPress
        Dim t_keyascii As Short
        t_keyascii = Asc(e.KeyChar)
        ' A typed period (46) and a typed comma (44) both arrive as a comma, so either key gives
        ' the same character in the number.
        If t_keyascii = 46 Or t_keyascii = 44 Then e.KeyChar = ","
        If t_keyascii = 13 Then
            e.Handled = True
            RiferimentoData.Focus()
        End If
        e.Handled = (Convert.ToInt32(e.KeyChar) = 13)
    End Sub

    Private Sub RiferimentoData_KeyPress(sender As Object, e As KeyPressEventArgs) Handles RiferimentoData.KeyPress
        Dim t_keyascii As Short
        t_keyascii = Asc(e.KeyChar)
        If t_keyascii = 13 Then
            e.Handled = True
            ' Enter in the last field submits the row exactly as the Inserisci button does.
            Inserisci_Click("", AcceptButton)
        End If
        e.Handled = (Convert.ToInt32(e.KeyChar) = 13)
    End Sub

    Private Sub RiferimentoData_DoubleClick(sender As Object, e As EventArgs) Handles RiferimentoData.DoubleClick
        On Error Resume Next

        ' The current text goes to the calendar through the shared g_DataSelezionata; an empty
        ' result leaves the field unchanged.
        g_DataSelezionata = RiferimentoData.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then RiferimentoData.Text = g_DataSelezionata

        On Error GoTo 0

    End Sub

    Public Sub PulisciCampi()

        ' Blanking RigaSelezionata fires its TextChanged handler, which puts the button back into
        ' insert mode.
        RigaSelezionata.Text = ""
        TipoDato.Text = ""
        RiferimentoTesto.Text = ""
        RiferimentoNumero.Text = ""
        RiferimentoData.Text = ""

        GrigliaAltriDati.ClearSelection()

    End Sub

    Private Sub Inserisci_Click(sender As Object, e As EventArgs) Handles Inserisci.Click

        If TipoDato.Text = "" Then
            MsgBox("Valorizzare il tipo di dato!", MsgBoxStyle.Critical)
            TipoDato.Focus()
            Exit Sub
        End If

        ' The date is normalised first, and anything that is still not a date is cleared, so an
        ' invalid date is dropped without a message rather than blocking the insert.
        RiferimentoData.Text = ConvertiInDataSenzaMsgbox(RiferimentoData.Text)
        If IsDateCris(RiferimentoData.Text) = False Then RiferimentoData.Text = ""

        If Trim(RiferimentoData.Text) <> "" Then
            If IsDateCris(RiferimentoData.Text) = False Then
                MsgBox("Valorizzare correttamente il campo data!", MsgBoxStyle.Critical)
                RiferimentoData.Focus()
                Exit Sub
            End If
        End If

        ' A row needs at least one of text, number or date; the type alone is not enough.
        If Trim(RiferimentoTesto.Text) = "" And Trim(RiferimentoNumero.Text) = "" And IsDateCris(Trim(RiferimentoData.Text)) = False Then
            MsgBox("Valorizzare correttamente i campi!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If RigaSelezionata.Text = "" Then

            ' The new row, selected in an empty grid, must not be copied back into the fields.
            NoGrigliaClick = True
            GrigliaAltriDati.Rows.Add()
            NoGrigliaClick = False
            GrigliaAltriDati.Rows(GrigliaAltriDati.RowCount - 1).Cells(0).Value = Trim(TipoDato.Text)
            GrigliaAltriDati.Rows(GrigliaAltriDati.RowCount - 1).Cells(1).Value = Trim(RiferimentoTesto.Text)
            If Trim(RiferimentoNumero.Text) <> "" Then
                ' The number cell holds the converted value, or an empty string when the field is
                ' blank, so that cell is never left unset.
                GrigliaAltriDati.Rows(GrigliaAltriDati.RowCount - 1).Cells(2).Value = ConvertiInNumero(RiferimentoNumero.Text)
            Else
                GrigliaAltriDati.Rows(GrigliaAltriDati.RowCount - 1).Cells(2).Value = ""
            End If

            ' The date cell is written only for a valid date, in the short date format.
            If IsDateCris(Trim(RiferimentoData.Text)) = True Then GrigliaAltriDati.Rows(GrigliaAltriDati.RowCount - 1).Cells(3).Value = FormatDateTime(DateValue(Trim(RiferimentoData.Text)), DateFormat.ShortDate)

        Else

            ' Editing replaces the row in place. A new row is inserted at the selected index,
            ' which pushes the old row down by one; the new row is filled and the old one is
            ' removed. For example, with RigaSelezionata "2", the row goes in at 2, the old row
            ' moves to 3, and index 3 is removed.
            GrigliaAltriDati.Rows.Insert(Convert.ToInt32(RigaSelezionata.Text), 1)
            GrigliaAltriDati.Rows(Val(RigaSelezionata.Text)).Cells(0).Value = Trim(TipoDato.Text)
            GrigliaAltriDati.Rows(Val(RigaSelezionata.Text)).Cells(1).Value = Trim(RiferimentoTesto.Text)
            If Trim(RiferimentoNumero.Text) <> "" Then
                GrigliaAltriDati.Rows(Val(RigaSelezionata.Text)).Cells(2).Value = ConvertiInNumero(RiferimentoNumero.Text)
            Else
                GrigliaAltriDati.Rows(Val(RigaSelezionata.Text)).Cells(2).Value = ""
            End If

            If IsDateCris(Trim(RiferimentoData.Text)) = True Then GrigliaAltriDati.Rows(Val(RigaSelezionata.Text)).Cells(3).Value = FormatDateTime(DateValue(Trim(RiferimentoData.Text)), DateFormat.ShortDate)

            GrigliaAltriDati.Rows.RemoveAt(Val(RigaSelezionata.Text) + 1)

        End If

        ' Clearing the fields also leaves edit mode, so the next Inserisci appends a row.
        GrigliaAltriDati.ClearSelection()
        PulisciCampi()
        TipoDato.Focus()

    End Sub

    Private Sub CancellaTutto_Click(sender As Object, e As EventArgs) Handles CancellaTutto.Click
        ' DefaultButton2 makes No the default, so pressing Enter does not wipe the grid.
        If (MsgBox("Attenzione, cancellare tutti i dati visualizzati?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2)) = MsgBoxResult.No Then Exit Sub
        ' This empties only the local grid. F_Documenti loses this line's rows only when the form
        ' closes and the write-back runs.
        GrigliaAltriDati.RowCount = 0
        PulisciCampi()
        TipoDato.Focus()
    End Sub

    Private Sub GrigliaAltriDati_KeyPress(sender As Object, e As KeyPressEventArgs) Handles GrigliaAltriDati.KeyPress
        Dim t_keyascii As Short
        t_keyascii = Asc(e.KeyChar)
        ' Esc (27) on the grid clears the fields and the selection, which leaves edit mode.
        If t_keyascii = 27 Then PulisciCampi()
    End Sub

    Private Sub GrigliaAltriDati_MouseDown(sender As Object, e As MouseEventArgs) Handles GrigliaAltriDati.MouseDown
        ' A real mouse press always clears the flag, so the user's own click loads the row even if
        ' code left the flag set.
        NoGrigliaClick = False
    End Sub

    Private Sub GrigliaAltriDati_Click(sender As Object, e As EventArgs) Handles GrigliaAltriDati.Click
        On Error Resume Next
        ' The handler does nothing with no selected row, or before the grid columns have been
        ' built.
        If GrigliaAltriDati.SelectedRows.Count = 0 Or GrigliaAltriDati.ColumnCount <= 1 Then Exit Sub

        If NoGrigliaClick = True Then
            GrigliaAltriDati.ClearSelection()
            Exit Sub
        End If

        ' Storing the index switches Inserisci to "Modifica", and Inserisci later uses this index
        ' to replace the row.
        RigaSelezionata.Text = GrigliaAltriDati.CurrentRow.Index
        TipoDato.Text = GrigliaAltriDati.Rows(GrigliaAltriDati.CurrentRow.Index).Cells(0).FormattedValue
        RiferimentoTesto.Text = GrigliaAltriDati.Rows(GrigliaAltriDati.CurrentRow.Index).Cells(1).FormattedValue
        RiferimentoNumero.Text = GrigliaAltriDati.Rows(GrigliaAltriDati.CurrentRow.Index).Cells(2).FormattedValue
        RiferimentoData.Text = GrigliaAltriDati.Rows(GrigliaAltriDati.CurrentRow.Index).Cells(3).FormattedValue

        NoGrigliaClick = False

        'CANCELLA RIGA
        Dim indice As Point
        indice = GrigliaAltriDati.CurrentCellAddress

        ' Column 4 is the image column with the delete icon. The row is first loaded into the
        ' fields. If the user answers No, it stays loaded for editing; if Yes, it is removed and
        ' the fields are cleared.
        If indice.X = 4 Then
            If (MsgBox("Cancellare la riga selezionata?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)) = MsgBoxResult.Yes Then
                ' The next row, made current and selected, must not be loaded (nor asked about again).
                NoGrigliaClick = True
                GrigliaAltriDati.Rows.RemoveAt(GrigliaAltriDati.CurrentRow.Index)
                NoGrigliaClick = False
                PulisciCampi()
                TipoDato.Focus()

            End If
        End If

        On Error GoTo 0
    End Sub
    Private Sub GrigliaAltriDati_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles GrigliaAltriDati.CellMouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub GrigliaAltriDati_CellMouseMove(sender As Object, e As DataGridViewCellMouseEventArgs) Handles GrigliaAltriDati.CellMouseMove
        ' The hand cursor shows only over the delete column.
        If e.ColumnIndex = 4 Then Me.Cursor = Cursors.Hand Else Me.Cursor = Cursors.Default
    End Sub

    Private Sub GrigliaAltriDati_SelectionChanged(sender As Object, e As EventArgs) Handles GrigliaAltriDati.SelectionChanged
        If GrigliaAltriDati.SelectedRows.Count > 0 Then
            ' A selection made with rows is passed to ClickDaSelezione together with a callback
            ' that runs the click handler. With no selection, edit mode is reset unless
            ' SelezioneInSpostamento reports true.
            ClickDaSelezione(GrigliaAltriDati, Sub() GrigliaAltriDati_Click("", AcceptButton))
        ElseIf Not SelezioneInSpostamento(GrigliaAltriDati) Then
            RigaSelezionata.Text = ""
            GrigliaAltriDati.ClearSelection()
        End If
    End Sub

    Public Sub DimensionaGrigliaAltriDati()
        GrigliaAltriDati.DataSource = Nothing
        ' The grid is reset before the columns are rebuilt. The current cell is released first, as
        ' the comment below explains.
        GrigliaAltriDati.RowCount = 1
        ' Under Mono removing columns below a current cell fails: the cell is released first.
        GrigliaAltriDati.CurrentCell = Nothing
        GrigliaAltriDati.ColumnCount = 0
        GrigliaAltriDati.Refresh()
        GrigliaAltriDati.AutoGenerateColumns = False

        Dim ColonnaTipoDato As New DataGridViewTextBoxColumn
        ColonnaTipoDato.HeaderText = "Tipo Dato"
        ' Each column width is taken from the input control for the same value, which keeps the
        ' grid columns lined up under the fields.
        ColonnaTipoDato.Width = TipoDato.Width - 1
        Dim ColonnaRiferimentoTesto As New DataGridViewTextBoxColumn
        ColonnaRiferimentoTesto.HeaderText = "Testo"
        ColonnaRiferimentoTesto.Width = RiferimentoTesto.Width
        Dim ColonnaRiferimentoNumero As New DataGridViewTextBoxColumn
        ColonnaRiferimentoNumero.HeaderText = "Numero"
        ColonnaRiferimentoNumero.Width = RiferimentoNumero.Width + 2
        Dim ColonnaRiferimentoData As New DataGridViewTextBoxColumn
        ColonnaRiferimentoData.HeaderText = "Data"
        ColonnaRiferimentoData.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ColonnaRiferimentoData.Width = RiferimentoData.Width + 1
        Dim ColonnaCancella As New DataGridViewImageColumn
        ColonnaCancella.Image = PulsantePerImmagine.Image
        ColonnaCancella.DataPropertyName = ""
        ColonnaCancella.HeaderText = ""
        ColonnaCancella.Name = ""
        ColonnaCancella.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ColonnaCancella.Width = CancellaTutto.Width + 1
        Dim ColonnaVuota As New DataGridViewTextBoxColumn
        ColonnaVuota.HeaderText = " "
        ' The last column fills the remaining width. Its selection color equals its back color, so
        ' a selected row shows no highlight in that area.
        ColonnaVuota.DefaultCellStyle.BackColor = Color.FromArgb(240, 240, 240)
        ColonnaVuota.DefaultCellStyle.SelectionBackColor = ColonnaVuota.DefaultCellStyle.BackColor
        ColonnaVuota.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        ' Adds DataGridView columns to the DataGridView control.

        GrigliaAltriDati.Columns.Insert(0, ColonnaTipoDato)
        GrigliaAltriDati.Columns.Insert(1, ColonnaRiferimentoTesto)
        GrigliaAltriDati.Columns.Insert(2, ColonnaRiferimentoNumero)
        GrigliaAltriDati.Columns.Insert(3, ColonnaRiferimentoData)
        GrigliaAltriDati.Columns.Insert(4, ColonnaCancella)
        GrigliaAltriDati.Columns.Insert(5, ColonnaVuota)

        ' Sorting is disabled for every column. RigaSelezionata holds a row index, and on save the
        ' row order becomes the progressive number, so reordering by header clicks would break
        ' both.
        For t As Integer = 0 To GrigliaAltriDati.ColumnCount - 1
            GrigliaAltriDati.Columns(t).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
    End Sub

    Private Sub RigaSelezionata_TextChanged(sender As Object, e As EventArgs) Handles RigaSelezionata.TextChanged
        If RigaSelezionata.Text <> "" Then
            Inserisci.Text = "Modifica"
            Inserisci.Font = New Font("Arial", 9, FontStyle.Bold Or FontStyle.Underline)
            Inserisci.ForeColor = Color.SandyBrown
        Else
            Inserisci.Text = "Inserisci"
            Inserisci.Font = New Font("Arial", 9, FontStyle.Bold)
            Inserisci.ForeColor = Color.Black
        End If
    End Sub

    Public Sub CaricaDatiDaGrigliaAltriDatiInDocumenti()
        ' Column 6 of F_Documenti's grid holds the document line, and columns 8 to 11 hold the
        ' type, text, number and date. Only rows of this line are copied, in their existing order.
        For t As Integer = 0 To F_Documenti.GrigliaAltriDati.RowCount - 1
            If F_Documenti.GrigliaAltriDati.Rows(t).Cells(6).FormattedValue = RigaDocumento.Text Then
                GrigliaAltriDati.Rows.Add()
                GrigliaAltriDati.Rows(GrigliaAltriDati.RowCount - 1).Cells(0).Value = F_Documenti.GrigliaAltriDati.Rows(t).Cells(8).FormattedValue
                GrigliaAltriDati.Rows(GrigliaAltriDati.RowCount - 1).Cells(1).Value = F_Documenti.GrigliaAltriDati.Rows(t).Cells(9).FormattedValue
                GrigliaAltriDati.Rows(GrigliaAltriDati.RowCount - 1).Cells(2).Value = F_Documenti.GrigliaAltriDati.Rows(t).Cells(10).FormattedValue
                GrigliaAltriDati.Rows(GrigliaAltriDati.RowCount - 1).Cells(3).Value = F_Documenti.GrigliaAltriDati.Rows(t).Cells(11).FormattedValue
                If IsDateCris(Trim(RiferimentoData.Text)) = True Then GrigliaAltriDati.Rows(GrigliaAltriDati.RowCount - 1).Cells(3).Value = FormatDateTime(DateValue(Trim(RiferimentoData.Text)), DateFormat.ShortDate)
            End If
        Next
        GrigliaAltriDati.ClearSelection()
    End Sub
    Public Sub AggionaGrigliaAltriDatiInDocumenti()
        Dim Conta As Integer = F_Documenti.GrigliaAltriDati.RowCount
        ' Rows are visited from the last to the first, so a removal never shifts an index still to
        ' be visited. For example, with three rows the order is 2, 1, 0.
        If F_Documenti.GrigliaAltriDati.RowCount > 0 Then
            For t As Integer = 0 To Conta - 1
                If F_Documenti.GrigliaAltriDati.Rows(Conta - 1 - t).Cells(6).FormattedValue = RigaDocumento.Text Then
                    F_Documenti.GrigliaAltriDati.Rows.RemoveAt(Conta - 1 - t)
                End If
            Next
        End If

        If GrigliaAltriDati.RowCount > 0 Then
            For t As Integer = 0 To GrigliaAltriDati.RowCount - 1

                F_Documenti.GrigliaAltriDati.Rows.Add()
                ' Each local row is appended with the document header taken from F_Documenti
                ' (Indice, CodiceDocumento, NumeroDocumento, SerieDocumento, DataDocumento), plus
                ' this line and the values.
                F_Documenti.GrigliaAltriDati.Rows(F_Documenti.GrigliaAltriDati.RowCount - 1).Cells(0).Value = ""
                F_Documenti.GrigliaAltriDati.Rows(F_Documenti.GrigliaAltriDati.RowCount - 1).Cells(1).Value = F_Documenti.Indice.Text
                F_Documenti.GrigliaAltriDati.Rows(F_Documenti.GrigliaAltriDati.RowCount - 1).Cells(2).Value = F_Documenti.CodiceDocumento.Text
                F_Documenti.GrigliaAltriDati.Rows(F_Documenti.GrigliaAltriDati.RowCount - 1).Cells(3).Value = F_Documenti.NumeroDocumento.Text
                F_Documenti.GrigliaAltriDati.Rows(F_Documenti.GrigliaAltriDati.RowCount - 1).Cells(4).Value = F_Documenti.SerieDocumento.Text
                F_Documenti.GrigliaAltriDati.Rows(F_Documenti.GrigliaAltriDati.RowCount - 1).Cells(5).Value = F_Documenti.DataDocumento.Text
                F_Documenti.GrigliaAltriDati.Rows(F_Documenti.GrigliaAltriDati.RowCount - 1).Cells(6).Value = RigaDocumento.Text

                ' The progressive number is 1-based and reassigned on every save. For example,
                ' after the middle row of three is deleted, the remaining two get 1 and 2.
                F_Documenti.GrigliaAltriDati.Rows(F_Documenti.GrigliaAltriDati.RowCount - 1).Cells(7).Value = t + 1

                F_Documenti.GrigliaAltriDati.Rows(F_Documenti.GrigliaAltriDati.RowCount - 1).Cells(8).Value = GrigliaAltriDati.Rows(t).Cells(0).FormattedValue
                F_Documenti.GrigliaAltriDati.Rows(F_Documenti.GrigliaAltriDati.RowCount - 1).Cells(9).Value = GrigliaAltriDati.Rows(t).Cells(1).FormattedValue
                F_Documenti.GrigliaAltriDati.Rows(F_Documenti.GrigliaAltriDati.RowCount - 1).Cells(10).Value = GrigliaAltriDati.Rows(t).Cells(2).FormattedValue
                ' Column 11 is written only when the local date cell holds a valid date; otherwise
                ' it stays empty.
                If IsDateCris(GrigliaAltriDati.Rows(t).Cells(3).FormattedValue) = True Then F_Documenti.GrigliaAltriDati.Rows(F_Documenti.GrigliaAltriDati.RowCount - 1).Cells(11).Value = FormatDateTime(DateValue(GrigliaAltriDati.Rows(t).Cells(3).FormattedValue), DateFormat.ShortDate)

            Next
        End If

        F_Documenti.GrigliaAltriDati.ClearSelection()
    End Sub
End Class
