' Shows and manages a job's data on a form, driven by the job index in IndiceCommessa, which is
' read through Val so that empty or non-numeric text counts as 0, meaning no job is selected. Two
' public routines fill read-only grids from the MySQL connection ConnessioneDB: the due dates of
' the job's documents, and the rows of its documents whose type moves or orders stock. Each clears
' and hides its grid, adds fixed columns, and binds a DataSet view. The rest handles the UI: the
' print button, bold fonts on checked options, the attachments button and its counter (read
' through ConnessioneDB_FILE), and placeholder labels over the code and notes boxes.
Partial Public Class F_Commessa
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Rebuilds GrigliaTempScadenze from nothing on every call. It resets the grid, returns early
    ''' with an empty grid when no job is selected, and otherwise queries, adds seventeen columns
    ''' and binds.
    ''' </summary>
    Public Sub AggiornaGrigliaTempScadenze()

        ' The grid stays hidden while its columns are removed and re-added. It is shown again on
        ' both exits: the early return below and the end of the routine, which also runs after a
        ' caught error.
        GrigliaTempScadenze.Visible = False

        ' DataSource must be cleared first, because a DataGridView throws when RowCount is set
        ' while the grid is bound. ColumnCount = 0 then drops the columns added by the previous
        ' call, so the inserts at positions 0 to 16 start from an empty grid.
        GrigliaTempScadenze.DataSource = Nothing
        GrigliaTempScadenze.RowCount = 1
        GrigliaTempScadenze.CurrentCell = Nothing
        GrigliaTempScadenze.ColumnCount = 0
        GrigliaTempScadenze.Refresh()
        ' With auto-generation off, only the columns created below appear. Otherwise every field
        ' returned by the select * joins would be appended.
        GrigliaTempScadenze.AutoGenerateColumns = False

        ' Val gives 0 for "" or "abc" and 12 for "12abc", so any text without a leading number
        ' leaves the grid empty.
        If Val(IndiceCommessa.Text) = 0 Then

            GrigliaTempScadenze.Visible = True
            Exit Sub
        End If

        ' Sub public, lanciata anche all'inizializzazione del database quindi non serve lanciare init database
        Dim SelTemp As String = "select * from " & _
                            "(TabellaScadenze LEFT JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaScadenze.CodiceDocumentoAssociato) " & _
                            "INNER JOIN TabellaDocumenti ON TabellaDocumenti.Indice = TabellaScadenze.IndiceDocumentoAssociato " & _
                            "where TabellaDocumenti.IndiceCommessa = " & Val(IndiceCommessa.Text) & " " & _
                            "ORDER BY TabellaDocumenti.Indice, TabellaScadenze.Indice "

        ' The query keeps due dates that have no matching TabellaParametriDocumenti row (LEFT
        ' JOIN), but drops those whose TabellaDocumenti row is missing (INNER JOIN). It filters on
        ' the job index as a number, so text "12" becomes "= 12". Rows come out grouped by
        ' document, then in due-date index order.
        Try

            Dim TabellaTemp As New DataSet
            ' Fill opens ConnessioneDB itself if it is closed and closes it again afterwards. The
            ' table name "TabellaScadenze" is the key used again when binding below.
            Dim ComandoTemp As New MySql.Data.MySqlClient.MySqlDataAdapter(SelTemp, ConnessioneDB)
            ComandoTemp.Fill(TabellaTemp, "TabellaScadenze")


            ' Each DataPropertyName must equal a column name in the result set to be filled. A
            ' name absent from the result leaves that grid column unbound and blank. Name is the
            ' key for lookups such as Columns("Indice").
            Dim ColIndice As New DataGridViewTextBoxColumn
            ColIndice.DataPropertyName = "Indice"
            ColIndice.HeaderText = "Indice"
            ColIndice.Name = "Indice"
            ColIndice.Width = 100


            Dim ColIndiceDocumentoAssociato As New DataGridViewTextBoxColumn
            ColIndiceDocumentoAssociato.DataPropertyName = "IndiceDocumentoAssociato"
            ColIndiceDocumentoAssociato.HeaderText = "IndiceDocumentoAssociato"
            ColIndiceDocumentoAssociato.Name = "IndiceDocumentoAssociato"
            ColIndiceDocumentoAssociato.Width = 100

            Dim ColIndiceAnagrafica As New DataGridViewTextBoxColumn
            ColIndiceAnagrafica.DataPropertyName = "IndiceAnagrafica"
            ColIndiceAnagrafica.HeaderText = "IndiceAnagrafica"
            ColIndiceAnagrafica.Name = "IndiceAnagrafica"
            ColIndiceAnagrafica.Width = 100

            Dim ColData As New DataGridViewTextBoxColumn
            ColData.DataPropertyName = "Data"
            ColData.HeaderText = "Data"
            ColData.Name = "Data"
            ColData.Width = 100

            ' The column reads the field "Anagrafica" but is headed "Ragione Sociale". Its Name is
            ' also "Anagrafica", so code that looks it up by name must use that.
            Dim ColRagioneSociale As New DataGridViewTextBoxColumn
            ColRagioneSociale.DataPropertyName = "Anagrafica"
            ColRagioneSociale.HeaderText = "Ragione Sociale"
            ColRagioneSociale.Name = "Anagrafica"
            ColRagioneSociale.Width = 100

            Dim ColDescrizione As New DataGridViewTextBoxColumn
            ColDescrizione.DataPropertyName = "Descrizione255"
            ColDescrizione.HeaderText = "Descrizione"
            ColDescrizione.Name = "Descrizione255"
            ColDescrizione.Width = 100

            Dim ColRiferimento As New DataGridViewTextBoxColumn
            ColRiferimento.DataPropertyName = "Riferimento"
            ColRiferimento.HeaderText = "Riferimento"
            ColRiferimento.Name = "Riferimento"
            ColRiferimento.Width = 100

            Dim ColCodicePagamento As New DataGridViewTextBoxColumn
            ColCodicePagamento.DataPropertyName = "CodicePagamento"
            ColCodicePagamento.HeaderText = "Pagam."
            ColCodicePagamento.Name = "CodicePagamento"
            ColCodicePagamento.Width = 100

            Dim ColCodiceBanca As New DataGridViewTextBoxColumn
            ColCodiceBanca.DataPropertyName = "CodiceBanca"
            ColCodiceBanca.HeaderText = "Banca"
            ColCodiceBanca.Name = "CodiceBanca"
            ColCodiceBanca.Width = 100

            Dim ColDare As New DataGridViewTextBoxColumn
            ColDare.DataPropertyName = "Dare"
            ColDare.HeaderText = "Dare"
            ColDare.Name = "Dare"
            ' The format string only affects how the value is displayed. The bound value stays
            ' numeric, so sorting the column still orders by amount.
            ColDare.DefaultCellStyle.Format = g_FormatoValuta
            ColDare.Width = 100

            Dim ColAvere As New DataGridViewTextBoxColumn
            ColAvere.DataPropertyName = "Avere"
            ColAvere.HeaderText = "Avere"
            ColAvere.Name = "Avere"
            ColAvere.DefaultCellStyle.Format = g_FormatoValuta
            ColAvere.Width = 100

            Dim ColResiduo As New DataGridViewTextBoxColumn
            ColResiduo.DataPropertyName = "ResiduoDaPagare"
            ColResiduo.HeaderText = "Residuo"
            ColResiduo.Name = "ResiduoDaPagare"
            ColResiduo.DefaultCellStyle.Format = g_FormatoValuta
            ColResiduo.Width = 100

            Dim ColAperta As New DataGridViewTextBoxColumn
            ColAperta.DataPropertyName = "Aperta"
            ColAperta.HeaderText = "Aperta"
            ColAperta.Name = "Aperta"
            ColAperta.Width = 100

            Dim ColSaldata As New DataGridViewTextBoxColumn
            ColSaldata.DataPropertyName = "Saldata"
            ColSaldata.HeaderText = "Saldata"
            ColSaldata.Name = "Saldata"
            ColSaldata.Width = 100

            Dim ColInsoluta As New DataGridViewTextBoxColumn
            ColInsoluta.DataPropertyName = "Insoluta"
            ColInsoluta.HeaderText = "Insoluta"
            ColInsoluta.Name = "Insoluta"
            ColInsoluta.Width = 100

            Dim ColRiferimentoDocumentoInterno As New DataGridViewTextBoxColumn
            ColRiferimentoDocumentoInterno.DataPropertyName = "RiferimentoDocumentoInterno"
            ColRiferimentoDocumentoInterno.HeaderText = "RiferimentoDocumentoInterno"
            ColRiferimentoDocumentoInterno.Name = "RiferimentoDocumentoInterno"
            ColRiferimentoDocumentoInterno.Width = 100

            Dim ColRiferimentoDocumentoFornitore As New DataGridViewTextBoxColumn
            ColRiferimentoDocumentoFornitore.DataPropertyName = "RiferimentoDocumentoFornitore"
            ColRiferimentoDocumentoFornitore.HeaderText = "RiferimentoDocumentoFornitore"
            ColRiferimentoDocumentoFornitore.Name = "RiferimentoDocumentoFornitore"
            ColRiferimentoDocumentoFornitore.Width = 100


            ' Because all columns were removed above, inserting at 0 to 16 in sequence produces
            ' exactly this left-to-right display order.
            GrigliaTempScadenze.Columns.Insert(0, ColIndice)
            GrigliaTempScadenze.Columns.Insert(1, ColIndiceDocumentoAssociato)
            GrigliaTempScadenze.Columns.Insert(2, ColIndiceAnagrafica)
            GrigliaTempScadenze.Columns.Insert(3, ColData)
            GrigliaTempScadenze.Columns.Insert(4, ColRagioneSociale)
            GrigliaTempScadenze.Columns.Insert(5, ColDescrizione)
            GrigliaTempScadenze.Columns.Insert(6, ColRiferimento)
            GrigliaTempScadenze.Columns.Insert(7, ColCodicePagamento)
            GrigliaTempScadenze.Columns.Insert(8, ColCodiceBanca)
            GrigliaTempScadenze.Columns.Insert(9, ColDare)
            GrigliaTempScadenze.Columns.Insert(10, ColAvere)
            GrigliaTempScadenze.Columns.Insert(11, ColResiduo)
            GrigliaTempScadenze.Columns.Insert(12, ColAperta)
            GrigliaTempScadenze.Columns.Insert(13, ColSaldata)
            GrigliaTempScadenze.Columns.Insert(14, ColInsoluta)
            GrigliaTempScadenze.Columns.Insert(15, ColRiferimentoDocumentoInterno)
            GrigliaTempScadenze.Columns.Insert(16, ColRiferimentoDocumentoFornitore)


            ' Binding the table's DefaultView lets clicks on column headers sort through the view
            ' without running the query again.
            GrigliaTempScadenze.DataSource = TabellaTemp.Tables("TabellaScadenze").DefaultView

        Catch Quale_erore As Exception

            ' Any error from the connection, the query or the column setup is only reported. The
            ' grid is left with whatever columns were added before the failure, unbound, and is
            ' still made visible below.
            MessageBox.Show(Quale_erore.Message)

        Finally

        End Try

        GrigliaTempScadenze.Visible = True
        ' Binding normally selects the first cell. Clearing the selection leaves no row
        ' highlighted after a refresh.
        GrigliaTempScadenze.ClearSelection()

    End Sub

    ''' <summary>
    ''' Same rebuild pattern as the due-date grid, applied to the detail rows of the job's
    ''' documents. Only documents whose type parameters carry a stock or ordering flag are included.
    ''' </summary>
    Public Sub AggiornaGrigliaTempArticoli()

        GrigliaTempArticoli.Visible = False

        GrigliaTempArticoli.DataSource = Nothing
        GrigliaTempArticoli.RowCount = 1
        GrigliaTempArticoli.CurrentCell = Nothing
        GrigliaTempArticoli.ColumnCount = 0
        GrigliaTempArticoli.Refresh()
        GrigliaTempArticoli.AutoGenerateColumns = False

        ' No job selected (Val gives 0): the grid is left empty and visible.
        If Val(IndiceCommessa.Text) = 0 Then

            GrigliaTempArticoli.Visible = True
            Exit Sub
        End If

        ' Sub public, lanciata anche all'inizializzazione del database quindi non serve lanciare init database
        Dim SelTemp As String = "Select TabellaDocumenti.Indice, TabellaRighe.Indice, TabellaRighe.IndiceDocumento, TabellaRighe.Codice, TabellaRighe.Descrizione, TabellaRighe.UM, TabellaRighe.Qta, " & _
                "TabellaRighe.PrezzoUnitario, TabellaRighe.Sconto1, TabellaRighe.Sconto2, TabellaRighe.CodiceIva, TabellaRighe.ValoreIva, TabellaRighe.Totale, TabellaRighe.Imponibile, " & _
                "TabellaRighe.Iva, TabellaRighe.Ivato, TabellaRighe.Carica, TabellaRighe.Scarica, TabellaRighe.OrdinaPerCliente, TabellaRighe.OrdinaAFornitore " & _
                "From (TabellaDocumenti INNER JOIN TabellaRighe ON TabellaRighe.IndiceDocumento = TabellaDocumenti.Indice) " & _
                "INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaDocumenti.CodiceDocumento " & _
                "Where TabellaDocumenti.IndiceCommessa = " & Val(IndiceCommessa.Text) & " " & _
                "and (TabellaParametriDocumenti.CaricaMagazzino = 1 or " & _
                "TabellaParametriDocumenti.ScaricaMagazzino = 1 or " & _
                "TabellaParametriDocumenti.OrdinaAFornitoreMagazzino = 1 or " & _
                "TabellaParametriDocumenti.OrdinaDaClienteMagazzino = 1 ) "

        ' Rows are sorted by document date, then document index, then row index, so a document's
        ' rows stay together in entry order. The INNER JOIN on TabellaParametriDocumenti leaves
        ' out documents with no parameter row. This differs from the LEFT JOIN in the due-date
        ' grid. A document passes when any one of the four magazzino flags equals 1.
        SelTemp = SelTemp & " ORDER BY TabellaDocumenti.DataDocumento, TabellaDocumenti.Indice, TabellaRighe.Indice "

        Try

            Dim TabellaTemp As New DataSet
            Dim ComandoTemp As New MySql.Data.MySqlClient.MySqlDataAdapter(SelTemp, ConnessioneDB)
            ' The DataSet table is named "TabellaDocumenti" even though it holds row-level data.
            ' The binding below looks it up by that same name.
            ComandoTemp.Fill(TabellaTemp, "TabellaDocumenti")


            Dim ColIndice As New DataGridViewTextBoxColumn
            ColIndice.DataPropertyName = "TabellaRighe.Indice"
            ColIndice.HeaderText = "TabellaRighe.Indice"
            ColIndice.Name = "TabellaRighe.Indice"
            ColIndice.Width = 100


            Dim ColIndiceDocumentoAssociato As New DataGridViewTextBoxColumn
            ColIndiceDocumentoAssociato.DataPropertyName = "IndiceDocumento"
            ColIndiceDocumentoAssociato.HeaderText = "IndiceDocumento"
            ColIndiceDocumentoAssociato.Name = "IndiceDocumento"
            ColIndiceDocumentoAssociato.Width = 100

            Dim ColCodice As New DataGridViewTextBoxColumn
            ColCodice.DataPropertyName = "Codice"
            ColCodice.HeaderText = "Codice"
            ColCodice.Name = "Codice"
            ColCodice.Width = 100

            Dim ColDescrizione As New DataGridViewTextBoxColumn
            ColDescrizione.DataPropertyName = "Descrizione"
            ColDescrizione.HeaderText = "Descrizione"
            ColDescrizione.Name = "Descrizione"
            ColDescrizione.Width = 100

            Dim ColUm As New DataGridViewTextBoxColumn
            ColUm.DataPropertyName = "UM"
            ColUm.HeaderText = "UM"
            ColUm.Name = "UM"
            ColUm.Width = 100

            Dim ColQta As New DataGridViewTextBoxColumn
            ColQta.DataPropertyName = "Qta"
            ColQta.HeaderText = "Qta"
            ColQta.Name = "Qta"
            ' g_FormatoQta is used for the quantity columns (Qta, Scarica, Carica,
            ' OrdinaPerCliente, OrdinaAFornitore) and g_FormatoValuta for prices and amounts.
            ' Sconto1, Sconto2, CodiceIva and ValoreIva show their raw values.
            ColQta.DefaultCellStyle.Format = g_FormatoQta
            ColQta.Width = 100

            Dim ColPrezzoUnitario As New DataGridViewTextBoxColumn
            ColPrezzoUnitario.DataPropertyName = "PrezzoUnitario"
            ColPrezzoUnitario.HeaderText = "PrezzoUnitario"
            ColPrezzoUnitario.Name = "PrezzoUnitario"
            ColPrezzoUnitario.DefaultCellStyle.Format = g_FormatoValuta
            ColPrezzoUnitario.Width = 100

            Dim ColSconto1 As New DataGridViewTextBoxColumn
            ColSconto1.DataPropertyName = "Sconto1"
            ColSconto1.HeaderText = "Sconto1"
            ColSconto1.Name = "Sconto1"
            ColSconto1.Width = 100

            Dim ColSconto2 As New DataGridViewTextBoxColumn
            ColSconto2.DataPropertyName = "Sconto2"
            ColSconto2.HeaderText = "Sconto2"
            ColSconto2.Name = "Sconto2"
            ColSconto2.Width = 100

            Dim ColCodiceIva As New DataGridViewTextBoxColumn
            ColCodiceIva.DataPropertyName = "CodiceIva"
            ColCodiceIva.HeaderText = "CodiceIva"
            ColCodiceIva.Name = "CodiceIva"
            ColCodiceIva.Width = 100

            Dim ColValoreIva As New DataGridViewTextBoxColumn
            ColValoreIva.DataPropertyName = "ValoreIva"
            ColValoreIva.HeaderText = "ValoreIva"
            ColValoreIva.Name = "ValoreIva"
            ColValoreIva.Width = 100

            Dim ColImponibile As New DataGridViewTextBoxColumn
            ColImponibile.DataPropertyName = "Imponibile"
            ColImponibile.HeaderText = "Imponibile"
            ColImponibile.Name = "Imponibile"
            ColImponibile.DefaultCellStyle.Format = g_FormatoValuta
            ColImponibile.Width = 100


            Dim ColIva As New DataGridViewTextBoxColumn
            ColIva.DataPropertyName = "Iva"
            ColIva.HeaderText = "Iva"
            ColIva.Name = "Iva"
            ColIva.DefaultCellStyle.Format = g_FormatoValuta
            ColIva.Width = 100

            Dim ColIvato As New DataGridViewTextBoxColumn
            ColIvato.DataPropertyName = "Ivato"
            ColIvato.HeaderText = "Ivato"
            ColIvato.Name = "Ivato"
            ColIvato.DefaultCellStyle.Format = g_FormatoValuta
            ColIvato.Width = 100

            Dim ColScarica As New DataGridViewTextBoxColumn
            ColScarica.DataPropertyName = "Scarica"
            ColScarica.HeaderText = "Scarica"
            ColScarica.Name = "Scarica"
            ColScarica.DefaultCellStyle.Format = g_FormatoQta
            ColScarica.Width = 100

            Dim ColCarica As New DataGridViewTextBoxColumn
            ColCarica.DataPropertyName = "Carica"
            ColCarica.HeaderText = "Carica"
            ColCarica.Name = "Carica"
            ColCarica.DefaultCellStyle.Format = g_FormatoQta
            ColCarica.Width = 100

            Dim ColOrdinaPerCliente As New DataGridViewTextBoxColumn
            ColOrdinaPerCliente.DataPropertyName = "OrdinaPerCliente"
            ColOrdinaPerCliente.HeaderText = "OrdinaPerCliente"
            ColOrdinaPerCliente.Name = "OrdinaPerCliente"
            ColOrdinaPerCliente.DefaultCellStyle.Format = g_FormatoQta
            ColOrdinaPerCliente.Width = 100

            Dim ColOrdinaAFornitore As New DataGridViewTextBoxColumn
            ColOrdinaAFornitore.DataPropertyName = "OrdinaAFornitore"
            ColOrdinaAFornitore.HeaderText = "OrdinaAFornitore"
            ColOrdinaAFornitore.Name = "OrdinaAFornitore"
            ColOrdinaAFornitore.DefaultCellStyle.Format = g_FormatoQta
            ColOrdinaAFornitore.Width = 100

            ' Eighteen columns are inserted in display order. Scarica comes before Carica here,
            ' the reverse of the select list, because the grid follows insertion order, not query
            ' order.
            GrigliaTempArticoli.Columns.Insert(0, ColIndice)
            GrigliaTempArticoli.Columns.Insert(1, ColIndiceDocumentoAssociato)
            GrigliaTempArticoli.Columns.Insert(2, ColCodice)
            GrigliaTempArticoli.Columns.Insert(3, ColDescrizione)
            GrigliaTempArticoli.Columns.Insert(4, ColUm)
            GrigliaTempArticoli.Columns.Insert(5, ColQta)
            GrigliaTempArticoli.Columns.Insert(6, ColPrezzoUnitario)
            GrigliaTempArticoli.Columns.Insert(7, ColSconto1)
            GrigliaTempArticoli.Columns.Insert(8, ColSconto2)
            GrigliaTempArticoli.Columns.Insert(9, ColCodiceIva)
            GrigliaTempArticoli.Columns.Insert(10, ColValoreIva)
            GrigliaTempArticoli.Columns.Insert(11, ColImponibile)
            GrigliaTempArticoli.Columns.Insert(12, ColIva)
            GrigliaTempArticoli.Columns.Insert(13, ColIvato)
            GrigliaTempArticoli.Columns.Insert(14, ColScarica)
            GrigliaTempArticoli.Columns.Insert(15, ColCarica)
            GrigliaTempArticoli.Columns.Insert(16, ColOrdinaPerCliente)
            GrigliaTempArticoli.Columns.Insert(17, ColOrdinaAFornitore)

            ' Binds the view of the table filled above. After an error this line is skipped and
            ' the grid stays unbound.
            GrigliaTempArticoli.DataSource = TabellaTemp.Tables("TabellaDocumenti").DefaultView

        Catch Quale_erore As Exception

            MessageBox.Show(Quale_erore.Message)

        Finally

        End Try

        GrigliaTempArticoli.Visible = True
        GrigliaTempArticoli.ClearSelection()

    End Sub

    ''' <summary>
    ''' Opens the multi-payment form in job mode. When a job is selected, it preloads that job by
    ''' index and puts the cursor on the received amount.
    ''' </summary>
    Private Sub SaldaPiùScadenze_Click(sender As System.Object, e As System.EventArgs) Handles SaldaPiùScadenze.Click

        ' Show comes first, so the form's Load has already run before the fields below are
        ' written. Whatever Load initialises cannot overwrite them.
        F_SaldaPiuScadenze.Show()
        F_SaldaPiuScadenze.Commesse.Checked = True
        If Val(IndiceCommessa.Text) = 0 Then
        Else
            ' The number from Val is written back as text, so "0012" becomes "12".
            ' CaricaDatiAnagrafica("Indice") then looks the record up by that index.
            F_SaldaPiuScadenze.IndiceAnagrafica.Text = Val(IndiceCommessa.Text)
            F_SaldaPiuScadenze.CaricaDatiAnagrafica("Indice")
            F_SaldaPiuScadenze.ImportoRicevuto.Focus()

        End If


    End Sub

    ''' <summary>
    ''' Prints the selected job through the preview form, after making sure at least one section is
    ''' chosen.
    ''' </summary>
    Private Sub Stampa_Click(sender As System.Object, e As System.EventArgs) Handles Stampa.Click


        ' If no section is ticked, all four are ticked, so printing with nothing chosen gives the
        ' full report. This happens even when no job is selected. ImpostaGrassettoCheck is called
        ' because setting Checked from code does not raise the MouseUp handlers that normally
        ' refresh the fonts.
        If Not StampaDocumenti.Checked And Not StampaScadenzeDaSaldare.Checked And Not StampaScadenzeSaldate.Checked And Not StampaArticoli.Checked Then

            StampaDocumenti.Checked = True
            StampaScadenzeDaSaldare.Checked = True
            StampaScadenzeSaldate.Checked = True
            StampaArticoli.Checked = True
            ImpostaGrassettoCheck()

        End If

        ' Without a job index the print stops and focus goes to the code box, so the user can
        ' enter a job there.
        If Val(IndiceCommessa.Text) = 0 Then
            MsgBox("Selezionare la commessa da stampare!", MsgBoxStyle.Critical)
            CodiceCommessa.Focus()
            Exit Sub
        Else

            ' The report name and an empty selection query go into globals before the preview form
            ' is shown. They are the only values passed to it here.
            g_ReportStampa = "StampaCommessa"
            g_QuerySelezioneReport = ""

            ' The wait cursor covers the time Show takes to load the preview. The default cursor
            ' comes back as soon as Show returns.
            Me.Cursor = Cursors.WaitCursor

            F_AnteprimaDiStampa.Show()
            Me.Cursor = Cursors.Default

        End If


    End Sub

    ''' <summary>
    ''' Runs InserisciArticoli with whatever code is currently in CodiceArticolo.
    ''' </summary>
    Private Sub CercaArticolo_Click(sender As System.Object, e As System.EventArgs) Handles CercaArticolo.Click

        InserisciArticoli()

    End Sub

    ''' <summary>
    ''' Enabling rule: the article code box is usable whenever grouping by code is on. Search and
    ''' reset also need a job index above 0. Turning grouping off also clears the code.
    ''' </summary>
    Private Sub RaggruppaPerCodice_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RaggruppaPerCodice.CheckedChanged

        If RaggruppaPerCodice.Checked = False Then
            CodiceArticolo.Enabled = False
            CercaArticolo.Enabled = False
            ResetCodiceArticolo.Enabled = False
            CodiceArticolo.Text = ""
        Else
            CodiceArticolo.Enabled = True
            If Val(IndiceCommessa.Text) > 0 Then
                CercaArticolo.Enabled = True
                ResetCodiceArticolo.Enabled = True
            Else
                CercaArticolo.Enabled = False
                ResetCodiceArticolo.Enabled = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Changing job clears the article code and re-applies the same enabling rule used when
    ''' grouping is switched on or off.
    ''' </summary>
    Private Sub IndiceCommessa_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles IndiceCommessa.SelectedIndexChanged

        CodiceArticolo.Text = ""

        If Val(IndiceCommessa.Text) > 0 And RaggruppaPerCodice.Checked = True Then
            CercaArticolo.Enabled = True
            ResetCodiceArticolo.Enabled = True
        Else
            CercaArticolo.Enabled = False
            ResetCodiceArticolo.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Clears the article code and then runs InserisciArticoli again with the empty code.
    ''' </summary>
    Private Sub ResetCodiceArticolo_Click(sender As System.Object, e As System.EventArgs) Handles ResetCodiceArticolo.Click

        CodiceArticolo.Text = ""
        InserisciArticoli()

    End Sub

    ''' <summary>
    ''' Applies bold Arial 9 to each checked option and regular to the others. There are three
    ''' exclusive groups: document filter, article filter, grouping. The four print checkboxes are
    ''' handled independently. When nothing in a group is checked, its fonts are left unchanged.
    ''' When two in a group are checked, the later block wins: with TuttiDocumenti and
    ''' SoloDocumentiCheCreanoCreditoDebito both checked, the second ends bold and TuttiDocumenti
    ''' regular.
    ''' </summary>
    Public Sub ImpostaGrassettoCheck()

        If TuttiDocumenti.Checked = True Then
            TuttiDocumenti.Font = New System.Drawing.Font("Arial", 9, FontStyle.Bold)
            SoloDocumentiCheCreanoCreditoDebito.Font = New System.Drawing.Font("Arial", 9, FontStyle.Regular)
            SoloDocumentiCheNonCreanoCreditoDebito.Font = New System.Drawing.Font("Arial", 9, FontStyle.Regular)
        End If

        If SoloDocumentiCheCreanoCreditoDebito.Checked = True Then
            SoloDocumentiCheCreanoCreditoDebito.Font = New System.Drawing.Font("Arial", 9, FontStyle.Bold)
            TuttiDocumenti.Font = New System.Drawing.Font("Arial", 9, FontStyle.Regular)
            SoloDocumentiCheNonCreanoCreditoDebito.Font = New System.Drawing.Font("Arial", 9, FontStyle.Regular)
        End If

        If SoloDocumentiCheNonCreanoCreditoDebito.Checked = True Then
            SoloDocumentiCheNonCreanoCreditoDebito.Font = New System.Drawing.Font("Arial", 9, FontStyle.Bold)
            SoloDocumentiCheCreanoCreditoDebito.Font = New System.Drawing.Font("Arial", 9, FontStyle.Regular)
            TuttiDocumenti.Font = New System.Drawing.Font("Arial", 9, FontStyle.Regular)
        End If

        If TuttiArticoli.Checked = True Then
            TuttiArticoli.Font = New System.Drawing.Font("Arial", 9, FontStyle.Bold)
            SoloArticoli.Font = New System.Drawing.Font("Arial", 9, FontStyle.Regular)
            SoloArticoliMovimentati.Font = New System.Drawing.Font("Arial", 9, FontStyle.Regular)
        End If

        If SoloArticoli.Checked = True Then
            SoloArticoli.Font = New System.Drawing.Font("Arial", 9, FontStyle.Bold)
            TuttiArticoli.Font = New System.Drawing.Font("Arial", 9, FontStyle.Regular)
            SoloArticoliMovimentati.Font = New System.Drawing.Font("Arial", 9, FontStyle.Regular)
        End If

        If SoloArticoliMovimentati.Checked = True Then
            SoloArticoliMovimentati.Font = New System.Drawing.Font("Arial", 9, FontStyle.Bold)
            SoloArticoli.Font = New System.Drawing.Font("Arial", 9, FontStyle.Regular)
            TuttiArticoli.Font = New System.Drawing.Font("Arial", 9, FontStyle.Regular)
        End If

        If RaggruppaPerCodice.Checked = True Then
            RaggruppaPerCodice.Font = New System.Drawing.Font("Arial", 9, FontStyle.Bold)
        Else
            RaggruppaPerCodice.Font = New System.Drawing.Font("Arial", 9, FontStyle.Regular)
        End If

        If StampaDocumenti.Checked = True Then
            StampaDocumenti.Font = New System.Drawing.Font("Arial", 9, FontStyle.Bold)
        Else
            StampaDocumenti.Font = New System.Drawing.Font("Arial", 9, FontStyle.Regular)
        End If

        If StampaScadenzeDaSaldare.Checked = True Then
            StampaScadenzeDaSaldare.Font = New System.Drawing.Font("Arial", 9, FontStyle.Bold)
        Else
            StampaScadenzeDaSaldare.Font = New System.Drawing.Font("Arial", 9, FontStyle.Regular)
        End If

        If StampaScadenzeSaldate.Checked = True Then
            StampaScadenzeSaldate.Font = New System.Drawing.Font("Arial", 9, FontStyle.Bold)
        Else
            StampaScadenzeSaldate.Font = New System.Drawing.Font("Arial", 9, FontStyle.Regular)
        End If

        If StampaArticoli.Checked = True Then
            StampaArticoli.Font = New System.Drawing.Font("Arial", 9, FontStyle.Bold)
        Else
            StampaArticoli.Font = New System.Drawing.Font("Arial", 9, FontStyle.Regular)
        End If


    End Sub

    ''' <summary>
    ''' Each print checkbox re-applies the fonts of all groups when the mouse is released on it.
    ''' </summary>
    Private Sub StampaDocumenti_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles StampaDocumenti.MouseUp
        ImpostaGrassettoCheck()
    End Sub


    Private Sub StampaScadenzeDaSaldare_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles StampaScadenzeDaSaldare.MouseUp
        ImpostaGrassettoCheck()
    End Sub


    Private Sub StampaScadenzeSaldate_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles StampaScadenzeSaldate.MouseUp
        ImpostaGrassettoCheck()
    End Sub

    Private Sub StampaArticoli_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles StampaArticoli.MouseUp
        ImpostaGrassettoCheck()
    End Sub

    ''' <summary>
    ''' Sets the attachments button to the empty look first, then replaces it if the count is
    ''' positive. For example, 3 attachments give "Allegati (3)" with the ImmagineAllegati image,
    ''' while 0 keeps "Allegati ..." with ImmagineAllegati1.
    ''' </summary>
    Public Sub AggiornaLabelAllegati()

        Dim NumeroAllegati As Integer = 0

        Allegati.Text = "Allegati ..."
        Allegati.Image = ImmagineAllegati1.Image

        ' The count comes from a query, so each refresh costs one round trip on
        ' ConnessioneDB_FILE.
        NumeroAllegati = ContaNumeroAllegati(Val(IndiceCommessa.Text))

        If NumeroAllegati > 0 Then
            Allegati.Text = "Allegati " & "(" & NumeroAllegati & ")"
            Allegati.Image = ImmagineAllegati.Image
        Else
            Allegati.Text = "Allegati ..."
            Allegati.Image = ImmagineAllegati1.Image
        End If

    End Sub
    ''' <summary>
    ''' Counts TabellaAllegati rows whose IndiceAssociato equals the job index in
    ''' IndiceCommessa.Text and whose Tipo is 'Commesse'. Unlike a data adapter's Fill,
    ''' ExecuteReader does not open the connection, so ConnessioneDB_FILE must already be open.
    ''' </summary>
    Public Function ContaNumeroAllegati(ByVal IndiceDocumentoTMP As Long) As Integer

        Dim Comando As New MySql.Data.MySqlClient.MySqlCommand
        Dim richiesta As MySql.Data.MySqlClient.MySqlDataReader
        Dim SommaFileTrovata As Integer

        Dim StringaSql As String = " select count(*) as SommaFile from TabellaAllegati where IndiceAssociato = " & Val(IndiceCommessa.Text) & " and Tipo = 'Commesse'"

        Comando.CommandText = StringaSql
        Comando.Connection = ConnessioneDB_FILE


        richiesta = Comando.ExecuteReader()

        ' count(*) always returns one row, so the HasRows and DBNull branches are fallbacks that
        ' give 0. The 64-bit count is converted implicitly to Integer on assignment.
        If richiesta.HasRows Then

            richiesta.Read()

            If Not IsDBNull(richiesta.Item("SommaFile")) Then
                SommaFileTrovata = richiesta.Item("SommaFile")
            Else
                SommaFileTrovata = 0
            End If

        Else

            SommaFileTrovata = 0

        End If

        ' The reader is closed before returning. A MySQL connection allows only one open reader at
        ' a time, so one left open would make later commands on ConnessioneDB_FILE fail.
        richiesta.Close()

        Return SommaFileTrovata

    End Function

    ''' <summary>
    ''' Marks the attachments window as opened from the job form, then shows it modally. The counter
    ''' is refreshed only after the dialog closes, so it reflects files added or removed there.
    ''' </summary>
    Private Sub Allegati_Click(sender As Object, e As EventArgs) Handles Allegati.Click


        g_ChiChiamaFinestraAllegati = "Commesse"
        F_Allegati.ShowDialog()
        AggiornaLabelAllegati()

    End Sub

    ''' <summary>
    ''' The attachments button is usable only while Val of the job index is non-zero.
    ''' </summary>
    Private Sub IndiceCommessa_TextChanged(sender As Object, e As EventArgs) Handles IndiceCommessa.TextChanged

        If Val(IndiceCommessa.Text) = 0 Then
            Allegati.Enabled = False
        Else
            Allegati.Enabled = True
        End If

    End Sub

    '##################################################
    '# Gestione del cambio testo delle label scritte
    '#
    Private Sub LabelCodice_Click(sender As System.Object, e As System.EventArgs) Handles LabelCodice.Click
        ' The label lies over the code box as a placeholder. Clicking it hides it and moves focus
        ' to the box underneath.
        LabelCodice.Visible = False
        CodiceCommessa.Focus()
    End Sub

    ''' <summary>
    ''' On entry the placeholder is hidden. Any existing code is selected so typing replaces it.
    ''' </summary>
    Private Sub CodiceCommessa_GotFocus(sender As System.Object, e As System.EventArgs) Handles CodiceCommessa.GotFocus
        LabelCodice.Visible = False
        If CodiceCommessa.Text <> "" Then
            CodiceCommessa.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' On exit an empty box shows the placeholder again. Any text reloads the job by code through
    ''' CaricaDatiCommessa("Codice"), even when the text did not change.
    ''' </summary>
    Private Sub CodiceCommessa_LostFocus(sender As System.Object, e As System.EventArgs) Handles CodiceCommessa.LostFocus
        If CodiceCommessa.Text = "" Then

            LabelCodice.Visible = True

        Else
            LabelCodice.Visible = False
            CaricaDatiCommessa("Codice")

        End If
    End Sub

    ''' <summary>
    ''' Handles changes made from code while the box is not focused, such as clearing the form: the
    ''' placeholder reappears. While the user types in the focused box it stays hidden.
    ''' </summary>
    Private Sub CodiceCommessa_TextChanged(sender As System.Object, e As System.EventArgs) Handles CodiceCommessa.TextChanged
        If CodiceCommessa.Text = "" And CodiceCommessa.Focused = False Then
            LabelCodice.Visible = True
        Else
            LabelCodice.Visible = False
        End If
    End Sub

    '##################################################
    '# Gestione del cambio testo delle label scritte
    '# Se l annotazione è vuota flippa visible e va in focus con la label sovrapposta
    '#
    Private Sub LabelAnnotazioni_Click(sender As System.Object, e As System.EventArgs) Handles LabelAnnotazioni.Click
        ' Same placeholder behaviour for the notes box: clicking the label hides it and focuses
        ' the box beneath.
        LabelAnnotazioni.Visible = False
        AnnotazioniCommessa.Focus()
    End Sub

    Private Sub AnnotazioniCommessa_GotFocus(sender As System.Object, e As System.EventArgs) Handles AnnotazioniCommessa.GotFocus
        ' On entry the notes placeholder is hidden. Existing notes are selected so typing replaces
        ' them.
        LabelAnnotazioni.Visible = False
        If AnnotazioniCommessa.Text <> "" Then
            AnnotazioniCommessa.SelectAll()
        End If
    End Sub

End Class
