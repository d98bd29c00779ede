' Restores the form's size from a shared INI file when it is first shown, and on closing saves its
' option check boxes, the two document codes and its dimensions. The form's Name keys both the INI
' section and the saved dimensions.
Imports System.IO
Partial Public Class F_RaggruppamentoDocumenti
    Inherits System.Windows.Forms.Form

    Private Sub F_RaggruppamentoDocumenti_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown


        ' Without the INI file the form keeps its designer size and position.
        If File.Exists(g_CartellaCondivisa & "\ResizeForm.ini") = True Then
            ' "No" means a stored size is applied, "Si" maximizes, and any other value leaves the
            ' form unchanged.
            If LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "No" Then
                ' The stored text is converted implicitly to Integer, so a non-numeric value would
                ' raise a conversion error.
                Me.Width = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Width", "", False)
                Me.Height = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Height", "", False)
                ' Integer division centers the form: with a working-area height of 1040 and a form
                ' height of 600, Top = 520 - 300 = 220.
                Me.Top = My.Computer.Screen.WorkingArea.Height \ 2 - Me.Height \ 2
                Me.Left = My.Computer.Screen.WorkingArea.Width \ 2 - Me.Width \ 2
            Else
                If LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "Si" Then
                    Me.WindowState = FormWindowState.Maximized
                End If
            End If
        End If

    End Sub

    Private Sub F_RaggruppamentoDocumenti_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Boolean.GetHashCode yields 1 for True and 0 for False, so each check box is stored as 0
        ' or 1.
        ScriviVarInteger("F_RaggruppamentoDocumenti_OmettiRiferimenti", OmettiRiferimenti.Checked.GetHashCode)
        ScriviVarInteger("F_RaggruppamentoDocumenti_RiportaDestinazioneMerce", RiportaDestinazioneMerce.Checked.GetHashCode)
        ScriviVarInteger("F_RaggruppamentoDocumenti_SoloRigheConPrezzo", SoloRigheConPrezzo.Checked.GetHashCode)
        ScriviVarInteger("F_RaggruppamentoDocumenti_SoloTotaleDocumento", SoloTotaleDocumento.Checked.GetHashCode)
        ScriviVarInteger("F_RaggruppamentoDocumenti_ImpostaFatturato", ImpostaFatturato.Checked.GetHashCode)
        ScriviVarInteger("F_RaggruppamentoDocumenti_NonInserireRigaVuota", NonInserireRigaVuota.Checked.GetHashCode)
        ScriviVarInteger("F_RaggruppamentoDocumenti_RiportaDescrizioneIntervento", RiportaDescrizioneIntervento.Checked.GetHashCode)
        ScriviVarString("F_RaggruppamentoDocumenti_CodiceDocumentoPartenza", CodiceDocumentoPartenza.Text)
        ScriviVarString("F_RaggruppamentoDocumenti_CodiceDocumentoArrivo", CodiceDocumentoArrivo.Text)
        ScriviVarInteger("F_RaggruppamentoDocumenti_ProponiMesePrecedente", ProponiMesePrecedente.Checked.GetHashCode)
        SalvaDimensioniDelForm(Me.Name, Me.Width, Me.Height, Me.WindowState)
    End Sub
End Class
