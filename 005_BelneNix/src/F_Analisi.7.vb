' Puts a placeholder label over each of the fields Campo4Anagrafiche to Campo9Anagrafiche, and
' makes every field from Campo1Anagrafiche to Campo9Anagrafiche a choice-only input that calls
' CaricaGriglia whenever it changes. Each label is shown only while its field is empty and not
' focused. Clicking a label hides it and moves focus into the field. The field's LostFocus and
' TextChanged handlers then decide whether the label comes back. Typed characters are always
' rejected, so a value can come from a selection, and Backspace or Delete empties the field and
' calls CaricaGriglia again.
Partial Public Class F_Analisi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The Focused test keeps the label hidden while the user is in the field, even if the text
    ''' becomes empty. For example, Delete pressed in a focused field sets Text to "", and this
    ''' handler hides the label; LostFocus shows it later.
    ''' </summary>
    Private Sub Campo4Anagrafiche_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo4Anagrafiche.TextChanged
        If Campo4Anagrafiche.Text = "" And Not Campo4Anagrafiche.Focused Then
            LabelCampo4Anagrafiche.Visible = True
        Else
            LabelCampo4Anagrafiche.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Clicking the placeholder hides it first, so it cannot cover the field once focus arrives
    ''' there.
    ''' </summary>
    Private Sub LabelCampo5Anagrafiche_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCampo5Anagrafiche.Click
        LabelCampo5Anagrafiche.Visible = False
        ' Moving focus here fires the field's focus events. The TextChanged rule then keeps the
        ' label hidden for as long as the field stays focused.
        Campo5Anagrafiche.Focus()
    End Sub

    ''' <summary>
    ''' Restores the placeholder when the user leaves an empty field. VB's = treats Nothing as equal
    ''' to "", so a null Text also shows the label.
    ''' </summary>
    Private Sub Campo5Anagrafiche_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo5Anagrafiche.LostFocus
        If Campo5Anagrafiche.Text = "" Then
            LabelCampo5Anagrafiche.Visible = True
        Else
            LabelCampo5Anagrafiche.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Handles text set from code while the field is unfocused. The label then follows the new
    ''' value: visible for "", hidden for anything else.
    ''' </summary>
    Private Sub Campo5Anagrafiche_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo5Anagrafiche.TextChanged
        If Campo5Anagrafiche.Text = "" And Not Campo5Anagrafiche.Focused Then
            LabelCampo5Anagrafiche.Visible = True
        Else
            LabelCampo5Anagrafiche.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Placeholder click: hides the label and hands focus to the matching field, in the same
    ''' pattern as the other placeholder labels.
    ''' </summary>
    Private Sub LabelCampo6Anagrafiche_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCampo6Anagrafiche.Click
        LabelCampo6Anagrafiche.Visible = False
        Campo6Anagrafiche.Focus()
    End Sub

    ''' <summary>
    ''' On leaving the field, the label reappears only if nothing was chosen or typed.
    ''' </summary>
    Private Sub Campo6Anagrafiche_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo6Anagrafiche.LostFocus
        If Campo6Anagrafiche.Text = "" Then
            LabelCampo6Anagrafiche.Visible = True
        Else
            LabelCampo6Anagrafiche.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The label is shown only when both conditions hold: empty text and no focus. Text that is not
    ''' empty always hides it.
    ''' </summary>
    Private Sub Campo6Anagrafiche_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo6Anagrafiche.TextChanged
        If Campo6Anagrafiche.Text = "" And Not Campo6Anagrafiche.Focused Then
            LabelCampo6Anagrafiche.Visible = True
        Else
            LabelCampo6Anagrafiche.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Hides the placeholder and focuses the field, so the user can pick a value.
    ''' </summary>
    Private Sub LabelCampo7Anagrafiche_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCampo7Anagrafiche.Click
        LabelCampo7Anagrafiche.Visible = False
        Campo7Anagrafiche.Focus()
    End Sub

    ''' <summary>
    ''' The empty check runs after focus has gone, so the label is restored for a field left blank.
    ''' </summary>
    Private Sub Campo7Anagrafiche_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo7Anagrafiche.LostFocus
        If Campo7Anagrafiche.Text = "" Then
            LabelCampo7Anagrafiche.Visible = True
        Else
            LabelCampo7Anagrafiche.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Focused is read at the moment the text changes. A clear made while the field has focus
    ''' therefore leaves the label hidden until LostFocus.
    ''' </summary>
    Private Sub Campo7Anagrafiche_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo7Anagrafiche.TextChanged
        If Campo7Anagrafiche.Text = "" And Not Campo7Anagrafiche.Focused Then
            LabelCampo7Anagrafiche.Visible = True
        Else
            LabelCampo7Anagrafiche.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same placeholder pattern: the label click gives way to the field underneath.
    ''' </summary>
    Private Sub LabelCampo8Anagrafiche_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCampo8Anagrafiche.Click
        LabelCampo8Anagrafiche.Visible = False
        Campo8Anagrafiche.Focus()
    End Sub

    ''' <summary>
    ''' A field left with a value keeps its placeholder hidden, and a field left blank shows it
    ''' again.
    ''' </summary>
    Private Sub Campo8Anagrafiche_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo8Anagrafiche.LostFocus
        If Campo8Anagrafiche.Text = "" Then
            LabelCampo8Anagrafiche.Visible = True
        Else
            LabelCampo8Anagrafiche.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Keeps the label in step with text changes made while the field is not focused, such as
    ''' values set from code.
    ''' </summary>
    Private Sub Campo8Anagrafiche_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo8Anagrafiche.TextChanged
        If Campo8Anagrafiche.Text = "" And Not Campo8Anagrafiche.Focused Then
            LabelCampo8Anagrafiche.Visible = True
        Else
            LabelCampo8Anagrafiche.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Hides the label and focuses the field.
    ''' </summary>
    Private Sub LabelCampo9Anagrafiche_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCampo9Anagrafiche.Click
        LabelCampo9Anagrafiche.Visible = False
        Campo9Anagrafiche.Focus()
    End Sub

    ''' <summary>
    ''' Shows the placeholder again if the field is empty when it loses focus.
    ''' </summary>
    Private Sub Campo9Anagrafiche_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo9Anagrafiche.LostFocus
        If Campo9Anagrafiche.Text = "" Then
            LabelCampo9Anagrafiche.Visible = True
        Else
            LabelCampo9Anagrafiche.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Empty text with no focus is the only case that makes the label visible.
    ''' </summary>
    Private Sub Campo9Anagrafiche_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo9Anagrafiche.TextChanged
        If Campo9Anagrafiche.Text = "" And Not Campo9Anagrafiche.Focused Then
            LabelCampo9Anagrafiche.Visible = True
        Else
            LabelCampo9Anagrafiche.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Every selection change in any of the nine fields calls CaricaGriglia with no argument, so
    ''' that method must read the current field values itself.
    ''' </summary>
    Private Sub Campo1Anagrafiche_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo1Anagrafiche.SelectedIndexChanged
        CaricaGriglia()
    End Sub

    ''' <summary>
    ''' Same rule as the first field: a new selection calls CaricaGriglia.
    ''' </summary>
    Private Sub Campo2Anagrafiche_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo2Anagrafiche.SelectedIndexChanged
        CaricaGriglia()
    End Sub

    Private Sub Campo3Anagrafiche_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo3Anagrafiche.SelectedIndexChanged
        CaricaGriglia()
    End Sub

    Private Sub Campo4Anagrafiche_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo4Anagrafiche.SelectedIndexChanged
        CaricaGriglia()
    End Sub

    Private Sub Campo5Anagrafiche_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo5Anagrafiche.SelectedIndexChanged
        CaricaGriglia()
    End Sub

    Private Sub Campo6Anagrafiche_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo6Anagrafiche.SelectedIndexChanged
        CaricaGriglia()
    End Sub

    Private Sub Campo7Anagrafiche_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo7Anagrafiche.SelectedIndexChanged
        CaricaGriglia()
    End Sub

    Private Sub Campo8Anagrafiche_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo8Anagrafiche.SelectedIndexChanged
        CaricaGriglia()
    End Sub

    Private Sub Campo9Anagrafiche_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo9Anagrafiche.SelectedIndexChanged
        CaricaGriglia()
    End Sub

    ''' <summary>
    ''' Backspace and Delete are the only keys that act here. They empty the field and call
    ''' CaricaGriglia directly, so clearing takes effect whether or not a selection change is also
    ''' raised.
    ''' </summary>
    Private Sub Campo1Anagrafiche_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Campo1Anagrafiche.KeyDown
        If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            Campo1Anagrafiche.Text = ""
            CaricaGriglia()
        Else
            ' Every other key is marked handled, so the field reacts to no other key in this
            ' handler.
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Marking every character as handled blocks typed text. The field's value cannot be edited by
    ''' typing and can only be cleared through KeyDown.
    ''' </summary>
    Private Sub Campo1Anagrafiche_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Campo1Anagrafiche.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Clears the field on Backspace or Delete and calls CaricaGriglia. Any other key is marked
    ''' handled.
    ''' </summary>
    Private Sub Campo2Anagrafiche_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Campo2Anagrafiche.KeyDown
        If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            Campo2Anagrafiche.Text = ""
            CaricaGriglia()
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Rejects every typed character, as the other fields do.
    ''' </summary>
    Private Sub Campo2Anagrafiche_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Campo2Anagrafiche.KeyPress
        e.Handled = True
    End Sub

    Private Sub Campo3Anagrafiche_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Campo3Anagrafiche.KeyDown
        If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            Campo3Anagrafiche.Text = ""
            CaricaGriglia()
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub Campo3Anagrafiche_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Campo3Anagrafiche.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Emptying the field here also fires TextChanged. Because the field has focus, its placeholder
    ''' stays hidden until focus leaves.
    ''' </summary>
    Private Sub Campo4Anagrafiche_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Campo4Anagrafiche.KeyDown
        If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            Campo4Anagrafiche.Text = ""
            CaricaGriglia()
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub Campo4Anagrafiche_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Campo4Anagrafiche.KeyPress
        e.Handled = True
    End Sub

    Private Sub Campo5Anagrafiche_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Campo5Anagrafiche.KeyDown
        If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            Campo5Anagrafiche.Text = ""
            CaricaGriglia()
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub Campo5Anagrafiche_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Campo5Anagrafiche.KeyPress
        e.Handled = True
    End Sub

    Private Sub Campo6Anagrafiche_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Campo6Anagrafiche.KeyDown
        If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            Campo6Anagrafiche.Text = ""
            CaricaGriglia()
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub Campo6Anagrafiche_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Campo6Anagrafiche.KeyPress
        e.Handled = True
    End Sub

    Private Sub Campo7Anagrafiche_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Campo7Anagrafiche.KeyDown
        If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            Campo7Anagrafiche.Text = ""
            CaricaGriglia()
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub Campo7Anagrafiche_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Campo7Anagrafiche.KeyPress
        e.Handled = True
    End Sub

    Private Sub Campo8Anagrafiche_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Campo8Anagrafiche.KeyDown
        If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            Campo8Anagrafiche.Text = ""
            CaricaGriglia()
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub Campo8Anagrafiche_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Campo8Anagrafiche.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Last field of the set. Backspace or Delete clears it and calls CaricaGriglia, and every
    ''' other key is swallowed.
    ''' </summary>
    Private Sub Campo9Anagrafiche_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Campo9Anagrafiche.KeyDown
        If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            Campo9Anagrafiche.Text = ""
            CaricaGriglia()
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Typed characters never reach the field, so this field can only be chosen or cleared, like
    ''' the other eight.
    ''' </summary>
    Private Sub Campo9Anagrafiche_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Campo9Anagrafiche.KeyPress
        e.Handled = True
    End Sub

End Class
