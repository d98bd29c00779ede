Partial Public Class F_Documenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' True for the FAP* document codes of the company with VAT number 12345678901 (the one whose
    ''' numbering is locked in F_Documenti_Load): their PDF file name and e-mail subject carry the
    ''' type and the date only, without number and series. The PDF button, the e-mail and the PDF
    ''' button of the preview window all ask here, so the three agree.
    ''' </summary>
    Public Function NumeroEsclusoDalNomeFile() As Boolean
        If g_PartitaIvaInseritaInConfigurazioni <> "12345678901" Then Return False

        Select Case CodiceDocumento.Text
            Case "FAPFL", "FAPLOR", "FAPPIA", "FAPCON", "FAPPAG", "FAPEDP"
                Return True
        End Select

        Return False
    End Function

    ''' <summary>
    ''' Closes the "Aggiornamento database" window that BackgroundWorker1 shows during a save or a
    ''' delete, and waits until the worker has ended (3 seconds at most): the next save could not
    ''' start the busy worker.
    ''' </summary>
    Private Sub ChiudiComunicazioneDatabaseWeb()
        Dim Attesa As Stopwatch = Stopwatch.StartNew()
        g_ChiudiFormComunicazioneDatabaseWeb = True
        Do While BackgroundWorker1.IsBusy And Attesa.ElapsedMilliseconds < 3000
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    Private Sub Righe_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles Righe.CellBeginEdit
        ModificaSoloConFocus(Righe, e)
    End Sub

    Private Sub Righe_GotFocus(sender As Object, e As EventArgs) Handles Righe.GotFocus
        ModificaAllIngresso(Righe)
    End Sub

End Class
