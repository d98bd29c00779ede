' Handles clicks and selection changes on the appointment calendar grid. A click either opens the
' appointment or service-call form for the chosen slot, or, while a move is pending, checks that
' enough free slots follow and rewrites the appointment's date and time in TabellaAppuntamenti.
' The grid has two layouts. In the daily view, column 0 holds the appointment index, column 3
' shows "▼" on an appointment's follow-on rows and column 7 holds the slot's date-time. In the
' weekly view each day uses a block of columns whose clickable column X is 1, 5, 9 … 25, with the
' index at X+1, the marker at X+2 and the date-time at X+3. Move state is held in
' ModalitaSpostaAppuntamento, IndiceAppuntamentoDaSpostare and DurataAppuntamentoDaSpostare,
' AnnullaSpostaAppuntamento_Click clears it, and combo changes refresh the grid through
' CaricaAppuntamenti.
Imports MySql.Data.MySqlClient

Partial Public Class F_CalendarioAppuntamenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A click first counts how many slots lie free below the clicked appointment or slot. It then
    ''' either tries a pending move or opens the detail form for the slot.
    ''' </summary>
    Private Sub Griglia_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Griglia.Click

        ' The read-only licence type ignores every click, so nothing can be opened, created or
        ' moved.
        If g_TipoLicenza = "SollerixRead" Then
            Exit Sub
        End If

        ' Stops when the grid has no valid current row.
        If Me.Griglia.CurrentRow.Index < 0 Then
            Exit Sub

        End If

        Dim I, Durata As Integer
        Dim Inizio As Integer
        Dim Condizione As Boolean = False
        ' The scroll position is saved in a form-level field before any reload of the grid can
        ' change it.
        PrimaRigaVisualizzata = Me.Griglia.FirstDisplayedScrollingRowIndex 'Prima riga visualizzata nella griglia

        ' The counter is form-level, so it has to be reset on every click before counting again.
        IntervalliSuccessiviAllaSelezione = 0

        ' This row index may be moved up to the appointment's first row. Later reads still use
        ' CurrentRow.Index, the row actually clicked.
        Dim IndiceRigoDelClick = Me.Griglia.CurrentRow.Index


        '----verifica appuntamenti successivi all'appuntamento selezionato
        '----In modo da capire quante possibilità ci sono di poter creare 
        '----o spostare un appuntamento

        If Me.VisualizzazioneGiornaliera.Checked = True Then

            ' A "▼" in column 3 marks a follow-on row of a longer appointment, so the walk goes up
            ' to the row where that appointment starts.
            If Me.Griglia.Rows(Me.Griglia.CurrentRow.Index).Cells(3).FormattedValue = "▼" Then
                Do While Me.Griglia.Rows(IndiceRigoDelClick - 1).Cells(3).FormattedValue = "▼"
                    'scorro al box dell'appuntamento
                    IndiceRigoDelClick = IndiceRigoDelClick - 1
                Loop
                ' The loop stops on the last marked row, and one more step lands on the first row,
                ' which has no marker. Example: first row 10 and markers on 11 and 12. A click on
                ' 12 stops the loop at 11, and this step gives 10.
                IndiceRigoDelClick = IndiceRigoDelClick - 1
            End If

            ' Counts rows downward while the index cell is empty or equals the clicked row's
            ' index, and stops at the first different appointment. Example: a click on empty row
            ' 10, rows 10 to 13 empty and row 14 holding appointment 7. The count is 4, and after
            ' the following subtraction it becomes 3.
            For I = IndiceRigoDelClick To Me.Griglia.RowCount - 1
                If Me.Griglia.Rows(I).Cells(0).FormattedValue = "" _
                    Or Me.Griglia.Rows(I).Cells(0).FormattedValue = Me.Griglia.Rows(Me.Griglia.CurrentRow.Index).Cells(0).FormattedValue Then
                    IntervalliSuccessiviAllaSelezione = IntervalliSuccessiviAllaSelezione + 1
                Else
                    Exit For
                End If
            Next
        Else
            ' In the weekly view only the first column of each day's block is clickable. Clicks on
            ' other columns skip the count and both branches below.
            If Me.Griglia.CurrentCellAddress.X = 1 Or Me.Griglia.CurrentCellAddress.X = 5 Or Me.Griglia.CurrentCellAddress.X = 9 Or Me.Griglia.CurrentCellAddress.X = 13 Or Me.Griglia.CurrentCellAddress.X = 17 Or Me.Griglia.CurrentCellAddress.X = 21 Or Me.Griglia.CurrentCellAddress.X = 25 Then
                If Me.Griglia.Rows(Me.Griglia.CurrentRow.Index).Cells(Me.Griglia.CurrentCellAddress.X + 2).FormattedValue = "▼" Then
                    ' The GoTo pair does the same upward walk as the daily Do While loop, then
                    ' takes the same final step to the first row. Here the marker is read from
                    ' column X+2.
                    GoTo 1
2:
                    IndiceRigoDelClick = IndiceRigoDelClick - 1
1:                  If Me.Griglia.Rows(IndiceRigoDelClick - 1).Cells(Me.Griglia.CurrentCellAddress.X + 2).FormattedValue = "▼" Then GoTo 2
                    IndiceRigoDelClick = IndiceRigoDelClick - 1
                End If
                ' Same count as the daily view, but using this day's index column X+1.
                For I = IndiceRigoDelClick To Me.Griglia.RowCount - 1
                    If Me.Griglia.Rows(I).Cells(Me.Griglia.CurrentCellAddress.X + 1).FormattedValue = "" _
                        Or Me.Griglia.Rows(I).Cells(Me.Griglia.CurrentCellAddress.X + 1).FormattedValue = Me.Griglia.Rows(Me.Griglia.CurrentRow.Index).Cells(Me.Griglia.CurrentCellAddress.X + 1).FormattedValue Then
                        IntervalliSuccessiviAllaSelezione = IntervalliSuccessiviAllaSelezione + 1
                    Else
                        Exit For
                    End If
                Next
            End If
        End If


        'II primo intervallo è occupato quindi non posso assegnarlo ad un appuntamento
        IntervalliSuccessiviAllaSelezione = IntervalliSuccessiviAllaSelezione - 1


        ' Move mode applies only when an appointment index above zero has been set.
        ' AnnullaSpostaAppuntamento_Click resets the index to 0.
        If ModalitaSpostaAppuntamento = True And IndiceAppuntamentoDaSpostare > 0 Then

            '----Verifica se esiste sufficiente periodo di tempo libero
            '----In modo da poter spostare l'appuntamento

            If DurataAppuntamentoDaSpostare = "" Then
                ' With no stored duration, the free-space check is skipped and no preview rows are
                ' coloured.
                Durata = 0
            Else
                ' The duration in minutes becomes a whole number of grid slots, truncated by Int.
                ' Example: 60 with a 15 interval gives 4, and 50 with a 15 interval gives 3.
                Durata = Int(Val(DurataAppuntamentoDaSpostare) / Val(Me.Intervallo.Text)) '----Verifica se la durata dell'appuntamento da spostare è sufficientemente libera in modo da poterlo spostare
            End If

            If Me.VisualizzazioneGiornaliera.Checked = True Then
                ' In the daily move mode only clicks on column 2 are considered. A click elsewhere
                ' leaves Condizione False, so nothing is moved.
                If Me.Griglia.CurrentCellAddress.X = 2 Then
                    ' The target slot itself must be empty. Otherwise the appointment would
                    ' overlap an existing one.
                    If Me.Griglia.Rows(Me.Griglia.CurrentRow.Index).Cells(0).FormattedValue = "" Then
                        If DurataAppuntamentoDaSpostare = "" Then
                            Condizione = True
                        Else
                            If DurataAppuntamentoDaSpostare <> "" And IntervalliSuccessiviAllaSelezione > 0 Then
                                ' The clicked slot is one slot of the duration, so Durata - 1 more
                                ' free slots are enough. Example: Durata 4 with rows 10 to 13 free
                                ' and row 14 taken gives 3 >= 3, so the move is allowed.
                                If IntervalliSuccessiviAllaSelezione >= Durata - 1 Then
                                    Condizione = True
                                Else
                                    MsgBox("Il periodo selezionato non è sufficiente per l'appuntamento da spostare!", vbCritical)
                                End If
                            Else
                                MsgBox("Il periodo selezionato non è sufficiente per l'appuntamento da spostare!", vbCritical)
                            End If
                        End If
                    Else
                        MsgBox("Periodo occupato, impossibile spostare!", vbCritical)
                    End If
                End If
            Else
                If Me.Griglia.CurrentCellAddress.X = 1 Or Me.Griglia.CurrentCellAddress.X = 5 Or Me.Griglia.CurrentCellAddress.X = 9 Or Me.Griglia.CurrentCellAddress.X = 13 Or Me.Griglia.CurrentCellAddress.X = 17 Or Me.Griglia.CurrentCellAddress.X = 21 Or Me.Griglia.CurrentCellAddress.X = 25 Then
                    ' The same emptiness and length checks as the daily view, reading the index
                    ' from the day's column X+1.
                    If Me.Griglia.Rows(Me.Griglia.CurrentRow.Index).Cells(Me.Griglia.CurrentCellAddress.X + 1).FormattedValue = "" Then
                        If DurataAppuntamentoDaSpostare = "" Then
                            Condizione = True
                        Else
                            If DurataAppuntamentoDaSpostare <> "" And IntervalliSuccessiviAllaSelezione > 0 Then
                                If IntervalliSuccessiviAllaSelezione >= Durata - 1 Then
                                    Condizione = True
                                Else
                                    MsgBox("Il periodo selezionato non è sufficiente per l'appuntamento da spostare!", vbCritical)
                                End If
                            Else
                                MsgBox("Il periodo selezionato non è sufficiente per l'appuntamento da spostare!", vbCritical)
                            End If
                        End If
                    Else
                        MsgBox("Periodo occupato, impossibile spostare!", vbCritical)
                    End If
                End If
            End If


            ' Before asking for confirmation, the target slots are painted with the colour of the
            ' Al control as a preview of where the appointment would go.
            If Condizione = True Then
                For Inizio = 0 To Durata - 1
                    If Me.VisualizzazioneGiornaliera.Checked = True Then
                        ' Columns 3 to 6 are the visible body of a daily slot, so all four are
                        ' coloured for each of the Durata rows.
                        Me.Griglia(3, Me.Griglia.CurrentRow.Index + Inizio).Style.BackColor = Me.Al.BackColor
                        Me.Griglia(4, Me.Griglia.CurrentRow.Index + Inizio).Style.BackColor = Me.Al.BackColor
                        Me.Griglia(5, Me.Griglia.CurrentRow.Index + Inizio).Style.BackColor = Me.Al.BackColor
                        Me.Griglia(6, Me.Griglia.CurrentRow.Index + Inizio).Style.BackColor = Me.Al.BackColor
                    Else
                        Me.Griglia(Me.Griglia.CurrentCellAddress.X + 2, Me.Griglia.CurrentRow.Index + Inizio).Style.BackColor = Me.Al.BackColor
                    End If
                Next
                '-----
                If MsgBox("Spostare l'appuntamento?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + vbDefaultButton2) = vbYes Then
                    ' One command object is used for both the read and the later update.
                    Dim Cm As New MySqlCommand
                    '-----Leggo l'appuntamento da spostare
                    g_Comando = "Select * FROM TabellaAppuntamenti where Indice = " & Val(IndiceAppuntamentoDaSpostare) & " "
                    Cm.CommandText = g_Comando
                    Cm.Connection = ConnessioneDB
                    ' The stored appointment is read so that all its other fields can be written
                    ' back unchanged, with only the date and time changed.
                    Dim rs As MySqlDataReader = Cm.ExecuteReader

                    Dim StringaSql As String = ""
                    ' If no record has that index, StringaSql stays empty and the update below is
                    ' skipped.
                    If rs.HasRows Then
                        rs.Read()
                        StringaSql = "UPDATE TabellaAppuntamenti SET "
                        If Me.VisualizzazioneGiornaliera.Checked = True Then
                            ' In the daily view the new date-time comes from the clicked row's
                            ' column 7. The Data column takes the day shown in Dal.
                            StringaSql = StringaSql & "DataCompleta = '" & ConvertiInDataEdOraPerDBMySQL(Me.Griglia.Rows(Me.Griglia.CurrentRow.Index).Cells(7).Value) & "', "
                            StringaSql = StringaSql & "Data = '" & ConvertiInDataPerDBMySQL(DateValue(Me.Dal.Text)) & "', "
                            StringaSql = StringaSql & "Ora = '" & ConvertiInDataEdOraPerDBMySQL(Me.Griglia.Rows(Me.Griglia.CurrentRow.Index).Cells(7).Value) & "', "
                        Else
                            ' In the weekly view both the date and the time come from the clicked
                            ' day's column X+3.
                            StringaSql = StringaSql & "DataCompleta = '" & ConvertiInDataEdOraPerDBMySQL(Me.Griglia.Rows(Me.Griglia.CurrentRow.Index).Cells(Me.Griglia.CurrentCellAddress.X + 3).Value) & "', "
                            StringaSql = StringaSql & "Data = '" & ConvertiInDataPerDBMySQL(DateValue(Me.Griglia.Rows(Me.Griglia.CurrentRow.Index).Cells(Me.Griglia.CurrentCellAddress.X + 3).FormattedValue)) & "', "
                            StringaSql = StringaSql & "Ora = '" & ConvertiInDataEdOraPerDBMySQL(Me.Griglia.Rows(Me.Griglia.CurrentRow.Index).Cells(Me.Griglia.CurrentCellAddress.X + 3).Value) & "', "
                        End If
                        'Controllo alfanumerico
                        StringaSql = StringaSql & "Durata = '" & rs("Durata") & "', "
                        StringaSql = StringaSql & "Tipologia = '" & ConvertiInStringa(rs("Tipologia")) & "', "
                        StringaSql = StringaSql & "Gruppo = '" & ConvertiInStringa(rs("Gruppo")) & "', "
                        StringaSql = StringaSql & "Riferimento = '" & ConvertiInStringa(rs("Riferimento")) & "', "
                        'Controllo numerico
                        StringaSql = StringaSql & "IndiceAnagrafica = " & rs("IndiceAnagrafica") & ", "
                        'Controllo alfanumerico
                        StringaSql = StringaSql & "Codice = '" & ConvertiInStringa(rs("Codice")) & "', "
                        StringaSql = StringaSql & "RagioneSociale = '" & ConvertiInStringa(rs("RagioneSociale")) & "', "
                        StringaSql = StringaSql & "TelefonoCasa = '" & ConvertiInStringa(rs("TelefonoCasa")) & "', "
                        StringaSql = StringaSql & "TelefonoUfficio = '" & ConvertiInStringa(rs("TelefonoUfficio")) & "', "
                        StringaSql = StringaSql & "CellularePrivato = '" & ConvertiInStringa(rs("CellularePrivato")) & "', "
                        StringaSql = StringaSql & "CellulareUfficio = '" & ConvertiInStringa(rs("CellulareUfficio")) & "', "
                        StringaSql = StringaSql & "Email = '" & ConvertiInStringa(rs("Email")) & "', "
                        StringaSql = StringaSql & "Descrizione = '" & Trim(ConvertiInStringa(rs("Descrizione"))) & "', "
                        'Controllo alfanumerico
                        StringaSql = StringaSql & "Annotazioni = @Annotazioni "
                        ' Annotazioni is the only value sent as a parameter. The other fields are
                        ' written as literals inside the SQL text.
                        Cm.Parameters.AddWithValue("@Annotazioni", rs("Annotazioni") & "")

                        ' The WHERE clause uses the same index as the read, so only the moved
                        ' appointment is rewritten.
                        StringaSql = StringaSql & "WHERE Indice = " & Val(IndiceAppuntamentoDaSpostare) & " "

                    End If
                    ' The reader must be closed before the same MySQL connection can run the
                    ' update.
                    rs.Close()
                    If StringaSql <> "" Then
                        Cm.CommandText = StringaSql
                        Cm.Connection = ConnessioneDB
                        Cm.ExecuteNonQuery()
                        Cm.Dispose()
                    End If


                    ' The cancel handler is called directly to leave move mode. It does not use
                    ' its arguments.
                    AnnullaSpostaAppuntamento_Click("", AcceptButton) 'disattivo il groupbox e la funzione
                    ' The grid and the calendar's date highlighting are rebuilt so that the
                    ' appointment appears in its new place.
                    CaricaAppuntamenti()
                    EvidenziaDateConAppuntamentiNelCalendario()
                    MsgBox("Spostamento effettuato con successo!", MsgBoxStyle.Information)
                Else
                    ' When the move is refused, the appointments are reloaded and nothing is
                    ' saved.
                    CaricaAppuntamenti()
                End If
            End If
        Else
            If Me.VisualizzazioneGiornaliera.Checked = True Then
                ' Outside move mode, only a click on column 2 of the daily view opens a form. The
                ' form depends on TipoCalendario.
                If Me.Griglia.CurrentCellAddress.X = 2 Then
                    If Me.TipoCalendario.Text = "Appuntamenti" Then
                        ' Disposing the default form instance means the next reference creates a
                        ' fresh one. Errors are ignored if it was never opened.
                        On Error Resume Next
                        F_SchedaAppuntamento.Dispose()
                        On Error GoTo 0
                        ' An empty slot pre-fills date and time for a new appointment. An occupied
                        ' slot passes the index so the existing appointment is opened.
                        If Me.Griglia.Rows(Me.Griglia.CurrentRow.Index).Cells(0).FormattedValue = "" Then
                            F_SchedaAppuntamento.Data.Text = Me.Dal.Text
                            F_SchedaAppuntamento.Ora.Value = Me.Griglia.Rows(Me.Griglia.CurrentRow.Index).Cells(7).Value
                        Else
                            F_SchedaAppuntamento.Indice.Text = Me.Griglia.Rows(Me.Griglia.CurrentRow.Index).Cells(0).FormattedValue
                        End If
                        F_SchedaAppuntamento.LabelAppuntamento.Text = FormatDateTime(Me.Griglia.Rows(Me.Griglia.CurrentRow.Index).Cells(7).Value, DateFormat.GeneralDate)
                        ' The flag is cleared before the modal form opens, so its value afterwards
                        ' reflects only this form session.
                        AppuntamentoCreatoModificato = False
                        ' ShowDialog blocks until the appointment form closes, and only then does
                        ' ActivatedDopoShowDialog run for this form.
                        F_SchedaAppuntamento.ShowDialog()
                        ActivatedDopoShowDialog(Me)
                    End If
                    If Me.TipoCalendario.Text = "Interventi" Then
                        On Error Resume Next
                        F_SchedaAssistenza.Dispose()
                        On Error GoTo 0
                        ' The service form is set up with the INT code and the selected reference
                        ' as the person in charge. That field is locked so it can't be changed.
                        F_SchedaAssistenza.CaricaMagazzini()
                        F_SchedaAssistenza.CodiceSchedaAssistenza.Text = "INT"
                        F_SchedaAssistenza.Incaricato.Text = Me.Riferimento.Text
                        F_SchedaAssistenza.GroupBoxIncaricato.Enabled = False
                        If Me.Griglia.Rows(Me.Griglia.CurrentRow.Index).Cells(0).FormattedValue = "" Then
                            ' Show raises the form's Load first. The date and time are then
                            ' assigned, so they come after anything Load sets.
                            F_SchedaAssistenza.Show()
                            F_SchedaAssistenza.DataInterventoRiparazione.Value = DateValue(Me.Dal.Text)
                            F_SchedaAssistenza.OraIntervento.Text = FormatDateTime(Me.Griglia.Rows(Me.Griglia.CurrentRow.Index).Cells(7).FormattedValue, DateFormat.ShortTime)
                        Else
                            ' The service-sheet index goes in the shared global before Show, so it
                            ' is already set when the form loads.
                            g_IndiceSchedaAssistenza = Val(Me.Griglia.Rows(Me.Griglia.CurrentRow.Index).Cells(0).Value)
                            F_SchedaAssistenza.Show()
                        End If
                    End If
                End If
            Else
                If Me.Griglia.CurrentCellAddress.X = 1 Or Me.Griglia.CurrentCellAddress.X = 5 Or Me.Griglia.CurrentCellAddress.X = 9 Or Me.Griglia.CurrentCellAddress.X = 13 Or Me.Griglia.CurrentCellAddress.X = 17 Or Me.Griglia.CurrentCellAddress.X = 21 Or Me.Griglia.CurrentCellAddress.X = 25 Then
                    If Me.TipoCalendario.Text = "Appuntamenti" Then
                        On Error Resume Next
                        F_SchedaAppuntamento.Dispose()
                        On Error GoTo 0
                        ' The wait cursor covers the setup of the appointment form. It is reset
                        ' before the modal dialog opens.
                        Me.Cursor = Cursors.WaitCursor
                        If Me.Griglia.Rows(Me.Griglia.CurrentRow.Index).Cells(Me.Griglia.CurrentCellAddress.X + 1).FormattedValue = "" Then
                            ' For the weekly view the slot date is taken from the formatted
                            ' date-time in column X+3.
                            F_SchedaAppuntamento.Data.Text = DateValue(Me.Griglia.Rows(Me.Griglia.CurrentRow.Index).Cells(Me.Griglia.CurrentCellAddress.X + 3).FormattedValue)
                            F_SchedaAppuntamento.Ora.Value = Me.Griglia.Rows(Me.Griglia.CurrentRow.Index).Cells(Me.Griglia.CurrentCellAddress.X + 3).Value
                        Else
                            F_SchedaAppuntamento.Indice.Text = Me.Griglia.Rows(Me.Griglia.CurrentRow.Index).Cells(Me.Griglia.CurrentCellAddress.X + 1).FormattedValue
                        End If
                        F_SchedaAppuntamento.LabelAppuntamento.Text = FormatDateTime(Me.Griglia.Rows(Me.Griglia.CurrentRow.Index).Cells(Me.Griglia.CurrentCellAddress.X + 3).Value, DateFormat.GeneralDate)
                        AppuntamentoCreatoModificato = False
                        Me.Cursor = Cursors.Default
                        F_SchedaAppuntamento.ShowDialog()
                        ActivatedDopoShowDialog(Me)
                    End If
                    If Me.TipoCalendario.Text = "Interventi" Then
                        On Error Resume Next
                        F_SchedaAssistenza.Dispose()
                        On Error GoTo 0
                        Me.Cursor = Cursors.WaitCursor
                        F_SchedaAssistenza.CaricaMagazzini()
                        F_SchedaAssistenza.CodiceSchedaAssistenza.Text = "INT"
                        F_SchedaAssistenza.Incaricato.Text = Me.Riferimento.Text
                        F_SchedaAssistenza.GroupBoxIncaricato.Enabled = False
                        Me.Cursor = Cursors.Default
                        If Me.Griglia.Rows(Me.Griglia.CurrentRow.Index).Cells(Me.Griglia.CurrentCellAddress.X + 1).FormattedValue = "" Then
                            F_SchedaAssistenza.Show()
                            F_SchedaAssistenza.DataInterventoRiparazione.Value = DateValue(Me.Griglia.Rows(Me.Griglia.CurrentRow.Index).Cells(Me.Griglia.CurrentCellAddress.X + 3).FormattedValue)
                            F_SchedaAssistenza.OraIntervento.Text = FormatDateTime(Me.Griglia.Rows(Me.Griglia.CurrentRow.Index).Cells(Me.Griglia.CurrentCellAddress.X + 3).FormattedValue, DateFormat.ShortTime)
                        Else
                            ' Here the index is read from the formatted text of X+1, while the
                            ' daily branch reads the cell's Value.
                            g_IndiceSchedaAssistenza = Val(Me.Griglia.Rows(Me.Griglia.CurrentRow.Index).Cells(Me.Griglia.CurrentCellAddress.X + 1).FormattedValue)
                            F_SchedaAssistenza.Show()
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' A change in this filter reloads the appointments.
    ''' </summary>
    Private Sub Tipologia_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        CaricaAppuntamenti()
    End Sub


    Private Sub Gruppo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CaricaAppuntamenti()
    End Sub

    Private Sub Stato_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CaricaAppuntamenti()
    End Sub

    Private Sub ConfiguraRiferimenti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfiguraRiferimenti.Click
        ' The default F_DatiCombo instance is disposed so it opens fresh for this list.
        On Error Resume Next
        F_DatiCombo.Dispose()
        On Error GoTo 0
        F_DatiCombo.LabelTitolo.Text = "Riferimenti Calendario Appuntamenti"
        ' The key in g_RiferimentoCombo tells the shared combo-editing form which list to edit. It
        ' is cleared after the dialog closes so later openings don't reuse it.
        g_RiferimentoCombo = "F_CalendarioAppuntamenti_Riferimenti"
        ' The flag is set before the dialog opens.
        AggiornaRiferimenti = True
        F_DatiCombo.ShowDialog()
        ActivatedDopoShowDialog(Me)
        g_RiferimentoCombo = ""
    End Sub

    ''' <summary>
    ''' Changing the reference reloads the grid and the highlighted calendar dates for that
    ''' reference.
    ''' </summary>
    Private Sub Riferimento_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Riferimento.SelectedIndexChanged
        CaricaAppuntamenti()
        EvidenziaDateConAppuntamentiNelCalendario()
        'Questo mi serve per aggiornare il riferimento quando 
        'sono in modalità sposta appuntamento
        LabelRiferimento.Text = Riferimento.Text
    End Sub

    ''' <summary>
    ''' Leaves move mode: it hides the move panel and clears the shared move state. Griglia_Click
    ''' also calls it after a successful move.
    ''' </summary>
    Private Sub AnnullaSpostaAppuntamento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnnullaSpostaAppuntamento.Click
        GroupBoxModalitaSpostaAppuntamento.Visible = False
        ModalitaSpostaAppuntamento = False
        ' An index of 0 fails the "> 0" test in Griglia_Click, so later clicks open forms instead
        ' of moving.
        IndiceAppuntamentoDaSpostare = 0
        DurataAppuntamentoDaSpostare = ""
        ' Printing is turned back on when move mode ends.
        Me.Stampa.Enabled = True
    End Sub


    Private Sub OraInizio_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OraInizio.SelectedIndexChanged

        'Stiamo inizializzando il form, esci da qui per evitare di richiamare due volte l'aggiornamento della grid
        If NonAggiornareParametriIntervalli = True Then
            ' The flag is set while the form is being set up, so the grid is not rebuilt twice.
            Exit Sub
        End If
        ' The start hour is saved under a key that includes the calendar type, for example
        ' "F_CalendarioAppuntamenti_OraInizio". Each calendar type keeps its own range.
        ScriviVarString("F_Calendario" & Me.TipoCalendario.Text & "_OraInizio", Me.OraInizio.Text)
        ' The time range is saved first, then the grid's slot rows are rebuilt, then the
        ' appointments are reloaded into the new rows.
        AggiornaIntervalloGriglia()

        CaricaAppuntamenti()

    End Sub

    Private Sub OraFine_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OraFine.SelectedIndexChanged
        'Stiamo inizializzando il form, esci da qui per evitare di richiamare due volte l'aggiornamento della grid
        If NonAggiornareParametriIntervalli = True Then
            ' Same guard as the start hour, for the form setup phase.
            Exit Sub
        End If
        ' The end hour is saved under its own key for the calendar type, then the grid is rebuilt
        ' and reloaded in the same order as for the start hour.
        ScriviVarString("F_Calendario" & Me.TipoCalendario.Text & "_OraFine", Me.OraFine.Text)
        AggiornaIntervalloGriglia()

        CaricaAppuntamenti()
    End Sub

End Class
