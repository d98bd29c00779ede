Partial Public Class F_Documenti
    Inherits System.Windows.Forms.Form

    ' Variabili private del modulo

    ' Variabili pubbliche del modulo

#Region "Metodi Spese Incasso"

    ' Colora le spese incasso (se non sono a zero)
    Public Sub ColoraSpeseIncasso()

        ' The fields take the CodiceAnagrafica colour only when description, amount and VAT code
        ' are all non-blank. This test is repeated in CodiceIvaSpeseIncasso_LostFocus, and the two
        ' must stay the same.
        If (Trim(Me.DescrizioneSpeseIncasso.Text) <> "" And Trim(Me.ImportoSpeseIncasso.Text) <> "" And Trim(Me.CodiceIvaSpeseIncasso.Text) <> "") Then
            Me.DescrizioneSpeseIncasso.BackColor = Me.CodiceAnagrafica.BackColor
            Me.ImportoSpeseIncasso.BackColor = Me.CodiceAnagrafica.BackColor
            Me.CodiceIvaSpeseIncasso.BackColor = Me.CodiceAnagrafica.BackColor
        Else
            Me.DescrizioneSpeseIncasso.BackColor = Color.White
            Me.ImportoSpeseIncasso.BackColor = Color.White
            Me.CodiceIvaSpeseIncasso.BackColor = Color.White
        End If

    End Sub 'ColoraSpeseIncasso

    ' Carico le spese ed il codice iva speciale legate al modo di pagamento
    Public Sub CaricaSpeseIncassoLegateAlPagamento()

        Dim Indice As Integer

        For Indice = 0 To (DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows.Count - 1)
            ' The payment code match ignores case, and the first matching row wins. With no match
            ' the fee fields keep their current values and the totals are not recalculated, though
            ' the colours are still refreshed.
            If (UCase(DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(Indice).Item("Codice").ToString()) = UCase(ConvertiInStringa(Me.CodicePagamento.Text))) Then ' Ho trovato il codice associato
                Me.DescrizioneSpeseIncasso.Text = DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(Indice).Item("DescrizioneSpeseIncasso").ToString()
                ' The stored amount is formatted to g_DecimaliValuta decimals; for example 1.5
                ' with 2 decimals becomes 1.50 in the current number format.
                Me.ImportoSpeseIncasso.Text = FormatNumber(FunzioniGenerali.ConvertiInNumero(DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(Indice).Item("ImportoSpeseIncasso").ToString()), g_DecimaliValuta)
                ' A zero amount is shown as an empty box, which also makes ColoraSpeseIncasso
                ' treat the fees as incomplete and paint them white.
                If (FunzioniGenerali.ConvertiInNumero(Me.ImportoSpeseIncasso.Text) = 0) Then ' Visualizzo la casella vuota
                    Me.ImportoSpeseIncasso.Text = ""
                End If
                Me.CodiceIvaSpeseIncasso.Text = DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(Indice).Item("CodiceIvaSpeseIncasso").ToString()
                Call CalcolaTotali()
                Exit For
            End If
        Next Indice

        Call ColoraSpeseIncasso()

    End Sub 'CaricaSpeseIncassoLegateAlPagamento

    ' Evento scatenato all'abbandono del campo codiceivaspeseincasso
    Private Sub CodiceIvaSpeseIncasso_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CodiceIvaSpeseIncasso.LostFocus

        ' Se il campo e' vuoto, visualizzo la scritta sul campo
        If (Me.CodiceIvaSpeseIncasso.Text = "") Then
            Me.LabelCodiceIvaSpeseIncasso.Visible = True
        Else
            Me.LabelCodiceIvaSpeseIncasso.Visible = False
        End If

        If (Trim(Me.DescrizioneSpeseIncasso.Text) <> "" And Trim(Me.ImportoSpeseIncasso.Text) <> "" And Trim(Me.CodiceIvaSpeseIncasso.Text) <> "") Then
            Me.DescrizioneSpeseIncasso.BackColor = Me.CodiceAnagrafica.BackColor
            Me.ImportoSpeseIncasso.BackColor = Me.CodiceAnagrafica.BackColor
            Me.CodiceIvaSpeseIncasso.BackColor = Me.CodiceAnagrafica.BackColor
        Else
            Me.DescrizioneSpeseIncasso.BackColor = Color.White
            Me.ImportoSpeseIncasso.BackColor = Color.White
            Me.CodiceIvaSpeseIncasso.BackColor = Color.White
        End If

    End Sub 'CodiceIvaSpeseIncasso_LostFocus

    ' Evento scatenato alla modifica del campo CodiceIvaSpeseIncasso
    Private Sub CodiceIvaSpeseIncasso_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CodiceIvaSpeseIncasso.TextChanged

        ' Any change to the VAT code marks the document as modified.
        Modificato = True
        ' Se il campo e' vuoto, visualizzo la scritta nel momento in cui il campo non e' piu' focalizzato
        If (Me.CodiceIvaSpeseIncasso.Text = "" And Me.CodiceIvaSpeseIncasso.Focused = False) Then
            Me.LabelCodiceIvaSpeseIncasso.Visible = True
        Else
            Me.LabelCodiceIvaSpeseIncasso.Visible = False
        End If

    End Sub 'CodiceIvaSpeseIncasso_TextChanged

    ' Evento scatenato alla pressione di un tasto quando il campo e' focalizzato
    Private Sub CodiceIvaSpeseIncasso_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CodiceIvaSpeseIncasso.KeyPress, IvaSpese.KeyPress, IvaBollo.KeyPress

        Dim KeyAscii As Short = Asc(e.KeyChar)

        ' Backspace is the only key accepted: it empties the VAT code, and the totals are
        ' recalculated right here. Every other character is discarded.
        If (KeyAscii = Keys.Back) Then ' Back
            CType(sender, ComboBox).Text = ""
            Call CalcolaTotali()
        Else
            e.Handled = True
        End If

    End Sub 'CodiceIvaSpeseIncasso_KeyPress

    ' Evento scatenato alla pressione di un tasto quando il campo e' focalizzato
    Private Sub CodiceIvaSpeseIncasso_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CodiceIvaSpeseIncasso.KeyDown, IvaSpese.KeyDown, IvaBollo.KeyDown

        ' Only the up and down arrows pass, so a VAT code can be changed only by choosing from the
        ' list. Setting Handled here does not suppress KeyPress, so Backspace still reaches the
        ' KeyPress handler.
        If (e.KeyCode <> Keys.Down And e.KeyCode <> Keys.Up) Then
            e.Handled = True ' Blocca l'utilizzo della tastiera, tranne le frecce su e giu'
        End If

    End Sub 'CodiceIvaSpeseIncasso_KeyDown

    ' Evento scatenato alla modifica della scelta del campo CodiceIvaSpeseIncasso
    Private Sub CodiceIvaSpeseIncasso_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CodiceIvaSpeseIncasso.SelectedIndexChanged

        ' With ModelloX checked, the VAT grid is rebuilt before its total is calculated, and only
        ' then are the general document totals recalculated.
        If (Me.ModelloX.Checked) Then ' Gestione nuova OFT
            Call CompilaGrigliaIvaOFT() ' Creo la griglia dell'iva
            Call CalcolaTotaleOFT() 'Calcolo il documento
        End If

        Call CalcolaTotali() ' Calcolo i totali del documento

    End Sub 'CodiceIvaSpeseIncasso_SelectedIndexChanged

#End Region

#Region "Metodo pagamenti e scadenze"

    ' Evento scatenato al click dell'etichetta LabelSelezionaPagamento
    Private Sub LabelSelezionaPagamento_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelSelezionaPagamento.Click

        ' The hint label lies over the payment field, so clicking it hides the label and hands
        ' focus to the field.
        Me.LabelSelezionaPagamento.Visible = False
        Me.Pagamento.Focus()

    End Sub 'LabelSelezionaPagamento_Click

    ' Evento scatenato al focus del campo pagamento
    Private Sub Pagamento_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pagamento.GotFocus

        Me.LabelSelezionaPagamento.Visible = False

    End Sub 'Pagamento_GotFocus

    ' Evento scatenato all'abbandono del campo pagamento
    Private Sub Pagamento_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pagamento.LostFocus

        If (Me.Pagamento.Text = "") Then ' Se il campo e' vuoto, visualizzo la scritta nel momento in cui il campo non e' piu' focalizzato
            Me.LabelSelezionaPagamento.Visible = True
        Else
            Me.LabelSelezionaPagamento.Visible = False
        End If

    End Sub 'Pagamento_LostFocus

    ' Evento scatenato alla modifica del campo pagamento
    Private Sub Pagamento_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pagamento.TextChanged

        Modificato = True

        If (Me.Pagamento.Text = "" And Me.Pagamento.Focused = False) Then
            Me.LabelSelezionaPagamento.Visible = True
        Else
            Me.LabelSelezionaPagamento.Visible = False
        End If

        ' Unless NonAggiornarePagamento is set, any change to the text drops the payment code, so
        ' a typed description has no code until a list entry is selected.
        If (Me.NonAggiornarePagamento = False) Then Me.CodicePagamento.Text = ""
        ' Coloro la casella pagamento se valorizzata
        If (FunzioniGenerali.EsistenzaCodicePagamento(Me.CodicePagamento.Text)) Then
            Me.Pagamento.BackColor = g_ColoreCampiObbligatori
        Else
            Me.Pagamento.BackColor = System.Drawing.Color.White
        End If

        Call InserisciRimuoviTabBanche() ' Inserisce o rimuove il tab delle banche

        ' In automatic mode the due dates are rebuilt on every text change, not only when an entry
        ' is selected.
        If (Me.UtilizzaScadenzeManuali.Checked = False) Then
            Call CreaScadenzeAutomaticamente_Click("", AcceptButton)
        End If

    End Sub 'Pagamento_TextChanged

    ' Evento scatenato alla modifica della scelta all'interno del campo pagamento
    Public Sub Pagamento_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pagamento.SelectedIndexChanged

        ' While NonAggiornarePagamento is True, selecting a payment changes nothing else: the
        ' code, collection fees, bank data and due dates stay as they are.
        If (Me.NonAggiornarePagamento) Then Exit Sub ' Esce dalla procedura, senza aggiornare il campo e scatenare la riscrittura della descrizione dell'anagrafica nel caso in cui e' stata copiata la causale

        ' The payment code has to be loaded first, because the collection fees, the existence
        ' check and the automatic due dates below all read CodicePagamento.
        Call CaricaCodicePagamento() ' Carico il codice pagamento
        Call CaricaParametriPagamento() ' Carico i parametri di pagamento, tra cui il ricalcolo degli iva inclusi, fornendo una quadratura migliore!
        ' Se NON sono un'interfaccia e sono attivi gli effetti nel momento della stampa, aggiungo direttamente le spese incasso. Altrimenti elimino tutto per ricaricare solo se sono attivi gli effetti
        If (Me.DaTerzi.Checked = False And Me.CreaCredito.Checked) Then
            Call CaricaSpeseIncassoLegateAlPagamento() ' Carico tutte le spese relative al pagamento e ricalcolo i prezzi in base alla nuova iva
        Else
            Me.DescrizioneSpeseIncasso.Text = ""
            Me.ImportoSpeseIncasso.Text = ""
            Me.CodiceIvaSpeseIncasso.Text = ""
            Call CalcolaTotali() ' Ricalcolo i totali in modo da togliere l'iva dalle spese incasso (Caso cambio da postale a contanti)
        End If

        ' Coloro la casella pagamento se valorizzata
        If (FunzioniGenerali.EsistenzaCodicePagamento(Me.CodicePagamento.Text)) Then
            Me.Pagamento.BackColor = g_ColoreCampiObbligatori
        Else ' Se non esiste, non si puo valorizzare in modifica e quindi tolgo il codice pagamento (si ha modificato da un elemento dell'elenco ad un elemento utilizzatore dalla funzione, quindi il codice non esiste!)
            Me.CodicePagamento.Text = ""
            Me.Pagamento.BackColor = System.Drawing.Color.White
        End If

        Call CaricaDatiBancari()

        ' Automatic due dates are regenerated last, so they use the final payment code and
        ' parameters.
        If (Me.UtilizzaScadenzeManuali.Checked = False) Then
            Call CreaScadenzeAutomaticamente_Click("", AcceptButton)
        End If

    End Sub 'Pagamento_SelectedIndexChanged

    ' Pulisco i campi scadenze
    Public Sub PulisciCampiScadenze()

        ' Only the edit fields and the grid selection are cleared; the grid rows are kept.
        Me.IndiceScadenza.Text = ""
        Me.DataScadenza.Text = ""
        Me.ImportoScadenza.Text = ""
        Me.CodicePagamentoScadenza.Text = ""
        Me.DescrizionePagamentoScadenza.Text = ""
        Me.GrigliaScadenze.ClearSelection() ' Deseleziona la griglia

    End Sub 'PulisciCampiScadenze

    ' Dimensiona la griglia delle scadenze
    Public Sub DimensionaGrigliaScadenze()

        'Svuota i campi
        On Error Resume Next
        ' Errors are ignored only while the grid is emptied, since resetting DataSource, RowCount
        ' or ColumnCount can throw depending on the grid's state. Setting ColumnCount to 0 removes
        ' every column before they are rebuilt below.
        Me.GrigliaScadenze.DataSource = Nothing ' Svuoto la griglia
        Me.GrigliaScadenze.RowCount = 0 ' Imposto il numero di righe a 0
        ' Under Mono removing columns below a current cell fails: the cell is released first.
        Me.GrigliaScadenze.CurrentCell = Nothing
        Me.GrigliaScadenze.ColumnCount = 0 ' Imposto il numero di colonne a 0
        Me.GrigliaScadenze.Refresh()
        On Error GoTo 0

        ' Definisco le colonne
        Dim ColDataScadenza As New DataGridViewTextBoxColumn()
        ColDataScadenza.HeaderText = "Data"
        ColDataScadenza.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ColDataScadenza.Width = 60
        ColDataScadenza.DefaultCellStyle.SelectionForeColor = Color.Black

        Dim ColImportoScadenza As New DataGridViewTextBoxColumn()
        ColImportoScadenza.HeaderText = "Importo"
        ColImportoScadenza.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColImportoScadenza.DefaultCellStyle.Format = g_FormatoValuta ' Imposto il formato della colonna prezzo
        ColImportoScadenza.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        If (Me.ScadenzeAutomatiche.Checked) Then
            ColImportoScadenza.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Else
            ' In manual mode the amount and description columns take the widths of the edit fields
            ' ImportoScadenza and DescrizionePagamentoScadenza, so the grid lines up with them.
            ColImportoScadenza.Width = Me.ImportoScadenza.Width
        End If
        ColImportoScadenza.DefaultCellStyle.SelectionForeColor = Color.Black

        Dim ColCodicePagamento As New DataGridViewTextBoxColumn()
        ColCodicePagamento.HeaderText = "Codice"
        ColCodicePagamento.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ColCodicePagamento.Width = 60
        ColCodicePagamento.DefaultCellStyle.SelectionForeColor = Color.Black

        Dim ColDescrizionePagamento As New DataGridViewTextBoxColumn()
        ColDescrizionePagamento.HeaderText = "Pagamento"
        ColDescrizionePagamento.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ColDescrizionePagamento.Width = Me.DescrizionePagamentoScadenza.Width
        ColDescrizionePagamento.DefaultCellStyle.SelectionForeColor = Color.Black

        Dim ColPulsante As New DataGridViewButtonColumn()
        ColPulsante.Text = "«" ' Abilita il pulsante di default direttamente senza dove aspettare che si selezionino i value
        ColPulsante.DefaultCellStyle.Font = New Font("Verdana", 8, FontStyle.Regular) 'Abilito il font del simbolo nella cella
        ColPulsante.DataPropertyName = ""
        ColPulsante.UseColumnTextForButtonValue = True ' Simula il value con TRUE per ogni riga, cosi' il pulsante viene inizializzato correttamente all'interno
        ColPulsante.HeaderText = ""
        ColPulsante.Name = ""
        ColPulsante.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' The width of 25 comes from NumColIvato, so changing that constant also resizes both
        ' button columns of this grid.
        ColPulsante.Width = NumColIvato ' Espando la colonna

        Dim ColPulsanteEXE As New DataGridViewImageColumn()
        ColPulsanteEXE.Image = PulsantePerImmagine.Image
        ColPulsanteEXE.HeaderText = ""
        ColPulsanteEXE.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ColPulsanteEXE.Width = NumColIvato ' Espando la colonna

        Dim ColIndiceScadenza As New DataGridViewTextBoxColumn()
        ColIndiceScadenza.HeaderText = "Indice"
        ColIndiceScadenza.Width = 85

        Dim ColDareScadenza As New DataGridViewTextBoxColumn()
        ColDareScadenza.HeaderText = "Dare"
        ColDareScadenza.Width = 85

        Dim ColAvere As New DataGridViewTextBoxColumn()
        ColAvere.HeaderText = "Avere"
        ColAvere.Width = 85

        Dim ColSaldata As New DataGridViewTextBoxColumn()
        ColSaldata.HeaderText = "Saldata"
        ColSaldata.Width = 85

        Dim ColTipoPagamento As New DataGridViewTextBoxColumn()
        ColTipoPagamento.HeaderText = "TipoPagamento"
        ColTipoPagamento.Width = 85

        Me.GrigliaScadenze.Columns.Insert(0, ColDataScadenza) 'Aggiungo la colonna
        Me.GrigliaScadenze.Columns.Insert(1, ColImportoScadenza) 'Aggiungo la colonna
        Me.GrigliaScadenze.Columns.Insert(2, ColCodicePagamento) 'Aggiungo la colonna
        Me.GrigliaScadenze.Columns.Insert(3, ColDescrizionePagamento) 'Aggiungo la colonna
        Me.GrigliaScadenze.Columns.Insert(4, ColPulsante) 'Aggiungo la colonna
        Me.GrigliaScadenze.Columns.Insert(5, ColPulsanteEXE) 'Aggiungo la colonna
        Me.GrigliaScadenze.Columns.Insert(6, ColIndiceScadenza) 'Aggiungo la colonna
        Me.GrigliaScadenze.Columns.Insert(7, ColDareScadenza) 'Aggiungo la colonna
        Me.GrigliaScadenze.Columns.Insert(8, ColAvere) 'Aggiungo la colonna
        Me.GrigliaScadenze.Columns.Insert(9, ColSaldata) 'Aggiungo la colonna
        ' Columns 0 to 9 are inserted first, so this insert works only while NumColPrezzoTotale
        ' equals 10, the column count at this point. Any other value either throws or shifts the
        ' column that SalvaScadenze and CaricaScadenze read as TipoPagamento.
        Me.GrigliaScadenze.Columns.Insert(NumColPrezzoTotale, ColTipoPagamento) 'Aggiungo la colonna

        ' Gestisco la visualizzazione delle colonne
        If (Me.UtilizzaScadenzeManuali.Checked) Then
            Me.GrigliaScadenze.Columns(5).Visible = True
        Else
            Me.GrigliaScadenze.Columns(5).Visible = False
        End If

        Call VisualizzaNascondiColonnaModificaScadenza() ' Visualizza o nasconde la colonna con i pulsanti per modificare le scadenze e la calcolatrice
        ' Columns 2 and 6 to 10 are always hidden. They carry the payment code, the schedule
        ' index, the Dare, Avere and Saldata values and TipoPagamento, which are loaded and saved
        ' with each row but not shown.
        Me.GrigliaScadenze.Columns(2).Visible = False
        ' In automatic mode the payment description column is hidden as well, and the amount
        ' column fills the remaining width.
        If (Me.ScadenzeAutomatiche.Checked) Then
            Me.GrigliaScadenze.Columns(3).Visible = False
        End If
        Me.GrigliaScadenze.Columns(6).Visible = False
        Me.GrigliaScadenze.Columns(7).Visible = False
        Me.GrigliaScadenze.Columns(8).Visible = False
        Me.GrigliaScadenze.Columns(9).Visible = False
        Me.GrigliaScadenze.Columns(NumColPrezzoTotale).Visible = False

        ' Imposto la colonna come non ordinabile
        For Indice As Integer = 0 To GrigliaScadenze.ColumnCount - 1 ' Scorro le colonne e Imposto la colonna come non ordinabile
            GrigliaScadenze.Columns(Indice).SortMode = DataGridViewColumnSortMode.NotSortable
        Next Indice

    End Sub 'DimensionaGrigliaScadenze

    ' Salvo le scadenze
    Public Sub SalvaScadenze()

        Dim Comando As New MySql.Data.MySqlClient.MySqlCommand()
        Dim ComandSql As String

        ' Istruzioni per la tabella scadenze documenti
        ComandSql = "DELETE from TabellaScadenzeDocumenti where IndiceDocumento = @IndiceDocumentoDel; "
        Comando.Parameters.AddWithValue("@IndiceDocumentoDel", Val(Me.Indice.Text))
        ' Every row gets its own parameter names by adding the row index as a suffix, because all
        ' INSERTs share one command. With 14 values per row plus the DELETE parameter, 3 rows give
        ' 43 parameters, such as @DataScadenza0 to @DataScadenza2.
        For Indice As Integer = 0 To Me.GrigliaScadenze.RowCount - 1
            Dim Suffisso As String = Indice.ToString()
            ComandSql += "INSERT INTO TabellaScadenzeDocumenti (IndiceDocumento, CodiceDocumento, TipoDocumento, NumeroDocumento, SerieDocumento, DataDocumento, " & _
                         " IndiceAnagrafica, CodiceAnagrafica, RagioneSociale, DataScadenza, ImportoScadenza, CodicePagamento, DescrizionePagamento, TipoPagamento) "
            ComandSql += "VALUES ("
            ComandSql += "@IndiceDocumento" & Suffisso & ", " ' IndiceDocumento
            Comando.Parameters.AddWithValue("@IndiceDocumento" & Suffisso, Val(Me.Indice.Text))
            ComandSql += "@CodiceDocumento" & Suffisso & ", " ' CodiceDocumento
            Comando.Parameters.AddWithValue("@CodiceDocumento" & Suffisso, FunzioniGenerali.ConvertiInStringa(Me.CodiceDocumento.Text))
            ComandSql += "@TipoDocumento" & Suffisso & ", " ' TipoDocumento
            Comando.Parameters.AddWithValue("@TipoDocumento" & Suffisso, FunzioniGenerali.ConvertiInStringa(Me.TipoDocumento.Text))
            ComandSql += "@NumeroDocumento" & Suffisso & ", " ' NumeroDocumento
            Comando.Parameters.AddWithValue("@NumeroDocumento" & Suffisso, Val(Me.NumeroDocumento.Text))
            ComandSql += "@SerieDocumento" & Suffisso & ", " ' SerieDocumento
            Comando.Parameters.AddWithValue("@SerieDocumento" & Suffisso, FunzioniGenerali.ConvertiInStringa(Me.SerieDocumento.Text))
            ComandSql += "@DataDocumento" & Suffisso & ", " ' DataDocumento
            Comando.Parameters.AddWithValue("@DataDocumento" & Suffisso, FunzioniGenerali.ConvertiInDataPerDBMySQL(DateValue(Me.DataDocumento.Text)))
            ComandSql += "@IndiceAnagrafica" & Suffisso & ", " ' IndiceAnagrafica
            Comando.Parameters.AddWithValue("@IndiceAnagrafica" & Suffisso, Val(Me.IndiceAnagrafica.Text))
            ComandSql += "@CodiceAnagrafica" & Suffisso & ", " ' CodiceAnagrafica
            Comando.Parameters.AddWithValue("@CodiceAnagrafica" & Suffisso, FunzioniGenerali.ConvertiInStringa(Me.CodiceAnagrafica.Text))
            ComandSql += "@RagioneSociale" & Suffisso & ", " ' RagioneSociale
            Comando.Parameters.AddWithValue("@RagioneSociale" & Suffisso, FunzioniGenerali.ConvertiInStringa(Me.RagioneSociale.Text))
            ComandSql += "@DataScadenza" & Suffisso & ", " ' DataScadenza
            ' Cell 0 holds the short date string written by CaricaScadenze, and DateValue parses
            ' it back using the current culture. An empty or unparsable cell raises an exception
            ' and nothing is executed.
            Comando.Parameters.AddWithValue("@DataScadenza" & Suffisso, FunzioniGenerali.ConvertiInDataPerDBMySQL(DateValue(Me.GrigliaScadenze.Rows(Indice).Cells(0).FormattedValue)))
            ComandSql += "@ImportoScadenza" & Suffisso & ", " ' ImportoScadenza
            Comando.Parameters.AddWithValue("@ImportoScadenza" & Suffisso, FunzioniGenerali.ConvertiInNumeroPerDB(Me.GrigliaScadenze.Rows(Indice).Cells(1).FormattedValue))
            ComandSql += "@CodicePagamento" & Suffisso & ", " ' CodicePagamento
            Comando.Parameters.AddWithValue("@CodicePagamento" & Suffisso, FunzioniGenerali.ConvertiInStringa(Me.GrigliaScadenze.Rows(Indice).Cells(2).FormattedValue))
            ComandSql += "@DescrizionePagamento" & Suffisso & ", " ' DescrizionePagamento
            Comando.Parameters.AddWithValue("@DescrizionePagamento" & Suffisso, FunzioniGenerali.ConvertiInStringa(Me.GrigliaScadenze.Rows(Indice).Cells(3).FormattedValue))
            ComandSql += "@TipoPagamento" & Suffisso & " " ' TipoPagamento
            ' TipoPagamento is stored in the grid column with index NumColPrezzoTotale (10), the
            ' column inserted last by DimensionaGrigliaScadenze.
            Comando.Parameters.AddWithValue("@TipoPagamento" & Suffisso, FunzioniGenerali.ConvertiInStringa(Me.GrigliaScadenze.Rows(Indice).Cells(NumColPrezzoTotale).FormattedValue))
            ComandSql += "); "
        Next Indice

        ' The DELETE and all INSERTs go out as one text in a single ExecuteNonQuery call, running
        ' in the order they were appended.
        Comando.CommandText = ComandSql
        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()
        Comando.Dispose()

    End Sub 'SalvaScadenze

    ' Carico le scadenze
    Public Sub CaricaScadenze()

        Dim ComandSql As String
        Dim Comando As New MySql.Data.MySqlClient.MySqlCommand()
        Dim Reader As MySql.Data.MySqlClient.MySqlDataReader
        Dim Contatore As Integer

        ' Rebuilding the grid first discards existing rows and columns, so rows added below start
        ' at index 0 and match Contatore.
        Call DimensionaGrigliaScadenze() ' Dimensiona la griglia

        ComandSql = "Select TabellaScadenze.Indice, DataScadenza, ImportoScadenza, TabellaScadenzeDocumenti.CodicePagamento as CodicePagamento, TabellaScadenzeDocumenti.DescrizionePagamento as DescrizionePagamento, " & _
                    "Avere, Dare, Saldata, TipoPagamento " & _
                    "FROM TabellaScadenzeDocumenti " & _
                    "INNER JOIN TabellaScadenze " & _
                    "ON TabellaScadenze.IndiceDocumentoAssociato = TabellaScadenzeDocumenti.IndiceDocumento and TabellaScadenze.Data = TabellaScadenzeDocumenti.DataScadenza " & _
                    "where IndiceDocumento = " & Val(Me.Indice.Text) & " " & _
                    "GROUP by Indice order by DataScadenza, Indice "

        Comando.CommandText = ComandSql
        Comando.Connection = ConnessioneDB
        Reader = Comando.ExecuteReader
        Me.GrigliaScadenze.RowCount = 0
        Contatore = 0
        If (Reader.HasRows()) Then
            Do While Reader.Read
                Me.GrigliaScadenze.Rows.Add()
                ' The date is stored as a formatted short date string, not as a DateTime.
                ' SalvaScadenze relies on parsing this text back.
                Me.GrigliaScadenze.Rows(Contatore).Cells(0).Value = FormatDateTime(CDate(Reader.Item("DataScadenza")), DateFormat.ShortDate)
                Me.GrigliaScadenze.Rows(Contatore).Cells(1).Value = Reader.Item("ImportoScadenza")
                Me.GrigliaScadenze.Rows(Contatore).Cells(2).Value = Reader.Item("CodicePagamento")
                Me.GrigliaScadenze.Rows(Contatore).Cells(3).Value = Reader.Item("DescrizionePagamento")
                Me.GrigliaScadenze.Rows(Contatore).Cells(6).Value = Reader.Item("Indice")
                Me.GrigliaScadenze.Rows(Contatore).Cells(7).Value = Reader.Item("Avere")
                Me.GrigliaScadenze.Rows(Contatore).Cells(8).Value = Reader.Item("Dare")
                Me.GrigliaScadenze.Rows(Contatore).Cells(9).Value = Reader.Item("Saldata")
                Me.GrigliaScadenze.Rows(Contatore).Cells(NumColPrezzoTotale).Value = Reader.Item("TipoPagamento")
                Contatore = Contatore + 1 ' Aumento il contatore
            Loop
        End If
        ' The reader has to be closed before the same connection can run another command.
        Reader.Close()

        Me.GrigliaScadenze.ClearSelection() ' Deseleziona la griglia

    End Sub 'CaricaScadenze

#End Region

End Class
