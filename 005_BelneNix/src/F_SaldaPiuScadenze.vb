''' <summary>
''' Settles several open due items of one customer, supplier or job with a single received amount.
''' On load it fills the pick lists, builds an eight-column grid and loads that party's open items
''' in date order. Every change to the amount, the order or the ticks reruns
''' AggiornaSimulazioneGrigliaScadenze, which writes "Totale" or "Parziale" in column 5 and the
''' amount to apply in column 6. AggiornaTastoSalda then gates the pay button, and
''' SaldaScadenze_Click replays each marked row through F_InserimentoScadenza. Every method
''' addresses cells by the column index that DimensionaGrigliaScadenze fixes, so that order must not
''' change.
''' </summary>
Public Class F_SaldaPiuScadenze

    ''' <summary>
    ''' Restores the saved window layout from ResizeForm.ini in the shared folder. "No" applies the
    ''' stored size and centres the form in the working area, for example height 1000 and form 600
    ''' gives Top = 500 - 300 = 200 with integer division. "Si" maximises the form, and any other
    ''' value or a missing file keeps the designer size.
    ''' </summary>
    Private Sub F_SaldaPiuScadenze_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If IO.File.Exists(g_CartellaCondivisa & "\ResizeForm.ini") Then
            If LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "No" Then
                Me.Width = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Width", "", False)
                Me.Height = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Height", "", False)
                Me.Top = My.Computer.Screen.WorkingArea.Height \ 2 - Me.Height \ 2
                Me.Left = My.Computer.Screen.WorkingArea.Width \ 2 - Me.Width \ 2
            Else
                If LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "Si" Then Me.WindowState = FormWindowState.Maximized
            End If
        End If
    End Sub

    Private Sub Chiudi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub

    Private Sub F_SaldaPiuScadenze_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Errors are ignored so that a failure while closing the preview or saving the size never
        ' stops the form from closing, and the second step still runs after the first fails.
        On Error Resume Next
        ChiudiForm(F_AnteprimaDiStampa)
        SalvaDimensioniDelForm(Me.Name, Me.Width, Me.Height, Me.WindowState)
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Order matters: the combos are filled first, and the columns must exist before
    ''' AggiornaGrigliaScadenze writes cells 0 to 7. No party is chosen yet at load, so the grid
    ''' starts empty.
    ''' </summary>
    Private Sub F_SaldaPiuScadenze_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)
        If g_IconaFormImposta = True Then Me.Icon = g_IconaForm
        Me.Text = "BelneNix" & "    -    " & "Pagamento scadenze Clienti / Fornitori / Commesse"
        GrigliaScadenze.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)

        CaricaComboRagioneSociale()
        CaricaMetodiDiPagamento()
        CaricaConti()

        DimensionaGrigliaScadenze()
        AggiornaGrigliaScadenze()

        ' Both mode options are removed from the tab order, so keyboard navigation moves between
        ' the data fields only.
        SaldaScadenzeInOrdine.TabStop = False
        SaldaScadenzeSelezionate.TabStop = False

    End Sub
    ''' <summary>
    ''' Fills the account combo from TabellaContiPrimaNota. A blank first entry lets the user leave
    ''' the account empty. If the query fails, the resumed errors leave the combo with only that
    ''' blank item.
    ''' </summary>
    Public Sub CaricaConti()
        On Error Resume Next
        Dim Comando As New MySql.Data.MySqlClient.MySqlCommand
        Conto.Text = ""
        Conto.Items.Clear()
        Conto.Items.Add("")
        g_Comando = "Select Conto FROM TabellaContiPrimaNota WHERE Indice > 0 ORDER BY Conto "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Dim DataR = Comando.ExecuteReader

        If DataR.HasRows Then
            Do While DataR.Read = True
                Conto.Items.Add(DataR.Item("Conto"))
            Loop
        End If
        DataR.Close()
        On Error GoTo 0

    End Sub
    Private Sub CodiceAnagrafica_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CodiceAnagrafica.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        ' Enter looks the code up only while no party is selected, which is the case when Val of
        ' the index is 0, and then moves focus to the name combo.
        If KeyAscii = 13 Then
            If Val(IndiceAnagrafica.Text) = 0 Then CaricaDatiAnagrafica("Codice")
            RagioneSociale.Focus()
        End If
        ' The Enter character is marked handled, so the text box does not process it any further.
        e.Handled = (Convert.ToInt32(e.KeyChar) = 13)
    End Sub

    ''' <summary>
    ''' IndiceAnagrafica is filled in the same order as RagioneSociale, so the selected position
    ''' maps a name to its key. A SelectedIndex of -1 makes the item lookup fail, and the resumed
    ''' error lets the load run with the previous index.
    ''' </summary>
    Private Sub RagioneSociale_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RagioneSociale.SelectedIndexChanged
        On Error Resume Next
        IndiceAnagrafica.Text = IndiceAnagrafica.Items.Item(RagioneSociale.SelectedIndex)
        CaricaDatiAnagrafica("Indice")
        AggiornaTastoSalda()
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Clears only the party fields. The grid is emptied by the caller's following
    ''' AggiornaGrigliaScadenze, because the index is now 0.
    ''' </summary>
    Public Sub PulisciCampiAnagrafica()
        IndiceAnagrafica.Text = ""
        CodiceAnagrafica.Text = ""
        RagioneSociale.Text = ""
        ImportoDaSaldare.Text = ""
        AggiornaTastoSalda()
    End Sub
    ''' <summary>
    ''' Rebuilds the name list and the key list in lockstep, so item i of IndiceAnagrafica is always
    ''' the key of item i of RagioneSociale. The text selection is saved and restored around Clear.
    ''' Each checked option appends its own rows, customers and suppliers sorted by name and jobs by
    ''' description with Indice &gt; 0.
    ''' </summary>
    Public Sub CaricaComboRagioneSociale()
        Dim SelectionStart As Long
        Dim SelectionLength As Long
        SelectionStart = RagioneSociale.SelectionStart
        SelectionLength = RagioneSociale.SelectionLength
        IndiceAnagrafica.Items.Clear()
        RagioneSociale.Items.Clear()
        RagioneSociale.SelectionStart = SelectionStart
        RagioneSociale.SelectionLength = SelectionLength
        If Clienti.Checked = True Then
            Dim Righe As DataRow() = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Cliente = 1", "RagioneSociale")
            If Righe.Count > 0 Then
                For Each Riga As DataRow In Righe
                    IndiceAnagrafica.Items.Add(Riga.Item("Indice"))
                    RagioneSociale.Items.Add(Riga.Item("RagioneSociale").ToString)
                Next
            End If
        End If
        If Fornitori.Checked = True Then
            Dim Righe As DataRow() = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Fornitore = 1", "RagioneSociale")
            If Righe.Count > 0 Then
                For Each Riga As DataRow In Righe
                    IndiceAnagrafica.Items.Add(Riga.Item("Indice"))
                    RagioneSociale.Items.Add(Riga.Item("RagioneSociale").ToString)
                Next
            End If
        End If
        If Commesse.Checked = True Then
            Dim Righe As DataRow() = DataSetGenericoDiAppoggio.Tables("TabellaCommesse").Select("Indice > 0", "Descrizione")
            If Righe.Count > 0 Then
                For Each Riga As DataRow In Righe
                    IndiceAnagrafica.Items.Add(Riga.Item("Indice"))
                    RagioneSociale.Items.Add(Riga.Item("Descrizione").ToString)
                Next
            End If
        End If
        AggiornaTastoSalda()
    End Sub
    ''' <summary>
    ''' Finds the party by key or by typed code, in TabellaAnagrafiche or in TabellaCommesse
    ''' depending on the Commesse option. The first match overwrites all three fields, and no match
    ''' leaves them as typed. The code lookup covers the whole table without filtering on the
    ''' Cliente or Fornitore flag. The grid is reloaded in every case.
    ''' </summary>
    Public Sub CaricaDatiAnagrafica(ByVal CaricaDa As String)
        If Commesse.Checked = False Then
            Select Case CaricaDa
                Case "Indice"
                    ' Val turns the text into a number for the filter, so empty text gives "Indice
                    ' = 0".
                    Dim Righe As DataRow() = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Indice = " & Val(IndiceAnagrafica.Text) & "")
                    If Righe.Count > 0 Then
                        For Each Riga As DataRow In Righe
                            IndiceAnagrafica.Text = Riga.Item("Indice")
                            CodiceAnagrafica.Text = Riga.Item("Codice").ToString
                            RagioneSociale.Text = Riga.Item("RagioneSociale").ToString
                            Exit For
                        Next
                    End If
                Case "Codice"
                    ' The typed code goes through ConvertiInStringa before it is quoted into the
                    ' DataTable filter expression.
                    Dim Righe As DataRow() = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Codice = '" & ConvertiInStringa(CodiceAnagrafica.Text) & "'")
                    If Righe.Count > 0 Then
                        For Each Riga As DataRow In Righe
                            IndiceAnagrafica.Text = Riga.Item("Indice")
                            CodiceAnagrafica.Text = Riga.Item("Codice").ToString
                            RagioneSociale.Text = Riga.Item("RagioneSociale").ToString
                            Exit For
                        Next
                    End If
            End Select
        Else
            Select Case CaricaDa
                Case "Indice"
                    ' For jobs the name shown comes from Descrizione instead of RagioneSociale.
                    Dim Righe As DataRow() = DataSetGenericoDiAppoggio.Tables("TabellaCommesse").Select("Indice = " & Val(IndiceAnagrafica.Text) & "")
                    If Righe.Count > 0 Then
                        For Each Riga As DataRow In Righe
                            IndiceAnagrafica.Text = Riga.Item("Indice")
                            CodiceAnagrafica.Text = Riga.Item("Codice").ToString
                            RagioneSociale.Text = Riga.Item("Descrizione").ToString
                            Exit For
                        Next
                    End If
                Case "Codice"
                    Dim Righe As DataRow() = DataSetGenericoDiAppoggio.Tables("TabellaCommesse").Select("Codice = '" & ConvertiInStringa(CodiceAnagrafica.Text) & "'")
                    If Righe.Count > 0 Then
                        For Each Riga As DataRow In Righe
                            IndiceAnagrafica.Text = Riga.Item("Indice")
                            CodiceAnagrafica.Text = Riga.Item("Codice").ToString
                            RagioneSociale.Text = Riga.Item("Descrizione").ToString
                            Exit For
                        Next
                    End If
            End Select
        End If
        ' Always reloads the open items, so a failed lookup with the index still 0 leaves the grid
        ' empty.
        AggiornaGrigliaScadenze()
    End Sub
    ''' <summary>
    ''' Sums the Residuo column (index 4) of every row. It reads FormattedValue, the text formatted
    ''' with g_FormatoValuta, and converts that text back with ConvertiInNumeroPerDB. For example,
    ''' residues of 100,00 and 50,50 give 150.5.
    ''' </summary>
    Public Function CalcolaImportoDaSaldare() As Double
        Dim Risultato As Double = 0
        Dim i As Integer
        Dim Supporto As Double = 0
        For i = 0 To GrigliaScadenze.RowCount - 1
            Supporto = Supporto + ConvertiInNumeroPerDB(GrigliaScadenze.Rows(i).Cells(4).FormattedValue)
        Next
        Risultato = Supporto
        Return Risultato
    End Function
    ''' <summary>
    ''' Reruns the simulation first so the row marks match the current inputs, then applies the
    ''' rules in order. The button is disabled when no party is chosen, when the received amount is
    ''' 0 or less, or when it exceeds the total due. In selected mode it is also disabled when the
    ''' ticked total is below the received amount.
    ''' </summary>
    Public Sub AggiornaTastoSalda()
        AggiornaSimulazioneGrigliaScadenze()
        If Val(IndiceAnagrafica.Text) = 0 Then
            SaldaScadenze.Enabled = False
        Else
            If (ConvertiInNumero(ImportoRicevuto.Text) <= 0) Then
                SaldaScadenze.Enabled = False
            Else
                If (ConvertiInNumero(ImportoRicevuto.Text) > ConvertiInNumero(ImportoDaSaldare.Text)) Then
                    SaldaScadenze.Enabled = False
                Else
                    If SaldaScadenzeSelezionate.Checked = True Then
                        ' For example, with 300 due and 120 received, a ticked total of 100
                        ' disables the button and a ticked total of 150 enables it.
                        ' LabelImportoSelezionato must already hold the current ticked total when
                        ' this runs.
                        If ConvertiInNumero(LabelImportoSelezionato.Text) < ConvertiInNumero(ImportoRicevuto.Text) Then
                            SaldaScadenze.Enabled = False
                            Exit Sub
                        End If
                    End If
                    SaldaScadenze.Enabled = True

                End If
            End If
        End If

    End Sub
    Private Sub ResetCampiAnagrafica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetCampiAnagrafica.Click
        PulisciCampiAnagrafica()
        AggiornaGrigliaScadenze()
    End Sub
    Private Sub ImportoRicevuto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ImportoRicevuto.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        ' A dot typed in the amount becomes a comma, the decimal separator the amount fields use.
        If KeyAscii = 46 Then e.KeyChar = ","c 'Se preme il punto lo cambio in virgola
        If KeyAscii = 13 Then e.Handled = True
        ' Only Enter is swallowed, and every other key passes through to the text box.
        e.Handled = (Convert.ToInt32(e.KeyChar) = 13)
    End Sub

    ''' <summary>
    ''' Recomputes on every key release so the marks follow the typing. The ticked total is shown
    ''' only while the tick column is visible, meaning selected mode.
    ''' </summary>
    Private Sub ImportoRicevuto_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ImportoRicevuto.KeyUp
        AggiornaSimulazioneGrigliaScadenze()
        If GrigliaScadenze.Columns(7).Visible = True Then
            LabelImportoSelezionato.Text = FormatNumber(CalcolaImportoSelezionato(), g_DecimaliValuta)
        Else
            LabelImportoSelezionato.Text = ""
        End If
        AggiornaTastoSalda()
    End Sub
    ''' <summary>
    ''' Sums the residue of the rows whose tick cell holds 1. Code sets the ticks only to 0 or 1.
    ''' </summary>
    Public Function CalcolaImportoSelezionato() As Double
        Dim Risultato As Double = 0
        Dim i As Integer
        Dim Supporto As Double = 0
        For i = 0 To GrigliaScadenze.RowCount - 1
            If GrigliaScadenze.Rows(i).Cells(7).Value = 1 Then
                Supporto = Supporto + ConvertiInNumeroPerDB(GrigliaScadenze.Rows(i).Cells(4).FormattedValue)
            End If
        Next
        Risultato = Supporto
        Return Risultato
    End Function
    ''' <summary>
    ''' Sets every tick back to 0 without touching colours or marks.
    ''' </summary>
    Public Sub PulisciSelezioniGriglia()
        Dim i As Integer
        For i = 0 To GrigliaScadenze.RowCount - 1
            GrigliaScadenze.Rows(i).Cells(7).Value = 0
        Next
    End Sub
    Private Sub GrigliaScadenze_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GrigliaScadenze.MouseUp
        ' The selection is cleared continually so that no selection highlight covers the colours
        ' set by the simulation.
        GrigliaScadenze.ClearSelection()
    End Sub
    Private Sub GrigliaScadenze_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrigliaScadenze.SelectionChanged
        GrigliaScadenze.ClearSelection()
    End Sub
    ''' <summary>
    ''' CurrentCellAddress.X is the clicked column index. A click on column 7 flips the tick between
    ''' 0 and 1 in code, and then the simulation, the ticked total and the button are refreshed.
    ''' </summary>
    Private Sub GrigliaScadenze_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrigliaScadenze.Click
        If GrigliaScadenze.CurrentCellAddress.X = 7 Then
            If GrigliaScadenze.Rows(GrigliaScadenze.CurrentRow.Index).Cells(7).Value = 1 Then
                GrigliaScadenze.Rows(GrigliaScadenze.CurrentRow.Index).Cells(7).Value = 0
            Else
                GrigliaScadenze.Rows(GrigliaScadenze.CurrentRow.Index).Cells(7).Value = 1
            End If
        End If
        AggiornaSimulazioneGrigliaScadenze()
        If GrigliaScadenze.Columns(7).Visible = True Then
            LabelImportoSelezionato.Text = FormatNumber(CalcolaImportoSelezionato(), g_DecimaliValuta)
        Else
            LabelImportoSelezionato.Text = ""
        End If
        AggiornaTastoSalda()
        GrigliaScadenze.ClearSelection()
    End Sub
    Private Sub GrigliaScadenze_CellMouseLeave(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GrigliaScadenze.CellMouseLeave
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub GrigliaScadenze_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GrigliaScadenze.CellMouseMove
        ' A hand cursor over the tick column shows that it responds to clicks.
        If e.ColumnIndex = 7 Then
            Me.Cursor = Cursors.Hand
        Else
            Me.Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the columns from scratch, with the grid hidden while it does so. The Insert order,
    ''' not the variable names, sets the indices used everywhere else: 0 hidden key, 1 date, 2
    ''' description, 3 original amount, 4 residue, 5 mark, 6 amount to apply, 7 tick. It is rerun on
    ''' each mode switch, because the tick column and the description width depend on the mode.
    ''' </summary>
    Public Sub DimensionaGrigliaScadenze()
        GrigliaScadenze.Visible = False
        GrigliaScadenze.DataSource = Nothing
        GrigliaScadenze.RowCount = 1
        GrigliaScadenze.CurrentCell = Nothing
        GrigliaScadenze.ColumnCount = 0
        GrigliaScadenze.Refresh()

        Dim ColonnaPrimaNota0 As New DataGridViewTextBoxColumn
        ColonnaPrimaNota0.HeaderText = "IndiceScadenza"
        ColonnaPrimaNota0.Width = 100

        Dim ColonnaPrimaNota1 As New DataGridViewTextBoxColumn
        ColonnaPrimaNota1.HeaderText = "Data"
        ColonnaPrimaNota1.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ColonnaPrimaNota1.Width = 100

        Dim ColonnaPrimaNota2 As New DataGridViewTextBoxColumn
        ColonnaPrimaNota2.HeaderText = "Descrizione"
        ' The description is 30 narrower in selected mode, which is exactly the width of the tick
        ' column.
        If SaldaScadenzeSelezionate.Checked Then
            ColonnaPrimaNota2.Width = 400
        Else
            ColonnaPrimaNota2.Width = 430
        End If
        ColonnaPrimaNota2.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        Dim ColonnaPrimaNota6 As New DataGridViewTextBoxColumn
        ColonnaPrimaNota6.HeaderText = "Importo"
        ColonnaPrimaNota6.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColonnaPrimaNota6.DefaultCellStyle.Format = g_FormatoValuta
        ColonnaPrimaNota6.Width = 110

        Dim ColonnaPrimaNota7 As New DataGridViewTextBoxColumn
        ColonnaPrimaNota7.HeaderText = "Residuo"
        ColonnaPrimaNota7.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColonnaPrimaNota7.DefaultCellStyle.Format = g_FormatoValuta
        ColonnaPrimaNota7.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        ColonnaPrimaNota7.Width = 110

        Dim ColonnaPrimaNota3 As New DataGridViewTextBoxColumn
        ColonnaPrimaNota3.HeaderText = ""
        ColonnaPrimaNota3.Width = 120

        Dim ColonnaPrimaNota4 As New DataGridViewTextBoxColumn
        ColonnaPrimaNota4.HeaderText = ""
        ColonnaPrimaNota4.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        ColonnaPrimaNota4.DefaultCellStyle.ForeColor = Color.DimGray
        ColonnaPrimaNota4.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColonnaPrimaNota4.Width = 110

        Dim ColonnaCassa3 As New DataGridViewCheckBoxColumn
        ColonnaCassa3.HeaderText = " "
        ColonnaCassa3.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ColonnaCassa3.Width = 30
        GrigliaScadenze.Columns.Insert(0, ColonnaPrimaNota0)
        GrigliaScadenze.Columns.Insert(1, ColonnaPrimaNota1)
        GrigliaScadenze.Columns.Insert(2, ColonnaPrimaNota2)
        GrigliaScadenze.Columns.Insert(3, ColonnaPrimaNota6)
        GrigliaScadenze.Columns.Insert(4, ColonnaPrimaNota7)
        GrigliaScadenze.Columns.Insert(5, ColonnaPrimaNota3)
        GrigliaScadenze.Columns.Insert(6, ColonnaPrimaNota4)
        GrigliaScadenze.Columns.Insert(7, ColonnaCassa3)

        GrigliaScadenze.Columns(0).Visible = False
        ' The visibility of column 7 doubles as the mode test in the click and key handlers.
        If SaldaScadenzeSelezionate.Checked Then
            GrigliaScadenze.Columns(7).Visible = True
        Else
            GrigliaScadenze.Columns(7).Visible = False
        End If

        ' Sorting is disabled because the simulation walks rows by position. A user sort would
        ' change which items get paid first.
        For i As Integer = 0 To GrigliaScadenze.ColumnCount - 1
            GrigliaScadenze.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        GrigliaScadenze.Visible = True

    End Sub
    ''' <summary>
    ''' Empties the grid, then loads the open items (Aperta = 1) of the chosen party ordered by date
    ''' ascending. Customers need Avere to be non-null, suppliers need Dare to be non-null, and jobs
    ''' are filtered on IndiceCommessa only. When no party is chosen the grid stays empty and
    ''' ImportoDaSaldare is left unchanged.
    ''' </summary>
    Public Sub AggiornaGrigliaScadenze()
        Dim Comando As New MySql.Data.MySqlClient.MySqlCommand
        Dim RecordSet As MySql.Data.MySqlClient.MySqlDataReader
        GrigliaScadenze.RowCount = 0
        GrigliaScadenze.ClearSelection()

        Dim SQLScadenze As String = ""
        If Val(IndiceAnagrafica.Text) = 0 Then
            'Non aggiorno la griglia
        Else
            ' Val yields a number, so only a numeric value is concatenated into the SQL text. If
            ' more than one option were checked, the last assignment would win.
            If Clienti.Checked = True Then SQLScadenze = "Select * FROM TabellaScadenze where IndiceAnagrafica = " & Val(IndiceAnagrafica.Text) & " and Aperta = 1 and TabellaScadenze.Avere IS NOT NULL Order by Data "
            If Fornitori.Checked = True Then SQLScadenze = "Select * FROM TabellaScadenze where IndiceAnagrafica = " & Val(IndiceAnagrafica.Text) & " and Aperta = 1 and TabellaScadenze.Dare IS NOT NULL Order by Data "
            If Commesse.Checked = True Then SQLScadenze = "Select * FROM TabellaScadenze Where Aperta = 1 and IndiceCommessa = " & Val(IndiceAnagrafica.Text) & " Order by Data "
            Comando.CommandText = SQLScadenze
            Comando.Connection = ConnessioneDB
            RecordSet = Comando.ExecuteReader
            If RecordSet.HasRows Then
                Do While RecordSet.Read = True
                    GrigliaScadenze.Rows.Add()
                    GrigliaScadenze.Rows(GrigliaScadenze.RowCount - 1).Cells(0).Value = RecordSet.Item("Indice")
                    GrigliaScadenze.Rows(GrigliaScadenze.RowCount - 1).Cells(1).Value = FormatDateTime(RecordSet.Item("Data"), DateFormat.ShortDate)
                    ' Customers and jobs show the internal document reference, and suppliers show
                    ' the supplier's own reference. Descrizione255 is appended after "  -  " only
                    ' when it is not empty.
                    If Clienti.Checked = True Or Commesse.Checked = True Then
                        If RecordSet.Item("Descrizione255") <> "" Then
                            GrigliaScadenze.Rows(GrigliaScadenze.RowCount - 1).Cells(2).Value = RecordSet.Item("RiferimentoDocumentoInterno") & "  -  " & RecordSet.Item("Descrizione255")
                        Else
                            GrigliaScadenze.Rows(GrigliaScadenze.RowCount - 1).Cells(2).Value = RecordSet.Item("RiferimentoDocumentoInterno")
                        End If
                    Else
                        If RecordSet.Item("Descrizione255") <> "" Then
                            GrigliaScadenze.Rows(GrigliaScadenze.RowCount - 1).Cells(2).Value = RecordSet.Item("RiferimentoDocumentoFornitore") & "  -  " & RecordSet.Item("Descrizione255")
                        Else
                            GrigliaScadenze.Rows(GrigliaScadenze.RowCount - 1).Cells(2).Value = RecordSet.Item("RiferimentoDocumentoFornitore")
                        End If

                    End If
                    ' The original amount is Avere for customers and Dare for both suppliers and
                    ' jobs.
                    If Clienti.Checked = True Then
                        GrigliaScadenze.Rows(GrigliaScadenze.RowCount - 1).Cells(3).Value = RecordSet.Item("Avere")
                    Else
                        GrigliaScadenze.Rows(GrigliaScadenze.RowCount - 1).Cells(3).Value = RecordSet.Item("Dare")
                    End If
                    GrigliaScadenze.Rows(GrigliaScadenze.RowCount - 1).Cells(4).Value = RecordSet.Item("ResiduoDaPagare")
                    GrigliaScadenze.Rows(GrigliaScadenze.RowCount - 1).Cells(5).Value = ""
                    GrigliaScadenze.Rows(GrigliaScadenze.RowCount - 1).Cells(6).Value = ""
                    ' New rows start unmarked and unticked. A reload therefore discards any
                    ' earlier ticks.
                    GrigliaScadenze.Rows(GrigliaScadenze.RowCount - 1).Cells(7).Value = 0
                Loop
            Else
                GrigliaScadenze.RowCount = 0
                GrigliaScadenze.ClearSelection()
            End If
            RecordSet.Close()

            ' A total of zero is blanked so that the field's placeholder label shows again through
            ' its TextChanged handler.
            ImportoDaSaldare.Text = FormatNumber(CalcolaImportoDaSaldare(), g_DecimaliValuta)
            If ImportoDaSaldare.Text = FormatNumber(0, g_DecimaliValuta) Then
                ImportoDaSaldare.Text = ""
            End If
        End If
    End Sub
    ''' <summary>
    ''' Switching mode rebuilds the columns and reloads the rows, which resets the marks and ticks.
    ''' The grid accepts clicks only in selected mode, where ticking is needed.
    ''' </summary>
    Private Sub SaldaScadenzeInOrdine_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SaldaScadenzeInOrdine.MouseUp
        DimensionaGrigliaScadenze()
        AggiornaGrigliaScadenze()
        If SaldaScadenzeSelezionate.Checked Then
            GrigliaScadenze.Enabled = True

        Else
            GrigliaScadenze.Enabled = False
        End If
        LabelImportoSelezionato.Text = ""
        AggiornaTastoSalda()
    End Sub
    Private Sub SaldaScadenzeSelezionate_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SaldaScadenzeSelezionate.MouseUp
        DimensionaGrigliaScadenze()
        AggiornaGrigliaScadenze()
        If SaldaScadenzeSelezionate.Checked Then
            GrigliaScadenze.Enabled = True
        Else
            GrigliaScadenze.Enabled = False
        End If
        LabelImportoSelezionato.Text = ""
        ' The rows were just reloaded with ticks at 0, and this call clears them again before the
        ' button is re-evaluated.
        PulisciSelezioniGriglia()
        AggiornaTastoSalda()
    End Sub
    ''' <summary>
    ''' Clears colours and columns 5 and 6, then spreads the received amount over the rows, from the
    ''' top or from the bottom when OrdineDecrescente is checked. Each row fully covered is marked
    ''' "Totale" with its residue. The first row that overflows is marked "Parziale" with what is
    ''' left, and the walk stops there. An amount of 0 leaves everything cleared.
    ''' </summary>
    Public Sub AggiornaSimulazioneGrigliaScadenze()
        Dim i As Integer
        Dim Importo As Double = ConvertiInNumero(ImportoRicevuto.Text)
        Dim Supporto As Double = 0
        Dim TotaleSupporto As Double = 0
        Dim Riga_Sort As Integer
        For i = 0 To GrigliaScadenze.RowCount - 1
            GrigliaScadenze.Rows(i).DefaultCellStyle.BackColor = Color.White
            GrigliaScadenze.Rows(i).Cells(5).Value = ""
            GrigliaScadenze.Rows(i).Cells(6).Value = ""
        Next
        If Importo = 0 Then Exit Sub
        For i = 0 To GrigliaScadenze.RowCount - 1
            ' The reversed index walks the latest-dated rows first, because the query returns rows
            ' in ascending date order.
            If OrdineDecrescente.Checked = False Then
                Riga_Sort = i
            Else
                Riga_Sort = GrigliaScadenze.RowCount - 1 - i
            End If
            If SaldaScadenzeSelezionate.Checked = False Then
                Supporto = Supporto + ConvertiInNumeroPerDB(GrigliaScadenze.Rows(Riga_Sort).Cells(4).FormattedValue)
                ' FormatNumber rounds the running sum to the currency decimals before the
                ' comparison, so accumulated binary fractions still match an exact amount. For
                ' example, residues 100, 200, 300 and 250 received give row 1 Totale 100 and row 2
                ' Parziale 150. With 300 received, row 2 is Totale and the walk stops.
                If FormatNumber(Supporto, g_DecimaliValuta) <= Importo Then
                    GrigliaScadenze.Rows(Riga_Sort).DefaultCellStyle.BackColor = ImportoRicevuto.BackColor
                    GrigliaScadenze.Rows(Riga_Sort).Cells(5).Value = "Totale"
                    ' Passing -1 as the decimals makes FormatNumber use the regional default
                    ' number of decimals.
                    GrigliaScadenze.Rows(Riga_Sort).Cells(6).Value = FormatNumber(ConvertiInNumeroPerDB(GrigliaScadenze.Rows(Riga_Sort).Cells(4).FormattedValue), -1)
                    TotaleSupporto = TotaleSupporto + ConvertiInNumeroPerDB(GrigliaScadenze.Rows(Riga_Sort).Cells(4).FormattedValue)
                    If FormatNumber(Supporto, g_DecimaliValuta) = Importo Then Exit For
                Else
                    GrigliaScadenze.Rows(Riga_Sort).DefaultCellStyle.BackColor = Color.LightYellow
                    GrigliaScadenze.Rows(Riga_Sort).Cells(5).Value = "Parziale"
                    ' The partial amount is the received amount minus the residues already fully
                    ' covered. In the example above that is 250 - 100 = 150.
                    GrigliaScadenze.Rows(Riga_Sort).Cells(6).Value = FormatNumber((Importo - TotaleSupporto), g_DecimaliValuta)
                    Exit For
                End If
            Else
                ' In selected mode only ticked rows take part, in the same running-sum way, and
                ' unticked rows are reset.
                If GrigliaScadenze.Rows(Riga_Sort).Cells(7).Value = 1 Then
                    Supporto = Supporto + ConvertiInNumeroPerDB(GrigliaScadenze.Rows(Riga_Sort).Cells(4).FormattedValue)
                    If FormatNumber(Supporto, g_DecimaliValuta) <= Importo Then
                        GrigliaScadenze.Rows(Riga_Sort).DefaultCellStyle.BackColor = ImportoRicevuto.BackColor
                        GrigliaScadenze.Rows(Riga_Sort).Cells(5).Value = "Totale"
                        GrigliaScadenze.Rows(Riga_Sort).Cells(6).Value = FormatNumber(ConvertiInNumeroPerDB(GrigliaScadenze.Rows(Riga_Sort).Cells(4).FormattedValue), -1)
                        TotaleSupporto = TotaleSupporto + ConvertiInNumeroPerDB(GrigliaScadenze.Rows(Riga_Sort).Cells(4).FormattedValue)
                        If FormatNumber(Supporto, g_DecimaliValuta) = Importo Then Exit For
                    Else
                        GrigliaScadenze.Rows(Riga_Sort).DefaultCellStyle.BackColor = Color.LightYellow
                        GrigliaScadenze.Rows(Riga_Sort).Cells(5).Value = "Parziale"
                        GrigliaScadenze.Rows(Riga_Sort).Cells(6).Value = FormatNumber((Importo - TotaleSupporto), g_DecimaliValuta)
                        Exit For
                    End If
                Else
                    GrigliaScadenze.Rows(Riga_Sort).DefaultCellStyle.BackColor = Color.White
                    GrigliaScadenze.Rows(Riga_Sort).Cells(5).Value = ""
                    GrigliaScadenze.Rows(Riga_Sort).Cells(6).Value = ""
                    GrigliaScadenze.Rows(Riga_Sort).Cells(7).Value = 0
                End If
            End If
        Next
        ' In ordered mode, a rounded sum still below the received amount after the loop means the
        ' amount exceeds all residues. Every row then turns red with its marks removed, so nothing
        ' would be paid. A "Parziale" exit cannot reach here, because there the sum is already
        ' above the amount.
        If FormatNumber(Supporto, g_DecimaliValuta) < Importo And SaldaScadenzeSelezionate.Checked = False Then
            For i = 0 To GrigliaScadenze.RowCount - 1
                GrigliaScadenze.Rows(i).DefaultCellStyle.BackColor = Color.Red
                GrigliaScadenze.Rows(i).Cells(5).Value = ""
                GrigliaScadenze.Rows(i).Cells(6).Value = ""
            Next
        End If
        ' Ticked rows that the amount did not reach stay white and are unticked here. For example,
        ' with ticks on 100, 200 and 300 and 150 received, the third tick is removed.
        If SaldaScadenzeSelezionate.Checked = True Then
            For i = 0 To GrigliaScadenze.RowCount - 1
                If GrigliaScadenze.Rows(i).DefaultCellStyle.BackColor = Color.White Then
                    GrigliaScadenze.Rows(i).Cells(5).Value = ""
                    GrigliaScadenze.Rows(i).Cells(6).Value = ""
                    GrigliaScadenze.Rows(i).Cells(7).Value = 0
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Only the simulation and the button are rerun. The rows are not reloaded, so the ticks
    ''' survive a change of order.
    ''' </summary>
    Private Sub OrdineDecrescente_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles OrdineDecrescente.MouseUp
        AggiornaSimulazioneGrigliaScadenze()
        AggiornaTastoSalda()
    End Sub
    Private Sub SaldaScadenze_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaldaScadenze.Click
        ' The read-only licence type may view the simulation but not save payments.
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If MsgBox("Pagare le scadenze evidenziate?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then Exit Sub
        Dim DataPagamento As String = InputBox("Indicare la data di saldo:", "Data saldo", FormatDateTime(Now().Date, DateFormat.ShortDate).ToString)
        ' An invalid date stops the whole operation before any row is touched.
        If IsDateCris(DataPagamento) = False Then
            MsgBox("Data errata!", MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical)
        Else
            Cursor = Cursors.WaitCursor
            For i As Integer = 0 To GrigliaScadenze.RowCount - 1
                ' Only rows with a mark in column 5 are paid. Red or unreached rows have that cell
                ' empty and are skipped.
                If GrigliaScadenze.Rows(i).Cells(5).FormattedValue <> "" Then
                    ' F_InserimentoScadenza is closed before each row and shown again, minimised,
                    ' after g_IndiceScadenza is set to that row's key, so every row goes through a
                    ' fresh Show of that form.
                    ChiudiForm(F_InserimentoScadenza)
                    g_IndiceScadenza = Val(GrigliaScadenze.Rows(i).Cells(0).FormattedValue)
                    F_InserimentoScadenza.WindowState = FormWindowState.Minimized
                    F_InserimentoScadenza.Show()
                    Select Case GrigliaScadenze.Rows(i).Cells(5).FormattedValue
                        Case "Totale"
                            ' A fully covered item is flagged as settled with the chosen date,
                            ' method and account, its totals are recalculated, and its insert
                            ' handler is called with placeholder arguments to save it.
                            F_InserimentoScadenza.Saldata.Checked = True
                            F_InserimentoScadenza.DataSaldo.Text = DataPagamento
                            F_InserimentoScadenza.CodiceMetodoSaldo.Text = Trim(CodiceMetodoDiPagamento.Text)
                            F_InserimentoScadenza.MetodoSaldo.Text = Trim(MetodoDiPagamento.Text)
                            F_InserimentoScadenza.ContoSaldo.Text = Conto.Text
                            F_InserimentoScadenza.AggiornaResiduoETotalePagato()
                            F_InserimentoScadenza.Inserisci_Click("", AcceptButton)
                        Case "Parziale"
                            ' A partial item gets an "Acconto" payment for the column 6 amount.
                            ' The payment is inserted before the residue is recalculated and the
                            ' item is saved, so the save includes the new payment.
                            F_InserimentoScadenza.DataPagamento.Text = DataPagamento
                            F_InserimentoScadenza.DescrizionePagamento.Text = "Acconto"
                            F_InserimentoScadenza.CodicePagamentoScadenza.Text = Trim(CodiceMetodoDiPagamento.Text)
                            F_InserimentoScadenza.MetodoDiPagamento.Text = Trim(MetodoDiPagamento.Text)
                            F_InserimentoScadenza.ContoPagamento.Text = Conto.Text
                            F_InserimentoScadenza.ImportoPagamento.Text = FormatNumber(ConvertiInNumeroPerDB(GrigliaScadenze.Rows(i).Cells(6).FormattedValue), -1)
                            F_InserimentoScadenza.InserisciPagamento_Click("", AcceptButton)
                            F_InserimentoScadenza.AggiornaResiduoETotalePagato()
                            F_InserimentoScadenza.Inserisci_Click("", AcceptButton)
                    End Select
                End If
            Next

            ' Clearing the amount and reloading the rows leaves the grid unmarked and the button
            ' disabled until a new amount is entered.
            ImportoRicevuto.Text = ""
            AggiornaGrigliaScadenze()
            AggiornaSimulazioneGrigliaScadenze()
            AggiornaTastoSalda()
            ' These flags tell other forms to refresh when they are next activated. The job flag
            ' is set only while F_Commessa is visible.
            If F_Commessa.Visible = True Then g_ModificataScadenzaCommessa = True
            F_PrimoAvvio.AggiornaSituazioneDashboardInActivated = True
            F_PrimoAvvio.AggiornaSituazioneScadenzeInActivated = True
            Cursor = Cursors.Default
            g_AggiornaF_ScadenzarioInActivated = True
            MsgBox("Pagamento effettuato!", MsgBoxStyle.Information)
        End If

    End Sub
    ''' <summary>
    ''' Lists only the payment methods with a single instalment and zero months to the first one,
    ''' sorted by Codice, after a blank first entry that allows no method.
    ''' </summary>
    Public Sub CaricaMetodiDiPagamento()
        MetodoDiPagamento.Text = ""
        MetodoDiPagamento.Items.Clear()
        CodiceMetodoDiPagamento.Text = ""
        MetodoDiPagamento.Items.Add("")
        Dim Righe As DataRow() = DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Select("NumeroRate = 1 and MesiPrimaRata = 0", "Codice")
        If Righe.Count > 0 Then
            For Each Riga As DataRow In Righe
                MetodoDiPagamento.Items.Add(Riga.Item("Descrizione"))
            Next
        End If
    End Sub

    Private Sub Clienti_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Clienti.MouseUp
        ' Changing the party type clears the fields and empties the grid through the reset
        ' handler, which is called directly with placeholder arguments, then reloads the name list
        ' for the new type.
        ResetCampiAnagrafica_Click("", AcceptButton)
        ImportoDaSaldare.Text = ""
        CaricaComboRagioneSociale()
        RagioneSociale.Focus()
    End Sub
    Private Sub Fornitori_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Fornitori.MouseUp
        ResetCampiAnagrafica_Click("", AcceptButton)
        ImportoDaSaldare.Text = ""
        CaricaComboRagioneSociale()
        RagioneSociale.Focus()
    End Sub
    Private Sub Commesse_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Commesse.MouseUp
        ResetCampiAnagrafica_Click("", AcceptButton)
        ImportoDaSaldare.Text = ""
        CaricaComboRagioneSociale()
        RagioneSociale.Focus()
    End Sub
    Private Sub Clienti_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Clienti.CheckedChanged
        ' The placeholder text of the name field reads as a description when jobs are selected.
        If Commesse.Checked = False Then
            LabelRagioneSociale.Text = "Ragione Sociale ..."
        Else
            LabelRagioneSociale.Text = "Descrizione ..."
        End If
    End Sub
    Private Sub Fornitori_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Fornitori.CheckedChanged
        If Commesse.Checked = False Then
            LabelRagioneSociale.Text = "Ragione Sociale:"
        Else
            LabelRagioneSociale.Text = "Descrizione:"
        End If
    End Sub
    Private Sub Commesse_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Commesse.CheckedChanged
        If Commesse.Checked = False Then
            LabelRagioneSociale.Text = "Ragione Sociale:"
        Else
            LabelRagioneSociale.Text = "Descrizione:"
        End If
    End Sub
    ''' <summary>
    ''' The label acts as a placeholder over the empty field. Clicking it hides it and moves focus
    ''' into the field, and the GotFocus, LostFocus and TextChanged handlers below keep it visible
    ''' only while the field is empty and unfocused.
    ''' </summary>
    Private Sub LabelCodice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCodice.Click
        LabelCodice.Visible = False
        CodiceAnagrafica.Focus()
    End Sub
    Private Sub CodiceAnagrafica_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceAnagrafica.GotFocus
        LabelCodice.Visible = False
        If CodiceAnagrafica.Text <> "" Then CodiceAnagrafica.SelectAll()
    End Sub
    Private Sub CodiceAnagrafica_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceAnagrafica.LostFocus
        If CodiceAnagrafica.Text = "" Then
            LabelCodice.Visible = True
        Else
            LabelCodice.Visible = False
        End If
        ' Leaving the code field triggers the same lookup as Enter, but only while no party is
        ' selected.
        If Val(IndiceAnagrafica.Text) = 0 Then CaricaDatiAnagrafica("Codice")
    End Sub
    Private Sub CodiceAnagrafica_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CodiceAnagrafica.TextChanged
        If CodiceAnagrafica.Text = "" And CodiceAnagrafica.Focused = False Then
            LabelCodice.Visible = True
        Else
            LabelCodice.Visible = False
        End If
    End Sub
    Private Sub LabelRagioneSociale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelRagioneSociale.Click
        LabelRagioneSociale.Visible = False
        RagioneSociale.Focus()
    End Sub
    Private Sub RagioneSociale_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles RagioneSociale.GotFocus
        LabelRagioneSociale.Visible = False
        If RagioneSociale.Text <> "" Then RagioneSociale.SelectAll()
    End Sub
    Private Sub RagioneSociale_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles RagioneSociale.LostFocus
        If RagioneSociale.Text = "" Then
            LabelRagioneSociale.Visible = True
        Else
            LabelRagioneSociale.Visible = False
        End If
    End Sub
    Private Sub RagioneSociale_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RagioneSociale.TextChanged
        If RagioneSociale.Text = "" And RagioneSociale.Focused = False Then
            LabelRagioneSociale.Visible = True
        Else
            LabelRagioneSociale.Visible = False
        End If
    End Sub
    Private Sub ImportoDaSaldare_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImportoDaSaldare.GotFocus
        LabelImportoDaSaldare.Visible = False
    End Sub
    Private Sub ImportoDaSaldare_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImportoDaSaldare.LostFocus
        If ImportoDaSaldare.Text = "" Then
            LabelImportoDaSaldare.Visible = True
        Else
            LabelImportoDaSaldare.Visible = False
        End If
    End Sub
    Private Sub ImportoDaSaldare_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportoDaSaldare.TextChanged
        If ImportoDaSaldare.Text = "" And ImportoDaSaldare.Focused = False Then
            LabelImportoDaSaldare.Visible = True
        Else
            LabelImportoDaSaldare.Visible = False
        End If
    End Sub
    Private Sub LabelImportoRicevuto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelImportoRicevuto.Click
        LabelImportoRicevuto.Visible = False
        ImportoRicevuto.Focus()
    End Sub
    Private Sub ImportoRicevuto_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImportoRicevuto.GotFocus
        LabelImportoRicevuto.Visible = False
        If ImportoRicevuto.Text <> "" Then ImportoRicevuto.SelectAll()
    End Sub
    Private Sub ImportoRicevuto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImportoRicevuto.LostFocus
        ' On leaving the field a positive amount is rewritten with the currency decimals, for
        ' example "12,5" becomes "12,50" with two decimals. Zero, negative or unreadable input is
        ' blanked, which shows the placeholder again.
        If ConvertiInNumero(ImportoRicevuto.Text) > 0 Then
            ImportoRicevuto.Text = FormatNumber(ConvertiInNumero(ImportoRicevuto.Text), g_DecimaliValuta)
        Else
            ImportoRicevuto.Text = ""
        End If
        If ImportoRicevuto.Text = "" Then
            LabelImportoRicevuto.Visible = True
        Else
            LabelImportoRicevuto.Visible = False
        End If
    End Sub
    Private Sub ImportoRicevuto_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportoRicevuto.TextChanged
        If ImportoRicevuto.Text = "" And ImportoRicevuto.Focused = False Then
            LabelImportoRicevuto.Visible = True
        Else
            LabelImportoRicevuto.Visible = False
        End If
    End Sub
    Private Sub MetodoDiPagamento_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MetodoDiPagamento.KeyUp
        ' When EsistenzaDescrizioneMetodoDiPagamento returns False for the typed text, the code is
        ' cleared so that a code from an earlier selection is not kept with free text.
        If EsistenzaDescrizioneMetodoDiPagamento(MetodoDiPagamento.Text) = False Then CodiceMetodoDiPagamento.Text = ""
    End Sub
    Private Sub MetodoDiPagamento_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MetodoDiPagamento.SelectedIndexChanged
        CaricaCodiceMetodoDiPagamento()
    End Sub
    ''' <summary>
    ''' Matches the description case-insensitively against every row of TabellaPagamenti, including
    ''' methods the combo filter left out. The first match sets the method code and fills the
    ''' account from TrovaDatiPagamentoDaCodice. No match leaves the code empty and the account
    ''' unchanged.
    ''' </summary>
    Public Sub CaricaCodiceMetodoDiPagamento()
        CodiceMetodoDiPagamento.Text = ""
        For i As Integer = 0 To DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows.Count - 1
            If UCase(DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(i)("Descrizione").ToString) = UCase(ConvertiInStringa(MetodoDiPagamento.Text)) Then
                CodiceMetodoDiPagamento.Text = DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(i)("Codice").ToString
                Conto.Text = TrovaDatiPagamentoDaCodice(DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(i)("Codice").ToString, "Conto")
                Exit For
            End If
        Next
    End Sub
End Class
