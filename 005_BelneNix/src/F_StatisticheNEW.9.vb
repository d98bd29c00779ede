' Two routines rebuild the GrigliaIngresso grid from documents received from third parties
' (DocumentoDaTerzi = 1). One sums VAT by VAT code; the other sums article rows by article code.
' Each one clears the grid, then builds a SQL string from the filter controls on the form. Text
' filters go in as named MySqlParameter values and dates are written into the SQL text. A
' MySqlDataAdapter on ConnessioneDB fills a DataSet, and the routine defines its own grid columns
' and binds the table's DefaultView. Both routines share the same grid and filter controls, so
' each fully replaces the columns left by the other before calling its own totals routine.
Imports MySql.Data.MySqlClient
Partial Public Class F_StatisticheNEW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the VAT summary: one grid row per VAT code, with summed taxable amount, tax and total
    ''' across the matching documents, then refreshes the VAT totals.
    ''' </summary>
    Public Sub AggiornaGrigliaIvaIngresso()
        Dim Appoggio As String
        Dim CreditoDebito As String
        ' Collects values for the @ placeholders added below. A parameter is added only together
        ' with its clause, so every placeholder in the final SQL has a value.
        Dim Parametri As New List(Of MySqlParameter)

        ' The data source must be detached before the columns are reset, because a DataGridView
        ' rejects changes to ColumnCount and RowCount while it is data-bound. Clearing CurrentCell
        ' first stops the grid from holding a current cell on a column that is about to be
        ' removed.
        GrigliaIngresso.DataSource = Nothing
        GrigliaIngresso.RowCount = 1
        GrigliaIngresso.CurrentCell = Nothing
        GrigliaIngresso.ColumnCount = 0
        GrigliaIngresso.Refresh()


        ' With automatic columns off, only the columns defined below appear. Extra result fields
        ' such as PrimoDiCodice stay in the DataView but are not shown.
        GrigliaIngresso.AutoGenerateColumns = False

        ' Sets the sign applied to credit-creating documents. In the credit/debit view they count
        ' negatively against debit documents; in any other view they count positively.
        If TipoVisualizzazione.Text = "Iva (documenti che creano credito/debito)" Then
            CreditoDebito = "-1"
        Else
            CreditoDebito = "1"
        End If

        ' Each sum uses a nested IF. A document with CreaDebito = 1 adds its value unchanged. One
        ' with CreaCredito = 1 adds its value times CreditoDebito, and every other document adds
        ' its value unchanged. For example, in the credit/debit view a debit document with
        ' Imponibile 200 and a credit document with Imponibile 100 give 200 + (100 * -1) = 100. In
        ' the other view they give 300. The non-grouped columns use MIN so they are valid under
        ' the GROUP BY on Codice.
        Appoggio = "Select MIN(TabellaIvaDelDocumento.Codice) as PrimoDiCodice, sum(IF(TabellaParametriDocumenti.CreaDebito = 1, TabellaIvaDelDocumento.Imponibile, IF(TabellaParametriDocumenti.CreaCredito = 1, TabellaIvaDelDocumento.Imponibile * " & CreditoDebito & ", IF(TabellaParametriDocumenti.CreaCredito = 0 and TabellaParametriDocumenti.CreaDebito = 0, TabellaIvaDelDocumento.Imponibile, TabellaIvaDelDocumento.Imponibile)))) as SommaDiTotaleImponibile, sum(IF(TabellaParametriDocumenti.CreaDebito = 1, TabellaIvaDelDocumento.Importo, IF(TabellaParametriDocumenti.CreaCredito = 1, TabellaIvaDelDocumento.Importo * " & CreditoDebito & ", IF(TabellaParametriDocumenti.CreaCredito = 0 and TabellaParametriDocumenti.CreaDebito = 0, TabellaIvaDelDocumento.Importo, TabellaIvaDelDocumento.Importo)))) as SommaDiTotaleIva, sum(IF(TabellaParametriDocumenti.CreaDebito = 1, TabellaIvaDelDocumento.TotaleIvato, IF(TabellaParametriDocumenti.CreaCredito = 1, TabellaIvaDelDocumento.TotaleIvato * " & CreditoDebito & ", IF(TabellaParametriDocumenti.CreaCredito = 0 and TabellaParametriDocumenti.CreaDebito = 0, TabellaIvaDelDocumento.TotaleIvato, TabellaIvaDelDocumento.TotaleIvato)))) as SommaDiTotaleIvato, MIN(TabellaIvaDelDocumento.Codice) as PrimoDiCodiceIva, MIN(TabellaIvaDelDocumento.Valore) as PrimoDiValoreIva From (TabellaIvaDelDocumento INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaIvaDelDocumento.CodiceDocumento) LEFT JOIN TabellaAnagrafiche ON TabellaAnagrafiche.Codice = TabellaIvaDelDocumento.CodiceAnagrafica WHERE TabellaParametriDocumenti.DocumentoDaTerzi = 1 "

        ' An empty text box means no filter. Every filter clause starts with "and", so each one
        ' narrows the base WHERE condition.
        If CodiceAnagrafica.Text <> "" Then
            Appoggio = Appoggio & " and CodiceAnagrafica = @CodiceAnagrafica "
            Parametri.Add(New MySqlParameter("@CodiceAnagrafica", CodiceAnagrafica.Text))
        End If

        ' Because TabellaAnagrafiche is LEFT JOINed, its columns are NULL for documents with no
        ' matching registry record. Once any of these CampoN filters is set, those documents fall
        ' out of the result, because NULL never equals the parameter.
        If Campo1Anagrafiche.Text <> "" Then
            Appoggio = Appoggio & " and TabellaAnagrafiche.Campo1 = @Campo1Anagrafiche "
            Parametri.Add(New MySqlParameter("@Campo1Anagrafiche", Campo1Anagrafiche.Text))
        End If

        If Campo2Anagrafiche.Text <> "" Then
            Appoggio = Appoggio & " and TabellaAnagrafiche.Campo2 = @Campo2Anagrafiche "
            Parametri.Add(New MySqlParameter("@Campo2Anagrafiche", Campo2Anagrafiche.Text))
        End If
        If Campo3Anagrafiche.Text <> "" Then
            Appoggio = Appoggio & " and TabellaAnagrafiche.Campo3 = @Campo3Anagrafiche "
            Parametri.Add(New MySqlParameter("@Campo3Anagrafiche", Campo3Anagrafiche.Text))
        End If
        If Campo4Anagrafiche.Text <> "" Then
            Appoggio = Appoggio & " and TabellaAnagrafiche.Campo4 = @Campo4Anagrafiche "
            Parametri.Add(New MySqlParameter("@Campo4Anagrafiche", Campo4Anagrafiche.Text))
        End If
        If Campo5Anagrafiche.Text <> "" Then
            Appoggio = Appoggio & " and TabellaAnagrafiche.Campo5 = @Campo5Anagrafiche "
            Parametri.Add(New MySqlParameter("@Campo5Anagrafiche", Campo5Anagrafiche.Text))
        End If
        If Campo6Anagrafiche.Text <> "" Then
            Appoggio = Appoggio & " and TabellaAnagrafiche.Campo6 = @Campo6Anagrafiche "
            Parametri.Add(New MySqlParameter("@Campo6Anagrafiche", Campo6Anagrafiche.Text))
        End If
        If Campo7Anagrafiche.Text <> "" Then
            Appoggio = Appoggio & " and TabellaAnagrafiche.Campo7 = @Campo7Anagrafiche "
            Parametri.Add(New MySqlParameter("@Campo7Anagrafiche", Campo7Anagrafiche.Text))
        End If
        If Campo8Anagrafiche.Text <> "" Then
            Appoggio = Appoggio & " and TabellaAnagrafiche.Campo8 = @Campo8Anagrafiche "
            Parametri.Add(New MySqlParameter("@Campo8Anagrafiche", Campo8Anagrafiche.Text))
        End If
        If Campo9Anagrafiche.Text <> "" Then
            Appoggio = Appoggio & " and TabellaAnagrafiche.Campo9 = @Campo9Anagrafiche "
            Parametri.Add(New MySqlParameter("@Campo9Anagrafiche", Campo9Anagrafiche.Text))
        End If


        ' Exactly one of these three mutually exclusive branches applies. Two valid dates give a
        ' closed range, only Dal gives a lower bound, and only Al gives an upper bound. If neither
        ' text box parses as a date, no date condition is added. Both bounds are inclusive.
        If IsDate(Dal.Text) = True And IsDate(Al.Text) = True Then
            Appoggio = Appoggio & " and DataRiferimento >= '" + ConvertiInDataPerDBMySQL(DateValue(Dal.Text)) + "'  and DataRiferimento <= '" + ConvertiInDataPerDBMySQL(DateValue(Al.Text)) + "' "
        End If
        If IsDate(Dal.Text) = True And IsDate(Al.Text) = False Then
            Appoggio = Appoggio & " and DataRiferimento >= '" + ConvertiInDataPerDBMySQL(DateValue(Dal.Text)) + "' "
        End If
        If IsDate(Dal.Text) = False And IsDate(Al.Text) = True Then
            Appoggio = Appoggio & " and DataRiferimento <= '" + ConvertiInDataPerDBMySQL(DateValue(Al.Text)) + "' "
        End If
        ' In the credit/debit view, documents that create neither credit nor debit are excluded.
        ' In other views they are included and summed unchanged.
        If TipoVisualizzazione.Text = "Iva (documenti che creano credito/debito)" Then
            Appoggio = Appoggio & " and (TabellaParametriDocumenti.CreaCredito = 1 or TabellaParametriDocumenti.CreaDebito = 1) "
        End If

        ' Limits the summary to a single document code taken from the incoming-document selector.
        If CodiceDocumentoIngresso.Text <> "" Then
            Appoggio = Appoggio & " and TabellaIvaDelDocumento.CodiceDocumento = @CodiceDocumento "
            Parametri.Add(New MySqlParameter("@CodiceDocumento", CodiceDocumentoIngresso.Text))
        End If

        ' Produces one row per VAT code, ordered by that code.
        Appoggio = Appoggio & " group by TabellaIvaDelDocumento.Codice order by TabellaIvaDelDocumento.Codice "

        ' If building the command, running the query or creating the columns throws, the exception
        ' is discarded. The grid is then left with no columns, and the formatting and totals steps
        ' below still run.
        Try
            Dim DS As New DataSet()
            Dim DA As New MySqlDataAdapter(Appoggio, ConnessioneDB)
            DA.SelectCommand.Parameters.AddRange(Parametri.ToArray())

            ' The DataSet table name given here must match the name used later in DS.Tables(...)
            ' when binding.
            DA.Fill(DS, "TabellaIvaDelDocumento")

            ' Each column is bound by DataPropertyName to an alias in the SELECT. Renaming an
            ' alias in the query without updating it here leaves that column empty.
            Dim DgrC As New DataGridViewTextBoxColumn
            DgrC.DataPropertyName = "PrimoDiCodiceIva"
            DgrC.HeaderText = "Codice"
            DgrC.Name = "PrimoDiCodiceIva"
            DgrC.DefaultCellStyle.BackColor = Color.White
            ' Setting SelectionBackColor equal to BackColor keeps selected cells looking
            ' unselected, so the grid reads as a report.
            DgrC.DefaultCellStyle.SelectionBackColor = Color.White
            ' In Fill mode this column takes the width left over by the fixed-width columns, so
            ' the 580 set here is only a starting value.
            DgrC.Width = 580
            DgrC.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            Dim DgrIva As New DataGridViewTextBoxColumn
            DgrIva.DataPropertyName = "PrimoDiValoreIva"
            DgrIva.HeaderText = "Iva %"
            DgrIva.Name = "PrimoDiValoreIva"
            DgrIva.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DgrIva.DefaultCellStyle.BackColor = Color.White
            DgrIva.DefaultCellStyle.SelectionBackColor = Color.White
            DgrIva.Width = 60

            Dim DgrD As New DataGridViewTextBoxColumn
            DgrD.DataPropertyName = "SommaDiTotaleImponibile"
            DgrD.HeaderText = "Imponibile"
            DgrD.Name = "SommaDiTotaleImponibile"
            DgrD.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DgrD.DefaultCellStyle.Format = g_FormatoValuta
            DgrD.DefaultCellStyle.BackColor = Color.WhiteSmoke
            DgrD.DefaultCellStyle.SelectionBackColor = Color.WhiteSmoke
            DgrD.Width = 100

            Dim DgrE As New DataGridViewTextBoxColumn
            DgrE.DataPropertyName = "SommaDiTotaleIva"
            DgrE.HeaderText = "Iva"
            DgrE.Name = "SommaDiTotaleIva"
            DgrE.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DgrE.DefaultCellStyle.Format = g_FormatoValuta
            ' The tax column uses the back colour of the TipoDocumentoUscita control, so it
            ' matches that part of the form.
            DgrE.DefaultCellStyle.BackColor = TipoDocumentoUscita.BackColor
            DgrE.DefaultCellStyle.SelectionBackColor = TipoDocumentoUscita.BackColor
            DgrE.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
            DgrE.Width = 70

            Dim DgrT As New DataGridViewTextBoxColumn
            DgrT.DataPropertyName = "SommaDiTotaleIvato"
            DgrT.HeaderText = "Totale"
            DgrT.Name = "SommaDiTotaleIvato"
            DgrT.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DgrT.DefaultCellStyle.Format = g_FormatoValuta
            DgrT.DefaultCellStyle.BackColor = Color.WhiteSmoke
            DgrT.DefaultCellStyle.SelectionBackColor = Color.WhiteSmoke
            DgrT.Width = 100

            ' The insert positions set the display order: code, rate, taxable amount, tax, total.
            GrigliaIngresso.Columns.Insert(0, DgrC)
            GrigliaIngresso.Columns.Insert(1, DgrIva)
            GrigliaIngresso.Columns.Insert(2, DgrD)
            GrigliaIngresso.Columns.Insert(3, DgrE)
            GrigliaIngresso.Columns.Insert(4, DgrT)

            ' Binding to DefaultView rather than the table itself lets the rows be viewed through
            ' a DataView.
            GrigliaIngresso.DataSource = DS.Tables("TabellaIvaDelDocumento").DefaultView

        Catch EX As Exception

        Finally

        End Try

        ' Header-click sorting is turned off for every column. When the Try failed, ColumnCount is
        ' 0 and this loop does nothing.
        For Indice As Integer = 0 To GrigliaIngresso.ColumnCount - 1
            GrigliaIngresso.Columns(Indice).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' With wrapping off, AutoResizeRows keeps each row one text line high.
        GrigliaIngresso.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.False
        GrigliaIngresso.AutoResizeRows(DataGridViewAutoSizeRowsMode.AllCells)
        GrigliaIngresso.Visible = True

        ' Runs only after the new data is bound, so it works on the current result.
        CalcolaTotaliIvaIngresso()

        ' The record-count label is hidden in this view and shown only by the article summary.
        TotaleRecordIngresso.Visible = False
        GrigliaIngresso.ClearSelection()
    End Sub

    ''' <summary>
    ''' Builds the article summary: one grid row per article code, with summed quantity and taxable
    ''' amount from article rows of incoming documents, then refreshes the article totals and the
    ''' row count.
    ''' </summary>
    Public Sub AggiornaGrigliaArticoliIngresso()
        Dim Appoggio As String
        Dim Appoggio1 As String
        Dim Parametri As New List(Of MySqlParameter)

        ' The grid is hidden while its columns and data are rebuilt, and shown again after
        ' binding.
        GrigliaIngresso.Visible = False
        GrigliaIngresso.DataSource = Nothing
        GrigliaIngresso.RowCount = 1
        GrigliaIngresso.CurrentCell = Nothing
        GrigliaIngresso.ColumnCount = 0
        GrigliaIngresso.Refresh()
        GrigliaIngresso.AutoGenerateColumns = False


        ' "Articoli (tutti)" includes every incoming document. Any other view text keeps only
        ' documents whose parameters have CaricaMagazzino = 1.
        If TipoVisualizzazione.Text = "Articoli (tutti)" Then
            Appoggio1 = " "
        Else
            Appoggio1 = " and TabellaParametriDocumenti.CaricaMagazzino = 1 "
        End If

        ' The INNER JOINs drop rows that have no matching article, document or document-parameter
        ' record. Rows are also limited to article rows (Articolo = 1) with a unit price of zero
        ' or more, so rows with a negative price are left out. All non-summed fields use MIN so
        ' they are valid under the GROUP BY on TabellaRighe.Codice.
        Appoggio = "Select MIN(TabellaRighe.Codice) as PrimoDiCodice, MIN(TabellaRighe.Descrizione255) as PrimoDiDescrizione, sum(TabellaRighe.Qta) as SommaDiQta, sum(TabellaRighe.Imponibile) as SommaDiTotale,  MIN(TabellaArticoli.Campo1) as PrimoDiCampo1, MIN(TabellaArticoli.Campo2) as PrimoDiCampo2, MIN(TabellaArticoli.Campo3) as PrimoDiCampo3, MIN(TabellaArticoli.Campo4) as PrimoDiCampo4, MIN(TabellaArticoli.Campo5) as PrimoDiCampo5  From (((TabellaRighe INNER JOIN TabellaArticoli ON TabellaArticoli.Codice = TabellaRighe.Codice)  INNER JOIN TabellaDocumenti ON TabellaDocumenti.Indice = TabellaRighe.IndiceDocumento )  INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaRighe.CodiceDocumento)  LEFT JOIN TabellaAnagrafiche ON TabellaAnagrafiche.Codice = TabellaRighe.CodiceAnagrafica  WHERE TabellaParametriDocumenti.DocumentoDaTerzi = 1 and TabellaRighe.Articolo = 1 and TabellaRighe.PrezzoUnitario >= 0 " & Appoggio1

        ' This filter is qualified with TabellaDocumenti, so it matches the registry code stored
        ' on the document header rather than the one on the row.
        If CodiceAnagrafica.Text <> "" Then
            Appoggio = Appoggio & " and TabellaDocumenti.CodiceAnagrafica = @CodiceAnagrafica "
            Parametri.Add(New MySqlParameter("@CodiceAnagrafica", CodiceAnagrafica.Text))
        End If

        If Campo1Anagrafiche.Text <> "" Then
            Appoggio = Appoggio & " and TabellaAnagrafiche.Campo1 = @Campo1Anagrafiche "
            Parametri.Add(New MySqlParameter("@Campo1Anagrafiche", Campo1Anagrafiche.Text))
        End If

        If Campo2Anagrafiche.Text <> "" Then
            Appoggio = Appoggio & " and TabellaAnagrafiche.Campo2 = @Campo2Anagrafiche "
            Parametri.Add(New MySqlParameter("@Campo2Anagrafiche", Campo2Anagrafiche.Text))
        End If
        If Campo3Anagrafiche.Text <> "" Then
            Appoggio = Appoggio & " and TabellaAnagrafiche.Campo3 = @Campo3Anagrafiche "
            Parametri.Add(New MySqlParameter("@Campo3Anagrafiche", Campo3Anagrafiche.Text))
        End If
        If Campo4Anagrafiche.Text <> "" Then
            Appoggio = Appoggio & " and TabellaAnagrafiche.Campo4 = @Campo4Anagrafiche "
            Parametri.Add(New MySqlParameter("@Campo4Anagrafiche", Campo4Anagrafiche.Text))
        End If
        If Campo5Anagrafiche.Text <> "" Then
            Appoggio = Appoggio & " and TabellaAnagrafiche.Campo5 = @Campo5Anagrafiche "
            Parametri.Add(New MySqlParameter("@Campo5Anagrafiche", Campo5Anagrafiche.Text))
        End If
        If Campo6Anagrafiche.Text <> "" Then
            Appoggio = Appoggio & " and TabellaAnagrafiche.Campo6 = @Campo6Anagrafiche "
            Parametri.Add(New MySqlParameter("@Campo6Anagrafiche", Campo6Anagrafiche.Text))
        End If
        If Campo7Anagrafiche.Text <> "" Then
            Appoggio = Appoggio & " and TabellaAnagrafiche.Campo7 = @Campo7Anagrafiche "
            Parametri.Add(New MySqlParameter("@Campo7Anagrafiche", Campo7Anagrafiche.Text))
        End If
        If Campo8Anagrafiche.Text <> "" Then
            Appoggio = Appoggio & " and TabellaAnagrafiche.Campo8 = @Campo8Anagrafiche "
            Parametri.Add(New MySqlParameter("@Campo8Anagrafiche", Campo8Anagrafiche.Text))
        End If
        If Campo9Anagrafiche.Text <> "" Then
            Appoggio = Appoggio & " and TabellaAnagrafiche.Campo9 = @Campo9Anagrafiche "
            Parametri.Add(New MySqlParameter("@Campo9Anagrafiche", Campo9Anagrafiche.Text))
        End If


        ' Uses the same three-way date rule as the VAT summary: a closed range, a lower bound
        ' only, or an upper bound only.
        If IsDate(Dal.Text) = True And IsDate(Al.Text) = True Then
            Appoggio = Appoggio & " and DataRiferimento >= '" + ConvertiInDataPerDBMySQL(DateValue(Dal.Text)) + "'  and DataRiferimento <= '" + ConvertiInDataPerDBMySQL(DateValue(Al.Text)) + "' "
        End If
        If IsDate(Dal.Text) = True And IsDate(Al.Text) = False Then
            Appoggio = Appoggio & " and DataRiferimento >= '" + ConvertiInDataPerDBMySQL(DateValue(Dal.Text)) + "' "
        End If
        If IsDate(Dal.Text) = False And IsDate(Al.Text) = True Then
            Appoggio = Appoggio & " and DataRiferimento <= '" + ConvertiInDataPerDBMySQL(DateValue(Al.Text)) + "' "
        End If

        If CodiceDocumentoIngresso.Text <> "" Then
            Appoggio = Appoggio & " and TabellaRighe.CodiceDocumento = @CodiceDocumento "
            Parametri.Add(New MySqlParameter("@CodiceDocumento", CodiceDocumentoIngresso.Text))
        End If

        ' The warehouse selector uses the literal "Tutti" to mean no filter. Any other text,
        ' including an empty one, is matched exactly against the row's warehouse code.
        If CodiceMagazzino.Text <> "Tutti" Then
            Appoggio = Appoggio & " and TabellaRighe.CodiceMagazzino = @CodiceMagazzino "
            Parametri.Add(New MySqlParameter("@CodiceMagazzino", CodiceMagazzino.Text))
        End If

        ' These article-field parameters end in "Articoli" so their names stay distinct from the
        ' @CampoNAnagrafiche parameters that may be in the same command.
        If Campo1.Text <> "" Then
            Appoggio = Appoggio & " and TabellaArticoli.Campo1 = @Campo1Articoli "
            Parametri.Add(New MySqlParameter("@Campo1Articoli", Campo1.Text))
        End If

        If Campo2.Text <> "" Then
            Appoggio = Appoggio & " and TabellaArticoli.Campo2 = @Campo2Articoli "
            Parametri.Add(New MySqlParameter("@Campo2Articoli", Campo2.Text))
        End If
        If Campo3.Text <> "" Then
            Appoggio = Appoggio & " and TabellaArticoli.Campo3 = @Campo3Articoli "
            Parametri.Add(New MySqlParameter("@Campo3Articoli", Campo3.Text))
        End If
        If Campo4.Text <> "" Then
            Appoggio = Appoggio & " and TabellaArticoli.Campo4 = @Campo4Articoli "
            Parametri.Add(New MySqlParameter("@Campo4Articoli", Campo4.Text))
        End If
        If Campo5.Text <> "" Then
            Appoggio = Appoggio & " and TabellaArticoli.Campo5 = @Campo5Articoli "
            Parametri.Add(New MySqlParameter("@Campo5Articoli", Campo5.Text))
        End If

        ' Groups all rows of the same article code into one summary row.
        Appoggio = Appoggio & " group by TabellaRighe.Codice "

        ' Six fixed option texts choose the ordering. The two price options order by the summed
        ' Totale column, not the displayed Imponibile sum. Any other text adds no ORDER BY, and
        ' the row order is left to MySQL.
        Select Case OrdinamentoArticoli.Text
            Case "Ordina per codice"
                Appoggio = Appoggio & " Order by MIN(TabellaRighe.Codice) "
            Case "Ordina per descrizione"
                Appoggio = Appoggio & " Order by MIN(TabellaRighe.Descrizione255) "
            Case "Ordina per prezzo decrescente"
                Appoggio = Appoggio & " Order by sum(TabellaRighe.Totale) Desc "
            Case "Ordina per prezzo crescente"
                Appoggio = Appoggio & " Order by sum(TabellaRighe.Totale) "
            Case "Ordina per quantità decrescente"
                Appoggio = Appoggio & " Order by sum(TabellaRighe.Qta) Desc"
            Case "Ordina per quantità crescente"
                Appoggio = Appoggio & " Order by sum(TabellaRighe.Qta) "
        End Select

        Try
            Dim DS As New DataSet()
            Dim DA As New MySqlDataAdapter(Appoggio, ConnessioneDB)
            DA.SelectCommand.Parameters.AddRange(Parametri.ToArray())

            ' This table name must match the DS.Tables("TabellaRighe") lookup used when binding.
            DA.Fill(DS, "TabellaRighe")

            Dim DgrC As New DataGridViewTextBoxColumn
            DgrC.DataPropertyName = "PrimoDiCodice"
            DgrC.HeaderText = "Codice"
            DgrC.Name = "PrimoDiCodice"
            DgrC.DefaultCellStyle.BackColor = Color.White
            DgrC.DefaultCellStyle.SelectionBackColor = Color.White
            DgrC.Width = 120

            Dim DgrD As New DataGridViewTextBoxColumn
            DgrD.DataPropertyName = "PrimoDiDescrizione"
            DgrD.HeaderText = "Descrizione"
            DgrD.Name = "PrimoDiDescrizione"
            DgrD.DefaultCellStyle.BackColor = Color.White
            DgrD.DefaultCellStyle.SelectionBackColor = Color.White
            DgrD.Width = 440
            DgrD.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            ' Quantities use g_FormatoQta, while monetary sums use g_FormatoValuta.
            Dim DgrAggregateQta As New DataGridViewTextBoxColumn
            DgrAggregateQta.DataPropertyName = "SommaDiQta"
            DgrAggregateQta.HeaderText = "Q.tà"
            DgrAggregateQta.Name = "SommaDiQta"
            DgrAggregateQta.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DgrAggregateQta.DefaultCellStyle.Format = g_FormatoQta
            DgrAggregateQta.DefaultCellStyle.BackColor = TipoDocumentoUscita.BackColor
            DgrAggregateQta.DefaultCellStyle.SelectionBackColor = TipoDocumentoUscita.BackColor
            DgrAggregateQta.Width = 80

            Dim DgrAggregateTotale As New DataGridViewTextBoxColumn
            DgrAggregateTotale.DataPropertyName = "SommaDiTotale"
            DgrAggregateTotale.HeaderText = "Tot.Imponibile"
            DgrAggregateTotale.Name = "SommaDiTotale"
            DgrAggregateTotale.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DgrAggregateTotale.DefaultCellStyle.Format = g_FormatoValuta
            DgrAggregateTotale.DefaultCellStyle.BackColor = TipoDocumentoUscita.BackColor
            DgrAggregateTotale.DefaultCellStyle.SelectionBackColor = TipoDocumentoUscita.BackColor
            DgrAggregateTotale.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
            DgrAggregateTotale.Width = 100


            GrigliaIngresso.Columns.Insert(0, DgrC)
            GrigliaIngresso.Columns.Insert(1, DgrD)
            GrigliaIngresso.Columns.Insert(2, DgrAggregateQta)
            GrigliaIngresso.Columns.Insert(3, DgrAggregateTotale)
            ' Bound only after all four columns are inserted. Because automatic columns are off,
            ' the MIN(Campo1..5) fields stay hidden.
            GrigliaIngresso.DataSource = DS.Tables("TabellaRighe").DefaultView

        Catch EX As Exception

        Finally

        End Try

        For Indice As Integer = 0 To GrigliaIngresso.ColumnCount - 1
            GrigliaIngresso.Columns(Indice).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        GrigliaIngresso.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.False
        GrigliaIngresso.AutoResizeRows(DataGridViewAutoSizeRowsMode.AllCells)
        GrigliaIngresso.Visible = True

        ' Called after binding and after the grid is shown again, so the totals reflect the new
        ' rows.
        CalcolaTotaliArticoliIngresso()

        TotaleRecordIngresso.Visible = True
        ' Shows the grid's RowCount as the number of displayed records. If the query failed, it
        ' reports the rows left by the reset above.
        TotaleRecordIngresso.Text = "... visualizzati: " & GrigliaIngresso.RowCount
        GrigliaIngresso.ClearSelection()


    End Sub

End Class
