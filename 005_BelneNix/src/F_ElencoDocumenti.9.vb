' Drives the filters and exports of a document list form. Article, reason and other-filter fields
' show a caption label over themselves while they are empty and unfocused, and most filter changes
' and search buttons rebuild the grid through AggiornaGriglia. Two export routines walk every row
' of Griglia, build one text line per row and write it to a file chosen in SaveFileDialog1. Both
' advance ProgressBarMenu and log the export unless g_DisabilitaLogOperazioni is set. The customer
' search opens F_CercaInGriglia, passes the query and receives the chosen index through shared g_
' variables, then reloads the customer data.
Partial Public Class F_ElencoDocumenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The caption label comes back only when the user leaves the field empty; any text keeps it
    ''' hidden.
    ''' </summary>
    Private Sub DescrizioneArticolo_LostFocus(sender As Object, e As System.EventArgs) Handles DescrizioneArticolo.LostFocus
        If DescrizioneArticolo.Text = "" Then
            LabelDescrizioneArticolo.Visible = True
        Else
            LabelDescrizioneArticolo.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Unlike LostFocus, this also checks focus. Text cleared by code while another control has
    ''' focus, as in ResetCorpoDocumento, brings the caption back, but a user emptying the field
    ''' while typing is not covered by it.
    ''' </summary>
    Private Sub DescrizioneArticolo_TextChanged(sender As Object, e As System.EventArgs) Handles DescrizioneArticolo.TextChanged
        If DescrizioneArticolo.Text = "" And DescrizioneArticolo.Focused = False Then
            LabelDescrizioneArticolo.Visible = True
        Else
            LabelDescrizioneArticolo.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The code depends on Pagamento and CodicePagamento listing their entries in the same order,
    ''' so that copying the index selects the code matching the chosen description.
    ''' </summary>
    Private Sub Pagamento_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles Pagamento.SelectedIndexChanged
        CodicePagamento.SelectedIndex = Pagamento.SelectedIndex

        AggiornaGriglia()
    End Sub

    Private Sub ComboRiferimentoDocumento_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles ComboRiferimentoDocumento.SelectedIndexChanged
        AggiornaGriglia()
    End Sub


    ''' <summary>
    ''' Clearing both article fields fires their TextChanged handlers; because the button holds
    ''' focus, the description caption reappears. The grid is then rebuilt with the emptied fields.
    ''' </summary>
    Private Sub ResetCorpoDocumento_Click(sender As Object, e As System.EventArgs) Handles ResetCorpoDocumento.Click
        CodiceArticolo.Text = ""
        DescrizioneArticolo.Text = ""

        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' Clicking the caption hides it and moves focus into Causale, where GotFocus keeps the label
    ''' hidden and selects any existing text so typing replaces it.
    ''' </summary>
    Private Sub LabelCausale_Click(sender As Object, e As System.EventArgs) Handles LabelCausale.Click
        LabelCausale.Visible = False
        Causale.Focus()
    End Sub
    Private Sub Causale_GotFocus(sender As Object, e As System.EventArgs) Handles Causale.GotFocus
        LabelCausale.Visible = False
        If Causale.Text <> "" Then
            Causale.SelectAll()
        End If
    End Sub
    Private Sub Causale_LostFocus(sender As Object, e As System.EventArgs) Handles Causale.LostFocus
        If Causale.Text = "" Then
            LabelCausale.Visible = True
        Else
            LabelCausale.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' The same empty-and-unfocused rule as the article description decides whether the Causale
    ''' caption is shown.
    ''' </summary>
    Private Sub Causale_TextChanged(sender As Object, e As System.EventArgs) Handles Causale.TextChanged
        If Causale.Text = "" And Causale.Focused = False Then
            LabelCausale.Visible = True
        Else
            LabelCausale.Visible = False
        End If
    End Sub
    Private Sub Causale_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Causale.KeyUp
    End Sub
    ''' <summary>
    ''' Picking a reason from the list refreshes the grid at once; typed text alone does not,
    ''' because TextChanged only toggles the caption.
    ''' </summary>
    Private Sub Causale_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles Causale.SelectedIndexChanged
        AggiornaGriglia()
    End Sub


    ''' <summary>
    ''' Altro uses the same caption pattern as Causale: clicking the label focuses the field, focus
    ''' selects the text, and leaving the field empty shows the label again.
    ''' </summary>
    Private Sub LabelAltro_Click(sender As Object, e As System.EventArgs) Handles LabelAltro.Click
        LabelAltro.Visible = False
        Altro.Focus()
    End Sub
    Private Sub Altro_GotFocus(sender As Object, e As System.EventArgs) Handles Altro.GotFocus
        LabelAltro.Visible = False
        If Altro.Text <> "" Then
            Altro.SelectAll()
        End If
    End Sub
    Private Sub Altro_LostFocus(sender As Object, e As System.EventArgs) Handles Altro.LostFocus
        If Altro.Text = "" Then
            LabelAltro.Visible = True
        Else
            LabelAltro.Visible = False
        End If
    End Sub
    Private Sub Altro_TextChanged(sender As Object, e As System.EventArgs) Handles Altro.TextChanged
        If Altro.Text = "" And Altro.Focused = False Then
            LabelAltro.Visible = True
        Else
            LabelAltro.Visible = False
        End If
    End Sub
    Private Sub Altro_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles Altro.SelectedIndexChanged
        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' Exports the grid as tab-separated text with no header line, one line per grid row, taking
    ''' only visible columns whose values are not images.
    ''' </summary>
    Private Sub ElencoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim wr As System.IO.StreamWriter

        Dim Indice As Integer
        Dim NumeroColonne As Integer
        Dim ValoreLetto As String
        Dim Nome As String

        Dim RigaCabIntestazione As String
        Dim Separatore As String

        Dim Errori As Boolean


        ' Any runtime error jumps to Errore. Except for error 57, failures are reported once and
        ' then skipped with Resume Next, so the export continues past bad cells.
        On Error GoTo Errore

        RigaCabIntestazione = ""
        Separatore = ""

        ' With an empty grid there is nothing to write, so the routine stops before asking for a
        ' file name.
        If Griglia.RowCount = 0 Then
            MsgBox("Attenzione, nessun record da esportare!", vbOKOnly + vbCritical)
            Exit Sub
        End If

        Separatore = Chr(9)

        ' The maximum equals the row count because the loop adds exactly one step per row, so the
        ' bar fills exactly at the end.
        ProgressBarMenu.Maximum = Griglia.RowCount
        ProgressBarMenu.Value = 0

        SaveFileDialog1.Filter = "File di Testo|*.txt"
        SaveFileDialog1.FileName = ""
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file txt"
        SaveFileDialog1.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            Nome = SaveFileDialog1.FileName

        Else
            Exit Sub
        End If

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.Refresh()

        ' CreateText overwrites any existing file with the chosen name.
        wr = System.IO.File.CreateText(Nome)

        For Indice = 0 To Griglia.RowCount - 1

            RigaCabIntestazione = ""
            ValoreLetto = ""

            For NumeroColonne = 0 To Griglia.ColumnCount - 1
                ' Image cells are skipped because their formatted value is not text. The check
                ' compares the short type name, so it matches a column whose formatted type is
                ' named Image.
                If Griglia.Columns(NumeroColonne).Visible = True And Griglia.Rows(Indice).Cells(NumeroColonne).FormattedValueType.Name <> "Image" Then
                    ' Check box cells become 1 when their formatted value reads True and 0 for
                    ' anything else.
                    If Griglia.Rows(Indice).Cells(NumeroColonne).FormattedValueType.Name = "Boolean" Then
                        If Griglia.Rows(Indice).Cells(NumeroColonne).FormattedValue = "True" Then
                            ValoreLetto = "1"
                        Else
                            ValoreLetto = "0"
                        End If
                    Else
                        ValoreLetto = FunzioniGenerali.PulisciStringaPerEsportazioniInTXT(Trim(Griglia.Rows(Indice).Cells(NumeroColonne).FormattedValue))
                    End If

                    ' A separator is added only before the second and later values, so values A, B
                    ' and C become A<tab>B<tab>C with no trailing tab.
                    If RigaCabIntestazione = "" Then
                        RigaCabIntestazione = ValoreLetto
                    Else
                        RigaCabIntestazione = RigaCabIntestazione + Separatore + ValoreLetto
                    End If
                End If

            Next

            ' Mid keeps at most the first 255 characters, so a 300-character row is written cut to
            ' 255 characters while shorter rows are written unchanged.
            wr.WriteLine(Mid(RigaCabIntestazione, 1, 255))

            ProgressBarMenu.Value = ProgressBarMenu.Value + 1

            ' DoEvents lets the form repaint the progress bar and stay responsive during long
            ' exports.
            Application.DoEvents()

        Next

        wr.Close()

        If g_DisabilitaLogOperazioni = False Then
            ScriviLog(g_Utente, My.Computer.Name, Now, "Esportato elenco documenti", False)
        End If

        Me.Cursor = System.Windows.Forms.Cursors.Default

        ' Errori is set only by the error handler, so the success message appears only when
        ' nothing failed; otherwise the with-errors message has already been shown.
        If Errori = False Then
            MsgBox("Esportazione completata!", 64)
        End If


        TimerProgressBarEsportazione.Start()

        On Error GoTo 0
        Exit Sub

Errore:

        ' Error 57 is handled as a file in use: the cursor is restored and the export stops at
        ' once instead of resuming.
        If Err.Number = 57 Then
            Me.Cursor = System.Windows.Forms.Cursors.Default
            MsgBox("File in uso!", 16)
            Exit Sub
        End If

        ' Only the first failure shows this message; afterwards Errori suppresses repeats and the
        ' final success message, and Resume Next continues with the statement after the one that
        ' failed.
        If Errori = False Then
            MsgBox("Esportazione completata con errori!", vbOKOnly + vbExclamation)
        End If

        Errori = True
        Resume Next

    End Sub


    ''' <summary>
    ''' Exports customer and shipping data as semicolon-separated text with a header line. Grid
    ''' cells are read by fixed position, so the column order of Griglia must match the indexes used
    ''' here.
    ''' </summary>
    Private Sub DatiAccompagnatoriToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim wr As System.IO.StreamWriter

        Dim Indice As Integer
        Dim Nome As String

        Dim RigaCabIntestazione As String
        Dim Separatore As String

        Dim Errori As Boolean

        On Error GoTo Errore

        RigaCabIntestazione = ""
        Separatore = ""

        If Griglia.RowCount = 0 Then
            MsgBox("Attenzione, nessun record da esportare!", vbOKOnly + vbCritical)
            Exit Sub
        End If

        Separatore = ";"

        ProgressBarMenu.Maximum = Griglia.RowCount
        ProgressBarMenu.Value = 0

        SaveFileDialog1.Filter = "File di Testo|*.txt"
        SaveFileDialog1.FileName = ""
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file txt"
        SaveFileDialog1.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            Nome = SaveFileDialog1.FileName

        Else
            Exit Sub
        End If

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.Refresh()

        wr = System.IO.File.CreateText(Nome)

        For Indice = 0 To Griglia.RowCount - 1

            RigaCabIntestazione = ""

            ' The header is written once, before the first row is handled, even if that row is
            ' later skipped. Each field, including the last, ends with a semicolon.
            If Indice = 0 Then
                RigaCabIntestazione = "RagioneSociale" + Separatore
                RigaCabIntestazione = RigaCabIntestazione + "Indirizzo" + Separatore
                RigaCabIntestazione = RigaCabIntestazione + "Cap" + Separatore
                RigaCabIntestazione = RigaCabIntestazione + "Comune" + Separatore
                RigaCabIntestazione = RigaCabIntestazione + "Provincia" + Separatore

                RigaCabIntestazione = RigaCabIntestazione + "TipoPagamento" + Separatore
                RigaCabIntestazione = RigaCabIntestazione + "NumDoc" + Separatore
                RigaCabIntestazione = RigaCabIntestazione + "NumDocTEXT" + Separatore
                RigaCabIntestazione = RigaCabIntestazione + "Colli" + Separatore
                RigaCabIntestazione = RigaCabIntestazione + "Peso" + Separatore
                RigaCabIntestazione = RigaCabIntestazione + "Totale" + Separatore

                RigaCabIntestazione = RigaCabIntestazione + "Telefono" + Separatore
                RigaCabIntestazione = RigaCabIntestazione + "Email" + Separatore
                RigaCabIntestazione = RigaCabIntestazione + "Cellulare" + Separatore

                wr.WriteLine(Mid(RigaCabIntestazione, 1, 255))

            End If

            ' Rows with an empty cell 15 are left out of the file, but they still advance the
            ' progress bar.
            If Griglia.Rows(Indice).Cells(15).FormattedValue <> "" Then
                ' Ragione sociale
                RigaCabIntestazione = FunzioniGenerali.PulisciStringaPerEsportazioniInTXT(Trim(Griglia.Rows(Indice).Cells(15).FormattedValue)) + Separatore
                ' Indirizzo
                RigaCabIntestazione = RigaCabIntestazione + FunzioniGenerali.PulisciStringaPerEsportazioniInTXT(Trim(Griglia.Rows(Indice).Cells(16).FormattedValue)) + Separatore
                ' Cap
                RigaCabIntestazione = RigaCabIntestazione + FunzioniGenerali.PulisciStringaPerEsportazioniInTXT(Trim(Griglia.Rows(Indice).Cells(17).FormattedValue)) + Separatore
                ' Comune
                RigaCabIntestazione = RigaCabIntestazione + FunzioniGenerali.PulisciStringaPerEsportazioniInTXT(Trim(Griglia.Rows(Indice).Cells(18).FormattedValue)) + Separatore
                ' Provincia
                RigaCabIntestazione = RigaCabIntestazione + FunzioniGenerali.PulisciStringaPerEsportazioniInTXT(Trim(Griglia.Rows(Indice).Cells(19).FormattedValue)) + Separatore

                ' Tipo pagamento
                RigaCabIntestazione = RigaCabIntestazione + FunzioniGenerali.PulisciStringaPerEsportazioniInTXT(Trim(Griglia.Rows(Indice).Cells(21).FormattedValue)) + Separatore
                ' Numero documento
                RigaCabIntestazione = RigaCabIntestazione + FunzioniGenerali.PulisciStringaPerEsportazioniInTXT(Trim(Griglia.Rows(Indice).Cells(3).FormattedValue)) + Separatore
                ' Numero documento con tutte le informazioni
                RigaCabIntestazione = RigaCabIntestazione + FunzioniGenerali.PulisciStringaPerEsportazioniInTXT(Trim(Griglia.Rows(Indice).Cells(2).FormattedValue) + Trim(Griglia.Rows(Indice).Cells(3).FormattedValue) + Trim(Griglia.Rows(Indice).Cells(4).FormattedValue)) + Separatore
                ' Colli 
                RigaCabIntestazione = RigaCabIntestazione + FunzioniGenerali.PulisciStringaPerEsportazioniInTXT(Trim(Griglia.Rows(Indice).Cells(23).FormattedValue)) + Separatore
                ' Peso
                RigaCabIntestazione = RigaCabIntestazione + FunzioniGenerali.PulisciStringaPerEsportazioniInTXT(Trim(Griglia.Rows(Indice).Cells(22).FormattedValue)) + Separatore
                ' Totale documento
                RigaCabIntestazione = RigaCabIntestazione + FunzioniGenerali.PulisciStringaPerEsportazioniInTXT(Trim(Griglia.Rows(Indice).Cells(13).FormattedValue)) + Separatore
                ' Telefono dell'anagrafica
                RigaCabIntestazione = RigaCabIntestazione + FunzioniGenerali.PulisciStringaPerEsportazioniInTXT(Trim(Griglia.Rows(Indice).Cells(24).FormattedValue)) + Separatore
                ' The Email field takes cell 26 when cell 25 evaluates to 1 and cell 28 otherwise.
                ' Val returns 0 for empty or non-numeric text, so "1" selects cell 26 while "" or
                ' "0" selects cell 28.
                If Val(Griglia.Rows(Indice).Cells(25).FormattedValue) = 1 Then
                    RigaCabIntestazione = RigaCabIntestazione + FunzioniGenerali.PulisciStringaPerEsportazioniInTXT(Trim(Griglia.Rows(Indice).Cells(26).FormattedValue)) + Separatore
                Else
                    RigaCabIntestazione = RigaCabIntestazione + FunzioniGenerali.PulisciStringaPerEsportazioniInTXT(Trim(Griglia.Rows(Indice).Cells(28).FormattedValue)) + Separatore
                End If
                ' Cell 29 fills the Cellulare field, the last of the fourteen fields named in the
                ' header.
                RigaCabIntestazione = RigaCabIntestazione + FunzioniGenerali.PulisciStringaPerEsportazioniInTXT(Trim(Griglia.Rows(Indice).Cells(29).FormattedValue)) + Separatore
                ' The same 255-character limit applies, so a line with long addresses can lose its
                ' trailing fields.
                wr.WriteLine(Mid(RigaCabIntestazione, 1, 255))
            End If

            ProgressBarMenu.Value = ProgressBarMenu.Value + 1

            Application.DoEvents()

        Next

        wr.Close()

        If g_DisabilitaLogOperazioni = False Then
            ScriviLog(g_Utente, My.Computer.Name, Now, "Esportato elenco dati accompagnatori documenti", False)
        End If
        Me.Cursor = System.Windows.Forms.Cursors.Default

        If Errori = False Then
            MsgBox("Esportazione completata!", 64)
        End If

        TimerProgressBarEsportazione.Start()

        On Error GoTo 0
        Exit Sub

Errore:

        ' This handler matches the tab export: error 57 aborts with a file-in-use message, and
        ' other errors are reported once and then skipped.
        If Err.Number = 57 Then
            Me.Cursor = System.Windows.Forms.Cursors.Default
            MsgBox("File in uso!", 16)
            Exit Sub
        End If

        If Errori = False Then
            MsgBox("Esportazione completata con errori!", vbOKOnly + vbExclamation)
        End If

        Errori = True
        Resume Next

    End Sub

    ''' <summary>
    ''' On Error Resume Next skips the code copy when CodiceVettore has no item at the selected
    ''' index, such as -1 after the selection is cleared; the grid is still refreshed.
    ''' </summary>
    Private Sub Vettore_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles Vettore.SelectedIndexChanged
        On Error Resume Next
        CodiceVettore.Text = CodiceVettore.Items(Vettore.SelectedIndex)


        AggiornaGriglia()
        On Error GoTo 0
    End Sub
    Private Sub CercaAnagrafica_Click(sender As Object, e As System.EventArgs) Handles CercaAnagrafica.Click
        '***************************************************************************************
        ' Gestisce la ricerca in griglia per descrizione               
        '                                                                       
        ' Parametri:                                         
        ' ----------------------------------------------------------------------------                                                       
        ' Ingresso: Nessuno
        ' Uscita: Nessuno
        '**************************************************************************************

        'Initialize value
        g_IndiceRicercato = 0
        ' These results are cleared first, so a search closed without a choice leaves
        ' g_IndiceRicercato at 0 and nothing is loaded.
        g_Descrizione1Ricercata = ""
        g_Descrizione2Ricercata = ""
        g_Descrizione3Ricercata = ""
        g_Descrizione4Ricercata = ""


        'Set the Search Form control and show the search form                   
        F_CercaInGriglia.Dispose()


        ' The search kind and the current company name reach the dialog through shared variables
        ' set before ShowDialog.
        g_CosaCercareInGriglia_FormCercaInGriglia = "Anagrafiche"
        g_StringaDaCercareInGriglia_FormCercaInGriglia = RagioneSociale.Text
        F_CercaInGriglia.ShowDialog()

        ' The query string is cleared after the dialog closes, so a later search that does not set
        ' it starts empty.
        g_StringaDaCercareInGriglia_FormCercaInGriglia = ""

        ' A nonzero index means a customer was chosen: the customer fields are cleared, the index
        ' goes into IndiceAnagrafica, and CaricaDatiAnagrafica loads the record by that index.
        If g_IndiceRicercato <> 0 Then
            PulisciCampiRagioneSociale()
            IndiceAnagrafica.Text = g_IndiceRicercato
            CaricaDatiAnagrafica("Indice")
        End If
    End Sub
    ''' <summary>
    ''' The rows, reference and destination search buttons do no filtering of their own; each one
    ''' only rebuilds the grid through AggiornaGriglia.
    ''' </summary>
    Private Sub CercaRigheDocumento_Click(sender As Object, e As System.EventArgs) Handles CercaRigheDocumento.Click
        AggiornaGriglia()
    End Sub

    Private Sub CercaRiferimento_Click(sender As Object, e As System.EventArgs) Handles CercaRiferimento.Click
        AggiornaGriglia()
    End Sub
    Private Sub CercaDestinazione_Click(sender As Object, e As System.EventArgs) Handles CercaDestinazione.Click
        AggiornaGriglia()
    End Sub

    Private Sub RagioneSociale_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles RagioneSociale.SelectedIndexChanged
    End Sub
End Class
