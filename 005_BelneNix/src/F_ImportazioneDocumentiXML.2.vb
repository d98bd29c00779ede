' When the form closes, it saves the Doc text and both checkbox states under fixed keys, then
' closes F_Documenti if it is open.
Partial Public Class F_ImportazioneDocumentiXML
    Inherits System.Windows.Forms.Form

    Private Sub F_ImportazioneDocumentiXML_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ScriviVarString("F_ImportazioneDocumentiXML_Doc", Doc.Text)
        ' Boolean.GetHashCode gives 1 for True and 0 for False, so each checkbox is stored as 1 or
        ' 0.
        ScriviVarInteger("F_ImportazioneDocumentiXML_ImportaSoloRigheConPrezzoValorizzato", ImportaSoloRigheConPrezzoValorizzato.Checked.GetHashCode)
        ScriviVarInteger("F_ImportazioneDocumentiXML_UtilizzaLaDataDiRicezione", UtilizzaLaDataDiRicezione.Checked.GetHashCode)
        ' The check comes first because reading My.Forms.F_Documenti would create a new instance
        ' just to close it.
        If VerificaFormAperto("F_Documenti") Then
            ChiudiForm(My.Forms.F_Documenti)
        End If
    End Sub

End Class
