' Event handlers for the Dal/Al date fields and the agent list. Each edit re-enables the
' VisualizzaSituazione button, and clicking that button runs Aggiorna. Both date fields share the
' global g_DataSelezionata with the F_Calendario dialog.
Partial Public Class F_SituazioneCompletaPagamentiDocumenti
    Inherits System.Windows.Forms.Form

    Private Sub Al_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Al.LostFocus
        ' The placeholder label's visibility is set from the text as it is before conversion.
        If Al.Text = "" Then
            LabelAlDocumento.Visible = True
        Else
            LabelAlDocumento.Visible = False
        End If
        Al.Text = ConvertiInData(Al.Text)
        ' Text that still fails IsDateCris after ConvertiInData is blanked.
        If IsDateCris(Al.Text) = False Then
            Al.Text = ""
        End If
    End Sub

    Private Sub Al_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Al.TextChanged
        ' The label is shown only when the field is empty and unfocused, so it never covers the
        ' field during typing.
        If Al.Text = "" And Al.Focused = False Then
            LabelAlDocumento.Visible = True
        Else
            LabelAlDocumento.Visible = False
        End If
    End Sub

    Private Sub Dal_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dal.DoubleClick
        ' Any error from the dialog is ignored, and the button is still re-enabled.
        On Error Resume Next
        g_DataSelezionata = Dal.Text
        F_Calendario.ShowDialog()
        ' An empty value coming back in g_DataSelezionata leaves the field unchanged.
        If g_DataSelezionata <> "" Then
            Dal.Text = g_DataSelezionata
        End If
        VisualizzaSituazione.Enabled = True
        On Error GoTo 0
    End Sub

    Private Sub Dal_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Dal.KeyUp
        ' Partial dates leave the button's state unchanged.
        If IsDateCris(Dal.Text) Or Dal.Text = "" Then
            VisualizzaSituazione.Enabled = True
        End If
    End Sub

    Private Sub Al_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Al.DoubleClick
        On Error Resume Next
        g_DataSelezionata = Al.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then
            Al.Text = g_DataSelezionata
        End If
        VisualizzaSituazione.Enabled = True
        On Error GoTo 0
    End Sub

    Private Sub Al_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Al.KeyUp
        If IsDateCris(Al.Text) Or Al.Text = "" Then
            VisualizzaSituazione.Enabled = True
        End If
    End Sub

    Private Sub Agente_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Agente.SelectedIndexChanged
        ' CodiceAgente is matched by index, so both lists must hold agents in the same order. For
        ' example, a percentage of 5 shows "(5 %)".
        CodiceAgente.SelectedIndex = Agente.SelectedIndex
        If CodiceAgente.Text <> "" Then
            PercentualeProvvigioneAgente.Text = "(" & TrovaPercentualeAgente(CodiceAgente.Text) & " %)"
        Else
            PercentualeProvvigioneAgente.Text = ""
        End If
        VisualizzaSituazione.Enabled = True
    End Sub

    Private Sub VisualizzaSituazione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VisualizzaSituazione.Click
        Aggiorna()
    End Sub
End Class
