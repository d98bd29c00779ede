Imports System.Web

Partial Public Class F_Banco
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' In configuration mode an empty CodiceArticoloPulsante9 selects AssociaArticolo and a filled
    ''' one selects EliminaArticoloDaPulsante. Outside configuration mode the Tag goes to
    ''' InserisciArticolo with an empty string, the opposite of Codice_Click, which passes 0 and the
    ''' typed text.
    ''' </summary>
    Private Sub Articolo9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Articolo9.Click
        If AbilitaConfigurazionePulsante.Checked = True Then
            If CodiceArticoloPulsante9.Text = "" Then
                ' The Tag is handed over unconverted here, while the other two branches pass it
                ' through Val, which reads leading digits and yields 0 when there are none; for
                ' example a Tag of "9" becomes 9.
                AssociaArticolo(Articolo9.Tag)
            Else
                EliminaArticoloDaPulsante(Val(Articolo9.Tag)) 'elimina il pulsante aggiornando il database
            End If
        Else
            InserisciArticolo(Val(Articolo9.Tag), "")
        End If
    End Sub

    ''' <summary>
    ''' Same dispatch as Articolo9_Click; Articolo10 must stay paired with CodiceArticoloPulsante10,
    ''' since that box's text picks the configuration branch.
    ''' </summary>
    Private Sub Articolo10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Articolo10.Click
        If AbilitaConfigurazionePulsante.Checked = True Then
            If CodiceArticoloPulsante10.Text = "" Then
                AssociaArticolo(Articolo10.Tag)
            Else
                EliminaArticoloDaPulsante(Val(Articolo10.Tag)) 'elimina il pulsante aggiornando il database
            End If
        Else
            InserisciArticolo(Val(Articolo10.Tag), "")
        End If
    End Sub
    ''' <summary>
    ''' Same dispatch, with Articolo11 paired with CodiceArticoloPulsante11.
    ''' </summary>
    Private Sub Articolo11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Articolo11.Click
        If AbilitaConfigurazionePulsante.Checked = True Then
            If CodiceArticoloPulsante11.Text = "" Then
                AssociaArticolo(Articolo11.Tag)
            Else
                EliminaArticoloDaPulsante(Val(Articolo11.Tag)) 'elimina il pulsante aggiornando il database
            End If
        Else
            InserisciArticolo(Val(Articolo11.Tag), "")
        End If
    End Sub
    ''' <summary>
    ''' Same dispatch, with Articolo12 paired with CodiceArticoloPulsante12.
    ''' </summary>
    Private Sub Articolo12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Articolo12.Click
        If AbilitaConfigurazionePulsante.Checked = True Then
            If CodiceArticoloPulsante12.Text = "" Then
                AssociaArticolo(Articolo12.Tag)
            Else
                EliminaArticoloDaPulsante(Val(Articolo12.Tag)) 'elimina il pulsante aggiornando il database
            End If
        Else
            InserisciArticolo(Val(Articolo12.Tag), "")
        End If
    End Sub
    ''' <summary>
    ''' Same dispatch, with Articolo13 paired with CodiceArticoloPulsante13.
    ''' </summary>
    Private Sub Articolo13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Articolo13.Click
        If AbilitaConfigurazionePulsante.Checked = True Then
            If CodiceArticoloPulsante13.Text = "" Then
                AssociaArticolo(Articolo13.Tag)
            Else
                EliminaArticoloDaPulsante(Val(Articolo13.Tag)) 'elimina il pulsante aggiornando il database
            End If
        Else
            InserisciArticolo(Val(Articolo13.Tag), "")
        End If
    End Sub
    ''' <summary>
    ''' Same dispatch, with Articolo14 paired with CodiceArticoloPulsante14.
    ''' </summary>
    Private Sub Articolo14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Articolo14.Click
        If AbilitaConfigurazionePulsante.Checked = True Then
            If CodiceArticoloPulsante14.Text = "" Then
                AssociaArticolo(Articolo14.Tag)
            Else
                EliminaArticoloDaPulsante(Val(Articolo14.Tag)) 'elimina il pulsante aggiornando il database
            End If
        Else
            InserisciArticolo(Val(Articolo14.Tag), "")
        End If
    End Sub
    ''' <summary>
    ''' Same dispatch, with Articolo15 paired with CodiceArticoloPulsante15.
    ''' </summary>
    Private Sub Articolo15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Articolo15.Click
        If AbilitaConfigurazionePulsante.Checked = True Then
            If CodiceArticoloPulsante15.Text = "" Then
                AssociaArticolo(Articolo15.Tag)
            Else
                EliminaArticoloDaPulsante(Val(Articolo15.Tag)) 'elimina il pulsante aggiornando il database
            End If
        Else
            InserisciArticolo(Val(Articolo15.Tag), "")
        End If
    End Sub
    ''' <summary>
    ''' Same dispatch, with Articolo16 paired with CodiceArticoloPulsante16.
    ''' </summary>
    Private Sub Articolo16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Articolo16.Click
        If AbilitaConfigurazionePulsante.Checked = True Then
            If CodiceArticoloPulsante16.Text = "" Then
                AssociaArticolo(Articolo16.Tag)
            Else
                EliminaArticoloDaPulsante(Val(Articolo16.Tag)) 'elimina il pulsante aggiornando il database
            End If
        Else
            InserisciArticolo(Val(Articolo16.Tag), "")
        End If
    End Sub
    ''' <summary>
    ''' Same dispatch, with Articolo17 paired with CodiceArticoloPulsante17.
    ''' </summary>
    Private Sub Articolo17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Articolo17.Click
        If AbilitaConfigurazionePulsante.Checked = True Then
            If CodiceArticoloPulsante17.Text = "" Then
                AssociaArticolo(Articolo17.Tag)
            Else
                EliminaArticoloDaPulsante(Val(Articolo17.Tag)) 'elimina il pulsante aggiornando il database
            End If
        Else
            InserisciArticolo(Val(Articolo17.Tag), "")
        End If
    End Sub
    ''' <summary>
    ''' Same dispatch, with Articolo18 paired with CodiceArticoloPulsante18.
    ''' </summary>
    Private Sub Articolo18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Articolo18.Click
        If AbilitaConfigurazionePulsante.Checked = True Then
            If CodiceArticoloPulsante18.Text = "" Then
                AssociaArticolo(Articolo18.Tag)
            Else
                EliminaArticoloDaPulsante(Val(Articolo18.Tag)) 'elimina il pulsante aggiornando il database
            End If
        Else
            InserisciArticolo(Val(Articolo18.Tag), "")
        End If
    End Sub
    ''' <summary>
    ''' Same dispatch, with Articolo19 paired with CodiceArticoloPulsante19.
    ''' </summary>
    Private Sub Articolo19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Articolo19.Click
        If AbilitaConfigurazionePulsante.Checked = True Then
            If CodiceArticoloPulsante19.Text = "" Then
                AssociaArticolo(Articolo19.Tag)
            Else
                EliminaArticoloDaPulsante(Val(Articolo19.Tag)) 'elimina il pulsante aggiornando il database
            End If
        Else
            InserisciArticolo(Val(Articolo19.Tag), "")
        End If
    End Sub
    ''' <summary>
    ''' Same dispatch, with Articolo20 paired with CodiceArticoloPulsante20.
    ''' </summary>
    Private Sub Articolo20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Articolo20.Click
        If AbilitaConfigurazionePulsante.Checked = True Then
            If CodiceArticoloPulsante20.Text = "" Then
                AssociaArticolo(Articolo20.Tag)
            Else
                EliminaArticoloDaPulsante(Val(Articolo20.Tag)) 'elimina il pulsante aggiornando il database
            End If
        Else
            InserisciArticolo(Val(Articolo20.Tag), "")
        End If
    End Sub
    ''' <summary>
    ''' Same dispatch, with Articolo21 paired with CodiceArticoloPulsante21.
    ''' </summary>
    Private Sub Articolo21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Articolo21.Click
        If AbilitaConfigurazionePulsante.Checked = True Then
            If CodiceArticoloPulsante21.Text = "" Then
                AssociaArticolo(Articolo21.Tag)
            Else
                EliminaArticoloDaPulsante(Val(Articolo21.Tag)) 'elimina il pulsante aggiornando il database
            End If
        Else
            InserisciArticolo(Val(Articolo21.Tag), "")
        End If
    End Sub
    ''' <summary>
    ''' Same dispatch, with Articolo22 paired with CodiceArticoloPulsante22.
    ''' </summary>
    Private Sub Articolo22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Articolo22.Click
        If AbilitaConfigurazionePulsante.Checked = True Then
            If CodiceArticoloPulsante22.Text = "" Then
                AssociaArticolo(Articolo22.Tag)
            Else
                EliminaArticoloDaPulsante(Val(Articolo22.Tag)) 'elimina il pulsante aggiornando il database
            End If
        Else
            InserisciArticolo(Val(Articolo22.Tag), "")
        End If
    End Sub
    ''' <summary>
    ''' Same dispatch, with Articolo23 paired with CodiceArticoloPulsante23.
    ''' </summary>
    Private Sub Articolo23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Articolo23.Click
        If AbilitaConfigurazionePulsante.Checked = True Then
            If CodiceArticoloPulsante23.Text = "" Then
                AssociaArticolo(Articolo23.Tag)
            Else
                EliminaArticoloDaPulsante(Val(Articolo23.Tag)) 'elimina il pulsante aggiornando il database
            End If
        Else
            InserisciArticolo(Val(Articolo23.Tag), "")
        End If
    End Sub
    ''' <summary>
    ''' Same dispatch, with Articolo24 paired with CodiceArticoloPulsante24.
    ''' </summary>
    Private Sub Articolo24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Articolo24.Click
        If AbilitaConfigurazionePulsante.Checked = True Then
            If CodiceArticoloPulsante24.Text = "" Then
                AssociaArticolo(Articolo24.Tag)
            Else
                EliminaArticoloDaPulsante(Val(Articolo24.Tag)) 'elimina il pulsante aggiornando il database
            End If
        Else
            InserisciArticolo(Val(Articolo24.Tag), "")
        End If
    End Sub
    ''' <summary>
    ''' Same dispatch, with Articolo25 paired with CodiceArticoloPulsante25.
    ''' </summary>
    Private Sub Articolo25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Articolo25.Click
        If AbilitaConfigurazionePulsante.Checked = True Then
            If CodiceArticoloPulsante25.Text = "" Then
                AssociaArticolo(Articolo25.Tag)
            Else
                EliminaArticoloDaPulsante(Val(Articolo25.Tag)) 'elimina il pulsante aggiornando il database
            End If
        Else
            InserisciArticolo(Val(Articolo25.Tag), "")
        End If
    End Sub
    ''' <summary>
    ''' Same dispatch, with Articolo26 paired with CodiceArticoloPulsante26.
    ''' </summary>
    Private Sub Articolo26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Articolo26.Click
        If AbilitaConfigurazionePulsante.Checked = True Then
            If CodiceArticoloPulsante26.Text = "" Then
                AssociaArticolo(Articolo26.Tag)
            Else
                EliminaArticoloDaPulsante(Val(Articolo26.Tag)) 'elimina il pulsante aggiornando il database
            End If
        Else
            InserisciArticolo(Val(Articolo26.Tag), "")
        End If
    End Sub
    ''' <summary>
    ''' Same dispatch, with Articolo27 paired with CodiceArticoloPulsante27.
    ''' </summary>
    Private Sub Articolo27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Articolo27.Click
        If AbilitaConfigurazionePulsante.Checked = True Then
            If CodiceArticoloPulsante27.Text = "" Then
                AssociaArticolo(Articolo27.Tag)
            Else
                EliminaArticoloDaPulsante(Val(Articolo27.Tag)) 'elimina il pulsante aggiornando il database
            End If
        Else
            InserisciArticolo(Val(Articolo27.Tag), "")
        End If
    End Sub
    ''' <summary>
    ''' Same dispatch, with Articolo28 paired with CodiceArticoloPulsante28.
    ''' </summary>
    Private Sub Articolo28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Articolo28.Click
        If AbilitaConfigurazionePulsante.Checked = True Then
            If CodiceArticoloPulsante28.Text = "" Then
                AssociaArticolo(Articolo28.Tag)
            Else
                EliminaArticoloDaPulsante(Val(Articolo28.Tag)) 'elimina il pulsante aggiornando il database
            End If
        Else
            InserisciArticolo(Val(Articolo28.Tag), "")
        End If
    End Sub
    ''' <summary>
    ''' Same dispatch, with Articolo29 paired with CodiceArticoloPulsante29.
    ''' </summary>
    Private Sub Articolo29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Articolo29.Click
        If AbilitaConfigurazionePulsante.Checked = True Then
            If CodiceArticoloPulsante29.Text = "" Then
                AssociaArticolo(Articolo29.Tag)
            Else
                EliminaArticoloDaPulsante(Val(Articolo29.Tag)) 'elimina il pulsante aggiornando il database
            End If
        Else
            InserisciArticolo(Val(Articolo29.Tag), "")
        End If
    End Sub
    ''' <summary>
    ''' Same dispatch, with Articolo30 paired with CodiceArticoloPulsante30.
    ''' </summary>
    Private Sub Articolo30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Articolo30.Click
        If AbilitaConfigurazionePulsante.Checked = True Then
            If CodiceArticoloPulsante30.Text = "" Then
                AssociaArticolo(Articolo30.Tag)
            Else
                EliminaArticoloDaPulsante(Val(Articolo30.Tag)) 'elimina il pulsante aggiornando il database
            End If
        Else
            InserisciArticolo(Val(Articolo30.Tag), "")
        End If
    End Sub
    ''' <summary>
    ''' Same dispatch, with Articolo31 paired with CodiceArticoloPulsante31.
    ''' </summary>
    Private Sub Articolo31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Articolo31.Click
        If AbilitaConfigurazionePulsante.Checked = True Then
            If CodiceArticoloPulsante31.Text = "" Then
                AssociaArticolo(Articolo31.Tag)
            Else
                EliminaArticoloDaPulsante(Val(Articolo31.Tag)) 'elimina il pulsante aggiornando il database
            End If
        Else
            InserisciArticolo(Val(Articolo31.Tag), "")
        End If
    End Sub
    ''' <summary>
    ''' Same dispatch, with Articolo32 paired with CodiceArticoloPulsante32.
    ''' </summary>
    Private Sub Articolo32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Articolo32.Click
        If AbilitaConfigurazionePulsante.Checked = True Then
            If CodiceArticoloPulsante32.Text = "" Then
                AssociaArticolo(Articolo32.Tag)
            Else
                EliminaArticoloDaPulsante(Val(Articolo32.Tag)) 'elimina il pulsante aggiornando il database
            End If
        Else
            InserisciArticolo(Val(Articolo32.Tag), "")
        End If
    End Sub
    ''' <summary>
    ''' Same dispatch, with Articolo33 paired with CodiceArticoloPulsante33.
    ''' </summary>
    Private Sub Articolo33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Articolo33.Click
        If AbilitaConfigurazionePulsante.Checked = True Then
            If CodiceArticoloPulsante33.Text = "" Then
                AssociaArticolo(Articolo33.Tag)
            Else
                EliminaArticoloDaPulsante(Val(Articolo33.Tag)) 'elimina il pulsante aggiornando il database
            End If
        Else
            InserisciArticolo(Val(Articolo33.Tag), "")
        End If
    End Sub
    ''' <summary>
    ''' Same dispatch, with Articolo34 paired with CodiceArticoloPulsante34.
    ''' </summary>
    Private Sub Articolo34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Articolo34.Click
        If AbilitaConfigurazionePulsante.Checked = True Then
            If CodiceArticoloPulsante34.Text = "" Then
                AssociaArticolo(Articolo34.Tag)
            Else
                EliminaArticoloDaPulsante(Val(Articolo34.Tag)) 'elimina il pulsante aggiornando il database
            End If
        Else
            InserisciArticolo(Val(Articolo34.Tag), "")
        End If
    End Sub
    ''' <summary>
    ''' Same dispatch, with Articolo35 paired with CodiceArticoloPulsante35, the last button in this
    ''' block.
    ''' </summary>
    Private Sub Articolo35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Articolo35.Click
        If AbilitaConfigurazionePulsante.Checked = True Then
            If CodiceArticoloPulsante35.Text = "" Then
                AssociaArticolo(Articolo35.Tag)
            Else
                EliminaArticoloDaPulsante(Val(Articolo35.Tag)) 'elimina il pulsante aggiornando il database
            End If
        Else
            InserisciArticolo(Val(Articolo35.Tag), "")
        End If
    End Sub
    ''' <summary>
    ''' CaricaPulsanti runs on mouse release rather than on Click, so it fires for any mouse button
    ''' released over VisualizzaCodice.
    ''' </summary>
    Private Sub VisualizzaCodice_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles VisualizzaCodice.MouseUp
        CaricaPulsanti()
    End Sub
    Private Sub RigheScontrino_CellMouseLeave(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles RigheScontrino.CellMouseLeave
        ' Restores the form's cursor, which CellMouseMove may have switched to the hand over
        ' column 5.
        Cursor = Cursors.Default
    End Sub

    Private Sub RigheScontrino_CellMouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles RigheScontrino.CellMouseMove
        ' Column 5 is the column that RigheScontrino_Click treats as removal, so the hand cursor
        ' marks it as clickable; every other column resets to the default.
        If e.ColumnIndex = 5 Then
            Cursor = Cursors.Hand
        Else
            Cursor = Cursors.Default
        End If

    End Sub

    Private Sub RigheScontrino_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RigheScontrino.Click
        ' CurrentCellAddress holds the column index in X and the row index in Y, so X is compared
        ' with the removal column 5.
        Dim p As Point = RigheScontrino.CurrentCellAddress

        If p.X = 5 Then
            ' Removing the row raises RowsRemoved, which disables AnnullaScontrino when this was
            ' the last row.
            RigheScontrino.Rows.RemoveAt(RigheScontrino.CurrentRow.Index)
            RigaSelezionata.Text = ""
            ' The display lines are cleared only when no quantity is pending; with a quantity in
            ' QuantitaDaInserire they are left as they are.
            If ConvertiInNumero(QuantitaDaInserire.Text) = 0 Then
                Riga1Display.Text = ""
                Riga2Display.Text = ""
            End If
            ' The total is recomputed after the removal so that it no longer counts the deleted
            ' row. The selection is then cleared so that no row stays highlighted.
            CalcolaTotaleScontrino()
            RigheScontrino.ClearSelection()
            Exit Sub
        End If

        ' Outside column 5 the current row index is stored as text. For example, clicking the
        ' third row stores "2" because indexes start at 0. An empty grid clears the text instead.
        If RigheScontrino.RowCount > 0 Then
            RigaSelezionata.Text = RigheScontrino.CurrentRow.Index
        Else
            RigaSelezionata.Text = ""
            RigheScontrino.ClearSelection()
        End If
    End Sub

    Private Sub RigheScontrino_ColumnHeaderMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles RigheScontrino.ColumnHeaderMouseClick
        ' A header click leaves no row chosen, so the stored index is cleared to match.
        RigaSelezionata.Text = ""
        RigheScontrino.ClearSelection()
    End Sub

    Private Sub RigheScontrino_RowsAdded(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles RigheScontrino.RowsAdded
        ' Together with RowsRemoved, this keeps the cancel button enabled only while the grid
        ' holds rows; for example, adding the first row enables it.
        If RigheScontrino.RowCount > 0 Then
            AnnullaScontrino.Enabled = True
        Else
            AnnullaScontrino.Enabled = False
        End If

    End Sub

    Private Sub RigheScontrino_RowsRemoved(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles RigheScontrino.RowsRemoved
        ' Mirror of RowsAdded; removing the last row drops RowCount to 0 and disables the button.
        If RigheScontrino.RowCount > 0 Then
            AnnullaScontrino.Enabled = True
        Else
            AnnullaScontrino.Enabled = False
        End If
    End Sub
    Private Sub AnnullaScontrino_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnnullaScontrino.Click
        'Bottone che annulla lo scontrino in corso
        If MsgBox("Annullare il corrente scontrino?", vbQuestion + vbYesNo) = vbNo Then Exit Sub
        ' Answering No returns before anything changes. After Yes the fields are cleared first and
        ' only then is the total recalculated, so the total reflects the emptied state.
        PulisciCampi()
        CalcolaTotaleScontrino()
        RigheScontrino.ClearSelection() 'Deseleziona la riga corrente
    End Sub

    ''' <summary>
    ''' Scans Riga2Display one character at a time with 1-based Mid and stops at the first comma. An
    ''' empty text skips the loop and returns False, while "12,5" returns True at position 3.
    ''' </summary>
    Public Function VirgolaGiaInserita() As Boolean
        VirgolaGiaInserita = False

        For i = 1 To Len(Riga2Display.Text)
            If Mid(Riga2Display.Text, i, 1) = "," Then
                VirgolaGiaInserita = True
                Exit Function
            End If
        Next
    End Function

    ''' <summary>
    ''' Same scan applied to Comando, so a decimal comma can be checked separately in command mode
    ''' and in the normal display.
    ''' </summary>
    Public Function VirgolaGiaInseritaInComando() As Boolean
        VirgolaGiaInseritaInComando = False

        For i = 1 To Len(Comando.Text)
            If Mid(Comando.Text, i, 1) = "," Then
                VirgolaGiaInseritaInComando = True
                Exit Function
            End If
        Next
    End Function

    Private Sub Codice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Codice.Click

        ' With the command box hidden, a non-empty Riga2Display is submitted through
        ' InserisciArticolo with 0 as the first argument, the reverse of the button handlers that
        ' pass a tag and an empty string.
        If GroupBoxComando.Visible = False Then
            If Riga2Display.Text <> "" Then InserisciArticolo(0, Riga2Display.Text)
        Else
            ' In command mode EseguiComando runs only when Comando converts to a non-zero number,
            ' so a command converting to 0 is ignored.
            If ConvertiInNumero(Comando.Text) <> 0 Then EseguiComando()
        End If
    End Sub

    Private Sub Codice_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Codice.LostFocus
        ' Focus is handed straight back to Codice whenever it loses focus, so Codice keeps
        ' receiving input.
        Codice.Focus()
    End Sub

    Private Sub CL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CL.Click
        'Cancella il codice a barre digitato
        If GroupBoxComando.Visible Then
            Comando.Text = ""
            Exit Sub
        End If

        Riga1Display.Text = ""
        ' The formatted zero matters: PremiTastoNumerico compares Riga2Display against this exact
        ' string and replaces it with the next digit instead of appending to it.
        Riga2Display.Text = FormatNumber(0, g_DecimaliValuta)

        RigaSelezionata.Text = ""
        QuantitaDaInserire.Text = ""
        RigheScontrino.ClearSelection() 'Deseleziona la riga corrente
    End Sub

    Public Sub PremiTastoNumerico(ByVal TastoPremuto As String)
        ' The branch depends on whether a quantity is pending. With none, digits go to Comando in
        ' command mode or build the entry in Riga2Display. With one, the command box is not
        ' checked and digits always go to Riga2Display.
        If ConvertiInNumero(QuantitaDaInserire.Text) = 0 Then
            If GroupBoxComando.Visible Then
                Comando.Text = Comando.Text & TastoPremuto
                Exit Sub
            End If

            ' An empty Riga1Display lets typing continue on the second line. A non-empty first
            ' line is cleared instead, and the digit starts Riga2Display afresh.
            If Riga1Display.Text = "" Then

                ' Trace from the state CL_Click leaves: Riga2Display holds the formatted zero, so
                ' pressing 1 replaces it with "1", and pressing 0 then appends to give "10".
                If Riga2Display.Text = FormatNumber(0, g_DecimaliValuta) Then
                    Riga2Display.Text = TastoPremuto
                Else
                    Riga2Display.Text = Riga2Display.Text & TastoPremuto
                End If

            Else
                Riga1Display.Text = ""
                Riga2Display.Text = TastoPremuto
            End If

        Else
            ' With a quantity pending, a Riga2Display ending in "X" is replaced by the digit, so
            ' "3X" followed by 5 gives "5". Any other text gets the digit appended, so "5"
            ' followed by 2 gives "52". Riga1Display is cleared in both cases.
            If Mid(Riga2Display.Text, Len(Riga2Display.Text), 1) = "X" Then
                Riga1Display.Text = ""
                Riga2Display.Text = TastoPremuto
            Else
                Riga1Display.Text = ""
                Riga2Display.Text = Riga2Display.Text & TastoPremuto
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each digit key only forwards its digit as a string; all placement logic lives in
    ''' PremiTastoNumerico.
    ''' </summary>
    Private Sub Tasto1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tasto1.Click
        'Tasto numerico 1
        PremiTastoNumerico("1")
    End Sub

    Private Sub Tasto0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tasto0.Click
        'Tasto numerico 0
        PremiTastoNumerico("0")
    End Sub

End Class
