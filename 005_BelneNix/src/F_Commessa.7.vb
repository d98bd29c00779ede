' Handles the notes box's placeholder label and the SituazioneAl date field, which can be typed,
' picked from F_Calendario through the shared g_DataSelezionata, or reset before InserisciDati
' runs again.
Option Explicit On
Imports System.Console
Imports MySql.Data.MySqlClient

Partial Public Class F_Commessa
    Inherits System.Windows.Forms.Form

    Private Sub AnnotazioniCommessa_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles AnnotazioniCommessa.LostFocus
        ' LabelAnnotazioni acts as a placeholder, so it reappears only when the notes are left
        ' empty.
        If AnnotazioniCommessa.Text = "" Then LabelAnnotazioni.Visible = True Else LabelAnnotazioni.Visible = False
    End Sub
    Private Sub AnnotazioniCommessa_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AnnotazioniCommessa.TextChanged
        ' Typing while focused always hides the label; an empty text set while unfocused shows it.
        If AnnotazioniCommessa.Text = "" And AnnotazioniCommessa.Focused = False Then LabelAnnotazioni.Visible = True Else LabelAnnotazioni.Visible = False
    End Sub
    Private Sub ResetSituazioneAl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ResetSituazioneAl.Click
        ' An invalid date is cleared, and InserisciDati runs only when IndiceCommessa holds a
        ' value.
        If Not IsDateCris(SituazioneAl.Text) Then SituazioneAl.Text = ""
        If IndiceCommessa.Text <> "" Then InserisciDati()
    End Sub
    Private Sub SituazioneAl_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles SituazioneAl.DoubleClick
        ' Any error from the dialog or InserisciDati is silently skipped.
        On Error Resume Next
        g_DataSelezionata = SituazioneAl.Text
        F_Calendario.ShowDialog()
        ' An empty g_DataSelezionata after the dialog leaves the field and data unchanged.
        If g_DataSelezionata <> "" Then SituazioneAl.Text = g_DataSelezionata : InserisciDati()
        On Error GoTo 0
    End Sub
    Private Sub SituazioneAl_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SituazioneAl.LostFocus
        SituazioneAl.Text = ConvertiInData(SituazioneAl.Text)
    End Sub
End Class
