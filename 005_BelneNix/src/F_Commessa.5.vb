' Fills two grids on the job form from the MySQL document and document-line tables, for the job
' whose index is typed in IndiceCommessa. InserisciArticoli runs a query through a data reader and
' writes each cell by hand. It shows either one grid row per document line or, when
' RaggruppaPerCodice is checked, one row per article code with summed quantities. The form's
' checkboxes, article code and date fields narrow that query. AggiornaGrigliaTempDocumenti instead
' builds 24 text columns and binds its grid to a DataSet filled by a data adapter, keeping only
' documents whose parameters create a debit or credit. Both methods use the shared ConnessioneDB
' connection and the g_Decimali or g_Formato settings; InserisciArticoli also leaves its final SQL
' in the shared g_Comando string.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class F_Commessa
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Rebuilds GrigliaArticoli from scratch. It builds one SQL statement by appending filter clauses
  ''' to a base query, reads the result row by row, and fills columns 0 to 10. It then stripes the
  ''' rows, scrolls, and adapts column 0 and the description width to the chosen mode.
  ''' </summary>
  Public Sub InserisciArticoli()
    Dim Comando As New MySqlCommand
    Dim Lettore As MySqlDataReader
    Dim Colore As Color
    Dim NumeroRiga As Integer

    ' Emptying the grid first makes each appended row's index equal NumeroRiga, which the striping
    ' below relies on.
    GrigliaArticoli.RowCount = 0

    NumeroRiga = 0

    ' Detail mode selects the document type, number, series and date with every line, so column 0
    ' can name the source document.
    If RaggruppaPerCodice.Checked = False Then
      g_Comando = "Select TabellaDocumenti.TipoDocumento, TabellaDocumenti.NumeroDocumento, TabellaDocumenti.SerieDocumento, TabellaDocumenti.DataDocumento, " &
                                  "TabellaRighe.* " &
                                  "From (TabellaDocumenti INNER JOIN TabellaRighe ON TabellaRighe.IndiceDocumento = TabellaDocumenti.Indice) " &
                                                                "INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaDocumenti.CodiceDocumento " &
                                                    "Where TabellaDocumenti.IndiceCommessa = " & Val(IndiceCommessa.Text)

    Else
      ' Grouped mode collapses all lines of one code into one record. The four movement quantities
      ' are summed, and every other field is taken with MIN, so price, discount, VAT code and
      ' taxable amount come from one representative value. For example, two lines of the same code
      ' with Scarica 3 and 2 give one row showing 5. No document fields are selected, so column 0
      ' is blanked later.
      g_Comando = "Select MIN(TabellaRighe.Codice) as Codice, MIN(TabellaRighe.Descrizione255) as Descrizione255, MIN(TabellaRighe.UM) as UM, MIN(TabellaRighe.PrezzoUnitario) as PrezzoUnitario, " &
                                                  "MIN(TabellaRighe.Sconto1) as Sconto1, MIN(TabellaRighe.Sconto2) as Sconto2, MIN(TabellaRighe.CodiceIva) as CodiceIva, " &
                                                  "MIN(TabellaRighe.Imponibile) as Imponibile, SUM(TabellaRighe.Scarica) as Scarica, SUM(TabellaRighe.Carica) as Carica, " &
                                                  "SUM(TabellaRighe.OrdinaPerCliente) as OrdinaPerCliente, SUM(TabellaRighe.OrdinaAFornitore) as OrdinaAFornitore " &
                                "From (TabellaDocumenti INNER JOIN TabellaRighe ON TabellaRighe.IndiceDocumento = TabellaDocumenti.Indice) " &
                                                                "INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaDocumenti.CodiceDocumento " &
                                                    "Where TabellaDocumenti.IndiceCommessa = " & Val(IndiceCommessa.Text)
    End If

    ' Each filter starts with " and " because both base queries already end in a WHERE clause, and
    ' all filters must come before the GROUP BY or ORDER BY added last.
    If SoloArticoli.Checked = True Then
      g_Comando = g_Comando & " and TabellaRighe.Articolo = 1 "
    End If

    If SoloArticoliMovimentati.Checked = True Then
      ' Repeats the Articolo = 1 test so this checkbox works on its own. It also keeps only
      ' documents whose parameters load, unload or order stock.
      g_Comando = g_Comando & " and TabellaRighe.Articolo = 1 and (TabellaParametriDocumenti.CaricaMagazzino = 1 or TabellaParametriDocumenti.ScaricaMagazzino = 1 or TabellaParametriDocumenti.OrdinaAFornitoreMagazzino = 1 or TabellaParametriDocumenti.OrdinaDaClienteMagazzino = 1 )"
    End If

    If Trim(CodiceArticolo.Text) <> "" Then
      g_Comando = g_Comando & " and TabellaRighe.Codice = @CodiceArticolo "
      ' The article code is passed as a parameter. It can be added before CommandText is set
      ' because parameters are bound only when the command runs.
      Comando.Parameters.AddWithValue("@CodiceArticolo", Trim(CodiceArticolo.Text))
    End If

    ' Applied only when SituazioneAl holds a valid date; empty or invalid text means no date
    ' limit. The <= keeps documents dated on that day itself.
    If IsDateCris(SituazioneAl.Text) Then
      g_Comando = g_Comando & " and TabellaDocumenti.DataDocumento <= '" & ConvertiInDataPerDBMySQL(DateValue(SituazioneAl.Text)) & "' "
    End If

    If Not RaggruppaPerCodice.Checked Then
      g_Comando = g_Comando & " ORDER BY TabellaDocumenti.DataDocumento, TabellaDocumenti.Indice, TabellaRighe.Indice "
    Else
      ' GROUP BY and ORDER BY are both on the aliased Codice column, so grouped rows come out
      ' sorted by article code.
      g_Comando = g_Comando & " GROUP BY Codice " & " ORDER BY Codice "
    End If

    Comando.CommandText = g_Comando
    Comando.Connection = ConnessioneDB
    ' The reader holds the shared connection until it is closed at the end of the loop; no other
    ' command can run on ConnessioneDB meanwhile.
    Lettore = Comando.ExecuteReader()

    If Lettore.HasRows Then
      While Lettore.Read
        Dim LScontoRiga As Double
        LScontoRiga = 0.0

        ' Rows.Add appends at the end, so RowCount - 1 in the lines below always addresses the row
        ' just added.
        GrigliaArticoli.Rows.Add()

        If Not RaggruppaPerCodice.Checked Then
          ' Builds text like "DDT n° 12A del " followed by the short date. The number and series
          ' are joined with no separator.
          GrigliaArticoli.Rows(GrigliaArticoli.RowCount - 1).Cells(0).Value = Lettore.Item("TipoDocumento") & " n° " & Lettore.Item("NumeroDocumento") & Lettore.Item("SerieDocumento") & " del " & _
                                                              FormatDateTime(CDate(Lettore.Item("DataDocumento")), DateFormat.ShortDate)
        Else
          GrigliaArticoli.Rows(GrigliaArticoli.RowCount - 1).Cells(0).Value = ""
        End If
        GrigliaArticoli.Rows(GrigliaArticoli.RowCount - 1).Cells(1).Value = Lettore.Item("Codice")
        GrigliaArticoli.Rows(GrigliaArticoli.RowCount - 1).Cells(2).Value = Lettore.Item("Descrizione255")
        GrigliaArticoli.Rows(GrigliaArticoli.RowCount - 1).Cells(3).Value = Lettore.Item("UM")
        ' The same rule holds for the four quantity columns 4 to 7: a NULL or zero value shows as
        ' a blank cell, and any other value is formatted with g_DecimaliQta decimals. In grouped
        ' mode the SUM is NULL only when every summed value is NULL.
        If Not IsDBNull(Lettore.Item("Scarica")) Then
          If Lettore.Item("Scarica") <> 0 Then
            GrigliaArticoli.Rows(GrigliaArticoli.RowCount - 1).Cells(4).Value = FormatNumber(Lettore.Item("Scarica"), g_DecimaliQta)
          Else
            GrigliaArticoli.Rows(GrigliaArticoli.RowCount - 1).Cells(4).Value = ""
          End If
        Else
          GrigliaArticoli.Rows(GrigliaArticoli.RowCount - 1).Cells(4).Value = ""
        End If
        If Not IsDBNull(Lettore.Item("Carica")) Then
          If Lettore.Item("Carica") <> 0 Then
            GrigliaArticoli.Rows(GrigliaArticoli.RowCount - 1).Cells(5).Value = FormatNumber(Lettore.Item("Carica"), g_DecimaliQta)
          Else
            GrigliaArticoli.Rows(GrigliaArticoli.RowCount - 1).Cells(5).Value = ""
          End If
        Else
          GrigliaArticoli.Rows(GrigliaArticoli.RowCount - 1).Cells(5).Value = ""
        End If
        If Not IsDBNull(Lettore.Item("OrdinaPerCliente")) Then
          If Lettore.Item("OrdinaPerCliente") <> 0 Then
            GrigliaArticoli.Rows(GrigliaArticoli.RowCount - 1).Cells(6).Value = FormatNumber(Lettore.Item("OrdinaPerCliente"), g_DecimaliQta)
          Else
            GrigliaArticoli.Rows(GrigliaArticoli.RowCount - 1).Cells(6).Value = ""
          End If
        Else
          GrigliaArticoli.Rows(GrigliaArticoli.RowCount - 1).Cells(6).Value = ""
        End If
        If Not IsDBNull(Lettore.Item("OrdinaAFornitore")) Then
          If Lettore.Item("OrdinaAFornitore") <> 0 Then
            GrigliaArticoli.Rows(GrigliaArticoli.RowCount - 1).Cells(7).Value = FormatNumber(Lettore.Item("OrdinaAFornitore"), g_DecimaliQta)
          Else
            GrigliaArticoli.Rows(GrigliaArticoli.RowCount - 1).Cells(7).Value = ""
          End If
        Else
          GrigliaArticoli.Rows(GrigliaArticoli.RowCount - 1).Cells(7).Value = ""
        End If
        ' A missing first discount counts as no discount.
        If Not IsDBNull(Lettore.Item("Sconto1")) Then
          LScontoRiga = CDbl(Lettore.Item("Sconto1"))
        Else
          LScontoRiga = 0.0
        End If
        ' Column 8 shows the unit price after the first discount as computed by CalcolaSconto,
        ' with 0 as its third argument. Only Sconto1 is applied here, and in grouped mode both
        ' price and discount are the MIN values.
        GrigliaArticoli.Rows(GrigliaArticoli.RowCount - 1).Cells(8).Value = FormatNumber(CalcolaSconto(CDbl(Lettore.Item("PrezzoUnitario")), LScontoRiga, 0), g_DecimaliPrezzo)
        ' The VAT code is shown raw, and the taxable amount uses the currency decimals instead of
        ' the quantity ones.
        GrigliaArticoli.Rows(GrigliaArticoli.RowCount - 1).Cells(9).Value = Lettore.Item("CodiceIva")
        GrigliaArticoli.Rows(GrigliaArticoli.RowCount - 1).Cells(10).Value = FormatNumber(Lettore.Item("Imponibile"), g_DecimaliValuta)

        'Coloro lo sfondo della riga
        If NumeroRiga Mod 2 <> 0 Then
          ' Odd rows (1, 3, 5, ...) get a WhiteSmoke background, while even rows keep the default.
          ' Row NumeroRiga is the one just added because the grid was emptied at the start.
          GrigliaArticoli.Rows(NumeroRiga).DefaultCellStyle.BackColor = Color.WhiteSmoke
        End If

        NumeroRiga += 1

      End While
    End If
    ' Closing the reader frees ConnessioneDB for the next command, including the adapter in
    ' AggiornaGrigliaTempDocumenti.
    Lettore.Close()

    If Not RaggruppaPerCodice.Checked Then
      ' In detail mode the grid scrolls toward the newest documents, since rows are in date order.
      ' For example, with 10 rows the first displayed row becomes index 8. With two rows or fewer
      ' no scrolling is done.
      If GrigliaArticoli.RowCount > 2 Then
        GrigliaArticoli.FirstDisplayedScrollingRowIndex = GrigliaArticoli.RowCount - 2
      End If
    End If

    If Not RaggruppaPerCodice.Checked Then
      ' Column 0 is visible only in detail mode because grouped rows leave it blank. The
      ' description column widens from 360 to 580 to use the freed space.
      GrigliaArticoli.Columns(0).Visible = True
      GrigliaArticoli.Columns(2).Width = 360
    Else
      GrigliaArticoli.Columns(0).Visible = False
      GrigliaArticoli.Columns(2).Width = 580
    End If


    ' Clears the selection the grid makes by default, so no row looks chosen after a refresh.
    GrigliaArticoli.ClearSelection()
  End Sub

  ''' <summary>
  ''' Rebuilds GrigliaTempDocumenti on every call, removing the previous binding and columns, then
  ''' binding a new DataSet for the current job.
  ''' </summary>
  Public Sub AggiornaGrigliaTempDocumenti()
    ' The grid stays hidden while it is torn down and rebuilt, and is shown again on every exit
    ' path.
    GrigliaTempDocumenti.Visible = False

    ' The data source is removed before RowCount and ColumnCount are changed, since those cannot
    ' be set while the grid is bound. Setting ColumnCount to 0 removes the previous columns so the
    ' inserts at fixed positions 0 to 23 do not pile up on repeated calls.
    GrigliaTempDocumenti.DataSource = Nothing
    GrigliaTempDocumenti.RowCount = 1
    GrigliaTempDocumenti.CurrentCell = Nothing
    GrigliaTempDocumenti.ColumnCount = 0
    GrigliaTempDocumenti.Refresh()


    ' With automatic generation off, only the 24 columns defined below are shown once the
    ' DataSource is set.
    GrigliaTempDocumenti.AutoGenerateColumns = False

    ' Val gives 0 for empty or non-numeric text, so with no job the grid is shown empty and
    ' nothing is queried.
    If Val(IndiceCommessa.Text) = 0 Then
      GrigliaTempDocumenti.Visible = True
      Return
    End If

    Dim Comando As String

    ' Selects the document header and line fields for every line of the job's documents. Only
    ' documents whose parameters create a debit or a credit are kept.
    Comando = "Select TabellaDocumenti.Indice, TabellaDocumenti.CodiceDocumento, TabellaDocumenti.TipoDocumento, TabellaDocumenti.NumeroDocumento, " & _
                    "TabellaDocumenti.SerieDocumento, TabellaDocumenti.DataDocumento, " & _
                    "TabellaRighe.Indice, TabellaRighe.IndiceDocumento, TabellaRighe.Codice, TabellaRighe.Descrizione, TabellaRighe.UM, TabellaRighe.Qta, TabellaRighe.PrezzoUnitario, TabellaRighe.Sconto1, TabellaRighe.Sconto2, " & _
                    "TabellaRighe.CodiceIva, TabellaRighe.ValoreIva, TabellaRighe.Totale, TabellaRighe.Imponibile, TabellaRighe.Iva, TabellaRighe.Ivato, " & _
                    "TabellaDocumenti.TotaleIva, TabellaDocumenti.TotaleImponibile, TabellaDocumenti.TotaleDocumento, " & _
                    "TabellaDocumenti.TotaleDaVisualizzareInCercaDocumenti " & _
                    "From (TabellaDocumenti INNER JOIN TabellaRighe ON TabellaRighe.IndiceDocumento = TabellaDocumenti.Indice) " & _
                                                  "INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaDocumenti.CodiceDocumento " & _
                    "Where TabellaDocumenti.IndiceCommessa = " & Val(IndiceCommessa.Text) & " and (TabellaParametriDocumenti.CreaDebito = 1 or TabellaParametriDocumenti.CreaCredito = 1) "

    ' Date, then document index, then line index, so lines of one document stay together in entry
    ' order.
    Comando = Comando & " ORDER BY TabellaDocumenti.DataDocumento, TabellaDocumenti.Indice, TabellaRighe.Indice "


    Try
      'Eseguo le query
      Dim AdRDocumentiRighe As MySqlDataAdapter
      Dim DsDocumentiRighe As DataSet = New DataSet

      'Carico in DATASET "DsDocumentiRighe".
      AdRDocumentiRighe = New MySqlDataAdapter(Comando, ConnessioneDB)
      ' The filled table is named "TabellaDocumenti", and the DataSource lookup at the end of the
      ' Try block uses that same name.
      AdRDocumentiRighe.Fill(DsDocumentiRighe, "TabellaDocumenti")

      ' Each column shows the DataTable column whose name equals its DataPropertyName exactly; a
      ' column with no matching name stays empty. Every column is 100 pixels wide, and Name
      ' doubles as the header text.
      Dim NomeColonna As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
      NomeColonna.DataPropertyName = "TabellaDocumenti.Indice"
      NomeColonna.HeaderText = "TabellaDocumenti.Indice"
      NomeColonna.Name = "TabellaDocumenti.Indice"
      NomeColonna.Width = 100

      Dim CodiceDocumento As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
      CodiceDocumento.DataPropertyName = "CodiceDocumento"
      CodiceDocumento.HeaderText = "CodiceDocumento"
      CodiceDocumento.Name = "CodiceDocumento"
      CodiceDocumento.Width = 100

      Dim TipoDocumento As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
      TipoDocumento.DataPropertyName = "TipoDocumento"
      TipoDocumento.HeaderText = "TipoDocumento"
      TipoDocumento.Name = "TipoDocumento"
      TipoDocumento.Width = 100

      Dim NumeroDocumento As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
      NumeroDocumento.DataPropertyName = "NumeroDocumento"
      NumeroDocumento.HeaderText = "NumeroDocumento"
      NumeroDocumento.Name = "NumeroDocumento"
      NumeroDocumento.Width = 100

      Dim SerieDocumento As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
      SerieDocumento.DataPropertyName = "SerieDocumento"
      SerieDocumento.HeaderText = "SerieDocumento"
      SerieDocumento.Name = "SerieDocumento"
      SerieDocumento.Width = 100

      Dim DataDocumento As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
      DataDocumento.DataPropertyName = "DataDocumento"
      DataDocumento.HeaderText = "DataDocumento"
      DataDocumento.Name = "DataDocumento"
      DataDocumento.Width = 100

      Dim IndiceRighe As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
      IndiceRighe.DataPropertyName = "TabellaRighe.Indice"
      IndiceRighe.HeaderText = "TabellaRighe.Indice"
      IndiceRighe.Name = "TabellaRighe.Indice"
      IndiceRighe.Width = 100

      Dim IndiceDocumento As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
      IndiceDocumento.DataPropertyName = "IndiceDocumento"
      IndiceDocumento.HeaderText = "IndiceDocumento"
      IndiceDocumento.Name = "IndiceDocumento"
      IndiceDocumento.Width = 100

      Dim Codice As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
      Codice.DataPropertyName = "Codice"
      Codice.HeaderText = "Codice"
      Codice.Name = "Codice"
      Codice.Width = 100

      Dim Descrizione As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
      Descrizione.DataPropertyName = "Descrizione"
      Descrizione.HeaderText = "Descrizione"
      Descrizione.Name = "Descrizione"
      Descrizione.Width = 100

      Dim M_UM As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
      M_UM.DataPropertyName = "UM"
      M_UM.HeaderText = "UM"
      M_UM.Name = "UM"
      M_UM.Width = 100

      Dim Qta As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
      Qta.DataPropertyName = "Qta"
      Qta.HeaderText = "Qta"
      Qta.Name = "Qta"
      ' Quantities use g_FormatoQta, and price and amount columns use g_FormatoValuta. Discount
      ' and VAT value columns have no format and show the raw value.
      Qta.DefaultCellStyle.Format = g_FormatoQta
      Qta.Width = 100

      Dim PrezzoUnitario As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
      PrezzoUnitario.DataPropertyName = "PrezzoUnitario"
      PrezzoUnitario.HeaderText = "PrezzoUnitario"
      PrezzoUnitario.Name = "PrezzoUnitario"
      PrezzoUnitario.DefaultCellStyle.Format = g_FormatoValuta
      PrezzoUnitario.Width = 100

      Dim Sconto1 As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
      Sconto1.DataPropertyName = "Sconto1"
      Sconto1.HeaderText = "Sconto1"
      Sconto1.Name = "Sconto1"
      Sconto1.Width = 100

      Dim Sconto2 As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
      Sconto2.DataPropertyName = "Sconto2"
      Sconto2.HeaderText = "Sconto2"
      Sconto2.Name = "Sconto2"
      Sconto2.Width = 100

      Dim CodiceIva As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
      CodiceIva.DataPropertyName = "CodiceIva"
      CodiceIva.HeaderText = "CodiceIva"
      CodiceIva.Name = "CodiceIva"
      CodiceIva.Width = 100

      Dim ValoreIva As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
      ValoreIva.DataPropertyName = "ValoreIva"
      ValoreIva.HeaderText = "ValoreIva"
      ValoreIva.Name = "ValoreIva"
      ValoreIva.Width = 100

      Dim Imponibile As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
      Imponibile.DataPropertyName = "Imponibile"
      Imponibile.HeaderText = "Imponibile"
      Imponibile.Name = "Imponibile"
      Imponibile.DefaultCellStyle.Format = g_FormatoValuta
      Imponibile.Width = 100

      Dim Iva As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
      Iva.DataPropertyName = "Iva"
      Iva.HeaderText = "Iva"
      Iva.Name = "Iva"
      Iva.DefaultCellStyle.Format = g_FormatoValuta
      Iva.Width = 100

      Dim Ivato As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
      Ivato.DataPropertyName = "Ivato"
      Ivato.HeaderText = "Ivato"
      Ivato.Name = "Ivato"
      Ivato.DefaultCellStyle.Format = g_FormatoValuta
      Ivato.Width = 100

      Dim TotaleIva As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
      TotaleIva.DataPropertyName = "TotaleIva"
      TotaleIva.HeaderText = "TotaleIva"
      TotaleIva.Name = "TotaleIva"
      TotaleIva.DefaultCellStyle.Format = g_FormatoValuta
      TotaleIva.Width = 100

      Dim TotaleImponibile As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
      TotaleImponibile.DataPropertyName = "TotaleImponibile"
      TotaleImponibile.HeaderText = "TotaleImponibile"
      TotaleImponibile.Name = "TotaleImponibile"
      TotaleImponibile.DefaultCellStyle.Format = g_FormatoValuta
      TotaleImponibile.Width = 100

      Dim TotaleDocumento As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
      TotaleDocumento.DataPropertyName = "TotaleDocumento"
      TotaleDocumento.HeaderText = "TotaleDocumento"
      TotaleDocumento.Name = "TotaleDocumento"
      TotaleDocumento.DefaultCellStyle.Format = g_FormatoValuta
      TotaleDocumento.Width = 100

      Dim TotaleDaVisualizzareInCercaDocumenti As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
      TotaleDaVisualizzareInCercaDocumenti.DataPropertyName = "TotaleDaVisualizzareInCercaDocumenti"
      TotaleDaVisualizzareInCercaDocumenti.HeaderText = "TotaleDaVisualizzareInCercaDocumenti"
      TotaleDaVisualizzareInCercaDocumenti.Name = "TotaleDaVisualizzareInCercaDocumenti"
      TotaleDaVisualizzareInCercaDocumenti.DefaultCellStyle.Format = g_FormatoValuta
      TotaleDaVisualizzareInCercaDocumenti.Width = 100


      ' The insert positions fix the display order, which follows the field order of the SELECT.
      GrigliaTempDocumenti.Columns.Insert(0, NomeColonna)
      GrigliaTempDocumenti.Columns.Insert(1, CodiceDocumento)
      GrigliaTempDocumenti.Columns.Insert(2, TipoDocumento)
      GrigliaTempDocumenti.Columns.Insert(3, NumeroDocumento)
      GrigliaTempDocumenti.Columns.Insert(4, SerieDocumento)
      GrigliaTempDocumenti.Columns.Insert(5, DataDocumento)
      GrigliaTempDocumenti.Columns.Insert(6, IndiceRighe)
      GrigliaTempDocumenti.Columns.Insert(7, IndiceDocumento)
      GrigliaTempDocumenti.Columns.Insert(8, Codice)
      GrigliaTempDocumenti.Columns.Insert(9, Descrizione)
      GrigliaTempDocumenti.Columns.Insert(10, M_UM)
      GrigliaTempDocumenti.Columns.Insert(11, Qta)
      GrigliaTempDocumenti.Columns.Insert(12, PrezzoUnitario)
      GrigliaTempDocumenti.Columns.Insert(13, Sconto1)
      GrigliaTempDocumenti.Columns.Insert(14, Sconto2)
      GrigliaTempDocumenti.Columns.Insert(15, CodiceIva)
      GrigliaTempDocumenti.Columns.Insert(16, ValoreIva)
      GrigliaTempDocumenti.Columns.Insert(17, Imponibile)
      GrigliaTempDocumenti.Columns.Insert(18, Iva)
      GrigliaTempDocumenti.Columns.Insert(19, Ivato)
      GrigliaTempDocumenti.Columns.Insert(20, TotaleIva)
      GrigliaTempDocumenti.Columns.Insert(21, TotaleImponibile)
      GrigliaTempDocumenti.Columns.Insert(22, TotaleDocumento)
      GrigliaTempDocumenti.Columns.Insert(23, TotaleDaVisualizzareInCercaDocumenti)

      ' Binding comes after the columns exist, so each row fills them through DataPropertyName.
      ' The DefaultView is used as the grid's data source.
      GrigliaTempDocumenti.DataSource = DsDocumentiRighe.Tables("TabellaDocumenti").DefaultView

    Catch ex As Exception
      ' Any error in the query, the fill or the column setup is shown as a message. The grid then
      ' keeps whatever columns were already inserted.
      MessageBox.Show(ex.Message)
    End Try

    ' Runs after both success and error, so the grid hidden at the start is always shown again,
    ' with no row selected.
    GrigliaTempDocumenti.Visible = True
    GrigliaTempDocumenti.ClearSelection()
  End Sub
End Class
