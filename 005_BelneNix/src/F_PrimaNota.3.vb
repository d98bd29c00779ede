' Shows a list of entries with income and expense amounts read from TabellaPrimaNota over a MySQL
' connection, and shows the totals for that list. The load handler styles the grids, restores
' saved settings and fills the combo boxes from the shared DataSetGenericoDiAppoggio tables, then
' builds the main grid once at the end. AggiornaGriglia rebuilds every grid column, binds the
' query result and then calls CalcolaTotali, which runs sum queries and refills GrigliaTotali. The
' NonEseguireAggiorna flag makes AggiornaGriglia return at once while the form is being set up.
' The grid and the totals use the same CompilaQuerySelezioneGenerale filter, so the totals match
' the rows on screen.
Imports MySql.Data.MySqlClient

Partial Public Class F_PrimaNota
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Order matters here: controls are filled while NonEseguireAggiorna is True, because filling
    ''' TipoPagamento can raise its SelectedIndexChanged handler, which calls AggiornaGriglia. The
    ''' grid is then built exactly once at the end.
    ''' </summary>
    Private Sub F_PrimaNota_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)
        Dim i As Integer

        'Icona del Form
        If g_IconaFormImposta = True Then
            Me.Icon = g_IconaForm
        End If

        Me.Text = "BelneNix    -    Prima Nota"

        'Adatto la dimensione della griglia alle impostazioni del programma
        Griglia.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        Griglia.DefaultCellStyle.ForeColor = Color.Black
        Griglia.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        Griglia.ColumnHeadersDefaultCellStyle.ForeColor = Color.Black
        GrigliaConti.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaConti.DefaultCellStyle.ForeColor = Color.Black
        GrigliaTotali.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaTotali.DefaultCellStyle.ForeColor = Color.Black
        GrigliaConti.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Italic)
        GrigliaConti.ColumnHeadersDefaultCellStyle.ForeColor = Color.Black

        ' While this flag is True, AggiornaGriglia exits at its first check, so the setup steps
        ' below cannot trigger partial grid rebuilds.
        NonEseguireAggiorna = True

        ' The saved integer goes through Converti10 into the checkbox. The change flag is reset
        ' right after, so this assignment made by the code does not leave the checkbox marked as
        ' changed.
        DisabilitaCreazioneAutomaticaMovimenti.Checked = Converti10(LeggiVarInteger("F_PrimaNota_DisabilitaCreazioneAutomaticaMovimenti"))
        ModificatoStatoCheckDisabilitaCreazioneAutomaticaMovimenti = False

        Ordinamento.Text = LeggiVarString("F_PrimaNota_Ordinamento")
        ' With no saved value the order defaults to "Crescente". AggiornaGriglia sorts in
        ' descending order only for the exact text "Decrescente", and in ascending order for
        ' anything else.
        If Ordinamento.Text = "" Then Ordinamento.Text = "Crescente"

        Tipo.Text = LeggiVarString("F_PrimaNota_Tipo")

        DataInizioPrimaNota.Text = g_DataInizioPrimaNota

        ' A blank first item allows no year to be chosen.
        Anno.Items.Add("")
        ' i runs from -1 to 10, so the list goes from next year down to ten years ago: twelve
        ' entries after the blank one.
        For i = -1 To 10
            Anno.Items.Add(Year(Now) - i)
        Next
        ' The end date defaults to today, with no time part.
        Al.Text = Now.Date

        'Richiamo le sub che caricano le varie anagrafiche
        DimensionaGrigliaTotali()
        CaricaAnagrafiche()
        CaricaMetodiDiPagamento()

        ' AggiornaGrigliaConti runs while the flag is still set, so any grid refresh it triggers
        ' is suppressed.
        AggiornaGrigliaConti()

        ' The flag is cleared just before the only grid build made by the load handler.
        NonEseguireAggiorna = False

        AggiornaGriglia()

    End Sub

    ''' <summary>
    ''' Fills DescrizionePagamento and TipoPagamento with the same list of payment descriptions.
    ''' Each combo gets a blank first item, so it can be left empty.
    ''' </summary>
    Sub CaricaMetodiDiPagamento()

        DescrizionePagamento.Text = ""
        DescrizionePagamento.Items.Clear()
        DescrizionePagamento.Items.Add("")

        TipoPagamento.Text = ""
        TipoPagamento.Items.Clear()
        TipoPagamento.Items.Add("")


        'Cerco i tipi pagamento ad 1 rata
        Dim selectedRows() As DataRow
        Dim row As DataRow

        ' Only rows with NumeroRate = 1 and MesiPrimaRata = 0 are kept, sorted by Codice. If none
        ' match, both combos hold only the blank item.
        selectedRows = DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Select("NumeroRate = 1 and MesiPrimaRata = 0", "Codice")
        If selectedRows.Count > 0 Then

            For Each row In selectedRows
                DescrizionePagamento.Items.Add(row("Descrizione"))
                TipoPagamento.Items.Add(row("Descrizione"))

            Next

        End If

    End Sub
    Private Sub DescrizionePagamento_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DescrizionePagamento.SelectedIndexChanged
        CaricaCodiceDescrizionePagamento()
    End Sub

    ''' <summary>
    ''' On each key release the typed text is checked. If it no longer matches a known payment
    ''' description, CodicePagamento is cleared, so a code left over from an earlier selection does
    ''' not stay next to free text.
    ''' </summary>
    Private Sub DescrizionePagamento_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DescrizionePagamento.KeyUp
        If EsistenzaDescrizioneMetodoDiPagamento(DescrizionePagamento.Text) = False Then
            CodicePagamento.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Resolves the chosen description to its Codice with a case-insensitive linear scan. The scan
    ''' covers every row of TabellaPagamenti, not only the filtered ones in the combo. The first
    ''' matching row wins when descriptions repeat, and the code stays empty when nothing matches,
    ''' including for the blank item.
    ''' </summary>
    Sub CaricaCodiceDescrizionePagamento()

        Dim IndiceD As Integer

        CodicePagamento.Text = ""
        For IndiceD = 0 To DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows.Count - 1
            If UCase(DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(IndiceD)("Descrizione").ToString) = UCase(ConvertiInStringa(DescrizionePagamento.Text)) Then
                CodicePagamento.Text = DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(IndiceD)("Codice").ToString
                Exit For
            End If
        Next


    End Sub
    ''' <summary>
    ''' Choosing a payment type first resolves its code and then rebuilds the grid. During load the
    ''' rebuild is suppressed by NonEseguireAggiorna.
    ''' </summary>
    Private Sub TipoPagamento_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TipoPagamento.SelectedIndexChanged
        CaricaCodiceTipoPagamento()
        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' Same lookup as CaricaCodiceDescrizionePagamento, but it reads TipoPagamento and writes
    ''' CodiceTipoPagamento. Both are cleared first, so an unmatched text leaves the code empty.
    ''' </summary>
    Sub CaricaCodiceTipoPagamento()

        Dim IndiceD As Integer

        CodiceTipoPagamento.Text = ""
        For IndiceD = 0 To DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows.Count - 1
            If UCase(DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(IndiceD)("Descrizione").ToString) = UCase(ConvertiInStringa(TipoPagamento.Text)) Then
                CodiceTipoPagamento.Text = DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(IndiceD)("Codice").ToString
                Exit For
            End If
        Next

    End Sub

    ''' <summary>
    ''' Fills Soggetto with RagioneSociale from TabellaAnagrafiche rows with Indice &gt; 0, sorted
    ''' by name. Unlike the payment combos, no blank item is added.
    ''' </summary>
    Sub CaricaAnagrafiche()

        Dim selectedRows() As DataRow
        Dim row As DataRow

        'Carico le anagrafiche
        Soggetto.Text = ""
        Soggetto.Items.Clear()

        selectedRows = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Indice > 0", "RagioneSociale")

        If selectedRows.Count > 0 Then

            For Each row In selectedRows
                Soggetto.Items.Add(row("RagioneSociale"))
            Next

        End If

    End Sub

    Sub CaricaConti()

        ' With On Error Resume Next, a failing statement is skipped and execution continues with
        ' the next one until On Error GoTo 0 restores normal error handling.
        On Error Resume Next

        Dim Comando As New MySqlCommand
        Dim RDR As MySqlDataReader
        Dim Temp As String


        Conto.Text = ""
        Conto.Items.Clear()

        ' The text typed in ContoRic is saved and put back after its items are cleared, so the
        ' current value survives the reload. Conto, by contrast, is emptied.
        Temp = ContoRic.Text
        ContoRic.Text = ""
        ContoRic.Items.Clear()
        ContoRic.Text = Temp

        Conto.Items.Add("")
        ContoRic.Items.Add("")

        ' The SQL text is built in the module-level g_Comando, which CalcolaTotaliVisualizzati
        ' also overwrites.
        g_Comando = "Select Conto FROM TabellaContiPrimaNota WHERE Indice > 0 ORDER BY Conto "

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        RDR = Comando.ExecuteReader

        If RDR.HasRows = True Then

            Do While RDR.Read

                ' Both combos get the same account names, in the query's alphabetical order, after
                ' their blank first entry.
                Conto.Items.Add(RDR!Conto)
                ContoRic.Items.Add(RDR!Conto)

            Loop

        End If

        ' The reader must be closed before any other command runs on the same MySqlConnection,
        ' because a connection allows only one open reader at a time.
        RDR.Close()

        On Error GoTo 0

    End Sub
    ''' <summary>
    ''' Rebuilds the main grid from scratch. It clears the old columns, queries the filtered rows,
    ''' creates fourteen columns in a fixed order and binds the DefaultView. It then hides the three
    ''' key columns, turns off sorting, refreshes the totals, sets the scroll position and applies
    ''' the row images.
    ''' </summary>
    Sub AggiornaGriglia()

        Dim Query As String
        Dim GrigliaDataAdapter As MySqlDataAdapter
        Dim GrigliaDataSet As DataSet
        Dim NuovaColonna As DataGridViewTextBoxColumn
        Dim NuovaColonnaC As DataGridViewTextBoxColumn
        Dim NuovaColonnaP As DataGridViewTextBoxColumn
        Dim NuovaColonnaImg As DataGridViewImageColumn
        Dim NuovaColonnaImgPagamento As DataGridViewImageColumn
        Dim TestoColonna As DataGridViewTextBoxColumn
        Dim TestoColonnaFinale As DataGridViewTextBoxColumn
        Dim ColonnaEstremo As DataGridViewTextBoxColumn
        Dim ColonnaEstremoScadenza As DataGridViewTextBoxColumn
        Dim DimensioneColonna As Integer
        Dim Indice As Integer
        Dim NuovaColonnaU As DataGridViewTextBoxColumn
        Dim NuovaColonnaS As DataGridViewTextBoxColumn
        Dim NuovaColonnaE As DataGridViewTextBoxColumn
        Dim NewC As DataGridViewTextBoxColumn

        If NonEseguireAggiorna = True Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        ' The grid stays hidden while it is reset. Setting ColumnCount to 0 removes the previous
        ' columns, so the Insert calls below do not add duplicates.
        Griglia.Visible = False
        Griglia.DataSource = Nothing
        Griglia.RowCount = 1
        Griglia.CurrentCell = Nothing
        Griglia.ColumnCount = 0

        Griglia.Refresh()
        ' With automatic generation off, only the columns inserted below appear, each bound to a
        ' field through its DataPropertyName.
        Griglia.AutoGenerateColumns = False


        Query = "Select * From TabellaPrimaNota Where Indice > 0 "

        ' The selection text is appended straight after "Indice > 0", so it must supply its own
        ' leading connector.
        Query = Query & CompilaQuerySelezioneGenerale()

        ' Indice is the second sort key, so entries with the same Data keep their insertion order,
        ' or its reverse.
        If Ordinamento.Text = "Decrescente" Then
            Query = Query & " ORDER BY Data DESC, Indice DESC"
        Else
            Query = Query & " ORDER BY Data, Indice"
        End If

        Try

            GrigliaDataSet = New DataSet
            GrigliaDataAdapter = New MySqlDataAdapter(Query, ConnessioneDB)

            GrigliaDataAdapter.Fill(GrigliaDataSet, "TabellaPrimaNota")


            ' Creo una colonna
            'Colonna Indice
            TestoColonna = New DataGridViewTextBoxColumn
            TestoColonna.DataPropertyName = "Indice"
            '                    0123456789012
            TestoColonna.HeaderText = "Indice"
            TestoColonna.Name = "Indice"

            'Colonna IndiceAssociatoDocumento
            ColonnaEstremo = New DataGridViewTextBoxColumn
            ColonnaEstremo.DataPropertyName = "IndiceAssociatoDocumento"
            '                    0123456789012
            ColonnaEstremo.HeaderText = "IndiceAssociatoDocumento"
            ColonnaEstremo.Name = "IndiceAssociatoDocumento"

            'Colonna IndiceAssociatoScadenza
            ColonnaEstremoScadenza = New DataGridViewTextBoxColumn
            ColonnaEstremoScadenza.DataPropertyName = "IndiceAssociatoScadenza"
            '                    0123456789012
            ColonnaEstremoScadenza.HeaderText = "IndiceAssociatoScadenza"
            ColonnaEstremoScadenza.Name = "IndiceAssociatoScadenza"

            'COLONNA DA MOSTRARE SE C'E' STATO ALMENO UN PAGAMENTO - PROGRAMMATO O REGISTRATO
            NuovaColonnaImg = New DataGridViewImageColumn
            NuovaColonnaImg.DataPropertyName = ""
            NuovaColonnaImg.HeaderText = ""
            NuovaColonnaImg.Name = ""
            NuovaColonnaImg.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            NuovaColonnaImg.Width = 22

            ' This one-pixel allowance is added to each column width taken from the matching input
            ' control. For example, a Data control 90 wide gives a column 91 wide.
            DimensioneColonna = 1


            'Colonna Data
            NuovaColonna = New DataGridViewTextBoxColumn
            NuovaColonna.DataPropertyName = "Data"
            '                        012345678901
            NuovaColonna.HeaderText = "Data"
            NuovaColonna.Name = "Data"
            NuovaColonna.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            NuovaColonna.Width = Data.Width + DimensioneColonna

            'Colonna Conto
            NuovaColonnaC = New DataGridViewTextBoxColumn
            NuovaColonnaC.DataPropertyName = "Conto"
            '                        0123456
            NuovaColonnaC.HeaderText = "Conto"
            NuovaColonnaC.Name = "Conto"
            NuovaColonnaC.Width = Conto.Width + DimensioneColonna

            'Colonna CodicePagamento
            NuovaColonnaP = New DataGridViewTextBoxColumn
            NuovaColonnaP.DataPropertyName = "CodicePagamento"
            '                        0123456789012345
            NuovaColonnaP.HeaderText = " "
            NuovaColonnaP.Name = "CodicePagamento"
            NuovaColonnaP.Width = CodicePagamento.Width + DimensioneColonna

            'Colonna DescrizionePagamento
            NewC = New DataGridViewTextBoxColumn
            NewC.DataPropertyName = "DescrizionePagamento"
            '                        0123456789012345
            NewC.HeaderText = "Pagamento"
            NewC.Name = "DescrizionePagamento"
            NewC.Width = DescrizionePagamento.Width + DimensioneColonna


            'Colonna Descrizione
            ColumnDescrizione.DataPropertyName = "Descrizione"
            '    012345678901234567890
            ColumnDescrizione.HeaderText = "Descrizione"
            ColumnDescrizione.Name = "Descrizione"
            ColumnDescrizione.Width = Me.Width - 1135

            'Colonna Soggetto
            NuovaColonnaS = New DataGridViewTextBoxColumn
            NuovaColonnaS.DataPropertyName = "Soggetto"
            '                        123456789012
            NuovaColonnaS.HeaderText = "Soggetto"
            NuovaColonnaS.Name = "Soggetto"
            NuovaColonnaS.Width = Soggetto.Width + DimensioneColonna


            'Colonna Entrate
            NuovaColonnaE = New DataGridViewTextBoxColumn
            NuovaColonnaE.DataPropertyName = "Entrate"
            '                         01234
            NuovaColonnaE.HeaderText = "Entrate"
            NuovaColonnaE.Name = "Entrate"
            NuovaColonnaE.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' g_FormatoValuta formats the bound amount, and green text on a light background marks
            ' income.
            NuovaColonnaE.DefaultCellStyle.Format = g_FormatoValuta
            NuovaColonnaE.DefaultCellStyle.BackColor = Color.WhiteSmoke
            NuovaColonnaE.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
            NuovaColonnaE.DefaultCellStyle.ForeColor = Color.Green
            NuovaColonnaE.Width = Entrate.Width + DimensioneColonna

            'Colonna Uscite
            NuovaColonnaU = New DataGridViewTextBoxColumn
            NuovaColonnaU.DataPropertyName = "Uscite"
            '                         01234
            NuovaColonnaU.HeaderText = "Uscite"
            NuovaColonnaU.Name = "Uscite"
            NuovaColonnaU.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            NuovaColonnaU.DefaultCellStyle.Format = g_FormatoValuta
            NuovaColonnaU.DefaultCellStyle.BackColor = Color.WhiteSmoke
            NuovaColonnaU.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
            ' Expenses use the same format and background as income, but in red.
            NuovaColonnaU.DefaultCellStyle.ForeColor = Color.Red
            NuovaColonnaU.Width = Uscite.Width + DimensioneColonna

            'COLONNA DA MOSTRARE SE C'E' STATO ALMENO UN PAGAMENTO - PROGRAMMATO O REGISTRATO
            NuovaColonnaImgPagamento = New DataGridViewImageColumn
            ' Every row starts with the image from PulsantePerImmagine, because this image column
            ' is not bound to any field.
            NuovaColonnaImgPagamento.Image = PulsantePerImmagine.Image
            NuovaColonnaImgPagamento.DataPropertyName = ""
            NuovaColonnaImgPagamento.HeaderText = ""
            NuovaColonnaImgPagamento.Name = ""
            NuovaColonnaImgPagamento.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            NuovaColonnaImgPagamento.Width = 30

            'CREO UNA COLONNA FINALE (SERVE A NIENTE)
            TestoColonnaFinale = New DataGridViewTextBoxColumn
            TestoColonnaFinale.HeaderText = " "
            ' The unbound filler column uses Fill mode, so it takes up whatever width the other
            ' columns leave.
            TestoColonnaFinale.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            TestoColonnaFinale.DefaultCellStyle.SelectionBackColor = Color.White

            ' AGGIUNGO LA COLONNA ALLA GRIGLIA
            Griglia.Columns.Insert(0, TestoColonna)
            Griglia.Columns.Insert(1, ColonnaEstremo)
            Griglia.Columns.Insert(2, ColonnaEstremoScadenza)

            Griglia.Columns.Insert(3, NuovaColonnaImg)
            Griglia.Columns.Insert(4, NuovaColonna)
            Griglia.Columns.Insert(5, NuovaColonnaC)
            Griglia.Columns.Insert(6, NuovaColonnaP)
            Griglia.Columns.Insert(7, NewC)
            Griglia.Columns.Insert(8, ColumnDescrizione)

            Griglia.Columns.Insert(9, NuovaColonnaS)
            Griglia.Columns.Insert(10, NuovaColonnaE)
            Griglia.Columns.Insert(11, NuovaColonnaU)
            Griglia.Columns.Insert(12, NuovaColonnaImgPagamento)

            Griglia.Columns.Insert(13, TestoColonnaFinale)


            ' The binding comes after all columns exist, so each column picks up its field through
            ' DataPropertyName.
            Griglia.DataSource = GrigliaDataSet.Tables("TabellaPrimaNota").DefaultView

        Catch ex As Exception
            ' A query or binding error is only shown in a message box. The steps after the Try
            ' block still run on whatever the grid holds.
            MessageBox.Show(ex.Message)
        Finally

        End Try

        ' These positions are Indice, IndiceAssociatoDocumento and IndiceAssociatoScadenza. They
        ' stay in the row data but are hidden from view.
        Griglia.Columns(0).Visible = False
        Griglia.Columns(1).Visible = False
        Griglia.Columns(2).Visible = False

        ' Header clicks cannot re-sort the rows, so the order is always the query's ORDER BY.
        For Indice = 0 To Griglia.ColumnCount - 1
            Griglia.Columns(Indice).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' ******************************************************************************
        ' Richiamo la sub che calcola totali e totali visualizzati 
        ' ******************************************************************************
        CalcolaTotali()


        ' *****************************************************************************
        If Ordinamento.Text = "Crescente" Then
            ' In ascending order the newest entries are at the bottom, so the view scrolls near
            ' the end. With 50 rows, the first row shown is row 48.
            If Griglia.RowCount > 2 Then
                Griglia.FirstDisplayedScrollingRowIndex = Griglia.RowCount - 2
            End If
        End If
        ' *****************************************************************************

        ' *****************************************************************************
        ' Mostro le immagini abbinate alle varie voci
        ' *****************************************************************************
        ImpostaImmagini()
        ' ******************************************************************************

        ' ******************************************************************************
        ' ******************************************************************************
        If PrimaRigaVisualizzata <> "" And Griglia.RowCount > Val(PrimaRigaVisualizzata) Then
            Griglia.FirstDisplayedScrollingRowIndex = Val(PrimaRigaVisualizzata)
            PrimaRigaVisualizzata = ""
        End If
        ' *****************************************************************************

        Griglia.Visible = True

        Me.Cursor = Cursors.Default

        ' Clearing the selection after the rebuild means no row appears selected until the user
        ' clicks one.
        Griglia.ClearSelection()

    End Sub

    ''' <summary>
    ''' Computes the filtered sums first, then the overall totals, and then rewrites GrigliaTotali
    ''' from the text boxes those steps fill.
    ''' </summary>
    Sub CalcolaTotali()

        ' *****************************************************************************
        ' Calcolo i totali visualizzati
        ' *****************************************************************************
        CalcolaTotaliVisualizzati()
        ' *****************************************************************************

        ' *****************************************************************************
        ' Calcolo i totali storico
        ' *****************************************************************************
        CalcolaTotaliStorico()
        ' *****************************************************************************

        ' ******************************************************************************
        ' Aggiorno la griglia dei totali
        ' ******************************************************************************
        GrigliaTotali.Visible = False

        ' Setting RowCount to 0 drops the rows from the previous call, so the totals grid is
        ' rebuilt, not added to.
        GrigliaTotali.RowCount = 0

        GrigliaTotali.Rows.Add()
        GrigliaTotali.Rows(GrigliaTotali.RowCount - 1).Cells(0).Value = "Entrate:"
        ' The text is parsed back to a number and shown with g_DecimaliValuta decimals and a euro
        ' sign. For example, 1234.5 with 2 decimals becomes 1234.50, grouped according to the
        ' current culture.
        GrigliaTotali.Rows(GrigliaTotali.RowCount - 1).Cells(1).Value = FormatNumber(ConvertiInNumero(TotaleEntrate.Text), g_DecimaliValuta) & " €"
        GrigliaTotali.Rows.Add()
        GrigliaTotali.Rows(GrigliaTotali.RowCount - 1).Cells(0).Value = "Uscite:"
        GrigliaTotali.Rows(GrigliaTotali.RowCount - 1).Cells(1).Value = FormatNumber(ConvertiInNumero(TotaleUscite.Text), g_DecimaliValuta) & " €"
        GrigliaTotali.Rows.Add()
        GrigliaTotali.Rows(GrigliaTotali.RowCount - 1).Cells(0).Value = "Saldo:"
        GrigliaTotali.Rows(GrigliaTotali.RowCount - 1).Cells(1).Value = FormatNumber(ConvertiInNumero(Saldo.Text), g_DecimaliValuta) & " €"
        ' *****************************************************************************

        ' *****************************************************************************
        ' COMPLETO CON LE VOCI RIGUARDANTI IL "VISUALIZZATO" SOLO SE PRESENTE DATA INIZIO
        ' *****************************************************************************
        If IsDateCris(Dal.Text) Then

            ' The first added row stays empty as a separator. The filtered totals are shown only
            ' when Dal holds a date as judged by IsDateCris.
            GrigliaTotali.Rows.Add()
            GrigliaTotali.Rows.Add()
            GrigliaTotali.Rows(GrigliaTotali.RowCount - 1).Cells(0).Value = "Entrate vis.:"
            GrigliaTotali.Rows(GrigliaTotali.RowCount - 1).Cells(1).Value = FormatNumber(ConvertiInNumero(TotaleEntrateVisualizzate.Text), g_DecimaliValuta) & " €"
            GrigliaTotali.Rows.Add()
            GrigliaTotali.Rows(GrigliaTotali.RowCount - 1).Cells(0).Value = "Uscite vis.:"
            GrigliaTotali.Rows(GrigliaTotali.RowCount - 1).Cells(1).Value = FormatNumber(ConvertiInNumero(TotaleUsciteVisualizzate.Text), g_DecimaliValuta) & " €"
            GrigliaTotali.Rows.Add()
            GrigliaTotali.Rows(GrigliaTotali.RowCount - 1).Cells(0).Value = "Saldo vis.:"
            GrigliaTotali.Rows(GrigliaTotali.RowCount - 1).Cells(1).Value = FormatNumber(ConvertiInNumero(TotaleSaldoVisualizzati.Text), g_DecimaliValuta) & " €"

        End If

        GrigliaTotali.Visible = True

        GrigliaTotali.ClearSelection()

    End Sub

    ' **************************************************************************************
    ' sub che calcola i totali visualizzati
    ' **************************************************************************************
    Sub CalcolaTotaliVisualizzati()

        ' Sums Entrate and Uscite with the same CompilaQuerySelezioneGenerale filter as the grid,
        ' so these totals match the rows on screen. SUM returns NULL when no rows match, and that
        ' case is stored as "0".
        Dim Comando As New MySqlCommand
        Dim RDR As MySqlDataReader

        g_Comando = "Select sum(Entrate) as SommaDiEntrate, sum(Uscite) as SommaDiUscite from TabellaPrimaNota"
        g_Comando = g_Comando & " where indice > 0 "

        g_Comando = g_Comando & CompilaQuerySelezioneGenerale()

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB

        RDR = Comando.ExecuteReader

        If RDR.HasRows = True Then

            RDR.Read()

            If IsDBNull(RDR!SommaDiEntrate) = False Then
                TotaleEntrateVisualizzate.Text = RDR!SommaDiEntrate
            Else
                TotaleEntrateVisualizzate.Text = "0"
            End If

            If IsDBNull(RDR!SommaDiUscite) = False Then
                TotaleUsciteVisualizzate.Text = RDR!SommaDiUscite
            Else
                TotaleUsciteVisualizzate.Text = "0"
            End If

        Else

            TotaleEntrateVisualizzate.Text = "0"
            TotaleUsciteVisualizzate.Text = "0"

        End If

        ' The reader is closed before the formatting below, which frees the connection for the
        ' overall totals query that follows.
        RDR.Close()

        ' Each sum is formatted to g_DecimaliValuta decimals with a euro sign.
        TotaleEntrateVisualizzate.Text = FormatNumber(ConvertiInNumero(TotaleEntrateVisualizzate.Text), g_DecimaliValuta) & " €"
        TotaleUsciteVisualizzate.Text = FormatNumber(ConvertiInNumero(TotaleUsciteVisualizzate.Text), g_DecimaliValuta) & " €"
        ' The balance is parsed back from the two formatted texts and subtracted. For example,
        ' 1500 in and 400 out give 1100.
        TotaleSaldoVisualizzati.Text = FormatNumber(ConvertiInNumero(TotaleEntrateVisualizzate.Text) - ConvertiInNumero(TotaleUsciteVisualizzate.Text), g_DecimaliValuta) & " €"

    End Sub
    ' **************************************************************************************

End Class
