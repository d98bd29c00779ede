' Rebuilds the warehouse article grid from the form's filter controls. It composes a MySQL SELECT
' over TabellaArticoli from text, group, price, quantity and flag filters, fills a DataSet through
' MySqlDataAdapter, and binds its default view to Griglia through columns built by hand.
' ComboPrezzo decides which price and discount columns appear. CodiceMagazzino decides which
' quantity column and warehouse filter apply, and NomeColonnaMagazzino turns its value into a
' quoted column name. The columns go in at fixed positions 0 to 15, and the hiding, sort-mode and
' sort steps after binding address them by those positions, so insertion order and those indices
' must change together.
Imports MySql.Data.MySqlClient


Partial Public Class F_Magazzino
    Inherits System.Windows.Forms.Form


#Region "Variabili Generali"

    ''' <summary>
    ''' Does the whole refresh in one pass: reset the grid, build the query, load the data, build
    ''' and insert the columns, bind, then restore visibility, sort order, combo position and title.
    ''' The wait cursor and the hidden grid set at the start are undone only at the end of the
    ''' method.
    ''' </summary>
    Sub AggiornaGrigliaArticoli()

        ' Holds the price column chosen in ComboPrezzo, used by every price filter below. It stays
        ' an empty string when the combo text matches none of the labels tested below.
        Dim NomeCampoPrezzo As String = ""


        ' Hiding the grid keeps it from repainting after each of the many column changes that
        ' follow.
        Me.Cursor = Cursors.WaitCursor
        Griglia.Visible = False

        ' The data source has to go first: a data-bound DataGridView does not accept a new
        ' RowCount, and unbinding detaches the previous DataView before its columns are removed.
        Griglia.DataSource = Nothing
        Griglia.RowCount = 1
        ' Dropping the current cell means no cell is active or in edit mode while every column is
        ' removed on the next line.
        Griglia.CurrentCell = Nothing
        ' With zero columns the grid is empty, so the Insert calls below can rely on positions
        ' starting at 0.
        Griglia.ColumnCount = 0
        Griglia.Refresh()


        'disattivo momentaneamente l'autogenerazione
        Griglia.AutoGenerateColumns = False

        'Carico quale prezzo
        If ComboPrezzo.Text = "Acquisto" Then NomeCampoPrezzo = "PrezzoAcquisto"
        ' Each label maps to exactly one column name, and every test compares the whole text, so
        ' at most one of these lines applies. For example, "Vendita 3 i.i." selects
        ' PrezzoVendita3IvaInclusa.
        If ComboPrezzo.Text = "Vendita 1" Then NomeCampoPrezzo = "PrezzoVendita1"
        If ComboPrezzo.Text = "Vendita 2" Then NomeCampoPrezzo = "PrezzoVendita2"
        If ComboPrezzo.Text = "Vendita 3" Then NomeCampoPrezzo = "PrezzoVendita3"
        If ComboPrezzo.Text = "Vendita 4" Then NomeCampoPrezzo = "PrezzoVendita4"
        If ComboPrezzo.Text = "Vendita 5" Then NomeCampoPrezzo = "PrezzoVendita5"
        If ComboPrezzo.Text = "Acquisto i.i." Then NomeCampoPrezzo = "PrezzoAcquistoIvaInclusa"
        If ComboPrezzo.Text = "Vendita 1 i.i." Then NomeCampoPrezzo = "PrezzoVendita1IvaInclusa"
        If ComboPrezzo.Text = "Vendita 2 i.i." Then NomeCampoPrezzo = "PrezzoVendita2IvaInclusa"
        If ComboPrezzo.Text = "Vendita 3 i.i." Then NomeCampoPrezzo = "PrezzoVendita3IvaInclusa"
        If ComboPrezzo.Text = "Vendita 4 i.i." Then NomeCampoPrezzo = "PrezzoVendita4IvaInclusa"
        If ComboPrezzo.Text = "Vendita 5 i.i." Then NomeCampoPrezzo = "PrezzoVendita5IvaInclusa"

        ' Query is assigned here, not appended to, so text from a previous refresh is discarded.
        ' The always-true "Indice > 0" gives the WHERE a first term, so every later filter can
        ' simply begin with " and ".
        Query = "Select * From TabellaArticoli WHERE Indice > 0 "

        ' Each checked box adds its own AND condition. If both SoloAttivi and SoloNonAttivi are
        ' checked, the two conditions exclude each other and no row is returned.
        If SoloAttivi.Checked = True Then Query += " and ArticoloAttivo = 1 "
        If SoloNonAttivi.Checked = True Then Query += " and ArticoloAttivo = 0 "
        If SoloArticoli.Checked = True Then Query += " and Tipologia = 'Articolo' "
        ' The parentheses keep the OR between the two composite types from escaping the
        ' surrounding AND chain.
        If SoloArticoliComposti.Checked = True Then Query += " and (Tipologia = 'ArticoloCompostoProduzione' or Tipologia = 'ArticoloCompostoKIT') "

        'creo un filtro per i parametri inseriti in base alle caratteristiche:
        'RISORSA - CERCA INIZIALI
        If CercaIniziali.Checked = True Then

            'codice
            If Codice.Text <> "" Then
                ' The prefix length comes from the typed text. For example, Codice "AB" adds " and
                ' left(Codice, 2) = 'AB' ", keeping only codes that start with AB.
                Query += " and left(Codice, " & Len(Codice.Text) & ") = '" & ConvertiInStringa(Codice.Text) & "' "
            End If

            'descrizione
            If Descrizione.Text <> "" Then
                ' The same prefix match as for the code, applied to the Descrizione255 column.
                Query += " and left(Descrizione255, " & Len(Descrizione.Text) & ") = '" & ConvertiInStringa(Descrizione.Text) & "' "
            End If

            'codici aggiuntivi
            If Trim(CodiceAggiuntivo.Text) <> "" Then
                ' The length is one more than the typed text because the comparison value starts
                ' with '|'. For example, "AB" gives left(CodiciAggiuntivi, 3) = '|AB', which
                ' matches "|AB|CD|" but not "|CD|AB|". Only the first listed code is checked.
                Query += " and left(CodiciAggiuntivi, " & Len(CodiceAggiuntivo.Text) + 1 & ") = '|" & ConvertiInStringa(CodiceAggiuntivo.Text) & "' "
            End If

        End If


        'RISORSA - CERCA IN QUALUNQUE PARTE
        If CercaInQualunqueParte.Checked = True Then

            'codice
            If Codice.Text <> "" Then
                ' Each checked search mode adds its own conditions with AND. Here the typed text
                ' may appear anywhere in the column.
                Query += " and Codice like '%" & ConvertiInStringa(Codice.Text) & "%' "
            End If

            'descrizione
            If Descrizione.Text <> "" Then
                Query += " and Descrizione255 like '%" & ConvertiInStringa(Descrizione.Text) & "%' "
            End If

            'codici aggiuntivi
            If Trim(CodiceAggiuntivo.Text) <> "" Then
                Query += " and CodiciAggiuntivi like '%" & ConvertiInStringa(CodiceAggiuntivo.Text) & "%' "
            End If

        End If

        'CERCA ESATTA
        If CercaEsatta.Checked = True Then

            'codice
            If Codice.Text <> "" Then
                ' Exact mode compares the whole column value with the typed text.
                Query += " and Codice = '" & ConvertiInStringa(Codice.Text) & "' "
            End If

            'descrizione
            If Descrizione.Text <> "" Then
                Query += " and Descrizione255 = '" & ConvertiInStringa(Descrizione.Text) & "' "
            End If

            'codici aggiuntivi
            If Trim(CodiceAggiuntivo.Text) <> "" Then
                ' For additional codes, exact mode wraps the text in '|' so it matches one whole
                ' element of the list anywhere in it. For example, "CD" matches "|AB|CD|", but "C"
                ' does not.
                Query += " and CodiciAggiuntivi like '%|" & ConvertiInStringa(CodiceAggiuntivo.Text) & "|%' "
            End If

        End If


        'filtri sui gruppi
        If Campo1.Text <> "" Then
            ' Each non-empty group box requires equality on its own column, and the group
            ' conditions combine with AND.
            Query += " and campo1 = '" & ConvertiInStringa(Campo1.Text) & "'"
        End If

        If Campo2.Text <> "" Then
            Query += " and campo2 = '" & ConvertiInStringa(Campo2.Text) & "'"
        End If

        If Campo3.Text <> "" Then
            Query += " and campo3 = '" & ConvertiInStringa(Campo3.Text) & "'"
        End If

        If Campo4.Text <> "" Then
            Query += " and campo4 = '" & ConvertiInStringa(Campo4.Text) & "'"
        End If

        If Campo5.Text <> "" Then
            Query += " and campo5 = '" & ConvertiInStringa(Campo5.Text) & "'"
        End If

        If NascondiPrezziZero.Checked = True Then
            ' Only a NULL price counts as a missing price here. A stored 0 satisfies "not isnull"
            ' and is still shown.
            Query += " and not isnull(" & NomeCampoPrezzo & ")"
        End If

        If NascondiPrezziDiversiDaZero.Checked = True Then
            ' The inverse of the previous filter: it keeps only rows whose chosen price column is
            ' NULL.
            Query += " and isnull(" & NomeCampoPrezzo & ")"
        End If

        If ConvertiInNumero(PrezzoDa.Text) <> 0 Then
            ' A value of 0 means no lower bound, so a bound of exactly zero cannot be set. Str
            ' always writes a period as the decimal separator, with a leading space for
            ' non-negative values, so 12.5 becomes " 12.5" whatever the culture.
            Query += " and " & NomeCampoPrezzo & " >= " & Str(ConvertiInNumero(PrezzoDa.Text)) & " "
        End If


        If ConvertiInNumero(PrezzoA.Text) <> 0 Then
            ' The upper bound is inclusive. Together with the lower bound it gives a closed range
            ' on the same price column.
            Query += " and " & NomeCampoPrezzo & " <= " & Str(ConvertiInNumero(PrezzoA.Text)) & " "
        End If

        'Le quantità dipendono dal magazzino selezionato
        If CodiceMagazzino.Text <> "Tutti" Then
            ' A specific warehouse has its own quantity column. For example, CodiceMagazzino "2"
            ' yields the identifier `QtaMagazzino2`.
            Dim ColonnaQtaMagazzino As String = NomeColonnaMagazzino("QtaMagazzino")

            If NoQtaMinoreDiZero.Checked = True Then
                ' A NULL quantity is kept here, being treated as not negative.
                Query += " and (" & ColonnaQtaMagazzino & " >= 0 or " & ColonnaQtaMagazzino & " IS NULL)"
            End If

            If NoQtaUgualeAZero.Checked = True Then
                ' In SQL a comparison with NULL is never true, so this drops both zero and NULL
                ' quantities.
                Query += " and (" & ColonnaQtaMagazzino & " > 0 or " & ColonnaQtaMagazzino & " < 0) "
            End If

            If NoQtaMaggioreDiZero.Checked = True Then
                ' Keeps zero, negative and NULL quantities, dropping only positive ones.
                Query += " and (" & ColonnaQtaMagazzino & " <= 0 or " & ColonnaQtaMagazzino & " IS NULL) "
            End If
        Else
            'Le quantità dipendono dal magazzino selezionato

            If NoQtaMinoreDiZero.Checked = True Then
                ' With "Tutti" the same three rules apply to the overall qta column. MySQL
                ' isnull() here plays the role that IS NULL plays in the per-warehouse branch.
                Query += " and (qta >= 0 or isnull(qta))"
            End If

            If NoQtaUgualeAZero.Checked = True Then
                Query += " and (qta > 0 or qta < 0) "
            End If

            If NoQtaMaggioreDiZero.Checked = True Then
                Query += " and (qta <= 0 or isnull(qta)) "
            End If

        End If
        If VisualizzaOrdinatiDaCliente.Checked = True Then
            ' Keeps only articles with a positive OrdinatiPerCliente value.
            Query += " and OrdinatiPerCliente > 0 "
        End If


        If VisualizzaOrdinatiAFornitore.Checked = True Then
            ' Keeps only articles with a positive OrdinatiAFornitore value.
            Query += " and OrdinatiAFornitore > 0 "
        End If

        If VisualizzaNonMovimentano.Checked = True Then
            ' When checked, only articles flagged NonMovimentaMagazzino = 1 remain.
            Query += " and NonMovimentaMagazzino = 1  "
        End If

        If CodiceMagazzino.Text <> "Tutti" Then
            ' For a specific warehouse, only articles whose flag column for it equals 1 are
            ' listed. For example, code "2" gives " and `Magazzino2` = 1 ".
            Query += " and " & NomeColonnaMagazzino("Magazzino") & " = 1 "
        End If

        Try
            Dim MyDataSet As New DataSet
            ' Query and ConnessioneDB are not declared in this method. Fill opens the connection
            ' if it is closed and returns it to its previous state afterwards.
            Dim MyDataAdapter As New MySqlDataAdapter(Query, ConnessioneDB)

            ' The table name given here is the one used to fetch the table when the grid is bound.
            MyDataAdapter.Fill(MyDataSet, "TabellaArticoli")


            'creo le colonne ed incollo i dati

            Dim ColonnaIndice As New DataGridViewTextBoxColumn
            ' Every column is bound through DataPropertyName because automatic generation is off.
            ' This one is hidden after binding by its index 0.
            ColonnaIndice.DataPropertyName = "Indice"
            ColonnaIndice.HeaderText = "Indice"
            ColonnaIndice.Name = "Indice"

            Dim ColonnaCodice As New DataGridViewTextBoxColumn
            ColonnaCodice.DataPropertyName = "Codice"
            ColonnaCodice.HeaderText = "Codice"
            ColonnaCodice.Name = "Codice"
            ColonnaCodice.Width = 130

            Dim ColonnaDescrizione As New DataGridViewTextBoxColumn
            ColonnaDescrizione.DataPropertyName = "Descrizione255"
            ColonnaDescrizione.HeaderText = "Descrizione"
            ColonnaDescrizione.Name = "Descrizione255"
            ' Fill mode lets the description take whatever width the fixed-width columns leave
            ' free.
            ColonnaDescrizione.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            Dim ColonnaUM As New DataGridViewTextBoxColumn
            ColonnaUM.DataPropertyName = "UM"
            ColonnaUM.HeaderText = "UM"
            ColonnaUM.Name = "UM"
            ColonnaUM.DefaultCellStyle.Format = g_FormatoNumeri
            ColonnaUM.Width = 37


            ' All price columns share one style. Only the one matching ComboPrezzo is inserted, at
            ' index 4.
            Dim ColonnaPrezzoAcquisto As New DataGridViewTextBoxColumn
            ColonnaPrezzoAcquisto.DataPropertyName = "PrezzoAcquisto"
            ColonnaPrezzoAcquisto.HeaderText = "Acquisto"
            ColonnaPrezzoAcquisto.Name = "PrezzoAcquisto"
            ColonnaPrezzoAcquisto.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ColonnaPrezzoAcquisto.DefaultCellStyle.Format = g_FormatoNumeri
            ColonnaPrezzoAcquisto.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
            ColonnaPrezzoAcquisto.DefaultCellStyle.BackColor = Color.WhiteSmoke
            ColonnaPrezzoAcquisto.Width = 91


            Dim ColonnaPrezzoAcquistoIvaInclusa As New DataGridViewTextBoxColumn
            ColonnaPrezzoAcquistoIvaInclusa.DataPropertyName = "PrezzoAcquistoIvaInclusa"
            ' The VAT-inclusive columns reuse the same header text as their plain counterparts.
            ' Only the bound data column differs.
            ColonnaPrezzoAcquistoIvaInclusa.HeaderText = "Acquisto"
            ColonnaPrezzoAcquistoIvaInclusa.Name = "PrezzoAcquistoIvaInclusa"
            ColonnaPrezzoAcquistoIvaInclusa.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ColonnaPrezzoAcquistoIvaInclusa.DefaultCellStyle.Format = g_FormatoNumeri
            ColonnaPrezzoAcquistoIvaInclusa.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
            ColonnaPrezzoAcquistoIvaInclusa.DefaultCellStyle.BackColor = Color.WhiteSmoke
            ColonnaPrezzoAcquistoIvaInclusa.Width = 91

            Dim ColonnaPrezzoVendita1 As New DataGridViewTextBoxColumn
            ColonnaPrezzoVendita1.DataPropertyName = "PrezzoVendita1"
            ColonnaPrezzoVendita1.HeaderText = "Vendita 1"
            ColonnaPrezzoVendita1.Name = "PrezzoVendita1"
            ColonnaPrezzoVendita1.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ColonnaPrezzoVendita1.DefaultCellStyle.Format = g_FormatoNumeri
            ColonnaPrezzoVendita1.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
            ColonnaPrezzoVendita1.DefaultCellStyle.BackColor = Color.WhiteSmoke
            ColonnaPrezzoVendita1.Width = 91


            Dim ColonnaPrezzoVendita1IvaInclusa As New DataGridViewTextBoxColumn
            ColonnaPrezzoVendita1IvaInclusa.DataPropertyName = "PrezzoVendita1IvaInclusa"
            ColonnaPrezzoVendita1IvaInclusa.HeaderText = "Vendita 1"
            ColonnaPrezzoVendita1IvaInclusa.Name = "PrezzoVendita1IvaInclusa"
            ColonnaPrezzoVendita1IvaInclusa.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ColonnaPrezzoVendita1IvaInclusa.DefaultCellStyle.Format = g_FormatoNumeri
            ColonnaPrezzoVendita1IvaInclusa.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
            ColonnaPrezzoVendita1IvaInclusa.DefaultCellStyle.BackColor = Color.WhiteSmoke
            ColonnaPrezzoVendita1IvaInclusa.Width = 91

            Dim ColonnaPrezzoVendita2 As New DataGridViewTextBoxColumn
            ColonnaPrezzoVendita2.DataPropertyName = "PrezzoVendita2"
            ColonnaPrezzoVendita2.HeaderText = "Vendita 2"
            ColonnaPrezzoVendita2.Name = "PrezzoVendita2"
            ColonnaPrezzoVendita2.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ColonnaPrezzoVendita2.DefaultCellStyle.Format = g_FormatoNumeri
            ColonnaPrezzoVendita2.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
            ColonnaPrezzoVendita2.DefaultCellStyle.BackColor = Color.WhiteSmoke
            ColonnaPrezzoVendita2.Width = 91

            Dim ColonnaPrezzoVendita2IvaInclusa As New DataGridViewTextBoxColumn
            ColonnaPrezzoVendita2IvaInclusa.DataPropertyName = "PrezzoVendita2IvaInclusa"
            ColonnaPrezzoVendita2IvaInclusa.HeaderText = "Vendita 2"
            ColonnaPrezzoVendita2IvaInclusa.Name = "PrezzoVendita2IvaInclusa"
            ColonnaPrezzoVendita2IvaInclusa.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ColonnaPrezzoVendita2IvaInclusa.DefaultCellStyle.Format = g_FormatoNumeri
            ColonnaPrezzoVendita2IvaInclusa.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
            ColonnaPrezzoVendita2IvaInclusa.DefaultCellStyle.BackColor = Color.WhiteSmoke
            ColonnaPrezzoVendita2IvaInclusa.Width = 91


            Dim ColonnaPrezzoVendita3 As New DataGridViewTextBoxColumn
            ColonnaPrezzoVendita3.DataPropertyName = "PrezzoVendita3"
            ColonnaPrezzoVendita3.HeaderText = "Vendita 3"
            ColonnaPrezzoVendita3.Name = "PrezzoVendita3"
            ColonnaPrezzoVendita3.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ColonnaPrezzoVendita3.DefaultCellStyle.Format = g_FormatoNumeri
            ColonnaPrezzoVendita3.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
            ColonnaPrezzoVendita3.DefaultCellStyle.BackColor = Color.WhiteSmoke
            ColonnaPrezzoVendita3.Width = 91

            Dim ColonnaPrezzoVendita3IvaInclusa As New DataGridViewTextBoxColumn
            ColonnaPrezzoVendita3IvaInclusa.DataPropertyName = "PrezzoVendita3IvaInclusa"
            ColonnaPrezzoVendita3IvaInclusa.HeaderText = "Vendita 3"
            ColonnaPrezzoVendita3IvaInclusa.Name = "PrezzoVendita3IvaInclusa"
            ColonnaPrezzoVendita3IvaInclusa.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ColonnaPrezzoVendita3IvaInclusa.DefaultCellStyle.Format = g_FormatoNumeri
            ColonnaPrezzoVendita3IvaInclusa.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
            ColonnaPrezzoVendita3IvaInclusa.DefaultCellStyle.BackColor = Color.WhiteSmoke
            ColonnaPrezzoVendita3IvaInclusa.Width = 91

            Dim ColonnaPrezzoVendita4 As New DataGridViewTextBoxColumn
            ColonnaPrezzoVendita4.DataPropertyName = "PrezzoVendita4"
            ColonnaPrezzoVendita4.HeaderText = "Vendita 4"
            ColonnaPrezzoVendita4.Name = "PrezzoVendita4"
            ColonnaPrezzoVendita4.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ColonnaPrezzoVendita4.DefaultCellStyle.Format = g_FormatoNumeri
            ColonnaPrezzoVendita4.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
            ColonnaPrezzoVendita4.DefaultCellStyle.BackColor = Color.WhiteSmoke
            ColonnaPrezzoVendita4.Width = 91

            Dim ColonnaPrezzoVendita4IvaInclusa As New DataGridViewTextBoxColumn
            ColonnaPrezzoVendita4IvaInclusa.DataPropertyName = "PrezzoVendita4IvaInclusa"
            ColonnaPrezzoVendita4IvaInclusa.HeaderText = "Vendita 4"
            ColonnaPrezzoVendita4IvaInclusa.Name = "PrezzoVendita4IvaInclusa"
            ColonnaPrezzoVendita4IvaInclusa.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ColonnaPrezzoVendita4IvaInclusa.DefaultCellStyle.Format = g_FormatoNumeri
            ColonnaPrezzoVendita4IvaInclusa.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
            ColonnaPrezzoVendita4IvaInclusa.DefaultCellStyle.BackColor = Color.WhiteSmoke
            ColonnaPrezzoVendita4IvaInclusa.Width = 91

            Dim ColonnaPrezzoVendita5 As New DataGridViewTextBoxColumn
            ColonnaPrezzoVendita5.DataPropertyName = "PrezzoVendita5"
            ColonnaPrezzoVendita5.HeaderText = "Vendita 5"
            ColonnaPrezzoVendita5.Name = "PrezzoVendita5"
            ColonnaPrezzoVendita5.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ColonnaPrezzoVendita5.DefaultCellStyle.Format = g_FormatoNumeri
            ColonnaPrezzoVendita5.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
            ColonnaPrezzoVendita5.DefaultCellStyle.BackColor = Color.WhiteSmoke
            ColonnaPrezzoVendita5.Width = 91

            Dim ColonnaPrezzoVendita5IvaInclusa As New DataGridViewTextBoxColumn
            ColonnaPrezzoVendita5IvaInclusa.DataPropertyName = "PrezzoVendita5IvaInclusa"
            ColonnaPrezzoVendita5IvaInclusa.HeaderText = "Vendita 5"
            ColonnaPrezzoVendita5IvaInclusa.Name = "PrezzoVendita5IvaInclusa"
            ColonnaPrezzoVendita5IvaInclusa.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ColonnaPrezzoVendita5IvaInclusa.DefaultCellStyle.Format = g_FormatoNumeri
            ColonnaPrezzoVendita5IvaInclusa.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
            ColonnaPrezzoVendita5IvaInclusa.DefaultCellStyle.BackColor = Color.WhiteSmoke
            ColonnaPrezzoVendita5IvaInclusa.Width = 91

            'ACQUISTO

            Dim ColonnaScontoAcquistoTEXT As New DataGridViewTextBoxColumn
            ' Discount columns are bound only when CodiceAnagrafica is empty. Otherwise they keep
            ' no DataPropertyName and no Name, so binding leaves their cells empty.
            ColonnaScontoAcquistoTEXT.HeaderText = "Sconti"
            If CodiceAnagrafica.Text = "" Then
                ColonnaScontoAcquistoTEXT.DataPropertyName = "ScontoAcquistoTEXT"
                ColonnaScontoAcquistoTEXT.Name = "ScontoAcquistoTEXT"
            End If
            ColonnaScontoAcquistoTEXT.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            ColonnaScontoAcquistoTEXT.Width = 70

            ' The same conditional binding applies to the first discount of the purchase price.
            Dim ColonnaSconto1Acquisto As New DataGridViewTextBoxColumn
            ColonnaSconto1Acquisto.HeaderText = "Sc.1"
            If CodiceAnagrafica.Text = "" Then
                ColonnaSconto1Acquisto.DataPropertyName = "Sconto1Acquisto"
                ColonnaSconto1Acquisto.Name = "Sconto1Acquisto"
            End If
            ColonnaSconto1Acquisto.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ColonnaSconto1Acquisto.Width = 46

            ' The same conditional binding applies to the second discount of the purchase price.
            Dim ColonnaSconto2Acquisto As New DataGridViewTextBoxColumn
            ColonnaSconto2Acquisto.HeaderText = "Sc.2"
            If CodiceAnagrafica.Text = "" Then
                ColonnaSconto2Acquisto.DataPropertyName = "Sconto2Acquisto"
                ColonnaSconto2Acquisto.Name = "Sconto2Acquisto"
            End If
            ColonnaSconto2Acquisto.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ColonnaSconto2Acquisto.Width = 46


            'VENDITA 1

            Dim ColonnaScontoVendita1TEXT As New DataGridViewTextBoxColumn
            ' Each sales price level has its own three discount columns, built in the same way as
            ' the purchase ones.
            ColonnaScontoVendita1TEXT.HeaderText = "Sconti"
            If CodiceAnagrafica.Text = "" Then
                ColonnaScontoVendita1TEXT.DataPropertyName = "ScontoVendita1TEXT"
                ColonnaScontoVendita1TEXT.Name = "ScontoVendita1TEXT"
            End If
            ColonnaScontoVendita1TEXT.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            ColonnaScontoVendita1TEXT.Width = 70

            Dim ColonnaSconto1Vendita1 As New DataGridViewTextBoxColumn
            ColonnaSconto1Vendita1.HeaderText = "Sc.1"
            If CodiceAnagrafica.Text = "" Then
                ColonnaSconto1Vendita1.DataPropertyName = "Sconto1Vendita1"
                ColonnaSconto1Vendita1.Name = "Sconto1Vendita1"
            End If
            ColonnaSconto1Vendita1.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ColonnaSconto1Vendita1.Width = 46

            Dim ColonnaSconto2Vendita1 As New DataGridViewTextBoxColumn
            ColonnaSconto2Vendita1.HeaderText = "Sc.2"
            If CodiceAnagrafica.Text = "" Then
                ColonnaSconto2Vendita1.DataPropertyName = "Sconto2Vendita1"
                ColonnaSconto2Vendita1.Name = "Sconto2Vendita1"
            End If
            ColonnaSconto2Vendita1.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ColonnaSconto2Vendita1.Width = 46

            'VENDITA 2

            Dim ColonnaScontoVendita2TEXT As New DataGridViewTextBoxColumn
            ColonnaScontoVendita2TEXT.HeaderText = "Sconti"
            If CodiceAnagrafica.Text = "" Then
                ColonnaScontoVendita2TEXT.DataPropertyName = "ScontoVendita2TEXT"
                ColonnaScontoVendita2TEXT.Name = "ScontoVendita2TEXT"
            End If
            ColonnaScontoVendita2TEXT.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            ColonnaScontoVendita2TEXT.Width = 70

            Dim ColonnaSconto1Vendita2 As New DataGridViewTextBoxColumn
            ColonnaSconto1Vendita2.HeaderText = "Sc.1"
            If CodiceAnagrafica.Text = "" Then
                ColonnaSconto1Vendita2.DataPropertyName = "Sconto1Vendita2"
                ColonnaSconto1Vendita2.Name = "Sconto1Vendita2"
            End If
            ColonnaSconto1Vendita2.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ColonnaSconto1Vendita2.Width = 46

            Dim ColonnaSconto2Vendita2 As New DataGridViewTextBoxColumn
            ColonnaSconto2Vendita2.HeaderText = "Sc.2"
            If CodiceAnagrafica.Text = "" Then
                ColonnaSconto2Vendita2.DataPropertyName = "Sconto2Vendita2"
                ColonnaSconto2Vendita2.Name = "Sconto2Vendita2"
            End If
            ColonnaSconto2Vendita2.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ColonnaSconto2Vendita2.Width = 46

            'VENDITA 3

            Dim ColonnaScontoVendita3TEXT As New DataGridViewTextBoxColumn
            ColonnaScontoVendita3TEXT.HeaderText = "Sconti"
            If CodiceAnagrafica.Text = "" Then
                ColonnaScontoVendita3TEXT.DataPropertyName = "ScontoVendita3TEXT"
                ColonnaScontoVendita3TEXT.Name = "ScontoVendita3TEXT"
            End If
            ColonnaScontoVendita3TEXT.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            ColonnaScontoVendita3TEXT.Width = 70

            Dim ColonnaSconto1Vendita3 As New DataGridViewTextBoxColumn
            ColonnaSconto1Vendita3.HeaderText = "Sc.1"
            If CodiceAnagrafica.Text = "" Then
                ColonnaSconto1Vendita3.DataPropertyName = "Sconto1Vendita3"
                ColonnaSconto1Vendita3.Name = "Sconto1Vendita3"
            End If
            ColonnaSconto1Vendita3.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ColonnaSconto1Vendita3.Width = 46

            Dim ColonnaSconto2Vendita3 As New DataGridViewTextBoxColumn
            ColonnaSconto2Vendita3.HeaderText = "Sc.2"
            If CodiceAnagrafica.Text = "" Then
                ColonnaSconto2Vendita3.DataPropertyName = "Sconto2Vendita3"
                ColonnaSconto2Vendita3.Name = "Sconto2Vendita3"
            End If
            ColonnaSconto2Vendita3.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ColonnaSconto2Vendita3.Width = 46


            'VENDITA 4

            Dim ColonnaScontoVendita4TEXT As New DataGridViewTextBoxColumn
            ColonnaScontoVendita4TEXT.HeaderText = "Sconti"
            If CodiceAnagrafica.Text = "" Then
                ColonnaScontoVendita4TEXT.DataPropertyName = "ScontoVendita4TEXT"
                ColonnaScontoVendita4TEXT.Name = "ScontoVendita4TEXT"
            End If
            ColonnaScontoVendita4TEXT.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            ColonnaScontoVendita4TEXT.Width = 70

            Dim ColonnaSconto1Vendita4 As New DataGridViewTextBoxColumn
            ColonnaSconto1Vendita4.HeaderText = "Sc.1"
            If CodiceAnagrafica.Text = "" Then
                ColonnaSconto1Vendita4.DataPropertyName = "Sconto1Vendita4"
                ColonnaSconto1Vendita4.Name = "Sconto1Vendita4"
            End If
            ColonnaSconto1Vendita4.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ColonnaSconto1Vendita4.Width = 46

            Dim ColonnaSconto2Vendita4 As New DataGridViewTextBoxColumn
            ColonnaSconto2Vendita4.HeaderText = "Sc.2"
            If CodiceAnagrafica.Text = "" Then
                ColonnaSconto2Vendita4.DataPropertyName = "Sconto2Vendita4"
                ColonnaSconto2Vendita4.Name = "Sconto2Vendita4"
            End If
            ColonnaSconto2Vendita4.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ColonnaSconto2Vendita4.Width = 46

            'VENDITA 5

            Dim ColonnaScontoVendita5TEXT As New DataGridViewTextBoxColumn
            ColonnaScontoVendita5TEXT.HeaderText = "Sconti"
            If CodiceAnagrafica.Text = "" Then
                ColonnaScontoVendita5TEXT.DataPropertyName = "ScontoVendita5TEXT"
                ColonnaScontoVendita5TEXT.Name = "ScontoVendita5TEXT"
            End If
            ColonnaScontoVendita5TEXT.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            ColonnaScontoVendita5TEXT.Width = 70

            Dim ColonnaSconto1Vendita5 As New DataGridViewTextBoxColumn
            ColonnaSconto1Vendita5.HeaderText = "Sc.1"
            If CodiceAnagrafica.Text = "" Then
                ColonnaSconto1Vendita5.DataPropertyName = "Sconto1Vendita5"
                ColonnaSconto1Vendita5.Name = "Sconto1Vendita5"
            End If
            ColonnaSconto1Vendita5.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ColonnaSconto1Vendita5.Width = 46

            Dim ColonnaSconto2Vendita5 As New DataGridViewTextBoxColumn
            ColonnaSconto2Vendita5.HeaderText = "Sc.2"
            If CodiceAnagrafica.Text = "" Then
                ColonnaSconto2Vendita5.DataPropertyName = "Sconto2Vendita5"
                ColonnaSconto2Vendita5.Name = "Sconto2Vendita5"
            End If
            ColonnaSconto2Vendita5.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ColonnaSconto2Vendita5.Width = 46

            'Verifico di inserire il gruppo

            Dim InserireColonnaGruppo As Boolean

            Dim ColonnaGruppo1 As New DataGridViewTextBoxColumn
            ColonnaGruppo1.DataPropertyName = "Campo1"
            ' Mid with length Len - 1 drops the last character of the configured name. For
            ' example, "Marca:" becomes "Marca". The same expression is used when ComboGruppo is
            ' compared below, so the header and the comparison stay equal.
            ColonnaGruppo1.HeaderText = Mid(g_NomeCampo1Articolo, 1, Len(g_NomeCampo1Articolo) - 1)
            ColonnaGruppo1.Name = "Campo1"
            ColonnaGruppo1.Width = 132

            Dim ColonnaGruppo2 As New DataGridViewTextBoxColumn
            ColonnaGruppo2.DataPropertyName = "Campo2"
            ColonnaGruppo2.HeaderText = Mid(g_NomeCampo2Articolo, 1, Len(g_NomeCampo2Articolo) - 1)
            ColonnaGruppo2.Name = "Campo2"
            ColonnaGruppo2.Width = 132

            Dim ColonnaGruppo3 As New DataGridViewTextBoxColumn
            ColonnaGruppo3.DataPropertyName = "Campo3"
            ColonnaGruppo3.HeaderText = Mid(g_NomeCampo3Articolo, 1, Len(g_NomeCampo3Articolo) - 1)
            ColonnaGruppo3.Name = "Campo3"
            ColonnaGruppo3.Width = 132


            Dim ColonnaGruppo4 As New DataGridViewTextBoxColumn
            ColonnaGruppo4.DataPropertyName = "Campo4"
            ColonnaGruppo4.HeaderText = Mid(g_NomeCampo4Articolo, 1, Len(g_NomeCampo4Articolo) - 1)
            ColonnaGruppo4.Name = "Campo4"
            ColonnaGruppo4.Width = 132


            Dim ColonnaGruppo5 As New DataGridViewTextBoxColumn
            ColonnaGruppo5.DataPropertyName = "Campo5"
            ' This column has a fixed header, which the ComboGruppo test for the fifth group
            ' matches literally.
            ColonnaGruppo5.HeaderText = "Gruppo Provv."
            ColonnaGruppo5.Name = "Campo5"
            ColonnaGruppo5.Width = 132

            Dim ColonnaIvaArticolo As New DataGridViewTextBoxColumn
            ColonnaIvaArticolo.DataPropertyName = "CodiceIva"
            ColonnaIvaArticolo.HeaderText = "Iva"
            ColonnaIvaArticolo.Name = "CodiceIva"
            ColonnaIvaArticolo.Width = 40

            Dim ColonnaQta As New DataGridViewTextBoxColumn
            If CodiceMagazzino.Text <> "Tutti" Then
                ' The grid column name is built from the same prefix and code as the SQL quantity
                ' filter. It is used as a DataTable column name, so it carries no backticks.
                ColonnaQta.DataPropertyName = "QtaMagazzino" & CodiceMagazzino.Text
                ColonnaQta.HeaderText = "Q.tà"
                ColonnaQta.Name = "QtaMagazzino" & CodiceMagazzino.Text
            Else
                ColonnaQta.DataPropertyName = "Qta"
                ColonnaQta.HeaderText = "Q.tà"
                ColonnaQta.Name = "Qta"
            End If
            ColonnaQta.DefaultCellStyle.Format = g_FormatoQta
            ColonnaQta.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ColonnaQta.DefaultCellStyle.BackColor = Color.WhiteSmoke
            ColonnaQta.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
            ColonnaQta.Width = 67

            Dim ColonnaOrdinatiCliente As New DataGridViewTextBoxColumn
            ColonnaOrdinatiCliente.DataPropertyName = "OrdinatiPerCliente"
            ColonnaOrdinatiCliente.HeaderText = "O.C."
            ColonnaOrdinatiCliente.Name = "OrdinatiPerCliente"
            ColonnaOrdinatiCliente.DefaultCellStyle.Format = g_FormatoQta
            ColonnaOrdinatiCliente.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ColonnaOrdinatiCliente.Width = 62

            Dim ColonnaOrdinatiFornitore As New DataGridViewTextBoxColumn
            ColonnaOrdinatiFornitore.DataPropertyName = "OrdinatiAFornitore"
            ColonnaOrdinatiFornitore.HeaderText = "O.F."
            ColonnaOrdinatiFornitore.Name = "OrdinatiAFornitore"
            ColonnaOrdinatiFornitore.DefaultCellStyle.Format = g_FormatoQta
            ColonnaOrdinatiFornitore.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ColonnaOrdinatiFornitore.Width = 62

            ' The check box shows the ArticoloAttivo value of each row.
            Dim ColonnaAttivo As New DataGridViewCheckBoxColumn
            ColonnaAttivo.DataPropertyName = "ArticoloAttivo"
            ColonnaAttivo.HeaderText = ""
            ColonnaAttivo.Name = "ArticoloAttivo"
            ColonnaAttivo.Width = 25

            Dim ColonnaPulsante As New DataGridViewImageColumn
            ' Unbound image column: every row shows the same picture taken from
            ' PulsantePerImmagine.
            ColonnaPulsante.Image = PulsantePerImmagine.Image
            ColonnaPulsante.DataPropertyName = ""
            ColonnaPulsante.HeaderText = ""
            ColonnaPulsante.Name = ""
            ColonnaPulsante.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ColonnaPulsante.Width = 25

            Dim ColonnaTotale As New DataGridViewTextBoxColumn
            ColonnaTotale.DataPropertyName = ""
            ColonnaTotale.HeaderText = ""
            ColonnaTotale.Name = ""
            ColonnaTotale.Width = 46

            Dim ColonnaTextBox As New DataGridViewTextBoxColumn
            ColonnaTextBox.DataPropertyName = ""
            ColonnaTextBox.HeaderText = ""
            ColonnaTextBox.Name = ""
            ColonnaTextBox.Width = 46

            Dim ColonnaEscludiDaStampaListino As New DataGridViewCheckBoxColumn
            ColonnaEscludiDaStampaListino.DataPropertyName = "EscludiDaStampaListino"
            ColonnaEscludiDaStampaListino.HeaderText = "EscludiDaStampaListino"
            ColonnaEscludiDaStampaListino.Name = "EscludiDaStampaListino"
            ColonnaEscludiDaStampaListino.DefaultCellStyle.BackColor = Color.LightYellow
            ColonnaEscludiDaStampaListino.Width = 50

            ' The first four columns always occupy positions 0 to 3. The Columns(n) calls after
            ' binding depend on these fixed places.
            Griglia.Columns.Insert(0, ColonnaIndice)
            Griglia.Columns.Insert(1, ColonnaCodice)
            Griglia.Columns.Insert(2, ColonnaDescrizione)
            Griglia.Columns.Insert(3, ColonnaUM)

            ' The labels are distinct, so exactly one of these blocks runs for a recognised
            ' ComboPrezzo value. Each block fills positions 4 to 7 with price, discount text, Sc.1
            ' and Sc.2.
            If ComboPrezzo.Text = "Acquisto" Then
                Griglia.Columns.Insert(4, ColonnaPrezzoAcquisto)
                Griglia.Columns.Insert(5, ColonnaScontoAcquistoTEXT)
                Griglia.Columns.Insert(6, ColonnaSconto1Acquisto)
                Griglia.Columns.Insert(7, ColonnaSconto2Acquisto)
            End If

            If ComboPrezzo.Text = "Acquisto i.i." Then
                Griglia.Columns.Insert(4, ColonnaPrezzoAcquistoIvaInclusa)
                Griglia.Columns.Insert(5, ColonnaScontoAcquistoTEXT)
                Griglia.Columns.Insert(6, ColonnaSconto1Acquisto)
                Griglia.Columns.Insert(7, ColonnaSconto2Acquisto)
            End If

            If ComboPrezzo.Text = "Vendita 1" Then
                Griglia.Columns.Insert(4, ColonnaPrezzoVendita1)
                Griglia.Columns.Insert(5, ColonnaScontoVendita1TEXT)
                Griglia.Columns.Insert(6, ColonnaSconto1Vendita1)
                Griglia.Columns.Insert(7, ColonnaSconto2Vendita1)
            End If

            If ComboPrezzo.Text = "Vendita 1 i.i." Then
                Griglia.Columns.Insert(4, ColonnaPrezzoVendita1IvaInclusa)
                Griglia.Columns.Insert(5, ColonnaScontoVendita1TEXT)
                Griglia.Columns.Insert(6, ColonnaSconto1Vendita1)
                Griglia.Columns.Insert(7, ColonnaSconto2Vendita1)
            End If


            If ComboPrezzo.Text = "Vendita 2" Then
                Griglia.Columns.Insert(4, ColonnaPrezzoVendita2)
                Griglia.Columns.Insert(5, ColonnaScontoVendita2TEXT)
                Griglia.Columns.Insert(6, ColonnaSconto1Vendita2)
                Griglia.Columns.Insert(7, ColonnaSconto2Vendita2)
            End If

            If ComboPrezzo.Text = "Vendita 2 i.i." Then
                Griglia.Columns.Insert(4, ColonnaPrezzoVendita2IvaInclusa)
                Griglia.Columns.Insert(5, ColonnaScontoVendita2TEXT)
                Griglia.Columns.Insert(6, ColonnaSconto1Vendita2)
                Griglia.Columns.Insert(7, ColonnaSconto2Vendita2)
            End If

            If ComboPrezzo.Text = "Vendita 3" Then
                Griglia.Columns.Insert(4, ColonnaPrezzoVendita3)
                Griglia.Columns.Insert(5, ColonnaScontoVendita3TEXT)
                Griglia.Columns.Insert(6, ColonnaSconto1Vendita3)
                Griglia.Columns.Insert(7, ColonnaSconto2Vendita3)
            End If

            If ComboPrezzo.Text = "Vendita 3 i.i." Then
                Griglia.Columns.Insert(4, ColonnaPrezzoVendita3IvaInclusa)
                Griglia.Columns.Insert(5, ColonnaScontoVendita3TEXT)
                Griglia.Columns.Insert(6, ColonnaSconto1Vendita3)
                Griglia.Columns.Insert(7, ColonnaSconto2Vendita3)
            End If

            If ComboPrezzo.Text = "Vendita 4" Then
                Griglia.Columns.Insert(4, ColonnaPrezzoVendita4)
                Griglia.Columns.Insert(5, ColonnaScontoVendita4TEXT)
                Griglia.Columns.Insert(6, ColonnaSconto1Vendita4)
                Griglia.Columns.Insert(7, ColonnaSconto2Vendita4)
            End If

            If ComboPrezzo.Text = "Vendita 4 i.i." Then
                Griglia.Columns.Insert(4, ColonnaPrezzoVendita4IvaInclusa)
                Griglia.Columns.Insert(5, ColonnaScontoVendita4TEXT)
                Griglia.Columns.Insert(6, ColonnaSconto1Vendita4)
                Griglia.Columns.Insert(7, ColonnaSconto2Vendita4)
            End If

            If ComboPrezzo.Text = "Vendita 5" Then
                Griglia.Columns.Insert(4, ColonnaPrezzoVendita5)
                Griglia.Columns.Insert(5, ColonnaScontoVendita5TEXT)
                Griglia.Columns.Insert(6, ColonnaSconto1Vendita5)
                Griglia.Columns.Insert(7, ColonnaSconto2Vendita5)
            End If

            If ComboPrezzo.Text = "Vendita 5 i.i." Then
                Griglia.Columns.Insert(4, ColonnaPrezzoVendita5IvaInclusa)
                Griglia.Columns.Insert(5, ColonnaScontoVendita5TEXT)
                Griglia.Columns.Insert(6, ColonnaSconto1Vendita5)
                Griglia.Columns.Insert(7, ColonnaSconto2Vendita5)
            End If

            ' The chosen group column goes to position 8. Its header expression is compared with
            ' the combo text, so a configured name edited by one character would stop matching.
            If ComboGruppo.Text = Mid(g_NomeCampo1Articolo, 1, Len(g_NomeCampo1Articolo) - 1) Then
                Griglia.Columns.Insert(8, ColonnaGruppo1)
                InserireColonnaGruppo = True
            End If

            If ComboGruppo.Text = Mid(g_NomeCampo2Articolo, 1, Len(g_NomeCampo2Articolo) - 1) Then
                Griglia.Columns.Insert(8, ColonnaGruppo2)
                InserireColonnaGruppo = True
            End If

            If ComboGruppo.Text = Mid(g_NomeCampo3Articolo, 1, Len(g_NomeCampo3Articolo) - 1) Then
                Griglia.Columns.Insert(8, ColonnaGruppo3)
                InserireColonnaGruppo = True
            End If

            If ComboGruppo.Text = Mid(g_NomeCampo4Articolo, 1, Len(g_NomeCampo4Articolo) - 1) Then
                Griglia.Columns.Insert(8, ColonnaGruppo4)
                InserireColonnaGruppo = True
            End If

            If ComboGruppo.Text = "Gruppo Provv." Then
                Griglia.Columns.Insert(8, ColonnaGruppo5)
                InserireColonnaGruppo = True
            End If

            'In ogni caso, se non è stata inserita la colonna del gruppo, inserisco il gruppo del nome campo
            'che non sarà visualizzato
            If InserireColonnaGruppo = False Then
                ' When no group matched, the combo is reset to the first group name and its column
                ' is inserted. Position 8 is therefore always occupied, and columns 9 to 15 keep
                ' their indices.
                ComboGruppo.Text = Mid(g_NomeCampo1Articolo, 1, Len(g_NomeCampo1Articolo) - 1)
                Griglia.Columns.Insert(8, ColonnaGruppo1)
            End If

            ' Positions 9 to 15 are fixed: VAT code, quantity, O.C., O.F., active flag, image and
            ' the listino flag. The index-based calls below refer to them.
            Griglia.Columns.Insert(9, ColonnaIvaArticolo)
            Griglia.Columns.Insert(10, ColonnaQta)
            Griglia.Columns.Insert(11, ColonnaOrdinatiCliente)
            Griglia.Columns.Insert(12, ColonnaOrdinatiFornitore)
            Griglia.Columns.Insert(13, ColonnaAttivo)
            Griglia.Columns.Insert(14, ColonnaPulsante)
            Griglia.Columns.Insert(15, ColonnaEscludiDaStampaListino)

            ' Binding happens after all columns exist, so each bound column takes its values by
            ' DataPropertyName. The DefaultView allows Griglia.Sort below to sort the rows.
            Griglia.DataSource = MyDataSet.Tables("TabellaArticoli").DefaultView

        Catch ex As Exception
            ' A query or binding error is only shown to the user, and execution continues with the
            ' steps after the Try block.
            MessageBox.Show(ex.Message)
        End Try

        'nascondo la colonna indice
        Griglia.Columns(0).Visible = False

        'se richiesto, nascondo le colonne del ordinato
        If NascondiColonneOrdinatiToolStripMenuItem.Checked = True Then
            ' Indices 11 and 12 are the O.C. and O.F. columns inserted above.
            Griglia.Columns(11).Visible = False
            Griglia.Columns(12).Visible = False
        End If
        'nascondo le colonne che non servono all'utente
        Griglia.Columns(15).Visible = False

        ' Indices 6 and 7 are the Sc.1 and Sc.2 columns of the chosen price, so only its discount
        ' text column at 5 stays visible.
        Griglia.Columns(6).Visible = False
        Griglia.Columns(7).Visible = False


        'ripristino gli ordinamenti così come erano stati lasciati
        Griglia.Columns(13).SortMode = DataGridViewColumnSortMode.NotSortable
        ' The active flag, the image and the listino flag columns cannot be sorted by clicking
        ' their headers.
        Griglia.Columns(14).SortMode = DataGridViewColumnSortMode.NotSortable
        Griglia.Columns(15).SortMode = DataGridViewColumnSortMode.NotSortable
        ' The sort column and direction both come from CaricaOrdinamentoGriglia, keyed by this
        ' form's name and the grid's name, and are applied to the bound view.
        Griglia.Sort(Griglia.Columns(CaricaOrdinamentoGriglia(Me.Name, Griglia.Name, "Colonna")), CaricaOrdinamentoGriglia(Me.Name, Griglia.Name, "Ordinamento"))

        ' Called only after the columns are rebuilt and bound.
        PosizionaCombo()

        Griglia.Visible = True

        Me.Cursor = Cursors.Default


        ' The title shows Griglia.RowCount as it stands after binding and sorting.
        Text = "BelneNix    -    Magazzino   -   (N° Articoli visualizzati: " & Griglia.RowCount & ")"
        ' Clears the selection so that no row appears selected after the reload.
        Griglia.ClearSelection()

    End Sub

    'restituisce il nome della colonna del magazzino selezionato, racchiuso tra apici inversi
    Private Function NomeColonnaMagazzino(ByVal Prefisso As String) As String
        ' Backticks quote the name as a MySQL identifier, and any backtick inside is doubled. For
        ' example, prefix "QtaMagazzino" with code "2" gives `QtaMagazzino2`, and the code "A`B"
        ' gives `QtaMagazzinoA``B`.
        Return "`" & (Prefisso & CodiceMagazzino.Text).Replace("`", "``") & "`"
    End Function

#End Region


End Class
