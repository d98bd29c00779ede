' Part of a settings form that manages rows of TabellaUtentiDispositiviMobili. Clicking a grid row
' copies its cells into the edit fields. The save handler checks those fields, looks up the row by
' the hidden index and then runs an UPDATE or an INSERT; deletion goes through
' CancellaUtenteDispositiviMobili, which is reached from grid column 4 or the Delete key. Every
' SQL statement is built in the shared g_Comando string and run on the shared ConnessioneDB
' connection. The NoGrigliaUtentiMobiliClick flag keeps the grid from reloading fields right after
' a delete. The rest of the file sets the Modificato flag for other settings, runs a
' password-gated maintenance command and moves focus through the Enasarco fields.
Partial Public Class F_Configurazioni
    Inherits System.Windows.Forms.Form

    Private Sub InserisciUtenteDispositiviMobili_Click(sender As System.Object, e As System.EventArgs) Handles InserisciUtenteDispositiviMobili.Click

        Dim ScriviCommand As New MySql.Data.MySqlClient.MySqlCommand
        Dim ScriviReader As MySql.Data.MySqlClient.MySqlDataReader

        ' The checks run in order and each one stops at the first missing field, moving focus to
        ' that field so the user can fix it before anything touches the database.
        If Utente.Text = "" Then
            MsgBox("Attenzione, inserire il nome dell'utente!", MsgBoxStyle.Critical)
            Utente.Focus()
            Exit Sub
        End If

        ' Len of an empty string is 0, so the explicit "" test is already covered by the < 4
        ' check; for example a 3-character password fails and an 11-character one fails, while 4
        ' to 10 characters pass.
        If Password.Text = "" Or Len(Password.Text) < 4 Or Len(Password.Text) > 10 Then
            MsgBox("Attenzione la lunghezza della password dev'esser compresa tra 4 e 10 caratteri!", MsgBoxStyle.Critical)
            Password.Focus()
            Exit Sub
        End If

        If CodiceMagazzino.Text = "" Then
            MsgBox("Attenzione selezionare il magazzino prefedinito del tecnico!", MsgBoxStyle.Critical)
            ' Opens the Magazzino drop-down list rather than focusing the CodiceMagazzino box.
            Magazzino.DroppedDown = True
            Exit Sub
        End If

        ' Val turns an empty or non-numeric index box into 0, so a form with no row selected looks
        ' up indice = 0; when that finds no row, the branch below inserts a new user.
        g_Comando = "Select Indice FROM TabellaUtentiDispositiviMobili where indice = " & Val(IndiceUtenteDispositiviMobili.Text) & " "

        ScriviCommand.CommandText = g_Comando
        ScriviCommand.Connection = ConnessioneDB

        ' The reader exists only to test HasRows; the same command object is reused afterwards for
        ' the write statement.
        ScriviReader = ScriviCommand.ExecuteReader

        If ScriviReader.HasRows Then

            ' Choosing No closes the reader before leaving, so the connection is not left with an
            ' open reader.
            If MsgBox("Attenzione modificare l'utente selezionato?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
                ScriviReader.Close()
                Exit Sub
            End If

            g_Comando = "UPDATE TabellaUtentiDispositiviMobili SET "
            g_Comando = g_Comando & "Utente = '" & ConvertiInStringa(Utente.Text) & "', "
            g_Comando = g_Comando & "PasswordUtente = '" & ConvertiInStringa(Password.Text) & "', "
            ' For an enum, GetHashCode gives its integer value, so CheckState writes Unchecked as
            ' 0, Checked as 1 and Indeterminate as 2 into these numeric columns.
            g_Comando = g_Comando & "Attivo = " & UtenteAttivo.CheckState.GetHashCode & ", "
            g_Comando = g_Comando & "AmministratoreCloud = " & AmministratoreCloud.CheckState.GetHashCode & ", "
            g_Comando = g_Comando & "PermessiCloudAnagrafiche = " & PermessiCloudAnagrafiche.CheckState.GetHashCode & ", "
            g_Comando = g_Comando & "PermessiCloudArticoli = " & PermessiCloudArticoli.CheckState.GetHashCode & ", "
            g_Comando = g_Comando & "PermessiCloudScadenzario = " & PermessiCloudScadenzario.CheckState.GetHashCode & ", "
            g_Comando = g_Comando & "PermessiCloudScadenzarioSoloConsultazione = " & PermessiCloudScadenzarioSoloConsultazione.CheckState.GetHashCode & ", "
            g_Comando = g_Comando & "PermessiCloudInterventi = " & PermessiCloudInterventi.CheckState.GetHashCode & ", "
            g_Comando = g_Comando & "PermessiCloudInterventiSoloConsultazione = " & PermessiCloudInterventiSoloConsultazione.CheckState.GetHashCode & ", "
            g_Comando = g_Comando & "PermessiCloudInterventiIncaricato = '" & ConvertiInStringa(PermessiCloudInterventiIncaricato.Text) & "', "
            g_Comando = g_Comando & "PermessiCloudFatturazioneElettronica = " & PermessiCloudFatturazioneElettronica.CheckState.GetHashCode & ", "
            g_Comando = g_Comando & "TipoVisualizzazione = '" & ConvertiInStringa(PermessiCloudInterventiTipoVisualizzazioneCalendario.Text) & "', "
            g_Comando = g_Comando & "PermessiCloudDocumenti = " & PermessiCloudDocumenti.CheckState.GetHashCode & ", "
            g_Comando = g_Comando & "PermessiCloudDocumentiSoloConsultazione = " & PermessiCloudDocumentiSoloConsultazione.CheckState.GetHashCode & ", "
            g_Comando = g_Comando & "CodiceMagazzino = '" & ConvertiInStringa(CodiceMagazzino.Text) & "' "

            ' The WHERE clause uses the same Val-converted index as the existence query, so the
            ' row that is updated is the one that was found.
            g_Comando = g_Comando & "WHERE Indice = " & Val(IndiceUtenteDispositiviMobili.Text) & " "
        Else

            ' The column list and the VALUES list below must keep the same order; adding a field
            ' means adding it at the same position in both, and also in the UPDATE branch above.
            g_Comando = "INSERT INTO TabellaUtentiDispositiviMobili (Utente, PasswordUtente, Attivo, AmministratoreCloud, PermessiCloudAnagrafiche, PermessiCloudArticoli, PermessiCloudScadenzario, PermessiCloudScadenzarioSoloConsultazione, PermessiCloudInterventi, PermessiCloudInterventiSoloConsultazione, PermessiCloudInterventiIncaricato, PermessiCloudFatturazioneElettronica, TipoVisualizzazione, PermessiCloudDocumenti, PermessiCloudDocumentiSoloConsultazione, CodiceMagazzino) "
            g_Comando = g_Comando & ""
            g_Comando = g_Comando & "VALUES ("

            g_Comando = g_Comando & "'" & ConvertiInStringa(Utente.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Password.Text) & "', "
            g_Comando = g_Comando & "" & UtenteAttivo.CheckState.GetHashCode & ", "
            g_Comando = g_Comando & "" & AmministratoreCloud.CheckState.GetHashCode & ", "
            g_Comando = g_Comando & "" & PermessiCloudAnagrafiche.CheckState.GetHashCode & ", "
            g_Comando = g_Comando & "" & PermessiCloudArticoli.CheckState.GetHashCode & ", "
            g_Comando = g_Comando & "" & PermessiCloudScadenzario.CheckState.GetHashCode & ", "
            g_Comando = g_Comando & "" & PermessiCloudScadenzarioSoloConsultazione.CheckState.GetHashCode & ", "
            g_Comando = g_Comando & "" & PermessiCloudInterventi.CheckState.GetHashCode & ", "
            g_Comando = g_Comando & "" & PermessiCloudInterventiSoloConsultazione.CheckState.GetHashCode & ", "
            g_Comando = g_Comando & "'" & ConvertiInStringa(PermessiCloudInterventiIncaricato.Text) & "', "
            g_Comando = g_Comando & "" & PermessiCloudFatturazioneElettronica.CheckState.GetHashCode & ", "
            g_Comando = g_Comando & "'" & ConvertiInStringa(PermessiCloudInterventiTipoVisualizzazioneCalendario.Text) & "', "
            g_Comando = g_Comando & "" & PermessiCloudDocumenti.CheckState.GetHashCode & ", "
            g_Comando = g_Comando & "" & PermessiCloudDocumentiSoloConsultazione.CheckState.GetHashCode & ", "
            g_Comando = g_Comando & "'" & ConvertiInStringa(CodiceMagazzino.Text) & "' "

            g_Comando = g_Comando & ")"

        End If

        ' The lookup reader is closed here, before ExecuteNonQuery, because a MySQL connection
        ' cannot run a new command while a data reader on it is still open.
        ScriviReader.Close()

        ScriviCommand.CommandText = g_Comando
        ScriviCommand.Connection = ConnessioneDB

        ScriviCommand.ExecuteNonQuery()
        ScriviCommand.Dispose()

        ' Reloads the grid so that it shows the saved row, empties the edit fields and returns
        ' focus to Utente, ready for the next entry.
        AggiornaGrigliaUtentiDispositiviMobili()
        PulisciCampiGrigliaUtentiDispositiviMobili()
        Utente.Focus()

    End Sub

    Private Sub Utente_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Utente.KeyPress

        ' Enter (13) moves on to the password field and Escape (27) clears the edit fields.
        Select Case Asc(e.KeyChar)
            Case 13
                Password.Focus()
            Case 27
                PulisciCampiGrigliaUtentiDispositiviMobili()
        End Select

        ' Only Enter is marked handled, which stops the text box from processing it; any other
        ' key, including Escape, goes through normally.
        e.Handled = CBool(Convert.ToInt32(e.KeyChar) = 13)

    End Sub

    Private Sub Password_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Password.KeyPress

        Select Case Asc(e.KeyChar)
            Case 13
                ' Enter in the password field saves directly; the handler ignores its sender and
                ' event arguments, so placeholder values are passed.
                InserisciUtenteDispositiviMobili_Click("", AcceptButton)
            Case 27
                PulisciCampiGrigliaUtentiDispositiviMobili()
        End Select

        e.Handled = CBool(Convert.ToInt32(e.KeyChar) = 13)

    End Sub

    Public Sub CancellaUtenteDispositiviMobili()

        Dim ScriviCommand As New MySql.Data.MySqlClient.MySqlCommand

        ' An index of 0, which includes an empty box, means that no grid row has been loaded.
        If Val(IndiceUtenteDispositiviMobili.Text) = 0 Then
            MsgBox("Attenzione selezionare l'utente da cancellare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If MsgBox("Attenzione cancellare l'utente selezionato?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
            Exit Sub
        End If

        ' Removes exactly one row, matched by its index; the grid and fields are refreshed
        ' afterwards so they do not keep showing the deleted user.
        g_Comando = "DELETE from TabellaUtentiDispositiviMobili where indice = " & Val(IndiceUtenteDispositiviMobili.Text)

        ScriviCommand.CommandText = g_Comando
        ScriviCommand.Connection = ConnessioneDB

        ScriviCommand.ExecuteNonQuery()
        ScriviCommand.Dispose()

        AggiornaGrigliaUtentiDispositiviMobili()
        PulisciCampiGrigliaUtentiDispositiviMobili()

    End Sub

    Private Sub Griglia_Click(sender As System.Object, e As System.EventArgs) Handles Griglia.Click

        ' With Resume Next, a failing cell read or conversion skips just that line and the
        ' remaining fields are still filled.
        On Error Resume Next

        ' Leaves when nothing is selected or when the grid has at most one column, which is the
        ' case before the grid has been filled.
        If Griglia.SelectedRows.Count = 0 Or Griglia.ColumnCount <= 1 Then Exit Sub

        ' When a delete has just run, this click is used up by clearing the selection, so the grid
        ' reload that follows does not refill the fields from another row.
        If NoGrigliaUtentiMobiliClick = True Then
            Griglia.ClearSelection()
            Exit Sub
        End If

        ' The cell order is fixed: 0 is the index, 1 the user, 2 the password and 3 the active
        ' flag. Column 4 is skipped here because it works as the delete button, and columns 5 to
        ' 17 hold the permissions, the calendar view and the warehouse code.
        IndiceUtenteDispositiviMobili.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(0).FormattedValue
        Utente.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(1).FormattedValue
        Password.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(2).FormattedValue
        UtenteAttivo.Checked = Griglia.Rows(Griglia.CurrentRow.Index).Cells(3).Value
        AmministratoreCloud.Checked = Griglia.Rows(Griglia.CurrentRow.Index).Cells(5).Value
        PermessiCloudAnagrafiche.Checked = Griglia.Rows(Griglia.CurrentRow.Index).Cells(6).Value
        PermessiCloudArticoli.Checked = Griglia.Rows(Griglia.CurrentRow.Index).Cells(7).Value
        PermessiCloudScadenzario.Checked = Griglia.Rows(Griglia.CurrentRow.Index).Cells(8).Value
        PermessiCloudScadenzarioSoloConsultazione.Checked = Griglia.Rows(Griglia.CurrentRow.Index).Cells(9).Value
        PermessiCloudInterventi.Checked = Griglia.Rows(Griglia.CurrentRow.Index).Cells(10).Value
        PermessiCloudInterventiSoloConsultazione.Checked = Griglia.Rows(Griglia.CurrentRow.Index).Cells(11).Value
        PermessiCloudInterventiIncaricato.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(12).FormattedValue
        PermessiCloudFatturazioneElettronica.Checked = Griglia.Rows(Griglia.CurrentRow.Index).Cells(13).Value
        ' When a row has no stored calendar view, the field falls back to "Settimanale", so a save
        ' writes that value back to the row.
        If Griglia.Rows(Griglia.CurrentRow.Index).Cells(14).FormattedValue = "" Then
            PermessiCloudInterventiTipoVisualizzazioneCalendario.Text = "Settimanale"
        Else
            PermessiCloudInterventiTipoVisualizzazioneCalendario.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(14).FormattedValue
        End If
        PermessiCloudDocumenti.Checked = Griglia.Rows(Griglia.CurrentRow.Index).Cells(15).Value
        PermessiCloudDocumentiSoloConsultazione.Checked = Griglia.Rows(Griglia.CurrentRow.Index).Cells(16).Value
        CodiceMagazzino.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(17).FormattedValue
        NoGrigliaUtentiMobiliClick = False

        Dim Punto As Point = Griglia.CurrentCellAddress

        ' A click whose current cell is in column 4 deletes the row just loaded. The flag is then
        ' set to True, so the selection events that follow are absorbed until the next MouseDown.
        If Punto.X = 4 Then
            CancellaUtenteDispositiviMobili()
            NoGrigliaUtentiMobiliClick = True
        End If

        On Error GoTo 0

    End Sub

    Private Sub Griglia_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Griglia.MouseDown

        ' A real mouse press clears the post-delete flag, so the next click loads a row again.
        NoGrigliaUtentiMobiliClick = False

    End Sub

    Private Sub Griglia_CellMouseLeave(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Griglia.CellMouseLeave

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub Griglia_CellMouseMove(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Griglia.CellMouseMove

        ' The hand cursor marks column 4 as the clickable delete column; Griglia_Click uses the
        ' same column index.
        If e.ColumnIndex = 4 Then
            Me.Cursor = Cursors.Hand
        Else
            Me.Cursor = Cursors.Default
        End If

    End Sub

    Private Sub Griglia_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Griglia.KeyPress

        Select Case Asc(e.KeyChar)
            Case 27
                PulisciCampiGrigliaUtentiDispositiviMobili()
        End Select

    End Sub

    Private Sub Griglia_SelectionChanged(sender As Object, e As System.EventArgs) Handles Griglia.SelectionChanged

        If Griglia.SelectedRows.Count > 0 Then
            ' When there is a selected row, the load is handed to ClickDaSelezione as a callback
            ' to Griglia_Click. With no selection, the fields are cleared unless
            ' SelezioneInSpostamento returns True for the grid.
            ClickDaSelezione(Griglia, Sub() Griglia_Click("", AcceptButton))
        ElseIf Not SelezioneInSpostamento(Griglia) Then
            PulisciCampiGrigliaUtentiDispositiviMobili()
        End If

    End Sub

    Private Sub Griglia_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Griglia.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' Suppressing Enter stops the DataGridView from moving to the next row, so the loaded
            ' row stays current.
            e.SuppressKeyPress = True
        End If

        If e.KeyCode = Keys.Delete Then
            ' The Delete key goes through the same confirmation and index check as a click on
            ' column 4.
            CancellaUtenteDispositiviMobili()
        End If

    End Sub

    Private Sub TimerTabUtentiDispositiviMobili_Tick(sender As System.Object, e As System.EventArgs) Handles TimerTabUtentiDispositiviMobili.Tick

        ' The timer runs once: it clears any selection the grid has made by itself, then stops so
        ' it does not fire again.
        Griglia.ClearSelection()
        TimerTabUtentiDispositiviMobili.Stop()
        TimerTabUtentiDispositiviMobili.Enabled = False

    End Sub

    Private Sub ImportoMinimoLiquidazioneIva_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ImportoMinimoLiquidazioneIva.KeyPress

        Select Case Asc(e.KeyChar)
            ' A typed period (46) becomes a comma (44), so the amount is entered with a comma as
            ' the decimal separator.
            Case 46
                e.KeyChar = Chr(44)
        End Select

    End Sub

    Private Sub TipoCassaFatturaPA_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles TipoCassaFatturaPA.SelectedIndexChanged

        ' Modificato records that a setting has changed since the values were loaded.
        Modificato = True

    End Sub

    Private Sub AbilitaMacro_CheckedChanged(sender As Object, e As System.EventArgs) Handles AbilitaMacro.CheckedChanged

        ' The macro group box can be used only while the macro option is ticked.
        GroupBoxMacro.Enabled = AbilitaMacro.Checked

    End Sub

    Private Sub AbilitaMacro_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles AbilitaMacro.MouseUp

        ' The change flag is set on MouseUp rather than CheckedChanged, so setting Checked from
        ' code does not mark the form as changed; the mouse handlers below follow the same
        ' pattern.
        Modificato = True

    End Sub

    Private Sub InserisciCassaMacro_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles InserisciCassaMacro.MouseUp

        Modificato = True

    End Sub

    Private Sub AbilitaRitenutaCassaMacro_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles AbilitaRitenutaCassaMacro.MouseUp

        Modificato = True

    End Sub

    Private Sub InserisciINPSMacro_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles InserisciINPSMacro.MouseUp

        Modificato = True

    End Sub

    Private Sub AbilitaRitenutaMacroINPS_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles AbilitaRitenutaMacroINPS.MouseUp

        Modificato = True

    End Sub

    Private Sub ApplicaRitenutaATutteLeRigheMacro_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ApplicaRitenutaATutteLeRigheMacro.MouseUp

        Modificato = True

    End Sub

    ''' <summary>
    ''' These three handlers set the same change flag as the ones above; unlike them, they have no
    ''' Handles clause of their own.
    ''' </summary>
    Private Sub DisabilitaeSollerix_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs)

        Modificato = True

    End Sub

    Private Sub TipoAttivita_SelectedIndexChanged(sender As System.Object, e As System.EventArgs)

        Modificato = True

    End Sub

    Private Sub TipoVendita_SelectedIndexChanged(sender As System.Object, e As System.EventArgs)

        Modificato = True

    End Sub

    Private Sub EseguiComando_Click(sender As System.Object, e As System.EventArgs) Handles EseguiComando.Click

        Dim Comando As String

        ' The handler returns without a message unless the password box, after trimming, matches
        ' the fixed value exactly and a command has been typed.
        If Trim(PasswordComando.Text) <> "PASSWORD_COMANDO_PLACEHOLDER" Then Exit Sub
        If Trim(ComandoDaEseguire.Text) = "" Then Exit Sub
        Comando = Trim(ComandoDaEseguire.Text)

        If Comando = "Riallinea001" Then
        Else
            If Comando = "DuplicaCodiceArticoloInCodiceABarre" Then
            Else
                ' Command names are compared after trimming and are case-sensitive, so the command
                ' runs only when its name is typed exactly.
                If Comando = "CancellaArticoliSenzaCodice" Then
                    CancellaArticoliSenzaCodice()
                End If
            End If
        End If

    End Sub

    Public Sub CancellaArticoliSenzaCodice()

        Dim ScriviCommand As New MySql.Data.MySqlClient.MySqlCommand

        ' Semaforo("Rosso") here and Semaforo("Verde") at the end bracket the whole database work.
        Semaforo("Rosso")

        ' The statement removes articles whose code is either an empty string or NULL; the
        ' trailing semicolon lets a second statement be appended to the same command.
        g_Comando = "DELETE from TabellaArticoli where Codice = '' or Codice IS NULL;"

        ' The text from StringaScriviValoreAggiornamentoDB is added after the DELETE, so both
        ' statements go to the server in one ExecuteNonQuery call.
        ScriviCommand.CommandText = g_Comando & StringaScriviValoreAggiornamentoDB("Articoli", False)
        ScriviCommand.Connection = ConnessioneDB

        ScriviCommand.ExecuteNonQuery()
        ScriviCommand.Dispose()

        ' The two cached datasets are reloaded after the delete so they no longer hold the removed
        ' articles.
        CaricaDatasetGenericoDiAppoggio("TabellaArticoliCheNonMovimentano")
        CaricaDatasetGenericoDiAppoggio("TabellaArticoli")

        Semaforo("Verde")

        ' The log entry is written only when logging has not been turned off through
        ' g_DisabilitaLogOperazioni.
        If g_DisabilitaLogOperazioni = False Then ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Eseguita funzione di cancellazione articoli senza codice", False)
        ' F_PrimoAvvio.AggiornaSituazioneSottoscortaInActivated is set to True before F_MsgBox is
        ' shown.
        F_PrimoAvvio.AggiornaSituazioneSottoscortaInActivated = True
        F_MsgBox.Show()

    End Sub

    Public Sub PulisciCampiEnasarco()

        ' All Enasarco edit fields are emptied and the grid selection is cleared, so no row is
        ' left loaded.
        IndiceEnasarco.Text = ""
        AnnoEnasarco.Text = ""
        PercentualeCalcoloEnasarcoProposto.Text = ""
        MassimaleEnasarco.Text = ""
        EnasarcoProposto.Text = ""
        GrigliaEnasarco.ClearSelection()

    End Sub

    Private Sub AbilitaGestioneEnasarco_CheckedChanged(sender As Object, e As System.EventArgs) Handles AbilitaGestioneEnasarco.CheckedChanged

        ' Turning the option off clears the fields first and then hides the grid, so no
        ' half-edited values stay in the disabled group.
        If AbilitaGestioneEnasarco.Checked = True Then
            GroupBoxEnasarco.Enabled = True
            GrigliaEnasarco.Visible = True
        Else
            PulisciCampiEnasarco()
            GroupBoxEnasarco.Enabled = False
            GrigliaEnasarco.Visible = False
        End If

    End Sub

    Private Sub AnnoEnasarco_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles AnnoEnasarco.KeyPress

        Select Case Asc(e.KeyChar)
            Case 13 'Se ho premuto invio
                ' Enter moves through the Enasarco fields in the order year, proposed amount,
                ' percentage, ceiling; Enter on the ceiling field saves.
                EnasarcoProposto.Focus()
        End Select

        ' Marking Enter as handled stops the text box from processing the key after focus has
        ' already moved. The year field, unlike the three below, does not change periods into
        ' commas.
        e.Handled = CBool(Convert.ToInt32(e.KeyChar) = 13)

    End Sub

    Private Sub EnasarcoProposto_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles EnasarcoProposto.KeyPress

        Select Case Asc(e.KeyChar)
            Case 13 'Se ho premuto invio
                PercentualeCalcoloEnasarcoProposto.Focus()
            Case 46
                ' The proposed amount, percentage and ceiling fields all change a typed period
                ' into the comma decimal separator.
                e.KeyChar = Chr(44)
        End Select

        e.Handled = CBool(Convert.ToInt32(e.KeyChar) = 13)

    End Sub

    Private Sub PercentualeCalcoloEnasarcoProposto_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles PercentualeCalcoloEnasarcoProposto.KeyPress

        Select Case Asc(e.KeyChar)
            Case 13 'Se ho premuto invio
                MassimaleEnasarco.Focus()
            Case 46
                e.KeyChar = Chr(44)
        End Select

        e.Handled = CBool(Convert.ToInt32(e.KeyChar) = 13)

    End Sub

    Private Sub MassimaleEnasarco_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles MassimaleEnasarco.KeyPress

        Select Case Asc(e.KeyChar)
            Case 13 'Se ho premuto invio
                ' Saves in the same way as the insert button, passing placeholder arguments that
                ' the handler does not use.
                InserisciEnasarco_Click("", AcceptButton)
            Case 46
                e.KeyChar = Chr(44)
        End Select

        e.Handled = CBool(Convert.ToInt32(e.KeyChar) = 13)

    End Sub

    Private Sub ResetCampiEnasarco_Click(sender As System.Object, e As System.EventArgs) Handles ResetCampiEnasarco.Click

        PulisciCampiEnasarco()
        ' After a reset, focus goes back to the first Enasarco field so a new entry can be typed.
        AnnoEnasarco.Focus()

    End Sub

End Class
