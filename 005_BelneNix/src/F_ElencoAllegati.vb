' Shows the attachments stored in the MySQL table TabellaAllegati in a grid and lets the user
' open, export, delete or re-size them. AggiornaGriglia rebuilds the grid from the table, and
' DimensioneTotaleFileAllegati sums the stored sizes against the user quota. Every action that
' writes to the table calls these two again, in that order, so the grid and the quota bar match
' the database. Grid actions read record data back from fixed cell positions, so the column order
' set in AggiornaGriglia is a contract for the whole form. All queries go through the shared
' connection ConnessioneDB_FILE, and the SQL text is staged in the shared g_Comando.
Imports MySql.Data.MySqlClient ' necessario x collegamento Mysql
Imports System.IO


''' <summary>
''' Form for the attachment archive. Its fixed column indices are 0 Indice, 2 IndiceAssociato, 3
''' Tipo, 4 Nome, 6 Dimensione (MB) and 7 Cancella.
''' </summary>
Public Class F_ElencoAllegati

    ''' <summary>
    ''' Quota in MB, read once when the form is created, so a later change to the global value is
    ''' not seen until the form is reopened.
    ''' </summary>
    Private MaxMBAllegabili As Double = DichiarazioniGenerali.g_DimensioneMaxMBAllegatiUtente

#Region "Gestione Form e pulsanti menu"
    Private Sub F_ElencoAllegati_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        GriglieModificateSoloDaCodice(Me)
        ' LOADING FORM 

        ' Impostazioni della form
        If DichiarazioniGenerali.g_IconaFormImposta = True Then
            Me.Icon = DichiarazioniGenerali.g_IconaForm
        End If
        Me.Text = "BelneNix" + "    -    Elenco Allegati" ' Titolo form

        ' Impostazioni della griglia
        Griglia.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        Griglia.DefaultCellStyle.ForeColor = Color.Black
        ' The grid is filled before the totals are computed, but the two calls are independent
        ' reads of the same table.
        AggiornaGriglia() ' Aggiorna contenuto griglia con archivio allegati
        DimensioneTotaleFileAllegati() ' mostra la barra percentuale totale dello spazio occupato e la scritta a video

    End Sub
    ''' <summary>
    ''' Besides returning the total in MB, this updates the status labels and the progress bar, so
    ''' it is called after every change to the table.
    ''' </summary>
    Public Function DimensioneTotaleFileAllegati() As Double
        ' ritorna in output la dimensione totale di tutti gli allegati, espressa in MB

        Dim Comando As New MySqlCommand
        Dim Lettore As MySqlDataReader

        ' Somma la frazione di dimesione file indicizzata su ogni file inserito nel db
        g_Comando = "Select sum(Dimensione) as SommaDimensioni from TabellaAllegati where Indice > 0 "
        Comando.CommandText = g_Comando
        Comando.Connection = DichiarazioniGenerali.ConnessioneDB_FILE
        Lettore = Comando.ExecuteReader
        Dim SommaDimensioni As Double = 0 ' ultima frazione di dimensione indicizzata nel file
        If Lettore.HasRows Then
            Lettore.Read()
            ' SUM over zero rows returns NULL rather than 0, so an empty table is caught here and
            ' the total stays 0.
            If IsDBNull(Lettore("SommaDimensioni")) = False Then
                SommaDimensioni = ConvertiByteinMB(Lettore("SommaDimensioni"))
            Else
                SommaDimensioni = 0
            End If
        End If
        Lettore.Close()

        ToolStripStatusLabel2.Text = SommaDimensioni & " di " & MaxMBAllegabili & " MB (" & ConvertiMBinGB(MaxMBAllegabili) & " GB)"
        ' ProgressBar.Maximum is an Integer, so a fractional quota is rounded on assignment.
        ProgressBarSpazioOccupato.Maximum = MaxMBAllegabili
        ' nasconde errore se Progress Bar > MaxMBAllegabili

        On Error Resume Next
        ' Example: with a quota of 1024 and a total of 1500, the bar is set to 0 and both labels
        ' turn red to flag that the quota is exceeded.
        If SommaDimensioni > MaxMBAllegabili Then
            ProgressBarSpazioOccupato.Value = 0
            ToolStripStatusLabel1.ForeColor = Color.Red
            ToolStripStatusLabel2.ForeColor = Color.Red
        Else
            ProgressBarSpazioOccupato.Value = SommaDimensioni
            ToolStripStatusLabel1.ForeColor = Color.Black
            ToolStripStatusLabel2.ForeColor = Color.Black
        End If
        On Error GoTo 0
        Return SommaDimensioni

    End Function
    Private Sub Chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chiudi.Click
        ' Chiude la form e torna alla form principale (parent)
        Me.Close()
    End Sub
#End Region

    ''' <summary>
    ''' Rebuilds the grid from an in-memory DataTable. The order in which columns are added sets the
    ''' cell indices used by every other handler here.
    ''' </summary>
    Public Sub AggiornaGriglia()

        Dim Dt As New DataTable
        Dim Comando As New MySqlCommand
        Dim Lettore As MySqlDataReader
        ' The grid is hidden while its data source and column styles are replaced, and shown again
        ' at the end.
        Griglia.Visible = False

        Dt.Columns.Add("Indice", Type.GetType("System.Int32"))
        Dt.Columns.Add("Data", Type.GetType("System.String"))
        Dt.Columns.Add("IndiceAssociato", Type.GetType("System.String"))
        Dt.Columns.Add("Tipo", Type.GetType("System.String"))
        Dt.Columns.Add("Nome", Type.GetType("System.String"))
        Dt.Columns.Add("Estensione", Type.GetType("System.String"))
        ' Dimensione is kept as text in MB, already converted from the stored bytes. Button1_Click
        ' later converts it back.
        Dt.Columns.Add("Dimensione", Type.GetType("System.String"))
        '-----------------------------------------------------
        Dt.Columns.Add("Cancella", Type.GetType("System.String"))
        ' The default value gives every added row the same link text, so the delete column needs
        ' no data from the query.
        Dt.Columns("Cancella").DefaultValue = "« Cancella »" ' Testo visualizzato in cella
        '-----------------------------------------------------

        Dim TestoFiltroRicerca As String = "" ' Stringa di ricerca da espressioni regolari sulla griglia

        ' Descending Indice puts the most recently inserted records first.
        DichiarazioniGenerali.g_Comando = "Select Indice, Data, IndiceAssociato, Tipo, Nome, Estensione, Dimensione from TabellaAllegati where Indice > 0 ORDER BY Indice DESC "
        Comando.CommandText = DichiarazioniGenerali.g_Comando
        Comando.Connection = DichiarazioniGenerali.ConnessioneDB_FILE
        Lettore = Comando.ExecuteReader
        If Lettore.HasRows Then
            Do While Lettore.Read()
                ' Versione griglia su archivio
                Dt.Rows.Add(Lettore.Item("Indice"), FormatDateTime(Lettore.Item("Data"), DateFormat.ShortDate), Lettore.Item("IndiceAssociato"), Lettore.Item("Tipo"), Lettore.Item("Nome"), Lettore.Item("Estensione"), ConvertiByteinMB(Lettore.Item("Dimensione")))
            Loop
        End If
        Lettore.Close()
        Griglia.DataSource() = Dt
        ' The index columns stay in the data source because the handlers read them by position,
        ' but the user does not see them.
        Griglia.Columns("Indice").Visible = False
        Griglia.Columns("IndiceAssociato").Visible = False
        Griglia.Columns("Data").Width = 80
        Griglia.Columns("Data").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        Griglia.Columns("Tipo").Width = 130
        Griglia.Columns("Nome").Width = 150
        Griglia.Columns("Nome").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Griglia.Columns("Estensione").Width = 80
        Griglia.Columns("Estensione").HeaderText = "File"
        Griglia.Columns("Estensione").DefaultCellStyle.BackColor = Color.WhiteSmoke
        Griglia.Columns("Estensione").DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        Griglia.Columns("Dimensione").Width = 50
        Griglia.Columns("Dimensione").DefaultCellStyle.BackColor = Color.WhiteSmoke
        Griglia.Columns("Dimensione").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Griglia.Columns("Dimensione").HeaderText = "MB"
        Griglia.Columns("Cancella").HeaderText = ""
        Griglia.Columns("Cancella").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Griglia.Columns("Cancella").Width = 80
        Griglia.Columns("Cancella").DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Underline)
        Griglia.Columns("Cancella").DefaultCellStyle.ForeColor = Color.FromArgb(0, 0, 255)
        ' The count is taken from the rebuilt grid, so it reflects the rows just loaded.
        LabelNumeroRecord.Text = "N° Allegati: " & Griglia.RowCount
        Griglia.Visible = True
        ' Clearing the selection means no row is current until the user clicks one. The
        ' double-click handler checks for a selection.
        Griglia.ClearSelection()

    End Sub
    Private Sub Griglia_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Griglia.CellMouseLeave
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub Griglia_CellMouseMove(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Griglia.CellMouseMove
        ' Column 7 is Cancella, so the hand cursor appears only over the delete link.
        If e.ColumnIndex = 7 Then
            Me.Cursor = Cursors.Hand
        Else
            Me.Cursor = Cursors.Default
        End If
    End Sub
    Private Sub Griglia_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Griglia.DoubleClick
        ' The column-count check stops the handler before AggiornaGriglia has bound the data
        ' table.
        If Griglia.SelectedRows.Count = 0 Or Griglia.ColumnCount <= 1 Then Exit Sub
        ' Passes IndiceAssociato (cell 2, parsed with Val), Tipo (cell 3) and Nome (cell 4).
        ' Download finds the record by these three values, not by Indice.
        Download(Val(Griglia.Rows(Griglia.CurrentRow.Index).Cells(2).FormattedValue), Griglia.Rows(Griglia.CurrentRow.Index).Cells(3).FormattedValue, Griglia.Rows(Griglia.CurrentRow.Index).Cells(4).FormattedValue)
    End Sub
    Private Sub Griglia_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Griglia.MouseUp
        ' Elimina il file indicato entro il record dell'archivio
        Dim Comando As New MySqlCommand

        ' Uses the current cell and not the mouse position, so the delete runs only after the
        ' click has moved the current cell into column 7.
        If Griglia.CurrentCellAddress.X = 7 Then ' Solo con click sull'ultima colonna della griglia

            'Verifica della tiplogia licenza: non sono ammessi verbi di scrittura
            If DichiarazioniGenerali.g_TipoLicenza = "SollerixRead" Then
                MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            Select Case MsgBox("Attenzione, cancellare l'allegato selezionato?", vbYesNo + vbDefaultButton2 + vbQuestion)
                Case MsgBoxResult.No ' Annulla cancellazione
                    Exit Sub
                Case MsgBoxResult.Yes ' procede cancellazione
                    ' Testo del log preparato prima che la griglia venga aggiornata
                    Dim TestoLog As String = "Cancellazione allegato Tipo: " & Griglia.Rows(Griglia.CurrentRow.Index).Cells(3).FormattedValue & " IndiceAssociato: " & Griglia.Rows(Griglia.CurrentRow.Index).Cells(2).FormattedValue & " Nome: " & Griglia.Rows(Griglia.CurrentRow.Index).Cells(4).FormattedValue

                    ' The delete matches both the numeric Indice from hidden cell 0 and the Tipo
                    ' of the same row, sent as a parameter.
                    DichiarazioniGenerali.g_Comando = "DELETE from TabellaAllegati where Indice = " & Val(Griglia.Rows(Griglia.CurrentRow.Index).Cells(0).FormattedValue) & " and Tipo = @Tipo;"

                    Comando.CommandText = DichiarazioniGenerali.g_Comando
                    Comando.Parameters.AddWithValue("@Tipo", Griglia.Rows(Griglia.CurrentRow.Index).Cells(3).FormattedValue)
                    Comando.Connection = DichiarazioniGenerali.ConnessioneDB_FILE
                    Comando.ExecuteNonQuery()
                    Comando.Dispose()
                    AggiornaGriglia() ' Aggiorna contenuto griglia con archivio allegati
                    DimensioneTotaleFileAllegati() ' mostra la barra percentuale totale dello spazio occupato e la scritta a video

                    ' Scrittura log su file.
                    If g_DisabilitaLogOperazioni = False Then ' Se FALSE scrive il log normalmente
                        ' The log entry is written only after the delete and the refresh have
                        ' finished.
                        ScriviLog(g_Utente, My.Computer.Name, Date.Now, TestoLog, False)
                    End If
            End Select
        End If


    End Sub
    ''' <summary>
    ''' Fetches one attachment, decodes its Base64 content, writes it to the shared temp folder
    ''' under its stored name and opens it. Any failure goes to the single error message at ERRORE.
    ''' </summary>
    Public Sub Download(ByVal IndiceAssociatoTMP As Long, ByVal TipoTMP As String, ByVal NomeFileTMP As String)
        On Error GoTo ERRORE

        ' Crea il file che si vuole scaricare
        Dim Lettore As MySqlDataReader
        Dim Comando As New MySqlCommand
        Dim fs As FileStream
        Dim Allegato As Byte() = Nothing

        ' If several records share the same IndiceAssociato, Tipo and Nome, only the first one
        ' read is used.
        g_Comando = "Select Nome, AllegatoBase64 FROM TabellaAllegati where IndiceAssociato = " & IndiceAssociatoTMP & " and Tipo = '" & ConvertiInStringa(TipoTMP) & "' and Nome = '" & ConvertiInStringa(NomeFileTMP) & "' "
        Comando.CommandText = g_Comando
        Comando.Connection = DichiarazioniGenerali.ConnessioneDB_FILE
        Lettore = Comando.ExecuteReader
        If Lettore.HasRows Then
            Lettore.Read()

            Allegato = System.Convert.FromBase64String(Lettore("AllegatoBase64"))

            ' The file name is taken from the database rather than the grid, so the saved file
            ' uses the stored Nome.
            NomeFileTMP = Lettore("Nome")
        End If
        Lettore.Close()

        ' Salva l'allegato nella cartella dei file temporanei indicando l'estensione del file
        Dim PercorsoFile As String = PercorsoNellaCartella(DichiarazioniGenerali.g_CartellaCondivisaFileTemporanei, NomeFileTMP)
        ' An old copy that cannot be deleted, for example one still open, does not stop the method
        ' here. FileMode.Create below then overwrites it or fails into ERRORE.
        On Error Resume Next
        If System.IO.File.Exists(PercorsoFile) Then System.IO.File.Delete(PercorsoFile)
        On Error GoTo 0
        ' Resets error handling after the Resume Next section so that write and open failures go
        ' back to ERRORE.
        On Error GoTo ERRORE
        fs = New FileStream(PercorsoFile, FileMode.Create)
        ' If no record matched, Allegato is still Nothing. Reading Length then raises an error,
        ' which leads to ERRORE.
        fs.Write(Allegato, 0, Allegato.Length)
        fs.Close()

        ' Apre il file con l'applicazione predefinita
        Process.Start(PercorsoFile)
        On Error GoTo 0
        Exit Sub
ERRORE:
        MsgBox("Errore in apertura file!", MsgBoxStyle.Critical)
    End Sub

    ''' <summary>
    ''' Recomputes the stored byte size of every grid row from its MB text and sends all UPDATE
    ''' statements as one batch.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Aggiorna la dimensione dei file archiviati nel database dopo l'aggiornamento della libreria su windows?
        Dim Comando As New MySqlCommand
        Dim Indice As Integer
        Dim SqlAggiornaDimensioneFiles As String
        Dim DimensioneInByte As Double = 0

        SqlAggiornaDimensioneFiles = ""
        For Indice = 0 To Griglia.RowCount - 1 ' Ciclo tutti i record nella griglia        
            ' Cell 6 holds the MB value shown in the grid.
            DimensioneInByte = ConvertiMBInByte(Griglia.Rows(Indice).Cells(6).FormattedValue)
            SqlAggiornaDimensioneFiles &= "UPDATE TabellaAllegati SET "
            ' Str always writes a period as the decimal separator, whatever the regional settings.
            ' Example: 0.5 MB gives 524288, so the statement becomes "Dimensione =  524288" with
            ' the leading space that Str adds.
            SqlAggiornaDimensioneFiles &= "Dimensione = " & Str(DimensioneInByte) & " "
            SqlAggiornaDimensioneFiles &= "WHERE Indice = " & Val(Griglia.Rows(Indice).Cells(0).FormattedValue) & "; "
        Next Indice
        ' An empty grid builds no SQL, so no command is sent and nothing is refreshed.
        If SqlAggiornaDimensioneFiles <> "" Then
            Comando.CommandText = SqlAggiornaDimensioneFiles
            Comando.Connection = DichiarazioniGenerali.ConnessioneDB_FILE
            Comando.ExecuteNonQuery()
            Comando.Dispose()
            AggiornaGriglia() ' Aggiorna contenuto griglia con archivio allegati
            DimensioneTotaleFileAllegati() ' mostra la barra percentuale totale dello spazio occupato e la scritta a video
        End If
    End Sub
    ''' <summary>
    ''' 1048576 is 1024 × 1024, so 2 MB gives 2097152. The product goes through FormatNumber's
    ''' formatted string before being converted back to Double.
    ''' </summary>
    Public Function ConvertiMBInByte(ByVal MegaByteTMP As Double) As Double
        Return FormatNumber(MegaByteTMP * 1048576)
    End Function

    ''' <summary>
    ''' Exports every grid row into a folder the user picks, one DownloadInCartella call per row.
    ''' </summary>
    Private Sub Scarica_Click(sender As Object, e As EventArgs) Handles Scarica.Click
        ' Scarica tutti i file visualizzati nella cartella scelta dall'utente

        Dim PercorsoDestinazione As String = ""

        FolderBrowserDialog1.ShowNewFolderButton = False
        FolderBrowserDialog1.Description = "Selezionare la cartella dove scaricare i file ..."
        FolderBrowserDialog1.RootFolder = Environment.SpecialFolder.Desktop
        FolderBrowserDialog1.ShowDialog() ' Mostra cartella

        ' Cancelling the dialog leaves SelectedPath empty, and the handler then exits without
        ' writing anything.
        If FolderBrowserDialog1.SelectedPath <> "" Then PercorsoDestinazione = FolderBrowserDialog1.SelectedPath
        If PercorsoDestinazione = "" Then
            Exit Sub
        Else
            Me.Cursor = Cursors.WaitCursor
            ' The bar counts files, one step for each grid row.
            ProgressBarMenu.Maximum = Griglia.RowCount
            ProgressBarMenu.Value = 0

            For Indice = 0 To Griglia.RowCount - 1 ' Ciclo tutti i record nella griglia        
                DownloadInCartella(PercorsoDestinazione, Val(Griglia.Rows(Indice).Cells(0).FormattedValue), Val(Griglia.Rows(Indice).Cells(2).FormattedValue), Griglia.Rows(Indice).Cells(3).FormattedValue, Griglia.Rows(Indice).Cells(4).FormattedValue)
                ProgressBarMenu.Value = ProgressBarMenu.Value + 1
                ' Lets the form repaint the bar and cursor during the loop, which runs on the UI
                ' thread.
                Application.DoEvents()
            Next

            Me.Cursor = Cursors.Default

            ' The timer is started before the modal message, so the bar is reset on its tick
            ' whether or not the user has closed the message.
            TimerProgressBarEsportazione.Start()
            MsgBox("Procedura conclusa con successo!", vbInformation)
        End If
    End Sub
    ''' <summary>
    ''' Errors are handled inside this method, so one failed file shows its own message and the
    ''' export loop moves on to the next row.
    ''' </summary>
    Public Sub DownloadInCartella(ByVal PercorsoDestinazione As String, ByVal IndiceTMP As Long, ByVal IndiceAssociatoTMP As Long, ByVal TipoTMP As String, ByVal NomeFileTMP As String)

        On Error GoTo ERRORE

        Dim Lettore As MySqlDataReader
        Dim Comando As New MySqlCommand
        Dim fs As FileStream
        Dim Allegato As Byte() = Nothing

        ' Unlike Download, this looks up the record by its unique Indice.
        DichiarazioniGenerali.g_Comando = "Select Nome, AllegatoBase64 FROM TabellaAllegati where Indice = " & IndiceTMP
        Comando.CommandText = DichiarazioniGenerali.g_Comando
        Comando.Connection = DichiarazioniGenerali.ConnessioneDB_FILE
        Lettore = Comando.ExecuteReader
        If Lettore.HasRows Then
            Lettore.Read()
            Allegato = System.Convert.FromBase64String(Lettore("AllegatoBase64"))
        End If
        Lettore.Close()

        ' Salva l'allegato indicando l'estensione del file
        NomeFileTMP = TipoTMP & "_" & IndiceAssociatoTMP & "_" & NomeFileTMP
        fs = New FileStream(PercorsoNellaCartella(PercorsoDestinazione, NomeFileTMP), FileMode.Create)
        fs.Write(Allegato, 0, Allegato.Length)
        fs.Close()
        On Error GoTo 0
        Exit Sub
ERRORE:
        MsgBox("Errore generico!", MsgBoxStyle.Critical)
    End Sub

    ''' <summary>
    ''' Builds the full path of a file in a folder and throws if the file would end up outside that
    ''' folder.
    ''' </summary>
    Private Function PercorsoNellaCartella(ByVal Cartella As String, ByVal NomeFile As String) As String
        ' Restituisce il percorso completo del file, che deve restare entro la cartella indicata
        Dim Base As String = Path.GetFullPath(Cartella & "\")
        Dim Percorso As String = Path.GetFullPath(Cartella & "\" & NomeFile)
        ' Example: Cartella "C:\Tmp" with NomeFile "..\a.pdf" resolves to "C:\a.pdf" and is
        ' rejected. An empty name resolves to the folder itself and fails the length test.
        If Not Percorso.StartsWith(Base, StringComparison.OrdinalIgnoreCase) OrElse Percorso.Length <= Base.Length Then
            Throw New UnauthorizedAccessException("Percorso file non valido: " & NomeFile)
        End If
        Return Percorso
    End Function

    ''' <summary>
    ''' Runs once after an export to clear the bar, then turns itself off.
    ''' </summary>
    Private Sub TimerProgressBarEsportazione_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerProgressBarEsportazione.Tick
        ProgressBarMenu.Value = 0
        TimerProgressBarEsportazione.Stop()
        TimerProgressBarEsportazione.Enabled = False

    End Sub
    ''' <summary>
    ''' Deletes every row currently loaded in the grid, after two confirmations.
    ''' </summary>
    Private Sub CancellazioneMultipla_Click(sender As Object, e As EventArgs) Handles CancellazioneMultipla.Click
        ' Cancella tutti i file attualmente visibili in griglia
        Dim Comando As New MySqlCommand
        Dim Indice As Integer
        Dim SqlDelete As String

        Select Case MsgBox("Attenzione, operazione irreversibile! Cancellare tutti gli allegati visualizzati?", vbYesNo + vbDefaultButton2 + vbQuestion)
            Case MsgBoxResult.No ' Annulla cancellazione
                Exit Sub
            Case MsgBoxResult.Yes ' procede cancellazione
                ' UCase makes the typed confirmation case-insensitive. Anything other than
                ' "Confermo" cancels the operation.
                If UCase(InputBox("Digitare ""Confermo"" per avviare la procedura di cancellazione:", "Conferma cancellazione")) <> "CONFERMO" Then Exit Sub
                Me.Cursor = Cursors.WaitCursor
                SqlDelete = ""
                For Indice = 0 To Griglia.RowCount - 1 ' Ciclo tutti i record nella griglia                        
                    ' One DELETE per grid row, keyed only on Indice from hidden cell 0, all sent
                    ' in a single batch.
                    SqlDelete &= "DELETE FROM TabellaAllegati WHERE Indice = " & Val(Griglia.Rows(Indice).Cells(0).FormattedValue) & "; "
                Next Indice
                If SqlDelete <> "" Then
                    ' The count is read before AggiornaGriglia empties the grid, so the log shows
                    ' how many rows were deleted.
                    Dim NumeroAllegatiCancellati As Integer = Griglia.RowCount ' numero rilevato prima dell'aggiornamento della griglia
                    Comando.CommandText = SqlDelete
                    Comando.Connection = DichiarazioniGenerali.ConnessioneDB_FILE
                    Comando.ExecuteNonQuery()
                    Comando.Dispose()
                    AggiornaGriglia() ' Aggiorna contenuto griglia con archivio allegati
                    DimensioneTotaleFileAllegati() ' mostra la barra percentuale totale dello spazio occupato e la scritta a video

                    ' Scrittura log su file.
                    If g_DisabilitaLogOperazioni = False Then ' Se FALSE scrive il log normalmente
                        ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Cancellazione multipla di " & NumeroAllegatiCancellati & " allegati", False)
                    End If
                    MsgBox("Procedura di cancellazione avvenuta con successo!", vbInformation)
                End If
                ' The wait cursor is reset on the Yes path whether or not any SQL was run.
                Me.Cursor = Cursors.Default
        End Select
    End Sub



End Class
