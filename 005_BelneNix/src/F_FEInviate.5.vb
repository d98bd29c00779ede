' Clears and rebuilds the locally cached sent e-invoice data. The reset menu handler deletes the
' current client's rows, closes the shared connection and starts an external updater. A timer then
' polls the updater's status in a shared INI file. When the status reports completion, the
' database is compacted, reopened and the grid refreshed; any other non-empty status is shown as
' an error and cleared.
Imports System.IO
Partial Public Class F_FEInviate
    Inherits System.Windows.Forms.Form

#Region "Download Dati FE Inviate"
    ''' <summary>
    ''' Polls on every tick until the updater writes a final status. The form stays disabled and the
    ''' timer keeps running while the status is "InCorso" or empty.
    ''' </summary>
    Private Sub TimerDownloadDati_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerDownloadDati.Tick

        Cursor = Cursors.WaitCursor
        Dim StatoAggiornamento As String = LeggiSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "Parametri", "StatoAggiornamento", "", False)
        Select Case StatoAggiornamento
            Case "Eseguito"
                TimerDownloadDati.Stop()
                TimerDownloadDati.Enabled = False
                ' Compaction runs before the connection is reopened, because an open connection
                ' leaves a lock file and the compaction would be skipped.
                OttimizzaDatabaseFE()
                If ConnessioneDBFE.State = ConnectionState.Closed Then ConnessioneDBFE.Open()
                AggiornaGriglia()
                Enabled = True
                ManutenzioneToolStripMenuItem.Enabled = False
                Cursor = Cursors.Default
                MsgBox("Operazione Eseguita!", MsgBoxStyle.Information)
            Case "InCorso"
            Case ""
            Case Else
                TimerDownloadDati.Stop()
                TimerDownloadDati.Enabled = False
                If ConnessioneDBFE.State = ConnectionState.Closed Then ConnessioneDBFE.Open()
                AggiornaGriglia()
                Enabled = True
                ManutenzioneToolStripMenuItem.Enabled = False
                Cursor = Cursors.Default
                ' Clearing the status keeps the next reset from reading this stale error on its
                ' first tick.
                ScriviSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "Parametri", "StatoAggiornamento", "", False)
                MsgBox("Si sono verificati errori:" & vbCrLf & StatoAggiornamento, MsgBoxStyle.Critical)
        End Select
    End Sub

    Public Sub OttimizzaDatabaseFE()
        ' Every failure, including a failed rename or compaction, is silently ignored.
        On Error Resume Next

        Dim PercorsoDBComune As String = g_PercorsoDBFE

        Dim jetEngine As JRO.JetEngine
        Dim PercorsoCartellaArchiviComune As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\ArchiviTMP"

        Dim NomeFileSenzaEstensione As String
        Dim myID As New Guid("DE88C160-FF2C-11D1-BB6F-00C04FAE22DA")
        jetEngine = New JRO.JetEngine

        NomeFileSenzaEstensione = Path.GetFileNameWithoutExtension(PercorsoDBComune)

        ' A database at C:\dati\FE.mdb gives C:\dati\FE.ldb. Jet keeps this lock file while the
        ' database is open, so its presence means another user still holds it.
        Dim PercorsoFileLDB As New IO.FileInfo(g_PercorsoDBFE.Replace(".mdb", ".ldb"))
        Dim CartellaComune As New IO.DirectoryInfo(PercorsoCartellaArchiviComune)

        If PercorsoFileLDB.Exists = True Then Exit Sub

        ' Appends a 14-digit day-month-year-hour-minute-second stamp, so FE.mdb becomes FE plus
        ' those digits plus .mdb, and repeated runs don't collide.
        Dim PercorsoFileComune As String = PercorsoCartellaArchiviComune & "\" & NomeFileSenzaEstensione & Format(Now, "ddMMyyyyHHmmss") & ".mdb"
        ' Moves the live file into the archive folder so the compacted copy can be written back
        ' under the original path.
        Rename(PercorsoDBComune, PercorsoFileComune)

        myID = New Guid("DE88C160-FF2C-11D1-BB6F-00C04FAE22DA")
        jetEngine = New JRO.JetEngine
        ' Reads from the archived copy and writes a compacted database to g_PercorsoDBFE, leaving
        ' the archived copy in place.
        jetEngine.CompactDatabase("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & PercorsoFileComune & ";Jet OLEDB:Database Password=ARCHIVE_PASSWORD_PLACEHOLDER", "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & g_PercorsoDBFE & ";Jet OLEDB:Database Password=ARCHIVE_PASSWORD_PLACEHOLDER")
        On Error GoTo 0

    End Sub

    Private Sub ResetCacheFEToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ResetCacheFEToolStripMenuItem.Click

        Dim Comm As New OleDb.OleDbCommand

        Dim Conferma As String = InputBox("Per confermare l'operazione di aggiornamento dati dal web digitare ""confermo"":", "Download Dati")

        ' Comparison is trimmed and case-insensitive, so " Confermo " is accepted.
        If UCase(Trim(Conferma)) <> UCase("confermo") Then
            MsgBox("Operazione annullata!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' DefaultButton2 makes No the default answer, so pressing Enter cancels.
        If MsgBox("Attenzione, l'operazione potrebbe richiedere diversi minuti, procedere ugualmente?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.No Then
            MsgBox("Operazione annullata!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        DimensionaGriglia()
        ' The form stays disabled until the timer handler sees a final status and re-enables it.
        Enabled = False
        Cursor = Cursors.WaitCursor
        g_Comando = "DELETE from TabellaFEInviate where CodiceUtente2C = ?"

        Comm.CommandText = g_Comando
        Comm.Parameters.AddWithValue("@CodiceUtente2C", g_CodiceClientezalvoVo)
        Comm.Connection = ConnessioneDBFE
        Comm.ExecuteNonQuery()
        Comm.Dispose()

        ' The connection is closed so the external updater and the later compaction can use the
        ' database file.
        If ConnessioneDBFE.State = ConnectionState.Open Then ConnessioneDBFE.Close()

        ' \\\\\\AGGIORNAMENTO AUTOMATICO///////
        If g_CodiceClientezalvoVo <> "" Then
            ' The updater is started only if its executable sits beside the application and isn't
            ' already running.
            If IO.File.Exists(My.Application.Info.DirectoryPath & "\AggiornaSituazioneLocaleFE.exe") = True Then
                If EseguibileInEsecuzione("AggiornaSituazioneLocaleFE.exe") = False Then
                    EseguiAggiornamentoFESuDBLocale()
                    If F_PrimoAvvio.NotificheFEAutomatiche.Checked = True Then
                        F_PrimoAvvio.TimerNotificheFE.Enabled = True
                        F_PrimoAvvio.TimerNotificheFE.Start()
                    End If
                End If
            End If
        End If
        ' \\\\\\AGGIORNAMENTO AUTOMATICO///////

        TimerDownloadDati.Enabled = True
        ' Starts the polling that TimerDownloadDati_Tick performs. The timer starts even if the
        ' updater was not launched.
        TimerDownloadDati.Start()

        If DichiarazioniGenerali.g_DisabilitaLogOperazioni = False Then
            FunzioniGenerali.ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Download Dati FE Inviate", False)
        End If

    End Sub
#End Region

    Private Sub ResetCSSDiVisualizzazioneToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ResetCSSDiVisualizzazioneToolStripMenuItem.Click

        ' After the CSS reset in the shared temporary folder, F_MsgBox is shown.
        FunzioniGenerali.ResetCSSPerVisualizzazioneXML(g_CartellaCondivisaFileTemporanei)

        F_MsgBox.Show()

    End Sub

    Private Sub EsportaExcel_Click(sender As Object, e As EventArgs) Handles EsportaExcel.Click

        EsportaInExcel()

    End Sub

End Class
