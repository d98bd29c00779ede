' Drives the production-card form: it resolves the article to produce, rebuilds the components
' grid from TabellaAssociataSchedaProduzione, marks a card as produced, and deletes a card
' together with its components, stock movements, lot and attachments. Every TextChanged handler
' here sets the shared Modificato flag, and code resets it after its own field changes, so the New
' button can ask before discarding edits. Indice.Text holds the key of the current card; Val turns
' an empty value into 0, which delete treats as no stored card. Dates are picked through
' F_Calendario, with the value passed back and forth in g_DataSelezionata. SQL is built as text in
' g_Comando and run on ConnessioneDB, with attachments on ConnessioneDB_FILE.
Imports MySql.Data.MySqlClient
Imports System.Drawing
Imports System.Drawing.Color
Partial Public Class F_SchedaProduzione
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reports whether a lot number already exists in TabellaLotti under a different article code,
    ''' reading the cached DataSetGenericoDiAppoggio rather than the database. Exit For runs after
    ''' the first row whatever the comparison gives, so only the first matching row decides: rows
    ''' (L1, A) then (L1, B) checked for article A return False. With no matching rows the result is
    ''' False.
    ''' </summary>
    Public Function EsitenzaLottoPerAltroArticolo(ByVal CodiceArticolo As String, ByVal NumeroLotto As String) As Boolean

        Dim Esistenza As Boolean = False

        Dim DataRows() As DataRow

        ' The lot number is embedded in a quoted DataTable filter expression, so the match is
        ' exact equality on NumeroLotto.
        DataRows = DataSetGenericoDiAppoggio.Tables("TabellaLotti").Select("NumeroLotto = '" & ConvertiInStringa(NumeroLotto) & "'")

        If DataRows.Count > 0 Then
            Dim Riga As DataRow
            For Each Riga In DataRows

                If Riga("CodiceArticoloAssociato").ToString <> CodiceArticolo Then Esistenza = True
                Exit For

            Next
        End If

        EsitenzaLottoPerAltroArticolo = Esistenza
    End Function
    ''' <summary>
    ''' Writes the given state into the card row keyed by Indice and stamps DataEOraProduzione with
    ''' the current time, formatted for MySQL. The label is then set to "Produzione Effettuata" in
    ''' green whatever StatoTMP was.
    ''' </summary>
    Public Sub ImpostaStatoSchedaProduzione(ByVal StatoTMP As Integer)
        Dim cmd As New MySqlCommand
        g_Comando = "UPDATE TabellaSchedaProduzione SET "
        g_Comando = g_Comando & "StatoSchedaProduzione = " & StatoTMP & ", "
        g_Comando = g_Comando & "DataEOraProduzione = '" & ConvertiInDataEdOraPerDBMySQL(Date.Now) & "' "
        ' Val of an empty or non-numeric Indice gives 0, so an unsaved card updates only a row
        ' whose indice is 0, if one exists.
        g_Comando = g_Comando & "WHERE indice = " & Val(Indice.Text) & " "
        cmd.CommandText = g_Comando
        cmd.Connection = ConnessioneDB
        cmd.ExecuteNonQuery()
        cmd.Dispose()
        StatoSchedaProduzione.Text = "Produzione Effettuata"
        StatoSchedaProduzione.ForeColor = System.Drawing.Color.Green
    End Sub
    ''' <summary>
    ''' Starts a blank card. When there are unsaved edits, VerificaModificato can abort, and a False
    ''' return leaves the current card untouched.
    ''' </summary>
    Private Sub NuovoSchedaProduzione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuovoSchedaProduzione.Click
        If Modificato = True Then
            If VerificaModificato() = False Then Exit Sub
        End If
        PulisciCampi()
        ProponiNumeroSchedaProduzione()
        ' Reloads the components grid for whatever Indice holds after the clearing.
        AggiornaGrigliaComponenti()
        ' Reset last, because the field changes made above fire the TextChanged handlers in this
        ' file, and each of them sets Modificato to True.
        Modificato = False
        DataRiferimento.Focus()
    End Sub

    ''' <summary>
    ''' Deletes the current card and everything tied to it, then realigns stock and empties the
    ''' form.
    ''' </summary>
    Private Sub CancellaSchedaProduzione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancellaSchedaProduzione.Click
        Dim CMD As New MySqlCommand

        ' A read-only license type blocks deletion outright.
        If g_TipoLicenza = "SollerixRead" Then

            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)

        Else

            ' Indice 0, from an empty or unsaved card, means there is no stored card to delete.
            If Val(Indice.Text) = 0 Then
                MsgBox("Nessuna scheda di produzione da cancellare!", MsgBoxStyle.Critical)
                Exit Sub
            End If

            If MsgBox("Attenzione, cancellare la scheda di produzione: N° " & NumeroSchedaProduzione.Text & " del " & DataSchedaProduzione.Text & " ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then Exit Sub

            Cursor = Cursors.WaitCursor

            ' The card row, its component rows, its stock movements and, if set, its lot are
            ' removed in one multi-statement command. Movements are matched on both the index and
            ' CodiceSchedaProduzione, so movements with the same index but another document code
            ' are kept.
            g_Comando = "DELETE FROM TabellaSchedaProduzione WHERE indice = " & Val(Indice.Text) & "; "

            g_Comando = g_Comando & "DELETE FROM TabellaAssociataSchedaProduzione WHERE IndiceAssociatoSchedaProduzione = " & Val(Indice.Text) & ";"

            g_Comando = g_Comando & "DELETE from TabellaMovimentiArticoli where IndiceDocumento = " & Val(Indice.Text) & " and CodiceDocumento = '" & ConvertiInStringa(CodiceSchedaProduzione.Text) & "'; "

            ' The lot delete removes every TabellaLotti row with that number, whatever its
            ' article. It is skipped when the lot field is blank or only spaces.
            If Trim(NumeroLotto.Text) <> "" Then
                g_Comando = g_Comando & "DELETE FROM TabellaLotti WHERE NumeroLotto = '" & ConvertiInStringa(NumeroLotto.Text) & "';"
            End If

            CMD.CommandText = g_Comando
            CMD.Connection = ConnessioneDB
            CMD.ExecuteNonQuery()
            CMD.Dispose()

            ' Attachments are on a separate connection, ConnessioneDB_FILE, and are matched by the
            ' card index plus Tipo 'Produzione'.
            g_Comando = "DELETE from TabellaAllegati where IndiceAssociato = " & Val(Indice.Text) & " and Tipo = 'Produzione';"
            CMD.CommandText = g_Comando
            CMD.Connection = ConnessioneDB_FILE
            CMD.ExecuteNonQuery()
            CMD.Dispose()

            ' Runs only when DataTableArticoliDaImpostareComeDaRiallinare already holds rows. The
            ' produced article is appended to them, they are flagged for the card's warehouse,
            ' stock is realigned for that group, and the flags are then cleared, in that order.
            If DataTableArticoliDaImpostareComeDaRiallinare.Rows.Count > 0 Then
                DataTableArticoliDaImpostareComeDaRiallinare.Rows.Add(CodiceArticoloDaProdurre.Text)
                ImpostaArticoliDaRiallineare(CodiceMagazzino.Text)
                RiallineaGiacenzeGruppoArticoli(CodiceMagazzino.Text)
                ImpostaArticoliDaRiallineareComeNonDaRiallineare()
            End If

            ' Refreshes the cached article table in DataSetGenericoDiAppoggio after the stock
            ' changes.
            CaricaDatasetGenericoDiAppoggio("TabellaArticoli")

            Cursor = Cursors.Default
            ' Reached only if every command above succeeded, since an exception from
            ' ExecuteNonQuery leaves the sub before this point.
            SchedaCancellata = True

            If g_DisabilitaLogOperazioni = False Then
                ' The log text uses the number and date before PulisciCampi clears them below.
                ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Cancellazione scheda produzione (n° " & NumeroSchedaProduzione.Text & " del " & DataSchedaProduzione.Text & ")", False)
            End If

            PulisciCampi()
            AggiornaGrigliaComponenti()
            F_PrimoAvvio.AggiornaSituazioneSottoscortaInActivated = True
            F_MsgBox.ShowDialog()

            ' Cleared after PulisciCampi, whose field changes set Modificato through the
            ' TextChanged handlers.
            Modificato = False
            DataRiferimento.Focus()

        End If
    End Sub

    ''' <summary>
    ''' Opens F_Calendario seeded with the current text. The dialog returns its choice in
    ''' g_DataSelezionata, and an empty value leaves the field as it is. On Error Resume Next
    ''' swallows any error in between.
    ''' </summary>
    Private Sub DataSchedaProduzione_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataSchedaProduzione.DoubleClick
        On Error Resume Next
        g_DataSelezionata = DataSchedaProduzione.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then
            DataSchedaProduzione.Text = g_DataSelezionata
        End If
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Normalises the typed text with ConvertiInData. Anything IsDateCris rejects is replaced by
    ''' today's date, so the card date is never left empty.
    ''' </summary>
    Private Sub DataSchedaProduzione_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataSchedaProduzione.LostFocus
        DataSchedaProduzione.Text = ConvertiInData(DataSchedaProduzione.Text)
        If Not IsDateCris(DataSchedaProduzione.Text) Then
            DataSchedaProduzione.Text = Now.Date
        End If
    End Sub
    ''' <summary>
    ''' Same calendar exchange as for the card date, but a chosen date also moves focus to the
    ''' article code.
    ''' </summary>
    Private Sub DataRiferimento_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataRiferimento.DoubleClick
        On Error Resume Next
        g_DataSelezionata = DataRiferimento.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then
            DataRiferimento.Text = g_DataSelezionata
            CodiceArticoloDaProdurre.Focus()
        End If
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Key code 13 is Enter: it moves on to the article code, and marking it handled keeps the
    ''' character out of the text box.
    ''' </summary>
    Private Sub DataRiferimento_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataRiferimento.KeyPress
        Dim Tasto As Short = Asc(e.KeyChar)
        If Tasto = 13 Then
            CodiceArticoloDaProdurre.Focus()
        End If
        e.Handled = Convert.ToInt32(e.KeyChar) = 13
    End Sub
    ''' <summary>
    ''' Unlike the card date, an invalid reference date is cleared rather than set to today, so this
    ''' field may stay empty.
    ''' </summary>
    Private Sub DataRiferimento_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataRiferimento.LostFocus
        DataRiferimento.Text = ConvertiInData(DataRiferimento.Text)
        If Not IsDateCris(DataRiferimento.Text) Then
            DataRiferimento.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Each TextChanged handler below marks the card as modified, and that includes changes made by
    ''' code, not only by typing.
    ''' </summary>
    Private Sub Annotazioni_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Annotazioni.TextChanged
        Modificato = True
    End Sub

    Private Sub NumeroSchedaProduzione_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumeroSchedaProduzione.TextChanged
        Modificato = True
    End Sub

    Private Sub DataSchedaProduzione_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataSchedaProduzione.TextChanged
        Modificato = True
    End Sub

    Private Sub DataRiferimento_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataRiferimento.TextChanged
        Modificato = True
    End Sub

    ''' <summary>
    ''' Rejects an empty code; otherwise the code is resolved through CaricaArticoloDaProdurre and
    ''' focus moves to the quantity. If the code does not resolve, the fields are emptied but focus
    ''' still moves to the quantity.
    ''' </summary>
    Public Sub AggiornaArticoloDaProdurre_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AggiornaArticoloDaProdurre.Click
        If CodiceArticoloDaProdurre.Text = "" Then
            MsgBox("Inserire il codice dell'articolo da produrre!", MsgBoxStyle.Critical)
            CodiceArticoloDaProdurre.Focus()
            Exit Sub
        End If
        CaricaArticoloDaProdurre()
        QuantitaArticoloDaProdurre.Focus()
    End Sub
    Private Sub CodiceArticoloDaProdurre_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceArticoloDaProdurre.TextChanged
        Modificato = True
    End Sub
    ''' <summary>
    ''' Accepts only articles whose Tipologia is ArticoloCompostoProduzione. The text is first tried
    ''' as an article code; if that fails, it is passed through InserisciCodiceSeEsisteCodiceABarre
    ''' and the lookup is repeated on the returned code. If neither lookup gives that type, index,
    ''' code and description are all cleared. Each assignment to CodiceArticoloDaProdurre.Text fires
    ''' its TextChanged handler and sets Modificato.
    ''' </summary>
    Public Sub CaricaArticoloDaProdurre()
        If CodiceArticoloDaProdurre.Text <> "" Then

            If TrovaDatiArticolo(CodiceArticoloDaProdurre.Text, "Tipologia") = "ArticoloCompostoProduzione" Then

                ' The index is read with the text as typed. The code is then replaced by the
                ' stored one, and the description is looked up with that stored code.
                IndiceArticoloDaProdurre.Text = TrovaDatiArticolo(CodiceArticoloDaProdurre.Text, "Indice")
                CodiceArticoloDaProdurre.Text = TrovaDatiArticolo(CodiceArticoloDaProdurre.Text, "Codice")
                DescrizioneArticoloDaProdurre.Text = TrovaDatiArticolo(CodiceArticoloDaProdurre.Text, "Descrizione")

            Else

                CodiceArticoloDaProdurre.Text = InserisciCodiceSeEsisteCodiceABarre(CodiceArticoloDaProdurre.Text)

                If TrovaDatiArticolo(CodiceArticoloDaProdurre.Text, "Tipologia") = "ArticoloCompostoProduzione" Then
                    IndiceArticoloDaProdurre.Text = TrovaDatiArticolo(CodiceArticoloDaProdurre.Text, "Indice")
                    CodiceArticoloDaProdurre.Text = TrovaDatiArticolo(CodiceArticoloDaProdurre.Text, "Codice")
                    DescrizioneArticoloDaProdurre.Text = TrovaDatiArticolo(CodiceArticoloDaProdurre.Text, "Descrizione")
                Else
                    IndiceArticoloDaProdurre.Text = ""
                    CodiceArticoloDaProdurre.Text = ""
                    DescrizioneArticoloDaProdurre.Text = ""
                End If

            End If

        Else

            IndiceArticoloDaProdurre.Text = ""
            CodiceArticoloDaProdurre.Text = ""
            DescrizioneArticoloDaProdurre.Text = ""

        End If
    End Sub

    ''' <summary>
    ''' ASCII 46 is the dot: it is swapped for a comma before the character is inserted, so a typed
    ''' dot enters the quantity with a comma as decimal separator.
    ''' </summary>
    Private Sub QuantitaArticoloDaProdurre_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles QuantitaArticoloDaProdurre.KeyPress
        Dim Tasto As Short = Asc(e.KeyChar)
        If Tasto = 46 Then ' È un punto
            e.KeyChar = ","
        End If
    End Sub
    Private Sub QuantitaArticoloDaProdurre_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles QuantitaArticoloDaProdurre.TextChanged
        Modificato = True
    End Sub

    ''' <summary>
    ''' Rebuilds the components grid from scratch for the card in Indice. It clears the binding and
    ''' columns, loads the rows ordered by Indice, defines the columns by hand and binds the
    ''' DefaultView, then recalculates the production cost and colours unavailable quantities. The
    ''' grid stays hidden until the rebuild ends, so it is never shown half-built.
    ''' </summary>
    Public Sub AggiornaGrigliaComponenti()

        GrigliaComponenti.Visible = False
        GrigliaComponenti.DataSource = Nothing
        GrigliaComponenti.RowCount = 1
        GrigliaComponenti.CurrentCell = Nothing
        GrigliaComponenti.ColumnCount = 0
        GrigliaComponenti.Refresh()
        ' With AutoGenerateColumns off, only the columns defined below appear; other fields from
        ' SELECT * stay in the view but are not shown.
        GrigliaComponenti.AutoGenerateColumns = False
        Dim SelectCommand As String
        ' Val of an empty Indice gives 0, so a new card loads only rows with
        ' IndiceAssociatoSchedaProduzione 0, if any exist.
        SelectCommand = "Select * From TabellaAssociataSchedaProduzione WHERE IndiceAssociatoSchedaProduzione = " & Val(Indice.Text) & " ORDER BY Indice "


        Try

            Dim DataSet As New DataSet
            Dim MyDataAdapter = New MySqlDataAdapter(SelectCommand, ConnessioneDB)
            MyDataAdapter.Fill(DataSet, "TabellaAssociataSchedaProduzione")

            Dim IndiceColumn As New DataGridViewTextBoxColumn
            IndiceColumn.DataPropertyName = "Indice"
            IndiceColumn.HeaderText = "Indice"
            IndiceColumn.Name = "Indice"
            IndiceColumn.Width = 50

            Dim IndiceSchedaProduzione As New DataGridViewTextBoxColumn
            IndiceSchedaProduzione.DataPropertyName = "IndiceAssociatoSchedaProduzione"
            IndiceSchedaProduzione.HeaderText = "IndiceAssociatoSchedaProduzione"
            IndiceSchedaProduzione.Name = "IndiceAssociatoSchedaProduzione"
            IndiceSchedaProduzione.Width = 50

            Dim IndiceArticolo As New DataGridViewTextBoxColumn
            IndiceArticolo.DataPropertyName = "IndiceArticolo"
            IndiceArticolo.HeaderText = "IndiceArticolo"
            IndiceArticolo.Name = "IndiceArticolo"
            IndiceArticolo.Width = 50


            Dim CodiceArticolo As New DataGridViewTextBoxColumn
            CodiceArticolo.DataPropertyName = "CodiceArticolo"
            CodiceArticolo.HeaderText = "Codice"
            CodiceArticolo.Name = "CodiceArticolo"
            CodiceArticolo.Width = 120

            Dim DescrizioneArticolo As New DataGridViewTextBoxColumn
            DescrizioneArticolo.DataPropertyName = "DescrizioneArticolo"
            DescrizioneArticolo.HeaderText = "Descrizione"
            DescrizioneArticolo.Name = "DescrizioneArticolo"
            DescrizioneArticolo.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            Dim UMArticoloColumn As New DataGridViewTextBoxColumn
            UMArticoloColumn.DataPropertyName = "UMArticolo"
            UMArticoloColumn.HeaderText = "UM"
            UMArticoloColumn.Name = "UMArticolo"
            UMArticoloColumn.Width = 40

            Dim QuantitaArticoloColumn As New DataGridViewTextBoxColumn
            QuantitaArticoloColumn.DataPropertyName = "QuantitaArticolo"
            QuantitaArticoloColumn.HeaderText = "Q.tà"
            QuantitaArticoloColumn.Name = "QuantitaArticolo"
            QuantitaArticoloColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            QuantitaArticoloColumn.DefaultCellStyle.BackColor = Color.WhiteSmoke
            QuantitaArticoloColumn.DefaultCellStyle.SelectionBackColor = Color.WhiteSmoke
            QuantitaArticoloColumn.DefaultCellStyle.Format = g_FormatoQta
            QuantitaArticoloColumn.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
            QuantitaArticoloColumn.Width = 60

            Dim TotaleQuantitaArticoloColumn As New DataGridViewTextBoxColumn
            TotaleQuantitaArticoloColumn.DataPropertyName = "TotaleQuantitaArticolo"
            TotaleQuantitaArticoloColumn.HeaderText = "Tot. Q.tà"
            TotaleQuantitaArticoloColumn.Name = "TotaleQuantitaArticolo"
            TotaleQuantitaArticoloColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            TotaleQuantitaArticoloColumn.DefaultCellStyle.BackColor = Color.WhiteSmoke
            TotaleQuantitaArticoloColumn.DefaultCellStyle.SelectionBackColor = Color.WhiteSmoke
            TotaleQuantitaArticoloColumn.DefaultCellStyle.Format = g_FormatoQta
            TotaleQuantitaArticoloColumn.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
            TotaleQuantitaArticoloColumn.Width = 60

            Dim PrezzoAcquistoArticolo As New DataGridViewTextBoxColumn
            PrezzoAcquistoArticolo.DataPropertyName = "PrezzoAcquistoArticolo"
            PrezzoAcquistoArticolo.HeaderText = "Prezzo Acq."
            PrezzoAcquistoArticolo.Name = "PrezzoAcquistoArticolo"
            PrezzoAcquistoArticolo.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            PrezzoAcquistoArticolo.DefaultCellStyle.Format = g_FormatoNumeri & " €"
            PrezzoAcquistoArticolo.DefaultCellStyle.BackColor = NumeroSchedaProduzione.BackColor
            PrezzoAcquistoArticolo.DefaultCellStyle.SelectionBackColor = NumeroSchedaProduzione.BackColor
            PrezzoAcquistoArticolo.Width = 90

            Dim PrezzoArticolo As New DataGridViewTextBoxColumn
            PrezzoArticolo.DataPropertyName = "PrezzoArticolo"
            PrezzoArticolo.HeaderText = "Prezzo"
            PrezzoArticolo.Name = "PrezzoArticolo"
            PrezzoArticolo.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            PrezzoArticolo.DefaultCellStyle.Format = g_FormatoNumeri & " €"
            PrezzoArticolo.DefaultCellStyle.BackColor = NumeroSchedaProduzione.BackColor
            PrezzoArticolo.DefaultCellStyle.SelectionBackColor = NumeroSchedaProduzione.BackColor
            PrezzoArticolo.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
            PrezzoArticolo.Width = 90

            Dim CodiceIvaArticolo As New DataGridViewTextBoxColumn
            CodiceIvaArticolo.DataPropertyName = "CodiceIvaArticolo"
            CodiceIvaArticolo.HeaderText = "C.I."
            CodiceIvaArticolo.Name = "CodiceIvaArticolo"
            CodiceIvaArticolo.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            CodiceIvaArticolo.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
            CodiceIvaArticolo.Width = 40

            Dim GiacenzaArticolo As New DataGridViewTextBoxColumn
            GiacenzaArticolo.DataPropertyName = "Giacenza"
            If g_GestioneImpegnato Then
                GiacenzaArticolo.HeaderText = "Dispon."
            Else
                GiacenzaArticolo.HeaderText = "Giacenza"
            End If
            GiacenzaArticolo.Name = "Giacenza"
            GiacenzaArticolo.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            GiacenzaArticolo.DefaultCellStyle.Format = g_FormatoQta
            GiacenzaArticolo.DefaultCellStyle.BackColor = Color.WhiteSmoke
            GiacenzaArticolo.DefaultCellStyle.ForeColor = Color.Gray
            GiacenzaArticolo.DefaultCellStyle.SelectionBackColor = Color.WhiteSmoke
            GiacenzaArticolo.DefaultCellStyle.SelectionForeColor = Color.Gray
            GiacenzaArticolo.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
            GiacenzaArticolo.Width = 70

            ' This local NumeroLotto hides the form's NumeroLotto text box inside the Try block;
            ' here it is the grid column bound to NumeroLottoOK.
            Dim NumeroLotto As New DataGridViewTextBoxColumn
            NumeroLotto.DataPropertyName = "NumeroLottoOK"
            NumeroLotto.HeaderText = "Lotto"
            NumeroLotto.Name = "NumeroLottoOK"
            NumeroLotto.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            NumeroLotto.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
            NumeroLotto.Width = 70

            Dim ScadenzaLotto As New DataGridViewTextBoxColumn
            ScadenzaLotto.DataPropertyName = "ScadenzaLottoOK"
            ScadenzaLotto.HeaderText = "Data"
            ScadenzaLotto.Name = "ScadenzaLottoOK"
            ScadenzaLotto.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ScadenzaLotto.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
            ScadenzaLotto.Width = 70

            ' Both button columns are unbound and show fixed captions through
            ' UseColumnTextForButtonValue. Their Name is empty, so they can only be reached by
            ' index, 14 and 15.
            Dim Bottone As New DataGridViewButtonColumn
            Bottone.Text = "« Ins."
            Bottone.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
            Bottone.DataPropertyName = ""
            Bottone.UseColumnTextForButtonValue = True
            Bottone.HeaderText = ""
            Bottone.Name = ""
            Bottone.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Bottone.Width = 50

            Dim CancellaRiga As New DataGridViewButtonColumn
            CancellaRiga.Text = "Canc."
            CancellaRiga.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
            CancellaRiga.DataPropertyName = ""
            CancellaRiga.UseColumnTextForButtonValue = True
            CancellaRiga.HeaderText = ""
            CancellaRiga.Name = ""
            CancellaRiga.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            CancellaRiga.Width = 45

            Dim ArticoloNonMovimentaMagazzinoColumn As New DataGridViewTextBoxColumn
            ArticoloNonMovimentaMagazzinoColumn.DataPropertyName = "ArticoloNonMovimentaMagazzino"
            ArticoloNonMovimentaMagazzinoColumn.HeaderText = "ArticoloNonMovimentaMagazzino"
            ArticoloNonMovimentaMagazzinoColumn.Name = "ArticoloNonMovimentaMagazzino"
            ArticoloNonMovimentaMagazzinoColumn.Width = 100

            ' The insertion positions fix the column indexes used below: 0 to 2, 10 and 16 are
            ' hidden bookkeeping columns, and 12 to 15 are the lot, date and button columns.
            GrigliaComponenti.Columns.Insert(0, IndiceColumn)
            GrigliaComponenti.Columns.Insert(1, IndiceSchedaProduzione)
            GrigliaComponenti.Columns.Insert(2, IndiceArticolo)
            GrigliaComponenti.Columns.Insert(3, CodiceArticolo)
            GrigliaComponenti.Columns.Insert(4, DescrizioneArticolo)
            GrigliaComponenti.Columns.Insert(5, UMArticoloColumn)
            GrigliaComponenti.Columns.Insert(6, QuantitaArticoloColumn)
            GrigliaComponenti.Columns.Insert(7, TotaleQuantitaArticoloColumn)
            GrigliaComponenti.Columns.Insert(8, PrezzoAcquistoArticolo)
            GrigliaComponenti.Columns.Insert(9, PrezzoArticolo)
            GrigliaComponenti.Columns.Insert(10, CodiceIvaArticolo)
            GrigliaComponenti.Columns.Insert(11, GiacenzaArticolo)
            GrigliaComponenti.Columns.Insert(12, NumeroLotto)
            GrigliaComponenti.Columns.Insert(13, ScadenzaLotto)
            GrigliaComponenti.Columns.Insert(14, Bottone)
            GrigliaComponenti.Columns.Insert(15, CancellaRiga)
            GrigliaComponenti.Columns.Insert(16, ArticoloNonMovimentaMagazzinoColumn)

            GrigliaComponenti.Columns(0).Visible = False
            GrigliaComponenti.Columns(1).Visible = False
            GrigliaComponenti.Columns(2).Visible = False
            GrigliaComponenti.Columns(10).Visible = False
            GrigliaComponenti.Columns(16).Visible = False

            ' Without the lot group box, the lot, date and both button columns are hidden, and the
            ' description column gets a width of 475.
            If Not GroupBoxLotto.Visible Then
                GrigliaComponenti.Columns(12).Visible = False
                GrigliaComponenti.Columns(13).Visible = False
                GrigliaComponenti.Columns(14).Visible = False
                GrigliaComponenti.Columns(15).Visible = False
                DescrizioneArticolo.Width = 475
            End If

            ' Binding happens after the columns exist, so each DataPropertyName maps onto its
            ' field.
            GrigliaComponenti.DataSource = DataSet.Tables("TabellaAssociataSchedaProduzione").DefaultView

        Catch ex As Exception
            ' A load or binding error is only shown in a message. The code after the Try still
            ' runs, making the grid visible and recalculating the cost on whatever the grid holds.
            MessageBox.Show(ex.Message)
        Finally

        End Try


        ' Sorting is turned off on every column, which keeps the rows in the Indice order of the
        ' query.
        For i As Integer = 0 To GrigliaComponenti.ColumnCount - 1
            GrigliaComponenti.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        GrigliaComponenti.Visible = True
        ' The cost is formatted to g_DecimaliValuta decimals and followed by the € sign.
        CostoProduzione.Text = FormatNumber(CalcolaCostoProduzioneArticolo(), g_DecimaliValuta) & " €"

        ColoraQuantitaArticoliNonDisponibili()

        GrigliaComponenti.ClearSelection()


    End Sub

    ''' <summary>
    ''' Clearing the selection after a content click, such as on a button cell, leaves no row
    ''' highlighted.
    ''' </summary>
    Private Sub GrigliaComponenti_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GrigliaComponenti.CellContentClick
        GrigliaComponenti.ClearSelection()
    End Sub


End Class
