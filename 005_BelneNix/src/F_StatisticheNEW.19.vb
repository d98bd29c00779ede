' Drives a statistics form's nine record-field combo boxes, its record search and two grids.
' Overlay labels on Campo2–Campo9 show only while a box is empty and not focused, and clicking
' labels 3–9 hands focus to their box. Typing is blocked in all nine boxes, so entries come from
' the lists that CaricaCampiGenericiAnagrafiche loads from TabellaDatiCombo, and every selection
' change calls Aggiorna. The search button passes the RagioneSociale text to F_CercaInGriglia
' through shared g_ variables. When an index comes back, it loads that record and calls Aggiorna.
' Both grids drop any selection as soon as it appears.
Partial Public Class F_StatisticheNEW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every text change, including changes made by code such as clearing or filling the
    ''' box, so the label follows the text even when the user never touches the box.
    ''' </summary>
    Private Sub Campo2Anagrafiche_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo2Anagrafiche.TextChanged
        ' Both conditions are needed: while the box has focus the label stays hidden even if the
        ' text is emptied, so it never covers the place where the user is working.
        If Campo2Anagrafiche.Text = "" And Not Campo2Anagrafiche.Focused Then
            LabelCampo2Anagrafiche.Visible = True
        Else
            LabelCampo2Anagrafiche.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The label sits over Campo3Anagrafiche, so a click on it would not reach the box; hiding it
    ''' first and then focusing passes the click through to the control.
    ''' </summary>
    Private Sub LabelCampo3Anagrafiche_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCampo3Anagrafiche.Click
        LabelCampo3Anagrafiche.Visible = False
        Campo3Anagrafiche.Focus()
    End Sub
    ''' <summary>
    ''' Focus leaving an empty box brings the label back, which the TextChanged check cannot do
    ''' while the box still has focus.
    ''' </summary>
    Private Sub Campo3Anagrafiche_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo3Anagrafiche.LostFocus
        If Campo3Anagrafiche.Text = "" Then
            LabelCampo3Anagrafiche.Visible = True
        Else
            LabelCampo3Anagrafiche.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same rule as for Campo2: a value cleared by code while the user is elsewhere brings the
    ''' label back at once, but clearing it while typing in the box does not.
    ''' </summary>
    Private Sub Campo3Anagrafiche_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo3Anagrafiche.TextChanged
        If Campo3Anagrafiche.Text = "" And Not Campo3Anagrafiche.Focused Then
            LabelCampo3Anagrafiche.Visible = True
        Else
            LabelCampo3Anagrafiche.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Campo4 to Campo9 repeat the Campo3 trio of click, LostFocus and TextChanged handlers, so a
    ''' change to the placeholder behaviour must be made in every copy to keep the boxes consistent.
    ''' </summary>
    Private Sub LabelCampo4Anagrafiche_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCampo4Anagrafiche.Click
        LabelCampo4Anagrafiche.Visible = False
        Campo4Anagrafiche.Focus()
    End Sub
    Private Sub Campo4Anagrafiche_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo4Anagrafiche.LostFocus
        If Campo4Anagrafiche.Text = "" Then
            LabelCampo4Anagrafiche.Visible = True
        Else
            LabelCampo4Anagrafiche.Visible = False
        End If
    End Sub

    Private Sub Campo4Anagrafiche_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo4Anagrafiche.TextChanged
        If Campo4Anagrafiche.Text = "" And Not Campo4Anagrafiche.Focused Then
            LabelCampo4Anagrafiche.Visible = True
        Else
            LabelCampo4Anagrafiche.Visible = False
        End If
    End Sub

    Private Sub LabelCampo5Anagrafiche_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCampo5Anagrafiche.Click
        LabelCampo5Anagrafiche.Visible = False
        Campo5Anagrafiche.Focus()
    End Sub
    Private Sub Campo5Anagrafiche_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo5Anagrafiche.LostFocus
        If Campo5Anagrafiche.Text = "" Then
            LabelCampo5Anagrafiche.Visible = True
        Else
            LabelCampo5Anagrafiche.Visible = False
        End If
    End Sub

    Private Sub Campo5Anagrafiche_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo5Anagrafiche.TextChanged
        If Campo5Anagrafiche.Text = "" And Not Campo5Anagrafiche.Focused Then
            LabelCampo5Anagrafiche.Visible = True
        Else
            LabelCampo5Anagrafiche.Visible = False
        End If
    End Sub

    Private Sub LabelCampo6Anagrafiche_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCampo6Anagrafiche.Click
        LabelCampo6Anagrafiche.Visible = False
        Campo6Anagrafiche.Focus()
    End Sub
    Private Sub Campo6Anagrafiche_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo6Anagrafiche.LostFocus
        If Campo6Anagrafiche.Text = "" Then
            LabelCampo6Anagrafiche.Visible = True
        Else
            LabelCampo6Anagrafiche.Visible = False
        End If
    End Sub

    Private Sub Campo6Anagrafiche_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo6Anagrafiche.TextChanged
        If Campo6Anagrafiche.Text = "" And Not Campo6Anagrafiche.Focused Then
            LabelCampo6Anagrafiche.Visible = True
        Else
            LabelCampo6Anagrafiche.Visible = False
        End If
    End Sub

    Private Sub LabelCampo7Anagrafiche_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCampo7Anagrafiche.Click
        LabelCampo7Anagrafiche.Visible = False
        Campo7Anagrafiche.Focus()
    End Sub
    Private Sub Campo7Anagrafiche_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo7Anagrafiche.LostFocus
        If Campo7Anagrafiche.Text = "" Then
            LabelCampo7Anagrafiche.Visible = True
        Else
            LabelCampo7Anagrafiche.Visible = False
        End If
    End Sub

    Private Sub Campo7Anagrafiche_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo7Anagrafiche.TextChanged
        If Campo7Anagrafiche.Text = "" And Not Campo7Anagrafiche.Focused Then
            LabelCampo7Anagrafiche.Visible = True
        Else
            LabelCampo7Anagrafiche.Visible = False
        End If
    End Sub

    Private Sub LabelCampo8Anagrafiche_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCampo8Anagrafiche.Click
        LabelCampo8Anagrafiche.Visible = False
        Campo8Anagrafiche.Focus()
    End Sub
    Private Sub Campo8Anagrafiche_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo8Anagrafiche.LostFocus
        If Campo8Anagrafiche.Text = "" Then
            LabelCampo8Anagrafiche.Visible = True
        Else
            LabelCampo8Anagrafiche.Visible = False
        End If
    End Sub

    Private Sub Campo8Anagrafiche_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo8Anagrafiche.TextChanged
        If Campo8Anagrafiche.Text = "" And Not Campo8Anagrafiche.Focused Then
            LabelCampo8Anagrafiche.Visible = True
        Else
            LabelCampo8Anagrafiche.Visible = False
        End If
    End Sub

    Private Sub LabelCampo9Anagrafiche_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCampo9Anagrafiche.Click
        LabelCampo9Anagrafiche.Visible = False
        Campo9Anagrafiche.Focus()
    End Sub
    Private Sub Campo9Anagrafiche_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo9Anagrafiche.LostFocus
        If Campo9Anagrafiche.Text = "" Then
            LabelCampo9Anagrafiche.Visible = True
        Else
            LabelCampo9Anagrafiche.Visible = False
        End If
    End Sub

    Private Sub Campo9Anagrafiche_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo9Anagrafiche.TextChanged
        If Campo9Anagrafiche.Text = "" And Not Campo9Anagrafiche.Focused Then
            LabelCampo9Anagrafiche.Visible = True
        Else
            LabelCampo9Anagrafiche.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Any change of selected item in the nine boxes goes straight to Aggiorna, whether the user
    ''' picks an item or code sets SelectedIndex, so resetting the boxes in code also triggers it.
    ''' </summary>
    Private Sub Campo1Anagrafiche_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Campo1Anagrafiche.SelectedIndexChanged
        Aggiorna()
    End Sub

    Private Sub Campo2Anagrafiche_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Campo2Anagrafiche.SelectedIndexChanged
        Aggiorna()
    End Sub

    Private Sub Campo3Anagrafiche_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Campo3Anagrafiche.SelectedIndexChanged
        Aggiorna()
    End Sub

    Private Sub Campo4Anagrafiche_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Campo4Anagrafiche.SelectedIndexChanged
        Aggiorna()
    End Sub

    Private Sub Campo5Anagrafiche_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Campo5Anagrafiche.SelectedIndexChanged
        Aggiorna()
    End Sub

    Private Sub Campo6Anagrafiche_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Campo6Anagrafiche.SelectedIndexChanged
        Aggiorna()
    End Sub

    Private Sub Campo7Anagrafiche_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Campo7Anagrafiche.SelectedIndexChanged
        Aggiorna()
    End Sub

    Private Sub Campo8Anagrafiche_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Campo8Anagrafiche.SelectedIndexChanged
        Aggiorna()
    End Sub

    Private Sub Campo9Anagrafiche_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Campo9Anagrafiche.SelectedIndexChanged
        Aggiorna()
    End Sub

    ''' <summary>
    ''' Marking every character as handled stops typed characters, Backspace included, from reaching
    ''' the box, so entries come from the list; keys that raise no KeyPress, such as the arrows,
    ''' still move through the items.
    ''' </summary>
    Private Sub Campo1Anagrafiche_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Campo1Anagrafiche.KeyPress
        e.Handled = True
    End Sub
    Private Sub Campo2Anagrafiche_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Campo2Anagrafiche.KeyPress
        e.Handled = True
    End Sub
    Private Sub Campo3Anagrafiche_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Campo3Anagrafiche.KeyPress
        e.Handled = True
    End Sub
    Private Sub Campo4Anagrafiche_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Campo4Anagrafiche.KeyPress
        e.Handled = True
    End Sub
    Private Sub Campo5Anagrafiche_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Campo5Anagrafiche.KeyPress
        e.Handled = True
    End Sub
    Private Sub Campo6Anagrafiche_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Campo6Anagrafiche.KeyPress
        e.Handled = True
    End Sub
    Private Sub Campo7Anagrafiche_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Campo7Anagrafiche.KeyPress
        e.Handled = True
    End Sub
    Private Sub Campo8Anagrafiche_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Campo8Anagrafiche.KeyPress
        e.Handled = True
    End Sub
    Private Sub Campo9Anagrafiche_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Campo9Anagrafiche.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Each call appends to the Items of the nine boxes without clearing them, so a second call
    ''' leaves duplicates. ConnessioneDB must already be open, since the reader runs on it.
    ''' </summary>
    Public Sub CaricaCampiGenericiAnagrafiche()
        Dim MyCommand As New MySql.Data.MySqlClient.MySqlCommand()
        Dim MyReader As MySql.Data.MySqlClient.MySqlDataReader
        ' A blank first entry puts an empty choice at index 0, ahead of the database values.
        Campo1Anagrafiche.Items.Add("")
        Campo2Anagrafiche.Items.Add("")
        Campo3Anagrafiche.Items.Add("")
        Campo4Anagrafiche.Items.Add("")
        Campo5Anagrafiche.Items.Add("")
        Campo6Anagrafiche.Items.Add("")
        Campo7Anagrafiche.Items.Add("")
        Campo8Anagrafiche.Items.Add("")
        Campo9Anagrafiche.Items.Add("")


        ' One query fetches all nine lists. Sorting by RiferimentoCombo then NumeroRiga makes each
        ' list's rows arrive in NumeroRiga order, e.g. Campo1_Anagrafica rows numbered 2 and 1 are
        ' added as 1 then 2. The text goes through the shared g_Comando, replacing whatever it
        ' held.
        g_Comando = "Select * From TabellaDatiCombo Where RiferimentoCombo = 'Campo1_Anagrafica' or RiferimentoCombo = 'Campo2_Anagrafica' or RiferimentoCombo = 'Campo3_Anagrafica' or RiferimentoCombo = 'Campo4_Anagrafica' or RiferimentoCombo = 'Campo5_Anagrafica' or RiferimentoCombo = 'Campo6_Anagrafica' or RiferimentoCombo = 'Campo7_Anagrafica' or RiferimentoCombo = 'Campo8_Anagrafica' or RiferimentoCombo = 'Campo9_Anagrafica' ORDER BY RiferimentoCombo, NumeroRiga"

        With MyCommand
            .CommandText = g_Comando
            .Connection = ConnessioneDB
            MyReader = .ExecuteReader()
            ' With no matching rows every list keeps only its blank entry.
            If MyReader.HasRows Then
                Do While MyReader.Read() = True
                    ' Each row's RiferimentoCombo picks the target list; a row whose value matches
                    ' none of these names is skipped.
                    Select Case MyReader("RiferimentoCombo")
                        Case "Campo1_Anagrafica"
                            ' The Descrizione field is added as the field object itself, so the
                            ' list displays its text form.
                            Campo1Anagrafiche.Items.Add(MyReader("Descrizione"))
                        Case "Campo2_Anagrafica"
                            Campo2Anagrafiche.Items.Add(MyReader("Descrizione"))
                        Case "Campo3_Anagrafica"
                            Campo3Anagrafiche.Items.Add(MyReader("Descrizione"))
                        Case "Campo4_Anagrafica"
                            Campo4Anagrafiche.Items.Add(MyReader("Descrizione"))
                        Case "Campo5_Anagrafica"
                            Campo5Anagrafiche.Items.Add(MyReader("Descrizione"))
                        Case "Campo6_Anagrafica"
                            Campo6Anagrafiche.Items.Add(MyReader("Descrizione"))
                        Case "Campo7_Anagrafica"
                            Campo7Anagrafiche.Items.Add(MyReader("Descrizione"))
                        Case "Campo8_Anagrafica"
                            Campo8Anagrafiche.Items.Add(MyReader("Descrizione"))
                        Case "Campo9_Anagrafica"
                            Campo9Anagrafiche.Items.Add(MyReader("Descrizione"))
                    End Select
                Loop
            End If
            ' Closing the reader frees ConnessioneDB for later commands, since a MySQL connection
            ' serves one open reader at a time.
            MyReader.Close()
        End With
    End Sub

    Private Sub CercaAnagrafica_Click(sender As System.Object, e As System.EventArgs) Handles CercaAnagrafica.Click
        ' 0 is the "nothing chosen" value tested below. Resetting it, along with the four
        ' descriptions, keeps an earlier search result from being taken as a new pick when the
        ' dialog closes without a choice.
        g_IndiceRicercato = 0
        g_Descrizione1Ricercata = ""
        g_Descrizione2Ricercata = ""
        g_Descrizione3Ricercata = ""
        g_Descrizione4Ricercata = ""

        ' Disposing the default instance makes the next reference create a new F_CercaInGriglia,
        ' so the dialog opens fresh rather than in the state of its last use. The two g_ values
        ' are set before ShowDialog so they are in place when it opens.
        F_CercaInGriglia.Dispose()
        g_CosaCercareInGriglia_FormCercaInGriglia = "Anagrafiche"
        g_StringaDaCercareInGriglia_FormCercaInGriglia = RagioneSociale.Text
        ' ShowDialog blocks until the dialog closes, so the lines after it see whatever result is
        ' left in g_IndiceRicercato.
        F_CercaInGriglia.ShowDialog()

        ' Clearing the search text once the dialog has closed keeps it from carrying over into a
        ' later opening of the dialog.
        g_StringaDaCercareInGriglia_FormCercaInGriglia = ""

        ' For example, if the dialog left g_IndiceRicercato at 57, the fields are blanked,
        ' IndiceAnagrafica becomes "57", and then CaricaDatiAnagrafica and Aggiorna run in that
        ' order.
        If g_IndiceRicercato <> 0 Then
            ' Blanking these first means none of the previous record's values remain unless the
            ' load writes them again.
            IndiceAnagrafica.Text = ""
            CodiceAnagrafica.Text = ""
            RagioneSociale.Text = ""
            PartitaIva.Text = ""
            CodiceFiscale.Text = ""


            ' The number is converted to its string form and set before the load call, so
            ' IndiceAnagrafica already holds the new index when CaricaDatiAnagrafica("Indice")
            ' runs.
            IndiceAnagrafica.Text = g_IndiceRicercato

            CaricaDatiAnagrafica("Indice")
            Aggiorna()
        End If
    End Sub

    ''' <summary>
    ''' Clearing on both mouse-up and every selection change keeps the entry grid free of
    ''' highlighted rows, so clicking it never leaves a row selected.
    ''' </summary>
    Private Sub GrigliaIngresso_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles GrigliaIngresso.MouseUp
        GrigliaIngresso.ClearSelection()
    End Sub

    Private Sub GrigliaIngresso_SelectionChanged(sender As System.Object, e As System.EventArgs) Handles GrigliaIngresso.SelectionChanged
        GrigliaIngresso.ClearSelection()
    End Sub

    ''' <summary>
    ''' The exit grid gets the same treatment as GrigliaIngresso, so neither grid holds a selection.
    ''' </summary>
    Private Sub GrigliaUscita_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles GrigliaUscita.MouseUp
        GrigliaUscita.ClearSelection()
    End Sub

    Private Sub GrigliaUscita_SelectionChanged(sender As System.Object, e As System.EventArgs) Handles GrigliaUscita.SelectionChanged
        GrigliaUscita.ClearSelection()
    End Sub

End Class
