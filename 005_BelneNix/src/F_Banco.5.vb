' Manages the counter's button-configuration screen, where numbered pages of 35 article buttons
' are laid out and bound to articles. CaricaPulsantiInGriglia reads the button-to-article links
' from MySQL into GrigliaPulsanti, with prices from the selected price list, then calls
' CaricaPrezziArticoliCompostiKIT to fill the unbound kit-price column.
' ControllaEsistenzaArticoliPagina reads column 1 of that grid, so it gives correct page colours
' only after the grid is loaded. BloccaSbloccaPerConfigurazionePulsanti switches the form in and
' out of configuration mode, and TrovaNumeroPagina reports which page radio button is checked.
Imports MySql.Data.MySqlClient
Imports System
Partial Public Class F_Banco
    Inherits System.Windows.Forms.Form

#Region "Dichiarazioni"

#End Region


#Region "Funzioni Generiche"
    ''' <summary>
    ''' Greys every page radio button, then turns it black if at least one grid row has a button
    ''' number in that page's range. The range comes from the Tag, 35 buttons per page: Tag 2 gives
    ''' 36 to 70. It also stores the checked page's caption in g_NomePaginaSelezionata. With an
    ''' empty grid every page stays grey.
    ''' </summary>
    Public Sub ControllaEsistenzaArticoliPagina()
        Dim Pulsante As Object
        For Each Pulsante In GroupBoxArticoli.Controls
            If Pulsante.GetType.Name = "RadioButton" Then
                Pulsante.forecolor = Color.FromArgb(235, 235, 235)
                If Pulsante.checked = True Then
                    g_NomePaginaSelezionata = Pulsante.text
                End If
                For Riga = 0 To GrigliaPulsanti.RowCount - 1
                    ' Cells(1) is the NumeroPulsante column set up by CaricaPulsantiInGriglia.
                    ' Exit For stops at the first match, so a later row that fails the test cannot
                    ' turn the button grey again.
                    If Val(GrigliaPulsanti.Rows(Riga).Cells(1).FormattedValue) <= Val(Pulsante.tag * 35) And Val(GrigliaPulsanti.Rows(Riga).Cells(1).FormattedValue) >= Val(((Pulsante.tag - 1) * 35) + 1) Then
                        Pulsante.forecolor = Color.Black
                        Exit For
                    Else
                        Pulsante.forecolor = Color.FromArgb(235, 235, 235)
                    End If
                Next
            End If
        Next
    End Sub
    ''' <summary>
    ''' Returns the page number of the checked PaginaN button, or 1 if none is checked. The checks
    ''' run in ascending order, so if several were checked the highest number would win.
    ''' </summary>
    Public Function TrovaNumeroPagina() As Integer
        TrovaNumeroPagina = 1
        If Pagina1.Checked = True Then TrovaNumeroPagina = 1
        If Pagina2.Checked = True Then TrovaNumeroPagina = 2
        If Pagina3.Checked = True Then TrovaNumeroPagina = 3
        If Pagina4.Checked = True Then TrovaNumeroPagina = 4
        If Pagina5.Checked = True Then TrovaNumeroPagina = 5
        If Pagina6.Checked = True Then TrovaNumeroPagina = 6
        If Pagina7.Checked = True Then TrovaNumeroPagina = 7
        If Pagina8.Checked = True Then TrovaNumeroPagina = 8
        If Pagina9.Checked = True Then TrovaNumeroPagina = 9
        If Pagina10.Checked = True Then TrovaNumeroPagina = 10
        If Pagina11.Checked = True Then TrovaNumeroPagina = 11
        If Pagina12.Checked = True Then TrovaNumeroPagina = 12
        If Pagina13.Checked = True Then TrovaNumeroPagina = 13
        If Pagina14.Checked = True Then TrovaNumeroPagina = 14
        If Pagina15.Checked = True Then TrovaNumeroPagina = 15
        If Pagina16.Checked = True Then TrovaNumeroPagina = 16
    End Function
    ''' <summary>
    ''' "Blocca" enters configuration mode: it disables the other panels, shows the sixteen rename
    ''' buttons and narrows the page radio buttons. Any other string reverses all of this. The
    ''' widths change by a relative amount, so the two modes must alternate; two "Blocca" calls in a
    ''' row would shrink the buttons twice.
    ''' </summary>
    Public Sub BloccaSbloccaPerConfigurazionePulsanti(ByVal CosaFare As String)
        Dim Pulsante As Object
        If CosaFare = "Blocca" Then
            VisualizzaCodice.Enabled = False
            InserisciNomePaginaInDescrizione.Enabled = False
            GroupBoxComandi.Enabled = False
            GroupBoxRigheScontrino.Enabled = False
            GroupBoxListini.Enabled = False
            RinominaPagina1.Visible = True
            RinominaPagina2.Visible = True
            RinominaPagina3.Visible = True
            RinominaPagina4.Visible = True
            RinominaPagina5.Visible = True
            RinominaPagina6.Visible = True
            RinominaPagina7.Visible = True
            RinominaPagina8.Visible = True
            RinominaPagina9.Visible = True
            RinominaPagina10.Visible = True
            RinominaPagina11.Visible = True
            RinominaPagina12.Visible = True
            RinominaPagina13.Visible = True
            RinominaPagina14.Visible = True
            RinominaPagina15.Visible = True
            RinominaPagina16.Visible = True
            For Each Pulsante In GroupBoxArticoli.Controls
                ' A VB local declared inside a loop without an initializer keeps its value between
                ' iterations. So each RadioButton is narrowed by the width of the most recent
                ' PictureBox in Controls order. A RadioButton that comes before any PictureBox
                ' changes by 0.
                Dim PulsanteWidth As Integer
                If Pulsante.GetType.Name = "PictureBox" Then PulsanteWidth = Pulsante.Width
                If Pulsante.GetType.Name = "RadioButton" Then Pulsante.Width = Pulsante.Width - PulsanteWidth
            Next
        Else
            VisualizzaCodice.Enabled = True
            InserisciNomePaginaInDescrizione.Enabled = True
            GroupBoxComandi.Enabled = True
            GroupBoxRigheScontrino.Enabled = True
            GroupBoxListini.Enabled = True
            RinominaPagina1.Visible = False
            RinominaPagina2.Visible = False
            RinominaPagina3.Visible = False
            RinominaPagina4.Visible = False
            RinominaPagina5.Visible = False
            RinominaPagina6.Visible = False
            RinominaPagina7.Visible = False
            RinominaPagina8.Visible = False
            RinominaPagina9.Visible = False
            RinominaPagina10.Visible = False
            RinominaPagina11.Visible = False
            RinominaPagina12.Visible = False
            RinominaPagina13.Visible = False
            RinominaPagina14.Visible = False
            RinominaPagina15.Visible = False
            RinominaPagina16.Visible = False
            ' Mirrors the loop above and adds back the same amounts. It returns the original
            ' widths only if the Controls order and the PictureBox widths have not changed in
            ' between.
            For Each Pulsante In GroupBoxArticoli.Controls
                Dim PulsanteWidth As Integer
                If Pulsante.GetType.Name = "PictureBox" Then PulsanteWidth = Pulsante.Width
                If Pulsante.GetType.Name = "RadioButton" Then Pulsante.Width = Pulsante.Width + PulsanteWidth
            Next
        End If
    End Sub
#End Region


#Region "Pulsanti - Gestione"
    ''' <summary>
    ''' Rebuilds the grid from scratch: it clears any binding, rows and columns, then queries one
    ''' row per button number and binds the result to ten explicitly defined columns. Other methods
    ''' address these columns by position, so the insert order matters: 1 is the button number, 2
    ''' the code, 5 the type and 6 the kit price.
    ''' </summary>
    Public Sub CaricaPulsantiInGriglia()

        ' The binding must be dropped before RowCount and ColumnCount can be changed, because a
        ' bound DataGridView does not allow setting them. With AutoGenerateColumns off, the
        ' DataSource fills only the columns added below.
        GrigliaPulsanti.DataSource = Nothing
        GrigliaPulsanti.RowCount = 1
        GrigliaPulsanti.CurrentCell = Nothing
        GrigliaPulsanti.ColumnCount = 0
        GrigliaPulsanti.Refresh()
        GrigliaPulsanti.AutoGenerateColumns = False

        Dim Riga As Integer
        ' Every selected field is wrapped in MIN so that GROUP BY NumeroPulsante yields exactly
        ' one row per button, even if the join produces several rows for one button. Each column
        ' is aggregated on its own.
        Dim SqlCerca As String = "Select MIN(TabellaArticoli.Indice) as Indice, MIN(TabellaPulsantiBanco.Codice) as Codice, MIN(TabellaPulsantiBanco.NumeroPulsante) as NumeroPulsante,  MIN(TabellaArticoli.Descrizione255) as Descrizione, MIN(TabellaArticoli.Tipologia) as Tipologia, "
        ' The checked price-list radio button picks which price and discount columns are aliased
        ' as Prezzo, ScontoTEXT, Sconto1 and Sconto2. This lets the grid bind to the same names
        ' whatever the list.
        If ListinoAcquisto.Checked = True Then SqlCerca = SqlCerca & "MIN(TabellaArticoli.PrezzoAcquistoIvaInclusa) as Prezzo, MIN(TabellaArticoli.ScontoAcquistoTEXT) as ScontoTEXT, MIN(TabellaArticoli.Sconto1Acquisto) as Sconto1, MIN(TabellaArticoli.Sconto2Acquisto) as Sconto2 "
        If ListinoVendita1.Checked = True Then SqlCerca = SqlCerca & "MIN(TabellaArticoli.PrezzoVendita1IvaInclusa) as Prezzo, MIN(TabellaArticoli.ScontoVendita1TEXT) as ScontoTEXT, MIN(TabellaArticoli.Sconto1Vendita1) as Sconto1, MIN(TabellaArticoli.Sconto2Vendita1) as Sconto2 "
        If ListinoVendita2.Checked = True Then SqlCerca = SqlCerca & "MIN(TabellaArticoli.PrezzoVendita2IvaInclusa) as Prezzo, MIN(TabellaArticoli.ScontoVendita2TEXT) as ScontoTEXT, MIN(TabellaArticoli.Sconto1Vendita2) as Sconto1, MIN(TabellaArticoli.Sconto2Vendita2) as Sconto2 "
        If ListinoVendita3.Checked = True Then SqlCerca = SqlCerca & "MIN(TabellaArticoli.PrezzoVendita3IvaInclusa) as Prezzo, MIN(TabellaArticoli.ScontoVendita3TEXT) as ScontoTEXT, MIN(TabellaArticoli.Sconto1Vendita3) as Sconto1, MIN(TabellaArticoli.Sconto2Vendita3) as Sconto2 "
        If ListinoVendita4.Checked = True Then SqlCerca = SqlCerca & "MIN(TabellaArticoli.PrezzoVendita4IvaInclusa) as Prezzo, MIN(TabellaArticoli.ScontoVendita4TEXT) as ScontoTEXT, MIN(TabellaArticoli.Sconto1Vendita4) as Sconto1, MIN(TabellaArticoli.Sconto2Vendita4) as Sconto2 "
        If ListinoVendita5.Checked = True Then SqlCerca = SqlCerca & "MIN(TabellaArticoli.PrezzoVendita5IvaInclusa) as Prezzo, MIN(TabellaArticoli.ScontoVendita5TEXT) as ScontoTEXT, MIN(TabellaArticoli.Sconto1Vendita5) as Sconto1, MIN(TabellaArticoli.Sconto2Vendita5) as Sconto2 "
        SqlCerca = SqlCerca + "FROM TabellaPulsantiBanco INNER JOIN TabellaArticoli ON TabellaArticoli.Codice = TabellaPulsantiBanco.Codice Where TabellaPulsantiBanco.Indice > 0 GROUP BY TabellaPulsantiBanco.NumeroPulsante ORDER BY TabellaPulsantiBanco.NumeroPulsante"

        Try
            Dim tabella As New DataSet
            Dim da1 As New MySqlDataAdapter(SqlCerca, ConnessioneDB)
            da1.Fill(tabella, "TabellaPulsantiBanco")

            Dim DGVNumeroPulsante As New DataGridViewTextBoxColumn
            With DGVNumeroPulsante
                .DataPropertyName = "Indice"
                .HeaderText = "Indice"
                .Name = "Indice"
            End With
            Riga = 1

            Dim DGVNumeroPulsante1 As New DataGridViewTextBoxColumn
            With DGVNumeroPulsante1
                .DataPropertyName = "NumeroPulsante"
                .HeaderText = "N° P."
                .Name = "NumeroPulsante"
                .Width = 40
            End With

            Dim DGVCodice As New DataGridViewTextBoxColumn
            With DGVCodice
                .DataPropertyName = "Codice"
                .HeaderText = "Codice"
                .Name = "Codice"
                .Width = 80
            End With

            Dim DGVDescrizione As New DataGridViewTextBoxColumn
            With DGVDescrizione
                .DataPropertyName = "Descrizione"
                .HeaderText = "Descrizione"
                .Name = "Descrizione"
                .Width = 250
            End With

            Dim DGVPrezzo As New DataGridViewTextBoxColumn
            With DGVPrezzo
                .DataPropertyName = "Prezzo"
                .HeaderText = "Prezzo"
                .Name = "Prezzo"
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = g_FormatoValuta
                .Width = 60
            End With

            Dim DGVTipologia As New DataGridViewTextBoxColumn
            With DGVTipologia
                .DataPropertyName = "Tipologia"
                .HeaderText = "Tipologia"
                .Name = "Tipologia"
                .Width = 250
            End With

            ' This column has no DataPropertyName, so the query never fills it.
            ' CaricaPrezziArticoliCompostiKIT writes its values per row after binding.
            Dim DGVPrezzoArticoloCompostoKIT As New DataGridViewTextBoxColumn
            With DGVPrezzoArticoloCompostoKIT
                .HeaderText = "PrezzoArticoloCompostoKIT"
                .Width = 250
            End With

            Dim DGVSconto As New DataGridViewTextBoxColumn
            With DGVSconto
                .DataPropertyName = "ScontoTEXT"
                .HeaderText = "ScontoTEXT"
                .Name = "ScontoTEXT"
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Width = 60
            End With

            Dim DGVSconto1 As New DataGridViewTextBoxColumn
            With DGVSconto1
                .DataPropertyName = "Sconto1"
                .HeaderText = "Sconto1"
                .Name = "Sconto1"
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Width = 60
            End With

            Dim DGVSconto2 As New DataGridViewTextBoxColumn
            With DGVSconto2
                .DataPropertyName = "Sconto2"
                .HeaderText = "Sconto2"
                .Name = "Sconto2"
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Width = 60
            End With

            ' Insert positions fix the column indexes that ControllaEsistenzaArticoliPagina and
            ' CaricaPrezziArticoliCompostiKIT rely on.
            GrigliaPulsanti.Columns.Insert(0, DGVNumeroPulsante)
            GrigliaPulsanti.Columns.Insert(1, DGVNumeroPulsante1)
            GrigliaPulsanti.Columns.Insert(2, DGVCodice)
            GrigliaPulsanti.Columns.Insert(3, DGVDescrizione)
            GrigliaPulsanti.Columns.Insert(4, DGVPrezzo)
            GrigliaPulsanti.Columns.Insert(5, DGVTipologia)
            GrigliaPulsanti.Columns.Insert(6, DGVPrezzoArticoloCompostoKIT)
            GrigliaPulsanti.Columns.Insert(7, DGVSconto)
            GrigliaPulsanti.Columns.Insert(8, DGVSconto1)
            GrigliaPulsanti.Columns.Insert(9, DGVSconto2)

            ' Binding through DefaultView lets the grid sort and filter on the in-memory table
            ' without another database call.
            GrigliaPulsanti.DataSource = tabella.Tables("TabellaPulsantiBanco").DefaultView
        Catch Tx As Exception
            MessageBox.Show(Tx.Message)
        Finally
        End Try

        ' Kit prices are computed after binding because the unbound column 6 only has rows to
        ' write into once the DataSource is set.
        CaricaPrezziArticoliCompostiKIT()

        ' Column 0 holds the article Indice. It stays in the grid for code that reads it, but the
        ' user never sees it.
        GrigliaPulsanti.Columns(0).Visible = False

    End Sub
    ''' <summary>
    ''' For each row whose Tipologia (column 5) is "ArticoloCompostoKit", it looks up the price by
    ''' article code (column 2) and writes it to column 6. The value is rounded to g_DecimaliPrezzo
    ''' decimals. Other rows keep an empty column 6. Only the grid holds these values, so they are
    ''' lost whenever CaricaPulsantiInGriglia rebuilds the columns, and this must run again
    ''' afterwards.
    ''' </summary>
    Public Sub CaricaPrezziArticoliCompostiKIT()

        Dim Riga As Integer

        For Riga = 0 To GrigliaPulsanti.RowCount - 1
            If GrigliaPulsanti.Rows(Riga).Cells(5).FormattedValue = "ArticoloCompostoKit" Then
                ' FormatNumber turns the price into a string with the configured number of
                ' decimals. The cell therefore stores text, not a number, unlike the bound Prezzo
                ' column, which formats through g_FormatoValuta.
                GrigliaPulsanti.Rows(Riga).Cells(6).Value = FormatNumber(TrovaPrezzoPerBancoArticoloCompostoKIT(GrigliaPulsanti.Rows(Riga).Cells(2).FormattedValue), g_DecimaliPrezzo)
            End If
        Next
    End Sub
#End Region

End Class
