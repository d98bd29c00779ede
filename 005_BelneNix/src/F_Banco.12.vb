' Code for the counter-sale form covering the daily closure of the fiscal device, customer
' selection, the cash drawer, rebuilding button images and loading the device settings. For the RT
' printer, closure is a file handshake: an INI file is written, an external executable is started,
' and the code polls the same file for its answer. The Xon/Xoff closure instead sends a
' two-character code, picked in the shared search dialog, over the serial port or TCP. Customer
' changes reload the price list and the buttons. CaricaConfigurazioniPerChiusura copies the stored
' device settings into the form's controls and SerialPort1, which the closure and drawer routines
' then rely on.
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports System.Net.Sockets
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO


Partial Public Class F_Banco
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the closure through the external FP_Epson.exe. Setup checks come first and each leaves
    ''' with a message; the cursor is reset on every exit after it is set to wait.
    ''' </summary>
    Public Sub ChiusuraDriverEpson()

        Dim CommandSQL_TMP As New MySqlCommand

        If Not IO.File.Exists(My.Application.Info.DirectoryPath & "\FP_Epson.exe") Then
            MsgBox("Attenzione, l'exe di comunicazione Epson non è presente!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If Parametro_IPEpson = "" Or Parametro_PortaEpson = "" Then
            MsgBox("Parametri MF non trovati!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If Parametro_SerialeEpson = "" Then
            MsgBox("Seriale stampante non inserito!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        ' A 2000 ms ping ends the routine early when the device does not answer, before any
        ' request file is written.
        If My.Computer.Network.Ping(Parametro_IPEpson, 2000) = False Then
            MsgBox("Attenzione, misuratore fiscale non trovato all'indirizzo IP: " & Parametro_IPEpson, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' The old request/answer file is removed so that the polling loop below cannot read a
        ' previous run's Esito as this run's answer.
        If IO.File.Exists(g_PercorsoFileScontrino_Epson) Then
            IO.File.Delete(g_PercorsoFileScontrino_Epson)
            System.Windows.Forms.Application.DoEvents()
        End If

        If MsgBox("Inviare al registratore di cassa il comando di chiusura giornaliera?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.No Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' The request goes into the Parametri section of the same INI file that the loop below
        ' reads the answer from.
        ScriviSuIni(g_PercorsoFileScontrino_Epson, "Parametri", "DataCreazione", Now, False)
        ScriviSuIni(g_PercorsoFileScontrino_Epson, "Parametri", "Tipo", "Epson", False)
        ScriviSuIni(g_PercorsoFileScontrino_Epson, "Parametri", "IP", Parametro_IPEpson, False)
        ScriviSuIni(g_PercorsoFileScontrino_Epson, "Parametri", "Porta", Parametro_PortaEpson, False)
        ScriviSuIni(g_PercorsoFileScontrino_Epson, "Parametri", "Operazione", "ChiusuraGiornaliera", False)
        ScriviSuIni(g_PercorsoFileScontrino_Epson, "Parametri", "Operatore", Parametro_OperatoreEpson, False)

        Dim pi As New ProcessStartInfo
        pi.FileName = IO.Path.Combine(My.Application.Info.DirectoryPath, "FP_Epson.exe")
        pi.Arguments = "BelneNix"
        Process.Start(pi)
        Threading.Thread.Sleep(500)

        ' Polls every 500 ms until Esito in section Risposta is non-empty; the UI thread stays
        ' blocked the whole time.
        While LeggiSuIni(g_PercorsoFileScontrino_Epson, "Risposta", "Esito", "", False) = ""
            Threading.Thread.Sleep(500)
        End While

        ' Only an Esito of exactly "ok" writes a log entry. Any other answer ends silently with
        ' the cursor restored.
        If LeggiSuIni(g_PercorsoFileScontrino_Epson, "Risposta", "Esito", "", False) = "ok" Then
            ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Chiusura giornaliera registratore di cassa", False)
        End If

        Me.Cursor = Cursors.Default

  On Error GoTo 0
    End Sub

    ''' <summary>
    ''' The first two characters of the description chosen in the search dialog are the command sent
    ''' to the device. Codes 1F, 2F and 3F ask for confirmation first. Any other code is sent with
    ''' no prompt.
    ''' </summary>
    Public Sub ChiusuraXonXoff()
    On Error GoTo Errore
        Dim ClienteNetwork As System.Net.Sockets.TcpClient
        Dim AreaDati() As Byte
        Dim FlussoTCP As NetworkStream = Nothing
        Dim s As String

        ' The search globals are cleared first, so an empty Descrizione1 after the dialog means
        ' the user picked nothing.
        g_IndiceRicercato = 0
        g_Descrizione1Ricercata = ""
        g_Descrizione2Ricercata = ""
        g_Descrizione3Ricercata = ""
        g_Descrizione4Ricercata = ""
        ' Disposing the default form instance makes ShowDialog open a freshly built dialog that
        ' reads the search type set just below.
        F_CercaInGriglia.Dispose()
        g_CosaCercareInGriglia_FormCercaInGriglia = "ChiusureBanco"
        g_StringaDaCercareInGriglia_FormCercaInGriglia = ""
        F_CercaInGriglia.ShowDialog()
        g_StringaDaCercareInGriglia_FormCercaInGriglia = ""

        If g_Descrizione1Ricercata <> "" Then
            g_AggiornaPulsantiBancoInActivate = True

            ' Example: a chosen description "2F ..." gives s = "2F", which leads to the
            ' departments prompt.
            s = Mid$(g_Descrizione1Ricercata, 1, 2)
            If s = "1F" Then
                If MsgBox("Eseguire la chiusura giornaliera?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            ElseIf s = "2F" Then
                If MsgBox("Eseguire la chiusura giornaliera dei reparti?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            ElseIf s = "3F" Then
                If MsgBox("Eseguire la chiusura giornaliera dei PLU?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            End If

            ' The two method checks are independent. If the method text matches neither, nothing
            ' is sent, but the log below is still written.
            If MetodoDiComunicazione.Text = "Seriale (Xon / Xoff)" Then
                If SerialPort1.IsOpen Then SerialPort1.Close()
                SerialPort1.Open()
                SerialPort1.DtrEnable = True
                SerialPort1.RtsEnable = True
                Me.Cursor = Cursors.WaitCursor
                If SerialPort1.IsOpen Then
                    ' Only the two-character code (1F, 2F, 3F...) is written, here and over TCP.
                    SerialPort1.Write(Mid$(g_Descrizione1Ricercata, 1, 2))
                    SerialPort1.Close()
                End If
                Me.Cursor = Cursors.Default
            End If

            If MetodoDiComunicazione.Text = "TCP / IP (Xon / Xoff)" Then
                ' The port text is converted implicitly to the integer port number; a non-numeric
                ' value raises an error that jumps to Errore.
                ClienteNetwork = New System.Net.Sockets.TcpClient(Trim(IP.Text), Trim(PortaTCPIP.Text))
                AreaDati = System.Text.Encoding.ASCII.GetBytes(Mid$(g_Descrizione1Ricercata, 1, 2))
                FlussoTCP = ClienteNetwork.GetStream()
                FlussoTCP.Write(AreaDati, 0, AreaDati.Length)
                StringaInviataAlMisuratore.Text = "(W):" & Mid$(g_Descrizione1Ricercata, 1, 2)
                FlussoTCP.Close()
                ClienteNetwork.Close()
            End If

            ' Logs the full chosen description, not just the two-character code.
            If g_DisabilitaLogOperazioni = False Then
                ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Chiusura giornaliera vendita al banco: " & g_Descrizione1Ricercata, False)
            End If
        End If

        On Error GoTo 0
        Exit Sub
' On any error the open serial port or TCP stream is closed, the error text is shown, and the
' whole form is closed.
Errore:
        If MetodoDiComunicazione.Text = "Seriale (Xon / Xoff)" Then
            SerialPort1.Close()
        ElseIf FlussoTCP IsNot Nothing Then
            FlussoTCP.Close()
        End If
        MsgBox(Err.Description)
        Me.Close()
    End Sub

    Private Sub Cliente_TextChanged(sender As Object, e As EventArgs) Handles Cliente.TextChanged
        ' Grey marks the generic customer and orange marks a named one. RimuoviCliente relies on
        ' this by setting the generic name.
        If Cliente.Text = "CLIENTE GENERICO" Then
            Cliente.ForeColor = Color.FromArgb(64, 64, 64)
        Else
            Cliente.ForeColor = Color.Orange
        End If
    End Sub

    Private Sub ApriCassetto_Click(sender As Object, e As EventArgs) Handles ApriCassetto.Click
        On Error Resume Next
        ' Both the serial and the TCP/IP Xon/Xoff methods contain this text. In either case the
        ' "a" command goes out on SerialPort1, and any error is ignored.
        If MetodoDiComunicazione.Text.Contains("(Xon / Xoff)") Then
            If SerialPort1.IsOpen = True Then SerialPort1.Close()
            SerialPort1.Open()
            SerialPort1.DtrEnable = True
            SerialPort1.RtsEnable = True
            If SerialPort1.IsOpen = True Then SerialPort1.Write("a")
            ' Se non metto Sleep si pianta
            System.Threading.Thread.Sleep(1000)
            SerialPort1.Close()
        End If
        On Error GoTo 0
    End Sub

    Private Sub ApriMagazzino_Click(sender As Object, e As EventArgs) Handles ApriMagazzino.Click
        F_BancoMagazzino.Dispose()
        F_BancoMagazzino.ShowDialog()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Refreshes the date/time label on each timer tick.
        LabelOggi.Text = FormatDateTime(Now, DateFormat.LongDate) & "  " & FormatDateTime(Now, DateFormat.ShortTime)
    End Sub

    Private Sub SelezionaClienteDaCodice_Click(sender As Object, e As EventArgs) Handles SelezionaClienteDaCodice.Click
        Dim AC As String

        g_AggiornaPulsantiBancoInActivate = True



        ' Cancelling the InputBox returns an empty code, which matches no customer in the usual
        ' case and shows "not found".
        AC = InputBox("Inserisci il codice cliente:", "Codice Cliente")

        ' Looks up the customer in the in-memory table. Only the first matching row is copied into
        ' the form fields.
        Dim rows() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Codice = '" & ConvertiInStringa(AC) & "'")
        If rows.Count > 0 Then
            For Each DR As DataRow In rows
                IndiceCliente.Text = DR("Indice")
                CodiceCliente.Text = DR("Codice").ToString
                Cliente.Text = DR("RagioneSociale").ToString
                ListinoAnagrafica.Text = DR("Listino").ToString
                Sconto1Anagrafica.Text = DR("Sconto1").ToString
                Sconto2Anagrafica.Text = DR("Sconto2").ToString
                Exit For
            Next
            ' With the new customer in place, the price list in use and both button views are
            ' reloaded.
            CaricaSalvaListinoInUso("Carica")
            CaricaPulsantiInGriglia()
            CaricaPulsanti()
        Else
            MsgBox("Cliente non trovato!", MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub RimuoviCliente_Click(sender As Object, e As EventArgs) Handles RimuoviCliente.Click
        ' Restores the generic customer and clears its price list and discounts before reloading
        ' the list and buttons.
        IndiceCliente.Text = g_IndiceClienteGenerico
        CodiceCliente.Text = "CLIGEN"
        Cliente.Text = "CLIENTE GENERICO"
        ListinoAnagrafica.Text = ""
        Sconto1Anagrafica.Text = ""
        Sconto2Anagrafica.Text = ""

        CaricaSalvaListinoInUso("Carica")
        CaricaPulsantiInGriglia()
        CaricaPulsanti()
    End Sub

    ''' <summary>
    ''' Rebuilds the local image table from the article images in the MySQL table, then redraws the
    ''' buttons.
    ''' </summary>
    Private Sub AggiornaImmagini_Click(sender As Object, e As EventArgs) Handles AggiornaImmagini.Click
        Dim Comando_TMP As New OleDbCommand
        Dim CommandSQL_TMP As New MySqlCommand
        Dim reader_TMP As MySqlDataReader

        Dim Immagine_TMP As Byte() = Nothing
        Dim TotaleImg_TMP As Integer

        If MsgBox("Attenzione, aggiornare le immagini dei pulsanti in base a quelle presenti nelle rispettive schede articolo?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
            Exit Sub
        End If

        TotaleImg_TMP = 0
        ' Counting first sizes the progress bar. Example: a Totale of 120 sets Maximum to 120, and
        ' each image read adds 1.
        g_Comando = "Select COUNT(*) as Totale FROM TabellaImmagini where Tipo = 'ImmagineArticolo' "
        CommandSQL_TMP.CommandText = g_Comando
        CommandSQL_TMP.Connection = ConnessioneDB_FILE
        reader_TMP = CommandSQL_TMP.ExecuteReader
        If reader_TMP.HasRows Then
            reader_TMP.Read()
            TotaleImg_TMP = reader_TMP("Totale")
        End If
        reader_TMP.Close()

        ProgressBarImmaginiPulsanti.Value = 0
        ProgressBarImmaginiPulsanti.Maximum = TotaleImg_TMP
        ProgressBarImmaginiPulsanti.Visible = True
        Me.Cursor = Cursors.WaitCursor

        ' The local connection stays open across the delete and every SalvaImmagine call. A
        ' DataAdapter leaves an already open connection open, so it is closed once at the end.
        ConnessioneDBL.Open()

        ' Svuota la tabella
        g_Comando = "DELETE from TabellaImmaginiArticoli "
        Comando_TMP.CommandText = g_Comando
        Comando_TMP.Connection = ConnessioneDBL
        Comando_TMP.ExecuteNonQuery()
        Comando_TMP.Dispose()

        g_Comando = "Select * FROM TabellaImmagini where Tipo = 'ImmagineArticolo' "
        CommandSQL_TMP.CommandText = g_Comando
        CommandSQL_TMP.Connection = ConnessioneDB_FILE
        reader_TMP = CommandSQL_TMP.ExecuteReader

        If reader_TMP.HasRows Then
            While reader_TMP.Read()
                ' Images are stored as Base64 text in the source and as raw bytes locally. Each
                ' row is saved against the article index taken from IndiceAssociato.
                Immagine_TMP = Convert.FromBase64String(reader_TMP("ImmagineBase64"))
                SalvaImmagine(Immagine_TMP, reader_TMP("IndiceAssociato"))

                ProgressBarImmaginiPulsanti.Value = ProgressBarImmaginiPulsanti.Value + 1
                ProgressBarImmaginiPulsanti.Refresh()
                ' DoEvents lets the progress bar repaint during the long loop.
                Application.DoEvents()
            End While
        End If
        reader_TMP.Close()

        ConnessioneDBL.Close()

        CaricaPulsanti()

        Me.Cursor = Cursors.Default
        ProgressBarImmaginiPulsanti.Value = 0
        ProgressBarImmaginiPulsanti.Visible = False
        MsgBox("Aggiornamento immagini completato!", MsgBoxStyle.Information)

    End Sub

    ''' <summary>
    ''' Fills the whole local table to get its schema, so the command builder can generate the
    ''' INSERT. One row is appended, and Update writes only that new row. Errors are shown and
    ''' swallowed, so the caller's loop moves on to the next image.
    ''' </summary>
    Public Sub SalvaImmagine(ImmagineTMP() As Byte, IndiceArticoloTMP As Long)
        Dim sSQL As String = "SELECT * FROM TabellaImmaginiArticoli "

        Try
            ' Apertura tabella principale
            Dim da As New OleDbDataAdapter(sSQL, ConnessioneDBL)
            Dim cb As New OleDbCommandBuilder(da) 'le istruzioni INSERT, DELETE, e UPDATE
            Dim ds As New DataSet
            Dim dr As DataRow

            ' AddWithKey loads the primary key information that the command builder needs for the
            ' generated commands.
            da.MissingSchemaAction = MissingSchemaAction.AddWithKey
            da.Fill(ds, "TabellaImmaginiArticoli")

            dr = ds.Tables("TabellaImmaginiArticoli").NewRow

            dr("Immagine") = ImmagineTMP
            dr("IndiceArticolo") = IndiceArticoloTMP

            ds.Tables("TabellaImmaginiArticoli").Rows.Add(dr)

            da.Update(ds, "TabellaImmaginiArticoli")

        Catch ex As Exception
            MessageBox.Show("Errore: " & ex.Message)

        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Same customer loading as selection by code, but the customer comes from the search dialog.
    ''' An index of 0 after the dialog means no choice was made.
    ''' </summary>
    Private Sub CercaAnagrafica_Click(sender As Object, e As EventArgs) Handles CercaAnagrafica.Click
        g_AggiornaPulsantiBancoInActivate = True


        g_IndiceRicercato = 0
        g_Descrizione1Ricercata = ""
        g_Descrizione2Ricercata = ""
        g_Descrizione3Ricercata = ""
        g_Descrizione4Ricercata = ""
        F_CercaInGriglia.Dispose()
        g_CosaCercareInGriglia_FormCercaInGriglia = "Anagrafiche"
        g_StringaDaCercareInGriglia_FormCercaInGriglia = ""
        F_CercaInGriglia.ShowDialog()
        g_StringaDaCercareInGriglia_FormCercaInGriglia = ""

        If g_IndiceRicercato <> 0 Then
            ' Val turns the chosen index into a numeric filter value. Only the first matching row
            ' is used.
            Dim rows() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Indice = " & Val(g_IndiceRicercato) & "")
            If rows.Count > 0 Then
                For Each DR As DataRow In rows
                    IndiceCliente.Text = DR("Indice")
                    CodiceCliente.Text = DR("Codice").ToString
                    Cliente.Text = DR("RagioneSociale").ToString
                    ListinoAnagrafica.Text = DR("Listino").ToString
                    Sconto1Anagrafica.Text = DR("Sconto1").ToString
                    Sconto2Anagrafica.Text = DR("Sconto2").ToString
                    Exit For
                Next

                CaricaSalvaListinoInUso("Carica")
                CaricaPulsantiInGriglia()
                CaricaPulsanti()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads only the first configuration row with indice &gt; 0. When no row exists, the controls
    ''' keep their current values.
    ''' </summary>
    Public Sub CaricaConfigurazioniPerChiusura()
        Dim CommandSQL_TMP As New MySqlCommand
        Dim reader_TMP As MySqlDataReader

        g_Comando = "Select * from TabellaConfigurazioniMF where indice > 0"
        CommandSQL_TMP.CommandText = g_Comando
        CommandSQL_TMP.Connection = ConnessioneDB
        reader_TMP = CommandSQL_TMP.ExecuteReader

        If reader_TMP.HasRows Then
            reader_TMP.Read()
            Porta.Text = reader_TMP("Porta")
            BaudRate.Text = reader_TMP("BaudRate")
            Parita.Text = reader_TMP("Parita")
            DataBit.Text = reader_TMP("DataBit")
            StopBit.Text = reader_TMP("StopBit")
            SlowControl.Text = reader_TMP("SlowControl")
            If Not IsDBNull(reader_TMP("MetodoDiComunicazione")) Then MetodoDiComunicazione.Text = reader_TMP("MetodoDiComunicazione")
            ' An empty method defaults to serial Xon/Xoff, so the closure and drawer routines
            ' always find a known method text.
            If MetodoDiComunicazione.Text = "" Then MetodoDiComunicazione.Text = "Seriale (Xon / Xoff)"
            If Not IsDBNull(reader_TMP("IP")) Then IP.Text = reader_TMP("IP") Else IP.Text = ""
            If Not IsDBNull(reader_TMP("PortaTCPIP")) Then PortaTCPIP.Text = reader_TMP("PortaTCPIP") Else PortaTCPIP.Text = ""
        End If
        reader_TMP.Close()

        ' Each port setting is applied on its own under Resume Next. A bad value is skipped
        ' without stopping the rest, and text matching no listed name leaves that property
        ' unchanged.
        On Error Resume Next
        SerialPort1.BaudRate = Val(BaudRate.Text)
        SerialPort1.PortName = Porta.Text
        SerialPort1.DataBits = Val(DataBit.Text)
        If Parita.Text = "None" Then SerialPort1.Parity = System.IO.Ports.Parity.None
        If Parita.Text = "Odd" Then SerialPort1.Parity = System.IO.Ports.Parity.Odd
        If Parita.Text = "Even" Then SerialPort1.Parity = System.IO.Ports.Parity.Even
        If Parita.Text = "Mark" Then SerialPort1.Parity = System.IO.Ports.Parity.Mark
        If Parita.Text = "Space" Then SerialPort1.Parity = System.IO.Ports.Parity.Space
        If StopBit.Text = "None" Then SerialPort1.StopBits = System.IO.Ports.StopBits.None
        If StopBit.Text = "One" Then SerialPort1.StopBits = System.IO.Ports.StopBits.One
        If StopBit.Text = "Two" Then SerialPort1.StopBits = System.IO.Ports.StopBits.Two
        If StopBit.Text = "OnePointFive" Then SerialPort1.StopBits = System.IO.Ports.StopBits.OnePointFive
        If SlowControl.Text = "None" Then SerialPort1.Handshake = System.IO.Ports.Handshake.None
        If SlowControl.Text = "XOnXOff" Then SerialPort1.Handshake = System.IO.Ports.Handshake.XOnXOff
        If SlowControl.Text = "RequestToSend" Then SerialPort1.Handshake = System.IO.Ports.Handshake.RequestToSend
        If SlowControl.Text = "RequestToSendXOnXOff" Then SerialPort1.Handshake = System.IO.Ports.Handshake.RequestToSendXOnXOff
        On Error GoTo 0


        ' The RT printer method loads its own settings and shows the reprint and cancel buttons
        ' instead of the drawer button. Every other method does the reverse.
        If MetodoDiComunicazione.Text = "EPSON FP 81II RT" Then
            CaricaConfigurazioniEpson()

            RistampaScontrino.Visible = True
            AnnullaVecchioScontrino.Visible = True
            ApriCassetto.Visible = False
        Else
            RistampaScontrino.Visible = False
            AnnullaVecchioScontrino.Visible = False
            ApriCassetto.Visible = True
        End If
    End Sub

End Class
