' Handles creating and saving vehicle records in TabellaAutomezziAziendali over the shared
' ConnessioneDB connection, plus the form's field events. The Indice field drives the form: zero
' means a new record, Indice_TextChanged switches the form between create and edit mode, and
' records are loaded through CaricaDatiAutomezzo. The TextChanged handlers set Modificato, which
' Nuovo_Click checks before discarding edits and Salva_Click clears after writing. Salva_Click
' validates the fields and runs the three Esistenza checks against other rows. It then chooses
' UPDATE or INSERT by looking up the current Indice.
Imports MySql.Data.MySqlClient
Imports MySql.Data.Types
Imports MySql.Data
Imports ActiveReports
Imports ActiveReports.Document

Partial Public Class F_SchedaAutomezzo
    Inherits Form

    'GESTIONE

    Private Sub Nuovo_Click(sender As System.Object, e As System.EventArgs) Handles Nuovo.Click

        ' With unsaved edits, VerificaModificato decides whether the reset may go ahead; a False
        ' result leaves the current data on screen.
        If Modificato Then
            If (Not VerificaModificato()) Then
                Return
            End If
        End If

        PulisciCampi()
        AggiornaGriglia()
        AggiornaGrigliaAssicurazione()
        AggiornaGrigliaBollo()
        CaricaDescrizione()
        Codice.Focus()
        ' Cleared so that Descrizione_SelectedIndexChanged handles later selections again, since
        ' it exits while this flag is True.
        FareSelectionChangeDescrizione = False

        Modificato = False

    End Sub

    ''' <summary>
    ''' Returns True when a different vehicle (another Indice) already uses CodiceTMP; a match on
    ''' the same Indice is the record being edited and is no clash. On a clash it warns and offers
    ''' to open the other vehicle. The result stays True whether or not the user accepts, so
    ''' Salva_Click stops either way. Only the first matching row is examined.
    ''' </summary>
    Public Function EsistenzaCodice(IndiceTMP As Long, CodiceTMP As String) As Boolean

        Dim R As New MySqlCommand
        Dim MyReaderTMP As MySqlDataReader
        Dim RitornoFunzione As Boolean

        RitornoFunzione = False

        g_Comando = "Select Indice, Descrizione from TabellaAutomezziAziendali where codice = @Codice "
        R.CommandText = g_Comando
        R.Connection = ConnessioneDB
        R.Parameters.AddWithValue("@Codice", CodiceTMP)

        MyReaderTMP = R.ExecuteReader

        If MyReaderTMP.HasRows Then
            MyReaderTMP.Read()
            ' Example: editing Indice 7 with a code found on row 7 leaves the result False; the
            ' same code found on row 12 makes it True.
            If MyReaderTMP.Item("Indice") <> IndiceTMP Then
                RitornoFunzione = True
                MsgBox("Attenzione codice già esistente per l'automezzo: " & MyReaderTMP.Item("Descrizione") & ", impossibile memorizzare!", MsgBoxStyle.Critical)
                If MsgBox("Caricare la scheda automezzo di: " & MyReaderTMP.Item("Descrizione") & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbYes Then
                    Indice.Text = MyReaderTMP.Item("Indice")
                    ' Closed before loading because CaricaDatiAutomezzo queries the same
                    ' connection, and MySQL Connector allows only one open reader per connection.
                    MyReaderTMP.Close()
                    CaricaDatiAutomezzo("Indice")
                    Return RitornoFunzione
                End If
            End If
        End If
        MyReaderTMP.Close()

        Return RitornoFunzione

    End Function

    ''' <summary>
    ''' Same duplicate check as EsistenzaCodice, matched on the plate; a True result makes
    ''' Salva_Click abort.
    ''' </summary>
    Public Function EsistenzaTargaAutomezzo(IndiceTMP As Long, TargaTMP As String) As Boolean

        Dim R As New MySqlCommand
        Dim MyReaderTMP As MySqlDataReader
        Dim RitornoFunzione As Boolean

        RitornoFunzione = False

        g_Comando = "Select Indice, Descrizione from TabellaAutomezziAziendali where Targa = @Targa "
        R.CommandText = g_Comando
        R.Connection = ConnessioneDB
        R.Parameters.AddWithValue("@Targa", TargaTMP)

        MyReaderTMP = R.ExecuteReader

        If MyReaderTMP.HasRows Then
            MyReaderTMP.Read()
            If MyReaderTMP.Item("Indice") <> IndiceTMP Then
                RitornoFunzione = True
                MsgBox("Attenzione targa già esistente per l'automezzo: " & MyReaderTMP.Item("Descrizione") & ", impossibile memorizzare!", MsgBoxStyle.Critical)
                If MsgBox("Caricare la scheda automezzo di: " & MyReaderTMP.Item("Descrizione") & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbYes Then
                    Indice.Text = MyReaderTMP.Item("Indice")
                    MyReaderTMP.Close()
                    CaricaDatiAutomezzo("Indice")
                    Return RitornoFunzione
                End If
            End If
        End If
        MyReaderTMP.Close()

        Return RitornoFunzione

    End Function

    ''' <summary>
    ''' Same pattern for the description; the warning does not name the other vehicle, but the load
    ''' prompt still shows it.
    ''' </summary>
    Public Function EsistenzaDescrizioneAutomezzo(IndiceTMP As Long, DescrizioneTMP As String) As Boolean

        Dim R As New MySqlCommand
        Dim MyReaderTMP As MySqlDataReader
        Dim RitornoFunzione As Boolean

        RitornoFunzione = False

        g_Comando = "Select Indice, Descrizione from TabellaAutomezziAziendali where Descrizione = @Descrizione "
        R.CommandText = g_Comando
        R.Connection = ConnessioneDB
        R.Parameters.AddWithValue("@Descrizione", DescrizioneTMP)

        MyReaderTMP = R.ExecuteReader

        If MyReaderTMP.HasRows Then
            MyReaderTMP.Read()
            If MyReaderTMP.Item("Indice") <> IndiceTMP Then
                RitornoFunzione = True
                MsgBox("Attenzione descrizione già esistente, impossibile memorizzare!", MsgBoxStyle.Critical)
                If MsgBox("Caricare la scheda automezzo di: " & MyReaderTMP.Item("Descrizione") & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbYes Then
                    Indice.Text = MyReaderTMP.Item("Indice")
                    MyReaderTMP.Close()
                    CaricaDatiAutomezzo("Indice")
                    Return RitornoFunzione
                End If
            End If
        End If
        MyReaderTMP.Close()

        Return RitornoFunzione

    End Function

    ''' <summary>
    ''' Checks the licence type, then the required code, description and plate, then the date
    ''' format, in that order, and focuses the first field that fails. It then rejects duplicates
    ''' and, for an existing record, asks for confirmation unless NoMSGConfermaOperazione is set.
    ''' </summary>
    Private Sub Salva_Click(sender As System.Object, e As System.EventArgs) Handles Salva.Click

        Dim R As New MySqlCommand
        Dim MyReaderTMP As MySqlDataReader
        Dim RecordCreato As Boolean

        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If Trim(Codice.Text) = "" Then
            MsgBox("Valorizzare il codice dell'automezzo!", MsgBoxStyle.Critical)
            Codice.Focus()
            Exit Sub
        End If

        If Trim(Descrizione.Text) = "" Then
            MsgBox("Valorizzare la descrizione dell'automezzo!", MsgBoxStyle.Critical)
            Descrizione.Focus()
            Exit Sub
        End If

        If Trim(Targa.Text) = "" Then
            MsgBox("Valorizzare la targa dell'automezzo!", MsgBoxStyle.Critical)
            Targa.Focus()
            Exit Sub
        End If

        If DataImmatricolazione.Text <> "" Then
            If Not IsDateCris(DataImmatricolazione.Text) Then
                MsgBox("Formato data immatricolazione non corretta!", MsgBoxStyle.Critical)
                DataImmatricolazione.Focus()
                Exit Sub
            End If
        End If

        ' The checks run code first, then description, then plate, and the first duplicate ends
        ' the save, so later clashes go unreported. An empty Indice becomes 0 through Val.
        If EsistenzaCodice(Val(Indice.Text), Codice.Text) Then Exit Sub
        If EsistenzaDescrizioneAutomezzo(Val(Indice.Text), Descrizione.Text) Then Exit Sub
        If EsistenzaTargaAutomezzo(Val(Indice.Text), Targa.Text) Then Exit Sub

        ' Confirmation is asked only when editing; creating a record (Indice 0) goes ahead
        ' directly.
        If Val(Indice.Text) <> 0 Then
            If NoMSGConfermaOperazione = False Then
                If MsgBox("Attenzione salvare le modifiche apportate alla scheda automezzo?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbNo Then Exit Sub
            End If
        End If

        ' UPDATE or INSERT is chosen by whether a row with this Indice exists, not by the Indice
        ' value itself.
        g_Comando = "Select Indice from TabellaAutomezziAziendali where indice = " & Val(Indice.Text) & " "
        R.CommandText = g_Comando
        R.Connection = ConnessioneDB

        MyReaderTMP = R.ExecuteReader

        If MyReaderTMP.HasRows() Then

            g_Comando = "UPDATE TabellaAutomezziAziendali SET "

            ' Boolean.GetHashCode gives 1 for True and 0 for False, so the flag is written as a
            ' number.
            g_Comando = g_Comando & "Attivo = " & Attivo.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "Codice = @Codice, "
            g_Comando = g_Comando & "Tipologia = @Tipologia, "

            g_Comando = g_Comando & "Descrizione = @Descrizione, "
            g_Comando = g_Comando & "Targa = @Targa, "
            g_Comando = g_Comando & "NumeroTelaio = @NumeroTelaio, "
            ' A registration date that does not parse is stored as NULL; the earlier check already
            ' rejected non-empty invalid text, so only an empty field reaches this branch.
            If IsDateCris(DataImmatricolazione.Text) Then
                g_Comando = g_Comando & "DataImmatricolazione = '" & ConvertiInDataPerDBMySQL(DateValue(DataImmatricolazione.Text)) & "', "
            Else
                g_Comando = g_Comando & "DataImmatricolazione = NULL, "
            End If
            g_Comando = g_Comando & "Note = @Note, "

            g_Comando = g_Comando & "ScadenzaAssicurazione = '" & ConvertiInDataPerDBMySQL(DateValue(ScadenzaAssicurazione.Value)) & "', "
            ' The bollo and revisione deadlines keep only month and year: the text is rebuilt as
            ' day 01 of the picker's month, so a mid-March choice is stored as the first of March.
            ' DateValue parses the text with the current culture, so this relies on day-first date
            ' order.
            g_Comando = g_Comando & "ScadenzaBollo = '" & ConvertiInDataPerDBMySQL(DateValue("01/" & ScadenzaBollo.Value.Month & "/" & ScadenzaBollo.Value.Year)) & "', "
            g_Comando = g_Comando & "ScadenzaRevisione = '" & ConvertiInDataPerDBMySQL(DateValue("01/" & ScadenzaRevisione.Value.Month & "/" & ScadenzaRevisione.Value.Year)) & "', "

            g_Comando = g_Comando & "AbilitaScadenzaAssicurazione = " & AbilitaScadenzaAssicurazione.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "AbilitaScadenzaBollo = " & AbilitaScadenzaBollo.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "AbilitaScadenzaRevisione = " & AbilitaScadenzaRevisione.Checked.GetHashCode & " "

            g_Comando = g_Comando & " WHERE indice = " & Val(Indice.Text) & "; "

            ' Remembered so the steps after the write can fetch the new Indice and choose the log
            ' message.
            RecordCreato = False

        Else

            ' The column list must match, one by one, the order of the VALUES built below.
            g_Comando = "INSERT INTO TabellaAutomezziAziendali (Attivo, Codice, Tipologia, Descrizione, Targa, NumeroTelaio, DataImmatricolazione, Note, ScadenzaAssicurazione, ScadenzaBollo, ScadenzaRevisione, AbilitaScadenzaAssicurazione, AbilitaScadenzaBollo, AbilitaScadenzaRevisione) "
            g_Comando = g_Comando & "VALUES ("

            g_Comando = g_Comando & "" & Attivo.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "@Codice, "
            g_Comando = g_Comando & "@Tipologia, "

            g_Comando = g_Comando & "@Descrizione, "
            g_Comando = g_Comando & "@Targa, "
            g_Comando = g_Comando & "@NumeroTelaio, "
            If IsDateCris(DataImmatricolazione.Text) Then
                g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(DataImmatricolazione.Text)) & "', "
            Else
                g_Comando = g_Comando & "NULL, "
            End If
            g_Comando = g_Comando & "@Note, "

            g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(ScadenzaAssicurazione.Value)) & "', "
            g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue("01/" & ScadenzaBollo.Value.Month & "/" & ScadenzaBollo.Value.Year)) & "', "
            g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue("01/" & ScadenzaRevisione.Value.Month & "/" & ScadenzaRevisione.Value.Year)) & "', "

            g_Comando = g_Comando & "" & AbilitaScadenzaAssicurazione.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "" & AbilitaScadenzaBollo.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "" & AbilitaScadenzaRevisione.Checked.GetHashCode & " "

            g_Comando = g_Comando & "); "

            RecordCreato = True


        End If

        ' Closed before ExecuteNonQuery, because an open reader blocks other commands on the same
        ' connection.
        MyReaderTMP.Close()

        ' Parameters are added only now, once the final UPDATE or INSERT text is known. Code,
        ' type, description, plate and chassis are trimmed; notes are kept as typed.
        R.Parameters.AddWithValue("@Codice", Trim(Codice.Text))
        R.Parameters.AddWithValue("@Tipologia", Trim(Tipologia.Text))
        R.Parameters.AddWithValue("@Descrizione", Trim(Descrizione.Text))
        R.Parameters.AddWithValue("@Targa", Trim(Targa.Text))
        R.Parameters.AddWithValue("@NumeroTelaio", Trim(NumeroTelaio.Text))
        R.Parameters.AddWithValue("@Note", Note.Text)

        ' StringaScriviValoreAggiornamentoDB appends further SQL to the same text, so it runs in
        ' the same call.
        R.CommandText = g_Comando & StringaScriviValoreAggiornamentoDB("Configurazioni", False)
        R.Connection = ConnessioneDB
        R.ExecuteNonQuery()
        R.Dispose()

        If RecordCreato Then

            ' After an insert, the highest Indice in the table is taken as the new record's.
            ' Writing it to Indice.Text switches the form to edit mode through Indice_TextChanged.
            g_Comando = "Select Indice from TabellaAutomezziAziendali where indice > 0 order by indice desc"
            R.CommandText = g_Comando
            R.Connection = ConnessioneDB

            MyReaderTMP = R.ExecuteReader

            If MyReaderTMP.HasRows Then
                MyReaderTMP.Read()
                Indice.Text = MyReaderTMP.Item("Indice")
            End If

            MyReaderTMP.Close()

        End If

        ' The km/hours label caption is stored per vehicle under a key ending in the Indice, so a
        ' new record needs the Indice fetched above.
        ScriviVarString("F_SchedaAutomezzo_LabelKmOre_" & Val(Indice.Text), LabelKmOre.Text)

        If g_DisabilitaLogOperazioni = False Then
            If RecordCreato Then
                ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Creazione scheda automezzo aziendale (" & Codice.Text & " - " & Descrizione.Text & " - " & Targa.Text & ")", False)
            Else
                ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Modifica scheda automezzo aziendale (" & Codice.Text & " - " & Descrizione.Text & " - " & Targa.Text & ")", False)
            End If
        End If

        ' Reloads the description list so a new or renamed vehicle appears in it.
        CaricaDescrizione()

        CalcolaDataUltimaRevisione()

        Descrizione.Focus()

        ' Modificato is cleared last, after every call above that may change field text.
        ' F_PrimoAvvio is flagged to refresh its vehicle summary.
        RegistrazioneCompletata = True
        Modificato = False
        F_PrimoAvvio.AggiornaSituazioneAutomezziInActivated = True

        F_MsgBox.ShowDialog()

    End Sub

    'EVENTI    

    Private Sub Codice_Click(sender As Object, e As System.EventArgs) Handles Codice.Click

        ' Selects the whole code on click and on focus, so typing replaces it.
        Codice.SelectionLength = Codice.TextLength

    End Sub

    Private Sub Codice_GotFocus(sender As Object, e As System.EventArgs) Handles Codice.GotFocus

        Codice.SelectionLength = Codice.TextLength

    End Sub

    Private Sub Codice_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Codice.KeyPress

        Dim AsciiTMP As Short
        AsciiTMP = Asc(e.KeyChar)

        ' Enter on a new record (Indice 0) looks up an existing vehicle by the typed code, then
        ' moves focus to the registration date.
        If AsciiTMP = Keys.Return Then
            If Val(Indice.Text) = "0" Then CaricaDatiAutomezzo("Codice")
            DataImmatricolazione.Focus()
        End If

        ' Only Enter is marked handled, which suppresses its default handling; other keys pass
        ' through.
        e.Handled = Convert.ToInt32(e.KeyChar) = Keys.Return

    End Sub

    Private Sub Codice_TextChanged(sender As Object, e As System.EventArgs) Handles Codice.TextChanged

        Modificato = True

    End Sub

    Private Sub Tipologia_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Tipologia.KeyPress

        Dim AsciiTMP As Short
        AsciiTMP = Asc(e.KeyChar)

        ' Enter moves along the chain: description, then type, then chassis number.
        If AsciiTMP = Keys.Return Then
            NumeroTelaio.Focus()
        End If

        e.Handled = Convert.ToInt32(e.KeyChar) = Keys.Return

    End Sub

    Private Sub Tipologia_TextChanged(sender As Object, e As System.EventArgs) Handles Tipologia.TextChanged

        Modificato = True

    End Sub

    Private Sub Descrizione_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Descrizione.KeyPress

        Dim AsciiTMP As Short
        AsciiTMP = Asc(e.KeyChar)

        If AsciiTMP = Keys.Return Then
            Tipologia.Focus()
        End If

        e.Handled = Convert.ToInt32(e.KeyChar) = Keys.Return

    End Sub

    Private Sub Targa_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Targa.KeyPress

        Dim AsciiTMP As Short
        AsciiTMP = Asc(e.KeyChar)

        If AsciiTMP = Keys.Return Then
            ' Same lookup, by plate, for a new record; focus then goes to the description.
            If Val(Indice.Text) = "0" Then CaricaDatiAutomezzo("Targa")
            Descrizione.Focus()
        End If

        e.Handled = Convert.ToInt32(e.KeyChar) = Keys.Return

    End Sub

    ''' <summary>
    ''' Although its name says otherwise, this handler is wired to Descrizione.TextChanged.
    ''' </summary>
    Private Sub RagioneSociale_TextChanged(sender As Object, e As System.EventArgs) Handles Descrizione.TextChanged

        Modificato = True

    End Sub

    Private Sub NumeroTelaio_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles NumeroTelaio.KeyPress

        Dim AsciiTMP As Short
        AsciiTMP = Asc(e.KeyChar)


        ' Enter is swallowed here without moving focus, which ends the Enter chain.
        e.Handled = Convert.ToInt32(e.KeyChar) = Keys.Return

    End Sub

    Private Sub NumeroTelaio_TextChanged(sender As Object, e As System.EventArgs) Handles NumeroTelaio.TextChanged

        Modificato = True

    End Sub

    Private Sub Targa_LostFocus(sender As Object, e As System.EventArgs) Handles Targa.LostFocus

        ' Plates are set to upper case when the field loses focus; if the case changes,
        ' TextChanged also fires and sets Modificato.
        Targa.Text = UCase(Targa.Text)

    End Sub

    Private Sub Targa_TextChanged(sender As Object, e As System.EventArgs) Handles Targa.TextChanged

        Modificato = True

    End Sub

    Private Sub DataImmatricolazione_TextChanged(sender As Object, e As System.EventArgs) Handles DataImmatricolazione.TextChanged

        Modificato = True

    End Sub

    Private Sub Note_TextChanged(sender As Object, e As System.EventArgs) Handles Note.TextChanged

        Modificato = True

    End Sub

    Private Sub Descrizione_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Descrizione.SelectedIndexChanged

        ' Errors, such as a selected position outside Indice.Items, are ignored for the rest of
        ' the handler.
        On Error Resume Next
        ' While this flag is True, selection changes are ignored; Nuovo_Click sets it back to
        ' False.
        If FareSelectionChangeDescrizione Then Exit Sub
        FareSelectionChangeDescrizione = False

        ' Indice.Items runs parallel to the description list, so the same position gives the
        ' record's Indice.
        Indice.Text = Indice.Items.Item(Descrizione.SelectedIndex)

        ' A zero Indice clears the form before loading.
        If Val(Indice.Text) = 0 Then
            PulisciCampi()
            Codice.Text = ""
        End If

        Cursor = Cursors.WaitCursor
        CaricaDatiAutomezzo("Indice")
        Cursor = Cursors.Default
        On Error GoTo 0

    End Sub

    Private Sub Indice_TextChanged(sender As Object, e As System.EventArgs) Handles Indice.TextChanged

        On Error Resume Next
        ' Zero means create mode: the save button reads Crea, and delete, print, attachments,
        ' maintenance and the tabs are disabled. ResetCampi_Click is also called.
        If Val(Indice.Text) = 0 Then
            Salva.Text = "Crea"
            Cancella.Enabled = False
            Stampa.Enabled = False
            Allegati.Enabled = False
            Call ResetCampi_Click("", AcceptButton)
            GroupBoxManutenzioni.Enabled = False
            TabControl1.Enabled = False
        Else
            Salva.Text = "Salva"
            Cancella.Enabled = True
            Stampa.Enabled = True
            Allegati.Enabled = True
            GroupBoxManutenzioni.Enabled = True
            TabControl1.Enabled = True
        End If
        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Walks every grid row whose fifth column reads Revisione. From those whose sixth column holds
    ''' a valid date, it keeps the date of the last one in grid order.
    ''' </summary>
    Public Sub CalcolaDataUltimaRevisione()

        Dim i As Integer

        Dim DataRevisione As Date
        Dim ControllaModificato As Boolean
        Dim DataOriginaleSenzaModifiche As Date

        ControllaModificato = False

        For i = 0 To Griglia.RowCount - 1

            If Griglia.Rows(i).Cells(4).FormattedValue = "Revisione" Then
                If IsDateCris(Griglia.Rows(i).Cells(5).FormattedValue) Then
                    DataOriginaleSenzaModifiche = DateValue(Griglia.Rows(i).Cells(5).FormattedValue)
                    ControllaModificato = True
                End If
            End If

        Next i

    End Sub

    ''' <summary>
    ''' Shows the attachment count for the current Indice in the button caption and switches to the
    ''' matching icon. With no attachments it shows the plain caption and the other image.
    ''' </summary>
    Public Sub AggiornaLabelAllegati()

        Dim NumeroAllegati As Integer = 0
        Allegati.Text = "Allegati ..."
        Allegati.Image = ImmagineAllegati1.Image
        NumeroAllegati = ContaNumeroAllegati(Val(Indice.Text))
        If NumeroAllegati > 0 Then
            Allegati.Text = "Allegati (" & NumeroAllegati & ")"
            Allegati.Image = ImmagineAllegati.Image
        Else
            Allegati.Text = "Allegati ..."
            Allegati.Image = ImmagineAllegati1.Image
        End If

    End Sub


End Class
