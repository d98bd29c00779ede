' Handlers for the main startup form. Two menu commands turn an electronic invoice into a PDF: a
' plain .xml file or a signed .p7m file is copied to a working file, checked and cleaned. It is
' then sent as base64 to FileXMLToPDF, and the returned PDF is opened. Other handlers end the
' session, show today's appointments, and open service and support forms. A notification grid is
' built from NSO order messages and a local Access results table, and a timer rebuilds it once an
' INI status flag reports the update finished. Most state is shared through global g_ variables:
' folders, user, customer code and service flags.
#Disable Warning BC42016 ' Conversione non valida da "Double" a "Integer".
#Disable Warning BC42016 ' Conversione non valida da "Double" a "Integer".
Imports System.Security.Cryptography
Imports System.Security.Cryptography.Pkcs

Imports MySql.Data.MySqlClient
Imports System.Drawing.Text
Imports System.IO
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.Threading
Imports System.Net.Mail
Imports System.Security.Cryptography.X509Certificates
Imports System.Xml
Imports System.Drawing.Printing
Imports System.Math
Imports System.Threading.Thread
Imports BelneNix.Eventi_WriteUpDown

Partial Public Class F_PrimoAvvio
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Renders the chosen invoice with the "originale" layout. The steps are: unwrap or copy, load
    ''' and check the XML, clean it and save it under the invoice's own name, convert it to PDF,
    ''' replace the output folder's contents, and open the PDF.
    ''' </summary>
    Private Sub OriginaleToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles OriginaleToolStripMenuItem.Click

        Dim Codice As String
        ' The ddMMyyyyHHmmss timestamp gives the working copy a 14-digit suffix that changes every
        ' second, keeping it apart from earlier copies in the shared temp folder.
        Dim NomeFileXMLTemp As String = "XMLTemp-" & Format(Now(), "ddMMyyyyHHmmss") & ".xml"

        ' Called before the dialog opens, so it runs even when the user cancels.
        AggiornaCSSPerVisualizzazioneXML(g_CartellaCondivisaFileTemporanei, "Tutti")

        OpenFileDialog1.Filter = "Fattura Elettronica (*.xml,*.p7m)|*.xml;*.p7m"
        OpenFileDialog1.Title = "Seleziona fattura elettronica ..."
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            Me.Cursor = Cursors.WaitCursor

            ' From here a runtime error raises nothing and execution moves to the next statement,
            ' so a bad .p7m, unreadable XML or failed copy does not stop the handler.
            On Error Resume Next

            If Path.GetExtension(OpenFileDialog1.FileName) = ".p7m" Then
                ' A .p7m is a CMS envelope; Decode parses it and ContentInfo.Content holds the
                ' embedded invoice bytes, which are written raw as the working XML.
                Dim cms As SignedCms = New SignedCms()

                If File.Exists(OpenFileDialog1.FileName) Then
                    cms.Decode(File.ReadAllBytes(OpenFileDialog1.FileName))
                End If

                ' GetFileNameWithoutExtension strips only the last extension, so for a file named
                ' A.xml.p7m Codice is "A.xml".
                Codice = Path.GetFileNameWithoutExtension(OpenFileDialog1.FileName)

                File.WriteAllBytes(g_CartellaCondivisaFileTemporanei & "\" & NomeFileXMLTemp, cms.ContentInfo.Content)

            Else

                Codice = Path.GetFileNameWithoutExtension(OpenFileDialog1.FileName)

                ' A plain XML file is copied unchanged, so both branches leave an equivalent
                ' working file for the loading step below.
                File.Copy(OpenFileDialog1.FileName, g_CartellaCondivisaFileTemporanei & "\" & NomeFileXMLTemp)

            End If

            Dim FatturaXML As New XmlDocument
            ' With no resolver, loading fetches no external DTDs or entities referenced by the
            ' file.
            FatturaXML.XmlResolver = Nothing
            FatturaXML.Load(g_CartellaCondivisaFileTemporanei & "\" & NomeFileXMLTemp)
            Dim XMLCodifcato As String = FatturaXML.InnerXml

            ' A plain substring test on the whole markup: any XML that contains the header element
            ' name is accepted as an invoice.
            If XMLCodifcato.Contains("FatturaElettronicaHeader") = False Then
                MsgBox("Attenzione, il file selezionato non è una fattura elettronica.", MsgBoxStyle.Exclamation)
                Me.Cursor = Cursors.Default
                Exit Sub
            Else
                ' Only the cleaned text is saved and converted; the working copy under the
                ' timestamped name stays as it was loaded.
                XMLCodifcato = PulisciTestoFatturaXML(XMLCodifcato)

                ' WriteAllText overwrites an earlier file with the same Codice, so opening the
                ' same invoice twice reuses the name.
                File.WriteAllText(g_CartellaCondivisaFileTemporanei & "\" & Codice & ".xml", XMLCodifcato)

                If File.Exists(g_CartellaCondivisaFileTemporanei & "\" & Codice & ".xml") Then

                    Dim base64 As String = ""
                    Dim pdf() As Byte

                    ' The saved XML goes to FileXMLToPDF as base64 with the layout name and
                    ' Codice; the result is either base64 PDF data or text starting with "errore".
                    base64 = FileXMLToPDF(ConvertiFileInBase64(g_CartellaCondivisaFileTemporanei & "\" & Codice & ".xml"), "originale", Codice)


                    ' AndAlso skips Substring when the result is empty, so an empty result goes
                    ' straight to the error message.
                    If base64 <> "" AndAlso base64.Substring(0, 6) <> "errore" Then
                        pdf = Convert.FromBase64String(base64)

                        ' Every file at the top level of the PDF folder is deleted first, so the
                        ' folder holds only the PDF about to be written.
                        For Each f As String In Directory.GetFiles(g_CartellaCondivisaFileXMLToPDF, "*.*", SearchOption.TopDirectoryOnly)
                            File.Delete(f)
                        Next

                        ' FileMode.Create replaces a PDF of the same name.
                        Dim s As FileStream = New FileStream(g_CartellaCondivisaFileXMLToPDF & "\" & Codice & ".pdf", FileMode.Create)
                        s.Write(pdf, 0, pdf.Length)
                        s.Close()

                        ' When ChromeInstallato returns a non-empty path, that executable opens
                        ' the PDF; otherwise the shell opens it with the default program for .pdf.
                        If ChromeInstallato() <> "" Then
                            Process.Start(ChromeInstallato(), g_CartellaCondivisaFileXMLToPDF & "\" & Codice & ".pdf")
                        Else
                            Process.Start(g_CartellaCondivisaFileXMLToPDF & "\" & Codice & ".pdf")
                        End If

                    Else
                        MsgBox("Errore apertura file!", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End If

            End If

            ' Restores normal error handling, so later errors raise again.
            On Error GoTo 0

            Me.Cursor = Cursors.Default

        End If


    End Sub

    ''' <summary>
    ''' Same flow as the "originale" command, but it asks FileXMLToPDF for the "compatta" layout. It
    ''' also refuses simplified-format invoices before any file is written under the invoice name.
    ''' </summary>
    Private Sub CompattaToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CompattaToolStripMenuItem.Click

        Dim Codice As String
        Dim NomeFileXMLTemp As String = "XMLTemp-" & Format(Now(), "ddMMyyyyHHmmss") & ".xml"

        AggiornaCSSPerVisualizzazioneXML(g_CartellaCondivisaFileTemporanei, "Tutti")

        OpenFileDialog1.Filter = "Fattura Elettronica (*.xml,*.p7m)|*.xml;*.p7m"
        OpenFileDialog1.Title = "Seleziona fattura elettronica ..."
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            Me.Cursor = Cursors.WaitCursor

            On Error Resume Next

            If Path.GetExtension(OpenFileDialog1.FileName) = ".p7m" Then
                Dim cms As SignedCms = New SignedCms()

                If File.Exists(OpenFileDialog1.FileName) Then
                    cms.Decode(File.ReadAllBytes(OpenFileDialog1.FileName))
                End If

                Codice = Path.GetFileNameWithoutExtension(OpenFileDialog1.FileName)

                File.WriteAllBytes(g_CartellaCondivisaFileTemporanei & "\" & NomeFileXMLTemp, cms.ContentInfo.Content)

            Else

                Codice = Path.GetFileNameWithoutExtension(OpenFileDialog1.FileName)

                File.Copy(OpenFileDialog1.FileName, g_CartellaCondivisaFileTemporanei & "\" & NomeFileXMLTemp)

            End If

            Dim FatturaXML As New XmlDocument
            FatturaXML.XmlResolver = Nothing
            FatturaXML.Load(g_CartellaCondivisaFileTemporanei & "\" & NomeFileXMLTemp)
            Dim XMLCodifcato As String = FatturaXML.InnerXml

            If XMLCodifcato.Contains("FatturaElettronicaHeader") = False Then
                MsgBox("Attenzione, il file selezionato non è una fattura elettronica.", MsgBoxStyle.Exclamation)
                Me.Cursor = Cursors.Default
                Exit Sub
            Else
                XMLCodifcato = PulisciTestoFatturaXML(XMLCodifcato)

                ' The check runs on the cleaned text. An invoice whose FormatoTrasmissione is
                ' FSM10 stops here with a message pointing to the "Originale" print.
                If XMLCodifcato.Contains("<FormatoTrasmissione>FSM10</FormatoTrasmissione>") Then
                    MsgBox("Il presente documento è in forma semplificata, pertanto è necessario utilizzare la stampa " & Chr(34) & "Originale" & Chr(34) & ".", MsgBoxStyle.Exclamation)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If

                File.WriteAllText(g_CartellaCondivisaFileTemporanei & "\" & Codice & ".xml", XMLCodifcato)

                If File.Exists(g_CartellaCondivisaFileTemporanei & "\" & Codice & ".xml") Then

                    Dim base64 As String = ""
                    Dim pdf() As Byte

                    ' Only the layout argument differs from the "originale" command; the base64
                    ' handling and PDF output below are the same.
                    base64 = FileXMLToPDF(ConvertiFileInBase64(g_CartellaCondivisaFileTemporanei & "\" & Codice & ".xml"), "compatta", Codice)


                    If base64 <> "" AndAlso base64.Substring(0, 6) <> "errore" Then
                        pdf = Convert.FromBase64String(base64)

                        For Each f As String In Directory.GetFiles(g_CartellaCondivisaFileXMLToPDF, "*.*", SearchOption.TopDirectoryOnly)
                            File.Delete(f)
                        Next

                        Dim s As FileStream = New FileStream(g_CartellaCondivisaFileXMLToPDF & "\" & Codice & ".pdf", FileMode.Create)
                        s.Write(pdf, 0, pdf.Length)
                        s.Close()

                        If ChromeInstallato() <> "" Then
                            Process.Start(ChromeInstallato(), g_CartellaCondivisaFileXMLToPDF & "\" & Codice & ".pdf")
                        Else
                            Process.Start(g_CartellaCondivisaFileXMLToPDF & "\" & Codice & ".pdf")
                        End If

                    Else
                        MsgBox("Errore apertura file!", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End If

            End If

            On Error GoTo 0

            Me.Cursor = Cursors.Default

        End If

    End Sub

    Private Sub VisualizzaFileXMLFatturaElettronicaToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles VisualizzaFileXMLFatturaElettronicaToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' Ends the session, but only when no local FE status update is running. It logs the exit and
    ''' prunes old log records when logging is enabled, then closes the other open forms, this form
    ''' and both database connections before stopping the program.
    ''' </summary>
    Private Sub TerminaSessione2_Click(sender As System.Object, e As System.EventArgs) Handles TerminaSessione2.Click

        Me.Cursor = Cursors.WaitCursor

        ' This global flag blocks shutdown while the local FE update runs; the user is told to
        ' retry later.
        If g_AggiornamentoSituazioneLocaleFEInCorso = True Then

            MsgBox("Aggiornamento situazione locale FE in corso, riprovare più tardi ...", MsgBoxStyle.Exclamation)
            Me.Cursor = Cursors.Default
            Exit Sub

        Else

            If g_DisabilitaLogOperazioni = False Then
                ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Termina sessione", True)
                ' Old log records are pruned only on the same path that writes the exit entry, so
                ' with logging disabled neither happens.
                CancellareRecordVecchiLog()
            End If

            Me.Cursor = Cursors.Default

            MsgBox("Backup eseguito correttamente!", MsgBoxStyle.Information)

            ' The current form's name is passed so that this form is left open here; it closes
            ' itself a few lines below.
            ChiudiTuttiFormAperti(Me.Name)

            ' Set before Me.Close(), so the flag already holds True while this form closes.
            g_PuoiChiudereFormPrimoAvvio = True
            Me.Close()

            ' Each connection is closed only if it is open, so a connection that was never opened
            ' or was already closed is left alone.
            If ConnessioneDB.State = ConnectionState.Open Then ConnessioneDB.Close()
            If ConnessioneDB_FILE.State = ConnectionState.Open Then ConnessioneDB_FILE.Close()

            End

        End If

    End Sub

    Private Sub InformazioniAssistenza_Click(sender As System.Object, e As System.EventArgs) Handles InformazioniAssistenza.Click

        ' Any failure to start the browser is ignored, so the click simply does nothing.
        On Error Resume Next

        If ChromeInstallato() <> "" Then
            Process.Start(ChromeInstallato(), "https://www.assistenza-gestionale.example/it/assistenza")
        Else
            Process.Start("https://www.assistenza-gestionale.example/it/assistenza")
        End If

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Shows the appointment panel when the shared MySQL connection returns any row for today's
    ''' date. Rows with Tipo "Intervento" set one flag; rows with "Appuntamento", an empty Tipo or
    ''' NULL set the other. For example, rows "Intervento" then NULL set both and end the loop after
    ''' the second row. A single row with any other Tipo sets neither flag and leaves the panel
    ''' hidden.
    ''' </summary>
    Public Sub ControllaEsistenzaAppuntamentoOdierno()

        Dim FormCaricato As Boolean
        Dim IntervAssisTrovato As Boolean
        Dim myCommand As New MySqlCommand()

        ' The query text is also stored in the global g_Comando, replacing whatever it held
        ' before.
        g_Comando = "Select * From TabellaAppuntamenti Where Data = @Data "
        myCommand.CommandText = g_Comando
        ' The date is formatted by ConvertiInDataPerDBMySQL and passed as a parameter, not joined
        ' into the SQL text.
        myCommand.Parameters.AddWithValue("@Data", ConvertiInDataPerDBMySQL(Date.Now.Date))
        myCommand.Connection = ConnessioneDB

        Dim reader As MySqlDataReader
        Dim Campo As Object

        ' ConnessioneDB must already be open; this method neither opens nor closes it.
        reader = myCommand.ExecuteReader()

        If reader.HasRows Then

            Do While reader.Read

                If IsDBNull(reader("Tipo")) = False Then
                    Campo = reader("Tipo")
                    Select Case Campo
                        Case Is = "Intervento"
                            IntervAssisTrovato = True
                        Case Is = "Appuntamento"
                            FormCaricato = True
                        Case Is = ""
                            FormCaricato = True
                    End Select
                Else
                    FormCaricato = True
                End If

                ' Once both flags are set, the remaining rows cannot change the result, so reading
                ' stops early.
                If FormCaricato = True And IntervAssisTrovato = True Then Exit Do

            Loop

        End If

        ' The reader is closed before the panel is updated, which frees the shared connection for
        ' other commands.
        reader.Close()

        If FormCaricato = True Or IntervAssisTrovato = True Then
            PanelAppuntamentoIntervento.Visible = True
        Else
            PanelAppuntamentoIntervento.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Opens the document upload flow after checking that the FE service is enabled and the web
    ''' service is not under maintenance.
    ''' </summary>
    Private Sub ConservaDocumentiXML_Click(sender As System.Object, e As System.EventArgs) Handles ConservaDocumentiXML.Click

        On Error Resume Next

        If g_BloccoFE = True Then
            MsgBox("Attenzione servizio di fatturazione elettronica non attivo!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If g_WebServiceInManutenzione = True Then
            MsgBox(g_DicituraManutenzioneWebService, MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' The caller tag is set before the send form is created, so that form can read which flow
        ' started it.
        g_ChiChiamaFormInvio = "UploadDocumenti"
        Me.Cursor = Cursors.WaitCursor
        ' Closing the default instance disposes it; Show then creates a new one, which starts from
        ' a fresh state and reads the current caller tag.
        F_InviaFatturaXMLzalvoVo.Close()
        F_InviaFatturaXMLzalvoVo.Show()
        Me.Cursor = Cursors.Default

        On Error GoTo 0

    End Sub

    Private Sub IlPortaleDelCommercialista_Click(sender As System.Object, e As System.EventArgs) Handles IlPortaleDelCommercialista.Click

        On Error Resume Next

        If g_BloccoFE = True Then
            MsgBox("Attenzione servizio di fatturazione elettronica non attivo!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If g_WebServiceInManutenzione = True Then
            MsgBox(g_DicituraManutenzioneWebService, MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' As ConservaDocumentiXML_Click: the send form logs in to the service and then opens
        ' F_IlPortaleDelCommercialista.
        g_ChiChiamaFormInvio = "IlPortaleDelCommercialista"
        Me.Cursor = Cursors.WaitCursor
        F_InviaFatturaXMLzalvoVo.Close()
        F_InviaFatturaXMLzalvoVo.Show()
        Me.Cursor = Cursors.Default

        On Error GoTo 0

    End Sub

    Private Sub EstrattoContoClientiFornitori_Click(sender As System.Object, e As System.EventArgs) Handles EstrattoContoClientiFornitori.Click

        ' Errors while showing or focusing the form are ignored.
        On Error Resume Next

        F_SituazioneCompletaPagamentiAnagrafiche.Show()
        ' Restores the form if it was minimized, then moves focus to its Tutti control.
        F_SituazioneCompletaPagamentiAnagrafiche.WindowState = FormWindowState.Normal
        F_SituazioneCompletaPagamentiAnagrafiche.Tutti.Focus()

        On Error GoTo 0

    End Sub

    Private Sub CompattazioneDatabase_Click(sender As System.Object, e As System.EventArgs) Handles CompattazioneDatabase.Click
        F_CompattazioneDatabase.Show()
    End Sub

    ''' <summary>
    ''' Turns automatic FE notifications on or off for this user on this PC and saves the choice. A
    ''' customer code is required because AggiornaNotificheFE filters the results table by it.
    ''' </summary>
    Private Sub NotificheFEAutomatiche_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles NotificheFEAutomatiche.MouseUp

        If g_CodiceClientezalvoVo = "" Then
            MsgBox("Nessun codice cliente trovato, impossibile attivare le notifiche!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' Checked is flipped in code. Turning it off also hides the panel and stops the timer;
        ' turning it on starts the timer, which shows the panel once the update finishes.
        If NotificheFEAutomatiche.Checked = True Then
            NotificheFEAutomatiche.Checked = False
            GroupBoxNotificheFE.Visible = False
            TimerNotificheFE.Stop()
            TimerNotificheFE.Enabled = False
        Else
            NotificheFEAutomatiche.Checked = True
            TimerNotificheFE.Enabled = True
            TimerNotificheFE.Start()
        End If

        ' Boolean.GetHashCode returns 1 for True and 0 for False. The key contains the user and
        ' the machine name, so each user on each PC keeps a separate setting.
        ScriviVarInteger("F_PrimoAvvio_NotificheFEAutomatiche_" & g_Utente & "_" & My.Computer.Name, NotificheFEAutomatiche.Checked.GetHashCode())

        If NotificheFEAutomatiche.Checked = True Then

            If g_DisabilitaLogOperazioni = False Then
                ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Abilitazione notifiche FE per (Utente:" & g_Utente & " - Pc: " & My.Computer.Name & ")", False)
            End If

            MsgBox("Notifiche FE abilitate!", MsgBoxStyle.Information)
        Else

            If g_DisabilitaLogOperazioni = False Then
                ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Disabilitazione notifiche FE per (Utente:" & g_Utente & " - Pc: " & My.Computer.Name & ")", False)
            End If

            MsgBox("Notifiche FE disabilitate!", MsgBoxStyle.Exclamation)

        End If

    End Sub

    ''' <summary>
    ''' Removes any data binding and columns, then adds one fill-width Descrizione column in Arial
    ''' 9, so AggiornaNotificheFE can append rows to a clean grid.
    ''' </summary>
    Public Sub DimensionaGrigliaNotifiche()

        GrigliaNotificheFE.DataSource = Nothing
        GrigliaNotificheFE.RowCount = 1
        GrigliaNotificheFE.CurrentCell = Nothing
        GrigliaNotificheFE.ColumnCount = 0
        GrigliaNotificheFE.Refresh()
        GrigliaNotificheFE.Visible = False

        Dim Col1 As New DataGridViewTextBoxColumn
        Col1.HeaderText = "Descrizione"
        Col1.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        Col1.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        GrigliaNotificheFE.Columns.Insert(0, Col1)

        'Settaggi griglia
        GrigliaNotificheFE.Visible = True

    End Sub

    ''' <summary>
    ''' Rebuilds the notification grid; if the local FE database file is missing, it does nothing.
    ''' NSO order messages are added first, then result rows for the current customer code in Indice
    ''' order. Each row is highlighted by its text.
    ''' </summary>
    Public Sub AggiornaNotificheFE()

        If File.Exists(g_PercorsoDBFE) = False Then Exit Sub

        Dim Connessione_DB_NotificheFE As New OleDbConnection
        Dim Comando_DB_NotificheFE As New OleDbCommand
        Dim I As Integer
        Dim Query As String
        Dim reader As OleDbDataReader

        ' The grid is reset before the connection opens, so the grid is cleared even if the
        ' connection fails to open.
        DimensionaGrigliaNotifiche()

        ' The connection is created a few lines above, so it is always closed here and always gets
        ' this connection string.
        If Connessione_DB_NotificheFE.State = ConnectionState.Closed Then
            Connessione_DB_NotificheFE.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & g_PercorsoDBFE & ";Jet OLEDB:Database Password=ARCHIVE_PASSWORD_PLACEHOLDER"
            Connessione_DB_NotificheFE.Open()
        End If

        'Gestione Ordini NSO
        AggiornaNotificheOrdiniNSO()
        ' AggiornaNotificheOrdiniNSO fills the NotificheNSO list; each item becomes one row, and
        ' rows that mention "ordini NSO" are shown in bold green.
        For I = 0 To NotificheNSO.Items.Count - 1

            GrigliaNotificheFE.Rows.Add()
            GrigliaNotificheFE.Rows(GrigliaNotificheFE.RowCount - 1).Cells(0).Value = NotificheNSO.Items(I)

            If GrigliaNotificheFE.Rows(GrigliaNotificheFE.RowCount - 1).Cells(0).FormattedValue.ToString().Contains("ordini NSO") = True Then
                GrigliaNotificheFE.Rows(GrigliaNotificheFE.RowCount - 1).DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
                GrigliaNotificheFE.Rows(GrigliaNotificheFE.RowCount - 1).DefaultCellStyle.ForeColor = Drawing.Color.Green
            End If

        Next

        'Gestione Notifiche di Scarto da DB FE
        Query = "Select * From TabellaRisultati Where CodiceUtente2C = ? ORDER BY Indice "

        Comando_DB_NotificheFE.CommandText = Query
        ' OLE DB parameters are matched by position, so the "?" name is only a label for the
        ' single placeholder in the query.
        Comando_DB_NotificheFE.Parameters.AddWithValue("?", g_CodiceClientezalvoVo)
        Comando_DB_NotificheFE.Connection = Connessione_DB_NotificheFE

        reader = Comando_DB_NotificheFE.ExecuteReader()

        If reader.HasRows Then

            Do While reader.Read

                GrigliaNotificheFE.Rows.Add()
                GrigliaNotificheFE.Rows(GrigliaNotificheFE.RowCount - 1).Cells(0).Value = reader("Descrizione")

                ' The three checks run in sequence on the same row, so text that matches more than
                ' one phrase takes the colour of the last match.
                If GrigliaNotificheFE.Rows(GrigliaNotificheFE.RowCount - 1).Cells(0).FormattedValue.ToString().Contains("Notifiche di Scarto in Sospeso") = True Then
                    GrigliaNotificheFE.Rows(GrigliaNotificheFE.RowCount - 1).DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
                    GrigliaNotificheFE.Rows(GrigliaNotificheFE.RowCount - 1).DefaultCellStyle.ForeColor = Drawing.Color.Maroon
                End If

                If GrigliaNotificheFE.Rows(GrigliaNotificheFE.RowCount - 1).Cells(0).FormattedValue.ToString().Contains("Attesa di Esito da più di 30gg") = True Then
                    GrigliaNotificheFE.Rows(GrigliaNotificheFE.RowCount - 1).DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
                    GrigliaNotificheFE.Rows(GrigliaNotificheFE.RowCount - 1).DefaultCellStyle.ForeColor = Drawing.Color.FromArgb(192, 64, 0)
                End If

                If GrigliaNotificheFE.Rows(GrigliaNotificheFE.RowCount - 1).Cells(0).FormattedValue.ToString().Contains("Nuove fatture elettroniche ...") = True Then
                    GrigliaNotificheFE.Rows(GrigliaNotificheFE.RowCount - 1).DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
                    GrigliaNotificheFE.Rows(GrigliaNotificheFE.RowCount - 1).DefaultCellStyle.ForeColor = Drawing.Color.FromArgb(215, 172, 0)
                End If

            Loop

        End If

        reader.Close()

        ' Sorting is turned off so that the insertion order stays: NSO rows first, then results in
        ' Indice order.
        GrigliaNotificheFE.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaNotificheFE.Visible = True
        GrigliaNotificheFE.ClearSelection()

        If Connessione_DB_NotificheFE.State = ConnectionState.Open Then Connessione_DB_NotificheFE.Close()

    End Sub

    ''' <summary>
    ''' Selection is cleared on every mouse-up and every selection change, so the grid never shows a
    ''' highlighted row and acts as a plain message list.
    ''' </summary>
    Private Sub GrigliaNotificheFE_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles GrigliaNotificheFE.MouseUp
        GrigliaNotificheFE.ClearSelection()
    End Sub

    Private Sub GrigliaNotificheFE_SelectionChanged(sender As Object, e As System.EventArgs) Handles GrigliaNotificheFE.SelectionChanged
        GrigliaNotificheFE.ClearSelection()
    End Sub

    ''' <summary>
    ''' Polls the StatoAggiornamento key in the Parametri section of the FE INI file in the shared
    ''' folder. When it reads "Eseguito", the grid is rebuilt once and the timer stops. Each tick,
    ''' successful or not, counts as an attempt.
    ''' </summary>
    Private Sub TimerNotificheFE_Tick(sender As Object, e As System.EventArgs) Handles TimerNotificheFE.Tick

        If LeggiSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "Parametri", "StatoAggiornamento", "", False) = "Eseguito" Then

            AggiornaNotificheFE()

            Me.TimerNotificheFE.Stop()
            Me.TimerNotificheFE.Enabled = False

            If GrigliaNotificheFE.RowCount > 0 Then

                GroupBoxNotificheFE.Visible = True
                ' The panel is sent behind the other controls and anchored at the top-left corner.
                GroupBoxNotificheFE.SendToBack()
                GroupBoxNotificheFE.Location = New System.Drawing.Point(0, 0)
                ' The expression comes to Me.Height - 360; for a form 900 pixels high the panel is
                ' 540 pixels high.
                GroupBoxNotificheFE.Height = Me.Height - 725 + 390 - 0 - 25

            Else

                GroupBoxNotificheFE.Visible = False

            End If

        End If

        ' The counter is not reset here, so after 30 ticks the timer stops even if the status
        ' never reached "Eseguito".
        NumeroTentativiAggiornamentoNotifiche += 1

        If NumeroTentativiAggiornamentoNotifiche >= 30 Then
            Me.TimerNotificheFE.Stop()
            Me.TimerNotificheFE.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' The type text is set after Show, so on first display it is assigned after the form's Load
    ''' has run.
    ''' </summary>
    Private Sub SchedaInterventoToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SchedaInterventoToolStripMenuItem.Click

        Me.Cursor = Cursors.WaitCursor

        F_SchedaAssistenza.Show()
        F_SchedaAssistenza.WindowState = FormWindowState.Normal

        Me.Cursor = Cursors.Default

        F_SchedaAssistenza.TipoSchedaAssistenza.Text = "Intervento Esterno"

    End Sub

    Private Sub SchedaRiparazioneToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SchedaRiparazioneToolStripMenuItem.Click

        Me.Cursor = Cursors.WaitCursor

        F_SchedaAssistenza.Show()
        F_SchedaAssistenza.WindowState = FormWindowState.Normal

        Me.Cursor = Cursors.Default

        ' Same form as the intervention card; only the type text differs.
        F_SchedaAssistenza.TipoSchedaAssistenza.Text = "Riparazione"

    End Sub

    Private Sub StoricoToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles StoricoToolStripMenuItem.Click

        Me.Cursor = Cursors.WaitCursor

        ' Restoring WindowState brings the list back if it was left minimized.
        F_ElencoInterventiRiparazioni.Show()
        F_ElencoInterventiRiparazioni.WindowState = FormWindowState.Normal

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub ProgrammazioneInterventiToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ProgrammazioneInterventiToolStripMenuItem.Click

        Me.Cursor = Cursors.WaitCursor

        F_InterventiProgrammati.Show()
        F_InterventiProgrammati.WindowState = FormWindowState.Normal

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Starts the fetch of received NSO orders. The checks run in a fixed order: the NSO database
    ''' file exists, no fetch window is already visible, there is an internet connection, and the
    ''' service is active for the configured VAT number. The first two checks exit silently; the
    ''' last two show a message.
    ''' </summary>
    Private Sub RicevutiToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RicevutiToolStripMenuItem.Click

        If File.Exists(g_PercorsoDBNSO) = False Then Exit Sub

        ' A visible progress window means a fetch is already running, so a second click does
        ' nothing.
        If F_AggiornamentoOrdiniNSOInCorso.Visible = True Then Exit Sub

        If EsistenzaConnessioneInternet() = False Then
            MsgBox("Attenzione, connessione ad internet non presente, impossibile continuare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If OrdiniNSOAttivo() = False Then
            MsgBox("Servizio non attivo per la partita iva: " & g_PartitaIvaInseritaInConfigurazioni, MsgBoxStyle.Critical)
            Exit Sub
        End If

        F_AggiornamentoOrdiniNSOInCorso.Show()

    End Sub

End Class
