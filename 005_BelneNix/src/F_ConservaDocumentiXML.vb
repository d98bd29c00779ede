' Uploads chosen XML files to a storage web service and shows how earlier uploads went. Load picks
' the service address, reads the upload limits into the two package limits and fills the uploads
' grid. AggiungiFile and RimuoviFile edit GrigliaFile, whose hidden first column holds each full
' path. Carica_Click groups the listed files into packages within those limits, zips and sends
' each one, removes the accepted files and refreshes. AggiornaCaricamenti keeps the Caricamenti
' array in step with GrigliaCaricamenti row by row, which lets a click on a row fill
' GrigliaDettaglio through CompilaDettaglio.
Imports System.IO

''' <summary>
''' Legal storage of XML documents (received e-invoices, .xml or signed .p7m) that did not come through
''' the intermediary: the chosen files go up in zip packages with FatturaPassivaPA.SetUploadImport,
''' within the limits GetUploadLimits gives, and GetStateImport shows how each upload and each file
''' of it were imported. Opened by F_InviaFatturaXMLzalvoVo after the login ("UploadDocumenti").
''' </summary>
Public Class F_ConservaDocumentiXML

    ''' <summary>
    ''' The uploads last read from the service, in the order of GrigliaCaricamenti.
    ''' </summary>
    Dim Caricamenti() As com.welretec.testfppa.PassiveInvoiceUploadResponse
    ''' <summary>
    ''' Starts at the global package size; only the service limit read in Load can lower it.
    ''' </summary>
    Dim MassimoFilePerPacchetto As Integer = g_NumeroDocumentiInPacchetto
    ''' <summary>
    ''' Zero, the default, means no size limit. It is compared with the summed KB of the original
    ''' files, not with the size of the zip.
    ''' </summary>
    Dim MassimoKBPerPacchetto As Long

    Private Sub Chiudi_Click(sender As System.Object, e As System.EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub

    Private Sub F_ConservaDocumentiXML_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)

        ' Both service calls below fall under this handler, so a failure reading the limits or the
        ' upload list shows the error and closes the window.
        On Error GoTo Errore

        If g_IconaFormImposta = True Then Me.Icon = g_IconaForm
        Me.Text = "BelneNix    -    Conserva documenti XML"

        ' Same choice of address as FE Ricevute.
        If LCase(Application.StartupPath) = LCase("F:\SVILUPPO\BelneNix\Progetto\bin\Debug") And g_UtilizzaWebService2CSolProduzione = False Then
            FatturaPassivaPA1.Url = My.Settings.UrlFatturaPassivaPATest
        Else
            FatturaPassivaPA1.Url = My.Settings.UrlFatturaPassivaPA
        End If

        DimensionaGrigliaFile()

        ' A package holds at most g_NumeroDocumentiInPacchetto documents, fewer if the service allows
        ' fewer; its size is bounded only when the service gives a limit.
        Dim Limiti As com.welretec.testfppa.PassiveInvoiceUploadLimit
        ' The password is sent as its ASCII bytes, as in every service call in this window.
        Limiti = FatturaPassivaPA1.GetUploadLimits(g_CodiceClientezalvoVo, System.Text.Encoding.ASCII.GetBytes(g_PasswordCifratazalvoVo))
        If Limiti IsNot Nothing Then
            If Limiti.MaxFilesCount.HasValue Then
                ' Example: with a global size of 50, a service limit of 20 gives 20, while 0 or
                ' 100 leaves 50.
                If Limiti.MaxFilesCount.Value > 0 And Limiti.MaxFilesCount.Value < MassimoFilePerPacchetto Then MassimoFilePerPacchetto = Limiti.MaxFilesCount.Value
            End If
            ' The value is taken as given, and 0 leaves the size unbounded.
            If Limiti.MaxZipSizeKB.HasValue Then MassimoKBPerPacchetto = Limiti.MaxZipSizeKB.Value
        End If
        LabelLimiti.Text = "Massimo " & MassimoFilePerPacchetto & " documenti per pacchetto"
        If MassimoKBPerPacchetto > 0 Then LabelLimiti.Text = LabelLimiti.Text & ", " & MassimoKBPerPacchetto & " KB"

        AggiornaCaricamenti()

        On Error GoTo 0
        Exit Sub

Errore:
        MsgBox("Errore di comunicazione con il servizio di conservazione:" & vbCrLf & Err.Description, MsgBoxStyle.Critical)
        Me.Close()

    End Sub

    Sub DimensionaGrigliaFile()
        Dim ColPercorso As New DataGridViewTextBoxColumn
        Dim ColFile As New DataGridViewTextBoxColumn
        Dim ColDimensione As New DataGridViewTextBoxColumn

        ' The rows are cleared and the current cell released before the columns are removed, so
        ' the grid is empty when its columns are rebuilt.
        GrigliaFile.RowCount = 0
        GrigliaFile.CurrentCell = Nothing
        GrigliaFile.ColumnCount = 0

        ColPercorso.HeaderText = "Percorso"
        ColFile.HeaderText = "File"
        ColFile.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        ColDimensione.HeaderText = "KB"
        ColDimensione.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColDimensione.Width = 90

        ' The rest of the window relies on this column order: 0 is the full path (hidden), 1 the
        ' file name, 2 the size in KB used for packing.
        GrigliaFile.Columns.Insert(0, ColPercorso)
        GrigliaFile.Columns.Insert(1, ColFile)
        GrigliaFile.Columns.Insert(2, ColDimensione)
        GrigliaFile.Columns(0).Visible = False
    End Sub

    Private Sub AggiungiFile_Click(sender As System.Object, e As System.EventArgs) Handles AggiungiFile.Click
        Dim Presente As Boolean

        OpenFileDialog1.Filter = "Documenti XML (*.xml,*.p7m)|*.xml;*.p7m"
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Title = "Seleziona i documenti da conservare ..."
        OpenFileDialog1.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            For Each PercorsoDocumento As String In OpenFileDialog1.FileNames
                ' A file already in the list is not added twice.
                Presente = False
                For Indice As Integer = 0 To GrigliaFile.RowCount - 1
                    ' Duplicates are found by full path, so files with the same name in two
                    ' folders count as two.
                    If GrigliaFile.Rows(Indice).Cells(0).Value = PercorsoDocumento Then Presente = True
                Next
                If Not Presente Then
                    GrigliaFile.Rows.Add()
                    GrigliaFile.Rows(GrigliaFile.RowCount - 1).Cells(0).Value = PercorsoDocumento
                    GrigliaFile.Rows(GrigliaFile.RowCount - 1).Cells(1).Value = Path.GetFileName(PercorsoDocumento)
                    ' The size is read once, here; later changes to the file on disk are not seen
                    ' by the packing.
                    GrigliaFile.Rows(GrigliaFile.RowCount - 1).Cells(2).Value = ConvertiByteinKB(New FileInfo(PercorsoDocumento).Length)
                End If
            Next
            GrigliaFile.ClearSelection()
        End If
    End Sub

    Private Sub RimuoviFile_Click(sender As System.Object, e As System.EventArgs) Handles RimuoviFile.Click
        If GrigliaFile.SelectedRows.Count > 0 Then
            ' Only the first selected row is removed.
            GrigliaFile.Rows.RemoveAt(GrigliaFile.SelectedRows(0).Index)
        End If
        GrigliaFile.ClearSelection()
    End Sub

    ''' <summary>
    ''' Splits the listed files into packages within the limits, zips each one in the 2CSol folder and
    ''' uploads it. The files of an accepted package leave the list; the others stay there, and the
    ''' reasons are shown at the end.
    ''' </summary>
    Private Sub Carica_Click(sender As System.Object, e As System.EventArgs) Handles Carica.Click

        Dim Pacchetti As New List(Of List(Of Integer))
        Dim Pacchetto As New List(Of Integer)
        Dim KBPacchetto As Double
        Dim KBFile As Double
        Dim Errori As String = ""
        Dim Caricati As New List(Of Integer)
        Dim FileZip As String
        Dim Risposta As com.welretec.testfppa.PassiveInvoiceUploadResponse

        ' A "SollerixRead" licence may not upload.
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", vbExclamation)
            Exit Sub
        End If

        If GrigliaFile.RowCount = 0 Then
            MsgBox("Attenzione, nessun documento da conservare!", vbExclamation)
            Exit Sub
        End If

        ' Files are packed greedily in list order. A file larger than the KB limit is reported and
        ' left out. Otherwise the current package is closed when it already holds the maximum
        ' count or when this file would take it past the KB limit. Example with 3 files and 100 KB
        ' per package: sizes 40, 50, 30, 120, 20 give package 1 = 40+50 (adding 30 would make
        ' 120), package 2 = 30+20, and 120 is skipped.
        For Indice As Integer = 0 To GrigliaFile.RowCount - 1
            KBFile = GrigliaFile.Rows(Indice).Cells(2).Value
            If MassimoKBPerPacchetto > 0 And KBFile > MassimoKBPerPacchetto Then
                Errori = Errori & GrigliaFile.Rows(Indice).Cells(1).Value & ": file troppo grande (massimo " & MassimoKBPerPacchetto & " KB)" & vbCrLf
            Else
                If Pacchetto.Count = MassimoFilePerPacchetto Or (MassimoKBPerPacchetto > 0 And KBPacchetto + KBFile > MassimoKBPerPacchetto) Then
                    Pacchetti.Add(Pacchetto)
                    Pacchetto = New List(Of Integer)
                    KBPacchetto = 0
                End If
                Pacchetto.Add(Indice)
                KBPacchetto = KBPacchetto + KBFile
            End If
        Next
        ' The last, partly filled package is kept.
        If Pacchetto.Count > 0 Then Pacchetti.Add(Pacchetto)

        ' The count shown here includes files already rejected as too large.
        If MsgBox("Caricare in conservazione " & GrigliaFile.RowCount & " documenti (" & Pacchetti.Count & " pacchetti)?", vbYesNo + vbQuestion) = vbNo Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        Me.Enabled = False
        ProgressBarMenu.Maximum = Pacchetti.Count
        ProgressBarMenu.Value = 0

        For NumeroPacchetto As Integer = 0 To Pacchetti.Count - 1

            Try
                ' The temp folder is emptied first so each zip holds only this package's files,
                ' copied under their bare names.
                CancellaContenutoCartella(g_PercorsoCartella2CSolFileDaCaricareTemp)
                For Each Indice As Integer In Pacchetti(NumeroPacchetto)
                    File.Copy(GrigliaFile.Rows(Indice).Cells(0).Value, g_PercorsoCartella2CSolFileDaCaricareTemp & GrigliaFile.Rows(Indice).Cells(1).Value, True)
                Next

                ' The timestamp to the second plus the package number keeps zip names apart within
                ' one run.
                FileZip = g_PercorsoCartella2CSol & "Conservazione_" & Format(Now, "ddMMyyyyHHmmss") & "_" & (NumeroPacchetto + 1) & ".zip"
                If File.Exists(FileZip) Then File.Delete(FileZip)
                If g_MetodoDiCompressioneFile = "Zip - DLL" Then
                    ASZip(g_PercorsoCartella2CSolFileDaCaricareTemp, FileZip)
                Else
                    Zip(g_PercorsoCartella2CSolFileDaCaricareTemp, FileZip)
                End If

                ' The whole zip goes in a single call as bytes, and the local zip is deleted once
                ' the call returns.
                Risposta = FatturaPassivaPA1.SetUploadImport(g_CodiceClientezalvoVo, System.Text.Encoding.ASCII.GetBytes(g_PasswordCifratazalvoVo), My.Computer.FileSystem.ReadAllBytes(FileZip))
                File.Delete(FileZip)

                If Risposta Is Nothing Then
                    Errori = Errori & "Pacchetto " & (NumeroPacchetto + 1) & ": nessuna risposta dal servizio" & vbCrLf
                ElseIf Trim(Risposta.ErrorMessage) <> "" Or (Risposta.OutComeSpecified And Risposta.OutCome = com.welretec.testfppa.ePassiveInvoiceUploadState.Scartato) Then
                    Errori = Errori & "Pacchetto " & (NumeroPacchetto + 1) & ": " & Trim(Risposta.ErrorMessage & " " & Risposta.OutComeDescription) & vbCrLf
                Else
                    Caricati.AddRange(Pacchetti(NumeroPacchetto))
                End If
            Catch ex As Exception
                ' Errors are caught per package, so a failure records the package number and the
                ' loop moves on to the next one.
                Errori = Errori & "Pacchetto " & (NumeroPacchetto + 1) & ": " & ex.Message & vbCrLf
            End Try

            ProgressBarMenu.Value = ProgressBarMenu.Value + 1
            ' The form is disabled, so DoEvents only lets the progress bar and the window repaint
            ' between packages.
            Application.DoEvents()
        Next

        CancellaContenutoCartella(g_PercorsoCartella2CSolFileDaCaricareTemp)

        ' Rows are removed from the last one, so the indices still to remove stay valid.
        Caricati.Sort()
        ' For example, accepted rows 0, 2 and 3 are removed in the order 3, 2, 0.
        For i As Integer = Caricati.Count - 1 To 0 Step -1
            GrigliaFile.Rows.RemoveAt(Caricati(i))
        Next

        If g_DisabilitaLogOperazioni = False Then
            ' The log entry is written even when nothing was accepted, with a count of 0.
            ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Caricamento in conservazione di " & Caricati.Count & " documenti XML", False)
        End If

        Me.Enabled = True
        Me.Cursor = Cursors.Default
        ' The timer's tick puts the progress bar back to 0 afterwards.
        TimerProgressBarEsportazione.Start()

        ' The upload list is reloaded so the new uploads appear with their state.
        AggiornaCaricamenti()

        If Errori <> "" Then
            MsgBox("Documenti caricati: " & Caricati.Count & vbCrLf & vbCrLf & "Non caricati:" & vbCrLf & Errori, MsgBoxStyle.Exclamation)
        Else
            MsgBox("Documenti caricati: " & Caricati.Count, MsgBoxStyle.Information)
        End If

    End Sub

    Private Sub AggiornaStato_Click(sender As System.Object, e As System.EventArgs) Handles AggiornaStato.Click
        On Error GoTo Errore
        ' This handler restores the cursor on both paths and keeps the window open, unlike the one
        ' in Load.
        Me.Cursor = Cursors.WaitCursor
        AggiornaCaricamenti()
        Me.Cursor = Cursors.Default
        On Error GoTo 0
        Exit Sub
Errore:
        Me.Cursor = Cursors.Default
        MsgBox("Errore di comunicazione con il servizio di conservazione:" & vbCrLf & Err.Description, MsgBoxStyle.Critical)
    End Sub

    ''' <summary>
    ''' Every upload of the customer with its state; the files of the selected one go in GrigliaDettaglio.
    ''' </summary>
    Public Sub AggiornaCaricamenti()

        ' A Nothing answer leaves the grid with its headers only.
        Caricamenti = FatturaPassivaPA1.GetStateImport(g_CodiceClientezalvoVo, System.Text.Encoding.ASCII.GetBytes(g_PasswordCifratazalvoVo), "", Nothing)

        ' The grid is rebuilt from scratch, so its rows match the Caricamenti array one to one by
        ' index, which CompilaDettaglio relies on.
        GrigliaCaricamenti.RowCount = 0
        GrigliaCaricamenti.ColumnCount = 4
        GrigliaCaricamenti.Columns(0).HeaderText = "Caricamento"
        GrigliaCaricamenti.Columns(0).Width = 280
        GrigliaCaricamenti.Columns(1).HeaderText = "Data"
        GrigliaCaricamenti.Columns(1).Width = 130
        GrigliaCaricamenti.Columns(2).HeaderText = "Documenti"
        GrigliaCaricamenti.Columns(2).Width = 80
        GrigliaCaricamenti.Columns(3).HeaderText = "Stato"
        GrigliaCaricamenti.Columns(3).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        If Caricamenti IsNot Nothing Then
            For Each Caricamento As com.welretec.testfppa.PassiveInvoiceUploadResponse In Caricamenti
                GrigliaCaricamenti.Rows.Add()
                With GrigliaCaricamenti.Rows(GrigliaCaricamenti.RowCount - 1)
                    .Cells(0).Value = Caricamento.UploadId
                    If Caricamento.FileData IsNot Nothing Then
                        ' The document count is the number of file entries. The date is the start
                        ' of the first file, in the current culture's short "g" format.
                        .Cells(2).Value = Caricamento.FileData.Length
                        If Caricamento.FileData.Length > 0 AndAlso Caricamento.FileData(0).StartUploadDate.HasValue Then
                            .Cells(1).Value = Caricamento.FileData(0).StartUploadDate.Value.ToString("g")
                        End If
                    End If
                    .Cells(3).Value = StatoCaricamento(Caricamento.OutComeSpecified, Caricamento.OutCome, Caricamento.OutComeDescription, Caricamento.ErrorMessage)
                End With
            Next
        End If

        ' No upload is selected after a reload, so the detail grid is reset with -1.
        GrigliaCaricamenti.ClearSelection()
        CompilaDettaglio(-1)

    End Sub

    Private Function StatoCaricamento(Specificato As Boolean, Stato As com.welretec.testfppa.ePassiveInvoiceUploadState, Descrizione As String, Errore As String) As String
        Dim Testo As String = ""
        ' Parts are joined with " - ": a specified Scartato with description "X" gives "Scartato -
        ' X"; with no specified state it gives "- X", since Trim removes only spaces. Nothing
        ' texts are skipped, because Trim(Nothing) is "".
        If Specificato Then Testo = Stato.ToString
        If Trim(Descrizione) <> "" Then Testo = Trim(Testo & " - " & Descrizione)
        If Trim(Errore) <> "" Then Testo = Trim(Testo & " - " & Errore)
        Return Testo
    End Function

    Private Sub GrigliaCaricamenti_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles GrigliaCaricamenti.CellClick
        If e.RowIndex >= 0 Then CompilaDettaglio(e.RowIndex)
    End Sub

    Sub CompilaDettaglio(ByVal RigaCaricamento As Integer)

        GrigliaDettaglio.RowCount = 0
        GrigliaDettaglio.ColumnCount = 5
        GrigliaDettaglio.Columns(0).HeaderText = "Documento"
        GrigliaDettaglio.Columns(0).Width = 280
        GrigliaDettaglio.Columns(1).HeaderText = "IdSdi"
        GrigliaDettaglio.Columns(1).Width = 90
        GrigliaDettaglio.Columns(2).HeaderText = "Caricato"
        GrigliaDettaglio.Columns(2).Width = 120
        GrigliaDettaglio.Columns(3).HeaderText = "Importato"
        GrigliaDettaglio.Columns(3).Width = 120
        GrigliaDettaglio.Columns(4).HeaderText = "Stato"
        GrigliaDettaglio.Columns(4).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        ' An out-of-range row or a missing array leaves only the headers; the check comes after
        ' the headers are set, so the grid always has its columns.
        If RigaCaricamento < 0 OrElse Caricamenti Is Nothing OrElse RigaCaricamento >= Caricamenti.Length Then Exit Sub
        If Caricamenti(RigaCaricamento).FileData Is Nothing Then Exit Sub

        For Each Documento As com.welretec.testfppa.PassiveInvoiceUploadDto In Caricamenti(RigaCaricamento).FileData
            GrigliaDettaglio.Rows.Add()
            With GrigliaDettaglio.Rows(GrigliaDettaglio.RowCount - 1)
                .Cells(0).Value = Documento.InvoiceFileName
                ' Each IdSdi and date is shown only when the service sent it.
                If Documento.IdSdi.HasValue Then .Cells(1).Value = Documento.IdSdi.Value
                If Documento.StartUploadDate.HasValue Then .Cells(2).Value = Documento.StartUploadDate.Value.ToString("g")
                If Documento.EndImportDate.HasValue Then .Cells(3).Value = Documento.EndImportDate.Value.ToString("g")
                .Cells(4).Value = StatoCaricamento(Documento.OutComeSpecified, Documento.OutCome, Documento.OutComeDescription, Documento.ErrorMessage)
            End With
        Next
        GrigliaDettaglio.ClearSelection()

    End Sub

    Private Sub TimerProgressBarEsportazione_Tick(sender As System.Object, e As System.EventArgs) Handles TimerProgressBarEsportazione.Tick
        ' Resets the bar once after an upload ends, then stops so the timer does not fire again.
        ProgressBarMenu.Value = 0
        TimerProgressBarEsportazione.Stop()
        TimerProgressBarEsportazione.Enabled = False
    End Sub

End Class
