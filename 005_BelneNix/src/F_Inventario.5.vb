' Handles part of the inventory form's events. Its main work is bulk database updates driven by
' the rows shown in Griglia, plus checks of the inventory reference date against other inventories
' of the same warehouse. The bulk actions walk the grid, append one UPDATE per row to a string and
' send it to ConnessioneDB in batches of 100. While they run, the progress bar,
' BloccaSblocca("Blocca"/"Sblocca") and Semaforo("Rosso"/"Verde") bracket the work. The rest
' normalises the date fields, keeps the two warehouse combos in step, sets Modificato on header
' edits and shows placeholder labels over empty search and notes fields.
Imports MySql.Data.MySqlClient

Partial Public Class F_Inventario
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets QtaEffettiva to null in TabellaRigheInventario for every row currently shown, using the
    ''' row key in grid column 0; the stock itself is only changed later by the realignment, which
    ''' this enables.
    ''' </summary>
    Private Sub ImpostaQtaAZero_Click(sender As System.Object, e As System.EventArgs) Handles ImpostaQtaAZero.Click
        Dim DBComando As New MySqlCommand
        Dim I, J, L As Integer
        Dim Indici As String
        Dim QtaMax As Integer

        If Griglia.RowCount = 0 Then
            Exit Sub
        End If

        If MsgBox("Impostare tutte le quantità effettive degli articoli visualizzati a zero?", vbQuestion + vbYesNo) = vbNo Then
            Exit Sub
        End If

        ' L counts rows processed so far and J counts rows in the batch not yet sent; both drive
        ' the flush rules below.
        L = 0 : J = 0
        ProgressBar1.Maximum = Griglia.RowCount
        ProgressBar1.Value = 0
        Indici = ""
        Cursor = Cursors.WaitCursor
        BloccaSblocca("Blocca", "")

        Semaforo("Rosso")

        QtaMax = Griglia.RowCount - 1
        For I = 0 To QtaMax
            Indici = Indici & "UPDATE TabellaRigheInventario SET QtaEffettiva = null WHERE Indice = " & Val(Griglia.Rows(I).Cells(0).FormattedValue) & ";"
            L = L + 1
            J = J + 1
            ' A full batch is sent every 100 rows and J restarts; with 250 rows this fires at L =
            ' 100 and L = 200.
            If L Mod 100 = 0 Then
                DBComando.CommandText = Indici
                DBComando.Connection = ConnessioneDB
                DBComando.ExecuteNonQuery()
                DBComando.Dispose()
                Indici = ""
                J = 0
            Else
                ' Sends the final partial batch: with 250 rows the remainder is 50, so it fires
                ' when L passes 200 and J reaches 50, at L = 250. With an exact multiple of 100
                ' the remainder is 0 and the branch above already sent everything.
                If L > Val(Griglia.RowCount) - Val(Griglia.RowCount) Mod 100 And J = Val(Griglia.RowCount) Mod 100 Then
                    DBComando.CommandText = Indici
                    DBComando.Connection = ConnessioneDB
                    DBComando.ExecuteNonQuery()
                    DBComando.Dispose()
                    Indici = ""
                    J = 0
                End If
            End If
            ProgressBar1.Value = ProgressBar1.Value + 1
            ProgressBar1.Refresh()
        Next

        ProgressBar1.Value = 0
        Semaforo("Verde")

        Cursor = Cursors.Default
        BloccaSblocca("Sblocca", "")
        ' Realignment becomes available only after quantities are cleared; the grid is then
        ' reloaded to show the nulled values.
        RiallineaMagazzino.Enabled = True
        Call AggiornaGriglia()
        MsgBox("Procedura terminata, per completare l'operazione di azzeramento giacenze procedere con il riallineamento quantità.", vbInformation)

  End Sub

    Private Sub CercaInQualunqueParte_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles CercaInQualunqueParte.MouseUp
        CercaInGriglia()
    End Sub

    Private Sub CercaIniziali_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles CercaIniziali.MouseUp
        CercaInGriglia()
    End Sub

    Private Sub CercaEsatta_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles CercaEsatta.MouseUp
        CercaInGriglia()
    End Sub


    ''' <summary>
    ''' Returns False, with a message, when another inventory of the same warehouse (a different
    ''' Indice) has a reference date on or after the one typed. DataRiferimentoInventario must hold
    ''' a valid date, since DateValue raises an error otherwise.
    ''' </summary>
    Function ControllaCorrettezzaDataRiferimento() As Boolean
        Dim DBComando As MySqlCommand
        Dim Result As MySqlDataReader

        ControllaCorrettezzaDataRiferimento = True

        DBComando = New MySqlCommand

        g_Comando = " select Indice from TabellaInventario where indice <> " & Val(Indice.Text) & " and DataRiferimentoInventario >= '" & _
                    ConvertiInDataPerDBMySQL(DateValue(DataRiferimentoInventario.Text)) & "' and CodiceMagazzino = @CodiceMagazzino "
        DBComando.CommandText = g_Comando
        ' The warehouse code goes in as a parameter, while the index and the converted date are
        ' written into the SQL text.
        DBComando.Parameters.AddWithValue("@CodiceMagazzino", CodiceMagazzino.Text)
        DBComando.Connection = ConnessioneDB
        Result = DBComando.ExecuteReader()
        If Result.HasRows = True Then
            ControllaCorrettezzaDataRiferimento = False
            MsgBox("Attenzione, esiste uno o più inventari con la data di riferimento maggiore o uguale, impossibile creare!", MsgBoxStyle.Critical)
        End If
        Result.Close()

    End Function


    ''' <summary>
    ''' Returns True when the reference date is not a date, when the warehouse has no inventories,
    ''' or when the date equals the newest reference date stored. For example, newest 31/12 against
    ''' a typed 30/06 gives False.
    ''' </summary>
    Function UltimoInventarioFatto() As Boolean
        Dim DBComando As MySqlCommand
        Dim Result As MySqlDataReader

        UltimoInventarioFatto = True

        If IsDateCris(DataRiferimentoInventario.Text) = False Then
            Exit Function
        End If

        DBComando = New MySqlCommand
        g_Comando = " select DataRiferimentoInventario from TabellaInventario where CodiceMagazzino = @CodiceMagazzino ORDER BY DataRiferimentoInventario DESC"
        DBComando.CommandText = g_Comando
        DBComando.Parameters.AddWithValue("@CodiceMagazzino", CodiceMagazzino.Text)
        DBComando.Connection = ConnessioneDB
        Result = DBComando.ExecuteReader()
        If Result.HasRows = True Then
            ' Descending order puts the latest reference date in the first row, so a single Read
            ' is enough.
            Result.Read()
            If DateValue(DataRiferimentoInventario.Text) <> DateValue(Result("DataRiferimentoInventario")) Then
                UltimoInventarioFatto = False
            End If
        End If
        Result.Close()

    End Function


    ''' <summary>
    ''' Copies the purchase price in grid column 4 to each article named in column 1 of
    ''' TabellaArticoli, for every row shown, and sets the VAT-inclusive price from the article's
    ''' own ValoreIva.
    ''' </summary>
    Private Sub RiallineaPrezzi_Click(sender As System.Object, e As System.EventArgs) Handles RiallineaPrezzi.Click
        Dim DBComando As New MySqlCommand
        Dim I, J, L As Integer
        Dim PrezzoAcq As Double
        Dim St As String
        Dim QtaMax As Integer

        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", vbExclamation)
            Exit Sub
        End If

        If MsgBox("Attenzione, prima di procedere con l'operazione è necessario terminare le eventuali sessioni di lavoro avviate in altri pc che accedono allo stesso database!" & vbCr & _
                  "Continuare?", vbQuestion + vbCritical + vbYesNo + vbDefaultButton2) = vbNo Then
            Exit Sub
        End If

        ' Clearing the three search texts before AggiornaGriglia reloads the grid without those
        ' filters, so the update covers the rows listed after the reload.
        Codice.Text = ""
        CodiceAggiuntivo.Text = ""
        Descrizione.Text = ""

        L = 0 : J = 0

        Call AggiornaGriglia()

        ' A global setting can skip this second, irreversible-operation confirmation; the earlier
        ' one about other sessions is always asked.
        If g_NonVisualizzareMessaggioConfermaRiallineamentoInventario = False Then
            If MsgBox("ATTENZIONE, OPERAZIONE IRREVERSIBILE!" & vbCr & _
                      "Riallineare i prezzi di acquisto in base a quelli visualizzati?", vbQuestion + vbYesNo + vbDefaultButton2) = vbNo Then
                Exit Sub
            End If
        End If

        ProgressBar1.Maximum = Griglia.RowCount
        ProgressBar1.Value = 0
        Cursor = Cursors.WaitCursor
        BloccaSblocca("Blocca", "")

        Semaforo("Rosso")

        St = ""

        QtaMax = Griglia.RowCount - 1
        For I = 0 To QtaMax

            PrezzoAcq = ConvertiInNumeroPerDB(Griglia.Rows(I).Cells(4).FormattedValue)

            St = St & "UPDATE TabellaArticoli SET "
            ' A zero price, including a blank cell if ConvertiInNumeroPerDB turns it into 0,
            ' stores null in both price columns rather than 0.
            If PrezzoAcq = 0 Then
                St = St & "PrezzoAcquisto = Null, "
                St = St & "PrezzoAcquistoIvaInclusa = Null "
            Else
                ' Str always writes a period as decimal separator whatever the regional settings,
                ' which the SQL text needs; the VAT-inclusive value is computed by the database,
                ' e.g. 10 with ValoreIva 22 becomes 12.2.
                St = St & "PrezzoAcquisto = " & Str(PrezzoAcq) & ", "
                St = St & "PrezzoAcquistoIvaInclusa = " & Str(PrezzoAcq) & " * (1 + ValoreIva / 100) "
            End If
            ' Parameter names use L, which keeps growing across batches, so each is unique: row
            ' 150 binds @Codice150 in the second batch. The collection is cleared after every
            ' send.
            St = St & "WHERE Codice = @Codice" & L & "; "
            DBComando.Parameters.AddWithValue("@Codice" & L, CStr(Griglia.Rows(I).Cells(1).FormattedValue))

            L = L + 1
            J = J + 1
            ' Same batching as the quantity reset: a full 100-statement batch here, the remainder
            ' in the branch below.
            If L Mod 100 = 0 Then
                DBComando.CommandText = St
                DBComando.Connection = ConnessioneDB
                DBComando.ExecuteNonQuery()
                DBComando.Parameters.Clear()
                DBComando.Dispose()
                St = ""
                J = 0
            Else
                If L > Val(Griglia.RowCount) - Val(Griglia.RowCount) Mod 100 And J = Val(Griglia.RowCount) Mod 100 Then
                    DBComando.CommandText = St
                    DBComando.Connection = ConnessioneDB
                    DBComando.ExecuteNonQuery()
                    DBComando.Parameters.Clear()
                    DBComando.Dispose()
                    St = ""
                    J = 0
                End If
            End If
            ProgressBar1.Value = ProgressBar1.Value + 1
            ProgressBar1.Refresh()
        Next

        ProgressBar1.Value = 0

        ' After all batches, the articles update marker is written and, unless logging is
        ' disabled, the operation is logged with the inventory number and date.
        Call StringaScriviValoreAggiornamentoDB("Articoli", True)

        Semaforo("Verde")

        If g_DisabilitaLogOperazioni = False Then Call ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Eseguito riallineamento prezzi inventario (n° " & NumeroInventario.Text & " del " & DataInventario.Text & ")", False)

        Cursor = Cursors.Default
        ' Once prices are realigned, stock realignment is switched off and the form is unlocked
        ' with the "RiallineamentoPrezzi" mode.
        RiallineaMagazzino.Enabled = False
        BloccaSblocca("Sblocca", "RiallineamentoPrezzi")

        Griglia.ClearSelection()
        F_MsgBox.Show()

    End Sub


    ''' <summary>
    ''' The two combos are kept in step by position: picking a warehouse name shows the code at the
    ''' same index, and the handler below does the reverse. The two item lists must therefore line
    ''' up one to one.
    ''' </summary>
    Private Sub Magazzino_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Magazzino.SelectedIndexChanged
        CodiceMagazzino.Text = CodiceMagazzino.Items.Item(Magazzino.SelectedIndex)
    End Sub

    Private Sub CodiceMagazzino_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CodiceMagazzino.SelectedIndexChanged
        Magazzino.Text = Magazzino.Items.Item(CodiceMagazzino.SelectedIndex)
    End Sub

    ''' <summary>
    ''' As the transfer sheets (F_SpostamentoArticoli): a double click opens the calendar on the
    ''' field's date (today when empty); an inventory date that is not a date becomes today.
    ''' </summary>
    Private Sub DateInventario_DoubleClick(sender As Object, e As System.EventArgs) Handles DataInventario.DoubleClick, DataRiferimentoInventario.DoubleClick
        ' Errors from the calendar or the cast are ignored so the field keeps its text.
        On Error Resume Next
        g_DataSelezionata = CType(sender, TextBox).Text
        F_Calendario.ShowDialog()
        ' g_DataSelezionata carries the date to F_Calendario and back; an empty return leaves the
        ' field as it was.
        If g_DataSelezionata <> "" Then CType(sender, TextBox).Text = g_DataSelezionata
        On Error GoTo 0
    End Sub

    Private Sub DataInventario_LostFocus(sender As Object, e As System.EventArgs) Handles DataInventario.LostFocus
        ' An unreadable inventory date falls back to today's date.
        DataInventario.Text = ConvertiInData(DataInventario.Text)
        If IsDateCris(DataInventario.Text) = False Then DataInventario.Text = Now.Date
    End Sub

    Private Sub DataRiferimentoInventario_LostFocus(sender As Object, e As System.EventArgs) Handles DataRiferimentoInventario.LostFocus
        ' Unlike the inventory date, an invalid reference date is cleared rather than set to
        ' today.
        DataRiferimentoInventario.Text = ConvertiInData(DataRiferimentoInventario.Text)
        If IsDateCris(DataRiferimentoInventario.Text) = False Then
            DataRiferimentoInventario.Text = ""
        End If

        ' Grid column 10 heading shows the reference date, or a placeholder when there is none.
        If IsDateCris(DataRiferimentoInventario.Text) Then
            Griglia.Columns(10).HeaderText = "Q.tà al " & DataRiferimentoInventario.Text
        Else
            Griglia.Columns(10).HeaderText = "Q.tà al ..."
        End If

    End Sub

    ''' <summary>
    ''' Any edit to the inventory number or dates sets Modificato.
    ''' </summary>
    Private Sub DataInventario_TextChanged(sender As Object, e As System.EventArgs) Handles DataInventario.TextChanged, NumeroInventario.TextChanged
        Modificato = True
    End Sub

    Private Sub DataRiferimentoInventario_TextChanged(sender As Object, e As System.EventArgs) Handles DataRiferimentoInventario.TextChanged
        Modificato = True
    End Sub

#Region "Annotazioni"

    ''' <summary>
    ''' Each label acts as a placeholder over its field: clicking it hides it and moves focus to the
    ''' field beneath.
    ''' </summary>
    Private Sub LabelAnnotazioni_Click(sender As System.Object, e As System.EventArgs) Handles LabelAnnotazioni.Click
        LabelAnnotazioni.Visible = False
        Annotazioni.Focus()
    End Sub

    Private Sub Annotazioni_GotFocus(sender As Object, e As System.EventArgs) Handles Annotazioni.GotFocus
        LabelAnnotazioni.Visible = False
        If Annotazioni.Text <> "" Then Annotazioni.SelectAll()
    End Sub

    ''' <summary>
    ''' The placeholder comes back only when the notes field is left empty.
    ''' </summary>
    Private Sub DescrizioneArticolo_LostFocus(sender As Object, e As System.EventArgs) Handles Annotazioni.LostFocus
        If Annotazioni.Text = "" Then
            LabelAnnotazioni.Visible = True
        Else
            LabelAnnotazioni.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Notes edits also enable the save button. The label is shown only when the text is empty and
    ''' the field is not focused, so programmatic changes update it too.
    ''' </summary>
    Private Sub Annotazioni_TextChanged(sender As Object, e As System.EventArgs) Handles Annotazioni.TextChanged
        Modificato = True
        SalvaInventario.Enabled = True
        If Annotazioni.Text = "" And Annotazioni.Focused = False Then
            LabelAnnotazioni.Visible = True
        Else
            LabelAnnotazioni.Visible = False
        End If
    End Sub

#End Region


#Region "Label Codice"

    ''' <summary>
    ''' Same placeholder behaviour as the notes, here for the code search field.
    ''' </summary>
    Private Sub LabelCodice_Click(sender As System.Object, e As System.EventArgs) Handles LabelCodice.Click
        LabelCodice.Visible = False
        Codice.Focus()
    End Sub

    Private Sub Codice_GotFocus(sender As Object, e As System.EventArgs) Handles Codice.GotFocus
        LabelCodice.Visible = False
        If Codice.Text <> "" Then Codice.SelectAll()
    End Sub

    Private Sub Codice_LostFocus(sender As Object, e As System.EventArgs) Handles Codice.LostFocus
        If Codice.Text = "" Then
            LabelCodice.Visible = True
        Else
            LabelCodice.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Rechecked on every text change so clearing the field from code, as RiallineaPrezzi does,
    ''' brings the label back.
    ''' </summary>
    Private Sub Codice_TextChanged(sender As Object, e As System.EventArgs) Handles Codice.TextChanged
        If Codice.Text = "" And Codice.Focused = False Then
            LabelCodice.Visible = True
        Else
            LabelCodice.Visible = False
        End If
    End Sub

#End Region


#Region "Label CodiceAggiuntivo"

    ''' <summary>
    ''' Placeholder behaviour for the additional code search field, identical to the code field.
    ''' </summary>
    Private Sub LabelCodiceAggiuntivo_Click(sender As System.Object, e As System.EventArgs) Handles LabelCodiceAggiuntivo.Click
        LabelCodiceAggiuntivo.Visible = False
        CodiceAggiuntivo.Focus()
    End Sub

    Private Sub CodiceAggiuntivo_GotFocus(sender As Object, e As System.EventArgs) Handles CodiceAggiuntivo.GotFocus
        LabelCodiceAggiuntivo.Visible = False
        If CodiceAggiuntivo.Text <> "" Then CodiceAggiuntivo.SelectAll()
    End Sub

    Private Sub CodiceAggiuntivo_LostFocus(sender As Object, e As System.EventArgs) Handles CodiceAggiuntivo.LostFocus
        If CodiceAggiuntivo.Text = "" Then
            LabelCodiceAggiuntivo.Visible = True
        Else
            LabelCodiceAggiuntivo.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Shows the label only for an empty, unfocused field.
    ''' </summary>
    Private Sub CodiceAggiuntivo_TextChanged(sender As Object, e As System.EventArgs) Handles CodiceAggiuntivo.TextChanged
        If CodiceAggiuntivo.Text = "" And CodiceAggiuntivo.Focused = False Then
            LabelCodiceAggiuntivo.Visible = True
        Else
            LabelCodiceAggiuntivo.Visible = False
        End If
    End Sub

#End Region

#Region "Label Descrizione"

    ''' <summary>
    ''' Placeholder behaviour for the description search field, identical to the others.
    ''' </summary>
    Private Sub LabelDescrizione_Click(sender As System.Object, e As System.EventArgs) Handles LabelDescrizione.Click
        LabelDescrizione.Visible = False
        Descrizione.Focus()
    End Sub

    Private Sub Descrizione_GotFocus(sender As Object, e As System.EventArgs) Handles Descrizione.GotFocus
        LabelDescrizione.Visible = False
        If Descrizione.Text <> "" Then Descrizione.SelectAll()
    End Sub

    Private Sub Descrizione_LostFocus(sender As Object, e As System.EventArgs) Handles Descrizione.LostFocus
        If Descrizione.Text = "" Then
            LabelDescrizione.Visible = True
        Else
            LabelDescrizione.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Shows the label only for an empty, unfocused field, so the reset in RiallineaPrezzi restores
    ''' it.
    ''' </summary>
    Private Sub Descrizione_TextChanged(sender As Object, e As System.EventArgs) Handles Descrizione.TextChanged
        If Descrizione.Text = "" And Descrizione.Focused = False Then
            LabelDescrizione.Visible = True
        Else
            LabelDescrizione.Visible = False
        End If
    End Sub


#End Region

End Class
