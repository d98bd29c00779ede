Imports MySql.Data.MySqlClient

Partial Public Class F_Documenti
    Inherits System.Windows.Forms.Form

#Region "Elenco articoli"

    ''' <summary>
    ''' Rebuilds the article grid from the shared TabellaArticoli: active articles of the warehouse
    ''' in CodiceMagazzino, with the price list in use for this document type (net or VAT-included
    ''' after IvaInclusa), the purchase list unless NascondiPrezzoDiAcquisto, and one quantity
    ''' column. The sorting saved by SalvaOrdinamentoGrigliaArticoli is applied again.
    ''' </summary>
    Public Sub AggiornaGrigliaArticoli()
        Dim TabellaArticoliGriglia As New DataTable
        Dim CodiceMagazzinoGriglia As String
        Dim Listino As String

        GrigliaArticoli.Visible = False

        TabellaArticoliGriglia.TableName = "Articoli"

        ' The order of these columns is the order of the values passed to Rows.Add below.
        TabellaArticoliGriglia.Columns.Add("Indice", Type.GetType("System.Int64"))
        TabellaArticoliGriglia.Columns.Add("Codice", Type.GetType("System.String"))
        TabellaArticoliGriglia.Columns.Add("Descrizione", Type.GetType("System.String"))
        TabellaArticoliGriglia.Columns.Add("CodiceIva", Type.GetType("System.String"))
        TabellaArticoliGriglia.Columns.Add("PrezzoAcquisto", Type.GetType("System.Decimal"))
        TabellaArticoliGriglia.Columns.Add("PrezzoAcquistoIvaInclusa", Type.GetType("System.Decimal"))
        TabellaArticoliGriglia.Columns.Add("ScontoAcquistoTEXT", Type.GetType("System.String"))
        For i As Integer = 1 To 5
            TabellaArticoliGriglia.Columns.Add("PrezzoVendita" & i, Type.GetType("System.Decimal"))
            TabellaArticoliGriglia.Columns.Add("PrezzoVendita" & i & "IvaInclusa", Type.GetType("System.Decimal"))
            TabellaArticoliGriglia.Columns.Add("ScontoVendita" & i & "TEXT", Type.GetType("System.String"))
        Next
        For i As Integer = 1 To 20
            TabellaArticoliGriglia.Columns.Add("Magazzino" & Format(i, "00"), Type.GetType("System.Boolean"))
            TabellaArticoliGriglia.Columns.Add("QtaMagazzino" & Format(i, "00"), Type.GetType("System.Decimal"))
        Next
        TabellaArticoliGriglia.Columns.Add("Qta", Type.GetType("System.Decimal"))
        TabellaArticoliGriglia.Columns.Add("Campo1", Type.GetType("System.String"))
        TabellaArticoliGriglia.Columns.Add("Campo2", Type.GetType("System.String"))
        TabellaArticoliGriglia.Columns.Add("Campo3", Type.GetType("System.String"))
        TabellaArticoliGriglia.Columns.Add("Campo4", Type.GetType("System.String"))

        ' The warehouse code names a column Magazzino01 ... Magazzino20; while the document has
        ' none yet (PulisciCampi empties it) the default warehouse is listed.
        CodiceMagazzinoGriglia = CodiceMagazzino.Text
        If CodiceMagazzinoGriglia = "" Then CodiceMagazzinoGriglia = g_CodiceMagazzino

        Dim ArticoliFiltro As DataRow() = DataSetGenericoDiAppoggio.Tables("TabellaArticoli").Select("ArticoloAttivo = 1 and Magazzino" & CodiceMagazzinoGriglia & " = 1", "Codice")
        For Each dr As DataRow In ArticoliFiltro
            Dim Valori As New List(Of Object)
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

        ' The list in use is stored per document type ("Acquisto", "Vendita 1" ... "Vendita 5"),
        ' the same key the Listino buttons write.
        Listino = LeggiVarString("F_Documenti_ListinoInUso" & CodiceDocumento.Text)
        If Listino = "" Then Listino = "Vendita 1"

        ' Purchase columns: shown for the purchase list, or next to a sales list unless hidden.
        If Listino = "Acquisto" Or NascondiPrezzoDiAcquisto.Checked = False Then
            MostraColonneListino("PrezzoAcquisto", "ScontoAcquistoTEXT", "Acquisto")
        Else
            GrigliaArticoli.Columns("PrezzoAcquisto").Visible = False
            GrigliaArticoli.Columns("PrezzoAcquistoIvaInclusa").Visible = False
            GrigliaArticoli.Columns("ScontoAcquistoTEXT").Visible = False
        End If

        ' Only the sales list in use is shown.
        For i As Integer = 1 To 5
            If Listino = "Vendita " & i Then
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

        ' One quantity column: the total with a single warehouse, else the listed warehouse's.
        GrigliaArticoli.Columns("Qta").Visible = False
        For i As Integer = 1 To 20
            GrigliaArticoli.Columns("Magazzino" & Format(i, "00")).Visible = False
            GrigliaArticoli.Columns("QtaMagazzino" & Format(i, "00")).Visible = False
        Next
        Dim ColonnaQta As String = "Qta"
        If g_EsistenzaPiuMagazzini Then ColonnaQta = "QtaMagazzino" & CodiceMagazzinoGriglia
        GrigliaArticoli.Columns(ColonnaQta).Visible = True
        GrigliaArticoli.Columns(ColonnaQta).DefaultCellStyle.Format = g_FormatoQta
        GrigliaArticoli.Columns(ColonnaQta).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GrigliaArticoli.Columns(ColonnaQta).HeaderText = "Q.tà"
        GrigliaArticoli.Columns(ColonnaQta).Width = 70

        GrigliaArticoli.Sort(GrigliaArticoli.Columns(CaricaOrdinamentoGriglia(Me.Name, GrigliaArticoli.Name, "Colonna")), CaricaOrdinamentoGriglia(Me.Name, GrigliaArticoli.Name, "Ordinamento"))

        GrigliaArticoli.Columns(0).Visible = False
        GrigliaArticoli.Visible = True

        ' Column 0 is hidden, so the current cell goes on column 1 (Codice).
        If GrigliaArticoli.RowCount > 0 Then
            GrigliaArticoli.Rows(0).Selected = True
            GrigliaArticoli.CurrentCell = GrigliaArticoli(1, 0)
        End If
    End Sub

    ''' <summary>
    ''' Shows the net or the VAT-included price column of one list (after IvaInclusa) and its
    ''' discount column, right-aligned, shaded and bold.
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
    ''' Fills the four article filters from TabellaDatiCombo (CampoN_Articolo), each with an empty
    ''' first item that CercaInGriglia ignores.
    ''' </summary>
    Sub CaricaComboArticoli()
        Dim Cmd As New MySqlCommand
        Dim Rst As MySqlDataReader

        Campo1.Items.Clear()
        Campo2.Items.Clear()
        Campo3.Items.Clear()
        Campo4.Items.Clear()
        Campo1.Items.Add("")
        Campo2.Items.Add("")
        Campo3.Items.Add("")
        Campo4.Items.Add("")

        g_Comando = "Select * From TabellaDatiCombo Where RiferimentoCombo = 'Campo1_Articolo' or RiferimentoCombo = 'Campo2_Articolo' or RiferimentoCombo = 'Campo3_Articolo' or RiferimentoCombo = 'Campo4_Articolo' ORDER BY RiferimentoCombo, NumeroRiga"
        Cmd.CommandText = g_Comando
        Cmd.Connection = ConnessioneDB
        Rst = Cmd.ExecuteReader
        If Rst.HasRows Then
            Do While Rst.Read
                Select Case Rst("RiferimentoCombo")
                    Case "Campo1_Articolo" : Campo1.Items.Add(Rst("Descrizione"))
                    Case "Campo2_Articolo" : Campo2.Items.Add(Rst("Descrizione"))
                    Case "Campo3_Articolo" : Campo3.Items.Add(Rst("Descrizione"))
                    Case "Campo4_Articolo" : Campo4.Items.Add(Rst("Descrizione"))
                End Select
            Loop
        End If
        Rst.Close()
    End Sub

    Private Sub CercaIniziali_MouseUp(sender As Object, e As MouseEventArgs) Handles CercaIniziali.MouseUp
        ScriviVarInteger("F_Documenti_CercaIniziali", ConvertiTrueFalse(CercaIniziali.Checked))
        ScriviVarInteger("F_Documenti_CercaInQualunqueParte", ConvertiTrueFalse(CercaInQualunqueParte.Checked))
        CercaInGriglia()
    End Sub

    Private Sub CercaInQualunqueParte_MouseUp(sender As Object, e As MouseEventArgs) Handles CercaInQualunqueParte.MouseUp
        ScriviVarInteger("F_Documenti_CercaInQualunqueParte", ConvertiTrueFalse(CercaInQualunqueParte.Checked))
        ScriviVarInteger("F_Documenti_CercaIniziali", ConvertiTrueFalse(CercaIniziali.Checked))
        CercaInGriglia()
    End Sub

    Private Sub NascondiPrezzoDiAcquisto_MouseUp(sender As Object, e As MouseEventArgs) Handles NascondiPrezzoDiAcquisto.MouseUp
        Dim RigaSelected As Integer

        On Error Resume Next
        ScriviVarInteger("F_Documenti_NascondiPrezzoDiAcquisto", NascondiPrezzoDiAcquisto.Checked.GetHashCode)
        ' The reload resets the scroll position, so the first visible row is put back afterwards.
        RigaSelected = GrigliaArticoli.FirstDisplayedScrollingRowIndex
        AggiornaGrigliaArticoli()
        CercaInGriglia()
        GrigliaArticoli.FirstDisplayedScrollingRowIndex = RigaSelected
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' The filters take no typing: Back and Delete clear the value, every other key is swallowed.
    ''' </summary>
    Private Sub Campo1_KeyDown(sender As Object, e As KeyEventArgs) Handles Campo1.KeyDown
        If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            Campo1.Text = ""
            CercaInGriglia()
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub Campo2_KeyDown(sender As Object, e As KeyEventArgs) Handles Campo2.KeyDown
        If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            Campo2.Text = ""
            CercaInGriglia()
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub Campo3_KeyDown(sender As Object, e As KeyEventArgs) Handles Campo3.KeyDown
        If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            Campo3.Text = ""
            CercaInGriglia()
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub Campo4_KeyDown(sender As Object, e As KeyEventArgs) Handles Campo4.KeyDown
        If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            Campo4.Text = ""
            CercaInGriglia()
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub Campo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Campo1.KeyPress, Campo2.KeyPress, Campo3.KeyPress, Campo4.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' While Load restores the saved filters the grid is not filtered.
    ''' </summary>
    Private Sub Campo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Campo1.SelectedIndexChanged, Campo2.SelectedIndexChanged, Campo3.SelectedIndexChanged, Campo4.SelectedIndexChanged
        If NonEseguireAggiornaGrigliaArticoliInLoad Then Exit Sub
        CercaInGriglia()
    End Sub

    ' The labels lie over the filters as placeholders: a click hands the focus to the filter, and
    ' they show again only for an empty filter without focus.
    Private Sub LabelCampo1_Click(sender As Object, e As EventArgs) Handles LabelCampo1.Click
        LabelCampo1.Visible = False
        Campo1.Focus()
    End Sub
    Private Sub LabelCampo2_Click(sender As Object, e As EventArgs) Handles LabelCampo2.Click
        LabelCampo2.Visible = False
        Campo2.Focus()
    End Sub
    Private Sub LabelCampo3_Click(sender As Object, e As EventArgs) Handles LabelCampo3.Click
        LabelCampo3.Visible = False
        Campo3.Focus()
    End Sub
    Private Sub LabelCampo4_Click(sender As Object, e As EventArgs) Handles LabelCampo4.Click
        LabelCampo4.Visible = False
        Campo4.Focus()
    End Sub
    Private Sub Campo_GotFocus(sender As Object, e As EventArgs) Handles Campo1.GotFocus, Campo2.GotFocus, Campo3.GotFocus, Campo4.GotFocus
        EtichettaCampo(sender).Visible = False
        If CType(sender, ComboBox).Text <> "" Then CType(sender, ComboBox).SelectAll()
    End Sub
    Private Sub Campo_LostFocus(sender As Object, e As EventArgs) Handles Campo1.LostFocus, Campo2.LostFocus, Campo3.LostFocus, Campo4.LostFocus
        EtichettaCampo(sender).Visible = (CType(sender, ComboBox).Text = "")
    End Sub
    Private Sub Campo_TextChanged(sender As Object, e As EventArgs) Handles Campo1.TextChanged, Campo2.TextChanged, Campo3.TextChanged, Campo4.TextChanged
        EtichettaCampo(sender).Visible = (CType(sender, ComboBox).Text = "" And Not CType(sender, ComboBox).Focused)
    End Sub
    Private Function EtichettaCampo(ByVal Campo As Object) As Label
        If Campo Is Campo1 Then Return LabelCampo1
        If Campo Is Campo2 Then Return LabelCampo2
        If Campo Is Campo3 Then Return LabelCampo3
        Return LabelCampo4
    End Function

    ''' <summary>
    ''' Puts the article chosen in the list into row RigaDestinazione of the document (a new empty
    ''' row is added when that is the last one), asking first when the article is already in the
    ''' document. Answering No clears the target row. A kit sends the cursor back to the code of
    ''' the last row.
    ''' </summary>
    Private Sub InserisciArticoloSelezionato(ByVal Codice As String, ByVal RigaDestinazione As Integer, ByVal ColonnaDopoRifiuto As Integer)
        If TrovatoArticoloGiaInDocumento(Codice, RigaDestinazione) Then
            If MsgBox("Attenzione, l'articolo è già presente nel documento, inserirlo ugualmente?", vbYesNo + vbQuestion) = vbNo Then
                AbilitaDisabilitaGroupBoxArticoli("Disabilita")
                Righe.Focus()
                Righe.CurrentCell = Righe.Item(ColonnaDopoRifiuto, RigaDestinazione)
                PulisciRiga(RigaDestinazione)
                Exit Sub
            End If
        End If
        If Righe.RowCount - 1 = RigaDestinazione Then
            Righe.Rows.Add(1)
        End If
        InserisciArticoloInRiga(Codice, RigaDestinazione, TrovaDatiArticolo(Codice, "Tipologia"))
        AbilitaDisabilitaGroupBoxArticoli("Disabilita")
        Righe.Focus()
        Righe.CurrentCell = Righe.Item(3, RigaDestinazione)
        If TrovaDatiArticolo(Codice, "Tipologia") = "ArticoloCompostoKit" Then
            Righe.CurrentCell = Righe.Item(0, Righe.RowCount - 1)
            RimaniInCodice = True
        End If
    End Sub

    Private Sub GrigliaArticoli_DoubleClick(sender As Object, e As EventArgs) Handles GrigliaArticoli.DoubleClick
        If GrigliaArticoli.RowCount = 0 Then Exit Sub
        ' The double-clicked article goes into a new row at the end of the document.
        InserisciArticoloSelezionato(CodiceArticolo.Text, Righe.RowCount - 1, 0)
    End Sub

    Private Sub GrigliaArticoli_KeyDown(sender As Object, e As KeyEventArgs) Handles GrigliaArticoli.KeyDown
        If GrigliaArticoli.RowCount = 0 Then
            If DescrizioneRic.Text <> "" And CodiceRic.Text = "" Then DescrizioneRic.Focus() Else CodiceRic.Focus()
            Exit Sub
        End If
        ' Typed keys go on refining the search box that opened the list (both when none did).
        Select Case e.KeyCode
            Case Keys.Enter
                e.SuppressKeyPress = True
                If CodiceArticolo.Text <> "" Then InserisciArticoloSelezionato(CodiceArticolo.Text, RigaInserimentoArticolo, 0)
            Case Keys.Escape
                AbilitaDisabilitaGroupBoxArticoli("Disabilita")
                Righe.Focus()
            Case Keys.Back
                If ChiApreArticoli = "Codice" Or ChiApreArticoli = "" Then
                    CodiceRic.Focus()
                    If Len(CodiceRic.Text) > 0 Then CodiceRic.Text = Mid(CodiceRic.Text, 1, Len(CodiceRic.Text) - 1)
                    CodiceRic.SelectionStart = Len(CodiceRic.Text)
                End If
                If ChiApreArticoli = "Descrizione" Or ChiApreArticoli = "" Then
                    DescrizioneRic.Focus()
                    If Len(DescrizioneRic.Text) > 0 Then DescrizioneRic.Text = Mid(DescrizioneRic.Text, 1, Len(DescrizioneRic.Text) - 1)
                    DescrizioneRic.SelectionStart = Len(DescrizioneRic.Text)
                End If
            Case 48 To 90, 96 To 105
                Dim Carattere As String
                ' 96 to 105 are the numeric keypad digits.
                If e.KeyCode >= 96 Then Carattere = CStr(e.KeyCode - 96) Else Carattere = LCase(ChrW(e.KeyCode))
                If ChiApreArticoli = "Codice" Or ChiApreArticoli = "" Then
                    CodiceRic.Focus()
                    CodiceRic.Text = CodiceRic.Text & Carattere
                    CodiceRic.SelectionStart = Len(CodiceRic.Text)
                End If
                If ChiApreArticoli = "Descrizione" Or ChiApreArticoli = "" Then
                    DescrizioneRic.Focus()
                    DescrizioneRic.Text = DescrizioneRic.Text & Carattere
                    DescrizioneRic.SelectionStart = Len(DescrizioneRic.Text)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Keeps CodiceArticolo on the code of the current article row, the code every insert path
    ''' reads.
    ''' </summary>
    Private Sub GrigliaArticoli_Click(sender As Object, e As EventArgs) Handles GrigliaArticoli.Click
        On Error Resume Next
        CodiceArticolo.Text = GrigliaArticoli.Rows(GrigliaArticoli.CurrentRow.Index).Cells(1).FormattedValue
        On Error GoTo 0
    End Sub

    Private Sub GrigliaArticoli_SelectionChanged(sender As Object, e As EventArgs) Handles GrigliaArticoli.SelectionChanged
        If GrigliaArticoli.SelectedRows.Count > 0 Then GrigliaArticoli_Click(sender, e)
    End Sub

    Private Sub CodiceRic_GotFocus(sender As Object, e As EventArgs) Handles CodiceRic.GotFocus
        ChiApreArticoli = "Codice"
        KeyPreview = False
    End Sub
    Private Sub DescrizioneRic_GotFocus(sender As Object, e As EventArgs) Handles DescrizioneRic.GotFocus
        ChiApreArticoli = "Descrizione"
        KeyPreview = False
    End Sub
    Private Sub Ricerca_LostFocus(sender As Object, e As EventArgs) Handles CodiceRic.LostFocus, DescrizioneRic.LostFocus
        KeyPreview = True
    End Sub

    ''' <summary>
    ''' The arrows move into the list, so the results can be browsed from the keyboard.
    ''' </summary>
    Private Sub Ricerca_KeyDown(sender As Object, e As KeyEventArgs) Handles CodiceRic.KeyDown, DescrizioneRic.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then GrigliaArticoli.Focus()
    End Sub

    ''' <summary>
    ''' Esc closes the list; Enter puts the current article into the row the list was opened for.
    ''' </summary>
    Private Sub Ricerca_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CodiceRic.KeyPress, DescrizioneRic.KeyPress
        Dim KeyCodice As Short = Asc(e.KeyChar)
        If KeyCodice = 27 Then
            EscCliccatoInMagazzinoNonEseguireCellEndEdit = True
            AbilitaDisabilitaGroupBoxArticoli("Disabilita")
            Righe.Focus()
        End If
        If KeyCodice = 13 Then
            e.Handled = True
            If GrigliaArticoli.RowCount > 0 And CodiceArticolo.Text <> "" Then
                If sender Is DescrizioneRic Then
                    InserisciArticoloSelezionato(CodiceArticolo.Text, RigaInserimentoArticolo, 1)
                Else
                    InserisciArticoloSelezionato(CodiceArticolo.Text, RigaInserimentoArticolo, 0)
                End If
            End If
        End If
    End Sub

    Private Sub Ricerca_KeyUp(sender As Object, e As KeyEventArgs) Handles CodiceRic.KeyUp, DescrizioneRic.KeyUp
        CercaInGriglia()
    End Sub

    ''' <summary>
    ''' Opens or closes the article list; it is reloaded and filtered before it is shown.
    ''' </summary>
    Private Sub ApriMagazzino_Click(sender As Object, e As EventArgs) Handles ApriMagazzino.Click
        If GroupBoxArticoli.Visible = True Then
            AbilitaDisabilitaGroupBoxArticoli("Disabilita")
            Righe.Focus()
        Else
            If Righe.CurrentCell IsNot Nothing Then RigaInserimentoArticolo = Righe.CurrentCell.RowIndex Else RigaInserimentoArticolo = Righe.RowCount - 1
            AggiornaGrigliaArticoli()
            CercaInGriglia()
            AbilitaDisabilitaGroupBoxArticoli("Abilita")
            GrigliaArticoli.Focus()
        End If
        CliccatoF4 = False
    End Sub

    ''' <summary>
    ''' Appends the current article at the end of the document, asking first when it is already
    ''' there; the list stays open.
    ''' </summary>
    Private Sub AggiungiArticolo_Click(sender As Object, e As EventArgs) Handles AggiungiArticolo.Click
        On Error Resume Next
        If GrigliaArticoli.RowCount = 0 Then Exit Sub
        If TrovatoArticoloGiaInDocumento(CodiceArticolo.Text, Righe.RowCount - 1) Then
            If MsgBox("Attenzione, l'articolo è già presente nel documento, inserirlo ugualmente?", vbYesNo + vbQuestion) = vbNo Then Exit Sub
        End If
        Righe.Rows.Add(1)
        InserisciArticoloInRiga(CodiceArticolo.Text, Righe.RowCount - 2, TrovaDatiArticolo(CodiceArticolo.Text, "Tipologia"))
        Righe.ClearSelection()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Writes the current article into the document row RigaAttuale (the last row the user was
    ''' on) after a confirmation showing that row highlighted; the list stays open.
    ''' </summary>
    Private Sub InserisciArticolo_Click(sender As Object, e As EventArgs) Handles InserisciArticolo.Click
        Dim RigaPiena As Boolean

        If GrigliaArticoli.RowCount = 0 Then Exit Sub
        If TrovatoArticoloGiaInDocumento(CodiceArticolo.Text, RigaAttuale) Then
            If MsgBox("Attenzione, l'articolo è già presente nel documento, inserirlo ugualmente?", vbYesNo + vbQuestion) = vbNo Then Exit Sub
        End If
        If RigaAttuale < 0 Then RigaAttuale = 0
        ' On the last row a new one is added first; RigaPiena takes it away again on No.
        If Righe.RowCount - 1 = RigaAttuale Then
            Righe.Rows.Add(1)
            Righe.ClearSelection()
            RigaPiena = True
        End If
        Righe.Rows(RigaAttuale).Selected = True
        If MsgBox("Inserire l'articolo selezionato nella posizione evidenziata?", vbYesNo + vbQuestion) = vbNo Then
            If RigaPiena Then Righe.Rows.RemoveAt(Righe.RowCount - 2)
            Righe.ClearSelection()
            Exit Sub
        End If
        InserisciArticoloInRiga(CodiceArticolo.Text, RigaAttuale, TrovaDatiArticolo(CodiceArticolo.Text, "Tipologia"))
        Righe.ClearSelection()
    End Sub

    Private Sub QtaInserimentoArticoloInGriglia_GotFocus(sender As Object, e As EventArgs) Handles QtaInserimentoArticoloInGriglia.GotFocus
        QtaInserimentoArticoloInGriglia.SelectAll()
    End Sub

    Private Sub QtaInserimentoArticoloInGriglia_KeyPress(sender As Object, e As KeyPressEventArgs) Handles QtaInserimentoArticoloInGriglia.KeyPress
        ' The full stop types the comma; Enter is kept out of the box.
        If Asc(e.KeyChar) = 46 Then e.KeyChar = ","
        If Asc(e.KeyChar) = 13 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' A zero, negative or unreadable quantity becomes 1; the value is kept for the next opening.
    ''' </summary>
    Private Sub QtaInserimentoArticoloInGriglia_LostFocus(sender As Object, e As EventArgs) Handles QtaInserimentoArticoloInGriglia.LostFocus
        QtaInserimentoArticoloInGriglia.Text = FormatNumber(ConvertiInNumero(QtaInserimentoArticoloInGriglia.Text), DecimaliQtaDocumento)
        If ConvertiInNumero(QtaInserimentoArticoloInGriglia.Text) <= 0 Then
            QtaInserimentoArticoloInGriglia.Text = FormatNumber(1, DecimaliQtaDocumento)
        End If
        ScriviVarDouble("F_Documenti_QtaInserimentoArticoloInGriglia", ConvertiInNumero(QtaInserimentoArticoloInGriglia.Text))
    End Sub

#End Region

End Class
