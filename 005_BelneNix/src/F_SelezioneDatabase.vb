' Connects the program to one company archive, chosen from a list of local MySql databases or
' cloud accounts, prepares that archive and then hands over to user selection. Load restores the
' last choices from the shared configuration file and fills the list. Accedi_Click then runs a
' fixed sequence: build the connection strings, open the _dati and _file connections, save the
' choices, create or update the tables, fill an empty archive with defaults, check the local
' Access database and load the shared in-memory dataset. The rest of the program uses the global
' connections and g_ variables set here, and the form only hides itself so it can be shown again.
Imports MySql.Data.MySqlClient

''' <summary>
''' Form di avvio: scelta del database dell'azienda (database MySql locale dall'elenco
''' DatabaseLocaliAccesso.ini, oppure account cloud dall'elenco Account.ini), connessione ai due
''' database &lt;nome&gt;_dati e &lt;nome&gt;_file, creazione/aggiornamento delle tabelle, database locale,
''' caricamento delle tabelle di appoggio, poi la selezione utente. Resta aperto (nascosto) per
''' tutta la sessione: "Cambia database / utente" lo mostra di nuovo.
''' </summary>
Public Class F_SelezioneDatabase

    'Sezione del file di configurazione in cui si ricordano le scelte di questo form
    Const SezioneIni As String = "SelezioneDatabase"

    ''' <summary>
    ''' Runs once, when the form is first created. Later returns to this form go through
    ''' VisibleChanged instead.
    ''' </summary>
    Private Sub F_SelezioneDatabase_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        'Serve per modificare l'icona
        If IO.File.Exists(Application.StartupPath + "\icona.ico") Then
            ' The icon file is optional. When it exists it goes into the global g_IconaForm, which
            ' other forms such as F_StampaAutomaticaDocumenti apply in their own Load when
            ' g_IconaFormImposta is true.
            g_IconaForm = New System.Drawing.Icon(Application.StartupPath + "\icona.ico")
            g_IconaFormImposta = True
        End If

        If g_IconaFormImposta = True Then
            Me.Icon = g_IconaForm
        End If

        ' Centres the form vertically in the primary screen's working area, then raises it by 50
        ' pixels: a 1040-pixel area and a 400-pixel form give 520 - 200 - 50 = 270.
        Me.Top = (Screen.PrimaryScreen.WorkingArea.Height / 2) - (Me.Height / 2) - 50

        ' Only major, minor and build are kept, so an assembly version a.b.c.d gives "a.b.c". This
        ' text is compared with the version in TabellaApp and in Parametri.ini, so a change in the
        ' fourth part never triggers an update.
        g_Versione = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build
        g_VersioneApp = g_Versione

        ' The working folders are created before any configuration file in g_CartellaCondivisa is
        ' read or written. CreateDirectory leaves folders that already exist as they are.
        CreaCartelleDiLavoro()
        ' The idle handler is attached only when the Mono runtime type is present, so on the .NET
        ' Framework RipristinaContestoDialoghi is not hooked.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then AddHandler Application.Idle, AddressOf RipristinaContestoDialoghi

        ControlloConfigurazioniWindowsErrate()

        'Ultime impostazioni utilizzate
        IPMySqlLocale.Text = LeggiSuIni(FileConfigurazioni(), SezioneIni, "IPMySqlLocale", "localhost", False)
        PortaMySqlLocale.Text = LeggiSuIni(FileConfigurazioni(), SezioneIni, "PortaMySqlLocale", "3306", False)
        UtenteMySqlLocale.Text = LeggiSuIni(FileConfigurazioni(), SezioneIni, "UtenteMySqlLocale", "", False)
        ' The stored value is the CriptaStringa output written by Accedi_Click, so it is turned
        ' back into plain text before it fills the field.
        PasswordMySqlLocale.Text = DecriptaStringa(LeggiSuIni(FileConfigurazioni(), SezioneIni, "PasswordMySqlLocale", "", False))

        ' "MySql" is the value g_TipoDatabase holds for a cloud account when Accedi_Click saves
        ' it. "MySql Locale", a missing key or any other text selects the local list.
        If LeggiSuIni(FileConfigurazioni(), SezioneIni, "TipoDatabase", "", False) = "MySql" Then
            TipoDatabaseCloud.Checked = True
        Else
            TipoDatabaseLocale.Checked = True
        End If

        ' The list is filled explicitly here because TipoDatabase_CheckedChanged ignores the radio
        ' changes made above while the form is still invisible.
        CaricaElencoDatabase()

    End Sub

    ''' <summary>
    ''' Accedi_Click also calls this directly when the connection fails, to unlock the controls it
    ''' disabled and clear the progress state.
    ''' </summary>
    Private Sub F_SelezioneDatabase_VisibleChanged(sender As Object, e As System.EventArgs) Handles Me.VisibleChanged
        'Ritorno da "Cambia database / utente" o dal riavvio dopo la compattazione
        If Me.Visible Then
            Accedi.Enabled = True
            GroupBoxDatabase.Enabled = True
            GroupBoxServerLocale.Enabled = True
            ProgressBarAggiornamento.Value = 0
            LabelStato.Text = ""
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Function FileConfigurazioni() As String
        ' This is the file that holds the SezioneIni keys. It lives in the shared folder that
        ' CreaCartelleDiLavoro creates.
        Return g_CartellaCondivisa & "\" & g_FileConfigurazioni
    End Function

    ''' <summary>
    ''' Crea la cartella dei dati dell'applicazione e le sue sottocartelle.
    ''' </summary>
    Sub CreaCartelleDiLavoro()
        IO.Directory.CreateDirectory(g_CartellaCondivisa)
        IO.Directory.CreateDirectory(g_CartellaCondivisaFileTemporanei)
        IO.Directory.CreateDirectory(g_CartellaTemporaneaBackupManuali)
        IO.Directory.CreateDirectory(g_CartellaCondivisaFileXMLToPDF)
        IO.Directory.CreateDirectory(g_PercorsoCartellaZip)
        IO.Directory.CreateDirectory(g_PercorsoCartella2CSol)
        IO.Directory.CreateDirectory(g_PercorsoCartella2CSolFileDaInviareTemp)
        IO.Directory.CreateDirectory(g_PercorsoCartella2CSolFileDaCaricareTemp)
        IO.Directory.CreateDirectory(g_CartellaCondivisa & "\ArchiviTMP")
    End Sub

    ''' <summary>
    ''' Riempie l'elenco con i database locali o con gli account cloud e riseleziona l'ultimo usato.
    ''' </summary>
    Sub CaricaElencoDatabase()

        Dim FileElenco As String
        Dim Sezione As String
        Dim Chiave As String
        Dim Voce As String

        ' The items are rebuilt from scratch on every call, so switching type or editing a list
        ' never leaves entries of the other kind.
        NomeDatabase.Items.Clear()
        ' Server, port, user and password boxes apply only to local databases. Cloud accounts take
        ' their server from the settings.
        GroupBoxServerLocale.Enabled = TipoDatabaseLocale.Checked

        ' Both list files use numbered keys in one section: NomeDatabase1, NomeDatabase2 and so
        ' on, or Account1, Account2 and so on.
        If TipoDatabaseLocale.Checked Then
            FileElenco = g_FileDatabaseLocaliAccesso
            Sezione = "ElencoDatabase"
            Chiave = "NomeDatabase"
        Else
            FileElenco = g_FileElencoAccount
            Sezione = "ElencoAccount"
            Chiave = "Account"
        End If

        If IO.File.Exists(FileElenco) Then
            ' Keys are read in order up to 1000, and the first empty value ends the list. With
            ' NomeDatabase1=alfa, NomeDatabase2 empty and NomeDatabase3=beta, only alfa is shown.
            For i As Integer = 1 To 1000
                Voce = LeggiSuIni(FileElenco, Sezione, Chiave & i, "", False)
                If Voce = "" Then Exit For
                NomeDatabase.Items.Add(Voce)
            Next
        End If

        ' The last database used is reselected only if it is still in the current list. Otherwise
        ' the first entry is selected, and an empty list selects nothing.
        Voce = LeggiSuIni(FileConfigurazioni(), SezioneIni, "UltimoDatabase", "", False)
        If NomeDatabase.Items.Contains(Voce) Then
            NomeDatabase.Text = Voce
        ElseIf NomeDatabase.Items.Count > 0 Then
            NomeDatabase.SelectedIndex = 0
        End If

    End Sub

    ''' <summary>
    ''' This handles both radio buttons, so one switch fires twice (one unchecked, one checked) and
    ''' rebuilds the list twice with the same result. The Visible check skips the changes made
    ''' during Load.
    ''' </summary>
    Private Sub TipoDatabase_CheckedChanged(sender As Object, e As System.EventArgs) Handles TipoDatabaseLocale.CheckedChanged, TipoDatabaseCloud.CheckedChanged
        If Me.Visible Then CaricaElencoDatabase()
    End Sub

    Private Sub ModificaElenco_Click(sender As System.Object, e As System.EventArgs) Handles ModificaElenco.Click
        If TipoDatabaseLocale.Checked Then
            ' Each editor is disposed after it closes, so its default instance is created anew the
            ' next time it opens. The list is then reloaded to show the edits.
            F_DatabaseLocaliAccesso.ShowDialog()
            F_DatabaseLocaliAccesso.Dispose()
        Else
            F_UtentiAccesso.ShowDialog()
            F_UtentiAccesso.Dispose()
        End If
        CaricaElencoDatabase()
    End Sub

    ''' <summary>
    ''' Password dell'account cloud, salvata cifrata accanto all'account in Account.ini.
    ''' </summary>
    Function PasswordAccount(ByVal Account As String) As String
        ' Account<i> and PasswordAccount<i> share the same index. The first exact match on the
        ' account name returns its decrypted password. An unknown name, or one after a gap in the
        ' numbering, returns an empty string.
        For i As Integer = 1 To 1000
            Dim Voce As String = LeggiSuIni(g_FileElencoAccount, "ElencoAccount", "Account" & i, "", False)
            If Voce = "" Then Exit For
            If Voce = Account Then
                Return DecriptaStringa(Trim(LeggiSuIni(g_FileElencoAccount, "ElencoAccount", "PasswordAccount" & i, "", False)))
            End If
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Valorizza le variabili del database scelto e le stringhe di connessione dei due database.
    ''' </summary>
    Sub ImpostaDatabaseSelezionato()

        ' One base name serves both databases: "azienda" connects to azienda_dati for the data and
        ' azienda_file for the files, on the same server with the same credentials.
        Dim NomeBase As String = Trim(NomeDatabase.Text)
        Dim Server As String
        Dim Porta As String
        Dim Utente As String
        Dim Password As String

        ' For a local database, server, port, user and password come from the form, all trimmed
        ' except the password. For the cloud, the account name is also the MySql user, the server
        ' comes from My.Settings.IPServerCloud and the port is fixed at 3306.
        If TipoDatabaseLocale.Checked Then
            g_TipoDatabase = "MySql Locale"
            g_IPMySqlLocale = Trim(IPMySqlLocale.Text)
            g_PortaMySqlLocale = Trim(PortaMySqlLocale.Text)
            g_NomeDatabaseMySqlLocale = NomeBase
            g_UtenteDatabaseMySqlLocale = Trim(UtenteMySqlLocale.Text)
            g_PasswordUtenteMySqlLocale = PasswordMySqlLocale.Text
            Server = g_IPMySqlLocale
            Porta = g_PortaMySqlLocale
            Utente = g_UtenteDatabaseMySqlLocale
            Password = g_PasswordUtenteMySqlLocale
        Else
            g_TipoDatabase = "MySql"
            g_Account = NomeBase
            g_IPServer = My.Settings.IPServerCloud
            g_UtenteDatabase = NomeBase
            g_PasswordAccount = PasswordAccount(NomeBase)
            Server = g_IPServer
            Porta = "3306"
            Utente = g_UtenteDatabase
            Password = g_PasswordAccount
        End If

        ' g_NomeDatabase holds only the _dati name, not the _file one.
        g_NomeDatabase = NomeBase & "_dati"

        ' The two strings differ only in the Database part. Both set a 120-second default timeout
        ' for every command run on these connections.
        g_StringaConnessioneDB = "Server=" & Server & "; Database=" & NomeBase & "_dati" & ";User Id=" & Utente & ";Password=" & Password & ";Port=" & Porta & ";default command timeout=120;"
        g_StringaConnessioneDB_FILE = "Server=" & Server & "; Database=" & NomeBase & "_file" & ";User Id=" & Utente & ";Password=" & Password & ";Port=" & Porta & ";default command timeout=120;"

        ' Connection string for the local Access file at g_PercorsoDBL, opened through the Jet
        ' OLEDB provider. Accedi_Click assigns it to ConnessioneDBL.
        g_StringaConnessioneDBL = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & g_PercorsoDBL & ";Jet OLEDB:Database Password=" & "DB_PASSWORD_PLACEHOLDER"

    End Sub

    Function ApriConnessioni() As Boolean

        Try
            ' Connections left open by a previous login are closed first, so the new strings are
            ' set on closed connections. The data connection is opened before the file connection.
            If ConnessioneDB.State <> ConnectionState.Closed Then ConnessioneDB.Close()
            If ConnessioneDB_FILE.State <> ConnectionState.Closed Then ConnessioneDB_FILE.Close()
            ConnessioneDB.ConnectionString = g_StringaConnessioneDB
            ConnessioneDB_FILE.ConnectionString = g_StringaConnessioneDB_FILE
            ConnessioneDB.Open()
            ConnessioneDB_FILE.Open()
            Return True
        Catch ex As Exception
            If ConnessioneDB.State <> ConnectionState.Closed Then ConnessioneDB.Close()
            MsgBox("Impossibile connettersi al database """ & Trim(NomeDatabase.Text) & """!" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Confronta la versione registrata nel database (TabellaApp) con quella del programma:
    ''' database vuoto o di un'altra versione = "DaCreare" (le procedure di creazione aggiungono solo
    ''' le tabelle e le colonne mancanti), altrimenti "Nessuno".
    ''' </summary>
    Sub DecidiAggiornamentoDatabase()

        Dim Comando As New MySqlCommand
        Dim VersioneDatabase As Object = Nothing

        Try
            ' ExecuteScalar returns the first column of the first row, so the version read belongs
            ' to the row with the lowest Indice above zero. An empty table gives Nothing.
            Comando.CommandText = "SELECT Versione FROM TabellaApp WHERE Indice > 0 ORDER BY Indice"
            Comando.Connection = ConnessioneDB
            VersioneDatabase = Comando.ExecuteScalar()
        Catch ex As MySqlException
            'TabellaApp non esiste ancora: database vuoto
        End Try
        Comando.Dispose()

        If VersioneDatabase Is Nothing OrElse IsDBNull(VersioneDatabase) Then
            g_VersioneDatabasePrimaDellAggiornamento = ""
        Else
            g_VersioneDatabasePrimaDellAggiornamento = VersioneDatabase.ToString
        End If

        ' No stored version always means the tables are created. When the stored version differs
        ' from g_VersioneApp, AggiornaDatabase decides: True runs the table procedure and keeps
        ' the stored version in g_ReleasePrimaDiAggiornamento, False skips it. Equal versions give
        ' "Nessuno".
        If g_VersioneDatabasePrimaDellAggiornamento = "" Then
            g_TipoAggiornamentoDatabase = "DaCreare"
            g_ReleasePrimaDiAggiornamento = g_VersioneApp
        ElseIf g_VersioneDatabasePrimaDellAggiornamento <> g_VersioneApp And AggiornaDatabase(g_VersioneDatabasePrimaDellAggiornamento, g_VersioneApp) Then
            g_TipoAggiornamentoDatabase = "DaCreare"
            g_ReleasePrimaDiAggiornamento = g_VersioneDatabasePrimaDellAggiornamento
        Else
            g_TipoAggiornamentoDatabase = "Nessuno"
            g_ReleasePrimaDiAggiornamento = g_VersioneApp
        End If

    End Sub

    Function ArchivioVuoto() As Boolean
        Dim Comando As New MySqlCommand
        Comando.CommandText = "SELECT COUNT(*) FROM TabellaConfigurazioni"
        Comando.Connection = ConnessioneDB
        ' COUNT(*) comes back as a 64-bit integer. Zero rows in TabellaConfigurazioni marks a new
        ' archive, which Accedi_Click fills with default parameters.
        ArchivioVuoto = (CLng(Comando.ExecuteScalar()) = 0)
        Comando.Dispose()
    End Function

    Function LeggiPartitaIvaArchivio() As String
        Dim Comando As New MySqlCommand
        Dim Valore As Object
        ' The row with the lowest Indice supplies the partita IVA. An empty table or a NULL PIva
        ' gives an empty string, which Accedi_Click replaces with the account setting.
        Comando.CommandText = "SELECT PIva FROM TabellaConfigurazioni ORDER BY Indice LIMIT 1"
        Comando.Connection = ConnessioneDB
        Valore = Comando.ExecuteScalar()
        Comando.Dispose()
        If Valore Is Nothing OrElse IsDBNull(Valore) Then Return ""
        Return Valore.ToString
    End Function

    Sub AvanzaProgressBar(ByVal Testo As String)
        LabelStato.Text = Testo
        ' The increment stops at Maximum, so extra steps after the bar is full only change the
        ' label instead of raising an out-of-range error.
        If ProgressBarAggiornamento.Value < ProgressBarAggiornamento.Maximum Then ProgressBarAggiornamento.Value += 1
        Me.Refresh()
    End Sub

    Private Sub Accedi_Click(sender As System.Object, e As System.EventArgs) Handles Accedi.Click

        If Trim(NomeDatabase.Text) = "" Then
            MsgBox("Selezionare il database!", MsgBoxStyle.Critical)
            NomeDatabase.Focus()
            Exit Sub
        End If

        ' Only the server address and the user are required for a local database. Port and
        ' password may stay empty.
        If TipoDatabaseLocale.Checked And (Trim(IPMySqlLocale.Text) = "" Or Trim(UtenteMySqlLocale.Text) = "") Then
            MsgBox("Indicare server e utente del database MySql locale!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' The controls stay locked for the whole sequence. They are re-enabled only through
        ' VisibleChanged, either after a failed connection or when the form is shown again.
        Me.Cursor = Cursors.WaitCursor
        Accedi.Enabled = False
        GroupBoxDatabase.Enabled = False
        GroupBoxServerLocale.Enabled = False
        ProgressBarAggiornamento.Value = 0
        ' Seven steps match the seven AvanzaProgressBar calls below. The create/update branch
        ' replaces this maximum with g_MassimoValoreProgressBarCreazioneDatabase.
        ProgressBarAggiornamento.Maximum = 7

        LabelStato.Text = "Connessione al database ..."
        Me.Refresh()

        ' This must run before ApriConnessioni, which uses the connection strings built here.
        ImpostaDatabaseSelezionato()

        If Not ApriConnessioni() Then
            F_SelezioneDatabase_VisibleChanged(Me, EventArgs.Empty)
            Exit Sub
        End If
        AvanzaProgressBar("Connessione eseguita")

        'Impostazioni ricordate al prossimo avvio
        ScriviSuIni(FileConfigurazioni(), SezioneIni, "TipoDatabase", g_TipoDatabase, False)
        ScriviSuIni(FileConfigurazioni(), SezioneIni, "UltimoDatabase", Trim(NomeDatabase.Text), False)
        If TipoDatabaseLocale.Checked Then
            ScriviSuIni(FileConfigurazioni(), SezioneIni, "IPMySqlLocale", g_IPMySqlLocale, False)
            ScriviSuIni(FileConfigurazioni(), SezioneIni, "PortaMySqlLocale", g_PortaMySqlLocale, False)
            ScriviSuIni(FileConfigurazioni(), SezioneIni, "UtenteMySqlLocale", g_UtenteDatabaseMySqlLocale, False)
            ScriviSuIni(FileConfigurazioni(), SezioneIni, "PasswordMySqlLocale", CriptaStringa(g_PasswordUtenteMySqlLocale), False)
        End If

        'Creazione / aggiornamento delle tabelle del database
        ValorizzaVettoreDataseDaNonAggiornare()
        ' Needs the open data connection. The g_TipoAggiornamentoDatabase it sets decides whether
        ' F_CreazioneAggiornamentoDBMySql runs.
        DecidiAggiornamentoDatabase()
        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            ProgressBarAggiornamento.Maximum = g_MassimoValoreProgressBarCreazioneDatabase
            LabelStato.Text = "Creazione / aggiornamento database ..."
            Me.Refresh()
            F_CreazioneAggiornamentoDBMySql.ShowDialog()
            F_CreazioneAggiornamentoDBMySql.Dispose()
            ' Records for the rest of the session whether the table procedure ran on this login.
            g_EseguitoAggiornamentoDatabase = True
        Else
            g_EseguitoAggiornamentoDatabase = False
        End If
        AvanzaProgressBar("Database aggiornato")

        'Nuovo archivio: parametri predefiniti
        If ArchivioVuoto() Then
            LabelStato.Text = "Inserimento parametri predefiniti ..."
            Me.Refresh()
            InserisciParametriDefaultArchivio()
        End If
        AvanzaProgressBar("Parametri archivio")

        'Database locale (stampe, log, visualizzazioni)
        If ConnessioneDBL.State <> ConnectionState.Closed Then ConnessioneDBL.Close()
        ConnessioneDBL.ConnectionString = g_StringaConnessioneDBL
        ' The Access file is created or updated when it is missing, or when VersioneDBLocale in
        ' Parametri.ini (in the program folder, not the shared one) differs from g_Versione.
        If Not IO.File.Exists(g_PercorsoDBL) Or LeggiSuIni(My.Application.Info.DirectoryPath + "\Parametri.ini", "Generali", "VersioneDBLocale", "", False) <> g_Versione Then
            F_CreazioneAggiornamentoDBAccess.ShowDialog()
            F_CreazioneAggiornamentoDBAccess.Dispose()
        End If
        AvanzaProgressBar("Database locale")

        SelezionaPercorsoArchivioComuni("")
        AvanzaProgressBar("Archivio comuni")

        'Tabelle di appoggio in memoria
        LabelStato.Text = "Caricamento dati ..."
        Me.Refresh()
        ' The dataset is created and then filled with every table. Other forms read it, for
        ' example TabellaArticoli and TabellaMagazzini in F_SpostamentoArticoli and
        ' TabellaTipologieDocumenti in F_StampaAutomaticaDocumenti.
        CreaDatasetGenericoDiAppoggio()
        CaricaDatasetGenericoDiAppoggio("Tutte")
        AvanzaProgressBar("Dati caricati")

        LeggiValoriAggiornamentoDB()
        g_PIva = LeggiPartitaIvaArchivio()
        'Archivio senza partita iva: quella dell'account del fornitore (impostazione PartitaIvaAccount)
        If Trim(g_PIva) = "" Then g_PIva = My.Settings.PartitaIvaAccount
        g_DataUltimoAccesso = Date.Today
        g_PrimoAvvio = True
        AvanzaProgressBar("")

        Me.Cursor = Cursors.Default
        ' The form is hidden, not closed. Closing it would run FormClosing and shut the two
        ' connections the rest of the session uses.
        Me.Hide()
        F_SelezioneUtente.Show()

    End Sub

    Private Sub Esci_Click(sender As System.Object, e As System.EventArgs) Handles Esci.Click
        Me.Close()
    End Sub

    Private Sub F_SelezioneDatabase_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Errors while closing are ignored, so a failed Close does not block the form from
        ' closing. Only connections in the Open state are closed.
        On Error Resume Next
        If ConnessioneDB.State = ConnectionState.Open Then ConnessioneDB.Close()
        If ConnessioneDB_FILE.State = ConnectionState.Open Then ConnessioneDB_FILE.Close()
        On Error GoTo 0
    End Sub

End Class
