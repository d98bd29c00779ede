' Exports the rows of the grid Griglia to a semicolon-separated text file the user picks, and lets
' the user choose a customer record through the F_CercaInGriglia search form. The export writes
' cells 3 to 10 of each row when CodiceSchedaAssistenza is "RIP" and cells 3 to 12 otherwise.
' ProgressBarMenu advances by one per row, and a timer resets it on its tick. The search passes
' values to and from the other form through shared g_ variables, set before the dialog opens and
' read after it closes.
Partial Public Class F_ElencoInterventiRiparazioni
    Inherits System.Windows.Forms.Form

#Region "Report schede interventi-riparazioni"
    Public Sub EsportaTXT()
        Dim Rigaaa As Integer = 0
        Dim PathFile As String
        SaveFileDialog1.Filter = "File TXT|*.txt"
        ' Only "INT" gives the interventions file name; any other code, "RIP" included, gives the
        ' repairs name.
        If CodiceSchedaAssistenza.Text = "INT" Then
            SaveFileDialog1.FileName = "BelneNix_Interventi"
        Else
            SaveFileDialog1.FileName = "BelneNix_Riparazioni"
        End If
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file txt"
        SaveFileDialog1.InitialDirectory = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop)
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            PathFile = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If
        ' With Maximum equal to the row count, one step per row ends exactly at full; with zero
        ' rows the bar stays at 0.
        ProgressBarMenu.Maximum = Griglia.RowCount
        ProgressBarMenu.Value = 0
        ' The writer below opens in append mode, so deleting first keeps an earlier export's lines
        ' out of the new file.
        If System.IO.File.Exists(PathFile) Then
            System.IO.File.Delete(PathFile)
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim objWriter As New System.IO.StreamWriter(PathFile, True)
        For Rigaaa = 0 To Griglia.RowCount - 1 Step 1
            If CodiceSchedaAssistenza.Text = "RIP" Then
                ' Every line ends with a semicolon after its last field, so a RIP row gives eight
                ' fields followed by eight semicolons.
                objWriter.WriteLine(Griglia.Rows(Rigaaa).Cells(3).FormattedValue & ";" & _
                                    Griglia.Rows(Rigaaa).Cells(4).FormattedValue & ";" & _
                                    Griglia.Rows(Rigaaa).Cells(5).FormattedValue & ";" & _
                                    Griglia.Rows(Rigaaa).Cells(6).FormattedValue & ";" & _
                                    Griglia.Rows(Rigaaa).Cells(7).FormattedValue & ";" & _
                                    Griglia.Rows(Rigaaa).Cells(8).FormattedValue & ";" & _
                                    Griglia.Rows(Rigaaa).Cells(9).FormattedValue & ";" & _
                                    Griglia.Rows(Rigaaa).Cells(10).FormattedValue & ";")
            Else
                objWriter.WriteLine(Griglia.Rows(Rigaaa).Cells(3).FormattedValue & ";" & _
                                   Griglia.Rows(Rigaaa).Cells(4).FormattedValue & ";" & _
                                   Griglia.Rows(Rigaaa).Cells(5).FormattedValue & ";" & _
                                   Griglia.Rows(Rigaaa).Cells(6).FormattedValue & ";" & _
                                   Griglia.Rows(Rigaaa).Cells(7).FormattedValue & ";" & _
                                   Griglia.Rows(Rigaaa).Cells(8).FormattedValue & ";" & _
                                   Griglia.Rows(Rigaaa).Cells(9).FormattedValue & ";" & _
                                   Griglia.Rows(Rigaaa).Cells(10).FormattedValue & ";" & _
                                   Griglia.Rows(Rigaaa).Cells(11).FormattedValue & ";" & _
                                   Griglia.Rows(Rigaaa).Cells(12).FormattedValue & ";")
            End If
            ProgressBarMenu.Value = ProgressBarMenu.Value + 1
        Next Rigaaa
        ' Close flushes the writer's buffer; without it the last lines may never reach the file.
        objWriter.Close()
        Me.Cursor = Cursors.Default
        MsgBox("Esportazione completata!", vbOKOnly + vbInformation)
        ' The bar stays full after the message until the timer's tick resets it.
        TimerProgressBarEsportazione.Start()
        Me.BringToFront()
        On Error GoTo 0
    End Sub

    Private Sub TimerProgressBarEsportazione_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerProgressBarEsportazione.Tick
        ProgressBarMenu.Value = 0
        TimerProgressBarEsportazione.Stop()
        TimerProgressBarEsportazione.Enabled = False
    End Sub

    Private Sub CercaAnagrafica_Click(sender As System.Object, e As System.EventArgs) Handles CercaAnagrafica.Click
        ' Zero means nothing was chosen, so clearing it keeps an index from an earlier search from
        ' passing as a new pick.
        g_IndiceRicercato = 0
        g_Descrizione1Ricercata = ""
        g_Descrizione2Ricercata = ""
        g_Descrizione3Ricercata = ""
        g_Descrizione4Ricercata = ""
        ' Disposing the default instance makes the next access create a fresh form, so no state
        ' from the last search is kept.
        F_CercaInGriglia.Dispose()
        g_CosaCercareInGriglia_FormCercaInGriglia = "Anagrafiche"
        g_StringaDaCercareInGriglia_FormCercaInGriglia = RagioneSociale.Text
        F_CercaInGriglia.ShowDialog()
        ' Clearing the string keeps later openings of the search form from reusing this text.
        g_StringaDaCercareInGriglia_FormCercaInGriglia = ""
        If g_IndiceRicercato <> 0 Then
            ' Old customer fields are cleared before the chosen record is loaded by its index.
            PulisciCampiRagioneSociale()
            IndiceAnagrafica.Text = g_IndiceRicercato
            CaricaDatiAnagrafica("Indice")
        End If
    End Sub
#End Region

End Class
