' Backs two job grids on the form: the grid of jobs to send and the grid of future jobs.
' Double-clicking a job to send reads its row from TabellaLavorazioniLorvoTia and shows the three
' shifts' figures in the detail form. Clicking a future job copies its cells into the edit fields.
' Column 9 deletes the job, column 8 moves it to the jobs to send, and column 10 is a checkbox
' capped at ten ticks. The shared flag NoGrigliaCommesseFutureClick is raised after either action
' and cleared on MouseDown, so only a real mouse press re-runs the click logic. A separate button
' downloads a CSV by FTP, updates the database from it and reloads the grid.
Imports MySql.Data.MySqlClient
Imports System.Math


Partial Public Class F_LorvoTiaLPL80107
    Inherits System.Windows.Forms.Form

    Private Sub GrigliaLavorazioniDaInviare_DoubleClick(sender As Object, e As EventArgs) Handles GrigliaLavorazioniDaInviare.DoubleClick

        '@@@@@@@@@@@@@@@@@@@@@  DOPPIO CLICK GRIGLIA LAVORAZIONI DA INVIARE @@@@@@@@@@@@@@@@@@@
        Dim VerificaIndice As New MySqlCommand
        Dim VerificaIndiceDataReader As MySqlDataReader

        ' Val returns 0 for empty or non-numeric text, so a double-click with no job loaded in
        ' Indice does nothing.
        If Val(Indice.Text) = 0 Then 'Se indice = 0; (doppio click senza selezionare la commessa)

            Exit Sub

        End If

        Cursor = Cursors.WaitCursor

        ' Disposing the default form instance and then using it again gives a fresh form, so no
        ' text is left over from the previous job.
        F_LorvoTiaLPL80107_DatiCommessa.Dispose()
        F_LorvoTiaLPL80107_DatiCommessa.Show()
        F_LorvoTiaLPL80107_DatiCommessa.Commessa.Text = "COMMESSA " + Commessa.Text + ""
        F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text = ""

        ' The index goes into the SQL through Val, so only its numeric value reaches the query
        ' text.
        g_Comando = "Select * from TabellaLavorazioniLorvoTia where indice = " & Val(Indice.Text) & ""
        VerificaIndice.CommandText = g_Comando
        VerificaIndice.Connection = ConnessioneDB
        VerificaIndiceDataReader = VerificaIndice.ExecuteReader

        ' Only the first matching row is read; if there is none, DatiCommessa stays empty because
        ' it was cleared just above.
        If VerificaIndiceDataReader.HasRows() Then
            VerificaIndiceDataReader.Read()
            ' Builds three blocks of five lines each (entry, exit, square metres, hours, minutes),
            ' one block per shift.
            F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text = "EntrataTurno1 ... » " & VerificaIndiceDataReader("EntrataTurno1")
            F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text = F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text + "" + vbCr + vbLf + "UscitaTurno1 ... » " & VerificaIndiceDataReader("UscitaTurno1")
            F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text = F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text + "" + vbCr + vbLf + "MQProdottiTurno1 ... » " & VerificaIndiceDataReader("MQProdottiTurno1")
            F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text = F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text + "" + vbCr + vbLf + "OreLavorateTurno1 ... » " & VerificaIndiceDataReader("OreLavorateTurno1")
            F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text = F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text + "" + vbCr + vbLf + "MinutiLavoratiTurno1 ... » " & VerificaIndiceDataReader("MinutiLavoratiTurno1")
            ' Adds an extra CRLF here, and the next line adds its own CRLF, so a blank line
            ' separates the shift 1 block from the shift 2 block.
            F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text = F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text + vbCr + vbLf
            F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text = F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text + "" + vbCr + vbLf + "EntrataTurno2 ... » " & VerificaIndiceDataReader("EntrataTurno2")
            F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text = F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text + "" + vbCr + vbLf + "UscitaTurno2 ... » " & VerificaIndiceDataReader("UscitaTurno2")
            F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text = F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text + "" + vbCr + vbLf + "MQProdottiTurno2 ... » " & VerificaIndiceDataReader("MQProdottiTurno2")
            F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text = F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text + "" + vbCr + vbLf + "OreLavorateTurno2 ... » " & VerificaIndiceDataReader("OreLavorateTurno2")
            F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text = F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text + "" + vbCr + vbLf + "MinutiLavoratiTurno2 ... » " & VerificaIndiceDataReader("MinutiLavoratiTurno2")
            F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text = F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text + vbCr + vbLf
            F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text = F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text + "" + vbCr + vbLf + "EntrataTurno3 ... » " & VerificaIndiceDataReader("EntrataTurno3")
            F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text = F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text + "" + vbCr + vbLf + "UscitaTurno3 ... » " & VerificaIndiceDataReader("UscitaTurno3")
            F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text = F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text + "" + vbCr + vbLf + "MQProdottiTurno3 ... » " & VerificaIndiceDataReader("MQProdottiTurno3")
            F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text = F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text + "" + vbCr + vbLf + "OreLavorateTurno3 ... » " & VerificaIndiceDataReader("OreLavorateTurno3")
            F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text = F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text + "" + vbCr + vbLf + "MinutiLavoratiTurno3 ... » " & VerificaIndiceDataReader("MinutiLavoratiTurno3")
        End If

        ' The reader is closed before the handler ends because the shared ConnessioneDB can hold
        ' only one open MySQL data reader, and later commands on it need it free.
        VerificaIndiceDataReader.Close()

        Cursor = Cursors.Default

    End Sub


    ''' <summary>
    ''' Moves the future job whose index is in IndiceCommesseFuture into the jobs to send by setting
    ''' its Stato, then reloads both grids so the row leaves one grid and appears in the other.
    ''' </summary>
    Public Sub ModificaStatoCommessaFutura()

        Dim VerificaIndice As New MySqlCommand

        '@@@@@@@@@@ CONTROLLIAMO SE LE CELLE DELLA GRIGLIA DA INVIARE SONO DISPONIBILI @@@@@@@@@@@@@@@@@
        If GrigliaLavorazioniDaInviare.RowCount >= 9 Then

            ' The limit applies once the grid already holds 9 rows: with 8 rows the move goes
            ' ahead and fills the ninth position.
            MsgBox("Attenzione, non è possibile inserire la commessa tra quelle da inviare, tutte le posizioni sono occupate!", MsgBoxStyle.Critical)
            Exit Sub

        End If

        If MsgBox("Inserire la commessa selezionata tra quelle da inviare?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then

            Exit Sub

        End If

        g_Comando = "UPDATE TabellaLavorazioniLorvoTia SET "
        g_Comando = g_Comando + "Stato = @Stato1 "
        ' Stato is passed as a parameter, but the index is placed in the text through Val, so an
        ' empty field gives "WHERE Indice = 0".
        g_Comando = g_Comando + "WHERE Indice = " & Val(IndiceCommesseFuture.Text) & " "

        VerificaIndice.CommandText = g_Comando
        VerificaIndice.Parameters.AddWithValue("@Stato1", Stato1)
        VerificaIndice.Connection = ConnessioneDB
        VerificaIndice.ExecuteNonQuery()
        VerificaIndice.Dispose()

        ' Both grids are reloaded before the fields are cleared, so they show the new Stato
        ' straight away.
        AggiornaGrigliaCommesseFuture()
        AggiornaGrigliaLavorazioniDaInviare()

        PulisciCampiCommesseFuture()

        DataCommesseFuture.Focus()

    End Sub


    Private Sub GrigliaCommesseFuture_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GrigliaCommesseFuture.CellContentClick

        On Error Resume Next

        ' Column 10 holds the checkboxes; clicks on any other column are ignored here.
        If GrigliaCommesseFuture.CurrentCell.ColumnIndex = 10 Then       'Celle con la checkbox

            If GrigliaCommesseFuture.CurrentCell.Value = False Then
                ' At most ten rows can be ticked: with 9 ticked the count is 9 < 10 and the tick
                ' goes in, but with 10 ticked the message appears instead.
                If NumeroRecordSelezionatiCommesseFuture() < 10 Then
                    GrigliaCommesseFuture.CurrentCell.Value = True
                Else
                    MsgBox("Numero massimo di commesse selezionabili raggiunto!", MsgBoxStyle.Exclamation)
                End If
            Else
                GrigliaCommesseFuture.CurrentCell.Value = False
            End If

            ' The selection and edit fields are cleared so that ticking a box does not also load
            ' the row for editing.
            GrigliaCommesseFuture.ClearSelection()
            PulisciCampiCommesseFuture()

        End If

        On Error GoTo 0

    End Sub


    Private Sub GrigliaCommesseFuture_Click(sender As Object, e As EventArgs) Handles GrigliaCommesseFuture.Click

        On Error Resume Next

        ' Ignores clicks when no row is selected, and when the grid has at most one column, as
        ' before it is filled.
        If GrigliaCommesseFuture.SelectedRows.Count = 0 Or GrigliaCommesseFuture.ColumnCount <= 1 Then

            Exit Sub

        End If


        ' Set after a delete or move, this flag makes a click that arrives without a new MouseDown
        ' just drop the selection, so the action is not repeated on the reloaded grid.
        If NoGrigliaCommesseFutureClick = True Then

            GrigliaCommesseFuture.ClearSelection()

            Exit Sub

        End If

        ' Cells 0 to 7 of the current row are copied in order into the edit fields. Cell 0 is the
        ' index, which drives IndiceCommesseFuture_TextChanged.
        IndiceCommesseFuture.Text = GrigliaCommesseFuture.Rows(GrigliaCommesseFuture.CurrentRow.Index).Cells(0).FormattedValue
        DataCommesseFuture.Text = GrigliaCommesseFuture.Rows(GrigliaCommesseFuture.CurrentRow.Index).Cells(1).FormattedValue
        CommessaCommesseFuture.Text = GrigliaCommesseFuture.Rows(GrigliaCommesseFuture.CurrentRow.Index).Cells(2).FormattedValue
        MQTotaliCommesseFuture.Text = GrigliaCommesseFuture.Rows(GrigliaCommesseFuture.CurrentRow.Index).Cells(3).FormattedValue
        FormatoCommesseFuture.Text = GrigliaCommesseFuture.Rows(GrigliaCommesseFuture.CurrentRow.Index).Cells(4).FormattedValue
        IndiceAnagraficaCommesseFuture.Text = GrigliaCommesseFuture.Rows(GrigliaCommesseFuture.CurrentRow.Index).Cells(5).FormattedValue
        CodiceAnagraficaCommesseFuture.Text = GrigliaCommesseFuture.Rows(GrigliaCommesseFuture.CurrentRow.Index).Cells(6).FormattedValue
        RagioneSocialeCommesseFuture.Text = GrigliaCommesseFuture.Rows(GrigliaCommesseFuture.CurrentRow.Index).Cells(7).FormattedValue
        NoGrigliaCommesseFutureClick = False


        ' Column 9 acts as the delete button for the row just loaded into the fields.
        If GrigliaCommesseFuture.CurrentCellAddress.X = 9 Then

            CancellaCommesseFuture()
            NoGrigliaCommesseFutureClick = True

        End If

        ' Column 8 acts as the "send" button. It uses IndiceCommesseFuture, which was just filled
        ' from the current row.
        If GrigliaCommesseFuture.CurrentCellAddress.X = 8 Then

            ModificaStatoCommessaFutura()
            NoGrigliaCommesseFutureClick = True
            PulisciCampiAnagraficaCommesseFuture()

        End If

        On Error GoTo 0

    End Sub

    Private Sub GrigliaCommesseFuture_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GrigliaCommesseFuture.CellMouseLeave

        Cursor = Cursors.Default


    End Sub

    Private Sub GrigliaCommesseFuture_CellMouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GrigliaCommesseFuture.CellMouseMove

        ' The hand cursor marks the two action columns, 8 and 9, which the Click handler treats as
        ' buttons.
        If e.ColumnIndex = 8 Or e.ColumnIndex = 9 Then

            Cursor = Cursors.Hand

        Else

            Cursor = Cursors.Default


        End If


    End Sub


    Private Sub GrigliaCommesseFuture_MouseDown(sender As Object, e As MouseEventArgs) Handles GrigliaCommesseFuture.MouseDown

        ' Each real mouse press clears the flag, so the next Click is processed in full.
        NoGrigliaCommesseFutureClick = False

    End Sub

    Private Sub GrigliaCommesseFuture_KeyPress(sender As Object, e As KeyPressEventArgs) Handles GrigliaCommesseFuture.KeyPress

        Dim KeyAscii As Short = Asc(e.KeyChar)

        ' ASCII 27 is Escape, which clears the future-job edit fields.
        If KeyAscii = 27 Then

            PulisciCampiCommesseFuture()

        End If

    End Sub

    Private Sub GrigliaCommesseFuture_SelectionChanged(sender As Object, e As EventArgs) Handles GrigliaCommesseFuture.SelectionChanged

        If GrigliaCommesseFuture.SelectedRows.Count > 0 Then

            ' The Click handler uses neither of its arguments, so the placeholder values given in
            ' the lambda have no effect on it.
            ClickDaSelezione(GrigliaCommesseFuture, Sub() GrigliaCommesseFuture_Click("", AcceptButton))

        ElseIf Not SelezioneInSpostamento(GrigliaCommesseFuture) Then

            PulisciCampiCommesseFuture()

        End If

    End Sub

    Private Sub GrigliaCommesseFuture_KeyDown(sender As Object, e As KeyEventArgs) Handles GrigliaCommesseFuture.KeyDown

        If e.KeyCode = Keys.Enter Then

            ' Suppressing Enter keeps the DataGridView from moving the current cell down a row, so
            ' the selection stays put.
            e.SuppressKeyPress = True

        End If

    End Sub


    Private Sub Indice_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Indice.TextChanged

        On Error Resume Next

        ' A zero index means a new record, so the button reads "Inserisci" and takes the same
        ' colour as the reset button. Any other value switches it to "Modifica" and highlights the
        ' matching row.
        If Val(Indice.Text) = 0 Then
            Inserisci.Text = "Inserisci"
            Inserisci.BackColor = ResetCampiAnagrafica.BackColor
            Inserisci.UseVisualStyleBackColor = True
            GrigliaLavorazioniDaInviare.ClearSelection()
        Else
            Inserisci.Text = "Modifica"
            Inserisci.UseVisualStyleBackColor = True
            Inserisci.BackColor = Color.LightYellow
            ' TrovaRowSelezionata returns 0 when the index is not found, so in that case row 0 is
            ' selected. Errors, for example on an empty grid, are swallowed by On Error Resume
            ' Next.
            GrigliaLavorazioniDaInviare.Rows(TrovaRowSelezionata(Val(Indice.Text))).Selected = True
        End If

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Scans the rows from the top and returns the position of the first row whose cell 0 equals
    ''' the index. For example, with indices 12, 15, 20 and IndiceTMP = 15 it returns 1, and when
    ''' nothing matches it returns 0.
    ''' </summary>
    Public Function TrovaRowSelezionata(ByVal IndiceTMP As Integer) As Integer
        'Restituisce il CurrentRow in base all'Indice passato per parametro

        On Error Resume Next

        Dim IndiceTrovato As Integer
        IndiceTrovato = 0
        For w = 0 To GrigliaLavorazioniDaInviare.RowCount - 1
            ' FormattedValue is the cell's display text, so it is compared with the integer
            ' through VB's implicit conversion.
            If GrigliaLavorazioniDaInviare.Rows(w).Cells(0).FormattedValue = IndiceTMP Then
                IndiceTrovato = w
                Exit For
            End If
        Next

        On Error GoTo 0

        Return IndiceTrovato

    End Function

    Private Sub IndiceCommesseFuture_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles IndiceCommesseFuture.TextChanged

        On Error Resume Next

        If Val(IndiceCommesseFuture.Text) = 0 Then
            InserisciCommesseFuture.Text = "Inserisci"
            InserisciCommesseFuture.BackColor = ResetCampiAnagraficaCommesseFuture.BackColor
            InserisciCommesseFuture.UseVisualStyleBackColor = True
            GrigliaCommesseFuture.ClearSelection()
        Else
            InserisciCommesseFuture.Text = "Modifica"
            InserisciCommesseFuture.UseVisualStyleBackColor = True
            InserisciCommesseFuture.BackColor = Color.LightYellow
            ' Same rule as for the jobs to send: an index that is not found selects row 0.
            GrigliaCommesseFuture.Rows(TrovaRowSelezionataCommesseFuture(Val(IndiceCommesseFuture.Text))).Selected = True
        End If

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Same linear scan as TrovaRowSelezionata, but over the future-job grid. It returns 0 both for
    ''' a match in row 0 and for no match.
    ''' </summary>
    Public Function TrovaRowSelezionataCommesseFuture(ByVal IndiceTMP As Integer) As Integer
        'Restituisce il CurrentRow in base all'Indice passato per parametro

        On Error Resume Next

        Dim IndiceTrovato As Integer
        IndiceTrovato = 0
        For w = 0 To GrigliaCommesseFuture.RowCount - 1
            If GrigliaCommesseFuture.Rows(w).Cells(0).FormattedValue = IndiceTMP Then
                IndiceTrovato = w
                Exit For
            End If
        Next

        On Error GoTo 0

        Return IndiceTrovato

    End Function

    Private Sub AggiornaSituazione_Click(sender As Object, e As EventArgs) Handles AggiornaSituazione.Click

        If Mid(Trim(UrlFTPDownload.Text), Trim(UrlFTPDownload.Text).Length, 1) = "/" Then

            DownloadCSV(Trim(UrlFTPDownload.Text) & FileCommesseLettura, Trim(UserFTP.Text), Trim(PasswordFTP.Text), False)

        Else

            DownloadCSV(Trim(UrlFTPDownload.Text) & "/" & FileCommesseLettura, Trim(UserFTP.Text), Trim(PasswordFTP.Text), False)

        End If

        ' The outcome is read from EsitoDownload; any text other than "ok" is shown as the error,
        ' and the database is left unchanged.
        If Not EsitoDownload = "ok" Then

            MsgBox(EsitoDownload, MsgBoxStyle.Critical)

            Exit Sub

        End If

        ' The update goes ahead only when the file exists in the shared temporary folder.
        If Not System.IO.File.Exists(g_CartellaCondivisaFileTemporanei & "\" & FileCommesseLettura) Then

            MsgBox("Attenzione, si sono verificati problemi, impossibile aggiornare lo storico!", MsgBoxStyle.Critical)

            Exit Sub

        End If

        ' The button is disabled while the database is updated from the CSV, so it cannot be
        ' clicked again mid-run. It is turned back on before the success message.
        AggiornaSituazione.Enabled = False

        AggiornaDBInBaseAlCSV()

        AggiornaGrigliaLavorazioniDaInviare()

        AggiornaSituazione.Enabled = True

        MsgBox("Aggiornamento stato commesse avvenuto con successo!", MsgBoxStyle.Information)

    End Sub


End Class
