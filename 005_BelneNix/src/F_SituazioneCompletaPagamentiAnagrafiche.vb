' Builds a statement of due instalments (scadenze) for customers and suppliers from MySQL, showing
' each instalment's amount, what has been paid and what remains, grouped by anagrafica with totals
' blocks. The filter handlers (Tutti/SoloClienti/SoloFornitori, anagrafica, agent, cutoff date,
' options) only clear the visible grid through DimensionaGriglia and re-enable VisualizzaEstratti.
' Clicking that button runs Aggiorna, which fills the hidden GrigliaTemp from the database and
' loads all payments into DataTableTabellaPagamentiScadenze. It then rebuilds the visible Griglia
' columns and lets CompilaGriglia copy the rows across by column index. The compiled Griglia is
' then the source for the Excel or text export and for the print table written through
' ConnessioneDBL.
Imports MySql.Data.MySqlClient
Public Class F_SituazioneCompletaPagamentiAnagrafiche
    ''' <summary>
    ''' Set while the anagrafica combos are reloaded or cleared in code, so
    ''' RagioneSociale_SelectedIndexChanged returns at once instead of loading an anagrafica and
    ''' resetting the grid for each intermediate change.
    ''' </summary>
    Dim NonFareSelectedIndexChanged As Boolean
    ''' <summary>
    ''' Running totals that Aggiorna zeroes at the start of every refresh; the totals CompilaGriglia
    ''' writes into the grid come from its own local variables.
    ''' </summary>
    Private TotaleAvereTMP As Double
    Private TotaleDareTMP As Double
    Private TotaleAvereSaldatoTMP As Double
    Private TotaleDareSaldatoTMP As Double
    ''' <summary>
    ''' While True, Aggiorna exits at its first line without touching either grid.
    ''' </summary>
    Private NonLanciareAggiorna As Boolean
    ''' <summary>
    ''' Kept as a field instead of being rebuilt in DimensionaGriglia like the other columns, so the
    ''' Resize handler can widen it with the form; DimensionaGriglia removes it with ColumnCount = 0
    ''' and inserts the same object again at index 1.
    ''' </summary>
    Dim ColumnRagioneSociale As New DataGridViewTextBoxColumn
    ''' <summary>
    ''' Holds every payment row (scadenza key, date, description, amount) loaded by
    ''' CaricaDatasetPagamentiScadenze, so TrovaImportoPagatoAl can query it in memory instead of
    ''' running one database query per instalment.
    ''' </summary>
    Dim DataTableTabellaPagamentiScadenze As New DataTable

    'CHIUDI
    Private Sub Chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub

    Private Sub F_SituazioneCompletaPagamentiAnagrafiche_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        ' The name column absorbs all width beyond 1280 pixels: at a form width of 1280 it is 182
        ' wide, at 1480 it is 382.
        ColumnRagioneSociale.Width = 182 + Me.Width - 1280

    End Sub

    Private Sub F_SituazioneCompletaPagamentiAnagrafiche_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The window size is restored only when ResizeForm.ini exists in the shared folder. If its
        ' Full entry for this form's name is "No", the saved Width and Height are applied and the
        ' form is centred. "Si" maximises the form, and any other value leaves the designer size.
        If System.IO.File.Exists(g_CartellaCondivisa & "\ResizeForm.ini") Then
            If LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "No" Then
                Me.Width = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Width", "", False)
                Me.Height = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Height", "", False)
                ' Integer division centres the form on the working area: with a 1920×1040 area and
                ' a 1280×800 form, Top = 520 − 400 = 120 and Left = 960 − 640 = 320.
                Me.Top = My.Computer.Screen.WorkingArea.Height \ 2 - Me.Height \ 2
                Me.Left = My.Computer.Screen.WorkingArea.Width \ 2 - Me.Width \ 2
            ElseIf LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "Si" Then
                Me.WindowState = FormWindowState.Maximized
            End If
        End If
    End Sub

    Private Sub F_SituazioneCompletaPagamentiAnagrafiche_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Errors are ignored so that a failure closing the preview or saving settings never stops
        ' the form from closing.
        On Error Resume Next
        F_AnteprimaDiStampa.Close()
        ' Boolean.GetHashCode returns 1 for True and 0 for False, so both check states are stored
        ' as 1/0 integers and read back through Converti10 in the Load handler.
        ScriviVarInteger("F_SituazioneCompletaPagamentiAnagrafiche_OmettiScadenzeSaldate", OmettiScadenzeSaldate.Checked.GetHashCode)
        ScriviVarInteger("F_SituazioneCompletaPagamentiAnagrafiche_VisualizzaTutteLeScadenze", VisualizzaTutteLeScadenze.Checked.GetHashCode)
        SalvaDimensioniDelForm(Me.Name, Me.Width, Me.Height, Me.WindowState)
        On Error GoTo 0
    End Sub

    Private Sub F_SituazioneCompletaPagamentiAnagrafiche_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)
        If g_IconaFormImposta = True Then Me.Icon = g_IconaForm
        Me.Text = "BelneNix    -    Estratto Conto Clienti / Fornitori"
        Griglia.DefaultCellStyle.Font = New Font("Arial", 8, FontStyle.Regular)
        Griglia.DefaultCellStyle.ForeColor = Color.Black
        Griglia.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        Griglia.ColumnHeadersDefaultCellStyle.ForeColor = Color.Black

        GrigliaTemp.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaTemp.DefaultCellStyle.ForeColor = Color.Black
        ' The guard is raised around the first combo fill so that clearing and refilling items in
        ' CaricaComboRagioneSociale does not run the selection handler.
        NonFareSelectedIndexChanged = True
        CaricaComboRagioneSociale()
        NonFareSelectedIndexChanged = False
        OmettiScadenzeSaldate.Checked = Converti10(LeggiVarInteger("F_SituazioneCompletaPagamentiAnagrafiche_OmettiScadenzeSaldate"))
        VisualizzaTutteLeScadenze.Checked = Converti10(LeggiVarInteger("F_SituazioneCompletaPagamentiAnagrafiche_VisualizzaTutteLeScadenze"))
        CaricaAgenti()
        ' Leaves an empty grid with its columns and VisualizzaEstratti enabled; nothing is queried
        ' for the statement until the user clicks it.
        DimensionaGriglia()

    End Sub

    ''' <summary>
    ''' Refills both combos in lockstep: IndiceAnagrafica.Items(i) is the key of
    ''' RagioneSociale.Items(i), with a blank entry at index 0 in both.
    ''' RagioneSociale_SelectedIndexChanged relies on this when it copies the key by index. The text
    ''' in each combo is saved and put back around its Items.Clear so a reload keeps what the user
    ''' typed.
    ''' </summary>
    Public Sub CaricaComboRagioneSociale()
        Dim comando As New MySqlCommand
        Dim lettore As MySqlDataReader
        Dim ValoreCampo As String

        ValoreCampo = RagioneSociale.Text
        RagioneSociale.Text = ""
        RagioneSociale.Items.Clear()
        RagioneSociale.Text = ValoreCampo

        ValoreCampo = IndiceAnagrafica.Text
        IndiceAnagrafica.Text = ""
        IndiceAnagrafica.Items.Clear()
        IndiceAnagrafica.Text = ValoreCampo

        RagioneSociale.Items.Add("")
        IndiceAnagrafica.Items.Add("")

        ' Only rows with Indice above 0 are listed. The optional Fornitore or Cliente condition
        ' follows the current choice, and ordering by RagioneSociale sets the order of the
        ' drop-down.
        g_Comando = " select Indice, RagioneSociale from TabellaAnagrafiche where Indice > 0 "
        If SoloFornitori.Checked = True Then
            g_Comando += " and Fornitore = 1 "
        End If
        If SoloClienti.Checked = True Then
            g_Comando += " and Cliente = 1 "
        End If
        g_Comando += "ORDER by RagioneSociale"

        comando.CommandText = g_Comando
        comando.Connection = ConnessioneDB
        ' The reader is closed before the method returns because a MySQL connection accepts one
        ' open reader at a time and ConnessioneDB is shared by every query in this form.
        lettore = comando.ExecuteReader
        If lettore.HasRows Then
            While lettore.Read
                IndiceAnagrafica.Items.Add(lettore("Indice"))
                RagioneSociale.Items.Add(lettore("RagioneSociale"))
            End While
        End If
        lettore.Close()
    End Sub

    ''' <summary>
    ''' Looks up the Codice of the selected anagrafica key; Val turns an empty or non-numeric
    ''' IndiceAnagrafica into 0. When no row matches, CodiceRagioneSociale keeps its previous text,
    ''' which is why the selection handler blanks it itself when the key is 0. AggiornaGrigliaTemp
    ''' filters on CodiceRagioneSociale.
    ''' </summary>
    Public Sub CaricaDatiAnagrafica()
        Dim comando As New MySqlCommand

        g_Comando = " select Codice" & _
        " from TabellaAnagrafiche" & _
        " where indice = " & Val(IndiceAnagrafica.Text) & " "

        comando.CommandText = g_Comando
        comando.Connection = ConnessioneDB
        Dim lettoreAnagrafica As MySqlDataReader = comando.ExecuteReader
        If lettoreAnagrafica.HasRows Then
            lettoreAnagrafica.Read()
            CodiceRagioneSociale.Text = (lettoreAnagrafica("Codice"))
        End If
        lettoreAnagrafica.Close()
    End Sub

    ''' <summary>
    ''' Refills the agent combos from TabellaAgenti, already loaded in DataSetGenericoDiAppoggio, in
    ''' lockstep like the anagrafica combos. CodiceAgente.Items(i) holds the code for
    ''' Agente.Items(i), and both have a blank at index 0. Errors are suppressed.
    ''' </summary>
    Public Sub CaricaAgenti()
        On Error Resume Next
        Dim Riga As Integer
        Dim ValoreCampo As String
        ValoreCampo = Agente.Text
        Agente.Text = ""
        Agente.Items.Clear()
        Agente.Text = ValoreCampo
        ValoreCampo = CodiceAgente.Text
        CodiceAgente.Text = ""
        CodiceAgente.Items.Clear()
        CodiceAgente.Text = ValoreCampo
        CodiceAgente.Items.Add("")
        Agente.Items.Add("")
        For Riga = 0 To DataSetGenericoDiAppoggio.Tables("TabellaAgenti").Rows.Count - 1
            CodiceAgente.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaAgenti").Rows(Riga).Item("Codice"))
            Agente.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaAgenti").Rows(Riga).Item("Agente"))
        Next
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Clearing the name with the keyboard resets the grid, since the results shown no longer match
    ''' the filter.
    ''' </summary>
    Private Sub RagioneSociale_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RagioneSociale.KeyUp
        If RagioneSociale.Text = "" Then
            DimensionaGriglia()
        End If
    End Sub
    ''' <summary>
    ''' Copies the key at the same index as the chosen name, then looks up its Codice. Picking the
    ''' blank first entry gives key 0, so the code is cleared and the next query runs without an
    ''' anagrafica filter. Errors are suppressed. The grid is reset because the filter changed.
    ''' </summary>
    Private Sub RagioneSociale_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RagioneSociale.SelectedIndexChanged
        On Error Resume Next
        If NonFareSelectedIndexChanged = True Then Exit Sub
        IndiceAnagrafica.Text = IndiceAnagrafica.Items(RagioneSociale.SelectedIndex)
        CaricaDatiAnagrafica()
        If Val(IndiceAnagrafica.Text) = 0 Then
            CodiceRagioneSociale.Text = ""
        End If
        DimensionaGriglia()
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Any key except Enter (character code 13) drops the selected key and code, so freely typed
    ''' text never keeps filtering on an anagrafica chosen earlier; a new pick from the list sets
    ''' them again through the selection handler.
    ''' </summary>
    Private Sub RagioneSociale_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles RagioneSociale.KeyPress
        Dim Tasto As Short
        Tasto = Asc(e.KeyChar)
        Select Case Tasto
            Case 13
            Case Else
                IndiceAnagrafica.Text = ""
                CodiceRagioneSociale.Text = ""
        End Select
    End Sub

    ''' <summary>
    ''' The three choices share one sequence. The handler recolours, then clears the anagrafica
    ''' selection under the guard so the combo reload does not fire the selection handler. It then
    ''' reloads the names for the new Cliente/Fornitore filter and resets the grid. A previously
    ''' selected anagrafica is dropped along with its code.
    ''' </summary>
    Private Sub Tutti_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Tutti.MouseUp
        ColoraCheck()
        NonFareSelectedIndexChanged = True
        IndiceAnagrafica.Text = ""
        CodiceRagioneSociale.Text = ""
        RagioneSociale.Text = ""
        CaricaComboRagioneSociale()
        NonFareSelectedIndexChanged = False
        DimensionaGriglia()
        Griglia.Focus()
    End Sub

    ''' <summary>
    ''' Same sequence as Tutti_MouseUp, with the reloaded combo limited to rows with Fornitore = 1.
    ''' </summary>
    Private Sub SoloFornitori_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SoloFornitori.MouseUp
        ColoraCheck()
        NonFareSelectedIndexChanged = True
        IndiceAnagrafica.Text = ""
        CodiceRagioneSociale.Text = ""
        RagioneSociale.Text = ""
        CaricaComboRagioneSociale()
        NonFareSelectedIndexChanged = False
        DimensionaGriglia()
        Griglia.Focus()
    End Sub

    ''' <summary>
    ''' Same sequence as Tutti_MouseUp, with the reloaded combo limited to rows with Cliente = 1.
    ''' </summary>
    Private Sub SoloClienti_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SoloClienti.MouseUp
        ColoraCheck()
        NonFareSelectedIndexChanged = True
        IndiceAnagrafica.Text = ""
        CodiceRagioneSociale.Text = ""
        RagioneSociale.Text = ""
        CaricaComboRagioneSociale()
        NonFareSelectedIndexChanged = False
        DimensionaGriglia()
        Griglia.Focus()
    End Sub

    ''' <summary>
    ''' Highlights the checked choice and greys the other two. The checks run in order, so if more
    ''' than one were checked the last one tested would win; if none is checked the colours stay as
    ''' they were.
    ''' </summary>
    Public Sub ColoraCheck()
        If Tutti.Checked = True Then
            Tutti.ForeColor = Color.FromArgb(192, 64, 0)
            SoloFornitori.ForeColor = Color.DimGray
            SoloClienti.ForeColor = Color.DimGray
        End If
        If SoloFornitori.Checked = True Then
            Tutti.ForeColor = Color.DimGray
            SoloFornitori.ForeColor = Color.FromArgb(192, 64, 0)
            SoloClienti.ForeColor = Color.DimGray
        End If
        If SoloClienti.Checked = True Then
            Tutti.ForeColor = Color.DimGray
            SoloFornitori.ForeColor = Color.DimGray
            SoloClienti.ForeColor = Color.FromArgb(192, 64, 0)
        End If
    End Sub

    ''' <summary>
    ''' LabelRagioneSociale acts as a placeholder over the empty combo. Clicking it or focusing the
    ''' combo hides it. LostFocus and TextChanged show it again only when the text is empty and the
    ''' combo is not focused.
    ''' </summary>
    Private Sub LabelRagioneSociale_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelRagioneSociale.Click
        LabelRagioneSociale.Visible = False
        RagioneSociale.Focus()
    End Sub

    Private Sub RagioneSociale_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles RagioneSociale.GotFocus
        LabelRagioneSociale.Visible = False
        ' Selecting the whole name lets the next keystroke replace it.
        If RagioneSociale.Text <> "" Then
            RagioneSociale.SelectAll()
        End If
    End Sub
    Private Sub RagioneSociale_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles RagioneSociale.LostFocus
        If RagioneSociale.Text = "" Then
            LabelRagioneSociale.Visible = True
        Else
            LabelRagioneSociale.Visible = False
        End If
    End Sub

    Private Sub RagioneSociale_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RagioneSociale.TextChanged
        If RagioneSociale.Text = "" And RagioneSociale.Focused = False Then
            LabelRagioneSociale.Visible = True
        Else
            LabelRagioneSociale.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Sums the payments recorded for one scadenza up to the cutoff date in SituazioneAl, read from
    ''' the in-memory table. CaricaDatasetPagamentiScadenze must have run first; AggiornaGrigliaTemp
    ''' calls it before CompilaGriglia. Example: a payment of 100 before the cutoff and one of 50
    ''' after it give 100. No matching rows give 0. DateValue fails on text that is not a date, so
    ''' CompilaGriglia checks IsDateCris before calling.
    ''' </summary>
    Public Function TrovaImportoPagatoAl(ByVal IndiceScadenzaTMP As Long) As Double
        Dim RigheTrovate() As DataRow
        Dim Trovato As DataRow
        Dim ImportoPagato As Double = 0

        RigheTrovate = DataTableTabellaPagamentiScadenze.Select("IndiceAssociatoScadenza = " & IndiceScadenzaTMP & " and DataPagamento <= '" & DateValue(SituazioneAl.Text) & "'")
        If RigheTrovate.Count > 0 Then
            For Each Trovato In RigheTrovate
                ImportoPagato += Trovato("ImportoPagamento")
            Next
        End If
        Return ImportoPagato
    End Function

    ''' <summary>
    ''' Runs the refresh in a fixed order. AggiornaGrigliaTemp fills GrigliaTemp and the payments
    ''' table, DimensionaGriglia clears and rebuilds the visible columns, and CompilaGriglia reads
    ''' GrigliaTemp by column index. Meanwhile the grid is hidden and the three group boxes are
    ''' disabled. DoEvents lets the wait cursor and the disabled state repaint between steps.
    ''' </summary>
    Public Sub Aggiorna()
        If NonLanciareAggiorna = True Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Griglia.Visible = False
        GroupBox5.Enabled = False
        GroupBox6.Enabled = False
        GroupBox7.Enabled = False
        ' The caption above the name column follows the current Cliente/Fornitore choice.
        If Tutti.Checked = True Then Label19.Text = "Cliente / Fornitore"
        If SoloFornitori.Checked = True Then Label19.Text = "Fornitore"
        If SoloClienti.Checked = True Then Label19.Text = "Cliente"
        TotaleAvereTMP = 0
        TotaleDareTMP = 0
        TotaleAvereSaldatoTMP = 0
        TotaleDareSaldatoTMP = 0
        AggiornaGrigliaTemp()
        Application.DoEvents()
        DimensionaGriglia()
        Application.DoEvents()
        CompilaGriglia()
        Application.DoEvents()
        GroupBox5.Enabled = True
        GroupBox6.Enabled = True
        GroupBox7.Enabled = True
        Griglia.Visible = True
        Me.Cursor = Cursors.Default
        ' DimensionaGriglia hides LabelNessuDato, so the empty-result notice is decided only here,
        ' after compiling, from the row count of GrigliaTemp.
        If GrigliaTemp.RowCount > 0 Then
            LabelNessuDato.Visible = False
        Else
            LabelNessuDato.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Clears the visible grid and rebuilds its eleven columns; the filter handlers call it so
    ''' stale results vanish, and it re-enables VisualizzaEstratti. Column positions are shared with
    ''' CompilaGriglia, Griglia_Click, both exports and PreparaStampa: 0 hidden code, 1 name or
    ''' description, 2 Scadenza, 3 document link, 4 hidden description, 5 Pagamento, 6 Avere, 7
    ''' Dare, 8 Residuo, 9 Pagato, 10 hidden document key.
    ''' </summary>
    Public Sub DimensionaGriglia()
        Dim x As Integer
        Dim Colonna1 As DataGridViewTextBoxColumn
        Dim Colonna2 As DataGridViewTextBoxColumn
        Dim Colonna3 As DataGridViewTextBoxColumn
        Dim Colonna4 As DataGridViewTextBoxColumn
        Dim Colonna4b As DataGridViewLinkColumn
        Dim Colonna5 As DataGridViewTextBoxColumn
        Dim Colonna6 As DataGridViewTextBoxColumn
        Dim Colonna7 As DataGridViewTextBoxColumn
        Dim Colonna9 As DataGridViewTextBoxColumn
        Dim Colonna10 As DataGridViewTextBoxColumn

        ' Rows and data source are dropped before ColumnCount = 0 removes every column, including
        ' the reused ColumnRagioneSociale, so the inserts below start from an empty grid.
        Griglia.Rows.Clear()
        Griglia.DataSource = Nothing
        Griglia.RowCount = 1
        Griglia.CurrentCell = Nothing
        Griglia.ColumnCount = 0
        Griglia.Refresh()
        Griglia.AutoGenerateColumns = False

        Colonna1 = New DataGridViewTextBoxColumn
        Colonna1.HeaderText = " "
        Colonna1.Width = 50

        ColumnRagioneSociale.HeaderText = " "
        ' Same formula as the Resize handler: 182 at a form width of 1280, plus one pixel per
        ' pixel of extra width.
        ColumnRagioneSociale.Width = 182 + Me.Width - 1280
        ColumnRagioneSociale.DefaultCellStyle.Font = New Font("Arial", 8, FontStyle.Bold)


        Colonna2 = New DataGridViewTextBoxColumn
        Colonna2.HeaderText = "Scadenza"
        Colonna2.DefaultCellStyle.Font = New Font("Arial", 8, FontStyle.Bold)
        Colonna2.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Colonna2.Width = 70

        ' Column 3 is a link column so the document reference looks clickable; Griglia_Click opens
        ' the document when a cell in this column is clicked.
        Colonna4b = New DataGridViewLinkColumn
        Colonna4b.HeaderText = "Rif. documento"
        ' The colours go to the cell template, as .NET does for a column not yet in a grid (Mono's
        ' column setters reach for the grid and fail).
        CType(Colonna4b.CellTemplate, DataGridViewLinkCell).ActiveLinkColor = Color.FromArgb(0, 0, 255)
        CType(Colonna4b.CellTemplate, DataGridViewLinkCell).VisitedLinkColor = Color.FromArgb(0, 0, 255)
        Colonna4b.Width = 240

        Colonna3 = New DataGridViewTextBoxColumn
        Colonna3.HeaderText = "Descrizione"
        Colonna3.Width = 100

        Colonna6 = New DataGridViewTextBoxColumn
        Colonna6.HeaderText = "Pagamento"
        Colonna6.Width = 200


        ' Avere amounts are green and Dare amounts red. Their selection colours equal the normal
        ' ones, so a selected row looks unselected.
        Colonna5 = New DataGridViewTextBoxColumn
        Colonna5.HeaderText = "Avere"
        Colonna5.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Colonna5.DefaultCellStyle.Format = g_FormatoValuta
        Colonna5.DefaultCellStyle.Font = New Font("Arial", 8, FontStyle.Bold)

        Colonna5.DefaultCellStyle.BackColor = Color.White
        Colonna5.DefaultCellStyle.ForeColor = Color.Green
        Colonna5.DefaultCellStyle.SelectionBackColor = Color.White
        Colonna5.DefaultCellStyle.SelectionForeColor = Color.Green

        Colonna5.Width = 70

        Colonna4 = New DataGridViewTextBoxColumn
        Colonna4.HeaderText = "Dare"
        Colonna4.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Colonna4.DefaultCellStyle.Format = g_FormatoValuta
        Colonna4.DefaultCellStyle.Font = New Font("Arial", 8, FontStyle.Bold)

        Colonna4.DefaultCellStyle.BackColor = Color.White
        Colonna4.DefaultCellStyle.ForeColor = Color.Red
        Colonna4.DefaultCellStyle.SelectionBackColor = Color.White
        Colonna4.DefaultCellStyle.SelectionForeColor = Color.Red

        Colonna4.Width = 70

        Colonna10 = New DataGridViewTextBoxColumn
        Colonna10.HeaderText = "Residuo"
        Colonna10.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Colonna10.DefaultCellStyle.Format = g_FormatoValuta
        Colonna10.DefaultCellStyle.Font = New Font("Arial", 8, FontStyle.Bold)

        Colonna10.DefaultCellStyle.BackColor = Color.White
        Colonna10.DefaultCellStyle.ForeColor = Color.DimGray
        Colonna10.DefaultCellStyle.SelectionBackColor = Color.White
        Colonna10.DefaultCellStyle.SelectionForeColor = Color.DimGray

        Colonna10.Width = 70

        Colonna9 = New DataGridViewTextBoxColumn
        Colonna9.HeaderText = "Pagato"
        Colonna9.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Colonna9.DefaultCellStyle.Format = g_FormatoValuta
        Colonna9.DefaultCellStyle.Font = New Font("Arial", 8, FontStyle.Bold)

        Colonna9.DefaultCellStyle.BackColor = Color.White
        Colonna9.DefaultCellStyle.ForeColor = Color.Black
        Colonna9.DefaultCellStyle.SelectionBackColor = Color.White
        Colonna9.DefaultCellStyle.SelectionForeColor = Color.Black

        Colonna9.Width = 70

        Colonna7 = New DataGridViewTextBoxColumn
        Colonna7.HeaderText = "IndiceDocumento"
        Colonna7.Width = 200

        Griglia.Columns.Insert(0, Colonna1)
        Griglia.Columns.Insert(1, ColumnRagioneSociale)
        Griglia.Columns.Insert(2, Colonna2)
        Griglia.Columns.Insert(3, Colonna4b)
        Griglia.Columns.Insert(4, Colonna3)
        Griglia.Columns.Insert(5, Colonna6)
        Griglia.Columns.Insert(6, Colonna5)
        Griglia.Columns.Insert(7, Colonna4)
        Griglia.Columns.Insert(8, Colonna10)
        Griglia.Columns.Insert(9, Colonna9)
        Griglia.Columns.Insert(10, Colonna7)

        ' The hidden columns still carry data: 0 holds the anagrafica code on header rows, 4 a
        ' copy of the description, and 10 the document key read by Griglia_Click.
        Griglia.Columns(0).Visible = False
        Griglia.Columns(4).Visible = False
        Griglia.Columns(10).Visible = False

        ' Sorting is disabled because the row order itself carries the groups, header rows and
        ' totals blocks.
        For x = 0 To Griglia.ColumnCount - 1
            Griglia.Columns(x).SortMode = DataGridViewColumnSortMode.NotSortable
        Next x
        VisualizzaEstratti.Enabled = True
        LabelNessuDato.Visible = False
    End Sub

    ''' <summary>
    ''' Copies GrigliaTemp into Griglia one instalment at a time. It inserts a dark header row
    ''' whenever Codice changes and a totals block after the last row of each group. GrigliaTemp is
    ''' read by position: 0 Codice, 1 RagioneSociale, 2 Data, 3 Riferimento, 4 Dare, 5 Avere, 6
    ''' stored residue, 7 stored paid total, 8 CodicePagamento, 9 Pagamento, 10 Descrizione255, 11
    ''' document key, 12 scadenza key.
    ''' </summary>
    Public Sub CompilaGriglia()
        Dim CodicePrecedente As String = ""
        Dim Codice As String
        Dim NomeRagioneSociale As String = ""
        Dim Riferimento As String
        Dim Dare As Double
        Dim Avere As Double
        Dim Descrizione As String
        Dim Pagamento As String
        Dim Descrizione255 As String
        Dim IndiceDocumento As Long
        Dim BeginScad As Boolean
        Dim CodicePagamento As String
        Dim ResiduoDaPagare As Double
        Dim TotaleAvere As Double
        Dim TotaleDare As Double
        Dim TotaleAvereSaldato As Double
        Dim TotaleDareSaldato As Double
        Dim AggiungiTotali As Boolean
        Dim TotaleImportoPagato As Double
        Dim x As Integer

        ' The progress bar counts GrigliaTemp rows; the timer started at the end clears it.
        ProgressBarMenu.Maximum = GrigliaTemp.RowCount
        ProgressBarMenu.Value = 0
        Me.Cursor = Cursors.WaitCursor
        TotaleAvere = 0
        TotaleDare = 0
        TotaleAvereSaldato = 0
        TotaleDareSaldato = 0
        IndiceDocumento = 0
        If GrigliaTemp.RowCount > 0 Then
            For x = 0 To GrigliaTemp.RowCount - 1


                Codice = GrigliaTemp.Rows(x).Cells(0).FormattedValue
                NomeRagioneSociale = GrigliaTemp.Rows(x).Cells(1).FormattedValue
                ' Riferimento takes the Data column, shown under Scadenza, and Descrizione takes
                ' the Riferimento column, shown in the document link column.
                Riferimento = GrigliaTemp.Rows(x).Cells(2).FormattedValue
                Descrizione = GrigliaTemp.Rows(x).Cells(3).FormattedValue
                Dare = ConvertiInNumeroPerDB(GrigliaTemp.Rows(x).Cells(4).FormattedValue)
                Avere = ConvertiInNumeroPerDB(GrigliaTemp.Rows(x).Cells(5).FormattedValue)
                ' With a valid cutoff date, the paid amount is recomputed from payments up to that
                ' date and the residue follows from the instalment amount. Dare 1000 with 400 paid
                ' by the cutoff leaves 600; an instalment with no Dare uses Avere instead. Without
                ' a date, the stored ResiduoDaPagare and TotaleImportoPagato columns are used as
                ' they are.
                If IsDateCris(SituazioneAl.Text) = True Then

                    TotaleImportoPagato = TrovaImportoPagatoAl(GrigliaTemp.Rows(x).Cells(12).FormattedValue)
                    If Dare > 0 Then
                        ResiduoDaPagare = Dare - TotaleImportoPagato
                    Else
                        ResiduoDaPagare = Avere - TotaleImportoPagato
                    End If
                Else
                    TotaleImportoPagato = ConvertiInNumeroPerDB(GrigliaTemp.Rows(x).Cells(7).FormattedValue)
                    ResiduoDaPagare = ConvertiInNumeroPerDB(GrigliaTemp.Rows(x).Cells(6).FormattedValue)
                End If
                ' Pagamento reads column 8 (CodicePagamento) and CodicePagamento reads column 9
                ' (Pagamento); the latter is what grid column 5 shows.
                Pagamento = GrigliaTemp.Rows(x).Cells(8).FormattedValue
                CodicePagamento = GrigliaTemp.Rows(x).Cells(9).FormattedValue
                Descrizione255 = GrigliaTemp.Rows(x).Cells(10).FormattedValue
                IndiceDocumento = Val(GrigliaTemp.Rows(x).Cells(11).FormattedValue)
                AggiungiTotali = False

                ' With OmettiScadenzeSaldate checked, an instalment whose residue is exactly 0
                ' sets AggiungiTotali and is skipped. It adds no row, adds nothing to the totals
                ' and does not update CodicePrecedente. A residue that is not exactly 0, including
                ' a negative one, is still shown.
                If OmettiScadenzeSaldate.Checked = True Then
                    If ResiduoDaPagare = 0 Then
                        AggiungiTotali = True
                    End If
                End If
                If AggiungiTotali = False Then 'Se non devo aggiungere i Totali, aggiungo i dati normalmente
                    ' The first row of a new Codice adds two rows: a dark header with code and
                    ' name, then the detail row. Later rows of the same Codice add only the detail
                    ' row. PreparaStampa recognises headers by this DarkGray back colour.
                    If CodicePrecedente = "" Or CodicePrecedente <> Codice Then
                        Griglia.Rows.Add(2)
                        Griglia.Rows(Griglia.RowCount - 2).Cells(0).Value = Codice
                        Griglia.Rows(Griglia.RowCount - 2).Cells(1).Value = NomeRagioneSociale
                        Griglia.Rows(Griglia.RowCount - 2).DefaultCellStyle.BackColor = Color.DarkGray
                        Griglia.Rows(Griglia.RowCount - 2).DefaultCellStyle.ForeColor = Color.White

                        Griglia(1, Griglia.RowCount - 2).Style.Font = New Font("Arial", 9, FontStyle.Bold)
                    Else
                        Griglia.Rows.Add(1)

                        'Grassetto carattere eliminato per renderlo uniforme.
                        Griglia(1, Griglia.RowCount - 1).Style.Font = New Font("Arial", 8, FontStyle.Regular)
                    End If

                    ' Detail rows leave column 0 empty and put Descrizione255 in the name column,
                    ' so only header rows carry the code and the anagrafica name.
                    Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value = "" 'Codice
                    Griglia.Rows(Griglia.RowCount - 1).Cells(1).Value = Descrizione255 'RagioneSociale

                    'Grassetto carattere eliminato per renderlo uniforme.
                    Griglia(1, Griglia.RowCount - 1).Style.Font = New Font("Arial", 8, FontStyle.Regular)


                    Griglia.Rows(Griglia.RowCount - 1).Cells(2).Value = Riferimento
                    Griglia.Rows(Griglia.RowCount - 1).Cells(3).Value = Descrizione
                    Griglia.Rows(Griglia.RowCount - 1).Cells(4).Value = Descrizione255
                    Griglia.Rows(Griglia.RowCount - 1).Cells(5).Value = CodicePagamento

                    ' Zero amounts are written as empty strings instead of 0, leaving blank cells;
                    ' the Excel export writes empty cells for them.
                    If Avere <> 0 Then
                        Griglia.Rows(Griglia.RowCount - 1).Cells(6).Value = Avere
                    Else
                        Griglia.Rows(Griglia.RowCount - 1).Cells(6).Value = ""
                    End If

                    If Dare <> 0 Then
                        Griglia.Rows(Griglia.RowCount - 1).Cells(7).Value = Dare
                    Else
                        Griglia.Rows(Griglia.RowCount - 1).Cells(7).Value = ""
                    End If


                    If ResiduoDaPagare <> 0 Then
                        Griglia.Rows(Griglia.RowCount - 1).Cells(8).Value = ResiduoDaPagare
                    Else
                        Griglia.Rows(Griglia.RowCount - 1).Cells(8).Value = ""
                    End If

                    If TotaleImportoPagato <> 0 Then
                        Griglia.Rows(Griglia.RowCount - 1).Cells(9).Value = TotaleImportoPagato
                    Else
                        Griglia.Rows(Griglia.RowCount - 1).Cells(9).Value = ""
                    End If

                    Griglia(9, Griglia.RowCount - 1).Style.ForeColor = Color.DimGray

                    Griglia.Rows(Griglia.RowCount - 1).Cells(10).Value = IndiceDocumento
                    ' Group totals sum Avere and Dare, and split the paid amounts by whether the
                    ' instalment has an Avere or a Dare amount.
                    TotaleDare += Dare
                    TotaleAvere += Avere
                    If Avere <> 0 Then
                        TotaleAvereSaldato += TotaleImportoPagato
                    End If
                    If Dare <> 0 Then
                        TotaleDareSaldato += TotaleImportoPagato
                    End If
                    CodicePrecedente = Codice
                    ' BeginScad marks the row after which a totals block is written. It is set
                    ' when the next GrigliaTemp row has a different Codice, or when this is the
                    ' last row. The comparison looks at the next row even if that row will be
                    ' skipped as settled.
                    If GrigliaTemp.RowCount - 1 > x Then
                        If (CodicePrecedente <> GrigliaTemp.Rows(x + 1).Cells(0).FormattedValue) Or (GrigliaTemp.RowCount - 1 = x) Then
                            BeginScad = True
                        End If
                    End If
                    If (GrigliaTemp.RowCount - 1 = x) Then BeginScad = True


                    ' With settled instalments hidden, the last visible row of a group may come
                    ' before settled rows that are skipped, and skipped rows never set BeginScad.
                    ' This look-ahead writes the totals now when no later row has a stored residue
                    ' above 0. It checks all later rows when RagioneSociale has text, otherwise
                    ' only later rows with the same Codice. It reads stored column 6, not the
                    ' residue recomputed for the cutoff date.
                    If OmettiScadenzeSaldate.Checked = True Then

                        Dim MettiTotale As Boolean

                        MettiTotale = True

                        If RagioneSociale.Text <> "" Then

                            If GrigliaTemp.RowCount - 1 > x Then 'Cerco se ci sono scadenze non ancora saldate
                                For y = x + 1 To GrigliaTemp.RowCount - 1
                                    If ConvertiInNumeroPerDB(GrigliaTemp.Rows(y).Cells(6).FormattedValue) > 0 Then
                                        MettiTotale = False
                                        Exit For
                                    Else
                                        MettiTotale = True
                                    End If

                                Next
                            End If

                            If MettiTotale = True Then BeginScad = True  'Ho trovato tutte le scadenze saldate e devo visualizzare il totale
                        Else
                            If GrigliaTemp.RowCount - 1 > x Then 'Cerco se ci sono scadenze non ancora saldate
                                For y = x + 1 To GrigliaTemp.RowCount - 1
                                    If ConvertiInNumeroPerDB(GrigliaTemp.Rows(y).Cells(6).FormattedValue) > 0 And CodicePrecedente = GrigliaTemp.Rows(y).Cells(0).FormattedValue Then
                                        MettiTotale = False
                                        Exit For
                                    Else
                                        MettiTotale = True
                                    End If

                                Next
                            End If

                            If MettiTotale = True Then BeginScad = True  'Ho trovato tutte le scadenze saldate e devo visualizzare il totale


                        End If
                    End If
                End If

                ' The totals block is a separator row of dashes in the four amount columns,
                ' followed by a row with the group's Avere and Dare totals. When anything was
                ' paid, it adds a row with the paid amounts negated and a row with the net
                ' remainder. Example: a Dare total of 1500 with 400 paid gives 1500, then −400,
                ' then 1100. These totals are stored as formatted strings, unlike the Double
                ' amounts on detail rows.
                If BeginScad = True Then
                    Griglia.Rows.Add(1)
                    Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value = ""
                    Griglia.Rows(Griglia.RowCount - 1).Cells(1).Value = ""
                    Griglia.Rows(Griglia.RowCount - 1).Cells(2).Value = ""
                    Griglia.Rows(Griglia.RowCount - 1).Cells(3).Value = ""
                    Griglia.Rows(Griglia.RowCount - 1).Cells(4).Value = ""
                    Griglia.Rows(Griglia.RowCount - 1).Cells(5).Value = ""
                    Griglia.Rows(Griglia.RowCount - 1).Cells(6).Value = "---------------"
                    Griglia.Rows(Griglia.RowCount - 1).Cells(7).Value = "---------------"
                    Griglia.Rows(Griglia.RowCount - 1).Cells(8).Value = "---------------"
                    Griglia.Rows(Griglia.RowCount - 1).Cells(9).Value = "---------------"
                    ' PreparaStampa checks for this LightGray cell colour on columns 6 and 7 when
                    ' deciding its 'si'/'no' flag.
                    Griglia(6, Griglia.RowCount - 1).Style.ForeColor = Color.LightGray
                    Griglia(7, Griglia.RowCount - 1).Style.ForeColor = Color.LightGray
                    Griglia(8, Griglia.RowCount - 1).Style.ForeColor = Color.LightGray
                    Griglia(9, Griglia.RowCount - 1).Style.ForeColor = Color.LightGray

                    Griglia.Rows.Add(1)
                    Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value = ""
                    Griglia.Rows(Griglia.RowCount - 1).Cells(1).Value = ""
                    Griglia.Rows(Griglia.RowCount - 1).Cells(2).Value = ""
                    Griglia.Rows(Griglia.RowCount - 1).Cells(3).Value = ""
                    Griglia.Rows(Griglia.RowCount - 1).Cells(4).Value = ""
                    Griglia.Rows(Griglia.RowCount - 1).Cells(5).Value = ""
                    If TotaleAvere <> 0 Then
                        Griglia.Rows(Griglia.RowCount - 1).Cells(6).Value = FormatNumber(TotaleAvere, g_DecimaliValuta)

                    End If
                    If TotaleDare <> 0 Then
                        Griglia.Rows(Griglia.RowCount - 1).Cells(7).Value = FormatNumber(TotaleDare, g_DecimaliValuta)
                    End If
                    ' ColoreTotali serves here only as the source of the back colour for the
                    ' totals rows.
                    Griglia.Rows(Griglia.RowCount - 1).DefaultCellStyle.BackColor = ColoreTotali.BackColor
                    If TotaleAvereSaldato <> 0 Or TotaleDareSaldato <> 0 Then
                        Griglia.Rows.Add(1)

                        If TotaleAvereSaldato <> 0 Then
                            Griglia.Rows(Griglia.RowCount - 1).Cells(6).Value = FormatNumber(TotaleAvereSaldato * -1, g_DecimaliValuta)
                        End If
                        If TotaleDareSaldato <> 0 Then
                            Griglia.Rows(Griglia.RowCount - 1).Cells(7).Value = FormatNumber(TotaleDareSaldato * -1, g_DecimaliValuta)
                        End If
                        Griglia.Rows(Griglia.RowCount - 1).DefaultCellStyle.ForeColor = Color.DimGray
                        Griglia.Rows(Griglia.RowCount - 1).DefaultCellStyle.BackColor = ColoreTotali.BackColor

                        Griglia.Rows.Add(1)
                        ' The net figure is shown whenever anything was paid on that side, even
                        ' when the net is 0, so a fully settled total displays 0 instead of a
                        ' blank.
                        If (TotaleAvere - TotaleAvereSaldato <> 0) Or TotaleAvereSaldato <> 0 Then
                            Griglia.Rows(Griglia.RowCount - 1).Cells(6).Value = FormatNumber(TotaleAvere - TotaleAvereSaldato, g_DecimaliValuta)
                        End If
                        If (TotaleDare - TotaleDareSaldato <> 0) Or TotaleDareSaldato <> 0 Then
                            Griglia.Rows(Griglia.RowCount - 1).Cells(7).Value = FormatNumber(TotaleDare - TotaleDareSaldato, g_DecimaliValuta)
                        End If
                        Griglia.Rows(Griglia.RowCount - 1).DefaultCellStyle.BackColor = ColoreTotali.BackColor

                    End If


                    ' Totals and BeginScad are cleared so the next group starts from zero.
                    TotaleAvere = 0
                    TotaleDare = 0
                    TotaleAvereSaldato = 0
                    TotaleDareSaldato = 0


                    BeginScad = False
                End If

                ProgressBarMenu.Value += 1
            Next
        End If
        Me.Cursor = Cursors.Default
        ' The timer clears the progress bar on its next tick.
        TimerProgressBarEsportazione.Start()
    End Sub

    ''' <summary>
    ''' Rebuilds the hidden GrigliaTemp from a fresh query, binds it to the result, then reloads all
    ''' payments. The thirteen columns are inserted at fixed positions because CompilaGriglia reads
    ''' them by index. Each column is bound through DataPropertyName to the result column of the
    ''' same name.
    ''' </summary>
    Public Sub AggiornaGrigliaTemp()
        Dim Comando As String
        Dim Colonna0 As DataGridViewTextBoxColumn
        Dim Colonna1 As DataGridViewTextBoxColumn
        Dim Colonna2 As DataGridViewTextBoxColumn
        Dim Colonna3 As DataGridViewTextBoxColumn
        Dim Colonna3b As DataGridViewTextBoxColumn
        Dim Colonna4 As DataGridViewTextBoxColumn
        Dim Colonna5 As DataGridViewTextBoxColumn
        Dim Colonna7 As DataGridViewTextBoxColumn
        Dim Colonna6 As DataGridViewTextBoxColumn
        Dim Colonna6b As DataGridViewTextBoxColumn
        Dim Colonna8 As DataGridViewTextBoxColumn
        Dim Colonna9 As DataGridViewTextBoxColumn
        Dim Colonna10 As DataGridViewTextBoxColumn
        Dim Adattatore As MySqlDataAdapter
        Dim Data As DataSet


        GrigliaTemp.DataSource = Nothing
        GrigliaTemp.RowCount = 1
        GrigliaTemp.CurrentCell = Nothing
        GrigliaTemp.ColumnCount = 0
        GrigliaTemp.Refresh()
        LabelNessuDato.Visible = False

        GrigliaTemp.AutoGenerateColumns = False

        ' Joins each instalment to its anagrafica and leaves out the anagrafica whose Codice is
        ' 'CLIGEN'. The filters added below are combined with AND: the Cliente or Fornitore flag,
        ' the chosen anagrafica's code, the chosen agent, and a cutoff on Data. The cutoff is
        ' added unless VisualizzaTutteLeScadenze is checked. Text values go through
        ' ConvertiInStringa before being quoted.
        Comando = "Select * " & _
              "From TabellaScadenze INNER JOIN TabellaAnagrafiche ON TabellaAnagrafiche.Indice = TabellaScadenze.IndiceAnagrafica " & _
              "Where TabellaAnagrafiche.Codice <> 'CLIGEN' "
        If SoloClienti.Checked = True Then
            Comando += " and Cliente = 1 "
        End If
        If SoloFornitori.Checked = True Then
            Comando += " and Fornitore = 1 "
        End If

        If CodiceRagioneSociale.Text <> "" Then
            Comando += " and Codice = '" & ConvertiInStringa(CodiceRagioneSociale.Text) & "' "
        End If

        If CodiceAgente.Text <> "" Then
            Comando += " and TabellaScadenze.CodiceAgente = '" & ConvertiInStringa(CodiceAgente.Text) & "' "
        End If

        If VisualizzaTutteLeScadenze.Checked = False Then
            If IsDateCris(SituazioneAl.Text) = True Then Comando += " and Data <= '" & ConvertiInDataPerDBMySQL(DateValue(SituazioneAl.Text)) & "' "
        End If

        ' CompilaGriglia starts a new group whenever Codice changes between consecutive rows, so
        ' it depends on this ordering to keep each anagrafica's instalments together, in date
        ' order within the group.
        Comando += " Order By TabellaAnagrafiche.RagioneSociale, Data "

        Try
            Data = New DataSet
            Adattatore = New MySqlDataAdapter(Comando, ConnessioneDB)
            Adattatore.Fill(Data, "TabellaScadenze")
            Colonna2 = New DataGridViewTextBoxColumn()
            Colonna2.DataPropertyName = "Codice"
            Colonna2.HeaderText = "Codice"
            Colonna2.Name = "Codice"
            Colonna2.Width = 50
            Colonna1 = New DataGridViewTextBoxColumn()
            Colonna1.DataPropertyName = "RagioneSociale"
            Colonna1.HeaderText = "Anagrafica"
            Colonna1.Name = "RagioneSociale"
            Colonna1.Width = 200
            Colonna4 = New DataGridViewTextBoxColumn()
            Colonna4.DataPropertyName = "Data"
            Colonna4.HeaderText = "Data"
            Colonna4.Name = "Data"
            Colonna4.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
            Colonna4.Width = 80
            Colonna9 = New DataGridViewTextBoxColumn()
            Colonna9.DataPropertyName = "Riferimento"
            Colonna9.HeaderText = "Riferimento"
            Colonna9.Name = "Riferimento"
            Colonna9.Width = 200
            Colonna3 = New DataGridViewTextBoxColumn()
            Colonna3.DataPropertyName = "Dare"
            Colonna3.HeaderText = "Dare"
            Colonna3.Name = "Dare"
            Colonna3.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Colonna3.DefaultCellStyle.Format = g_FormatoValuta
            Colonna3.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
            Colonna3.Width = 80
            Colonna3b = New DataGridViewTextBoxColumn()
            Colonna3b.DataPropertyName = "Avere"
            Colonna3b.HeaderText = "Avere"
            Colonna3b.Name = "Avere"
            Colonna3b.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Colonna3b.DefaultCellStyle.Format = g_FormatoValuta
            Colonna3b.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
            Colonna3b.Width = 80
            Colonna10 = New DataGridViewTextBoxColumn()
            Colonna10.DataPropertyName = "ResiduoDaPagare"
            Colonna10.HeaderText = "Residuo"
            Colonna10.Name = "ResiduoDaPagare"
            Colonna10.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Colonna10.DefaultCellStyle.Format = g_FormatoValuta
            Colonna10.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
            Colonna10.Width = 80
            Colonna6b = New DataGridViewTextBoxColumn()
            Colonna6b.DataPropertyName = "TotaleImportoPagato"
            Colonna6b.HeaderText = "TotalePagato"
            Colonna6b.Name = "TotaleImportoPagato"
            Colonna6b.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Colonna6b.DefaultCellStyle.Format = g_FormatoValuta
            Colonna6b.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
            Colonna6b.Width = 80
            Colonna0 = New DataGridViewTextBoxColumn()
            Colonna0.DataPropertyName = "CodicePagamento"
            Colonna0.HeaderText = "CodicePagamento"
            Colonna0.Name = "CodicePagamento"
            Colonna0.Width = 50
            Colonna6 = New DataGridViewTextBoxColumn()
            Colonna6.DataPropertyName = "Pagamento"
            Colonna6.HeaderText = "Pagamento"
            Colonna6.Name = "Pagamento"
            Colonna6.Width = 150
            Colonna7 = New DataGridViewTextBoxColumn()
            Colonna7.DataPropertyName = "Descrizione255"
            Colonna7.HeaderText = "Descrizione255"
            Colonna7.Name = "Descrizione255"
            Colonna7.Width = 150
            Colonna5 = New DataGridViewTextBoxColumn()
            Colonna5.DataPropertyName = "IndiceDocumentoAssociato"
            Colonna5.HeaderText = "IndiceDocumentoAssociato"
            Colonna5.Name = "IndiceDocumentoAssociato"
            Colonna5.Width = 150
            Colonna8 = New DataGridViewTextBoxColumn()
            Colonna8.DataPropertyName = "Indice"
            Colonna8.HeaderText = "Indice"
            Colonna8.Name = "Indice"
            GrigliaTemp.Columns.Insert(0, Colonna2)
            GrigliaTemp.Columns.Insert(1, Colonna1)
            GrigliaTemp.Columns.Insert(2, Colonna4)
            GrigliaTemp.Columns.Insert(3, Colonna9)
            GrigliaTemp.Columns.Insert(4, Colonna3)
            GrigliaTemp.Columns.Insert(5, Colonna3b)
            GrigliaTemp.Columns.Insert(6, Colonna10)
            GrigliaTemp.Columns.Insert(7, Colonna6b)
            GrigliaTemp.Columns.Insert(8, Colonna0)
            GrigliaTemp.Columns.Insert(9, Colonna6)
            GrigliaTemp.Columns.Insert(10, Colonna7)
            GrigliaTemp.Columns.Insert(11, Colonna5)
            GrigliaTemp.Columns.Insert(12, Colonna8)
            GrigliaTemp.DataSource = Data.Tables("TabellaScadenze").DefaultView
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
        End Try
        GrigliaTemp.ClearSelection()
        CaricaDatasetPagamentiScadenze()
    End Sub

    ''' <summary>
    ''' Replaces both the schema and the contents of the payments table on every call. It reads
    ''' every payment not flagged RecordTemporaneo or RecordDaCancellare, for all scadenze, because
    ''' filtering by scadenza and date happens later in TrovaImportoPagatoAl. DateValue keeps only
    ''' the date part, so a payment recorded later on the cutoff day still counts as on or before
    ''' it.
    ''' </summary>
    Public Sub CaricaDatasetPagamentiScadenze()
        Dim comando As New MySqlCommand
        Dim stringa As String

        DataTableTabellaPagamentiScadenze.Rows.Clear()
        DataTableTabellaPagamentiScadenze.Columns.Clear()
        DataTableTabellaPagamentiScadenze.TableName = "TabellaPagamentiScadenze"
        DataTableTabellaPagamentiScadenze.Columns.Add("IndiceAssociatoScadenza", Type.GetType("System.Int64"))
        DataTableTabellaPagamentiScadenze.Columns.Add("DataPagamento", Type.GetType("System.DateTime"))
        DataTableTabellaPagamentiScadenze.Columns.Add("DescrizionePagamento", Type.GetType("System.String"))
        DataTableTabellaPagamentiScadenze.Columns.Add("ImportoPagamento", Type.GetType("System.Decimal"))

        stringa = "Select * FROM TabellaPagamentiScadenza where RecordTemporaneo <> 1 and RecordDaCancellare <> 1 ORDER BY DataPagamento "
        comando.CommandText = stringa
        comando.Connection = ConnessioneDB
        Dim lettore As MySqlDataReader = comando.ExecuteReader
        If lettore.HasRows Then
            While lettore.Read
                DataTableTabellaPagamentiScadenze.Rows.Add(lettore("IndiceAssociatoScadenza"), DateValue(lettore("DataPagamento")), lettore("DescrizionePagamento"), lettore("ImportoPagamento"))
            End While
        End If
        lettore.Close()
    End Sub

    ''' <summary>
    ''' Changing this option invalidates the compiled grid, so it is cleared and VisualizzaEstratti
    ''' re-enabled.
    ''' </summary>
    Private Sub OmettiScadenzeSaldate_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles OmettiScadenzeSaldate.MouseUp
        DimensionaGriglia()
    End Sub

    ''' <summary>
    ''' The calendar form exchanges the date through the global g_DataSelezionata: the current text
    ''' goes in, and an empty result leaves the field unchanged. The grid is reset because the
    ''' cutoff date may have changed.
    ''' </summary>
    Private Sub LabelAl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelAl.Click
        On Error Resume Next
        g_DataSelezionata = SituazioneAl.Text  ' memorizzo nella variabile Globale g_DataSelezionata(Data) sulla maschera di INPUT
        ' la data che è appena stata immessa o come determinata
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then SituazioneAl.Text = g_DataSelezionata
        DimensionaGriglia()
        SituazioneAl.Focus()
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Same calendar flow as LabelAl_Click, opened by double-clicking the date field.
    ''' </summary>
    Private Sub Al_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles SituazioneAl.DoubleClick
        On Error Resume Next
        g_DataSelezionata = SituazioneAl.Text  ' memorizzo nella variabile Globale g_DataSelezionata(Data) sulla maschera di INPUT
        ' la data che è appena stata immessa o come determinata
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then SituazioneAl.Text = g_DataSelezionata
        DimensionaGriglia()
        SituazioneAl.Focus()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' LabelAl is the placeholder for the date field, handled like LabelRagioneSociale for the name
    ''' combo.
    ''' </summary>
    Private Sub Al_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SituazioneAl.GotFocus
        LabelAl.Visible = False
        If SituazioneAl.Text <> "" Then
            SituazioneAl.SelectAll()
        End If
    End Sub
    ''' <summary>
    ''' On leaving the field, the text is normalised by ConvertiInData and cleared when IsDateCris
    ''' rejects it. An empty field means the query gets no date cutoff and CompilaGriglia uses the
    ''' stored residues.
    ''' </summary>
    Private Sub Al_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SituazioneAl.LostFocus
        If SituazioneAl.Text = "" Then
            LabelAl.Visible = True
        Else
            LabelAl.Visible = False
        End If
        SituazioneAl.Text = ConvertiInData(SituazioneAl.Text)
        If IsDateCris(SituazioneAl.Text) = False Then
            SituazioneAl.Text = ""
        End If
    End Sub
    Private Sub Al_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SituazioneAl.TextChanged
        If SituazioneAl.Text = "" And SituazioneAl.Focused = False Then
            LabelAl.Visible = True
        Else
            LabelAl.Visible = False
        End If
    End Sub

    Private Sub Griglia_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Griglia.CellMouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The cursor is reset to the default everywhere except column 3, the link column.
    ''' </summary>
    Private Sub Griglia_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Griglia.CellMouseMove
        If e.ColumnIndex <> 3 Then Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Opens the referenced document when the click lands in the link column on a row whose hidden
    ''' column 10 holds a key above 0; header, separator and totals rows have no key there and are
    ''' ignored. The key goes through the global g_IndiceDocumento. The default F_Documenti instance
    ''' is closed before ShowDialog so it opens anew for the new key. VisualizzaEstratti is
    ''' re-enabled afterwards so the statement can be refreshed. Errors are suppressed.
    ''' </summary>
    Private Sub Griglia_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Griglia.Click
        On Error Resume Next
        Dim Cella As Point
        Cella = Griglia.CurrentCellAddress
        If Cella.X = 3 And Val(Griglia.Rows(Griglia.CurrentRow.Index).Cells(10).FormattedValue) > 0 Then

            If MsgBox("Aprire il documento selezionato?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                Me.Cursor = Cursors.WaitCursor
                g_IndiceDocumento = Val(Griglia.Rows(Griglia.CurrentRow.Index).Cells(10).FormattedValue)
                F_Documenti.Close()
                F_Documenti.ShowDialog()
                VisualizzaEstratti.Enabled = True
                Me.Cursor = Cursors.Default
            End If
        End If
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Selection is cleared on every mouse release and selection change, so no row stays
    ''' highlighted.
    ''' </summary>
    Private Sub Griglia_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Griglia.MouseUp
        Griglia.ClearSelection()
    End Sub

    Private Sub Griglia_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Griglia.SelectionChanged
        Griglia.ClearSelection()
    End Sub

    Private Sub Esporta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Esporta.Click
        EsportaExcel()
    End Sub

    ''' <summary>
    ''' Exports the visible grid to a new workbook through late-bound Excel automation: a header
    ''' row, then grid row x at sheet row x + 2. Hidden columns 0, 4 and 10 are left out, so sheet
    ''' columns A to H take grid columns 1, 2, 3, 5, 6, 7, 8 and 9. Any error jumps to
    ''' ErroreEsportazione.
    ''' </summary>
    Public Sub EsportaExcel()
        On Error GoTo ErroreEsportazione

        If Griglia.RowCount = 0 Then
            MsgBox("Attenzione, nessun record da esportare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim x As Integer
        Dim NomeFile As String
        Dim K As String
        Dim Excel As Object
        Dim WB As Object
        Dim WS As Object

        SaveFileDialog1.Filter = "File EXCEL|*.xlsx"
        SaveFileDialog1.FileName = "BelneNix_SituazionePagamentiAnagrafiche"
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file xlsx"
        SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            NomeFile = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        ProgressBarMenu.Maximum = Griglia.RowCount
        ProgressBarMenu.Value = 0

        If System.IO.File.Exists(NomeFile) = True Then
            System.IO.File.Delete(NomeFile) 'Cancellazione file se esiste; se è aperto si genera un errore.
        End If

        Me.Cursor = Cursors.WaitCursor
        Excel = CreateObject("Excel.Application")  'Creo un istanza di EXCEL
        WB = Excel.Workbooks.Add()                       '   Creo un foglio EXCEL
        WS = WB.Worksheets(1)                            '   Seleziono il foglio di lavoro

        WS.Range("A1").Value = Griglia.Columns(1).HeaderText
        WS.Range("B1").Value = Griglia.Columns(2).HeaderText
        WS.Range("C1").Value = Griglia.Columns(3).HeaderText
        WS.Range("D1").Value = Griglia.Columns(5).HeaderText
        WS.Range("E1").Value = Griglia.Columns(6).HeaderText
        WS.Range("F1").Value = Griglia.Columns(7).HeaderText
        WS.Range("G1").Value = Griglia.Columns(8).HeaderText
        WS.Range("H1").Value = Griglia.Columns(9).HeaderText
        WS.Range("A1").ColumnWidth = 50
        WS.Range("B1").ColumnWidth = 10
        WS.Range("C1").ColumnWidth = 50
        WS.Range("D1").ColumnWidth = 30
        WS.Range("E1").ColumnWidth = 10
        WS.Range("F1").ColumnWidth = 10
        WS.Range("G1").ColumnWidth = 10
        WS.Range("H1").ColumnWidth = 10
        WS.Range("A1:B1:C1:D1:E1:F1:G1:H1").Font.Bold = True
        WS.Range("A1:B1:C1:D1:E1:F1:G1:H1").Interior.Color = Color.Gray
        WS.Range("A1:B1:C1:D1:E1:F1:G1:H1").Font.Color = Color.White
        ' Columns A to D get the text format "@" so Excel keeps codes and references as typed, and
        ' E to H use g_FormatoNumeri.
        For x = 0 To Griglia.RowCount - 1
            K = "A" & (x + 2) & ":B" & (x + 2) & ":C" & (x + 2) & ":D" & (x + 2)
            WS.Range(K).NumberFormat = "@"
            K = "E" & (x + 2) & ":F" & (x + 2) & ":G" & (x + 2) & ":H" & (x + 2)
            WS.Range(K).NumberFormat = g_FormatoNumeri

            K = "A" & (x + 2)
            WS.Range(K).Value = (Griglia.Rows(x).Cells(1).FormattedValue)

            K = "B" & (x + 2)
            WS.Range(K).Value = (Griglia.Rows(x).Cells(2).FormattedValue)

            K = "C" & (x + 2)
            WS.Range(K).Value = (Griglia.Rows(x).Cells(3).FormattedValue)

            K = "D" & (x + 2)
            WS.Range(K).Value = (Griglia.Rows(x).Cells(5).FormattedValue)

            K = "E" & (x + 2)
            ' Detail rows hold Doubles and totals rows hold formatted strings; both are turned
            ' back into numbers with ConvertiInNumeroPerDB before being written.
            If Griglia.Rows(x).Cells(6).FormattedValue <> "" And Griglia.Rows(x).Cells(6).FormattedValue <> "---------------" Then
                WS.Range(K).Value = (ConvertiInNumeroPerDB((Griglia.Rows(x).Cells(6).FormattedValue)))
            Else
                WS.Range(K).Value = ("") 'Righe di separazione, non sono numeri.
            End If

            K = "F" & (x + 2)
            If Griglia.Rows(x).Cells(7).FormattedValue <> "" And Griglia.Rows(x).Cells(7).FormattedValue <> "---------------" Then
                WS.Range(K).Value = (ConvertiInNumeroPerDB((Griglia.Rows(x).Cells(7).FormattedValue)))
            Else
                WS.Range(K).Value = ("") 'Righe di separazione, non sono numeri.
            End If

            K = "G" & (x + 2)
            If Griglia.Rows(x).Cells(8).FormattedValue <> "" And Griglia.Rows(x).Cells(8).FormattedValue <> "---------------" Then
                WS.Range(K).Value = (ConvertiInNumeroPerDB((Griglia.Rows(x).Cells(8).FormattedValue)))
            Else
                WS.Range(K).Value = ("") 'Righe di separazione, non sono numeri.
            End If

            K = "H" & (x + 2)
            If Griglia.Rows(x).Cells(9).FormattedValue <> "" And Griglia.Rows(x).Cells(9).FormattedValue <> "---------------" Then
                WS.Range(K).Value = (ConvertiInNumeroPerDB((Griglia.Rows(x).Cells(9).FormattedValue)))
            Else
                WS.Range(K).Value = ("") 'Righe di separazione, non sono numeri.
            End If
            ProgressBarMenu.Value += 1
        Next
        WB.SaveAs(NomeFile)
        Excel.Quit()
        Me.Cursor = Cursors.Default
        MsgBox("Esportazione completata!", MsgBoxStyle.Information)
        TimerProgressBarEsportazione.Start()
        Me.BringToFront()
        On Error GoTo 0
        Exit Sub
ErroreEsportazione:
        Me.Cursor = Cursors.Default
        ' Error number 57 gets its own message and any other error shows its number and
        ' description; in both cases the user can fall back to the text export.
        If Err.Number = 57 Then
            MsgBox("File in uso!", MsgBoxStyle.Critical)
        Else
            MsgBox("Esportazione completata con errori:" & vbCrLf & Err.Number & " - " & Err.Description, MsgBoxStyle.Exclamation)
        End If
        If MsgBox("Esportare i dati in un file di testo?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            EsportaTXT()
        End If
    End Sub


    ''' <summary>
    ''' Writes the same eight grid columns as the Excel export, separated by semicolons with one
    ''' after the last field. Each cell's formatted text is used, so totals, blanks and dash
    ''' separators appear exactly as on screen.
    ''' </summary>
    Public Sub EsportaTXT()
        Dim x As Integer
        Dim NomeFile As String

        SaveFileDialog1.Filter = "File TXT|*.txt"
        SaveFileDialog1.FileName = "BelneNix_SituazionePagamentiAnagrafiche"
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file txt"
        SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            NomeFile = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If
        ProgressBarMenu.Maximum = Griglia.RowCount
        ProgressBarMenu.Value = 0
        If System.IO.File.Exists(NomeFile) = True Then
            System.IO.File.Delete(NomeFile) 'Cancellazione file se esiste.
        End If
        Me.Cursor = Cursors.WaitCursor
        ' The file was deleted just above, so opening it in append mode starts from an empty file.
        Dim objWriter As New System.IO.StreamWriter(NomeFile, True)
        For x = 0 To Griglia.RowCount - 1
            objWriter.WriteLine(Griglia.Rows(x).Cells(1).FormattedValue & ";" & Griglia.Rows(x).Cells(2).FormattedValue & ";" & Griglia.Rows(x).Cells(3).FormattedValue & ";" & Griglia.Rows(x).Cells(5).FormattedValue & ";" & Griglia.Rows(x).Cells(6).FormattedValue & ";" & Griglia.Rows(x).Cells(7).FormattedValue & ";" & Griglia.Rows(x).Cells(8).FormattedValue & ";" & Griglia.Rows(x).Cells(9).FormattedValue & ";")
            ProgressBarMenu.Value += 1
        Next
        objWriter.Close()
        Me.Cursor = Cursors.Default
        MsgBox("Esportazione completata!", MsgBoxStyle.Information)
        TimerProgressBarEsportazione.Start()
        Me.BringToFront()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' One-shot timer: on its first tick it clears the progress bar and stops, so the full bar
    ''' stays visible until then after compiling, exporting or printing.
    ''' </summary>
    Private Sub TimerProgressBarEsportazione_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerProgressBarEsportazione.Tick
        ProgressBarMenu.Value = 0
        TimerProgressBarEsportazione.Stop()
        TimerProgressBarEsportazione.Enabled = False
    End Sub

    ''' <summary>
    ''' After Aggiorna the button stays disabled until DimensionaGriglia runs from a filter handler
    ''' or a document is opened from the grid, both of which re-enable it.
    ''' </summary>
    Public Sub VisualizzaEstratti_Click(ByVal sender As Object, ByVal e As EventArgs) Handles VisualizzaEstratti.Click
        Aggiorna()
        VisualizzaEstratti.Enabled = False
    End Sub

    ''' <summary>
    ''' The print table lives on a separate connection, ConnessioneDBL, opened only around
    ''' PreparaStampa. g_ReportStampa names the report for F_AnteprimaDiStampa, which is shown
    ''' modeless and closed together with this form.
    ''' </summary>
    Private Sub Stampa_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Stampa.Click
        If Griglia.RowCount = 0 Then
            MsgBox("Nessun dato da stampare!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ConnessioneDBL.Open()
        g_ReportStampa = "StampaEstrattoContoClientiFornitori"
        Me.Cursor = Cursors.WaitCursor
        PreparaStampa()
        F_AnteprimaDiStampa.Show()
        Me.Cursor = Cursors.Default
        ConnessioneDBL.Close()
    End Sub

    ''' <summary>
    ''' Replaces the contents of TabellaStampa with one record per grid row, in grid order. Dark
    ''' header rows store only the name, with Descrizione10 '1' and Descrizione6 'no'. Every other
    ''' row joins its non-empty cells 1, 2, 3 and 5 with " - " into Descrizione1, copies the four
    ''' amount cells, and stores Descrizione10 '0'. Example: cells "A", "", "B", "C" give "A - B -
    ''' C".
    ''' </summary>
    Public Sub PreparaStampa()
        Dim Comando As New OleDb.OleDbCommand
        Dim NomeCliFor As String


        ProgressBarMenu.Maximum = Griglia.RowCount
        ProgressBarMenu.Value = 0

        g_Comando = "DELETE from TabellaStampa "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDBL
        Comando.ExecuteNonQuery()
        Comando.Dispose()

        If Griglia.Rows.Count > 0 Then

            For i = 0 To Griglia.RowCount - 1
                NomeCliFor = ""

                g_Comando = "INSERT INTO TabellaStampa (Descrizione1, Descrizione2, Descrizione3, Descrizione4,  Descrizione5, Descrizione10, Descrizione6) "
                g_Comando += "VALUES ("

                ' Header rows are recognised only by the DarkGray row back colour that
                ' CompilaGriglia gives them.
                If Griglia.Rows(i).DefaultCellStyle.BackColor = Color.DarkGray Then
                    g_Comando += "'" & ConvertiInStringa(Griglia.Rows(i).Cells(1).FormattedValue) & "', "
                    g_Comando += "'" & "" & "', "
                    g_Comando += "'" & "" & "', "
                    g_Comando += "'" & "" & "', "
                    g_Comando += "'" & "" & "', "
                    g_Comando += "'1', "
                    g_Comando += "'no' "
                Else
                    If ConvertiInStringa(Griglia.Rows(i).Cells(1).FormattedValue) <> "" Then
                        NomeCliFor = ConvertiInStringa(Griglia.Rows(i).Cells(1).FormattedValue)
                    End If
                    If ConvertiInStringa(Griglia.Rows(i).Cells(2).FormattedValue) <> "" Then
                        If NomeCliFor <> "" Then
                            NomeCliFor += " - " & ConvertiInStringa(Griglia.Rows(i).Cells(2).FormattedValue)
                        Else
                            NomeCliFor = ConvertiInStringa(Griglia.Rows(i).Cells(2).FormattedValue)
                        End If
                    End If
                    If ConvertiInStringa(Griglia.Rows(i).Cells(3).FormattedValue) <> "" Then
                        If NomeCliFor <> "" Then
                            NomeCliFor += " - " & ConvertiInStringa(Griglia.Rows(i).Cells(3).FormattedValue)
                        Else
                            NomeCliFor = ConvertiInStringa(Griglia.Rows(i).Cells(3).FormattedValue)
                        End If
                    End If
                    If ConvertiInStringa(Griglia.Rows(i).Cells(5).FormattedValue) <> "" Then
                        If NomeCliFor <> "" Then
                            NomeCliFor += " - " & ConvertiInStringa(Griglia.Rows(i).Cells(5).FormattedValue)
                        Else
                            NomeCliFor = ConvertiInStringa(Griglia.Rows(i).Cells(5).FormattedValue)
                        End If
                    End If
                    g_Comando += "'" & NomeCliFor & "', "
                    g_Comando += "'" & ConvertiInStringa(Griglia.Rows(i).Cells(6).FormattedValue) & "', "
                    g_Comando += "'" & ConvertiInStringa(Griglia.Rows(i).Cells(7).FormattedValue) & "', "
                    g_Comando += "'" & ConvertiInStringa(Griglia.Rows(i).Cells(8).FormattedValue) & "', "
                    g_Comando += "'" & ConvertiInStringa(Griglia.Rows(i).Cells(9).FormattedValue) & "', "
                    g_Comando += "'0', "
                    ' Descrizione6 is 'si' only when column 6 or 7 holds an amount above 0 and the
                    ' two cells do not both carry the DimGray or both the LightGray cell colour.
                    ' Dash separator rows fail the colour test and the negated paid rows fail the
                    ' amount test, so both get 'no'.
                    If (Griglia(6, i).Style.ForeColor <> Color.DimGray Or Griglia(7, i).Style.ForeColor <> Color.DimGray) And (Griglia(6, i).Style.ForeColor <> Color.LightGray Or Griglia(7, i).Style.ForeColor <> Color.LightGray) And (ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(6).FormattedValue) > 0 Or ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(7).FormattedValue) > 0) Then
                        g_Comando += "'si' "
                    Else
                        g_Comando += "'no' "
                    End If
                End If
                g_Comando += ")"

                Comando.CommandText = g_Comando
                Comando.Connection = ConnessioneDBL
                Comando.ExecuteNonQuery()
                Comando.Dispose()

                ProgressBarMenu.Value += 1
                ' DoEvents keeps the progress bar repainting during the per-row inserts.
                Application.DoEvents()
            Next i

        End If


        TimerProgressBarEsportazione.Start()
    End Sub
    ''' <summary>
    ''' Selects the agent code at the same index as the chosen name; both combos have a blank at
    ''' index 0. It shows the agent's percentage from TrovaPercentualeAgente in brackets, or nothing
    ''' for the blank entry, and then resets the grid.
    ''' </summary>
    Private Sub Agente_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Agente.SelectedIndexChanged
        CodiceAgente.SelectedIndex = Agente.SelectedIndex
        If CodiceAgente.Text <> "" Then
            PercentualeProvvigioneAgente.Text = "(" & FunzioniGenerali.TrovaPercentualeAgente(CodiceAgente.Text) & " %)"
        Else
            PercentualeProvvigioneAgente.Text = ""
        End If
        DimensionaGriglia()
    End Sub

    ''' <summary>
    ''' Toggling this adds or removes the cutoff on Data in the query, so the compiled grid is
    ''' cleared.
    ''' </summary>
    Private Sub VisualizzaTutteLeScadenze_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles VisualizzaTutteLeScadenze.MouseUp
        DimensionaGriglia()
    End Sub

End Class
