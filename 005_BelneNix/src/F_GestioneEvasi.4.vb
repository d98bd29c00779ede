' Manages the input controls of the F_GestioneEvasi window. Each text or combo box has a hint
' label laid over it. The box's GotFocus, LostFocus and TextChanged handlers keep that label
' visible only while the box is empty and unfocused, and clicking the label moves focus into the
' box. Dal and Al are normalized with ConvertiInData and wiped when IsDateCris rejects them, and
' Al can also be filled from the F_Calendario dialog through the shared g_DataSelezionata.
' CaricaCombo fills Campo1 to Campo5 from TabellaDatiCombo on the shared ConnessioneDB; the combo,
' search, reset and document-reference handlers all end in a call to Aggiorna, and two one-shot
' timers finish progress and print work.
Imports MySql.Data.MySqlClient

Partial Public Class F_GestioneEvasi
    Inherits System.Windows.Forms.Form

#Region "Code finestra"

    ''' <summary>
    ''' Hiding the hint first and selecting any existing text means typing replaces the whole value.
    ''' Every other box in this file uses the same GotFocus shape.
    ''' </summary>
    Private Sub Dal_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dal.GotFocus
        LabelDal.Visible = False
        If Dal.Text <> "" Then
            Dal.SelectAll()
        End If

    End Sub

    Private Sub Dal_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dal.LostFocus
        Dim IsOK As Boolean

        If Dal.Text = "" Then
            LabelDal.Visible = True
        Else
            LabelDal.Visible = False
        End If
        ' ConvertiInData runs even on empty text, and whatever it returns must pass IsDateCris
        ' or the box is emptied. Both writes to Text raise TextChanged, which decides the hint
        ' again, so the visibility set just above is not final when the date is rejected.
        Dal.Text = ConvertiInData(Dal.Text)
        IsOK = IsDateCris(Dal.Text)
        If Not IsOK Then
            Dal.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Unlike LostFocus, this also runs on writes from code. Clearing the box from code, such as
    ''' the wipe in Dal_LostFocus, therefore shows the hint again, while the Focused test keeps it
    ''' hidden as the user deletes text while typing.
    ''' </summary>
    Private Sub Dal_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dal.TextChanged
        If Dal.Text = "" And Not Dal.Focused Then
            LabelDal.Visible = True
        Else
            LabelDal.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' Errors are suppressed here: if the dialog, the write-back or Aggiorna fails, execution
    ''' simply continues with the next statement. The current text reaches the calendar through
    ''' g_DataSelezionata and is read back from the same global after the modal dialog closes. An
    ''' empty result leaves Al unchanged, and Aggiorna runs even when nothing changed.
    ''' </summary>
    Private Sub LabelAl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelAl.Click
        On Error Resume Next
        g_DataSelezionata = Al.Text
        F_Calendario.ShowDialog()

        If g_DataSelezionata <> "" Then
            Al.Text = g_DataSelezionata
        End If
        Aggiorna()

        ' Focusing Al last fires Al_GotFocus, which hides the hint and selects the date just
        ' written.
        Al.Focus()
        On Error GoTo 0

    End Sub

    Private Sub Al_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Al.GotFocus

        LabelAl.Visible = False
        If Al.Text <> "" Then
            Al.SelectAll()
        End If

    End Sub

    Private Sub Al_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Al.LostFocus
        Dim IsOK As Boolean

        If Al.Text = "" Then
            LabelAl.Visible = True
        Else
            LabelAl.Visible = False
        End If

        ' As for Dal, a value that fails IsDateCris after conversion is wiped, and the
        ' TextChanged this raises decides the hint again.
        Al.Text = ConvertiInData(Al.Text)
        IsOK = IsDateCris(Al.Text)
        If Not IsOK Then
            Al.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Same rule as Dal_TextChanged, so the wipe in Al_LostFocus brings the hint back once focus
    ''' has left.
    ''' </summary>
    Private Sub Al_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Al.TextChanged
        If Al.Text = "" And Not Al.Focused Then
            LabelAl.Visible = True
        Else
            LabelAl.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' Clicking the hint only hides it and moves focus. CodiceAnagrafica_GotFocus then hides it
    ''' again and selects any text.
    ''' </summary>
    Private Sub LabelCodice_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelCodice.Click
        LabelCodice.Visible = False
        CodiceAnagrafica.Focus()
    End Sub

    Private Sub CodiceAnagrafica_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceAnagrafica.GotFocus

        LabelCodice.Visible = False
        If CodiceAnagrafica.Text <> "" Then
            CodiceAnagrafica.SelectAll()
        End If

    End Sub

    ''' <summary>
    ''' Needed alongside TextChanged: leaving a box that is already empty raises no TextChanged, so
    ''' only this handler restores the hint in that case.
    ''' </summary>
    Private Sub CodiceAnagrafica_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceAnagrafica.LostFocus
        If CodiceAnagrafica.Text = "" Then
            LabelCodice.Visible = True
        Else
            LabelCodice.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' The Focused test keeps the hint hidden while the user empties the box by typing. A clear
    ''' made from code while the box is unfocused shows it.
    ''' </summary>
    Private Sub CodiceAnagrafica_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CodiceAnagrafica.TextChanged
        If CodiceAnagrafica.Text = "" And Not CodiceAnagrafica.Focused Then
            LabelCodice.Visible = True
        Else
            LabelCodice.Visible = False
        End If
    End Sub

    Private Sub LabelRagioneSociale_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelRagioneSociale.Click
        LabelRagioneSociale.Visible = False
        RagioneSociale.Focus()
    End Sub

    Private Sub RagioneSociale_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles RagioneSociale.GotFocus

        LabelRagioneSociale.Visible = False
        If RagioneSociale.Text <> "" Then
            RagioneSociale.SelectAll()
        End If

    End Sub

    ''' <summary>
    ''' Same LostFocus rule as CodiceAnagrafica: an empty box shows its hint again once focus has
    ''' left.
    ''' </summary>
    Private Sub RagioneSociale_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles RagioneSociale.LostFocus

        If RagioneSociale.Text = "" Then
            LabelRagioneSociale.Visible = True
        Else
            LabelRagioneSociale.Visible = False
        End If

    End Sub

    Private Sub RagioneSociale_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RagioneSociale.TextChanged
        If RagioneSociale.Text = "" And Not RagioneSociale.Focused Then
            LabelRagioneSociale.Visible = True
        Else
            LabelRagioneSociale.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Same click-to-focus pattern as the other hints; PartitaIva_GotFocus then selects any
    ''' existing text.
    ''' </summary>
    Private Sub LabelPartitaIva_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelPartitaIva.Click
        LabelPartitaIva.Visible = False
        PartitaIva.Focus()
    End Sub

    Private Sub PartitaIva_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PartitaIva.GotFocus
        LabelPartitaIva.Visible = False
        If PartitaIva.Text <> "" Then
            PartitaIva.SelectAll()
        End If

    End Sub

    Private Sub PartitaIva_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PartitaIva.LostFocus
        If PartitaIva.Text = "" Then
            LabelPartitaIva.Visible = True
        Else
            LabelPartitaIva.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Same TextChanged rule as the other boxes, so clearing PartitaIva from code while it is
    ''' unfocused restores its hint.
    ''' </summary>
    Private Sub PartitaIva_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PartitaIva.TextChanged
        If PartitaIva.Text = "" And Not PartitaIva.Focused Then
            LabelPartitaIva.Visible = True
        Else
            LabelPartitaIva.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Works as a one-shot: the first tick empties ProgressBarMenu and stops the timer, so the bar
    ''' is reset one interval after the timer is started.
    ''' </summary>
    Private Sub TimerProgressBar_Tick(sender As Object, e As EventArgs) Handles TimerProgressBar.Tick
        ProgressBarMenu.Value = 0
        TimerProgressBar.Stop()
        TimerProgressBar.Enabled = False

    End Sub
    ''' <summary>
    ''' Campo1 is a combo box whose typing is blocked by its key handlers, so focusing it through
    ''' the hint lets the user only pick from the list or clear it with Back or Delete.
    ''' </summary>
    Private Sub LabelCampo1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCampo1.Click
        LabelCampo1.Visible = False
        Campo1.Focus()
    End Sub

    Private Sub Campo1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Campo1.GotFocus
        LabelCampo1.Visible = False
        If Campo1.Text <> "" Then
            Campo1.SelectAll()
        End If

    End Sub

    Private Sub Campo1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Campo1.LostFocus

        If Campo1.Text = "" Then
            LabelCampo1.Visible = True
        Else
            LabelCampo1.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' When Campo1_KeyDown sets Text to empty, it passes through here while the box still has
    ''' focus, so the hint returns only at LostFocus.
    ''' </summary>
    Private Sub Campo1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo1.TextChanged
        If Campo1.Text = "" And Not Campo1.Focused Then
            LabelCampo1.Visible = True
        Else
            LabelCampo1.Visible = False
        End If
    End Sub

    Private Sub LabelCampo2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelCampo2.Click
        LabelCampo2.Visible = False
        Campo2.Focus()
    End Sub

    Private Sub Campo2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Campo2.GotFocus
        LabelCampo2.Visible = False
        If Campo2.Text <> "" Then
            Campo2.SelectAll()
        End If

    End Sub

    Private Sub Campo2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Campo2.LostFocus

        If Campo2.Text = "" Then
            LabelCampo2.Visible = True
        Else
            LabelCampo2.Visible = False
        End If

    End Sub
    Private Sub Campo2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo2.TextChanged
        If Campo2.Text = "" And Not Campo2.Focused Then
            LabelCampo2.Visible = True
        Else
            LabelCampo2.Visible = False
        End If
    End Sub

    Private Sub LabelCampo3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelCampo3.Click
        LabelCampo3.Visible = False
        Campo3.Focus()
    End Sub

    Private Sub Campo3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Campo3.GotFocus
        LabelCampo3.Visible = False
        If Campo3.Text <> "" Then
            Campo3.SelectAll()
        End If

    End Sub

    Private Sub Campo3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Campo3.LostFocus

        If Campo3.Text = "" Then
            LabelCampo3.Visible = True
        Else
            LabelCampo3.Visible = False
        End If

    End Sub
    Private Sub Campo3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo3.TextChanged
        If Campo3.Text = "" And Not Campo3.Focused Then
            LabelCampo3.Visible = True
        Else
            LabelCampo3.Visible = False
        End If
    End Sub

    Private Sub LabelCampo4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelCampo4.Click
        LabelCampo4.Visible = False
        Campo4.Focus()
    End Sub

    Private Sub Campo4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Campo4.GotFocus
        LabelCampo4.Visible = False
        If Campo4.Text <> "" Then
            Campo4.SelectAll()
        End If

    End Sub

    Private Sub Campo4_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Campo4.LostFocus

        If Campo4.Text = "" Then
            LabelCampo4.Visible = True
        Else
            LabelCampo4.Visible = False
        End If

    End Sub
    Private Sub Campo4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo4.TextChanged
        If Campo4.Text = "" And Not Campo4.Focused Then
            LabelCampo4.Visible = True
        Else
            LabelCampo4.Visible = False
        End If
    End Sub

    Private Sub LabelCampo5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelCampo5.Click
        LabelCampo5.Visible = False
        Campo5.Focus()
    End Sub

    Private Sub Campo5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Campo5.GotFocus
        LabelCampo5.Visible = False
        If Campo5.Text <> "" Then
            Campo5.SelectAll()
        End If

    End Sub

    Private Sub Campo5_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Campo5.LostFocus

        If Campo5.Text = "" Then
            LabelCampo5.Visible = True
        Else
            LabelCampo5.Visible = False
        End If

    End Sub
    Private Sub Campo5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo5.TextChanged
        If Campo5.Text = "" And Not Campo5.Focused Then
            LabelCampo5.Visible = True
        Else
            LabelCampo5.Visible = False
        End If
    End Sub

    Private Sub LabelCodiceArticolo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelCodiceArticolo.Click
        LabelCodiceArticolo.Visible = False
        Codice.Focus()
    End Sub

    Private Sub Codice_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Codice.GotFocus
        LabelCodiceArticolo.Visible = False
        If Codice.Text <> "" Then
            Codice.SelectAll()
        End If

    End Sub

    Private Sub Codice_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Codice.LostFocus

        If Codice.Text = "" Then
            LabelCodiceArticolo.Visible = True
        Else
            LabelCodiceArticolo.Visible = False
        End If

    End Sub
    Private Sub Codice_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Codice.TextChanged
        If Codice.Text = "" And Not Codice.Focused Then
            LabelCodiceArticolo.Visible = True
        Else
            LabelCodiceArticolo.Visible = False
        End If
    End Sub

    Private Sub LabelDescrizione_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelDescrizione.Click
        LabelDescrizione.Visible = False
        Descrizione.Focus()
    End Sub

    Private Sub Descrizione_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Descrizione.GotFocus
        LabelDescrizione.Visible = False
        If Descrizione.Text <> "" Then
            Descrizione.SelectAll()
        End If

    End Sub

    Private Sub Descrizione_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Descrizione.LostFocus

        If Descrizione.Text = "" Then
            LabelDescrizione.Visible = True
        Else
            LabelDescrizione.Visible = False
        End If

    End Sub
    Private Sub Descrizione_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Descrizione.TextChanged
        If Descrizione.Text = "" And Not Descrizione.Focused Then
            LabelDescrizione.Visible = True
        Else
            LabelDescrizione.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the five option lists from scratch, so calling it again does not duplicate entries.
    ''' ConnessioneDB must already be open with no other reader active on it, because the query runs
    ''' on that shared connection; the global g_Comando is overwritten.
    ''' </summary>
    Public Sub CaricaCombo()
        Dim MyComando As New MySqlCommand
        Dim MyLeggi As MySqlDataReader

        Campo1.Items.Clear()
        Campo2.Items.Clear()
        Campo3.Items.Clear()
        Campo4.Items.Clear()
        Campo5.Items.Clear()

        ' A blank first entry at index 0 lets the user pick no value from the list.
        Campo1.Items.Add("")
        Campo2.Items.Add("")
        Campo3.Items.Add("")
        Campo4.Items.Add("")
        Campo5.Items.Add("")

        ' The WHERE clause admits only the five references handled in the Select Case below.
        ' Ordering by RiferimentoCombo then NumeroRiga makes each combo list its entries in
        ' NumeroRiga order after the blank.
        g_Comando = "Select * From TabellaDatiCombo Where RiferimentoCombo = 'Campo1_Articolo' or RiferimentoCombo = 'Campo2_Articolo' or RiferimentoCombo = 'Campo3_Articolo' or RiferimentoCombo = 'Campo4_Articolo' or RiferimentoCombo = 'Campo5_Articolo' ORDER BY RiferimentoCombo, NumeroRiga"
        MyComando.CommandText = g_Comando
        MyComando.Connection = ConnessioneDB
        MyLeggi = MyComando.ExecuteReader
        ' With no rows, each combo keeps only its blank entry.
        If MyLeggi.HasRows Then
            Do While MyLeggi.Read

                Select Case MyLeggi.Item("RiferimentoCombo")
                    Case "Campo1_Articolo"
                        Campo1.Items.Add(MyLeggi.Item("Descrizione"))
                    Case "Campo2_Articolo"
                        Campo2.Items.Add(MyLeggi.Item("Descrizione"))
                    Case "Campo3_Articolo"
                        Campo3.Items.Add(MyLeggi.Item("Descrizione"))
                    Case "Campo4_Articolo"
                        Campo4.Items.Add(MyLeggi.Item("Descrizione"))
                    Case "Campo5_Articolo"
                        Campo5.Items.Add(MyLeggi.Item("Descrizione"))
                End Select
            Loop
        End If
        ' Closing the reader frees ConnessioneDB for the next command on that connection.
        MyLeggi.Close()
    End Sub


    ''' <summary>
    ''' Picking an entry in any of the five combos, including the blank one when a different entry
    ''' was selected, calls Aggiorna.
    ''' </summary>
    Private Sub Campo1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo1.SelectedIndexChanged
        Aggiorna()
    End Sub
    Private Sub Campo2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo2.SelectedIndexChanged
        Aggiorna()
    End Sub
    Private Sub Campo3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo3.SelectedIndexChanged
        Aggiorna()
    End Sub
    Private Sub Campo4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo4.SelectedIndexChanged
        Aggiorna()
    End Sub
    Private Sub Campo5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo5.SelectedIndexChanged
        Aggiorna()
    End Sub

    ''' <summary>
    ''' Together with Campo1_KeyPress, this makes the combo pick-only from the keyboard. Back and
    ''' Delete empty the text and call Aggiorna directly, and every other key is marked handled.
    ''' </summary>
    Private Sub Campo1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Campo1.KeyDown
        If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            Campo1.Text = ""
            Aggiorna()
        Else
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Swallows every character, so no typed character edits the text, Backspace included; for
    ''' Back, KeyDown has already cleared it.
    ''' </summary>
    Private Sub Campo1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Campo1.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Same key rule as Campo1_KeyDown: only Back or Delete change the value, and they clear it
    ''' completely.
    ''' </summary>
    Private Sub Campo2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Campo2.KeyDown
        If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            Campo2.Text = ""
            Aggiorna()
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub Campo2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Campo2.KeyPress
        e.Handled = True
    End Sub

    Private Sub Campo3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Campo3.KeyDown
        If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            Campo3.Text = ""
            Aggiorna()
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub Campo3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Campo3.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Same as the other Campo key handlers: clearing calls Aggiorna directly rather than waiting
    ''' for a selection change.
    ''' </summary>
    Private Sub Campo4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Campo4.KeyDown
        If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            Campo4.Text = ""
            Aggiorna()
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub Campo4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Campo4.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Same key rule for Campo5; its KeyPress handler below swallows every typed character.
    ''' </summary>
    Private Sub Campo5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Campo5.KeyDown
        If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            Campo5.Text = ""
            Aggiorna()
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub Campo5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Campo5.KeyPress
        e.Handled = True
    End Sub
    ''' <summary>
    ''' None of the text box handlers in this file call Aggiorna, so this button is how edits to
    ''' those boxes reach it.
    ''' </summary>
    Private Sub Cerca_Click(sender As Object, e As EventArgs) Handles Cerca.Click
        Aggiorna()
    End Sub
    ''' <summary>
    ''' Clearing both article boxes raises their TextChanged, which brings the hints back unless a
    ''' box still has focus. Aggiorna then runs once for both changes.
    ''' </summary>
    Private Sub ResetArticolo_Click(sender As Object, e As EventArgs) Handles ResetArticolo.Click
        Codice.Text = ""
        Descrizione.Text = ""
        Aggiorna()
    End Sub
    ''' <summary>
    ''' One-shot finish of a print run. Show opens the preview without blocking and raises its Load
    ''' before returning, so ConnessioneDBL is closed only after that load. The cursor and progress
    ''' bar are then restored, and the timer stops so the preview is not shown again.
    ''' </summary>
    Private Sub TimerStampa_Tick(sender As Object, e As EventArgs) Handles TimerStampa.Tick
        F_AnteprimaDiStampa.Show()
        Me.Cursor = Cursors.Default
        ConnessioneDBL.Close()
        ProgressBarMenu.Value = 0
        TimerStampa.Stop()
        TimerStampa.Enabled = False
    End Sub

    ''' <summary>
    ''' Changing the document reference selection calls Aggiorna directly, as the Campo combos do.
    ''' </summary>
    Private Sub ComboRiferimentoDocumento_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboRiferimentoDocumento.SelectedIndexChanged

        Aggiorna()

    End Sub
#End Region


End Class
