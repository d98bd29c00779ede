' Handles menu and filter events of a form that lists received FE records. The cache reset asks
' for two confirmations and deletes the current user code's rows from TabellaFERicevute. If the
' local update executable exists and is not already running, it starts it. It then re-arms the
' download timer. The two date options share one routine that bolds whichever is checked, and
' releasing the mouse on either refreshes the grid.
Imports System
Imports System.IO
Imports System.Data
Imports System.Data.OleDb
Partial Public Class F_FERicevute
    Inherits System.Windows.Forms.Form

    Private Sub ResetCacheFEToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetCacheFEToolStripMenuItem.Click
        Dim ComandoFE As New OleDbCommand
        Dim Risposta As String
        Risposta = InputBox("Per confermare l'operazione di aggiornamento dati dal web digitare ""confermo"":", "Download Dati")
        ' Both sides are trimmed and upper-cased, so " Confermo " passes; any other reply,
        ' including the empty string from Cancel, aborts before anything is deleted.
        If UCase(Trim(Risposta)) <> UCase("confermo") Then
            MsgBox("Operazione annullata!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' DefaultButton2 makes No the default, so pressing Enter cancels.
        If MsgBox("Attenzione, l'operazione potrebbe richiedere diversi minuti, procedere ugualmente?", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            MsgBox("Operazione annullata!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        DimensionaGriglia()
        Me.Enabled = False
        Cursor = Cursors.WaitCursor
        g_Comando = "DELETE from TabellaFERicevute where CodiceUtente2C = ?"
        ComandoFE.CommandText = g_Comando
        ' A Nothing user code is sent as an empty string, so the parameter always has a value and
        ' the delete then matches only rows with an empty CodiceUtente2C.
        ComandoFE.Parameters.AddWithValue("@CodiceUtente2C", If(g_CodiceClientezalvoVo, ""))
        ComandoFE.Connection = ConnessioneDBFE
        ComandoFE.ExecuteNonQuery()
        ComandoFE.Dispose()
        ' Closing only when open avoids closing an already closed connection before the updater
        ' runs.
        If ConnessioneDBFE.State = ConnectionState.Open Then ConnessioneDBFE.Close()
        ' An empty user code skips the local update, although the delete above has already run.
        If g_CodiceClientezalvoVo <> "" Then
            If IO.File.Exists(My.Application.Info.DirectoryPath & "\AggiornaSituazioneLocaleFE.exe") = True Then
                ' Checking for a running process first keeps a second updater instance from
                ' starting.
                If EseguibileInEsecuzione("AggiornaSituazioneLocaleFE.exe") = False Then
                    EseguiAggiornamentoFESuDBLocale()
                    ' Notification polling restarts only when the automatic notifications option
                    ' is checked on F_PrimoAvvio.
                    If F_PrimoAvvio.NotificheFEAutomatiche.Checked Then
                        F_PrimoAvvio.TimerNotificheFE.Enabled = True
                        F_PrimoAvvio.TimerNotificheFE.Start()
                    End If
                End If
            End If
        End If
        ' The download timer starts whether or not the updater was launched.
        TimerDownloadDati.Enabled = True
        TimerDownloadDati.Start()
        If g_DisabilitaLogOperazioni = False Then
            ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Download Dati FE Ricevute", False)
        End If
    End Sub

    Private Sub DataRicezione_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles DataRicezione.CheckedChanged
        AggiornaSituazioneCheckData()
    End Sub

    Private Sub DataFattura_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles DataFattura.CheckedChanged
        AggiornaSituazioneCheckData()
    End Sub

    ''' <summary>
    ''' In these handlers the grid refreshes on MouseUp, so a keyboard change only updates the
    ''' fonts.
    ''' </summary>
    Private Sub DataRicezione_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles DataRicezione.MouseUp
        AggiornaGriglia()
    End Sub

    Private Sub DataFattura_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles DataFattura.MouseUp
        AggiornaGriglia()
    End Sub
    ''' <summary>
    ''' If both options were checked, the second block runs last and leaves DataFattura bold.
    ''' </summary>
    Sub AggiornaSituazioneCheckData()
        If DataRicezione.Checked = True Then
            DataRicezione.Font = New Font(DataRicezione.Font.Name, DataRicezione.Font.Size, FontStyle.Bold)
            DataFattura.Font = New Font(DataFattura.Font.Name, DataFattura.Font.Size, FontStyle.Regular)
        End If
        If DataFattura.Checked = True Then
            DataRicezione.Font = New Font(DataRicezione.Font.Name, DataRicezione.Font.Size, FontStyle.Regular)
            DataFattura.Font = New Font(DataFattura.Font.Name, DataFattura.Font.Size, FontStyle.Bold)
        End If
    End Sub

    Private Sub ResetCSSDiVisualizzazioneToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ResetCSSDiVisualizzazioneToolStripMenuItem.Click
        ' The CSS is reset in the shared temporary files folder, then F_MsgBox is shown
        ' non-modally.
        ResetCSSPerVisualizzazioneXML(g_CartellaCondivisaFileTemporanei)
        F_MsgBox.Show()
    End Sub

End Class
