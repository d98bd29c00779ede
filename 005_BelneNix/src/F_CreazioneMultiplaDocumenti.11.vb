' Builds the article list of the multiple document creation window. AggiornaGrigliaArticoli copies
' the active articles of the chosen warehouse from the shared DataSetGenericoDiAppoggio table into
' a new DataTable and binds it to GrigliaArticoli. It then leaves visible only the columns of the
' list in Listino, which MostraColonneListino styles. AbilitaDisabilitaGroupBoxArticoli lays the
' list over the rows or hides it. A change of Listino is saved and, while the list is open,
' rebuilds the grid and runs CercaInGriglia on it.
Partial Public Class F_CreazioneMultiplaDocumenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the article grid from the shared TabellaArticoli, as F_Documenti does: active
    ''' articles of the warehouse in CodiceMagazzino, the list chosen in Listino (net or
    ''' VAT-included after IvaInclusa), the purchase list unless hidden, one quantity column and
    ''' the saved sorting.
    ''' </summary>
    Public Sub AggiornaGrigliaArticoli()
        ' A new table is made on each call, so no rows remain from an earlier warehouse or list.
        Dim TabellaArticoliGriglia As New DataTable
        Dim ListinoInUso As String

        ' The grid stays hidden while it is rebound and its columns are set, and it is shown again
        ' after the sorting.
        GrigliaArticoli.Visible = False
        TabellaArticoliGriglia.TableName = "Articoli"

        ' These names must also exist in TabellaArticoli, because every value below is read from
        ' the source row by column name.
        TabellaArticoliGriglia.Columns.Add("Indice", Type.GetType("System.Int64"))
        TabellaArticoliGriglia.Columns.Add("Codice", Type.GetType("System.String"))
        TabellaArticoliGriglia.Columns.Add("Descrizione", Type.GetType("System.String"))
        TabellaArticoliGriglia.Columns.Add("CodiceIva", Type.GetType("System.String"))
        TabellaArticoliGriglia.Columns.Add("PrezzoAcquisto", Type.GetType("System.Decimal"))
        TabellaArticoliGriglia.Columns.Add("PrezzoAcquistoIvaInclusa", Type.GetType("System.Decimal"))
        TabellaArticoliGriglia.Columns.Add("ScontoAcquistoTEXT", Type.GetType("System.String"))
        ' The five sales lists each get a net price, a VAT-included price and a discount text,
        ' e.g. PrezzoVendita2, PrezzoVendita2IvaInclusa, ScontoVendita2TEXT.
        For i As Integer = 1 To 5
            TabellaArticoliGriglia.Columns.Add("PrezzoVendita" & i, Type.GetType("System.Decimal"))
            TabellaArticoliGriglia.Columns.Add("PrezzoVendita" & i & "IvaInclusa", Type.GetType("System.Decimal"))
            TabellaArticoliGriglia.Columns.Add("ScontoVendita" & i & "TEXT", Type.GetType("System.String"))
        Next
        ' Format gives a two-digit suffix: i = 7 makes Magazzino07 and QtaMagazzino07.
        For i As Integer = 1 To 20
            TabellaArticoliGriglia.Columns.Add("Magazzino" & Format(i, "00"), Type.GetType("System.Boolean"))
            TabellaArticoliGriglia.Columns.Add("QtaMagazzino" & Format(i, "00"), Type.GetType("System.Decimal"))
        Next
        TabellaArticoliGriglia.Columns.Add("Qta", Type.GetType("System.Decimal"))
        TabellaArticoliGriglia.Columns.Add("Campo1", Type.GetType("System.String"))
        TabellaArticoliGriglia.Columns.Add("Campo2", Type.GetType("System.String"))
        TabellaArticoliGriglia.Columns.Add("Campo3", Type.GetType("System.String"))
        TabellaArticoliGriglia.Columns.Add("Campo4", Type.GetType("System.String"))

        ' The warehouse code is pasted in as a column suffix: code "03" keeps rows with
        ' ArticoloAttivo = 1 and Magazzino03 = 1, ordered by Codice.
        For Each dr As DataRow In DataSetGenericoDiAppoggio.Tables("TabellaArticoli").Select("ArticoloAttivo = 1 and Magazzino" & CodiceMagazzino.Text & " = 1", "Codice")
            Dim Valori As New List(Of Object)
            ' The values are gathered in the grid table's own column order, which is the order
            ' Rows.Add expects.
            For Each Colonna As DataColumn In TabellaArticoliGriglia.Columns
                Valori.Add(dr(Colonna.ColumnName))
            Next
            TabellaArticoliGriglia.Rows.Add(Valori.ToArray)
        Next

        GrigliaArticoli.DataSource = TabellaArticoliGriglia

        GrigliaArticoli.Columns("Indice").Visible = False
        GrigliaArticoli.Columns("Codice").Width = 150
        GrigliaArticoli.Columns("Descrizione").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        GrigliaArticoli.Columns("CodiceIva").HeaderText = "Iva"
        GrigliaArticoli.Columns("CodiceIva").Width = 45
        GrigliaArticoli.Columns("CodiceIva").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        ListinoInUso = Listino.Text
        ' When no list is chosen, the first sales list is shown.
        If ListinoInUso = "" Then ListinoInUso = "Vendita 1"

        ' For example, list "Vendita 2" with NascondiPrezzoDiAcquisto unchecked shows both the
        ' purchase columns and the Vendita 2 columns, while list "Acquisto" shows the purchase
        ' columns whatever the checkbox says.
        If ListinoInUso = "Acquisto" Or NascondiPrezzoDiAcquisto.Checked = False Then
            MostraColonneListino("PrezzoAcquisto", "ScontoAcquistoTEXT", "Acquisto")
        Else
            GrigliaArticoli.Columns("PrezzoAcquisto").Visible = False
            GrigliaArticoli.Columns("PrezzoAcquistoIvaInclusa").Visible = False
            GrigliaArticoli.Columns("ScontoAcquistoTEXT").Visible = False
        End If
        ' At most one sales list matches. With "Acquisto" all five are hidden.
        For i As Integer = 1 To 5
            If ListinoInUso = "Vendita " & i Then
                MostraColonneListino("PrezzoVendita" & i, "ScontoVendita" & i & "TEXT", "Vendita " & i)
            Else
                GrigliaArticoli.Columns("PrezzoVendita" & i).Visible = False
                GrigliaArticoli.Columns("PrezzoVendita" & i & "IvaInclusa").Visible = False
                GrigliaArticoli.Columns("ScontoVendita" & i & "TEXT").Visible = False
            End If
        Next

        GrigliaArticoli.Columns("Campo1").Visible = False
        GrigliaArticoli.Columns("Campo2").Visible = False
        GrigliaArticoli.Columns("Campo3").Visible = False
        GrigliaArticoli.Columns("Campo4").Visible = False

        ' Every quantity column is hidden first, then exactly one is shown again.
        GrigliaArticoli.Columns("Qta").Visible = False
        For i As Integer = 1 To 20
            GrigliaArticoli.Columns("Magazzino" & Format(i, "00")).Visible = False
            GrigliaArticoli.Columns("QtaMagazzino" & Format(i, "00")).Visible = False
        Next
        Dim ColonnaQta As String = "Qta"
        ' With more than one warehouse and code "02", the shown column is QtaMagazzino02.
        ' Otherwise it is the total Qta.
        If g_EsistenzaPiuMagazzini Then ColonnaQta = "QtaMagazzino" & CodiceMagazzino.Text
        GrigliaArticoli.Columns(ColonnaQta).Visible = True
        GrigliaArticoli.Columns(ColonnaQta).DefaultCellStyle.Format = g_FormatoQta
        GrigliaArticoli.Columns(ColonnaQta).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GrigliaArticoli.Columns(ColonnaQta).HeaderText = "Q.tà"
        GrigliaArticoli.Columns(ColonnaQta).Width = 70

        ' The sort column and direction are the ones CaricaOrdinamentoGriglia returns for this
        ' form and grid.
        GrigliaArticoli.Sort(GrigliaArticoli.Columns(CaricaOrdinamentoGriglia(Me.Name, GrigliaArticoli.Name, "Colonna")), CaricaOrdinamentoGriglia(Me.Name, GrigliaArticoli.Name, "Ordinamento"))

        GrigliaArticoli.Columns(0).Visible = False
        GrigliaArticoli.Visible = True

        If GrigliaArticoli.RowCount > 0 Then
            GrigliaArticoli.Rows(0).Selected = True
            ' Column 0 is hidden, and a hidden cell cannot be the current cell, so the cursor goes
            ' on column 1 (Codice).
            GrigliaArticoli.CurrentCell = GrigliaArticoli(1, 0)
        End If
    End Sub

    ''' <summary>
    ''' Shows either the net or the VAT-included price column, depending on IvaInclusa, plus the
    ''' discount column. All three are right-aligned with g_FormatoNumeri, and both price columns
    ''' are shaded and bold. For example, Intestazione "Vendita 3" gives the headers "Vendita 3" and
    ''' "Vendita 3 i.i.".
    ''' </summary>
    Private Sub MostraColonneListino(ByVal ColonnaPrezzo As String, ByVal ColonnaSconto As String, ByVal Intestazione As String)
        GrigliaArticoli.Columns(ColonnaPrezzo).Visible = Not IvaInclusa.Checked
        GrigliaArticoli.Columns(ColonnaPrezzo & "IvaInclusa").Visible = IvaInclusa.Checked
        GrigliaArticoli.Columns(ColonnaSconto).Visible = True
        For Each Colonna As String In New String() {ColonnaPrezzo, ColonnaPrezzo & "IvaInclusa", ColonnaSconto}
            GrigliaArticoli.Columns(Colonna).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            GrigliaArticoli.Columns(Colonna).DefaultCellStyle.Format = g_FormatoNumeri
        Next
        GrigliaArticoli.Columns(ColonnaPrezzo).HeaderText = Intestazione
        GrigliaArticoli.Columns(ColonnaPrezzo & "IvaInclusa").HeaderText = Intestazione & " i.i."
        GrigliaArticoli.Columns(ColonnaSconto).HeaderText = "Sconto"
        GrigliaArticoli.Columns(ColonnaSconto).Width = 70
        GrigliaArticoli.Columns(ColonnaPrezzo).DefaultCellStyle.BackColor = Color.WhiteSmoke
        GrigliaArticoli.Columns(ColonnaPrezzo & "IvaInclusa").DefaultCellStyle.BackColor = Color.WhiteSmoke
        GrigliaArticoli.Columns(ColonnaPrezzo).DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        GrigliaArticoli.Columns(ColonnaPrezzo & "IvaInclusa").DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
    End Sub

    ''' <summary>
    ''' "Abilita" lays the article list over the upper part of the rows (the filter lists are
    ''' filled with the values used in the archive); any other value closes it and empties the
    ''' search boxes.
    ''' </summary>
    Public Sub AbilitaDisabilitaGroupBoxArticoli(ByVal CosaFare As String)
        ' The filter lists are reloaded each time the list opens. The box takes the position and
        ' width of GroupBoxInterventoRiparazioneEffettuata with a fixed height of 217, and its
        ' anchoring lets it widen with the form but not grow taller.
        If CosaFare = "Abilita" Then
            CaricaCampo1()
            CaricaCampo2()
            CaricaCampo3()
            CaricaCampo4()
            GroupBoxArticoli.Location = GroupBoxInterventoRiparazioneEffettuata.Location
            GroupBoxArticoli.Size = New Size(GroupBoxInterventoRiparazioneEffettuata.Width, 217)
            GroupBoxArticoli.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
            GroupBoxArticoli.Visible = True
            GroupBoxArticoli.BringToFront()
            ApriMagazzino.Text = "Chiudi Elenco Articoli"
            ' Before the first AggiornaGrigliaArticoli the grid has no columns, so Columns(0) is
            ' touched only when one exists.
            If GrigliaArticoli.ColumnCount > 0 Then GrigliaArticoli.Columns(0).Visible = False
        Else
            ' Closing the list resets CliccatoF4 and empties both search boxes.
            CliccatoF4 = False
            GroupBoxArticoli.Visible = False
            ApriMagazzino.Text = "Apri Elenco Articoli"
            CodiceRic.Text = ""
            DescrizioneRic.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' The chosen list is kept for the next opening and the article list follows it.
    ''' </summary>
    Private Sub RigheCreazioneMultiplaDocumenti_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles RigheCreazioneMultiplaDocumenti.CellBeginEdit
        ' Passes the grid and the edit event to ModificaSoloConFocus, which decides on the edit.
        ModificaSoloConFocus(RigheCreazioneMultiplaDocumenti, e)
    End Sub

    Private Sub RigheCreazioneMultiplaDocumenti_GotFocus(sender As Object, e As EventArgs) Handles RigheCreazioneMultiplaDocumenti.GotFocus
        ModificaAllIngresso(RigheCreazioneMultiplaDocumenti)
    End Sub

    Private Sub Listino_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Listino.SelectedIndexChanged
        ' The choice is saved before anything else, so it is kept even when the list is closed.
        ScriviVarString("F_CreazioneMultiplaDocumenti_ListinoInUso", Listino.Text)
        ' A closed list is not rebuilt here.
        If GroupBoxArticoli.Visible Then
            AggiornaGrigliaArticoli()
            CercaInGriglia()
        End If
    End Sub

End Class
