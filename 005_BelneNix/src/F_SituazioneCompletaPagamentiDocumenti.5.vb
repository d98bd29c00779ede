' Lets the user pick either a month or a quarter, then prints the grid's payment and document
' situation through a shared work table. The Mese and Trimestre handlers clear each other, and
' they use the NonFareSelectedIndexChanged flag so that clearing one box does not fire the other
' box's handler. Stampa_Click opens ConnessioneDBL and names the report. It then calls
' PreparaStampa, which empties TabellaStampa and writes one row per grid row, including each
' cell's text colour. Only after that does it show the print preview form, so the connection must
' be open before PreparaStampa runs its commands.
Partial Public Class F_SituazioneCompletaPagamentiDocumenti
    Inherits System.Windows.Forms.Form

    Private Sub Mese_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Mese.SelectedIndexChanged
        ' This returns early when the change came from Trimestre_SelectedIndexChanged clearing
        ' this box.
        If NonFareSelectedIndexChanged Then Exit Sub
        ' A month and a quarter are mutually exclusive, so choosing a month blanks the quarter.
        ' The flag is raised around the change so the quarter's handler does not clear the month
        ' in return.
        If Trimestre.Text <> "" Then
            NonFareSelectedIndexChanged = True
            Trimestre.Text = ""
            NonFareSelectedIndexChanged = False
        End If
        VisualizzaSituazione.Enabled = True
        Griglia.Focus()
    End Sub

    Private Sub Trimestre_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Trimestre.SelectedIndexChanged
        ' This returns early when the change came from Mese_SelectedIndexChanged clearing this
        ' box.
        If NonFareSelectedIndexChanged Then Exit Sub
        If Mese.Text <> "" Then
            NonFareSelectedIndexChanged = True
            Mese.Text = ""
            NonFareSelectedIndexChanged = False
        End If
        VisualizzaSituazione.Enabled = True
        Griglia.Focus()
    End Sub

    Private Sub Stampa_Click(sender As System.Object, e As System.EventArgs) Handles Stampa.Click
        ' With an empty grid, the handler stops before the connection is opened or the table is
        ' touched.
        If Griglia.RowCount = 0 Then
            MsgBox("Nessun dato da stampare!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ConnessioneDBL.Open()
        g_ReportStampa = "StampaSituazionePagamenti"
        Cursor = Cursors.WaitCursor
        PreparaStampa()
        F_AnteprimaDiStampa.Show()
        Cursor = Cursors.Default
        ConnessioneDBL.Close()
    End Sub

    ''' <summary>
    ''' This method needs ConnessioneDBL to be open already, as Stampa_Click arranges. Old
    ''' TabellaStampa rows are deleted first, so only the current grid is kept.
    ''' </summary>
    Sub PreparaStampa()
        Dim MyCMD As New OleDb.OleDbCommand
        ProgressBarMenu.Maximum = Griglia.RowCount
        ProgressBarMenu.Value = 0
        g_Comando = "DELETE from TabellaStampa "
        MyCMD.CommandText = g_Comando
        MyCMD.Connection = ConnessioneDBL
        MyCMD.ExecuteNonQuery()
        MyCMD.Dispose()
        If Griglia.Rows.Count > 0 Then
            Dim I As Integer
            Dim ColoreCella As Color
            For I = 0 To Griglia.RowCount - 1
                ' OleDb matches "?" placeholders by position, not by name. Each AddWithValue must
                ' therefore follow the order of the placeholders in the text, and the parameters
                ' are cleared for every row.
                MyCMD.Parameters.Clear()
                g_Comando = "INSERT INTO TabellaStampa (Descrizione1, Descrizione2, Descrizione3, Descrizione4,  Descrizione5, Descrizione6, Grassetto, Descrizione7,  Descrizione8, Descrizione9, Descrizione10) "
                g_Comando = g_Comando & "VALUES ("
                g_Comando = g_Comando & "?, "
                MyCMD.Parameters.AddWithValue("?", Convert.ToString(Griglia.Rows(I).Cells(1).FormattedValue))
                g_Comando = g_Comando & "?, "
                MyCMD.Parameters.AddWithValue("?", Convert.ToString(Griglia.Rows(I).Cells(3).FormattedValue))
                g_Comando = g_Comando & "?, "
                MyCMD.Parameters.AddWithValue("?", Convert.ToString(Griglia.Rows(I).Cells(4).FormattedValue))
                g_Comando = g_Comando & "?, "
                MyCMD.Parameters.AddWithValue("?", Convert.ToString(Griglia.Rows(I).Cells(5).FormattedValue))
                g_Comando = g_Comando & "?, "
                MyCMD.Parameters.AddWithValue("?", Convert.ToString(Griglia.Rows(I).Cells(6).FormattedValue))
                g_Comando = g_Comando & "?, "
                MyCMD.Parameters.AddWithValue("?", Convert.ToString(Griglia.Rows(I).Cells(7).FormattedValue))
                ' Grassetto becomes the literal 1 when column 1 shows "Documento", and 0
                ' otherwise.
                If Griglia.Rows(I).Cells(1).FormattedValue = "Documento" Then
                    g_Comando = g_Comando & "1,"
                Else
                    g_Comando = g_Comando & "0,"
                End If

                ' Each non-empty cell in columns 5 to 7 stores its text colour as a literal.
                ' Unknown colours fall back differently: column 5 uses 'Green', column 6 uses
                ' 'Red', and column 7 uses ''. Empty cells store ''. For example, a "Documento"
                ' row with red text in column 5, an empty column 6 and gray text in column 7 adds
                ' "1,'Red', '', 'Gray', ".
                If Griglia.Rows(I).Cells(5).FormattedValue <> "" Then
                    ColoreCella = Griglia(5, I).Style.ForeColor
                    If ColoreCella = Color.Green Then
                        g_Comando = g_Comando & "'Green', "
                    ElseIf ColoreCella = Color.Gray Then
                        g_Comando = g_Comando & "'Gray', "
                    ElseIf ColoreCella = Color.Red Then
                        g_Comando = g_Comando & "'Red', "
                    Else
                        g_Comando = g_Comando & "'Green', "
                    End If
                Else
                    g_Comando = g_Comando & "'', "
                End If

                If Griglia.Rows(I).Cells(6).FormattedValue <> "" Then
                    ColoreCella = Griglia(6, I).Style.ForeColor
                    If ColoreCella = Color.Gray Then
                        g_Comando = g_Comando & "'Gray', "
                    ElseIf ColoreCella = Color.Red Then
                        g_Comando = g_Comando & "'Red', "
                    ElseIf ColoreCella = Color.Green Then
                        g_Comando = g_Comando & "'Green', "
                    Else
                        g_Comando = g_Comando & "'Red', "
                    End If
                Else
                    g_Comando = g_Comando & "'', "
                End If

                If Griglia.Rows(I).Cells(7).FormattedValue <> "" Then
                    ColoreCella = Griglia(7, I).Style.ForeColor
                    If ColoreCella = Color.Gray Then
                        g_Comando = g_Comando & "'Gray', "
                    ElseIf ColoreCella = Color.Red Then
                        g_Comando = g_Comando & "'Red', "
                    ElseIf ColoreCella = Color.Green Then
                        g_Comando = g_Comando & "'Green', "
                    Else
                        g_Comando = g_Comando & "'', "
                    End If
                Else
                    g_Comando = g_Comando & "'', "
                End If

                ' The only placeholder after the literals is the last one, so column 8 binds to
                ' Descrizione10.
                g_Comando = g_Comando & "? "
                MyCMD.Parameters.AddWithValue("?", Convert.ToString(Griglia.Rows(I).Cells(8).FormattedValue))
                g_Comando = g_Comando & ")"
                MyCMD.CommandText = g_Comando
                MyCMD.Connection = ConnessioneDBL
                MyCMD.ExecuteNonQuery()
                MyCMD.Dispose()

                ' The progress bar maximum equals the row count, so the bar is full after the last
                ' row. DoEvents lets the form repaint during the loop.
                ProgressBarMenu.Value = ProgressBarMenu.Value + 1
                Application.DoEvents()
            Next
        End If
        TimerProgressBarEsportazione.Start()
    End Sub

    Private Sub Esporta_Click(sender As System.Object, e As System.EventArgs) Handles Esporta.Click
        EsportaExcel()
    End Sub

End Class
