''' <summary>
''' Collects a single text value from the user and hands it back through the shared global
''' g_PasswordValore. Load clears that global first, so closing the window any way other than OK
''' leaves it empty. The hidden controls Titolo, ValoreProposto and AbilitaPasswordChar are read in
''' Load and reset in FormClosing, so the caller must set them before every showing. In the input
''' box, Enter acts as OK, Escape as Cancel, a period is typed as a comma, and characters rejected
''' by CarattereNonAmmessoDaWindows are discarded.
''' </summary>
Public Class F_Password
    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        If Password.Text = "" Then
            MsgBox("Nessun dato inserito!", MsgBoxStyle.Critical)
            Password.Focus()
        Else
            g_PasswordValore = Password.Text
            Me.Close()
        End If
    End Sub

    Private Sub Password_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Password.KeyPress
        Dim Tasto As Short

        Tasto = Asc(e.KeyChar)

        If Tasto = 13 Then
            OK_Click("", AcceptButton)
        End If

        If Tasto = 27 Then
            Cancel_Click("", AcceptButton)
        End If

        If Tasto = 46 Then
            e.KeyChar = Chr(44) ' Sostituisce il punto con la virgola
        End If

        ' Marking the key as handled stops the rejected character from reaching the text box.
        If CarattereNonAmmessoDaWindows(Tasto) Then
            e.Handled = True
        End If
    End Sub

    Private Sub F_Password_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Password.Focus()
    End Sub

    Private Sub F_Password_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Password.Text = ""
        Titolo.Text = ""
        ValoreProposto.Text = ""
        AbilitaPasswordChar.Checked = False
    End Sub

    Private Sub F_Password_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        If g_IconaFormImposta Then Me.Icon = g_IconaForm
        g_PasswordValore = ""

        If AbilitaPasswordChar.Checked Then
            Password.PasswordChar = "*"
        Else
            ' Chr(0) turns masking off, so the text shows as typed.
            Password.PasswordChar = Chr(0)
        End If

        GroupBox.Text = Titolo.Text
        Password.Text = ValoreProposto.Text
    End Sub

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        g_PasswordValore = ""
        Me.Close()
    End Sub

    Private Sub Password_TextChanged(sender As System.Object, e As System.EventArgs) Handles Password.TextChanged

    End Sub
End Class
