Imports System.IO

''' <summary>
''' Documenti > Ordini NSO > Ricevuti: the wait window while NSO.exe (program 003) downloads the
''' received orders into DBNSO.mdb. The two programs talk through FE-BelneNix.ini [ParametriNSO]:
''' BelneNix writes the credentials (as TimerFE does), NSO.exe writes StatoAggiornamento
''' "InCorso", then "Eseguito" or the error description, and ends.
''' </summary>
Public Class F_AggiornamentoOrdiniNSOInCorso

    ''' <summary>
    ''' The NSO.exe started here. Nothing when one was already running (TimerFE starts it too); its
    ''' end is then seen through StatoAggiornamento alone.
    ''' </summary>
    Private ProcessoNSO As Process
    ''' <summary>
    ''' Set in Load when NSO.exe is missing: the first tick closes the window.
    ''' </summary>
    Private ChiudiSenzaAggiornare As Boolean

    Private Sub F_AggiornamentoOrdiniNSOInCorso_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If g_IconaFormImposta = True Then
            Me.Icon = g_IconaForm
        End If

        ImmagineAnimataNEW2.Visible = True
        Me.BringToFront()

        FunzioniGenerali.ScriviSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "ParametriNSO", "CodiceClientezalvoVo", "" & g_CodiceClientezalvoVo, False)
        FunzioniGenerali.ScriviSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "ParametriNSO", "PasswordCifratazalvoVo", "" & g_PasswordCifratazalvoVo, False)

        If FunzioniGenerali.EseguibileInEsecuzione("NSO.exe") = False Then
            If File.Exists(My.Application.Info.DirectoryPath & "\NSO.exe") = False Then
                MsgBox("Attenzione, programma NSO.exe non presente, impossibile continuare!", MsgBoxStyle.Critical)
                ' The window closes on the first tick, after Load has finished.
                ChiudiSenzaAggiornare = True
            Else
                ' The state of an earlier run is cleared, so only this run's answer ends the wait.
                FunzioniGenerali.ScriviSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "ParametriNSO", "StatoAggiornamento", "", False)
                ' Path.Combine: under Mono a path with "\" finds the program but not its .config.
                ProcessoNSO = Process.Start(Path.Combine(My.Application.Info.DirectoryPath, "NSO.exe"), 1)
            End If
        End If

        Timer1.Enabled = True
        Timer1.Start()
        Me.Refresh()

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim StatoAggiornamento As String
        Dim Terminato As Boolean

        If ChiudiSenzaAggiornare = True Then
            Timer1.Stop()
            Me.Close()
            Exit Sub
        End If

        ' First tick waits 500 ms; later ticks poll every second.
        Timer1.Interval = 1000

        ' NSO.exe ends right after writing its answer; if it ends without one (no credentials) the
        ' wait ends too. Its end is read before the state, so the state read is the final one.
        If ProcessoNSO IsNot Nothing Then
            If ProcessoNSO.HasExited Then Terminato = True
        End If

        StatoAggiornamento = FunzioniGenerali.LeggiSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "ParametriNSO", "StatoAggiornamento", "", False)

        If StatoAggiornamento <> "" And StatoAggiornamento <> "InCorso" Then Terminato = True

        If Terminato = False Then Exit Sub

        Timer1.Stop()

        If StatoAggiornamento = "Eseguito" Then
            ImmagineAnimataNEW2.Image = ImmagineOK.Image
            Label1.Text = "Aggiornamento ordini NSO" & Chr(13) & Chr(10) & "eseguito con successo!"
            Me.Refresh()

            ' The new orders appear in the main window's notifications (AggiornaNotificheOrdiniNSO).
            F_PrimoAvvio.AggiornaNotificheFE()

            ' Keeps the success text visible 300 ms, as the cloud update window does.
            System.Threading.Thread.Sleep(300)
        Else
            MsgBox("Attenzione, aggiornamento ordini NSO non eseguito!" & Chr(13) & StatoAggiornamento, MsgBoxStyle.Critical)
        End If

        Me.Close()
    End Sub
End Class
