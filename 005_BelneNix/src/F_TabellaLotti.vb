''' <summary>
''' Lists stock lots joined with their articles, shows every movement of the chosen lot with its
''' stock balance, and lets the user delete a lot or print the movements of all listed lots.
''' AggiornaGriglia builds a filtered query and fills Griglia with hand-made columns at fixed
''' positions, and every other handler reads cells by those positions. Selecting a row copies its
''' cells into the edit fields and calls AggiornaGrigliaMovimentiLottiTemp. That method loads the
''' raw movements of the lot in NumeroLotto into GrigliaMovimentiLottoTemp, then
''' CompilaGrigliaMovimentiLotto rebuilds GrigliaMovimentiLotto from it by column index, so the
''' temporary grid must be filled first. NoGrigliaClick and RicompilaInActivated are flags shared
''' between handlers to suppress or defer those refreshes.
''' </summary>
Public Class F_TabellaLotti

    ''' <summary>
    ''' Set True by CercaLotto around its own row selection and after a delete from the image
    ''' column, and reset to False on every MouseDown; while True, Griglia_Click only clears the
    ''' selection and skips filling the fields.
    ''' </summary>
    Dim NoGrigliaClick As Boolean    'booleana temporanea utilizzata per non aprire i documenti se clicco col tasto destro del mouse

    ''' <summary>
    ''' Set just before F_SchedaProduzione or F_Documenti is opened from the movements grid; the
    ''' Activated handler consumes it once and clears it.
    ''' </summary>
    Dim RicompilaInActivated As Boolean 'se son in documenti e faccio un doppio click per aprilo poi ritorna qui occorre ridimensionare le griglie



    ''' <summary>
    ''' Requeries the lot movements only when returning from an opened document or production sheet,
    ''' so that ordinary focus switches do not hit the database; the flag is cleared so the reload
    ''' happens once.
    ''' </summary>
    Private Sub F_TabellaLotti_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If RicompilaInActivated = True Then
            AggiornaGrigliaMovimentiLottiTemp()
            RicompilaInActivated = False
        End If
    End Sub


    Private Sub F_TabellaLotti_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Errors are ignored so that neither closing the preview nor saving the preference can
        ' stop this form from closing.
        On Error Resume Next

        ' The print preview opened by Stampa_Click is closed together with this form.
        F_AnteprimaDiStampa.Close()

        ' Boolean.GetHashCode returns 1 for True and 0 for False, so the sort choice is stored as
        ' an integer that Load reads back under the same key.
        ScriviVarInteger("F_TabellaLotti_OrdinamentoDecrescente", OrdinamentoDecrescente.Checked.GetHashCode)

        On Error GoTo 0
    End Sub




    Private Sub F_TabellaLotti_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Called before any grid on the form is styled or filled.
        GriglieModificateSoloDaCodice(Me)


        If g_IconaFormImposta = True Then Me.Icon = g_IconaForm
        Me.Text = "BelneNix    -    Tabella Lotti"


        '*************************************************************
        '
        '   Cambio il font delle Griglie
        '
        '*************************************************************
        Griglia.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        ' All three grids get the same Arial 9 black default style; columns rebuilt later inherit
        ' it because only the columns, not the grid style, are recreated.
        Griglia.DefaultCellStyle.ForeColor = Color.Black

        GrigliaMovimentiLotto.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaMovimentiLotto.DefaultCellStyle.ForeColor = Color.Black

        GrigliaMovimentiLottoTemp.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaMovimentiLottoTemp.DefaultCellStyle.ForeColor = Color.Black


        '*************************************************************
        '
        '   Ordine decrescente
        '
        '*************************************************************
        OrdinamentoDecrescente.Checked = Converti10(LeggiVarInteger("F_TabellaLotti_OrdinamentoDecrescente"))


        '*************************************************************
        '
        '   Visualizza in scadenza e scaduti
        '
        '*************************************************************
        Label3.Text = "tra il " & FormatDateTime(Now.Date, DateFormat.ShortDate) & " e il " & DateAdd(DateInterval.Day, 7, DateValue(CStr(Now.Date)))

        ' Runs after the sort checkbox has been restored from the saved setting, so the first load
        ' already uses the saved order.
        AggiornaGriglia()

    End Sub


    Private Sub Chiudi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chiudi.Click

        ' Closing raises FormClosing, which closes the preview and saves the sort preference.
        Me.Close()

    End Sub




    ''' <summary>
    ''' Resets the selected lot: clears the edit fields and labels, drops the grid selection and
    ''' reloads the movements, which come back empty because NumeroLotto is now blank.
    ''' </summary>
    Sub PulisciCampi()

        On Error Resume Next

        ' Clearing this box raises IndiceSelezione_TextChanged, where Val of an empty string is 0,
        ' so the grid selection is cleared there as well.
        IndiceSelezione.Text = ""
        NumeroLotto.Text = ""
        ScadenzaLotto.Text = ""


        Attivo.Checked = True

        Griglia.ClearSelection()
        ' LabelGiacenzaLotto must be cleared here because CompilaGrigliaMovimentiLotto writes it
        ' only when the lot has at least one movement.
        LabelLotto.Text = ""
        LabelGiacenzaLotto.Text = ""

        ' With NumeroLotto empty the movements query matches no row, because it requires
        ' NumeroLotto <> '', so both movement grids end up with headers only.
        AggiornaGrigliaMovimentiLottiTemp()

        NumeroLotto.Focus()

        On Error GoTo 0

    End Sub


    ''' <summary>
    ''' Rebuilds Griglia from scratch on every call: it clears binding and columns, composes the SQL
    ''' from the search fields, quick filters and sort checkbox, and inserts seven columns at fixed
    ''' indexes. Indexes 0 to 6 (lot index, article code, description, lot number, expiry, active,
    ''' delete image) are read by position in Griglia_Click, CercaLotto, TrovaRowSelezionata and
    ''' Stampa_Click, so their order must not change.
    ''' </summary>
    Sub AggiornaGriglia()

        ' Non visualizzo le righe

        Griglia.Visible = False

        ' Lo svuotamento e reimpostazione delle proprietà della griglia è 
        ' eseguita ad ogni riempimento dei dati nella griglia per evitare
        ' inconvenienti dovuti al come vengono gestite le proprietà della 
        ' griglia.

        ' Svuota la sorgente dati
        Griglia.DataSource = Nothing

        ' Svuota le colonne e righe della griglia
        Griglia.RowCount = 1
        Griglia.CurrentCell = Nothing
        Griglia.ColumnCount = 0

        ' Rende immediatamente effettive le modifiche
        Griglia.Refresh()

        ' Impedisce la formattazione automatica delle colonne
        Griglia.AutoGenerateColumns = False

        Dim sSQL As String
        ' The Indice > 0 condition gives the query a WHERE clause, so each optional filter below
        ' can simply be appended starting with " and".
        sSQL = "Select * From TabellaLotti INNER JOIN TabellaArticoli ON TabellaArticoli.Codice = TabellaLotti.CodiceArticoloAssociato Where TabellaLotti.Indice > 0"

        If Trim(NumeroLottoRic.Text) <> "" Then
            ' Only the placeholder is added here; the value is bound below under the same Trim
            ' test, which keeps placeholder and parameter in step.
            sSQL = sSQL & " and NumeroLotto = @NumeroLottoRic "
        End If

        ' The expiry filter is an exact match; DateValue normalises the typed text before
        ' ConvertiInDataPerDBMySQL formats it for the query literal.
        If IsDateCris(ScadenzaLottoRic.Text) = True Then
            sSQL = sSQL & " and ScadenzaLotto = '" & ConvertiInDataPerDBMySQL(CStr(DateValue(ScadenzaLottoRic.Text))) & "' "
        End If


        If InScadenza.Checked = True Then
            ' The window runs from today to today plus seven days with both ends included: if
            ' today is day D, lots expiring on D through D+7 are listed, the same range Load
            ' writes into Label3.
            sSQL = sSQL & " and ScadenzaLotto <= '" & ConvertiInDataPerDBMySQL(CStr(DateValue(CStr(DateAdd(DateInterval.Day, 7, DateValue(CStr(Now.Date))))))) & "' and  ScadenzaLotto >= '" & ConvertiInDataPerDBMySQL(CStr(DateValue(CStr(Now.Date)))) & "'"
        End If


        ' Strictly before today, so a lot expiring today is listed under InScadenza but not under
        ' Scaduti. The two CheckedChanged handlers uncheck each other, so the UI applies at most
        ' one of these two ranges.
        If Scaduti.Checked = True Then
            sSQL = sSQL & " and ScadenzaLotto < '" & ConvertiInDataPerDBMySQL(CStr(DateValue(CStr(Now.Date)))) & "' "
        End If


        ' Both keys are reversed together: expiry first, then lot number for lots sharing the same
        ' expiry.
        If OrdinamentoDecrescente.Checked = True Then
            sSQL = sSQL & " ORDER BY ScadenzaLotto DESC, NumeroLotto DESC"
        Else
            sSQL = sSQL & " ORDER BY ScadenzaLotto, NumeroLotto "
        End If

        Try
            ' dichiara variabile di tipo DataSet
            Dim ds As DataSet
            ds = New DataSet
            ' crea l'oggetto DataAdapter 
            Dim cmd As New MySql.Data.MySqlClient.MySqlCommand(sSQL, ConnessioneDB)
            If Trim(NumeroLottoRic.Text) <> "" Then
                ' Bound untrimmed, unlike the trimmed lot value used for the movements query.
                cmd.Parameters.AddWithValue("@NumeroLottoRic", NumeroLottoRic.Text)
            End If
            Dim da As New MySql.Data.MySqlClient.MySqlDataAdapter(cmd)
            ' riempie il dataset
            da.Fill(ds, "TabellaLotti")


            'Creazione delle colonne della griglia 

            Dim ColonnaIndice As New DataGridViewTextBoxColumn()
            ' Select * names the lot's Indice (the first of the join) Indice, the article's Indice1
            ColonnaIndice.DataPropertyName = "Indice"
            ColonnaIndice.HeaderText = "Indice"
            ' The column name differs from its data property; other code reaches this column by
            ' index 0, not by name.
            ColonnaIndice.Name = "TabellaLotti.Indice"

            Dim algn As Integer

            ' Added to widths taken from the NumeroLotto, ScadenzaLotto and Attivo edit controls,
            ' so each grid column is one pixel wider than its matching control.
            algn = 1
            Dim ColonnaCodice As New DataGridViewTextBoxColumn()
            ColonnaCodice.DataPropertyName = "Codice"
            ColonnaCodice.HeaderText = "Codice"
            ColonnaCodice.Name = "Codice"

            Dim ColonnaDescrizione As New DataGridViewTextBoxColumn()
            ColonnaDescrizione.DataPropertyName = "Descrizione255"
            ColonnaDescrizione.HeaderText = "Descrizione255"
            ColonnaDescrizione.Name = "Descrizione255"

            Dim ColonnaNumeroLotto As New DataGridViewTextBoxColumn()
            ColonnaNumeroLotto.DataPropertyName = "NumeroLotto"
            ColonnaNumeroLotto.HeaderText = "Lotto"
            ColonnaNumeroLotto.Name = "NumeroLotto"
            ColonnaNumeroLotto.DefaultCellStyle.BackColor = Color.WhiteSmoke
            ColonnaNumeroLotto.Width = NumeroLotto.Width + algn

            Dim ColonnaScadenzaLotto As New DataGridViewTextBoxColumn()
            ColonnaScadenzaLotto.DataPropertyName = "ScadenzaLotto"
            ColonnaScadenzaLotto.HeaderText = "Scadenza"
            ColonnaScadenzaLotto.Name = "ScadenzaLotto"
            ColonnaScadenzaLotto.Width = ScadenzaLotto.Width + algn

            Dim ColonnaAttivo As New DataGridViewCheckBoxColumn()
            ColonnaAttivo.DataPropertyName = "Attivo"
            ColonnaAttivo.HeaderText = "Attivo"
            ColonnaAttivo.Name = "Attivo"
            ColonnaAttivo.DefaultCellStyle.BackColor = Color.LightYellow
            ' The active column gets 9 extra pixels and Fill mode, so it absorbs whatever width
            ' the fixed columns leave.
            ColonnaAttivo.Width = Attivo.Width + algn + 9
            ColonnaAttivo.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            Dim ColonnaImmagine As New DataGridViewImageColumn()
            ' Unbound image column showing the same picture on every row; a click on it (index 6)
            ' makes Griglia_Click delete the lot.
            ColonnaImmagine.Image = PulsantePerImmagine.Image
            ColonnaImmagine.DataPropertyName = ""
            ColonnaImmagine.HeaderText = ""
            ColonnaImmagine.Name = ""
            ColonnaImmagine.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ColonnaImmagine.Width = 55


            ' aggiunge la colonna DataGridView
            Griglia.Columns.Insert(0, ColonnaIndice)
            ' Explicit insert indexes fix the positions read by the handlers; binding to
            ' DefaultView afterwards fills these columns by DataPropertyName because
            ' AutoGenerateColumns was turned off.
            Griglia.Columns.Insert(1, ColonnaCodice)
            Griglia.Columns.Insert(2, ColonnaDescrizione)
            Griglia.Columns.Insert(3, ColonnaNumeroLotto)
            Griglia.Columns.Insert(4, ColonnaScadenzaLotto)
            Griglia.Columns.Insert(5, ColonnaAttivo)
            Griglia.Columns.Insert(6, ColonnaImmagine)

            ' assegnamento di DataSource
            Griglia.DataSource = ds.Tables("TabellaLotti").DefaultView

        Catch ex As Exception
            ' Query or binding failures are reported only through the exception message.
            MessageBox.Show(ex.Message)

        Finally

        End Try

        'ColonnaIndice
        Griglia.Columns(0).Visible = False
        ' Code and description stay hidden but are still read from cells 1 and 2 to build
        ' LabelLotto.
        Griglia.Columns(1).Visible = False
        Griglia.Columns(2).Visible = False

        'Disabilita all'utente la possibilità di cambiare l'ordine delle 


        For i As Integer = 0 To Griglia.ColumnCount - 1

            ' Sorting is disabled so the row order always matches the ORDER BY chosen above; a
            ' header click instead clears the fields through Griglia_ColumnHeaderMouseClick.
            Griglia.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable

        Next

        'Immagine Fattura
        If Griglia.RowCount <= 26 Then
            ' The image column width depends on the row count: with up to 26 rows it is 88, so for
            ' example 30 rows give 70.
            Griglia.Columns(6).Width = 88
        Else
            Griglia.Columns(6).Width = 70
        End If

        ' Visualizza le righe
        Griglia.Visible = True

        ' Leaves no row selected after a reload; the resulting SelectionChanged clears the fields
        ' unless SelezioneInSpostamento(Griglia) returns True.
        Griglia.ClearSelection()


    End Sub


    ''' <summary>
    ''' Loads every movement of the lot in NumeroLotto, newest reference date first, into
    ''' GrigliaMovimentiLottoTemp with 19 columns at fixed indexes, then hands over to
    ''' CompilaGrigliaMovimentiLotto, which reads indexes 0 to 5, 8, 15 and 16.
    ''' </summary>
    Sub AggiornaGrigliaMovimentiLottiTemp()

        ' Svuota la sorgente dati
        GrigliaMovimentiLottoTemp.DataSource = Nothing

        ' Svuota le colonne e righe della griglia
        GrigliaMovimentiLottoTemp.RowCount = 1
        GrigliaMovimentiLottoTemp.CurrentCell = Nothing
        GrigliaMovimentiLottoTemp.ColumnCount = 0

        ' Rende immediatamente effettive le modifiche
        GrigliaMovimentiLottoTemp.Refresh()

        ' Impedisce la formattazione automatica delle colonne
        GrigliaMovimentiLottoTemp.AutoGenerateColumns = False

        Dim sSQL As String

        ' The NumeroLotto <> '' condition makes a blank lot number return no rows instead of every
        ' movement that has no lot.
        sSQL = "Select * From TabellaMovimentiArticoli Where NumeroLotto <> '' and NumeroLotto = @NumeroLotto ORDER BY DataRiferimentoMovimentoArticoli DESC "

        Try
            ' dichiara variabile di tipo DataSet
            Dim ds As DataSet
            ds = New DataSet
            ' crea l'oggetto DataAdapter 
            Dim cmd As New MySql.Data.MySqlClient.MySqlCommand(sSQL, ConnessioneDB)
            ' The lot number is trimmed, so spaces around the value in the edit box do not prevent
            ' a match.
            cmd.Parameters.AddWithValue("@NumeroLotto", Trim(NumeroLotto.Text))
            Dim da As New MySql.Data.MySqlClient.MySqlDataAdapter(cmd)
            ' riempie il dataset
            da.Fill(ds, "TabellaMovimentiArticoli")


            'Creazione delle colonne della griglia 

            Dim algn As Integer
            algn = 1

            Dim ColonnaIndiceDocumento As New DataGridViewTextBoxColumn()
            ColonnaIndiceDocumento.DataPropertyName = "IndiceDocumento"
            ColonnaIndiceDocumento.HeaderText = "IndiceDocumento"
            ColonnaIndiceDocumento.Name = "IndiceDocumento"

            Dim ColonnaCodiceDocumento As New DataGridViewTextBoxColumn()
            ColonnaCodiceDocumento.DataPropertyName = "CodiceDocumento"
            ColonnaCodiceDocumento.HeaderText = "CodiceDocumento"
            ColonnaCodiceDocumento.Name = "CodiceDocumento"

            Dim ColonnaTipoDocumento As New DataGridViewTextBoxColumn()
            ColonnaTipoDocumento.DataPropertyName = "TipoDocumento"
            ColonnaTipoDocumento.HeaderText = "TipoDocumento"
            ColonnaTipoDocumento.Name = "TipoDocumento"

            Dim ColonnaNumeroDocumento As New DataGridViewTextBoxColumn()
            ColonnaNumeroDocumento.DataPropertyName = "NumeroDocumento"
            ColonnaNumeroDocumento.HeaderText = "NumeroDocumento"
            ColonnaNumeroDocumento.Name = "NumeroDocumento"

            Dim ColonnaSerieDocumento As New DataGridViewTextBoxColumn()
            ColonnaSerieDocumento.DataPropertyName = "SerieDocumento"
            ColonnaSerieDocumento.HeaderText = "SerieDocumento"
            ColonnaSerieDocumento.Name = "SerieDocumento"

            Dim ColonnaDataDocumento As New DataGridViewTextBoxColumn()
            ColonnaDataDocumento.DataPropertyName = "DataDocumento"
            ColonnaDataDocumento.HeaderText = "DataDocumento"
            ColonnaDataDocumento.Name = "DataDocumento"

            Dim ColonnaIndiceAnagrafica As New DataGridViewTextBoxColumn()
            ColonnaIndiceAnagrafica.DataPropertyName = "IndiceAnagrafica"
            ColonnaIndiceAnagrafica.HeaderText = "IndiceAnagrafica"
            ColonnaIndiceAnagrafica.Name = "IndiceAnagrafica"

            Dim ColonnaCodiceAnagrafica As New DataGridViewTextBoxColumn()
            ColonnaCodiceAnagrafica.DataPropertyName = "CodiceAnagrafica"
            ColonnaCodiceAnagrafica.HeaderText = "CodiceAnagrafica"
            ColonnaCodiceAnagrafica.Name = "CodiceAnagrafica"

            Dim ColonnaRagioneSociale As New DataGridViewTextBoxColumn()
            ColonnaRagioneSociale.DataPropertyName = "RagioneSociale"
            ColonnaRagioneSociale.HeaderText = "RagioneSociale"
            ColonnaRagioneSociale.Name = "RagioneSociale"

            Dim ColonnaCodice As New DataGridViewTextBoxColumn()
            ColonnaCodice.DataPropertyName = "Codice"
            ColonnaCodice.HeaderText = "Codice"
            ColonnaCodice.Name = "Codice"

            Dim ColonnaDescrizione As New DataGridViewTextBoxColumn()
            ColonnaDescrizione.DataPropertyName = "Descrizione"
            ColonnaDescrizione.HeaderText = "Descrizione"
            ColonnaDescrizione.Name = "Descrizione"

            Dim ColonnaUM As New DataGridViewTextBoxColumn()
            ColonnaUM.DataPropertyName = "UM"
            ColonnaUM.HeaderText = "UM"
            ColonnaUM.Name = "UM"

            Dim ColonnaQta As New DataGridViewTextBoxColumn()
            ColonnaQta.DataPropertyName = "Qta"
            ColonnaQta.HeaderText = "Qta"
            ColonnaQta.Name = "Qta"

            Dim ColonnaPrezzoUnitario As New DataGridViewTextBoxColumn()
            ColonnaPrezzoUnitario.DataPropertyName = "PrezzoUnitario"
            ColonnaPrezzoUnitario.HeaderText = "PrezzoUnitario"
            ColonnaPrezzoUnitario.Name = "PrezzoUnitario"

            Dim ColonnaPrezzoTotale As New DataGridViewTextBoxColumn()
            ColonnaPrezzoTotale.DataPropertyName = "PrezzoTotale"
            ColonnaPrezzoTotale.HeaderText = "PrezzoTotale"
            ColonnaPrezzoTotale.Name = "PrezzoTotale"

            Dim ColonnaScarica As New DataGridViewTextBoxColumn()
            ColonnaScarica.DataPropertyName = "Scarica"
            ColonnaScarica.HeaderText = "Scarica"
            ColonnaScarica.Name = "Scarica"

            Dim ColonnaCarica As New DataGridViewTextBoxColumn()
            ColonnaCarica.DataPropertyName = "Carica"
            ColonnaCarica.HeaderText = "Carica"
            ColonnaCarica.Name = "Carica"

            Dim ColonnaDataRiferimentoMovimentoArticoli As New DataGridViewTextBoxColumn()
            ColonnaDataRiferimentoMovimentoArticoli.DataPropertyName = "DataRiferimentoMovimentoArticoli"
            ColonnaDataRiferimentoMovimentoArticoli.HeaderText = "DataRiferimentoMovimentoArticoli"
            ColonnaDataRiferimentoMovimentoArticoli.Name = "DataRiferimentoMovimentoArticoli"

            Dim ColonnaCodiceMagazzino As New DataGridViewTextBoxColumn()
            ColonnaCodiceMagazzino.DataPropertyName = "CodiceMagazzino"
            ColonnaCodiceMagazzino.HeaderText = "CodiceMagazzino"
            ColonnaCodiceMagazzino.Name = "CodiceMagazzino"

            ' aggiunge le colonne alla griglia
            GrigliaMovimentiLottoTemp.Columns.Insert(0, ColonnaIndiceDocumento)
            ' Positions here are what CompilaGrigliaMovimentiLotto reads: 0 document index, 1 to 5
            ' the reference parts, 8 company name, 15 unloaded quantity and 16 loaded quantity.
            GrigliaMovimentiLottoTemp.Columns.Insert(1, ColonnaCodiceDocumento)
            GrigliaMovimentiLottoTemp.Columns.Insert(2, ColonnaTipoDocumento)
            GrigliaMovimentiLottoTemp.Columns.Insert(3, ColonnaNumeroDocumento)
            GrigliaMovimentiLottoTemp.Columns.Insert(4, ColonnaSerieDocumento)
            GrigliaMovimentiLottoTemp.Columns.Insert(5, ColonnaDataDocumento)
            GrigliaMovimentiLottoTemp.Columns.Insert(6, ColonnaIndiceAnagrafica)
            GrigliaMovimentiLottoTemp.Columns.Insert(7, ColonnaCodiceAnagrafica)
            GrigliaMovimentiLottoTemp.Columns.Insert(8, ColonnaRagioneSociale)
            GrigliaMovimentiLottoTemp.Columns.Insert(9, ColonnaCodice)
            GrigliaMovimentiLottoTemp.Columns.Insert(10, ColonnaDescrizione)
            GrigliaMovimentiLottoTemp.Columns.Insert(11, ColonnaUM)
            GrigliaMovimentiLottoTemp.Columns.Insert(12, ColonnaQta)
            GrigliaMovimentiLottoTemp.Columns.Insert(13, ColonnaPrezzoUnitario)
            GrigliaMovimentiLottoTemp.Columns.Insert(14, ColonnaPrezzoTotale)
            GrigliaMovimentiLottoTemp.Columns.Insert(15, ColonnaScarica)
            GrigliaMovimentiLottoTemp.Columns.Insert(16, ColonnaCarica)
            GrigliaMovimentiLottoTemp.Columns.Insert(17, ColonnaDataRiferimentoMovimentoArticoli)
            GrigliaMovimentiLottoTemp.Columns.Insert(18, ColonnaCodiceMagazzino)


            ' assegnamento di DataSource
            GrigliaMovimentiLottoTemp.DataSource = ds.Tables("TabellaMovimentiArticoli").DefaultView

        Catch ex As Exception
            MessageBox.Show(ex.Message)

        Finally

        End Try

        ' Called outside the Try, so the visible grid is rebuilt from whatever the temporary grid
        ' holds even when the query failed.
        CompilaGrigliaMovimentiLotto()

        GrigliaMovimentiLottoTemp.ClearSelection()

    End Sub


    ''' <summary>
    ''' Rebuilds GrigliaMovimentiLotto as an unbound grid, one row per row of
    ''' GrigliaMovimentiLottoTemp, with an open button, hidden document index, reference text,
    ''' company name and the two quantities, and writes the lot balance into LabelGiacenzaLotto.
    ''' </summary>
    Sub CompilaGrigliaMovimentiLotto()

        ' Running sums of the loaded and unloaded quantities over all movements of the lot.
        Dim TotaleGrigliaCaricoLotto As Double
        Dim TotaleGrigliaScaricoLotto As Double


        ' Non visualizzo le righe
        GrigliaMovimentiLotto.Visible = False

        ' Svuota la sorgente dati
        GrigliaMovimentiLotto.DataSource = Nothing

        ' Svuota le colonne e righe della griglia
        GrigliaMovimentiLotto.RowCount = 1
        GrigliaMovimentiLotto.CurrentCell = Nothing
        GrigliaMovimentiLotto.ColumnCount = 0

        ' Rende immediatamente effettive le modifiche
        GrigliaMovimentiLotto.Refresh()

        'Creazione delle colonne della griglia 

        'ColonnaApriDocumento
        Dim ColonnaApriDocumento As New DataGridViewImageColumn()
        ' Column 0 is the open-document button; GrigliaMovimentiLotto_Click acts only when the
        ' clicked cell is in this column.
        ColonnaApriDocumento.Image = ImmagineApriDoc.Image
        ColonnaApriDocumento.DataPropertyName = ""
        ColonnaApriDocumento.HeaderText = ""
        ColonnaApriDocumento.Name = ""
        ColonnaApriDocumento.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ColonnaApriDocumento.Width = 25

        'ColonnaIndice
        Dim ColonnaIndiceDocumento As New DataGridViewTextBoxColumn()
        ColonnaIndiceDocumento.HeaderText = "IndiceDocumento"
        ColonnaIndiceDocumento.Width = 30

        Dim ColonnaDescrizioneDocumento As New DataGridViewTextBoxColumn()
        ColonnaDescrizioneDocumento.HeaderText = "Riferimento documento"
        ColonnaDescrizioneDocumento.Width = 285

        'ColonnaCliente
        Dim ColonnaClienteFornitore As New DataGridViewTextBoxColumn()
        ColonnaClienteFornitore.HeaderText = "Cliente / Fornitore"
        ColonnaClienteFornitore.Width = 180
        ColonnaClienteFornitore.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        Dim ColonnaScaricati As New DataGridViewTextBoxColumn()
        ColonnaScaricati.HeaderText = "Scaricati"
        ColonnaScaricati.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColonnaScaricati.DefaultCellStyle.BackColor = Color.WhiteSmoke
        ColonnaScaricati.Width = 60

        Dim ColonnaCaricati As New DataGridViewTextBoxColumn()
        ColonnaCaricati.HeaderText = "Caricati"
        ColonnaCaricati.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColonnaCaricati.DefaultCellStyle.BackColor = Color.WhiteSmoke
        ColonnaCaricati.Width = 60

        ' aggiunge la colonna DataGridView
        GrigliaMovimentiLotto.Columns.Insert(0, ColonnaApriDocumento)
        GrigliaMovimentiLotto.Columns.Insert(1, ColonnaIndiceDocumento)
        GrigliaMovimentiLotto.Columns.Insert(2, ColonnaDescrizioneDocumento)
        GrigliaMovimentiLotto.Columns.Insert(3, ColonnaClienteFornitore)
        GrigliaMovimentiLotto.Columns.Insert(4, ColonnaScaricati)
        GrigliaMovimentiLotto.Columns.Insert(5, ColonnaCaricati)

        ' Column 1 carries the document index that the click handler passes to the opened form, so
        ' it is kept but hidden.
        GrigliaMovimentiLotto.Columns(1).Visible = False

        ' With no movements the rows are skipped and LabelGiacenzaLotto is left untouched, which
        ' is why callers clear it beforehand.
        If GrigliaMovimentiLottoTemp.RowCount = 0 Then

            GrigliaMovimentiLotto.Visible = True

        Else

            TotaleGrigliaScaricoLotto = 0
            TotaleGrigliaCaricoLotto = 0
            For CicloCompilazione As Integer = 0 To GrigliaMovimentiLottoTemp.RowCount - 1

                ' Each iteration appends one row and fills the grid's last row, RowCount - 1, from
                ' the current temporary row.
                GrigliaMovimentiLotto.Rows.Add(1)

                GrigliaMovimentiLotto.Rows(GrigliaMovimentiLotto.RowCount - 1).Cells(1).Value = GrigliaMovimentiLottoTemp.Rows(CicloCompilazione).Cells(0).FormattedValue
                ' The reference reads "code - type n° number+series del date"; for example code
                ' "SP", number 12 and series "A" give "SP - … n° 12A del …", and the "SP - "
                ' prefix is what the click handler tests to open a production sheet.
                GrigliaMovimentiLotto.Rows(GrigliaMovimentiLotto.RowCount - 1).Cells(2).Value = GrigliaMovimentiLottoTemp.Rows(CicloCompilazione).Cells(1).FormattedValue & " - " & GrigliaMovimentiLottoTemp.Rows(CicloCompilazione).Cells(2).FormattedValue & " n° " & GrigliaMovimentiLottoTemp.Rows(CicloCompilazione).Cells(3).FormattedValue & GrigliaMovimentiLottoTemp.Rows(CicloCompilazione).Cells(4).FormattedValue & " del " & GrigliaMovimentiLottoTemp.Rows(CicloCompilazione).Cells(5).FormattedValue
                ' Cell 8 of the temporary grid holds RagioneSociale.
                GrigliaMovimentiLotto.Rows(GrigliaMovimentiLotto.RowCount - 1).Cells(3).Value = GrigliaMovimentiLottoTemp.Rows(CicloCompilazione).Cells(8).FormattedValue

                'Colonna Scaricati
                Dim Scaricati As Double = ConvertiInNumeroPerDB(GrigliaMovimentiLottoTemp.Rows(CicloCompilazione).Cells(15).FormattedValue)

                ' A zero quantity is shown blank so each row shows only the side it moved; the
                ' zero still passes into the total, where it adds nothing.
                If Scaricati <> 0 Then
                    GrigliaMovimentiLotto.Rows(GrigliaMovimentiLotto.RowCount - 1).Cells(4).Value = FormatNumber(Scaricati, g_DecimaliQta)
                Else
                    GrigliaMovimentiLotto.Rows(GrigliaMovimentiLotto.RowCount - 1).Cells(4).Value = ""
                End If

                TotaleGrigliaScaricoLotto = TotaleGrigliaScaricoLotto + Scaricati

                'Colonna Caricati
                Dim Caricati As Double = ConvertiInNumeroPerDB(GrigliaMovimentiLottoTemp.Rows(CicloCompilazione).Cells(16).FormattedValue)
                If Caricati <> 0 Then
                    GrigliaMovimentiLotto.Rows(GrigliaMovimentiLotto.RowCount - 1).Cells(5).Value = FormatNumber(Caricati, g_DecimaliQta)
                Else
                    GrigliaMovimentiLotto.Rows(GrigliaMovimentiLotto.RowCount - 1).Cells(5).Value = ""
                End If


                ' The balance written below is loaded minus unloaded: movements loading 10 and 4
                ' and unloading 3 give 14 - 3 = 11, formatted with g_DecimaliQta decimals.
                TotaleGrigliaCaricoLotto = TotaleGrigliaCaricoLotto + Caricati

            Next

            'Giacenza
            LabelGiacenzaLotto.Text = FormatNumber(TotaleGrigliaCaricoLotto - TotaleGrigliaScaricoLotto, g_DecimaliQta)

            GrigliaMovimentiLotto.Visible = True
            GrigliaMovimentiLotto.ClearSelection()

        End If

    End Sub


    ''' <summary>
    ''' Opens the document behind a movement row, but only for clicks in the button column and rows
    ''' whose hidden index is non-zero. References starting with "SP - " open F_SchedaProduzione
    ''' through g_IndiceSchedaProduzione; all others open F_Documenti through g_IndiceDocumento.
    ''' </summary>
    Private Sub GrigliaMovimentiLotto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrigliaMovimentiLotto.Click

        If GrigliaMovimentiLotto.CurrentCellAddress.X <> 0 Then Exit Sub
        ' Val returns 0 for a blank or non-numeric index, so such rows are ignored.
        If Val(GrigliaMovimentiLotto.Rows(GrigliaMovimentiLotto.CurrentRow.Index).Cells(1).FormattedValue) = 0 Then Exit Sub

        Dim ParoleLunghezzaCinque As String = Mid(GrigliaMovimentiLotto.Rows(GrigliaMovimentiLotto.CurrentRow.Index).Cells(2).FormattedValue, 1, 5)
        If ParoleLunghezzaCinque = "SP - " Then
            If MsgBox("Aprire la scheda produzione?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then

                Me.Cursor = Cursors.WaitCursor

                ' Flags this form so that, when the user comes back, the Activated handler reloads
                ' the movements that the opened form may have changed.
                RicompilaInActivated = True
                g_IndiceSchedaProduzione = Val(GrigliaMovimentiLotto.Rows(GrigliaMovimentiLotto.CurrentRow.Index).Cells(1).FormattedValue)
                ' Closing the default instance before Show makes the next Show create a fresh
                ' form, which reads the index just stored in the global.
                F_SchedaProduzione.Close()
                F_SchedaProduzione.Show()

                Me.Cursor = Cursors.Default

            End If

        Else
            If MsgBox("Aprire il documento?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then

                Me.Cursor = Cursors.WaitCursor

                RicompilaInActivated = True
                g_IndiceDocumento = Val(GrigliaMovimentiLotto.Rows(GrigliaMovimentiLotto.CurrentRow.Index).Cells(1).FormattedValue)
                F_Documenti.Close()
                ' Same close-then-show sequence as for the production sheet, here driven by
                ' g_IndiceDocumento.
                F_Documenti.Show()

                Me.Cursor = Cursors.Default

            End If

        End If


    End Sub


    Private Sub GrigliaMovimentiLotto_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GrigliaMovimentiLotto.CellMouseLeave

        ' Restores the normal cursor whenever the pointer leaves a cell, undoing the hand set in
        ' CellMouseMove.
        Me.Cursor = Cursors.Default

    End Sub


    Private Sub GrigliaMovimentiLotto_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GrigliaMovimentiLotto.CellMouseMove

        ' The hand cursor marks column 0 as the only clickable column of this grid.
        If e.ColumnIndex = 0 Then
            Me.Cursor = Cursors.Hand
        Else
            Me.Cursor = Cursors.Default
        End If

    End Sub


    Private Sub GrigliaMovimentiLotto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles GrigliaMovimentiLotto.KeyPress

        ' Any key typed in the movements grid drops its selection.
        GrigliaMovimentiLotto.ClearSelection()

    End Sub


    ''' <summary>
    ''' IndiceSelezione drives the selection in Griglia: 0 or blank clears it, any other value
    ''' selects the row whose hidden lot index matches.
    ''' </summary>
    Private Sub IndiceSelezione_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IndiceSelezione.TextChanged
        '*************************************************************************
        'Select della riga selezionata per ID in Textbox
        '*************************************************************************

        On Error Resume Next

        If Val(IndiceSelezione.Text) = 0 Then
            Griglia.ClearSelection()
        Else
            Griglia.Rows(TrovaRowSelezionata(CInt(Val(IndiceSelezione.Text)))).Selected = True
        End If


        On Error GoTo 0

    End Sub

    '*************************************************************************
    'Funzione per trovare la riga corretta nella griglia
    '*************************************************************************
    Function TrovaRowSelezionata(ByVal IndiceTMP As Integer) As Integer

        On Error Resume Next

        Dim ControlloTrovaRow As Integer
        ControlloTrovaRow = 0

        For ScorriTutteLeRowDellaGriglia As Integer = 0 To Griglia.RowCount - 1

            If Griglia.Rows(ScorriTutteLeRowDellaGriglia).Cells(0).FormattedValue = IndiceTMP Then

                ControlloTrovaRow = ScorriTutteLeRowDellaGriglia

                Exit For

            End If

        Next

        On Error GoTo 0

        Return ControlloTrovaRow

    End Function

    '*************************************************************************
    'Cancellazione del Lotto Selezionato
    '*************************************************************************
    Sub Cancella()

        ' Deletes the selected lot after three checks in order: a lot must be selected,
        ' LottoInseritoInDocumenti must be False for its number, and the user must confirm.
        ' Answering No only clears the fields.
        Dim ComandoMySql As New MySql.Data.MySqlClient.MySqlCommand

        If Val(IndiceSelezione.Text) = 0 Then
            MsgBox("Attenzione selezionare il lotto da cancellare!", MsgBoxStyle.Critical)
        Else

            ' The usage check goes by lot number, while the DELETE below goes by the lot's index.
            If LottoInseritoInDocumenti(NumeroLotto.Text) = True Then
                MsgBox("Attenzione impossibile cancellare il lotto selezionato in quanto è stato inserito in uno o più documenti!", MsgBoxStyle.Critical)
            Else

                If MsgBox("Attenzione cancellare il lotto selezionato?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then

                    PulisciCampi()

                Else
                    ' definisce il comando SQL
                    g_Comando = "DELETE from TabellaLotti where indice = " & Val(IndiceSelezione.Text)

                    ComandoMySql.CommandText = g_Comando
                    ComandoMySql.Connection = ConnessioneDB

                    ComandoMySql.ExecuteNonQuery()
                    ComandoMySql.Dispose()

                    ' The grid is reloaded before PulisciCampi so the deleted row is already gone
                    ' when the fields are reset.
                    AggiornaGriglia()

                    PulisciCampi()

                    ' Focus returns to the search box for the next lookup.
                    NumeroLottoRic.Focus()

                End If

            End If

        End If


    End Sub


    ''' <summary>
    ''' Copies the current row's cells, by position, into the edit fields and LabelLotto, then
    ''' reloads the lot movements. A click on the image column (index 6) also deletes the lot and
    ''' then sets NoGrigliaClick, so the calls that follow while the grid reloads only clear the
    ''' selection until the next MouseDown.
    ''' </summary>
    Private Sub Griglia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Griglia.Click

        On Error Resume Next

        'Se la griglia è vuota
        If Griglia.SelectedRows.Count = 0 Or Griglia.ColumnCount <= 1 Then Exit Sub

        ' Set by CercaLotto and after a delete, so a programmatic selection does not refill the
        ' fields.
        If NoGrigliaClick = True Then
            Griglia.ClearSelection()
            Exit Sub
        End If


        'Compilazione dei campi
        IndiceSelezione.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(0).FormattedValue

        LabelLotto.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(1).FormattedValue & " - " & Griglia.Rows(Griglia.CurrentRow.Index).Cells(2).FormattedValue

        NumeroLotto.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(3).FormattedValue

        ScadenzaLotto.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(4).FormattedValue

        ' Uses Value instead of FormattedValue because the check box column holds the Boolean from
        ' the database.
        Attivo.Checked = Griglia.Rows(Griglia.CurrentRow.Index).Cells(5).Value

        ' Cleared before reloading because CompilaGrigliaMovimentiLotto leaves the label unchanged
        ' when the lot has no movements.
        LabelGiacenzaLotto.Text = ""

        AggiornaGrigliaMovimentiLottiTemp()

        NoGrigliaClick = False

        ' Index 6 is the image column built in AggiornaGriglia.
        If Griglia.CurrentCellAddress.X = 6 Then
            Cancella()
            NoGrigliaClick = True
        End If

        On Error GoTo 0

    End Sub

    Private Sub Griglia_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Griglia.CellMouseLeave

        ' Puts back the normal cursor set to a hand over the delete column.
        Me.Cursor = Cursors.Default

    End Sub


    Private Sub Griglia_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Griglia.CellMouseMove

        ' Only the delete image column shows the hand cursor.
        If e.ColumnIndex = 6 Then
            Me.Cursor = Cursors.Hand
        Else
            Me.Cursor = Cursors.Default
        End If

    End Sub


    Private Sub Griglia_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Griglia.MouseDown

        ' A real mouse press re-enables Griglia_Click after a programmatic selection or a delete.
        NoGrigliaClick = False

    End Sub


    Private Sub Griglia_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Griglia.KeyPress
        ' Character code 27 is Esc.
        Dim KeyAscii As Short = Asc(e.KeyChar)

        'Chiudi se premi esc
        If KeyAscii = 27 Then

            ' Esc clears the selected lot and its movements.
            PulisciCampi()

        End If
    End Sub


    ''' <summary>
    ''' When rows are selected, the click logic runs through ClickDaSelezione; otherwise the fields
    ''' are cleared unless SelezioneInSpostamento(Griglia) returns True.
    ''' </summary>
    Private Sub Griglia_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Griglia.SelectionChanged

        'Se non è vuota aggiorna griglia articoli
        If Griglia.SelectedRows.Count > 0 Then
            ' Griglia_Click does not read its arguments, so an empty string and AcceptButton serve
            ' only to fill the signature.
            ClickDaSelezione(Griglia, Sub() Griglia_Click("", AcceptButton))
        ElseIf Not SelezioneInSpostamento(Griglia) Then
            PulisciCampi()
        End If
    End Sub


    Private Sub Griglia_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Griglia.KeyDown
        '*************************************************************************
        'Funzione per intercettare quali pulsanti vengono premuti nella griglia 
        '*************************************************************************

        'Se premo invio evita il problema della beep standard
        If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True


        'Se premo il tasto canc cancello il Lotto
        If e.KeyCode = Keys.Delete Then
            ' Delete acts on the lot currently in IndiceSelezione and goes through the same checks
            ' as the image column.
            Cancella()
        End If

    End Sub


    Private Sub Griglia_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Griglia.ColumnHeaderMouseClick
        ' Column sorting is disabled, so a header click only resets the selected lot.
        PulisciCampi()
    End Sub


    Private Sub NumeroLottoRic_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NumeroLottoRic.KeyPress
        ' Enter (13) moves from the lot search box to the expiry search box.
        Dim KeyAscii As Short = Asc(e.KeyChar)

        If KeyAscii = 13 Then
            ScadenzaLottoRic.Focus()
        End If

        ' Handled is True only for Enter, so that key is not processed any further while other
        ' keys reach the box normally.
        e.Handled = (Convert.ToInt32(e.KeyChar) = 13)
    End Sub


    ''' <summary>
    ''' Reloads Griglia with the current filters; when exactly one lot is found it is selected and
    ''' loaded into the fields directly, otherwise focus goes back to the search box.
    ''' </summary>
    Private Sub CercaLotto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CercaLotto.Click

        AggiornaGriglia()

        If Griglia.RowCount = 1 Then

            ' NoGrigliaClick is raised around the selection so the click path triggered by
            ' SelectionChanged does not run, and the fields are filled below instead.
            NoGrigliaClick = True
            Griglia.Rows(0).Selected = True
            NoGrigliaClick = False

            IndiceSelezione.Text = Griglia.Rows(0).Cells(0).FormattedValue

            LabelLotto.Text = Griglia.Rows(0).Cells(1).FormattedValue & " - " & Griglia.Rows(0).Cells(2).FormattedValue

            NumeroLotto.Text = Griglia.Rows(0).Cells(3).FormattedValue

            ScadenzaLotto.Text = Griglia.Rows(0).Cells(4).FormattedValue

            Attivo.Checked = Griglia.Rows(0).Cells(5).Value

            NoGrigliaClick = True
            Griglia.Rows(0).Selected = True
            NoGrigliaClick = False

            'label dopo doppio click
            AggiornaGrigliaMovimentiLottiTemp()


        Else

            NumeroLottoRic.Focus()

        End If

    End Sub

    Private Sub ScadenzaLottoRic_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ScadenzaLottoRic.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)

        If KeyAscii = 13 Then

            ' Enter normalises the typed date with ConvertiInDataSenzaMsgbox before searching, so
            ' AggiornaGriglia receives the normalised text.
            ScadenzaLottoRic.Text = ConvertiInDataSenzaMsgbox(ScadenzaLottoRic.Text)

            CercaLotto_Click("", AcceptButton)

        End If

        ' As in the lot box, only Enter is marked handled.
        e.Handled = (Convert.ToInt32(e.KeyChar) = 13)

    End Sub


    Private Sub ScadenzaLottoRic_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ScadenzaLottoRic.DoubleClick

        On Error Resume Next

        ' The date is exchanged through g_DataSelezionata: it is preset with the current text,
        ' F_Calendario is shown modally, and a non-empty value read back replaces the text.
        g_DataSelezionata = ScadenzaLottoRic.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then ScadenzaLottoRic.Text = g_DataSelezionata

        On Error GoTo 0

    End Sub


    Private Sub ScadenzaLottoRic_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ScadenzaLottoRic.LostFocus

        ' Text that is still not a valid date after normalising is cleared, so AggiornaGriglia
        ' skips the expiry filter instead of building it from invalid text.
        ScadenzaLottoRic.Text = ConvertiInDataSenzaMsgbox(ScadenzaLottoRic.Text)
        If IsDateCris(ScadenzaLottoRic.Text) = False Then ScadenzaLottoRic.Text = ""

    End Sub


    Private Sub ResetCampiRicerca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetCampiRicerca.Click

        ' Both search fields are emptied and the grid is reloaded with only the quick filters and
        ' sort order.
        NumeroLottoRic.Text = ""
        ScadenzaLottoRic.Text = ""

        AggiornaGriglia()

    End Sub


    Private Sub InScadenza_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles InScadenza.CheckedChanged

        ' The search fields are reset (which also reloads the grid) and manual search is disabled
        ' while either quick filter is on.
        ResetCampiRicerca_Click("", AcceptButton)

        NumeroLottoRic.Enabled = False
        ScadenzaLottoRic.Enabled = False
        CercaLotto.Enabled = False
        ResetCampiRicerca.Enabled = False


        ' Unchecking Scaduti raises its own CheckedChanged handler, which resets and reloads again
        ' and keeps the two filters exclusive.
        If InScadenza.Checked = True Then
            Scaduti.Checked = False
        End If

        ' Manual search is enabled again only when both quick filters are off.
        If InScadenza.Checked = False And Scaduti.Checked = False Then
            NumeroLottoRic.Enabled = True
            ScadenzaLottoRic.Enabled = True
            CercaLotto.Enabled = True
            ResetCampiRicerca.Enabled = True
        End If

    End Sub

    Private Sub Scaduti_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Scaduti.CheckedChanged

        ' Mirrors InScadenza_CheckedChanged with the roles of the two check boxes swapped.
        ResetCampiRicerca_Click("", AcceptButton)

        NumeroLottoRic.Enabled = False
        ScadenzaLottoRic.Enabled = False
        CercaLotto.Enabled = False
        ResetCampiRicerca.Enabled = False


        If Scaduti.Checked = True Then
            InScadenza.Checked = False
        End If

        If InScadenza.Checked = False And Scaduti.Checked = False Then
            NumeroLottoRic.Enabled = True
            ScadenzaLottoRic.Enabled = True
            CercaLotto.Enabled = True
            ResetCampiRicerca.Enabled = True
        End If

    End Sub

    Private Sub InScadenza_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles InScadenza.MouseUp

        ' The grid is reloaded again on mouse up, after the checked states have settled.
        AggiornaGriglia()

    End Sub

    Private Sub Scaduti_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Scaduti.MouseUp

        AggiornaGriglia()

    End Sub

    ''' <summary>
    ''' Prints the movements of the lots shown in the grid (StampaDettaglioLotti). TabellaStampa
    ''' gets one row per movement, lot by lot: Descrizione1 lot, 2 document, 3 company name, 4
    ''' unloaded, 5 loaded; the last row, without lot, holds the totals.
    ''' </summary>
    Private Sub Stampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Stampa.Click
        ' Rs writes the print rows to TabellaStampa over ConnessioneDBL, while Cmd reads movements
        ' over ConnessioneDB, so two connections are in use.
        Dim Rs As New System.Data.OleDb.OleDbCommand
        Dim Cmd As New MySql.Data.MySqlClient.MySqlCommand
        Dim Movimenti As MySql.Data.MySqlClient.MySqlDataReader
        Dim Lotto As String
        Dim Documento As String
        Dim Scaricati, Caricati, TotaleScaricati, TotaleCaricati As Double

        ' Printing needs at least one row and the lot number column at index 3.
        If Griglia.RowCount = 0 Or Griglia.ColumnCount <= 3 Then
            MsgBox("Nessun lotto da stampare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        ' Opened only when closed; TimerStampa_Tick closes it again.
        If ConnessioneDBL.State = ConnectionState.Closed Then ConnessioneDBL.Open()

        ' Rows left over from a previous print are removed before the new ones are written.
        Rs.CommandText = "DELETE from TabellaStampa "
        Rs.Connection = ConnessioneDBL
        Rs.ExecuteNonQuery()

        ' One progress step per lot in the grid.
        ProgressBarMenu.Maximum = Griglia.RowCount
        ProgressBarMenu.Value = 0
        TotaleScaricati = 0
        TotaleCaricati = 0

        For i As Integer = 0 To Griglia.RowCount - 1
            ' The lot number is read from column 3 as shown in the grid.
            Lotto = Griglia.Rows(i).Cells(3).FormattedValue
            Cmd.CommandText = "Select * From TabellaMovimentiArticoli Where NumeroLotto <> '' and NumeroLotto = @NumeroLotto ORDER BY DataRiferimentoMovimentoArticoli DESC "
            ' Cmd is reused for every lot, so the previous lot's parameter is removed before the
            ' new one is added.
            Cmd.Parameters.Clear()
            Cmd.Parameters.AddWithValue("@NumeroLotto", Trim(Lotto))
            Cmd.Connection = ConnessioneDB
            ' The reader is closed at the end of each lot, before the next ExecuteReader on the
            ' same connection.
            Movimenti = Cmd.ExecuteReader
            Do While Movimenti.Read()
                ' Same reference text as the movements grid of the form.
                Documento = Movimenti("CodiceDocumento").ToString & " - " & Movimenti("TipoDocumento").ToString & " n° " & Movimenti("NumeroDocumento").ToString & Movimenti("SerieDocumento").ToString & " del " & IIf(IsDBNull(Movimenti("DataDocumento")), "", FormatDateTime(Movimenti("DataDocumento"), DateFormat.ShortDate))
                ' DBNull quantities count as 0, so movements with a missing quantity still sum
                ' correctly.
                Scaricati = IIf(IsDBNull(Movimenti("Scarica")), 0, Movimenti("Scarica"))
                Caricati = IIf(IsDBNull(Movimenti("Carica")), 0, Movimenti("Carica"))
                TotaleScaricati = TotaleScaricati + Scaricati
                TotaleCaricati = TotaleCaricati + Caricati

                g_Comando = "INSERT INTO TabellaStampa (Descrizione1, Descrizione2, Descrizione3, Descrizione4, Descrizione5) VALUES ("
                g_Comando = g_Comando & "'" & ConvertiInStringa(Lotto) & "', "
                g_Comando = g_Comando & "'" & ConvertiInStringa(Documento) & "', "
                g_Comando = g_Comando & "'" & ConvertiInStringa(Movimenti("RagioneSociale").ToString) & "', "
                ' A zero quantity is written blank, the same rule the movements grid uses.
                g_Comando = g_Comando & "'" & IIf(Scaricati <> 0, FormatNumber(Scaricati, g_DecimaliQta), "") & "', "
                g_Comando = g_Comando & "'" & IIf(Caricati <> 0, FormatNumber(Caricati, g_DecimaliQta), "") & "')"
                Rs.CommandText = g_Comando
                Rs.ExecuteNonQuery()
            Loop
            Movimenti.Close()

            ProgressBarMenu.Value = ProgressBarMenu.Value + 1
            ' Lets the progress bar repaint between lots.
            Application.DoEvents()
        Next
        Cmd.Dispose()

        ' The closing row has an empty lot and "Totale" as document, carrying the sums over every
        ' listed lot: two lots unloading 3 and 5 give 8 in the unloaded column.
        g_Comando = "INSERT INTO TabellaStampa (Descrizione1, Descrizione2, Descrizione3, Descrizione4, Descrizione5) VALUES ("
        g_Comando = g_Comando & "'', 'Totale', '', "
        g_Comando = g_Comando & "'" & FormatNumber(TotaleScaricati, g_DecimaliQta) & "', "
        g_Comando = g_Comando & "'" & FormatNumber(TotaleCaricati, g_DecimaliQta) & "')"
        Rs.CommandText = g_Comando
        Rs.ExecuteNonQuery()
        Rs.Dispose()

        ' The report name is set in the global before the preview is shown, which picks it up.
        g_ReportStampa = "StampaDettaglioLotti"
        F_AnteprimaDiStampa.Show()

        ' The tick closes ConnessioneDBL once the preview has read the rows.
        TimerStampa.Start()
    End Sub

    Private Sub TimerStampa_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerStampa.Tick

        ' The wait cursor set at the start of printing is cleared here.
        Me.Cursor = Cursors.Default

        ConnessioneDBL.Close()

        ProgressBarMenu.Value = 0
        ' Stopping and disabling make the tick a one-shot for each print.
        TimerStampa.Stop()
        TimerStampa.Enabled = False

    End Sub

    Private Sub Griglia_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Griglia.CellContentClick

    End Sub

    Private Sub OrdinamentoCrescente_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OrdinamentoDecrescente.CheckedChanged

    End Sub

    Private Sub OrdinamentoCrescente_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles OrdinamentoDecrescente.MouseUp
        ' The sort checkbox reloads the grid on mouse up; its state is saved when the form closes.
        AggiornaGriglia()
    End Sub
End Class
