' Imports the data-access layers for a form that copies a source database (an Access file, a SQL
' Server database, or a cloud SQL Server database chosen by a cloud code) into two MySQL
' databases, one for data and one for files. Importa_Click drives the run: it checks the form
' fields, the account and the licence date, and asks for confirmation. It then runs a
' compatibility check for the chosen source, sets the MySQL and source connection strings, and
' calls ImportaDati. For the cloud source, ControllaCorrettezzaDatabaseInCloud first calls
' ControllaCloudCode, which sets shared validity flags, and then CaricaDatiCloud, which fills the
' user and database name that every later cloud connection string reads. TabellaDaInserire decides
' which tables go to which MySQL database, and ContaRecordTabellaLocale counts the rows of one
' source table.
Imports System.Data.OleDb 'Libreria per Microsoft Acces
Imports System.Runtime.InteropServices 'Libreria da usare per il Console.write su Fil di testo
Imports MySql.Data.MySqlClient 'Libreria MySql
Imports System.Threading

Partial Public Class MeltaRix
    Inherits System.Windows.Forms.Form

#Region "Variabili"
    'Dati del database da importare
    'Dati CloudCode


#End Region
    ''' <summary>
    ''' Returns False and shows its own messages when the cloud code is rejected or the cloud
    ''' database cannot be opened and read; otherwise it returns True and stores the client VAT
    ''' number found in that database.
    ''' </summary>
    Public Function ControllaCorrettezzaDatabaseInCloud() As Boolean
        Dim connessione As New OleDbConnection
        Dim comando As New OleDbCommand
        'Setto il valore di ritorno come "CORRETTO"
        ControllaCorrettezzaDatabaseInCloud = True

        'Controllo la correttezza del CloudCode inserito dall'utente
        ControllaCloudCode(Trim(CloudCode.Text))

        'Verifico l'esito della corrispondenza del CloudCode inserito
        If g_CloudCodeNonCorretto Or g_CloudCodeScaduto Then
            Me.Cursor = Cursors.WaitCursor
            Me.Refresh()
            If g_CloudCodeScaduto Then
                MsgBox("Attenzione il CloudCode inserito non è più valido!", MsgBoxStyle.Critical)
            End If
            ' For an unrecognised code, the field gets focus with its text selected so the user
            ' can retype it, the cursor is restored and False is returned.
            If g_CloudCodeNonCorretto Then
                MsgBox("Attenzione il CloudCode inserito non è corretto!", MsgBoxStyle.Critical)
                CloudCode.Focus()
                CloudCode.SelectAll()
                Me.Cursor = Cursors.Default
                CloudCode.Focus()
                Return False
            End If
        End If

        'Carico i dati del cloud code in modo da utilizzare la PASSWORD per il DB come da regola standard
        CaricaDatiCloud()

        Dim Reader As OleDbDataReader

        'VERIFICO, IN BASE AI PARAMETRI PRESENTI IN CLOUD, SE VI SONO PER IL SOFTWARE SPECIFICATO IN INSTALLAZIONE
        'SE IL DATABASE ESISTE
        Select Case Software.Text
            ' The SQL password is a fixed prefix chosen by Software.Text followed by the text of
            ' PasswordAccessoCloud. Any Software value not listed takes the same prefix as the
            ' first branch.
            Case "Sollerix"
                PasswordServerSQL = "SollerixPWD0_" + PasswordAccessoCloud.Text
            Case "Winvoice"
                PasswordServerSQL = "WinvoicePWD0_" + PasswordAccessoCloud.Text
            Case "XBill"
                PasswordServerSQL = "XBillPWD0_" + PasswordAccessoCloud.Text
            Case Else
                PasswordServerSQL = "SollerixPWD0_" + PasswordAccessoCloud.Text
        End Select

        ' From here on, any error while opening or reading jumps to Hell, which sets the result to
        ' False and shows one generic message whatever step failed.
        On Error GoTo Hell

        'Creo la connessione all'Archivio SQL
        connessione.ConnectionString = "provider=sqloledb;Data Source=" + IPServerPrincipaleSQL + ";Initial Catalog=" + g_NomeDataBaseinCloud + ";User Id=" + UserServerSQL + ";Password=" + PasswordServerSQL + ";Connection Timeout=90;"
        ' The user and catalog in this connection string come from CaricaDatiCloud, so it must
        ' have run just before this point.
        connessione.Open()

        Dim SQL = "Select * from TabellaConfigurazioni where indice > 0 "
        comando.CommandText = SQL
        comando.Connection = connessione
        Reader = comando.ExecuteReader
        ' Only the first returned row is read. If the table has no row with indice > 0,
        ' g_PartitaIvaDBCliente keeps its previous value.
        If Reader.HasRows Then
            Reader.Read()
            g_PartitaIvaDBCliente = Reader.Item("PIva")
        End If
        Reader.Close()
        connessione.Close()
        On Error GoTo 0
        ' Leaving here on success keeps execution from falling into the error block below.
        Exit Function
Hell:
        ControllaCorrettezzaDatabaseInCloud = False
        MsgBox("Parametri di connessione al database inCloud non corretti!", MsgBoxStyle.Critical)
    End Function
    ''' <summary>
    ''' Looks up the prefixed cloud code in DBUtenti and sets g_CloudCodeNonCorretto,
    ''' g_CloudCodeScaduto, g_DatabaseInCloudTEST, g_DatabaseInCloudDaCreare and g_PartitaIvaCloud.
    ''' With Resume Next, a failed step is skipped rather than raised, and the caller only reads the
    ''' flags.
    ''' </summary>
    Public Sub ControllaCloudCode(CloudCodeTMP As String)
        On Error Resume Next
        Dim Connessione As New OleDbConnection
        Dim Comando As New OleDbCommand
        Dim Reader As OleDbDataReader
        Dim PrefissoLogin As String

        Connessione.ConnectionString = "provider=sqloledb;Data Source=" + IPServerPrincipaleSQL + ";Initial Catalog=DBUtenti;User Id=YOUR_DBUTENTI_USER;Password=YOUR_DBUTENTI_PASSWORD;"
        Connessione.Open()


        ' The create flag is cleared before each lookup, so a value left by an earlier code does
        ' not carry over; only the second and third branches below can set it back to True.
        g_DatabaseInCloudDaCreare = False
        'Verifico la presenza del CloudCode inserito nel SERVER SQL del DBUtenti ed i propri dati
        Select Case Software.Text
            Case "Sollerix"
                g_Comando = "Select Tipo, Scadenza, PartitaIva FROM Attivazioni WHERE WF_Login = ? "
                PrefissoLogin = "WFLG_"
            Case "Winvoice"
                g_Comando = "Select Tipo, Scadenza, PartitaIva FROM AttivazioniWinvoice WHERE WF_Login = ? "
                PrefissoLogin = "WILG_"
            Case "XBill"
                g_Comando = "Select Tipo, Scadenza, PartitaIva FROM AttivazioniXBill WHERE WF_Login = ? "
                PrefissoLogin = "XBLG_"
            Case Else
                g_Comando = "Select Tipo, Scadenza, PartitaIva FROM Attivazioni WHERE WF_Login = ? "
                PrefissoLogin = "WFLG_"
        End Select

        Comando.CommandText = g_Comando
        Comando.Connection = Connessione
        ' OleDb binds ? placeholders by position, so the parameter name is not matched. The value
        ' is the prefix plus the code, for example WFLG_ with code 1234 gives WFLG_1234.
        Comando.Parameters.AddWithValue("@WF_Login", PrefissoLogin + CloudCodeTMP)

        Reader = Comando.ExecuteReader
        If Reader.HasRows Then
            Reader.Read()

            Select Case Software.Text
                Case "Sollerix"
                    If Not IsDBNull(Reader.Item("Tipo")) Then
                        If Reader.Item("Tipo") = "TEST" Then
                            g_DatabaseInCloudTEST = True
                        Else
                            g_DatabaseInCloudTEST = False
                        End If
                    End If
                ' For these two Software values the test flag is always False, and a Tipo of
                ' DaCreare marks the cloud database as still to be created.
                Case "Winvoice", "XBill"
                    g_DatabaseInCloudTEST = False
                    If Not IsDBNull(Reader.Item("Tipo")) Then
                        If Reader.Item("Tipo") = "DaCreare" Then
                            g_DatabaseInCloudDaCreare = True
                        Else
                            g_DatabaseInCloudDaCreare = False
                        End If
                    End If
                Case Else
                    If Not IsDBNull(Reader.Item("Tipo")) Then
                        If Reader.Item("Tipo") = "TEST" Then
                            g_DatabaseInCloudTEST = True
                        Else
                            g_DatabaseInCloudTEST = False
                        End If
                    End If
            End Select

            ' A found row first counts as correct, but a null Scadenza below marks it incorrect
            ' again, so a record with no expiry date is rejected.
            g_CloudCodeNonCorretto = False

            'Controllo la scadenza del CloudCode
            If Not IsDBNull(Reader.Item("Scadenza")) Then
                ' Only the date parts are compared, so the expiry day itself is still valid. With
                ' Scadenza on the 10th, the code is accepted on the 10th and marked expired on the
                ' 11th.
                If Now.Date > DateValue(Reader.Item("Scadenza")) Then
                    g_CloudCodeScaduto = True
                Else
                    g_CloudCodeScaduto = False
                End If
            Else
                g_CloudCodeNonCorretto = True
            End If

            '************** DOPO IL 03/11/2015 *************
            '--------GESTIONE DELLA PARTITAIVA IN FASE DI IMPORT DEI DATI-----------
            If Not IsDBNull(Reader.Item("PartitaIva")) Then
                ' A null VAT number is stored as an empty string, so later code always finds a
                ' string.
                g_PartitaIvaCloud = Reader.Item("PartitaIva")
            Else
                g_PartitaIvaCloud = ""
            End If
            '************************************************
        Else
            ' With no matching login the code is marked incorrect; the expiry flag is not touched
            ' on this path.
            g_CloudCodeNonCorretto = True
        End If

        Reader.Close()
        Connessione.Close()
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Reads the whole activation record for the trimmed cloud code and copies the login, database
    ''' name, expiry date and email into shared fields. The prefixed login is used both as the SQL
    ''' user name and as g_CloudCode.
    ''' </summary>
    Public Sub CaricaDatiCloud()
        On Error Resume Next
        Dim Connessione As New OleDbConnection
        Dim Comando As New OleDbCommand
        Dim Reader As OleDbDataReader

        Connessione.ConnectionString = "provider=sqloledb;Data Source=" + IPServerPrincipaleSQL + ";Initial Catalog=DBUtenti;User Id=YOUR_DBUTENTI_USER;Password=YOUR_DBUTENTI_PASSWORD;"
        Connessione.Open()


        'Carico i dati del CloudCode ed il suo riferimento di database
        Dim PrefissoLogin As String
        Select Case Software.Text
            Case "Sollerix"
                g_Comando = "Select * FROM Attivazioni WHERE WF_Login = ? "
                PrefissoLogin = "WFLG_"
            Case "Winvoice"
                g_Comando = "Select * FROM AttivazioniWinvoice WHERE WF_Login = ? "
                PrefissoLogin = "WILG_"
            Case "XBill"
                g_Comando = "Select * FROM AttivazioniXBill WHERE WF_Login = ? "
                PrefissoLogin = "XBLG_"
            Case Else
                g_Comando = "Select * FROM Attivazioni WHERE WF_Login = ? "
                PrefissoLogin = "WFLG_"
        End Select

        Comando.CommandText = g_Comando
        Comando.Connection = Connessione
        Comando.Parameters.AddWithValue("@WF_Login", PrefissoLogin + Trim(CloudCode.Text))
        Reader = Comando.ExecuteReader
        If Reader.HasRows Then
            Reader.Read()
            UserServerSQL = Reader.Item("WF_Login")
            g_NomeDataBaseinCloud = Reader.Item("NomeDB")
            g_CloudCode = Reader.Item("WF_Login")
            g_ScadenzaAccessoCloud = Reader.Item("Scadenza")
            g_EmailAssociataCloudCode = Reader.Item("Email")
        Else
            ' With no matching record, the shared cloud fields and the code and password boxes are
            ' emptied, and the password box is enabled so the user can enter new values.
            PulisciCampiDatiCloud()
            CloudCode.Text = ""
            PasswordAccessoCloud.Text = ""
            PasswordAccessoCloud.Enabled = True
        End If
        Reader.Close()
        Connessione.Close()
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Blanks every shared cloud connection value, so a later cloud connection string built from
    ''' them carries no user, password or database name.
    ''' </summary>
    Public Sub PulisciCampiDatiCloud()
        UserServerSQL = ""
        PasswordServerSQL = ""
        g_NomeDataBaseinCloud = ""
        g_CloudCode = ""
        g_ScadenzaAccessoCloud = ""
        g_EmailAssociataCloudCode = ""
    End Sub
    ''' <summary>
    ''' Names in the first Case are never imported. For the dati destination, a table is skipped
    ''' when its lowercased name contains immagini, immagine, logoazienda or allegati. For file,
    ''' only such tables are kept. Any other destination accepts every table not in the first Case.
    ''' For example, TabellaImmaginiArticoli gives False for dati and True for file, and Clienti
    ''' gives True for dati and False for file.
    ''' </summary>
    Public Function TabellaDaInserire(ByVal NomeTabella As String, ByVal DatabaseDestinazione As String) As Boolean
        'PROCEDURA PER DEFINIRE QUALE TABELLA DEBBA ESSERE IMPORTATA IN BASE AL DATABASE DI DESTINAZIONE
        TabellaDaInserire = True
        Select Case NomeTabella
            Case "", "MSysCompactError", "TabellaContatoriFE", "TabellaContatoriPubblicita", "TabellaLicenza", "AccessoCloud"
                TabellaDaInserire = False
            Case Else
                Select Case DatabaseDestinazione
                    Case "dati"
                        'Controllo che la tabella non debba essere inserita nel "DATABASE-FILE"
                        If LCase(NomeTabella).Contains("immagini") Then
                            TabellaDaInserire = False
                        Else
                            If LCase(NomeTabella).Contains("immagine") Then
                                TabellaDaInserire = False
                            Else
                                If LCase(NomeTabella).Contains("logoazienda") Then
                                    TabellaDaInserire = False
                                Else
                                    If LCase(NomeTabella).Contains("allegati") Then
                                        TabellaDaInserire = False
                                    Else
                                    End If
                                End If
                            End If
                        End If
                    Case "file"
                        If Not LCase(NomeTabella).Contains("immagini") And Not LCase(NomeTabella).Contains("immagine") And Not LCase(NomeTabella).Contains("logoazienda") And Not LCase(NomeTabella).Contains("allegati") Then
                            TabellaDaInserire = False
                        Else
                        End If
                    Case Else
                End Select
        End Select
    End Function
    ''' <summary>
    ''' The checks run in order, and each failure restores the cursor and stops before anything is
    ''' written: empty fields, account, licence date, user confirmation, then the source-specific
    ''' compatibility check.
    ''' </summary>
    Private Sub Importa_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Importa.Click
        Me.Cursor = Cursors.WaitCursor
        Dim Cronometro As Stopwatch
        Dim TempoImpiegato As String

        If Not ControllaSeDatiValorizzati() Then
            MsgBox("Attenzione, valorizzare tutti i campi!", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        If Not ControllaCorrettezzaDatiAccount(Trim(Account.Text), Trim(Password.Text)) Then
            MsgBox("Attenzione, i dati dell'account del software ""BelneNix"" non sono corretti!", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' The licence stays usable on its expiry day and is refused from the following day.
        If DateValue(g_ScadenzaLicenza) < DateValue(Now.Date) Then
            MsgBox("Attenzione, la licenza del software ""BelneNix"" è scaduta!", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' DefaultButton2 makes No the default answer, so pressing Enter cancels the import.
        If MsgBox("Procedere con l'importazione del database?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2) = MsgBoxResult.No Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        'Verifico la compatibilità del database di origine
        Select Case TipoDatabase.Text
            Case "MS Access"
                If Not ControllaCorrettezzaArchivio() Then
                    MsgBox("Attenzione, l'archivio selezionato non è compatibile con il software ""BelneNix""!", MsgBoxStyle.Critical)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            ' The cloud check shows its own messages, so none is added here.
            Case "in Cloud"
                If Not ControllaCorrettezzaDatabaseInCloud() Then
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            Case "SQL Server"
                If Not ControllaCorrettezzaDatabaseSQLServerLocale() Then
                    MsgBox("Attenzione, il database SQL Server selezionato non è compatibile con il software ""BelneNix""!", MsgBoxStyle.Critical)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
        End Select

        ' The flag starts True and is read after ImportaDati to choose between the success and
        ' error outcomes.
        ProceduraConclusaSenzaErrori = True
        ' The form stays disabled while the import runs, which blocks further clicks until it is
        ' enabled again at the end.
        Me.Enabled = False
        CodiciArticoloInviati.Rows.Clear()
        CodiciArticoloDuplicatiTrovati = 0

        'Imposto le connessioni ai database MySql di destinazione
        ConnessioneDBMySql_Dati.ConnectionString = "Server=" + My.Settings.IPServerMySQL + "; Database=" + g_NomeDatabase + ";User Id=" + g_UtenteDatabase + ";Password=" + Password.Text + ";Port=3306;"
        ' The file database name is the data database name with dati replaced by file, for example
        ' cliente_dati becomes cliente_file. Replace changes every occurrence in the name.
        ConnessioneDBMySql_File.ConnectionString = "Server=" + My.Settings.IPServerMySQL + "; Database=" + g_NomeDatabase.Replace("dati", "file") + ";User Id=" + g_UtenteDatabase + ";Password=" + Password.Text + ";Port=3306;"

        TotaleMagazziniInDatabaseDaImportare = TrovaTotaleMagazziniInArchivio()
        ' More than 20 warehouses only produces a warning, and the import still goes ahead.
        If TotaleMagazziniInDatabaseDaImportare > 20 Then
            Me.Enabled = True
            MsgBox("Attenzione, il database selezionato contiene più di 20 magazzini configurati!", MsgBoxStyle.Exclamation)
        End If

        Cronometro = New Stopwatch
        Cronometro.Start()
        CaricaElencoTabelleDB()
        LabelTotaleRecord.Text = CStr(TrovaRecordTotaliArchivio())
        LabelTotaleRecord.Refresh()
        ' The progress bar's maximum is the total record count, parsed back from the label text so
        ' the bar and the label show the same figure.
        ProgressBar1.Maximum = CInt(Val(LabelTotaleRecord.Text))
        ProgressBar1.Value = 0

        'Imposto la connessione al database di origine
        Select Case TipoDatabase.Text
            Case "MS Access"
                ' The source connection string is built the same way as in
                ' ContaRecordTabellaLocale, so both read the same database.
                ConnessioneDBOrigine.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + PercorsoDatabaseMSAccess.Text + ";Jet OLEDB:Database Password=" + g_PasswordArchivio
            Case "in Cloud"
                ConnessioneDBOrigine.ConnectionString = "provider=sqloledb;Data Source=" + IPServerPrincipaleSQL + ";Initial Catalog=" + g_NomeDataBaseinCloud + ";User Id=" + UserServerSQL + ";Password=" + PasswordServerSQL + ";Connection Timeout=90;"
            Case "SQL Server"
                ConnessioneDBOrigine.ConnectionString = "provider=sqloledb;Data Source=" + IndirizzoSQLLocale.Text + "," + PortaSQLLocale.Text + ";Initial Catalog=" + NomeDatabaseSQLLocale.Text + ";User Id=" + UtenteSQLLocale.Text + ";Password=" + PasswordSQLLocale.Text + ";"
        End Select

        ImportaDati()
        Me.Cursor = Cursors.Default

        ' The data connection is opened before the log entries are written and closed only after
        ' the outcome has been reported.
        ConnessioneDBMySql_Dati.Open()
        Select Case TipoDatabase.Text
            Case "MS Access"
                ScriviLog(CStr(Date.Now), "", My.Computer.Name, "Importazione database " + TipoDatabase.Text + " (" + PercorsoDatabaseMSAccess.Text + ") - Esito: OK", "")
            Case "in Cloud"
                ScriviLog(CStr(Date.Now), "", My.Computer.Name, "Importazione database inCloud (Cloud Code: " + CloudCode.Text + ") - Esito: OK", "")
            Case "SQL Server"
                ScriviLog(CStr(Date.Now), "", My.Computer.Name, "Importazione database SQL Server (Indirizzo: " + IndirizzoSQLLocale.Text + ") - Esito: OK", "")
        End Select

        Cronometro.Stop()
        ' Only the hours, minutes and seconds components are used, so whole days are dropped from
        ' the text. For example, 1 h 5 min 7 s gives 1 ore 5 minuti e 7 secondi.
        TempoImpiegato = Int(Cronometro.Elapsed.Hours) & " ore " & Int(Cronometro.Elapsed.Minutes) & " minuti e " & Int(Cronometro.Elapsed.Seconds) & " secondi"
        Cronometro.Reset()

        ProgressBar1.Value = ProgressBar1.Maximum
        ProgressBar1.Refresh()

        If ProceduraConclusaSenzaErrori Then
            ScriviLog(CStr(Date.Now), "", My.Computer.Name, "Esito Importazione database: OK (" + TempoImpiegato + ")", "")
            MsgBox("Procedura completata con successo!" + vbCrLf + "Record importati: " + LabelTotaleRecord.Text + vbCrLf + "Tempo: " + TempoImpiegato, MsgBoxStyle.Information)
        Else
            ScriviLog(CStr(Date.Now), "", My.Computer.Name, "Esito Importazione database: Errore", "")
        End If

        ' The duplicate count is reported whether or not the import succeeded.
        If CodiciArticoloDuplicatiTrovati > 0 Then MsgBox("Errori - Codici articolo duplicati: " & CodiciArticoloDuplicatiTrovati, MsgBoxStyle.OkOnly)

        ConnessioneDBMySql_Dati.Close()
        Me.Enabled = True
        ProgressBar1.Value = 0
        ProgressBar1.Refresh()
    End Sub
    ''' <summary>
    ''' Opens a new connection to the current source for each call and counts the rows with Indice
    ''' &gt; 0, so the table must have an Indice column. The realignment pseudo-table returns 0
    ''' without connecting, and a null count also leaves 0.
    ''' </summary>
    Public Function ContaRecordTabellaLocale(ByVal NomeTabella As String) As Integer
        Dim connessione As New OleDbConnection
        Dim comando As New OleDbCommand

        ContaRecordTabellaLocale = 0
        If NomeTabella = NomeFittizioTabellaRiallineamentoDati Then Exit Function
        Select Case TipoDatabase.Text
            Case "MS Access"
                connessione.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + PercorsoDatabaseMSAccess.Text + ";Jet OLEDB:Database Password=" + g_PasswordArchivio
            Case "in Cloud"
                connessione.ConnectionString = "provider=sqloledb;Data Source=" + IPServerPrincipaleSQL + ";Initial Catalog=" + g_NomeDataBaseinCloud + ";User Id=" + UserServerSQL + ";Password=" + PasswordServerSQL + ";Connection Timeout=90;"
            Case "SQL Server"
                connessione.ConnectionString = "provider=sqloledb;Data Source=" + IndirizzoSQLLocale.Text + "," + PortaSQLLocale.Text + ";Initial Catalog=" + NomeDatabaseSQLLocale.Text + ";User Id=" + UtenteSQLLocale.Text + ";Password=" + PasswordSQLLocale.Text + ";"
        End Select

        Dim Reader As OleDbDataReader

        connessione.Open()

        ' The table name is inserted into the SQL text as is, so it must be a name the source
        ' database accepts without quoting.
        Dim SQL = "Select count(*) as SommaDiRecord FROM " + NomeTabella + " Where Indice > 0 "
        comando.CommandText = SQL
        comando.Connection = connessione

        Reader = comando.ExecuteReader
        If Reader.HasRows Then
            Reader.Read()
            If Not IsDBNull(Reader.Item("SommaDiRecord")) Then
                ContaRecordTabellaLocale = Reader.Item("SommaDiRecord")
            End If
        End If

        Reader.Close()
        connessione.Close()
    End Function

End Class
