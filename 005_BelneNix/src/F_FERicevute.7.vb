' Exports the rows ticked in two invoice grids into a user-chosen zip file. For each ticked row of
' Griglia, then of Griglia2, it fetches the invoice through FatturaPassivaPA1 and writes it into
' g_PercorsoCartellaZip. Unsigned exports get an XSL stylesheet reference added, and optionally
' the first outcome file is written beside them. Errors 5 and 53 are logged per row by a handler,
' and the run goes on, while any other error ends the export. After both loops the folder is
' compressed, the rows may be archived, the export is logged, and a timer later resets the
' progress bar.
Imports System.IO
Imports System.Xml

Partial Public Class F_FERicevute
    Inherits System.Windows.Forms.Form

    Private Sub EsportaInZip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EsportaInZip.Click
        ' The timestamp is kept to the second, and this one temporary file is overwritten for
        ' every row that is exported unsigned.
        Dim NomeFileTemporaneoXML As String = "XMLTemp-" & Format(Now, "ddMMyyyyHHmmss") & ".xml"
        Dim ListaFatturETemp As String = ""
        Dim i As Integer = 0
        Dim ContenutoFileXML As String
        Dim j As Integer
        Dim PosizionePuntoElenco As Integer
        Dim ContaFattureNonEsportate As Integer = 0
        Dim PercorsoFileDaEsportare As String
        Dim NomeFileDaEsportare As String
        Dim XMLString As String
        Dim FoglioXSL As String
        Dim FattureSemplificateTrovate As Boolean = False
        Dim PercorsoFileZip As String
        Dim m_xmld As XmlDocument
        Dim m_xmld2 As XmlDocument
        Dim PrimaStringaAmmessaNodoEsito As Integer
        Dim FatturaDisinbustata As Boolean = False
        Dim FileIncoerente As Boolean

        ' `And` does not short-circuit here, so both grids are always checked; the export stops
        ' only when both are empty.
        If Griglia.RowCount = 0 And Griglia2.RowCount = 0 Then
            MsgBox("Nessun documento in elenco da esportare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' DefaultButton2 makes No the default, so pressing Enter cancels the export.
        If MsgBox("Esportare i documenti selezionati in un file zip?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.No Then
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor

        ' The flag stays True until one of the exit paths below sets it back to False: a cancelled
        ' save, the normal end, or an unexpected error.
        Me.CompressioneFileIncorso = True

        Dim EsportatiFattureAttive As Boolean = False
        Dim ContaFattureEsportate As Integer = 0

        ProgressBarMenu.Maximum = GrigliaTemp.RowCount
        ProgressBarMenu.Value = 0

        'Rimozione file  precedentemente creati nella cartella temporanea
        If Not System.IO.Directory.Exists(g_PercorsoCartellaZip) Then
            System.IO.Directory.CreateDirectory(g_PercorsoCartellaZip)
        End If
        ' The folder is emptied first, so the zip holds only the files written in this run.
        CancellaContenutoCartella(g_PercorsoCartellaZip)


        For i = 0 To Griglia.RowCount - 1
            FileIncoerente = False
            ' The handler is set again on each pass, and the second loop later switches to
            ' gestore2. This lets the handler read `i` and label the failed row from the right
            ' grid.
            On Error GoTo gestore
            ' Column 14 is the selection checkbox. Rows that are not ticked are skipped, but they
            ' still advance the progress bar.
            If Griglia.Rows(i).Cells(14).Value = True Then
                GrigliaEsiti.DataSource = Nothing
                GrigliaEsiti.RowCount = 0
                GrigliaEsiti.CurrentCell = Nothing
                GrigliaEsiti.ColumnCount = 0
                GrigliaEsiti.Refresh()
                ' This records only the last ticked row processed. Any ticked row in Griglia2
                ' later sets it to False, which stops the archiving step at the end.
                FatturaDisinbustata = True

                If EsportaFatturaFirmata.Checked = False Then
                    Dim Cont As Integer
                    ' The password is passed as its ASCII bytes. If this call fails with error 5
                    ' or 53, gestore sets FileIncoerente and Resume Next lands on the test below,
                    ' so the rest of the row is skipped.
                    System.IO.File.WriteAllBytes(g_CartellaCondivisaFileTemporanei & "\" & NomeFileTemporaneoXML, FatturaPassivaPA1.GetFatturaDisinbustata(g_CodiceClientezalvoVo, System.Text.Encoding.ASCII.GetBytes(g_PasswordCifratazalvoVo), "", Griglia.Rows(i).Cells(1).FormattedValue, True).FileFattura)
                    If FileIncoerente = False Then
                        If DataRicezioneInNomeFile.Checked = True And IsDateCris(Griglia.Rows(i).Cells(0).FormattedValue) = True Then
                            ' Dropping the last four characters of column 10 removes the outer
                            ' extension. For example, "IT01_X.xml.p7m" becomes "IT01_X.xml", with
                            ' the cleaned receipt date from column 0 as a prefix.
                            NomeFileDaEsportare = PulisciData(Griglia.Rows(i).Cells(0).FormattedValue) & "_" & Path.GetFileName(Mid(Griglia.Rows(i).Cells(10).FormattedValue, 1, Len(Griglia.Rows(i).Cells(10).FormattedValue) - 4))
                        Else
                            NomeFileDaEsportare = Path.GetFileName(Mid(Griglia.Rows(i).Cells(10).FormattedValue, 1, Len(Griglia.Rows(i).Cells(10).FormattedValue) - 4))
                        End If

                        m_xmld = New XmlDocument()
                        ' With no resolver, Load does not fetch external resources referenced by
                        ' the document.
                        m_xmld.XmlResolver = Nothing

                        m_xmld.Load(g_CartellaCondivisaFileTemporanei & "\" & NomeFileTemporaneoXML)
                        XMLString = m_xmld.InnerXml

                        FoglioXSL = ""

                        ' The scan stops at the first '>'. When InnerXml begins with an XML
                        ' declaration, that '>' closes it, so the stylesheet instruction goes just
                        ' before the root element.
                        For j = 1 To Len(XMLString)
                            If Mid(XMLString, j, 1) = ">" Then
                                ' Column 3 holds the format code, compared in upper case. For any
                                ' other code FoglioXSL stays empty, and the instruction is still
                                ' written with an empty href.
                                Select Case UCase(Griglia.Rows(i).Cells(3).FormattedValue)
                                    Case "FPA12"
                                        FoglioXSL = "fatturaPA_v1_2_1.xsl"
                                    Case "FPR12"
                                        FoglioXSL = "fatturaordinaria_v1_2_1.xsl"
                                    Case "SDI11"
                                        FoglioXSL = "fatturaPA_v1_1.xsl"
                                    Case "FSM10"
                                        FoglioXSL = "FSM_10.xsl"
                                        FattureSemplificateTrovate = True
                                End Select
                                XMLString = Mid(XMLString, 1, j) & "<?xml-stylesheet type='text/xsl' href='" & FoglioXSL & "'?>" & Mid(XMLString, j + 1)
                                Exit For
                            End If
                        Next j

                        ' This takes the last four characters of the name. "IT01_X.xml" is written
                        ' as it is, while "IT01_X" gets ".xml" added, so the file always ends up
                        ' as .xml.
                        If Mid(NomeFileDaEsportare, NomeFileDaEsportare.Length - 3, 4) <> ".xml" Then
                            System.IO.File.WriteAllText(g_PercorsoCartellaZip & NomeFileDaEsportare & ".xml", XMLString)
                        Else
                            System.IO.File.WriteAllText(g_PercorsoCartellaZip & NomeFileDaEsportare, XMLString)
                        End If

                        If Me.EsportaMetaDati.Checked = True Then
                            ' Only row 0 of the bound outcome list is used. Its column 17 gives
                            ' the output file name, and its column 14 picks the outcome that
                            ' GetEsito returns.
                            GrigliaEsiti.DataSource = FatturaPassivaPA1.GetFattura(g_CodiceClientezalvoVo, System.Text.Encoding.ASCII.GetBytes(g_PasswordCifratazalvoVo), "", Griglia.Rows(i).Cells(1).FormattedValue, True).DatiFattura.ListaEsitiFattura
                            System.IO.File.WriteAllBytes(g_PercorsoCartellaZip & Path.GetFileName(CStr(GrigliaEsiti.Rows(0).Cells(17).FormattedValue)), FatturaPassivaPA1.GetEsito(g_CodiceClientezalvoVo, System.Text.Encoding.ASCII.GetBytes(g_PasswordCifratazalvoVo), "", Griglia.Rows(i).Cells(1).FormattedValue, True, GrigliaEsiti.Rows(0).Cells(14).FormattedValue))
                        End If
                    End If

                Else
                    ' Signed export writes the bytes from GetFattura unchanged, named after the
                    ' trimmed column 10. It adds no stylesheet and does not touch the temporary
                    ' file.
                    If DataRicezioneInNomeFile.Checked = True And IsDateCris(Griglia.Rows(i).Cells(0).FormattedValue) = True Then
                        System.IO.File.WriteAllBytes(g_PercorsoCartellaZip & "\" & PulisciData(Griglia.Rows(i).Cells(0).FormattedValue) & "_" & Path.GetFileName(Trim(Griglia.Rows(i).Cells(10).FormattedValue)), FatturaPassivaPA1.GetFattura(g_CodiceClientezalvoVo, System.Text.Encoding.ASCII.GetBytes(g_PasswordCifratazalvoVo), "", Griglia.Rows(i).Cells(1).FormattedValue, True).FileFattura)
                    Else
                        System.IO.File.WriteAllBytes(g_PercorsoCartellaZip & "\" & Path.GetFileName(Trim(Griglia.Rows(i).Cells(10).FormattedValue)), FatturaPassivaPA1.GetFattura(g_CodiceClientezalvoVo, System.Text.Encoding.ASCII.GetBytes(g_PasswordCifratazalvoVo), "", Griglia.Rows(i).Cells(1).FormattedValue, True).FileFattura)
                    End If

                    If Me.EsportaMetaDati.Checked = True Then
                        GrigliaEsiti.DataSource = FatturaPassivaPA1.GetFattura(g_CodiceClientezalvoVo, System.Text.Encoding.ASCII.GetBytes(g_PasswordCifratazalvoVo), "", Griglia.Rows(i).Cells(1).FormattedValue, True).DatiFattura.ListaEsitiFattura
                        System.IO.File.WriteAllBytes(g_PercorsoCartellaZip & Path.GetFileName(CStr(GrigliaEsiti.Rows(0).Cells(17).FormattedValue)), FatturaPassivaPA1.GetEsito(g_CodiceClientezalvoVo, System.Text.Encoding.ASCII.GetBytes(g_PasswordCifratazalvoVo), "", Griglia.Rows(i).Cells(1).FormattedValue, True, GrigliaEsiti.Rows(0).Cells(14).FormattedValue))
                    End If

                End If

                EsportatiFattureAttive = True
                ' This counts rows, not successes: it grows even when the handler reported an
                ' error for this row.
                ContaFattureEsportate = ContaFattureEsportate + 1
            End If
            ProgressBarMenu.Value = ProgressBarMenu.Value + 1
            ' DoEvents lets the progress bar repaint during the long loop.
            System.Windows.Forms.Application.DoEvents()
        Next

        For i = 0 To Griglia2.RowCount - 1
            FileIncoerente = False
            On Error GoTo gestore2
            If Griglia2.Rows(i).Cells(14).Value = True Then
                ' GrigliaEsiti is cleared for every row so that row 0 can never carry outcome data
                ' from a previous invoice.
                GrigliaEsiti.DataSource = Nothing
                GrigliaEsiti.RowCount = 0
                GrigliaEsiti.CurrentCell = Nothing
                GrigliaEsiti.ColumnCount = 0
                GrigliaEsiti.Refresh()
                ' Rows from Griglia2 turn the flag off, so the final archiving step runs only when
                ' the last ticked row came from Griglia.
                FatturaDisinbustata = False

                If EsportaFatturaFirmata.Checked = False Then
                    Dim Cont As Integer
                    ' The same temporary file as in the first loop is reused. Errors here go to
                    ' gestore2, which lists the row from Griglia2.
                    System.IO.File.WriteAllBytes(g_CartellaCondivisaFileTemporanei & "\" & NomeFileTemporaneoXML, FatturaPassivaPA1.GetFatturaDisinbustata(g_CodiceClientezalvoVo, System.Text.Encoding.ASCII.GetBytes(g_PasswordCifratazalvoVo), "", Griglia2.Rows(i).Cells(1).FormattedValue, True).FileFattura)
                    If FileIncoerente = False Then
                        If DataRicezioneInNomeFile.Checked = True And IsDateCris(Griglia2.Rows(i).Cells(0).FormattedValue) = True Then
                            NomeFileDaEsportare = PulisciData(Griglia2.Rows(i).Cells(0).FormattedValue) & "_" & Path.GetFileName(Mid(Griglia2.Rows(i).Cells(10).FormattedValue, 1, Len(Griglia2.Rows(i).Cells(10).FormattedValue) - 4))
                        Else
                            NomeFileDaEsportare = Path.GetFileName(Mid(Griglia2.Rows(i).Cells(10).FormattedValue, 1, Len(Griglia2.Rows(i).Cells(10).FormattedValue) - 4))
                        End If

                        m_xmld2 = New XmlDocument()
                        m_xmld2.XmlResolver = Nothing

                        m_xmld2.Load(g_CartellaCondivisaFileTemporanei & "\" & NomeFileTemporaneoXML)
                        XMLString = m_xmld2.InnerXml

                        FoglioXSL = ""

                        ' The stylesheet is inserted the same way as in the first loop, after the
                        ' first '>'.
                        For j = 1 To Len(XMLString)
                            If Mid(XMLString, j, 1) = ">" Then
                                Select Case UCase(Griglia2.Rows(i).Cells(3).FormattedValue)
                                    Case "FPA12"
                                        FoglioXSL = "fatturaPA_v1_2_1.xsl"
                                    Case "FPR12"
                                        FoglioXSL = "fatturaordinaria_v1_2_1.xsl"
                                    Case "SDI11"
                                        FoglioXSL = "fatturaPA_v1_1.xsl"
                                    Case "FSM10"
                                        FoglioXSL = "FSM_10.xsl"
                                        FattureSemplificateTrovate = True
                                End Select
                                XMLString = Mid(XMLString, 1, j) & "<?xml-stylesheet type='text/xsl' href='" & FoglioXSL & "'?>" & Mid(XMLString, j + 1)
                                Exit For
                            End If
                        Next j

                        ' The ".xml" extension is added only when missing, as in the first loop.
                        If Mid(NomeFileDaEsportare, NomeFileDaEsportare.Length - 3, 4) <> ".xml" Then
                            System.IO.File.WriteAllText(g_PercorsoCartellaZip & NomeFileDaEsportare & ".xml", XMLString)
                        Else
                            System.IO.File.WriteAllText(g_PercorsoCartellaZip & NomeFileDaEsportare, XMLString)
                        End If

                        If Me.EsportaMetaDati.Checked = True Then
                            ' Again only the first outcome row is exported as metadata.
                            GrigliaEsiti.DataSource = FatturaPassivaPA1.GetFattura(g_CodiceClientezalvoVo, System.Text.Encoding.ASCII.GetBytes(g_PasswordCifratazalvoVo), "", Griglia2.Rows(i).Cells(1).FormattedValue, True).DatiFattura.ListaEsitiFattura
                            System.IO.File.WriteAllBytes(g_PercorsoCartellaZip & Path.GetFileName(CStr(GrigliaEsiti.Rows(0).Cells(17).FormattedValue)), FatturaPassivaPA1.GetEsito(g_CodiceClientezalvoVo, System.Text.Encoding.ASCII.GetBytes(g_PasswordCifratazalvoVo), "", Griglia2.Rows(i).Cells(1).FormattedValue, True, GrigliaEsiti.Rows(0).Cells(14).FormattedValue))
                        End If
                    End If
                Else
                    ' The signed branch mirrors the first loop, reading its values from Griglia2.
                    If DataRicezioneInNomeFile.Checked = True And IsDateCris(Griglia2.Rows(i).Cells(0).FormattedValue) = True Then
                        System.IO.File.WriteAllBytes(g_PercorsoCartellaZip & "\" & PulisciData(Griglia2.Rows(i).Cells(0).FormattedValue) & "_" & Path.GetFileName(Trim(Griglia2.Rows(i).Cells(10).FormattedValue)), FatturaPassivaPA1.GetFattura(g_CodiceClientezalvoVo, System.Text.Encoding.ASCII.GetBytes(g_PasswordCifratazalvoVo), "", Griglia2.Rows(i).Cells(1).FormattedValue, True).FileFattura)
                    Else
                        System.IO.File.WriteAllBytes(g_PercorsoCartellaZip & "\" & Path.GetFileName(Trim(Griglia2.Rows(i).Cells(10).FormattedValue)), FatturaPassivaPA1.GetFattura(g_CodiceClientezalvoVo, System.Text.Encoding.ASCII.GetBytes(g_PasswordCifratazalvoVo), "", Griglia2.Rows(i).Cells(1).FormattedValue, True).FileFattura)
                    End If

                    If Me.EsportaMetaDati.Checked = True Then
                        GrigliaEsiti.DataSource = FatturaPassivaPA1.GetFattura(g_CodiceClientezalvoVo, System.Text.Encoding.ASCII.GetBytes(g_PasswordCifratazalvoVo), "", Griglia2.Rows(i).Cells(1).FormattedValue, True).DatiFattura.ListaEsitiFattura
                        System.IO.File.WriteAllBytes(g_PercorsoCartellaZip & Path.GetFileName(CStr(GrigliaEsiti.Rows(0).Cells(17).FormattedValue)), FatturaPassivaPA1.GetEsito(g_CodiceClientezalvoVo, System.Text.Encoding.ASCII.GetBytes(g_PasswordCifratazalvoVo), "", Griglia2.Rows(i).Cells(1).FormattedValue, True, GrigliaEsiti.Rows(0).Cells(14).FormattedValue))
                    End If
                End If

                EsportatiFattureAttive = True
                ContaFattureEsportate = ContaFattureEsportate + 1
            End If
            ProgressBarMenu.Value = ProgressBarMenu.Value + 1
            System.Windows.Forms.Application.DoEvents()
        Next

        ' ContaFattureNonEsportate counts trapped errors, while ContaFattureEsportate counts every selected
        ' row, failed ones included. The zip is built only when the rows outnumber the errors.
        ' Example: 5 selected rows and 2 errors give 3 logged as exported.
        If EsportatiFattureAttive = True And ContaFattureEsportate > ContaFattureNonEsportate Then
            ' This runs on the export folder before compression. The "FatturaSemplificata" call is
            ' added only if some exported row had the FSM10 format.
            AggiornaCSSPerVisualizzazioneXML(g_PercorsoCartellaZip, "FatturaPR")
            If FattureSemplificateTrovate = True Then
                AggiornaCSSPerVisualizzazioneXML(g_PercorsoCartellaZip, "FatturaSemplificata")
            End If

            Me.SaveFileDialog1.Filter = "File Zip|*.zip"
            Me.SaveFileDialog1.FileName = "FE-Ricevute.zip"
            Me.SaveFileDialog1.Title = "Seleziona percorso salvataggio file zip"

            SaveFileDialog1.InitialDirectory = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop)

            ' Cancelling resets the flag, cursor and timer, then leaves without zipping, archiving
            ' or logging. The files stay in the folder until the next run empties it.
            If Me.SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                PercorsoFileZip = Me.SaveFileDialog1.FileName
            Else
                Me.CompressioneFileIncorso = False
                Cursor = Cursors.Default
                Me.TimerProgressBarEsportazione.Start()
                Exit Sub

            End If

            ' The global setting picks between the two compression routines; any value other than
            ' "Zip - DLL" uses Zip.
            If g_MetodoDiCompressioneFile = "Zip - DLL" Then
                ASZip(g_PercorsoCartellaZip, PercorsoFileZip)
            Else
                Zip(g_PercorsoCartellaZip, PercorsoFileZip)
            End If
        End If

        Me.CompressioneFileIncorso = False
        Cursor = Cursors.Default

        If EsportatiFattureAttive = False Then
            MsgBox("Nessuna fattura selezionata!", MsgBoxStyle.Critical)
        ElseIf ContaFattureEsportate > ContaFattureNonEsportate Then

            If FatturaDisinbustata = True Then
                ' Ticked rows are marked as archived only after a zip was offered. The call passes
                ' an empty string and the AcceptButton as its sender and event arguments.
                ImpostaComeArchiviate_Click("", Me.AcceptButton)
            End If

            If g_DisabilitaLogOperazioni = False Then
                ' Errors are taken from the row count, so 4 ticked rows with 1 error are logged as
                ' 3 exported.
                ScriviLog(g_Utente, My.Computer.Name, CStr(Now), "Esportazione FE ricevute in file ZIP (Fatture esportate: " & (ContaFattureEsportate - ContaFattureNonEsportate) & ")", False)
            End If

            ' The confirmation form appears only when no row failed.
            If ContaFattureNonEsportate = 0 Then F_MsgBox.Show()
        End If

        ' The failure list is shown whenever errors occurred, even when the zip was skipped
        ' because every row failed. Its entries are separated by vbLf plus vbCr.
        If (ContaFattureNonEsportate > 0) Then
            MsgBox("Si sono verificati degli errori in fase di esportazione per una o più fatture." + vbLf + vbCr + vbLf + vbCr +
            "Fatture non esportate:" + vbLf + vbCr + vbLf + vbCr +
            ListaFatturETemp, MsgBoxStyle.Critical)
        End If

        Me.TimerProgressBarEsportazione.Start()

        ' Error trapping is turned off and the sub exits before the labels, so a normal run never
        ' enters the handlers.
        On Error GoTo 0
        Exit Sub
gestore:
        ' Errors 5 and 53 are treated as a fault in one row: it is counted, its date and sender
        ' (column 6) are added to the list, and Resume Next goes on from the statement after the
        ' one that failed.
        If Err.Number = 5 Or Err.Number = 53 Then
            FileIncoerente = True
            ContaFattureNonEsportate = ContaFattureNonEsportate + 1
            If ListaFatturETemp <> "" Then
                ListaFatturETemp = ListaFatturETemp + vbLf + vbCr & Griglia.Rows(i).Cells(0).FormattedValue & " - Mittente: " & Griglia.Rows(i).Cells(6).FormattedValue
            Else
                ListaFatturETemp = Griglia.Rows(i).Cells(0).FormattedValue & " - Mittente: " & Griglia.Rows(i).Cells(6).FormattedValue
            End If
            Resume Next
        End If
        ' Any other error ends the whole export with its description; the folder is not zipped and
        ' nothing is archived or logged.
        Me.CompressioneFileIncorso = False
        Cursor = Cursors.Default
        Me.TimerProgressBarEsportazione.Start()
        MsgBox(Err.Description, MsgBoxStyle.Critical)
        Exit Sub
gestore2:
        ' This is the same per-row handling as gestore, reading the row label from Griglia2.
        If Err.Number = 5 Or Err.Number = 53 Then
            FileIncoerente = True
            ContaFattureNonEsportate = ContaFattureNonEsportate + 1
            If ListaFatturETemp <> "" Then
                ListaFatturETemp = ListaFatturETemp + vbLf + vbCr & Griglia2.Rows(i).Cells(0).FormattedValue & " - Mittente: " & Griglia2.Rows(i).Cells(6).FormattedValue
            Else
                ListaFatturETemp = Griglia2.Rows(i).Cells(0).FormattedValue & " - Mittente: " & Griglia2.Rows(i).Cells(6).FormattedValue
            End If
            Resume Next
        End If
        ' Unexpected errors in the second loop end the export the same way as in the first.
        Me.CompressioneFileIncorso = False
        Cursor = Cursors.Default
        Me.TimerProgressBarEsportazione.Start()
        MsgBox(Err.Description, MsgBoxStyle.Critical)
    End Sub

    ''' <summary>
    ''' The timer is started on every exit path after the export began, so the bar stays at its last
    ''' value until the first tick resets it to 0 and stops the timer.
    ''' </summary>
    Private Sub TimerProgressBarEsportazione_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerProgressBarEsportazione.Tick
        ProgressBarMenu.Value = 0
        Me.TimerProgressBarEsportazione.Stop()
        Me.TimerProgressBarEsportazione.Enabled = False
    End Sub

    ''' <summary>
    ''' This shortens text longer than LunghezzaTaglio and adds " ...". For example, ("abcdef", 3)
    ''' gives "abc ...", while a string of exactly 3 characters comes back unchanged. A Nothing
    ''' string throws on .Length.
    ''' </summary>
    Public Function StringaTagliata(Stringa As String, LunghezzaTaglio As Integer) As String
        If Stringa.Length > LunghezzaTaglio Then
            StringaTagliata = Mid(Stringa, 1, LunghezzaTaglio) + " ..."
        Else
            StringaTagliata = Stringa
        End If
    End Function

End Class
