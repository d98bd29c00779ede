' Two form routines fill the shared grid GrigliaUscita with statistics.
' AggiornaGrigliaDocumentiUscita lists one row per document, and AggiornaGrigliaIvaUscita sums VAT
' rows per VAT code. Both unbind and clear the grid, build a MySQL SELECT joined to
' TabellaParametriDocumenti that skips rows with DocumentoDaTerzi set, and turn each non-empty
' filter box into a named parameter. They fill a DataSet through ConnessioneDB, insert hand-built
' columns bound by DataPropertyName, and finish by calling a totals routine. Debit-creating
' amounts are negated only when TipoVisualizzazione selects the credit/debit view, and each call
' replaces whatever the other left in the grid.
Imports MySql.Data.MySqlClient
Imports System.Math
Partial Public Class F_StatisticheNEW
    Inherits System.Windows.Forms.Form

#Region "Funzioni di Aggiornamento delle griglie"

    ''' <summary>
    ''' Rebuilds GrigliaUscita as a per-document list ordered by date and number. It scrolls near
    ''' the end, shows the row count, and calls CalcolaTotaliDocumentiUscita once the grid is bound.
    ''' </summary>
    Public Sub AggiornaGrigliaDocumentiUscita()
        ' GrigliaUscita is shared with the VAT view, so the reset drops the binding and every
        ' column from the previous view. The new columns can then be inserted from index 0 and
        ' picked up by AutoGenerateColumns = False binding.
        GrigliaUscita.DataSource = Nothing
        GrigliaUscita.RowCount = 1
        GrigliaUscita.CurrentCell = Nothing
        GrigliaUscita.ColumnCount = 0
        GrigliaUscita.Refresh()
        GrigliaUscita.AutoGenerateColumns = False

        Dim SelTab As String
        ' One MySqlParameter is added for each filter appended to SelTab below, and its name must
        ' match the @ placeholder written into the SQL.
        Dim Parametri As New List(Of MySqlParameter)

        'NOTA PER CALCOLO : Se il documento è una nota di credito o nota a debito allora i totali vengono moltiplicati per -1 per farli apparire al costo del fornitore
        Dim SegnoDelTotale As String
        ' The text is compared exactly, so any other text, including an empty combo, leaves the
        ' sign at 1 and no amount is negated.
        If TipoVisualizzazione.Text = "Documenti (che creano credito/debito)" Then
            SegnoDelTotale = "-1"
        Else
            SegnoDelTotale = "1"
        End If

        Dim NomeCampoTotaleDocumento As String
        ' Only one of two fixed column names is concatenated into the SQL, so no user text reaches
        ' the query through this variable.
        If VisualizzaTotaleDocumento.Checked = True Then
            NomeCampoTotaleDocumento = "TotaleDocumento"
        Else
            NomeCampoTotaleDocumento = "TotaleDaVisualizzareInCercaDocumenti"
        End If
        ' In each IF chain, CreaCredito = 1 is tested first. A document with both flags set is
        ' therefore never negated, and only CreaDebito-only documents are multiplied by
        ' SegnoDelTotale. For example, TotaleImponibile 100 on a CreaDebito document shows -100 in
        ' the credit/debit view and 100 otherwise. Withholding is always negated when non-zero and
        ' returned as '' when zero. The text returned by QueryGenerale is inserted right after the
        ' DocumentoDaTerzi condition, before the filters below.
        SelTab = "Select TabellaDocumenti.CodiceDocumento, TabellaDocumenti.TipoDocumento, TabellaDocumenti.NumeroDocumento, TabellaDocumenti.SerieDocumento, TabellaDocumenti.DataDocumento, TabellaDocumenti.CodiceAnagrafica, TabellaDocumenti.RagioneSociale, IF(TabellaParametriDocumenti.CreaCredito = 1, TabellaDocumenti.TotaleImponibile, IF(TabellaParametriDocumenti.CreaDebito = 1, TabellaDocumenti.TotaleImponibile * " & SegnoDelTotale & ", IF(TabellaParametriDocumenti.CreaDebito = 0 and TabellaParametriDocumenti.CreaCredito = 0, TabellaDocumenti.TotaleImponibile, TabellaDocumenti.TotaleImponibile))) as TotaleImponibileTMP, IF(TabellaParametriDocumenti.CreaCredito = 1, TabellaDocumenti.TotaleIva, IF(TabellaParametriDocumenti.CreaDebito = 1, TabellaDocumenti.TotaleIva * " & SegnoDelTotale & ", IF(TabellaParametriDocumenti.CreaDebito = 0 and TabellaParametriDocumenti.CreaCredito = 0, TabellaDocumenti.TotaleIva, TabellaDocumenti.TotaleIva))) as TotaleIvaTMP, IF(TabellaParametriDocumenti.CreaCredito = 1, TabellaDocumenti." & NomeCampoTotaleDocumento & ", IF(TabellaParametriDocumenti.CreaDebito = 1, TabellaDocumenti." & NomeCampoTotaleDocumento & " * " & SegnoDelTotale & ", IF(TabellaParametriDocumenti.CreaDebito = 0 and TabellaParametriDocumenti.CreaCredito = 0, TabellaDocumenti." & NomeCampoTotaleDocumento & ", TabellaDocumenti." & NomeCampoTotaleDocumento & "))) as TotaleDocumentoTMP, IF(TabellaDocumenti.TotaleRitenuta <> 0, TabellaDocumenti.TotaleRitenuta * -1,'') as TotaleRitenutaTMP From (TabellaDocumenti INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaDocumenti.CodiceDocumento) LEFT JOIN TabellaAnagrafiche ON TabellaAnagrafiche.Codice = TabellaDocumenti.CodiceAnagrafica WHERE TabellaParametriDocumenti.DocumentoDaTerzi = 0 " & QueryGenerale()

        'CREAZIONE STRINGA DI CERCA
        If Campo1Anagrafiche.Text <> "" Then SelTab = SelTab & " and TabellaAnagrafiche.Campo1 = @Campo1Anagrafiche " : Parametri.Add(New MySqlParameter("@Campo1Anagrafiche", Campo1Anagrafiche.Text))
        ' Each non-empty CampoN box, Campo1 included, adds an exact-match condition on
        ' TabellaAnagrafiche. Documents without a matching party row get NULL fields from the LEFT
        ' JOIN, so they drop out once any of these filters is set.
        If Campo2Anagrafiche.Text <> "" Then SelTab = SelTab & " and TabellaAnagrafiche.Campo2 = @Campo2Anagrafiche " : Parametri.Add(New MySqlParameter("@Campo2Anagrafiche", Campo2Anagrafiche.Text))
        If Campo3Anagrafiche.Text <> "" Then SelTab = SelTab & " and TabellaAnagrafiche.Campo3 = @Campo3Anagrafiche " : Parametri.Add(New MySqlParameter("@Campo3Anagrafiche", Campo3Anagrafiche.Text))
        If Campo4Anagrafiche.Text <> "" Then SelTab = SelTab & " and TabellaAnagrafiche.Campo4 = @Campo4Anagrafiche " : Parametri.Add(New MySqlParameter("@Campo4Anagrafiche", Campo4Anagrafiche.Text))
        If Campo5Anagrafiche.Text <> "" Then SelTab = SelTab & " and TabellaAnagrafiche.Campo5 = @Campo5Anagrafiche " : Parametri.Add(New MySqlParameter("@Campo5Anagrafiche", Campo5Anagrafiche.Text))
        If Campo6Anagrafiche.Text <> "" Then SelTab = SelTab & " and TabellaAnagrafiche.Campo6 = @Campo6Anagrafiche " : Parametri.Add(New MySqlParameter("@Campo6Anagrafiche", Campo6Anagrafiche.Text))
        If Campo7Anagrafiche.Text <> "" Then SelTab = SelTab & " and TabellaAnagrafiche.Campo7 = @Campo7Anagrafiche " : Parametri.Add(New MySqlParameter("@Campo7Anagrafiche", Campo7Anagrafiche.Text))
        If Campo8Anagrafiche.Text <> "" Then SelTab = SelTab & " and TabellaAnagrafiche.Campo8 = @Campo8Anagrafiche " : Parametri.Add(New MySqlParameter("@Campo8Anagrafiche", Campo8Anagrafiche.Text))
        If Campo9Anagrafiche.Text <> "" Then SelTab = SelTab & " and TabellaAnagrafiche.Campo9 = @Campo9Anagrafiche " : Parametri.Add(New MySqlParameter("@Campo9Anagrafiche", Campo9Anagrafiche.Text))

        ' Matches the agent code stored on the document itself, not on the party record.
        If CodiceAgente.Text <> "" Then SelTab = SelTab & " and TabellaDocumenti.CodiceAgente = @CodiceAgente" : Parametri.Add(New MySqlParameter("@CodiceAgente", CodiceAgente.Text))

        If ComboRiferimentoDocumento.Text <> "" Then SelTab = SelTab & " and TabellaDocumenti.ComboRiferimentoDocumento = @ComboRiferimentoDocumento " : Parametri.Add(New MySqlParameter("@ComboRiferimentoDocumento", ComboRiferimentoDocumento.Text))
        If CodiceDocumentoUscita.Text <> "" Then SelTab = SelTab & " and TabellaDocumenti.CodiceDocumento = @CodiceDocumentoUscita " : Parametri.Add(New MySqlParameter("@CodiceDocumentoUscita", CodiceDocumentoUscita.Text))
        ' This pairs with the sign chosen above: the credit/debit view keeps only documents with
        ' CreaCredito or CreaDebito set, and it is the only case where debits are negated.
        If TipoVisualizzazione.Text = "Documenti (che creano credito/debito)" Then SelTab = SelTab & " and (TabellaParametriDocumenti.CreaCredito = 1 or TabellaParametriDocumenti.CreaDebito = 1) "
        'FINE CREAZIONE STRINGA DI CERCA
        SelTab = SelTab & " order by TabellaDocumenti.datadocumento, TabellaDocumenti.numerodocumento "

        Try
            Dim dsDocumenti As New DataSet()
            Dim daDocumenti As New MySqlDataAdapter(SelTab, ConnessioneDB)
            ' The parameters are attached to the adapter's SelectCommand so that Fill substitutes
            ' them for the @ placeholders in SelTab.
            daDocumenti.SelectCommand.Parameters.AddRange(Parametri.ToArray())
            daDocumenti.Fill(dsDocumenti, "TabellaDocumenti")

            'Colonna INDICE
            Dim Colonna1 As New DataGridViewTextBoxColumn()
            ' The query selects no Indice field, so this column has nothing to bind to. It is
            ' inserted first and hidden after the Try.
            Colonna1.DataPropertyName = "Indice"
            Colonna1.HeaderText = "Indice"
            Colonna1.Name = "Indice"


            'Colonna CODICE DOCUMENTO
            Dim Colonna2 As New DataGridViewTextBoxColumn()
            Colonna2.DataPropertyName = "CodiceDocumento"
            Colonna2.HeaderText = "Cod."
            Colonna2.Name = "CodiceDocumento"
            ' Setting SelectionBackColor equal to BackColor keeps selected cells looking
            ' unselected. The same pattern repeats on the other coloured columns.
            Colonna2.DefaultCellStyle.BackColor = Color.White
            Colonna2.DefaultCellStyle.SelectionBackColor = Color.White

            Colonna2.Width = 50

            'Colonna TIPO DOCUMENTO
            Dim Colonna3 As New DataGridViewTextBoxColumn()
            Colonna3.DataPropertyName = "TipoDocumento"
            Colonna3.HeaderText = "Documento"
            Colonna3.Name = "TipoDocumento"

            Colonna3.DefaultCellStyle.BackColor = Color.White
            Colonna3.DefaultCellStyle.SelectionBackColor = Color.White

            Colonna3.Width = 150


            'Colonna NUMERO DOCUMENTO
            Dim Colonna4 As New DataGridViewTextBoxColumn()
            Colonna4.DataPropertyName = "NumeroDocumento"
            Colonna4.HeaderText = "N°"
            Colonna4.Name = "NumeroDocumento"
            Colonna4.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            Colonna4.DefaultCellStyle.BackColor = Color.White
            Colonna4.DefaultCellStyle.SelectionBackColor = Color.White

            Colonna4.Width = 40

            'Colonna SERIE DOCUMENTO
            Dim Colonna5 As New DataGridViewTextBoxColumn()
            Colonna5.DataPropertyName = "SerieDocumento"
            Colonna5.HeaderText = "S."
            Colonna5.Name = "SerieDocumento"

            Colonna5.DefaultCellStyle.BackColor = Color.White
            Colonna5.DefaultCellStyle.SelectionBackColor = Color.White

            Colonna5.Width = 30

            'Colonna DATA DOCUMENTO
            Dim Colonna6 As New DataGridViewTextBoxColumn()
            Colonna6.DataPropertyName = "DataDocumento"
            Colonna6.HeaderText = "Data"
            Colonna6.Name = "DataDocumento"

            Colonna6.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            Colonna6.DefaultCellStyle.BackColor = Color.White
            Colonna6.DefaultCellStyle.SelectionBackColor = Color.White

            Colonna6.Width = 70

            'Colonna CODICE ANAGRAFICA
            Dim Colonna7 As New DataGridViewTextBoxColumn()
            Colonna7.DataPropertyName = "CodiceAnagrafica"
            Colonna7.HeaderText = "Codice"
            Colonna7.Name = "CodiceAnagrafica"
            Colonna7.Width = 60

            'Colonna RAGIONE SOCIALE
            Dim Colonna8 As New DataGridViewTextBoxColumn()
            Colonna8.DataPropertyName = "RagioneSociale"
            Colonna8.HeaderText = "Ragione Sociale"
            Colonna8.Name = "RagioneSociale"
            Colonna8.Width = 240
            ' Fill lets the party name absorb any spare grid width, and Width only acts as its
            ' starting size.
            Colonna8.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            'Colonna TOTALE IMPONIBLE
            Dim Colonna10 As New DataGridViewTextBoxColumn()
            Colonna10.DataPropertyName = "TotaleImponibileTMP"
            Colonna10.HeaderText = "Imponibile"
            Colonna10.Name = "TotaleImponibileTMP"

            Colonna10.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' g_FormatoValuta is applied as the display format of every amount column in both
            ' views.
            Colonna10.DefaultCellStyle.Format = g_FormatoValuta

            Colonna10.DefaultCellStyle.BackColor = Color.WhiteSmoke
            Colonna10.DefaultCellStyle.SelectionBackColor = Color.WhiteSmoke
            Colonna10.Width = 100

            'Colonna TOTALE IVA
            Dim Colonna11 As New DataGridViewTextBoxColumn()
            Colonna11.DataPropertyName = "TotaleIvaTMP"
            Colonna11.HeaderText = "Iva"
            Colonna11.Name = "TotaleIvaTMP"
            Colonna11.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Colonna11.DefaultCellStyle.Format = g_FormatoValuta

            Colonna11.DefaultCellStyle.BackColor = Color.WhiteSmoke
            Colonna11.DefaultCellStyle.SelectionBackColor = Color.WhiteSmoke
            Colonna11.Width = 70

            'Colonna TOTALE DOCUMENTO
            Dim Colonna12 As New DataGridViewTextBoxColumn()
            Colonna12.DataPropertyName = "TotaleDocumentoTMP"
            Colonna12.HeaderText = "Totale"
            Colonna12.Name = "TotaleDocumentoTMP"
            Colonna12.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Colonna12.DefaultCellStyle.Format = g_FormatoValuta

            ' The totals column borrows the background of the TipoDocumentoUscita control, so its
            ' colour follows that control.
            Colonna12.DefaultCellStyle.BackColor = TipoDocumentoUscita.BackColor
            Colonna12.DefaultCellStyle.SelectionBackColor = TipoDocumentoUscita.BackColor
            Colonna12.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
            Colonna12.Width = 100

            'Colonna TOTALE RITENUTA
            Dim Colonna14 As New DataGridViewTextBoxColumn()
            ' A document with zero withholding shows a blank cell here, because the query returns
            ' '' instead of 0.
            Colonna14.DataPropertyName = "TotaleRitenutaTMP"
            Colonna14.HeaderText = "Ritenuta"
            Colonna14.Name = "TotaleRitenutaTMP"
            Colonna14.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Colonna14.DefaultCellStyle.BackColor = Color.WhiteSmoke
            Colonna14.DefaultCellStyle.SelectionBackColor = Color.WhiteSmoke
            Colonna14.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
            Colonna14.Width = 60
            Colonna14.DefaultCellStyle.Format = g_FormatoValuta

            ' The insertion index sets the display order, and index 0 must stay Indice because the
            ' code after the Try hides Columns(0).
            GrigliaUscita.Columns.Insert(0, Colonna1)
            GrigliaUscita.Columns.Insert(1, Colonna2)
            GrigliaUscita.Columns.Insert(2, Colonna3)
            GrigliaUscita.Columns.Insert(3, Colonna4)
            GrigliaUscita.Columns.Insert(4, Colonna5)
            GrigliaUscita.Columns.Insert(5, Colonna6)
            GrigliaUscita.Columns.Insert(6, Colonna7)
            GrigliaUscita.Columns.Insert(7, Colonna8)
            GrigliaUscita.Columns.Insert(8, Colonna10)
            GrigliaUscita.Columns.Insert(9, Colonna11)
            GrigliaUscita.Columns.Insert(10, Colonna12)
            ' The withholding column is added only when the EsistenzaDocumentiConRitenutaTMP flag
            ' is set elsewhere in the class. Otherwise the grid ends at the totals column.
            If EsistenzaDocumentiConRitenutaTMP = True Then GrigliaUscita.Columns.Insert(11, Colonna14)
            ' The binding is set after all columns exist, so rows fill only the inserted columns
            ' matched by DataPropertyName.
            GrigliaUscita.DataSource = dsDocumenti.Tables("TabellaDocumenti").DefaultView

        Catch ex As Exception
            ' The error text is shown, and execution then continues with the layout steps below
            ' whatever was built before the failure.
            MessageBox.Show(ex.Message)
        Finally
        End Try

        GrigliaUscita.Columns(0).Visible = False

        Dim y As Int32

        ' Sorting is disabled on every column so the rows keep the date and number order given by
        ' the SQL.
        For y = 0 To GrigliaUscita.ColumnCount - 1
            GrigliaUscita.Columns(y).SortMode = DataGridViewColumnSortMode.NotSortable
        Next y

        GrigliaUscita.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.False
        ' Wrapping is turned off first, so AllCells resizing gives single-line rows.
        GrigliaUscita.AutoResizeRows(DataGridViewAutoSizeRowsMode.AllCells)
        ' The view scrolls to the most recent documents. For example, with 10 rows, index 8
        ' becomes the top visible row. With 2 rows or fewer, no scrolling is needed.
        If GrigliaUscita.RowCount > 2 Then
            GrigliaUscita.FirstDisplayedScrollingRowIndex = (GrigliaUscita.RowCount - 2)
        End If
        ' The totals are computed only after the grid is bound, so CalcolaTotaliDocumentiUscita
        ' works on the rows just loaded.
        CalcolaTotaliDocumentiUscita()
        TotaleRecordUscita.Visible = True
        ' The count shown is the grid's RowCount at this point, read after binding and totals.
        TotaleRecordUscita.Text = "... visualizzati: " & GrigliaUscita.RowCount
        GrigliaUscita.Visible = True
        GrigliaUscita.ClearSelection()
    End Sub

    ''' <summary>
    ''' Rebuilds GrigliaUscita as one summary row per VAT code, summed from TabellaIvaDelDocumento
    ''' with the same credit/debit sign rule as the document list. It hides the record counter and
    ''' finishes with CalcolaTotaliIvaUscita.
    ''' </summary>
    Public Sub AggiornaGrigliaIvaUscita()
        ' This is the same full reset as the document view, because both views share GrigliaUscita
        ' and insert their columns from index 0.
        GrigliaUscita.DataSource = Nothing
        GrigliaUscita.RowCount = 1
        GrigliaUscita.CurrentCell = Nothing
        GrigliaUscita.ColumnCount = 0
        GrigliaUscita.Refresh()
        GrigliaUscita.AutoGenerateColumns = False

        Dim SelTab As String
        Dim Parametri As New List(Of MySqlParameter)

        'NOTA PER CALCOLO : Se il documento è una nota di credito o nota a debito allora i totali vengono moltiplicati per -1 per farli apparire al costo del fornitore
        Dim SegnoDelTotale As String
        ' The text tested here differs from the one in the document view. Each view negates debits
        ' only under its own "Iva" or "Documenti" option.
        If TipoVisualizzazione.Text = "Iva (documenti che creano credito/debito)" Then
            SegnoDelTotale = "-1"
        Else
            SegnoDelTotale = "1"
        End If
        ' Grouping by TabellaIvaDelDocumento.Codice makes MIN(Codice) equal the group key, so
        ' PrimoDiCodice and PrimoDiCodiceIva always hold the same value. Only the second one is
        ' bound to a column. Each SUM applies the credit-first IF chain row by row before adding.
        ' For example, in the credit/debit view, a CreaCredito row of 100 plus a CreaDebito row of
        ' 50 on the same code gives 50.
        SelTab = "Select MIN(TabellaIvaDelDocumento.Codice) as PrimoDiCodice, sum(IF(TabellaParametriDocumenti.CreaCredito = 1, TabellaIvaDelDocumento.Imponibile, IF(TabellaParametriDocumenti.CreaDebito = 1, TabellaIvaDelDocumento.Imponibile * " & SegnoDelTotale & ", IF(TabellaParametriDocumenti.CreaDebito = 0 and TabellaParametriDocumenti.CreaCredito = 0, TabellaIvaDelDocumento.Imponibile, TabellaIvaDelDocumento.Imponibile)))) as SommaDiTotaleImponibile, sum(IF(TabellaParametriDocumenti.CreaCredito = 1, TabellaIvaDelDocumento.Importo, IF(TabellaParametriDocumenti.CreaDebito = 1, TabellaIvaDelDocumento.Importo * " & SegnoDelTotale & ", IF(TabellaParametriDocumenti.CreaDebito = 0 and TabellaParametriDocumenti.CreaCredito = 0, TabellaIvaDelDocumento.Importo, TabellaIvaDelDocumento.Importo)))) as SommaDiTotaleIva, sum(IF(TabellaParametriDocumenti.CreaCredito = 1, TabellaIvaDelDocumento.TotaleIvato, IF(TabellaParametriDocumenti.CreaDebito = 1, TabellaIvaDelDocumento.TotaleIvato * " & SegnoDelTotale & ", IF(TabellaParametriDocumenti.CreaDebito = 0 and TabellaParametriDocumenti.CreaCredito = 0, TabellaIvaDelDocumento.TotaleIvato, TabellaIvaDelDocumento.TotaleIvato)))) as SommaDiTotaleIvato, MIN(TabellaIvaDelDocumento.Codice) as PrimoDiCodiceIva, MIN(TabellaIvaDelDocumento.Valore) as PrimoDiValoreIva From (TabellaIvaDelDocumento INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaIvaDelDocumento.CodiceDocumento) LEFT JOIN TabellaAnagrafiche ON TabellaAnagrafiche.Codice = TabellaIvaDelDocumento.CodiceAnagrafica WHERE TabellaParametriDocumenti.DocumentoDaTerzi = 0 "

        ' CodiceAnagrafica is written without a table prefix, so it resolves against whichever
        ' joined table has that column.
        If CodiceAnagrafica.Text <> "" Then SelTab = SelTab & " and CodiceAnagrafica = @CodiceAnagrafica " : Parametri.Add(New MySqlParameter("@CodiceAnagrafica", CodiceAnagrafica.Text))
        ' These are the same exact-match party filters as the document view. Once one is set, VAT
        ' rows with no matching party row are excluded.
        If Campo1Anagrafiche.Text <> "" Then SelTab = SelTab & " and TabellaAnagrafiche.Campo1 = @Campo1Anagrafiche " : Parametri.Add(New MySqlParameter("@Campo1Anagrafiche", Campo1Anagrafiche.Text))
        If Campo2Anagrafiche.Text <> "" Then SelTab = SelTab & " and TabellaAnagrafiche.Campo2 = @Campo2Anagrafiche " : Parametri.Add(New MySqlParameter("@Campo2Anagrafiche", Campo2Anagrafiche.Text))
        If Campo3Anagrafiche.Text <> "" Then SelTab = SelTab & " and TabellaAnagrafiche.Campo3 = @Campo3Anagrafiche " : Parametri.Add(New MySqlParameter("@Campo3Anagrafiche", Campo3Anagrafiche.Text))
        If Campo4Anagrafiche.Text <> "" Then SelTab = SelTab & " and TabellaAnagrafiche.Campo4 = @Campo4Anagrafiche " : Parametri.Add(New MySqlParameter("@Campo4Anagrafiche", Campo4Anagrafiche.Text))
        If Campo5Anagrafiche.Text <> "" Then SelTab = SelTab & " and TabellaAnagrafiche.Campo5 = @Campo5Anagrafiche " : Parametri.Add(New MySqlParameter("@Campo5Anagrafiche", Campo5Anagrafiche.Text))
        If Campo6Anagrafiche.Text <> "" Then SelTab = SelTab & " and TabellaAnagrafiche.Campo6 = @Campo6Anagrafiche " : Parametri.Add(New MySqlParameter("@Campo6Anagrafiche", Campo6Anagrafiche.Text))
        If Campo7Anagrafiche.Text <> "" Then SelTab = SelTab & " and TabellaAnagrafiche.Campo7 = @Campo7Anagrafiche " : Parametri.Add(New MySqlParameter("@Campo7Anagrafiche", Campo7Anagrafiche.Text))
        If Campo8Anagrafiche.Text <> "" Then SelTab = SelTab & " and TabellaAnagrafiche.Campo8 = @Campo8Anagrafiche " : Parametri.Add(New MySqlParameter("@Campo8Anagrafiche", Campo8Anagrafiche.Text))
        If Campo9Anagrafiche.Text <> "" Then SelTab = SelTab & " and TabellaAnagrafiche.Campo9 = @Campo9Anagrafiche " : Parametri.Add(New MySqlParameter("@Campo9Anagrafiche", Campo9Anagrafiche.Text))

        ' Unlike the parameterised filters, the dates are converted by ConvertiInDataPerDBMySQL
        ' and quoted directly into the SQL. Both bounds are inclusive. If only one box holds a
        ' valid date, only that bound is applied, and text that is not a date is ignored.
        If IsDate(Dal.Text) And IsDate(Al.Text) Then SelTab = SelTab & " and DataRiferimento >= '" & ConvertiInDataPerDBMySQL(DateValue(Dal.Text)) & "'  and DataRiferimento <= '" & ConvertiInDataPerDBMySQL(DateValue(Al.Text)) & "' "
        If IsDate(Dal.Text) And Not IsDate(Al.Text) Then SelTab = SelTab & " and DataRiferimento >= '" & ConvertiInDataPerDBMySQL(DateValue(Dal.Text)) & "' "
        If Not IsDate(Dal.Text) And IsDate(Al.Text) Then SelTab = SelTab & " and DataRiferimento <= '" & ConvertiInDataPerDBMySQL(DateValue(Al.Text)) & "' "

        ' Restricts the rows to credit- or debit-creating documents, matching the negation chosen
        ' above for this view.
        If TipoVisualizzazione.Text = "Iva (documenti che creano credito/debito)" Then SelTab = SelTab & " and (TabellaParametriDocumenti.CreaCredito = 1 or TabellaParametriDocumenti.CreaDebito = 1) "

        If CodiceDocumentoUscita.Text <> "" Then SelTab = SelTab & " and TabellaIvaDelDocumento.CodiceDocumento = @CodiceDocumentoUscita " : Parametri.Add(New MySqlParameter("@CodiceDocumentoUscita", CodiceDocumentoUscita.Text))

        ' One output row per VAT code, ordered by that code.
        SelTab = SelTab & " group by TabellaIvaDelDocumento.Codice order by TabellaIvaDelDocumento.Codice "

        Try
            Dim dsDocumenti As New DataSet()
            Dim daDocumenti As New MySqlDataAdapter(SelTab, ConnessioneDB)
            daDocumenti.SelectCommand.Parameters.AddRange(Parametri.ToArray())
            ' The table name given to Fill is the one looked up again when the grid is bound
            ' below.
            daDocumenti.Fill(dsDocumenti, "TabellaIvaDelDocumento")

            'Colonna CODICE IVA
            Dim Colonna1 As New DataGridViewTextBoxColumn()
            ' Fill makes the code column absorb the spare width, and 580 is only its starting
            ' size.
            Colonna1.DataPropertyName = "PrimoDiCodiceIva"
            Colonna1.HeaderText = "Codice"
            Colonna1.Name = "PrimoDiCodiceIva"
            Colonna1.DefaultCellStyle.BackColor = Color.White
            Colonna1.DefaultCellStyle.SelectionBackColor = Color.White
            Colonna1.Width = 580
            Colonna1.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            'Colonna VALORE IVA
            Dim Colonna4 As New DataGridViewTextBoxColumn()
            ' MIN(Valore) gives the lowest rate among the rows grouped under the code. When every
            ' row of a code carries the same rate, that rate is shown.
            Colonna4.DataPropertyName = "PrimoDiValoreIva"
            Colonna4.HeaderText = "Iva %"
            Colonna4.Name = "PrimoDiValoreIva"
            Colonna4.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Colonna4.DefaultCellStyle.BackColor = Color.White
            Colonna4.DefaultCellStyle.SelectionBackColor = Color.White
            Colonna4.Width = 60

            'Colonna TOTALE IMPONIBLE
            Dim Colonna2 As New DataGridViewTextBoxColumn()
            Colonna2.DataPropertyName = "SommaDiTotaleImponibile"
            Colonna2.HeaderText = "Imponibile"
            Colonna2.Name = "SommaDiTotaleImponibile"
            Colonna2.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Colonna2.DefaultCellStyle.Format = g_FormatoValuta

            Colonna2.DefaultCellStyle.BackColor = Color.WhiteSmoke
            Colonna2.DefaultCellStyle.SelectionBackColor = Color.WhiteSmoke
            Colonna2.Width = 100

            'Colonna TOTALE IVA
            Dim Colonna3 As New DataGridViewTextBoxColumn()
            Colonna3.DataPropertyName = "SommaDiTotaleIva"
            Colonna3.HeaderText = "Iva"
            Colonna3.Name = "SommaDiTotaleIva"
            Colonna3.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Colonna3.DefaultCellStyle.Format = g_FormatoValuta

            ' In this view, the tax column rather than the total takes the TipoDocumentoUscita
            ' colour and bold font.
            Colonna3.DefaultCellStyle.BackColor = TipoDocumentoUscita.BackColor
            Colonna3.DefaultCellStyle.SelectionBackColor = TipoDocumentoUscita.BackColor
            Colonna3.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
            Colonna3.Width = 70

            'Colonna TOTALE DOCUMENTO
            Dim Colonna5 As New DataGridViewTextBoxColumn()
            Colonna5.DataPropertyName = "SommaDiTotaleIvato"
            Colonna5.HeaderText = "Totale"
            Colonna5.Name = "SommaDiTotaleIvato"
            Colonna5.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Colonna5.DefaultCellStyle.Format = g_FormatoValuta

            Colonna5.DefaultCellStyle.BackColor = Color.WhiteSmoke
            Colonna5.DefaultCellStyle.SelectionBackColor = Color.WhiteSmoke
            Colonna5.Width = 100

            ' The display order is Codice, Iva %, Imponibile, Iva, Totale, which differs from the
            ' order the column objects were declared in.
            GrigliaUscita.Columns.Insert(0, Colonna1)
            GrigliaUscita.Columns.Insert(1, Colonna4)
            GrigliaUscita.Columns.Insert(2, Colonna2)
            GrigliaUscita.Columns.Insert(3, Colonna3)
            GrigliaUscita.Columns.Insert(4, Colonna5)
            ' The view is bound last, so the grouped rows fill only the five inserted columns.
            GrigliaUscita.DataSource = dsDocumenti.Tables("TabellaIvaDelDocumento").DefaultView

        Catch ex As Exception
        Finally
        End Try

        Dim y As Int32

        ' Every column is made non-sortable so the rows keep the code order from the SQL. If the
        ' Try failed with no columns, the loop does not run.
        For y = 0 To GrigliaUscita.ColumnCount - 1
            GrigliaUscita.Columns(y).SortMode = DataGridViewColumnSortMode.NotSortable
        Next y

        GrigliaUscita.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.False
        GrigliaUscita.AutoResizeRows(DataGridViewAutoSizeRowsMode.AllCells)
        GrigliaUscita.Visible = True
        ' The record counter is hidden here because this view shows summed rows, not documents.
        TotaleRecordUscita.Visible = False
        ' CalcolaTotaliIvaUscita runs after binding, so it reads the grouped rows now in the grid.
        CalcolaTotaliIvaUscita()
        GrigliaUscita.ClearSelection()
    End Sub

#End Region

End Class
