' Provides three pieces of the service-sheet form: opening the sheet's online repair-status page,
' checking grid rows for a price inconsistency, and saving two checkbox settings. The two setting
' handlers share one pattern. They confirm with the user, delete any TabellaVariabili row with the
' setting's name, insert the new 0/1 value, then pass the same value to ScriviVarInteger. Both use
' the shared g_Comando and ConnessioneDB.
Imports MySql.Data.MySqlClient
Imports BelneNix.FunzioniGenerali

Partial Public Class F_SchedaAssistenza
    Inherits System.Windows.Forms.Form

    Private Sub LinkVisualizzaSchedaOnLine_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkVisualizzaSchedaOnLine.LinkClicked
        ' A blank or whitespace-only web id means there is no page to open, so nothing happens.
        If Trim(IdWeb.Text) = "" Then
            'non fare nulla
        Else
            ' With unsaved edits, VerificaModificato must return True to continue; False cancels
            ' opening the page.
            If Modificato = True Then
                If VerificaModificato() = False Then
                    Exit Sub
                End If
            End If

            ' A non-empty result from ChromeInstallato is used as the executable, with the URL as
            ' its argument. Otherwise the system's default handler opens the URL, which is the
            ' setting with IdWeb appended.
            If ChromeInstallato() <> "" Then
                System.Diagnostics.Process.Start(ChromeInstallato(), My.Settings.URLStatoRiparazione & IdWeb.Text)
            Else
                System.Diagnostics.Process.Start(My.Settings.URLStatoRiparazione & IdWeb.Text)
            End If

        End If

    End Sub
 
    Public Function ProblemiDiCalcoloSuScheda() As Boolean
        ' RowCount - 2 leaves out the grid's last row. If no row matches, the function ends
        ' without Return and yields False.
        For index = 0 To RigheAssistenza.RowCount - 2 Step 1
            ' A row is flagged when its NumColIvato value is 0 while column 9 is not. For example,
            ' 0 and 12.5 returns True.
            If ConvertiInNumeroPerDB(RigheAssistenza.Rows(index).Cells(NumColIvato).FormattedValue) = 0 And ConvertiInNumeroPerDB(RigheAssistenza.Rows(index).Cells(9).FormattedValue) <> 0 Then
                Return True
            End If
        Next
    End Function

    Private Sub NonMovimentareMagazzino_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NonMovimentareMagazzino.MouseUp
        Dim CMMD As New MySqlCommand
        ' Answering No restores the checkbox from the stored value.
        If MsgBox("Attenzione, modificare l'impostazione?", vbQuestion + vbYesNo + vbDefaultButton2) = MsgBoxResult.No Then
            NonMovimentareMagazzino.Checked = Converti10(LeggiVarInteger("F_SchedaAssistenza_NonMovimentareMagazzino"))
            Exit Sub
        End If
        ' Deleting before inserting keeps a single row for this name.
        g_Comando = "DELETE from TabellaVariabili Where NomeVariabile = 'F_SchedaAssistenza_NonMovimentareMagazzino' "
        CMMD.CommandText = g_Comando
        CMMD.Connection = ConnessioneDB
        CMMD.ExecuteNonQuery()
        CMMD.Dispose()
        g_Comando = "INSERT INTO TabellaVariabili (NomeVariabile, ValoreInteger)"
        g_Comando = g_Comando & "VALUES ("
        g_Comando = g_Comando & "'F_SchedaAssistenza_NonMovimentareMagazzino',"
        ' Boolean.GetHashCode gives 1 for True and 0 for False, so the stored integer is 1 or 0.
        g_Comando = g_Comando & "" & NonMovimentareMagazzino.Checked.GetHashCode & ""
        g_Comando = g_Comando & ");"
        CMMD.CommandText = g_Comando
        CMMD.Connection = ConnessioneDB
        CMMD.ExecuteNonQuery()
        CMMD.Dispose()
        ScriviVarInteger("F_SchedaAssistenza_NonMovimentareMagazzino", NonMovimentareMagazzino.Checked.GetHashCode)
    End Sub

    Private Sub CreaSempreSchedaAnagrafica_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CreaSempreSchedaAnagrafica.MouseUp
        Dim CMMD As New MySqlCommand
        If MsgBox("Attenzione, modificare l'impostazione?", vbQuestion + vbYesNo + vbDefaultButton2) = MsgBoxResult.No Then
            ' The variable name embeds CodiceSchedaAssistenza.Text, so each sheet code has its own
            ' setting.
            CreaSempreSchedaAnagrafica.Checked = Converti10(LeggiVarInteger("F_SchedaAssistenza_" & CodiceSchedaAssistenza.Text & "_CreaSempreSchedaAnagrafica"))
            Exit Sub
        End If
        g_Comando = "DELETE from TabellaVariabili Where NomeVariabile = @NomeVariabile "
        CMMD.CommandText = g_Comando
        CMMD.Connection = ConnessioneDB
        CMMD.Parameters.Clear()
        CMMD.Parameters.AddWithValue("@NomeVariabile", "F_SchedaAssistenza_" & CodiceSchedaAssistenza.Text & "_CreaSempreSchedaAnagrafica")
        CMMD.ExecuteNonQuery()
        CMMD.Dispose()
        g_Comando = "INSERT INTO TabellaVariabili (NomeVariabile, ValoreInteger)"
        g_Comando = g_Comando & "VALUES ("
        g_Comando = g_Comando & "@NomeVariabile,"
        g_Comando = g_Comando & "" & CreaSempreSchedaAnagrafica.Checked.GetHashCode & ""
        g_Comando = g_Comando & ");"
        CMMD.CommandText = g_Comando
        CMMD.Connection = ConnessioneDB
        ' Clearing and re-adding the parameter prepares the reused command for the insert.
        CMMD.Parameters.Clear()
        CMMD.Parameters.AddWithValue("@NomeVariabile", "F_SchedaAssistenza_" & CodiceSchedaAssistenza.Text & "_CreaSempreSchedaAnagrafica")
        CMMD.ExecuteNonQuery()
        CMMD.Dispose()
        ScriviVarInteger("F_SchedaAssistenza_" & CodiceSchedaAssistenza.Text & "_CreaSempreSchedaAnagrafica", CreaSempreSchedaAnagrafica.Checked.GetHashCode)
    End Sub


End Class
