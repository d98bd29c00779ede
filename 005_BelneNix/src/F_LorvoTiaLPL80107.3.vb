' Manages the order-entry form. It keeps a customer lookup for the future-orders panel and fills
' the format lists shared by both panels. It also drives keyboard and date-field behaviour and
' saves work orders to TabellaLavorazioniLorvoTia. Every query goes through the shared
' ConnessioneDB connection and is built in the global g_Comando string. Each reader is closed
' before the next command runs on that connection. Data reaches the dialogs through globals:
' g_RiferimentoCombo names the combo list that F_DatiCombo edits, and g_DataSelezionata carries
' the date to and from F_Calendario. Saving validates the fields, then updates or inserts a row,
' derives Commessa for new rows, refreshes the grid and clears the inputs.
Imports MySql.Data.MySqlClient

Partial Public Class F_LorvoTiaLPL80107
    Inherits System.Windows.Forms.Form

#Region "Funzioni dedicate agli anagrafici"

    'Carica Combo RagioneSocialeCommesseFuture
    Public Sub CaricaComboRagioneSocialeCommesseFuture()
        ' Fills two parallel lists from active customers sorted by name: item n of
        ' IndiceAnagraficaCommesseFuture is the Indice of the customer at item n of
        ' RagioneSocialeCommesseFuture, because both are added in the same loop. Anything that
        ' pairs them by position depends on that.
        Dim Comando As New MySqlCommand
        Dim Buffer As String
        Dim Lettore As MySqlDataReader
        Cursor = Cursors.WaitCursor
        ' The typed text of each combo is saved before Items.Clear and restored afterwards, so
        ' reloading the list does not wipe what the user already entered.
        Buffer = RagioneSocialeCommesseFuture.Text
        RagioneSocialeCommesseFuture.Text = ""
        RagioneSocialeCommesseFuture.Items.Clear()
        RagioneSocialeCommesseFuture.Text = Buffer
        Buffer = IndiceAnagraficaCommesseFuture.Text
        IndiceAnagraficaCommesseFuture.Text = ""
        IndiceAnagraficaCommesseFuture.Items.Clear()
        IndiceAnagraficaCommesseFuture.Text = Buffer
        ' Only rows with Attiva = 1 are offered, so inactive customers never appear in either
        ' list.
        g_Comando = " select Indice, RagioneSociale from TabellaAnagrafiche where Attiva = 1 ORDER by RagioneSociale "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Lettore = Comando.ExecuteReader
        If Lettore.HasRows = True Then
            Do While Lettore.Read = True
                IndiceAnagraficaCommesseFuture.Items.Add(Lettore.Item("Indice"))
                RagioneSocialeCommesseFuture.Items.Add(Lettore.Item("RagioneSociale"))
            Loop
        End If
        ' The reader must be closed because the shared MySQL connection allows only one open
        ' reader, and the next command on ConnessioneDB would fail otherwise.
        Lettore.Close()
        Cursor = Cursors.Default
    End Sub

    'Pulisci Anagrafici
    Public Sub PulisciCampiAnagraficaCommesseFuture()
        ' Clearing the index text fires IndiceAnagraficaCommesseFuture_TextChanged, and since
        ' Val("") is 0 the code field becomes editable again.
        IndiceAnagraficaCommesseFuture.Text = ""
        CodiceAnagraficaCommesseFuture.Text = ""
        RagioneSocialeCommesseFuture.Text = ""
    End Sub

    'Carica Dati Anagrafica
    Public Sub CaricaDatiAnagraficaCommesseFuture(ByVal CaricaDa As String)
        ' CaricaDa picks the lookup key. "Indice" filters on Val of the index text, so "12abc"
        ' searches for 12. "Codice" filters on the code text passed as a parameter. When several
        ' rows match, only the first one read is loaded. When none match, the fields keep their
        ' current values.
        Dim Comando As New MySqlCommand
        Dim Lettore As MySqlDataReader
        g_Comando = " select Indice, Codice, RagioneSociale from TabellaAnagrafiche where "
        If CaricaDa = "Indice" Then
            g_Comando = g_Comando & " indice = " & Val(IndiceAnagraficaCommesseFuture.Text) & " "
        End If
        If CaricaDa = "Codice" Then
            g_Comando = g_Comando & " codice = @Codice "
            Comando.Parameters.AddWithValue("@Codice", CodiceAnagraficaCommesseFuture.Text)
        End If
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Lettore = Comando.ExecuteReader
        If Lettore.HasRows = True Then
            Lettore.Read()
            ' The index is written back only for a lookup by code, because in the "Indice" case it
            ' already holds the key. Writing it fires TextChanged, which then disables the code
            ' field.
            If CaricaDa = "Codice" Then IndiceAnagraficaCommesseFuture.Text = Lettore.Item("Indice")
            CodiceAnagraficaCommesseFuture.Text = Lettore.Item("Codice")
            RagioneSocialeCommesseFuture.Text = Lettore.Item("RagioneSociale")
        End If
        Lettore.Close()
    End Sub

    Private Sub IndiceAnagraficaCommesseFuture_TextChanged(sender As System.Object, e As System.EventArgs) Handles IndiceAnagraficaCommesseFuture.TextChanged
        ' The code field is editable only while no customer index is set: "" and "0" both give 0
        ' and enable it, while "15" disables it, so a chosen customer cannot be re-keyed by code.
        If Val(IndiceAnagraficaCommesseFuture.Text) = 0 Then
            CodiceAnagraficaCommesseFuture.Enabled = True
        Else
            CodiceAnagraficaCommesseFuture.Enabled = False
        End If
    End Sub

    'Reset Campi Anagrafica
    Private Sub ResetCampiAnagraficaCommesseFuture_Click(sender As System.Object, e As System.EventArgs) Handles ResetCampiAnagraficaCommesseFuture.Click
        ' After the three lookup fields are emptied, focus goes to the name combo so the user can
        ' pick a new customer straight away.
        PulisciCampiAnagraficaCommesseFuture()
        RagioneSocialeCommesseFuture.Focus()
    End Sub

#End Region

#Region "Configura e carica formati"

    'Dichiaro l'Sub che viene richiamata dall'Sub Aggiorna del Form F_DatiCombo
    'Questo perchè al primo giro tale funzione trova un'occorrenza errata, visto che 
    'la funzione Aggiorna del Form F_DatiCombo viene richiamata prima del salvataggio
    'dell'Sub, e pertanto trova il vecchio dato, e non quello aggiornato
    'Questo problema si verifica solo al primo giro
    Private Sub ConfiguraFormati_Click(sender As System.Object, e As System.EventArgs) Handles ConfiguraFormati.Click
        ' Any earlier instance of F_DatiCombo is disposed so the dialog opens fresh; On Error
        ' Resume Next ignores the error when there is nothing to dispose. The key
        ' "Formati_F_LorvoTiaLPL80107" set in g_RiferimentoCombo is the same one
        ' CaricaComboFormati filters on. The key is cleared after the modal dialog closes.
        On Error Resume Next
        F_DatiCombo.Dispose()
        On Error GoTo 0
        F_DatiCombo.LabelTitolo.Text = "Formati"
        g_RiferimentoCombo = "Formati_F_LorvoTiaLPL80107"
        AggiornaComboFormati = True
        F_DatiCombo.ShowDialog()
        ActivatedDopoShowDialog(Me)
        g_RiferimentoCombo = ""
    End Sub

    'Configura Formati 
    Private Sub ConfiguraFormatiCommesseFuture_Click(sender As System.Object, e As System.EventArgs) Handles ConfiguraFormatiCommesseFuture.Click
        ' Same sequence as ConfiguraFormati_Click with the same key, so both buttons edit one
        ' shared format list.
        On Error Resume Next
        F_DatiCombo.Dispose()
        On Error GoTo 0
        F_DatiCombo.LabelTitolo.Text = "Formati"
        g_RiferimentoCombo = "Formati_F_LorvoTiaLPL80107"
        AggiornaComboFormati = True
        F_DatiCombo.ShowDialog()
        ActivatedDopoShowDialog(Me)
        g_RiferimentoCombo = ""
    End Sub

    Public Sub CaricaComboFormati()

        ' With On Error Resume Next active for the whole method, a failing statement is skipped
        ' and the rest still runs. The two combos' texts are saved first and restored at the end.
        On Error Resume Next
        Dim Comando As New MySqlCommand
        Dim Lettore As MySqlDataReader
        Dim Buffer As String
        Buffer = Formato.Text
        Formato.Text = ""
        Formato.Items.Clear()
        Dim Buffer2 As String
        Buffer2 = FormatoCommesseFuture.Text
        FormatoCommesseFuture.Text = ""
        FormatoCommesseFuture.Items.Clear()
        ' Both combos get an empty first item so that a blank format stays selectable.
        Formato.Items.Add("")
        FormatoCommesseFuture.Items.Add("")
        g_Comando = "Select * From TabellaDatiCombo " _
                & "Where RiferimentoCombo = 'Formati_F_LorvoTiaLPL80107' " _
                & "ORDER BY NumeroRiga"
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Lettore = Comando.ExecuteReader
        If Lettore.HasRows = True Then
            While Lettore.Read
                ' Rows with an empty Descrizione are left out, so blank lines in the list do not
                ' create selectable entries.
                If Lettore.Item("Descrizione") <> "" Then
                    Formato.Items.Add(Lettore.Item("Descrizione"))
                    FormatoCommesseFuture.Items.Add(Lettore.Item("Descrizione"))
                End If
            End While
        End If
        Lettore.Close()
        Formato.Text = Buffer
        FormatoCommesseFuture.Text = Buffer2
        On Error GoTo 0
    End Sub

#End Region

#Region "Controlli KeyPress"

    Private Sub MQTotali_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MQTotali.KeyPress
        ' A typed period is turned into a comma, so decimals use the comma that ConvertiInNumero
        ' reads. Enter moves focus on to Formato.
        Select Case Asc(e.KeyChar)
            Case 46
                e.KeyChar = ","
            Case 13
                e.Handled = True
                Formato.Focus()
        End Select
        ' This last assignment overrides any earlier e.Handled and marks only Enter as handled.
        ' Every other key, including the converted comma, still reaches the text box.
        e.Handled = Convert.ToInt32(e.KeyChar) = 13
    End Sub

    Private Sub Data_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Data.KeyPress
        Select Case Asc(e.KeyChar)
            Case 13
                e.Handled = True
                ' Today's date is filled in only when the field is empty; a non-empty invalid
                ' entry is left for Data_LostFocus to clear.
                If Data.Text = "" Then
                    If FunzioniGenerali.IsDateCris(Data.Text) = False Then Data.Text = Now.Date
                End If
                MQTotali.Focus()
        End Select
        e.Handled = Convert.ToInt32(e.KeyChar) = 13
    End Sub

    Private Sub Formato_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Formato.KeyPress
        Select Case Asc(e.KeyChar)
            Case 13
                'Se attivo lo metto nel campo codice
                If CodiceAnagrafica.Enabled = True Then
                    CodiceAnagrafica.Focus()
                Else
                    'lo assegno in indiceanagrafica tanto è uguale ad indice
                    RagioneSociale.Focus()
                End If
        End Select
        e.Handled = Convert.ToInt32(e.KeyChar) = 13
    End Sub

    Private Sub Data_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Data.DoubleClick
        ' The current text is handed to F_Calendario through g_DataSelezionata. A non-empty value
        ' left there after the dialog closes replaces the field, and any error is ignored.
        On Error Resume Next
        g_DataSelezionata = Data.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then Data.Text = g_DataSelezionata
        On Error GoTo 0
    End Sub


    Private Sub Data_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Data.LostFocus
        ' After focus leaves, the field holds either a converted valid date or nothing, which is
        ' the state Inserisci_Click checks with IsDateCris.
        Data.Text = FunzioniGenerali.ConvertiInData(Data.Text)
        If FunzioniGenerali.IsDateCris(Data.Text) = False Then Data.Text = ""
    End Sub

    ''' <summary>
    ''' Same key rules as MQTotali_KeyPress for the future-orders panel, with Enter moving to
    ''' FormatoCommesseFuture.
    ''' </summary>
    Private Sub MQTotaliCommesseFuture_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MQTotaliCommesseFuture.KeyPress
        Select Case Asc(e.KeyChar)
            Case 46
                e.KeyChar = ","
            Case 13
                e.Handled = True
                FormatoCommesseFuture.Focus()
        End Select
        e.Handled = Convert.ToInt32(e.KeyChar) = 13
    End Sub

    Private Sub DataCommesseFuture_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataCommesseFuture.KeyPress
        Select Case Asc(e.KeyChar)
            Case 13
                e.Handled = True
                ' Fills in today's date only when the field is empty, then moves focus on to the
                ' square-metre field.
                If DataCommesseFuture.Text = "" Then
                    If FunzioniGenerali.IsDateCris(DataCommesseFuture.Text) = False Then DataCommesseFuture.Text = Now.Date
                End If
                MQTotaliCommesseFuture.Focus()
        End Select
        e.Handled = Convert.ToInt32(e.KeyChar) = 13
    End Sub

    Private Sub FormatoCommesseFuture_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles FormatoCommesseFuture.KeyPress
        Select Case Asc(e.KeyChar)
            Case 13
                'Se attivo lo metto nel campo codice
                If CodiceAnagraficaCommesseFuture.Enabled = True Then
                    CodiceAnagraficaCommesseFuture.Focus()
                Else
                    'lo assegno in indiceanagrafica tanto è uguale ad indice
                    RagioneSocialeCommesseFuture.Focus()
                End If
        End Select
        e.Handled = Convert.ToInt32(e.KeyChar) = 13
    End Sub

    Private Sub DataCommesseFuture_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataCommesseFuture.DoubleClick
        On Error Resume Next
        ' Same calendar round trip as Data_DoubleClick, with g_DataSelezionata as the shared
        ' channel.
        g_DataSelezionata = DataCommesseFuture.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then DataCommesseFuture.Text = g_DataSelezionata
        On Error GoTo 0
    End Sub

    Private Sub DataCommesseFuture_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataCommesseFuture.LostFocus
        ' Normalises the date text, or empties the field when the result is not a valid date.
        DataCommesseFuture.Text = FunzioniGenerali.ConvertiInData(DataCommesseFuture.Text)
        If FunzioniGenerali.IsDateCris(DataCommesseFuture.Text) = False Then DataCommesseFuture.Text = ""
    End Sub

#End Region

#Region "Bottone inserisci"

    Private Sub Inserisci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Inserisci.Click
        Dim Comando As New MySqlCommand
        Dim LastID As Long = 0
        Dim NuovoRecord As Boolean
        Dim Lettore As MySqlDataReader

        ' The checks run in order and stop at the first failure, which shows a message and focuses
        ' the field at fault. Commessa is optional, but when filled in, Val must give 1 to 30000,
        ' so "25abc" passes as 25. The format must start with a positive number: "30x60" passes as
        ' 30, while "" gives 0 and fails.
        If FunzioniGenerali.IsDateCris(Data.Text) = False Then
            MsgBox("Attenzione, la data non è corretta!", MsgBoxStyle.Critical)
            Data.Focus()
            Exit Sub
        End If
        If Trim(Commessa.Text) <> "" Then
            If Val(Commessa.Text) > 30000 Or Val(Commessa.Text) < 1 Then
                MsgBox("Attenzione, il valore della commessa dev'esser compreso tra 1 e 30.000!", MsgBoxStyle.Critical)
                Commessa.Focus()
                Exit Sub
            End If
        End If
        If FunzioniGenerali.ConvertiInNumero(MQTotali.Text) <= 0 Then
            MsgBox("Attenzione, il valore dei MQ non è corretto!", MsgBoxStyle.Critical)
            MQTotali.Focus()
            Exit Sub
        End If
        If Val(Formato.Text) <= 0 Then
            MsgBox("Attenzione, il formato non è corretto!", MsgBoxStyle.Critical)
            Formato.Focus()
            Exit Sub
        End If
        ' The limit of 9 rows applies only to new records (Indice 0), so an existing row can still
        ' be edited when the grid is full.
        If Val(Indice.Text) = 0 Then
            If GrigliaLavorazioniDaInviare.RowCount >= 9 Then
                MsgBox("Attenzione, non è possibile inserire più di 9 lavorazioni!", MsgBoxStyle.Critical)
                Exit Sub
            End If
        End If

        ' Whether a row with this Indice exists decides between UPDATE and INSERT; an empty Indice
        ' gives Val 0.
        g_Comando = "Select Indice FROM TabellaLavorazioniLorvoTia where indice = " & Val(Indice.Text) & " "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Lettore = Comando.ExecuteReader
        If Lettore.HasRows = True Then
            ' Answering No closes the reader before leaving, so the shared connection stays
            ' usable.
            If MsgBox("Attenzione modificare la commessa selezionata?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Lettore.Close()
                Exit Sub
            End If
            g_Comando = "UPDATE TabellaLavorazioniLorvoTia SET "
            ' Editing a row sets every shift's entry, exit, produced-area, hours and minutes
            ' fields back to 0, discarding any progress already recorded.
            g_Comando = g_Comando & "Data = '" & FunzioniGenerali.ConvertiInDataPerDBMySQL(DateValue(Data.Text)) & "', "
            g_Comando = g_Comando & "Commessa = " & Val(Commessa.Text) & ", "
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
            ' Str always writes a period as the decimal separator and adds a leading space for
            ' positive numbers, so "12,5" becomes " 12.5", which MySQL reads as a number.
            g_Comando = g_Comando & "MQTotali = " & Str(FunzioniGenerali.ConvertiInNumero(MQTotali.Text)) & ", "
            g_Comando = g_Comando & "Formato = @Formato, "
            Comando.Parameters.AddWithValue("@Formato", Formato.Text)
            ' A blank Stato text falls back to Stato1, and If(Stato1, "") substitutes an empty
            ' string when Stato1 is Nothing.
            If Trim(Stato.Text) = "" Then
                g_Comando = g_Comando & "Stato = @Stato, "
                Comando.Parameters.AddWithValue("@Stato", If(Stato1, ""))
            Else
                g_Comando = g_Comando & "Stato = @Stato, "
                Comando.Parameters.AddWithValue("@Stato", Trim(Stato.Text))
            End If
            g_Comando = g_Comando & "IndiceAnagrafica = " & Val(IndiceAnagrafica.Text) & ", "
            g_Comando = g_Comando & "CodiceAnagrafica = @CodiceAnagrafica, "
            Comando.Parameters.AddWithValue("@CodiceAnagrafica", CodiceAnagrafica.Text)
            g_Comando = g_Comando & "RagioneSociale = @RagioneSociale "
            Comando.Parameters.AddWithValue("@RagioneSociale", RagioneSociale.Text)
            g_Comando = g_Comando & "WHERE Indice = " & Val(Indice.Text) & " "
            NuovoRecord = False
        Else
            ' The column list and VALUES list must stay in the same order; the fifteen zeros after
            ' Commessa line up with the fifteen shift columns.
            g_Comando = "INSERT INTO TabellaLavorazioniLorvoTia (Data, Commessa, EntrataTurno1, UscitaTurno1, MQProdottiTurno1, OreLavorateTurno1, MinutiLavoratiTurno1, EntrataTurno2, UscitaTurno2, MQProdottiTurno2, OreLavorateTurno2, MinutiLavoratiTurno2,EntrataTurno3, UscitaTurno3, MQProdottiTurno3, OreLavorateTurno3, MinutiLavoratiTurno3,MQTotali, Formato, Stato, IndiceAnagrafica, CodiceAnagrafica, RagioneSociale)"
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "'" & FunzioniGenerali.ConvertiInDataPerDBMySQL(DateValue(Data.Text)) & "', "
            g_Comando = g_Comando & "" & Val(Commessa.Text) & ", "
            g_Comando = g_Comando & "0, "
            g_Comando = g_Comando & "0, "
            g_Comando = g_Comando & "0, "
            g_Comando = g_Comando & "0, "
            g_Comando = g_Comando & "0, "
            g_Comando = g_Comando & "0, "
            g_Comando = g_Comando & "0, "
            g_Comando = g_Comando & "0, "
            g_Comando = g_Comando & "0, "
            g_Comando = g_Comando & "0, "
            g_Comando = g_Comando & "0, "
            g_Comando = g_Comando & "0, "
            g_Comando = g_Comando & "0, "
            g_Comando = g_Comando & "0, "
            g_Comando = g_Comando & "0, "
            g_Comando = g_Comando & "" & Str(FunzioniGenerali.ConvertiInNumero(MQTotali.Text)) & ", "
            g_Comando = g_Comando & "@Formato, "
            Comando.Parameters.AddWithValue("@Formato", Formato.Text)
            g_Comando = g_Comando & "@Stato, "
            ' A new record always takes its status from Stato1, whatever is typed in Stato.
            Comando.Parameters.AddWithValue("@Stato", If(Stato1, ""))
            g_Comando = g_Comando & "" & Val(IndiceAnagrafica.Text) & ", "
            g_Comando = g_Comando & "@CodiceAnagrafica, "
            Comando.Parameters.AddWithValue("@CodiceAnagrafica", CodiceAnagrafica.Text)
            g_Comando = g_Comando & "@RagioneSociale "
            Comando.Parameters.AddWithValue("@RagioneSociale", RagioneSociale.Text)
            g_Comando = g_Comando & ")"
            NuovoRecord = True
        End If
        ' The existence-check reader is closed only now, just before the write runs on the same
        ' connection.
        Lettore.Close()
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()
        ' The parameters are removed so the later reuse of Comando sends no leftover @ values with
        ' the follow-up queries.
        Comando.Parameters.Clear()
        Comando.Dispose()
        If NuovoRecord = True Then
            ' The new row's Indice is taken to be the highest Indice in the table.
            g_Comando = "Select Indice from TabellaLavorazioniLorvoTia where indice > 0 order by indice desc"
            Comando.CommandText = g_Comando
            Comando.Connection = ConnessioneDB
            Lettore = Comando.ExecuteReader
            If Lettore.HasRows = True Then
                Lettore.Read()
                LastID = Lettore.Item("Indice")
            End If
            Lettore.Close()
        End If
        ' LastID is above 0 only after an insert, so on an update the Commessa entered by the user
        ' is kept.
        If LastID > 0 Then
            g_Comando = "UPDATE TabellaLavorazioniLorvoTia SET "
            ' For a new row, Commessa is overwritten with LastID Mod 30000, which keeps it within
            ' 1 to 30000. For example, LastID 30005 gives 5, and 60000 gives 0, which is replaced
            ' by 1.
            If LastID Mod 30000 = 0 Then
                g_Comando = g_Comando & "Commessa = 1 "
            Else
                g_Comando = g_Comando & "Commessa = " & LastID Mod 30000 & " "
            End If
            g_Comando = g_Comando & "WHERE Indice = " & LastID & " "
            Comando.CommandText = g_Comando
            Comando.Connection = ConnessioneDB
            Comando.ExecuteNonQuery()
            Comando.Dispose()
        End If
        ' The grid is reloaded first so the new or edited row shows up, then the inputs are
        ' cleared and focus returns to the date for the next entry.
        AggiornaGrigliaLavorazioniDaInviare()
        PulisciCampi()
        Data.Focus()
    End Sub

#End Region

End Class
