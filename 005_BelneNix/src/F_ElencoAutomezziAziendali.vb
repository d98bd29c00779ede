''' <summary>
''' Lists company vehicles in an upper grid, filtered by active state, type and expiry month, and
''' shows a per-year cost summary for the selected vehicle in a lower grid. Load decides once
''' whether any expense row has litres recorded, fills the type combo, then builds the vehicle list
''' and an empty summary. Selecting a vehicle copies its hidden index into the Indice text box, and
''' Indice's TextChanged handler rebuilds the summary, so Indice is the state that links the two
''' grids. Each filter control rebuilds the list through AggiornaGriglia, and a double-click opens
''' the vehicle sheet for the index passed through a shared global.
''' </summary>
Public Class F_ElencoAutomezziAziendali
  ''' <summary>
  ''' Set only in Load. It picks which summary layout, with or without litre columns, every later
  ''' rebuild uses, and it is not read again when the form is activated.
  ''' </summary>
  Dim LitriUtilizzati As Boolean

  ''' <summary>
  ''' Restores the size that the closing handler saved in the shared ResizeForm.ini. A Full value of
  ''' "No" gives a sized window centred on the working area and "Si" gives a maximised one. Any
  ''' other value, or a missing file, keeps the designer size.
  ''' </summary>
  Private Sub F_ElencoAutomezziAziendali_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
    If IO.File.Exists(g_CartellaCondivisa & "\ResizeForm.ini") = True Then
      If LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "No" Then
        Me.Width = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Width", "", False)
        Me.Height = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Height", "", False)
        ' Integer division centres the form. For example, a working area 1000 high and a form 600
        ' high give Top = 500 - 300 = 200.
        Me.Top = My.Computer.Screen.WorkingArea.Height \ 2 - Me.Height \ 2
        Me.Left = My.Computer.Screen.WorkingArea.Width \ 2 - Me.Width \ 2
      Else
        If LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "Si" Then
          Me.WindowState = FormWindowState.Maximized
        End If
      End If
    End If
  End Sub

  Private Sub F_ElencoAutomezziAziendali_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    ' Stores width, height and window state under the form name, so that Shown can restore them on
    ' the next opening.
    SalvaDimensioniDelForm(Me.Name, Me.Width, Me.Height, Me.WindowState)
  End Sub

  ''' <summary>
  ''' A global flag set outside this form forces a full list reload and is then reset. Otherwise a
  ''' summary holding more than its single placeholder row is rebuilt, so cost changes made
  ''' elsewhere appear, and focus returns to the vehicle list.
  ''' </summary>
  Private Sub F_ElencoAutomezziAziendali_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    If g_AggiornaElencoAutomezzi = True Then
      AggiornaGriglia()
      g_AggiornaElencoAutomezzi = False
    ElseIf GrigliaRiepilogo.RowCount > 1 Then
      If LitriUtilizzati = True Then
        AggiornaGrigliaRiepilogoConLitri()
      Else
        AggiornaGrigliaRiepilogoSenzaLitri()
      End If
      Griglia.Focus()
    End If
  End Sub

  Private Sub F_ElencoAutomezziAziendali_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
    GriglieModificateSoloDaCodice(Me)
    If g_IconaFormImposta = True Then
      Me.Icon = g_IconaForm
    End If

    Me.Text = "BelneNix" & Space(4) & "-" & Space(4) & "Elenco Automezzi Aziendali"
    Griglia.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
    Griglia.DefaultCellStyle.ForeColor = Color.Black

    GrigliaRiepilogo.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
    GrigliaRiepilogo.DefaultCellStyle.ForeColor = Color.Black

    ' Order matters here: the litres flag must be known before any summary is built, and the type
    ' combo is reset before the first list query reads Tipologia.Text.
    LitriUtilizzati = ControllaSeLitriUtilizzati()
    CaricaTipologie()
    AggiornaGriglia()
    ' If Indice is empty or zero at this point, either summary routine only lays out its columns
    ' and returns.
    If LitriUtilizzati = True Then
      AggiornaGrigliaRiepilogoConLitri()
    Else
      AggiornaGrigliaRiepilogoSenzaLitri()
    End If
  End Sub

  ''' <summary>
  ''' Returns True when the query yields at least one row with a non-null Litri. Only HasRows is
  ''' checked and no row is read. It runs on the shared ConnessioneDB, which must already be open,
  ''' and it reuses the shared g_Comando string.
  ''' </summary>
  Function ControllaSeLitriUtilizzati() As Boolean
    Dim Comando As New MySql.Data.MySqlClient.MySqlCommand
    Dim Risultato As MySql.Data.MySqlClient.MySqlDataReader
    ControllaSeLitriUtilizzati = False
    g_Comando = "Select Litri " &
                "FROM TabellaRigheAutomezziAziendali " &
                "WHERE Litri IS NOT NULL "
    Comando.CommandText = g_Comando
    Comando.Connection = ConnessioneDB
    Risultato = Comando.ExecuteReader
    If Risultato.HasRows = True Then
      ControllaSeLitriUtilizzati = True
    End If
    ' The reader must be closed before another command runs on the same MySQL connection, because
    ' that connection allows only one open reader at a time.
    Risultato.Close()
  End Function

  Private Sub Chiudi_Click(sender As Object, e As EventArgs) Handles Chiudi.Click
    Close()
  End Sub

  ''' <summary>
  ''' Rebuilds the type filter list. The first entry is an empty item meaning no type filter,
  ''' followed by each distinct non-empty type in alphabetical order; GROUP BY removes the
  ''' duplicates. With On Error Resume Next, any failing statement is skipped and execution
  ''' continues with the next one.
  ''' </summary>
  Public Sub CaricaTipologie()
    On Error Resume Next
    Dim Comando As New MySql.Data.MySqlClient.MySqlCommand
    Dim Risultato As MySql.Data.MySqlClient.MySqlDataReader
    Tipologia.Text = ""
    Tipologia.Items.Clear()
    ' When the empty entry is selected, AggiornaGriglia leaves out the @Tipologia condition.
    Tipologia.Items.Add("")

    g_Comando = "Select Tipologia " & _
                "FROM TabellaAutomezziAziendali " & _
                "WHERE Tipologia <> '' " & _
                "group by Tipologia " & _
                "order by Tipologia "
    Comando.CommandText = g_Comando
    Comando.Connection = ConnessioneDB
    Risultato = Comando.ExecuteReader
    If Risultato.HasRows = True Then
      While Risultato.Read
        Tipologia.Items.Add(Risultato("Tipologia"))
      End While
    End If
    Risultato.Close()
    On Error GoTo 0
  End Sub

  ''' <summary>
  ''' Rebuilds the vehicle list from scratch. It drops the binding and columns, builds a query from
  ''' the current filters, fills a DataSet and binds its DefaultView to five columns created here.
  ''' The grid stays hidden during the rebuild, and a query error is reported in a message box.
  ''' </summary>
  Public Sub AggiornaGriglia()
    Dim ColonnaIndice As System.Windows.Forms.DataGridViewTextBoxColumn
    Dim Codice As System.Windows.Forms.DataGridViewTextBoxColumn
    Dim Descrizione As System.Windows.Forms.DataGridViewTextBoxColumn
    Dim Targa As System.Windows.Forms.DataGridViewTextBoxColumn
    Dim ColonnaTipologia As System.Windows.Forms.DataGridViewTextBoxColumn
    Dim Adattatore As MySql.Data.MySqlClient.MySqlDataAdapter
    Dim StringaSQL As String
    Dim Ds As DataSet
    Dim Errore As Exception
    Dim num As Integer

    Griglia.Visible = False
    Griglia.DataSource = Nothing
    Griglia.RowCount = 1
    ' Under Mono removing columns below a current cell fails: the cell is released first.
    Griglia.CurrentCell = Nothing
    Griglia.ColumnCount = 0
    Griglia.Refresh()
    ' With AutoGenerateColumns off, only the five columns defined below appear.
    ' DataImmatricolazione is selected by the query but is never displayed.
    Griglia.AutoGenerateColumns = False

    ' The LEFT JOIN repeats each vehicle once per expense row, and the GROUP BY on Indice at the
    ' end collapses these back to one row, with MIN picking each field. Every later filter is
    ' appended starting with " and ", so this WHERE clause must stay in place.
    StringaSQL = "Select MIN(TabellaAutomezziAziendali.Indice) as PrimoDiIndice, " &
                 "MIN(TabellaAutomezziAziendali.Codice) as PrimoDiCodice, " &
                 "MIN(TabellaAutomezziAziendali.Descrizione) as PrimoDiDescrizione, " &
                 "MIN(TabellaAutomezziAziendali.Targa) as PrimoDiTarga, " &
                 "MIN(TabellaAutomezziAziendali.DataImmatricolazione) as PrimoDiDataImmatricolazione, " &
                 "MIN(TabellaAutomezziAziendali.Tipologia) as PrimoDiTipologia " &
                 "From TabellaAutomezziAziendali " &
                 "LEFT JOIN TabellaRigheAutomezziAziendali ON TabellaRigheAutomezziAziendali.IndiceAutomezzo = TabellaAutomezziAziendali.Indice " &
                 "WHERE TabellaAutomezziAziendali.Indice > 0 "
    ' Tutti adds no condition. SoloAttivi maps to Attivo = 1 and SoloNonAttivi to Attivo = 0.
    If SoloAttivi.Checked = True Then
      StringaSQL &= " and TabellaAutomezziAziendali.Attivo = 1 "
    End If
    If SoloNonAttivi.Checked = True Then
      StringaSQL &= " and TabellaAutomezziAziendali.Attivo = 0 "
    End If

    ' The type is passed as a parameter, which is added to the adapter's command further down
    ' under the same test. The two tests must stay in step.
    If Tipologia.Text <> "" Then
      StringaSQL &= " and TabellaAutomezziAziendali.Tipologia = @Tipologia "
    End If

    ' The three expiry filters are joined with OR inside one outer parenthesis, opened here and
    ' closed below under the identical condition. Each filter matches the month and year of its
    ' picker plus the table's own enable flag. A picker set to any day of March produces
    ' Month(...) = 3, so the whole month matches regardless of the day.
    If AbilitaScadenzaAssicurazione.Checked = True Or AbilitaScadenzaBollo.Checked = True Or AbilitaScadenzaRevisione.Checked = True Then
      StringaSQL &= " and ("
    End If
    If AbilitaScadenzaAssicurazione.Checked = True Then
      StringaSQL &= " (Month(ScadenzaAssicurazione) = " & ScadenzaAssicurazione.Value.Month &
                    " and Year(ScadenzaAssicurazione) = " & ScadenzaAssicurazione.Value.Year &
                    " and AbilitaScadenzaAssicurazione = 1) "
    End If
    If AbilitaScadenzaBollo.Checked = True Then
      ' " or " is emitted only when an earlier expiry condition was already written, so the group
      ' never starts with OR.
      If AbilitaScadenzaAssicurazione.Checked = True Then
        StringaSQL &= " or "
      End If
      StringaSQL &= " (Month(ScadenzaBollo) = " & ScadenzaBollo.Value.Month &
                    " and Year(ScadenzaBollo) = " & ScadenzaBollo.Value.Year &
                    ")  and AbilitaScadenzaBollo = 1"
    End If
    If AbilitaScadenzaRevisione.Checked = True Then
      ' Revisione can follow either of the other two filters, so it checks both before adding " or
      ' ".
      If AbilitaScadenzaAssicurazione.Checked = True Or AbilitaScadenzaBollo.Checked = True Then
        StringaSQL &= " or "
      End If
      StringaSQL &= " (Month(ScadenzaRevisione) = " & ScadenzaRevisione.Value.Month &
                    " and Year(ScadenzaRevisione) = " & ScadenzaRevisione.Value.Year &
                    ")  and AbilitaScadenzaRevisione = 1"
    End If

    If AbilitaScadenzaAssicurazione.Checked = True Or AbilitaScadenzaBollo.Checked = True Or AbilitaScadenzaRevisione.Checked = True Then
      StringaSQL &= ")"
    End If

    ' Grouping on the primary index gives one result row per vehicle despite the join.
    StringaSQL &= " GROUP BY TabellaAutomezziAziendali.Indice "
    Try
      Ds = New DataSet
      Adattatore = New MySql.Data.MySqlClient.MySqlDataAdapter(StringaSQL, ConnessioneDB)
      If Tipologia.Text <> "" Then
        Adattatore.SelectCommand.Parameters.AddWithValue("@Tipologia", Tipologia.Text)
      End If
      Adattatore.Fill(Ds, "TabellaAutomezziAziendali")

      ' DataPropertyName binds each column to an alias from the query. Name reuses the alias, so a
      ' column can be looked up by the same string.
      ColonnaIndice = New DataGridViewTextBoxColumn
      ColonnaIndice.DataPropertyName = "PrimoDiIndice"
      ColonnaIndice.HeaderText = "Indice"
      ColonnaIndice.Name = "PrimoDiIndice"

      Codice = New DataGridViewTextBoxColumn
      Codice.DataPropertyName = "PrimoDiCodice"
      Codice.HeaderText = "Codice"
      Codice.Name = "PrimoDiCodice"
      Codice.Width = 70

      Descrizione = New DataGridViewTextBoxColumn
      Descrizione.DataPropertyName = "PrimoDiDescrizione"
      Descrizione.HeaderText = "Descrizione"
      Descrizione.Name = "PrimoDiDescrizione"
      Descrizione.Width = 255

      Targa = New DataGridViewTextBoxColumn
      Targa.DataPropertyName = "PrimoDiTarga"
      Targa.HeaderText = "Targa"
      Targa.Name = "PrimoDiTarga"
      Targa.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
      Targa.Width = 80

      ColonnaTipologia = New DataGridViewTextBoxColumn
      ColonnaTipologia.DataPropertyName = "PrimoDiTipologia"
      ColonnaTipologia.HeaderText = "Tipologia"
      ColonnaTipologia.Name = "PrimoDiTipologia"
      ColonnaTipologia.Width = 100

      ' The index column must stay at position 0, because Griglia_Click reads Cells(0) to get the
      ' vehicle index.
      Griglia.Columns.Insert(0, ColonnaIndice)
      Griglia.Columns.Insert(1, Codice)
      Griglia.Columns.Insert(2, Descrizione)
      Griglia.Columns.Insert(3, Targa)
      Griglia.Columns.Insert(4, ColonnaTipologia)

      ' The columns are bound after they exist, so they pick up data through DataPropertyName
      ' instead of generating new ones.
      Griglia.DataSource = Ds.Tables("TabellaAutomezziAziendali").DefaultView
    Catch Errore
      MessageBox.Show(Errore.Message)
    Finally

    End Try

    ' The index column is hidden but stays readable in code. Sorting is disabled on every column.
    Griglia.Columns(0).Visible = False
    For num = 0 To Griglia.ColumnCount - 1
      Griglia.Columns(num).SortMode = DataGridViewColumnSortMode.NotSortable
    Next
    Griglia.Visible = True
    ' If a row was selected, clearing the selection raises SelectionChanged, whose handler empties
    ' Indice and so the summary.
    Griglia.ClearSelection()
  End Sub

  ''' <summary>
  ''' Copies the hidden index of the current row into Indice, and that text change rebuilds the
  ''' summary. It does nothing with no selected row, or with one column or fewer while the grid is
  ''' being rebuilt. Errors such as a missing CurrentRow are skipped by On Error Resume Next.
  ''' </summary>
  Private Sub Griglia_Click(sender As Object, e As EventArgs) Handles Griglia.Click
    On Error Resume Next
    If Griglia.SelectedRows.Count = 0 Or Griglia.ColumnCount <= 1 Then
      Exit Sub
    End If
    Indice.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(0).FormattedValue
    On Error GoTo 0
  End Sub

  Private Sub Griglia_DoubleClick(sender As Object, e As EventArgs) Handles Griglia.DoubleClick
    ' The index is passed through g_IndiceAutomezzoAziendale. Closing and then showing the
    ' F_SchedaAutomezzo default instance opens the sheet anew for this vehicle instead of only
    ' bringing an open one to the front.
    If Val(Indice.Text) <> 0 Then
      Cursor = Cursors.WaitCursor
      g_IndiceAutomezzoAziendale = Val(Indice.Text)
      F_SchedaAutomezzo.Close()
      F_SchedaAutomezzo.Show()
      Cursor = Cursors.Default
    End If
  End Sub

  Private Sub Griglia_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Griglia.KeyPress
    Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
    ' Esc (character 27) empties Indice and the selection, which also empties the summary.
    If KeyAscii = 27 Then
      Indice.Text = ""
      Griglia.ClearSelection()
    End If
  End Sub

  Private Sub Griglia_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Griglia.KeyDown
    ' Suppressing Enter stops the grid from moving to the next row, which would otherwise change
    ' the selection and Indice.
    If e.KeyCode = Keys.Enter Then
      e.SuppressKeyPress = True
    End If
  End Sub

  Private Sub Griglia_SelectionChanged(sender As Object, e As EventArgs) Handles Griglia.SelectionChanged
    ' Every selection change, including keyboard navigation, goes through Griglia_Click so that
    ' Indice follows the current row. That handler ignores its arguments.
    If Griglia.SelectedRows.Count > 0 Then
      Griglia_Click("", AcceptButton)
    Else
      Indice.Text = ""
      Griglia.ClearSelection()
    End If
  End Sub

  Private Sub Griglia_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Griglia.ColumnHeaderMouseClick
    ' A header click empties Indice and the selection, so the summary is cleared as well.
    Indice.Text = ""
    Griglia.ClearSelection()
  End Sub

  ''' <summary>
  ''' The reload runs on MouseUp, so each click reloads once. CheckedChanged, which only sets fonts,
  ''' fires both for the option losing the check and for the one gaining it.
  ''' </summary>
  Private Sub Tutti_MouseUp(sender As Object, e As MouseEventArgs) Handles Tutti.MouseUp
    AggiornaGriglia()
  End Sub

  Private Sub SoloAttivi_MouseUp(sender As Object, e As MouseEventArgs) Handles SoloAttivi.MouseUp
    AggiornaGriglia()
  End Sub

  Private Sub SoloNonAttivi_MouseUp(sender As Object, e As MouseEventArgs) Handles SoloNonAttivi.MouseUp
    AggiornaGriglia()
  End Sub

  ''' <summary>
  ''' Choosing a type, including the empty entry, reloads the list with the new filter.
  ''' </summary>
  Private Sub Tipologia_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Tipologia.SelectedIndexChanged
    AggiornaGriglia()
  End Sub

  ''' <summary>
  ''' Shows in bold whichever of the three options is checked and the other two in regular style.
  ''' </summary>
  Public Sub ColoraCheck()
    If Tutti.Checked = True Then
      Tutti.Font = New Font("Arial", 9, FontStyle.Bold)
      SoloAttivi.Font = New Font("Arial", 9, FontStyle.Regular)
      SoloNonAttivi.Font = New Font("Arial", 9, FontStyle.Regular)
    End If
    If SoloAttivi.Checked = True Then
      Tutti.Font = New Font("Arial", 9, FontStyle.Regular)
      SoloAttivi.Font = New Font("Arial", 9, FontStyle.Bold)
      SoloNonAttivi.Font = New Font("Arial", 9, FontStyle.Regular)
    End If
    If SoloNonAttivi.Checked = True Then
      Tutti.Font = New Font("Arial", 9, FontStyle.Regular)
      SoloAttivi.Font = New Font("Arial", 9, FontStyle.Regular)
      SoloNonAttivi.Font = New Font("Arial", 9, FontStyle.Bold)
    End If
  End Sub

  Private Sub Tutti_CheckedChanged(sender As Object, e As EventArgs) Handles Tutti.CheckedChanged
    ColoraCheck()
  End Sub

  Private Sub SoloAttivi_CheckedChanged(sender As Object, e As EventArgs) Handles SoloAttivi.CheckedChanged
    ColoraCheck()
  End Sub

  Private Sub SoloNonAttivi_CheckedChanged(sender As Object, e As EventArgs) Handles SoloNonAttivi.CheckedChanged
    ColoraCheck()
  End Sub

  ''' <summary>
  ''' Resets the summary grid to four unbound columns: year, maintenance type, cost per group, and a
  ''' second cost column for the year totals.
  ''' </summary>
  Public Sub DimensionaGrigliaRiepilogoSenzaLitri()
    Dim Colonna As System.Windows.Forms.DataGridViewTextBoxColumn
    Dim ColonnaTipologia As System.Windows.Forms.DataGridViewTextBoxColumn
    Dim ColonnaNumerica As System.Windows.Forms.DataGridViewTextBoxColumn
    Dim ColonnaNumericaSecondaria As System.Windows.Forms.DataGridViewTextBoxColumn
    Dim num As Integer

    ' Follows the same order as AggiornaGriglia: unbind, release the current cell, then remove the
    ' columns.
    GrigliaRiepilogo.DataSource = Nothing
    GrigliaRiepilogo.RowCount = 1
    GrigliaRiepilogo.CurrentCell = Nothing
    GrigliaRiepilogo.ColumnCount = 0

    Colonna = New DataGridViewTextBoxColumn
    Colonna.HeaderText = "Anno"
    Colonna.Width = 60

    ColonnaTipologia = New DataGridViewTextBoxColumn
    ColonnaTipologia.HeaderText = "Tipologia"
    ' The other three columns take 60 + 85 + 85 = 230, plus 20 of margin. A 500 px grid gives 250,
    ' and Fill then lets this column absorb later resizing.
    ColonnaTipologia.Width = GrigliaRiepilogo.Width - 20 - 230
    ColonnaTipologia.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

    ColonnaNumerica = New DataGridViewTextBoxColumn
    ColonnaNumerica.HeaderText = "Costi"
    ColonnaNumerica.Width = 85
    ColonnaNumerica.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    ColonnaNumerica.DefaultCellStyle.BackColor = Indice.BackColor
    ColonnaNumerica.DefaultCellStyle.Format = g_FormatoValuta

    ColonnaNumericaSecondaria = New DataGridViewTextBoxColumn
    ColonnaNumericaSecondaria.HeaderText = " "
    ColonnaNumericaSecondaria.Width = 85
    ColonnaNumericaSecondaria.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    ColonnaNumericaSecondaria.DefaultCellStyle.BackColor = Indice.BackColor
    ColonnaNumericaSecondaria.DefaultCellStyle.Format = g_FormatoValuta

    GrigliaRiepilogo.Columns.Insert(0, Colonna)
    GrigliaRiepilogo.Columns.Insert(1, ColonnaTipologia)
    GrigliaRiepilogo.Columns.Insert(2, ColonnaNumerica)
    GrigliaRiepilogo.Columns.Insert(3, ColonnaNumericaSecondaria)

    For num = 0 To GrigliaRiepilogo.ColumnCount - 1
      GrigliaRiepilogo.Columns(num).SortMode = DataGridViewColumnSortMode.NotSortable
    Next

    GrigliaRiepilogo.ClearSelection()
  End Sub

  ''' <summary>
  ''' Builds the summary for the vehicle in Indice. It writes one row per maintenance type and year
  ''' with its summed cost. At each year change and after the last group it adds a dashed row and
  ''' the year total, and it ends with a bold grand total when that total is positive. With Indice
  ''' empty or zero, only the empty layout remains.
  ''' </summary>
  Public Sub AggiornaGrigliaRiepilogoSenzaLitri()
    Dim Comando As New MySql.Data.MySqlClient.MySqlCommand
    Dim Risultato As MySql.Data.MySqlClient.MySqlDataReader
    Dim TotaleAnno As Double
    Dim Subtotale As Double
    Dim Anno As String
    DimensionaGrigliaRiepilogoSenzaLitri()

    If Val(Indice.Text) = 0 Then
      Exit Sub
    End If

    Cursor = Cursors.WaitCursor

    ' Val turns Indice into a number, so that number is what enters the SQL text. Grouping by type
    ' and year, ordered by year, keeps each year's rows together, which the year-break test relies
    ' on.
    g_Comando = "" &
                "Select SUM(Imponibile) as Imponibile, " &
                "MIN(year(Data)) as Anno, " &
                "MIN(TipoManutenzione) as TipoManutenzione " &
                "FROM TabellaRigheAutomezziAziendali " &
                "WHERE IndiceAutomezzo = " & Val(Indice.Text) & " " &
                "group by TipoManutenzione, Year(Data) " &
                "ORDER BY Year(Data) "
    Comando.CommandText = g_Comando
    Comando.Connection = ConnessioneDB
    Risultato = Comando.ExecuteReader

    TotaleAnno = 0
    Subtotale = 0
    Anno = ""
    If Risultato.HasRows = True Then
      While Risultato.Read
        ' Anno holds the previous group's year and is empty before the first row. For example, two
        ' groups in one year costing 100 and 50, then a group of the next year costing 80, produce
        ' two rows, a dashed row, a total row showing 150, a blank row, then the 80 row. The 80
        ' total is written after the loop.
        If Anno <> "" And Val(Anno) <> Risultato("Anno") Then
          GrigliaRiepilogo.Rows.Add()
          GrigliaRiepilogo.Rows.Item(GrigliaRiepilogo.RowCount - 1).Cells(2).Value = "------------------"
          GrigliaRiepilogo.Rows.Item(GrigliaRiepilogo.RowCount - 1).Cells(3).Value = "------------------"

          GrigliaRiepilogo.Rows.Add()
          GrigliaRiepilogo.Rows.Item(GrigliaRiepilogo.RowCount - 1).Cells(2).Value = TotaleAnno
          GrigliaRiepilogo.Rows.Item(GrigliaRiepilogo.RowCount - 1).Cells(3).Value = TotaleAnno

          ' Adds an empty spacer row between years. TotaleAnno restarts for the new year, while
          ' Subtotale keeps accumulating across all years.
          GrigliaRiepilogo.Rows.Add()
          TotaleAnno = 0
        End If

        GrigliaRiepilogo.Rows.Add()
        GrigliaRiepilogo.Rows.Item(GrigliaRiepilogo.RowCount - 1).Cells(0).Value = Risultato("Anno")
        GrigliaRiepilogo.Rows.Item(GrigliaRiepilogo.RowCount - 1).Cells(1).Value = Risultato("TipoManutenzione")
        GrigliaRiepilogo.Rows.Item(GrigliaRiepilogo.RowCount - 1).Cells(2).Value = Risultato("Imponibile")
        Anno = Risultato("Anno")

        ' A group whose Imponibile sum is null appears blank and is left out of both totals.
        If Not IsDBNull(Risultato("Imponibile")) Then
          TotaleAnno += Risultato("Imponibile")
        End If
        If Not IsDBNull(Risultato("Imponibile")) Then
          Subtotale += Risultato("Imponibile")
        End If
      End While
    End If
    Risultato.Close()

    ' The closing rows for the last year are always added. A vehicle with no expense rows
    ' therefore shows a dashed row and a zero total.
    GrigliaRiepilogo.Rows.Add()
    GrigliaRiepilogo.Rows.Item(GrigliaRiepilogo.RowCount - 1).Cells(2).Value = "------------------"
    GrigliaRiepilogo.Rows.Item(GrigliaRiepilogo.RowCount - 1).Cells(3).Value = "------------------"

    GrigliaRiepilogo.Rows.Add()
    GrigliaRiepilogo.Rows.Item(GrigliaRiepilogo.RowCount - 1).Cells(2).Value = TotaleAnno
    GrigliaRiepilogo.Rows.Item(GrigliaRiepilogo.RowCount - 1).Cells(3).Value = TotaleAnno

    If Subtotale > 0 Then
      GrigliaRiepilogo.Rows.Add()
      GrigliaRiepilogo.Rows.Item(GrigliaRiepilogo.RowCount - 1).Cells(3).Value = "------------------"

      GrigliaRiepilogo.Rows.Add()
      ' The grand total is written as text with g_DecimaliValuta decimals, so the column's
      ' currency Format does not apply to it.
      GrigliaRiepilogo.Rows.Item(GrigliaRiepilogo.RowCount - 1).Cells(3).Value = FormatNumber(Subtotale, g_DecimaliValuta)
      GrigliaRiepilogo.Item(3, GrigliaRiepilogo.RowCount - 1).Style.Font = New Font("Arial", 9, FontStyle.Bold)
    End If

    If GrigliaRiepilogo.RowCount > 2 Then
      ' Scrolls so the last rows, which hold the totals, are in view. The guard keeps the index at
      ' 1 or more.
      GrigliaRiepilogo.FirstDisplayedScrollingRowIndex = GrigliaRiepilogo.RowCount - 2
    End If
    GrigliaRiepilogo.ClearSelection()
    Cursor = Cursors.Default
  End Sub

  ''' <summary>
  ''' Same reset as the layout without litres, but with six columns: year, type, litres per group,
  ''' litres year total, cost per group, and cost year total.
  ''' </summary>
  Public Sub DimensionaGrigliaRiepilogoConLitri()
    Dim Colonna As System.Windows.Forms.DataGridViewTextBoxColumn
    Dim ColonnaTipologia As System.Windows.Forms.DataGridViewTextBoxColumn
    Dim Litri As System.Windows.Forms.DataGridViewTextBoxColumn
    Dim LitriSecondaria As System.Windows.Forms.DataGridViewTextBoxColumn
    Dim ColonnaNumerica As System.Windows.Forms.DataGridViewTextBoxColumn
    Dim ColonnaNumericaSecondaria As System.Windows.Forms.DataGridViewTextBoxColumn
    Dim num As Integer

    GrigliaRiepilogo.DataSource = Nothing
    GrigliaRiepilogo.RowCount = 1
    GrigliaRiepilogo.CurrentCell = Nothing
    GrigliaRiepilogo.ColumnCount = 0

    Colonna = New DataGridViewTextBoxColumn
    Colonna.HeaderText = "Anno"
    Colonna.Width = 60

    ColonnaTipologia = New DataGridViewTextBoxColumn
    ColonnaTipologia.HeaderText = "Tipologia"
    ' The other five columns take 60 + 60 + 60 + 75 + 75 = 330, plus 20 of margin. A 500 px grid
    ' leaves 150 here. No Fill mode is set, so the width stays fixed.
    ColonnaTipologia.Width = GrigliaRiepilogo.Width - 20 - 230 - 100

    Litri = New DataGridViewTextBoxColumn
    Litri.HeaderText = "Litri"
    Litri.Width = 60
    Litri.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    Litri.DefaultCellStyle.BackColor = Color.WhiteSmoke

    LitriSecondaria = New DataGridViewTextBoxColumn
    LitriSecondaria.HeaderText = " "
    LitriSecondaria.Width = 60
    LitriSecondaria.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    LitriSecondaria.DefaultCellStyle.BackColor = Color.WhiteSmoke

    ColonnaNumerica = New DataGridViewTextBoxColumn
    ColonnaNumerica.HeaderText = "Costi"
    ColonnaNumerica.Width = 75
    ColonnaNumerica.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    ColonnaNumerica.DefaultCellStyle.BackColor = Indice.BackColor
    ColonnaNumerica.DefaultCellStyle.Format = g_FormatoValuta

    ColonnaNumericaSecondaria = New DataGridViewTextBoxColumn
    ColonnaNumericaSecondaria.HeaderText = " "
    ColonnaNumericaSecondaria.Width = 75
    ColonnaNumericaSecondaria.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    ColonnaNumericaSecondaria.DefaultCellStyle.BackColor = Indice.BackColor
    ColonnaNumericaSecondaria.DefaultCellStyle.Format = g_FormatoValuta

    GrigliaRiepilogo.Columns.Insert(0, Colonna)
    GrigliaRiepilogo.Columns.Insert(1, ColonnaTipologia)
    GrigliaRiepilogo.Columns.Insert(2, Litri)
    GrigliaRiepilogo.Columns.Insert(3, LitriSecondaria)
    GrigliaRiepilogo.Columns.Insert(4, ColonnaNumerica)
    GrigliaRiepilogo.Columns.Insert(5, ColonnaNumericaSecondaria)

    For num = 0 To GrigliaRiepilogo.ColumnCount - 1
      GrigliaRiepilogo.Columns(num).SortMode = DataGridViewColumnSortMode.NotSortable
    Next
    GrigliaRiepilogo.ClearSelection()
  End Sub

  ''' <summary>
  ''' Walks the groups with the same year-break logic as the version without litres, adding litres.
  ''' A group's litres appear in column 2 only when its type is "Carburante". The litre year total
  ''' and grand total in column 3 add the litres of every group that has a non-null value.
  ''' </summary>
  Public Sub AggiornaGrigliaRiepilogoConLitri()
    Dim Comando As New MySql.Data.MySqlClient.MySqlCommand
    Dim Risultato As MySql.Data.MySqlClient.MySqlDataReader
    Dim TotaleAnno As Double
    Dim Subtotale As Double
    Dim TotaleAnnoLitri As Double
    Dim SubtotaleLitri As Double
    Dim Anno As String
    DimensionaGrigliaRiepilogoConLitri()

    If Val(Indice.Text) = 0 Then
      Exit Sub
    End If

    Cursor = Cursors.WaitCursor

    g_Comando = "" &
                "Select SUM(Imponibile) as Imponibile, " &
                "SUM(Litri) as Litri, " &
                "MIN(year(Data)) as Anno, " &
                "MIN(TipoManutenzione) as TipoManutenzione " &
                "FROM TabellaRigheAutomezziAziendali " &
                "WHERE IndiceAutomezzo = " & Val(Indice.Text) & " " &
                "group by TipoManutenzione, Year(Data) " &
                "ORDER BY Year(Data) "
    Comando.CommandText = g_Comando
    Comando.Connection = ConnessioneDB
    Risultato = Comando.ExecuteReader

    TotaleAnno = 0
    Subtotale = 0
    TotaleAnnoLitri = 0
    SubtotaleLitri = 0
    Anno = ""
    If Risultato.HasRows = True Then
      While Risultato.Read
        ' Inside the loop, the closing rows for each year always get dashes and totals, even when
        ' those totals are zero.
        If Anno <> "" And Val(Anno) <> Risultato("Anno") Then
          GrigliaRiepilogo.Rows.Add()
          GrigliaRiepilogo.Rows.Item(GrigliaRiepilogo.RowCount - 1).Cells(2).Value = "-------------"
          GrigliaRiepilogo.Rows.Item(GrigliaRiepilogo.RowCount - 1).Cells(3).Value = "-------------"
          GrigliaRiepilogo.Rows.Item(GrigliaRiepilogo.RowCount - 1).Cells(4).Value = "----------------"
          GrigliaRiepilogo.Rows.Item(GrigliaRiepilogo.RowCount - 1).Cells(5).Value = "----------------"

          GrigliaRiepilogo.Rows.Add()
          GrigliaRiepilogo.Rows.Item(GrigliaRiepilogo.RowCount - 1).Cells(3).Value = TotaleAnnoLitri
          GrigliaRiepilogo.Rows.Item(GrigliaRiepilogo.RowCount - 1).Cells(4).Value = TotaleAnno
          GrigliaRiepilogo.Rows.Item(GrigliaRiepilogo.RowCount - 1).Cells(5).Value = TotaleAnno

          GrigliaRiepilogo.Rows.Add()
          TotaleAnno = 0
          TotaleAnnoLitri = 0
        End If

        GrigliaRiepilogo.Rows.Add()
        GrigliaRiepilogo.Rows.Item(GrigliaRiepilogo.RowCount - 1).Cells(0).Value = Risultato("Anno")
        GrigliaRiepilogo.Rows.Item(GrigliaRiepilogo.RowCount - 1).Cells(1).Value = Risultato("TipoManutenzione")
        GrigliaRiepilogo.Rows.Item(GrigliaRiepilogo.RowCount - 1).Cells(4).Value = Risultato("Imponibile")
        If Risultato("TipoManutenzione") = "Carburante" Then
          GrigliaRiepilogo.Rows.Item(GrigliaRiepilogo.RowCount - 1).Cells(2).Value = Risultato("Litri")
        End If
        Anno = Risultato("Anno")

        If Not IsDBNull(Risultato("Imponibile")) Then
          TotaleAnno += Risultato("Imponibile")
        End If
        If Not IsDBNull(Risultato("Imponibile")) Then
          Subtotale += Risultato("Imponibile")
        End If
        If Not IsDBNull(Risultato("Litri")) Then
          TotaleAnnoLitri += Risultato("Litri")
        End If
        If Not IsDBNull(Risultato("Litri")) Then
          SubtotaleLitri += Risultato("Litri")
        End If
      End While
    End If
    Risultato.Close()

    ' After the loop, dashes and totals are written only where the sum is positive. The two rows
    ' themselves are always added.
    GrigliaRiepilogo.Rows.Add()
    If TotaleAnnoLitri > 0 Then
      GrigliaRiepilogo.Rows.Item(GrigliaRiepilogo.RowCount - 1).Cells(2).Value = "-------------"
      GrigliaRiepilogo.Rows.Item(GrigliaRiepilogo.RowCount - 1).Cells(3).Value = "-------------"
    End If
    If TotaleAnno > 0 Then
      GrigliaRiepilogo.Rows.Item(GrigliaRiepilogo.RowCount - 1).Cells(4).Value = "----------------"
      GrigliaRiepilogo.Rows.Item(GrigliaRiepilogo.RowCount - 1).Cells(5).Value = "----------------"
    End If

    GrigliaRiepilogo.Rows.Add()
    If TotaleAnnoLitri > 0 Then
      GrigliaRiepilogo.Rows.Item(GrigliaRiepilogo.RowCount - 1).Cells(3).Value = TotaleAnnoLitri
    End If
    If TotaleAnno > 0 Then
      GrigliaRiepilogo.Rows.Item(GrigliaRiepilogo.RowCount - 1).Cells(4).Value = TotaleAnno
      GrigliaRiepilogo.Rows.Item(GrigliaRiepilogo.RowCount - 1).Cells(5).Value = TotaleAnno
    End If

    ' Grand totals appear when either sum is positive. The litres total stays numeric, while the
    ' cost total is formatted text, so the currency Format does not apply to it.
    If Subtotale > 0 Or SubtotaleLitri > 0 Then
      GrigliaRiepilogo.Rows.Add()
      GrigliaRiepilogo.Rows.Item(GrigliaRiepilogo.RowCount - 1).Cells(3).Value = "-------------"
      GrigliaRiepilogo.Rows.Item(GrigliaRiepilogo.RowCount - 1).Cells(5).Value = "----------------"
      GrigliaRiepilogo.Rows.Add()
      GrigliaRiepilogo.Rows.Item(GrigliaRiepilogo.RowCount - 1).Cells(3).Value = SubtotaleLitri
      GrigliaRiepilogo.Item(3, GrigliaRiepilogo.RowCount - 1).Style.Font = New Font("Arial", 9, FontStyle.Bold)
      GrigliaRiepilogo.Rows.Item(GrigliaRiepilogo.RowCount - 1).Cells(5).Value = FormatNumber(Subtotale, g_DecimaliValuta)
      GrigliaRiepilogo.Item(5, GrigliaRiepilogo.RowCount - 1).Style.Font = New Font("Arial", 9, FontStyle.Bold)
    End If
    If GrigliaRiepilogo.RowCount > 2 Then
      GrigliaRiepilogo.FirstDisplayedScrollingRowIndex = GrigliaRiepilogo.RowCount - 2
    End If
    GrigliaRiepilogo.ClearSelection()
    Cursor = Cursors.Default
  End Sub

  Private Sub GrigliaRiepilogo_MouseUp(sender As Object, e As MouseEventArgs) Handles GrigliaRiepilogo.MouseUp
    ' The summary is display-only, so any selection is removed at once, both here and in
    ' SelectionChanged.
    GrigliaRiepilogo.ClearSelection()
  End Sub

  Private Sub GrigliaRiepilogo_SelectionChanged(sender As Object, e As EventArgs) Handles GrigliaRiepilogo.SelectionChanged
    GrigliaRiepilogo.ClearSelection()
  End Sub

  Private Sub Indice_TextChanged(sender As Object, e As EventArgs) Handles Indice.TextChanged
    ' Every change to Indice rebuilds the summary, whether it comes from a row click, Esc, a
    ' header click or a cleared selection. An empty or zero value leaves only the column headers.
    If LitriUtilizzati = True Then
      AggiornaGrigliaRiepilogoConLitri()
    Else
      AggiornaGrigliaRiepilogoSenzaLitri()
    End If
  End Sub

  Private Sub AbilitaScadenzaAssicurazione_CheckedChanged(sender As Object, e As EventArgs) Handles AbilitaScadenzaAssicurazione.CheckedChanged
    ' A covering control hides the date picker while its filter is off. AggiornaGriglia reads the
    ' picker only when the box is checked.
    If AbilitaScadenzaAssicurazione.Checked = True Then
      CopriScadenzaAssicurazione.Visible = False
    Else
      CopriScadenzaAssicurazione.Visible = True
    End If
  End Sub

  Private Sub AbilitaScadenzaBollo_CheckedChanged(sender As Object, e As EventArgs) Handles AbilitaScadenzaBollo.CheckedChanged
    If AbilitaScadenzaBollo.Checked = True Then
      CopriScadenzaBollo.Visible = False
    Else
      CopriScadenzaBollo.Visible = True
    End If
  End Sub

  Private Sub AbilitaScadenzaRevisione_CheckedChanged(sender As Object, e As EventArgs) Handles AbilitaScadenzaRevisione.CheckedChanged
    If AbilitaScadenzaRevisione.Checked = True Then
      CopriScadenzaRevisione.Visible = False
    Else
      CopriScadenzaRevisione.Visible = True
    End If
  End Sub

  Private Sub CopriScadenzaAssicurazione_Click(sender As Object, e As EventArgs) Handles CopriScadenzaAssicurazione.Click
    ' Clicking the cover reapplies the same visibility rule, so the cover stays in place while the
    ' filter is unchecked.
    If AbilitaScadenzaAssicurazione.Checked = True Then
      CopriScadenzaAssicurazione.Visible = False
    Else
      CopriScadenzaAssicurazione.Visible = True
    End If
  End Sub

  Private Sub CopriScadenzaBollo_Click(sender As Object, e As EventArgs) Handles CopriScadenzaBollo.Click
    If AbilitaScadenzaBollo.Checked = True Then
      CopriScadenzaBollo.Visible = False
    Else
      CopriScadenzaBollo.Visible = True
    End If
  End Sub

  Private Sub CopriScadenzaRevisione_Click(sender As Object, e As EventArgs) Handles CopriScadenzaRevisione.Click
    If AbilitaScadenzaRevisione.Checked = True Then
      CopriScadenzaRevisione.Visible = False
    Else
      CopriScadenzaRevisione.Visible = True
    End If
  End Sub

  Private Sub AbilitaScadenzaAssicurazione_MouseUp(sender As Object, e As MouseEventArgs) Handles AbilitaScadenzaAssicurazione.MouseUp
    ' Toggling an expiry filter reloads the list on MouseUp, while the cover visibility follows
    ' CheckedChanged.
    AggiornaGriglia()
  End Sub

  Private Sub AbilitaScadenzaBollo_MouseUp(sender As Object, e As MouseEventArgs) Handles AbilitaScadenzaBollo.MouseUp
    AggiornaGriglia()
  End Sub

  Private Sub AbilitaScadenzaRevisione_MouseUp(sender As Object, e As MouseEventArgs) Handles AbilitaScadenzaRevisione.MouseUp
    AggiornaGriglia()
  End Sub

  Private Sub ScadenzaBollo_ValueChanged(sender As Object, e As EventArgs) Handles ScadenzaBollo.ValueChanged
    ' A date change reloads the list even when its filter is off. In that case the query text is
    ' unchanged and the same rows return.
    AggiornaGriglia()
  End Sub

  Private Sub ScadenzaRevisione_ValueChanged(sender As Object, e As EventArgs) Handles ScadenzaRevisione.ValueChanged
    AggiornaGriglia()
  End Sub

  Private Sub ScadenzaAssicurazione_ValueChanged(sender As Object, e As EventArgs) Handles ScadenzaAssicurazione.ValueChanged
    AggiornaGriglia()
  End Sub

End Class
