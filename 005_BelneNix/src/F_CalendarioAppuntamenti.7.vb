' Part of the appointment calendar form that handles printing, detecting hidden appointments and
' switching the calendar type or zone. The print button hands a report name to the preview form
' through the global g_ReportStampa. The hidden-appointment check compares the filled cells in the
' visible grid Griglia with the rows of GrigliaTemp. Changing the calendar type first reconfigures
' the reference and zone controls, then reloads intervals, references, the selection, the
' appointments and the date highlighting in that order. Changing the zone repeats only the last
' two steps.
Partial Public Class F_CalendarioAppuntamenti
    Inherits System.Windows.Forms.Form

    Private Sub Stampa_Click(sender As Object, e As EventArgs) Handles Stampa.Click
        g_ReportStampa = "StampaCalendarioAppuntamenti"
        Me.Cursor = Cursors.WaitCursor
        ' Show opens the preview without blocking, so the wait cursor lasts only while the preview
        ' form is being opened, not while it stays open.
        F_AnteprimaDiStampa.Show()

        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Returns True when the number of appointment cells shown in Griglia differs from the row
    ''' count of GrigliaTemp, and False when GrigliaTemp is empty or the two counts match.
    ''' </summary>
    Function EsistenzaAppuntamentiNonVisibili() As Boolean
        Dim n As Integer
        Dim ContaAppuntamentiVisibili As Integer
        If GrigliaTemp.RowCount = 0 Then
            Return False
        End If
        ContaAppuntamentiVisibili = 0
        ' The daily view counts only column 3; other views count columns 3, 7, 11, 15, 19, 23 and
        ' 27, which are seven columns four apart. Cells that are empty or hold the "▼" marker are
        ' not counted.
        If VisualizzazioneGiornaliera.Checked = True Then
            For N = 0 To Griglia.RowCount - 1
                If Griglia.Rows(N).Cells(3).FormattedValue <> "" And Griglia.Rows(N).Cells(3).FormattedValue <> "▼" Then
                    ContaAppuntamentiVisibili = ContaAppuntamentiVisibili + 1
                End If
            Next
        Else
            For N = 0 To Griglia.RowCount - 1
                If Griglia.Rows(N).Cells(3).FormattedValue <> "" And Griglia.Rows(N).Cells(3).FormattedValue <> "▼" Then
                    ContaAppuntamentiVisibili = ContaAppuntamentiVisibili + 1
                End If
                If Griglia.Rows(N).Cells(7).FormattedValue <> "" And Griglia.Rows(N).Cells(7).FormattedValue <> "▼" Then
                    ContaAppuntamentiVisibili = ContaAppuntamentiVisibili + 1
                End If
                If Griglia.Rows(N).Cells(11).FormattedValue <> "" And Griglia.Rows(N).Cells(11).FormattedValue <> "▼" Then
                    ContaAppuntamentiVisibili = ContaAppuntamentiVisibili + 1
                End If
                If Griglia.Rows(N).Cells(15).FormattedValue <> "" And Griglia.Rows(N).Cells(15).FormattedValue <> "▼" Then
                    ContaAppuntamentiVisibili = ContaAppuntamentiVisibili + 1
                End If
                If Griglia.Rows(N).Cells(19).FormattedValue <> "" And Griglia.Rows(N).Cells(19).FormattedValue <> "▼" Then
                    ContaAppuntamentiVisibili = ContaAppuntamentiVisibili + 1
                End If
                If Griglia.Rows(N).Cells(23).FormattedValue <> "" And Griglia.Rows(N).Cells(23).FormattedValue <> "▼" Then
                    ContaAppuntamentiVisibili = ContaAppuntamentiVisibili + 1
                End If
                If Griglia.Rows(N).Cells(27).FormattedValue <> "" And Griglia.Rows(N).Cells(27).FormattedValue <> "▼" Then
                    ContaAppuntamentiVisibili = ContaAppuntamentiVisibili + 1
                End If
            Next
        End If
        ' With 5 rows in GrigliaTemp and 4 counted cells this returns True; a count higher than
        ' the row count also returns True.
        If ContaAppuntamentiVisibili <> GrigliaTemp.RowCount Then
            Return True
        End If
        Return False
    End Function


    Private Sub TipoCalendario_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TipoCalendario.SelectedIndexChanged
        Select Case TipoCalendario.Text
            Case "Appuntamenti"
                Label5.Text = "Riferimento"
                ConfiguraRiferimenti.Visible = True
                Riferimento.Width = 218
                GroupBoxZone.Enabled = False
                ' The zone selection is cleared so no zone stays chosen while the zone group is
                ' disabled.
                ZonaDestinazione.Text = ""

            Case "Interventi"
                Label5.Text = "Incaricato"
                ConfiguraRiferimenti.Visible = False
                ' Riferimento grows into the space of the hidden ConfiguraRiferimenti button; if
                ' that button is 30 wide, Riferimento becomes 247.
                Riferimento.Width = 218 + ConfiguraRiferimenti.Width - 1
                GroupBoxZone.Enabled = True
            Case Else
                Label5.Text = "Riferimento"
                ConfiguraRiferimenti.Visible = True
                Riferimento.Width = 218
                GroupBoxZone.Enabled = False
                ZonaDestinazione.Text = ""
        End Select

        CaricaIntervalli()
        LabelMenuTitolo.Text = "» calendario " & LCase(TipoCalendario.Text) & " ..."
        CaricaRiferimenti()
        AggiornaSelezioneCalendario()
        CaricaAppuntamenti()
        EvidenziaDateConAppuntamentiNelCalendario()
    End Sub

    Private Sub ZonaDestinazione_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ZonaDestinazione.SelectedIndexChanged
        CaricaAppuntamenti()
        EvidenziaDateConAppuntamentiNelCalendario()
    End Sub
End Class
