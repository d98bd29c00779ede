' Drives an analysis window that shows sales, purchases, balances and year comparisons in a grid
' and a chart. Filter and chart choices are restored when the form loads and saved when it closes.
' During load, the flag NonAggiornareGrigliaEGrafico is held True while saved values are put back,
' then cleared so that CaricaGriglia runs once at the end. CaricaGriglia rebuilds the columns and
' picks a loading routine from Tipo.Text. It then computes the total and refreshes the chart.
' Party names come from the in-memory DataSetGenericoDiAppoggio table rather than from a query
' made here.
Imports MySql.Data.MySqlClient
Imports System.IO
Imports System.Data.OleDb
Partial Public Class F_Analisi
    Inherits System.Windows.Forms.Form

#Region " Routine "

#Region " Form sub "

    ''' <summary>
    ''' Persists the window size and the current filters and chart options so that F_Analisi_Load
    ''' can restore them on the next opening.
    ''' </summary>
    Private Sub F_Analisi_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        SalvaDimensioniForm()

        ScriviVarString("F_Analisi_Tipo", Tipo.Text)

        ScriviVarString("F_Analisi_Anno", Anno.Text)

        ' The placeholder entry is saved as an empty string, so at load the check for a non-empty
        ' value leaves the placeholder in place instead of restoring it as a name.
        If RagioneSociale.Text <> "----------------- Seleziona anagrafica -----------------" Then
            ScriviVarString("F_Analisi_RagioneSociale", RagioneSociale.Text)
        Else
            ScriviVarString("F_Analisi_RagioneSociale", "")
        End If

        ' Boolean.GetHashCode gives 1 for True and 0 for False, so each checked state is stored as
        ' an integer and read back through Converti10 at load.
        ScriviVarInteger("F_Analisi_ColonneToolStripMenuItem", ColonneToolStripMenuItem.Checked.GetHashCode)
        ScriviVarInteger("F_Analisi_LineeToolStripMenuItem", LineeToolStripMenuItem.Checked.GetHashCode)
        ScriviVarInteger("F_Analisi_AreaToolStripMenuItem", AreaToolStripMenuItem.Checked.GetHashCode)

        ScriviVarInteger("F_Analisi_VisualizzaImportiSuGraficoToolStripMenuItem", VisualizzaImportiSuGrafico.Checked.GetHashCode)

        ScriviVarString("F_Analisi_LabelImponibileIvato", LabelImponibileIvato.Text)

    End Sub

    Private Sub F_Analisi_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs first so the grids are set up before any column or row is built below.
        GriglieModificateSoloDaCodice(Me)

        Dim d As Integer

        If g_IconaFormImposta = True Then Me.Icon = g_IconaForm

        Me.Text = "BelneNix    -    Analisi"

        Griglia.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        Griglia.DefaultCellStyle.ForeColor = Color.Black

        Griglia.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        Griglia.ColumnHeadersDefaultCellStyle.ForeColor = Color.Black

        'Recupero il nome dei campi generici anagrafiche e li scrivo sulla label corrispondente
        LabelCampo1Anagrafiche.Text = Mid(g_NomeCampo1Anagrafica, 1, Len(g_NomeCampo1Anagrafica) - 1) & " ..."
        ' Each generic field name loses its last character and gets " ..." appended, so a name
        ' "Campo1:" shows as "Campo1 ...". Every name must hold at least one character, since an
        ' empty one would give Mid a negative length.
        LabelCampo2Anagrafiche.Text = Mid(g_NomeCampo2Anagrafica, 1, Len(g_NomeCampo2Anagrafica) - 1) & " ..."
        LabelCampo3Anagrafiche.Text = Mid(g_NomeCampo3Anagrafica, 1, Len(g_NomeCampo3Anagrafica) - 1) & " ..."
        LabelCampo4Anagrafiche.Text = Mid(g_NomeCampo4Anagrafica, 1, Len(g_NomeCampo4Anagrafica) - 1) & " ..."
        LabelCampo5Anagrafiche.Text = Mid(g_NomeCampo5Anagrafica, 1, Len(g_NomeCampo5Anagrafica) - 1) & " ..."
        LabelCampo6Anagrafiche.Text = Mid(g_NomeCampo6Anagrafica, 1, Len(g_NomeCampo6Anagrafica) - 1) & " ..."
        LabelCampo7Anagrafiche.Text = Mid(g_NomeCampo7Anagrafica, 1, Len(g_NomeCampo7Anagrafica) - 1) & " ..."
        LabelCampo8Anagrafiche.Text = Mid(g_NomeCampo8Anagrafica, 1, Len(g_NomeCampo8Anagrafica) - 1) & " ..."
        LabelCampo9Anagrafiche.Text = Mid(g_NomeCampo9Anagrafica, 1, Len(g_NomeCampo9Anagrafica) - 1) & " ..."

        ' Fills the year list with six entries, from the current year down to five years earlier.
        For d = 0 To 5

            Anno.Items.Add(Year(Now) - d)

        Next

        TotaleGriglia.BackColor = Color.White
        TotaleGriglia.ForeColor = Color.Black

        CaricaRagioneSociale()

        'Predispongo le combobox dei campi generici anagrafiche
        CaricaCampiGenericiAnagrafiche()

        CaricaRiferimenti()

        ' Assigning Tipo, Anno and RagioneSociale below happens while this flag is True, so
        ' CaricaGriglia exits after resetting the columns instead of loading data for each
        ' intermediate value.
        NonAggiornareGrigliaEGrafico = True
        Tipo.Text = "Vendite"
        Anno.Text = Year(Now)
        RagioneSociale.Text = "----------------- Seleziona anagrafica -----------------"

        ' Saved values replace the defaults only when non-empty. A saved "Tutti" year is ignored,
        ' so the year falls back to the current one.
        If LeggiVarString("F_Analisi_Tipo") <> "" Then Tipo.Text = LeggiVarString("F_Analisi_Tipo")
        If LeggiVarString("F_Analisi_Anno") <> "" And LeggiVarString("F_Analisi_Anno") <> "Tutti" Then Anno.Text = LeggiVarString("F_Analisi_Anno")
        If LeggiVarString("F_Analisi_RagioneSociale") <> "" Then RagioneSociale.Text = LeggiVarString("F_Analisi_RagioneSociale")

        ColonneToolStripMenuItem.Checked = Converti10(LeggiVarInteger("F_Analisi_ColonneToolStripMenuItem"))
        LineeToolStripMenuItem.Checked = Converti10(LeggiVarInteger("F_Analisi_LineeToolStripMenuItem"))
        AreaToolStripMenuItem.Checked = Converti10(LeggiVarInteger("F_Analisi_AreaToolStripMenuItem"))

        ' Guarantees at least one chart style is checked, with columns as the fallback when none
        ' was saved.
        If ColonneToolStripMenuItem.Checked = False And LineeToolStripMenuItem.Checked = False And AreaToolStripMenuItem.Checked = False Then ColonneToolStripMenuItem.Checked = True

        VisualizzaImportiSuGrafico.Checked = Converti10(LeggiVarInteger("F_Analisi_VisualizzaImportiSuGraficoToolStripMenuItem"))

        LabelImponibileIvato.Text = LeggiVarString("F_Analisi_LabelImponibileIvato")
        ' An empty saved label, as on first use, falls back to "Tot. dovuto".
        ' DimensionaGrigliaAnniMesi later uses this text as a column header.
        If LabelImponibileIvato.Text = "" Then LabelImponibileIvato.Text = "Tot. dovuto"

        NonAggiornareGrigliaEGrafico = False

        ' The single data load of the opening, run after the flag is cleared.
        CaricaGriglia()

    End Sub

#End Region

#Region " Sub per caricare i dati da archivio "

    ''' <summary>
    ''' Keeps two parallel combos: the name at position i in RagioneSociale matches the index at
    ''' position i in IndiceAnagrafica. Position 0 pairs the placeholder with an empty index, so the
    ''' two lists must always be filled together.
    ''' </summary>
    Public Sub CaricaRagioneSociale()

        RagioneSociale.Text = ""
        RagioneSociale.Items.Clear()

        IndiceAnagrafica.Text = ""
        IndiceAnagrafica.Items.Clear()

        RagioneSociale.Items.Add("----------------- Seleziona anagrafica -----------------")
        IndiceAnagrafica.Items.Add("")

        Dim FiltroAnagrafiche As DataRow()

        ' Only rows with Indice greater than zero are listed, sorted by RagioneSociale.
        FiltroAnagrafiche = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Indice > 0", "RagioneSociale")

        If FiltroAnagrafiche.Count > 0 Then
            Dim row As DataRow
            For Each row In FiltroAnagrafiche
                IndiceAnagrafica.Items.Add(row.Item("Indice"))
                RagioneSociale.Items.Add(row.Item("RagioneSociale"))
            Next
        End If

    End Sub

    Sub SalvaDimensioniForm()

        ' Parses as (WindowState = Maximized) = False, so the size is written only when the form
        ' is not maximized.
        If Me.WindowState = FormWindowState.Maximized = False Then

            ScriviSuIni(g_CartellaCondivisa & "\ResizeFormAnalisi.ini", "ResizeFormAnalisi", "FormAnalisiWidth", Me.Width, False)
            ScriviSuIni(g_CartellaCondivisa & "\ResizeFormAnalisi.ini", "ResizeFormAnalisi", "FormAnalisiHeight", Me.Height, False)

        Else

            ' When maximized, any stored size file is deleted rather than saving the maximized
            ' dimensions.
            If Dir(g_CartellaCondivisa & "\ResizeFormAnalisi.ini") <> "" Then File.Delete(g_CartellaCondivisa & "\ResizeFormAnalisi.ini")

        End If

    End Sub

    ''' <summary>
    ''' Rebuilds Griglia from scratch with six unsortable columns: a check box, Anno, Mese filling
    ''' the spare width, and right-aligned Vendite, Acquisti and Saldo. The grid is hidden during
    ''' the rebuild and shown again at the end.
    ''' </summary>
    Public Sub DimensionaGriglia()

        Griglia.Visible = False

        Griglia.DataSource = Nothing
        Griglia.RowCount = 1
        ' The current cell is released before ColumnCount is set to zero, so no cell stays
        ' selected when the columns are removed.
        Griglia.CurrentCell = Nothing
        Griglia.ColumnCount = 0

        Griglia.Refresh()

        Dim CheckColumn As New DataGridViewCheckBoxColumn()
        CheckColumn.HeaderText = ""
        CheckColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        CheckColumn.Width = 30

        Dim paramCol01 As New DataGridViewTextBoxColumn()
        paramCol01.HeaderText = "Anno"
        paramCol01.DefaultCellStyle.ForeColor = Color.Gray
        paramCol01.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        paramCol01.Width = 60

        Dim paramCol02 As New DataGridViewTextBoxColumn()
        paramCol02.HeaderText = "Mese"
        paramCol02.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        Dim paramCol03 As New DataGridViewTextBoxColumn()
        paramCol03.HeaderText = "Vendite"
        paramCol03.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        paramCol03.Width = 115

        Dim paramCol04 As New DataGridViewTextBoxColumn()
        paramCol04.HeaderText = "Acquisti"
        paramCol04.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        paramCol04.Width = 115

        Dim paramCol05 As New DataGridViewTextBoxColumn()
        paramCol05.HeaderText = "Saldo"
        paramCol05.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        paramCol05.Width = 115

        Griglia.Columns.Insert(0, CheckColumn)
        Griglia.Columns.Insert(1, paramCol01)
        Griglia.Columns.Insert(2, paramCol02)
        Griglia.Columns.Insert(3, paramCol03)
        Griglia.Columns.Insert(4, paramCol04)
        Griglia.Columns.Insert(5, paramCol05)

        ' Disabilita ordinamento colonne
        For i As Integer = 0 To Griglia.ColumnCount - 1
            Griglia.Columns.Item(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        Griglia.Visible = True

    End Sub

    ''' <summary>
    ''' Same layout as DimensionaGriglia but for GrigliaAnniMesi. Its three amount columns all take
    ''' their header from LabelImponibileIvato, and the grid is not hidden while it is rebuilt.
    ''' </summary>
    Public Sub DimensionaGrigliaAnniMesi()

        GrigliaAnniMesi.DataSource = Nothing
        GrigliaAnniMesi.RowCount = 1
        GrigliaAnniMesi.CurrentCell = Nothing
        GrigliaAnniMesi.ColumnCount = 0

        GrigliaAnniMesi.Refresh()

        Dim CheckColumn As New DataGridViewCheckBoxColumn()
        CheckColumn.HeaderText = ""
        CheckColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        CheckColumn.Width = 30

        Dim paramCol01 As New DataGridViewTextBoxColumn()
        paramCol01.HeaderText = "Anno"
        paramCol01.DefaultCellStyle.ForeColor = Color.Gray
        paramCol01.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        paramCol01.Width = 60

        Dim paramCol02 As New DataGridViewTextBoxColumn()
        paramCol02.HeaderText = "Mese"
        paramCol02.Width = 70

        Dim paramCol03 As New DataGridViewTextBoxColumn()
        paramCol03.HeaderText = LabelImponibileIvato.Text
        paramCol03.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        paramCol03.Width = 115

        Dim paramCol04 As New DataGridViewTextBoxColumn()
        paramCol04.HeaderText = LabelImponibileIvato.Text
        paramCol04.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        paramCol04.Width = 115

        Dim paramCol05 As New DataGridViewTextBoxColumn()
        paramCol05.HeaderText = LabelImponibileIvato.Text
        paramCol05.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        paramCol05.Width = 115

        GrigliaAnniMesi.Columns.Insert(0, CheckColumn)
        GrigliaAnniMesi.Columns.Insert(1, paramCol01)
        GrigliaAnniMesi.Columns.Insert(2, paramCol02)
        GrigliaAnniMesi.Columns.Insert(3, paramCol03)
        GrigliaAnniMesi.Columns.Insert(4, paramCol04)
        GrigliaAnniMesi.Columns.Insert(5, paramCol05)

        ' Disabilita ordinamento colonne
        For i As Integer = 0 To Griglia.ColumnCount - 1
            GrigliaAnniMesi.Columns.Item(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

    End Sub

    ''' <summary>
    ''' Together with the SelectionChanged handler, this clears any selection as soon as it appears,
    ''' so rows never stay highlighted.
    ''' </summary>
    Private Sub Griglia_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Griglia.MouseUp

        Griglia.ClearSelection()

    End Sub

    Private Sub Griglia_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Griglia.SelectionChanged

        Griglia.ClearSelection()

    End Sub

    ''' <summary>
    ''' The columns are rebuilt before the flag check, so even a suppressed call leaves Griglia
    ''' empty with fresh headers. After loading, the total and the chart are refreshed for every
    ''' Tipo, including one that matches no case below.
    ''' </summary>
    Public Sub CaricaGriglia()

        DimensionaGriglia()

        If NonAggiornareGrigliaEGrafico = True Then Exit Sub

        Griglia.RowCount = 0

        Select Case Tipo.Text

            Case "Vendite", "Acquisti", "Vendite e Acquisti", "Flussi"

                CaricaGrigliaNormale()
                Anno.Enabled = True

            Case "Confronto anni"

                ' Year comparison needs a concrete year. "Tutti" is replaced by the current year
                ' and the grid is rebuilt again before loading.
                If Anno.Text = "Tutti" Then
                    Anno.Text = Year(Now)
                    DimensionaGriglia()
                End If

                CaricaGrigliaConfrontoAnni()
                ' The year picker is disabled for comparison modes and enabled again by the normal
                ' modes.
                Anno.Enabled = False

            Case "Confronto anni/mesi (Vendite)", "Confronto anni/mesi (Acquisti)"

                ' Year/month comparisons fill GrigliaAnniMesi, which gets its own rebuild here.
                ' Griglia keeps the empty columns set up at the top of this routine.
                DimensionaGrigliaAnniMesi()
                CaricaGrigliaConfrontoAnniMesi()
                Anno.Enabled = False

        End Select

        CalcolaTotaleGriglia()
        AggiornaGrafico()
        Griglia.ClearSelection()

    End Sub

#End Region

#End Region

End Class
