' Keeps rows of TabellaLavorazioniLorvoTia in sync with two grids on the form. One grid holds
' future jobs: each one is saved with zeroed shift fields and state 'TMP', and its commessa is
' then renumbered from the new key. The other grid holds jobs to send: clicking or selecting a row
' copies cells 0–8 into the edit fields, and columns 8, 9 and 10 act as a "mark finished" button,
' a delete button and a checkbox capped at ten ticks. The NoGrigliaClick flag links the handlers:
' it is set after a delete so the next Click only clears the selection, and MouseDown resets it.
' Every query goes through the shared g_Comando string and the ConnessioneDB connection.
Partial Public Class F_LorvoTiaLPL80107
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks inputs in a fixed order (date, optional commessa, MQ, format) and stops at the first
    ''' failure, focusing the bad field. A single SELECT on IndiceCommesseFuture then decides
    ''' between UPDATE (after the user confirms) and INSERT. When the index box is blank, Val gives
    ''' 0, so the job is inserted unless a row with Indice 0 exists.
    ''' </summary>
    Private Sub InserisciCommesseFuture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InserisciCommesseFuture.Click
        Dim Comando As New MySql.Data.MySqlClient.MySqlCommand
        Dim Lettore As MySql.Data.MySqlClient.MySqlDataReader
        Dim Ultimo As Long = 0
        Dim Inserimento As Boolean

        If Not IsDateCris(Me.DataCommesseFuture.Text) Then
            MsgBox("Attenzione, la data non è corretta!", MsgBoxStyle.Critical)
            Me.DataCommesseFuture.Focus()
            Exit Sub
        End If

        ' The commessa may be left blank; Val then yields 0, and that 0 is what gets written.
        If Trim(Me.CommessaCommesseFuture.Text) <> "" Then
            ' Accepts only 1 to 30000. Both tests are evaluated because Or does not short-circuit.
            If Val(Me.CommessaCommesseFuture.Text) > 30000 Or Val(Me.CommessaCommesseFuture.Text) < 1 Then
                MsgBox("Attenzione, il valore della commessa dev'esser compreso tra 1 e 30.000!", MsgBoxStyle.Critical)
                Me.CommessaCommesseFuture.Focus()
                Exit Sub
            End If
        End If

        ' MQ must parse to a strictly positive number; zero or text that does not convert is
        ' rejected.
        If ConvertiInNumero(Me.MQTotaliCommesseFuture.Text) <= 0 Then
            MsgBox("Attenzione, il valore dei MQ non è corretto!", MsgBoxStyle.Critical)
            Me.MQTotaliCommesseFuture.Focus()
            Exit Sub
        End If

        If Val(Me.FormatoCommesseFuture.Text) <= 0 Then
            MsgBox("Attenzione, il formato non è corretto!", MsgBoxStyle.Critical)
            Me.FormatoCommesseFuture.Focus()
            Exit Sub
        End If

        ' The existence check also decides which SQL text is built below and whether renumbering
        ' happens afterwards.
        g_Comando = "Select Indice FROM TabellaLavorazioniLorvoTia where indice = " & Val(Me.IndiceCommesseFuture.Text) & " "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Lettore = Comando.ExecuteReader

        If Lettore.HasRows = True Then
            If MsgBox("Attenzione modificare la commessa selezionata?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Lettore.Close()
                Exit Sub
            Else
                ' Editing a future job resets all three shifts' entry, exit, MQ, hours and minutes
                ' to 0 and forces Stato back to 'TMP', so any recorded progress is discarded.
                g_Comando = "UPDATE TabellaLavorazioniLorvoTia SET "
                g_Comando = g_Comando & "Data = '" & ConvertiInDataPerDBMySQL(DateValue(Me.DataCommesseFuture.Text)) & "', "
                g_Comando = g_Comando & "Commessa = " & Val(Me.CommessaCommesseFuture.Text) & ", "
                g_Comando = g_Comando & "EntrataTurno1 = 0, "
                g_Comando = g_Comando & "UscitaTurno1 = 0, "
                g_Comando = g_Comando & "MQProdottiTurno1 = 0, "
                g_Comando = g_Comando & "OreLavorateTurno1 = 0, "
                g_Comando = g_Comando & "MinutiLavoratiTurno1 = 0, "
                g_Comando = g_Comando & "EntrataTurno2 = 0, "
                g_Comando = g_Comando & "UscitaTurno2 = 0, "
                g_Comando = g_Comando & "MQProdottiTurno2 = 0, "
                g_Comando = g_Comando & "OreLavorateTurno2 = 0, "
                g_Comando = g_Comando & "MinutiLavoratiTurno2 = 0, "
                g_Comando = g_Comando & "EntrataTurno3 = 0, "
                g_Comando = g_Comando & "UscitaTurno3 = 0, "
                g_Comando = g_Comando & "MQProdottiTurno3 = 0, "
                g_Comando = g_Comando & "OreLavorateTurno3 = 0, "
                g_Comando = g_Comando & "MinutiLavoratiTurno3 = 0, "
                ' Str always uses a period as the decimal separator, whatever the regional
                ' settings, so the number stays valid in the SQL text.
                g_Comando = g_Comando & "MQTotali = " & Str(ConvertiInNumero(Me.MQTotaliCommesseFuture.Text)) & ", "
                ' Only the three free-text fields are sent as parameters; numbers and the date are
                ' concatenated straight into the SQL.
                g_Comando = g_Comando & "Formato = @Formato, "
                g_Comando = g_Comando & "Stato = 'TMP', "
                g_Comando = g_Comando & "IndiceAnagrafica = " & Val(Me.IndiceAnagraficaCommesseFuture.Text) & ", "
                g_Comando = g_Comando & "CodiceAnagrafica = @CodiceAnagrafica, "
                g_Comando = g_Comando & "RagioneSociale = @RagioneSociale "
                g_Comando = g_Comando & "WHERE Indice = " & Val(Me.IndiceCommesseFuture.Text) & " "
                ' Inserimento stays False here, so Ultimo remains 0 and the renumbering step below
                ' is skipped for updates.
                Inserimento = False
            End If
        Else
            ' The column order here must match the VALUES list built line by line below.
            g_Comando = "INSERT INTO TabellaLavorazioniLorvoTia (Data, Commessa, EntrataTurno1, UscitaTurno1, MQProdottiTurno1, OreLavorateTurno1, MinutiLavoratiTurno1, EntrataTurno2, UscitaTurno2, MQProdottiTurno2, OreLavorateTurno2, MinutiLavoratiTurno2,EntrataTurno3, UscitaTurno3, MQProdottiTurno3, OreLavorateTurno3, MinutiLavoratiTurno3,MQTotali, Formato, Stato, IndiceAnagrafica, CodiceAnagrafica, RagioneSociale)"
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(Me.DataCommesseFuture.Text)) & "', "
            g_Comando = g_Comando & "" & Val(Me.CommessaCommesseFuture.Text) & ", "
            g_Comando = g_Comando & "0, " 'EntrataTurno1
            g_Comando = g_Comando & "0, " 'UscitaTurno1
            g_Comando = g_Comando & "0, " 'MQProdottiTurno1
            g_Comando = g_Comando & "0, " 'OreLavorateTurno1
            g_Comando = g_Comando & "0, " 'MinutiLavoratiTurno1
            g_Comando = g_Comando & "0, " 'EntrataTurno2
            g_Comando = g_Comando & "0, " 'UscitaTurno2
            g_Comando = g_Comando & "0, " 'MQProdottiTurno2
            g_Comando = g_Comando & "0, " 'OreLavorateTurno2
            g_Comando = g_Comando & "0, " 'MinutiLavoratiTurno2
            g_Comando = g_Comando & "0, " 'EntrataTurno3
            g_Comando = g_Comando & "0, " 'UscitaTurno3
            g_Comando = g_Comando & "0, " 'MQProdottiTurno3
            g_Comando = g_Comando & "0, " 'OreLavorateTurno3
            g_Comando = g_Comando & "0, " 'MinutiLavoratiTurno3
            g_Comando = g_Comando & "" & Str(ConvertiInNumero(Me.MQTotaliCommesseFuture.Text)) & ", "
            g_Comando = g_Comando & "@Formato, "
            g_Comando = g_Comando & "'TMP', "
            g_Comando = g_Comando & "" & Val(Me.IndiceAnagraficaCommesseFuture.Text) & ", "
            g_Comando = g_Comando & "@CodiceAnagrafica, "
            g_Comando = g_Comando & "@RagioneSociale "
            g_Comando = g_Comando & ")"
            Inserimento = True
        End If
        ' The reader has to be closed before ExecuteNonQuery runs on the same connection, because
        ' the MySQL connector allows only one open reader per connection.
        Lettore.Close()

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        ' Clears parameters so none are left over from an earlier use of the command before the
        ' three values are added.
        Comando.Parameters.Clear()
        Comando.Parameters.AddWithValue("@Formato", Me.FormatoCommesseFuture.Text)
        Comando.Parameters.AddWithValue("@CodiceAnagrafica", Me.CodiceAnagraficaCommesseFuture.Text)
        Comando.Parameters.AddWithValue("@RagioneSociale", Me.RagioneSocialeCommesseFuture.Text)
        Comando.ExecuteNonQuery()
        Comando.Parameters.Clear()
        Comando.Dispose()

        If Inserimento Then

            ' Takes the highest Indice as the key of the row just inserted.
            g_Comando = "Select Indice from TabellaLavorazioniLorvoTia where indice > 0 order by indice desc"
            Comando.CommandText = g_Comando
            Comando.Connection = ConnessioneDB
            Lettore = Comando.ExecuteReader
            If Lettore.HasRows Then
                Lettore.Read()
                Ultimo = Lettore.Item("Indice")
            End If
            Lettore.Close()


        End If

        ' After an insert, Commessa is overwritten with Indice Mod 30000, mapped into 1–30000. For
        ' example, Indice 45000 gives 15000, and 60000 gives remainder 0, which becomes 1. Any
        ' commessa the user typed is replaced.
        If Ultimo > 0 Then
            g_Comando = "UPDATE TabellaLavorazioniLorvoTia SET "
            If Ultimo Mod 30000 = 0 Then
                g_Comando = g_Comando & "Commessa = 1 "
            Else
                g_Comando = g_Comando & "Commessa = " & Ultimo Mod 30000 & " "
            End If
            g_Comando = g_Comando & "WHERE Indice = " & Ultimo & " "
            Comando.CommandText = g_Comando
            Comando.Connection = ConnessioneDB
            Comando.ExecuteNonQuery()
            Comando.Dispose()
        End If

        ' Refreshes the future grid, then clears the fields and returns focus to the date for the
        ' next entry.
        Call AggiornaGrigliaCommesseFuture()
        Call PulisciCampiCommesseFuture()
        Me.DataCommesseFuture.Focus()

    End Sub

    ''' <summary>
    ''' Counts the rows of the jobs-to-send grid whose column-10 checkbox holds True. The
    ''' CellContentClick handler uses this count to cap ticks at ten.
    ''' </summary>
    Public Function NumeroRecordSelezionati() As Integer
        Dim i As Integer
        Dim K As Integer

        K = 0
        For i = 0 To GrigliaLavorazioniDaInviare.RowCount - 1
            If GrigliaLavorazioniDaInviare.Rows(i).Cells(10).Value = True Then
                K = K + 1
            End If
        Next i

        Return K
    End Function

    ''' <summary>
    ''' Deletes the row whose key is in the Indice field, which the grid Click handler fills. A
    ''' value of 0 means nothing is loaded. The user must confirm before the delete runs.
    ''' </summary>
    Public Sub Cancella()
        Dim Comando As New MySql.Data.MySqlClient.MySqlCommand

        If Val(Me.Indice.Text) = 0 Then
            MsgBox("Attenzione selezionare la commessa da cancellare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If MsgBox("Attenzione cancellare la commessa selezionata?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        g_Comando = "DELETE from TabellaLavorazioniLorvoTia where Indice = " & Val(Me.Indice.Text)
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()
        Comando.Dispose()

        ' Refreshes the grid and then clears the fields, so no stale key is left in Indice.
        Call AggiornaGrigliaLavorazioniDaInviare()
        Call PulisciCampi()

    End Sub

    ''' <summary>
    ''' Same count as NumeroRecordSelezionati, but for the checkbox in column 10 of the future-jobs
    ''' grid.
    ''' </summary>
    Public Function NumeroRecordSelezionatiCommesseFuture() As Integer
        Dim i As Integer
        Dim K As Integer

        K = 0
        For i = 0 To GrigliaCommesseFuture.RowCount - 1
            If GrigliaCommesseFuture.Rows(i).Cells(10).Value = True Then
                K = K + 1
            End If
        Next i

        Return K
    End Function

    ''' <summary>
    ''' Deletes the future job whose key is in IndiceCommesseFuture, with the same zero check and
    ''' confirmation as Cancella, then refreshes that grid.
    ''' </summary>
    Public Sub CancellaCommesseFuture()
        Dim Comando As New MySql.Data.MySqlClient.MySqlCommand

        If Val(Me.IndiceCommesseFuture.Text) = 0 Then
            MsgBox("Attenzione selezionare la commessa da cancellare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If MsgBox("Attenzione cancellare la commessa selezionata?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        g_Comando = "DELETE from TabellaLavorazioniLorvoTia where Indice = " & Val(Me.IndiceCommesseFuture.Text)
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()
        Comando.Dispose()

        Call AggiornaGrigliaCommesseFuture()
        Call PulisciCampiCommesseFuture()

    End Sub

    ''' <summary>
    ''' Columns act as controls. Column 10 toggles its checkbox by hand, column 8 marks the job as
    ''' finished, and any error is silently skipped.
    ''' </summary>
    Private Sub GrigliaLavorazioniDaInviare_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GrigliaLavorazioniDaInviare.CellContentClick
        Dim Comando As New MySql.Data.MySqlClient.MySqlCommand

        ' With Resume Next, a failing statement (for example, CurrentCell being Nothing) is
        ' skipped and execution carries on with the next one.
        On Error Resume Next

        If GrigliaLavorazioniDaInviare.CurrentCell.ColumnIndex = 10 Then
            If GrigliaLavorazioniDaInviare.CurrentCell.Value = False Then
                ' Ticking an eleventh row is refused; unticking is always allowed.
                If NumeroRecordSelezionati() < 10 Then
                    GrigliaLavorazioniDaInviare.CurrentCell.Value = True
                Else
                    MsgBox("Numero massimo di commesse selezionabili raggiunto!", MsgBoxStyle.Exclamation)
                End If
            Else
                GrigliaLavorazioniDaInviare.CurrentCell.Value = False
            End If
            ' Clears selection and fields so a checkbox click does not leave the row loaded for
            ' editing.
            GrigliaLavorazioniDaInviare.ClearSelection()
            Call PulisciCampi()
        End If

        If GrigliaLavorazioniDaInviare.CurrentCell.ColumnIndex = 8 Then
            ' DefaultButton2 makes No the default answer. The update targets the key currently
            ' held in Indice, which is the row last loaded by the Click handler.
            If MsgBox("Attenzione, impostare lo stato della commessa selezionata come: """ & StatoTerminata & """?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                g_Comando = "UPDATE TabellaLavorazioniLorvoTia SET Stato = @Stato WHERE Indice = " & Val(Me.Indice.Text) & " "
                Comando.CommandText = g_Comando
                Comando.Connection = ConnessioneDB
                ' The finished state is sent as a parameter, while the key is concatenated into
                ' the SQL text.
                Comando.Parameters.AddWithValue("@Stato", StatoTerminata)
                Comando.ExecuteNonQuery()
                Comando.Dispose()
                Call AggiornaGrigliaLavorazioniDaInviare()
            End If

        End If

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Copies cells 0–8 of the current row into the edit fields and decides whether editing and
    ''' deleting are allowed. Column 9 of the clicked cell triggers a delete.
    ''' </summary>
    Private Sub GrigliaLavorazioniDaInviare_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrigliaLavorazioniDaInviare.Click

        On Error Resume Next

        ' Returns early when nothing is selected or the grid has at most one column, for example
        ' before it is filled.
        If GrigliaLavorazioniDaInviare.SelectedRows.Count = 0 Or GrigliaLavorazioniDaInviare.ColumnCount <= 1 Then Exit Sub

        ' After a delete, the next Click triggered by the refreshed grid only clears the selection
        ' instead of reloading a row.
        If Me.NoGrigliaClick Then
            GrigliaLavorazioniDaInviare.ClearSelection()
            Exit Sub
        End If

        Me.Indice.Text = GrigliaLavorazioniDaInviare.Rows(GrigliaLavorazioniDaInviare.CurrentRow.Index).Cells(0).FormattedValue
        Me.Data.Text = GrigliaLavorazioniDaInviare.Rows(GrigliaLavorazioniDaInviare.CurrentRow.Index).Cells(1).FormattedValue
        Me.Commessa.Text = GrigliaLavorazioniDaInviare.Rows(GrigliaLavorazioniDaInviare.CurrentRow.Index).Cells(2).FormattedValue
        Me.MQTotali.Text = GrigliaLavorazioniDaInviare.Rows(GrigliaLavorazioniDaInviare.CurrentRow.Index).Cells(3).FormattedValue
        Me.Formato.Text = GrigliaLavorazioniDaInviare.Rows(GrigliaLavorazioniDaInviare.CurrentRow.Index).Cells(4).FormattedValue
        Me.IndiceAnagrafica.Text = GrigliaLavorazioniDaInviare.Rows(GrigliaLavorazioniDaInviare.CurrentRow.Index).Cells(5).FormattedValue
        Me.CodiceAnagrafica.Text = GrigliaLavorazioniDaInviare.Rows(GrigliaLavorazioniDaInviare.CurrentRow.Index).Cells(6).FormattedValue
        Me.RagioneSociale.Text = GrigliaLavorazioniDaInviare.Rows(GrigliaLavorazioniDaInviare.CurrentRow.Index).Cells(7).FormattedValue
        Me.Stato.Text = GrigliaLavorazioniDaInviare.Rows(GrigliaLavorazioniDaInviare.CurrentRow.Index).Cells(8).FormattedValue
        ' Inserisci is enabled only when the trimmed state equals Stato1, Stato2 or Stato3; any
        ' other state makes the row read-only.
        If Trim(Me.Stato.Text) <> Stato1 And Trim(Me.Stato.Text) <> Stato2 And Trim(Me.Stato.Text) <> Stato3 Then
            Me.Inserisci.Enabled = False
        Else
            Me.Inserisci.Enabled = True
        End If

        Me.NoGrigliaClick = False

        Dim pt As Point = GrigliaLavorazioniDaInviare.CurrentCellAddress
        ' Column 9 works as the delete button, gated by the same state rule as Inserisci.
        If pt.X = 9 Then
            If Trim(Me.Stato.Text) <> Stato1 And Trim(Me.Stato.Text) <> Stato2 And Trim(Me.Stato.Text) <> Stato3 Then
                MsgBox("Attenzione, non è possibile cancellare la commessa selezionata!", MsgBoxStyle.Critical)
            Else
                Call Cancella()
                ' Set after Cancella so the following click-driven event does not reload the
                ' fields; MouseDown clears it again.
                Me.NoGrigliaClick = True
            End If
        End If
        On Error GoTo 0

    End Sub

    Private Sub GrigliaLavorazioniDaInviare_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GrigliaLavorazioniDaInviare.CellMouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub GrigliaLavorazioniDaInviare_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GrigliaLavorazioniDaInviare.CellMouseMove
        ' Hand cursor over columns 8 and 9 marks them as clickable actions.
        If e.ColumnIndex = 8 Or e.ColumnIndex = 9 Then
            Me.Cursor = Cursors.Hand
        Else
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Each mouse press resets the flag so that a real user click is processed normally.
    ''' </summary>
    Private Sub GrigliaLavorazioniDaInviare_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GrigliaLavorazioniDaInviare.MouseDown
        Me.NoGrigliaClick = False
    End Sub

    Private Sub GrigliaLavorazioniDaInviare_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles GrigliaLavorazioniDaInviare.KeyPress
        ' Keys.Escape has the value 27, the character code of the Esc key, so pressing Esc clears
        ' the edit fields.
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = System.Windows.Forms.Keys.Escape Then Call PulisciCampi()

    End Sub

    Private Sub GrigliaLavorazioniDaInviare_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrigliaLavorazioniDaInviare.SelectionChanged

        ' When rows are selected, loading is routed through ClickDaSelezione with the Click
        ' handler as the callback. With no selection, the fields are cleared unless
        ' SelezioneInSpostamento reports that the selection is moving.
        If Me.GrigliaLavorazioniDaInviare.SelectedRows.Count > 0 Then
            ClickDaSelezione(GrigliaLavorazioniDaInviare, Sub() GrigliaLavorazioniDaInviare_Click("", Me.AcceptButton))
        ElseIf Not SelezioneInSpostamento(GrigliaLavorazioniDaInviare) Then
            Call PulisciCampi()
        End If

    End Sub

    Private Sub GrigliaLavorazioniDaInviare_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GrigliaLavorazioniDaInviare.KeyDown

        ' Suppressing Enter keeps the grid from moving the current cell to the next row.
        If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True

    End Sub

End Class
