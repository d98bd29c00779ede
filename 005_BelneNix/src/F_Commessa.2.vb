' Shows one commessa record with its documents, due dates (scadenze) and articles, and lets the
' user browse records through two parallel combo boxes. Load styles the four grids, fills the
' combos from TabellaCommesse, restores the saved radio and check states, and opens a record at
' once if g_IndiceCommessa is nonzero. Choosing a description runs CaricaDatiCommessa, which fills
' the header fields and then calls CaricaCommessa to refresh the grids and attachment label. The
' shared flag NonAggiornareCommessa is raised whenever code writes DescrizioneCommessa.Text, so
' that write does not start a second load. Closing saves the window size and every option state
' for the next session.
Partial Public Class F_Commessa
    Inherits System.Windows.Forms.Form

#Region "Form"

    Private Sub F_Commessa_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The ini file is optional. A Full value of "No" restores the stored size and centres the
        ' form, "Si" maximises it, and any other value leaves the designer size. For example, a
        ' working area 1080 high and a form 600 high give Top = 540 - 300 = 240.
        If System.IO.File.Exists(g_CartellaCondivisa & "\ResizeForm.ini") Then
            If LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Name, "Full", "", False) = "No" Then
                ' LeggiSuIni returns text, which is converted implicitly when assigned to Width
                ' and Height.
                Me.Width = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Name, "Width", "", False)
                Me.Height = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Name, "Height", "", False)
                Me.Top = My.Computer.Screen.WorkingArea.Height \ 2 - (Me.Height \ 2)
                Me.Left = My.Computer.Screen.WorkingArea.Width \ 2 - (Me.Width \ 2)
            Else
                If LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Name, "Full", "", False) = "Si" Then
                    WindowState = FormWindowState.Maximized
                End If
            End If
        End If
    End Sub

    Private Sub F_Commessa_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Activated also fires each time focus comes back from another window. The flag is cleared
        ' after the refresh, so the scadenze are reloaded once per change, not on every
        ' activation.
        If g_ModificataScadenzaCommessa Then
            InserisciScadenze()
            g_ModificataScadenzaCommessa = False
        End If
    End Sub

    Private Sub F_Commessa_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' These keys are the same ones Load reads back, so renaming a key here needs the matching
        ' change in Load.
        SalvaDimensioniDelForm(Name, Width, Height, WindowState)
        ScriviVarInteger("F_Commessa_SoloArticoliMovimentati", ConvertiTrueFalse(SoloArticoliMovimentati.Checked))
        ScriviVarInteger("F_Commessa_SoloArticoli", ConvertiTrueFalse(SoloArticoli.Checked))
        ScriviVarInteger("F_Commessa_TuttiArticoli", ConvertiTrueFalse(TuttiArticoli.Checked))
        ' Boolean.GetHashCode returns 1 for True and 0 for False, so these lines also store a 1/0
        ' integer.
        ScriviVarInteger("F_Commessa_RaggruppaPerCodice", RaggruppaPerCodice.Checked.GetHashCode)
        ScriviVarInteger("F_Commessa_SoloDocumentiCheCreanoCreditoDebito", ConvertiTrueFalse(SoloDocumentiCheCreanoCreditoDebito.Checked))
        ScriviVarInteger("F_Commessa_SoloDocumentiCheNonCreanoCreditoDebito", ConvertiTrueFalse(SoloDocumentiCheNonCreanoCreditoDebito.Checked))
        ScriviVarInteger("F_Commessa_TuttiDocumenti", ConvertiTrueFalse(TuttiDocumenti.Checked))
        ScriviVarInteger("F_Commessa_StampaDocumenti", StampaDocumenti.Checked.GetHashCode)
        ScriviVarInteger("F_Commessa_StampaScadenzeDaSaldare", StampaScadenzeDaSaldare.Checked.GetHashCode)
        ScriviVarInteger("F_Commessa_StampaScadenzeSaldate", StampaScadenzeSaldate.Checked.GetHashCode)
        ScriviVarInteger("F_Commessa_StampaArticoli", StampaArticoli.Checked.GetHashCode)
    End Sub

#End Region

#Region "Load"

    Private Sub F_Commessa_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)
        If g_IconaFormImposta Then Me.Icon = g_IconaForm
        Me.Text = "BelneNix    -    Scheda Commessa"
        With GrigliaDocumenti
            .ColumnHeadersDefaultCellStyle.Font = New System.Drawing.Font("Arial", 9, FontStyle.Bold)
            .DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9, FontStyle.Regular)
            .DefaultCellStyle.ForeColor = Color.Black
        End With
        With GrigliaScadenzeDaSaldare
            .ColumnHeadersDefaultCellStyle.Font = New System.Drawing.Font("Arial", 9, FontStyle.Bold)
            .DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9, FontStyle.Regular)
            .DefaultCellStyle.ForeColor = Color.Black
        End With
        With GrigliaScadenzeSaldate
            .ColumnHeadersDefaultCellStyle.Font = New System.Drawing.Font("Arial", 9, FontStyle.Bold)
            .DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9, FontStyle.Regular)
            .DefaultCellStyle.ForeColor = Color.Black
        End With
        With GrigliaArticoli
            .ColumnHeadersDefaultCellStyle.Font = New System.Drawing.Font("Arial", 9, FontStyle.Bold)
            .DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9, FontStyle.Regular)
            .DefaultCellStyle.ForeColor = Color.Black
        End With

        ' Runs after the fonts are set on all four grids.
        DimensionaGriglie()

        CaricaComboCommesse()
        ' Selects TabPage2 and TabPage3 once before settling on TabPage1, so every page has been
        ' shown at least once before any data is loaded into its controls.
        TabControl1.SelectedTab = TabPage2
        TabControl1.SelectedTab = TabPage3
        TabControl1.SelectedTab = TabPage1

        SoloArticoliMovimentati.Checked = Converti10(LeggiVarInteger("F_Commessa_SoloArticoliMovimentati"))
        SoloArticoli.Checked = Converti10(LeggiVarInteger("F_Commessa_SoloArticoli"))
        TuttiArticoli.Checked = Converti10(LeggiVarInteger("F_Commessa_TuttiArticoli"))
        ' On a first run, or when all three stored values are 0, no radio button would be checked,
        ' so "all articles" becomes the default.
        If Not TuttiArticoli.Checked And Not SoloArticoli.Checked And Not SoloArticoliMovimentati.Checked Then
            TuttiArticoli.Checked = True
        End If
        RaggruppaPerCodice.Checked = Converti10(LeggiVarInteger("F_Commessa_RaggruppaPerCodice"))

        SoloDocumentiCheCreanoCreditoDebito.Checked = Converti10(LeggiVarInteger("F_Commessa_SoloDocumentiCheCreanoCreditoDebito"))
        SoloDocumentiCheNonCreanoCreditoDebito.Checked = Converti10(LeggiVarInteger("F_Commessa_SoloDocumentiCheNonCreanoCreditoDebito"))
        TuttiDocumenti.Checked = Converti10(LeggiVarInteger("F_Commessa_TuttiDocumenti"))
        ' Same fallback for the document filter: TuttiDocumenti is checked when none of the three
        ' saved states is set.
        If Not TuttiDocumenti.Checked And Not SoloDocumentiCheCreanoCreditoDebito.Checked And Not SoloDocumentiCheNonCreanoCreditoDebito.Checked Then
            TuttiDocumenti.Checked = True
        End If

        StampaDocumenti.Checked = Converti10(LeggiVarInteger("F_Commessa_StampaDocumenti"))
        StampaScadenzeDaSaldare.Checked = Converti10(LeggiVarInteger("F_Commessa_StampaScadenzeDaSaldare"))
        StampaScadenzeSaldate.Checked = Converti10(LeggiVarInteger("F_Commessa_StampaScadenzeSaldate"))
        StampaArticoli.Checked = Converti10(LeggiVarInteger("F_Commessa_StampaArticoli"))
        ' If all four print options come back unchecked, all four are turned on. A saved all-off
        ' state therefore never survives a reopen.
        If Not StampaDocumenti.Checked And Not StampaScadenzeDaSaldare.Checked And Not StampaScadenzeSaldate.Checked And Not StampaArticoli.Checked Then
            StampaDocumenti.Checked = True
            StampaScadenzeDaSaldare.Checked = True
            StampaScadenzeSaldate.Checked = True
            StampaArticoli.Checked = True
        End If

        ImpostaGrassettoCheck()

        ' A nonzero global index means the caller asked for a specific commessa. It is reset to 0
        ' so a later open of this form starts empty.
        If g_IndiceCommessa <> 0 Then
            IndiceCommessa.Text = g_IndiceCommessa
            CaricaDatiCommessa("Indice")
            g_IndiceCommessa = 0
        End If

    End Sub

#End Region

    Private Sub Chiudi_Click(sender As Object, e As EventArgs) Handles Chiudi.Click
        Close()
    End Sub

#Region "Commessa"

    Public Sub CaricaComboCommesse()
        Dim MyRow As DataRow

        ' Both combos receive rows in the same order (Indice > 0, sorted by Descrizione). Item i
        ' of DescrizioneCommessa therefore matches item i of IndiceCommessa, which the
        ' SelectedIndexChanged handler relies on.
        For Each MyRow In DataSetGenericoDiAppoggio.Tables("TabellaCommesse").Select("Indice > 0", "Descrizione")
            IndiceCommessa.Items.Add(MyRow!Indice)
            DescrizioneCommessa.Items.Add(MyRow!Descrizione)
        Next
    End Sub

    Private Sub DescrizioneCommessa_SelectedIndexChanged(sender As Object, e As EventArgs) Handles DescrizioneCommessa.SelectedIndexChanged
        ' Errors are skipped for the rest of the handler. For example, a SelectedIndex of -1 makes
        ' the Items lookup fail, and that line is passed over.
        On Error Resume Next
        ' The flag is True while code itself writes the description text. This keeps that write
        ' from reloading the record in a loop.
        If NonAggiornareCommessa Then Exit Sub
        IndiceCommessa.Text = IndiceCommessa.Items(DescrizioneCommessa.SelectedIndex)
        Cursor = Cursors.WaitCursor
        If IndiceCommessa.Text <> "" Then CaricaDatiCommessa("Indice")
        Cursor = Cursors.Default
        ' Only when not running on Mono (the Mono.Runtime type is absent): the combo is switched
        ' to Simple and back, with DoEvents in between, so it is rebuilt and redrawn after the
        ' selection.
        If Type.GetType("Mono.Runtime") Is Nothing Then
            DescrizioneCommessa.DropDownStyle = ComboBoxStyle.Simple
            Application.DoEvents()
            DescrizioneCommessa.DropDownStyle = ComboBoxStyle.DropDownList
        End If
        On Error GoTo 0
    End Sub

    Public Sub PulisciCampiCommessa()
        ' The flag stops the cleared description from firing a reload through
        ' SelectedIndexChanged.
        NonAggiornareCommessa = True
        IndiceCommessa.Text = ""
        CodiceCommessa.Text = ""
        DescrizioneCommessa.Text = ""
        AnnotazioniCommessa.Text = ""
        NonAggiornareCommessa = False
    End Sub

    Private Sub ResetCampiCommessa_Click(sender As Object, e As EventArgs) Handles ResetCampiCommessa.Click
        PulisciCampiCommessa()
        CodiceCommessa.Focus()
    End Sub

    ''' <summary>
    ''' Tramite must be "Indice" or "Codice". Any other value skips the lookup but still calls
    ''' CaricaCommessa. For "Indice" with text "12", the filter becomes "Indice = 12". Only the
    ''' first matching row is used, and no match clears every field.
    ''' </summary>
    Public Sub CaricaDatiCommessa(Tramite As String)
        Dim MyRow As DataRow

        Select Case Tramite
            Case "Indice"
                Dim RigheIndice() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaCommesse").Select("Indice = " & Val(IndiceCommessa.Text) & "")
                If RigheIndice.Count > 0 Then
                    For Each MyRow In RigheIndice
                        IndiceCommessa.Text = MyRow!Indice
                        CodiceCommessa.Text = MyRow!Codice
                        ' The flag is raised only around the description write, the one field
                        ' whose change event reloads data.
                        NonAggiornareCommessa = True
                        DescrizioneCommessa.Text = MyRow!Descrizione
                        NonAggiornareCommessa = False
                        AnnotazioniCommessa.Text = MyRow!Annotazioni
                        Exit For
                    Next
                Else
                    PulisciCampiCommessa()
                End If
            Case "Codice"
                Dim RigheCodice() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaCommesse").Select("Codice = '" & ConvertiInStringa(CodiceCommessa.Text) & "'")
                If RigheCodice.Count > 0 Then
                    For Each MyRow In RigheCodice
                        IndiceCommessa.Text = MyRow!Indice
                        CodiceCommessa.Text = MyRow!Codice
                        NonAggiornareCommessa = True
                        DescrizioneCommessa.Text = MyRow!Descrizione
                        NonAggiornareCommessa = False
                        AnnotazioniCommessa.Text = MyRow!Annotazioni
                        Exit For
                    Next
                Else
                    PulisciCampiCommessa()
                End If
        End Select

        ' Runs even after the fields were cleared, so the grids are refreshed for an empty
        ' selection as well.
        CaricaCommessa()

    End Sub

    Private Sub CodiceCommessa_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CodiceCommessa.KeyPress
        ' Pressing Enter (character 13) in the code box moves focus to the description combo.
        ' Marking the key handled keeps the Enter character out of the text box.
        If CShort(Asc(e.KeyChar)) = 13 Then DescrizioneCommessa.Focus()
        e.Handled = Convert.ToInt32(e.KeyChar) = 13
    End Sub

#End Region

#Region "Carica Commessa"

    Sub CaricaCommessa()

        ' The data is inserted first, then the attachment label is updated.
        InserisciDati()
        AggiornaLabelAllegati()

    End Sub

#End Region

#Region "Griglia Documenti"

    Private Sub GrigliaDocumenti_MouseUp(sender As Object, e As MouseEventArgs) Handles GrigliaDocumenti.MouseUp
        ' Clearing the selection on both mouse-up and selection change keeps rows unhighlighted.
        ' CurrentCellAddress still changes, and the Click handler reads it.
        GrigliaDocumenti.ClearSelection()
    End Sub
    Private Sub GrigliaDocumenti_SelectionChanged(sender As Object, e As EventArgs) Handles GrigliaDocumenti.SelectionChanged
        GrigliaDocumenti.ClearSelection()
    End Sub
    Private Sub GrigliaDocumenti_Click(sender As Object, e As EventArgs) Handles GrigliaDocumenti.Click
        On Error Resume Next
        With GrigliaDocumenti
            ' Column 11 acts as a link. Cell 0 holds the document index. A value of 0, or text
            ' that Val reads as 0, does nothing.
            If .CurrentCellAddress.X = 11 Then
                If Val(.Rows(.CurrentRow.Index).Cells(0).Value) = 0 Then
                Else
                    If MsgBox("Aprire il documento selezionato?", vbQuestion + vbYesNo) = vbNo Then Exit Sub

                    g_IndiceDocumento = Val(.Rows(.CurrentRow.Index).Cells(0).FormattedValue)

                    ' Closing the default instance before Show means a new instance is opened and
                    ' loads g_IndiceDocumento, instead of an already open window being brought
                    ' forward.
                    F_Documenti.Close()
                    F_Documenti.Show()
                End If
            End If
        End With
        On Error GoTo 0
    End Sub
    Private Sub GrigliaDocumenti_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles GrigliaDocumenti.CellMouseLeave
        Cursor = Cursors.Default
    End Sub
    Private Sub GrigliaDocumenti_CellMouseMove(sender As Object, e As DataGridViewCellMouseEventArgs) Handles GrigliaDocumenti.CellMouseMove
        ' The hand cursor appears only over column 11, the same column the Click handler treats as
        ' a link.
        If e.ColumnIndex = 11 Then
            Cursor = Cursors.Hand
        Else
            Cursor = Cursors.Default
        End If
    End Sub

#End Region

#Region "Griglia Articoli"

    Private Sub GrigliaArticoli_MouseUp(sender As Object, e As MouseEventArgs) Handles GrigliaArticoli.MouseUp
        GrigliaArticoli.ClearSelection()
    End Sub
    Private Sub GrigliaArticoli_SelectionChanged(sender As Object, e As EventArgs) Handles GrigliaArticoli.SelectionChanged
        GrigliaArticoli.ClearSelection()
    End Sub

#End Region

#Region "Radio Documenti"

    ''' <summary>
    ''' Reloading on MouseUp instead of CheckedChanged means only user clicks refresh the grid. Load
    ''' sets Checked in code, which raises no MouseUp, so it does not trigger a reload for each
    ''' restored option.
    ''' </summary>
    Private Sub SoloDocumentiCheCreanoCreditoDebito_MouseUp(sender As Object, e As MouseEventArgs) Handles SoloDocumentiCheCreanoCreditoDebito.MouseUp
        InserisciDocumenti()
        ImpostaGrassettoCheck()
    End Sub
    Private Sub SoloDocumentiCheNonCreanoCreditoDebito_MouseUp(sender As Object, e As MouseEventArgs) Handles SoloDocumentiCheNonCreanoCreditoDebito.MouseUp
        InserisciDocumenti()
        ImpostaGrassettoCheck()
    End Sub
    Private Sub TuttiDocumenti_MouseUp(sender As Object, e As MouseEventArgs) Handles TuttiDocumenti.MouseUp
        InserisciDocumenti()
        ImpostaGrassettoCheck()
    End Sub

#End Region

#Region "Radio Articoli"

    Private Sub SoloArticoli_MouseUp(sender As Object, e As MouseEventArgs) Handles SoloArticoli.MouseUp
        InserisciArticoli()
        ImpostaGrassettoCheck()
    End Sub

    Private Sub TuttiArticoli_MouseUp(sender As Object, e As MouseEventArgs) Handles TuttiArticoli.MouseUp
        InserisciArticoli()
        ImpostaGrassettoCheck()
    End Sub

    Private Sub RaggruppaPerCodice_MouseUp(sender As Object, e As MouseEventArgs) Handles RaggruppaPerCodice.MouseUp
        InserisciArticoli()
        ' Focus moves to the article code box only when grouping has just been turned on and the
        ' box is enabled.
        If RaggruppaPerCodice.Checked And CodiceArticolo.Enabled Then CodiceArticolo.Focus()
        ImpostaGrassettoCheck()
    End Sub

    Private Sub SoloArticoliMovimentati_MouseUp(sender As Object, e As MouseEventArgs) Handles SoloArticoliMovimentati.MouseUp
        InserisciArticoli()
        ImpostaGrassettoCheck()
    End Sub

#End Region

#Region "Griglia Scadenze"

    Private Sub GrigliaScadenzeDaSaldare_MouseUp(sender As Object, e As MouseEventArgs) Handles GrigliaScadenzeDaSaldare.MouseUp
        GrigliaScadenzeDaSaldare.ClearSelection()
    End Sub
    Private Sub GrigliaScadenzeDaSaldare_SelectionChanged(sender As Object, e As EventArgs) Handles GrigliaScadenzeDaSaldare.SelectionChanged
        GrigliaScadenzeDaSaldare.ClearSelection()
    End Sub
    Private Sub GrigliaScadenzeDaSaldare_Click(sender As Object, e As EventArgs) Handles GrigliaScadenzeDaSaldare.Click
        On Error Resume Next
        With GrigliaScadenzeDaSaldare
            ' Column 7 is the link column in this grid. A nonzero index in cell 0 opens the
            ' scadenza in a modal dialog. Execution waits there until the dialog closes, and then
            ' ActivatedDopoShowDialog runs for this form.
            If .CurrentCellAddress.X = 7 Then
                If Val(.Rows(.CurrentRow.Index).Cells(0).Value) = 0 Then
                Else
                    If MsgBox("Aprire la scadenza selezionata?", vbQuestion + vbYesNo) = vbNo Then Exit Sub

                    g_IndiceScadenza = Val(.Rows(.CurrentRow.Index).Cells(0).FormattedValue)

                    F_InserimentoScadenza.Close()
                    F_InserimentoScadenza.ShowDialog()
                    ActivatedDopoShowDialog(Me)
                End If
            End If
        End With
        On Error GoTo 0
    End Sub
    Private Sub GrigliaScadenzeDaSaldare_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles GrigliaScadenzeDaSaldare.CellMouseLeave
        Cursor = Cursors.Default
    End Sub

#End Region

End Class
