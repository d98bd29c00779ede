Partial Public Class F_PrimoAvvio
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The credentials of the FE service: the send form with no window to open after it, where
    ''' "Richiedi credenziali ..." asks for them and closing the form stores them in the configuration.
    ''' </summary>
    Private Sub AttivazioneServizioFE_Click(sender As System.Object, e As System.EventArgs) Handles AttivazioneServizioFE.Click

        On Error Resume Next

        If g_WebServiceInManutenzione = True Then
            MsgBox(g_DicituraManutenzioneWebService, MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        g_ChiChiamaFormInvio = "AttivazioneServizio"
        Me.Cursor = Cursors.WaitCursor
        F_InviaFatturaXMLzalvoVo.Close()
        F_InviaFatturaXMLzalvoVo.Show()
        Me.Cursor = Cursors.Default

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' As ConservaDocumentiXML_Click: the send form logs in to the service and then opens F_FEInviate.
    ''' </summary>
    Private Sub InviateToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles InviateToolStripMenuItem.Click

        On Error Resume Next

        If g_BloccoFE = True Then
            MsgBox("Attenzione servizio di fatturazione elettronica non attivo!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If g_WebServiceInManutenzione = True Then
            MsgBox(g_DicituraManutenzioneWebService, MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        g_ChiChiamaFormInvio = "Inviate"
        Me.Cursor = Cursors.WaitCursor
        F_InviaFatturaXMLzalvoVo.Close()
        F_InviaFatturaXMLzalvoVo.Show()
        Me.Cursor = Cursors.Default

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' As InviateToolStripMenuItem_Click, for F_FERicevute.
    ''' </summary>
    Private Sub RicevuteToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RicevuteToolStripMenuItem.Click

        On Error Resume Next

        If g_BloccoFE = True Then
            MsgBox("Attenzione servizio di fatturazione elettronica non attivo!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If g_WebServiceInManutenzione = True Then
            MsgBox(g_DicituraManutenzioneWebService, MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        g_ChiChiamaFormInvio = "Ricevute"
        Me.Cursor = Cursors.WaitCursor
        F_InviaFatturaXMLzalvoVo.Close()
        F_InviaFatturaXMLzalvoVo.Show()
        Me.Cursor = Cursors.Default

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' A received .xml / .p7m invoice chosen on disk becomes a new document (the import form in its
    ''' file-selection mode; from FE Ricevute the file comes preset instead).
    ''' </summary>
    Private Sub ImportazioneFE_Click(sender As System.Object, e As System.EventArgs) Handles ImportazioneFE.Click

        On Error Resume Next

        F_ImportazioneDocumentiXML.Dispose()
        F_ImportazioneDocumentiXML.ShowDialog()

        On Error GoTo 0

    End Sub

End Class
