' Handles part of an item record form: moving stock between warehouses, editing the item's lots,
' counting attachments, creating a barcode and managing hint labels on the price boxes. A stock
' move is not written here; its values are copied into a fresh stock-movement form, whose save
' handler is called with its confirmation suppressed by a global flag, and then the item is
' reloaded. Lot edits run MySqlCommand statements on ConnessioneDB against TabellaLotti. After a
' save, the grid is rebuilt and DataSetGenericoDiAppoggio is reloaded so the duplicate check sees
' current lot numbers. The lot handlers share IndiceSelezione, the index of the lot loaded for
' editing, and the NoGrigliaClick flag.
Imports MySql.Data.MySqlClient

Partial Public Class F_SchedaArticolo
    Inherits Form

#Region "Procedure relative al Tab Spostamento Articolo"

    ''' <summary>
    ''' Checks run in order: different warehouses, a valid date, a quantity above zero, then user
    ''' confirmation. Each failed check focuses the field to fix and stops before anything is
    ''' written.
    ''' </summary>
    Private Sub SpostaArticolo_Click(sender As Object, e As EventArgs) Handles SpostaArticolo.Click

        ' Codes are compared as text, so two empty codes also count as equal and the move is
        ' refused.
        If CodiceMagazzinoPartenza.Text = CodiceMagazzinoArrivo.Text Then
            MsgBox("Attenzione il magazzino di arrivo non può corrispondere con quello di partenza!", vbCritical)
            MagazzinoArrivo.Focus()
            Exit Sub
        End If

        If Not IsDateCris(DataSpostamento.Text) Then
            MsgBox("Attenzione, la data di riferimento dello spostamento non è corretta!", vbCritical)
            DataSpostamento.Focus()
            Exit Sub
        End If

        If ConvertiInNumero(QtaDaSpostare.Text) <= 0 Then
            MsgBox("Attenzione valore non ammesso!", vbCritical)
            QtaDaSpostare.Focus()
            Exit Sub
        End If

        If MsgBox("Spostare " & UM.Text & " " & QtaDaSpostare.Text & " dell'articolo visualizzato dal magazzino: " & MagazzinoPartenza.Text & " al magazzino: " & MagazzinoArrivo.Text & "?", vbQuestion + vbYesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor

        ' Closing the form first and showing it again gives an empty form, so the single row added
        ' below is Rows(0). Any error from the close is ignored.
        On Error Resume Next
        F_SpostamentoArticoli.Close()
        On Error GoTo 0
        ' The form is minimised so it stays out of view while it is filled and saved. DoEvents
        ' lets it process pending messages before its controls are written.
        F_SpostamentoArticoli.WindowState = FormWindowState.Minimized
        F_SpostamentoArticoli.Show()
        Application.DoEvents()

        F_SpostamentoArticoli.DataRiferimentoSpostamentoArticoli.Text = DataSpostamento.Text
        F_SpostamentoArticoli.CodiceMagazzinoPartenza.Text = CodiceMagazzinoPartenza.Text
        F_SpostamentoArticoli.CodiceMagazzinoArrivo.Text = CodiceMagazzinoArrivo.Text
        ' Cell order is code, description, unit, quantity, source warehouse, destination
        ' warehouse. Each warehouse cell is written as "code - name".
        F_SpostamentoArticoli.GrigliaSpostamento.Rows.Add()
        F_SpostamentoArticoli.GrigliaSpostamento.Rows(0).Cells(0).Value = Codice.Text
        F_SpostamentoArticoli.GrigliaSpostamento.Rows(0).Cells(1).Value = Descrizione.Text
        F_SpostamentoArticoli.GrigliaSpostamento.Rows(0).Cells(2).Value = UM.Text
        ' The quantity is formatted with g_DecimaliQta decimal places, the same rounding used for
        ' quantities elsewhere.
        F_SpostamentoArticoli.GrigliaSpostamento.Rows(0).Cells(3).Value = FormatNumber(ConvertiInNumero(QtaDaSpostare.Text), g_DecimaliQta)
        F_SpostamentoArticoli.GrigliaSpostamento.Rows(0).Cells(4).Value = CodiceMagazzinoPartenza.Text & " - " & MagazzinoPartenza.Text
        F_SpostamentoArticoli.GrigliaSpostamento.Rows(0).Cells(5).Value = CodiceMagazzinoArrivo.Text & " - " & MagazzinoArrivo.Text

        ' The flag is raised only for the duration of the save call, so the movement form skips
        ' its own confirmation prompt this one time.
        g_NonvisualizzareMsgBoxConfermaRegistrazioneSpostamentoArticoli = True

        ' The save button's handler is called directly with placeholder arguments, so the move
        ' goes through that form's own registration logic.
        F_SpostamentoArticoli.SalvaSpostamentoArticoli_Click("", AcceptButton)

        g_NonvisualizzareMsgBoxConfermaRegistrazioneSpostamentoArticoli = False

        F_SpostamentoArticoli.Close()
        Application.DoEvents()

        ' The item is reloaded by index so its balances include the move.
        ' g_AggiornaF_MagazzinoInActivated is set afterwards and is not reset here.
        CaricaArticolo("Indice")
        g_AggiornaF_MagazzinoInActivated = True

        Me.Cursor = Cursors.Default

        MsgBox("Spostamento eseguito con successo!", vbInformation)

        ' The move panel is hidden only when this path reaches the end.
        GroupBoxSpostamentoArticolo.Visible = False

    End Sub


#End Region

#Region "Lotti Magazzino"

    ''' <summary>
    ''' Rebuilds the lot grid from scratch. It unbinds the grid, drops all columns, defines seven
    ''' columns bound by DataPropertyName, and binds them to the current item's lots, newest index
    ''' first. AutoGenerateColumns is False, so only these seven columns appear.
    ''' </summary>
    Public Sub AggiornaGrigliaLotti()
        GrigliaLotti.Visible = False
        GrigliaLotti.DataSource = Nothing
        GrigliaLotti.RowCount = 1
        GrigliaLotti.CurrentCell = Nothing
        GrigliaLotti.ColumnCount = 0
        GrigliaLotti.Refresh()
        GrigliaLotti.AutoGenerateColumns = False

        Dim size As Integer
        ' With no item loaded, Val of the empty index is 0, so the query asks for lots of article
        ' 0.
        Dim Comando As String = "Select * From TabellaLotti WHERE IndiceArticoloAssociato = " & Val(Indice.Text) & " ORDER BY Indice DESC "

        Try

            Dim ds As New DataSet
            Dim da As New MySqlDataAdapter(Comando, ConnessioneDB)
            da.Fill(ds, "TabellaLotti")

            Dim colonna_Indice As New DataGridViewTextBoxColumn
            With colonna_Indice
                .DataPropertyName = "Indice"
                .HeaderText = "Indice"
                .Name = "Indice"
            End With
            ' size sets the widths to follow the entry boxes. With size = 1, the lot column is
            ' exactly as wide as NumeroLotto and the expiry column is one pixel wider than
            ' ScadenzaLotto.
            size = 1
            Dim colonna_IndiceArticoloAssociato As New DataGridViewTextBoxColumn
            With colonna_IndiceArticoloAssociato
                .DataPropertyName = "IndiceArticoloAssociato"
                .HeaderText = "IndiceArticoloAssociato"
                .Name = "IndiceArticoloAssociato"
            End With

            Dim colonna_CodiceArticoloAssociato As New DataGridViewTextBoxColumn
            With colonna_CodiceArticoloAssociato
                .DataPropertyName = "CodiceArticoloAssociato"
                .HeaderText = "CodiceArticoloAssociato"
                .Name = "CodiceArticoloAssociato"
            End With

            Dim colonna_NumeroLotto As New DataGridViewTextBoxColumn
            With colonna_NumeroLotto
                .DataPropertyName = "NumeroLotto"
                .HeaderText = "N° Lotto"
                .Name = "NumeroLotto"
                .DefaultCellStyle.BackColor = Color.WhiteSmoke
                .Width = NumeroLotto.Width + size - 1
            End With

            Dim colonna_Scadenza As New DataGridViewTextBoxColumn
            With colonna_Scadenza
                .DataPropertyName = "ScadenzaLotto"
                .HeaderText = "Scadenza"
                .Name = "ScadenzaLotto"
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Width = ScadenzaLotto.Width + size
            End With

            ' The Attivo checkbox column has a fixed width of 21 pixels and a blank header.
            Dim colonna_Attivo As New DataGridViewCheckBoxColumn
            With colonna_Attivo
                .DataPropertyName = "Attivo"
                .HeaderText = " "
                .Name = "Attivo"
                .DefaultCellStyle.BackColor = Color.LightYellow
                .Width = 21
            End With

            ' This column is unbound and shows PulsantePerImmagine's image in every row. Clicking
            ' it deletes the lot (see GrigliaLotti_Click). Fill mode gives it the remaining width.
            Dim Colonna_Immagine As New DataGridViewImageColumn
            With Colonna_Immagine
                .Image = PulsantePerImmagine.Image
                .DataPropertyName = ""
                .HeaderText = ""
                .Name = ""
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With

            ' The insert positions fix the indexes used by the other handlers: 0 is the lot index,
            ' 3 the lot number, 4 the expiry, 5 the active flag and 6 the delete image.
            GrigliaLotti.Columns.Insert(0, colonna_Indice)
            GrigliaLotti.Columns.Insert(1, colonna_IndiceArticoloAssociato)
            GrigliaLotti.Columns.Insert(2, colonna_CodiceArticoloAssociato)
            GrigliaLotti.Columns.Insert(3, colonna_NumeroLotto)
            GrigliaLotti.Columns.Insert(4, colonna_Scadenza)
            GrigliaLotti.Columns.Insert(5, colonna_Attivo)
            GrigliaLotti.Columns.Insert(6, Colonna_Immagine)

            GrigliaLotti.DataSource = ds.Tables("TabellaLotti").DefaultView

        Catch myError As Exception

            ' The error is only shown; execution continues with the column formatting below.
            MessageBox.Show(myError.Message)

        Finally

        End Try

        ' The two index columns and the item code are hidden. GrigliaLotti_Click still reads the
        ' lot index from cell 0.
        GrigliaLotti.Columns(0).Visible() = False
        GrigliaLotti.Columns(1).Visible() = False
        GrigliaLotti.Columns(2).Visible() = False

        ' Sorting is turned off for every column. A header click clears the lot fields instead
        ' (see GrigliaLotti_ColumnHeaderMouseClick).
        For a = 0 To GrigliaLotti.ColumnCount - 1
            GrigliaLotti.Columns(a).SortMode = DataGridViewColumnSortMode.NotSortable
        Next


        Dim colore As Color

        ' The image column's width depends on the row count. For example, two rows give 55 pixels
        ' and five rows give 38.
        If GrigliaLotti.RowCount <= 3 Then
            GrigliaLotti.Columns(6).Width = 55
        Else
            GrigliaLotti.Columns(6).Width = 38
        End If

        GrigliaLotti.Visible = True
        GrigliaLotti.ClearSelection()

    End Sub

    ''' <summary>
    ''' Enter (character 13) moves to the expiry box and Escape (27) calls PulisciCampi. Enter is
    ''' marked handled because Keys.Enter is also 13, so the TextBox does not process it further.
    ''' </summary>
    Private Sub NumeroLotto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles NumeroLotto.KeyPress
        Dim tasto As Short
        tasto = Asc(e.KeyChar)
        If tasto = 13 Then
            ScadenzaLotto.Focus()
        End If
        If tasto = 27 Then
            PulisciCampi()
        End If

        Dim KeyCode As Integer = Convert.ToInt32(e.KeyChar)
        e.Handled = (KeyCode = Keys.Enter)
    End Sub

    Private Sub ScadenzaLotto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ScadenzaLotto.KeyPress
        Dim tasto As Short
        tasto = Asc(e.KeyChar)
        If tasto = 13 Then
            ' The date is normalised before the insert, because the save only writes an expiry
            ' that passes IsDateCris.
            ScadenzaLotto.Text = ConvertiInDataSenzaMsgbox(ScadenzaLotto.Text)
            ' Passes placeholder sender and event values, so pressing Enter saves exactly as the
            ' insert button would.
            InserisciLotto_Click("", AcceptButton)
        End If
        If tasto = 27 Then
            PulisciCampi()
        End If

        Dim KeyCode As Integer = Convert.ToInt32(e.KeyChar)
        e.Handled = (KeyCode = Keys.Enter)
    End Sub

    ''' <summary>
    ''' The calendar dialog opens with the current text through g_DataSelezionata. The box changes
    ''' only when a non-empty date comes back. Errors during the dialog are ignored.
    ''' </summary>
    Private Sub ScadenzaLotto_DoubleClick(sender As Object, e As EventArgs) Handles ScadenzaLotto.DoubleClick
        On Error Resume Next
        g_DataSelezionata = ScadenzaLotto.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then
            ScadenzaLotto.Text = g_DataSelezionata
        End If
        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Leaving the box normalises the date. Text that still is not a date is cleared, so the save
    ''' writes Null as the expiry.
    ''' </summary>
    Private Sub ScadenzaLotto_LostFocus(sender As Object, e As EventArgs) Handles ScadenzaLotto.LostFocus
        ScadenzaLotto.Text = ConvertiInDataSenzaMsgbox(ScadenzaLotto.Text)
        If Not IsDateCris(ScadenzaLotto.Text) Then
            ScadenzaLotto.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Looks in the in-memory TabellaLotti for rows with this lot number. The filter is on lot
    ''' number only, so rows of any item match. Only the first match is checked: it counts as a
    ''' duplicate when its Indice differs from the one passed. For example, editing lot 5 to a
    ''' number held by lot 8 returns True, while saving lot 5 unchanged returns False. A new lot
    ''' passes 0, so any match is a duplicate.
    ''' </summary>
    Public Function EsistenzaLotto(Indice As Integer, Lotto As String) As Boolean
        Dim Trovato As Boolean = False

        Dim Righe() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaLotti").Select("NumeroLotto = '" & ConvertiInStringa(Lotto) & "'")
        If Righe.Count > 0 Then
            For Each DRR As DataRow In Righe
                If DRR.Item("Indice") <> Indice Then
                    Trovato = True
                    MsgBox("Attenzione, lotto già esistente, impossibile inserire!", MsgBoxStyle.Critical)
                End If
                Exit For
            Next
        End If

        Return Trovato

    End Function

    Private Sub InserisciLotto_Click(sender As Object, e As EventArgs) Handles InserisciLotto.Click
        Dim CMD As New MySqlCommand
        Dim RecordSet As MySqlDataReader

        If NumeroLotto.Text = "" Then
            MsgBox("Attenzione, inserire il numero di lotto!", MsgBoxStyle.Critical)
            NumeroLotto.Focus()
            Exit Sub
        End If

        ' Only the trimmed lot number is checked, so leading or trailing spaces do not escape the
        ' duplicate test.
        If EsistenzaLotto(Val(IndiceSelezione.Text), Trim(NumeroLotto.Text)) Then
            Exit Sub
        End If

        ' An existing row for IndiceSelezione means an UPDATE; otherwise an INSERT. An empty
        ' selection gives index 0.
        g_Comando = "Select Indice FROM TabellaLotti where indice = " & Val(IndiceSelezione.Text) & " "

        CMD.CommandText = g_Comando
        CMD.Connection = ConnessioneDB
        RecordSet = CMD.ExecuteReader

        ' The reader is closed on both branches before the write command runs, because a
        ' MySqlConnection allows only one open reader at a time.
        If RecordSet.HasRows Then
            If MsgBox("Attenzione modificare il lotto selezionato?", vbYesNo + vbQuestion) = vbNo Then
                RecordSet.Close()
                Exit Sub
            End If

            g_Comando = "UPDATE TabellaLotti SET "
            g_Comando = g_Comando & "IndiceArticoloAssociato = " & Val(Indice.Text) & ", "
            g_Comando = g_Comando & "CodiceArticoloAssociato = @CodiceArticoloAssociato, "
            g_Comando = g_Comando & "NumeroLotto = @NumeroLotto, "
            ' The expiry placeholder is used only for a valid date, otherwise Null is written. The
            ' parameter is added under the same test below, so placeholder and parameter stay in
            ' step.
            If IsDateCris(ScadenzaLotto.Text) Then
                g_Comando = g_Comando & "ScadenzaLotto = @ScadenzaLotto, "
            Else
                g_Comando = g_Comando & "ScadenzaLotto = Null, "
            End If
            ' GetHashCode on the CheckState enum gives its integer value: Unchecked 0, Checked 1,
            ' Indeterminate 2.
            g_Comando = g_Comando & "Attivo = " & LottoAttivo.CheckState.GetHashCode & " "
            g_Comando = g_Comando & "WHERE Indice = " & Val(IndiceSelezione.Text) & " "
        Else
            g_Comando = "INSERT INTO TabellaLotti (IndiceArticoloAssociato, CodiceArticoloAssociato, NumeroLotto, ScadenzaLotto, Attivo) "
            g_Comando = g_Comando & " "
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "" & Val(Indice.Text) & ", "
            g_Comando = g_Comando & "@CodiceArticoloAssociato, "
            g_Comando = g_Comando & "@NumeroLotto, "
            If IsDateCris(ScadenzaLotto.Text) Then
                g_Comando = g_Comando & "@ScadenzaLotto, "
            Else
                g_Comando = g_Comando & "Null, "
            End If
            g_Comando = g_Comando & "" & LottoAttivo.CheckState.GetHashCode & " "
            g_Comando = g_Comando & ")"
        End If
        RecordSet.Close()
        CMD.CommandText = g_Comando
        CMD.Connection = ConnessioneDB
        ' Parameters are cleared because the same command object earlier ran the existence query.
        CMD.Parameters.Clear()
        CMD.Parameters.AddWithValue("@CodiceArticoloAssociato", Trim(Codice.Text))
        CMD.Parameters.AddWithValue("@NumeroLotto", Trim(NumeroLotto.Text))
        If IsDateCris(ScadenzaLotto.Text) Then
            ' DateValue parses the box text, and ConvertiInDataPerDBMySQL prepares the value
            ' handed to MySQL.
            CMD.Parameters.AddWithValue("@ScadenzaLotto", ConvertiInDataPerDBMySQL(DateValue(ScadenzaLotto.Text)))
        End If
        CMD.ExecuteNonQuery()
        CMD.Dispose()
        ' After the write, the grid is rebuilt, the fields are cleared for the next lot, and the
        ' support dataset is reloaded. This keeps EsistenzaLotto checking against the saved
        ' numbers.
        AggiornaGrigliaLotti()
        PulisciCampiLotti()
        NumeroLotto.Focus()
        CaricaDatasetGenericoDiAppoggio("TabellaLotti")

    End Sub

    ''' <summary>
    ''' Resets the edit fields to a new-lot state: an empty IndiceSelezione makes the next save an
    ''' INSERT, and Attivo defaults to checked. Errors are ignored.
    ''' </summary>
    Public Sub PulisciCampiLotti()
        On Error Resume Next
        IndiceSelezione.Text = ""
        NumeroLotto.Text = ""
        ScadenzaLotto.Text = ""
        LottoAttivo.Checked = True

        GrigliaLotti.ClearSelection()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Loads the clicked row into the edit fields using the fixed column indexes. Any runtime
    ''' error, such as a missing current row, is skipped under On Error Resume Next.
    ''' </summary>
    Private Sub GrigliaLotti_Click(sender As Object, e As EventArgs) Handles GrigliaLotti.Click
        On Error Resume Next
        ' NoGrigliaClick is True right after a delete from the image column. Until the next
        ' MouseDown, clicks only clear the selection.
        If NoGrigliaClick Then
            GrigliaLotti.ClearSelection()
            Exit Sub
        End If
        IndiceSelezione.Text = GrigliaLotti.Rows(GrigliaLotti.CurrentRow.Index).Cells(0).FormattedValue
        NumeroLotto.Text = GrigliaLotti.Rows(GrigliaLotti.CurrentRow.Index).Cells(3).FormattedValue
        ScadenzaLotto.Text = GrigliaLotti.Rows(GrigliaLotti.CurrentRow.Index).Cells(4).FormattedValue
        LottoAttivo.Checked = GrigliaLotti.Rows(GrigliaLotti.CurrentRow.Index).Cells(5).Value
        NoGrigliaClick = False

        Dim PuntoTemp As Point
        PuntoTemp = GrigliaLotti.CurrentCellAddress
        ' X of CurrentCellAddress is the column index; 6 is the delete image column.
        If PuntoTemp.X = 6 Then
            CancellaLotto()
            NoGrigliaClick = True
        End If
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Needs a selected lot, because Val of an empty IndiceSelezione is 0. Answering No clears the
    ''' fields. On Yes, the row is deleted by index, then the grid is rebuilt and the fields are
    ''' cleared.
    ''' </summary>
    Public Sub CancellaLotto()
        Dim CMD As New MySqlCommand

        If Val(IndiceSelezione.Text) = 0 Then
            MsgBox("Attenzione selezionare il lotto da cancellare!", vbCritical)
            Exit Sub
        End If

        If MsgBox("Attenzione cancellare il lotto selezionato?", vbYesNo + vbQuestion) = vbNo Then
            PulisciCampiLotti()
            Exit Sub
        End If

        g_Comando = "DELETE from TabellaLotti where indice = " & Val(IndiceSelezione.Text)
        CMD.CommandText = g_Comando
        CMD.Connection = ConnessioneDB
        CMD.ExecuteNonQuery()

        CMD.Dispose()
        AggiornaGrigliaLotti()
        PulisciCampiLotti()

    End Sub

    Private Sub GrigliaLotti_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles GrigliaLotti.CellMouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The hand cursor appears only over the delete image column. Leaving any cell restores the
    ''' default cursor.
    ''' </summary>
    Private Sub GrigliaLotti_CellMouseMove(sender As Object, e As DataGridViewCellMouseEventArgs) Handles GrigliaLotti.CellMouseMove
        If e.ColumnIndex = 6 Then
            Me.Cursor = Cursors.Hand
        Else
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' MouseDown comes before Click, so clearing the flag here lets a real click load a row again
    ''' after a delete.
    ''' </summary>
    Private Sub GrigliaLotti_MouseDown(sender As Object, e As MouseEventArgs) Handles GrigliaLotti.MouseDown
        NoGrigliaClick = False
    End Sub

    Private Sub GrigliaLotti_KeyPress(sender As Object, e As KeyPressEventArgs) Handles GrigliaLotti.KeyPress
        Dim tasto As Short
        tasto = Asc(e.KeyChar)
        If tasto = 27 Then
            PulisciCampiLotti()
        End If
    End Sub

    ''' <summary>
    ''' Enter is swallowed so the grid does not move to the next row. Delete removes the lot loaded
    ''' by the last click, taken from IndiceSelezione.
    ''' </summary>
    Private Sub GrigliaLotti_KeyDown(sender As Object, e As KeyEventArgs) Handles GrigliaLotti.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If
        If e.KeyCode = Keys.Delete Then
            CancellaLotto()
        End If
    End Sub

    ''' <summary>
    ''' A header click clears the edit fields and the selection.
    ''' </summary>
    Private Sub GrigliaLotti_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles GrigliaLotti.ColumnHeaderMouseClick
        PulisciCampiLotti()
    End Sub

#End Region

#Region "UltimoPrezzoAcq"

    ''' <summary>
    ''' Changing either option reruns CaricaUltimoPrezzo, so the last-price display follows the
    ''' chosen option.
    ''' </summary>
    Private Sub UltimoPrezzoImponibile_CheckedChanged(sender As Object, e As EventArgs) Handles UltimoPrezzoImponibile.CheckedChanged
        CaricaUltimoPrezzo()
    End Sub

    Private Sub UltimoPrezzoIvaInclusa_CheckedChanged(sender As Object, e As EventArgs) Handles UltimoPrezzoIvaInclusa.CheckedChanged
        CaricaUltimoPrezzo()
    End Sub

#End Region

#Region "Immagini"

    ''' <summary>
    ''' Draws img scaled into a new x by y bitmap and saves it to pathFinale, always in JPEG format
    ''' whatever the extension. It draws one pixel wider and taller than the bitmap, so the edges
    ''' are fully covered. For example, x = 100 and y = 80 draws at 101×81 on a 100×80 bitmap.
    ''' </summary>
    Public Shared Sub RidimensionaECopiaInCartella(x As Integer, y As Integer, img As Image, pathFinale As String)
        Dim bmpResizedInMemory As New Bitmap(x, y) ' creo in memoria un bitmap attuando il resize
        Dim gResized As Graphics = Graphics.FromImage(bmpResizedInMemory) 'creo grafica
        gResized.DrawImage(img, 0, 0, bmpResizedInMemory.Width + 1, bmpResizedInMemory.Height + 1) 'attuo resize
        bmpResizedInMemory.Save(pathFinale, System.Drawing.Imaging.ImageFormat.Jpeg) 'salvo bmp con estensione richiesta
    End Sub

    ''' <summary>
    ''' Only a mouse release on this box marks the record as changed.
    ''' </summary>
    Private Sub EscludiDaStampaListino_MouseUp(sender As Object, e As MouseEventArgs) Handles EscludiDaStampaListino.MouseUp
        Modificato = True
    End Sub

#End Region

#Region "Gestione Allegati"

    ''' <summary>
    ''' Starts from the no-attachment text and image, then switches to the count. For example, 3
    ''' attachments show "Allegati (3)" with ImmagineAllegati's image.
    ''' </summary>
    Public Sub AggiornaLabelAllegati()
        Dim SommaAllegati As Integer = 0

        Allegati.Text = "Allegati ..."
        Allegati.Image = ImmagineAllegati1.Image

        SommaAllegati = ContaNumeroAllegati(Val(Indice.Text))
        If SommaAllegati > 0 Then
            Allegati.Text = "Allegati (" & SommaAllegati & ")"
            Allegati.Image = ImmagineAllegati.Image
        Else
            Allegati.Text = "Allegati ..."
            Allegati.Image = ImmagineAllegati1.Image
        End If

    End Sub

    ''' <summary>
    ''' Counts rows in TabellaAllegati of type 'Articoli' for the item's index, using the separate
    ''' ConnessioneDB_FILE connection. count(*) without GROUP BY returns one row, and the DBNull and
    ''' no-row branches fall back to 0.
    ''' </summary>
    Public Function ContaNumeroAllegati(IndiceDocumentoTMP As Long) As Integer
        Dim CMD_TabellaNomeFile As New MySqlCommand
        Dim Recordset As MySqlDataReader
        Dim Comando As String
        Dim SommaFile As Integer

        Comando = " select count(*) as SommaFile from TabellaAllegati where IndiceAssociato = " & Val(Indice.Text) & " and Tipo = 'Articoli'"

        CMD_TabellaNomeFile.CommandText = Comando
        CMD_TabellaNomeFile.Connection = ConnessioneDB_FILE
        Recordset = CMD_TabellaNomeFile.ExecuteReader

        If Recordset.HasRows Then
            Recordset.Read()
            If Not IsDBNull(Recordset("SommaFile")) Then
                SommaFile = Recordset("SommaFile")
            Else
                SommaFile = 0
            End If
        Else
            SommaFile = 0
        End If

        Recordset.Close()

        Return SommaFile

    End Function

    ''' <summary>
    ''' Returns early for one licence type. Otherwise it sets the caller marker to "Articoli" before
    ''' opening the attachments dialog, and refreshes the label count after the dialog closes.
    ''' </summary>
    Private Sub AllegatiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Allegati.Click
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", vbExclamation)
            Exit Sub
        End If
        g_ChiChiamaFinestraAllegati = "Articoli"
        F_Allegati.ShowDialog()

        AggiornaLabelAllegati()

    End Sub

#End Region

#Region "Aggiornamento dei suoi saldi calcolati dal DB"

    ''' <summary>
    ''' Disposing first means ShowDialog opens a fresh instance. After it closes, the warehouse grid
    ''' and the item balances are recomputed with the new stock.
    ''' </summary>
    Private Sub ModificaQuantitaManualmente_Click(sender As Object, e As EventArgs) Handles ModificaQuantitaManualmente.Click
        F_ImpostaGiacenzaArticolo.Dispose()
        F_ImpostaGiacenzaArticolo.ShowDialog()
        AggiornaGrigliaMagazzini()
        CalcolaSaldiArticolo()
    End Sub

#End Region

#Region "Gestione Codice A Barre"

    Private Sub NonMovimentaMagazzino_CheckedChanged(sender As Object, e As EventArgs) Handles NonMovimentaMagazzino.CheckedChanged

    End Sub

    ''' <summary>
    ''' The confirmation defaults to No. The fixed part is trimmed and cut to 7 characters, so
    ''' "123456789" becomes "1234567"; cancelling the InputBox gives an empty fixed part. The
    ''' generated code is then stored through the barcode insert button's handler, and the record is
    ''' marked changed.
    ''' </summary>
    Private Sub GeneraBarCode_Click(sender As Object, e As EventArgs) Handles GeneraBarCode.Click

        If MsgBox("Associare all'articolo un codice a barre EAN 13?", vbQuestion + vbYesNo + vbDefaultButton2) = vbNo Then
            Exit Sub
        End If

        CodiceABarre.Text = ""
        Dim ParteFissaDelCodiceTMP As String
        ParteFissaDelCodiceTMP = Trim(InputBox("Parte fissa barcode (max 7)", "Parte Fissa"))
        If ParteFissaDelCodiceTMP.Length > 7 Then
            ParteFissaDelCodiceTMP = Mid(ParteFissaDelCodiceTMP, 1, 7)
        End If
        CodiceABarre.Text = CreaBarcodeEAN13Random(ParteFissaDelCodiceTMP)

        InserisciCodiceABarre_Click("", AcceptButton)
        Modificato = True
    End Sub

#End Region

#Region "Gestione Prezzo d'acquisto"

    ''' <summary>
    ''' The label sits over the empty price box as a hint. Clicking it hides the label and moves
    ''' focus into the box.
    ''' </summary>
    Private Sub LabelListinoAcquistoImponibile_Click(sender As Object, e As EventArgs) Handles LabelListinoAcquistoImponibile.Click
        LabelListinoAcquistoImponibile.Visible = False
        PrezzoAcquisto.Focus()
    End Sub

    ''' <summary>
    ''' Focus hides the hint. Existing text is selected so typing replaces it.
    ''' </summary>
    Private Sub PrezzoAcquisto_GotFocus(sender As Object, e As EventArgs) Handles PrezzoAcquisto.GotFocus
        LabelListinoAcquistoImponibile.Visible = False
        If PrezzoAcquisto.Text <> "" Then
            PrezzoAcquisto.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' The hint comes back only when the box is left empty.
    ''' </summary>
    Private Sub PrezzoAcquisto_LostFocus(sender As Object, e As EventArgs) Handles PrezzoAcquisto.LostFocus
        If PrezzoAcquisto.Text = "" Then
            LabelListinoAcquistoImponibile.Visible = True
        Else
            LabelListinoAcquistoImponibile.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The hint shows only when the box is empty and not focused. Every text change marks the
    ''' record as changed, including changes made by code.
    ''' </summary>
    Private Sub PrezzoAcquisto_TextChanged(sender As Object, e As EventArgs) Handles PrezzoAcquisto.TextChanged
        If PrezzoAcquisto.Text = "" And PrezzoAcquisto.Focused = False Then
            LabelListinoAcquistoImponibile.Visible = True
        Else
            LabelListinoAcquistoImponibile.Visible = False
        End If

        Modificato = True

    End Sub

#End Region

#Region "Gestione Prezzo Vendita 1"

    ''' <summary>
    ''' Same hint-label pattern as the purchase price: clicking the label hides it and moves focus
    ''' into PrezzoVendita1.
    ''' </summary>
    Private Sub LabelListinoVendita1Imponibile_Click(sender As Object, e As EventArgs) Handles LabelListinoVendita1Imponibile.Click
        LabelListinoVendita1Imponibile.Visible = False
        PrezzoVendita1.Focus()
    End Sub

    ''' <summary>
    ''' Focus hides the hint and selects any existing price so it can be overtyped.
    ''' </summary>
    Private Sub PrezzoVendita1_GotFocus(sender As Object, e As EventArgs) Handles PrezzoVendita1.GotFocus
        LabelListinoVendita1Imponibile.Visible = False
        If PrezzoVendita1.Text <> "" Then
            PrezzoVendita1.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' The hint returns when PrezzoVendita1 is left empty; any text keeps it hidden.
    ''' </summary>
    Private Sub PrezzoVendita1_LostFocus(sender As Object, e As EventArgs) Handles PrezzoVendita1.LostFocus
        If PrezzoVendita1.Text = "" Then
            LabelListinoVendita1Imponibile.Visible = True
        Else
            LabelListinoVendita1Imponibile.Visible = False
        End If
    End Sub

#End Region

End Class
