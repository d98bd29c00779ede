' Drives the filter fields and menu actions of a due-date schedule form that shows its data in
' Griglia. The date fields Dal and Al and the name field Anagrafica each have a label on top that
' works as a placeholder, visible only while the field is empty and unfocused. Clicking a date
' label opens a calendar dialog, exchanging the date through the shared g_DataSelezionata value,
' and then reloads the grid. Choosing an agent keeps a parallel code list in step and shows that
' agent's percentage. A counter reports how many grid rows are flagged in column 15.
Imports System.Drawing.Color
Imports MySql.Data.MySqlClient.MySqlConnection
Imports MySql.Data.MySqlClient.MySqlCommand

Partial Public Class F_Scadenzario
    Inherits System.Windows.Forms.Form

    Private Sub Agente_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Agente.SelectedIndexChanged
        ' Agente and CodiceAgente are matched by position, so both lists must hold their entries
        ' in the same order; a selection with no code clears the percentage text.
        CodiceAgente.SelectedIndex = Agente.SelectedIndex
        If CodiceAgente.Text <> "" Then
            PercentualeProvvigioneAgente.Text = "(" & TrovaPercentualeAgente(CodiceAgente.Text) & " %)"
        Else
            PercentualeProvvigioneAgente.Text = ""
        End If
    End Sub

    Private Sub PagaScadenzeClienteToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PagaScadenzeClienteToolStripMenuItem.Click

        ' The "Read" licence stops the action before any dialog opens.
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", vbExclamation)
            Exit Sub
        End If

        ' With Resume Next, a failing step is skipped silently and the steps after it still run.
        On Error Resume Next
        ' The scroll position goes into a shared global before the grid is reloaded.
        g_PrimaRigaVisualizzata = Griglia.FirstDisplayedScrollingRowIndex
        ' Disposing the default instance first makes ShowDialog open a fresh form, not one still
        ' holding the last session's state.
        F_SaldaPiuScadenze.Dispose()
        F_SaldaPiuScadenze.ShowDialog()
        AggiornaGriglia()
        Indice.Text = ""
        Griglia.ClearSelection()
        On Error GoTo 0
    End Sub

    Private Sub LabelDal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelDal.Click
        On Error Resume Next
        ' The current text seeds the calendar; if the dialog leaves g_DataSelezionata empty, the
        ' field keeps its old value, but the grid is reloaded either way.
        g_DataSelezionata = Dal.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then
            Dal.Text = g_DataSelezionata
        End If
        AggiornaGriglia()
        Dal.Focus()
        On Error GoTo 0
    End Sub

    Private Sub Dal_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dal.GotFocus
        LabelDal.Visible = False
        If Dal.Text <> "" Then
            Dal.SelectAll()
        End If
    End Sub

    Private Sub Dal_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dal.LostFocus
        If Dal.Text = "" Then
            LabelDal.Visible = True
        Else
            LabelDal.Visible = False
        End If
        ' The text is normalised, then emptied if the result is not a valid date, so the field
        ' holds either a date or nothing; each assignment also raises TextChanged.
        Dal.Text = ConvertiInData(Dal.Text)
        If IsDateCris(Dal.Text) = False Then
            Dal.Text = ""
        End If
    End Sub

    Private Sub Dal_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dal.TextChanged
        ' The focus check keeps the placeholder hidden while the user is clearing or typing in the
        ' field.
        If Dal.Text = "" And Dal.Focused = False Then
            LabelDal.Visible = True
        Else
            LabelDal.Visible = False
        End If
    End Sub

    Private Sub LabelAl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelAl.Click
        On Error Resume Next
        ' Same calendar exchange as for Dal, applied to the Al field.
        g_DataSelezionata = Al.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then
            Al.Text = g_DataSelezionata
        End If
        AggiornaGriglia()
        Al.Focus()
        On Error GoTo 0
    End Sub

    Private Sub Al_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Al.GotFocus
        LabelAl.Visible = False
        If Al.Text <> "" Then
            Al.SelectAll()
        End If
    End Sub

    Private Sub Al_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Al.LostFocus
        If Al.Text = "" Then
            LabelAl.Visible = True
        Else
            LabelAl.Visible = False
        End If
        ' Same normalise-then-validate step as Dal: an invalid entry is cleared.
        Al.Text = ConvertiInData(Al.Text)
        If IsDateCris(Al.Text) = False Then
            Al.Text = ""
        End If
    End Sub

    Private Sub Al_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Al.TextChanged
        If Al.Text = "" And Al.Focused = False Then
            LabelAl.Visible = True
        Else
            LabelAl.Visible = False
        End If
    End Sub


    Private Sub LabelRagioneSociale_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelRagioneSociale.Click
        ' Clicking the placeholder hides it and moves focus into the field beneath it.
        LabelRagioneSociale.Visible = False
        Anagrafica.Focus()
    End Sub

    Private Sub Anagrafica_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Anagrafica.GotFocus
        LabelRagioneSociale.Visible = False
        If Anagrafica.Text <> "" Then
            Anagrafica.SelectAll()
        End If
    End Sub

    Private Sub Anagrafica_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Anagrafica.LostFocus
        If Anagrafica.Text = "" Then
            LabelRagioneSociale.Visible = True
        Else
            LabelRagioneSociale.Visible = False
        End If
    End Sub

    Private Sub Anagrafica_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Anagrafica.TextChanged
        If Anagrafica.Text = "" And Anagrafica.Focused = False Then
            LabelRagioneSociale.Visible = True
        Else
            LabelRagioneSociale.Visible = False
        End If
    End Sub

    Public Function ContaRigheSelezionate() As Integer
        Dim Totale As Integer = 0
        Dim I As Integer = 0
        With Griglia
            For I = 0 To .RowCount - 1
                ' Counts rows whose column 15 cell equals True; an empty grid gives 0.
                If .Rows(I).Cells(15).Value = True Then
                    Totale += 1
                End If
            Next
        End With
        ContaRigheSelezionate = Totale
    End Function

End Class
