' Fills and filters the form's article grid. AggiornaGrigliaArticoli copies the active rows of
' type 'Articolo' from the shared TabellaArticoli in DataSetGenericoDiAppoggio into a new
' DataTable. It binds that table to GrigliaArticoli, shows only the price and discount pair named
' by ListinoVisualizzato, and adds an "Aggiungi" button column as the last column. CercaInGriglia
' then narrows the bound table through its DefaultView.RowFilter, so it only has an effect after
' AggiornaGrigliaArticoli has bound the grid. Both methods return at once while LoadIniziale is
' True, and the mouse handlers show a hand cursor over the button column.
Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Imports BelneNix.DichiarazioniGenerali
Imports BelneNix.F_EtichetteViste
Imports BelneNix.FunzioniGenerali
Imports System.Data.SqlClient
Imports BelneNix.FunzioniSQL

Partial Public Class F_DistintaBase
    Inherits System.Windows.Forms.Form

#Region " Dichiarazioni "

#End Region

    ''' <summary>
    ''' Rebuilds GrigliaArticoli from scratch on every call: it clears the old binding and columns,
    ''' builds a new table, binds it, restyles the columns by name, and appends the button column.
    ''' </summary>
    Sub AggiornaGrigliaArticoli()

        ' While LoadIniziale is True the grid is left exactly as it is, so nothing is built until
        ' that flag is cleared.
        If LoadIniziale = True Then Exit Sub

        Dim TabellaArticoli As New DataTable
        Dim RigheArticoli() As DataRow
        Dim RigaArticolo As DataRow

        ' The grid is hidden during the rebuild and emptied down to zero columns. This removes the
        ' button column added by the previous call, so repeated calls do not stack extra button
        ' columns or shift column indexes.
        GrigliaArticoli.Visible = False
        GrigliaArticoli.DataSource = Nothing
        GrigliaArticoli.RowCount = 1
        GrigliaArticoli.CurrentCell = Nothing
        GrigliaArticoli.ColumnCount = 0
        GrigliaArticoli.Refresh()

        ' These column names are what every later step uses: the Columns("...") lookups below and
        ' the RowFilter text in CercaInGriglia (Codice, Descrizione, Campo1 to Campo4, Indice).
        ' The source column Qta becomes Giacenza, and Descrizione255 becomes Descrizione.
        TabellaArticoli.TableName = "Articoli"
        TabellaArticoli.Columns.Add("Indice", Type.GetType("System.Int64"))
        TabellaArticoli.Columns.Add("Codice", Type.GetType("System.String"))
        TabellaArticoli.Columns.Add("Descrizione", Type.GetType("System.String"))
        TabellaArticoli.Columns.Add("UM", Type.GetType("System.String"))
        TabellaArticoli.Columns.Add("Giacenza", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("PrezzoAcquisto", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("ScontoAcquistoTEXT", Type.GetType("System.String"))
        TabellaArticoli.Columns.Add("PrezzoVendita1", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("ScontoVendita1TEXT", Type.GetType("System.String"))
        TabellaArticoli.Columns.Add("PrezzoVendita2", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("ScontoVendita2TEXT", Type.GetType("System.String"))
        TabellaArticoli.Columns.Add("PrezzoVendita3", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("ScontoVendita3TEXT", Type.GetType("System.String"))
        TabellaArticoli.Columns.Add("PrezzoVendita4", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("ScontoVendita4TEXT", Type.GetType("System.String"))
        TabellaArticoli.Columns.Add("PrezzoVendita5", Type.GetType("System.Decimal"))
        TabellaArticoli.Columns.Add("ScontoVendita5TEXT", Type.GetType("System.String"))
        TabellaArticoli.Columns.Add("Campo1", Type.GetType("System.String"))
        TabellaArticoli.Columns.Add("Campo2", Type.GetType("System.String"))
        TabellaArticoli.Columns.Add("Campo3", Type.GetType("System.String"))
        TabellaArticoli.Columns.Add("Campo4", Type.GetType("System.String"))

        ' Only rows with ArticoloAttivo = 1 and Tipologia = 'Articolo' are taken. When Ordinamento
        ' reads exactly "Codice" they are sorted by code; any other text sorts them by
        ' Descrizione255.
        If Ordinamento.Text = "Codice" Then
            RigheArticoli = DataSetGenericoDiAppoggio.Tables("TabellaArticoli").Select("ArticoloAttivo = 1 and Tipologia = 'Articolo'", "Codice")
        Else
            RigheArticoli = DataSetGenericoDiAppoggio.Tables("TabellaArticoli").Select("ArticoloAttivo = 1 and Tipologia = 'Articolo'", "Descrizione255")
        End If

        ' With no matching rows the loop is skipped, and the grid is still bound to the empty
        ' table, so the column setup below still runs.
        If RigheArticoli.Count > 0 Then
            For Each RigaArticolo In RigheArticoli
                ' Values are added by position, so their order must match the column order defined
                ' above. For example, the fifth value, Qta, lands in Giacenza.
                TabellaArticoli.Rows.Add(RigaArticolo("Indice"), RigaArticolo("Codice"), RigaArticolo("Descrizione255"), RigaArticolo("UM"), RigaArticolo("Qta"),
                                         RigaArticolo("PrezzoAcquisto"), RigaArticolo("ScontoAcquistoTEXT"), RigaArticolo("PrezzoVendita1"), RigaArticolo("ScontoVendita1TEXT"),
                                         RigaArticolo("PrezzoVendita2"), RigaArticolo("ScontoVendita2TEXT"), RigaArticolo("PrezzoVendita3"), RigaArticolo("ScontoVendita3TEXT"),
                                         RigaArticolo("PrezzoVendita4"), RigaArticolo("ScontoVendita4TEXT"), RigaArticolo("PrezzoVendita5"), RigaArticolo("ScontoVendita5TEXT"),
                                         RigaArticolo("Campo1"), RigaArticolo("Campo2"), RigaArticolo("Campo3"), RigaArticolo("Campo4"))
            Next
        End If

        ' Binding makes the grid generate one column per DataTable column with the same name,
        ' which is what lets the following lines address the columns by name.
        GrigliaArticoli.DataSource = TabellaArticoli

        GrigliaArticoli.Columns("Indice").Visible = False
        GrigliaArticoli.Columns("Codice").Width = 120
        GrigliaArticoli.Columns("Descrizione").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        GrigliaArticoli.Columns("UM").Width = 50

        GrigliaArticoli.Columns("Giacenza").DefaultCellStyle.Format = g_FormatoQta
        GrigliaArticoli.Columns("Giacenza").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GrigliaArticoli.Columns("Giacenza").Width = 105
        GrigliaArticoli.Columns("Giacenza").DefaultCellStyle.BackColor = Color.WhiteSmoke
        GrigliaArticoli.Columns("Giacenza").HeaderText = "Q.tà"

        ' Every price list follows the same pattern: set the headers, hide the price and discount
        ' columns, then show and format them only when ListinoVisualizzato matches this exact
        ' text. If the text matches none of the six lists, no price column is visible. The price
        ' cells take their background color from TotaleDistinta.
        GrigliaArticoli.Columns("PrezzoAcquisto").HeaderText = "Acquisto"
        GrigliaArticoli.Columns("ScontoAcquistoTEXT").HeaderText = "Sconti"
        GrigliaArticoli.Columns("PrezzoAcquisto").Visible = False
        GrigliaArticoli.Columns("ScontoAcquistoTEXT").Visible = False
        If ListinoVisualizzato.Text = "Acquisto" Then
            GrigliaArticoli.Columns("PrezzoAcquisto").DefaultCellStyle.Format = g_FormatoNumeri
            GrigliaArticoli.Columns("PrezzoAcquisto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            GrigliaArticoli.Columns("PrezzoAcquisto").Width = 120
            GrigliaArticoli.Columns("ScontoAcquistoTEXT").Width = 80
            GrigliaArticoli.Columns("PrezzoAcquisto").Visible = True
            GrigliaArticoli.Columns("ScontoAcquistoTEXT").Visible = True
            GrigliaArticoli.Columns("PrezzoAcquisto").DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9, FontStyle.Regular)
            GrigliaArticoli.Columns("PrezzoAcquisto").DefaultCellStyle.BackColor = Me.TotaleDistinta.BackColor
        End If

        ' Same pattern as the purchase list, for sales list 1.
        GrigliaArticoli.Columns("PrezzoVendita1").HeaderText = "Vendita 1"
        GrigliaArticoli.Columns("ScontoVendita1TEXT").HeaderText = "Sconti"
        GrigliaArticoli.Columns("PrezzoVendita1").Visible = False
        GrigliaArticoli.Columns("ScontoVendita1TEXT").Visible = False
        If ListinoVisualizzato.Text = "Vendita 1" Then
            GrigliaArticoli.Columns("PrezzoVendita1").DefaultCellStyle.Format = g_FormatoNumeri
            GrigliaArticoli.Columns("PrezzoVendita1").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            GrigliaArticoli.Columns("PrezzoVendita1").Width = 120
            GrigliaArticoli.Columns("ScontoVendita1TEXT").Width = 80
            GrigliaArticoli.Columns("PrezzoVendita1").Visible = True
            GrigliaArticoli.Columns("ScontoVendita1TEXT").Visible = True
            GrigliaArticoli.Columns("PrezzoVendita1").DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9, FontStyle.Regular)
            GrigliaArticoli.Columns("PrezzoVendita1").DefaultCellStyle.BackColor = Me.TotaleDistinta.BackColor
        End If

        ' Same pattern, for sales list 2.
        GrigliaArticoli.Columns("PrezzoVendita2").HeaderText = "Vendita 2"
        GrigliaArticoli.Columns("ScontoVendita2TEXT").HeaderText = "Sconti"
        GrigliaArticoli.Columns("PrezzoVendita2").Visible = False
        GrigliaArticoli.Columns("ScontoVendita2TEXT").Visible = False
        If ListinoVisualizzato.Text = "Vendita 2" Then
            GrigliaArticoli.Columns("PrezzoVendita2").DefaultCellStyle.Format = g_FormatoNumeri
            GrigliaArticoli.Columns("PrezzoVendita2").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            GrigliaArticoli.Columns("PrezzoVendita2").Width = 120
            GrigliaArticoli.Columns("ScontoVendita2TEXT").Width = 80
            GrigliaArticoli.Columns("PrezzoVendita2").Visible = True
            GrigliaArticoli.Columns("ScontoVendita2TEXT").Visible = True
            GrigliaArticoli.Columns("PrezzoVendita2").DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9, FontStyle.Regular)
            GrigliaArticoli.Columns("PrezzoVendita2").DefaultCellStyle.BackColor = Me.TotaleDistinta.BackColor
        End If

        ' Same pattern, for sales list 3.
        GrigliaArticoli.Columns("PrezzoVendita3").HeaderText = "Vendita 3"
        GrigliaArticoli.Columns("ScontoVendita3TEXT").HeaderText = "Sconti"
        GrigliaArticoli.Columns("PrezzoVendita3").Visible = False
        GrigliaArticoli.Columns("ScontoVendita3TEXT").Visible = False
        If ListinoVisualizzato.Text = "Vendita 3" Then
            GrigliaArticoli.Columns("PrezzoVendita3").DefaultCellStyle.Format = g_FormatoNumeri
            GrigliaArticoli.Columns("PrezzoVendita3").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            GrigliaArticoli.Columns("PrezzoVendita3").Width = 120
            GrigliaArticoli.Columns("ScontoVendita3TEXT").Width = 80
            GrigliaArticoli.Columns("PrezzoVendita3").Visible = True
            GrigliaArticoli.Columns("ScontoVendita3TEXT").Visible = True
            GrigliaArticoli.Columns("PrezzoVendita3").DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9, FontStyle.Regular)
            GrigliaArticoli.Columns("PrezzoVendita3").DefaultCellStyle.BackColor = Me.TotaleDistinta.BackColor
        End If

        ' Same pattern, for sales list 4.
        GrigliaArticoli.Columns("PrezzoVendita4").HeaderText = "Vendita 4"
        GrigliaArticoli.Columns("ScontoVendita4TEXT").HeaderText = "Sconti"
        GrigliaArticoli.Columns("PrezzoVendita4").Visible = False
        GrigliaArticoli.Columns("ScontoVendita4TEXT").Visible = False
        If ListinoVisualizzato.Text = "Vendita 4" Then
            GrigliaArticoli.Columns("PrezzoVendita4").DefaultCellStyle.Format = g_FormatoNumeri
            GrigliaArticoli.Columns("PrezzoVendita4").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            GrigliaArticoli.Columns("PrezzoVendita4").Width = 120
            GrigliaArticoli.Columns("ScontoVendita4TEXT").Width = 80
            GrigliaArticoli.Columns("PrezzoVendita4").Visible = True
            GrigliaArticoli.Columns("ScontoVendita4TEXT").Visible = True
            GrigliaArticoli.Columns("PrezzoVendita4").DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9, FontStyle.Regular)
            GrigliaArticoli.Columns("PrezzoVendita4").DefaultCellStyle.BackColor = Me.TotaleDistinta.BackColor
        End If

        ' Same pattern, for sales list 5.
        GrigliaArticoli.Columns("PrezzoVendita5").HeaderText = "Vendita 5"
        GrigliaArticoli.Columns("ScontoVendita5TEXT").HeaderText = "Sconti"
        GrigliaArticoli.Columns("PrezzoVendita5").Visible = False
        GrigliaArticoli.Columns("ScontoVendita5TEXT").Visible = False
        If ListinoVisualizzato.Text = "Vendita 5" Then
            GrigliaArticoli.Columns("PrezzoVendita5").DefaultCellStyle.Format = g_FormatoNumeri
            GrigliaArticoli.Columns("PrezzoVendita5").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            GrigliaArticoli.Columns("PrezzoVendita5").Width = 120
            GrigliaArticoli.Columns("ScontoVendita5TEXT").Width = 80
            GrigliaArticoli.Columns("PrezzoVendita5").Visible = True
            GrigliaArticoli.Columns("ScontoVendita5TEXT").Visible = True
            GrigliaArticoli.Columns("PrezzoVendita5").DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9, FontStyle.Regular)
            GrigliaArticoli.Columns("PrezzoVendita5").DefaultCellStyle.BackColor = Me.TotaleDistinta.BackColor
        End If

        ' Campo1 to Campo4 are hidden, but they stay in the bound table so that CercaInGriglia can
        ' filter on them.
        GrigliaArticoli.Columns("Campo1").Visible = False
        GrigliaArticoli.Columns("Campo2").Visible = False
        GrigliaArticoli.Columns("Campo3").Visible = False
        GrigliaArticoli.Columns("Campo4").Visible = False

        ' The button column is not bound to data (its DataPropertyName is empty).
        ' UseColumnTextForButtonValue gives every row the same caption.
        Dim ColonnaPulsanteAggiungi As New DataGridViewButtonColumn()

        ColonnaPulsanteAggiungi.Text = "Aggiungi  ↑"
        ColonnaPulsanteAggiungi.DefaultCellStyle.Font = New System.Drawing.Font("Verdana", 8, FontStyle.Regular)
        ColonnaPulsanteAggiungi.DataPropertyName = ""
        ColonnaPulsanteAggiungi.UseColumnTextForButtonValue = True
        ColonnaPulsanteAggiungi.HeaderText = ""
        ColonnaPulsanteAggiungi.Name = ""
        ColonnaPulsanteAggiungi.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ColonnaPulsanteAggiungi.Width = 115
        ' The column is inserted at index ColumnCount, which puts it last. The table above has 21
        ' columns (indexes 0 to 20), so the button lands at index 21, the index that
        ' GrigliaArticoli_CellMouseMove checks. Adding or removing a data column moves the button
        ' and breaks that check.
        GrigliaArticoli.Columns.Insert(GrigliaArticoli.ColumnCount, ColonnaPulsanteAggiungi)

        GrigliaArticoli.Visible = True

        ' RowCount is read after binding, so the label counts the rows the grid currently shows.
        LabelArticoliVisualizzati.Text = "Articoli Visualizzati: " & GrigliaArticoli.RowCount

        ' Clears the selection so that no row looks chosen after the rebuild.
        GrigliaArticoli.ClearSelection()

    End Sub

    ''' <summary>
    ''' Builds a DataView filter from the search boxes and applies it to the table bound by
    ''' AggiornaGrigliaArticoli. Each filled box adds one condition, and the conditions are joined
    ''' with " and ", so a row must match all of them.
    ''' </summary>
    Sub CercaInGriglia()

        Dim stringa As String = ""

        ' Before the first bind there is no table to filter, and the TryCast below would give
        ' Nothing.
        If GrigliaArticoli.DataSource Is Nothing Then Exit Sub

        If LoadIniziale = True Then Exit Sub

        ' A blank code box adds no condition. Unchecked CercaIniziali matches the text anywhere in
        ' the code; checked, it matches only the start. For example, with "AB" the filter is
        ' "Codice like '%AB%' " when unchecked, and "SUBSTRING(Codice, 1, 2) = 'AB' " when
        ' checked.
        If Trim(CodiceRic.Text) <> "" Then
            If CercaIniziali.Checked = False Then
                stringa = "Codice like '%" & ConvertiInStringa(CodiceRic.Text) & "%' "
            Else
                stringa = "SUBSTRING(Codice, 1, " & Len(CodiceRic.Text) & ") = '" & ConvertiInStringa(CodiceRic.Text) & "' "
            End If
        End If

        If Trim(DescrizioneRic.Text) <> "" Then
            ' The " and " separator is only added when an earlier condition exists, so the filter
            ' never starts with a dangling operator.
            If stringa <> "" Then stringa = stringa & " and "
            If CercaIniziali.Checked = False Then
                ' The description follows the same contains-or-prefix choice as the code, using
                ' the same CercaIniziali checkbox.
                stringa = stringa & "Descrizione like '%" & ConvertiInStringa(DescrizioneRic.Text) & "%' "
            Else
                stringa = stringa & "SUBSTRING(Descrizione, 1, " & Len(DescrizioneRic.Text) & ") = '" & ConvertiInStringa(DescrizioneRic.Text) & "' "
            End If
        End If

        ' The extra fields Campo1 to Campo4 always use exact equality, whatever CercaIniziali
        ' says.
        If Trim(Campo1.Text) <> "" Then
            If stringa <> "" Then stringa = stringa & " and "
            stringa = stringa & "Campo1 = '" & ConvertiInStringa(Campo1.Text) & "' "
        End If

        If Trim(Campo2.Text) <> "" Then
            If stringa <> "" Then stringa = stringa & " and "
            stringa = stringa & "Campo2 = '" & ConvertiInStringa(Campo2.Text) & "' "
        End If

        If Trim(Campo3.Text) <> "" Then
            If stringa <> "" Then stringa = stringa & " and "
            stringa = stringa & "Campo3 = '" & ConvertiInStringa(Campo3.Text) & "' "
        End If

        If Trim(Campo4.Text) <> "" Then
            If stringa <> "" Then stringa = stringa & " and "
            stringa = stringa & "Campo4 = '" & ConvertiInStringa(Campo4.Text) & "' "
        End If

        ' When no box is filled, the filter is set to "Indice > 0" instead of being cleared, so
        ' only rows with a positive Indice stay visible.
        If stringa <> "" Then
            TryCast(GrigliaArticoli.DataSource, DataTable).DefaultView.RowFilter = String.Format(stringa)
        Else
            TryCast(GrigliaArticoli.DataSource, DataTable).DefaultView.RowFilter = String.Format("Indice > 0")
        End If

        ' The count is read after the filter is applied, so it reflects the rows left in view.
        LabelArticoliVisualizzati.Text = "Articoli Visualizzati: " & GrigliaArticoli.RowCount

    End Sub

    ''' <summary>
    ''' Puts the default cursor back when the mouse leaves any cell, so a hand shown over the button
    ''' column does not linger.
    ''' </summary>
    Private Sub GrigliaArticoli_CellMouseLeave(ByVal sender As System.Object, ByVal e As DataGridViewCellEventArgs) Handles GrigliaArticoli.CellMouseLeave

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Column index 21 is the button column that AggiornaGrigliaArticoli appends after the 21 data
    ''' columns. Only that column shows the hand cursor, and every other cell resets it to the
    ''' default.
    ''' </summary>
    Private Sub GrigliaArticoli_CellMouseMove(sender As Object, e As DataGridViewCellMouseEventArgs) Handles GrigliaArticoli.CellMouseMove

        'aggiunto ColumnIndex = 21 altrimenti su F9-6 appariva la mano sugli articoli
        If e.ColumnIndex = 21 Then
            Me.Cursor = Cursors.Hand
        Else
            Me.Cursor = Cursors.Default
        End If

    End Sub

    Private Sub GrigliaArticoli_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrigliaArticoli.Click

    End Sub

End Class
