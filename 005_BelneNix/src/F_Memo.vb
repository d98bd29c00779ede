' Edits one TabellaMemo row, keeps count of its attachments, and tells the caller through
' g_MemoInseritaModificata when something changed. IndiceMemo.Text is the state every step keys
' on. Its TextChanged handler switches the form between create and modify, and each query filters
' on Val of it. Attachments live in TabellaAllegati on the separate ConnessioneDB_FILE connection,
' with Tipo 'Memo'. Their count is read from there and copied into TabellaMemo.NumeroAllegati
' whenever the attachment dialog closes. Saving and deleting are refused for the "SollerixRead"
' licence type, and both close the form when they succeed.
Imports MySql.Data.MySqlClient

''' <summary>
''' One memo of the main window's Memo section (TabellaMemo: Data, Descrizione, Eseguita,
''' NumeroAllegati). F_PrimoAvvio sets g_IndiceMemo for an existing memo, opens this form with
''' ShowDialog and reloads its grid when g_MemoInseritaModificata comes back True.
''' </summary>
Public Class F_Memo

    Private Sub F_Memo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If g_IconaFormImposta = True Then Me.Icon = g_IconaForm
        Me.Text = "BelneNix    -    Memo"

        ' The index is taken and cleared at once, so "Crea nuova memo" opens an empty memo even
        ' after a memo was opened from the grid.
        IndiceMemo.Text = ""
        ' A zero global means a new memo: today's date, not done, no index.
        If g_IndiceMemo <> 0 Then
            ' Writing the index fires IndiceMemo_TextChanged, which switches the buttons to modify
            ' mode before the row is loaded.
            IndiceMemo.Text = g_IndiceMemo
            g_IndiceMemo = 0
            CaricaMemo()
        Else
            Data.Text = FormatDateTime(Now.Date, DateFormat.ShortDate)
            Eseguita.Checked = False
        End If

        ' Runs after the index is settled, so a new memo shows no count and a loaded one shows its
        ' attachments.
        AggiornaLabelAllegati()

        Descrizione.Select()
    End Sub

    Public Sub CaricaMemo()
        Dim MyComando As New MySqlCommand

        ' If no row has this index, the fields keep what they had.
        g_Comando = "Select * FROM TabellaMemo WHERE Indice = " & Val(IndiceMemo.Text) & " "

        MyComando.CommandText = g_Comando
        MyComando.Connection = ConnessioneDB
        Dim MyLettore As MySqlDataReader = MyComando.ExecuteReader

        If MyLettore.HasRows = True Then
            MyLettore.Read()
            Data.Text = FormatDateTime(MyLettore("Data"), DateFormat.ShortDate)
            Descrizione.Text = MyLettore("Descrizione").ToString
            ' Eseguita is read as text, turned into a number with Val and passed through
            ' Converti10 to set the check box.
            Eseguita.Checked = Converti10(Val(MyLettore("Eseguita").ToString))
        End If

        MyLettore.Close()
    End Sub

    Private Sub IndiceMemo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles IndiceMemo.TextChanged
        ' Attachments belong to a saved memo, so they are offered only once the memo has an index.
        If Val(IndiceMemo.Text) = 0 Then
            Salva.Text = "Crea"
            Cancella.Enabled = False
            Allegati.Enabled = False
        Else
            Salva.Text = "Modifica"
            Cancella.Enabled = True
            Allegati.Enabled = True
        End If
    End Sub

    Private Sub Data_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Data.DoubleClick
        ' Errors from the calendar dialog are ignored. The date goes in and out through
        ' g_DataSelezionata, and an empty value on return keeps the current date.
        On Error Resume Next
        g_DataSelezionata = Data.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then Data.Text = g_DataSelezionata
        On Error GoTo 0
    End Sub

    Private Sub Data_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Data.LostFocus
        Data.Text = ConvertiInData(Data.Text)
    End Sub

    Private Sub Data_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Data.KeyPress
        If Asc(e.KeyChar) = 13 Then Descrizione.Focus()
        ' Enter moves to Descrizione and is marked handled, so the date box never receives it.
        e.Handled = Convert.ToInt32(e.KeyChar) = 13
    End Sub

    Private Sub Chiudi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub

    Private Sub Salva_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Salva.Click
        Dim MyComando As New MySqlCommand, Nuova As Boolean
        Dim MyLettore As MySqlDataReader

        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' The date is normalised before it is checked, so the stored value is always the one that
        ' passed IsDateCris.
        Data.Text = ConvertiInData(Data.Text)
        If IsDateCris(Data.Text) = False Then
            MsgBox("Attenzione valorizzare la data della memo in modo corretto!", MsgBoxStyle.Critical)
            Data.Focus()
            Exit Sub
        End If

        If Trim(Descrizione.Text) = "" Then
            MsgBox("Attenzione valorizzare la descrizione della memo!", MsgBoxStyle.Critical)
            Descrizione.Focus()
            Exit Sub
        End If

        ' Insert or update is chosen by whether the row exists, not by the box alone, so an index
        ' with no matching row takes the insert path.
        g_Comando = "Select Indice FROM TabellaMemo where Indice = " & Val(IndiceMemo.Text) & " "

        MyComando.CommandText = g_Comando
        MyComando.Connection = ConnessioneDB
        MyLettore = MyComando.ExecuteReader
        If MyLettore.HasRows = True Then
            If MsgBox("Attenzione modificare la memo visualizzata?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = vbNo Then
                ' The reader is closed before leaving; otherwise the shared connection could not
                ' run later commands.
                MyLettore.Close()
                Exit Sub
            End If
            g_Comando = "UPDATE TabellaMemo SET "
            g_Comando = g_Comando & "Data = '" & ConvertiInDataPerDBMySQL(DateValue(Data.Text)) & "', "
            g_Comando = g_Comando & "Descrizione = @Descrizione, "
            g_Comando = g_Comando & "Eseguita = " & ConvertiTrueFalse(Eseguita.Checked) & " "
            g_Comando = g_Comando & "WHERE Indice = " & Val(IndiceMemo.Text) & " "
            Nuova = False
        Else
            g_Comando = "INSERT INTO TabellaMemo (Data, Descrizione, Eseguita, NumeroAllegati) "
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(Data.Text)) & "', "
            g_Comando = g_Comando & "@Descrizione, "
            g_Comando = g_Comando & "" & ConvertiTrueFalse(Eseguita.Checked) & ", "
            ' A new memo starts with zero attachments; Allegati_Click updates the count later.
            g_Comando = g_Comando & "0 "
            g_Comando = g_Comando & ")"
            Nuova = True
        End If

        ' The existence reader must be closed before the same command and connection run the
        ' write.
        MyLettore.Close()
        MyComando.CommandText = g_Comando
        ' Both statements use @Descrizione, so the parameter is added once after the branch, with
        ' the text trimmed.
        MyComando.Parameters.AddWithValue("@Descrizione", Trim(Descrizione.Text))
        MyComando.Connection = ConnessioneDB
        MyComando.ExecuteNonQuery()
        MyComando.Dispose()

        If Nuova = True Then
            Dim ComandoIndice As New MySqlCommand
            ' The new memo's index is read back as the highest Indice, so the log below can report
            ' it.
            g_Comando = "Select Indice from TabellaMemo where indice > 0 order by indice desc"
            ComandoIndice.CommandText = g_Comando
            ComandoIndice.Connection = ConnessioneDB
            MyLettore = ComandoIndice.ExecuteReader
            If MyLettore.HasRows = True Then
                MyLettore.Read()
                IndiceMemo.Text = MyLettore("Indice")
            End If
            MyLettore.Close()
        End If

        ' Set for both insert and update, so the caller reloads its list either way.
        g_MemoInseritaModificata = True

        If g_DisabilitaLogOperazioni = False Then
            If Nuova = True Then
                ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Creazione memo (ID: " & IndiceMemo.Text & " Data: " & Data.Text & ")", False)
            Else
                ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Modifica memo (ID: " & IndiceMemo.Text & " Data: " & Data.Text & ")", False)
            End If
        End If

        F_MsgBox.Show()

        Me.Close()
    End Sub

    ''' <summary>
    ''' The memo's attachments in the file database go with it.
    ''' </summary>
    Private Sub Cancella_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancella.Click
        Dim MyComando As New MySqlCommand

        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' Index 0 means the memo was never saved, so there is no row to delete.
        If Val(IndiceMemo.Text) = 0 Then
            MsgBox("Attenzione nessuna memo da cancellare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If MsgBox("Attenzione cancellare la memo visualizzata?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = vbNo Then Exit Sub

        ' The memo row goes first, then its attachment rows on the file connection, filtered by
        ' index and Tipo 'Memo'.
        g_Comando = "DELETE from TabellaMemo where indice = " & Val(IndiceMemo.Text)

        MyComando.CommandText = g_Comando
        MyComando.Connection = ConnessioneDB
        MyComando.ExecuteNonQuery()
        MyComando.Dispose()

        Dim ComandoAllegati As New MySqlCommand
        g_Comando = "DELETE from TabellaAllegati where IndiceAssociato = " & Val(IndiceMemo.Text) & " and Tipo = 'Memo'"

        ComandoAllegati.CommandText = g_Comando
        ComandoAllegati.Connection = ConnessioneDB_FILE
        ComandoAllegati.ExecuteNonQuery()
        ComandoAllegati.Dispose()

        g_MemoInseritaModificata = True

        If g_DisabilitaLogOperazioni = False Then
            ' The text boxes still hold the deleted memo's index and date, so the log can name it
            ' before the form closes.
            ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Cancellazione memo (ID: " & IndiceMemo.Text & " Data: " & Data.Text & ")", False)
        End If

        Me.Close()
    End Sub

    Private Sub Allegati_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Allegati.Click
        Dim MyComando As New MySqlCommand

        g_ChiChiamaFinestraAllegati = "Memo"
        ' F_Allegati reads IndiceMemo.Text of this form; ShowDialog is modal, so the count below
        ' sees the files added or removed there.
        F_Allegati.ShowDialog()

        ' The main window's memo grid shows the paperclip from TabellaMemo.NumeroAllegati.
        g_Comando = "UPDATE TabellaMemo SET NumeroAllegati = " & ContaNumeroAllegati(Val(IndiceMemo.Text)) & " WHERE Indice = " & Val(IndiceMemo.Text) & " "
        MyComando.CommandText = g_Comando
        MyComando.Connection = ConnessioneDB
        MyComando.ExecuteNonQuery()
        MyComando.Dispose()

        ' Even with no change in count, the caller is told to reload.
        g_MemoInseritaModificata = True

        AggiornaLabelAllegati()
    End Sub

    Public Sub AggiornaLabelAllegati()
        Dim NumeroAllegati As Integer = 0

        ' Without an index there is nothing to count, so the query is skipped and the count stays
        ' 0.
        If Val(IndiceMemo.Text) <> 0 Then NumeroAllegati = ContaNumeroAllegati(Val(IndiceMemo.Text))

        ' For example, 3 attachments give "Allegati (3)". A count of 0 keeps "Allegati ...".
        If NumeroAllegati > 0 Then
            Allegati.Text = "Allegati (" & NumeroAllegati & ")"
        Else
            Allegati.Text = "Allegati ..."
        End If
    End Sub

    Public Function ContaNumeroAllegati(ByVal IndiceMemoTMP As Long) As Integer
        Dim Comando As New MySqlCommand
        Dim Lettore As MySqlDataReader

        ContaNumeroAllegati = 0

        ' Counts only attachments of type Memo, so rows of other types that share the same
        ' IndiceAssociato are left out.
        Comando.CommandText = "select count(*) as SommaFile from TabellaAllegati where IndiceAssociato = " & Val(IndiceMemoTMP) & " and Tipo = 'Memo'"
        Comando.Connection = ConnessioneDB_FILE

        Lettore = Comando.ExecuteReader()
        If Lettore.HasRows Then
            Lettore.Read()
            ' The count goes into the return value only when the field is not NULL; otherwise the
            ' function returns 0.
            If Not IsDBNull(Lettore.Item("SommaFile")) Then ContaNumeroAllegati = Lettore.Item("SommaFile")
        End If
        Lettore.Close()
    End Function

End Class
