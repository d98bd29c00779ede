' Handlers for the main form. They open other forms, open web pages in Chrome or the default
' browser, start two helper executables and show a server-side notice to the user. TimerFE,
' TimerMessaggi and TimerPanelInfoVisibile each stop and disable themselves on their first tick,
' so each runs its work once per enabling. ControllaPresenzaMessaggiPerUtente reads the users
' database twice: first a message for the configured VAT number, then a message meant for
' everyone. The specific message wins over the general one, and a blocking message ends the
' application.
Imports MySql.Data.MySqlClient
Imports System.IO

Partial Public Class F_PrimoAvvio
    Inherits System.Windows.Forms.Form

    Private Sub RicercaLotti_Click(sender As System.Object, e As System.EventArgs) Handles RicercaLotti.Click

        ' Until On Error GoTo 0, any runtime error is skipped and execution continues with the
        ' next statement.
        On Error Resume Next

        ' If the global flag says no document type has lot handling enabled, the lot table is not
        ' opened. The user may open the document table instead, and the sub exits either way.
        If g_NessunDocumentoConGestioneLotti = True Then

            MsgBox("Attenzione, nessun documento abilitato per la gestione dei lotti!" & Chr(13) &
                    "Per poter utilizzare i lotti, abilitarla in almeno una tipologia di documento.", MsgBoxStyle.Exclamation)
            If MsgBox("Aprire la ""Tabella Documenti""?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then

                Cursor = Cursors.WaitCursor
                F_TabellaDocumenti.Show()
                ' Setting WindowState after Show restores the form if it was minimised. The wait
                ' cursor covers only the loading of the form.
                F_TabellaDocumenti.WindowState = FormWindowState.Normal
                Cursor = Cursors.Default

                ' Focus goes to the code field so the user can start typing at once.
                F_TabellaDocumenti.Codice.Focus()
            End If

            Exit Sub
        End If


        Cursor = Cursors.WaitCursor
        F_TabellaLotti.Show()
        F_TabellaLotti.WindowState = FormWindowState.Normal
        Cursor = Cursors.Default

        ' Focus goes to the lot number field once the form is shown.
        F_TabellaLotti.NumeroLotto.Focus()

        On Error GoTo 0

    End Sub

    Private Sub MovimentiSeriale_Click(sender As System.Object, e As System.EventArgs) Handles MovimentiSeriale.Click

        On Error Resume Next

        Cursor = Cursors.WaitCursor
        F_MovimentiSeriale.Show()
        F_MovimentiSeriale.WindowState = FormWindowState.Normal
        Cursor = Cursors.Default

        On Error GoTo 0

    End Sub

    Private Sub ElencoAllegati_Click(sender As System.Object, e As System.EventArgs) Handles ElencoAllegati.Click

        On Error Resume Next

        Cursor = Cursors.WaitCursor
        F_ElencoAllegati.Show()
        F_ElencoAllegati.WindowState = FormWindowState.Normal
        Cursor = Cursors.Default

        On Error GoTo 0

    End Sub

    Private Sub TimerFE_Tick(sender As System.Object, e As System.EventArgs) Handles TimerFE.Tick

        Dim EseguibileInEsecuzione As Boolean

        ' The local e-invoicing update runs only with a non-empty customer code, only when its
        ' helper executable is in the application folder, and only when no instance is already
        ' running. This keeps two updates from running together.
        If g_CodiceClientezalvoVo <> "" Then

            If File.Exists(My.Application.Info.DirectoryPath & "\AggiornaSituazioneLocaleFE.exe") = True Then


                EseguibileInEsecuzione = FunzioniGenerali.EseguibileInEsecuzione("AggiornaSituazioneLocaleFE.exe")

                If EseguibileInEsecuzione = False Then

                    EseguiAggiornamentoFESuDBLocale()

                    ' The notification timer starts only after the local update has run, and only
                    ' when the automatic notifications box is ticked.
                    If NotificheFEAutomatiche.Checked = True Then

                        TimerNotificheFE.Enabled = True
                        TimerNotificheFE.Start()

                    End If

                End If
            End If
        End If


        If g_CodiceClientezalvoVo <> "" Then

            ' The customer code and encrypted password are written to the INI file in the shared
            ' folder, section ParametriNSO. They are written before the launch below, so the file
            ' already holds the current values when NSO.exe starts.
            FunzioniGenerali.ScriviSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "ParametriNSO", "CodiceClientezalvoVo", g_CodiceClientezalvoVo, False)
            FunzioniGenerali.ScriviSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "ParametriNSO", "PasswordCifratazalvoVo", g_PasswordCifratazalvoVo, False)

            If File.Exists(My.Application.Info.DirectoryPath & "\NSO.exe") = True Then

                EseguibileInEsecuzione = FunzioniGenerali.EseguibileInEsecuzione("NSO.exe")

                If EseguibileInEsecuzione = False Then
                    ' NSO.exe is started with the argument 1, and only if it is present and not
                    ' already running.
                    Process.Start(IO.Path.Combine(My.Application.Info.DirectoryPath, "NSO.exe"), 1)
                End If

            End If

        End If

        ' Stopping and disabling here makes this a one-shot timer.
        TimerFE.Stop()
        TimerFE.Enabled = False

    End Sub

    Private Sub LogoSoftware_Click(sender As System.Object, e As System.EventArgs) Handles LogoSoftware.Click

        On Error Resume Next
        ' A non-empty result from ChromeInstallato is used as the executable, with the address as
        ' its argument. Otherwise Process.Start gets the address alone, and the system's default
        ' handler opens it.
        If ChromeInstallato() <> "" Then

            Process.Start(ChromeInstallato(), "https://www.fornitore.example")

        Else
            Process.Start("https://www.fornitore.example")

        End If
        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Looks up a user notice and either shows it in the news group box or, when it is marked
    ''' blocking, shows it in a message box and terminates the application.
    ''' </summary>
    Public Sub ControllaPresenzaMessaggiPerUtente()

        Dim NewsText As String
        Dim BoolBloccante As Boolean
        Dim NewsTextPerTutti As String
        Dim BoolBloccantePerTutti As Boolean
        Dim TestoTitolo As String
        Dim TestoTitoloPerTutti As String
        Dim LinkTitolo As String
        Dim LinkTitoloPerTutti As String
        Dim Sql As String

        Dim GenericConnection As New MySqlConnection, Cmd As New MySqlCommand

        Dim MyDataReader As MySqlDataReader

        ' Demo licences skip the lookup completely, and no connection is opened.
        If g_TipoLicenza = "Demo" Then Exit Sub

        GenericConnection.ConnectionString = g_StringaConnessioneDBUtenti
        GenericConnection.Open()

        ' Every value starts empty or False, so a missing or expired message leaves nothing to
        ' show.
        NewsText = ""
        BoolBloccante = False
        NewsTextPerTutti = ""
        BoolBloccantePerTutti = False
        TestoTitolo = ""
        TestoTitoloPerTutti = ""
        LinkTitolo = ""
        LinkTitoloPerTutti = ""

        ' The query is filtered by the configured VAT number through a parameter. Only the first
        ' returned row is read.
        Sql = "Select * FROM TabellaMessaggiUtenti where PIva = @PIva "

        Cmd.CommandText = Sql
        Cmd.Connection = GenericConnection
        Cmd.Parameters.AddWithValue("@PIva", g_PartitaIvaInseritaInConfigurazioni)

        MyDataReader = Cmd.ExecuteReader()

        If MyDataReader.HasRows = True Then
            MyDataReader.Read()

            ' The message is kept only if its expiry date is today or later. If the expiry equals
            ' today's date it is still shown; one day earlier and NewsText stays empty.
            If Not IsDBNull(MyDataReader("ScadenzaMessaggio")) Then
                ' Il messaggio ha una scadenza
                ' lo devo accodare solo se non è scaduto
                ' solo se la data odierno è minore o uguale  
                ' della data limite della scadenza

                ' 1A. Se scaduto non faccio veder nulla
                ' 1B. Se non scaduto lo accodo alla lista dei messaggi da visualizzare 

                Dim data As Date
                Dim dataCorrente As Date

                data = DateValue(MyDataReader("ScadenzaMessaggio"))
                dataCorrente = DateTime.Now

                If data >= DateValue(dataCorrente.Date) Then
                    NewsText = MyDataReader("Messaggio")
                End If

            Else
                ' Il messaggio non ha scadenza
                ' Lo accodo senza altre scelte possibili
                NewsText = MyDataReader("Messaggio")

            End If
            ' Title, link and blocking flag are read whether or not the message expired. They only
            ' take effect when NewsText ends up non-empty.
            TestoTitolo = MyDataReader("Titolo")
            LinkTitolo = MyDataReader("LinkTitolo")
            BoolBloccante = MyDataReader("Bloccante")

        End If
        MyDataReader.Close()

        ' The same command is reused. Rows with an empty or NULL PIva are the messages for all
        ' users, and the @PIva parameter is not referenced by this query.
        Sql = "Select * FROM TabellaMessaggiUtenti where PIva = '' OR PIva IS NULL "

        Cmd.CommandText = Sql
        Cmd.Connection = GenericConnection

        MyDataReader = Cmd.ExecuteReader()

        If MyDataReader.HasRows = True Then
            MyDataReader.Read()

            If Not IsDBNull(MyDataReader("ScadenzaMessaggio")) Then
                ' Il messaggio ha una scadenza
                ' lo devo accodare solo se non è scaduto
                ' solo se la data odierno è minore o uguale  
                ' della data limite della scadenza

                ' 1A. Se scaduto non faccio veder nulla
                ' 1B. Se non scaduto lo accodo alla lista dei messaggi da visualizzare 

                Dim data As Date
                Dim dataCorrente As Date

                data = DateValue(MyDataReader("ScadenzaMessaggio"))
                dataCorrente = DateTime.Now

                If data >= DateValue(dataCorrente.Date) Then
                    NewsTextPerTutti = MyDataReader("Messaggio")
                End If

            Else
                ' Il messaggio non ha scadenza
                ' Lo accodo senza altre scelte possibili
                NewsTextPerTutti = MyDataReader("Messaggio")

            End If
            TestoTitoloPerTutti = MyDataReader("Titolo")
            LinkTitoloPerTutti = MyDataReader("LinkTitolo")
            ' The blocking flag is read as an integer and passed through
            ' FunzioniGenerali.Converti10 to get the Boolean.
            BoolBloccantePerTutti = FunzioniGenerali.Converti10(CInt(MyDataReader("Bloccante")))

        End If
        MyDataReader.Close()
        ' The connection is closed before any UI is shown, so a message box or End never leaves it
        ' open.
        GenericConnection.Close()

        Dim link As New LinkLabel.Link

        ' The general message is considered only when the specific text is empty, that is, absent
        ' or expired. With a blocking message, End terminates the process as soon as the box is
        ' dismissed.
        If NewsText <> "" Then
            If BoolBloccante = True Then
                MsgBox(NewsText, MsgBoxStyle.Exclamation)

                End

            Else

                GroupBoxInfoNews.Visible = True

                News.Text = NewsText

                If TestoTitolo <> "" Then

                    LinkLabel1.Text = TestoTitolo
                    ' With a title, the label gets one Link whose LinkData is the stored link.
                    ' Without a title it shows a placeholder text and no Link is added.
                    link.LinkData = LinkTitolo
                    LinkLabel1.Links.Add(link)
                Else
                    LinkLabel1.Text = "Messaggio ..."
                End If

                ' DisegnaForm runs only after the news box is visible and its texts are set.
                DisegnaForm()


            End If


        ElseIf NewsTextPerTutti <> "" Then
            If BoolBloccantePerTutti = True Then
                MsgBox(NewsTextPerTutti, MsgBoxStyle.Exclamation)

                End

            Else

                GroupBoxInfoNews.Visible = True

                News.Text = NewsTextPerTutti

                If TestoTitoloPerTutti <> "" Then

                    LinkLabel1.Text = TestoTitoloPerTutti
                    link.LinkData = LinkTitoloPerTutti
                    LinkLabel1.Links.Add(link)
                Else
                    LinkLabel1.Text = "Messaggio ..."
                End If

                DisegnaForm()


            End If
        End If


    End Sub


    Private Sub TimerMessaggi_Tick(sender As System.Object, e As System.EventArgs) Handles TimerMessaggi.Tick

        ' The timer is stopped before the lookup, so the check runs once per enabling even while a
        ' message box is pending.
        TimerMessaggi.Stop()
        TimerMessaggi.Enabled = False

        ControllaPresenzaMessaggiPerUtente()

    End Sub

    Private Sub AcquistaLicenza_Click(sender As System.Object, e As System.EventArgs) Handles AcquistaLicenza.Click
        If ChromeInstallato() <> "" Then
            ' The purchase page address has g_PIva appended and is opened the same way as the logo
            ' link.
            Process.Start(ChromeInstallato(), "https://www.fornitore.example/acquisto/index/cod/Prodotto2024/piva/" & g_PIva)
        Else
            Process.Start("https://www.fornitore.example/acquisto/index/cod/Prodotto2024/piva/" & g_PIva)
        End If
    End Sub

    Private Sub LinkLabelRinnovaLicenza_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelRinnovaLicenza.LinkClicked
        If ChromeInstallato() <> "" Then
            ' This does the same as the purchase button: the same address, in Chrome if found.
            Process.Start(ChromeInstallato(), "https://www.fornitore.example/acquisto/index/cod/Prodotto2024/piva/" & g_PIva)
        Else
            Process.Start("https://www.fornitore.example/acquisto/index/cod/Prodotto2024/piva/" & g_PIva)
        End If
    End Sub

    Private Sub TimerPanelInfoVisibile_Tick(sender As System.Object, e As System.EventArgs) Handles TimerPanelInfoVisibile.Tick
        ' The info panel is hidden when it has no tabs, then this one-shot timer stops itself.
        If PanelInfo.TabCount = 0 Then
            PanelInfo.Visible = False
        Else
            PanelInfo.Visible = True
        End If

        TimerPanelInfoVisibile.Stop()
        TimerPanelInfoVisibile.Enabled = False
    End Sub

    Private Sub BackupDatabaseToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BackupDatabaseToolStripMenuItem.Click

        ' DefaultButton2 makes No the default button, so pressing Enter cancels the download.
        If MsgBox("Attenzione, questa procedura eseguirà il download del database web. Procedere?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) = MsgBoxResult.No Then
            Exit Sub
        End If

        If ChromeInstallato() <> "" Then
            ' The VAT number is encoded by FunzioniGenerali.CriptaPartitaIvaFE before it is
            ' appended to the backup address. The browser then performs the download.
            Process.Start(ChromeInstallato(), "https://bk.backupfornitore.example/backupdatabasesql/" & FunzioniGenerali.CriptaPartitaIvaFE(g_PIva))
        Else
            Process.Start("https://bk.backupfornitore.example/backupdatabasesql/" & FunzioniGenerali.CriptaPartitaIvaFE(g_PIva))
        End If

    End Sub

    Private Sub Importazione_Click(sender As System.Object, e As System.EventArgs) Handles Importazione.Click

        On Error Resume Next

        Cursor = Cursors.WaitCursor
        ' The import type is set before Show, so the form opens with clients/suppliers already
        ' selected.
        F_ImportazioneAnagrafiche.TipoImportazione.Text = "Clienti / Fornitori"
        F_ImportazioneAnagrafiche.Show()
        F_ImportazioneAnagrafiche.WindowState = FormWindowState.Normal
        F_ImportazioneAnagrafiche.FileDaImportare.Focus()
        Cursor = Cursors.Default

        On Error GoTo 0

    End Sub

    Private Sub StatisticheVelraRex_Click(sender As System.Object, e As System.EventArgs) Handles StatisticheVelraRex.Click
        ' With no On Error here, any error while showing the statistics form is raised to the
        ' caller.
        Cursor = Cursors.WaitCursor
        F_StatisticheVelraRex.Show()
        F_StatisticheVelraRex.WindowState = FormWindowState.Normal
        Cursor = Cursors.Default
    End Sub

End Class
