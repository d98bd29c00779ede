' Restores this statistics window's size from a shared ini file when it is first shown, builds the
' SQL filter text for the customer code and date range, and on closing saves the user's last
' choices and the window size. Resizing repositions the totals through PosizionaTotali.
' QueryGenerale returns a fragment beginning with " and ", so it must follow an existing WHERE
' condition; it is empty when no filter is set.
Partial Public Class F_StatisticheNEW
    Inherits System.Windows.Forms.Form

    Private Sub F_StatisticheNEW_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        PosizionaTotali()
    End Sub

    Private Sub F_StatisticheNEW_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim rect As Rectangle

        If IO.File.Exists(g_CartellaCondivisa & "\ResizeForm.ini") Then
            ' The form's section in the ini file sets the layout: "No" applies the stored Width
            ' and Height and centers the window, "Si" maximizes it, and any other value leaves the
            ' designer size.
            If FunzioniGenerali.LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "No" Then
                Me.Width = FunzioniGenerali.LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Width", "", False)
                Me.Height = FunzioniGenerali.LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Height", "", False)
                rect = My.Computer.Screen.WorkingArea
                ' Centering uses integer division: with a 1920x1040 working area and an 800x600
                ' form, Top is 520-300=220 and Left is 960-400=560.
                Me.Top = (rect.Height \ 2) - (Me.Height \ 2)
                rect = My.Computer.Screen.WorkingArea
                Me.Left = (rect.Width \ 2) - (Me.Width \ 2)
            ElseIf FunzioniGenerali.LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "Si" Then
                Me.WindowState = FormWindowState.Maximized
            End If
        End If
    End Sub


    Function QueryGenerale() As String
        Dim sel As String = ""

        If CodiceAnagrafica.Text <> "" Then
            sel = sel & " and CodiceAnagrafica = '" & FunzioniGenerali.ConvertiInStringa(CodiceAnagrafica.Text) & "' "
        End If

        ' Only one of the three date checks can match: two dates give an inclusive range, and a
        ' single valid date gives one bound, so with only Dal filled just DataDocumento >= Dal is
        ' added.
        If IsDate(Dal.Text) And IsDate(Al.Text) Then
            sel = sel & " and DataDocumento >= '" & FunzioniGenerali.ConvertiInDataPerDBMySQL(DateValue(Dal.Text)) & "' " &
                          " and DataDocumento <= '" & FunzioniGenerali.ConvertiInDataPerDBMySQL(DateValue(Al.Text)) & "' "
        End If

        If IsDate(Dal.Text) And (Not IsDate(Al.Text)) Then
            sel = sel & " and DataDocumento >= '" & FunzioniGenerali.ConvertiInDataPerDBMySQL(DateValue(Dal.Text)) & "' "
        End If

        If (Not IsDate(Dal.Text)) And IsDate(Al.Text) Then
            sel = sel & " and DataDocumento <= '" & FunzioniGenerali.ConvertiInDataPerDBMySQL(DateValue(Al.Text)) & "' "
        End If

        Return sel

    End Function

    Private Sub Chiudi_Click(sender As Object, e As EventArgs) Handles Chiudi.Click
        On Error Resume Next

        Close()

        On Error GoTo 0
    End Sub

    Private Sub F_StatisticheNEW_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next

        ' Errors are ignored here, so a preview form that cannot be closed does not stop this form
        ' from closing and saving its settings.
        F_AnteprimaDiStampa.Close()

        On Error GoTo 0


        ' Gestione ultimi elementi utilizzati
        ScriviVarString("F_StatisticheNEW_TipoVisualizzazione", TipoVisualizzazione.Text)
        ' Boolean.GetHashCode gives 1 for checked and 0 for unchecked, so each check box is stored
        ' as an integer.
        ScriviVarInteger("F_StatisticheNEW_VistaTabellare", VistaTabellare.Checked.GetHashCode)
        ScriviVarInteger("F_StatisticheNEW_VistaGrafica", VistaGrafica.Checked.GetHashCode)
        ScriviVarString("F_StatisticheNEW_TabPageSelezionata", TabControl1.SelectedTab.Name)
        ScriviVarInteger("F_StatisticheNEW_VisualizzaTotaleDocumento", VisualizzaTotaleDocumento.Checked.GetHashCode)
        ScriviVarInteger("F_StatisticheNEW_VisualizzaTotaleDovuto", VisualizzaTotaleDovuto.Checked.GetHashCode)
        ScriviVarString("F_StatisticheNEW_OrdinamentoArticoli", OrdinamentoArticoli.Text)
        ' Finito la gestione degli ultimi elementi utilizzati

        SalvaDimensioniDelForm(Me.Name, Me.Width, Me.Height, Me.WindowState)

        On Error Resume Next

        Me.Dispose()

        On Error GoTo 0
    End Sub


End Class
