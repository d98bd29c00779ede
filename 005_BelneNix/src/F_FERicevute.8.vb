' Handles actions of the electronic-invoice receipts form. Rows ticked in cell 14 can be marked as
' archived or new in the MySQL table TabellaFattureElettroniche. A shared INI file is polled until
' an update reports that it is done or that it failed, and the local Jet database is compacted. A
' placeholder label is managed over the sender search box, and ticked invoices are exported as
' compact PDFs into a zip. Each handler reads the tick in cell 14 and the identifier in cell 1 of
' Griglia or Griglia2, then rebuilds the grids through DimensionaGriglia, AggiornaGrigliaTemp2 and
' CompilaGriglia or through AggiornaGriglia.
Imports System.Xml
Imports System.Text
Imports System.Xml.Serialization
Imports System.IO
Imports Ionic.Zip

Partial Public Class F_FERicevute
    Inherits System.Windows.Forms.Form

    '***************************************************************************************
    ' Imposta come documento "Archiviata" (+inserimento nel database TabellaFattureElettroniche)
    '***************************************************************************************
    Private Sub ImpostaComeArchiviate_Click(sender As Object, e As EventArgs) Handles ImpostaComeArchiviate.Click

        ' Works only on Griglia. A first pass counts the ticked rows so the batching below knows
        ' where the last partial batch ends. A second pass queues one INSERT per ticked row and
        ' sends them in groups of up to 100 statements per ExecuteNonQuery.
        Dim Risposta As MsgBoxResult
        Dim Contatore As Integer
        Dim MySqlCmd1 As New MySql.Data.MySqlClient.MySqlCommand
        Dim NumeroDocumentiSelezionati As Integer
        Dim Comando As String
        Dim ContatoreModulo As Integer
        Dim ContatoreGenerale As Integer

        ' DefaultButton2 makes No the default button, so pressing Enter cancels the operation.
        Risposta = MsgBox("Impostare come ""Archiviati"" i documenti selezionati?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2)
        If Risposta = MsgBoxResult.No Then
            Exit Sub
        End If

        Comando = ""
        ContatoreGenerale = 0
        ContatoreModulo = 0
        NumeroDocumentiSelezionati = 0

        '**********************************************************
        ' Controllo solo i documenti con la selezione abilitata
        '**********************************************************
        For Contatore = 0 To Griglia.RowCount - 1
            ' Cell 14 holds the row's selection tick; cell 1 supplies the IdSdi value used in the
            ' SQL below.
            If Griglia.Rows(Contatore).Cells(14).Value = True Then
                NumeroDocumentiSelezionati = NumeroDocumentiSelezionati + 1
            End If
        Next
        If NumeroDocumentiSelezionati = 0 Then
            MsgBox("Nessun documento selezionato!", vbCritical)
            Exit Sub
        End If

        ' This flag is raised before any database write, so it is already True even if a batch
        ' below throws.
        ModificataLetturaDiAlmenoUnaFattura = True
        For Contatore = 0 To Griglia.RowCount - 1
            If Griglia.Rows(Contatore).Cells(14).Value = True Then
                ' g_Comando is only scratch space for one statement; the batch itself builds up in
                ' Comando. The parameter suffix comes from ContatoreGenerale, which is never
                ' reset, so the names (@IdSdi0, @IdSdi1, …) stay distinct across batches even
                ' though Parameters is cleared after each one.
                g_Comando = "INSERT INTO TabellaFattureElettroniche (IdSdi, Stato) "
                g_Comando = g_Comando & "VALUES ("
                g_Comando = g_Comando & "@IdSdi" & ContatoreGenerale & ","
                g_Comando = g_Comando & "'" & "Archiviato" & "'"
                g_Comando = g_Comando & ")"
                ' The IdSdi is passed as a parameter, while the state 'Archiviato' is written into
                ' the SQL as a literal.
                MySqlCmd1.Parameters.AddWithValue("@IdSdi" & ContatoreGenerale, CStr(Griglia.Rows(Contatore).Cells(1).FormattedValue))
                Comando = Comando & g_Comando & ";"
                ContatoreGenerale = ContatoreGenerale + 1
                ContatoreModulo = ContatoreModulo + 1
                ' Full batch: every 100th queued statement sends the accumulated text with its
                ' parameters, then Comando and ContatoreModulo start over for the next batch.
                If ContatoreGenerale Mod 100 = 0 Then
                    MySqlCmd1.CommandText = Comando
                    MySqlCmd1.Connection = ConnessioneDB
                    MySqlCmd1.ExecuteNonQuery()
                    MySqlCmd1.Dispose()
                    MySqlCmd1.Parameters.Clear()
                    Comando = ""
                    ContatoreModulo = 0
                Else
                    ' Tail batch. It is sent once the counter has passed the last full hundred and
                    ' the batch holds exactly the remainder. With 250 ticked rows, batches go at
                    ' 100 and 200; at 250 the test 250 > 200 holds and ContatoreModulo = 50 = 250
                    ' Mod 100, so the last 50 are sent. With 5 rows, 5 > 0 and 5 = 5, so all go at
                    ' once. With 200 rows the remainder is 0, which ContatoreModulo never equals
                    ' after its increment, so only the Mod 100 branch fires.
                    If ContatoreGenerale > NumeroDocumentiSelezionati - (NumeroDocumentiSelezionati Mod 100) And ContatoreModulo = NumeroDocumentiSelezionati Mod 100 Then
                        MySqlCmd1.CommandText = Comando
                        MySqlCmd1.Connection = ConnessioneDB
                        MySqlCmd1.ExecuteNonQuery()
                        MySqlCmd1.Dispose()
                        MySqlCmd1.Parameters.Clear()
                        Comando = ""
                        ContatoreModulo = 0
                    End If
                End If
            End If
        Next
        ' The log entry is written unless g_DisabilitaLogOperazioni is set.
        If Not g_DisabilitaLogOperazioni Then
            ScriviLog(g_Utente, My.Computer.Name, Now, "Modifica stato di più fatture elettroniche in ""Archiviata""", False)
        End If
        ' Both grids are rebuilt and refilled so they show the new states, then the selections are
        ' cleared and the buttons repositioned.
        DimensionaGriglia()
        AggiornaGrigliaTemp2()
        CompilaGriglia()
        Griglia.ClearSelection()
        Griglia2.ClearSelection()
        PosizionaPulsanti()

    End Sub

    '*************************************************************************************
    ' Imposta come documento "Nuova" (+rimozione dal database TabellaFattureElettroniche)
    '*************************************************************************************
    Private Sub ImpostaComeNuove_Click(sender As Object, e As EventArgs) Handles ImpostaComeNuove.Click

        ' Mirror of the archive handler, working on Griglia2. It deletes each ticked row's IdSdi
        ' from TabellaFattureElettroniche, using the same 100-statement batching and the same
        ' scheme of distinct parameter names.
        Dim Risposta As MsgBoxResult
        Dim Contatore As Integer
        Dim MySqlCmd1 As New MySql.Data.MySqlClient.MySqlCommand
        Dim NumeroDocumentiSelezionati As Integer
        Dim Comando As String
        Dim ContatoreModulo As Integer
        Dim ContatoreGenerale As Integer

        Risposta = MsgBox("Impostare come ""Nuovi"" i documenti selezionati?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2)
        If Risposta = MsgBoxResult.No Then
            Exit Sub
        End If

        Comando = ""
        ContatoreGenerale = 0
        ContatoreModulo = 0
        NumeroDocumentiSelezionati = 0

        '**********************************************************
        ' Controllo solo i documenti con la selezione abilitata
        '**********************************************************
        For Contatore = 0 To Griglia2.RowCount - 1
            If Griglia2.Rows(Contatore).Cells(14).Value = True Then
                NumeroDocumentiSelezionati = NumeroDocumentiSelezionati + 1
            End If
        Next
        If NumeroDocumentiSelezionati = 0 Then
            MsgBox("Nessun documento selezionato!", vbCritical)
            Exit Sub
        End If

        ModificataLetturaDiAlmenoUnaFattura = True
        For Contatore = 0 To Griglia2.RowCount - 1
            If Griglia2.Rows(Contatore).Cells(14).Value = True Then
                ' One DELETE is built per ticked row; the numbered parameter names let many
                ' statements share one command object.
                g_Comando = "DELETE From TabellaFattureElettroniche Where IdSdi = @IdSdi" & ContatoreGenerale
                MySqlCmd1.Parameters.AddWithValue("@IdSdi" & ContatoreGenerale, CStr(Griglia2.Rows(Contatore).Cells(1).FormattedValue))
                Comando = Comando & g_Comando & ";"
                ContatoreGenerale = ContatoreGenerale + 1
                ContatoreModulo = ContatoreModulo + 1
                ' Same flush rule as the archive handler: a full batch at every 100 statements,
                ' and the remainder once the counter passes the last full hundred.
                If ContatoreGenerale Mod 100 = 0 Then
                    MySqlCmd1.CommandText = Comando
                    MySqlCmd1.Connection = ConnessioneDB
                    MySqlCmd1.ExecuteNonQuery()
                    MySqlCmd1.Dispose()
                    MySqlCmd1.Parameters.Clear()
                    Comando = ""
                    ContatoreModulo = 0
                Else
                    ' For 130 ticked rows the first batch goes at 100 and the second at 130,
                    ' because 130 > 100 and ContatoreModulo = 30 = 130 Mod 100.
                    If ContatoreGenerale > NumeroDocumentiSelezionati - (NumeroDocumentiSelezionati Mod 100) And ContatoreModulo = NumeroDocumentiSelezionati Mod 100 Then
                        MySqlCmd1.CommandText = Comando
                        MySqlCmd1.Connection = ConnessioneDB
                        MySqlCmd1.ExecuteNonQuery()
                        MySqlCmd1.Dispose()
                        MySqlCmd1.Parameters.Clear()
                        Comando = ""
                        ContatoreModulo = 0
                    End If
                End If
            End If
        Next
        If Not g_DisabilitaLogOperazioni Then
            ScriviLog(g_Utente, My.Computer.Name, Now, "Modifica stato di più fatture elettroniche in ""Nuova""", False)
        End If
        DimensionaGriglia()
        AggiornaGrigliaTemp2()
        CompilaGriglia()
        Griglia.ClearSelection()
        Griglia2.ClearSelection()
        PosizionaPulsanti()

    End Sub

    '********************************************************************
    ' Gestione del caricamento dati senza intervento manuale
    '********************************************************************
    Private Sub TimerDownloadDati_Tick(sender As System.Object, e As System.EventArgs) Handles TimerDownloadDati.Tick

        ' Polls StatoAggiornamento in the shared INI file on every tick. 'Eseguito' means done:
        ' the timer stops, the database is compacted, ConnessioneDBFE is reopened and the grid is
        ' reloaded. 'InCorso' or an empty value means keep waiting, and the wait cursor stays set.
        ' Any other value is treated as error text and shown to the user.
        Dim Risultato As String

        Me.Cursor = Cursors.WaitCursor
        Risultato = LeggiSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "Parametri", "StatoAggiornamento", "", False)
        If Risultato = "Eseguito" Then
            TimerDownloadDati.Stop()
            TimerDownloadDati.Enabled = False
            ' Compaction runs before ConnessioneDBFE is reopened. OttimizzaDatabaseFE returns
            ' without doing anything while the Jet lock file exists.
            OttimizzaDatabaseFE()
            If ConnessioneDBFE.State = ConnectionState.Closed Then
                ConnessioneDBFE.Open()
            End If
            AggiornaGriglia()
            Me.Enabled = True
            ' Both outcomes re-enable the form and leave the maintenance menu disabled.
            ManutenzioneToolStripMenuItem.Enabled = False
            Me.Cursor = Cursors.Default
            MsgBox("Operazione Eseguita!", vbInformation)
        ElseIf Risultato <> "InCorso" And Risultato <> "" Then
            TimerDownloadDati.Stop()
            TimerDownloadDati.Enabled = False
            If ConnessioneDBFE.State = ConnectionState.Closed Then
                ConnessioneDBFE.Open()
            End If
            AggiornaGriglia()
            Me.Enabled = True
            ManutenzioneToolStripMenuItem.Enabled = False
            Me.Cursor = Cursors.Default
            ' Clearing the key resets the status, so the same error text is not read again the
            ' next time polling runs.
            ScriviSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "Parametri", "StatoAggiornamento", "", False)
            MsgBox("Si sono verificati errori:" & vbCrLf & Risultato, vbCritical)
        End If

    End Sub

    '*************************************************************************
    ' Ottimizzazione del database
    '*************************************************************************
    Sub OttimizzaDatabaseFE()

        ' Compacts the Jet database at g_PercorsoDBFE. The file is moved aside, and a compacted
        ' copy is written back under the original name. Because of On Error Resume Next, any step
        ' that fails is skipped silently and execution goes on with the next statement.
        Dim Db2 As JRO.JetEngine
        Dim CartellaArchiviTMP As String
        Dim InfoFileDB As IO.FileInfo
        Dim gDAE As New Guid("DE88C160-FF2C-11d1-BB6F-00C04FAE22DA")
        Dim NomeDB As String
        Dim NomeDBTemp As String

        On Error Resume Next

        '*************************************
        ' Percorso della cartella degli archivi tmp
        '*************************************
        CartellaArchiviTMP = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\" & g_ApplicationNameWC & "\" & "ArchiviTMP"

        Db2 = New JRO.JetEngine
        NomeDB = System.IO.Path.GetFileNameWithoutExtension(g_PercorsoDBFE)

        '************************************
        ' Controllo se è aperto il database
        '************************************
        InfoFileDB = New IO.FileInfo(g_PercorsoDBFE.Replace(".mdb", ".ldb"))
        ' A .ldb file next to the .mdb is Jet's lock file, present while the database is open.
        ' Compaction needs exclusive access, so the procedure stops here. Replace acts on every
        ' occurrence of '.mdb' in the path.
        If InfoFileDB.Exists Then
            Exit Sub
        End If

        '*****************************
        ' Eseguo l'ottimizzazione db
        '*****************************
        NomeDBTemp = CartellaArchiviTMP & "\" & NomeDB & Format(Now, "ddMMyyyyHHmmss") & ".mdb"
        ' The original is renamed into the ArchiviTMP folder under a name carrying a 14-digit
        ' timestamp. This gives each run a distinct source file and frees the original path, since
        ' CompactDatabase must write to a file that does not exist yet.
        Rename(g_PercorsoDBFE, NomeDBTemp)
        gDAE = New Guid("DE88C160-FF2C-11d1-BB6F-00C04FAE22DA")
        Db2 = New JRO.JetEngine
        ' Source and destination use the same Jet provider and database password, so the compacted
        ' file keeps the password.
        Db2.CompactDatabase("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & NomeDBTemp & ";Jet OLEDB:Database Password=" & "ARCHIVE_PASSWORD_PLACEHOLDER", "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & g_PercorsoDBFE & ";Jet OLEDB:Database Password=" & "ARCHIVE_PASSWORD_PLACEHOLDER")
        On Error GoTo 0

    End Sub

    '**********************************************
    ' Cerca i documenti con il nome del Mittente
    '**********************************************
    Private Sub CercaMittenteDoc_Click(sender As Object, e As EventArgs) Handles CercaMittenteDoc.Click
        ' Searching by sender is a full reload through AggiornaGriglia.
        AggiornaGriglia()
    End Sub

    Private Sub LabelMittente_Click(sender As Object, e As EventArgs) Handles LabelMittente.Click
        ' LabelMittente acts as a placeholder over the Mittente box. It is hidden when the box is
        ' clicked or focused, and shown again only when the box is empty and not focused.
        LabelMittente.Visible = False
        Mittente.Focus()
    End Sub

    Private Sub Mittente_GotFocus(sender As Object, e As EventArgs) Handles Mittente.GotFocus
        LabelMittente.Visible = False
        If Mittente.Text <> "" Then
            ' Selecting the existing text lets a new search replace the previous one with a single
            ' keystroke.
            Mittente.SelectAll()
        End If
    End Sub

    Private Sub Mittente_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Mittente.KeyPress
        ' Swallows Enter (code 13) so it has no effect in the box. The final assignment alone sets
        ' e.Handled for every key.
        Dim intAsciiCode As Short = Asc(e.KeyChar)

        If intAsciiCode = 13 Then
            e.Handled = True
        End If
        e.Handled = e.KeyChar = Convert.ToChar(13)
    End Sub

    Private Sub Mittente_LostFocus(sender As Object, e As EventArgs) Handles Mittente.LostFocus
        If Mittente.Text = "" Then
            LabelMittente.Visible = True
        Else
            LabelMittente.Visible = False
        End If
    End Sub

    Private Sub Mittente_TextChanged(sender As Object, e As EventArgs) Handles Mittente.TextChanged
        ' Covers text cleared in code while the box is unfocused, a case LostFocus would not
        ' catch.
        If Mittente.Text = "" And Not Mittente.Focused Then
            LabelMittente.Visible = True
        Else
            LabelMittente.Visible = False
        End If
    End Sub

    '********************************************
    ' Esportazione in PDF della versione compatta
    '********************************************
    Private Sub EsportaInPDF_Click(sender As Object, e As EventArgs) Handles EsportaInPDF.Click

        ' Exports the ticked rows from both grids as compact PDFs. Each invoice is fetched,
        ' cleaned, saved as XML, converted by FileXMLToPDF and saved as a PDF into
        ' g_PercorsoCartellaZip. That folder is then zipped to a path the user picks. Rows whose
        ' cell 3 is 'FSM10' are left out of the count and reported as simplified invoices.
        Dim Contatore As Integer
        Dim NomeFileFattura As String
        ' One temporary name is fixed per export, so every row overwrites the same file.
        Dim NomeFileTemp As String = "XMLTemp-" & Format(Now, "ddMMyyyyHHmmss") & ".xml"
        Dim NumeroDocumentiSelezionati As Integer = 0
        Dim ArrayPDF As String
        Dim DocumentoXML As XmlDocument
        Dim FileXML As String
        Dim Risposta As MsgBoxResult
        Dim StreamPDF As Byte()
        Dim FileStream As System.IO.FileStream
        Dim PercorsoDestinazione As String
        Dim FattureSemplificateTrovate As Boolean = False

        If Griglia.RowCount = 0 And Griglia2.RowCount = 0 Then
            MsgBox("Nessun documento in elenco da stampare!", vbCritical)
            Exit Sub
        End If

        Risposta = MsgBox("Procedere con l'esportazione dei documenti selezionati in versione ""Compatta""?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2)
        If Risposta = vbNo Then
            Exit Sub
        End If

        ' Menus and group boxes are disabled during the export because Application.DoEvents below
        ' lets the UI process input. Every early exit must re-enable them.
        Me.Cursor = Cursors.WaitCursor
        MenuStrip2.Enabled = False
        GroupBox2.Enabled = False
        GroupBox6.Enabled = False
        GroupBox7.Enabled = False
        GroupBox1.Enabled = False

        '********************************************************
        ' Verifica se sono stati selezionati documenti in griglia
        '********************************************************
        For Contatore = 0 To Griglia.RowCount - 1
            If Griglia.Rows(Contatore).Cells(14).Value = True Then
                ' 'FSM10' rows are not counted; they set FattureSemplificateTrovate, which decides
                ' the error or final message.
                If Griglia.Rows(Contatore).Cells(3).FormattedValue <> "FSM10" Then
                    NumeroDocumentiSelezionati = NumeroDocumentiSelezionati + 1
                Else
                    FattureSemplificateTrovate = True
                End If
            End If
        Next
        '*********************************************************
        ' Verifica i documenti selezionati nella seconda griglia
        '*********************************************************
        For Contatore = 0 To Griglia2.RowCount - 1
            If Griglia2.Rows(Contatore).Cells(14).Value = True Then
                If Griglia2.Rows(Contatore).Cells(3).FormattedValue <> "FSM10" Then
                    NumeroDocumentiSelezionati = NumeroDocumentiSelezionati + 1
                Else
                    FattureSemplificateTrovate = True
                End If
            End If
        Next
        ' When nothing was counted, the message tells a selection made only of FSM10 rows apart
        ' from no selection at all.
        If NumeroDocumentiSelezionati = 0 And FattureSemplificateTrovate Then
            MsgBox("I documenti selezionati sono fatture semplificate pertanto non è possibile esportarli in forma ""Compatta""!", vbCritical)
            Me.Cursor = Cursors.Default
            MenuStrip2.Enabled = True
            GroupBox2.Enabled = True
            GroupBox6.Enabled = True
            GroupBox7.Enabled = True
            GroupBox1.Enabled = True
            Exit Sub
        ElseIf NumeroDocumentiSelezionati = 0 Then
            MsgBox("Nessun documento selezionato!", vbCritical)
            Me.Cursor = Cursors.Default
            MenuStrip2.Enabled = True
            GroupBox2.Enabled = True
            GroupBox6.Enabled = True
            GroupBox7.Enabled = True
            GroupBox1.Enabled = True
            Exit Sub
        End If

        '*************************************
        ' Normale procedura di stampa
        '*************************************
        ProgressBarMenu.Maximum = NumeroDocumentiSelezionati
        ProgressBarMenu.Value = 0
        If Not System.IO.Directory.Exists(g_PercorsoCartellaZip) Then
            System.IO.Directory.CreateDirectory(g_PercorsoCartellaZip)
        End If
        ' The folder is emptied first so the zip holds only this export's PDFs.
        CancellaContenutoCartella(g_PercorsoCartellaZip)

        '**********************************************
        ' Documenti nella griglia principale
        '**********************************************
        For Contatore = 0 To Griglia.RowCount - 1
            If Griglia.Rows(Contatore).Cells(14).Value = True Then
                ' Downloads the invoice by the numeric id in cell 1, where CLng throws if the
                ' value is not numeric. Its FileFattura bytes are then written to the shared
                ' temporary file.
                File.WriteAllBytes(g_CartellaCondivisaFileTemporanei & "\" & NomeFileTemp, FatturaPassivaPA1.GetFatturaDisinbustata(g_CodiceClientezalvoVo, System.Text.Encoding.ASCII.GetBytes(g_PasswordCifratazalvoVo), "", CLng(Griglia.Rows(Contatore).Cells(1).FormattedValue), True).FileFattura)
                ' Drops the last four characters of the file name in cell 10. 'ABC_001.xml.p7m'
                ' becomes 'ABC_001.xml', while 'ABC_001.xml' becomes 'ABC_001', which the next
                ' test extends with '.xml'.
                NomeFileFattura = Mid(Griglia.Rows(Contatore).Cells(10).FormattedValue, 1, Len(Griglia.Rows(Contatore).Cells(10).FormattedValue) - 4)
                DocumentoXML = New XmlDocument
                DocumentoXML.Load(g_CartellaCondivisaFileTemporanei & "\" & NomeFileTemp)
                ' InnerXml yields the document's markup as a string, which PulisciTestoFatturaXML
                ' cleans before it is written back out.
                FileXML = DocumentoXML.InnerXml
                FileXML = PulisciTestoFatturaXML(FileXML)

                '********************************************************************************************
                ' AGGIUNTA DEL .XML al nome file nel caso in cui questo non fosse già contenuto nel nome file
                '********************************************************************************************
                If Mid(NomeFileFattura, NomeFileFattura.Length - 3, 4) <> ".xml" Then
                    File.WriteAllText(g_CartellaCondivisaFileTemporanei & "\" & NomeFileFattura & ".xml", FileXML)

                    If System.IO.File.Exists(g_CartellaCondivisaFileTemporanei & "\" & NomeFileFattura & ".xml") Then
                        ArrayPDF = FileXMLToPDF(ConvertiFileInBase64(g_CartellaCondivisaFileTemporanei & "\" & NomeFileFattura & ".xml"), "compatta", NomeFileFattura)
                        ' FileXMLToPDF returns the PDF as base64 text, or a string starting with
                        ' 'errore'. On an error or an empty result the row is skipped without any
                        ' message.
                        If ArrayPDF <> "" AndAlso ArrayPDF.Substring(0, 6) <> "errore" Then
                            StreamPDF = Convert.FromBase64String(ArrayPDF)
                            '******************************************************
                            ' Salvataggio del file con percorso diverso di arrivo
                            '******************************************************
                            FileStream = New System.IO.FileStream(g_PercorsoCartellaZip & "\" & NomeFileFattura & ".pdf", System.IO.FileMode.Create)
                            FileStream.Write(StreamPDF, 0, StreamPDF.Length)
                            FileStream.Close()
                        End If
                    End If
                Else
                    '*******************************************************************************************************************************
                    ' Nome file già comprensivo del .xml
                    '*******************************************************************************************************************************
                    File.WriteAllText(g_CartellaCondivisaFileTemporanei & "\" & NomeFileFattura, FileXML)
                    If System.IO.File.Exists(g_CartellaCondivisaFileTemporanei & "\" & NomeFileFattura) Then
                        ArrayPDF = FileXMLToPDF(ConvertiFileInBase64(g_CartellaCondivisaFileTemporanei & "\" & NomeFileFattura), "compatta", NomeFileFattura)
                        If ArrayPDF <> "" AndAlso ArrayPDF.Substring(0, 6) <> "errore" Then
                            StreamPDF = Convert.FromBase64String(ArrayPDF)
                            '******************************************************
                            ' Salvataggio del file con percorso diverso di arrivo
                            '******************************************************
                            FileStream = New System.IO.FileStream(g_PercorsoCartellaZip & "\" & NomeFileFattura & ".pdf", System.IO.FileMode.Create)
                            FileStream.Write(StreamPDF, 0, StreamPDF.Length)
                            FileStream.Close()
                        End If
                    End If
                End If
                Griglia.ClearSelection()
                If ProgressBarMenu.Value < ProgressBarMenu.Maximum Then
                    ProgressBarMenu.Value = ProgressBarMenu.Value + 1
                End If
                ' DoEvents lets the progress bar repaint between downloads.
                Application.DoEvents()
            End If
        Next

        '*********************************************
        ' Documenti nella seconda griglia
        '*********************************************
        For Contatore = 0 To Griglia2.RowCount - 1
            ' Same per-row steps as for Griglia, applied to the ticked rows of Griglia2.
            If Griglia2.Rows(Contatore).Cells(14).Value = True Then
                File.WriteAllBytes(g_CartellaCondivisaFileTemporanei & "\" & NomeFileTemp, FatturaPassivaPA1.GetFatturaDisinbustata(g_CodiceClientezalvoVo, System.Text.Encoding.ASCII.GetBytes(g_PasswordCifratazalvoVo), "", CLng(Griglia2.Rows(Contatore).Cells(1).FormattedValue), True).FileFattura)
                NomeFileFattura = Mid(Griglia2.Rows(Contatore).Cells(10).FormattedValue, 1, Len(Griglia2.Rows(Contatore).Cells(10).FormattedValue) - 4)
                DocumentoXML = New XmlDocument
                DocumentoXML.Load(g_CartellaCondivisaFileTemporanei & "\" & NomeFileTemp)
                FileXML = DocumentoXML.InnerXml
                FileXML = PulisciTestoFatturaXML(FileXML)

                '********************************************************************************************
                ' AGGIUNTA DEL .XML al nome file nel caso in cui questo non fosse già contenuto nel nome file
                '********************************************************************************************
                If Mid(NomeFileFattura, NomeFileFattura.Length - 3, 4) <> ".xml" Then
                    File.WriteAllText(g_CartellaCondivisaFileTemporanei & "\" & NomeFileFattura & ".xml", FileXML)

                    If System.IO.File.Exists(g_CartellaCondivisaFileTemporanei & "\" & NomeFileFattura & ".xml") Then
                        ArrayPDF = FileXMLToPDF(ConvertiFileInBase64(g_CartellaCondivisaFileTemporanei & "\" & NomeFileFattura & ".xml"), "compatta", NomeFileFattura)
                        If ArrayPDF <> "" AndAlso ArrayPDF.Substring(0, 6) <> "errore" Then
                            StreamPDF = Convert.FromBase64String(ArrayPDF)
                            '******************************************************
                            ' Salvataggio del file con percorso diverso di arrivo
                            '******************************************************
                            FileStream = New System.IO.FileStream(g_PercorsoCartellaZip & "\" & NomeFileFattura & ".pdf", System.IO.FileMode.Create)
                            FileStream.Write(StreamPDF, 0, StreamPDF.Length)
                            FileStream.Close()
                        End If
                    End If
                Else
                    '*******************************************************************************************************************************
                    ' Nome file già comprensivo del .xml
                    '*******************************************************************************************************************************
                    File.WriteAllText(g_CartellaCondivisaFileTemporanei & "\" & NomeFileFattura, FileXML)
                    If System.IO.File.Exists(g_CartellaCondivisaFileTemporanei & "\" & NomeFileFattura) Then
                        ArrayPDF = FileXMLToPDF(ConvertiFileInBase64(g_CartellaCondivisaFileTemporanei & "\" & NomeFileFattura), "compatta", NomeFileFattura)
                        If ArrayPDF <> "" AndAlso ArrayPDF.Substring(0, 6) <> "errore" Then
                            StreamPDF = Convert.FromBase64String(ArrayPDF)
                            '******************************************************
                            ' Salvataggio del file con percorso diverso di arrivo
                            '******************************************************
                            FileStream = New System.IO.FileStream(g_PercorsoCartellaZip & "\" & NomeFileFattura & ".pdf", System.IO.FileMode.Create)
                            FileStream.Write(StreamPDF, 0, StreamPDF.Length)
                            FileStream.Close()
                        End If
                    End If
                End If
                Griglia2.ClearSelection()
                If ProgressBarMenu.Value < ProgressBarMenu.Maximum Then
                    ProgressBarMenu.Value = ProgressBarMenu.Value + 1
                End If
                Application.DoEvents()
            End If
        Next

        Me.Cursor = Cursors.Default
        MenuStrip2.Enabled = True
        GroupBox2.Enabled = True
        GroupBox6.Enabled = True
        GroupBox7.Enabled = True
        GroupBox1.Enabled = True

        '***********************
        ' Chiedo il percorso
        '***********************
        TimerProgressBarEsportazione.Start()
        SaveFileDialog1.Filter = "File Zip|*.zip"
        SaveFileDialog1.FileName = "FE-RicevutePDF.zip"
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file zip"
        SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            PercorsoDestinazione = SaveFileDialog1.FileName
        Else
            CompressioneFileIncorso = False
            Exit Sub
        End If

        ' g_MetodoDiCompressioneFile chooses between ASZip and Zip; both take the source folder
        ' and the destination zip path.
        If g_MetodoDiCompressioneFile = "Zip - DLL" Then
            '**************************
            ' Creazione del .zip con DLL
            '**************************
            ASZip(g_PercorsoCartellaZip, PercorsoDestinazione)
        Else
            '*************************************************
            ' Creazione del .zip
            '*************************************************
            Zip(g_PercorsoCartellaZip, PercorsoDestinazione)
        End If
        CompressioneFileIncorso = False
        ' The warning variant is chosen whenever any ticked row had 'FSM10' in cell 3.
        If Not FattureSemplificateTrovate Then
            MsgBox("Esportazione eseguita correttamente!", vbInformation)
        Else
            MsgBox("Esportazione eseguita correttamente!" & vbCrLf & vbCrLf & _
                   "Non è stato possibile stampare una o più fatture in quanto sono in forma ""Semplificata"", si consiglia di procedere con la stampa manuale ""Originale"".", vbExclamation)
        End If

    End Sub

End Class
