' Drives the article list of the warehouse form: it fills the filter combos from the database,
' keeps the hidden index box and the grid's selected row in step, and opens, returns or deletes
' the chosen article. Column 0 of the grid holds the numeric article index, column 1 the article
' code, and column 14 acts as a delete button. Most filter controls call AggiornaGrigliaArticoli
' after each change, and some also save their setting through ScriviVar*. Deletion runs through
' Cancella, which writes to two connections and then rebuilds the grid. Opening an article stores
' the scroll position and selected row in globals first, so the list can return to the same place
' later.
Imports MySql.Data.MySqlClient

Imports ActiveReports
Imports ActiveReports.Export.Pdf
Imports ActiveReports.Export.Xls
Imports System.Drawing.Printing

Imports System.Drawing.Text
Imports System.Drawing.Drawing2D

Imports System.IO.Directory



Partial Public Class F_Magazzino
    Inherits Form

    ''' <summary>
    ''' Resets the selection to "no article". Emptying Indice also fires Indice_TextChanged, which
    ''' clears the grid selection again. Errors are ignored so this can run while the grid is still
    ''' empty or being rebuilt.
    ''' </summary>
    Public Sub PulisciCampi()

        On Error Resume Next

        Indice.Text = ""

        Griglia.ClearSelection()

        On Error GoTo 0

    End Sub

    Public Sub CaricaComboArticoli()

        Dim XMyCommand As New MySqlCommand
        Dim XMyReader As MySqlDataReader

        ' Each combo starts with a blank entry, so the user can pick "no filter" again after
        ' choosing a value.
        Campo1.Items.Clear()
        Campo2.Items.Clear()
        Campo3.Items.Clear()
        Campo4.Items.Clear()
        Campo5.Items.Clear()

        Campo1.Items.Add("")
        Campo2.Items.Add("")
        Campo3.Items.Add("")
        Campo4.Items.Add("")
        Campo5.Items.Add("")

        ' One query loads the options for all five combos at once. Ordering by NumeroRiga keeps
        ' each combo's entries in their configured order, and the Select Case below sends each row
        ' to its own combo.
        g_Comando = "Select * From TabellaDatiCombo " &
                    "Where RiferimentoCombo = 'Campo1_Articolo' or RiferimentoCombo = 'Campo2_Articolo' or RiferimentoCombo = 'Campo3_Articolo' or RiferimentoCombo = 'Campo4_Articolo' or RiferimentoCombo = 'Campo5_Articolo' " &
                    "ORDER BY RiferimentoCombo, NumeroRiga"

        XMyCommand.CommandText = g_Comando
        XMyCommand.Connection = ConnessioneDB
        XMyReader = XMyCommand.ExecuteReader()

        If XMyReader.HasRows = True Then

            Do While XMyReader.Read()

                Select Case XMyReader.Item("RiferimentoCombo")

                    Case "Campo1_Articolo" : Campo1.Items.Add(XMyReader.Item("Descrizione"))
                    Case "Campo2_Articolo" : Campo2.Items.Add(XMyReader.Item("Descrizione"))
                    Case "Campo3_Articolo" : Campo3.Items.Add(XMyReader.Item("Descrizione"))
                    Case "Campo4_Articolo" : Campo4.Items.Add(XMyReader.Item("Descrizione"))
                    Case "Campo5_Articolo" : Campo5.Items.Add(XMyReader.Item("Descrizione"))

                End Select

            Loop

        End If

        XMyReader.Close()

    End Sub

    Private Sub Griglia_KeyDown(sender As Object, e As KeyEventArgs) Handles Griglia.KeyDown

        ' Enter is suppressed so the grid does not move down a row first, which would change the
        ' current row before it is saved.
        If e.KeyCode = Keys.Enter Then

            e.SuppressKeyPress = True

            If Val(Indice.Text) <> 0 Then

                ' The scroll position and row are saved before the detail form opens, so the list
                ' can be put back where it was.
                g_PrimaRigaVisualizzata = Griglia.FirstDisplayedScrollingRowIndex
                g_RigaSelezionataMagazzino = Griglia.CurrentRow.Index

                g_IndiceArticolo = Val(Indice.Text)
                g_AperturaConInvio = True

                ' The detail form is closed before it is shown again, so it always reopens with
                ' the new g_IndiceArticolo.
                ChiudiForm(F_SchedaArticolo)
                F_SchedaArticolo.Show()

            End If

        End If

    End Sub

    Private Sub Griglia_SelectionChanged(sender As Object, e As EventArgs) Handles Griglia.SelectionChanged

        If Griglia.SelectedRows.Count > 0 Then

            ' A selected row sends a callback to ClickDaSelezione that runs the same logic as a
            ' real click. With no row selected, the fields are cleared unless
            ' SelezioneInSpostamento reports otherwise.
            ClickDaSelezione(Griglia, Sub() Griglia_Click("", AcceptButton))

        ElseIf Not SelezioneInSpostamento(Griglia) Then

            PulisciCampi()

        End If

    End Sub

    Private Sub Griglia_MouseDown(sender As Object, e As MouseEventArgs) Handles Griglia.MouseDown

        ' A real mouse press turns off the block set after a delete in Griglia_Click, so ordinary
        ' clicks work again.
        NoGrigliaClick = False

    End Sub

    Private Sub Griglia_Click(sender As Object, e As EventArgs) Handles Griglia.Click

        Dim RigaGriglia As Long

        On Error Resume Next

        ' Returns early when nothing is selected or the grid has only one column, which happens
        ' when no article data is loaded.
        If Griglia.SelectedRows.Count = 0 Or Griglia.ColumnCount <= 1 Then Exit Sub

        ' While the block is set, a click raised by the selection change, and not by the mouse,
        ' just deselects and stops.
        If NoGrigliaClick = True Then

            Griglia.ClearSelection()

            Exit Sub

        End If

        Indice.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(0).FormattedValue

        NoGrigliaClick = False

        ' Column 14 is the delete column; the hand cursor in CellMouseMove marks it. The click
        ' blocks further click handling, deletes the article by its code from column 1, and then
        ' tries to restore the scroll position and row. Row 0 is not reselected. If the old row
        ' index no longer exists after the refresh, On Error Resume Next skips the reselection.
        If Griglia.CurrentCellAddress.X = 14 Then

            Dim IndiceTemp As Long

            NoGrigliaClick = True

            IndiceTemp = Griglia.FirstDisplayedScrollingRowIndex

            RigaGriglia = Griglia.CurrentRow.Index

            Cancella(ConvertiInStringa(Griglia.Rows(Griglia.CurrentRow.Index).Cells(1).FormattedValue))

            If IndiceTemp <> 0 Then Griglia.FirstDisplayedScrollingRowIndex = IndiceTemp

            If RigaGriglia <> 0 Then

                Griglia.Rows(RigaGriglia).Selected = True
                Indice.Text = Griglia.Rows(RigaGriglia).Cells(0).FormattedValue

            End If

        End If

        On Error GoTo 0

    End Sub

    Public Sub VisualizzaMsgBoxSaldi(ByVal CodiceArticoloTMP As String)

        Dim XMyCommand As New MySqlCommand
        Dim XMyReader As MySqlDataReader
        Dim MsgTMP As String

        Dim QtaTemp As Double
        Dim EstrazioneSaldi As String

        MsgTMP = "Giacenze per Magazzino: " & vbCrLf & vbCrLf

        ' The stock value is taken only when the Magazzino01 flag equals 1; otherwise the query
        ' returns 0. The code is passed as a trimmed parameter.
        EstrazioneSaldi = "Select IF(Magazzino01 = 1, QtaMagazzino01, 0) From TabellaArticoli WHERE " &
                            "TabellaArticoli.Codice = @Codice "

        XMyCommand.CommandText = EstrazioneSaldi
        XMyCommand.Connection = ConnessioneDB
        XMyCommand.Parameters.AddWithValue("@Codice", Trim(CodiceArticoloTMP))
        XMyReader = XMyCommand.ExecuteReader()

        If XMyReader.HasRows = True Then

            Do While XMyReader.Read()

                ' A NULL quantity is shown as 0, and quantities are formatted with g_DecimaliQta
                ' decimals.
                If IsDBNull(XMyReader.Item("Qta")) = True Then

                    QtaTemp = 0

                Else

                    QtaTemp = XMyReader.Item("Qta")

                End If

                MsgTMP = MsgTMP & XMyReader.Item("CodiceMagazzino") & " - " & XMyReader.Item("Descrizione") & ": " & FormatNumber(QtaTemp, g_DecimaliQta) & vbCrLf

            Loop

            ' The message box appears only when the query returns at least one row.
            MsgBox(MsgTMP)

        End If

        XMyReader.Close()

    End Sub

    Private Sub Griglia_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles Griglia.CellMouseLeave

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub Griglia_CellMouseMove(sender As Object, e As DataGridViewCellMouseEventArgs) Handles Griglia.CellMouseMove

        ' Only the delete column (14) shows the hand cursor, so the user can tell it is clickable.
        If e.ColumnIndex = 14 Then

            Me.Cursor = Cursors.Hand

        Else

            Me.Cursor = Cursors.Default

        End If

    End Sub

    Private Sub Griglia_DoubleClick(sender As Object, e As EventArgs) Handles Griglia.DoubleClick

        If Val(Indice.Text) <> 0 Then

            ' When the list was opened to pick an article for another form, a double-click hands
            ' back the index through g_IndiceArticolo and closes. Otherwise it opens the article
            ' detail form the same way Enter does.
            If g_ChiamaArticoloDaBanco = True Then

                g_IndiceArticolo = Val(Indice.Text)

                Close()

            Else

                g_PrimaRigaVisualizzata = Griglia.FirstDisplayedScrollingRowIndex
                g_RigaSelezionataMagazzino = Griglia.CurrentRow.Index

                g_IndiceArticolo = Val(Indice.Text)

                ChiudiForm(F_SchedaArticolo)
                F_SchedaArticolo.Show()

            End If

        End If

    End Sub

    Private Sub Indice_TextChanged(sender As Object, e As EventArgs) Handles Indice.TextChanged

        On Error Resume Next

        ' Text that is empty or not a number gives Val = 0, which clears the selection. Any other
        ' value selects the row found by TrovaRowSelezionata.
        If Val(Indice.Text) = 0 Then

            Griglia.ClearSelection()

        Else

            Griglia.Rows(TrovaRowSelezionata(Val(Indice.Text))).Selected = True

        End If

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Scans the rows one by one and compares the index in column 0 with the value given; the first
    ''' match wins. Example: if index 57 is in row 3, it returns 3. If there is no match, it returns
    ''' 0, so the caller selects the first row.
    ''' </summary>
    Public Function TrovaRowSelezionata(ByVal IndiceTMP As Integer) As Integer

        On Error Resume Next

        Dim i As Integer

        TrovaRowSelezionata = 0

        For i = 0 To Griglia.RowCount - 1

            If Griglia.Rows(i).Cells(0).FormattedValue = IndiceTMP Then

                TrovaRowSelezionata = i

                Exit For

            End If

        Next

        On Error GoTo 0

    End Function

    Private Sub Griglia_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Griglia.KeyPress

        ' Key code 27 is Escape, which clears the selection.
        Select Case Asc(e.KeyChar)

            Case 27

                PulisciCampi()

        End Select

    End Sub


    Private Sub Griglia_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles Griglia.ColumnHeaderMouseClick

        ' A header click re-sorts the grid, so the old selection is cleared and the new sort is
        ' saved.
        PulisciCampi()

        SalvaOrdinamentoGriglia(Me.Name, Griglia.Name, e.ColumnIndex)

    End Sub

    Public Sub SalvaOrdinamentoGriglia(ByVal NomeForm As String, ByVal NomeGriglia As String, ByVal NumeroColonnaCliccata As Integer)

        Dim XMyCommand As New MySqlCommand()
        Dim XMyReader As MySqlDataReader

        g_Comando = "Select Indice from TabellaOrdinamentoGriglia " &
                    "WHERE Form = '" & ConvertiInStringa(NomeForm) & "' and Griglia = '" & ConvertiInStringa(NomeGriglia) & "'"

        XMyCommand.CommandText = g_Comando
        XMyCommand.Connection = ConnessioneDB
        XMyReader = XMyCommand.ExecuteReader()
        ' Read is called once to see whether this form and grid already have a saved sort row.
        ' That decides between INSERT and UPDATE.
        XMyReader.Read()

        If XMyReader.HasRows = False Then

            g_Comando = "INSERT INTO TabellaOrdinamentoGriglia (Form,Griglia,Colonna,NomeColonnaDB,Ordinamento) "
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "'" & ConvertiInStringa(NomeForm) & "',"
            g_Comando = g_Comando & "'" & ConvertiInStringa(NomeGriglia) & "',"
            ' SortOrder is None=0, Ascending=1, Descending=2, so after subtracting 1 it is saved
            ' as 0 for ascending, 1 for descending, and -1 for none.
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

        ' The reader must be closed before ExecuteNonQuery runs on the same connection, because
        ' MySqlClient allows only one open reader per connection.
        XMyReader.Close()

        XMyCommand.CommandText = g_Comando
        XMyCommand.Connection = ConnessioneDB
        XMyCommand.ExecuteNonQuery()
        XMyCommand.Dispose()

    End Sub

    Public Sub Cancella(ByVal CodiceArticoloSelezionato As String)

        Dim XMyCommand As New MySqlCommand
        Dim XMyCommand2 As New MySqlCommand

        Dim Comando_BLOCCO_RECORD As String

        Dim RispostaInputBox As String

        ' Both a non-zero index and a code are needed. The index drives the deletes on the file
        ' connection, and the code drives the deletes on the main connection.
        If Val(Indice.Text) = 0 Or CodiceArticoloSelezionato = "" Then

            MsgBox("Selezionare l'articolo da cancellare!", vbCritical) : Exit Sub

        End If

        ' Saying No at the first prompt clears the selection. Later refusals leave the selection
        ' as it is.
        If MsgBox("Attenzione, cancellare l'articolo selezionato?", vbQuestion + vbYesNo) = vbNo Then

            Indice.Text = ""

            Griglia.ClearSelection()

            Exit Sub

        End If

        If ArticoloUtilizzato(Trim(CodiceArticoloSelezionato)) = True Then

            MsgBox("Attenzione, l'articolo è stato utilizzato, pertanto non è consigliato cancellarlo definitivamente." & vbCrLf & vbCrLf & "Se lo si vuole rendere obsoleto è consigliato disattivarlo ...", vbExclamation)

            If MsgBox("Procedere ugualmente con la cancellazione?", vbQuestion + vbYesNo + vbDefaultButton2) = vbNo Then

                Exit Sub
            End If

            ' An article that has been used needs a third confirmation. The typed word is trimmed
            ' and compared without regard to case, so " confermo " passes. Empty input counts as
            ' not confirmed, and any other text counts as a typing error.
            RispostaInputBox = InputBox("Per confermare l'operazione di cancellazione definitiva dell'articolo digitare ""CONFERMO"" nel campo sottostante:", "Conferma")

            If UCase(Trim(RispostaInputBox)) <> "" Then

                If UCase(Trim(RispostaInputBox)) <> "CONFERMO" Then

                    MsgBox("Errore di digitazione, operazione annullata!", vbExclamation)

                    Exit Sub

                End If

            Else

                MsgBox("Cancellazione dell'articolo non confermata!", vbExclamation)

                Exit Sub

            End If

        End If

        Comando_BLOCCO_RECORD = ""

        Me.Cursor = Cursors.WaitCursor
        ' Semaforo is set to "Rosso" before the deletes and back to "Verde" after them.
        Semaforo("Rosso")

        ' All statements are joined into one batch that shares a single @Codice parameter, so they
        ' run in one ExecuteNonQuery. The article, its movements, its bill-of-materials links in
        ' both roles, its supplier, lot and e-invoice codes are deleted. Document lines are kept
        ' but have their Articolo set to 0.
        g_Comando = "DELETE from TabellaArticoli where Codice = @Codice"

        Comando_BLOCCO_RECORD = Comando_BLOCCO_RECORD & g_Comando & ";"

        g_Comando = "DELETE from TabellaMovimentiArticoli where Codice = @Codice"

        Comando_BLOCCO_RECORD = Comando_BLOCCO_RECORD & g_Comando & ";"

        g_Comando = "DELETE from TabellaDistintaBase where " & "CodiceArticolo = @Codice " & "or CodiceArticoloComposto = @Codice"

        Comando_BLOCCO_RECORD = Comando_BLOCCO_RECORD & g_Comando & ";"

        g_Comando = "DELETE from TabellaFornitoriArticoli where CodiceArticoloAssociato = @Codice"
        Comando_BLOCCO_RECORD = Comando_BLOCCO_RECORD & g_Comando & ";"

        g_Comando = "DELETE from TabellaLotti where CodiceArticoloAssociato = @Codice"
        Comando_BLOCCO_RECORD = Comando_BLOCCO_RECORD & g_Comando & ";"

        g_Comando = "DELETE from TabellaCodiciFatturaPA WHERE CodiceArticoloAssociato = @Codice"
        Comando_BLOCCO_RECORD = Comando_BLOCCO_RECORD & g_Comando & ";"

        g_Comando = "UPDATE TabellaRighe SET Articolo = 0 WHERE Codice = @Codice "
        Comando_BLOCCO_RECORD = Comando_BLOCCO_RECORD & g_Comando & ";"

        XMyCommand.CommandText = Comando_BLOCCO_RECORD
        XMyCommand.Connection = ConnessioneDB
        XMyCommand.Parameters.AddWithValue("@Codice", Trim(CodiceArticoloSelezionato))
        XMyCommand.ExecuteNonQuery()
        XMyCommand.Dispose()

        ' Attachments and images are linked by the numeric index, not the code, and live on a
        ' separate connection, ConnessioneDB_FILE. That is why they need their own command.
        g_Comando = "DELETE from TabellaAllegati where IndiceAssociato = " & Val(Indice.Text) & " and Tipo = 'Articoli';"
        g_Comando = g_Comando & "DELETE from TabellaImmagini where IndiceAssociato = " & Val(Indice.Text) & " and Tipo = 'ImmagineArticolo'; "

        XMyCommand2.CommandText = g_Comando
        XMyCommand2.Connection = ConnessioneDB_FILE
        XMyCommand2.ExecuteNonQuery()
        XMyCommand2.Dispose()

        Semaforo("Verde")

        If g_DisabilitaLogOperazioni = False Then

            ScriviLog(g_Utente, My.Computer.Name, DateTime.Now, "Cancellazione scheda articolo (" & ConvertiInStringa(Trim(CodiceArticoloSelezionato)) & ") da elenco", False)

        End If

        AggiornaGrigliaArticoli()

        F_MsgBox.Show()

        ' After the grid refresh the saved row is reset to 0, because the old row may no longer
        ' exist.
        g_RigaSelezionataMagazzino = 0

        PulisciCampi()

    End Sub

    Private Sub Combo5_KeyDown(sender As Object, e As KeyEventArgs) Handles ComboPrezzo.KeyDown

        ' Comparisons are evaluated left to right, so each part reads as (KeyCode = key) = False.
        ' Every key except Down and Up is marked handled, and KeyPress blocks typing, so the combo
        ' can only be changed with the arrows or the mouse.
        If e.KeyCode = Keys.Down = False And e.KeyCode = Keys.Up = False Then

            e.Handled = True

        End If

    End Sub

    Private Sub Combo5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ComboPrezzo.KeyPress

        e.Handled = True

    End Sub

    Private Sub Combo5_LostFocus(sender As Object, e As EventArgs) Handles ComboPrezzo.LostFocus

        ' The chosen price list is saved when the combo loses focus, not on each change.
        ScriviVarString("F_Magazzino_Combo5", ComboPrezzo.Text)

    End Sub

    Private Sub Combo5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboPrezzo.SelectedIndexChanged

        Dim IndiceTMP As Long

        On Error Resume Next

        ' The two hide-price checkbox labels show the name of the selected price list.
        NascondiPrezziZero.Text = "Nasc. """ & ComboPrezzo.Text & """ = 0"
        NascondiPrezziDiversiDaZero.Text = "Nasc. """ & ComboPrezzo.Text & """ <> 0"

        ' LoadEffettuato stops refreshes while the form is still loading. After a refresh the
        ' previous top row is scrolled back into view, and errors are ignored if that row is now
        ' out of range.
        If LoadEffettuato = True Then

            IndiceTMP = Griglia.FirstDisplayedScrollingRowIndex

            AggiornaGrigliaArticoli()

            Griglia.FirstDisplayedScrollingRowIndex = IndiceTMP

        End If

        On Error GoTo 0

    End Sub

    Private Sub Combo6_LostFocus(sender As Object, e As EventArgs) Handles ComboGruppo.LostFocus

        ScriviVarString("F_Magazzino_Combo6", ComboGruppo.Text)

    End Sub

    Private Sub Combo6_KeyDown(sender As Object, e As KeyEventArgs) Handles ComboGruppo.KeyDown

        ' Key codes 40 and 38 are Down and Up. This has the same effect as the price combo's
        ' handler.
        If e.KeyCode = 40 = False And e.KeyCode = 38 = False Then e.Handled = True

    End Sub

    Private Sub Combo6_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ComboGruppo.KeyPress

        e.Handled = True

    End Sub

    Private Sub Combo6_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboGruppo.SelectedIndexChanged

        If LoadEffettuato = True Then AggiornaGrigliaArticoli()

    End Sub

    Private Sub Campo1_KeyDown(sender As Object, e As KeyEventArgs) Handles Campo1.KeyDown

        ' Backspace or Delete is the only way to clear a filter combo; it empties the combo and
        ' refreshes at once. Every other key, and all typed characters in KeyPress, are blocked,
        ' so values come only from the list.
        If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then

            Campo1.Text = ""

            AggiornaGrigliaArticoli()

        Else

            e.Handled = True

        End If

    End Sub

    Private Sub Campo1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Campo1.KeyPress

        e.Handled = True

    End Sub

    Private Sub Campo2_KeyDown(sender As Object, e As KeyEventArgs) Handles Campo2.KeyDown

        If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then

            Campo2.Text = ""

            AggiornaGrigliaArticoli()

        Else

            e.Handled = True

        End If

    End Sub

    Private Sub Campo2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Campo2.KeyPress

        e.Handled = True

    End Sub

    Private Sub Campo3_KeyDown(sender As Object, e As KeyEventArgs) Handles Campo3.KeyDown

        If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then

            Campo3.Text = ""

            AggiornaGrigliaArticoli()

        Else

            e.Handled = True

        End If

    End Sub

    Private Sub Campo3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Campo3.KeyPress

        e.Handled = True

    End Sub

    Private Sub Campo4_KeyDown(sender As Object, e As KeyEventArgs) Handles Campo4.KeyDown

        If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then

            Campo4.Text = ""

            AggiornaGrigliaArticoli()

        Else

            e.Handled = True

        End If

    End Sub

    Private Sub Campo4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Campo4.KeyPress

        e.Handled = True

    End Sub

    Private Sub Campo5_KeyDown(sender As Object, e As KeyEventArgs) Handles Campo5.KeyDown

        If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then

            Campo5.Text = ""

            AggiornaGrigliaArticoli()

        Else

            e.Handled = True

        End If

    End Sub

    Private Sub Campo5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Campo5.KeyPress

        e.Handled = True

    End Sub

    Private Sub Campo1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Campo1.SelectedIndexChanged
        ' Each choice in a filter combo re-runs the grid query.
        AggiornaGrigliaArticoli()
    End Sub

    Private Sub Campo2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Campo2.SelectedIndexChanged
        AggiornaGrigliaArticoli()
    End Sub

    Private Sub Campo3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Campo3.SelectedIndexChanged
        AggiornaGrigliaArticoli()
    End Sub

    Private Sub Campo4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Campo4.SelectedIndexChanged
        AggiornaGrigliaArticoli()
    End Sub

    Private Sub Campo5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Campo5.SelectedIndexChanged
        AggiornaGrigliaArticoli()
    End Sub

    ''' <summary>
    ''' Clears every filter at once and refreshes the grid one time at the end. Only the two
    ''' hide-price flags are written to saved settings here.
    ''' </summary>
    Private Sub ResetCampiRicerca_Click(sender As Object, e As EventArgs) Handles ResetCampiRicerca.Click

        Campo1.Text = ""
        Campo2.Text = ""
        Campo3.Text = ""
        Campo4.Text = ""
        Campo5.Text = ""

        Codice.Text = ""
        CodiceAggiuntivo.Text = ""
        Descrizione.Text = ""

        NascondiPrezziZero.Checked = False
        NascondiPrezziDiversiDaZero.Checked = False

        PrezzoDa.Text = ""
        PrezzoA.Text = ""

        VisualizzaOrdinatiAFornitore.Checked = False
        VisualizzaOrdinatiDaCliente.Checked = False

        NoQtaMaggioreDiZero.Checked = False
        NoQtaMinoreDiZero.Checked = False
        NoQtaUgualeAZero.Checked = False

        ScriviVarInteger("F_Magazzino_NascondiPrezziZero", 0)
        ScriviVarInteger("F_Magazzino_NascondiPrezziDiversiDaZero", 0)

        AggiornaGrigliaArticoli()

    End Sub

    Private Sub Codice_KeyUp(sender As Object, e As KeyEventArgs) Handles Codice.KeyUp

        ' The grid is refreshed on every key release in the search box. Tab is skipped so that
        ' moving through the fields does not re-run the query.
        If e.KeyCode <> Keys.Tab Then AggiornaGrigliaArticoli()

    End Sub

    Private Sub Descrizione_KeyUp(sender As Object, e As KeyEventArgs) Handles Descrizione.KeyUp

        If e.KeyCode <> Keys.Tab Then AggiornaGrigliaArticoli()

    End Sub

    Private Sub CodiceAggiuntivo_KeyUp(sender As Object, e As KeyEventArgs) Handles CodiceAggiuntivo.KeyUp

        If e.KeyCode <> Keys.Tab Then AggiornaGrigliaArticoli()

    End Sub

    Private Sub CercaIniziali_MouseUp(sender As Object, e As MouseEventArgs) Handles CercaIniziali.MouseUp

        ' The states of all three search-mode options are saved, not just the clicked one, and
        ' then the grid is rebuilt with the chosen mode.
        ScriviVarInteger("F_Magazzino_CercaIniziali", ConvertiTrueFalse(CercaIniziali.Checked))
        ScriviVarInteger("F_Magazzino_CercaInQualunqueParte", ConvertiTrueFalse(CercaInQualunqueParte.Checked))
        ScriviVarInteger("F_Magazzino_CercaEsatta", ConvertiTrueFalse(CercaEsatta.Checked))

        AggiornaGrigliaArticoli()

    End Sub

End Class
