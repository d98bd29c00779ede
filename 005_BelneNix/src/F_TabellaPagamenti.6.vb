' Restricts keyboard input on CodiceIvaSpeseIncasso, colours the three SpeseIncasso fields by
' whether all are filled, and enables or clears the postponement-days fields for August and
' December. The handlers share only the controls they read and write.
Partial Public Class F_TabellaPagamenti
    Inherits System.Windows.Forms.Form

    Private Sub CodiceIvaSpeseIncasso_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CodiceIvaSpeseIncasso.KeyPress
        Dim A1 As Short
        A1 = Asc(e.KeyChar)
        ' Backspace (character code 8) empties the whole field at once; every other typed
        ' character is swallowed, so the text can be cleared but not typed.
        If A1 = 8 Then
            CodiceIvaSpeseIncasso.Text = ""
            Exit Sub
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub CodiceIvaSpeseIncasso_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CodiceIvaSpeseIncasso.KeyDown
        ' Only Up and Down pass through; every other key is marked handled.
        If e.KeyCode <> Keys.Down And e.KeyCode <> Keys.Up Then
            e.Handled = True
        End If
    End Sub

    'COLORA I CAMPI SE I DATI DELLE SPESE DI INCASSO SONO STATI INSERIRTI 
    Public Sub ColoraSpeseIncasso()
        ' Because of Trim, a field holding only spaces counts as blank and turns all three white;
        ' when all three are filled they take Codice's background.
        If Trim(DescrizioneSpeseIncasso.Text) <> "" And Trim(ImportoSpeseIncasso.Text) <> "" And Trim(CodiceIvaSpeseIncasso.Text) <> "" Then
            DescrizioneSpeseIncasso.BackColor = Codice.BackColor
            ImportoSpeseIncasso.BackColor = Codice.BackColor
            CodiceIvaSpeseIncasso.BackColor = Codice.BackColor
        Else
            DescrizioneSpeseIncasso.BackColor = Color.White
            ImportoSpeseIncasso.BackColor = Color.White
            CodiceIvaSpeseIncasso.BackColor = Color.White
        End If
    End Sub

    Private Sub RateDiAgosto_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RateDiAgosto.SelectedIndexChanged
        Select Case RateDiAgosto.Text
            ' Only this exact text enables the days field; any other choice also clears it, so no
            ' stale day count remains.
            Case "Posticipa di"
                GiorniPosticipaAgosto.Enabled = True
                Label21.Enabled = True
                Label22.Enabled = True
            Case Else
                GiorniPosticipaAgosto.Text = ""
                GiorniPosticipaAgosto.Enabled = False
                Label21.Enabled = False
                Label22.Enabled = False
        End Select
    End Sub

    Private Sub RateDiDicembre_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RateDiDicembre.SelectedIndexChanged
        Select Case RateDiDicembre.Text
            ' Same rule as RateDiAgosto, for the December fields.
            Case "Posticipa di"
                GiorniPosticipaDicembre.Enabled = True
                Label24.Enabled = True
                Label25.Enabled = True
            Case Else
                GiorniPosticipaDicembre.Text = ""
                GiorniPosticipaDicembre.Enabled = False
                Label24.Enabled = False
                Label25.Enabled = False
        End Select
    End Sub

End Class
