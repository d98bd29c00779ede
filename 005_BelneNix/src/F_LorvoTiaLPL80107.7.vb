' Keeps the two job lists of TabellaLavorazioniLorvoTia and sends one of them over FTP or a file
' URL. Rows with Stato 'TMP' appear in GrigliaCommesseFuture. Rows in the state held by Stato1 are
' written to a semicolon-separated file by ScriviCSVCommesse and sent by UploadCSV. The customer
' is picked through two combos, names and indices, filled in the same order, with
' NonFareSelectChangeRagioneSociale muting the selection handler while code changes them. Upload
' and download report through EsitoUpload and EsitoDownload rather than exceptions, and callers
' must test those strings. Every query runs on the shared ConnessioneDB, so each reader is closed
' before the next command.
Imports MySql.Data.MySqlClient
Imports System.IO
Imports System.Net

Partial Public Class F_LorvoTiaLPL80107
    Inherits System.Windows.Forms.Form

#Region "Anagrafica delle lavorazioni da inviare"

    ''' <summary>
    ''' Come CaricaComboRagioneSocialeCommesseFuture, per il cliente delle lavorazioni da inviare.
    ''' </summary>
    Public Sub CaricaComboRagioneSociale()
        Dim Comando As New MySqlCommand
        Dim Buffer As String
        Dim Lettore As MySqlDataReader
        Cursor = Cursors.WaitCursor
        ' The flag is raised before the lists are touched: clearing Items and rewriting Text can
        ' fire SelectedIndexChanged, which would otherwise copy an index and query
        ' TabellaAnagrafiche halfway through the rebuild.
        NonFareSelectChangeRagioneSociale = True
        ' Text is saved and put back around Items.Clear, so the customer shown before the reload
        ' is still shown afterwards even though the list under it is new.
        Buffer = RagioneSociale.Text
        RagioneSociale.Text = ""
        RagioneSociale.Items.Clear()
        RagioneSociale.Text = Buffer
        Buffer = IndiceAnagrafica.Text
        IndiceAnagrafica.Text = ""
        IndiceAnagrafica.Items.Clear()
        IndiceAnagrafica.Text = Buffer
        ' Only active rows, sorted by name. Each row adds one item to each combo in the same
        ' order, so item k of RagioneSociale and item k of IndiceAnagrafica are the same customer,
        ' which RagioneSociale_SelectedIndexChanged relies on.
        g_Comando = " select Indice, RagioneSociale from TabellaAnagrafiche where Attiva = 1 ORDER by RagioneSociale "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Lettore = Comando.ExecuteReader
        If Lettore.HasRows = True Then
            Do While Lettore.Read = True
                IndiceAnagrafica.Items.Add(Lettore.Item("Indice"))
                RagioneSociale.Items.Add(Lettore.Item("RagioneSociale"))
            Loop
        End If
        ' The reader must be closed before any other command runs on ConnessioneDB, because the
        ' connection holds one open reader at a time.
        Lettore.Close()
        NonFareSelectChangeRagioneSociale = False
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Come PulisciCampiAnagraficaCommesseFuture.
    ''' </summary>
    Public Sub PulisciCampiAnagrafica()
        IndiceAnagrafica.Text = ""
        CodiceAnagrafica.Text = ""
        RagioneSociale.Text = ""
    End Sub

    ''' <summary>
    ''' Come CaricaDatiAnagraficaCommesseFuture: "Indice" o "Codice".
    ''' </summary>
    Public Sub CaricaDatiAnagrafica(ByVal CaricaDa As String)
        Dim Comando As New MySqlCommand
        Dim Lettore As MySqlDataReader
        ' With "Indice" the row is found by Val of the index box, so non-numeric text searches for
        ' index 0. With "Codice" the typed code goes in as a parameter.
        g_Comando = " select Indice, Codice, RagioneSociale from TabellaAnagrafiche where "
        If CaricaDa = "Indice" Then
            g_Comando = g_Comando & " indice = " & Val(IndiceAnagrafica.Text) & " "
        End If
        If CaricaDa = "Codice" Then
            g_Comando = g_Comando & " codice = @Codice "
            Comando.Parameters.AddWithValue("@Codice", CodiceAnagrafica.Text)
        End If
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Lettore = Comando.ExecuteReader
        ' When no row matches, the three fields keep what they had.
        If Lettore.HasRows = True Then
            Lettore.Read()
            ' Only a lookup by code writes the index back; a lookup by index leaves the box as it
            ' is. Writing it fires IndiceAnagrafica_TextChanged, which locks the code box once the
            ' index is non-zero.
            If CaricaDa = "Codice" Then IndiceAnagrafica.Text = Lettore.Item("Indice")
            CodiceAnagrafica.Text = Lettore.Item("Codice")
            ' Setting the combo's text can select the matching item, and the flag keeps that
            ' selection from calling back into this method.
            NonFareSelectChangeRagioneSociale = True
            RagioneSociale.Text = Lettore.Item("RagioneSociale")
            NonFareSelectChangeRagioneSociale = False
        End If
        Lettore.Close()
    End Sub

    Private Sub IndiceAnagrafica_TextChanged(sender As System.Object, e As System.EventArgs) Handles IndiceAnagrafica.TextChanged
        ' The code can be typed only while no customer index is set. For example "" or "abc" give
        ' Val 0 and enable it, while "12" disables it, so a customer picked by index cannot have
        ' its code typed over.
        If Val(IndiceAnagrafica.Text) = 0 Then
            CodiceAnagrafica.Enabled = True
        Else
            CodiceAnagrafica.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Ragione sociale e indice sono liste parallele: la scelta del nome porta il suo indice e il
    ''' codice dell'anagrafica.
    ''' </summary>
    Private Sub RagioneSociale_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles RagioneSociale.SelectedIndexChanged
        If NonFareSelectChangeRagioneSociale = True Then Exit Sub
        ' SelectedIndex is -1 when the text was typed freely or the list was just cleared, and the
        ' parallel lookup below would then fail.
        If RagioneSociale.SelectedIndex < 0 Then Exit Sub
        ' The same position in the parallel index list gives the customer's index, and the row is
        ' then loaded by that index.
        IndiceAnagrafica.Text = IndiceAnagrafica.Items(RagioneSociale.SelectedIndex)
        CaricaDatiAnagrafica("Indice")
    End Sub

    Private Sub RagioneSocialeCommesseFuture_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles RagioneSocialeCommesseFuture.SelectedIndexChanged
        If NonFareSelectChangeRagioneSocialeCommesseFuture = True Then Exit Sub
        If RagioneSocialeCommesseFuture.SelectedIndex < 0 Then Exit Sub
        ' Unlike the handler above, this one raises its own flag for the whole load. Any selection
        ' change made by CaricaDatiAnagraficaCommesseFuture then stops at the first test.
        NonFareSelectChangeRagioneSocialeCommesseFuture = True
        IndiceAnagraficaCommesseFuture.Text = IndiceAnagraficaCommesseFuture.Items(RagioneSocialeCommesseFuture.SelectedIndex)
        CaricaDatiAnagraficaCommesseFuture("Indice")
        NonFareSelectChangeRagioneSocialeCommesseFuture = False
    End Sub

    Private Sub ResetCampiAnagrafica_Click(sender As System.Object, e As System.EventArgs) Handles ResetCampiAnagrafica.Click
        ' Focus goes back to the name combo, so a new customer can be typed at once.
        PulisciCampiAnagrafica()
        RagioneSociale.Focus()
    End Sub

#End Region

#Region "Pulizia campi e griglia commesse future"

    ''' <summary>
    ''' Clears the fields of the job being edited and turns Inserisci back on, so after a clear or a
    ''' successful send the form is ready for a new job.
    ''' </summary>
    Public Sub PulisciCampi()
        Indice.Text = ""
        Data.Text = ""
        Commessa.Text = ""
        MQTotali.Text = ""
        Formato.Text = ""
        Stato.Text = ""
        PulisciCampiAnagrafica()
        Inserisci.Enabled = True
        ' ClearSelection leaves no grid row looking selected while the fields are empty.
        GrigliaLavorazioniDaInviare.ClearSelection()
    End Sub

    Public Sub PulisciCampiCommesseFuture()
        IndiceCommesseFuture.Text = ""
        DataCommesseFuture.Text = ""
        CommessaCommesseFuture.Text = ""
        MQTotaliCommesseFuture.Text = ""
        FormatoCommesseFuture.Text = ""
        PulisciCampiAnagraficaCommesseFuture()
        GrigliaCommesseFuture.ClearSelection()
    End Sub

    ''' <summary>
    ''' Commesse future (Stato 'TMP'), con le colonne di AggiornaGrigliaLavorazioniDaInviare: 0
    ''' Indice e 5 IndiceAnagrafica nascoste, 8 Stato (clic: passa tra quelle da inviare), 9
    ''' cancellazione.
    ''' </summary>
    Public Sub AggiornaGrigliaCommesseFuture()
        ' Error 5 shows the message, calls CreaTabellaLavorazioniLorvoTia and jumps back to the
        ' label to build the grid again. Any other error only shows the message.
        On Error GoTo InizializzazioneErrata
ProseguimentoDopoInizializzazioneErrata:
        ' The grid is hidden while its columns are rebuilt and shown again at the end.
        GrigliaCommesseFuture.Visible = False

        ' The data source is dropped first, so RowCount and ColumnCount can be set directly. The
        ' current cell is cleared before the columns go to zero, and all ten columns are then
        ' created fresh.
        GrigliaCommesseFuture.DataSource = Nothing
        GrigliaCommesseFuture.RowCount = 1
        GrigliaCommesseFuture.CurrentCell = Nothing
        GrigliaCommesseFuture.ColumnCount = 0

        GrigliaCommesseFuture.Refresh()
        ' Select * returns every table column. With automatic generation off, only the columns
        ' inserted below appear, matched by DataPropertyName.
        GrigliaCommesseFuture.AutoGenerateColumns = False
        Dim Sql As String

        ' Newest first; Indice DESC orders jobs that share a date with the latest inserted on top.
        Sql = "Select * From " & "TabellaLavorazioniLorvoTia" & " WHERE Indice > 0 and Stato = 'TMP' order by Data DESC, Indice DESC "

        Dim Data_Set As New DataSet
        Dim da As New MySqlDataAdapter(Sql, ConnessioneDB)
        da.Fill(Data_Set, "TabellaLavorazioniLorvoTia")

        Dim ColIndice As New DataGridViewTextBoxColumn
        ColIndice.DataPropertyName = "Indice"
        ColIndice.HeaderText = "Indice"
        ColIndice.Name = "Indice"

        Dim ColCommessa As New DataGridViewTextBoxColumn
        ColCommessa.DataPropertyName = "Commessa"
        ColCommessa.HeaderText = "Commessa"
        ColCommessa.Name = "Commessa"
        ' Column widths copy the widths of the edit boxes above the grid, so each column lines up
        ' under its field. Formato spans its box plus the ConfiguraFormatiCommesseFuture button.
        ColCommessa.Width = CommessaCommesseFuture.Width

        Dim ColData As New DataGridViewTextBoxColumn
        ColData.DataPropertyName = "Data"
        ColData.HeaderText = "Data"
        ColData.Name = "Data"
        ColData.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ColData.Width = DataCommesseFuture.Width

        Dim ColMQTotali As New DataGridViewTextBoxColumn
        ColMQTotali.DataPropertyName = "MQTotali"
        ColMQTotali.HeaderText = "MQ"
        ColMQTotali.Name = "MQTotali"
        ColMQTotali.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColMQTotali.Width = MQTotaliCommesseFuture.Width + 1

        Dim ColFormato As New DataGridViewTextBoxColumn
        ColFormato.DataPropertyName = "Formato"
        ColFormato.HeaderText = "Formato"
        ColFormato.Name = "Formato"
        ColFormato.Width = FormatoCommesseFuture.Width + ConfiguraFormatiCommesseFuture.Width + 1

        Dim ColIndiceAnagrafica As New DataGridViewTextBoxColumn
        ColIndiceAnagrafica.DataPropertyName = "IndiceAnagrafica"
        ColIndiceAnagrafica.HeaderText = "IndiceAnagrafica"
        ColIndiceAnagrafica.Name = "IndiceAnagrafica"

        Dim ColCodice As New DataGridViewTextBoxColumn
        ColCodice.DataPropertyName = "CodiceAnagrafica"
        ColCodice.HeaderText = "Cod."
        ColCodice.Name = "CodiceAnagrafica"
        ColCodice.Width = CodiceAnagraficaCommesseFuture.Width

        Dim ColRagioneSociale As New DataGridViewTextBoxColumn
        ColRagioneSociale.DataPropertyName = "RagioneSociale"
        ColRagioneSociale.HeaderText = "Ragione Sociale"
        ColRagioneSociale.Name = "RagioneSociale"
        ColRagioneSociale.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        Dim ColStato As New DataGridViewTextBoxColumn
        ColStato.DataPropertyName = "Stato"
        ColStato.HeaderText = "Stato"
        ColStato.Name = "Stato"
        ColStato.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold Or FontStyle.Underline)
        ColStato.DefaultCellStyle.ForeColor = Color.FromArgb(0, 0, 255)
        ColStato.Width = 150

        ' An unbound image column: with an empty DataPropertyName every row shows the same
        ' PulsantePerImmagine image.
        Dim ColPulsantePerImmagine As New DataGridViewImageColumn
        ColPulsantePerImmagine.Image = PulsantePerImmagine.Image
        ColPulsantePerImmagine.DataPropertyName = ""
        ColPulsantePerImmagine.HeaderText = ""
        ColPulsantePerImmagine.Name = ""
        ColPulsantePerImmagine.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ColPulsantePerImmagine.Width = ResetCampiAnagraficaCommesseFuture.Width

        ' Positions are fixed because other code refers to the columns by number, for example 8
        ' for the Stato link and 9 for the image.
        GrigliaCommesseFuture.Columns.Insert(0, ColIndice)
        GrigliaCommesseFuture.Columns.Insert(1, ColData)
        GrigliaCommesseFuture.Columns.Insert(2, ColCommessa)
        GrigliaCommesseFuture.Columns.Insert(3, ColMQTotali)
        GrigliaCommesseFuture.Columns.Insert(4, ColFormato)
        GrigliaCommesseFuture.Columns.Insert(5, ColIndiceAnagrafica)
        GrigliaCommesseFuture.Columns.Insert(6, ColCodice)
        GrigliaCommesseFuture.Columns.Insert(7, ColRagioneSociale)
        GrigliaCommesseFuture.Columns.Insert(8, ColStato)
        GrigliaCommesseFuture.Columns.Insert(9, ColPulsantePerImmagine)

        ' Binding comes after the columns exist, so each one picks its field by DataPropertyName
        ' and no extra columns are added.
        GrigliaCommesseFuture.DataSource = Data_Set.Tables("TabellaLavorazioniLorvoTia").DefaultView

        GrigliaCommesseFuture.Columns(0).Visible = False
        GrigliaCommesseFuture.Columns(5).Visible = False
        Dim i As Integer
        ' Sorting is turned off, so the rows keep the date order of the query.
        For i = 0 To GrigliaCommesseFuture.ColumnCount - 1
            GrigliaCommesseFuture.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next i
        GrigliaCommesseFuture.Visible = True
        GrigliaCommesseFuture.ClearSelection()
        On Error GoTo 0
        Exit Sub
InizializzazioneErrata:
        If Err.Number = 5 Then
            MsgBox(Err.Description, MsgBoxStyle.Critical)
            CreaTabellaLavorazioniLorvoTia()
            GoTo ProseguimentoDopoInizializzazioneErrata
        Else
            MsgBox(Err.Description, MsgBoxStyle.Critical)
        End If
    End Sub

#End Region

#Region "Scambio file con la lucidatrice (FTP)"

    ''' <summary>
    ''' Scarica dal server FTP della lucidatrice il file delle lavorazioni (COMMESSE_WRI.csv) nella
    ''' cartella dei file temporanei. Con Test = True verifica solo che il file si possa leggere,
    ''' senza toccare la copia locale. EsitoDownload vale "ok" oppure il testo dell'errore.
    ''' L'indirizzo passa da WebRequest.Create, quindi vale anche un URL file://.
    ''' </summary>
    Public Sub DownloadCSV(ByVal Url As String, ByVal Utente As String, ByVal Password As String, ByVal Test As Boolean)
        Dim Contenuto As Byte()

        EsitoDownload = ""
        Cursor = Cursors.WaitCursor
        Try
            ' WebRequest.Create picks the request class from the URL scheme. Only an FTP request
            ' needs its method set to download; a file URL reads by default.
            Dim Richiesta As WebRequest = WebRequest.Create(Url)
            If TypeOf Richiesta Is FtpWebRequest Then
                Richiesta.Method = WebRequestMethods.Ftp.DownloadFile
            End If
            Richiesta.Credentials = New NetworkCredential(Utente, Password)

            Using Risposta As WebResponse = Richiesta.GetResponse()
                Using Flusso As Stream = Risposta.GetResponseStream()
                    Using Memoria As New MemoryStream
                        ' The whole response is buffered in memory first, so a transfer that fails
                        ' throws before the local copy is touched.
                        Flusso.CopyTo(Memoria)
                        Contenuto = Memoria.ToArray()
                    End Using
                End Using
            End Using

            If Test = False Then
                ' WriteAllBytes replaces any earlier copy in the temporary folder with the bytes
                ' just received.
                File.WriteAllBytes(g_CartellaCondivisaFileTemporanei & "\" & FileCommesseLettura, Contenuto)
            End If
            EsitoDownload = "ok"
        Catch ex As Exception
            ' Any failure, whether connection, login, missing file or local write, becomes a
            ' message in EsitoDownload. The cursor is reset after the Try in both cases.
            EsitoDownload = "Attenzione, impossibile scaricare il file " & FileCommesseLettura & ": " & ex.Message
        End Try
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Invia alla lucidatrice il file COMMESSE.csv scritto nella cartella dei file temporanei.
    ''' EsitoUpload vale "ok" oppure il testo dell'errore.
    ''' </summary>
    Public Sub UploadCSV(ByVal Url As String, ByVal Utente As String, ByVal Password As String)
        EsitoUpload = ""
        Cursor = Cursors.WaitCursor
        Try
            ' Reads the file that ScriviCSVCommesse wrote. If it is missing, the exception lands
            ' in the Catch and becomes the message in EsitoUpload.
            Dim Contenuto As Byte() = File.ReadAllBytes(g_CartellaCondivisaFileTemporanei & "\" & FileCommesseScrittura)
            Dim Richiesta As WebRequest = WebRequest.Create(Url)
            ' The method has to match the request class: FTP upload for ftp URLs, file upload for
            ' file URLs.
            If TypeOf Richiesta Is FtpWebRequest Then
                Richiesta.Method = WebRequestMethods.Ftp.UploadFile
            Else
                Richiesta.Method = WebRequestMethods.File.UploadFile
            End If
            Richiesta.Credentials = New NetworkCredential(Utente, Password)
            ' ContentLength is set before the request stream is opened, with the byte count of the
            ' file read above.
            Richiesta.ContentLength = Contenuto.Length

            Using Flusso As Stream = Richiesta.GetRequestStream()
                Flusso.Write(Contenuto, 0, Contenuto.Length)
            End Using
            ' The response is requested only after the request stream is closed. For FTP, that is
            ' where a rejected upload raises its error.
            Using Risposta As WebResponse = Richiesta.GetResponse()
            End Using
            EsitoUpload = "ok"
        Catch ex As Exception
            EsitoUpload = "Attenzione, impossibile inviare il file " & FileCommesseScrittura & ": " & ex.Message
        End Try
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Scrive COMMESSE.csv con le lavorazioni "DA INVIARE", nelle stesse colonne che la lucidatrice
    ''' restituisce in COMMESSE_WRI.csv (letto da AggiornaDBInBaseAlCSV): commessa, i tre turni,
    ''' MQ totali, formato, stato; la prima riga è l'intestazione. Restituisce il numero di
    ''' lavorazioni scritte.
    ''' </summary>
    Public Function ScriviCSVCommesse() As Integer
        Dim Comando As New MySqlCommand
        Dim Lettore As MySqlDataReader
        Dim Numero As Integer = 0
        ' One array serves as both the header and the list of fields read from each row, so header
        ' and data keep the same 19 columns in the same order.
        Dim Campi() As String = {"Commessa", "EntrataTurno1", "UscitaTurno1", "MQProdottiTurno1", "OreLavorateTurno1", "MinutiLavoratiTurno1",
                                 "EntrataTurno2", "UscitaTurno2", "MQProdottiTurno2", "OreLavorateTurno2", "MinutiLavoratiTurno2",
                                 "EntrataTurno3", "UscitaTurno3", "MQProdottiTurno3", "OreLavorateTurno3", "MinutiLavoratiTurno3",
                                 "MQTotali", "Formato", "Stato"}

        ' False overwrites any earlier file. The file is written even when no job matches, and
        ' then holds only the header.
        Using Scrittore As New StreamWriter(g_CartellaCondivisaFileTemporanei & "\" & FileCommesseScrittura, False)
            Scrittore.WriteLine(String.Join(";", Campi))

            ' Oldest first, the reverse of the grid order, so the file lists jobs in the order
            ' they were entered.
            g_Comando = "Select * From TabellaLavorazioniLorvoTia Where Indice > 0 and Stato = @Stato order by Data, Indice"
            Comando.CommandText = g_Comando
            Comando.Parameters.AddWithValue("@Stato", Stato1)
            Comando.Connection = ConnessioneDB
            Lettore = Comando.ExecuteReader
            Do While Lettore.Read()
                Dim Valori As New List(Of String)
                For Each Campo As String In Campi
                    ' ToString turns a NULL field into an empty string, so each line always has 19
                    ' values and 18 separators.
                    Valori.Add(Lettore(Campo).ToString)
                Next
                Scrittore.WriteLine(String.Join(";", Valori))
                Numero += 1
            Loop
            ' The reader is closed inside the Using block, before the writer flushes and closes
            ' the file.
            Lettore.Close()
        End Using

        Return Numero
    End Function

    Private Sub InviaCommesse_Click(sender As Object, e As EventArgs) Handles InviaCommesse.Click
        ' The file is written before the question is asked, so an empty list stops the send at
        ' once. Answering No leaves the file on disk and the database unchanged.
        If ScriviCSVCommesse() = 0 Then
            MsgBox("Nessuna commessa da inviare!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If MsgBox("Inviare alla lucidatrice le commesse " & Chr(34) & Stato1 & Chr(34) & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        ' Mid of the trimmed URL from its length gives the last character. A URL ending in "/"
        ' gets the file name appended directly; otherwise a "/" is added first. Either way "…/dir"
        ' and "…/dir/" both end up as "…/dir/" followed by the file name.
        If Mid(Trim(UrlFTPUpload.Text), Trim(UrlFTPUpload.Text).Length, 1) = "/" Then
            UploadCSV(Trim(UrlFTPUpload.Text) & FileCommesseScrittura, Trim(UserFTP.Text), Trim(PasswordFTP.Text))
        Else
            UploadCSV(Trim(UrlFTPUpload.Text) & "/" & FileCommesseScrittura, Trim(UserFTP.Text), Trim(PasswordFTP.Text))
        End If

        ' Any result other than "ok" stops here, before the state update, so the jobs stay as they
        ' were and can be sent again.
        If Not EsitoUpload = "ok" Then
            MsgBox(EsitoUpload, MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Le commesse inviate passano da "DA INVIARE" a "INVIATA".
        AggiornaStatoCommesseInviate()
        ' The grid and fields are refreshed only after the state change, so the jobs just sent are
        ' no longer listed.
        AggiornaGrigliaLavorazioniDaInviare()
        PulisciCampi()

        MsgBox("Invio commesse avvenuto con successo!", MsgBoxStyle.Information)
    End Sub

    Private Sub TESTDownload_Click(sender As Object, e As EventArgs) Handles TESTDownload.Click
        ' Builds the download URL the same way InviaCommesse_Click builds the upload URL, but
        ' passes Test = True, so a successful read proves the connection and leaves the local file
        ' untouched.
        If Mid(Trim(UrlFTPDownload.Text), Trim(UrlFTPDownload.Text).Length, 1) = "/" Then
            DownloadCSV(Trim(UrlFTPDownload.Text) & FileCommesseLettura, Trim(UserFTP.Text), Trim(PasswordFTP.Text), True)
        Else
            DownloadCSV(Trim(UrlFTPDownload.Text) & "/" & FileCommesseLettura, Trim(UserFTP.Text), Trim(PasswordFTP.Text), True)
        End If

        If EsitoDownload = "ok" Then
            MsgBox("Connessione alla lucidatrice riuscita!", MsgBoxStyle.Information)
        Else
            MsgBox(EsitoDownload, MsgBoxStyle.Critical)
        End If
    End Sub

    Private Sub Chiudi_Click(sender As Object, e As EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub

#End Region

End Class
