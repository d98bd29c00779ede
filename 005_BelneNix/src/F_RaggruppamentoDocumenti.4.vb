' Lists documents that match the form's search fields in GrigliaDocumenti, and lets the user copy
' chosen rows into GrigliaDocumentiDaRaggruppare. AggiornaGriglia sends the refresh to
' AggiornaGrigliaDocumenti when Tipologia reads "Documenti". That method queries TabellaDocumenti
' with a WHERE clause built up from the filled-in fields, rebuilds thirteen columns at fixed
' positions and binds the result. A click stores the row's Indice in the shared IndiceTMP. A click
' on column 11 appends the row unless DocumentoGiaInserito finds that Indice already listed, and a
' double-click elsewhere opens F_Documenti on it. The handlers read cells by position, so they
' depend on the column order set here.
Imports MySql.Data.MySqlClient

Partial Public Class F_RaggruppamentoDocumenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds GrigliaDocumenti from scratch on every call: it unbinds and empties the grid,
    ''' builds a parameterised query from the filter controls, fills a DataSet, recreates the
    ''' columns by hand and binds the table's DefaultView.
    ''' </summary>
    Public Sub AggiornaGrigliaDocumenti()

        Dim ApriColonna As DataGridViewButtonColumn
        Dim InserisciColonna As DataGridViewButtonColumn

        Dim Indice As DataGridViewTextBoxColumn
        Dim Documento As DataGridViewTextBoxColumn
        Dim Codice As DataGridViewTextBoxColumn
        Dim CodiceAnagraficaColonna As DataGridViewTextBoxColumn
        Dim NS As DataGridViewTextBoxColumn
        Dim S As DataGridViewTextBoxColumn
        Dim IndiceAnagraficaColonna As DataGridViewTextBoxColumn
        Dim RagioneSocialeColonna As DataGridViewTextBoxColumn
        Dim Totale As DataGridViewTextBoxColumn
        Dim Data As DataGridViewTextBoxColumn
        Dim IvaInclusa As DataGridViewTextBoxColumn

        ' The grid stays hidden while it is torn down and rebuilt, so the half-built state is
        ' never drawn; it is shown again at the end.
        GrigliaDocumenti.Visible = False

        ' A bound DataGridView rejects setting RowCount or ColumnCount, so the data source must be
        ' cleared before the rows and columns are reset.
        GrigliaDocumenti.DataSource = Nothing
        GrigliaDocumenti.RowCount = 1
        ' Under Mono removing columns below a current cell fails: the cell is released first.
        GrigliaDocumenti.CurrentCell = Nothing
        GrigliaDocumenti.ColumnCount = 0
        GrigliaDocumenti.Refresh()

        ' Only the thirteen columns added below are shown; the other fields returned by Select *
        ' stay in the table but get no column.
        GrigliaDocumenti.AutoGenerateColumns = False

        Dim Parametri As New List(Of MySqlParameter)

        ' Every query is limited to the code typed in CodiceDocumentoPartenza; each block below
        ' appends one more "and" condition and, for user text, a matching parameter.
        Dim CondizioneSql As String = "Select * From TabellaDocumenti WHERE codiceDocumento = @CodiceDocumento "
        Parametri.Add(New MySqlParameter("@CodiceDocumento", CodiceDocumentoPartenza.Text))

        ' The three date blocks cover both bounds, only Dal, or only Al, and both bounds are
        ' inclusive. For example, a valid Dal with an empty Al adds only ">= @Dal". If neither
        ' date is valid, no date condition is added.
        If IsDateCris(Dal.Text) And IsDateCris(Al.Text) Then
            CondizioneSql = CondizioneSql & " and DataDocumento >= @Dal " _
            & " and DataDocumento <= @Al "
            Parametri.Add(New MySqlParameter("@Dal", ConvertiInDataPerDBMySQL(DateValue(Dal.Text))))
            Parametri.Add(New MySqlParameter("@Al", ConvertiInDataPerDBMySQL(DateValue(Al.Text))))
        End If

        If IsDateCris(Dal.Text) And Not IsDateCris(Al.Text) Then
            CondizioneSql = CondizioneSql & " and DataDocumento >= @Dal "
            Parametri.Add(New MySqlParameter("@Dal", ConvertiInDataPerDBMySQL(DateValue(Dal.Text))))
        End If

        If Not IsDateCris(Dal.Text) And IsDateCris(Al.Text) Then
            CondizioneSql = CondizioneSql & " and DataDocumento <= @Al "
            Parametri.Add(New MySqlParameter("@Al", ConvertiInDataPerDBMySQL(DateValue(Al.Text))))
        End If

        ' With neither checkbox ticked, no invoice condition is added.
        If SoloFatturati.Checked Then
            CondizioneSql = CondizioneSql & " and Fatturato = 1"
        End If

        If SoloNonFatturati.Checked Then
            ' A NULL Fatturato counts as not invoiced.
            CondizioneSql = CondizioneSql & " and (Fatturato = 0 or Fatturato IS NULL)"
        End If

        ' The filter is switched on by a nonzero Val of IndiceAnagrafica, but the value compared
        ' is the CodiceAnagrafica text. An empty or "0" IndiceAnagrafica adds no condition.
        If Val(IndiceAnagrafica.Text) <> 0 Then
            CondizioneSql = CondizioneSql & " and CodiceAnagrafica = @CodiceAnagrafica "
            Parametri.Add(New MySqlParameter("@CodiceAnagrafica", CodiceAnagrafica.Text))
        End If

        If CodicePagamento.Text <> "" Then
            CondizioneSql = CondizioneSql & " and CodicePagamento = @CodicePagamento"
            Parametri.Add(New MySqlParameter("@CodicePagamento", CodicePagamento.Text))
        End If
        If CodiceAgente.Text <> "" Then
            CondizioneSql = CondizioneSql & " and CodiceAgente = @CodiceAgente"
            Parametri.Add(New MySqlParameter("@CodiceAgente", CodiceAgente.Text))
        End If
        ' The number is written straight into the SQL text as the result of Val. For example
        ' "12abc" gives "IndiceCommessa = 12", and zero or non-numeric text adds nothing.
        If Val(IndiceCommessa.Text) <> 0 Then CondizioneSql = CondizioneSql & " and IndiceCommessa = " & Val(IndiceCommessa.Text) & " "
        ' The destination fields are substring matches: the text is wrapped in % wildcards, so
        ' "Mil" matches any value containing "Mil".
        If RagioneSocialeDestinazione.Text <> "" Then
            CondizioneSql = CondizioneSql & " and RagioneSocialeDestinazione like @RagioneSocialeDestinazione "
            Parametri.Add(New MySqlParameter("@RagioneSocialeDestinazione", "%" & RagioneSocialeDestinazione.Text & "%"))
        End If

        If IndirizzoDestinazione.Text <> "" Then
            CondizioneSql = CondizioneSql & " and IndirizzoDestinazione like @IndirizzoDestinazione "
            Parametri.Add(New MySqlParameter("@IndirizzoDestinazione", "%" & IndirizzoDestinazione.Text & "%"))
        End If
        If CapDestinazione.Text <> "" Then
            CondizioneSql = CondizioneSql & " and CapDestinazione like @CapDestinazione "
            Parametri.Add(New MySqlParameter("@CapDestinazione", "%" & CapDestinazione.Text & "%"))
        End If
        If ComuneDestinazione.Text <> "" Then
            CondizioneSql = CondizioneSql & " and ComuneDestinazione like @ComuneDestinazione "
            Parametri.Add(New MySqlParameter("@ComuneDestinazione", "%" & ComuneDestinazione.Text & "%"))
        End If
        If ProvinciaDestinazione.Text <> "" Then
            CondizioneSql = CondizioneSql & " and ProvinciaDestinazione like @ProvinciaDestinazione "
            Parametri.Add(New MySqlParameter("@ProvinciaDestinazione", "%" & ProvinciaDestinazione.Text & "%"))
        End If
        If StatoDestinazione.Text <> "" Then
            CondizioneSql = CondizioneSql & " and StatoDestinazione like @StatoDestinazione "
            Parametri.Add(New MySqlParameter("@StatoDestinazione", "%" & StatoDestinazione.Text & "%"))
        End If
        If TelefonoDestinazione.Text <> "" Then
            CondizioneSql = CondizioneSql & " and TelefonoDestinazione like @TelefonoDestinazione "
            Parametri.Add(New MySqlParameter("@TelefonoDestinazione", "%" & TelefonoDestinazione.Text & "%"))
        End If

        ' Causale, unlike the destination fields, must match exactly.
        If Causale.Text <> "" Then
            CondizioneSql = CondizioneSql & " and Causale = @Causale "
            Parametri.Add(New MySqlParameter("@Causale", Causale.Text))
        End If

        ' A stored setting of "Desc" or an empty setting sorts newest first; any other value sorts
        ' oldest first. Within one date, the document number breaks ties.
        If LeggiVarString("F_RaggruppamentoDocumenti_Ordinamento") = "Desc" Or LeggiVarString("F_RaggruppamentoDocumenti_Ordinamento") = "" Then
            CondizioneSql = CondizioneSql & " order by DataDocumento desc, NumeroDocumento Desc "
        Else
            CondizioneSql = CondizioneSql & " order by DataDocumento, NumeroDocumento "
        End If

        Try
            Dim Dati As New DataSet
            ' The adapter works on the shared ConnessioneDB. Fill opens the connection itself if
            ' it is closed and closes it again afterwards.
            Dim da As New MySql.Data.MySqlClient.MySqlDataAdapter(CondizioneSql, ConnessioneDB)
            da.SelectCommand.Parameters.AddRange(Parametri.ToArray())

            da.Fill(Dati, "TabellaDocumenti")

            Indice = New DataGridViewTextBoxColumn
            Indice.DataPropertyName = "Indice"
            Indice.HeaderText = "Indice"
            Indice.Name = "Indice"

            Dim j As Integer = 1

            ' The Apri button column is bound to no field, so every cell shows the fixed text
            ' "Apri". The column is hidden after binding.
            ApriColonna = New DataGridViewButtonColumn
            ApriColonna.Text = "Apri"
            ApriColonna.DefaultCellStyle.Font = New Font("Arial", 8, FontStyle.Regular)
            ApriColonna.DataPropertyName = ""
            ApriColonna.UseColumnTextForButtonValue = True
            ApriColonna.HeaderText = ""
            ApriColonna.Name = ""
            ApriColonna.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ApriColonna.Width = 50

            Codice = New DataGridViewTextBoxColumn
            Codice.DataPropertyName = "CodiceDocumento"
            Codice.HeaderText = "Codice"
            Codice.Name = "CodiceDocumento"
            Codice.Width = 60

            Documento = New DataGridViewTextBoxColumn
            Documento.DataPropertyName = "TipoDocumento"
            Documento.HeaderText = "Documento"
            Documento.Name = "TipoDocumento"
            Documento.Width = 140

            NS = New DataGridViewTextBoxColumn
            NS.DataPropertyName = "NumeroDocumento"
            NS.HeaderText = "N°"
            NS.Name = "NumeroDocumento"
            NS.Width = 50
            NS.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            S = New DataGridViewTextBoxColumn
            S.DataPropertyName = "SerieDocumento"
            S.HeaderText = "Serie"
            S.Name = "SerieDocumento"
            S.Width = 50

            Data = New DataGridViewTextBoxColumn
            Data.DataPropertyName = "DataDocumento"
            Data.HeaderText = "Data"
            Data.Name = "DataDocumento"
            Data.Width = 75

            IndiceAnagraficaColonna = New DataGridViewTextBoxColumn
            IndiceAnagraficaColonna.DataPropertyName = "IndiceAnagrafica"
            IndiceAnagraficaColonna.HeaderText = "IndiceAnagrafica"
            IndiceAnagraficaColonna.Name = "IndiceAnagrafica"
            IndiceAnagraficaColonna.Width = 170

            CodiceAnagraficaColonna = New DataGridViewTextBoxColumn
            CodiceAnagraficaColonna.DataPropertyName = "CodiceAnagrafica"
            CodiceAnagraficaColonna.HeaderText = "Codice"
            CodiceAnagraficaColonna.Name = "CodiceAnagrafica"
            CodiceAnagraficaColonna.Width = 80

            RagioneSocialeColonna = New DataGridViewTextBoxColumn
            RagioneSocialeColonna.DataPropertyName = "RagioneSociale"
            RagioneSocialeColonna.HeaderText = "Ragione Sociale"
            RagioneSocialeColonna.Name = "RagioneSociale"
            RagioneSocialeColonna.Width = 290
            ' This column takes up whatever width the other columns leave.
            RagioneSocialeColonna.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            Totale = New DataGridViewTextBoxColumn
            Totale.DataPropertyName = "TotaleDocumento"
            Totale.HeaderText = "Totale"
            Totale.Name = "TotaleDocumento"
            Totale.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' Totale is shown in the currency format held in g_FormatoValuta.
            Totale.DefaultCellStyle.Format = g_FormatoValuta
            Totale.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
            Totale.DefaultCellStyle.BackColor = Color.WhiteSmoke
            Totale.Width = 100

            ' Inserisci is the clickable column. Its position, 11, is hard-coded in the click,
            ' double-click and cursor handlers.
            InserisciColonna = New DataGridViewButtonColumn
            InserisciColonna.Text = "Inserisci"
            InserisciColonna.DefaultCellStyle.Font = New Font("Verdana", 8, FontStyle.Regular)
            InserisciColonna.DataPropertyName = ""
            InserisciColonna.UseColumnTextForButtonValue = True
            InserisciColonna.HeaderText = ""
            InserisciColonna.Name = ""
            InserisciColonna.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            InserisciColonna.Width = 70

            IvaInclusa = New DataGridViewTextBoxColumn
            IvaInclusa.DataPropertyName = "IvaInclusa"
            IvaInclusa.HeaderText = "IvaInclusa"
            IvaInclusa.Name = "IvaInclusa"
            IvaInclusa.Width = 80

            ' Positions 0 to 12 are fixed here. GrigliaDocumenti_Click reads cells 0, 2 to 6, 9
            ' and 12 by these indices, so moving a column changes what is copied.
            GrigliaDocumenti.Columns.Insert(0, Indice)
            GrigliaDocumenti.Columns.Insert(1, ApriColonna)
            GrigliaDocumenti.Columns.Insert(2, Codice)
            GrigliaDocumenti.Columns.Insert(3, Documento)
            GrigliaDocumenti.Columns.Insert(4, NS)
            GrigliaDocumenti.Columns.Insert(5, S)
            GrigliaDocumenti.Columns.Insert(6, Data)
            GrigliaDocumenti.Columns.Insert(7, IndiceAnagraficaColonna)
            GrigliaDocumenti.Columns.Insert(8, CodiceAnagraficaColonna)
            GrigliaDocumenti.Columns.Insert(9, RagioneSocialeColonna)
            GrigliaDocumenti.Columns.Insert(10, Totale)
            GrigliaDocumenti.Columns.Insert(11, InserisciColonna)
            GrigliaDocumenti.Columns.Insert(12, IvaInclusa)

            GrigliaDocumenti.DataSource = Dati.Tables("TabellaDocumenti").DefaultView

        Catch err As Exception
            ' A query or binding error is only shown to the user; the method then carries on and
            ' still tries to configure the columns.
            MessageBox.Show(err.Message)
        Finally
        End Try

        ' Indice, the Apri button, IndiceAnagrafica and IvaInclusa are hidden, but they stay at
        ' their positions so the handlers can still read them.
        GrigliaDocumenti.Columns(0).Visible = False
        GrigliaDocumenti.Columns(1).Visible = False
        GrigliaDocumenti.Columns(7).Visible = False
        GrigliaDocumenti.Columns(12).Visible = False

        ' Header sorting is turned off, so the grid keeps the ORDER BY order chosen above.
        For I = 0 To GrigliaDocumenti.ColumnCount - 1
            GrigliaDocumenti.Columns(I).SortMode = DataGridViewColumnSortMode.NotSortable
        Next I

        GrigliaDocumenti.Visible = True
        GrigliaDocumenti.ClearSelection()
    End Sub

    Private Sub GrigliaDocumenti_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles GrigliaDocumenti.CellContentClick

    End Sub


    ''' <summary>
    ''' Every click first stores the current row's Indice in IndiceTMP, which
    ''' GrigliaDocumenti_DoubleClick reads later. Only a click in column 11 also copies the row.
    ''' </summary>
    Private Sub GrigliaDocumenti_Click(sender As Object, e As EventArgs) Handles GrigliaDocumenti.Click
        ' Any error, such as clicking when there is no current row, skips that statement and
        ' continues, so the handler never stops halfway.
        On Error Resume Next

        IndiceTMP = GrigliaDocumenti.Rows(GrigliaDocumenti.CurrentRow.Index).Cells(0).Value
        Dim CodiceDocumento As String = GrigliaDocumenti.Rows(GrigliaDocumenti.CurrentRow.Index).Cells(2).Value
        Dim CodiceAnagrafica As String = GrigliaDocumenti.Rows(GrigliaDocumenti.CurrentRow.Index).Cells(3).Value
        Dim RagioneSociale As String = GrigliaDocumenti.Rows(GrigliaDocumenti.CurrentRow.Index).Cells(4).Value
        Dim Serie As String = GrigliaDocumenti.Rows(GrigliaDocumenti.CurrentRow.Index).Cells(5).Value
        ' The date is turned into short-date text before it is copied.
        Dim Data As String = FormatDateTime(GrigliaDocumenti.Rows(GrigliaDocumenti.CurrentRow.Index).Cells(6).Value, DateFormat.ShortDate)
        Dim Totale As String = GrigliaDocumenti.Rows(GrigliaDocumenti.CurrentRow.Index).Cells(9).Value
        ' FormattedValue takes the text as the grid shows it, not the underlying field value.
        Dim IvaInclusa As String = GrigliaDocumenti.Rows(GrigliaDocumenti.CurrentRow.Index).Cells(12).FormattedValue

        If GrigliaDocumenti.CurrentCellAddress.X = 11 Then
            If Not DocumentoGiaInserito(IndiceTMP) Then
                ' A blank row is appended and then filled through RowCount - 1. Cells 0 to 6 and 8
                ' receive the values; cell 7 is left empty.
                GrigliaDocumentiDaRaggruppare.Rows.Add(1)
                GrigliaDocumentiDaRaggruppare.Rows(GrigliaDocumentiDaRaggruppare.RowCount - 1).Cells(0).Value = IndiceTMP
                GrigliaDocumentiDaRaggruppare.Rows(GrigliaDocumentiDaRaggruppare.RowCount - 1).Cells(1).Value = CodiceDocumento
                GrigliaDocumentiDaRaggruppare.Rows(GrigliaDocumentiDaRaggruppare.RowCount - 1).Cells(2).Value = CodiceAnagrafica
                GrigliaDocumentiDaRaggruppare.Rows(GrigliaDocumentiDaRaggruppare.RowCount - 1).Cells(3).Value = RagioneSociale
                GrigliaDocumentiDaRaggruppare.Rows(GrigliaDocumentiDaRaggruppare.RowCount - 1).Cells(4).Value = Serie
                GrigliaDocumentiDaRaggruppare.Rows(GrigliaDocumentiDaRaggruppare.RowCount - 1).Cells(5).Value = Data
                GrigliaDocumentiDaRaggruppare.Rows(GrigliaDocumentiDaRaggruppare.RowCount - 1).Cells(6).Value = Totale
                GrigliaDocumentiDaRaggruppare.Rows(GrigliaDocumentiDaRaggruppare.RowCount - 1).Cells(8).Value = IvaInclusa
            Else
                MsgBox("Attenzione, documento già inserito!", MsgBoxStyle.Exclamation)
            End If
        End If
        ' The selection in the target grid is cleared so no copied row shows as highlighted.
        GrigliaDocumentiDaRaggruppare.ClearSelection()
        On Error GoTo 0
    End Sub

    Private Sub GrigliaDocumenti_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles GrigliaDocumenti.CellMouseLeave
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The hand cursor over column 11 marks the Inserisci buttons as clickable;
    ''' GrigliaDocumenti_CellMouseLeave puts the default cursor back.
    ''' </summary>
    Private Sub GrigliaDocumenti_CellMouseMove(sender As Object, e As DataGridViewCellMouseEventArgs) Handles GrigliaDocumenti.CellMouseMove
        If e.ColumnIndex = 11 Then
            Cursor = Cursors.Hand
        Else
            Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Scans cell 0 of every row in GrigliaDocumentiDaRaggruppare for the given Indice and returns
    ''' True if any row matches. An empty grid returns False.
    ''' </summary>
    Public Function DocumentoGiaInserito(ByVal IndiceTMP As Long) As Boolean
        Dim Inserito As Boolean = False
        For I = 0 To GrigliaDocumentiDaRaggruppare.RowCount - 1
            ' The loop does not stop at the first match; it only sets the flag, so a duplicate
            ' gives the same result as a single match.
            If GrigliaDocumentiDaRaggruppare.Rows(I).Cells(0).Value = IndiceTMP Then Inserito = True
        Next I
        Return Inserito
    End Function

    Private Sub GrigliaDocumenti_DoubleClick(sender As Object, e As EventArgs) Handles GrigliaDocumenti.DoubleClick
        ' Not binds more loosely than =, so this reads as "column is not 11 and IndiceTMP > 0". A
        ' double-click on the Inserisci column therefore opens nothing.
        If Not GrigliaDocumenti.CurrentCellAddress.X = 11 And IndiceTMP > 0 Then
            ' The chosen Indice goes into g_IndiceDocumento before the form is opened, so it is
            ' already set when F_Documenti starts.
            g_IndiceDocumento = Val(IndiceTMP)
            ' Closing the default instance first means Show creates a new F_Documenti instead of
            ' bringing back one already open.
            F_Documenti.Close()
            F_Documenti.Show()
        End If
    End Sub

    ''' <summary>
    ''' Does nothing while NonFareAggiornaGriglia is set. Otherwise it rebuilds the document grid
    ''' when Tipologia reads "Documenti" and calls AggiornaGrigliaInterventi for any other text.
    ''' </summary>
    Public Sub AggiornaGriglia()
        If NonFareAggiornaGriglia Then
            Exit Sub
        End If

        If Tipologia.Text = "Documenti" Then
            AggiornaGrigliaDocumenti()
        Else
            AggiornaGrigliaInterventi()
        End If

    End Sub

End Class
