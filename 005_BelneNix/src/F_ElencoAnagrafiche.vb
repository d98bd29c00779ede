' Shows every record of TabellaAnagrafiche in a grid whose columns are driven by a second grid of
' search fields. Through that second grid the user filters, reorders, hides and resizes the
' columns, and from the main grid opens or deletes a record. Load lays out the field grid, fills
' it from TabellaVariabiliKEY or from built-in defaults, then AggiornaGrigliaNEW reads the table
' into a DataTable with one column per field row. CercaInGriglia then applies a DataView row
' filter built from the type, the status and the typed search text. Field order, visibility,
' widths, sort and search options are written back to the database, while globals carry the
' selected record and scroll position to and from F_SchedaAnagrafica.
Imports System.IO
Imports MySql.Data
Public Class F_ElencoAnagrafiche

    ''' <summary>
    ''' Public field holding the SQL text last run by AggiornaGrigliaNEW or ResetDimensioniGriglia.
    ''' </summary>
    Public Query As String
    ''' <summary>
    ''' While True, Griglia_Click and Griglia_SelectionChanged ignore selection changes, so a
    ''' selection set by code in Activated is not taken as the user's choice; a mouse press on the
    ''' grid resets it.
    ''' </summary>
    Dim NoGrigliaClick As Boolean
    ''' <summary>
    ''' While True, AggiornaGrigliaNEW returns at once; Load raises it around the assignments of
    ''' Tipologia and StatoAnagrafiche, whose change events can fire in that window.
    ''' </summary>
    Dim NonEseguireAggiorna As Boolean
    ''' <summary>
    ''' Set when the user toggles or moves a row of GrigliaFiltri; FormClosing saves the field grid
    ''' only when it is True.
    ''' </summary>
    Dim ModificataGrigliaFiltri As Boolean
    ''' <summary>
    ''' Caption for the 'Altro' field written by InserisciFiltriDiDefault; Load takes it from the
    ''' LabelCampoAltro_Anagrafica variable or falls back to 'Altro'.
    ''' </summary>
    Dim NomeCampoAltro As String
    ''' <summary>
    ''' Row filter expression last built by CercaInGriglia; when it stays empty, 'Indice &gt; 0' is
    ''' applied instead.
    ''' </summary>
    Public FiltroTMP As String = ""

    ''' <summary>
    ''' Restores the window from ResizeForm.ini in the shared folder, keyed by the form name: Full =
    ''' No gives the saved Width and Height centred in the working area, Full = Si maximises, and
    ''' any other value or a missing file leaves the designer size.
    ''' </summary>
    Private Sub F_ElencoAnagrafiche_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If System.IO.File.Exists(g_CartellaCondivisa & "\ResizeForm.ini") Then
            If FunzioniGenerali.LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "No" Then
                Me.Width = FunzioniGenerali.LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Width", "", False)
                Me.Height = FunzioniGenerali.LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Height", "", False)
                ' Integer division centres the form; for a working area 1040 high and a form 600
                ' high, Top = 520 - 300 = 220.
                Me.Top = My.Computer.Screen.WorkingArea.Height \ 2 - Me.Height \ 2
                Me.Left = My.Computer.Screen.WorkingArea.Width \ 2 - Me.Width \ 2
            ElseIf FunzioniGenerali.LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "Si" Then
                Me.WindowState = FormWindowState.Maximized
            End If
        End If
    End Sub

    Private Sub Chiudi_Click(sender As System.Object, e As System.EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Replays on every activation what the globals hold: a pending refresh, the scroll position
    ''' and the selected row. Each global is cleared after use so it applies once, and 0 means
    ''' nothing to restore, so a top scroll position or the first row is left as is. On Error Resume
    ''' Next skips a step whose row index no longer exists, for example after the list got shorter.
    ''' </summary>
    Private Sub F_ElencoAnagrafiche_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        On Error Resume Next
        If g_AggiornaF_ElencoAnagraficheInActivated = True Then
            AggiornaGrigliaNEW()
            g_AggiornaF_ElencoAnagraficheInActivated = False
        End If
        If g_PrimaRigaVisualizzata <> 0 Then
            Griglia.FirstDisplayedScrollingRowIndex = g_PrimaRigaVisualizzata
            g_PrimaRigaVisualizzata = 0
        End If
        If g_RigaSelezionataElencoAnagrafiche <> 0 Then
            ' The selection is set by code here, so the click handlers are muted while Indice is
            ' written from the row's first cell, the hidden Indice column.
            NoGrigliaClick = True
            Griglia.Focus()
            Griglia.Rows(g_RigaSelezionataElencoAnagrafiche).Selected = True
            Indice.Text = Griglia.Rows(g_RigaSelezionataElencoAnagrafiche).Cells(0).FormattedValue
            Griglia.Focus()
            NoGrigliaClick = False
        End If
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Persists the form's state on close: window size, the two search-mode options, the type and
    ''' status choices, the field grid (only if changed) and every column width. The selection and
    ''' scroll globals are reset so the next opening starts at the top, and On Error Resume Next
    ''' lets the remaining saves run if one fails.
    ''' </summary>
    Private Sub F_ElencoAnagrafiche_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        F_AnteprimaDiStampa.Close()
        SalvaDimensioniDelForm(Me.Name, Me.Width, Me.Height, Me.WindowState)
        ' Checkbox states are stored as integers through ConvertiTrueFalse and read back in Load
        ' through Converti10.
        FunzioniGenerali.ScriviVarInteger("F_ElencoAnagrafiche_CercaIniziali", ConvertiTrueFalse(CercaIniziali.Checked))
        FunzioniGenerali.ScriviVarInteger("F_ElencoAnagrafiche_CercaInQualunqueParte", ConvertiTrueFalse(CercaInQualunqueParte.Checked))
        FunzioniGenerali.ScriviVarString("F_ElencoAnagrafiche_Tipologia", Tipologia.Text)
        FunzioniGenerali.ScriviVarString("F_ElencoAnagrafiche_StatoAnagrafiche", StatoAnagrafiche.Text)
        If ModificataGrigliaFiltri = True Then
            SalvaGrigliaFiltri()
            ModificataGrigliaFiltri = False
        End If
        SalvaDimensioniColonne()
        g_RigaSelezionataElencoAnagrafiche = 0
        g_PrimaRigaVisualizzata = 0
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Order matters: the field grid's columns must exist before CaricaGrigliaFiltri adds rows, and
    ''' the rows must be loaded before AggiornaGrigliaNEW, which builds one data column per field
    ''' row. When TabellaVariabiliKEY holds no field rows, the 60 defaults are written and read
    ''' back.
    ''' </summary>
    Private Sub F_ElencoAnagrafiche_Load(sender As Object, e As EventArgs) Handles Me.Load
        GriglieModificateSoloDaCodice(Me)
        If g_IconaFormImposta = True Then
            Me.Icon = g_IconaForm
        End If
        Me.Text = "BelneNix    -    Elenco Anagrafiche"
        Griglia.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        Griglia.DefaultCellStyle.ForeColor = Drawing.Color.Black
        GrigliaFiltri.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaFiltri.DefaultCellStyle.ForeColor = Drawing.Color.Black
        ' Users other than Amministratore without label-printing rights don't see the Etichette
        ' button.
        If g_Utente <> "Amministratore" Then
            If g_PermessiStampaEtichette = False Then
                Etichette.Visible = False
            End If
        End If
        CercaIniziali.Checked = FunzioniGenerali.Converti10(FunzioniGenerali.LeggiVarInteger("F_ElencoAnagrafiche_CercaIniziali"))
        CercaInQualunqueParte.Checked = FunzioniGenerali.Converti10(FunzioniGenerali.LeggiVarInteger("F_ElencoAnagrafiche_CercaInQualunqueParte"))
        ' The two search modes act as a pair; if neither was saved as checked, matching on
        ' initials is chosen.
        If CercaIniziali.Checked = False And CercaInQualunqueParte.Checked = False Then
            CercaIniziali.Checked = True
        End If
        ' Setting Text on the combos can raise SelectedIndexChanged; the flag keeps
        ' AggiornaGrigliaNEW from running before the field grid is loaded.
        NonEseguireAggiorna = True
        Tipologia.Text = FunzioniGenerali.LeggiVarString("F_ElencoAnagrafiche_Tipologia")
        If Tipologia.Text = "" Then Tipologia.Text = "Tutti"
        StatoAnagrafiche.Text = FunzioniGenerali.LeggiVarString("F_ElencoAnagrafiche_StatoAnagrafiche")
        If StatoAnagrafiche.Text = "" Then StatoAnagrafiche.Text = "Tutte"
        NonEseguireAggiorna = False
        If LeggiVarString("LabelCampoAltro_Anagrafica") <> "" Then
            NomeCampoAltro = LeggiVarString("LabelCampoAltro_Anagrafica")
        Else
            NomeCampoAltro = "Altro"
        End If
        DimensionaGrigliaFiltri()
        CaricaGrigliaFiltri()
        If GrigliaFiltri.RowCount = 0 Then
            InserisciFiltriDiDefault()
            CaricaGrigliaFiltri()
        End If
        AggiornaGrigliaNEW()
        ' Loading rows into GrigliaFiltri is not a user change, so the flag is cleared to avoid
        ' saving an unchanged field grid on close.
        GrigliaFiltri.ClearSelection()
        ModificataGrigliaFiltri = False
        ' Form-level KeyUp should only see keys while a filter cell is entered;
        ' GrigliaFiltri_CellEnter turns this on.
        KeyPreview = False
    End Sub

    ''' <summary>
    ''' Rebuilds Griglia from scratch. It builds a DataTable with nine fixed columns (record key,
    ''' role and status flags) plus one text column per GrigliaFiltri row in that row order, and
    ''' reads every record with Indice &gt; 0 into it. It then hides the fixed columns, applies
    ''' field visibility, captions and saved widths, and reapplies the current search. Because
    ''' columns follow GrigliaFiltri order, moving a field row changes the column order only after
    ''' this runs.
    ''' </summary>
    Public Sub AggiornaGrigliaNEW()

        If NonEseguireAggiorna = True Then Exit Sub

        Dim DataTable As New DataTable
        Dim Comando As New MySqlClient.MySqlCommand
        Dim Indice As Integer

        Cursor = Cursors.WaitCursor
        ' The grid is hidden and unbound while its columns are torn down and rebuilt, so it
        ' doesn't repaint for each change.
        Griglia.Visible = False
        Griglia.DataSource = Nothing
        Griglia.RowCount = 1
        Griglia.CurrentCell = Nothing
        Griglia.ColumnCount = 0
        Griglia.Refresh()

        DataTable.TableName = "Anagrafiche"
        DataTable.Columns.Add("Indice", System.Type.GetType("System.Int64"))
        DataTable.Columns.Add("Cliente", System.Type.GetType("System.Byte"))
        DataTable.Columns.Add("Fornitore", System.Type.GetType("System.Byte"))
        DataTable.Columns.Add("Vettore", System.Type.GetType("System.Byte"))
        DataTable.Columns.Add("Dipendente", System.Type.GetType("System.Byte"))
        DataTable.Columns.Add("PubblicaAmministrazione", System.Type.GetType("System.Byte"))
        DataTable.Columns.Add("AziendaPrivata", System.Type.GetType("System.Byte"))
        DataTable.Columns.Add("UtentePrivato", System.Type.GetType("System.Byte"))
        DataTable.Columns.Add("Attiva", System.Type.GetType("System.Byte"))

        ' Column names come from cell 6, the database field name, so each reader lookup below
        ' works by name; the visible captions are applied later.
        For Indice = 0 To GrigliaFiltri.RowCount - 1
            DataTable.Columns.Add(GrigliaFiltri.Rows(Indice).Cells(6).FormattedValue, System.Type.GetType("System.String"))
        Next

        ' Every record is read regardless of type, status or search text; those are applied
        ' afterwards as an in-memory row filter, so changing them doesn't query the database
        ' again.
        Query = "select * FROM TabellaAnagrafiche where Indice > 0 "

        Comando.CommandText = Query
        Comando.Connection = ConnessioneDB
        Dim Lettore As MySqlClient.MySqlDataReader = Comando.ExecuteReader
        Dim Indice1 As Integer
        If Lettore.HasRows Then
            While Lettore.Read
                ' The reader is indexed by the DataTable's own column names, so each of them must
                ' be a field of TabellaAnagrafiche. The call reads columns 0 to 68, that is the 9
                ' fixed ones plus 60 field columns, which is how many rows
                ' InserisciFiltriDiDefault writes. Values from column 8 on are passed as text, and
                ' Attiva is turned back into a Byte by its column type.
                DataTable.Rows.Add(Lettore(DataTable.Columns(0).ColumnName), _
                                   Lettore(DataTable.Columns(1).ColumnName), _
                                   Lettore(DataTable.Columns(2).ColumnName), _
                                   Lettore(DataTable.Columns(3).ColumnName), _
                                   Lettore(DataTable.Columns(4).ColumnName), _
                                   Lettore(DataTable.Columns(5).ColumnName), _
                                   Lettore(DataTable.Columns(6).ColumnName), _
                                   Lettore(DataTable.Columns(7).ColumnName), _
                                   Lettore(DataTable.Columns(8).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(9).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(10).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(11).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(12).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(13).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(14).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(15).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(16).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(17).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(18).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(19).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(20).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(21).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(22).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(23).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(24).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(25).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(26).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(27).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(28).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(29).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(30).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(31).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(32).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(33).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(34).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(35).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(36).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(37).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(38).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(39).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(40).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(41).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(42).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(43).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(44).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(45).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(46).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(47).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(48).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(49).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(50).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(51).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(52).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(53).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(54).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(55).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(56).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(57).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(58).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(59).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(60).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(61).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(62).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(63).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(64).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(65).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(66).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(67).ColumnName).ToString, _
                                   Lettore(DataTable.Columns(68).ColumnName).ToString)

            End While
        End If
        Lettore.Close()

        ' Binding generates one Griglia column per DataTable column, named after the field, in the
        ' same order.
        Griglia.DataSource = DataTable

        ' The key and flag columns stay in the data because CercaInGriglia filters on them and
        ' cell 0 supplies the record key, but they are never shown.
        Griglia.Columns("Indice").Visible = False
        Griglia.Columns("Cliente").Visible = False
        Griglia.Columns("Fornitore").Visible = False
        Griglia.Columns("Vettore").Visible = False
        Griglia.Columns("Dipendente").Visible = False
        Griglia.Columns("PubblicaAmministrazione").Visible = False
        Griglia.Columns("AziendaPrivata").Visible = False
        Griglia.Columns("UtentePrivato").Visible = False
        Griglia.Columns("Attiva").Visible = False

        ' Columns are looked up by Name there, which binding set to the field name, so visibility
        ' is applied before captions change.
        VisualizzaNascondiColonne()


        ' Replaces each field column's header, still the database name, with the description from
        ' cell 1; a column named CodiceUfficio, for example, gets the header 'Codice Sdi'. Saved
        ' widths are keyed by this caption, so a changed description starts at the default width.
        For Indice = 0 To GrigliaFiltri.RowCount - 1
            For IndiceColonne = 0 To Griglia.ColumnCount - 1
                If Griglia.Columns(IndiceColonne).HeaderText = GrigliaFiltri.Rows(Indice).Cells(6).FormattedValue Then
                    Griglia.Columns(IndiceColonne).HeaderText = GrigliaFiltri.Rows(Indice).Cells(1).FormattedValue
                End If
            Next
        Next

        ' Widths are reloaded from the database on each rebuild, so the lookup below sees what
        ' SalvaDimensioniColonne last wrote.
        AggiornaGrigliaDimensioniColonne()

        For Indice = 0 To Griglia.ColumnCount - 1
            If Griglia.Columns(Indice).Visible = True Then
                For Indice1 = 0 To GrigliaDimensioniColonne.RowCount - 1
                    ' Each stored name is 'F_ElencoAnagrafiche_LarghezzaColonna_' plus the
                    ' caption. Substring(37) drops that 37-character prefix, so
                    ' 'F_ElencoAnagrafiche_LarghezzaColonna_Cap' compares as 'Cap'. Only visible
                    ' columns get a width, and the first match wins.
                    If GrigliaDimensioniColonne.Rows(Indice1).Cells(0).FormattedValue.ToString.Substring(37, GrigliaDimensioniColonne.Rows(Indice1).Cells(0).FormattedValue.ToString.Length - 37) = Griglia.Columns(Indice).HeaderText Then
                        Griglia.Columns(Indice).Width = Val(GrigliaDimensioniColonne.Rows(Indice1).Cells(1).FormattedValue)
                        Exit For
                    End If
                Next
            End If
        Next

        Griglia.Visible = True
        Cursor = Cursors.Default
        ' This shows the count before filtering; CercaInGriglia then rewrites the title with the
        ' filtered count.
        Me.Text = "BelneNix    -    Elenco Anagrafiche  (visualizzate: " & Griglia.RowCount & ")"
        CercaInGriglia()
        Griglia.ClearSelection()

    End Sub

    ''' <summary>
    ''' Shows or hides each field column from its checkbox in cell 2, finding the Griglia column by
    ''' the field name in cell 6. Lookup is by Name, not header, so it still works after
    ''' AggiornaGrigliaNEW renamed the headers.
    ''' </summary>
    Public Sub VisualizzaNascondiColonne()
        Dim Indice As Integer
        For Indice = 0 To GrigliaFiltri.RowCount - 1
            If GrigliaFiltri.Rows(Indice).Cells(2).Value = True Then
                Griglia.Columns.Item(GrigliaFiltri.Rows(Indice).Cells(6).FormattedValue).Visible = True
            Else
                Griglia.Columns.Item(GrigliaFiltri.Rows(Indice).Cells(6).FormattedValue).Visible = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' Loads every saved width into GrigliaDimensioniColonne, with the variable name in column 0
    ''' and ValoreLong in column 1; AggiornaGrigliaNEW and GrigliaFiltri_MouseUp scan it as a lookup
    ''' table. LEFT(NomeVariabile, 37) matches the exact 37-character prefix that
    ''' SalvaDimensioniColonne writes.
    ''' </summary>
    Public Sub AggiornaGrigliaDimensioniColonne()
        Dim DataTable As New DataTable
        Dim Comando As New MySqlClient.MySqlCommand
        GrigliaDimensioniColonne.DataSource = Nothing
        GrigliaDimensioniColonne.RowCount = 1
        GrigliaDimensioniColonne.CurrentCell = Nothing
        GrigliaDimensioniColonne.ColumnCount = 0
        GrigliaDimensioniColonne.Refresh()
        DataTable.TableName = "LarghezzaColonne"
        DataTable.Columns.Add("NomeColonna", System.Type.GetType("System.String"))
        DataTable.Columns.Add("Dimensione", System.Type.GetType("System.String"))
        g_Comando = "Select * FROM TabellaVariabiliKEY where LEFT(NomeVariabile, 37) = 'F_ElencoAnagrafiche_LarghezzaColonna_'"
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Dim Lettore As MySqlClient.MySqlDataReader = Comando.ExecuteReader
        If Lettore.HasRows Then
            While Lettore.Read
                DataTable.Rows.Add(Lettore("NomeVariabile"), _
                                   Lettore("ValoreLong"))
            End While
        End If
        Lettore.Close()
        GrigliaDimensioniColonne.DataSource = DataTable
    End Sub

    ''' <summary>
    ''' Clears the selected record; emptying Indice also makes Indice_TextChanged clear the grid
    ''' selection.
    ''' </summary>
    Public Sub PulisciCampi()
        On Error Resume Next
        Indice.Text = ""
        Griglia.ClearSelection()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Copies the current row's key (cell 0, the hidden Indice column) into the Indice box, which
    ''' then drives Indice_TextChanged. It does nothing with no selection or with at most one
    ''' column, as while AggiornaGrigliaNEW has the columns cleared.
    ''' </summary>
    Private Sub Griglia_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Griglia.Click
        On Error Resume Next
        If Griglia.SelectedRows.Count = 0 Or Griglia.ColumnCount <= 1 Then
            Exit Sub
        End If
        ' When the selection was set by code, it is dropped instead of being taken as the user's
        ' choice.
        If NoGrigliaClick = True Then
            Griglia.ClearSelection()
            Exit Sub
        End If
        Indice.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(0).FormattedValue
        NoGrigliaClick = False
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Opens the selected record. It saves the scroll position and row for Activated to restore and
    ''' passes the key in g_IndiceAnagrafica. It then closes and reshows the default
    ''' F_SchedaAnagrafica, so an already open instance is replaced rather than merely brought
    ''' forward.
    ''' </summary>
    Private Sub Griglia_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Griglia.DoubleClick
        ' Val of an empty box is 0, so with no record selected nothing opens.
        If Val(Indice.Text) = 0 Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        g_PrimaRigaVisualizzata = Griglia.FirstDisplayedScrollingRowIndex
        g_RigaSelezionataElencoAnagrafiche = Griglia.CurrentRow.Index
        g_IndiceAnagrafica = Val(Indice.Text)
        F_SchedaAnagrafica.Close()
        F_SchedaAnagrafica.Show()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Griglia_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Griglia.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' Escape (ASCII 27) clears Indice and the selection.
        If KeyAscii = 27 Then PulisciCampi()
    End Sub

    Private Sub Griglia_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Griglia.KeyDown
        ' Enter opens the record like a double click and also sets g_AperturaConInvio;
        ' SuppressKeyPress stops the grid from moving to the next row as well.
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            If Val(Indice.Text) = 0 Then Exit Sub
            g_PrimaRigaVisualizzata = Griglia.FirstDisplayedScrollingRowIndex
            g_RigaSelezionataElencoAnagrafiche = Griglia.CurrentRow.Index
            g_IndiceAnagrafica = Val(Indice.Text)
            g_AperturaConInvio = True
            F_SchedaAnagrafica.Close()
            F_SchedaAnagrafica.Show()
        End If
    End Sub

    Private Sub Griglia_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Griglia.MouseDown
        ' A real mouse press lifts any muting left by a code-driven selection.
        NoGrigliaClick = False
    End Sub

    ''' <summary>
    ''' Keyboard moves change the selection without a click, so they are routed through
    ''' Griglia_Click, or Indice is cleared when nothing is selected.
    ''' </summary>
    Private Sub Griglia_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Griglia.SelectionChanged
        If NoGrigliaClick = True Then Exit Sub
        If Griglia.SelectedRows.Count > 0 Then
            Griglia_Click("", AcceptButton)
        Else
            PulisciCampi()
        End If
    End Sub

    ''' <summary>
    ''' Clicking a header sorts the grid; the selection is cleared and the sorted column and
    ''' direction are stored for this form and grid.
    ''' </summary>
    Private Sub Griglia_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles Griglia.ColumnHeaderMouseClick
        PulisciCampi()
        SalvaOrdinamentoGriglia(Me.Name, Griglia.Name, e.ColumnIndex)
    End Sub

    ''' <summary>
    ''' Keeps the grid selection in step with the key typed or written into Indice; On Error Resume
    ''' Next covers a grid with no rows.
    ''' </summary>
    Private Sub Indice_TextChanged(sender As System.Object, e As System.EventArgs) Handles Indice.TextChanged
        On Error Resume Next
        If Val(Indice.Text) = 0 Then
            Griglia.ClearSelection()
        Else
            Griglia.Rows(TrovaRowSelezionata(Val(Indice.Text))).Selected = True
        End If
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Scans cell 0 row by row for the key and returns the first matching row index. It returns 0
    ''' when the key isn't shown, for instance when filtered out, which is the same index as the
    ''' first row.
    ''' </summary>
    Public Function TrovaRowSelezionata(IndiceTMP As Integer) As Integer
        On Error Resume Next
        Dim RowdaSelezionare As Integer = 0
        For Indice12 As Integer = 0 To (Griglia.RowCount - 1)
            If Griglia.Rows(Indice12).Cells(0).FormattedValue = IndiceTMP Then
                RowdaSelezionare = Indice12
                Exit For
            End If
        Next
        On Error GoTo 0
        Return RowdaSelezionare
    End Function

    ''' <summary>
    ''' Keeps one TabellaOrdinamentoGriglia row per form and grid. A SELECT checks whether the pair
    ''' exists, then an INSERT or UPDATE stores the sorted column index, its bound field name and
    ''' the direction. SortOrder is None 0, Ascending 1, Descending 2, so the stored Ordinamento is
    ''' 0 for ascending and 1 for descending.
    ''' </summary>
    Public Sub SalvaOrdinamentoGriglia(NomeForm As String, NomeGriglia As String, NumeroColonnaCliccata As Integer)

        Dim Comando As New MySqlClient.MySqlCommand
        Dim Lettore As MySqlClient.MySqlDataReader

        g_Comando = "Select Indice from TabellaOrdinamentoGriglia WHERE Form = '" & FunzioniGenerali.ConvertiInStringa(NomeForm) & "' and Griglia = '" & FunzioniGenerali.ConvertiInStringa(NomeGriglia) & "'"
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Lettore = Comando.ExecuteReader
        Lettore.Read()
        If Not Lettore.HasRows Then
            g_Comando = "INSERT INTO TabellaOrdinamentoGriglia (Form,Griglia,Colonna,NomeColonnaDB,Ordinamento) "
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "'" & FunzioniGenerali.ConvertiInStringa(NomeForm) & "',"
            g_Comando = g_Comando & "'" & FunzioniGenerali.ConvertiInStringa(NomeGriglia) & "',"
            g_Comando = g_Comando & "" & Val(Griglia.Columns.Item(NumeroColonnaCliccata).DataGridView.SortedColumn.Index) & ","
            g_Comando = g_Comando & "'" & FunzioniGenerali.ConvertiInStringa(Griglia.Columns.Item(NumeroColonnaCliccata).DataPropertyName) & "',"
            g_Comando = g_Comando & "" & Val(Griglia.Columns.Item(NumeroColonnaCliccata).DataGridView.SortOrder) - 1 & ""
            g_Comando = g_Comando & ")"
        Else
            g_Comando = "UPDATE TabellaOrdinamentoGriglia SET "
            g_Comando = g_Comando & "Form = '" & FunzioniGenerali.ConvertiInStringa(NomeForm) & "', "
            g_Comando = g_Comando & "Griglia = '" & FunzioniGenerali.ConvertiInStringa(NomeGriglia) & "', "
            g_Comando = g_Comando & "Colonna = " & Val(Griglia.Columns.Item(NumeroColonnaCliccata).DataGridView.SortedColumn.Index) & ", "
            g_Comando = g_Comando & "NomeColonnaDB = '" & FunzioniGenerali.ConvertiInStringa(Griglia.Columns.Item(NumeroColonnaCliccata).DataPropertyName) & "', "
            g_Comando = g_Comando & "Ordinamento = " & Val(Griglia.Columns.Item(NumeroColonnaCliccata).DataGridView.SortOrder) - 1 & " "
            g_Comando = g_Comando & "WHERE Form = '" & FunzioniGenerali.ConvertiInStringa(NomeForm) & "' and Griglia = '" & FunzioniGenerali.ConvertiInStringa(NomeGriglia) & "'"
        End If
        ' The reader must be closed before ExecuteNonQuery, since a MySQL connection allows only
        ' one open reader at a time.
        Lettore.Close()
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()
        Comando.Dispose()
    End Sub

    ''' <summary>
    ''' Deletes a record after two guards: a key must be selected and the user must confirm. It
    ''' refuses when EsistenzaAnagraficaNeiDocumenti reports documents that reference the record.
    ''' </summary>
    Public Sub CancellaAnagrafica(IndiceAnagraficaSelezionata As Long)
        Dim Comando As New MySqlClient.MySqlCommand
        If Val(Indice.Text) = 0 Then
            MsgBox("Selezionare l'anagrafica da cancellare!", vbCritical)
            Exit Sub
        End If
        If MsgBox("Attenzione, cancellare l'anagrafica selezionata?", vbQuestion + vbYesNo) = vbNo Then
            Exit Sub
        End If
        If EsistenzaAnagraficaNeiDocumenti(IndiceAnagraficaSelezionata) = True Then
            MsgBox("Attenzione, esistono dei movimenti che hanno come intestatario l'anagrafica selezionata, impossibile cancellare! (si può ovviare impostando l'anagrafica come non Attiva)", vbCritical)
            Exit Sub
        End If
        ' One batch on the main connection removes the record with its destinations,
        ' supplier-article links and attendance diary rows.
        g_Comando = "DELETE from TabellaAnagrafiche where indice = " & Val(Indice.Text) & "; "
        g_Comando = g_Comando & "DELETE from TabellaDestinazioniAnagrafica where IndiceAnagrafica = " & Val(Indice.Text) & "; "
        g_Comando = g_Comando & "DELETE from TabellaFornitoriArticoli where IndiceFornitore = " & Val(Indice.Text) & "; "
        g_Comando = g_Comando & "DELETE from TabellaDiarioPresenze where IndiceDipendente = " & Val(Indice.Text) & "; "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()
        Comando.Dispose()

        ' Images and attachments are removed through the second connection, ConnessioneDB_FILE,
        ' with their own Tipo values.
        g_Comando = "DELETE from TabellaImmagini where IndiceAssociato = " & Val(Indice.Text) & " and Tipo = 'ImmagineAnagrafica'; "
        g_Comando = g_Comando & "DELETE from TabellaAllegati where IndiceAssociato = " & Val(Indice.Text) & " and Tipo = 'Anagrafiche';"
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB_FILE
        Comando.ExecuteNonQuery()
        Comando.Dispose()

        ' The grid is rebuilt from the database, and the cached TabellaVettori, TabellaAnagrafiche
        ' and TabellaDestinazioniAnagrafica datasets are reloaded through
        ' CaricaDatasetGenericoDiAppoggio.
        AggiornaGrigliaNEW()

        CaricaDatasetGenericoDiAppoggio("TabellaVettori")
        CaricaDatasetGenericoDiAppoggio("TabellaAnagrafiche")
        CaricaDatasetGenericoDiAppoggio("TabellaDestinazioniAnagrafica")

        g_RigaSelezionataElencoAnagrafiche = 0
        PulisciCampi()

    End Sub

    ''' <summary>
    ''' A mouse change of search mode re-runs the search over the loaded rows without reading the
    ''' database again.
    ''' </summary>
    Private Sub CercaIniziali_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CercaIniziali.MouseUp
        CercaInGriglia()
    End Sub

    Private Sub CercaInQualunqueParte_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CercaInQualunqueParte.MouseUp
        CercaInGriglia()
    End Sub

    ''' <summary>
    ''' Type and status choices only change the row filter, not the loaded data.
    ''' </summary>
    Private Sub Tipologia_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Tipologia.SelectedIndexChanged
        CercaInGriglia()
    End Sub

    Private Sub StatoAnagrafiche_SelectedIndexChanged(sender As Object, e As EventArgs) Handles StatoAnagrafiche.SelectedIndexChanged
        CercaInGriglia()
    End Sub


    ''' <summary>
    ''' Tells F_StampaEtichetteNEW which form called it, disposes any earlier instance and opens a
    ''' new one modally.
    ''' </summary>
    Private Sub Etichette_Click(sender As Object, e As EventArgs) Handles Etichette.Click
        g_ChiChiamaStampaEtichetteNEW = Me.Name
        F_StampaEtichetteNEW.Dispose()
        F_StampaEtichetteNEW.ShowDialog()
    End Sub

    ''' <summary>
    ''' Rebuilds the field grid's layout, which every other method addresses by position: 0 variable
    ''' key (hidden), 1 description, 2 visible checkbox, 3 up button, 4 down button, 5 search text,
    ''' 6 database field name (hidden). Setting ColumnCount to 0 also discards existing rows, so
    ''' ResetFiltri_Click can call this before reloading. Column sorting is switched off so the rows
    ''' stay in saved field order.
    ''' </summary>
    Public Sub DimensionaGrigliaFiltri()
        GrigliaFiltri.Visible = False
        GrigliaFiltri.DataSource = Nothing
        GrigliaFiltri.RowCount = 1
        GrigliaFiltri.CurrentCell = Nothing
        GrigliaFiltri.ColumnCount = 0
        GrigliaFiltri.Refresh()
        Dim ColonnaDescrizione As DataGridViewTextBoxColumn
        Dim ColonnaNumeroVariabile As DataGridViewTextBoxColumn
        Dim ColonnaFiltro As DataGridViewTextBoxColumn
        Dim ColonnaNomeVariabileOriginale As DataGridViewTextBoxColumn
        Dim ColonnaVisibile As DataGridViewCheckBoxColumn
        Dim ColonnaSopra As DataGridViewButtonColumn
        Dim ColonnaSotto As DataGridViewButtonColumn
        ColonnaNumeroVariabile = New DataGridViewTextBoxColumn
        ColonnaNumeroVariabile.HeaderText = "NomeVariabile"
        ColonnaNumeroVariabile.ReadOnly = True
        ColonnaDescrizione = New DataGridViewTextBoxColumn
        ColonnaDescrizione.HeaderText = "Descrizione"
        ColonnaDescrizione.ReadOnly = True
        ColonnaDescrizione.DefaultCellStyle.BackColor = Drawing.Color.WhiteSmoke
        ColonnaDescrizione.Width = 135
        ColonnaVisibile = New DataGridViewCheckBoxColumn
        ColonnaVisibile.HeaderText = " "
        ' The checkbox is read-only because GrigliaFiltri_MouseUp toggles it itself, which lets it
        ' refuse to hide the last visible field.
        ColonnaVisibile.ReadOnly = True
        ColonnaVisibile.Width = 20
        ColonnaSopra = New DataGridViewButtonColumn()
        ColonnaSopra.Text = "↑"
        ColonnaSopra.DefaultCellStyle.Font = New Font("Verdana", 8, FontStyle.Regular)
        ColonnaSopra.DefaultCellStyle.ForeColor = Drawing.Color.FromArgb(64, 64, 64)
        ColonnaSopra.DataPropertyName = ""
        ' UseColumnTextForButtonValue shows the arrow on every row without storing a value in the
        ' cells.
        ColonnaSopra.UseColumnTextForButtonValue = True
        ColonnaSopra.HeaderText = ""
        ColonnaSopra.Name = ""
        ColonnaSopra.ReadOnly = True
        ColonnaSopra.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ColonnaSopra.Width = 20
        ColonnaSotto = New DataGridViewButtonColumn()
        ColonnaSotto.Text = "↓"
        ColonnaSotto.DefaultCellStyle.Font = New Font("Verdana", 8, FontStyle.Regular)
        ColonnaSotto.DefaultCellStyle.ForeColor = Drawing.Color.FromArgb(64, 64, 64)
        ColonnaSotto.DataPropertyName = ""
        ColonnaSotto.UseColumnTextForButtonValue = True
        ColonnaSotto.HeaderText = ""
        ColonnaSotto.Name = ""
        ColonnaSotto.ReadOnly = True
        ColonnaSotto.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ColonnaSotto.Width = 20
        ColonnaFiltro = New DataGridViewTextBoxColumn
        ColonnaFiltro.HeaderText = "Filtro"
        ' Column 5 is the only editable one; it holds the text typed for searching that field.
        ColonnaFiltro.ReadOnly = False
        ColonnaFiltro.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        ColonnaNomeVariabileOriginale = New DataGridViewTextBoxColumn
        ColonnaNomeVariabileOriginale.HeaderText = "NomeVariabileOriginale"
        ColonnaNomeVariabileOriginale.ReadOnly = True
        GrigliaFiltri.Columns.Insert(0, ColonnaNumeroVariabile)
        GrigliaFiltri.Columns.Insert(1, ColonnaDescrizione)
        GrigliaFiltri.Columns.Insert(2, ColonnaVisibile)
        GrigliaFiltri.Columns.Insert(3, ColonnaSopra)
        GrigliaFiltri.Columns.Insert(4, ColonnaSotto)
        GrigliaFiltri.Columns.Insert(5, ColonnaFiltro)
        GrigliaFiltri.Columns.Insert(6, ColonnaNomeVariabileOriginale)
        GrigliaFiltri.Columns.Item(0).Visible = False
        GrigliaFiltri.Columns.Item(6).Visible = False
        GrigliaFiltri.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaFiltri.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaFiltri.Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaFiltri.Columns(3).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaFiltri.Columns(4).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaFiltri.Columns(5).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaFiltri.Visible = True
        GrigliaFiltri.ClearSelection()
    End Sub

    ''' <summary>
    ''' Appends one row per saved field variable in ValoreLong order, which is the position
    ''' SalvaGrigliaFiltri stored. Cell 0 keeps the full variable name, cell 1 the description and
    ''' cell 2 the visible flag through Converti10. Cell 6 keeps the name after the 25-character
    ''' 'FiltriRicercaAnagrafiche_' prefix, so 'FiltriRicercaAnagrafiche_Cap' gives 'Cap'. Rows are
    ''' added, not replaced, so the grid must be freshly laid out first.
    ''' </summary>
    Public Sub CaricaGrigliaFiltri()
        Dim Comando As New MySqlClient.MySqlCommand
        Dim Lettore As MySqlClient.MySqlDataReader
        Dim FontResetGriglia As New Font("Arial", 9, FontStyle.Bold)
        Dim FontStandardGriglia As New Font("Arial", 9, FontStyle.Regular)
        g_Comando = "Select * FROM TabellaVariabiliKEY where LEFT(NomeVariabile, 25) = 'FiltriRicercaAnagrafiche_' ORDER BY ValoreLong"
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Lettore = Comando.ExecuteReader
        If Lettore.HasRows Then
            While Lettore.Read
                GrigliaFiltri.Rows.Add()
                GrigliaFiltri.Rows(GrigliaFiltri.RowCount - 1).Cells(0).Value = Lettore("NomeVariabile")
                GrigliaFiltri.Rows(GrigliaFiltri.RowCount - 1).Cells(1).Value = Lettore("ValoreString")
                GrigliaFiltri.Rows(GrigliaFiltri.RowCount - 1).Cells(2).Value = FunzioniGenerali.Converti10(Lettore("ValoreInteger"))
                GrigliaFiltri.Rows(GrigliaFiltri.RowCount - 1).Cells(6).Value = Lettore("NomeVariabile").ToString.Substring(25, Lettore("NomeVariabile").ToString.Length - 25)
            End While
        End If
        Lettore.Close()
        GrigliaFiltri.ClearSelection()
    End Sub

    ''' <summary>
    ''' Writes the field grid back as one batch of MySQL REPLACE INTO statements keyed by the full
    ''' variable name in cell 0. ValoreLong is the row position plus one, so the third row is stored
    ''' as 3 and read back third, and ValoreInteger is the visible flag through ConvertiTrueFalse.
    ''' Search text in cell 5 is not saved, and nothing runs when the grid is empty.
    ''' </summary>
    Public Sub SalvaGrigliaFiltri()
        Dim Comando As New MySqlClient.MySqlCommand

        Dim StringaSQL As String = ""
        For Indice As Integer = 0 To GrigliaFiltri.RowCount - 1
            StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('" & FunzioniGenerali.ConvertiInStringa(GrigliaFiltri.Rows(Indice).Cells(0).FormattedValue) & "', '" & FunzioniGenerali.ConvertiInStringa(GrigliaFiltri.Rows(Indice).Cells(1).FormattedValue) & "', " & (Indice + 1) & ", " & FunzioniGenerali.ConvertiTrueFalse(GrigliaFiltri.Rows(Indice).Cells(2).Value) & ");"
        Next

        If StringaSQL <> "" Then
            Comando.CommandText = StringaSQL
            Comando.Connection = ConnessioneDB
            Comando.ExecuteNonQuery()
            Comando.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Resets the field list: it deletes every 'FiltriRicercaAnagrafiche_' variable and inserts the
    ''' 60 defaults, all visible, at positions 1 to 60. Each suffix after the prefix must be a field
    ''' of TabellaAnagrafiche, since AggiornaGrigliaNEW reads the table by these names; the second
    ''' value is the caption shown.
    ''' </summary>
    Public Sub InserisciFiltriDiDefault()
        Dim Comando As New MySqlClient.MySqlCommand
        Dim StringaSQL As String
        StringaSQL = "DELETE FROM TabellaVariabiliKEY where LEFT(NomeVariabile, 25) = 'FiltriRicercaAnagrafiche_';"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_Codice', 'Codice', 1, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_RagioneSociale', 'Ragione Sociale', 2, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_Cognome', 'Cognome', 3, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_Nome', 'Nome', 4, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_Indirizzo', 'Indirizzo', 5, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_Cap', 'Cap', 6, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_Comune', 'Comune', 7, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_Provincia', 'Provincia', 8, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_Stato', 'Stato', 9, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_PartitaIva', 'Partita Iva', 10, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_CodiceFiscale', 'Codice Fiscale', 11, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_CodiceUfficio', 'Codice Sdi', 12, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_PEC', 'PEC', 13, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_DataNascita', 'Data Nascita', 14, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_LuogoNascita', 'Luogo Nascita', 15, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_StatoNascita', 'Stato Nascita', 16, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_RiferimentoPersona', 'Riferimento', 17, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_TelefonoCasa', 'Telefono Casa', 18, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_TelefonoUfficio', 'Telefono Ufficio', 19, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_CellularePrivato', 'Cellulare Privato', 20, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_CellulareUfficio', 'Cellulare Ufficio', 21, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_Fax', 'Fax', 22, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_Email1', 'Email 1', 23, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_Email2', 'Email 2', 24, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_SitoWeb1', 'Web 1', 25, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_SitoWeb2', 'Web 2', 26, 1);"
        ' The captions of the nine custom fields come from the g_NomeCampo globals, with their
        ' last character dropped by Mid(…, 1, Len - 1).
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_Campo1', '" & FunzioniGenerali.ConvertiInStringa(Mid(g_NomeCampo1Anagrafica, 1, Len(g_NomeCampo1Anagrafica) - 1)) & "', 27, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_Campo2', '" & FunzioniGenerali.ConvertiInStringa(Mid(g_NomeCampo2Anagrafica, 1, Len(g_NomeCampo2Anagrafica) - 1)) & "', 28, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_Campo3', '" & FunzioniGenerali.ConvertiInStringa(Mid(g_NomeCampo3Anagrafica, 1, Len(g_NomeCampo3Anagrafica) - 1)) & "', 29, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_Campo4', '" & FunzioniGenerali.ConvertiInStringa(Mid(g_NomeCampo4Anagrafica, 1, Len(g_NomeCampo4Anagrafica) - 1)) & "', 30, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_Campo5', '" & FunzioniGenerali.ConvertiInStringa(Mid(g_NomeCampo5Anagrafica, 1, Len(g_NomeCampo5Anagrafica) - 1)) & "', 31, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_Campo6', '" & FunzioniGenerali.ConvertiInStringa(Mid(g_NomeCampo6Anagrafica, 1, Len(g_NomeCampo6Anagrafica) - 1)) & "', 32, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_Campo7', '" & FunzioniGenerali.ConvertiInStringa(Mid(g_NomeCampo7Anagrafica, 1, Len(g_NomeCampo7Anagrafica) - 1)) & "', 33, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_Campo8', '" & FunzioniGenerali.ConvertiInStringa(Mid(g_NomeCampo8Anagrafica, 1, Len(g_NomeCampo8Anagrafica) - 1)) & "', 34, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_Campo9', '" & FunzioniGenerali.ConvertiInStringa(Mid(g_NomeCampo9Anagrafica, 1, Len(g_NomeCampo9Anagrafica) - 1)) & "', 35, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_Banca', 'Banca', 36, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_Agenzia', 'Agenzia', 37, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_Iban', 'Iban', 38, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_Bic', 'Bic', 39, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_CodicePagamento', 'Codice Pagamento', 40, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_Pagamento', 'Pagamento', 41, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_Listino', 'Listino', 42, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_ScontoTEXT', 'Sconto', 43, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_CodiceIva', 'Codice Iva', 44, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_CodiceAgente', 'Codice Agente', 45, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_Agente', 'Agente', 46, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_ImportoFido', 'Importo Fido', 47, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_DescrizioneSpese', 'Descrizione Spese', 48, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_IvaSpese', 'Iva Spese', 49, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_ImportoSpese', 'Importo Spese', 50, 1);"
        ' The 'Altro' caption uses NomeCampoAltro, so Load sets that field before it may call
        ' this.
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_Altro', '" & FunzioniGenerali.ConvertiInStringa(NomeCampoAltro) & "', 51, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_CodiceDestinazione', 'Codice Dest.', 52, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_RagioneSocialeDestinazione', 'Ragione Sociale Dest.', 53, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_IndirizzoDestinazione', 'Indirizzo Dest.', 54, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_CapDestinazione', 'Cap Dest.', 55, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_ComuneDestinazione', 'Comune Dest.', 56, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_ProvinciaDestinazione', 'Provincia Dest.', 57, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_StatoDestinazione', 'Stato Dest.', 58, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_TelefonoDestinazione', 'Telefono Dest.', 59, 1);"
        StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreString, ValoreLong, ValoreInteger) VALUES ('FiltriRicercaAnagrafiche_ZonaDestinazione', 'Zona Dest.', 60, 1);"

        Comando.CommandText = StringaSQL
        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()
        Comando.Dispose()
    End Sub

    ''' <summary>
    ''' Stores each column's width, hidden ones included, under
    ''' 'F_ElencoAnagrafiche_LarghezzaColonna_' plus its header text. For field columns that header
    ''' is the caption, for the fixed ones the field name. AggiornaGrigliaDimensioniColonne reads
    ''' them back by the same prefix.
    ''' </summary>
    Public Sub SalvaDimensioniColonne()
        Dim Comando As New MySqlClient.MySqlCommand
        Dim StringaSQL As String = ""
        For Indice As Integer = 0 To Griglia.ColumnCount - 1
            StringaSQL = StringaSQL & "REPLACE INTO TabellaVariabiliKEY (NomeVariabile, ValoreLong) VALUES ('F_ElencoAnagrafiche_LarghezzaColonna_" & FunzioniGenerali.ConvertiInStringa(Griglia.Columns(Indice).HeaderText) & "', " & Griglia.Columns(Indice).Width & ");"
        Next
        If StringaSQL <> "" Then
            Comando.CommandText = StringaSQL
            Comando.Connection = ConnessioneDB
            Comando.ExecuteNonQuery()
            Comando.Dispose()
        End If
    End Sub

    Private Sub GrigliaFiltri_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles GrigliaFiltri.CellEndEdit
        ' Ends the search-as-you-type mode started in CellEnter.
        KeyPreview = False
    End Sub

    Private Sub GrigliaFiltri_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles GrigliaFiltri.CellEnter
        ' Turns on KeyPreview so the form's KeyUp sees keys typed into a filter cell while it is
        ' being edited.
        KeyPreview = True
    End Sub

    ''' <summary>
    ''' Search as you type: when the current field cell is in column 5, the text still in the editor
    ''' is copied into the cell with GetEditedFormattedValue, so CercaInGriglia reads it before
    ''' editing ends. On Error Resume Next covers the case with no current cell.
    ''' </summary>
    Private Sub F_ElencoAnagrafiche_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        On Error Resume Next
        Select Case GrigliaFiltri.CurrentCell.ColumnIndex
            Case 5
                GrigliaFiltri.Rows(GrigliaFiltri.CurrentRow.Index).Cells(5).Value = GrigliaFiltri.Rows(GrigliaFiltri.CurrentRow.Index).Cells(5).GetEditedFormattedValue(GrigliaFiltri.CurrentRow.Index, DataGridViewDataErrorContexts.CurrentCellChange)
                CercaInGriglia()
        End Select
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Acts on the field grid by the current cell's column. Column 2 toggles visibility in place
    ''' and reapplies the saved widths without a rebuild. Column 3 or 4 moves the row and rebuilds
    ''' Griglia so its columns follow the new order. Each change marks the field grid for saving on
    ''' close.
    ''' </summary>
    Private Sub GrigliaFiltri_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GrigliaFiltri.MouseUp
        Dim AggiornaGriglia As Boolean = False
        If GrigliaFiltri.CurrentCellAddress.X = 2 Then
            Dim RigaSelezionata As Integer = GrigliaFiltri.CurrentRow.Index
            If GrigliaFiltri.Rows(RigaSelezionata).Cells(2).Value = True Then
                ' A field is hidden only if more than one is visible, so at least one column
                ' always stays shown.
                If ContaFiltriSelezionati() > 1 Then
                    GrigliaFiltri.Rows(RigaSelezionata).Cells(2).Value = False
                End If
            Else
                GrigliaFiltri.Rows(RigaSelezionata).Cells(2).Value = True
            End If
            ModificataGrigliaFiltri = True
            ' Only visibility changes here, so columns are shown or hidden in place and a column
            ' shown again gets its saved width back from the lookup grid.
            VisualizzaNascondiColonne()
            For IndiceColonne = 0 To Griglia.ColumnCount - 1
                If Griglia.Columns(IndiceColonne).Visible = True Then
                    For Indice1 = 0 To GrigliaDimensioniColonne.RowCount - 1
                        If GrigliaDimensioniColonne.Rows(Indice1).Cells(0).FormattedValue.ToString.Substring(37, GrigliaDimensioniColonne.Rows(Indice1).Cells(0).FormattedValue.ToString.Length - 37) = Griglia.Columns(IndiceColonne).HeaderText Then
                            Griglia.Columns(IndiceColonne).Width = Val(GrigliaDimensioniColonne.Rows(Indice1).Cells(1).FormattedValue)
                            Exit For
                        End If
                    Next
                End If
            Next
        End If

        If GrigliaFiltri.CurrentCellAddress.X = 3 Then
            Dim RigaSelezionata As Integer = GrigliaFiltri.CurrentRow.Index
            Dim A, B, C, D, F As String
            If RigaSelezionata > 0 Then
                ' Moves the row up by inserting a blank above its neighbour and carrying the
                ' values into it. With row 3 selected: the blank goes to 2, old rows 2 and 3 shift
                ' to 3 and 4, and row 4's values are copied before it is removed. The blank at 2
                ' takes them, so the field ends at 2 and its neighbour at 3, search text included;
                ' row 0 can't move up.
                GrigliaFiltri.Rows.Insert(RigaSelezionata - 1, 1)
                A = GrigliaFiltri.Rows(RigaSelezionata + 1).Cells(0).FormattedValue
                B = GrigliaFiltri.Rows(RigaSelezionata + 1).Cells(1).FormattedValue
                C = GrigliaFiltri.Rows(RigaSelezionata + 1).Cells(2).FormattedValue
                D = GrigliaFiltri.Rows(RigaSelezionata + 1).Cells(5).FormattedValue
                F = GrigliaFiltri.Rows(RigaSelezionata + 1).Cells(6).FormattedValue
                GrigliaFiltri.Rows.RemoveAt(RigaSelezionata + 1)
                GrigliaFiltri.Rows(RigaSelezionata - 1).Cells(0).Value = A
                GrigliaFiltri.Rows(RigaSelezionata - 1).Cells(1).Value = B
                GrigliaFiltri.Rows(RigaSelezionata - 1).Cells(2).Value = C
                GrigliaFiltri.Rows(RigaSelezionata - 1).Cells(5).Value = D
                GrigliaFiltri.Rows(RigaSelezionata - 1).Cells(6).Value = F
            End If
            ' Selects the moved row at its new index when that index exists.
            If (RigaSelezionata - 1) < GrigliaFiltri.RowCount And (RigaSelezionata - 1) >= 0 Then
                GrigliaFiltri.Rows(RigaSelezionata - 1).Selected = True
            End If
            ModificataGrigliaFiltri = True
            AggiornaGriglia = True
        End If
        If GrigliaFiltri.CurrentCellAddress.X = 4 Then
            Dim RigaSelezionata As Integer = GrigliaFiltri.CurrentRow.Index
            Dim A, B, C, D, F As String
            If RigaSelezionata < (GrigliaFiltri.RowCount - 1) Then
                ' Moves the row down by pulling the row below above it. With row 3 selected: a
                ' blank goes to 3, old rows 3 and 4 shift to 4 and 5, and row 5's values, the
                ' former neighbour, fill the blank before row 5 is removed. The field thus ends at
                ' 4, and the last row can't move down.
                GrigliaFiltri.Rows.Insert(RigaSelezionata, 1)
                A = GrigliaFiltri.Rows(RigaSelezionata + 2).Cells(0).FormattedValue
                B = GrigliaFiltri.Rows(RigaSelezionata + 2).Cells(1).FormattedValue
                C = GrigliaFiltri.Rows(RigaSelezionata + 2).Cells(2).FormattedValue
                D = GrigliaFiltri.Rows(RigaSelezionata + 2).Cells(5).FormattedValue
                F = GrigliaFiltri.Rows(RigaSelezionata + 2).Cells(6).FormattedValue
                GrigliaFiltri.Rows.RemoveAt(RigaSelezionata + 2)
                GrigliaFiltri.Rows(RigaSelezionata).Cells(0).Value = A
                GrigliaFiltri.Rows(RigaSelezionata).Cells(1).Value = B
                GrigliaFiltri.Rows(RigaSelezionata).Cells(2).Value = C
                GrigliaFiltri.Rows(RigaSelezionata).Cells(5).Value = D
                GrigliaFiltri.Rows(RigaSelezionata).Cells(6).Value = F
            End If
            ' Selects the moved row at its new position.
            If (RigaSelezionata + 1) < GrigliaFiltri.RowCount And (RigaSelezionata + 1) >= 0 Then
                GrigliaFiltri.Rows(RigaSelezionata + 1).Selected = True
            End If
            ModificataGrigliaFiltri = True
            AggiornaGriglia = True
        End If
        ' Column order follows the field rows, so a move needs a full rebuild of Griglia.
        If AggiornaGriglia = True Then
            AggiornaGrigliaNEW()
        End If
    End Sub

    Private Sub GrigliaFiltri_SelectionChanged(sender As Object, e As EventArgs) Handles GrigliaFiltri.SelectionChanged
    End Sub

    Private Sub GrigliaFiltri_CellMouseUp(sender As Object, e As DataGridViewCellMouseEventArgs) Handles GrigliaFiltri.CellMouseUp
        ' A mouse release on the up, down or field-name columns also rebuilds Griglia, besides the
        ' rebuild that GrigliaFiltri_MouseUp does for moves.
        If e.ColumnIndex = 3 Or e.ColumnIndex = 4 Or e.ColumnIndex = 6 Then
            AggiornaGrigliaNEW()
        End If
    End Sub

    Private Sub GrigliaFiltri_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GrigliaFiltri.KeyUp
        ' Every key pins the current cell to column 5 of the current row, so typing always lands
        ' in the search text whatever column was clicked.
        GrigliaFiltri.CurrentCell = GrigliaFiltri.Item(5, GrigliaFiltri.CurrentRow.Index)
    End Sub

    Private Sub GrigliaFiltri_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GrigliaFiltri.KeyDown
        GrigliaFiltri.CurrentCell = GrigliaFiltri.Item(5, GrigliaFiltri.CurrentRow.Index)
    End Sub

    Private Sub GrigliaFiltri_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles GrigliaFiltri.CellMouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub GrigliaFiltri_CellMouseMove(sender As Object, e As DataGridViewCellMouseEventArgs) Handles GrigliaFiltri.CellMouseMove
        ' Cursor hints: a hand over the clickable checkbox and arrow columns, a text cursor over
        ' the search column.
        If e.ColumnIndex = 2 Or e.ColumnIndex = 3 Or e.ColumnIndex = 4 Then
            Me.Cursor = Cursors.Hand
        ElseIf e.ColumnIndex = 5 Then
            Me.Cursor = Cursors.IBeam
        Else
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub ResetFiltri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetFiltri.Click
        ' After confirmation, with No as the default button, this rewrites the default fields,
        ' forgets saved widths, lays out and reloads the field grid, and rebuilds Griglia. The
        ' steps run in that order because each one reads what the previous one wrote.
        If MsgBox("Attenzione, eseguire il reset dei filtri di ricerca, quindi reimpostare quelli di default?", vbQuestion + vbYesNo + vbDefaultButton2) = vbNo Then Exit Sub
        InserisciFiltriDiDefault()
        ResetDimensioniGriglia()
        DimensionaGrigliaFiltri()
        CaricaGrigliaFiltri()
        AggiornaGrigliaNEW()
        GrigliaFiltri.ClearSelection()
        F_MsgBox.Show()
    End Sub

    ''' <summary>
    ''' Deletes every saved column width by the same 37-character prefix used to read and write
    ''' them.
    ''' </summary>
    Public Sub ResetDimensioniGriglia()
        Dim Comando As New MySqlClient.MySqlCommand
        Query = "DELETE From TabellaVariabiliKEY WHERE LEFT(NomeVariabile, 37) = 'F_ElencoAnagrafiche_LarghezzaColonna_'"
        Comando.CommandText = Query
        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()
        Comando.Dispose()
    End Sub

    ''' <summary>
    ''' Counts field rows whose visible checkbox in cell 2 is ticked.
    ''' </summary>
    Public Function ContaFiltriSelezionati() As Integer
        ContaFiltriSelezionati = 0
        For Indice As Integer = 0 To GrigliaFiltri.RowCount - 1
            If GrigliaFiltri.Rows(Indice).Cells(2).Value = True Then
                ContaFiltriSelezionati = ContaFiltriSelezionati + 1
            End If
        Next
        Return ContaFiltriSelezionati
    End Function

    ''' <summary>
    ''' Builds a DataView RowFilter expression and applies it to the bound DataTable, so filtering
    ''' happens in memory over the rows AggiornaGrigliaNEW loaded. Conditions are joined with 'and':
    ''' the type flag, then the active flag, then one per field row with search text, on the field
    ''' name in cell 6. Nothing happens until the grid is bound.
    ''' </summary>
    Public Sub CercaInGriglia()
        If Griglia.DataSource Is Nothing Then Exit Sub
        Dim IndiceRiga As Integer
        FiltroTMP = ""
        ' Each type choice maps to one flag column equal to 1; 'Tutti' and any other text add
        ' nothing.
        Select Case Tipologia.Text
            Case "Tutti"
            Case "Clienti"
                If FiltroTMP <> "" Then FiltroTMP = FiltroTMP & " and "
                FiltroTMP = FiltroTMP & "Cliente  = 1 "
            Case "Fornitori"
                If FiltroTMP <> "" Then FiltroTMP = FiltroTMP & " and "
                FiltroTMP = FiltroTMP & "Fornitore  = 1 "
            Case "Vettori"
                If FiltroTMP <> "" Then FiltroTMP = FiltroTMP & " and "
                FiltroTMP = FiltroTMP & "Vettore  = 1 "
            Case "Dipendenti"
                If FiltroTMP <> "" Then FiltroTMP = FiltroTMP & " and "
                FiltroTMP = FiltroTMP & "Dipendente  = 1 "
            Case "Azienda Privata"
                If FiltroTMP <> "" Then FiltroTMP = FiltroTMP & " and "
                FiltroTMP = FiltroTMP & "AziendaPrivata  = 1 "
            Case "Pubblica Amministrazione"
                If FiltroTMP <> "" Then FiltroTMP = FiltroTMP & " and "
                FiltroTMP = FiltroTMP & "PubblicaAmministrazione  = 1 "
            Case "Utente Privato"
                If FiltroTMP <> "" Then FiltroTMP = FiltroTMP & " and "
                FiltroTMP = FiltroTMP & "UtentePrivato  = 1 "
        End Select
        Select Case StatoAnagrafiche.Text
            Case "Tutte"
            Case "Solo Attive"
                If FiltroTMP <> "" Then FiltroTMP = FiltroTMP & " and "
                FiltroTMP = FiltroTMP & "Attiva = 1 "
            Case "Solo non Attive"
                If FiltroTMP <> "" Then FiltroTMP = FiltroTMP & " and "
                FiltroTMP = FiltroTMP & "Attiva  = 0 "
        End Select
        For IndiceRiga = 0 To GrigliaFiltri.RowCount - 1
            If GrigliaFiltri.Rows(IndiceRiga).Cells(5).FormattedValue <> "" Then
                If FiltroTMP <> "" Then FiltroTMP = FiltroTMP & " and "
                ' With CercaIniziali checked the field must start with the text, otherwise it may
                ' contain it anywhere. For Tipologia 'Clienti', status 'Solo Attive' and 'ros' in
                ' the RagioneSociale row, the filter is Cliente = 1 and Attiva = 1 and
                ' SUBSTRING(RagioneSociale, 1, 3) = 'ros'. Unchecked, the last part becomes
                ' RagioneSociale like '%ros%'.
                If CercaIniziali.Checked = False Then
                    FiltroTMP = FiltroTMP & "" & GrigliaFiltri.Rows(IndiceRiga).Cells(6).FormattedValue & " like '%" & FunzioniGenerali.ConvertiInStringa(GrigliaFiltri.Rows(IndiceRiga).Cells(5).FormattedValue) & "%' "
                Else
                    FiltroTMP = FiltroTMP & "SUBSTRING(" & GrigliaFiltri.Rows(IndiceRiga).Cells(6).FormattedValue & ", 1, " & Len(GrigliaFiltri.Rows(IndiceRiga).Cells(5).FormattedValue) & ") = '" & FunzioniGenerali.ConvertiInStringa(GrigliaFiltri.Rows(IndiceRiga).Cells(5).FormattedValue) & "' "
                End If
            End If
        Next
        ' With no condition the filter 'Indice > 0' is applied, which matches every loaded row
        ' because the query loads only Indice > 0.
        If FiltroTMP <> "" Then
            TryCast(Griglia.DataSource, DataTable).DefaultView.RowFilter = System.String.Format(FiltroTMP)
        Else
            TryCast(Griglia.DataSource, DataTable).DefaultView.RowFilter = System.String.Format("Indice > 0")
        End If
        Griglia.ClearSelection()
        ' Griglia.RowCount now counts only rows passing the filter, so the title shows how many
        ' are visible.
        Me.Text = "BelneNix    -    Elenco Anagrafiche  (visualizzate: " & Griglia.RowCount & ")"
    End Sub

    Private Sub Griglia_GotFocus(sender As Object, e As EventArgs) Handles Griglia.GotFocus
        ' Only one grid shows a selection at a time: focusing either one clears the other's.
        GrigliaFiltri.ClearSelection()
    End Sub

    Private Sub GrigliaFiltri_GotFocus(sender As Object, e As EventArgs) Handles GrigliaFiltri.GotFocus
        Griglia.ClearSelection()
    End Sub

    ''' <summary>
    ''' Ticks every field and rebuilds Griglia so every column shows.
    ''' </summary>
    Private Sub SelezionaTuttiFiltri_Click(sender As Object, e As EventArgs) Handles SelezionaTuttiFiltri.Click
        For Indice As Integer = 0 To GrigliaFiltri.RowCount - 1
            GrigliaFiltri.Rows(Indice).Cells(2).Value = True
        Next
        AggiornaGrigliaNEW()
    End Sub

    ''' <summary>
    ''' Unticks all but the first field row, so one column remains visible.
    ''' </summary>
    Private Sub DeselezionaTuttiFiltri_Click(sender As Object, e As EventArgs) Handles DeselezionaTuttiFiltri.Click
        For Indice As Integer = 0 To GrigliaFiltri.RowCount - 1
            GrigliaFiltri.Rows(Indice).Cells(2).Value = False
        Next
        GrigliaFiltri.Rows(0).Cells(2).Value = True
        AggiornaGrigliaNEW()
    End Sub

#Region "Esportazioni"

    ''' <summary>
    ''' Builds the Excel range text for the header cells of the visible columns. Each visible column
    ''' adds its letter from CorrispondenzaLetteraNumero, then '1' and a colon, and the trailing
    ''' colon is removed. With three visible columns mapped to A, B and C this gives 'A1:B1:C1',
    ''' spanning the header row from the first to the last visible column.
    ''' </summary>
    Public Function CreaStringaEsportazioneExcel() As String

        Dim FFF As String = ""
        Dim NumeroColonneVisibili As Integer = 0

        For Indice As Integer = 0 To Griglia.ColumnCount - 1
            If Griglia.Columns(Indice).Visible = True Then
                NumeroColonneVisibili = NumeroColonneVisibili + 1
                FFF = FFF & FunzioniGenerali.CorrispondenzaLetteraNumero(NumeroColonneVisibili) & "1:"
            End If
        Next
        FFF = FFF.Substring(0, FFF.Length - 1)

        Return FFF

    End Function

    ''' <summary>
    ''' Exports the visible columns of the filtered rows to a new .xlsx through late-bound Excel
    ''' automation with CreateObject, so Excel must be installed. Row 1 gets the captions in bold
    ''' white on grey, and grid row r goes to sheet row r + 2. Any error jumps to
    ''' ErroreEsportazione, which reports it and offers EsportaTXT instead.
    ''' </summary>
    Public Sub EsportaExcel()
        On Error GoTo ErroreEsportazione
        If Griglia.RowCount = 0 Then
            MsgBox("Attenzione, nessun record da esportare!", vbCritical + vbOKOnly)
            Exit Sub
        End If
        SaveFileDialog1.Filter = "File EXCEL|*.xlsx"
        SaveFileDialog1.FileName = "BelneNix_ElencoAnagrafiche"
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file xlsx"
        SaveFileDialog1.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        Dim NomeFILELDS As String
        If SaveFileDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            NomeFILELDS = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        ProgressBarMenu.Maximum = Griglia.RowCount
        ProgressBarMenu.Value = 0

        ' An existing file is deleted first, so SaveAs creates it anew instead of meeting Excel's
        ' overwrite prompt.
        If File.Exists(NomeFILELDS) Then
            File.Delete(NomeFILELDS)
        End If
        Cursor = Cursors.WaitCursor
        Dim Indice As Integer, Indice1 As Integer

        Dim objExcel As Object = CreateObject("Excel.Application")
        Dim objBook As Object = objExcel.Workbooks.Add
        Dim objSheet As Object = objBook.Worksheets(1)

        Dim ColonneVisibili As Integer = 0

        'FORMATTAZIONE INIZIALE COLONNE
        For Indice = 0 To Griglia.ColumnCount - 1
            If Griglia.Columns(Indice).Visible = True Then
                ColonneVisibili = ColonneVisibili + 1
                objSheet.Range(FunzioniGenerali.CorrispondenzaLetteraNumero(ColonneVisibili) & "1").Value = Griglia.Columns(Indice).HeaderText
                ' The pixel width divided by 7 approximates Excel's character-based column width;
                ' a 140-pixel column becomes 20.
                objSheet.Range(FunzioniGenerali.CorrispondenzaLetteraNumero(ColonneVisibili) & "1").ColumnWidth = Griglia.Columns(Indice).Width / 7
            End If
        Next

        objSheet.Range(CreaStringaEsportazioneExcel()).Font.Bold = True
        objSheet.Range(CreaStringaEsportazioneExcel()).Interior.Color = Drawing.Color.Gray
        objSheet.Range(CreaStringaEsportazioneExcel()).Font.Color = Drawing.Color.White

        For Indice = 0 To Griglia.RowCount - 1
            ColonneVisibili = 0
            For Indice1 = 0 To Griglia.ColumnCount - 1
                If Griglia.Columns(Indice1).Visible = True Then
                    ColonneVisibili = ColonneVisibili + 1
                    ' Cells are set to text format '@' before values go in, so values such as
                    ' postcodes keep their leading zeros instead of becoming numbers.
                    objSheet.Range(FunzioniGenerali.CorrispondenzaLetteraNumero(ColonneVisibili) & CStr(Indice + 2)).NumberFormat = "@"
                End If
            Next
            ColonneVisibili = 0
            For Indice1 = 0 To Griglia.ColumnCount - 1
                If Griglia.Columns(Indice1).Visible = True Then
                    ColonneVisibili = ColonneVisibili + 1
                    objSheet.Range(FunzioniGenerali.CorrispondenzaLetteraNumero(ColonneVisibili) & CStr(Indice + 2)).Value = Griglia.Rows(Indice).Cells(Indice1).FormattedValue
                End If
            Next
            ' The progress bar's Maximum is the row count, so it fills once per exported row.
            ProgressBarMenu.Value = ProgressBarMenu.Value + 1
        Next

        objBook.SaveAs(NomeFILELDS)
        objExcel.Quit()
        Cursor = Cursors.Default
        MsgBox("Esportazione completata!", vbOKOnly + vbInformation)
        ' The timer clears the progress bar after its interval.
        TimerProgressBarEsportazione.Start()
        Me.BringToFront()
        On Error GoTo 0
        Exit Sub

ErroreEsportazione:
        Cursor = Cursors.Default
        ' Error 57 is reported as the file being in use; any other error shows its number and
        ' description.
        If Err.Number = 57 Then
            MsgBox("File in uso!", vbCritical + vbOKOnly)
        Else
            MsgBox("Esportazione completata con errori:" & vbCrLf & Err.Number & " - " & Err.Description, vbExclamation + vbOKOnly)
        End If
        If MsgBox("Esportare i dati in un file di testo?", vbQuestion + vbYesNo) = vbYes Then EsportaTXT()
    End Sub

    ''' <summary>
    ''' Writes the filtered rows' visible cells as text lines with no header line. Each value is
    ''' followed by a semicolon, so every line ends with one. The writer opens in append mode, but
    ''' any existing file was deleted first, so the file holds just this export.
    ''' </summary>
    Public Sub EsportaTXT()
        SaveFileDialog1.Filter = "File TXT|*.txt"
        SaveFileDialog1.FileName = "BelneNix_ElencoAnagrafiche"
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file txt"
        SaveFileDialog1.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

        Dim NomeFILELDS As String
        If SaveFileDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            NomeFILELDS = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        ProgressBarMenu.Maximum = Griglia.RowCount
        ProgressBarMenu.Value = 0

        If File.Exists(NomeFILELDS) Then
            File.Delete(NomeFILELDS)
        End If
        Cursor = Cursors.WaitCursor
        Dim Indice As Integer, Indice1 As Integer

        Dim objWriter As New System.IO.StreamWriter(NomeFILELDS, True)

        Dim FFF As String = ""
        ' Grid row order, as currently sorted and filtered, is the order of the lines written.
        For Indice = 0 To Griglia.RowCount - 1
            For Indice1 = 0 To Griglia.ColumnCount - 1
                If Griglia.Columns(Indice1).Visible = True Then
                    FFF = FFF & Griglia.Rows(Indice).Cells(Indice1).FormattedValue & ";"
                End If
            Next
            objWriter.WriteLine(FFF)
            FFF = ""
            ProgressBarMenu.Value = ProgressBarMenu.Value + 1
        Next

        objWriter.Close()
        Cursor = Cursors.Default
        MsgBox("Esportazione completata!", vbOKOnly + vbInformation)
        TimerProgressBarEsportazione.Start()
        Me.BringToFront()
        On Error GoTo 0
    End Sub

#End Region

    Private Sub Esporta_Click(sender As Object, e As EventArgs) Handles Esporta.Click
        ' The Esporta button always tries Excel first; the text export is reached from its error
        ' path.
        EsportaExcel()
    End Sub

    Private Sub TimerProgressBarEsportazione_Tick(sender As Object, e As EventArgs) Handles TimerProgressBarEsportazione.Tick
        ' One tick resets the progress bar and stops the timer, so it fires once per export.
        ProgressBarMenu.Value = 0
        TimerProgressBarEsportazione.Stop()
        TimerProgressBarEsportazione.Enabled = False
    End Sub
End Class
