' Maintains the payment-terms table (TabellaPagamenti) from this form: it validates the edited
' fields, then creates, updates or deletes rows on the shared connection ConnessioneDB, building
' each statement in the shared g_Comando. The text of IndicePagamento is the key of the record
' being edited. A value of 0 or non-numeric text means a new record, and a nonzero value means an
' existing row. It drives the Crea/Modifica caption, the update-or-insert choice and the single
' delete. Enter moves focus through the installment fields and, in the last one, saves. Every
' successful write refreshes the grid with AggiornaGriglia and then resets the form with
' PulisciCampi.
Imports MySql.Data.MySqlClient

Partial Public Class F_TabellaPagamenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter moves focus to the next field in the installment sequence.
    ''' </summary>
    Private Sub NumeroRate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NumeroRate.KeyPress
        Dim keyascii As Short = Asc(e.KeyChar)

        If keyascii = 13 Then
            MesiPrimaRata.Focus()
        End If

        ' Marks only Enter as handled, so the Enter keypress is not processed further by the text
        ' box, while every other key is typed normally.
        e.Handled = (Convert.ToInt32(e.KeyChar) = 13)
    End Sub
    Private Sub NumeroRate_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumeroRate.LostFocus
        ' Val reads only the leading number, so "", "0", "-2" or "abc" become "1". "0.5" is kept
        ' here but is still rejected by the check in Inserisci_Click, because 0.5 is less than 1.
        If Val(NumeroRate.Text) <= 0 Then
            NumeroRate.Text = "1"
        End If
    End Sub
    Private Sub MesiPrimaRata_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MesiPrimaRata.KeyPress
        Dim keyascii As Short = Asc(e.KeyChar)

        If keyascii = 13 Then
            MesiPrimaRataPiuGiorni.Focus()
        End If

        e.Handled = (Convert.ToInt32(e.KeyChar) = 13)
    End Sub
    Private Sub MesiPrimaRataPiuGiorni_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MesiPrimaRataPiuGiorni.KeyPress
        Dim keyascii As Short = Asc(e.KeyChar)

        If keyascii = 13 Then
            MesiTraRate.Focus()
        End If

        e.Handled = (Convert.ToInt32(e.KeyChar) = 13)
    End Sub
    Private Sub MesiTraRate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MesiTraRate.KeyPress
        Dim keyascii As Short = Asc(e.KeyChar)

        If keyascii = 13 Then
            MesiTraRatePiuGiorni.Focus()
        End If

        e.Handled = (Convert.ToInt32(e.KeyChar) = 13)
    End Sub
    ''' <summary>
    ''' Last field of the sequence: Enter saves directly by calling the same routine as the
    ''' Inserisci button.
    ''' </summary>
    Private Sub MesiTraRatePiuGiorni_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MesiTraRatePiuGiorni.KeyPress
        Dim keyascii As Short = Asc(e.KeyChar)

        If keyascii = 13 Then
            Inserisci_Click("", AcceptButton)
        End If
    End Sub
    ''' <summary>
    ''' The extra-days field and its two labels are active only for the "Fine mese data fattura +
    ''' giorni" option. For any other option the field is emptied, so Val stores 0 for
    ''' DecorrenzaPrimaRataPiuGiorni on save.
    ''' </summary>
    Private Sub DecorrenzaPrimaRata_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DecorrenzaPrimaRata.TextChanged
        If DecorrenzaPrimaRata.Text = "Fine mese data fattura + giorni" Then
            DecorrenzaPrimaRataPiuGiorni.Enabled = True
            Label11.Enabled = True
            Label14.Enabled = True
        Else
            DecorrenzaPrimaRataPiuGiorni.Text = ""
            DecorrenzaPrimaRataPiuGiorni.Enabled = False
            Label11.Enabled = False
            Label14.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Repeats the TextChanged logic so the field state also follows a selection made from the
    ''' list.
    ''' </summary>
    Private Sub DecorrenzaPrimaRata_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DecorrenzaPrimaRata.SelectedIndexChanged
        If DecorrenzaPrimaRata.Text = "Fine mese data fattura + giorni" Then
            DecorrenzaPrimaRataPiuGiorni.Enabled = True
            Label11.Enabled = True
            Label14.Enabled = True
        Else
            DecorrenzaPrimaRataPiuGiorni.Text = ""
            DecorrenzaPrimaRataPiuGiorni.Enabled = False
            Label11.Enabled = False
            Label14.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Saves the form: field checks first, then the duplicate checks, then an UPDATE or INSERT
    ''' chosen by whether IndicePagamento matches an existing row. Any failed check shows a message,
    ''' moves focus and leaves without writing.
    ''' </summary>
    Private Sub Inserisci_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Inserisci.Click
        Dim Comando As New MySqlCommand
        Dim Rs As MySqlDataReader

        If Trim(Codice.Text) = "" Then
            MsgBox("Attenzione, il codice deve essere valorizzato!", MsgBoxStyle.Critical)
            Codice.Focus()
            Exit Sub
        End If
        If Trim(Descrizione.Text) = "" Then
            MsgBox("Attenzione, inserire una descrizione!", MsgBoxStyle.Critical)
            Descrizione.Focus()
            Exit Sub
        End If
        If Val(NumeroRate.Text) < 1 Then
            MsgBox("Attenzione, il numero delle rate deve essere maggiore di zero!", MsgBoxStyle.Critical)
            NumeroRate.Focus()
            Exit Sub
        End If
        If CodicePerFatturaPA.Text = "" Then
            MsgBox("Attenzione, valorizzare la tipologia di pagamento per la fattura elettronica!", MsgBoxStyle.Critical)
            CodicePerFatturaPA.DroppedDown = True
            Exit Sub
        End If
        ' Collection expenses need both a description and a nonzero amount, or neither. For
        ' example, description "Spese" with amount 0 is rejected, and so is an empty description
        ' with amount 2.50.
        If (Trim(DescrizioneSpeseIncasso.Text) = "" And ConvertiInNumero(ImportoSpeseIncasso.Text) <> 0) Or (Trim(DescrizioneSpeseIncasso.Text) <> "" And ConvertiInNumero(ImportoSpeseIncasso.Text) = 0) Then
            MsgBox("Attenzione, valorizzare sia la descrizione che l'importo delle spese d'incasso!", MsgBoxStyle.Critical)
            ' Both focus calls can run; when both fields are empty-valued the amount field ends up
            ' focused.
            If DescrizioneSpeseIncasso.Text = "" Then
                DescrizioneSpeseIncasso.Focus()
            End If
            If ConvertiInNumero(ImportoSpeseIncasso.Text) = 0 Then
                ImportoSpeseIncasso.Focus()
            End If
            Exit Sub
        End If
        ' A nonzero collection amount also requires its VAT code.
        If ConvertiInNumero(ImportoSpeseIncasso.Text) <> 0 And CodiceIvaSpeseIncasso.Text = "" Then
            MsgBox("Attenzione, valorizzare il codice iva delle spese d'incasso!", MsgBoxStyle.Critical)
            CodiceIvaSpeseIncasso.Focus()
            Exit Sub
        End If

        ' The current index is passed so the record being edited does not count as its own
        ' duplicate. With index 0, any existing match blocks the save.
        If EsistenzaCodicePagamento(Val(IndicePagamento.Text), Codice.Text) = True Then
            Exit Sub
        End If

        If EsistenzaDescrizionePagamento(Val(IndicePagamento.Text), Descrizione.Text) = True Then
            Exit Sub
        End If

        ' If no row has this Indice, the branch below inserts a new row instead of updating.
        g_Comando = "Select Indice FROM TabellaPagamenti where indice = " & Val(IndicePagamento.Text) & " "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB

        ' The reader stays open through the confirmation and the statement building. It is closed
        ' before ExecuteNonQuery, because MySql.Data does not run another command on a connection
        ' that has an open reader.
        Rs = Comando.ExecuteReader()
        If Rs.HasRows = True Then
            ' Answering No closes the reader and leaves without saving.
            If MsgBox("Attenzione modificare il pagamento selezionato?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Rs.Close()
                Exit Sub
            End If
            g_Comando = "UPDATE TabellaPagamenti SET "
            g_Comando = g_Comando & "Codice = @Codice, "
            g_Comando = g_Comando & "Descrizione = @Descrizione, "
            ' GetHashCode on the CheckState enum yields its integer value: Unchecked 0, Checked 1,
            ' Indeterminate 2.
            g_Comando = g_Comando & "Attivo = " & Attivo.CheckState.GetHashCode & ", "
            g_Comando = g_Comando & "NumeroRate = " & Val(NumeroRate.Text) & ", "
            g_Comando = g_Comando & "MesiPrimaRata = " & Val(MesiPrimaRata.Text) & ", "
            g_Comando = g_Comando & "MesiPrimaRataPiuGiorni = " & Val(MesiPrimaRataPiuGiorni.Text) & ", "
            g_Comando = g_Comando & "MesiTraRate = " & Val(MesiTraRate.Text) & ", "
            g_Comando = g_Comando & "MesiTraRatePiuGiorni = " & Val(MesiTraRatePiuGiorni.Text) & ", "
            g_Comando = g_Comando & "RipartizioneIva = @RipartizioneIva, "
            g_Comando = g_Comando & "DecorrenzaPrimaRata = @DecorrenzaPrimaRata, "
            g_Comando = g_Comando & "DecorrenzaPrimaRataPiuGiorni = " & Val(DecorrenzaPrimaRataPiuGiorni.Text) & ", "
            g_Comando = g_Comando & "ImpostaDocumentoComePagato = " & ImpostaDocumentoComePagato.CheckState.GetHashCode & ", "
            g_Comando = g_Comando & "TipoRiba = " & TipoRiba.CheckState.GetHashCode & ", "
            g_Comando = g_Comando & "TipoBonificoBancario = " & TipoBonificoBancario.CheckState.GetHashCode & ", "
            g_Comando = g_Comando & "Conto = @Conto, "
            g_Comando = g_Comando & "CodicePerFatturaPA = @CodicePerFatturaPA, "
            g_Comando = g_Comando & "DescrizioneSpeseIncasso = @DescrizioneSpeseIncasso, "
            ' Str formats the amount with a period as the decimal separator regardless of locale,
            ' which is what SQL numeric literals need.
            g_Comando = g_Comando & "ImportoSpeseIncasso = " & Str(ConvertiInNumero(ImportoSpeseIncasso.Text)) & ", "
            g_Comando = g_Comando & "CodiceIvaSpeseIncasso = @CodiceIvaSpeseIncasso, "
            g_Comando = g_Comando & "RateDiAgosto = @RateDiAgosto, "
            g_Comando = g_Comando & "GiorniPosticipaAgosto = " & Val(GiorniPosticipaAgosto.Text) & ", "
            g_Comando = g_Comando & "RateDiDicembre = @RateDiDicembre, "
            g_Comando = g_Comando & "GiorniPosticipaDicembre = " & Val(GiorniPosticipaDicembre.Text) & " "
            g_Comando = g_Comando & "WHERE Indice = " & Val(IndicePagamento.Text) & "; "
            ' The operation is logged only when logging is not disabled globally. It is written
            ' here, before the command executes.
            If g_DisabilitaLogOperazioni = False Then ScriviLog(g_Utente, My.Computer.Name, Date.Now, ("Modifica tipologia pagamento (" & Codice.Text & " - " & Descrizione.Text & ")"), False)
        Else
            ' Column order here must match the VALUES list built below, one entry per column.
            g_Comando = "INSERT INTO TabellaPagamenti (Codice, Descrizione, Attivo, NumeroRate, MesiPrimaRata, MesiPrimaRataPiuGiorni, MesiTraRate, MesiTraRatePiuGiorni, RipartizioneIva, DecorrenzaPrimaRata, DecorrenzaPrimaRataPiuGiorni, ImpostaDocumentoComePagato, TipoRiba, TipoBonificoBancario, Conto, CodicePerFatturaPA, DescrizioneSpeseIncasso, ImportoSpeseIncasso, CodiceIvaSpeseIncasso, RateDiAgosto, GiorniPosticipaAgosto, RateDiDicembre, GiorniPosticipaDicembre)"
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "@Codice,"
            g_Comando = g_Comando & "@Descrizione,"
            g_Comando = g_Comando & "" & Attivo.CheckState.GetHashCode & ", "
            g_Comando = g_Comando & "" & Val(NumeroRate.Text) & ", "
            g_Comando = g_Comando & "" & Val(MesiPrimaRata.Text) & ", "
            g_Comando = g_Comando & "" & Val(MesiPrimaRataPiuGiorni.Text) & ", "
            g_Comando = g_Comando & "" & Val(MesiTraRate.Text) & ", "
            g_Comando = g_Comando & "" & Val(MesiTraRatePiuGiorni.Text) & ", "
            g_Comando = g_Comando & "@RipartizioneIva,"
            g_Comando = g_Comando & "@DecorrenzaPrimaRata,"
            g_Comando = g_Comando & "" & Val(DecorrenzaPrimaRataPiuGiorni.Text) & ", "
            g_Comando = g_Comando & "" & ImpostaDocumentoComePagato.CheckState.GetHashCode & ", "
            g_Comando = g_Comando & "" & TipoRiba.CheckState.GetHashCode & ", "
            g_Comando = g_Comando & "" & TipoBonificoBancario.CheckState.GetHashCode & ", "
            g_Comando = g_Comando & "@Conto, "
            g_Comando = g_Comando & "@CodicePerFatturaPA, "
            g_Comando = g_Comando & "@DescrizioneSpeseIncasso, "
            g_Comando = g_Comando & "" & Str(ConvertiInNumero(ImportoSpeseIncasso.Text)) & ", "
            g_Comando = g_Comando & "@CodiceIvaSpeseIncasso, "
            g_Comando = g_Comando & "@RateDiAgosto, "
            g_Comando = g_Comando & "" & Val(GiorniPosticipaAgosto.Text) & ", "
            g_Comando = g_Comando & "@RateDiDicembre, "
            g_Comando = g_Comando & "" & Val(GiorniPosticipaDicembre.Text) & " "
            g_Comando = g_Comando & ");"
            If g_DisabilitaLogOperazioni = False Then ScriviLog(g_Utente, My.Computer.Name, Date.Now, ("Creazione tipologia pagamento (" & Codice.Text & " - " & Descrizione.Text & ")"), False)
        End If

        Rs.Close()

        ' One parameter set serves both branches, because the UPDATE and the INSERT use the same
        ' placeholder names.
        Comando.Parameters.AddWithValue("@Codice", Codice.Text)
        Comando.Parameters.AddWithValue("@Descrizione", Descrizione.Text)
        Comando.Parameters.AddWithValue("@RipartizioneIva", RipartizioneIva.Text)
        Comando.Parameters.AddWithValue("@DecorrenzaPrimaRata", DecorrenzaPrimaRata.Text)
        Comando.Parameters.AddWithValue("@Conto", Conto.Text)
        Comando.Parameters.AddWithValue("@CodicePerFatturaPA", CodicePerFatturaPA.Text)
        Comando.Parameters.AddWithValue("@DescrizioneSpeseIncasso", DescrizioneSpeseIncasso.Text)
        Comando.Parameters.AddWithValue("@CodiceIvaSpeseIncasso", CodiceIvaSpeseIncasso.Text)
        Comando.Parameters.AddWithValue("@RateDiAgosto", RateDiAgosto.Text)
        Comando.Parameters.AddWithValue("@RateDiDicembre", RateDiDicembre.Text)

        ' The text from StringaScriviValoreAggiornamentoDB is appended, so it runs in the same
        ' command as the update or insert.
        Comando.CommandText = g_Comando & StringaScriviValoreAggiornamentoDB("Configurazioni", False)
        Comando.Connection = ConnessioneDB

        Comando.ExecuteNonQuery()
        Comando.Dispose()

        ' The flag is set right before the grid refresh, in the same order CancellaPagamento uses.
        NoSelectionChangeGriglia = True
        AggiornaGriglia()
        PulisciCampi()

        Codice.Focus()

    End Sub
    ''' <summary>
    ''' Returns True only when another row, one whose Indice differs from IndiceTMP, already uses
    ''' the code. Only the first matching row is read. For example, editing record 5 with a code
    ''' stored at Indice 5 returns False, while the same code stored at Indice 7 returns True and
    ''' shows the message.
    ''' </summary>
    Function EsistenzaCodicePagamento(ByVal IndiceTMP As Integer, ByVal CodiceTMP As String) As Boolean
        Dim Comando As New MySqlCommand
        Dim Rs As MySqlDataReader

        EsistenzaCodicePagamento = False

        g_Comando = "Select Indice FROM TabellaPagamenti where Codice = @Codice"
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Comando.Parameters.AddWithValue("@Codice", CodiceTMP)

        Rs = Comando.ExecuteReader()
        If Rs.HasRows = True Then
            Rs.Read()
            If Rs.Item("Indice") <> IndiceTMP Then
                EsistenzaCodicePagamento = True
                MsgBox("Attenzione un pagamento con questo codice già esistente, impossibile memorizzare!", MsgBoxStyle.Critical)
                Codice.Focus()
            End If
        End If
        Rs.Close()
    End Function
    ''' <summary>
    ''' Same rule as EsistenzaCodicePagamento, applied to the description. Only the first matching
    ''' row is compared against IndiceTMP.
    ''' </summary>
    Function EsistenzaDescrizionePagamento(ByVal IndiceTMP As Integer, ByVal DescrizioneTMP As String) As Boolean
        Dim Comando As New MySqlCommand
        Dim Rs As MySqlDataReader

        EsistenzaDescrizionePagamento = False

        g_Comando = "Select Indice FROM TabellaPagamenti where Descrizione = @Descrizione"
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Comando.Parameters.AddWithValue("@Descrizione", DescrizioneTMP)

        Rs = Comando.ExecuteReader()
        If Rs.HasRows = True Then
            Rs.Read()
            If Rs.Item("Indice") <> IndiceTMP Then
                EsistenzaDescrizionePagamento = True
                MsgBox("Attenzione un pagamento con questa descrizione già esistente, impossibile memorizzare!", MsgBoxStyle.Critical)
                Codice.Focus()
            End If
        End If
        Rs.Close()
    End Function
    ''' <summary>
    ''' Deletes the record identified by IndicePagamento after a confirmation. An index of 0 means
    ''' nothing is selected, so the routine stops.
    ''' </summary>
    Public Sub CancellaPagamento()
        Dim Comando As New MySqlCommand

        If Val(IndicePagamento.Text) = 0 Then
            MsgBox("Attenzione selezionare il pagamento da cancellare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If MsgBox("Attenzione cancellare il pagamento selezionato?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        g_Comando = "DELETE from TabellaPagamenti where indice = " & Val(IndicePagamento.Text) & ";"
        Comando.CommandText = g_Comando & StringaScriviValoreAggiornamentoDB("Configurazioni", False)
        Comando.Connection = ConnessioneDB

        Comando.ExecuteNonQuery()
        Comando.Dispose()

        ' The log entry reads Codice and Descrizione, so it is written before PulisciCampi runs.
        If g_DisabilitaLogOperazioni = False Then ScriviLog(g_Utente, My.Computer.Name, Date.Now, ("Cancellazione tipologia pagamento (" & Codice.Text & " - " & Descrizione.Text & ")"), False)

        NoSelectionChangeGriglia = True
        AggiornaGriglia()
        PulisciCampi()

    End Sub
    ''' <summary>
    ''' Any change of the current index empties the Scadenze list and switches the form between
    ''' create mode (caption "Crea", delete disabled) and edit mode (caption "Modifica", delete
    ''' enabled). Runtime errors in this handler are ignored.
    ''' </summary>
    Private Sub IndicePagamento_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles IndicePagamento.TextChanged
        On Error Resume Next

        Scadenze.Items.Clear()

        If Val(IndicePagamento.Text) = 0 Then
            Inserisci.Text = "Crea"
            Cancella.Enabled = False
        Else
            Inserisci.Text = "Modifica"
            Cancella.Enabled = True
        End If

        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Linear search of column 0 for the given index, returning the grid row position. A missing
    ''' index returns 0, the same as the first row. For example, with indices 3, 8 and 12, searching
    ''' for 8 gives 1, and searching for 99 gives 0.
    ''' </summary>
    Public Function TrovaRowSelezionata(ByVal IndiceTMP As Integer) As Integer
        On Error Resume Next

        Dim i As Integer
        Dim IndiceRow As Integer

        IndiceRow = 0

        For i = 0 To Griglia.RowCount - 1
            ' FormattedValue is compared to the integer, so the cell text is converted for the
            ' comparison.
            If Griglia.Rows(i).Cells(0).FormattedValue = IndiceTMP Then
                IndiceRow = i
                Exit For
            End If
        Next


        On Error GoTo 0

        Return IndiceRow
    End Function
    Private Sub Chiudi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Deletes all payment rows, but only when the grid is non-empty, no row is in use by
    ''' documents, and the user confirms.
    ''' </summary>
    Private Sub CancellaTutto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancellaTutto.Click
        Dim Comando As New MySqlCommand
        Dim i As Integer

        If Griglia.RowCount = 0 Then
            MsgBox("Nessun pagamento da cancellare!", MsgBoxStyle.Critical)
            PulisciCampi()
            Exit Sub
        End If

        Dim CodiceUtilizzato As Boolean

        CodiceUtilizzato = False
        ' Column 25 holds a usage count per row; any value above zero in any row blocks the whole
        ' deletion.
        For i = 0 To Griglia.RowCount - 1
            If ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(25).FormattedValue) > 0 Then
                CodiceUtilizzato = True
            End If
        Next
        If CodiceUtilizzato = True Then
            MsgBox("Attenzione, esistono dei documenti in cui sono stati utilizzati dei pagamenti, impossibile cancellarti tutti!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If MsgBox("Attenzione, cancellare tutti i pagamenti visualizzati?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            PulisciCampi()
            Exit Sub
        End If


        ' The condition removes every row with a positive Indice in the table, not just the rows
        ' currently listed in the grid.
        g_Comando = "DELETE from TabellaPagamenti where indice > 0;"
        Comando.CommandText = g_Comando & StringaScriviValoreAggiornamentoDB("Configurazioni", False)
        Comando.Connection = ConnessioneDB

        Comando.ExecuteNonQuery()
        Comando.Dispose()

        If g_DisabilitaLogOperazioni = False Then ScriviLog(g_Utente, My.Computer.Name, Date.Now, ("Cancellazione multipla tipologie di pagamento"), False)

        AggiornaGriglia()
        PulisciCampi()

    End Sub
    ''' <summary>
    ''' Resets the form for entering a new payment.
    ''' </summary>
    Private Sub Nuovo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Nuovo.Click
        PulisciCampi()
    End Sub
End Class
