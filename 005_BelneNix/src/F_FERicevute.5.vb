' Handles mouse, keyboard and click events on the two received-invoice grids, Griglia and
' Griglia2, of the F_FERicevute form. Clicks on Griglia dispatch on the current column: they show
' the SdI identifier, open PDF views, mark a document archived in TabellaFattureElettroniche, or
' write the invoice XML to the shared temporary folder and open an import or detail form. Column 1
' of the clicked row carries the identifier that every action uses. While CompressioneFileIncorso
' is True, cursor changes are skipped, so a cursor set elsewhere stays in place. Any error in the
' click handler is routed to one message box that also resets the cursor.
Imports System.IO
Imports System.Xml
Imports System.Text
Imports System.Security.Cryptography.X509Certificates
Imports System.Net.Mail
Imports System.Security.Cryptography.Xml
Imports System.Security.Cryptography
Imports System.Xml.Serialization
Imports MySql.Data.MySqlClient
Imports BelneNix.ClasseDocumento
Imports BelneNix.ClassiIntegrazioni

Partial Public Class F_FERicevute
    Inherits System.Windows.Forms.Form

    Private Sub Griglia_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Griglia.KeyPress
        ' Asc returns 27 for the Escape character, which equals the Keys.Escape value, so only
        ' Escape clears the selection.
        Select Case Asc(e.KeyChar)
            Case Keys.Escape
                Griglia.ClearSelection()
        End Select
    End Sub

    Private Sub Griglia_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles Griglia.CellMouseLeave
        ' This returns before touching the cursor, so a cursor set by other code on the form
        ' survives while the flag is True.
        If CompressioneFileIncorso = True Then Exit Sub
        Cursor = Cursors.Default
    End Sub


    Private Sub Griglia_CellMouseMove(sender As Object, e As DataGridViewCellMouseEventArgs) Handles Griglia.CellMouseMove
        If CompressioneFileIncorso = True Then Exit Sub
        ' Columns 0 and 11 to 16 are the ones Griglia_Click or Griglia_CellContentClick act on, so
        ' only they show a hand. Other columns keep whatever cursor was last set until
        ' CellMouseLeave resets it.
        If (e.ColumnIndex = 0) Or (e.ColumnIndex = 11) Or (e.ColumnIndex = 12) Or (e.ColumnIndex = 13) Or (e.ColumnIndex = 14) Or (e.ColumnIndex = 15) Or (e.ColumnIndex = 16) Then
            Cursor = Cursors.Hand
        End If
    End Sub


    Private Sub Griglia_Click(sender As Object, e As EventArgs) Handles Griglia.Click

        ' Any failure below, from the service call, file I/O or the database, jumps to L0.
        On Error GoTo L0
        Dim BF As MySqlCommand = New MySqlCommand
        Dim OriginaleConEstensioni As String
        Dim NomeFileTemp As String
        Dim ContenutoFileXML As String
        ' The name is stamped to the second and is only used by the column 16 branch. Two clicks
        ' within the same second produce the same name.
        NomeFileTemp = "XMLTemp-" + Format(Now, "ddMMyyyyHHmmss") + ".xml"

        ' Without a selected row, or while the grid holds only a placeholder column, there is no
        ' row to act on.
        If (Griglia.SelectedRows.Count = 0) Or (Griglia.ColumnCount <= 1) Then
            Exit Sub
        End If

        Call FunzioniGenerali.AggiornaCSSPerVisualizzazioneXML(DichiarazioniGenerali.g_CartellaCondivisaFileTemporanei, "Tutti")

        ' The Ifs are checked in sequence, but each compares one column index, so at most one
        ' branch runs per click.
        If Griglia.CurrentCellAddress.X = 0 Then
            MsgBox("ID SdI: " & Griglia.Rows(Griglia.CurrentRow.Index).Cells(1).FormattedValue, MsgBoxStyle.Information)
        End If


        If Griglia.CurrentCellAddress.X = 11 Then
            Cursor = Cursors.WaitCursor


            Process.Start("https://www.fatturab2b.it/pdfxml/R/" & CriptaPartitaIvaFE(g_PartitaIvaInseritaInConfigurazioni) & "/" & Griglia.Rows(Griglia.CurrentRow.Index).Cells(1).FormattedValue & "/ORI-PDF")

            Cursor = Cursors.Default
        End If


        If Griglia.CurrentCellAddress.X = 12 Then
            Cursor = Cursors.WaitCursor

            ' When column 7 reads "+ Documenti", this view is refused and the user is sent to the
            ' "Originale" print of column 11 instead.
            If Griglia.Rows(Griglia.CurrentRow.Index).Cells(7).FormattedValue = "+ Documenti" Then
                MsgBox("Il presente documento è composto da più documenti, pertanto è necessario utilizzare la stampa ""Originale"".", MsgBoxStyle.Exclamation)
                Cursor = Cursors.Default
                Exit Sub
            End If

            Process.Start("https://www.fatturab2b.it/pdfxml/R/" & CriptaPartitaIvaFE(g_PartitaIvaInseritaInConfigurazioni) & "/" & Griglia.Rows(Griglia.CurrentRow.Index).Cells(1).FormattedValue & "/AS-PDF")

            Cursor = Cursors.Default
        End If

        If Griglia.CurrentCellAddress.X = 13 Then
            ' On Yes, a new row with status 'Archiviato' is inserted. The identifier is bound as a
            ' parameter, but the status is a literal in the SQL text.
            If MsgBox("Impostare come ""Archiviato"" il documento selezionato?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                Cursor = Cursors.WaitCursor
                DichiarazioniGenerali.g_Comando = "INSERT INTO TabellaFattureElettroniche (IdSdi, Stato) "
                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando + "VALUES ("
                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando + "@IdSdi,"
                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando + "'" & "Archiviato" & "'"
                DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando + ")"
                BF.CommandText = DichiarazioniGenerali.g_Comando
                BF.Parameters.AddWithValue("@IdSdi", CStr(Griglia.Rows(Griglia.CurrentRow.Index).Cells(1).FormattedValue))
                BF.Connection = DichiarazioniGenerali.ConnessioneDB
                BF.ExecuteNonQuery()
                BF.Dispose()
                Cursor = Cursors.Default
                If DichiarazioniGenerali.g_DisabilitaLogOperazioni = False Then
                    ' The log entry is skipped when operation logging is disabled globally.
                    Call ScriviLog(g_Utente, My.Computer.Name, Now, "Fattura elettronica " & ConvertiInStringa(Griglia.Rows(Griglia.CurrentRow.Index).Cells(1).FormattedValue) & " impostata come ""Archiviata""", False)
                End If
                ' After the insert, the grids are resized, rebuilt and refilled, and both
                ' selections are cleared. ModificataLetturaDiAlmenoUnaFattura records that at
                ' least one invoice changed while the form was open.
                Call DimensionaGriglia()
                Call AggiornaGrigliaTemp2()
                Call CompilaGriglia()
                Griglia.ClearSelection()
                Griglia2.ClearSelection()
                ModificataLetturaDiAlmenoUnaFattura = True
            End If
        End If


        If Griglia.CurrentCellAddress.X = 15 Then
            Cursor = Cursors.WaitCursor

            ' This drops the last four characters of the column 10 file name. For example,
            ' "ABC.xml.p7m" gives "ABC.xml" and "ABC.xml" gives "ABC".
            OriginaleConEstensioni = Mid(Griglia.Rows(Griglia.CurrentRow.Index).Cells(10).FormattedValue, 1, Len(Griglia.Rows(Griglia.CurrentRow.Index).Cells(10).FormattedValue) - 4)

            ' Mid starting at Length - 3 returns the last four characters. "ABC" does not end in
            ' ".xml", so ".xml" is appended, giving "ABC.xml". "ABC.xml" already does and is kept
            ' as it is.
            If Mid(OriginaleConEstensioni, OriginaleConEstensioni.Length - 3, 4) <> ".xml" Then
                If File.Exists(DichiarazioniGenerali.g_CartellaCondivisaFileTemporanei + "\" & OriginaleConEstensioni & ".xml") Then
                    File.Delete(DichiarazioniGenerali.g_CartellaCondivisaFileTemporanei + "\" & OriginaleConEstensioni & ".xml")
                End If
                ' Any existing file with the same name was deleted first, then replaced with the
                ' FileFattura bytes returned for the row's identifier. OriginaleConEstensioni then
                ' becomes the full path.
                File.WriteAllBytes(DichiarazioniGenerali.g_CartellaCondivisaFileTemporanei + "\" & OriginaleConEstensioni & ".xml", FatturaPassivaPA1.GetFatturaDisinbustata(DichiarazioniGenerali.g_CodiceClientezalvoVo, System.Text.Encoding.ASCII.GetBytes(DichiarazioniGenerali.g_PasswordCifratazalvoVo), "", Griglia.Rows(Griglia.CurrentRow.Index).Cells(1).FormattedValue, True).FileFattura)
                OriginaleConEstensioni = DichiarazioniGenerali.g_CartellaCondivisaFileTemporanei + "\" & OriginaleConEstensioni & ".xml"
            Else
                If File.Exists(DichiarazioniGenerali.g_CartellaCondivisaFileTemporanei + "\" & OriginaleConEstensioni) Then
                    File.Delete(DichiarazioniGenerali.g_CartellaCondivisaFileTemporanei + "\" & OriginaleConEstensioni)
                End If
                File.WriteAllBytes(DichiarazioniGenerali.g_CartellaCondivisaFileTemporanei + "\" & OriginaleConEstensioni, FatturaPassivaPA1.GetFatturaDisinbustata(DichiarazioniGenerali.g_CodiceClientezalvoVo, System.Text.Encoding.ASCII.GetBytes(DichiarazioniGenerali.g_PasswordCifratazalvoVo), "", Griglia.Rows(Griglia.CurrentRow.Index).Cells(1).FormattedValue, True).FileFattura)
                OriginaleConEstensioni = DichiarazioniGenerali.g_CartellaCondivisaFileTemporanei + "\" & OriginaleConEstensioni
            End If
            ' Disposing the default form instance means the next reference creates a fresh one, so
            ' no values from a previous use carry over.
            F_ImportazioneDocumentiXML.Dispose()
            ' Column 0 holds the reception date as text, and DateValue parses it into a date.
            F_ImportazioneDocumentiXML.DataRicezione.Text = DateValue(Griglia.Rows(Griglia.CurrentRow.Index).Cells(0).FormattedValue)
            F_ImportazioneDocumentiXML.Formato.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(3).FormattedValue
            F_ImportazioneDocumentiXML.SelezionaFile.Enabled = False
            F_ImportazioneDocumentiXML.LabelCopriPercorsoFile.Visible = True
            F_ImportazioneDocumentiXML.LabelNomeFile.Visible = False
            F_ImportazioneDocumentiXML.PercorsoFile.Text = OriginaleConEstensioni
            F_ImportazioneDocumentiXML.LabelCopriPercorsoFile.Text = Trim(System.IO.Path.GetFileNameWithoutExtension(OriginaleConEstensioni))
            ' Drawing the path in the background colour hides it, while LabelCopriPercorsoFile
            ' shows only the bare file name. The full path still stays in PercorsoFile.Text for
            ' the import form.
            F_ImportazioneDocumentiXML.PercorsoFile.ForeColor = F_ImportazioneDocumentiXML.PercorsoFile.BackColor
            F_ImportazioneDocumentiXML.AggiornaTreeview()
            Cursor = Cursors.Default
            F_ImportazioneDocumentiXML.ShowDialog()
        End If


        If Griglia.CurrentCellAddress.X = 16 Then
            Cursor = Cursors.WaitCursor

            F_FEDettaglio.Dispose()
            ' The raw bytes first go to the timestamped temporary file, so they can be loaded and
            ' rewritten under the invoice's own name below.
            File.WriteAllBytes(DichiarazioniGenerali.g_CartellaCondivisaFileTemporanei + "\" & NomeFileTemp, FatturaPassivaPA1.GetFatturaDisinbustata(DichiarazioniGenerali.g_CodiceClientezalvoVo, System.Text.Encoding.ASCII.GetBytes(DichiarazioniGenerali.g_PasswordCifratazalvoVo), "", Griglia.Rows(Griglia.CurrentRow.Index).Cells(1).FormattedValue, True).FileFattura)
            OriginaleConEstensioni = Mid(Griglia.Rows(Griglia.CurrentRow.Index).Cells(10).FormattedValue, 1, Len(Griglia.Rows(Griglia.CurrentRow.Index).Cells(10).FormattedValue) - 4)

            ' Loading through XmlDocument and reading InnerXml turns the bytes into a single XML
            ' string. That string is then passed to PulisciTestoFatturaXML before the final write.
            Dim d As XmlDocument = New XmlDocument()
            d.Load(DichiarazioniGenerali.g_CartellaCondivisaFileTemporanei + "\" & NomeFileTemp)
            ContenutoFileXML = d.InnerXml

            ContenutoFileXML = FunzioniGenerali.PulisciTestoFatturaXML(ContenutoFileXML)
            ' This uses the same ".xml" suffix rule as the column 15 branch. The path is passed to
            ' F_FEDettaglio only if the write actually produced the file.
            If Mid(OriginaleConEstensioni, OriginaleConEstensioni.Length - 3, 4) <> ".xml" Then
                File.WriteAllText(DichiarazioniGenerali.g_CartellaCondivisaFileTemporanei + "\" & OriginaleConEstensioni & ".xml", ContenutoFileXML)
                If File.Exists(DichiarazioniGenerali.g_CartellaCondivisaFileTemporanei + "\" & OriginaleConEstensioni & ".xml") Then
                    F_FEDettaglio.FileXMLSelezionato.Text = DichiarazioniGenerali.g_CartellaCondivisaFileTemporanei + "\" & OriginaleConEstensioni & ".xml"
                End If
            Else
                File.WriteAllText(DichiarazioniGenerali.g_CartellaCondivisaFileTemporanei + "\" & OriginaleConEstensioni, ContenutoFileXML)
                If File.Exists(DichiarazioniGenerali.g_CartellaCondivisaFileTemporanei + "\" & OriginaleConEstensioni) Then
                    F_FEDettaglio.FileXMLSelezionato.Text = DichiarazioniGenerali.g_CartellaCondivisaFileTemporanei + "\" & OriginaleConEstensioni
                End If
            End If

            ' The tree view and attachment check run before ShowDialog, so the detail form opens
            ' already filled.
            F_FEDettaglio.AggiornaTreeview()
            F_FEDettaglio.ControllaPresenzaAllegato()
            F_FEDettaglio.ShowDialog()
            Cursor = Cursors.Default
        End If

        ' Error handling is turned off and the sub exits, so the L0 block runs only after an
        ' error.
        On Error GoTo 0
        Exit Sub

L0:
        Cursor = Cursors.Default
        ' When the service reports that the document was not found, the user is advised to
        ' download it from their tax drawer instead.
        If Err.Description.Contains("non trovato in S3") = True Then
            MsgBox("Errore " & Err.Number & ": " & Err.Description & vbNewLine & vbNewLine & "Si consiglia di scaricare il documento dal proprio cassetto fiscale.", MsgBoxStyle.Exclamation)
        Else
            MsgBox("Errore " & Err.Number & ": " & Err.Description, MsgBoxStyle.Critical)
        End If

    End Sub


    Private Sub Griglia_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Griglia.CellContentClick
        ' Errors while reading or toggling the cell are ignored silently.
        On Error Resume Next
        If Griglia.CurrentCell.ColumnIndex() = 14 Then
            ' This flips the checkbox value in column 14 directly, then clears the selection so
            ' the row does not stay highlighted.
            If Griglia.CurrentCell.Value = False Then
                Griglia.CurrentCell.Value = True
            Else
                Griglia.CurrentCell.Value = False
            End If
            Griglia.ClearSelection()
        End If
        On Error GoTo 0
    End Sub


    Private Sub Griglia_SelectionChanged(sender As Object, e As EventArgs) Handles Griglia.SelectionChanged
        ' Selecting in Griglia clears Griglia2, so at most one of the two grids shows a selection.
        Griglia2.ClearSelection()
    End Sub


    Private Sub Griglia2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Griglia2.KeyPress
        ' Escape clears Griglia2 in the same way as Griglia_KeyPress.
        Select Case Asc(e.KeyChar)
            Case Keys.Escape
                Griglia2.ClearSelection()
        End Select
    End Sub


    Private Sub Griglia2_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles Griglia2.CellMouseLeave
        If CompressioneFileIncorso = True Then Exit Sub
        Cursor = Cursors.Default
    End Sub


    Private Sub Griglia2_CellMouseMove(sender As Object, e As DataGridViewCellMouseEventArgs) Handles Griglia2.CellMouseMove
        If CompressioneFileIncorso = True Then Exit Sub
        ' This uses the same column set as Griglia_CellMouseMove, so both grids show a hand on the
        ' same columns.
        If (e.ColumnIndex = 0) Or (e.ColumnIndex = 11) Or (e.ColumnIndex = 12) Or (e.ColumnIndex = 13) Or (e.ColumnIndex = 14) Or (e.ColumnIndex = 15) Or (e.ColumnIndex = 16) Then
            Cursor = Cursors.Hand
        End If
    End Sub


End Class
