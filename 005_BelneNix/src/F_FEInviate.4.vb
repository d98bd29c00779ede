' Drives a form that filters a grid of electronic invoices and exports the selected ones to a zip
' file. The month, format, date-kind, outcome and search controls all end in a call to
' AggiornaGriglia, which reloads the grid. The outcome checkboxes first pass through
' SincronizzaCheckEsiti, guided by the CliccatoSuTuttiEsiti flag that each MouseDown sets and
' SincronizzaCheckEsiti resets. EsportaInZip_Click walks the rows whose column 12 is ticked and
' fetches each invoice, and optionally its outcome, through LanvaNix_Hub1. It writes them into the
' g_PercorsoCartellaZip staging folder and then compresses that folder to a path the user chooses.
Partial Class F_FEInviate
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns the chosen Italian month name plus Anno into a dd/MM/yyyy range in Dal and Al, then
    ''' reloads the grid. It returns early when Anno is empty or NonFareSelectedIndexChanged is set,
    ''' so other code can change Mese without a reload. Example: Mese "Aprile" and Anno "2023" give
    ''' Dal "01/04/2023" and Al "30/04/2023".
    ''' </summary>
    Private Sub Mese_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mese.SelectedIndexChanged
        If Anno.Text = "" Or NonFareSelectedIndexChanged = True Then Exit Sub
        Select Case Mese.Text
            Case "Gennaio"
                Dal.Text = "01/01/" & Anno.Text
                Al.Text = "31/01/" & Anno.Text
            Case "Febbraio"
                Dal.Text = "01/02/" & Anno.Text
                ' February's last day comes from GiorniMese(2, Anno) rather than a fixed number;
                ' it is the only month computed that way.
                Al.Text = CStr(GiorniMese(2, Anno.Text)) & "/02/" & Anno.Text
            Case "Marzo"
                Dal.Text = "01/03/" & Anno.Text
                Al.Text = "31/03/" & Anno.Text
            Case "Aprile"
                Dal.Text = "01/04/" & Anno.Text
                Al.Text = "30/04/" & Anno.Text
            Case "Maggio"
                Dal.Text = "01/05/" & Anno.Text
                Al.Text = "31/05/" & Anno.Text
            Case "Giugno"
                Dal.Text = "01/06/" & Anno.Text
                Al.Text = "30/06/" & Anno.Text
            Case "Luglio"
                Dal.Text = "01/07/" & Anno.Text
                Al.Text = "31/07/" & Anno.Text
            Case "Agosto"
                Dal.Text = "01/08/" & Anno.Text
                Al.Text = "31/08/" & Anno.Text
            Case "Settembre"
                Dal.Text = "01/09/" & Anno.Text
                Al.Text = "30/09/" & Anno.Text
            Case "Ottobre"
                Dal.Text = "01/10/" & Anno.Text
                Al.Text = "31/10/" & Anno.Text
            Case "Novembre"
                Dal.Text = "01/11/" & Anno.Text
                Al.Text = "30/11/" & Anno.Text
            Case "Dicembre"
                Dal.Text = "01/12/" & Anno.Text
                Al.Text = "31/12/" & Anno.Text
            ' An empty month selects the whole year: Anno "2023" yields 01/01/2023 to 31/12/2023.
            Case ""
                If Anno.Text <> "" Then
                    Dal.Text = "01/01/" & Anno.Text
                    Al.Text = "31/12/" & Anno.Text
                Else
                    Dal.Text = ""
                    Al.Text = ""
                End If
        End Select
        ' Reached for every listed month and for the empty one; a Mese text matching no case
        ' leaves Dal and Al unchanged but still reloads.
        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' Bolds whichever date option, DataInvio or DataFattura, is checked and sets the other to
    ''' regular; if neither is checked, both fonts stay as they are. New Font objects are built from
    ''' the current name and size, so only the style changes.
    ''' </summary>
    Public Sub AggiornaSituazioneCheckData()
        If DataInvio.Checked = True Then
            DataInvio.Font = New System.Drawing.Font(DataInvio.Font.Name, DataInvio.Font.Size, System.Drawing.FontStyle.Bold)
            DataFattura.Font = New System.Drawing.Font(DataFattura.Font.Name, DataFattura.Font.Size, System.Drawing.FontStyle.Regular)
        End If
        If DataFattura.Checked = True Then
            DataInvio.Font = New System.Drawing.Font(DataInvio.Font.Name, DataInvio.Font.Size, System.Drawing.FontStyle.Regular)
            DataFattura.Font = New System.Drawing.Font(DataFattura.Font.Name, DataFattura.Font.Size, System.Drawing.FontStyle.Bold)
        End If
    End Sub

    ''' <summary>
    ''' Ticks the column 12 checkbox on every grid row; that column is what EsportaInZip_Click reads
    ''' to decide which rows to export.
    ''' </summary>
    Private Sub SelezionaTutte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelezionaTutte.Click
        Dim Indice As Integer
        For Indice = 0 To Griglia.RowCount - 1
            Griglia.Rows(Indice).Cells(12).Value = True
        Next
    End Sub

    ''' <summary>
    ''' Clears column 12 on every row, so a following export finds nothing selected and shows the
    ''' no-selection message.
    ''' </summary>
    Private Sub DeselezionaTutte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeselezionaTutte.Click
        Dim Indice As Integer
        For Indice = 0 To Griglia.RowCount - 1
            Griglia.Rows(Indice).Cells(12).Value = False
        Next
    End Sub

    ''' <summary>
    ''' Each ticked row is saved in the staging folder either as the signed file or as XML with a
    ''' stylesheet reference, optionally with its outcome file, and the folder is then compressed.
    ''' The handler at VerificaErrore decides, error by error, whether only the current row is
    ''' skipped or the whole export stops.
    ''' </summary>
    Private Sub EsportaInZip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EsportaInZip.Click
        Dim Elemento As com.welretec.FileInvoice = New com.welretec.FileInvoice
        Dim FileOutcome As com.welretec.FileOutcome = New com.welretec.FileOutcome
        Dim Indice As Integer
        Dim i As Integer
        Dim TestoXML As String
        Dim FoglioXSL As String
        Dim XMLEsito As String
        ' Built once per run from the current time with the pattern XMLTemp-ddMMyyyyHHmmss.xml, so
        ' every row reuses and overwrites the same temporary file.
        Dim NomeFileXml As String = "XMLTemp-" & Format(Now, "ddMMyyyyHHmmss") & ".xml"
        Dim Conta As Integer
        Dim FatturaSaltata As Boolean
        Dim FattureDaEsportare As Boolean
        Dim FatturePA As Boolean
        Dim FatturePR As Boolean
        Dim FattureSemplificate As Boolean = False
        Dim ContaFattureNonEsportate As Integer = 0
        Dim FattureNonEsportate As String = ""
        Dim NomeZipFile As String
        Dim PercorsoFileZip As String
        XMLEsito = ""
        FatturePA = False
        FatturePR = False
        If Griglia.RowCount = 0 Then
            MsgBox("Nessun documento in elenco da esportare!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The default button is No, so pressing Enter cancels the export.
        If MsgBox("Esportare i file XML dei documenti selezionati in un file zip?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.No Then Exit Sub
        Cursor = Cursors.WaitCursor
        ' CompressioneFileIncorso stays True for the whole run and is set back to False on every
        ' exit after this point: cancel, normal end and the fatal-error branch.
        CompressioneFileIncorso = True
        FattureDaEsportare = False
        Conta = 0
        ProgressBarMenu.Maximum = GrigliaTemp.RowCount
        ProgressBarMenu.Value = 0
        If System.IO.Directory.Exists(g_PercorsoCartellaZip) = False Then
            System.IO.Directory.CreateDirectory(g_PercorsoCartellaZip)
        End If
        ' The folder is emptied before any row is written because the whole folder is compressed
        ' later, and the _1 to _10 suffix checks look at files already present.
        CancellaContenutoCartella(g_PercorsoCartellaZip)
        For Indice = 0 To Griglia.RowCount - 1
            FatturaSaltata = False
            ' Re-armed on each row; after a handled error, Resume Next continues with the
            ' statement after the one that failed, within the same row.
            On Error GoTo VerificaErrore
            ' Only rows with column 12 ticked are exported; unticked rows just advance the
            ' progress bar.
            If Griglia.Rows(Indice).Cells(12).Value = True Then
                Elemento.IdInvoice = Griglia.Rows(Indice).Cells(0).FormattedValue
                ' ExtractionP7M is the opposite of EsportaFatturaFirmata. The unsigned branch
                ' below parses the returned bytes as XML, while the signed branch stores them
                ' under the .p7m file name from column 15.
                If EsportaFatturaFirmata.Checked = True Then Elemento.ExtractionP7M = False Else Elemento.ExtractionP7M = True
                If EsportaFatturaFirmata.Checked = False Then
                    ' If this write raises error 5 or 53, the handler sets FatturaSaltata and
                    ' resumes at the next statement, so the check below skips XML processing for
                    ' this row.
                    System.IO.File.WriteAllBytes(g_CartellaCondivisaFileTemporanei & "\" & NomeFileXml, LanvaNix_Hub1.GetFileElectronicInvoice(Autentificazione, Elemento).File)
                    If FatturaSaltata = False Then
                        Dim Doc As New System.Xml.XmlDocument
                        ' With no resolver, Load does not fetch external DTDs or entities
                        ' referenced by the downloaded document.
                        Doc.XmlResolver = Nothing
                        ' Column 15 holds the file name. Dropping one extension turns "F1.xml.p7m"
                        ' into "F1.xml" and "F1.xml" into "F1", which is why the test below checks
                        ' for a remaining ".xml".
                        NomeZipFile = System.IO.Path.GetFileNameWithoutExtension(Griglia.Rows(Indice).Cells(15).FormattedValue)
                        Doc.Load(g_CartellaCondivisaFileTemporanei & "\" & NomeFileXml)
                        TestoXML = Doc.InnerXml
                        FoglioXSL = ""
                        ' Scans for the first ">" and inserts an xml-stylesheet processing
                        ' instruction right after it, so text that starts with an XML declaration
                        ' gets the instruction after that declaration. The sheet follows the
                        ' format in column 4; a format outside the four cases leaves href empty.
                        For i = 1 To Len(TestoXML)
                            If Mid(TestoXML, i, 1) = ">" Then
                                Select Case UCase(Griglia.Rows(Indice).Cells(4).FormattedValue)
                                    Case "FPA12"
                                        FoglioXSL = "fatturaPA_v1_2_1.xsl"
                                    Case "FPR12"
                                        FoglioXSL = "fatturaordinaria_v1_2_1.xsl"
                                    Case "SDI11"
                                        FoglioXSL = "fatturaPA_v1_1.xsl"
                                    Case "FSM10"
                                        FoglioXSL = "FSM_10.xsl"
                                        ' FattureSemplificate later triggers the extra
                                        ' AggiornaCSSPerVisualizzazioneXML call for this kind.
                                        FattureSemplificate = True
                                End Select
                                TestoXML = Mid(TestoXML, 1, i) & "<?xml-stylesheet type='text/xsl' href='" & FoglioXSL & "'?>" & Mid(TestoXML, i + 1)
                                Exit For
                            End If
                        Next
                        ' Mid is 1-based, so starting at Length-3 takes the last four characters:
                        ' for "F1.xml" (length 6) it reads from position 3 and gets ".xml".
                        If Mid(NomeZipFile, NomeZipFile.Length - 3, 4) <> ".xml" Then
                            ' A clashing name gets a _1 to _10 suffix; if all ten also exist, this
                            ' row's file is not written.
                            If Not System.IO.File.Exists(g_PercorsoCartellaZip & NomeZipFile & ".xml") Then
                                System.IO.File.WriteAllText(g_PercorsoCartellaZip & NomeZipFile & ".xml", TestoXML)
                            Else
                                For i = 1 To 10
                                    If Not System.IO.File.Exists(g_PercorsoCartellaZip & NomeZipFile & "_" & i & ".xml") Then
                                        System.IO.File.WriteAllText(g_PercorsoCartellaZip & NomeZipFile & "_" & i & ".xml", TestoXML)
                                        Exit For
                                    End If
                                Next
                            End If
                            ' The outcome file is named after the invoice: "F1" gives
                            ' "F1_Esito.xml".
                            XMLEsito = NomeZipFile & "_Esito.xml"
                        Else
                            If Not System.IO.File.Exists(g_PercorsoCartellaZip & NomeZipFile) Then
                                System.IO.File.WriteAllText(g_PercorsoCartellaZip & NomeZipFile, TestoXML)
                            Else
                                For i = 1 To 10
                                    If Not System.IO.File.Exists(g_PercorsoCartellaZip & Mid(NomeZipFile, 1, Len(NomeZipFile) - 4) & "_" & i & ".xml") Then
                                        System.IO.File.WriteAllText(g_PercorsoCartellaZip & Mid(NomeZipFile, 1, Len(NomeZipFile) - 4) & "_" & i & ".xml", TestoXML)
                                        Exit For
                                    End If
                                Next
                            End If
                            ' Strips the four-character ".xml" before adding the suffix: "F1.xml"
                            ' gives "F1_1.xml" on a clash and "F1_Esito.xml" for the outcome.
                            XMLEsito = Mid(NomeZipFile, 1, Len(NomeZipFile) - 4) & "_Esito.xml"
                        End If
                    End If
                Else
                    ' The signed file keeps its full name, including both extensions.
                    NomeZipFile = System.IO.Path.GetFileName(Griglia.Rows(Indice).Cells(15).FormattedValue)
                    If Not System.IO.File.Exists(g_PercorsoCartellaZip & NomeZipFile) Then
                        System.IO.File.WriteAllBytes(g_PercorsoCartellaZip & "\" & NomeZipFile, LanvaNix_Hub1.GetFileElectronicInvoice(Autentificazione, Elemento).File)
                    Else
                        For i = 1 To 10
                            ' Len - 8 removes ".xml.p7m", so "F1.xml.p7m" becomes "F1_1.xml.p7m"
                            ' on a clash and "F1_Esito.xml" for the outcome.
                            If Not System.IO.File.Exists(g_PercorsoCartellaZip & Mid(NomeZipFile, 1, Len(NomeZipFile) - 8) & "_" & i & ".xml.p7m") Then
                                System.IO.File.WriteAllBytes(g_PercorsoCartellaZip & Mid(NomeZipFile, 1, Len(NomeZipFile) - 8) & "_" & i & ".xml.p7m", LanvaNix_Hub1.GetFileElectronicInvoice(Autentificazione, Elemento).File)
                                Exit For
                            End If
                        Next
                    End If
                    XMLEsito = Mid(NomeZipFile, 1, Len(NomeZipFile) - 8) & "_Esito.xml"
                End If
                ' The outcome is fetched only when EsportaFileEsito is ticked and column 9 holds
                ' an outcome id; it is written under the XMLEsito name set above for this row.
                If EsportaFileEsito.Checked = True And Griglia.Rows(Indice).Cells(9).FormattedValue <> "" Then
                    FileOutcome.IdOutcome = Griglia.Rows(Indice).Cells(9).FormattedValue
                    System.IO.File.WriteAllBytes(g_PercorsoCartellaZip & "\" & XMLEsito, LanvaNix_Hub1.GetFileElectronicInvoiceOutcome(Autentificazione, FileOutcome).File)
                End If
                FattureDaEsportare = True
                ' Only formats beginning with "FPA" count as PA; every other format, including
                ' SDI11 and FSM10, sets FatturePR.
                If Mid(Griglia.Rows(Indice).Cells(4).FormattedValue, 1, 3) = "FPA" Then FatturePA = True Else FatturePR = True
                ' Conta counts every selected row, including rows that raised a handled error.
                ' Conta - ContaFattureNonEsportate is therefore the number logged as exported.
                Conta = Conta + 1
            End If
            ' Advanced for every row, ticked or not; DoEvents keeps the form repainting during the
            ' loop.
            ProgressBarMenu.Value = ProgressBarMenu.Value + 1
            Application.DoEvents()
        Next Indice
        ' Compresses only when at least one row was ticked and not every ticked row failed.
        If FattureDaEsportare = True And Conta > ContaFattureNonEsportate Then
            If EsportaFatturaFirmata.Checked = False Then
                ' Each kind of document present gets its own AggiornaCSSPerVisualizzazioneXML call
                ' on the staging folder; signed exports skip this because their files carry no
                ' stylesheet reference.
                If FatturePA = True Then AggiornaCSSPerVisualizzazioneXML(g_PercorsoCartellaZip, "FatturaPA")
                If FatturePR = True Then AggiornaCSSPerVisualizzazioneXML(g_PercorsoCartellaZip, "FatturaPR")
                If FattureSemplificate = True Then AggiornaCSSPerVisualizzazioneXML(g_PercorsoCartellaZip, "FatturaSemplificata")
            End If
            SaveFileDialog1.Filter = "File Zip|*.zip"
            SaveFileDialog1.FileName = "FE-Inviate.zip"
            SaveFileDialog1.Title = "Seleziona percorso salvataggio file zip"
            SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            ' Cancelling the dialog restores the cursor and the flag and leaves the staged files
            ' in the folder until the next run empties it.
            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                PercorsoFileZip = SaveFileDialog1.FileName
            Else
                CompressioneFileIncorso = False
                Cursor = Cursors.Default
                TimerProgressBarEsportazione.Start()
                Exit Sub
            End If
            ' g_MetodoDiCompressioneFile chooses between ASZip and Zip; both receive the staging
            ' folder and the target path.
            If g_MetodoDiCompressioneFile = "Zip - DLL" Then
                ASZip(g_PercorsoCartellaZip, PercorsoFileZip)
            Else
                Zip(g_PercorsoCartellaZip, PercorsoFileZip)
            End If
        End If
        CompressioneFileIncorso = False
        Cursor = Cursors.Default
        If (FattureDaEsportare = True And Conta > ContaFattureNonEsportate) Then
            If g_DisabilitaLogOperazioni = False Then ScriviLog(g_Utente, My.Computer.Name, Now, "Esportazione FE inviate in file ZIP (Fatture esportate: " & Conta - ContaFattureNonEsportate & ")", False)
            ' F_MsgBox appears only when no row failed; otherwise the list of failures below is
            ' shown instead.
            If ContaFattureNonEsportate = 0 Then F_MsgBox.Show()
        Else
            ' When ticked rows exist but all of them failed, this message is skipped and only the
            ' list of failed invoices appears.
            If FattureDaEsportare = False Then MsgBox("Nessuna fattura selezionata!", MsgBoxStyle.Critical)
        End If
        ' The list holds one line per failed row, built in the handler from columns 2 and 6.
        If ContaFattureNonEsportate > 0 Then MsgBox("Si sono verificati degli errori in fase di esportazione per una o più fatture." & Chr(10) & Chr(13) & Chr(10) & Chr(13) & "Fatture non esportate:" & Chr(10) & Chr(13) & Chr(10) & Chr(13) & FattureNonEsportate, MsgBoxStyle.Critical)
        ' The timer's Tick resets the bar to zero, so the bar stays full until the first tick.
        TimerProgressBarEsportazione.Start()
        ' Turns the handler off before Exit Sub, so the label below runs only when an error jumps
        ' to it.
        On Error GoTo 0
        Exit Sub
VerificaErrore:
        ' Errors 5 and 53 count as failures of the current row. The row is counted, its column 2
        ' text and its document from column 6 are added to FattureNonEsportate, and Resume Next
        ' continues the row. Any other error falls through, restores the form state and shows the
        ' error text, which ends the export.
        If Err.Number = 5 Or Err.Number = 53 Then
            FatturaSaltata = True
            ContaFattureNonEsportate = ContaFattureNonEsportate + 1
            If FattureNonEsportate <> "" Then FattureNonEsportate = FattureNonEsportate & Chr(10) & Chr(13) & Griglia.Rows(Indice).Cells(2).FormattedValue & " - Documento: " & Griglia.Rows(Indice).Cells(6).FormattedValue Else FattureNonEsportate = Griglia.Rows(Indice).Cells(2).FormattedValue & " - Documento: " & Griglia.Rows(Indice).Cells(6).FormattedValue
            Resume Next
        End If
        CompressioneFileIncorso = False
        Cursor = Cursors.Default
        TimerProgressBarEsportazione.Start()
        MsgBox(Err.Description, MsgBoxStyle.Critical)
    End Sub

    ''' <summary>
    ''' Changing the format filter reloads the grid at once.
    ''' </summary>
    Private Sub Formato_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Formato.SelectedIndexChanged
        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' Opens the outcome help page in the browser whose path ChromeInstallato returns, or with the
    ''' system's default handler when it returns nothing. On Error Resume Next means a failed launch
    ''' is silently ignored.
    ''' </summary>
    Private Sub InfoEsiti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoEsiti.Click
        On Error Resume Next
        If ChromeInstallato() <> "" Then
            Process.Start(ChromeInstallato(), "https://www.manuale-fatture.example/manuale/v9/scr/Esiti_Invio_Fatture.htm")
        Else
            Process.Start("https://www.manuale-fatture.example/manuale/v9/scr/Esiti_Invio_Fatture.htm")
        End If
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Checked outcome boxes are drawn in DodgerBlue and unchecked ones in gray, while TuttiEsiti
    ''' turns dark red when checked.
    ''' </summary>
    Public Sub AggiornaColoreCheckEsiti()
        If InAttesaDiEsito.Checked = True Then InAttesaDiEsito.ForeColor = Color.DodgerBlue Else InAttesaDiEsito.ForeColor = Color.Gray
        If Accettata.Checked = True Then Accettata.ForeColor = Color.DodgerBlue Else Accettata.ForeColor = Color.Gray
        If Consegnata.Checked = True Then Consegnata.ForeColor = Color.DodgerBlue Else Consegnata.ForeColor = Color.Gray
        If Scartata.Checked = True Then Scartata.ForeColor = Color.DodgerBlue Else Scartata.ForeColor = Color.Gray
        If MancataConsegna.Checked = True Then MancataConsegna.ForeColor = Color.DodgerBlue Else MancataConsegna.ForeColor = Color.Gray
        If DecorrenzaTermini.Checked = True Then DecorrenzaTermini.ForeColor = Color.DodgerBlue Else DecorrenzaTermini.ForeColor = Color.Gray
        If TuttiEsiti.Checked = True Then TuttiEsiti.ForeColor = Color.FromArgb(192, 0, 0) Else TuttiEsiti.ForeColor = Color.Gray
    End Sub

    ''' <summary>
    ''' Keeps TuttiEsiti and the six specific outcomes mutually exclusive. CliccatoSuTuttiEsiti, set
    ''' on MouseDown, tells whether TuttiEsiti was the box clicked: if so, the specific boxes are
    ''' cleared; if not, TuttiEsiti is unchecked. If nothing is left checked, TuttiEsiti is checked
    ''' again. Example: with TuttiEsiti on and Scartata now checked, the flag is False, so
    ''' TuttiEsiti goes off and only Scartata remains.
    ''' </summary>
    Public Sub SincronizzaCheckEsiti()
        If TuttiEsiti.Checked = True And CliccatoSuTuttiEsiti = False Then TuttiEsiti.Checked = False
        If TuttiEsiti.Checked = True And CliccatoSuTuttiEsiti = True Then
            InAttesaDiEsito.Checked = False
            Accettata.Checked = False
            Consegnata.Checked = False
            Scartata.Checked = False
            MancataConsegna.Checked = False
            DecorrenzaTermini.Checked = False
        End If
        If TuttiEsiti.Checked = False And InAttesaDiEsito.Checked = False And Accettata.Checked = False And Consegnata.Checked = False And Scartata.Checked = False And MancataConsegna.Checked = False And DecorrenzaTermini.Checked = False Then TuttiEsiti.Checked = True
        ' The flag is reset so the next click starts from False unless TuttiEsiti's MouseDown sets
        ' it.
        CliccatoSuTuttiEsiti = False
    End Sub

    ''' <summary>
    ''' Each specific outcome box clears the flag on MouseDown and runs the sync and reload on
    ''' MouseUp; this pair of handlers repeats for all six boxes.
    ''' </summary>
    Private Sub InAttesaDiEsito_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles InAttesaDiEsito.MouseDown
        CliccatoSuTuttiEsiti = False
    End Sub

    Private Sub InAttesaDiEsito_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles InAttesaDiEsito.MouseUp
        SincronizzaCheckEsiti()
        AggiornaGriglia()
    End Sub

    Private Sub Accettata_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Accettata.MouseDown
        CliccatoSuTuttiEsiti = False
    End Sub

    Private Sub Accettata_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Accettata.MouseUp
        SincronizzaCheckEsiti()
        AggiornaGriglia()
    End Sub

    Private Sub Consegnata_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Consegnata.MouseDown
        CliccatoSuTuttiEsiti = False
    End Sub

    Private Sub Consegnata_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Consegnata.MouseUp
        SincronizzaCheckEsiti()
        AggiornaGriglia()
    End Sub

    Private Sub Scartata_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Scartata.MouseDown
        CliccatoSuTuttiEsiti = False
    End Sub

    Private Sub Scartata_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Scartata.MouseUp
        SincronizzaCheckEsiti()
        AggiornaGriglia()
    End Sub

    Private Sub MancataConsegna_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MancataConsegna.MouseDown
        CliccatoSuTuttiEsiti = False
    End Sub

    Private Sub MancataConsegna_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MancataConsegna.MouseUp
        SincronizzaCheckEsiti()
        AggiornaGriglia()
    End Sub

    Private Sub DecorrenzaTermini_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DecorrenzaTermini.MouseDown
        CliccatoSuTuttiEsiti = False
    End Sub

    Private Sub DecorrenzaTermini_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DecorrenzaTermini.MouseUp
        SincronizzaCheckEsiti()
        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' The only MouseDown handler that sets the flag, marking the coming MouseUp as a click on
    ''' TuttiEsiti.
    ''' </summary>
    Private Sub TuttiEsiti_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TuttiEsiti.MouseDown
        CliccatoSuTuttiEsiti = True
    End Sub

    Private Sub TuttiEsiti_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TuttiEsiti.MouseUp
        SincronizzaCheckEsiti()
        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' Every CheckedChanged, including those caused by SincronizzaCheckEsiti itself, only repaints
    ''' the colours.
    ''' </summary>
    Private Sub InAttesaDiEsito_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InAttesaDiEsito.CheckedChanged
        AggiornaColoreCheckEsiti()
    End Sub

    Private Sub Accettata_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Accettata.CheckedChanged
        AggiornaColoreCheckEsiti()
    End Sub

    Private Sub Consegnata_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Consegnata.CheckedChanged
        AggiornaColoreCheckEsiti()
    End Sub

    Private Sub Scartata_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Scartata.CheckedChanged
        AggiornaColoreCheckEsiti()
    End Sub

    Private Sub MancataConsegna_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MancataConsegna.CheckedChanged
        AggiornaColoreCheckEsiti()
    End Sub

    Private Sub DecorrenzaTermini_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DecorrenzaTermini.CheckedChanged
        AggiornaColoreCheckEsiti()
    End Sub

    Private Sub TuttiEsiti_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TuttiEsiti.CheckedChanged
        AggiornaColoreCheckEsiti()
    End Sub

    ''' <summary>
    ''' LabelNumeroSerie serves as a placeholder over NumeroSerie: clicking it hides the label and
    ''' moves focus into the textbox.
    ''' </summary>
    Private Sub LabelNumeroSerie_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelNumeroSerie.Click
        LabelNumeroSerie.Visible = False
        NumeroSerie.Focus()
    End Sub

    Private Sub NumeroSerie_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumeroSerie.GotFocus
        LabelNumeroSerie.Visible = False
        ' Selects the existing text so typing replaces the previous search.
        If NumeroSerie.Text <> "" Then NumeroSerie.SelectAll()
    End Sub

    ''' <summary>
    ''' Enter (code 13) is marked handled so the textbox does not receive it; every other key passes
    ''' through.
    ''' </summary>
    Private Sub NumeroSerie_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NumeroSerie.KeyPress
        Dim myKeyAscii As Short = Asc(e.KeyChar)
        If myKeyAscii = 13 Then
            e.Handled = True
        End If
        e.Handled = (System.Convert.ToInt32(e.KeyChar) = 13) ' CR
    End Sub

    ''' <summary>
    ''' The placeholder reappears only if the box is left empty.
    ''' </summary>
    Private Sub NumeroSerie_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumeroSerie.LostFocus
        If NumeroSerie.Text = "" Then LabelNumeroSerie.Visible = True Else LabelNumeroSerie.Visible = False
    End Sub

    Private Sub NumeroSerie_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumeroSerie.TextChanged
        ' Also covers text cleared by code while the box is not focused.
        If NumeroSerie.Text = "" And NumeroSerie.Focused = False Then LabelNumeroSerie.Visible = True Else LabelNumeroSerie.Visible = False
    End Sub

    Private Sub DataInvio_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataInvio.CheckedChanged
        AggiornaSituazioneCheckData()
    End Sub

    Private Sub DataFattura_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataFattura.CheckedChanged
        AggiornaSituazioneCheckData()
    End Sub

    ''' <summary>
    ''' Changing the date kind through either option reloads the grid on MouseUp, while the font
    ''' styling is handled separately through CheckedChanged.
    ''' </summary>
    Private Sub DataInvio_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataInvio.MouseUp
        AggiornaGriglia()
    End Sub

    Private Sub DataFattura_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataFattura.MouseUp
        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' Started at the end of an export; it resets the progress bar and stops itself, so it fires
    ''' once per start.
    ''' </summary>
    Private Sub TimerProgressBarEsportazione_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerProgressBarEsportazione.Tick
        ProgressBarMenu.Value = 0
        TimerProgressBarEsportazione.Stop()
        TimerProgressBarEsportazione.Enabled = False
    End Sub

    ''' <summary>
    ''' The search button only reloads the grid.
    ''' </summary>
    Private Sub CercaNumeroDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CercaNumeroDoc.Click
        AggiornaGriglia()
    End Sub

End Class
