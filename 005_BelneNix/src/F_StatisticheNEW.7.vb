' Fills the outgoing-side statistics grid with per-article sums of document rows, and fills the
' outgoing total boxes either from one aggregate query over documents or by adding up cells of the
' grid. AggiornaGrigliaArticoliUscita turns the form's filter controls into a grouped SQL
' statement with named parameters, binds the result to GrigliaUscita through four hand-built
' columns, and then calls CalcolaTotaliArticoliUscita. CalcolaTotaliDocumentiUscita builds its
' statement in the shared DichiarazioniGenerali.g_Comando, starting from the text returned by
' QueryGenerale(), and reads a single row over ConnessioneDB. CalcolaTotaliIvaUscita instead adds
' up what the grid currently shows. The two totals methods write the same TotaleImponibileUscita,
' TotaleIvaUscita and TotaleUscita boxes, so whichever runs last decides what is displayed.
Imports MySql.Data.MySqlClient

Partial Public Class F_StatisticheNEW
    Inherits System.Windows.Forms.Form

    '***********************************************************************************************************
    '********************************************  GRIGLIA USCITA  *********************************************
    '***********************************************************************************************************

    Public Sub AggiornaGrigliaArticoliUscita()
        'se il PC è lento posso nascondere il datagrid anche se non lo faccio è uguale perchè
        'al click veloce sulle colonne la query si sovrappone e il programma si pianta...

        GrigliaUscita.Visible = False

        ' Detach the data source before touching rows and columns, because a bound grid does not
        ' let RowCount or ColumnCount be set directly.
        GrigliaUscita.DataSource = Nothing
        GrigliaUscita.RowCount = 1
        GrigliaUscita.CurrentCell = Nothing
        ' Removing every column here lets the four Insert calls below start from an empty grid at
        ' indexes 0 to 3; without it each refresh would stack four more columns.
        GrigliaUscita.ColumnCount = 0
        GrigliaUscita.Refresh()

        ' The query also returns PrimoDiCampo1 to PrimoDiCampo5, and with auto-generation off
        ' those aliases are not shown; only the four columns defined below appear.
        GrigliaUscita.AutoGenerateColumns = False

        Dim Comando, ClausolaDiScarico As String
        Dim MyCommandUscita As New MySqlCommand


        'preparo la clausola che mi escluderà tutti quegli articoli contenuti
        'nei documenti che non fanno magazzino (tipo ordini cliente, fornitore)
        If TipoVisualizzazione.Text = "Articoli (tutti)" Then
            ' A blank clause keeps rows from every document type, including those that do not move
            ' stock.
            ClausolaDiScarico = " "
        Else
            ' Only rows whose document type has ScaricaMagazzino = 1 are counted.
            ClausolaDiScarico = " and TabellaParametriDocumenti.ScaricaMagazzino = 1 "
        End If

        ' One result row per article code: MIN picks a single code and description out of each
        ' group, and SUM adds quantity and Imponibile. For example, rows for code A with qty 2 /
        ' 10.00 and qty 3 / 15.00 become one row with SommaDiQta 5 and SommaDiTotale 25.00. The
        ' inner joins drop rows with no matching article or document parameters. The LEFT JOIN
        ' keeps rows that have no party, but any TabellaAnagrafiche.CampoN filter added later
        ' excludes them, because NULL never equals a value. Negative unit prices are left out,
        ' while zero-priced rows are kept.
        Comando = "Select MIN(TabellaRighe.Codice) as PrimoDiCodice, MIN(TabellaRighe.Descrizione255) as PrimoDiDescrizione, " _
        & "sum(TabellaRighe.Qta) as SommaDiQta, sum(TabellaRighe.Imponibile) as SommaDiTotale, " _
        & " MIN(TabellaArticoli.Campo1) as PrimoDiCampo1, MIN(TabellaArticoli.Campo2) as PrimoDiCampo2," _
        & " MIN(TabellaArticoli.Campo3) as PrimoDiCampo3, MIN(TabellaArticoli.Campo4) as PrimoDiCampo4," _
        & " MIN(TabellaArticoli.Campo5) as PrimoDiCampo5 " _
        & " From ((TabellaRighe INNER JOIN TabellaArticoli ON TabellaArticoli.Codice = TabellaRighe.Codice) " _
        & " INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaRighe.CodiceDocumento) " _
        & " LEFT JOIN TabellaAnagrafiche ON TabellaAnagrafiche.Codice = TabellaRighe.CodiceAnagrafica " _
        & " WHERE TabellaParametriDocumenti.DocumentoDaTerzi = 0 and TabellaRighe.Articolo = 1 and TabellaRighe.PrezzoUnitario >= 0 " & ClausolaDiScarico

        ' Each non-empty filter appends an AND condition plus a parameter whose name must match
        ' the placeholder in the text exactly. An empty box adds no condition at all, rather than
        ' matching empty values.
        If CodiceAnagrafica.Text <> "" Then
            Comando &= " and CodiceAnagrafica = @CodiceAnagrafica "
            MyCommandUscita.Parameters.AddWithValue("@CodiceAnagrafica", CodiceAnagrafica.Text)
        End If
        If Campo1Anagrafiche.Text <> "" Then
            Comando &= " and TabellaAnagrafiche.Campo1 = @Campo1Anagrafiche "
            MyCommandUscita.Parameters.AddWithValue("@Campo1Anagrafiche", Campo1Anagrafiche.Text)
        End If
        If Campo2Anagrafiche.Text <> "" Then
            Comando &= " and TabellaAnagrafiche.Campo2 = @Campo2Anagrafiche "
            MyCommandUscita.Parameters.AddWithValue("@Campo2Anagrafiche", Campo2Anagrafiche.Text)
        End If
        If Campo3Anagrafiche.Text <> "" Then
            Comando &= " and TabellaAnagrafiche.Campo3 = @Campo3Anagrafiche "
            MyCommandUscita.Parameters.AddWithValue("@Campo3Anagrafiche", Campo3Anagrafiche.Text)
        End If
        If Campo4Anagrafiche.Text <> "" Then
            Comando &= " and TabellaAnagrafiche.Campo4 = @Campo4Anagrafiche "
            MyCommandUscita.Parameters.AddWithValue("@Campo4Anagrafiche", Campo4Anagrafiche.Text)
        End If
        If Campo5Anagrafiche.Text <> "" Then
            Comando &= " and TabellaAnagrafiche.Campo5 = @Campo5Anagrafiche "
            MyCommandUscita.Parameters.AddWithValue("@Campo5Anagrafiche", Campo5Anagrafiche.Text)
        End If
        If Campo6Anagrafiche.Text <> "" Then
            Comando &= " and TabellaAnagrafiche.Campo6 = @Campo6Anagrafiche "
            MyCommandUscita.Parameters.AddWithValue("@Campo6Anagrafiche", Campo6Anagrafiche.Text)
        End If
        If Campo7Anagrafiche.Text <> "" Then
            Comando &= " and TabellaAnagrafiche.Campo7 = @Campo7Anagrafiche "
            MyCommandUscita.Parameters.AddWithValue("@Campo7Anagrafiche", Campo7Anagrafiche.Text)
        End If
        If Campo8Anagrafiche.Text <> "" Then
            Comando &= " and TabellaAnagrafiche.Campo8 = @Campo8Anagrafiche "
            MyCommandUscita.Parameters.AddWithValue("@Campo8Anagrafiche", Campo8Anagrafiche.Text)
        End If
        If Campo9Anagrafiche.Text <> "" Then
            Comando &= " and TabellaAnagrafiche.Campo9 = @Campo9Anagrafiche "
            MyCommandUscita.Parameters.AddWithValue("@Campo9Anagrafiche", Campo9Anagrafiche.Text)
        End If

        ' Exactly one of these three date cases applies when at least one bound is a valid date,
        ' and none applies when neither is. The dates are formatted by ConvertiInDataPerDBMySQL
        ' and embedded as quoted literals rather than parameters, and both bounds are inclusive.
        If IsDate(Dal.Text) And IsDate(Al.Text) Then
            Comando &= " and DataDocumento >= '" & ConvertiInDataPerDBMySQL(DateValue(Dal.Text)) & "'  and DataDocumento <= '" & ConvertiInDataPerDBMySQL(DateValue(Al.Text)) & "' "
        End If
        If IsDate(Dal.Text) And IsDate(Al.Text) = False Then
            Comando &= " and DataDocumento >= '" & ConvertiInDataPerDBMySQL(DateValue(Dal.Text)) & "' "
        End If
        If IsDate(Dal.Text) = False And IsDate(Al.Text) Then
            Comando &= " and DataDocumento <= '" & ConvertiInDataPerDBMySQL(DateValue(Al.Text)) & "' "
        End If

        ' The agent and document filters are qualified on TabellaRighe, so they act on the rows
        ' themselves and not on the document header.
        If CodiceAgente.Text <> "" Then
            Comando &= " and TabellaRighe.CodiceAgente = @CodiceAgente"
            MyCommandUscita.Parameters.AddWithValue("@CodiceAgente", CodiceAgente.Text)
        End If
        If CodiceDocumentoUscita.Text <> "" Then
            Comando &= " and TabellaRighe.CodiceDocumento = @CodiceDocumento "
            MyCommandUscita.Parameters.AddWithValue("@CodiceDocumento", CodiceDocumentoUscita.Text)
        End If
        ' Only the exact text "Tutti" disables this filter; any other value, an empty one
        ' included, becomes an equality condition on the row's warehouse.
        If CodiceMagazzino.Text <> "Tutti" Then
            Comando &= " and TabellaRighe.CodiceMagazzino = @CodiceMagazzino "
            MyCommandUscita.Parameters.AddWithValue("@CodiceMagazzino", CodiceMagazzino.Text)
        End If
        ' These CampoN boxes filter on article fields. Their parameters carry an "Articoli" suffix
        ' so they cannot clash with the similarly named party-field parameters above.
        If Campo1.Text <> "" Then
            Comando &= " and TabellaArticoli.Campo1 = @Campo1Articoli "
            MyCommandUscita.Parameters.AddWithValue("@Campo1Articoli", Campo1.Text)
        End If
        If Campo2.Text <> "" Then
            Comando &= " and TabellaArticoli.Campo2 = @Campo2Articoli "
            MyCommandUscita.Parameters.AddWithValue("@Campo2Articoli", Campo2.Text)
        End If
        If Campo3.Text <> "" Then
            Comando &= " and TabellaArticoli.Campo3 = @Campo3Articoli "
            MyCommandUscita.Parameters.AddWithValue("@Campo3Articoli", Campo3.Text)
        End If
        If Campo4.Text <> "" Then
            Comando &= " and TabellaArticoli.Campo4 = @Campo4Articoli "
            MyCommandUscita.Parameters.AddWithValue("@Campo4Articoli", Campo4.Text)
        End If
        If Campo5.Text <> "" Then
            Comando &= " and TabellaArticoli.Campo5 = @Campo5Articoli "
            MyCommandUscita.Parameters.AddWithValue("@Campo5Articoli", Campo5.Text)
        End If

        ' GROUP BY has to follow every WHERE condition and precede ORDER BY, so it is appended
        ' only after all filters.
        Comando &= " group by TabellaRighe.Codice "

        ' The price sorts use sum(TabellaRighe.Totale), whereas the displayed total column is
        ' sum(Imponibile). If the text matches none of these cases, no ORDER BY is added.
        Select Case OrdinamentoArticoli.Text
            Case "Ordina per codice"
                Comando &= " Order by MIN(TabellaRighe.Codice) "
            Case "Ordina per descrizione"
                Comando &= " Order by MIN(TabellaRighe.Descrizione255) "
            Case "Ordina per prezzo decrescente"
                Comando &= " Order by sum(TabellaRighe.Totale) Desc "
            Case "Ordina per prezzo crescente"
                Comando &= " Order by sum(TabellaRighe.Totale) "
            Case "Ordina per quantità decrescente"
                Comando &= " Order by sum(TabellaRighe.Qta) Desc"
            Case "Ordina per quantità crescente"
                Comando &= " Order by sum(TabellaRighe.Qta) "
        End Select
        Try
            Dim MyDataSetUscita As New System.Data.DataSet
            Dim MyDataAdapter As MySqlDataAdapter
            Dim Colonna As DataGridViewTextBoxColumn
            Dim ColonnaDes As DataGridViewTextBoxColumn
            Dim ColonnaImponibile As DataGridViewTextBoxColumn
            Dim ColonnaTotale As DataGridViewTextBoxColumn

            ' The parameters were collected on this same command while the text was being built,
            ' so only CommandText and Connection are still needed before running it.
            MyCommandUscita.CommandText = Comando
            MyCommandUscita.Connection = ConnessioneDB
            MyDataAdapter = New MySqlDataAdapter(MyCommandUscita)
            ' The result table is named "TabellaRighe" inside the DataSet, and the binding further
            ' down looks it up by that same name.
            MyDataAdapter.Fill(MyDataSetUscita, "TabellaRighe")

            ' Name and DataPropertyName both equal the SQL alias, which is what ties each column
            ' to its field once the grid is bound with auto-generation off. Setting the selection
            ' colour equal to the back colour makes selected cells look unselected.
            Colonna = New DataGridViewTextBoxColumn
            Colonna.DataPropertyName = "PrimoDiCodice"
            Colonna.HeaderText = "Codice"
            Colonna.Name = "PrimoDiCodice"
            Colonna.DefaultCellStyle.BackColor = Color.White
            Colonna.DefaultCellStyle.SelectionBackColor = Color.White
            Colonna.Width = 120

            ColonnaDes = New DataGridViewTextBoxColumn
            ColonnaDes.DataPropertyName = "PrimoDiDescrizione"
            ColonnaDes.HeaderText = "Descrizione"
            ColonnaDes.Name = "PrimoDiDescrizione"
            ColonnaDes.DefaultCellStyle.BackColor = Color.White
            ColonnaDes.DefaultCellStyle.SelectionBackColor = Color.White
            ColonnaDes.Width = 440
            ColonnaDes.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            ' Despite its variable name, this column shows the summed quantity, formatted with
            ' g_FormatoQta. Its colour is copied from the TipoDocumentoUscita control.
            ColonnaImponibile = New DataGridViewTextBoxColumn
            ColonnaImponibile.DataPropertyName = "SommaDiQta"
            ColonnaImponibile.HeaderText = "Q.tà"
            ColonnaImponibile.Name = "SommaDiQta"
            ColonnaImponibile.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ColonnaImponibile.DefaultCellStyle.Format = g_FormatoQta
            ColonnaImponibile.DefaultCellStyle.BackColor = TipoDocumentoUscita.BackColor
            ColonnaImponibile.DefaultCellStyle.SelectionBackColor = TipoDocumentoUscita.BackColor
            ColonnaImponibile.Width = 80

            ' Summed Imponibile, formatted with g_FormatoValuta and shown in bold.
            ColonnaTotale = New DataGridViewTextBoxColumn
            ColonnaTotale.DataPropertyName = "SommaDiTotale"
            ColonnaTotale.HeaderText = "Tot.Imponibile"
            ColonnaTotale.Name = "SommaDiTotale"
            ColonnaTotale.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ColonnaTotale.DefaultCellStyle.Format = g_FormatoValuta
            ColonnaTotale.DefaultCellStyle.BackColor = TipoDocumentoUscita.BackColor
            ColonnaTotale.DefaultCellStyle.SelectionBackColor = TipoDocumentoUscita.BackColor
            ColonnaTotale.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
            ColonnaTotale.Width = 100

            GrigliaUscita.Columns.Insert(0, Colonna)
            GrigliaUscita.Columns.Insert(1, ColonnaDes)
            GrigliaUscita.Columns.Insert(2, ColonnaImponibile)
            GrigliaUscita.Columns.Insert(3, ColonnaTotale)

            ' Binding to the table's DefaultView fills the rows through the four columns inserted
            ' above.
            GrigliaUscita.DataSource = MyDataSetUscita.Tables("TabellaRighe").DefaultView

        Catch ex As Exception

        Finally

        End Try

        ' This runs whether or not the Try succeeded; after a failure ColumnCount is 0 and the
        ' loop does nothing. Turning off header sorting keeps the rows in the ORDER BY order
        ' chosen in OrdinamentoArticoli.
        For NumeroColonna As Integer = 0 To GrigliaUscita.ColumnCount - 1
            GrigliaUscita.Columns(NumeroColonna).SortMode = DataGridViewColumnSortMode.NotSortable
        Next NumeroColonna

        GrigliaUscita.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.False

        GrigliaUscita.AutoResizeRows(DataGridViewAutoSizeRowsMode.AllCells)
        GrigliaUscita.Visible = True
        ' The grid is bound and visible by this point, so the totals routine sees the rows just
        ' loaded.
        CalcolaTotaliArticoliUscita()
        TotaleRecordUscita.Visible = True
        ' The count shown is the grid's RowCount at this moment.
        TotaleRecordUscita.Text = "... visualizzati: " & GrigliaUscita.RowCount
        GrigliaUscita.ClearSelection()
    End Sub

    '***********************************************************************************************************
    '***************************************  TOTALI DOCUMENTI E ARTICOLI USCITA  ******************************
    '***********************************************************************************************************

    Public Sub CalcolaTotaliDocumentiUscita()

        ' The statement is written into the shared DichiarazioniGenerali.g_Comando, and the
        ' assignment below replaces whatever text it held before.
        Dim MyCommand As New MySqlCommand
        Dim MyReader As MySqlDataReader

        Dim ModificatoreSegno As String
        Dim ModificatoreTotali As String

        ' A sign of -1 applies only in the credit/debit view, and only to documents that create a
        ' debit, so that debits subtract from credits.
        If TipoVisualizzazione.Text = "Documenti (che creano credito/debito)" Then
            ModificatoreSegno = "-1"
        Else
            ModificatoreSegno = "1"
        End If


        ' The chosen name is concatenated straight into the SQL as a column of TabellaDocumenti,
        ' so it must be one of these two fixed strings.
        If VisualizzaTotaleDocumento.Checked Then
            ModificatoreTotali = "TotaleDocumento"
        Else
            ModificatoreTotali = "TotaleDaVisualizzareInCercaDocumenti"
        End If

        ' In each nested IF, CreaCredito = 1 takes the value as it is, CreaDebito = 1 multiplies
        ' it by the sign, and every other case takes it unchanged as well. For example, a credit
        ' document of 100 and a debit document of 30 sum to 70 in the credit/debit view and to 130
        ' in any other view. The withholding total is always summed negated. The text from
        ' QueryGenerale() follows the fixed WHERE condition directly.
        DichiarazioniGenerali.g_Comando = "Select sum(IF(TabellaParametriDocumenti.CreaCredito = 1, TabellaDocumenti.TotaleImponibile," _
                                        & " IF(TabellaParametriDocumenti.CreaDebito = 1, TabellaDocumenti.TotaleImponibile * " & ModificatoreSegno & "," _
                                        & " IF(TabellaParametriDocumenti.CreaDebito = 0 and TabellaParametriDocumenti.CreaCredito = 0, TabellaDocumenti.TotaleImponibile, TabellaDocumenti.TotaleImponibile)))) as SommaDiImponibile," _
                                        & " sum(IF(TabellaParametriDocumenti.CreaCredito = 1, TabellaDocumenti.TotaleIva," _
                                        & " IF(TabellaParametriDocumenti.CreaDebito = 1, TabellaDocumenti.TotaleIva * " & ModificatoreSegno & "," _
                                        & " IF(TabellaParametriDocumenti.CreaDebito = 0 and TabellaParametriDocumenti.CreaCredito = 0, TabellaDocumenti.TotaleIva, TabellaDocumenti.TotaleIva)))) as SommaDiIva," _
                                        & " sum(IF(TabellaParametriDocumenti.CreaCredito = 1, TabellaDocumenti." & ModificatoreTotali & "," _
                                        & " IF(TabellaParametriDocumenti.CreaDebito = 1, TabellaDocumenti." & ModificatoreTotali & " * " & ModificatoreSegno & "," _
                                        & " IF(TabellaParametriDocumenti.CreaDebito = 0 and TabellaParametriDocumenti.CreaCredito = 0, TabellaDocumenti." & ModificatoreTotali & ", TabellaDocumenti." & ModificatoreTotali & ")))) as SommaDiTotaleDocumento," _
                                        & " sum(TabellaDocumenti.TotaleRitenuta * -1) as SommaDiTotaleRitenuta" _
                                        & " From (TabellaDocumenti INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaDocumenti.CodiceDocumento)" _
                                        & " LEFT JOIN TabellaAnagrafiche ON TabellaAnagrafiche.Codice = TabellaDocumenti.CodiceAnagrafica" _
                                        & " WHERE TabellaParametriDocumenti.DocumentoDaTerzi = 0 " _
                                        & QueryGenerale()

        ' The party-field filters work as in the articles grid. Here, however, the agent and
        ' document conditions apply to TabellaDocumenti rather than to individual rows.
        If Campo1Anagrafiche.Text <> "" Then
            DichiarazioniGenerali.g_Comando &= " and TabellaAnagrafiche.Campo1 = @Campo1Anagrafiche "
            MyCommand.Parameters.AddWithValue("@Campo1Anagrafiche", Campo1Anagrafiche.Text)
        End If
        If Campo2Anagrafiche.Text <> "" Then
            DichiarazioniGenerali.g_Comando &= " and TabellaAnagrafiche.Campo2 = @Campo2Anagrafiche "
            MyCommand.Parameters.AddWithValue("@Campo2Anagrafiche", Campo2Anagrafiche.Text)
        End If
        If Campo3Anagrafiche.Text <> "" Then
            DichiarazioniGenerali.g_Comando &= " and TabellaAnagrafiche.Campo3 = @Campo3Anagrafiche "
            MyCommand.Parameters.AddWithValue("@Campo3Anagrafiche", Campo3Anagrafiche.Text)
        End If
        If Campo4Anagrafiche.Text <> "" Then
            DichiarazioniGenerali.g_Comando &= " and TabellaAnagrafiche.Campo4 = @Campo4Anagrafiche "
            MyCommand.Parameters.AddWithValue("@Campo4Anagrafiche", Campo4Anagrafiche.Text)
        End If
        If Campo5Anagrafiche.Text <> "" Then
            DichiarazioniGenerali.g_Comando &= " and TabellaAnagrafiche.Campo5 = @Campo5Anagrafiche "
            MyCommand.Parameters.AddWithValue("@Campo5Anagrafiche", Campo5Anagrafiche.Text)
        End If
        If Campo6Anagrafiche.Text <> "" Then
            DichiarazioniGenerali.g_Comando &= " and TabellaAnagrafiche.Campo6 = @Campo6Anagrafiche "
            MyCommand.Parameters.AddWithValue("@Campo6Anagrafiche", Campo6Anagrafiche.Text)
        End If
        If Campo7Anagrafiche.Text <> "" Then
            DichiarazioniGenerali.g_Comando &= " and TabellaAnagrafiche.Campo7 = @Campo7Anagrafiche "
            MyCommand.Parameters.AddWithValue("@Campo7Anagrafiche", Campo7Anagrafiche.Text)
        End If
        If Campo8Anagrafiche.Text <> "" Then
            DichiarazioniGenerali.g_Comando &= " and TabellaAnagrafiche.Campo8 = @Campo8Anagrafiche "
            MyCommand.Parameters.AddWithValue("@Campo8Anagrafiche", Campo8Anagrafiche.Text)
        End If
        If Campo9Anagrafiche.Text <> "" Then
            DichiarazioniGenerali.g_Comando &= " and TabellaAnagrafiche.Campo9 = @Campo9Anagrafiche "
            MyCommand.Parameters.AddWithValue("@Campo9Anagrafiche", Campo9Anagrafiche.Text)
        End If
        If CodiceAgente.Text <> "" Then
            DichiarazioniGenerali.g_Comando &= " and TabellaDocumenti.CodiceAgente = @CodiceAgente"
            MyCommand.Parameters.AddWithValue("@CodiceAgente", CodiceAgente.Text)
        End If
        If ComboRiferimentoDocumento.Text <> "" Then
            DichiarazioniGenerali.g_Comando &= " and TabellaDocumenti.ComboRiferimentoDocumento = @ComboRiferimentoDocumento "
            MyCommand.Parameters.AddWithValue("@ComboRiferimentoDocumento", ComboRiferimentoDocumento.Text)
        End If
        'la trasformeremo, quando sceglieremo la visualizzazione "documenti che creano credito/debito" in
        'modo che la query mi escluderà quei documenti che non creano ne debito ne credito.
        If TipoVisualizzazione.Text = "Documenti (che creano credito/debito)" Then
            ' In this view, documents that create neither a credit nor a debit are excluded, so
            ' only the signed branches of the IFs contribute.
            DichiarazioniGenerali.g_Comando &= " and (TabellaParametriDocumenti.CreaCredito = 1 or TabellaParametriDocumenti.CreaDebito = 1) "
        End If
        If CodiceDocumentoUscita.Text <> "" Then
            DichiarazioniGenerali.g_Comando &= " and TabellaDocumenti.CodiceDocumento = @CodiceDocumento "
            MyCommand.Parameters.AddWithValue("@CodiceDocumento", CodiceDocumentoUscita.Text)
        End If

        MyCommand.CommandText = DichiarazioniGenerali.g_Comando
        MyCommand.Connection = ConnessioneDB
        ' Unlike the DataAdapter's Fill, ExecuteReader needs ConnessioneDB to be open already, and
        ' it cannot run while another reader is still open on that connection.
        MyReader = MyCommand.ExecuteReader

        ' An aggregate query without GROUP BY returns one row even when nothing matches. In that
        ' case each SUM is NULL, and the IsDBNull checks turn it into "0".
        If MyReader.HasRows Then
            MyReader.Read()

            If Not (IsDBNull(MyReader("SommaDiImponibile"))) Then
                TotaleImponibileUscita.Text = MyReader("SommaDiImponibile")
            Else
                TotaleImponibileUscita.Text = "0"
            End If

            If Not (IsDBNull(MyReader("SommaDiIva"))) Then
                TotaleIvaUscita.Text = MyReader("SommaDiIva")
            Else
                TotaleIvaUscita.Text = "0"
            End If

            If Not (IsDBNull(MyReader("SommaDiTotaleDocumento"))) Then
                TotaleUscita.Text = MyReader("SommaDiTotaleDocumento")
            Else
                TotaleUscita.Text = "0"
            End If

            If Not (IsDBNull(MyReader("SommaDiTotaleRitenuta"))) Then
                TotaleRitenutaUscita.Text = MyReader("SommaDiTotaleRitenuta")
            Else
                TotaleRitenutaUscita.Text = "0"
            End If

        Else
            TotaleImponibileUscita.Text = "0"
            TotaleIvaUscita.Text = "0"
            TotaleUscita.Text = "0"
            TotaleRitenutaUscita.Text = "0"
        End If

        ' The reader is closed before the boxes are reformatted, which frees the connection for
        ' the next command.
        MyReader.Close()

        ' The raw text is parsed back with ConvertiInNumero and reformatted to g_DecimaliValuta
        ' decimals. For example, 1234.5 with 2 decimals becomes 1234.50, shown with the current
        ' culture's separators.
        TotaleImponibileUscita.Text = FormatNumber(ConvertiInNumero(TotaleImponibileUscita.Text), g_DecimaliValuta)
        TotaleIvaUscita.Text = FormatNumber(ConvertiInNumero(TotaleIvaUscita.Text), g_DecimaliValuta)
        TotaleUscita.Text = FormatNumber(ConvertiInNumero(TotaleUscita.Text), g_DecimaliValuta)
        ' When the flag is set, a non-positive sum blanks the withholding box. When the flag is
        ' not set, the box is both blanked and hidden.
        If EsistenzaDocumentiConRitenutaTMP Then
            If ConvertiInNumero(TotaleRitenutaUscita.Text) > 0 Then
                TotaleRitenutaUscita.Text = FormatNumber(ConvertiInNumero(TotaleRitenutaUscita.Text), g_DecimaliValuta)
            Else
                TotaleRitenutaUscita.Text = ""
            End If
        Else
            TotaleRitenutaUscita.Text = ""
            TotaleRitenutaUscita.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Totals are rebuilt from what the grid displays rather than from the database: cells 2, 3 and
    ''' 4 of every row go into the Imponibile, IVA and total boxes.
    ''' </summary>
    Public Sub CalcolaTotaliIvaUscita()

        Dim T_Riga As Integer
        '(questi servono a contenere i totali delle righe)
        Dim Tot_Imponibile As Double
        Dim Tot_Iva As Double
        Dim Tot_TotaleRit As Double
        For T_Riga = 0 To GrigliaUscita.RowCount - 1
            ' FormattedValue is the displayed text, so the parsed number follows the column's
            ' display format. For example, cells reading 100.00 and 50.50 add up to 150.5.
            Tot_Imponibile += ConvertiInNumero(GrigliaUscita.Rows(T_Riga).Cells(2).FormattedValue)
            Tot_Iva += ConvertiInNumero(GrigliaUscita.Rows(T_Riga).Cells(3).FormattedValue)
            Tot_TotaleRit += ConvertiInNumero(GrigliaUscita.Rows(T_Riga).Cells(4).FormattedValue)
        Next T_Riga

        ' Unlike CalcolaTotaliDocumentiUscita, this leaves the withholding box untouched, and the
        ' third sum goes into TotaleUscita.
        TotaleImponibileUscita.Text = FormatNumber(Tot_Imponibile, g_DecimaliValuta)
        TotaleIvaUscita.Text = FormatNumber(Tot_Iva, g_DecimaliValuta)
        TotaleUscita.Text = FormatNumber(Tot_TotaleRit, g_DecimaliValuta)
    End Sub

End Class
