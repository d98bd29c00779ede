' Manages a vehicle card form's maintenance grid, yearly cost summary and insurance section
' against the TabellaRigheAutomezziAziendali table. Clicking or selecting a maintenance row copies
' its cells into the edit fields; column 12 deletes the row and column 2 opens the attachments
' dialog. The summary grid is rebuilt from a grouped query, with a subtotal after each year and a
' grand total at the end. Insurance rows are saved by insert or update, after which both the
' insurance grid and the summary are reloaded, so saved amounts appear in the totals immediately.
Imports MySql.Data.MySqlClient

Partial Public Class F_SchedaAutomezzo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the current maintenance row into the edit fields, using cell indexes 0 and 4 to 11.
    ''' It exits early when nothing is selected or the grid has at most one column, meaning it is
    ''' empty or not yet built. NoGrigliaClick is set after a delete from column 12, so the click
    ''' that follows the delete clears the selection instead of reloading fields. MouseDown resets
    ''' the flag on the next real press.
    ''' </summary>
    Private Sub Griglia_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Griglia.Click

        ' Any error in reading cells, such as a null current row, is skipped, and the method
        ' continues with the next statement.
        On Error Resume Next

        If Griglia.SelectedRows.Count = 0 Or Griglia.ColumnCount <= 1 Then Exit Sub

        If NoGrigliaClick = True Then
            Griglia.ClearSelection()
            Exit Sub
        End If

        IndiceManutenzione.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(0).FormattedValue
        TipoManutenzione.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(4).FormattedValue
        Data.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(5).FormattedValue
        DescrizioneManutenzione.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(6).FormattedValue
        Autofficina.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(7).FormattedValue
        DocumentoDiRiferimento.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(8).FormattedValue
        Km.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(9).FormattedValue
        Litri.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(10).FormattedValue
        Imponibile.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(11).FormattedValue

        NoGrigliaClick = False

        ' Column 12 acts as a delete button, and the hand cursor in CellMouseMove marks it.
        If Griglia.CurrentCellAddress.X = 12 Then

            CancellaManutenzione()

            NoGrigliaClick = True

        End If

        On Error GoTo 0

    End Sub


    Private Sub Griglia_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Griglia.CellMouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Columns 12 (delete) and 2 (attachments) are the clickable cells handled in Click and
    ''' MouseUp, so only they show a hand cursor.
    ''' </summary>
    Private Sub Griglia_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Griglia.CellMouseMove
        If e.ColumnIndex = 12 Or e.ColumnIndex = 2 Then
            Me.Cursor = Cursors.Hand
        Else
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Clears the flag set after a delete, so the next real click is processed normally.
    ''' </summary>
    Private Sub Griglia_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Griglia.MouseDown
        NoGrigliaClick = False
    End Sub

    Private Sub Griglia_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Griglia.KeyPress

        Dim Tasto As Int16

        Tasto = Asc(e.KeyChar)

        ' Escape (27) empties the maintenance edit fields.
        If Tasto = 27 Then PulisciCampiManutenzioni()

    End Sub

    ''' <summary>
    ''' While rows are selected, the click logic runs through ClickDaSelezione. When the selection
    ''' is empty, fields are cleared unless SelezioneInSpostamento reports that the selection is in
    ''' transit.
    ''' </summary>
    Private Sub Griglia_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Griglia.SelectionChanged
        If Griglia.SelectedRows.Count > 0 Then
            ClickDaSelezione(Griglia, Sub() Griglia_Click("", AcceptButton))
        ElseIf Not SelezioneInSpostamento(Griglia) Then
            PulisciCampiManutenzioni()
        End If
    End Sub

    Private Sub Griglia_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Griglia.KeyDown

        ' Suppressing Enter keeps the grid from moving to the next row.
        If (e.KeyCode = Keys.Enter) Then e.SuppressKeyPress = True

        If (e.KeyCode = Keys.Delete) Then CancellaManutenzione()

    End Sub

    Private Sub Griglia_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Griglia.ColumnHeaderMouseClick
        ' Clicking a header drops any row loaded into the edit fields.
        PulisciCampiManutenzioni()
    End Sub

    Private Sub Griglia_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Griglia.MouseUp

        ' Column 2 opens attachments only for a saved maintenance row (index > 0). The global
        ' tells F_Allegati which section called it, and the attachment grid is refreshed after the
        ' dialog closes.
        If Griglia.CurrentCellAddress.X = 2 Then
            If Val(IndiceManutenzione.Text) > 0 Then
                g_ChiChiamaFinestraAllegati = "Manutenzione Automezzi Aziendali"
                F_Allegati.ShowDialog()
                AggiornaGrigliaAllegati()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Clears and rebuilds the four unbound summary columns that AggiornaGrigliaRiepilogo fills by
    ''' position: 0 year, 1 type, 2 cost, 3 total.
    ''' </summary>
    Public Sub DimensionaGrigliaRiepilogo()

        Dim ColAnno As DataGridViewTextBoxColumn
        Dim ColTipologia As DataGridViewTextBoxColumn
        Dim ColCosti As DataGridViewTextBoxColumn
        Dim ColTotali As DataGridViewTextBoxColumn
        Dim RigaSelezionata As DataGridViewRow
        Dim i As Integer

        ' The grid is unbound before columns are removed, because ColumnCount cannot be changed
        ' while a DataSource is set.
        GrigliaRiepilogo.DataSource = Nothing

        GrigliaRiepilogo.RowCount = 1
        GrigliaRiepilogo.CurrentCell = Nothing
        GrigliaRiepilogo.ColumnCount = 0

        ColAnno = New DataGridViewTextBoxColumn()
        ColAnno.HeaderText = "Anno"
        ColAnno.Width = 60

        ColTipologia = New DataGridViewTextBoxColumn()
        ColTipologia.HeaderText = "Tipologia"
        ' Tipologia takes the width left after the three fixed columns (60+85+85 = 230) and a
        ' 20-pixel margin. For example, a 500-pixel grid gives a 250-pixel column.
        ColTipologia.Width = GrigliaRiepilogo.Width - 20 - 230

        ColCosti = New DataGridViewTextBoxColumn()
        ColCosti.HeaderText = "Costi"
        ColCosti.Width = 85
        ColCosti.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColCosti.DefaultCellStyle.BackColor = Color.WhiteSmoke
        ColCosti.DefaultCellStyle.Format = g_FormatoValuta

        ColTotali = New DataGridViewTextBoxColumn()
        ColTotali.HeaderText = "Totali"
        ColTotali.Width = 85
        ColTotali.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColTotali.DefaultCellStyle.BackColor = Color.WhiteSmoke
        ColTotali.DefaultCellStyle.Format = g_FormatoValuta

        GrigliaRiepilogo.Columns.Insert(0, ColAnno)
        GrigliaRiepilogo.Columns.Insert(1, ColTipologia)
        GrigliaRiepilogo.Columns.Insert(2, ColCosti)
        GrigliaRiepilogo.Columns.Insert(3, ColTotali)

        With GrigliaRiepilogo
            ' Sorting is disabled because separator and subtotal rows only make sense in the order
            ' they were added.
            For i = 0 To GrigliaRiepilogo.ColumnCount - 1
                GrigliaRiepilogo.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Next i
        End With

        GrigliaRiepilogo.ClearSelection()

    End Sub

    ''' <summary>
    ''' Builds the summary from one grouped query: one row per type per year, in year order. When
    ''' the year changes, it adds a dashed separator, the previous year's subtotal in both money
    ''' columns, and a blank row. For example, 2021 Tagliando 200 and Assicurazione 500, then 2022
    ''' Assicurazione 550, gives two 2021 rows, a subtotal of 700, a blank row, the 2022 row, a
    ''' closing subtotal of 550, and a bold grand total of 1,250.
    ''' </summary>
    Public Sub AggiornaGrigliaRiepilogo()

        Dim Rigasql As MySqlDataReader
        Dim Comandosql As New MySqlCommand
        Dim TotaleCostiControllo As Double
        Dim TotaleControllo As Double
        Dim AnnoRottura As String

        DimensionaGrigliaRiepilogo()

        'inserisco gli addebiti

        If Val(Indice.Text) = 0 Then Exit Sub

        ' Each group has a single type and year, so MIN of either simply returns that value; the
        ' MIN is there so the columns can be selected next to the SUM.
        g_Comando = "Select SUM(Imponibile) as Imponibile, MIN(year(Data)) as Anno, MIN(TipoManutenzione) as TipoManutenzione FROM TabellaRigheAutomezziAziendali " & _
                    "WHERE IndiceAutomezzo = " & Val(Indice.Text) & " group by TipoManutenzione, Year(Data) ORDER BY Year(Data) "

        Comandosql.CommandText = g_Comando
        Comandosql.Connection = ConnessioneDB

        Rigasql = Comandosql.ExecuteReader()

        TotaleCostiControllo = 0
        TotaleControllo = 0
        AnnoRottura = ""

        If Rigasql.HasRows = True Then

            Do While Rigasql.Read()

                ' AnnoRottura is empty only before the first row, so the first group never emits a
                ' subtotal.
                If AnnoRottura <> "" And Val(AnnoRottura) <> Rigasql("Anno") Then

                    GrigliaRiepilogo.Rows.Add()
                    GrigliaRiepilogo.Rows(GrigliaRiepilogo.RowCount - 1).Cells(2).Value = "------------------"
                    GrigliaRiepilogo.Rows(GrigliaRiepilogo.RowCount - 1).Cells(3).Value = "------------------"

                    GrigliaRiepilogo.Rows.Add()
                    GrigliaRiepilogo.Rows(GrigliaRiepilogo.RowCount - 1).Cells(2).Value = TotaleCostiControllo
                    GrigliaRiepilogo.Rows(GrigliaRiepilogo.RowCount - 1).Cells(3).Value = TotaleCostiControllo

                    GrigliaRiepilogo.Rows.Add()
                    TotaleCostiControllo = 0

                End If

                GrigliaRiepilogo.Rows.Add()
                GrigliaRiepilogo.Rows(GrigliaRiepilogo.RowCount - 1).Cells(0).Value = Rigasql("Anno")
                GrigliaRiepilogo.Rows(GrigliaRiepilogo.RowCount - 1).Cells(1).Value = Rigasql("TipoManutenzione")
                GrigliaRiepilogo.Rows(GrigliaRiepilogo.RowCount - 1).Cells(2).Value = Rigasql("Imponibile")

                AnnoRottura = Rigasql("Anno")

                ' A NULL group sum is still shown in the row but is left out of both totals, so
                ' adding it cannot fail.
                If Not IsDBNull(Rigasql("Imponibile")) Then TotaleCostiControllo += Rigasql("Imponibile")
                If Not IsDBNull(Rigasql("Imponibile")) Then TotaleControllo += Rigasql("Imponibile")

            Loop

        End If

        ' The reader must be closed before any other command can run on the shared connection.
        Rigasql.Close()

        ' The closing separator and last-year subtotal are added even when the query returned no
        ' rows; in that case the subtotal is 0.
        GrigliaRiepilogo.Rows.Add()
        GrigliaRiepilogo.Rows(GrigliaRiepilogo.RowCount - 1).Cells(2).Value = "------------------"
        GrigliaRiepilogo.Rows(GrigliaRiepilogo.RowCount - 1).Cells(3).Value = "------------------"


        GrigliaRiepilogo.Rows.Add()
        GrigliaRiepilogo.Rows(GrigliaRiepilogo.RowCount - 1).Cells(2).Value = TotaleCostiControllo
        GrigliaRiepilogo.Rows(GrigliaRiepilogo.RowCount - 1).Cells(3).Value = TotaleCostiControllo


        ' The grand total row appears only when something was summed. It is preformatted text in
        ' bold, unlike the subtotals, which use the column's currency format.
        If TotaleControllo > 0 Then
            GrigliaRiepilogo.Rows.Add()
            GrigliaRiepilogo.Rows(GrigliaRiepilogo.RowCount - 1).Cells(3).Value = "------------------"
            GrigliaRiepilogo.Rows.Add()
            GrigliaRiepilogo.Rows(GrigliaRiepilogo.RowCount - 1).Cells(3).Value = FormatNumber(TotaleControllo, g_DecimaliValuta)
            GrigliaRiepilogo.Item(3, GrigliaRiepilogo.RowCount - 1).Style.Font = New Font("Arial", 9, FontStyle.Bold)
        End If

        ' Scrolls down so the totals at the bottom are in view.
        If GrigliaRiepilogo.RowCount > 2 Then GrigliaRiepilogo.FirstDisplayedScrollingRowIndex = GrigliaRiepilogo.RowCount - 2

        GrigliaRiepilogo.ClearSelection()


    End Sub

    ''' <summary>
    ''' The summary is display-only, so any selection is cleared at once.
    ''' </summary>
    Private Sub GrigliaRiepilogo_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GrigliaRiepilogo.MouseUp
        GrigliaRiepilogo.ClearSelection()
    End Sub

    Private Sub GrigliaRiepilogo_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrigliaRiepilogo.SelectionChanged
        GrigliaRiepilogo.ClearSelection()
    End Sub

    Public Sub PulisciCampiAssicurazione()

        IndiceAssicurazione.Text = ""
        DataAssicurazione.Text = ""
        TipologiaAssicurazione.Text = ""
        CompagniaAssicurazione.Text = ""
        NumeroPolizzaAssicurazione.Text = ""
        ImportoAssicurazione.Text = ""

        GrigliaAssicurazione.ClearSelection()

    End Sub

    ''' <summary>
    ''' Reloads the insurance grid for the current vehicle: the data comes through a bound DataSet,
    ''' and the columns are defined by hand with AutoGenerateColumns off. Column widths copy the
    ''' widths of the matching edit fields, so the grid lines up under them.
    ''' </summary>
    Public Sub AggiornaGrigliaAssicurazione()

        Dim tbl1, tbl2, tbl3, tbl5, tbl7, tbl8 As DataGridViewTextBoxColumn
        Dim tbl4 As DataGridViewImageColumn
        Dim tbl6 As DataGridViewTextBoxColumn
        Dim adapter As MySqlDataAdapter
        Dim ds As DataSet
        Dim Sql As String
        Dim i As Integer

        GrigliaAssicurazione.DataSource = Nothing
        GrigliaAssicurazione.RowCount = 1
        ' Under Mono removing columns below a current cell fails: the cell is released first.
        GrigliaAssicurazione.CurrentCell = Nothing
        GrigliaAssicurazione.ColumnCount = 0

        GrigliaAssicurazione.AutoGenerateColumns = False

        Sql = "Select * From TabellaRigheAutomezziAziendali Where IndiceAutomezzo = " & Val(Indice.Text) & " and TipoManutenzione = 'Assicurazione' "

        ' The year filter applies only to years from 1991 to 2049; a blank or out-of-range year
        ' shows every year.
        If Val(AnnoDiRiferimento.Text) > 1990 And Val(AnnoDiRiferimento.Text) < 2050 Then
            Sql = Sql & " and Year(Data) = " & Val(AnnoDiRiferimento.Text) & " "
        End If

        Sql = Sql & " ORDER BY Data "

        Try

            ds = New DataSet

            adapter = New MySqlDataAdapter(Sql, ConnessioneDB)
            adapter.Fill(ds, "TabellaRigheAutomezziAziendali")

            tbl1 = New DataGridViewTextBoxColumn()
            tbl1.DataPropertyName = "Indice"
            tbl1.HeaderText = "Indice"
            tbl1.Name = "Indice"

            tbl2 = New DataGridViewTextBoxColumn()
            tbl2.DataPropertyName = "IndiceAutomezzo"
            tbl2.HeaderText = "IndiceAutomezzo"
            tbl2.Name = "IndiceAutomezzo"

            tbl3 = New DataGridViewTextBoxColumn()
            tbl3.DataPropertyName = "Data"
            tbl3.HeaderText = "Data"
            tbl3.Name = "Data"
            tbl3.Width = DataAssicurazione.Width

            tbl6 = New DataGridViewTextBoxColumn()
            tbl6.DataPropertyName = "TipologiaAssicurazione"
            tbl6.HeaderText = "Tipologia"
            tbl6.Name = "TipologiaAssicurazione"
            tbl6.Width = TipologiaAssicurazione.Width

            tbl7 = New DataGridViewTextBoxColumn()
            tbl7.DataPropertyName = "CompagniaAssicurazione"
            tbl7.HeaderText = "Compagnia"
            tbl7.Name = "CompagniaAssicurazione"
            tbl7.Width = CompagniaAssicurazione.Width + 1

            tbl5 = New DataGridViewTextBoxColumn()
            tbl5.DataPropertyName = "NumeroPolizzaAssicurazione"
            tbl5.HeaderText = "N° Polizza"
            tbl5.Name = "NumeroPolizzaAssicurazione"
            tbl5.Width = NumeroPolizzaAssicurazione.Width + 1

            tbl8 = New DataGridViewTextBoxColumn()
            tbl8.DataPropertyName = "Imponibile"
            tbl8.HeaderText = "Importo"
            tbl8.Name = "Imponibile"
            tbl8.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            tbl8.DefaultCellStyle.Format = g_FormatoValuta
            tbl8.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
            tbl8.DefaultCellStyle.BackColor = Codice.BackColor
            tbl8.Width = ImportoAssicurazione.Width


            ' With an empty DataPropertyName, the image column is unbound, and every row shows
            ' PulsantePerImmagine's image.
            tbl4 = New System.Windows.Forms.DataGridViewImageColumn()
            tbl4.Image = PulsantePerImmagine.Image
            tbl4.DataPropertyName = ""
            tbl4.HeaderText = ""
            tbl4.Name = ""
            tbl4.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            tbl4.Width = 30

            GrigliaAssicurazione.Columns.Insert(0, tbl1)
            GrigliaAssicurazione.Columns.Insert(1, tbl2)
            GrigliaAssicurazione.Columns.Insert(2, tbl3)
            GrigliaAssicurazione.Columns.Insert(3, tbl6)
            GrigliaAssicurazione.Columns.Insert(4, tbl7)
            GrigliaAssicurazione.Columns.Insert(5, tbl5)
            GrigliaAssicurazione.Columns.Insert(6, tbl8)
            GrigliaAssicurazione.Columns.Insert(7, tbl4)

            GrigliaAssicurazione.DataSource = ds.Tables("TabellaRigheAutomezziAziendali").DefaultView

        Catch ex As System.Exception

            MessageBox.Show(ex.Message)

        End Try

        ' Index and IndiceAutomezzo stay in the grid for lookup but are hidden.
        GrigliaAssicurazione.Columns(0).Visible = False
        GrigliaAssicurazione.Columns(1).Visible = False

        With GrigliaAssicurazione
            For i = 0 To GrigliaAssicurazione.ColumnCount - 1
                GrigliaAssicurazione.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Next i
        End With

        ' Rows are ordered by Data, so scrolling to the bottom keeps the latest policies visible.
        If GrigliaAssicurazione.RowCount > 2 Then GrigliaAssicurazione.FirstDisplayedScrollingRowIndex = GrigliaAssicurazione.RowCount - 2

        GrigliaAssicurazione.ClearSelection()

    End Sub

    ''' <summary>
    ''' The calendar dialog reads its starting date from g_DataSelezionata and writes the choice
    ''' back there. An empty result keeps the existing text.
    ''' </summary>
    Private Sub DataAssicurazione_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataAssicurazione.DoubleClick

        On Error Resume Next

        g_DataSelezionata = DataAssicurazione.Text
        F_Calendario.ShowDialog()

        If g_DataSelezionata <> "" Then DataAssicurazione.Text = g_DataSelezionata

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Normalises typed dates and blanks anything IsDateCris rejects, so the save check in
    ''' InserisciAssicurazione_Click sees only a valid date or an empty field.
    ''' </summary>
    Private Sub DataAssicurazione_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataAssicurazione.LostFocus

        DataAssicurazione.Text = ConvertiInDataSenzaMsgbox(DataAssicurazione.Text)

        If IsDateCris(DataAssicurazione.Text) = False Then DataAssicurazione.Text = ""

    End Sub

    ''' <summary>
    ''' Enter (13) moves through the fields in order: date, type, company, policy number, amount.
    ''' Marking it handled stops the keystroke from reaching the box.
    ''' </summary>
    Private Sub DataAssicurazione_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataAssicurazione.KeyPress

        Dim Tasto As Int16

        Tasto = Asc(e.KeyChar)

        If Tasto = 13 Then TipologiaAssicurazione.Focus()

        e.Handled = Convert.ToInt32(e.KeyChar) = 13

    End Sub

    Private Sub TipologiaAssicurazione_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TipologiaAssicurazione.KeyPress

        Dim Tasto As Int16

        Tasto = Asc(e.KeyChar)

        If Tasto = 13 Then CompagniaAssicurazione.Focus()

        e.Handled = Convert.ToInt32(e.KeyChar) = 13

    End Sub

    Private Sub CompagniaAssicurazione_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CompagniaAssicurazione.KeyPress

        Dim Tasto As Int16

        Tasto = Asc(e.KeyChar)

        If Tasto = 13 Then NumeroPolizzaAssicurazione.Focus()

        e.Handled = Convert.ToInt32(e.KeyChar) = 13

    End Sub

    Private Sub NumeroPolizzaAssicurazione_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NumeroPolizzaAssicurazione.KeyPress

        Dim Tasto As Int16

        Tasto = Asc(e.KeyChar)

        If Tasto = 13 Then ImportoAssicurazione.Focus()

        e.Handled = Convert.ToInt32(e.KeyChar) = 13

    End Sub

    ''' <summary>
    ''' In the amount field, Enter saves, Escape calls PulisciCampi, and both '.' (46) and ',' (44)
    ''' are entered as a comma decimal separator.
    ''' </summary>
    Private Sub ImportoAssicurazione_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ImportoAssicurazione.KeyPress

        Dim Tasto As Int16

        Tasto = Asc(e.KeyChar)

        If Tasto = 13 Then InserisciAssicurazione_Click("", AcceptButton)

        If Tasto = 27 Then PulisciCampi()

        If Tasto = 46 Or Tasto = 44 Then e.KeyChar = ","

        e.Handled = Convert.ToInt32(e.KeyChar) = 13

    End Sub

    ''' <summary>
    ''' Reformats the amount to g_DecimaliValuta decimals, and leaves the field empty when the value
    ''' reads as zero.
    ''' </summary>
    Private Sub ImportoAssicurazione_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImportoAssicurazione.LostFocus
        ImportoAssicurazione.Text = FormatNumber(ConvertiInNumero(ImportoAssicurazione.Text), g_DecimaliValuta)
        If Val(ImportoAssicurazione.Text) = 0 Then ImportoAssicurazione.Text = ""

    End Sub

    ''' <summary>
    ''' Saves the insurance row: both checks must pass, then an existing IndiceAssicurazione updates
    ''' that row after confirmation, otherwise a new row is inserted. An empty index reads as 0,
    ''' which normally matches no row and so leads to an insert.
    ''' </summary>
    Private Sub InserisciAssicurazione_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles InserisciAssicurazione.Click


        Dim Comando As New MySqlCommand
        Dim Rigasql As MySqlDataReader

        If ConvertiInNumero(ImportoAssicurazione.Text) = 0 Then
            MsgBox("Attenzione valorizzare l'importo dell'assicurazione!", vbCritical + vbOKOnly)
            ImportoAssicurazione.Focus()
            Exit Sub
        End If

        If IsDateCris(DataAssicurazione.Text) = False Then
            MsgBox("Attenzione inserire la data!", vbCritical + vbOKOnly)
            DataAssicurazione.Focus()
            Exit Sub
        End If

        ' The lookup only decides between UPDATE and INSERT; the reader is closed before the
        ' write, because the connection allows one open reader at a time.
        g_Comando = "Select Indice FROM TabellaRigheAutomezziAziendali where indice = " & Val(IndiceAssicurazione.Text) & " "

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB

        Rigasql = Comando.ExecuteReader()

        If Rigasql.HasRows = True Then

            If MsgBox("Attenzione modificare il movimento selezionato?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
                Rigasql.Close()
                Exit Sub
            End If

            g_Comando = "UPDATE TabellaRigheAutomezziAziendali SET "
            g_Comando = g_Comando & "IndiceAutomezzo = " & Val(Indice.Text) & ", "
            g_Comando = g_Comando & "TipoManutenzione = 'Assicurazione', "
            ' The date is written as a literal converted for MySQL, while the free-text fields go
            ' in as the @ parameters bound further down.
            g_Comando = g_Comando & "Data = '" & ConvertiInDataPerDBMySQL(DateValue(DataAssicurazione.Text)) & "', "
            g_Comando = g_Comando & "TipologiaAssicurazione = @TipologiaAssicurazione, "
            g_Comando = g_Comando & "CompagniaAssicurazione = @CompagniaAssicurazione, "
            g_Comando = g_Comando & "NumeroPolizzaAssicurazione = @NumeroPolizzaAssicurazione, "


            If ConvertiInNumero(ImportoAssicurazione.Text) = 0 Then
                g_Comando = g_Comando & "Imponibile = Null "
            Else
                ' Str always uses '.' as the decimal point, so 1234,5 becomes " 1234.5" whatever
                ' the locale.
                g_Comando = g_Comando & "Imponibile = " & Str(ConvertiInNumero(ImportoAssicurazione.Text)) & " "
            End If


            g_Comando = g_Comando & "WHERE Indice = " & Val(IndiceAssicurazione.Text) & " "


        Else


            g_Comando = "INSERT INTO TabellaRigheAutomezziAziendali (IndiceAutomezzo, TipoManutenzione, Data, TipologiaAssicurazione, CompagniaAssicurazione, NumeroPolizzaAssicurazione, Imponibile) "

            g_Comando = g_Comando & "VALUES ("

            g_Comando = g_Comando & "" & Val(Indice.Text) & ", "
            g_Comando = g_Comando & "'Assicurazione', "
            g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(DataAssicurazione.Text)) & "', "
            g_Comando = g_Comando & "@TipologiaAssicurazione, "
            g_Comando = g_Comando & "@CompagniaAssicurazione, "
            g_Comando = g_Comando & "@NumeroPolizzaAssicurazione, "

            If ConvertiInNumero(ImportoAssicurazione.Text) = 0 Then
                g_Comando = g_Comando & "Null "
            Else
                g_Comando = g_Comando & "" & Str(ConvertiInNumero(ImportoAssicurazione.Text)) & " "
            End If


            g_Comando = g_Comando & ")"

        End If

        Rigasql.Close()

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB

        ' The same command object ran the lookup, so its parameters are cleared before the three
        ' text values are bound.
        Comando.Parameters.Clear()
        Comando.Parameters.AddWithValue("@TipologiaAssicurazione", TipologiaAssicurazione.Text)
        Comando.Parameters.AddWithValue("@CompagniaAssicurazione", CompagniaAssicurazione.Text)
        Comando.Parameters.AddWithValue("@NumeroPolizzaAssicurazione", NumeroPolizzaAssicurazione.Text)

        Comando.ExecuteNonQuery()

        Comando.Dispose()


        ' Both grids are reloaded, because the summary sums every maintenance type, insurance
        ' included. The fields are then cleared and focus returns to the date for the next entry.
        AggiornaGrigliaAssicurazione()
        AggiornaGrigliaRiepilogo()
        PulisciCampiAssicurazione()

        DataAssicurazione.Focus()


    End Sub

End Class
