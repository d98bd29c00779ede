' Restyles the form's checkable controls so each one's state shows at a glance. The
' AttivoMagazzino02 to AttivoMagazzino20 controls turn black when checked and silver when
' unchecked. The Predefinito1 to Predefinito20 controls also switch between bold and regular Arial
' 9. Each handler reacts to its own control's CheckedChanged event and touches only that control,
' so the handlers share no state and need no calling order. The event fires whenever Checked
' changes, whether from a click or from code that assigns the value, so the look follows the
' current value; a control whose value never changes keeps the colour and font set in the
' designer.
Partial Public Class F_TabellaMagazzini
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Colour is the only cue for these controls, and the font is left untouched. For example,
    ''' unticking AttivoMagazzino02 turns its caption from Black to Silver.
    ''' </summary>
    Private Sub AttivoMagazzino02_CheckedChanged(sender As Object, e As EventArgs) Handles AttivoMagazzino02.CheckedChanged
        ' Checked is read after the change has happened, so the branch styles the new state, not
        ' the one being left.
        If AttivoMagazzino02.Checked Then
            AttivoMagazzino02.ForeColor = Color.Black
        Else
            ' Setting ForeColor explicitly stops this control from inheriting its parent's
            ' foreground colour from then on.
            AttivoMagazzino02.ForeColor = Color.Silver
        End If
    End Sub
    ''' <summary>
    ''' The control is named directly rather than taken from sender. This handler therefore restyles
    ''' AttivoMagazzino03 even if another control is later added to its Handles clause.
    ''' </summary>
    Private Sub AttivoMagazzino03_CheckedChanged(sender As Object, e As EventArgs) Handles AttivoMagazzino03.CheckedChanged
        If AttivoMagazzino03.Checked Then
            AttivoMagazzino03.ForeColor = Color.Black
        Else
            AttivoMagazzino03.ForeColor = Color.Silver
        End If
    End Sub
    ''' <summary>
    ''' To copy this pattern for a new control, rename the control in the Handles clause and in all
    ''' three body lines; otherwise a different control gets restyled.
    ''' </summary>
    Private Sub AttivoMagazzino04_CheckedChanged(sender As Object, e As EventArgs) Handles AttivoMagazzino04.CheckedChanged
        If AttivoMagazzino04.Checked Then
            AttivoMagazzino04.ForeColor = Color.Black
        Else
            AttivoMagazzino04.ForeColor = Color.Silver
        End If
    End Sub
    ''' <summary>
    ''' The event is not raised when code assigns the value a control already holds. Setting Checked
    ''' = False on an unchecked AttivoMagazzino05 therefore leaves its designer colour in place.
    ''' </summary>
    Private Sub AttivoMagazzino05_CheckedChanged(sender As Object, e As EventArgs) Handles AttivoMagazzino05.CheckedChanged
        If AttivoMagazzino05.Checked Then
            AttivoMagazzino05.ForeColor = Color.Black
        Else
            AttivoMagazzino05.ForeColor = Color.Silver
        End If
    End Sub
    ''' <summary>
    ''' Only appearance changes here: Enabled is not touched, so a silver AttivoMagazzino06 can
    ''' still be clicked and checked again.
    ''' </summary>
    Private Sub AttivoMagazzino06_CheckedChanged(sender As Object, e As EventArgs) Handles AttivoMagazzino06.CheckedChanged
        If AttivoMagazzino06.Checked Then
            AttivoMagazzino06.ForeColor = Color.Black
        Else
            AttivoMagazzino06.ForeColor = Color.Silver
        End If
    End Sub
    ''' <summary>
    ''' Ticking and then unticking AttivoMagazzino07 raises the event twice, ending on Silver, which
    ''' matches the final state.
    ''' </summary>
    Private Sub AttivoMagazzino07_CheckedChanged(sender As Object, e As EventArgs) Handles AttivoMagazzino07.CheckedChanged
        If AttivoMagazzino07.Checked Then
            AttivoMagazzino07.ForeColor = Color.Black
        Else
            AttivoMagazzino07.ForeColor = Color.Silver
        End If
    End Sub
    ''' <summary>
    ''' AttivoMagazzino08 follows the same two-colour rule, with Black for True and Silver for
    ''' False.
    ''' </summary>
    Private Sub AttivoMagazzino08_CheckedChanged(sender As Object, e As EventArgs) Handles AttivoMagazzino08.CheckedChanged
        If AttivoMagazzino08.Checked Then
            AttivoMagazzino08.ForeColor = Color.Black
        Else
            AttivoMagazzino08.ForeColor = Color.Silver
        End If
    End Sub
    ''' <summary>
    ''' A palette change made for AttivoMagazzino09 has to be repeated in every other
    ''' AttivoMagazzino handler, or the rows will look inconsistent.
    ''' </summary>
    Private Sub AttivoMagazzino09_CheckedChanged(sender As Object, e As EventArgs) Handles AttivoMagazzino09.CheckedChanged
        If AttivoMagazzino09.Checked Then
            AttivoMagazzino09.ForeColor = Color.Black
        Else
            AttivoMagazzino09.ForeColor = Color.Silver
        End If
    End Sub
    ''' <summary>
    ''' For AttivoMagazzino10, the branch tests only the Boolean Checked value, so any state that
    ''' reads as checked shows black.
    ''' </summary>
    Private Sub AttivoMagazzino10_CheckedChanged(sender As Object, e As EventArgs) Handles AttivoMagazzino10.CheckedChanged
        If AttivoMagazzino10.Checked Then
            AttivoMagazzino10.ForeColor = Color.Black
        Else
            AttivoMagazzino10.ForeColor = Color.Silver
        End If
    End Sub
    ''' <summary>
    ''' AttivoMagazzino11 restyles itself only; checking it has no effect on any sibling's colour.
    ''' </summary>
    Private Sub AttivoMagazzino11_CheckedChanged(sender As Object, e As EventArgs) Handles AttivoMagazzino11.CheckedChanged
        If AttivoMagazzino11.Checked Then
            AttivoMagazzino11.ForeColor = Color.Black
        Else
            AttivoMagazzino11.ForeColor = Color.Silver
        End If
    End Sub
    ''' <summary>
    ''' AttivoMagazzino12 uses the same rule, so a row's colour tells the user its checked value
    ''' without reading the box.
    ''' </summary>
    Private Sub AttivoMagazzino12_CheckedChanged(sender As Object, e As EventArgs) Handles AttivoMagazzino12.CheckedChanged
        If AttivoMagazzino12.Checked Then
            AttivoMagazzino12.ForeColor = Color.Black
        Else
            AttivoMagazzino12.ForeColor = Color.Silver
        End If
    End Sub
    ''' <summary>
    ''' AttivoMagazzino13 follows the same Black/Silver pattern.
    ''' </summary>
    Private Sub AttivoMagazzino13_CheckedChanged(sender As Object, e As EventArgs) Handles AttivoMagazzino13.CheckedChanged
        If AttivoMagazzino13.Checked Then
            AttivoMagazzino13.ForeColor = Color.Black
        Else
            AttivoMagazzino13.ForeColor = Color.Silver
        End If
    End Sub
    ''' <summary>
    ''' AttivoMagazzino14 follows the same Black/Silver pattern.
    ''' </summary>
    Private Sub AttivoMagazzino14_CheckedChanged(sender As Object, e As EventArgs) Handles AttivoMagazzino14.CheckedChanged
        If AttivoMagazzino14.Checked Then
            AttivoMagazzino14.ForeColor = Color.Black
        Else
            AttivoMagazzino14.ForeColor = Color.Silver
        End If
    End Sub
    ''' <summary>
    ''' AttivoMagazzino15 follows the same Black/Silver pattern.
    ''' </summary>
    Private Sub AttivoMagazzino15_CheckedChanged(sender As Object, e As EventArgs) Handles AttivoMagazzino15.CheckedChanged
        If AttivoMagazzino15.Checked Then
            AttivoMagazzino15.ForeColor = Color.Black
        Else
            AttivoMagazzino15.ForeColor = Color.Silver
        End If
    End Sub
    ''' <summary>
    ''' AttivoMagazzino16 follows the same Black/Silver pattern.
    ''' </summary>
    Private Sub AttivoMagazzino16_CheckedChanged(sender As Object, e As EventArgs) Handles AttivoMagazzino16.CheckedChanged
        If AttivoMagazzino16.Checked Then
            AttivoMagazzino16.ForeColor = Color.Black
        Else
            AttivoMagazzino16.ForeColor = Color.Silver
        End If
    End Sub
    ''' <summary>
    ''' AttivoMagazzino17 follows the same Black/Silver pattern.
    ''' </summary>
    Private Sub AttivoMagazzino17_CheckedChanged(sender As Object, e As EventArgs) Handles AttivoMagazzino17.CheckedChanged
        If AttivoMagazzino17.Checked Then
            AttivoMagazzino17.ForeColor = Color.Black
        Else
            AttivoMagazzino17.ForeColor = Color.Silver
        End If
    End Sub
    ''' <summary>
    ''' AttivoMagazzino18 follows the same Black/Silver pattern.
    ''' </summary>
    Private Sub AttivoMagazzino18_CheckedChanged(sender As Object, e As EventArgs) Handles AttivoMagazzino18.CheckedChanged
        If AttivoMagazzino18.Checked Then
            AttivoMagazzino18.ForeColor = Color.Black
        Else
            AttivoMagazzino18.ForeColor = Color.Silver
        End If
    End Sub
    ''' <summary>
    ''' AttivoMagazzino19 follows the same Black/Silver pattern.
    ''' </summary>
    Private Sub AttivoMagazzino19_CheckedChanged(sender As Object, e As EventArgs) Handles AttivoMagazzino19.CheckedChanged
        If AttivoMagazzino19.Checked Then
            AttivoMagazzino19.ForeColor = Color.Black
        Else
            AttivoMagazzino19.ForeColor = Color.Silver
        End If
    End Sub
    ''' <summary>
    ''' AttivoMagazzino20 follows the same Black/Silver pattern.
    ''' </summary>
    Private Sub AttivoMagazzino20_CheckedChanged(sender As Object, e As EventArgs) Handles AttivoMagazzino20.CheckedChanged
        If AttivoMagazzino20.Checked Then
            AttivoMagazzino20.ForeColor = Color.Black
        Else
            AttivoMagazzino20.ForeColor = Color.Silver
        End If
    End Sub

    ''' <summary>
    ''' These controls get two cues instead of one. Checked gives bold Arial 9 in black, and
    ''' unchecked gives regular Arial 9 in silver, so the difference remains visible where grey and
    ''' black are hard to tell apart.
    ''' </summary>
    Private Sub Predefinito1_CheckedChanged(sender As Object, e As EventArgs) Handles Predefinito1.CheckedChanged
        If Predefinito1.Checked Then
            ' A new Font is built on every toggle and replaces any font set in the designer. After
            ' the first change, the control is always Arial at size 9, whatever size it started
            ' with.
            Predefinito1.Font = New Font("Arial", 9, FontStyle.Bold)
            Predefinito1.ForeColor = Color.Black
        Else
            ' The unchecked branch uses the same family and size as the checked one, so toggling
            ' changes only weight and colour.
            Predefinito1.Font = New Font("Arial", 9, FontStyle.Regular)
            Predefinito1.ForeColor = Color.Silver
        End If
    End Sub
    ''' <summary>
    ''' Checking Predefinito2 traces to Arial 9 Bold in Black; unchecking it traces to Arial 9
    ''' Regular in Silver.
    ''' </summary>
    Private Sub Predefinito2_CheckedChanged(sender As Object, e As EventArgs) Handles Predefinito2.CheckedChanged
        If Predefinito2.Checked Then
            ' The family, size and style are fixed in code, so changing the font in the designer
            ' has no effect once this control has been toggled.
            Predefinito2.Font = New Font("Arial", 9, FontStyle.Bold)
            Predefinito2.ForeColor = Color.Black
        Else
            Predefinito2.Font = New Font("Arial", 9, FontStyle.Regular)
            Predefinito2.ForeColor = Color.Silver
        End If
    End Sub
    ''' <summary>
    ''' Predefinito3 restyles only itself. If checking it causes another Predefinito control's value
    ''' to change, that control's own handler does its restyling.
    ''' </summary>
    Private Sub Predefinito3_CheckedChanged(sender As Object, e As EventArgs) Handles Predefinito3.CheckedChanged
        If Predefinito3.Checked Then
            Predefinito3.Font = New Font("Arial", 9, FontStyle.Bold)
            Predefinito3.ForeColor = Color.Black
        Else
            Predefinito3.Font = New Font("Arial", 9, FontStyle.Regular)
            Predefinito3.ForeColor = Color.Silver
        End If
    End Sub
    ''' <summary>
    ''' Predefinito4: if Checked is set at load to a value different from the designer's, this runs
    ''' immediately and applies the Arial 9 style.
    ''' </summary>
    Private Sub Predefinito4_CheckedChanged(sender As Object, e As EventArgs) Handles Predefinito4.CheckedChanged
        If Predefinito4.Checked Then
            Predefinito4.Font = New Font("Arial", 9, FontStyle.Bold)
            Predefinito4.ForeColor = Color.Black
        Else
            Predefinito4.Font = New Font("Arial", 9, FontStyle.Regular)
            Predefinito4.ForeColor = Color.Silver
        End If
    End Sub
    ''' <summary>
    ''' Predefinito5: assigning the value it already holds raises no event, so its designer font
    ''' stays until the value actually flips.
    ''' </summary>
    Private Sub Predefinito5_CheckedChanged(sender As Object, e As EventArgs) Handles Predefinito5.CheckedChanged
        If Predefinito5.Checked Then
            Predefinito5.Font = New Font("Arial", 9, FontStyle.Bold)
            Predefinito5.ForeColor = Color.Black
        Else
            Predefinito5.Font = New Font("Arial", 9, FontStyle.Regular)
            Predefinito5.ForeColor = Color.Silver
        End If
    End Sub
    ''' <summary>
    ''' Predefinito6: the bold weight can widen the caption, so tight layouts around this control
    ''' need room for the bold form.
    ''' </summary>
    Private Sub Predefinito6_CheckedChanged(sender As Object, e As EventArgs) Handles Predefinito6.CheckedChanged
        If Predefinito6.Checked Then
            Predefinito6.Font = New Font("Arial", 9, FontStyle.Bold)
            Predefinito6.ForeColor = Color.Black
        Else
            Predefinito6.Font = New Font("Arial", 9, FontStyle.Regular)
            Predefinito6.ForeColor = Color.Silver
        End If
    End Sub
    ''' <summary>
    ''' Predefinito7 uses the same bold/black and regular/silver pairing.
    ''' </summary>
    Private Sub Predefinito7_CheckedChanged(sender As Object, e As EventArgs) Handles Predefinito7.CheckedChanged
        If Predefinito7.Checked Then
            Predefinito7.Font = New Font("Arial", 9, FontStyle.Bold)
            Predefinito7.ForeColor = Color.Black
        Else
            Predefinito7.Font = New Font("Arial", 9, FontStyle.Regular)
            Predefinito7.ForeColor = Color.Silver
        End If
    End Sub
    ''' <summary>
    ''' Predefinito8: a change to the font face or size must be made in both branches here and in
    ''' every other Predefinito handler to stay consistent.
    ''' </summary>
    Private Sub Predefinito8_CheckedChanged(sender As Object, e As EventArgs) Handles Predefinito8.CheckedChanged
        If Predefinito8.Checked Then
            Predefinito8.Font = New Font("Arial", 9, FontStyle.Bold)
            Predefinito8.ForeColor = Color.Black
        Else
            Predefinito8.Font = New Font("Arial", 9, FontStyle.Regular)
            Predefinito8.ForeColor = Color.Silver
        End If
    End Sub
    ''' <summary>
    ''' Predefinito9 uses the same bold/black and regular/silver pairing.
    ''' </summary>
    Private Sub Predefinito9_CheckedChanged(sender As Object, e As EventArgs) Handles Predefinito9.CheckedChanged
        If Predefinito9.Checked Then
            Predefinito9.Font = New Font("Arial", 9, FontStyle.Bold)
            Predefinito9.ForeColor = Color.Black
        Else
            Predefinito9.Font = New Font("Arial", 9, FontStyle.Regular)
            Predefinito9.ForeColor = Color.Silver
        End If
    End Sub
    ''' <summary>
    ''' Predefinito10 uses the same bold/black and regular/silver pairing.
    ''' </summary>
    Private Sub Predefinito10_CheckedChanged(sender As Object, e As EventArgs) Handles Predefinito10.CheckedChanged
        If Predefinito10.Checked Then
            Predefinito10.Font = New Font("Arial", 9, FontStyle.Bold)
            Predefinito10.ForeColor = Color.Black
        Else
            Predefinito10.Font = New Font("Arial", 9, FontStyle.Regular)
            Predefinito10.ForeColor = Color.Silver
        End If
    End Sub
    ''' <summary>
    ''' Predefinito11 uses the same bold/black and regular/silver pairing.
    ''' </summary>
    Private Sub Predefinito11_CheckedChanged(sender As Object, e As EventArgs) Handles Predefinito11.CheckedChanged
        If Predefinito11.Checked Then
            Predefinito11.Font = New Font("Arial", 9, FontStyle.Bold)
            Predefinito11.ForeColor = Color.Black
        Else
            Predefinito11.Font = New Font("Arial", 9, FontStyle.Regular)
            Predefinito11.ForeColor = Color.Silver
        End If
    End Sub
    ''' <summary>
    ''' Predefinito12 uses the same bold/black and regular/silver pairing.
    ''' </summary>
    Private Sub Predefinito12_CheckedChanged(sender As Object, e As EventArgs) Handles Predefinito12.CheckedChanged
        If Predefinito12.Checked Then
            Predefinito12.Font = New Font("Arial", 9, FontStyle.Bold)
            Predefinito12.ForeColor = Color.Black
        Else
            Predefinito12.Font = New Font("Arial", 9, FontStyle.Regular)
            Predefinito12.ForeColor = Color.Silver
        End If
    End Sub
    ''' <summary>
    ''' Predefinito13 uses the same bold/black and regular/silver pairing.
    ''' </summary>
    Private Sub Predefinito13_CheckedChanged(sender As Object, e As EventArgs) Handles Predefinito13.CheckedChanged
        If Predefinito13.Checked Then
            Predefinito13.Font = New Font("Arial", 9, FontStyle.Bold)
            Predefinito13.ForeColor = Color.Black
        Else
            Predefinito13.Font = New Font("Arial", 9, FontStyle.Regular)
            Predefinito13.ForeColor = Color.Silver
        End If
    End Sub
    ''' <summary>
    ''' Predefinito14 uses the same bold/black and regular/silver pairing.
    ''' </summary>
    Private Sub Predefinito14_CheckedChanged(sender As Object, e As EventArgs) Handles Predefinito14.CheckedChanged
        If Predefinito14.Checked Then
            Predefinito14.Font = New Font("Arial", 9, FontStyle.Bold)
            Predefinito14.ForeColor = Color.Black
        Else
            Predefinito14.Font = New Font("Arial", 9, FontStyle.Regular)
            Predefinito14.ForeColor = Color.Silver
        End If
    End Sub
    ''' <summary>
    ''' Predefinito15 uses the same bold/black and regular/silver pairing.
    ''' </summary>
    Private Sub Predefinito15_CheckedChanged(sender As Object, e As EventArgs) Handles Predefinito15.CheckedChanged
        If Predefinito15.Checked Then
            Predefinito15.Font = New Font("Arial", 9, FontStyle.Bold)
            Predefinito15.ForeColor = Color.Black
        Else
            Predefinito15.Font = New Font("Arial", 9, FontStyle.Regular)
            Predefinito15.ForeColor = Color.Silver
        End If
    End Sub
    ''' <summary>
    ''' Predefinito16 uses the same bold/black and regular/silver pairing.
    ''' </summary>
    Private Sub Predefinito16_CheckedChanged(sender As Object, e As EventArgs) Handles Predefinito16.CheckedChanged
        If Predefinito16.Checked Then
            Predefinito16.Font = New Font("Arial", 9, FontStyle.Bold)
            Predefinito16.ForeColor = Color.Black
        Else
            Predefinito16.Font = New Font("Arial", 9, FontStyle.Regular)
            Predefinito16.ForeColor = Color.Silver
        End If
    End Sub
    ''' <summary>
    ''' Predefinito17 uses the same bold/black and regular/silver pairing.
    ''' </summary>
    Private Sub Predefinito17_CheckedChanged(sender As Object, e As EventArgs) Handles Predefinito17.CheckedChanged
        If Predefinito17.Checked Then
            Predefinito17.Font = New Font("Arial", 9, FontStyle.Bold)
            Predefinito17.ForeColor = Color.Black
        Else
            Predefinito17.Font = New Font("Arial", 9, FontStyle.Regular)
            Predefinito17.ForeColor = Color.Silver
        End If
    End Sub
    ''' <summary>
    ''' Predefinito18 uses the same bold/black and regular/silver pairing.
    ''' </summary>
    Private Sub Predefinito18_CheckedChanged(sender As Object, e As EventArgs) Handles Predefinito18.CheckedChanged
        If Predefinito18.Checked Then
            Predefinito18.Font = New Font("Arial", 9, FontStyle.Bold)
            Predefinito18.ForeColor = Color.Black
        Else
            Predefinito18.Font = New Font("Arial", 9, FontStyle.Regular)
            Predefinito18.ForeColor = Color.Silver
        End If
    End Sub
    ''' <summary>
    ''' Predefinito19 uses the same bold/black and regular/silver pairing.
    ''' </summary>
    Private Sub Predefinito19_CheckedChanged(sender As Object, e As EventArgs) Handles Predefinito19.CheckedChanged
        If Predefinito19.Checked Then
            Predefinito19.Font = New Font("Arial", 9, FontStyle.Bold)
            Predefinito19.ForeColor = Color.Black
        Else
            Predefinito19.Font = New Font("Arial", 9, FontStyle.Regular)
            Predefinito19.ForeColor = Color.Silver
        End If
    End Sub
    ''' <summary>
    ''' Predefinito20 is the last of the series and uses the same pairing. A new control added after
    ''' it needs its own handler written the same way.
    ''' </summary>
    Private Sub Predefinito20_CheckedChanged(sender As Object, e As EventArgs) Handles Predefinito20.CheckedChanged
        If Predefinito20.Checked Then
            Predefinito20.Font = New Font("Arial", 9, FontStyle.Bold)
            Predefinito20.ForeColor = Color.Black
        Else
            Predefinito20.Font = New Font("Arial", 9, FontStyle.Regular)
            Predefinito20.ForeColor = Color.Silver
        End If
    End Sub

End Class
