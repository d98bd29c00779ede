' Builds and shows a payments-situation view for documents that create a credit or a debit, with
' their linked due-date rows. AggiornaGrigliaTemp assembles a MySQL query from the filter
' controls, fills a DataSet, and binds it to GrigliaTemp through a fixed set of manually created
' columns. The remaining handlers drive a second grid, Griglia. In Griglia, column 0 acts as a
' link: cell 1 holds the row kind ("Documento" or "Scadenza") and cell 2 holds the record index.
' Opening a record is handed to another form through the globals g_IndiceDocumento and
' g_IndiceScadenza, which are set just before that form is shown and reset to 0 right after.
Imports System
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Data

Partial Public Class F_SituazioneCompletaPagamentiDocumenti
     Inherits System.Windows.Forms.Form

     ''' <summary>
     ''' Rebuilds GrigliaTemp from scratch on each call, so it can be called repeatedly without
     ''' columns piling up. Control flows in one order: reset the grid, compose the SQL filter by
     ''' filter, bind the parameters, fill the DataSet, then create the columns and bind the view.
     ''' </summary>
     Public Sub AggiornaGrigliaTemp()

          ' The grid is unbound and its columns dropped before new ones are inserted. Without
          ' this, a second call would insert a second copy of every named column and shift the
          ' fixed column positions used below.
          GrigliaTemp.DataSource = Nothing
          GrigliaTemp.RowCount = 1
          ' The current cell is cleared before ColumnCount goes to 0, so the grid is not left
          ' pointing at a column about to be removed.
          GrigliaTemp.CurrentCell = Nothing
          GrigliaTemp.ColumnCount = 0
          GrigliaTemp.Refresh()
          ' With auto-generation off, only the columns inserted below are shown. Selected fields
          ' without a matching column, such as CodiceAgente, stay in the bound view but are not
          ' displayed.
          GrigliaTemp.AutoGenerateColumns = False

          Dim Stringa_UNION As String

          ' The LEFT JOIN keeps a document even when it has no due-date rows; its TabellaScadenze
          ' fields then come back as NULL. The INNER JOIN keeps only documents whose code has a
          ' parameter row. The WHERE clause admits only codes flagged to create a credit or a
          ' debit. The trailing space lets each later filter append " and ..." safely.
          Stringa_UNION = "Select TabellaDocumenti.Indice as IndiceDocumento, TabellaDocumenti.CodiceDocumento, TabellaDocumenti.TipoDocumento, TabellaDocumenti.NumeroDocumento, TabellaDocumenti.DataDocumento, TabellaDocumenti.SerieDocumento, " &
               "TabellaDocumenti.Riferimento as RiferimentoDocumento, TabellaDocumenti.DataRiferimento, TabellaDocumenti.NumeroRiferimento, " &
               "TabellaDocumenti.IndiceAnagrafica as TabDocumentiIndiceAnagrafica, TabellaDocumenti.CodiceAnagrafica, TabellaDocumenti.RagioneSociale, " &
               " TabellaDocumenti.PartitaIva, TabellaDocumenti.CodiceFiscale, TabellaDocumenti.CodicePagamento, TabellaDocumenti.Pagamento, TabellaDocumenti.DescrizioneAcconto, " &
               " TabellaDocumenti.ImportoAcconto, TabellaDocumenti.TotaleIva, TabellaDocumenti.TotaleImponibile, TabellaDocumenti.TotaleDocumento, " &
               "TabellaDocumenti.NettoDaPagare, TabellaDocumenti.CodiceAgente," &
               "TabellaScadenze.Indice as IndiceScadenza, TabellaScadenze.IndiceDocumentoAssociato, " &
               " TabellaScadenze.Data, TabellaScadenze.Descrizione255, TabellaScadenze.IndiceAnagrafica as TabScadIndiceAnagrafica, TabellaScadenze.Riferimento as TabScadRiferimento, TabellaScadenze.Dare, TabellaScadenze.Avere, TabellaScadenze.ResiduoDaPagare, " &
               " TabellaScadenze.TotaleImportoPagato, TabellaScadenze.RiferimentoDocumentoInterno, TabellaScadenze.RiferimentoDocumentoFornitore," &
               "TabellaParametriDocumenti.CreaDebito, TabellaParametriDocumenti.CreaCredito, TabellaParametriDocumenti.DocumentoDaTerzi, " &
               "TabellaScadenze.Aperta, TabellaScadenze.Saldata, TabellaScadenze.Insoluta " &
               "FROM (TabellaDocumenti LEFT JOIN TabellaScadenze ON TabellaScadenze.IndiceDocumentoAssociato = TabellaDocumenti.Indice) INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaDocumenti.CodiceDocumento " &
               "Where (TabellaParametriDocumenti.CreaCredito = 1 or TabellaParametriDocumenti.CreaDebito = 1) and TabellaDocumenti.Indice > 0 "
          ' If both direction checkboxes are checked, DocumentoDaTerzi must be 1 and 0 at once,
          ' and the query returns no rows.
          If SoloDocumentiInIngresso.Checked = True Then
               Stringa_UNION = Stringa_UNION & " and TabellaParametriDocumenti.DocumentoDaTerzi = 1 "
          End If
          If SoloDocumentiInUscita.Checked = True Then
               Stringa_UNION = Stringa_UNION & " and TabellaParametriDocumenti.DocumentoDaTerzi = 0 "
          End If
          ' The three date checks together cover every mix of valid bounds: both, only Dal, or
          ' only Al. Both bounds are inclusive and always test DataDocumento. When neither text
          ' parses as a date, no date filter is added.
          If FunzioniGenerali.IsDateCris(Dal.Text) = True And FunzioniGenerali.IsDateCris(Al.Text) = True Then
               Stringa_UNION = Stringa_UNION & " and TabellaDocumenti.DataDocumento >= '" & FunzioniGenerali.ConvertiInDataPerDBMySQL(DateValue(Dal.Text)) & "' " & " and TabellaDocumenti.DataDocumento <= '" & FunzioniGenerali.ConvertiInDataPerDBMySQL(DateValue(Al.Text)) & "' "
          End If
          ' This branch gives an open-ended range from Dal onward when Al is empty or not a valid
          ' date.
          If FunzioniGenerali.IsDateCris(Dal.Text) = True And FunzioniGenerali.IsDateCris(Al.Text) = False Then
               Stringa_UNION = Stringa_UNION & " and TabellaDocumenti.DataDocumento >= '" & FunzioniGenerali.ConvertiInDataPerDBMySQL(DateValue(Dal.Text)) & "' "
          End If
          ' This branch gives an open-ended range up to Al when Dal is empty or not a valid date.
          If FunzioniGenerali.IsDateCris(Dal.Text) = False And FunzioniGenerali.IsDateCris(Al.Text) = True Then
               Stringa_UNION = Stringa_UNION & " and TabellaDocumenti.DataDocumento <= '" & FunzioniGenerali.ConvertiInDataPerDBMySQL(DateValue(Al.Text)) & "' "
          End If
          ' For third-party documents (DocumentoDaTerzi = 1), the year comes from DataRiferimento
          ' instead of DataDocumento, unlike the Dal/Al range above. Val turns non-numeric text
          ' into 0, which matches no year.
          If Anno.Text <> "" Then
               Stringa_UNION = Stringa_UNION & " and IF(TabellaParametriDocumenti.DocumentoDaTerzi = 0, year(TabellaDocumenti.DataDocumento), year(TabellaDocumenti.DataRiferimento)) = " & Val(Anno.Text) & " "
          End If
          ' Uses the same choice between DataDocumento and DataRiferimento as the year filter.
          ' Month, quarter and year filters stack, so a month outside the chosen quarter yields no
          ' rows.
          If Mese.Text <> "" Then
               Stringa_UNION = Stringa_UNION & " and IF(TabellaParametriDocumenti.DocumentoDaTerzi = 0, month(TabellaDocumenti.DataDocumento), month(TabellaDocumenti.DataRiferimento)) = " & FunzioniGenerali.ConvertiMeseInNumero(Mese.Text) & " "
          End If
          ' Each quarter adds an inclusive month range, taking the month from the same
          ' per-document date as the year and month filters. Any other Trimestre text adds no
          ' condition.
          If Trimestre.Text = "1° Trimestre" Then
               Stringa_UNION = Stringa_UNION & " and IF(TabellaParametriDocumenti.DocumentoDaTerzi = 0, month(TabellaDocumenti.DataDocumento), month(TabellaDocumenti.DataRiferimento)) >= 1 "
               Stringa_UNION = Stringa_UNION & " and IF(TabellaParametriDocumenti.DocumentoDaTerzi = 0, month(TabellaDocumenti.DataDocumento), month(TabellaDocumenti.DataRiferimento)) <= 3 "
          End If

          ' Example: with "2° Trimestre", a third-party document with DataDocumento in July and
          ' DataRiferimento in May passes (5 is within 4..6). The same dates on an internal
          ' document fail (7 is not).
          If Trimestre.Text = "2° Trimestre" Then
               Stringa_UNION = Stringa_UNION & " and IF(TabellaParametriDocumenti.DocumentoDaTerzi = 0, month(TabellaDocumenti.DataDocumento), month(TabellaDocumenti.DataRiferimento)) >= 4 "
               Stringa_UNION = Stringa_UNION & " and IF(TabellaParametriDocumenti.DocumentoDaTerzi = 0, month(TabellaDocumenti.DataDocumento), month(TabellaDocumenti.DataRiferimento)) <= 6 "
          End If
          If Trimestre.Text = "3° Trimestre" Then
               Stringa_UNION = Stringa_UNION & " and IF(TabellaParametriDocumenti.DocumentoDaTerzi = 0, month(TabellaDocumenti.DataDocumento), month(TabellaDocumenti.DataRiferimento)) >= 7 "
               Stringa_UNION = Stringa_UNION & " and IF(TabellaParametriDocumenti.DocumentoDaTerzi = 0, month(TabellaDocumenti.DataDocumento), month(TabellaDocumenti.DataRiferimento)) <= 9 "
          End If
          If Trimestre.Text = "4° Trimestre" Then
               Stringa_UNION = Stringa_UNION & " and IF(TabellaParametriDocumenti.DocumentoDaTerzi = 0, month(TabellaDocumenti.DataDocumento), month(TabellaDocumenti.DataRiferimento)) >= 10 "
               Stringa_UNION = Stringa_UNION & " and IF(TabellaParametriDocumenti.DocumentoDaTerzi = 0, month(TabellaDocumenti.DataDocumento), month(TabellaDocumenti.DataRiferimento)) <= 12 "
          End If
          ' Free-text codes go in as named parameters, not concatenated text. Each placeholder is
          ' added under the same Text test that later binds its value, and the two tests must stay
          ' in step or the command has an unbound parameter.
          If CodiceRagioneSociale.Text <> "" Then
               Stringa_UNION = Stringa_UNION & " and TabellaDocumenti.CodiceAnagrafica = @CodiceAnagrafica "
          End If
          If CodiceDocumento.Text <> "" Then
               Stringa_UNION = Stringa_UNION & " and TabellaDocumenti.CodiceDocumento = @CodiceDocumento "
          End If
          ' Because this condition is on a LEFT JOINed table, a document without due-date rows has
          ' NULL here, the comparison is not true, and the document drops out. Only rows with a
          ' non-zero remaining amount survive.
          If OmettiDocumentiSaldati.Checked Then
               Stringa_UNION = Stringa_UNION & " and TabellaScadenze.ResiduoDaPagare <> 0 "
          End If

          If CodiceAgente.Text <> "" Then
               Stringa_UNION = Stringa_UNION & " and TabellaDocumenti.CodiceAgente = @CodiceAgente "
          End If

          ' Sorting by due date last keeps each document's instalments together and in date order,
          ' under the document's date, type and number.
          Stringa_UNION = Stringa_UNION & " ORDER BY TabellaDocumenti.DataDocumento, TabellaDocumenti.TipoDocumento, TabellaDocumenti.NumeroDocumento, TabellaScadenze.Data "

          Try

               Dim DS_Documenti As New DataSet
               ' The adapter uses the shared connection from DichiarazioniGenerali. Fill opens and
               ' closes it itself only if it is not already open.
               Dim DA_Documenti As New MySqlDataAdapter(Stringa_UNION, DichiarazioniGenerali.ConnessioneDB)

               ' These bindings mirror the placeholders appended above. A value is bound only when
               ' its filter was added to the SQL text.
               If CodiceRagioneSociale.Text <> "" Then
                    DA_Documenti.SelectCommand.Parameters.AddWithValue("@CodiceAnagrafica", CodiceRagioneSociale.Text)
               End If
               If CodiceDocumento.Text <> "" Then
                    DA_Documenti.SelectCommand.Parameters.AddWithValue("@CodiceDocumento", CodiceDocumento.Text)
               End If
               If CodiceAgente.Text <> "" Then
                    DA_Documenti.SelectCommand.Parameters.AddWithValue("@CodiceAgente", CodiceAgente.Text)
               End If

               ' The result table is named "TabellaDocumenti". The DataSource assignment at the
               ' end looks it up by that name.
               DA_Documenti.Fill(DS_Documenti, "TabellaDocumenti")

               ' Each column's DataPropertyName must equal a column alias in the SELECT, such as
               ' IndiceDocumento or IndiceScadenza. Otherwise the column binds to nothing and
               ' stays empty.
               Dim Colonna_IndiceDocumento As New DataGridViewTextBoxColumn
               Colonna_IndiceDocumento.DataPropertyName = "IndiceDocumento"
               Colonna_IndiceDocumento.HeaderText = "IndiceDocumento"
               Colonna_IndiceDocumento.Name = "IndiceDocumento"
               Colonna_IndiceDocumento.Width = 150

               Dim Colonna_TipoDocumento As New DataGridViewTextBoxColumn
               Colonna_TipoDocumento.DataPropertyName = "TipoDocumento"
               Colonna_TipoDocumento.HeaderText = "TabDoc.TipoDocumento"
               Colonna_TipoDocumento.Name = "TipoDocumento"
               Colonna_TipoDocumento.Width = 150

               Dim Colonna_NumeroDocumento As New DataGridViewTextBoxColumn
               Colonna_NumeroDocumento.DataPropertyName = "NumeroDocumento"
               Colonna_NumeroDocumento.HeaderText = "TabDoc.NumeroDocumento"
               Colonna_NumeroDocumento.Name = "NumeroDocumento"
               Colonna_NumeroDocumento.Width = 150

               Dim Colonna_DataDocumento As New DataGridViewTextBoxColumn
               Colonna_DataDocumento.DataPropertyName = "DataDocumento"
               Colonna_DataDocumento.HeaderText = "TabDoc.DataDocumento"
               Colonna_DataDocumento.Name = "DataDocumento"
               Colonna_DataDocumento.Width = 150

               Dim Colonna_SerieDocumento As New DataGridViewTextBoxColumn
               Colonna_SerieDocumento.DataPropertyName = "SerieDocumento"
               Colonna_SerieDocumento.HeaderText = "TabDoc.SerieDocumento"
               Colonna_SerieDocumento.Name = "SerieDocumento"
               Colonna_SerieDocumento.Width = 150

               Dim Colonna_RiferimentoDocumento As New DataGridViewTextBoxColumn
               Colonna_RiferimentoDocumento.DataPropertyName = "RiferimentoDocumento"
               Colonna_RiferimentoDocumento.HeaderText = "TabDoc.Riferimento"
               Colonna_RiferimentoDocumento.Name = "RiferimentoDocumento"
               Colonna_RiferimentoDocumento.Width = 150

               Dim Colonna_DataRiferimento As New DataGridViewTextBoxColumn
               Colonna_DataRiferimento.DataPropertyName = "DataRiferimento"
               Colonna_DataRiferimento.HeaderText = "TabDoc.DataRiferimento"
               Colonna_DataRiferimento.Name = "DataRiferimento"
               Colonna_DataRiferimento.Width = 150

               Dim Colonna_NumeroRiferimento As New DataGridViewTextBoxColumn
               Colonna_NumeroRiferimento.DataPropertyName = "NumeroRiferimento"
               Colonna_NumeroRiferimento.HeaderText = "TabDoc.NumeroRiferimento"
               Colonna_NumeroRiferimento.Name = "NumeroRiferimento"
               Colonna_NumeroRiferimento.Width = 150

               Dim Colonna_TabDocumentiIndiceAnagrafica As New DataGridViewTextBoxColumn
               Colonna_TabDocumentiIndiceAnagrafica.DataPropertyName = "TabDocumentiIndiceAnagrafica"
               Colonna_TabDocumentiIndiceAnagrafica.HeaderText = "TabDoc.IndiceAnagrafica"
               Colonna_TabDocumentiIndiceAnagrafica.Name = "TabDocumentiIndiceAnagrafica"
               Colonna_TabDocumentiIndiceAnagrafica.Width = 150

               Dim Colonna_CodiceAnagraficaDocumenti As New DataGridViewTextBoxColumn
               Colonna_CodiceAnagraficaDocumenti.DataPropertyName = "CodiceAnagrafica"
               Colonna_CodiceAnagraficaDocumenti.HeaderText = "TabDoc.CodiceAnagrafica"
               Colonna_CodiceAnagraficaDocumenti.Name = "CodiceAnagrafica"
               Colonna_CodiceAnagraficaDocumenti.Width = 150

               Dim Colonna_RagioneSociale As New DataGridViewTextBoxColumn
               Colonna_RagioneSociale.DataPropertyName = "RagioneSociale"
               Colonna_RagioneSociale.HeaderText = "TabDoc.RagioneSociale"
               Colonna_RagioneSociale.Name = "RagioneSociale"
               Colonna_RagioneSociale.Width = 150

               Dim Colonna_PartitaIva As New DataGridViewTextBoxColumn
               Colonna_PartitaIva.DataPropertyName = "PartitaIva"
               Colonna_PartitaIva.HeaderText = "TabDoc.PartitaIva"
               Colonna_PartitaIva.Name = "PartitaIva"
               Colonna_PartitaIva.Width = 150

               Dim Colonna_CodiceFiscaleDocumenti As New DataGridViewTextBoxColumn
               Colonna_CodiceFiscaleDocumenti.DataPropertyName = "CodiceFiscale"
               Colonna_CodiceFiscaleDocumenti.HeaderText = "TabDoc.CodiceFiscale"
               Colonna_CodiceFiscaleDocumenti.Name = "CodiceFiscale"
               Colonna_CodiceFiscaleDocumenti.Width = 150

               Dim Colonna_CodicePagamentoDocumenti As New DataGridViewTextBoxColumn
               Colonna_CodicePagamentoDocumenti.DataPropertyName = "CodicePagamento"
               Colonna_CodicePagamentoDocumenti.HeaderText = "TabDoc.CodicePagamento"
               Colonna_CodicePagamentoDocumenti.Name = "CodicePagamento"
               Colonna_CodicePagamentoDocumenti.Width = 150

               Dim Colonna_PagamentoDocumenti As New DataGridViewTextBoxColumn
               Colonna_PagamentoDocumenti.DataPropertyName = "Pagamento"
               Colonna_PagamentoDocumenti.HeaderText = "TabDoc.Pagamento"
               Colonna_PagamentoDocumenti.Name = "Pagamento"
               Colonna_PagamentoDocumenti.Width = 150

               Dim Colonna_DescrizioneAcconto As New DataGridViewTextBoxColumn
               Colonna_DescrizioneAcconto.DataPropertyName = "DescrizioneAcconto"
               Colonna_DescrizioneAcconto.HeaderText = "TabDoc.DescrizioneAcconto"
               Colonna_DescrizioneAcconto.Name = "DescrizioneAcconto"
               Colonna_DescrizioneAcconto.Width = 150

               Dim Colonna_ImportoAcconto As New DataGridViewTextBoxColumn
               Colonna_ImportoAcconto.DataPropertyName = "ImportoAcconto"
               Colonna_ImportoAcconto.HeaderText = "TabDoc.ImportoAcconto"
               Colonna_ImportoAcconto.Name = "ImportoAcconto"
               Colonna_ImportoAcconto.Width = 150

               Dim Colonna_TotaleIva As New DataGridViewTextBoxColumn
               Colonna_TotaleIva.DataPropertyName = "TotaleIva"
               Colonna_TotaleIva.HeaderText = "TabDoc.TotaleIva"
               Colonna_TotaleIva.Name = "TotaleIva"
               Colonna_TotaleIva.Width = 150

               Dim Colonna_TotaleImponibile As New DataGridViewTextBoxColumn
               Colonna_TotaleImponibile.DataPropertyName = "TotaleImponibile"
               Colonna_TotaleImponibile.HeaderText = "TabDoc.TotaleImponibile"
               Colonna_TotaleImponibile.Name = "TotaleImponibile"
               Colonna_TotaleImponibile.Width = 150

               Dim Colonna_TotaleDocumento As New DataGridViewTextBoxColumn
               Colonna_TotaleDocumento.DataPropertyName = "TotaleDocumento"
               Colonna_TotaleDocumento.HeaderText = "TabDoc.TotaleDocumento"
               Colonna_TotaleDocumento.Name = "TotaleDocumento"
               Colonna_TotaleDocumento.Width = 150

               Dim Colonna_NettoDaPagare As New DataGridViewTextBoxColumn
               Colonna_NettoDaPagare.DataPropertyName = "NettoDaPagare"
               Colonna_NettoDaPagare.HeaderText = "TabDoc.NettoDaPagare"
               Colonna_NettoDaPagare.Name = "NettoDaPagare"
               Colonna_NettoDaPagare.Width = 150

               Dim Colonna_IndiceScadenza As New DataGridViewTextBoxColumn
               Colonna_IndiceScadenza.DataPropertyName = "IndiceScadenza"
               Colonna_IndiceScadenza.HeaderText = "IndiceScadenza"
               Colonna_IndiceScadenza.Name = "IndiceScadenza"
               Colonna_IndiceScadenza.Width = 150

               Dim Colonna_IndiceDocumentoAssociato As New DataGridViewTextBoxColumn
               Colonna_IndiceDocumentoAssociato.DataPropertyName = "IndiceDocumentoAssociato"
               Colonna_IndiceDocumentoAssociato.HeaderText = "TabScad.IndiceDocumentoAssociato"
               Colonna_IndiceDocumentoAssociato.Name = "IndiceDocumentoAssociato"
               Colonna_IndiceDocumentoAssociato.Width = 150

               ' Binds to the due date, selected from TabellaScadenze simply as Data.
               Dim Colonna_DataScadenze As New DataGridViewTextBoxColumn
               Colonna_DataScadenze.DataPropertyName = "Data"
               Colonna_DataScadenze.HeaderText = "TabScad.Data"
               Colonna_DataScadenze.Name = "Data"
               Colonna_DataScadenze.Width = 150

               Dim Colonna_Descrizione255 As New DataGridViewTextBoxColumn
               Colonna_Descrizione255.DataPropertyName = "Descrizione255"
               Colonna_Descrizione255.HeaderText = "TabScad.Descrizione255"
               Colonna_Descrizione255.Name = "Descrizione255"
               Colonna_Descrizione255.Width = 150

               ' The alias TabScadIndiceAnagrafica keeps the due-date row's IndiceAnagrafica apart
               ' from the document's, which is selected as TabDocumentiIndiceAnagrafica.
               Dim Colonna_TabScadIndiceAnagrafica As New DataGridViewTextBoxColumn
               Colonna_TabScadIndiceAnagrafica.DataPropertyName = "TabScadIndiceAnagrafica"
               Colonna_TabScadIndiceAnagrafica.HeaderText = "TabScadIndiceAnagrafica"
               Colonna_TabScadIndiceAnagrafica.Name = "TabScadIndiceAnagrafica"
               Colonna_TabScadIndiceAnagrafica.Width = 150

               Dim Colonna_TabScadRiferimento As New DataGridViewTextBoxColumn
               Colonna_TabScadRiferimento.DataPropertyName = "TabScadRiferimento"
               Colonna_TabScadRiferimento.HeaderText = "TabScadRiferimento"
               Colonna_TabScadRiferimento.Name = "TabScadRiferimento"
               Colonna_TabScadRiferimento.Width = 150

               Dim Colonna_Dare As New DataGridViewTextBoxColumn
               Colonna_Dare.DataPropertyName = "Dare"
               Colonna_Dare.HeaderText = "TabScad.Dare"
               Colonna_Dare.Name = "Dare"
               Colonna_Dare.Width = 150

               Dim Colonna_Avere As New DataGridViewTextBoxColumn
               Colonna_Avere.DataPropertyName = "Avere"
               Colonna_Avere.HeaderText = "TabScad.Avere"
               Colonna_Avere.Name = "Avere"
               Colonna_Avere.Width = 150

               Dim Colonna_ResiduoDaPagare As New DataGridViewTextBoxColumn
               Colonna_ResiduoDaPagare.DataPropertyName = "ResiduoDaPagare"
               Colonna_ResiduoDaPagare.HeaderText = "TabScad.ResiduoDaPagare"
               Colonna_ResiduoDaPagare.Name = "ResiduoDaPagare"
               Colonna_ResiduoDaPagare.Width = 150

               Dim Colonna_TotaleImportoPagato As New DataGridViewTextBoxColumn
               Colonna_TotaleImportoPagato.DataPropertyName = "TotaleImportoPagato"
               Colonna_TotaleImportoPagato.HeaderText = "TabScad.TotaleImportoPagato"
               Colonna_TotaleImportoPagato.Name = "TotaleImportoPagato"
               Colonna_TotaleImportoPagato.Width = 150

               Dim Colonna_RiferimentoDocumentoInterno As New DataGridViewTextBoxColumn
               Colonna_RiferimentoDocumentoInterno.DataPropertyName = "RiferimentoDocumentoInterno"
               Colonna_RiferimentoDocumentoInterno.HeaderText = "TabScad.RiferimentoDocumentoInterno"
               Colonna_RiferimentoDocumentoInterno.Name = "RiferimentoDocumentoInterno"
               Colonna_RiferimentoDocumentoInterno.Width = 150

               Dim Colonna_RiferimentoDocumentoFornitore As New DataGridViewTextBoxColumn
               Colonna_RiferimentoDocumentoFornitore.DataPropertyName = "RiferimentoDocumentoFornitore"
               Colonna_RiferimentoDocumentoFornitore.HeaderText = "TabScad.RiferimentoDocumentoFornitore"
               Colonna_RiferimentoDocumentoFornitore.Name = "RiferimentoDocumentoFornitore"
               Colonna_RiferimentoDocumentoFornitore.Width = 150

               Dim Colonna_Aperta As New DataGridViewTextBoxColumn
               Colonna_Aperta.DataPropertyName = "Aperta"
               Colonna_Aperta.HeaderText = "TabScad.Aperta"
               Colonna_Aperta.Name = "Aperta"
               Colonna_Aperta.Width = 150

               Dim Colonna_Saldata As New DataGridViewTextBoxColumn
               Colonna_Saldata.DataPropertyName = "Saldata"
               Colonna_Saldata.HeaderText = "TabScad.Saldata"
               Colonna_Saldata.Name = "Saldata"
               Colonna_Saldata.Width = 150

               Dim Colonna_Insoluta As New DataGridViewTextBoxColumn
               Colonna_Insoluta.DataPropertyName = "Insoluta"
               Colonna_Insoluta.HeaderText = "TabScad.Insoluta"
               Colonna_Insoluta.Name = "Insoluta"
               Colonna_Insoluta.Width = 150

               Dim Colonna_Debito As New DataGridViewTextBoxColumn
               Colonna_Debito.DataPropertyName = "CreaDebito"
               Colonna_Debito.HeaderText = "CreaDebito"
               Colonna_Debito.Name = "CreaDebito"
               Colonna_Debito.Width = 150

               Dim Colonna_Credito As New DataGridViewTextBoxColumn
               Colonna_Credito.DataPropertyName = "CreaCredito"
               Colonna_Credito.HeaderText = "CreaCredito"
               Colonna_Credito.Name = "CreaCredito"
               Colonna_Credito.Width = 150

               Dim Colonna_CodiceDocumento As New DataGridViewTextBoxColumn
               Colonna_CodiceDocumento.DataPropertyName = "CodiceDocumento"
               Colonna_CodiceDocumento.HeaderText = "CodiceDocumento"
               Colonna_CodiceDocumento.Name = "CodiceDocumento"
               Colonna_CodiceDocumento.Width = 150

               Dim Colonna_DocumentoDaTerzi As New DataGridViewTextBoxColumn
               Colonna_DocumentoDaTerzi.DataPropertyName = "DocumentoDaTerzi"
               Colonna_DocumentoDaTerzi.HeaderText = "DaTerzi"
               Colonna_DocumentoDaTerzi.Name = "DocumentoDaTerzi"
               Colonna_DocumentoDaTerzi.Width = 150

               ' Columns.Insert requires an index no greater than the current column count. The
               ' positions, literal and NumeroColonna constants alike, must therefore form an
               ' unbroken sequence when applied in this order. The literal 16 relies on exactly 16
               ' columns already being present at that point.
               GrigliaTemp.Columns.Insert(0, Colonna_IndiceDocumento)
               GrigliaTemp.Columns.Insert(1, Colonna_TipoDocumento)
               GrigliaTemp.Columns.Insert(2, Colonna_NumeroDocumento)
               GrigliaTemp.Columns.Insert(3, Colonna_DataDocumento)
               GrigliaTemp.Columns.Insert(4, Colonna_SerieDocumento)
               GrigliaTemp.Columns.Insert(5, Colonna_RiferimentoDocumento)
               GrigliaTemp.Columns.Insert(6, Colonna_DataRiferimento)
               GrigliaTemp.Columns.Insert(7, Colonna_NumeroRiferimento)
               GrigliaTemp.Columns.Insert(8, Colonna_TabDocumentiIndiceAnagrafica)
               GrigliaTemp.Columns.Insert(9, Colonna_CodiceAnagraficaDocumenti)
               ' The NumeroColonna constants fix where each field sits. Code that reads
               ' GrigliaTemp cells by index must use the same constants.
               GrigliaTemp.Columns.Insert(NumeroColonnaTabellaDocumentiRagioneSociale, Colonna_RagioneSociale)
               GrigliaTemp.Columns.Insert(NumeroColonnaTabellaDocumentiPartitaIva, Colonna_PartitaIva)
               GrigliaTemp.Columns.Insert(NumeroColonnaTabellaDocumentiCodiceFiscale, Colonna_CodiceFiscaleDocumenti)
               GrigliaTemp.Columns.Insert(NumeroColonnaTabellaDocumentiCodicePagamento, Colonna_CodicePagamentoDocumenti)
               GrigliaTemp.Columns.Insert(NumeroColonnaTabellaDocumentiPagamento, Colonna_PagamentoDocumenti)
               GrigliaTemp.Columns.Insert(NumeroColonnaTabellaDocumentiDescrizioneAcconto, Colonna_DescrizioneAcconto)
               GrigliaTemp.Columns.Insert(16, Colonna_ImportoAcconto)
               GrigliaTemp.Columns.Insert(NumeroColonnaTabellaDocumentiTotaleIva, Colonna_TotaleIva)
               GrigliaTemp.Columns.Insert(NumeroColonnaTabellaDocumentiTotaleImponibile, Colonna_TotaleImponibile)
               GrigliaTemp.Columns.Insert(NumeroColonnaTabellaDocumentiTotaleDocumento, Colonna_TotaleDocumento)
               GrigliaTemp.Columns.Insert(NumeroColonnaTabellaDocumentiNettoDaPagare, Colonna_NettoDaPagare)
               GrigliaTemp.Columns.Insert(NumeroColonnaTabellaScadenzeIndice, Colonna_IndiceScadenza)
               GrigliaTemp.Columns.Insert(NumeroColonnaTabellaScadenzeIndiceDocumentoAssociato, Colonna_IndiceDocumentoAssociato)
               GrigliaTemp.Columns.Insert(NumeroColonnaTabellaScadenzeData, Colonna_DataScadenze)
               GrigliaTemp.Columns.Insert(NumeroColonnaTabellaScadenzeDescrizione255, Colonna_Descrizione255)
               GrigliaTemp.Columns.Insert(NumeroColonnaTabellaScadenzeIndiceAnagrafica, Colonna_TabScadIndiceAnagrafica)
               GrigliaTemp.Columns.Insert(NumeroColonnaTabellaScadenzeRiferimento, Colonna_TabScadRiferimento)
               GrigliaTemp.Columns.Insert(NumeroColonnaTabellaScadenzeDare, Colonna_Dare)
               GrigliaTemp.Columns.Insert(NumeroColonnaTabellaScadenzeAvere, Colonna_Avere)
               GrigliaTemp.Columns.Insert(NumeroColonnaTabellaScadenzeResiduoDaPagare, Colonna_ResiduoDaPagare)
               GrigliaTemp.Columns.Insert(NumeroColonnaTabellaScadenzeTotaleImportoPagato, Colonna_TotaleImportoPagato)
               GrigliaTemp.Columns.Insert(NumeroColonnaTabellaScadenzeRiferimentoDocumentoInterno, Colonna_RiferimentoDocumentoInterno)
               GrigliaTemp.Columns.Insert(NumeroColonnaTabellaScadenzeRiferimentoDocumentoFornitore, Colonna_RiferimentoDocumentoFornitore)
               GrigliaTemp.Columns.Insert(NumeroColonnaTabellaScadenzeAperta, Colonna_Aperta)
               GrigliaTemp.Columns.Insert(NumeroColonnaTabellaScadenzeSaldata, Colonna_Saldata)
               GrigliaTemp.Columns.Insert(NumeroColonnaTabellaScadenzeInsoluta, Colonna_Insoluta)
               GrigliaTemp.Columns.Insert(NumeroColonnaTabellaParametriDocumentiDebito, Colonna_Debito)
               GrigliaTemp.Columns.Insert(NumeroColonnaTabellaParametriDocumentiCredito, Colonna_Credito)
               GrigliaTemp.Columns.Insert(NumeroColonnaTabellaDocumentiCodiceDocumento, Colonna_CodiceDocumento)
               GrigliaTemp.Columns.Insert(NumeroColonnaTabellaParametriDocumentiDaTerzi, Colonna_DocumentoDaTerzi)
               ' Binding comes after all columns exist, so the data fills the prepared columns
               ' rather than triggering generation.
               GrigliaTemp.DataSource = DS_Documenti.Tables("TabellaDocumenti").DefaultView

          Catch Ex As Exception

               ' On any failure (SQL error, lost connection, invalid insert index), only the
               ' message is shown. The grid keeps whatever columns were inserted before the error
               ' and has no data source.
               MessageBox.Show(Ex.Message)

          Finally


          End Try

          ' Runs whether or not the fill succeeded, so the grid never opens with a highlighted
          ' row.
          GrigliaTemp.ClearSelection()


     End Sub

     ''' <summary>
     ''' Leaves a wait cursor in place while an open operation is in progress. Otherwise it restores
     ''' the default cursor when the mouse leaves a cell.
     ''' </summary>
     Private Sub Griglia_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Griglia.CellMouseLeave

          If Me.Cursor = Cursors.WaitCursor Then
               Exit Sub
          End If

          Me.Cursor = DefaultCursor

     End Sub

     ''' <summary>
     ''' Shows a hand cursor over column 0 only when the row's kind text (cell 1) is present,
     ''' marking it as clickable. Errors are suppressed, for example reading Rows with the header
     ''' row's index of -1.
     ''' </summary>
     Private Sub Griglia_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Griglia.CellMouseMove

          On Error Resume Next

          ' Keeps the wait cursor while Griglia_Click is opening a form, so mouse movement does
          ' not replace it.
          If Me.Cursor = Cursors.WaitCursor Then
               Exit Sub
          End If

          If e.ColumnIndex = 0 Then
               If Griglia.Rows(e.RowIndex).Cells(1).FormattedValue <> "" Then
                    Me.Cursor = Cursors.Hand
               Else
                    Me.Cursor = DefaultCursor
               End If
          Else
               Me.Cursor = DefaultCursor
          End If

          On Error GoTo 0

     End Sub

     ''' <summary>
     ''' Opens the record behind a column-0 click. The row kind in cell 1 picks the target form, and
     ''' cell 2 supplies the index passed through a global. Errors, such as CurrentRow being
     ''' Nothing, are suppressed.
     ''' </summary>
     Private Sub Griglia_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Griglia.Click

          On Error Resume Next

          Dim Riga As Integer

          Riga = Griglia.CurrentRow.Index

          Dim ColRow As System.Drawing.Point
          ' CurrentCellAddress.X is the clicked column index; only column 0 acts as a link.
          ColRow = Griglia.CurrentCellAddress


          If ColRow.X = 0 Then

               'Apertura Documenti

               If Val(Griglia.Rows(Griglia.CurrentRow.Index).Cells(2).FormattedValue) = 0 Then
                    ' Val of an empty or non-numeric index gives 0, so rows without a record index
                    ' do nothing.
                    Exit Sub
               End If

               If Griglia.Rows(Griglia.CurrentRow.Index).Cells(1).FormattedValue = "Documento" Then

                    ' The global is set before the confirmation prompt. It is cleared again after
                    ' the form opens or the prompt is declined.
                    g_IndiceDocumento = Val(Griglia.Rows(Griglia.CurrentRow.Index).Cells(2).FormattedValue)

                    If MsgBox("Aprire il documento?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then

                         ' Saves the grid's scroll position in a global before another form takes
                         ' over.
                         g_PrimaRigaVisualizzata = Griglia.FirstDisplayedScrollingRowIndex

                         Me.Cursor = Cursors.WaitCursor

                         ' Closing the default form instance first makes Show create a fresh one.
                         ' The document form therefore starts anew instead of reusing an already
                         ' open window.
                         F_Documenti.Close()
                         ' Show is modeless and returns at once, so the reset to 0 below runs
                         ' right after the form opens, not when it closes.
                         F_Documenti.Show()

                         Me.Cursor = Cursors.Default

                    End If

                    g_IndiceDocumento = 0

               End If

               ' Checked on its own rather than with Else, but a row's kind holds only one value,
               ' so at most one of the two branches runs.
               If Griglia.Rows(Griglia.CurrentRow.Index).Cells(1).FormattedValue = "Scadenza" Then

                    ' Underlines and colours cell 3 of the clicked row as a visual marker while
                    ' the prompt and dialog are open. It is restored below whatever the answer.
                    Griglia(3, Riga).Style.Font = New Font("Arial", 8, FontStyle.Underline)
                    Griglia(3, Riga).Style.ForeColor = Color.MediumBlue

                    g_IndiceScadenza = Val(Griglia.Rows(Griglia.CurrentRow.Index).Cells(2).FormattedValue)

                    If MsgBox("Aprire la scadenza?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then

                         g_PrimaRigaVisualizzata = Griglia.FirstDisplayedScrollingRowIndex

                         Me.Cursor = Cursors.WaitCursor

                         ' ShowDialog is modal, so the code below, including clearing
                         ' g_IndiceScadenza, waits until the due-date window is closed.
                         F_InserimentoScadenza.Close()
                         F_InserimentoScadenza.ShowDialog()
                         ' Called once the modal dialog has returned, with this form as argument.
                         ActivatedDopoShowDialog(Me)

                         Me.Cursor = Cursors.Default

                    End If

                    g_IndiceScadenza = 0

                    ' Puts back the regular Arial 8 black style, undoing the marker applied before
                    ' the prompt.
                    Griglia(3, Riga).Style.Font = New Font("Arial", 8, FontStyle.Regular)
                    Griglia(3, Riga).Style.ForeColor = Color.Black


               End If

          End If


          On Error GoTo 0

     End Sub

     Private Sub Griglia_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles Griglia.ColumnHeaderMouseClick


     End Sub

     ''' <summary>
     ''' Together with the SelectionChanged handler, this keeps Griglia from ever showing a
     ''' highlighted selection. Clicks act only through the link logic.
     ''' </summary>
     Private Sub Griglia_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Griglia.MouseUp

          Griglia.ClearSelection()

     End Sub

     ''' <summary>
     ''' Clears any selection as soon as it appears, for example after keyboard navigation.
     ''' </summary>
     Private Sub Griglia_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Griglia.SelectionChanged

          Griglia.ClearSelection()

     End Sub

     ''' <summary>
     ''' Choosing a year enables the VisualizzaSituazione control and returns focus to the grid.
     ''' </summary>
     Private Sub Anno_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Anno.SelectedIndexChanged

          VisualizzaSituazione.Enabled = True
          Griglia.Focus()

     End Sub

End Class
