' Saves, deletes, starts and prints a sheet that moves articles from a departure warehouse to an
' arrival warehouse, working on the MySQL connection ConnessioneDB, plus a separate OleDb
' connection used only for printing. Saving checks the fields and the reference-date order first.
' It then writes the header, recovers the new Indice when the sheet is new, and only then saves
' the rows. Deleting removes the header, its rows and the matching stock movements, then realigns
' stock for every warehouse. The Modificato flag is shared by all the handlers here: edits set it,
' and save, delete and new clear it.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb


Partial Public Class F_SpostamentoArticoli
    Inherits System.Windows.Forms.Form

    '####################################################################
    ' Salva la scheda di spostamento articoli 
    '####################################################################
    Sub SalvaSpostamentoArticoli_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SalvaSpostamentoArticoli.Click
        Dim Rs As New MySql.Data.MySqlClient.MySqlCommand
        Dim Nuovo As Boolean

        ' The checks run before anything is written, and the reference-date check runs second. It
        ' refuses the save when another sheet has a later reference date, so sheets can only be
        ' saved in non-decreasing reference-date order.
        If Not ControllaCampi() Then Exit Sub
        If Not ControllaCorrettezzaDataRiferimento() Then Exit Sub
        If g_TipoLicenza = "SollerixRead" Then : MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation) : Exit Sub : End If
        ' A nonzero Indice means the sheet already exists, so confirmation is asked only for
        ' edits. Val returns 0 for empty or non-numeric text, so a new sheet skips the question.
        If Val(Indice.Text) <> 0 Then If MsgBox("Attenzione salvare le modifiche apportate alla scheda visualizzata?", vbQuestion + vbYesNo) = vbNo Then Exit Sub
        ' For new sheets only, this may raise the number so it does not repeat one already used
        ' for the same code and year.
        Call ControllaSeEsisteNumeroSpostamentoArticoli()

        ' Reset before the rows are saved, so the final message counts only rows rejected during
        ' this save.
        NumeroRigheNonInseribili = 0

        Me.Cursor = Cursors.WaitCursor
        ' The bar is sized to the grid row count and set back to zero once the rows are saved.
        Me.ProgressBarMenu.Maximum = Me.GrigliaSpostamento.RowCount
        Me.ProgressBarMenu.Value = 0
        Me.Cursor = Cursors.WaitCursor

        On Error Resume Next

        ' CancelAsync only requests a stop, so the worker can still be busy. RunWorkerAsync then
        ' raises an error, which On Error Resume Next ignores.
        Me.BackgroundWorker1.CancelAsync()
        Me.BackgroundWorker1.RunWorkerAsync()

        On Error GoTo 0

        ' The red and green Semaforo calls enclose all the database writes of the save.
        Call Semaforo("Rosso")
        ' Whether a header with this Indice exists decides between UPDATE and INSERT. Nuovo
        ' records which of the two was chosen.
        g_Comando = "Select Indice from TabellaSpostamentoArticoli where indice = " & Val(Indice.Text) & " "
        Rs.CommandText = g_Comando
        Rs.Connection = ConnessioneDB
        Dim Reader As MySqlDataReader = Rs.ExecuteReader
        If Reader.HasRows Then
            g_Comando = "UPDATE TabellaSpostamentoArticoli SET "
            g_Comando = g_Comando & "CodiceSpostamentoArticoli = @CodiceSpostamentoArticoli, "
            g_Comando = g_Comando & "TipoSpostamentoArticoli = @TipoSpostamentoArticoli, "
            ' The number and both dates are written into the SQL text, while the text fields
            ' travel as parameters. The dates pass through DateValue, so both text boxes must hold
            ' parseable dates at this point.
            g_Comando = g_Comando & "NumeroSpostamentoArticoli = " & Val(NumeroSpostamentoArticoli.Text) & ", "
            g_Comando = g_Comando & "DataSpostamentoArticoli = '" & ConvertiInDataPerDBMySQL(DateValue(Me.DataSpostamentoArticoli.Text)) & "', "
            g_Comando = g_Comando & "DataRiferimentoSpostamentoArticoli = '" & ConvertiInDataPerDBMySQL(DateValue(Me.DataRiferimentoSpostamentoArticoli.Text)) & "', "
            g_Comando = g_Comando & "Annotazioni = @Annotazioni, "
            g_Comando = g_Comando & "CodiceMagazzinoPartenza = @CodiceMagazzinoPartenza, "
            g_Comando = g_Comando & "CodiceMagazzinoArrivo = @CodiceMagazzinoArrivo "
            g_Comando = g_Comando & "WHERE indice = " & Val(Indice.Text) & " "
            Nuovo = False
        Else
            g_Comando = "INSERT INTO TabellaSpostamentoArticoli (CodiceSpostamentoArticoli, TipoSpostamentoArticoli, NumeroSpostamentoArticoli, DataSpostamentoArticoli, DataRiferimentoSpostamentoArticoli, Annotazioni, CodiceMagazzinoPartenza, CodiceMagazzinoArrivo) "
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "@CodiceSpostamentoArticoli, "
            g_Comando = g_Comando & "@TipoSpostamentoArticoli, "
            g_Comando = g_Comando & "" & Val(NumeroSpostamentoArticoli.Text) & ", "
            g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(Me.DataSpostamentoArticoli.Text)) & "', "
            g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(Me.DataRiferimentoSpostamentoArticoli.Text)) & "', "
            g_Comando = g_Comando & "@Annotazioni, "
            g_Comando = g_Comando & "@CodiceMagazzinoPartenza, "
            g_Comando = g_Comando & "@CodiceMagazzinoArrivo "
            g_Comando = g_Comando & ") "
            Nuovo = True
        End If
        ' The reader must be closed before the same connection runs the write command.
        Reader.Close()
        Rs.CommandText = g_Comando
        Rs.Connection = ConnessioneDB
        ' Both branches use the same five parameter names, so one set of parameters serves UPDATE
        ' and INSERT alike. They are cleared afterwards, so a later reuse of the command cannot
        ' add the same names twice.
        Rs.Parameters.AddWithValue("@CodiceSpostamentoArticoli", CodiceSpostamentoArticoli.Text)
        Rs.Parameters.AddWithValue("@TipoSpostamentoArticoli", TipoSpostamentoArticoli.Text)
        Rs.Parameters.AddWithValue("@Annotazioni", Annotazioni.Text)
        Rs.Parameters.AddWithValue("@CodiceMagazzinoPartenza", CodiceMagazzinoPartenza.Text)
        Rs.Parameters.AddWithValue("@CodiceMagazzinoArrivo", CodiceMagazzinoArrivo.Text)
        Rs.ExecuteNonQuery()
        Rs.Parameters.Clear()
        Rs.Dispose()
        If Nuovo Then
            ' After an insert, the largest Indice is taken as the new sheet's key and shown in the
            ' form. From then on, saves go through the UPDATE branch.
            g_Comando = "Select Indice from TabellaSpostamentoArticoli where indice > 0 order by indice desc"
            Rs.CommandText = g_Comando
            Rs.Connection = ConnessioneDB
            Reader = Rs.ExecuteReader
            If Reader.HasRows Then
                Reader.Read()
                Me.Indice.Text = Reader.Item("Indice")
            End If
            Reader.Close()
        End If
        ' The rows are saved after the header, so that Indice is already filled in for a new
        ' sheet.
        Call SalvaRigheSpostamenti()

        ProgressBarMenu.Value = 0
        ProgressBarMenu.Refresh()

        ' Clearing Modificato here means a following New does not go through VerificaModificato.
        RegistrazioneCompletata = True
        Modificato = False
        Call StringaScriviValoreAggiornamentoDB("Articoli", True)
        Call Semaforo("Verde")
        g_ChiudiFormComunicazioneDatabaseWeb = True
        ' The log text says creation or modification according to Nuovo, with the sheet number and
        ' date.
        If Not g_DisabilitaLogOperazioni Then
            If Nuovo Then
                Call ScriviLog(g_Utente, My.Computer.Name, Now, "Creazione scheda spostamento articoli (n° " & NumeroSpostamentoArticoli.Text & " del " & DataSpostamentoArticoli.Text & ")", False)
            Else
                Call ScriviLog(g_Utente, My.Computer.Name, Now, "Modifica scheda spostamento articoli (n° " & NumeroSpostamentoArticoli.Text & " del " & DataSpostamentoArticoli.Text & ")", False)
            End If
        End If

        Me.Cursor = Cursors.Default

        ' The confirmation can be turned off globally. When rows were rejected, their count
        ' replaces the usual confirmation form.
        If Not g_NonvisualizzareMsgBoxConfermaRegistrazioneSpostamentoArticoli Then

            If NumeroRigheNonInseribili > 0 Then

                MsgBox("Registrazione avvenuta (rilevate incongruenze in " & NumeroRigheNonInseribili & " articoli)!", MsgBoxStyle.Exclamation)
            Else

                Call F_MsgBox.Show()


            End If

        End If
    End Sub
    ''' <summary>
    ''' Returns False and warns when any other sheet has a strictly later reference date; an equal
    ''' date passes. Example: a saved sheet dated 10/03 blocks a sheet dated 05/03 but not one dated
    ''' 10/03. Excluding the current Indice lets a sheet be saved again with its own date.
    ''' </summary>
    Function ControllaCorrettezzaDataRiferimento() As Boolean
        Dim Ritorno As Boolean = True
        Dim Rs As New MySql.Data.MySqlClient.MySqlCommand
        g_Comando = " select Indice from TabellaSpostamentoArticoli where indice <> " & Val(Me.Indice.Text) & " and DataRiferimentoSpostamentoArticoli > '" & ConvertiInDataPerDBMySQL(DateValue(Me.DataRiferimentoSpostamentoArticoli.Text)) & "' "
        Rs.CommandText = g_Comando
        Rs.Connection = ConnessioneDB
        Dim Reader As MySqlDataReader = Rs.ExecuteReader
        If Reader.HasRows Then
            Ritorno = False
            MsgBox("Attenzione, esiste uno o più schede di spostamento articoli con la data di riferimento maggiore, impossibile creare!", vbCritical)
        End If
        Reader.Close()
        Return Ritorno
    End Function
    ''' <summary>
    ''' Acts only on new sheets (Indice 0). If a sheet exists with the same code, year of the
    ''' movement date and number, the number becomes the highest for that code and year plus one.
    ''' Example: numbers 1 to 7 exist, the user types 5, the match is found, the highest is 7, and
    ''' the field becomes 8.
    ''' </summary>
    Sub ControllaSeEsisteNumeroSpostamentoArticoli()
        Dim Rs As New MySql.Data.MySqlClient.MySqlCommand
        Dim Reader As MySqlDataReader
        If Val(Indice.Text) <> 0 Then
        Else
            g_Comando = "Select Indice FROM TabellaSpostamentoArticoli WHERE TabellaSpostamentoArticoli.CodiceSpostamentoArticoli = @CodiceSpostamentoArticoli and year(dataSpostamentoArticoli) = " & Year(DateValue(Me.DataSpostamentoArticoli.Text)) & " and TabellaSpostamentoArticoli.numeroSpostamentoArticoli = " & Val(NumeroSpostamentoArticoli.Text) & ""
            Rs.CommandText = g_Comando
            Rs.Connection = ConnessioneDB
            Rs.Parameters.AddWithValue("@CodiceSpostamentoArticoli", CodiceSpostamentoArticoli.Text)
            Reader = Rs.ExecuteReader
            If Not Reader.HasRows Then
                Reader.Close()
            Else
                Reader.Close()
                ' The second query reuses the command, and the @CodiceSpostamentoArticoli
                ' parameter added above is still attached to it.
                g_Comando = "Select NumeroSpostamentoArticoli FROM TabellaSpostamentoArticoli WHERE TabellaSpostamentoArticoli.CodiceSpostamentoArticoli = @CodiceSpostamentoArticoli and year(dataSpostamentoArticoli) = " & Year(DateValue(Me.DataSpostamentoArticoli.Text)) & " order by numeroSpostamentoArticoli desc "
                Rs.CommandText = g_Comando
                Rs.Connection = ConnessioneDB
                Reader = Rs.ExecuteReader
                If Reader.HasRows Then
                    Reader.Read()
                    If Reader.Item("NumeroSpostamentoArticoli") >= Val(NumeroSpostamentoArticoli.Text) Then
                        NumeroSpostamentoArticoli.Text = Val(Reader.Item("NumeroSpostamentoArticoli")) + 1
                    End If
                End If
                Reader.Close()
            End If
        End If
    End Sub
    ''' <summary>
    ''' The name and code lists are paired by position. Choosing an entry in one sets the other to
    ''' the item at the same index, so both lists must hold their items in the same order.
    ''' </summary>
    Private Sub MagazzinoPartenza_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MagazzinoPartenza.SelectedIndexChanged
        Me.CodiceMagazzinoPartenza.Text = Me.CodiceMagazzinoPartenza.Items.Item(Me.MagazzinoPartenza.SelectedIndex)
    End Sub
    Private Sub CodiceMagazzinoPartenza_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CodiceMagazzinoPartenza.SelectedIndexChanged
        Me.MagazzinoPartenza.Text = Me.MagazzinoPartenza.Items.Item(Me.CodiceMagazzinoPartenza.SelectedIndex)
    End Sub
    Private Sub MagazzinoArrivo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MagazzinoArrivo.SelectedIndexChanged
        Me.CodiceMagazzinoArrivo.Text = Me.CodiceMagazzinoArrivo.Items.Item(Me.MagazzinoArrivo.SelectedIndex)
    End Sub
    Private Sub CodiceMagazzinoArrivo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CodiceMagazzinoArrivo.SelectedIndexChanged
        Me.MagazzinoArrivo.Text = Me.MagazzinoArrivo.Items.Item(Me.CodiceMagazzinoArrivo.SelectedIndex)
    End Sub

    '####################################################################
    ' Cancella La scheda di spostamento articoli 
    '####################################################################
    Private Sub CancellaSpostamentoArticoli_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancellaSpostamentoArticoli.Click
        Dim Rs As New MySql.Data.MySqlClient.MySqlCommand

        ' A delete needs an existing sheet, meaning a nonzero Indice, and a confirmation from the
        ' user.
        If g_TipoLicenza = "SollerixRead" Then : MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation) : Exit Sub : End If
        If Val(Indice.Text) = 0 Then MsgBox("Nessuna scheda da cancellare!", vbCritical) : Exit Sub
        If MsgBox("Attenzione, cancellare la scheda di spostamento articoli?", vbQuestion + vbYesNo) = vbNo Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        Call Semaforo("Rosso")
        ' Three statements go in one batch: the header, its rows, and the stock movements whose
        ' document index and code match this sheet.
        g_Comando = "DELETE from TabellaSpostamentoArticoli where Indice = " & Val(Indice.Text) & "; "
        g_Comando = g_Comando & "DELETE from TabellaRigheSpostamentoArticoli where IndiceSpostamentoArticoli = " & Val(Indice.Text) & "; "
        g_Comando = g_Comando & "DELETE from TabellaMovimentiArticoli where IndiceDocumento = " & Val(Indice.Text) & " and CodiceDocumento = @CodiceSpostamentoArticoli;"
        Rs.CommandText = g_Comando
        Rs.Connection = ConnessioneDB
        Rs.Parameters.AddWithValue("@CodiceSpostamentoArticoli", CodiceSpostamentoArticoli.Text)
        Rs.ExecuteNonQuery()
        Rs.Dispose()
        Application.DoEvents()


        ' Realignment runs only when the table of articles to realign has rows. Every warehouse in
        ' the shared TabellaMagazzini is realigned by its Codice, and then the articles are marked
        ' as no longer needing it.
        If DataTableArticoliDaImpostareComeDaRiallinare.Rows.Count > 0 Then
            Call ImpostaArticoliDaRiallineare("")
            For i As Integer = 0 To DataSetGenericoDiAppoggio.Tables("TabellaMagazzini").Rows.Count - 1
                Call RiallineaGiacenzeGruppoArticoli(DataSetGenericoDiAppoggio.Tables("TabellaMagazzini").Rows(i).Item("Codice").ToString)
            Next
            Call ImpostaArticoliDaRiallineareComeNonDaRiallineare()
        End If
        Call Semaforo("Verde")

        If Not g_DisabilitaLogOperazioni Then Call ScriviLog(g_Utente, My.Computer.Name, Now, "Cancellazione scheda spostamento articoli (n° " & NumeroSpostamentoArticoli.Text & " del " & DataSpostamentoArticoli.Text & ")", False)
        ' The form is cleared and the totals recomputed before Modificato is reset. Any change to
        ' the number or date fields sets Modificato again through the handlers below.
        Call PulisciCampi()
        Call CalcolaTotali()
        Modificato = False
        Me.Cursor = Cursors.Default
        DataRiferimentoSpostamentoArticoli.Focus()
    End Sub

    '####################################################################
    ' Inizializza le variabili per creare una nuova scheda
    '####################################################################
    Private Sub NuovoSpostamentoArticoli_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NuovoSpostamentoArticoli.Click
        ' Unsaved changes are checked only when Modificato is set. If VerificaModificato returns
        ' False, the new sheet is abandoned.
        If Modificato Then
            If Not VerificaModificato() Then Exit Sub
        End If
        Call PulisciCampi()
        Call ProponiNumeroSpostamentoArticoli()
        Call CalcolaTotali()
        Modificato = False
        DataRiferimentoSpostamentoArticoli.Focus()
    End Sub

    '####################################################################
    ' Prepara la stampa della scheda di spostamento articoli 
    '####################################################################
    Private Sub StampaSpostamentoArticoli_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StampaSpostamentoArticoli.Click
        ' The local connection stays open while PreparaStampa fills TabellaStampa and the preview
        ' is shown. The preview opens non-modally.
        ConnessioneDBL.Open()
        g_ReportStampa = "StampaSchedaSpostamentoArticoli"
        Me.Cursor = Cursors.WaitCursor
        Call PreparaStampa()
        Call F_AnteprimaDiStampa.Show()
        Me.Cursor = Cursors.Default
        ConnessioneDBL.Close()
    End Sub
    Sub PreparaStampa()
        Dim Rs As New System.Data.OleDb.OleDbCommand

        ' The loop covers rows 0 to RowCount - 2 and leaves out the last grid row, so the maximum
        ' is RowCount - 1. Example: with 5 grid rows, 4 rows are inserted and the bar ends at 4.
        ProgressBarMenu.Maximum = GrigliaSpostamento.RowCount - 1
        ProgressBarMenu.Value = 0

        'Elimina Tabella
        g_Comando = "DELETE from TabellaStampa "
        ' TabellaStampa is emptied first, so the report holds only this sheet's rows.
        Rs.CommandText = g_Comando
        Rs.Connection = ConnessioneDBL
        Rs.ExecuteNonQuery()
        Rs.Dispose()

        If GrigliaSpostamento.Rows.Count > 0 Then
            For i As Integer = 0 To GrigliaSpostamento.RowCount - 2

                'Riempie Tabella
                g_Comando = "INSERT INTO TabellaStampa (Descrizione1, Descrizione2, Descrizione3, Descrizione4,  Descrizione5, Descrizione6) "
                g_Comando = g_Comando & "VALUES ("
                g_Comando = g_Comando & "'" & ConvertiInStringa(GrigliaSpostamento.Rows.Item(i).Cells(0).FormattedValue) & "', "
                g_Comando = g_Comando & "'" & ConvertiInStringa(GrigliaSpostamento.Rows.Item(i).Cells(1).FormattedValue) & "', "
                g_Comando = g_Comando & "'" & ConvertiInStringa(GrigliaSpostamento.Rows.Item(i).Cells(2).FormattedValue) & "', "
                g_Comando = g_Comando & "'" & ConvertiInStringa(GrigliaSpostamento.Rows.Item(i).Cells(3).FormattedValue) & "', "
                ' For columns 4 and 5, Mid starting at 6 drops the first five characters. Example:
                ' a 12-character value keeps its last 7.
                g_Comando = g_Comando & "'" & ConvertiInStringa(Mid(GrigliaSpostamento.Rows.Item(i).Cells(4).FormattedValue, 6, Len(GrigliaSpostamento.Rows.Item(i).Cells(4).FormattedValue))) & "', "
                g_Comando = g_Comando & "'" & ConvertiInStringa(Mid(GrigliaSpostamento.Rows.Item(i).Cells(5).FormattedValue, 6, Len(GrigliaSpostamento.Rows.Item(i).Cells(5).FormattedValue))) & "' "
                g_Comando = g_Comando & ")"
                Rs.CommandText = g_Comando
                Rs.Connection = ConnessioneDBL
                Rs.ExecuteNonQuery()
                Rs.Dispose()

                ProgressBarMenu.Value = ProgressBarMenu.Value + 1
                Application.DoEvents()

            Next
        End If

        TimerProgressBarEsportazione.Start()

    End Sub

#Region "Modificato"
    ''' <summary>
    ''' Any edit to the number, dates or notes marks the sheet as changed. An edit to the notes also
    ''' enables the Save button.
    ''' </summary>
    Private Sub NumeroSpostamentoArticoli_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumeroSpostamentoArticoli.TextChanged
        Modificato = True
    End Sub
    Private Sub DataSpostamentoArticoli_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataSpostamentoArticoli.TextChanged
        Modificato = True
    End Sub
    Private Sub DataRiferimentoSpostamentoArticoli_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataRiferimentoSpostamentoArticoli.TextChanged
        Modificato = True
    End Sub
    Private Sub Annotazioni_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Annotazioni.TextChanged
        Modificato = True
        SalvaSpostamentoArticoli.Enabled = True
    End Sub
#End Region

#Region "Data"

    ''' <summary>
    ''' The calendar opens holding the current date. An empty g_DataSelezionata after it closes
    ''' leaves the field unchanged, and errors raised while the dialog runs are ignored.
    ''' </summary>
    Private Sub DataSpostamentoArticoli_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataSpostamentoArticoli.DoubleClick
        On Error Resume Next
        g_DataSelezionata = DataSpostamentoArticoli.Text
        Call F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then DataSpostamentoArticoli.Text = g_DataSelezionata
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' The text is normalised, and anything IsDateCris rejects is replaced by today. This keeps the
    ''' movement date parseable for the DateValue calls made during save.
    ''' </summary>
    Private Sub DataSpostamentoArticoli_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataSpostamentoArticoli.LostFocus
        DataSpostamentoArticoli.Text = ConvertiInData(DataSpostamentoArticoli.Text)
        If IsDateCris(DataSpostamentoArticoli.Text) = False Then DataSpostamentoArticoli.Text = Now.Date
    End Sub
    Private Sub DataRiferimentoSpostamentoArticoli_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataRiferimentoSpostamentoArticoli.DoubleClick
        On Error Resume Next
        g_DataSelezionata = DataRiferimentoSpostamentoArticoli.Text
        Call F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then DataRiferimentoSpostamentoArticoli.Text = g_DataSelezionata
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Only normalisation happens here. Unlike the movement date, the reference date gets no
    ''' fallback to today.
    ''' </summary>
    Private Sub DataRiferimentoSpostamentoArticoli_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataRiferimentoSpostamentoArticoli.LostFocus
        DataRiferimentoSpostamentoArticoli.Text = ConvertiInData(DataRiferimentoSpostamentoArticoli.Text)
    End Sub

#End Region


End Class
