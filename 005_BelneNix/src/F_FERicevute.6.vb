' Handles clicks on the second grid of received electronic invoices, where the clicked column
' picks the action: show the Id, open a remote PDF, reset the document to "new" in the database,
' or fetch the unwrapped invoice file and open it in the import form or the detail form. Every
' action reads the Id from column 1 of the current row. Any runtime error jumps to one handler
' that restores the cursor and shows the message. The remaining handlers toggle or bulk-set the
' checkbox column 14 in either grid and keep the two grids from both showing a selection.
Imports MySql.Data.MySqlClient
Imports System.Xml

Partial Public Class F_FERicevute
    Inherits System.Windows.Forms.Form

    Private Sub Griglia2_Click(sender As Object, e As EventArgs) Handles Griglia2.Click

        On Error GoTo errori

        Dim MyComm42 As New MySqlCommand
        Dim NomeFileDaEliminareDaXML As String
        ' The timestamp is only to the second, so two clicks within the same second reuse the
        ' name, and WriteAllBytes then overwrites the earlier file.
        Dim NomeFileTemp As String = "XMLTemp-" + Format(Now(), "ddMMyyyyHHmmss") + ".xml"
        Dim PercorsoFile As String
        ' The XML document variable is named IO, so file calls in this method spell out the full
        ' System.IO prefix.
        Dim IO As Xml.XmlDocument
        Dim Contenutoxml As String

        ' Stops when nothing is selected or the grid has at most one column, because every branch
        ' below reads Cells(1).
        If Griglia2.SelectedRows.Count = 0 Or Griglia2.ColumnCount <= 1 Then Exit Sub

        ' Runs before any column check, so the stylesheet refresh also happens for clicks that
        ' trigger no action.
        AggiornaCSSPerVisualizzazioneXML(g_CartellaCondivisaFileTemporanei, "Tutti")

        If Griglia2.CurrentCellAddress.X = 0 Then
            MsgBox("ID SdI: " & Griglia2.Rows(Griglia2.CurrentRow.Index).Cells(1).FormattedValue, vbInformation + vbOKOnly)
        End If


        If Griglia2.CurrentCellAddress.X = 11 Then
            Me.Cursor = Cursors.WaitCursor
            ' Opens the address with the shell's default handler, built from the configured VAT
            ' number passed through CriptaPartitaIvaFE and the row Id, with the "ORI-PDF" suffix.
            Process.Start("https://www.fatturab2b.it/pdfxml/R/" & CriptaPartitaIvaFE(g_PartitaIvaInseritaInConfigurazioni) & "/" & Griglia2.Rows(Griglia2.CurrentRow.Index).Cells(1).FormattedValue & "/ORI-PDF")
            Me.Cursor = Cursors.Default
        End If


        If Griglia2.CurrentCellAddress.X = 12 Then
            Me.Cursor = Cursors.WaitCursor
            ' Rows marked "+ Documenti" in column 7 are refused here and must be printed from
            ' column 11.
            If Griglia2.Rows(Griglia2.CurrentRow.Index).Cells(7).FormattedValue = "+ Documenti" Then
                MsgBox("Il presente documento è composto da più documenti, pertanto è necessario utilizzare la stampa ""Originale"".", vbExclamation + vbOKOnly)
                Me.Cursor = Cursors.Default
                Exit Sub
            Else
                Process.Start("https://www.fatturab2b.it/pdfxml/R/" & CriptaPartitaIvaFE(g_PartitaIvaInseritaInConfigurazioni) & "/" & Griglia2.Rows(Griglia2.CurrentRow.Index).Cells(1).FormattedValue & "/AS-PDF")
                Me.Cursor = Cursors.Default
            End If
        End If


        If Griglia2.CurrentCellAddress.X = 13 Then
            If MsgBox("Impostare come ""Nuovo"" il documento selezionato?", vbQuestion + vbYesNo) = vbYes Then
                Me.Cursor = Cursors.WaitCursor
                ' Resetting to "new" means deleting the stored row for this Id, with the Id bound
                ' as a parameter.
                g_Comando = "DELETE From TabellaFattureElettroniche Where IdSdi = @IdSdi"
                MyComm42.CommandText = g_Comando
                MyComm42.Connection = ConnessioneDB
                MyComm42.Parameters.AddWithValue("@IdSdi", ConvertiInStringa(Griglia2.Rows(Griglia2.CurrentRow.Index).Cells(1).FormattedValue))
                MyComm42.ExecuteNonQuery()
                MyComm42.Dispose()
                Me.Cursor = Cursors.Default
                ' The log entry is written only when logging is not disabled.
                If g_DisabilitaLogOperazioni = False Then ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Fattura elettronica " & ConvertiInStringa(Griglia2.Rows(Griglia2.CurrentRow.Index).Cells(1).FormattedValue) & " impostata come ""Nuova""", False)
                ' Rebuilds the grids in this order and then clears both selections, so no stale
                ' row stays highlighted after the deletion.
                DimensionaGriglia()
                AggiornaGrigliaTemp2()
                CompilaGriglia()
                Griglia.ClearSelection()
                Griglia2.ClearSelection()
                ModificataLetturaDiAlmenoUnaFattura = True
            End If
        End If


        If Griglia2.CurrentCellAddress.X = 15 Then

            Me.Cursor = Cursors.WaitCursor
            ' Drops the last four characters of the file name in column 10. A name shorter than
            ' four characters makes Mid raise an error, which reaches the error handler.
            NomeFileDaEliminareDaXML = Mid(Griglia2.Rows(Griglia2.CurrentRow.Index).Cells(10).FormattedValue, 1, Len(Griglia2.Rows(Griglia2.CurrentRow.Index).Cells(10).FormattedValue) - 4)
            ' Mid takes the last four characters of the trimmed name. If column 10 holds "F1.xml"
            ' plus four more characters, the trimmed name is "F1.xml" and gets no extension. If it
            ' holds "F1.xml", the trimmed name is "F1" and ".xml" is appended.
            If Mid(NomeFileDaEliminareDaXML, NomeFileDaEliminareDaXML.Length - 3, 4) <> ".xml" Then
                If System.IO.File.Exists(g_CartellaCondivisaFileTemporanei & "\" & NomeFileDaEliminareDaXML & ".xml") = True Then
                    System.IO.File.Delete(g_CartellaCondivisaFileTemporanei & "\" & NomeFileDaEliminareDaXML & ".xml")
                End If
                ' CLng raises an error for a non-numeric Id, so nothing is written in that case.
                System.IO.File.WriteAllBytes(g_CartellaCondivisaFileTemporanei & "\" & NomeFileDaEliminareDaXML & ".xml", FatturaPassivaPA1.GetFatturaDisinbustata(g_CodiceClientezalvoVo, System.Text.Encoding.ASCII.GetBytes(g_PasswordCifratazalvoVo), "", CLng(Griglia2.Rows(Griglia2.CurrentRow.Index).Cells(1).FormattedValue), True).FileFattura)
                PercorsoFile = g_CartellaCondivisaFileTemporanei & "\" & NomeFileDaEliminareDaXML & ".xml"
            Else
                If System.IO.File.Exists(g_CartellaCondivisaFileTemporanei & "\" & NomeFileDaEliminareDaXML) = True Then
                    System.IO.File.Delete(g_CartellaCondivisaFileTemporanei & "\" & NomeFileDaEliminareDaXML)
                End If
                System.IO.File.WriteAllBytes(g_CartellaCondivisaFileTemporanei & "\" & NomeFileDaEliminareDaXML, FatturaPassivaPA1.GetFatturaDisinbustata(g_CodiceClientezalvoVo, System.Text.Encoding.ASCII.GetBytes(g_PasswordCifratazalvoVo), "", CLng(Griglia2.Rows(Griglia2.CurrentRow.Index).Cells(1).FormattedValue), True).FileFattura)
                PercorsoFile = g_CartellaCondivisaFileTemporanei & "\" & NomeFileDaEliminareDaXML
            End If
            ' Disposing the default form instance makes the next reference create a fresh form, so
            ' no values from an earlier use remain.
            F_ImportazioneDocumentiXML.Dispose()
            ' DateValue parses the text of column 0 and raises an error if it is not a date.
            F_ImportazioneDocumentiXML.DataRicezione.Text = DateValue(Griglia2.Rows(Griglia2.CurrentRow.Index).Cells(0).FormattedValue)
            F_ImportazioneDocumentiXML.Formato.Text = Griglia2.Rows(Griglia2.CurrentRow.Index).Cells(3).FormattedValue
            F_ImportazioneDocumentiXML.SelezionaFile.Enabled = False
            F_ImportazioneDocumentiXML.LabelCopriPercorsoFile.Visible = True
            F_ImportazioneDocumentiXML.LabelNomeFile.Visible = False
            F_ImportazioneDocumentiXML.PercorsoFile.Text = PercorsoFile
            F_ImportazioneDocumentiXML.LabelCopriPercorsoFile.Text = Trim(System.IO.Path.GetFileNameWithoutExtension(PercorsoFile))
            ' Setting the text colour to the background colour hides the full path, while the
            ' covering label shows only the file name without its extension.
            F_ImportazioneDocumentiXML.PercorsoFile.ForeColor = F_ImportazioneDocumentiXML.PercorsoFile.BackColor
            F_ImportazioneDocumentiXML.AggiornaTreeview()
            Me.Cursor = Cursors.Default
            ' Opened modally after AggiornaTreeview, so the tree is filled before the user sees
            ' it.
            F_ImportazioneDocumentiXML.ShowDialog()

        End If

        If Griglia2.CurrentCellAddress.X = 16 Then
            ' Visualizzazione dettaglio fattura
            Me.Cursor = Cursors.WaitCursor
            F_FEDettaglio.Dispose()

            ' The raw invoice bytes go first to the timestamped temporary file so they can be
            ' parsed as XML before being saved under the invoice's own name.
            System.IO.File.WriteAllBytes(g_CartellaCondivisaFileTemporanei & "\" & NomeFileTemp, FatturaPassivaPA1.GetFatturaDisinbustata(g_CodiceClientezalvoVo, System.Text.Encoding.ASCII.GetBytes(g_PasswordCifratazalvoVo), "", CLng(Griglia2.Rows(Griglia2.CurrentRow.Index).Cells(1).FormattedValue), True).FileFattura)

            NomeFileDaEliminareDaXML = Mid(Griglia2.Rows(Griglia2.CurrentRow.Index).Cells(10).FormattedValue, 1, Len(Griglia2.Rows(Griglia2.CurrentRow.Index).Cells(10).FormattedValue) - 4)

            IO = New XmlDocument()
            ' With the resolver set to Nothing, Load does not fetch external DTDs or entities
            ' referenced by the file.
            IO.XmlResolver = Nothing
            IO.Load(g_CartellaCondivisaFileTemporanei & "\" & NomeFileTemp)
            Contenutoxml = IO.InnerXml

            ' Only the cleaned text is written to the final file that the detail form reads.
            Contenutoxml = PulisciTestoFatturaXML(Contenutoxml)

            If Mid(NomeFileDaEliminareDaXML, NomeFileDaEliminareDaXML.Length - 3, 4) <> ".xml" Then
                System.IO.File.WriteAllText(g_CartellaCondivisaFileTemporanei & "\" & NomeFileDaEliminareDaXML & ".xml", Contenutoxml)
                ' The detail form receives the path only when the write actually produced the
                ' file.
                If System.IO.File.Exists(g_CartellaCondivisaFileTemporanei & "\" & NomeFileDaEliminareDaXML & ".xml") = True Then
                    F_FEDettaglio.FileXMLSelezionato.Text = g_CartellaCondivisaFileTemporanei & "\" & NomeFileDaEliminareDaXML & ".xml"
                End If


            Else
                System.IO.File.WriteAllText(g_CartellaCondivisaFileTemporanei & "\" & NomeFileDaEliminareDaXML, Contenutoxml)

                If System.IO.File.Exists(g_CartellaCondivisaFileTemporanei & "\" & NomeFileDaEliminareDaXML) = True Then
                    F_FEDettaglio.FileXMLSelezionato.Text = g_CartellaCondivisaFileTemporanei & "\" & NomeFileDaEliminareDaXML
                End If


            End If
            F_FEDettaglio.AggiornaTreeview()
            ' Runs after the file path and tree are set, before the form is shown modally.
            F_FEDettaglio.ControllaPresenzaAllegato()
            F_FEDettaglio.ShowDialog()
            Me.Cursor = Cursors.Default

        End If

        On Error GoTo 0

        Exit Sub
errori:
        Me.Cursor = Cursors.Default
        ' Errors whose text contains "non trovato in S3" get an extra hint to download the
        ' document from the tax drawer; all other errors get a critical message.
        If Err.Description.Contains("non trovato in S3") = True Then
            MsgBox("Errore " + CStr(Err.Number) + ": " + Err.Description + vbNewLine + vbNewLine + "Si consiglia di scaricare il documento dal proprio cassetto fiscale.", vbExclamation + vbOKOnly)
        Else
            MsgBox("Errore " + CStr(Err.Number) + ": " + Err.Description, vbCritical + vbOKOnly)
        End If
    End Sub

    Private Sub Griglia2_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Griglia2.CellContentClick

        ' Errors are ignored, so a click with no current cell does nothing.
        On Error Resume Next

        ' Column 14 is a checkbox. Its value is flipped by hand, and the selection is cleared so
        ' the row does not stay highlighted.
        If Griglia2.CurrentCell.ColumnIndex = 14 Then
            If Griglia2.CurrentCell.Value = False Then
                Griglia2.CurrentCell.Value = True
            Else
                Griglia2.CurrentCell.Value = False
            End If
            Griglia2.ClearSelection()
        End If

        On Error GoTo 0

    End Sub

    Private Sub Griglia2_SelectionChanged(sender As Object, e As EventArgs) Handles Griglia2.SelectionChanged
        ' Clearing the first grid's selection keeps only one of the two grids showing a selected
        ' row.
        Griglia.ClearSelection()
    End Sub


    Private Sub SelezionaTutte_Click(sender As Object, e As EventArgs) Handles SelezionaTutte.Click
        ' Marks the checkbox column 14 of every row in the first grid. An empty grid makes the
        ' loop run zero times.
        For X As Integer = 0 To Griglia.RowCount - 1
            Griglia.Rows(X).Cells(14).Value = True
        Next
    End Sub

    Private Sub DeselezionaTutte_Click(sender As Object, e As EventArgs) Handles DeselezionaTutte.Click
        ' Clears column 14 on every row of the first grid.
        For X As Integer = 0 To Griglia.RowCount - 1
            Griglia.Rows(X).Cells(14).Value = False
        Next
    End Sub

    Private Sub SelezionaTutte2_Click(sender As Object, e As EventArgs) Handles SelezionaTutte2.Click
        ' Marks column 14 on every row of the second grid.
        For X As Integer = 0 To Griglia2.RowCount - 1
            Griglia2.Rows(X).Cells(14).Value = True
        Next
    End Sub

    Private Sub DeselezionaTutte2_Click(sender As Object, e As EventArgs) Handles DeselezionaTutte2.Click
        ' Clears column 14 on every row of the second grid.
        For X As Integer = 0 To Griglia2.RowCount - 1
            Griglia2.Rows(X).Cells(14).Value = False
        Next
    End Sub


End Class
