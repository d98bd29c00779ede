' Asks whether to save changes and returns True unless the user cancels or the save leaves
' RegistrazioneCompletata False.
Partial Public Class F_Configurazioni
    Inherits System.Windows.Forms.Form

    Function VerificaModificato() As Boolean
        ' The style flags add up to 3, the YesNoCancel value, so the replies arrive as 6, 7 and 2.
        Select Case MsgBox("Salvare le modifiche apportate?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore)
            Case 6 'yes

                Call SalvaConfigurazione_Click("", AcceptButton)
                ' The result depends on RegistrazioneCompletata as it stands after the save call.
                If RegistrazioneCompletata = True Then
                    Return True
                Else
                    Return False
                End If

            Case 7 'no
                VerificaModificato = True
            ' Cancel assigns nothing, so the function returns its default False.
            Case 2 'cancel

        End Select
    End Function

End Class
