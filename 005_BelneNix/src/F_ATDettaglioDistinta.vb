' Works out what is needed to build a quantity of a composite production article and what its
' components cost. The form resolves the typed or searched code to an article index, then reads
' the article's component rows from the in-memory bill of materials. For each component it fills
' warehouse balances and purchase costs into form-level fields, and builds two bound grids:
' availability and cost. Each balance or price query must be read before the next component
' overwrites the shared fields. Both grids can be exported to Excel, or to semicolon-separated
' text when the Excel export fails.
Imports MySql.Data.MySqlClient


''' <summary>
''' Form for one composite article: a code field, a quantity to produce, an availability grid and a
''' cost grid. The cost grid's last row always holds the production-cost totals.
''' </summary>
Public Class F_ATDettaglioDistinta

    ''' <summary>
    ''' Totals filled by CalcolaSaldiArticolo for the component being processed: the first three
    ''' cover movements in every warehouse, the next line's three only the selected one. Each call
    ''' resets them to zero before querying.
    ''' </summary>
    Dim TotaleCaricoTMP, TotaleScaricoTMP, TotaleImpegnatoTMP As Double
    ''' <summary>
    ''' Only these warehouse-filtered totals feed the quantities shown in the availability grid.
    ''' </summary>
    Dim TotaleCaricoMagazzinoTMP, TotaleScaricoMagazzinoTMP, TotaleImpegnatoMagazzinoTMP As Double
    ''' <summary>
    ''' Unit costs of the current component, written by CalcolaPrezziArticolo and read right after
    ''' it by CaricaComponentiArticolo; they are zero when the component has no matching purchase
    ''' rows.
    ''' </summary>
    Dim CostoAlto, CostoMedio, CostoUltimo As Double
    ''' <summary>
    ''' Running production-cost sums, reset at the start of each CaricaComponentiArticolo and
    ''' printed in the cost grid's totals row.
    ''' </summary>
    Dim TotaleCostoListino, TotaleCostoAlto, TotaleCostoMedio, TotaleCostoUltimo As Double

    ''' <summary>
    ''' Stores the current size and window state, which the Shown handler reads back from
    ''' ResizeForm.ini the next time the form opens.
    ''' </summary>
    Private Sub F_ATDettaglioDistinta_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Call SalvaDimensioniDelForm(Me.Name, Me.Width, Me.Height, Me.WindowState)
    End Sub

    Private Sub F_ATDettaglioDistinta_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)

        ' The shared icon is applied only when the global flag says it has been set; otherwise the
        ' designer icon stays.
        If g_IconaFormImposta = True Then Me.Icon = g_IconaForm
        Me.Text = "BelneNix    -    Dettaglio Articolo Composto"

        GrigliaComponenti.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        GrigliaComponenti.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaComponenti.DefaultCellStyle.ForeColor = Color.Black

        GrigliaValoreComponenti.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        GrigliaValoreComponenti.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaValoreComponenti.DefaultCellStyle.ForeColor = Color.Black

        ' Runs last in Load so that every tab page already has its controls in place when their
        ' handles are forced into existence.
        Call InizializzaTutteLeTabpages(TabControl1)

    End Sub

    ''' <summary>
    ''' WinForms creates a tab page's child controls only when the page is first shown. Selecting
    ''' each page and reading each direct child's Handle creates them up front, so code that fills
    ''' controls on hidden pages works before the user visits them. Only controls directly on a page
    ''' are touched; nested children get their handles through their parent.
    ''' </summary>
    Private Sub InizializzaTutteLeTabpages(TabControlDaInizializzare As TabControl)

        For Each page As TabPage In TabControlDaInizializzare.TabPages
            ' Making the page the selected tab is what triggers creation of its layout.
            TabControlDaInizializzare.SelectedTab = page
            For Each control As Control In page.Controls
                ' The value is discarded; reading the property is enough to force the window
                ' handle to be created.
                Dim handle As IntPtr = control.Handle
            Next
        Next

        ' Leaves the form showing the first page, whatever page was selected last in the loop.
        TabControlDaInizializzare.SelectedTab = TabControlDaInizializzare.TabPages(0)

    End Sub

#Region "Dichiarazioni eventi personalizzati"

    ''' <summary>
    ''' Restores the saved size from ResizeForm.ini in the shared folder. Without that file, or with
    ''' a "Full" value other than "No" or "Si", the designer size and position are kept.
    ''' </summary>
    Private Sub F_ATDettaglioDistinta_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        If IO.File.Exists(g_CartellaCondivisa & "\ResizeForm.ini") Then
            If LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "No" Then
                Me.Width = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Width", "", False)
                Me.Height = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Height", "", False)
                ' Centres the form in the screen working area with integer division; for example,
                ' a 1920 by 1040 area and a 1000 by 600 form give Left 460 and Top 220.
                Me.Top = My.Computer.Screen.WorkingArea.Height \ 2 - Me.Height \ 2
                Me.Left = My.Computer.Screen.WorkingArea.Width \ 2 - Me.Width \ 2
            ElseIf LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "Si" Then
                Me.WindowState = FormWindowState.Maximized
            End If
        End If

    End Sub

#End Region

#Region "Funzioni e Procedure"

    Private Sub Chiudi_Click(sender As Object, e As EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub

#End Region

#Region "Caricamento dati dalla ricerca articoli"

    ''' <summary>
    ''' Requires a non-empty code before loading; the actual validation of the code happens in
    ''' CaricaArticolo.
    ''' </summary>
    Private Sub TrovaArticolo_Click(sender As Object, e As EventArgs) Handles TrovaArticolo.Click

        If CodiceArticolo.Text = "" Then
            MsgBox("Inserire il codice dell'articolo da produrre!", MsgBoxStyle.Critical)
            CodiceArticolo.Focus()
        Else
            Call CaricaArticolo()
        End If

    End Sub

    ''' <summary>
    ''' Accepts the typed text only when it resolves to an article whose Tipologia is
    ''' "ArticoloCompostoProduzione", either directly or through a barcode listed in the articles
    ''' table. On success it fills the index, the canonical code and the description. Otherwise it
    ''' blanks the fields, so a later Val(IndiceArticolo.Text) reads 0 and Elabora refuses to
    ''' proceed.
    ''' </summary>
    Public Sub CaricaArticolo()

        If CodiceArticolo.Text <> "" Then
            If TrovaDatiArticolo(CodiceArticolo.Text, "Tipologia") = "ArticoloCompostoProduzione" Then
                IndiceArticolo.Text = TrovaDatiArticolo(CodiceArticolo.Text, "Indice")
                ' The code is replaced with the stored one before the description lookup, so the
                ' description is read with the canonical code rather than the text the user typed.
                CodiceArticolo.Text = TrovaDatiArticolo(CodiceArticolo.Text, "Codice")
                LabelDescrizioneArticolo.Text = TrovaDatiArticolo(CodiceArticolo.Text, "Descrizione")
            Else
                ' Second attempt: the text is swapped for the article code whose additional codes
                ' contain it, and the type test is repeated on that code.
                CodiceArticolo.Text = InserisciCodiceSeEsisteCodiceABarre(CodiceArticolo.Text)
                If TrovaDatiArticolo(CodiceArticolo.Text, "Tipologia") = "ArticoloCompostoProduzione" Then
                    IndiceArticolo.Text = TrovaDatiArticolo(CodiceArticolo.Text, "Indice")
                    CodiceArticolo.Text = TrovaDatiArticolo(CodiceArticolo.Text, "Codice")
                    LabelDescrizioneArticolo.Text = TrovaDatiArticolo(CodiceArticolo.Text, "Descrizione")
                Else
                    ' Neither the direct code nor a barcode matched a composite production
                    ' article, so the label falls back to "..." as after a reset.
                    IndiceArticolo.Text = ""
                    CodiceArticolo.Text = ""
                    LabelDescrizioneArticolo.Text = "..."
                End If
            End If
        Else
            ' An empty field clears everything, but leaves the description label empty instead of
            ' "...".
            IndiceArticolo.Text = ""
            CodiceArticolo.Text = ""
            LabelDescrizioneArticolo.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Maps a barcode to an article code using the in-memory TabellaArticoli rather than the
    ''' database. CodiciAggiuntivi is matched with pipes on both sides, so an entry only matches
    ''' when stored as "|ABC|XYZ|"; input "XYZ" then returns that row's Codice. When several rows
    ''' match, only the first one returned by Select is used. When none match, the input comes back
    ''' unchanged, so callers can always assign the result.
    ''' </summary>
    Public Function InserisciCodiceSeEsisteCodiceABarre(ByVal CodiceABarreTMP As String) As String

        Dim CodiceDamettereTMP As String = ""
        ' The input goes through ConvertiInStringaPerLikeSuDataSet before being placed inside the
        ' LIKE pattern of the DataTable filter expression.
        Dim FoundRows As DataRow() = DataSetGenericoDiAppoggio.Tables("TabellaArticoli").Select("CodiciAggiuntivi like '%" + "|" + ConvertiInStringaPerLikeSuDataSet(CodiceABarreTMP) + "|" + "%'")

        If FoundRows.Count > 0 Then
            For Each drTMP As DataRow In FoundRows
                CodiceDamettereTMP = drTMP.Item("Codice")
                Exit For
            Next
        Else
            CodiceDamettereTMP = CodiceABarreTMP
        End If

        InserisciCodiceSeEsisteCodiceABarre = CodiceDamettereTMP

    End Function

    ''' <summary>
    ''' Returns the form to its empty state, including both grids and the remembered
    ''' selected-component indexes used by the double-click handlers.
    ''' </summary>
    Private Sub ResetCampi_Click(sender As Object, e As EventArgs) Handles ResetCampi.Click

        IndiceArticolo.Text = ""
        CodiceArticolo.Text = ""
        LabelDescrizioneArticolo.Text = "..."

        IndiceDisponibilitaComponenteSelezionato.Text = ""
        IndiceValoreComponenteSelezionato.Text = ""

        ' A bound DataGridView rejects setting RowCount, so the data source is detached first; the
        ' same three-step clear is repeated wherever the grids are emptied.
        GrigliaComponenti.DataSource = Nothing
        GrigliaComponenti.RowCount = 0
        GrigliaComponenti.Refresh()

        GrigliaValoreComponenti.DataSource = Nothing
        GrigliaValoreComponenti.RowCount = 0
        GrigliaValoreComponenti.Refresh()

        CodiceArticolo.Focus()

    End Sub

#End Region

#Region "Procedure per il caricamento dei componenti dell'articolo"

    ''' <summary>
    ''' Builds both grids for the article in IndiceArticolo and the quantity in QuantitaArticolo.
    ''' For each bill-of-materials row it computes the needed quantity (component quantity times
    ''' quantity to produce). It then fetches the balances and prices into the shared fields,
    ''' appends one row to each table, and adds the row's cost to the four totals. After the loop it
    ''' appends the totals row, binds the tables, and applies column layout and colours. It assumes
    ''' Elabora has already checked the index and forced the quantity above zero.
    ''' </summary>
    Public Sub CaricaComponentiArticolo()

        Dim ComandoDB As New MySqlCommand
        Dim TemporaneoTable As New DataTable

        ' Numeric columns are typed Decimal, so the grid can apply g_FormatoQta to them and the
        ' shortage colouring can read them back as numbers.
        TemporaneoTable.TableName = "Componenti"
        TemporaneoTable.Columns.Add("IndiceArticolo", System.Type.GetType("System.Int64"))
        TemporaneoTable.Columns.Add("CodiceArticolo", System.Type.GetType("System.String"))
        TemporaneoTable.Columns.Add("DescrizioneArticolo", System.Type.GetType("System.String"))
        TemporaneoTable.Columns.Add("UMArticolo", System.Type.GetType("System.String"))
        TemporaneoTable.Columns.Add("QtaNecessaria", System.Type.GetType("System.Decimal"))
        TemporaneoTable.Columns.Add("QtaEsistente", System.Type.GetType("System.Decimal"))
        TemporaneoTable.Columns.Add("QtaDisponibile", System.Type.GetType("System.Decimal"))
        TemporaneoTable.Columns.Add("QtaFabbisogno", System.Type.GetType("System.Decimal"))

        ' Every value column here is a String because the totals row puts "" into QtaNecessaria.
        ' The prices also arrive already formatted by FormatNumber, with g_DecimaliPrezzo for unit
        ' costs and g_DecimaliValuta for totals.
        Dim ValoreTable As New DataTable

        ValoreTable.TableName = "ValoreComponenti"
        ValoreTable.Columns.Add("IndiceArticolo", System.Type.GetType("System.Int64"))
        ValoreTable.Columns.Add("CodiceArticolo", System.Type.GetType("System.String"))
        ValoreTable.Columns.Add("DescrizioneArticolo", System.Type.GetType("System.String"))
        ValoreTable.Columns.Add("UMArticolo", System.Type.GetType("System.String"))
        ValoreTable.Columns.Add("QtaNecessaria", System.Type.GetType("System.String"))
        ValoreTable.Columns.Add("ListinoAcquisto", System.Type.GetType("System.String"))
        ValoreTable.Columns.Add("CostoAcquistoAlto", System.Type.GetType("System.String"))
        ValoreTable.Columns.Add("CostoMedio", System.Type.GetType("System.String"))
        ValoreTable.Columns.Add("CostoUltimo", System.Type.GetType("System.String"))

        ' Both grids and the remembered selections are cleared first, so nothing stale stays
        ' visible while the loop queries the database.
        GrigliaComponenti.DataSource = Nothing
        GrigliaComponenti.RowCount = 0
        GrigliaComponenti.Refresh()

        GrigliaValoreComponenti.DataSource = Nothing
        GrigliaValoreComponenti.RowCount = 0
        GrigliaValoreComponenti.Refresh()

        IndiceDisponibilitaComponenteSelezionato.Text = ""
        IndiceValoreComponenteSelezionato.Text = ""

        ' The totals accumulate across loop iterations, so they must start from zero on every run.
        TotaleCostoAlto = 0
        TotaleCostoMedio = 0
        TotaleCostoUltimo = 0
        TotaleCostoListino = 0

        ' The filter keeps only this composite article's component rows, and the second argument
        ' sorts them by Ordinamento, which sets the row order in both grids.
        For Each drTMP As DataRow In DataSetGenericoDiAppoggio.Tables("TabellaDistintaBase").Select("IndiceArticoloComposto = " & Val(IndiceArticolo.Text) & "", "Ordinamento")

            Dim QtaFabbisogno As Double = 0

            ' Overwrites the six balance fields for this component; the comparison and the row
            ' below read them immediately, before the next iteration replaces them.
            Call CalcolaSaldiArticolo(drTMP.Item("CodiceArticolo"), g_CodiceMagazzino)

            ' Available stock is load minus unload minus committed in the selected warehouse. For
            ' example, a component quantity of 2 and 5 articles to build need 10. With load 12,
            ' unload 3 and committed 4, 5 are available. That is short, so the else branch sets a
            ' requirement of 5, and 15 available would give 0.
            If TotaleCaricoMagazzinoTMP - TotaleScaricoMagazzinoTMP - TotaleImpegnatoMagazzinoTMP >= ConvertiInNumero(drTMP.Item("QuantitaArticolo").ToString) * ConvertiInNumero(QuantitaArticolo.Text) Then
                QtaFabbisogno = 0
            Else
                ' Reached only when availability is below the need, so the difference is positive
                ' or zero; Math.Abs does not change it.
                QtaFabbisogno = Math.Abs((ConvertiInNumero(drTMP.Item("QuantitaArticolo").ToString) * ConvertiInNumero(QuantitaArticolo.Text)) - (TotaleCaricoMagazzinoTMP - TotaleScaricoMagazzinoTMP - TotaleImpegnatoMagazzinoTMP))
            End If

            ' The existing column is load minus unload without commitments, while the available
            ' column also subtracts the committed quantity.
            TemporaneoTable.Rows.Add(New Object() {drTMP.Item("IndiceArticolo"), drTMP.Item("CodiceArticolo"), drTMP.Item("DescrizioneArticolo"), drTMP.Item("UMArticolo"), ConvertiInNumero(drTMP.Item("QuantitaArticolo").ToString) * ConvertiInNumero(QuantitaArticolo.Text), TotaleCaricoMagazzinoTMP - TotaleScaricoMagazzinoTMP, TotaleCaricoMagazzinoTMP - TotaleScaricoMagazzinoTMP - TotaleImpegnatoMagazzinoTMP, QtaFabbisogno})

            ' Fills CostoAlto, CostoMedio and CostoUltimo for this component before they are
            ' formatted into the cost row.
            Call CalcolaPrezziArticolo(drTMP.Item("CodiceArticolo"))
            ' The list price is looked up by TrovaPrezzoArticoloDaCodice with "Acquisto",
            ' separately from the three purchase-history costs.
            ValoreTable.Rows.Add(New Object() {drTMP.Item("IndiceArticolo"), drTMP.Item("CodiceArticolo"), drTMP.Item("DescrizioneArticolo"), drTMP.Item("UMArticolo"), ConvertiInNumero(drTMP.Item("QuantitaArticolo").ToString) * ConvertiInNumero(QuantitaArticolo.Text), FormatNumber(ConvertiInNumero(TrovaPrezzoArticoloDaCodice(drTMP.Item("CodiceArticolo"), "Acquisto", False, "")), g_DecimaliPrezzo), FormatNumber(CostoAlto, g_DecimaliPrezzo), FormatNumber(CostoMedio, g_DecimaliPrezzo), FormatNumber(CostoUltimo, g_DecimaliPrezzo)})

            ' Each total adds needed quantity times unit cost; for example, 2 per article, 5
            ' articles and a CostoMedio of 10.5 add 105 to TotaleCostoMedio.
            TotaleCostoListino = TotaleCostoListino + (ConvertiInNumero(drTMP.Item("QuantitaArticolo").ToString) * ConvertiInNumero(QuantitaArticolo.Text) * ConvertiInNumero(TrovaPrezzoArticoloDaCodice(drTMP.Item("CodiceArticolo"), "Acquisto", False, "")))
            TotaleCostoAlto = TotaleCostoAlto + (ConvertiInNumero(drTMP.Item("QuantitaArticolo").ToString) * ConvertiInNumero(QuantitaArticolo.Text) * CostoAlto)
            TotaleCostoMedio = TotaleCostoMedio + (ConvertiInNumero(drTMP.Item("QuantitaArticolo").ToString) * ConvertiInNumero(QuantitaArticolo.Text) * CostoMedio)
            TotaleCostoUltimo = TotaleCostoUltimo + (ConvertiInNumero(drTMP.Item("QuantitaArticolo").ToString) * ConvertiInNumero(QuantitaArticolo.Text) * CostoUltimo)

        Next

        ' The totals row always goes last, with index 0 so double-click ignores it, and with its
        ' label in the description column; the styling and the exports both depend on it being the
        ' final row.
        ValoreTable.Rows.Add(New Object() {0, "", "Costo Produzione:", "", "", FormatNumber(TotaleCostoListino, g_DecimaliValuta), FormatNumber(TotaleCostoAlto, g_DecimaliValuta), FormatNumber(TotaleCostoMedio, g_DecimaliValuta), FormatNumber(TotaleCostoUltimo, g_DecimaliValuta)})

        ' Binding replaces the auto-created columns, so all column settings below must come after
        ' these two assignments.
        GrigliaComponenti.DataSource = TemporaneoTable
        GrigliaValoreComponenti.DataSource = ValoreTable

        ' Column 0 keeps the component index; it is hidden but still counted, so cell index 7
        ' below is QtaFabbisogno, and the click handlers read the index from cell 0.
        GrigliaComponenti.Columns("IndiceArticolo").Visible = False

        ' The code column is sized to the total width of the code field and its two buttons.
        GrigliaComponenti.Columns("CodiceArticolo").Width = CodiceArticolo.Width + ResetCampi.Width + TrovaArticolo.Width
        GrigliaComponenti.Columns("CodiceArticolo").HeaderText = "Codice"

        GrigliaComponenti.Columns("DescrizioneArticolo").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        GrigliaComponenti.Columns("DescrizioneArticolo").HeaderText = "Descrizione"

        GrigliaComponenti.Columns("UMArticolo").Width = 50
        GrigliaComponenti.Columns("UMArticolo").HeaderText = "UM"

        GrigliaComponenti.Columns("QtaNecessaria").Width = 80
        GrigliaComponenti.Columns("QtaNecessaria").HeaderText = "Necessaria"
        GrigliaComponenti.Columns("QtaNecessaria").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GrigliaComponenti.Columns("QtaNecessaria").DefaultCellStyle.Format = g_FormatoQta
        GrigliaComponenti.Columns("QtaNecessaria").DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)

        GrigliaComponenti.Columns("QtaEsistente").Width = 80
        GrigliaComponenti.Columns("QtaEsistente").HeaderText = "Esistente"
        GrigliaComponenti.Columns("QtaEsistente").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GrigliaComponenti.Columns("QtaEsistente").DefaultCellStyle.Format = g_FormatoQta
        GrigliaComponenti.Columns("QtaEsistente").DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)

        GrigliaComponenti.Columns("QtaDisponibile").Width = 80
        GrigliaComponenti.Columns("QtaDisponibile").HeaderText = "Disponibile"
        GrigliaComponenti.Columns("QtaDisponibile").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GrigliaComponenti.Columns("QtaDisponibile").DefaultCellStyle.Format = g_FormatoQta
        GrigliaComponenti.Columns("QtaDisponibile").DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)

        GrigliaComponenti.Columns("QtaFabbisogno").Width = 80
        GrigliaComponenti.Columns("QtaFabbisogno").HeaderText = "Fabbisogno"
        GrigliaComponenti.Columns("QtaFabbisogno").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GrigliaComponenti.Columns("QtaFabbisogno").DefaultCellStyle.Format = g_FormatoQta
        GrigliaComponenti.Columns("QtaFabbisogno").DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)

        GrigliaValoreComponenti.Columns("IndiceArticolo").Visible = False

        GrigliaValoreComponenti.Columns("CodiceArticolo").Width = CodiceArticolo.Width + ResetCampi.Width + TrovaArticolo.Width
        GrigliaValoreComponenti.Columns("CodiceArticolo").HeaderText = "Codice"

        GrigliaValoreComponenti.Columns("DescrizioneArticolo").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        GrigliaValoreComponenti.Columns("DescrizioneArticolo").HeaderText = "Descrizione"

        GrigliaValoreComponenti.Columns("UMArticolo").Width = 50
        GrigliaValoreComponenti.Columns("UMArticolo").HeaderText = "UM"

        GrigliaValoreComponenti.Columns("QtaNecessaria").Width = 80
        GrigliaValoreComponenti.Columns("QtaNecessaria").HeaderText = "Necessaria"
        GrigliaValoreComponenti.Columns("QtaNecessaria").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GrigliaValoreComponenti.Columns("QtaNecessaria").DefaultCellStyle.Format = g_FormatoQta
        GrigliaValoreComponenti.Columns("QtaNecessaria").DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)

        GrigliaValoreComponenti.Columns("ListinoAcquisto").Width = 80
        GrigliaValoreComponenti.Columns("ListinoAcquisto").HeaderText = "Listino"
        GrigliaValoreComponenti.Columns("ListinoAcquisto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GrigliaValoreComponenti.Columns("ListinoAcquisto").DefaultCellStyle.Format = g_FormatoNumeri
        GrigliaValoreComponenti.Columns("ListinoAcquisto").DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)

        GrigliaValoreComponenti.Columns("CostoAcquistoAlto").Width = 80
        GrigliaValoreComponenti.Columns("CostoAcquistoAlto").HeaderText = "+ Alto"
        GrigliaValoreComponenti.Columns("CostoAcquistoAlto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GrigliaValoreComponenti.Columns("CostoAcquistoAlto").DefaultCellStyle.Format = g_FormatoNumeri
        GrigliaValoreComponenti.Columns("CostoAcquistoAlto").DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)

        GrigliaValoreComponenti.Columns("CostoMedio").Width = 80
        GrigliaValoreComponenti.Columns("CostoMedio").HeaderText = "Medio"
        GrigliaValoreComponenti.Columns("CostoMedio").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GrigliaValoreComponenti.Columns("CostoMedio").DefaultCellStyle.Format = g_FormatoNumeri
        GrigliaValoreComponenti.Columns("CostoMedio").DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)

        GrigliaValoreComponenti.Columns("CostoUltimo").Width = 80
        GrigliaValoreComponenti.Columns("CostoUltimo").HeaderText = "Ultimo"
        GrigliaValoreComponenti.Columns("CostoUltimo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GrigliaValoreComponenti.Columns("CostoUltimo").DefaultCellStyle.Format = g_FormatoNumeri
        GrigliaValoreComponenti.Columns("CostoUltimo").DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)

        ' Colours each requirement cell red when something is missing and green when the warehouse
        ' covers it. The value is read back from its formatted text through ConvertiInNumeroPerDB.
        For n = 0 To GrigliaComponenti.RowCount - 1
            If ConvertiInNumeroPerDB(GrigliaComponenti.Rows(n).Cells(7).FormattedValue) > 0 Then
                GrigliaComponenti.Item(7, n).Style.ForeColor = Color.Red
            Else
                GrigliaComponenti.Item(7, n).Style.ForeColor = Color.Green
            End If
        Next

        ' The totals row is always present, so RowCount - 1 points at it even when the article has
        ' no components; column 2 holds the "Costo Produzione:" label.
        GrigliaValoreComponenti.Item(2, GrigliaValoreComponenti.RowCount - 1).Style.Font = New Font("Arial", 9, FontStyle.Bold)
        GrigliaValoreComponenti.Rows(GrigliaValoreComponenti.RowCount - 1).DefaultCellStyle.BackColor = Color.FromArgb(251, 239, 213)

        ' Leaves no row highlighted after loading, so the first click is what sets the selected
        ' index.
        GrigliaComponenti.ClearSelection()
        GrigliaValoreComponenti.ClearSelection()

    End Sub

    ''' <summary>
    ''' Runs one aggregate query over TabellaMovimentiArticoli for the article, giving totals across
    ''' all warehouses and totals limited to CodiceMagazzinoTMP. Results go into the form fields
    ''' instead of a return value, so callers must read them before the next call. It uses the
    ''' shared ConnessioneDB, which must already be open.
    ''' </summary>
    Public Sub CalcolaSaldiArticolo(ByVal CodiceArticoloTMP As String, ByVal CodiceMagazzinoTMP As String)

        Dim SelectSTR As String
        Dim ComandoDB As MySqlCommand = New MySqlCommand
        Dim ReadRecord As MySqlDataReader

        ' Resetting first means an article with no movements ends with all six totals at zero.
        TotaleCaricoTMP = 0
        TotaleScaricoTMP = 0
        TotaleImpegnatoTMP = 0

        TotaleCaricoMagazzinoTMP = 0
        TotaleScaricoMagazzinoTMP = 0
        TotaleImpegnatoMagazzinoTMP = 0

        ' SUM(IF(...)) in the same statement gives the single-warehouse totals without a second
        ' query; the one @CodiceMagazzino parameter is reused by all three conditions.
        SelectSTR = "Select SUM(Carica) as TotaleCarico, SUM(Scarica) as TotaleScarico, SUM(Impegna) as TotaleImpegnati," &
                    "SUM(IF(CodiceMagazzino = @CodiceMagazzino, Carica, 0)) as TotaleCaricoMagazzino, SUM(IF(CodiceMagazzino = @CodiceMagazzino, Scarica, 0)) as TotaleScaricoMagazzino, SUM(IF(CodiceMagazzino = @CodiceMagazzino, Impegna, 0)) as TotaleImpegnatiMagazzino " &
                    "From TabellaMovimentiArticoli where Codice = @Codice "
        ComandoDB.CommandText = SelectSTR
        ComandoDB.Parameters.AddWithValue("@CodiceMagazzino", CodiceMagazzinoTMP)
        ComandoDB.Parameters.AddWithValue("@Codice", CodiceArticoloTMP)
        ComandoDB.Connection = ConnessioneDB

        ReadRecord = ComandoDB.ExecuteReader()

        ' An aggregate without GROUP BY returns one row even when no movements match, with NULL
        ' sums; the IsDBNull checks turn those into zero.
        If ReadRecord.HasRows Then
            ReadRecord.Read()
            If Not IsDBNull(ReadRecord.Item("TotaleCarico")) Then
                TotaleCaricoTMP = CDbl(ReadRecord.Item("TotaleCarico"))
            Else
                TotaleCaricoTMP = 0
            End If

            If Not IsDBNull(ReadRecord.Item("TotaleScarico")) Then
                TotaleScaricoTMP = CDbl(ReadRecord.Item("TotaleScarico"))
            Else
                TotaleScaricoTMP = 0
            End If

            If Not IsDBNull(ReadRecord.Item("TotaleCaricoMagazzino")) Then
                TotaleCaricoMagazzinoTMP = CDbl(ReadRecord.Item("TotaleCaricoMagazzino"))
            Else
                TotaleCaricoMagazzinoTMP = 0
            End If

            If Not IsDBNull(ReadRecord.Item("TotaleScaricoMagazzino")) Then
                TotaleScaricoMagazzinoTMP = CDbl(ReadRecord.Item("TotaleScaricoMagazzino"))
            Else
                TotaleScaricoMagazzinoTMP = 0
            End If

            If Not IsDBNull(ReadRecord.Item("TotaleImpegnati")) Then
                TotaleImpegnatoTMP = CDbl(ReadRecord.Item("TotaleImpegnati"))
            Else
                TotaleImpegnatoTMP = 0
            End If

            If Not IsDBNull(ReadRecord.Item("TotaleImpegnatiMagazzino")) Then
                TotaleImpegnatoMagazzinoTMP = CDbl(ReadRecord.Item("TotaleImpegnatiMagazzino"))
            Else
                TotaleImpegnatoMagazzinoTMP = 0
            End If
        End If

        ' The reader must be closed before the next command runs on the same connection, which
        ' happens on the very next component.
        ReadRecord.Close()

    End Sub

    ''' <summary>
    ''' Derives three unit costs from the article's rows in TabellaRighe with document code 'DC'.
    ''' Each price passes through CalcolaSconto with the row's Sconto1. CostoUltimo is the most
    ''' recent row's price, CostoAlto the highest price, and CostoMedio the quantity-weighted
    ''' average. All three stay zero when no rows are found.
    ''' </summary>
    Public Sub CalcolaPrezziArticolo(ByVal CodiceArticoloTMP As String)

        Dim SelectSTR As String
        Dim ComandoDB As MySqlCommand = New MySqlCommand
        Dim ReadRecord As MySqlDataReader

        Dim TemporaneoTable As New DataTable

        TemporaneoTable.TableName = "AcquistiArticolo"
        TemporaneoTable.Columns.Add("CodiceArticolo", System.Type.GetType("System.String"))
        TemporaneoTable.Columns.Add("Data", System.Type.GetType("System.String"))
        TemporaneoTable.Columns.Add("Prezzo", System.Type.GetType("System.Decimal"))
        TemporaneoTable.Columns.Add("Qta", System.Type.GetType("System.Decimal"))

        ' Resetting first keeps the previous component's costs from carrying over when this one
        ' has no purchases.
        CostoAlto = 0
        CostoMedio = 0
        CostoUltimo = 0

        ' Sorting newest first by date and then by document index makes row 0 of the temporary
        ' table the latest purchase.
        SelectSTR = "Select * From TabellaRighe where Codice = @Codice and CodiceDocumento = 'DC' ORDER BY DataDocumento DESC, IndiceDocumento DESC "

        ComandoDB.CommandText = SelectSTR
        ComandoDB.Parameters.AddWithValue("@Codice", CodiceArticoloTMP)
        ComandoDB.Connection = ConnessioneDB
        ReadRecord = ComandoDB.ExecuteReader()

        If ReadRecord.HasRows Then
            Do While ReadRecord.Read()
                ' Each row keeps the price after CalcolaSconto, so all three costs are based on
                ' discounted prices.
                TemporaneoTable.Rows.Add(New Object() {ReadRecord.Item("Codice"), FormatDateTime(ReadRecord.Item("DataDocumento"), DateFormat.ShortDate), CalcolaSconto(ReadRecord.Item("PrezzoUnitario"), ConvertiInNumero(ReadRecord.Item("Sconto1").ToString), 0), ReadRecord.Item("Qta")})
            Loop
        End If

        ReadRecord.Close()

        ' Read before any sorting, while row 0 is still the newest purchase.
        If TemporaneoTable.Rows.Count > 0 Then CostoUltimo = ConvertiInNumero(TemporaneoTable.Rows(0).Item("Prezzo"))

        ' The sort is applied through the DefaultView and copied out by ToTable, so the new table
        ' is ordered by price while TemporaneoTable keeps its original row order.
        Dim dbSortedTable As New DataTable
        dbSortedTable = TemporaneoTable
        Dim view As DataView = dbSortedTable.DefaultView
        view.Sort = "Prezzo DESC"
        dbSortedTable = view.ToTable

        ' Row 0 of the price-sorted copy is the highest discounted price.
        If TemporaneoTable.Rows.Count > 0 Then CostoAlto = ConvertiInNumero(dbSortedTable.Rows(0).Item("Prezzo"))

        Dim TotaleQuantita As Double = 0
        Dim TotaleImporto As Double = 0

        ' Only rows with a positive quantity and price count toward the average. For example,
        ' price 10 with quantity 3 and price 12 with quantity 1 give 42 over 4, so CostoMedio is
        ' 10.5.
        For i As Integer = 0 To TemporaneoTable.Rows.Count - 1
            If TemporaneoTable.Rows(i).Item("Qta") > 0 And TemporaneoTable.Rows(i).Item("Prezzo") > 0 Then
                TotaleQuantita = TotaleQuantita + TemporaneoTable.Rows(i).Item("Qta")
                TotaleImporto = TotaleImporto + (TemporaneoTable.Rows(i).Item("Prezzo") * TemporaneoTable.Rows(i).Item("Qta"))
            End If
        Next

        ' The guard avoids a division by zero when every row was skipped; CostoMedio then stays
        ' zero.
        If TotaleImporto > 0 And TotaleQuantita > 0 Then CostoMedio = TotaleImporto / TotaleQuantita

    End Sub

    ''' <summary>
    ''' Validates the article, forces a usable quantity, rebuilds the grids and shows the elapsed
    ''' time. The wait cursor is restored on both the error-message branch and the success branch.
    ''' </summary>
    Private Sub Elabora_Click(sender As Object, e As EventArgs) Handles Elabora.Click

        Me.Cursor = Cursors.WaitCursor
        Dim Temporizzatore As Stopwatch = New Stopwatch

        Temporizzatore.Start()

        'CONTROLLO SE L'UTENTE HA DIGITATO IL CODICE DELL'ARTICOLO MA NON LO HA SELEZIONATO DAL GRID DELLA RICERCA
        If Trim(CodiceArticolo.Text) <> "" And Val(IndiceArticolo.Text) = 0 Then
            ' Covers a code typed without going through the search: if it exists as an article,
            ' CaricaArticolo tries to resolve it. For an article that is not a composite
            ' production article, that clears the code, so the next check shows the message asking
            ' for a code.
            If EsistenzaCodice(Trim(CodiceArticolo.Text), "Articolo") = True Then
                Call CaricaArticolo()
            End If
        End If

        ' IndiceArticolo is still 0 here when CaricaArticolo rejected the code or nothing was
        ' entered; the message depends on whether code text remains.
        If Val(IndiceArticolo.Text) = 0 Then
            If CodiceArticolo.Text <> "" Then
                MsgBox("Attenzione, codice articolo composto non trovato!", MsgBoxStyle.Critical)
            Else
                MsgBox("Attenzione, inserire il codice dell'articolo composto!", MsgBoxStyle.Critical)
            End If
            CodiceArticolo.Focus()
            Me.Cursor = Cursors.Default
        Else
            ' Zero, negative or unreadable quantities become 1, so every needed quantity is
            ' positive.
            If ConvertiInNumero(QuantitaArticolo.Text) <= 0 Then
                QuantitaArticolo.Text = "1"
            End If

            Call CaricaComponentiArticolo()

            Temporizzatore.Stop()
            ' Elapsed time covers the whole click, including the loading step above, shown in
            ' seconds with two decimals.
            Tempo.Text = "Tempo elaborazione: " & (FormatNumber(Temporizzatore.Elapsed.TotalSeconds, 2))
            Temporizzatore.Reset()

            Me.Cursor = Cursors.Default
        End If


    End Sub

    ''' <summary>
    ''' Any key in the quantity field drops the current results, so the grids never show figures
    ''' computed for a different quantity; Elabora must be pressed again.
    ''' </summary>
    Private Sub QuantitaArticolo_KeyUp(sender As Object, e As KeyEventArgs) Handles QuantitaArticolo.KeyUp

        GrigliaComponenti.DataSource = Nothing
        GrigliaComponenti.RowCount = 0
        GrigliaComponenti.Refresh()

        GrigliaValoreComponenti.DataSource = Nothing
        GrigliaValoreComponenti.RowCount = 0
        GrigliaValoreComponenti.Refresh()

        IndiceDisponibilitaComponenteSelezionato.Text = ""
        IndiceValoreComponenteSelezionato.Text = ""

    End Sub

#End Region

#Region "Gestione Griglie dei componenti"

    ''' <summary>
    ''' Saves the hidden component index of the clicked row for the double-click handler. Errors,
    ''' such as a click with no current row, are ignored, and grids with one column or none are
    ''' skipped.
    ''' </summary>
    Private Sub GrigliaComponenti_Click(sender As Object, e As EventArgs) Handles GrigliaComponenti.Click

        On Error Resume Next
        If GrigliaComponenti.SelectedRows.Count = 0 Or GrigliaComponenti.ColumnCount <= 1 Then Exit Sub
        ' Cell 0 is the hidden IndiceArticolo column, readable even though it is not displayed.
        IndiceDisponibilitaComponenteSelezionato.Text = GrigliaComponenti.Rows(GrigliaComponenti.CurrentRow.Index).Cells(0).FormattedValue
        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Opens the component's article card using the index saved by the single click; a 0 or empty
    ''' index does nothing.
    ''' </summary>
    Private Sub GrigliaComponenti_DoubleClick(sender As Object, e As EventArgs) Handles GrigliaComponenti.DoubleClick

        If Val(IndiceDisponibilitaComponenteSelezionato.Text) <> 0 Then
            g_IndiceArticolo = Val(IndiceDisponibilitaComponenteSelezionato.Text)
            ' Closing the default instance first makes Show load a fresh form that reads the new
            ' g_IndiceArticolo.
            F_SchedaArticolo.Close()
            F_SchedaArticolo.Show()
        End If

    End Sub

    ''' <summary>
    ''' Same as the availability grid. The totals row has index 0, so selecting it leaves nothing to
    ''' open.
    ''' </summary>
    Private Sub GrigliaValoreComponenti_Click(sender As Object, e As EventArgs) Handles GrigliaValoreComponenti.Click

        On Error Resume Next
        If GrigliaValoreComponenti.SelectedRows.Count = 0 Or GrigliaValoreComponenti.ColumnCount <= 1 Then Exit Sub
        IndiceValoreComponenteSelezionato.Text = GrigliaValoreComponenti.Rows(GrigliaValoreComponenti.CurrentRow.Index).Cells(0).FormattedValue
        On Error GoTo 0

    End Sub

    Private Sub GrigliaValoreComponenti_DoubleClick(sender As Object, e As EventArgs) Handles GrigliaValoreComponenti.DoubleClick

        If Val(IndiceValoreComponenteSelezionato.Text) <> 0 Then
            g_IndiceArticolo = Val(IndiceValoreComponenteSelezionato.Text)
            F_SchedaArticolo.Close()
            F_SchedaArticolo.Show()
        End If

    End Sub

    Private Sub EsportaDBP_Click(sender As Object, e As EventArgs) Handles EsportaDBP.Click
        Call EsportaExcelDBP()
    End Sub

    Private Sub EsportaDBV_Click(sender As Object, e As EventArgs) Handles EsportaDBV.Click
        Call EsportaExcelDBV()
    End Sub

    ''' <summary>
    ''' Writes the availability grid to a new workbook through late-bound COM automation of Excel,
    ''' so Excel must be installed. Column 0 (the hidden index) is skipped; text columns go to A to
    ''' C and quantities to D to G. Any failure jumps to L0, which reports the error and offers a
    ''' text export.
    ''' </summary>
    Public Sub EsportaExcelDBP()

        On Error GoTo L0

        ' Se il datagrid è vuoto esci
        If GrigliaComponenti.RowCount = 0 Then
            MsgBox("Attenzione, nessun record da esportare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Percorso del file di esportazione;
        SaveFileDialog1.Filter = "File EXCEL|*.xlsx"

        SaveFileDialog1.FileName = "BelneNix_DBP_" & CodiceArticolo.Text

        SaveFileDialog1.Title = "Seleziona percorso salvataggio file xlsx"
        SaveFileDialog1.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

        Dim PercorsoFileExcel As String
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            PercorsoFileExcel = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        ProgressBarMenu.Maximum = GrigliaComponenti.RowCount
        ProgressBarMenu.Value = 0

        ' An existing file is deleted first, so SaveAs never finds a workbook already at that
        ' path.
        If System.IO.File.Exists(PercorsoFileExcel) Then
            System.IO.File.Delete(PercorsoFileExcel)
        End If

        ' From here on, errors such as a missing Excel installation are handled by the L0 block.
        Me.Cursor = Cursors.WaitCursor

        ' Definisco l'oggetto EXCEL;
        Dim appExcel As Object = CreateObject("Excel.Application")
        ' Apro con EXCEL il file da importare;
        Dim appWorKBooks As Object = appExcel.Workbooks.Add
        Dim objSheet As Object = appWorKBooks.Worksheets(1)
        Dim CellTMP As String

        ' Headers are copied from grid columns 1 to 7, so sheet column A corresponds to grid
        ' column 1.
        objSheet.Range("A1").Value = GrigliaComponenti.Columns(1).HeaderText
        objSheet.Range("B1").Value = GrigliaComponenti.Columns(2).HeaderText
        objSheet.Range("C1").Value = GrigliaComponenti.Columns(3).HeaderText
        objSheet.Range("D1").Value = GrigliaComponenti.Columns(4).HeaderText
        objSheet.Range("E1").Value = GrigliaComponenti.Columns(5).HeaderText
        objSheet.Range("F1").Value = GrigliaComponenti.Columns(6).HeaderText
        objSheet.Range("G1").Value = GrigliaComponenti.Columns(7).HeaderText

        objSheet.Range("A1").ColumnWidth = 10
        objSheet.Range("B1").ColumnWidth = 60
        objSheet.Range("C1").ColumnWidth = 10
        objSheet.Range("D1").ColumnWidth = 10
        objSheet.Range("E1").ColumnWidth = 10
        objSheet.Range("F1").ColumnWidth = 10
        objSheet.Range("G1").ColumnWidth = 10

        objSheet.Range("A1:B1:C1:D1:E1:F1:G1").Font.Bold = True
        objSheet.Range("A1:B1:C1:D1:E1:F1:G1").Interior.Color = Drawing.Color.Gray
        objSheet.Range("A1:B1:C1:D1:E1:F1:G1").Font.Color = Drawing.Color.White

        ' Row 1 holds the headers, so grid row r goes to sheet row r + 2; each row drives the
        ' progress bar one step.
        For r = 0 To GrigliaComponenti.RowCount - 1

            CellTMP = "A" & (r + 2) & ":B" & (r + 2) & ":C" & (r + 2)
            ' Code, description and unit are set to text format before the value is written, so
            ' values such as codes with leading zeros keep their exact text.
            objSheet.Range(CellTMP).NumberFormat = "@"

            CellTMP = "D" & (r + 2) & ":E" & (r + 2) & ":F" & (r + 2) & ":G" & (r + 2)
            objSheet.Range(CellTMP).NumberFormat = g_FormatoQta

            CellTMP = "A" & (r + 2)
            objSheet.Range(CellTMP).Value = (GrigliaComponenti.Rows(r).Cells(1).FormattedValue)

            CellTMP = "B" & (r + 2)
            objSheet.Range(CellTMP).Value = (GrigliaComponenti.Rows(r).Cells(2).FormattedValue)

            CellTMP = "C" & (r + 2)
            objSheet.Range(CellTMP).Value = (GrigliaComponenti.Rows(r).Cells(3).FormattedValue)

            CellTMP = "D" & (r + 2)
            ' Quantities are written as numbers, converted back from the grid's formatted text
            ' with ConvertiInNumero.
            objSheet.Range(CellTMP).Value = ConvertiInNumero(GrigliaComponenti.Rows(r).Cells(4).FormattedValue)

            CellTMP = "E" & (r + 2)
            objSheet.Range(CellTMP).Value = ConvertiInNumero(GrigliaComponenti.Rows(r).Cells(5).FormattedValue)

            CellTMP = "F" & (r + 2)
            objSheet.Range(CellTMP).Value = ConvertiInNumero(GrigliaComponenti.Rows(r).Cells(6).FormattedValue)

            CellTMP = "G" & (r + 2)
            objSheet.Range(CellTMP).Value = ConvertiInNumero(GrigliaComponenti.Rows(r).Cells(7).FormattedValue)

            ProgressBarMenu.Value = ProgressBarMenu.Value + 1

        Next

        ' Excel is closed after saving; the timer later returns the progress bar to zero.
        appWorKBooks.SaveAs(PercorsoFileExcel)
        appExcel.Quit()

        Me.Cursor = Cursors.Default
        MsgBox("Esportazione completata!", MsgBoxStyle.Information)

        TimerProgressBarEsportazione.Start()

        Me.BringToFront()

        On Error GoTo 0
        Exit Sub

' Error handler shared by every statement after On Error GoTo L0.
L0:

        Me.Cursor = Cursors.Default

        ' Error number 57 is reported to the user as a file in use; any other error shows its
        ' number and description.
        If Err.Number = 57 Then
            MsgBox("File in uso!", MsgBoxStyle.Critical)
        Else
            MsgBox("Esportazione completata con errori:" & vbCrLf & Err.Number & " - " & Err.Description, MsgBoxStyle.Exclamation)
        End If

        ' The text export asks for a file name again and does not depend on Excel.
        If MsgBox("Esportare i dati in un file di testo?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Call EsportaTXTDBP()
        End If


    End Sub

    ''' <summary>
    ''' Same workbook export for the cost grid, with eight columns (A to H) and the same L0
    ''' fallback, here to EsportaTXTDBV.
    ''' </summary>
    Public Sub EsportaExcelDBV()

        On Error GoTo L0

        ' Se il datagrid è vuoto esci
        If GrigliaValoreComponenti.RowCount = 0 Then
            MsgBox("Attenzione, nessun record da esportare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Percorso del file di esportazione;
        SaveFileDialog1.Filter = "File EXCEL|*.xlsx"

        SaveFileDialog1.FileName = "BelneNix_DBV_" & CodiceArticolo.Text

        SaveFileDialog1.Title = "Seleziona percorso salvataggio file xlsx"
        SaveFileDialog1.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

        Dim PercorsoFileExcel As String
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            PercorsoFileExcel = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        ' The maximum counts the totals row, but the loop below writes one row fewer.
        ProgressBarMenu.Maximum = GrigliaValoreComponenti.RowCount
        ProgressBarMenu.Value = 0

        If System.IO.File.Exists(PercorsoFileExcel) Then
            System.IO.File.Delete(PercorsoFileExcel)
        End If

        Me.Cursor = Cursors.WaitCursor

        'Definisco l'oggetto EXCEL;
        Dim appExcel As Object = CreateObject("Excel.Application")
        ' Apro con EXCEL il file da importare;
        Dim appWorKBooks As Object = appExcel.Workbooks.Add
        Dim objSheet As Object = appWorKBooks.Worksheets(1)
        Dim CellTMP As String

        objSheet.Range("A1").Value = GrigliaValoreComponenti.Columns(1).HeaderText
        objSheet.Range("B1").Value = GrigliaValoreComponenti.Columns(2).HeaderText
        objSheet.Range("C1").Value = GrigliaValoreComponenti.Columns(3).HeaderText
        objSheet.Range("D1").Value = GrigliaValoreComponenti.Columns(4).HeaderText
        objSheet.Range("E1").Value = GrigliaValoreComponenti.Columns(5).HeaderText
        objSheet.Range("F1").Value = GrigliaValoreComponenti.Columns(6).HeaderText
        objSheet.Range("G1").Value = GrigliaValoreComponenti.Columns(7).HeaderText
        objSheet.Range("H1").Value = GrigliaValoreComponenti.Columns(8).HeaderText

        objSheet.Range("A1").ColumnWidth = 10
        objSheet.Range("B1").ColumnWidth = 60
        objSheet.Range("C1").ColumnWidth = 10
        objSheet.Range("D1").ColumnWidth = 10
        objSheet.Range("E1").ColumnWidth = 10
        objSheet.Range("F1").ColumnWidth = 10
        objSheet.Range("G1").ColumnWidth = 10
        objSheet.Range("H1").ColumnWidth = 10

        objSheet.Range("A1:B1:C1:D1:E1:F1:G1:H1").Font.Bold = True
        objSheet.Range("A1:B1:C1:D1:E1:F1:G1:H1").Interior.Color = Drawing.Color.Gray
        objSheet.Range("A1:B1:C1:D1:E1:F1:G1:H1").Font.Color = Drawing.Color.White

        ' Stops at RowCount - 2, so the final "Costo Produzione:" totals row is not exported.
        For r = 0 To GrigliaValoreComponenti.RowCount - 2

            CellTMP = "A" & (r + 2) & ":B" & (r + 2) & ":C" & (r + 2)
            objSheet.Range(CellTMP).NumberFormat = "@"

            CellTMP = "D" & (r + 2)
            objSheet.Range(CellTMP).NumberFormat = g_FormatoQta

            ' The price columns get g_FormatoNumeri; the values come from the grid's formatted
            ' strings converted back to numbers.
            CellTMP = "D" & (r + 2) & ":E" & (r + 2) & ":F" & (r + 2) & ":G" & (r + 2) & ":H" & (r + 2)
            objSheet.Range(CellTMP).NumberFormat = g_FormatoNumeri

            CellTMP = "A" & (r + 2)
            objSheet.Range(CellTMP).Value = (GrigliaValoreComponenti.Rows(r).Cells(1).FormattedValue)

            CellTMP = "B" & (r + 2)
            objSheet.Range(CellTMP).Value = (GrigliaValoreComponenti.Rows(r).Cells(2).FormattedValue)

            CellTMP = "C" & (r + 2)
            objSheet.Range(CellTMP).Value = (GrigliaValoreComponenti.Rows(r).Cells(3).FormattedValue)

            CellTMP = "D" & (r + 2)
            objSheet.Range(CellTMP).Value = ConvertiInNumero(GrigliaValoreComponenti.Rows(r).Cells(4).FormattedValue)

            CellTMP = "E" & (r + 2)
            objSheet.Range(CellTMP).Value = ConvertiInNumero(GrigliaValoreComponenti.Rows(r).Cells(5).FormattedValue)

            CellTMP = "F" & (r + 2)
            objSheet.Range(CellTMP).Value = ConvertiInNumero(GrigliaValoreComponenti.Rows(r).Cells(6).FormattedValue)

            CellTMP = "G" & (r + 2)
            objSheet.Range(CellTMP).Value = ConvertiInNumero(GrigliaValoreComponenti.Rows(r).Cells(7).FormattedValue)

            CellTMP = "H" & (r + 2)
            objSheet.Range(CellTMP).Value = ConvertiInNumero(GrigliaValoreComponenti.Rows(r).Cells(8).FormattedValue)

            ProgressBarMenu.Value = ProgressBarMenu.Value + 1

        Next

        ' Saving and quitting mirror EsportaExcelDBP.
        appWorKBooks.SaveAs(PercorsoFileExcel)
        appExcel.Quit()

        Me.Cursor = Cursors.Default
        MsgBox("Esportazione completata!", MsgBoxStyle.Information)

        TimerProgressBarEsportazione.Start()

        Me.BringToFront()

        On Error GoTo 0
        Exit Sub

L0:

        Me.Cursor = Cursors.Default

        If Err.Number = 57 Then
            MsgBox("File in uso!", MsgBoxStyle.Critical)
        Else
            MsgBox("Esportazione completata con errori:" & vbCrLf & Err.Number & " - " & Err.Description, MsgBoxStyle.Exclamation)
        End If

        If MsgBox("Esportare i dati in un file di testo?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Call EsportaTXTDBV()
        End If

    End Sub

    ''' <summary>
    ''' Writes the availability grid as one semicolon-separated line per row, columns 1 to 7 as
    ''' formatted on screen. Each line ends with a trailing semicolon, and no header line is
    ''' written. It has no error handler of its own.
    ''' </summary>
    Public Sub EsportaTXTDBP()

        ' Percorso del file di esportazione;
        SaveFileDialog1.Filter = "File TXT|*.txt"

        SaveFileDialog1.FileName = "BelneNix_DBP_" & CodiceArticolo.Text

        SaveFileDialog1.Title = "Seleziona percorso salvataggio file txt"
        SaveFileDialog1.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

        Dim NomeFileTXT As String
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            NomeFileTXT = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        ProgressBarMenu.Maximum = GrigliaComponenti.RowCount
        ProgressBarMenu.Value = 0

        If System.IO.File.Exists(NomeFileTXT) Then
            System.IO.File.Delete(NomeFileTXT)
        End If

        Me.Cursor = Cursors.WaitCursor

        ' The writer opens in append mode, but the file was deleted just above, so the output
        ' starts empty.
        Dim objWriter As New System.IO.StreamWriter(NomeFileTXT, True)

        For i = 0 To GrigliaComponenti.RowCount - 1
            ' FormattedValue keeps the on-screen number format, so the decimal and thousands
            ' separators follow g_FormatoQta and the current culture.
            objWriter.WriteLine(GrigliaComponenti.Rows(i).Cells(1).FormattedValue & ";" &
                                GrigliaComponenti.Rows(i).Cells(2).FormattedValue & ";" &
                                GrigliaComponenti.Rows(i).Cells(3).FormattedValue & ";" &
                                GrigliaComponenti.Rows(i).Cells(4).FormattedValue & ";" &
                                GrigliaComponenti.Rows(i).Cells(5).FormattedValue & ";" &
                                GrigliaComponenti.Rows(i).Cells(6).FormattedValue & ";" &
                                GrigliaComponenti.Rows(i).Cells(7).FormattedValue & ";")
            ProgressBarMenu.Value = ProgressBarMenu.Value + 1
        Next

        objWriter.Close()

        Me.Cursor = Cursors.Default
        MsgBox("Esportazione completata!", MsgBoxStyle.Information)

        TimerProgressBarEsportazione.Start()

        Me.BringToFront()

        On Error GoTo 0
        Exit Sub

    End Sub

    ''' <summary>
    ''' Text export of the cost grid, columns 1 to 8, using the same semicolon layout as
    ''' EsportaTXTDBP.
    ''' </summary>
    Public Sub EsportaTXTDBV()

        ' Percorso del file di esportazione;
        SaveFileDialog1.Filter = "File TXT|*.txt"

        SaveFileDialog1.FileName = "BelneNix_DBV_" & CodiceArticolo.Text

        SaveFileDialog1.Title = "Seleziona percorso salvataggio file txt"
        SaveFileDialog1.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

        Dim NomeFileTXT As String
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            NomeFileTXT = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        ProgressBarMenu.Maximum = GrigliaValoreComponenti.RowCount
        ProgressBarMenu.Value = 0

        If System.IO.File.Exists(NomeFileTXT) Then
            System.IO.File.Delete(NomeFileTXT)
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim objWriter As New System.IO.StreamWriter(NomeFileTXT, True)

        ' RowCount - 2 again excludes the totals row, matching the Excel export of this grid.
        For i = 0 To GrigliaValoreComponenti.RowCount - 2
            objWriter.WriteLine(GrigliaValoreComponenti.Rows(i).Cells(1).FormattedValue & ";" &
                                GrigliaValoreComponenti.Rows(i).Cells(2).FormattedValue & ";" &
                                GrigliaValoreComponenti.Rows(i).Cells(3).FormattedValue & ";" &
                                GrigliaValoreComponenti.Rows(i).Cells(4).FormattedValue & ";" &
                                GrigliaValoreComponenti.Rows(i).Cells(5).FormattedValue & ";" &
                                GrigliaValoreComponenti.Rows(i).Cells(6).FormattedValue & ";" &
                                GrigliaValoreComponenti.Rows(i).Cells(7).FormattedValue & ";" &
                                GrigliaValoreComponenti.Rows(i).Cells(8).FormattedValue & ";")
            ProgressBarMenu.Value = ProgressBarMenu.Value + 1
        Next

        objWriter.Close()

        Me.Cursor = Cursors.Default
        MsgBox("Esportazione completata!", MsgBoxStyle.Information)

        TimerProgressBarEsportazione.Start()

        Me.BringToFront()

        On Error GoTo 0
        Exit Sub

    End Sub

#End Region

#Region "Gestione timer progressbar"

    ''' <summary>
    ''' One-shot reset started after each export: it clears the progress bar on its first tick and
    ''' stops itself.
    ''' </summary>
    Private Sub TimerProgressBarEsportazione_Tick(sender As Object, e As EventArgs) Handles TimerProgressBarEsportazione.Tick

        ProgressBarMenu.Value = 0
        TimerProgressBarEsportazione.Stop()
        TimerProgressBarEsportazione.Enabled = False

    End Sub

#End Region

#Region "Ricerca articoli"

    ''' <summary>
    ''' Opens the shared grid search in composite-article mode, prefilled with the current code. The
    ''' chosen index comes back in g_IndiceRicercato; 0 means nothing was chosen, and the form is
    ''' then left untouched.
    ''' </summary>
    Private Sub Ricerca_Click(sender As Object, e As EventArgs) Handles Ricerca.Click

        ' The result globals are cleared first, so a value left by an earlier search cannot be
        ' taken as this search's result.
        g_IndiceRicercato = 0
        g_Descrizione1Ricercata = ""
        g_Descrizione2Ricercata = ""
        g_Descrizione3Ricercata = ""
        g_Descrizione4Ricercata = ""

        ' Disposing the default instance makes the next ShowDialog build a new form that reads the
        ' current mode and search text.
        F_CercaInGriglia.Dispose()
        g_CosaCercareInGriglia_FormCercaInGriglia = "ArticoliComposti"

        'FORM DI RICERCA PERSONALIZZATO
        g_StringaDaCercareInGriglia_FormCercaInGriglia = CodiceArticolo.Text
        F_CercaInGriglia.ShowDialog()
        ' Resetting the search text after the modal dialog closes keeps it from prefilling
        ' unrelated searches.
        g_StringaDaCercareInGriglia_FormCercaInGriglia = ""

        If g_IndiceRicercato <> 0 Then

            IndiceArticolo.Text = ""
            CodiceArticolo.Text = ""
            LabelDescrizioneArticolo.Text = "..."

            IndiceDisponibilitaComponenteSelezionato.Text = ""
            IndiceValoreComponenteSelezionato.Text = ""

            ' The index and the code are both set from the result, and CaricaArticolo then checks
            ' the type and fills the canonical code and description.
            IndiceArticolo.Text = g_IndiceRicercato
            CodiceArticolo.Text = TrovaCodiceArticoloDaIndice(g_IndiceRicercato)

            Call CaricaArticolo()

        End If

    End Sub

    ''' <summary>
    ''' Keeps the search prefill in step with the field; KeyDown fires before the key changes the
    ''' text, so the saved value is the text before this keystroke.
    ''' </summary>
    Private Sub CodiceArticolo_KeyDown(sender As Object, e As KeyEventArgs) Handles CodiceArticolo.KeyDown

        g_StringaDaCercareInGriglia_FormCercaInGriglia = CodiceArticolo.Text

        ' F4 runs the same handler as the search button.
        If e.KeyCode = Keys.F4 Then Ricerca_Click("", AcceptButton)

    End Sub

#End Region

End Class
