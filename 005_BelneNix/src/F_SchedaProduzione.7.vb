' Handles the production card's component grid, lot fields, warehouse selectors, attachments
' button and price realignment, reading and writing rows of TabellaAssociataSchedaProduzione keyed
' by the card's Indice.Text. Dialog forms swap data with this form through global variables that
' are set before ShowDialog and read afterwards: lot and expiry, calendar date, report name and
' attachment caller. The bill-of-materials grid filled by
' AggiornaGrigliaDistintaBaseArticoloDaProdurre serves as a lookup table. The two
' Trova...InGrigliaDistintaBase functions read its cells by position, so it must be loaded before
' RiallineaPrezzi writes prices. After each database change the component grid is reloaded through
' AggiornaGrigliaComponenti.
Imports MySql.Data.MySqlClient
Partial Public Class F_SchedaProduzione
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Acts on the column of the clicked cell. Column 14 picks and stores a lot for the component
    ''' row, column 15 clears it, and any other column only clears the selection. Rows are
    ''' identified in the database by the card's Indice.Text together with the row's Indice in cell
    ''' 0. Cell 3 holds the component's article code.
    ''' </summary>
    Private Sub GrigliaComponenti_Click(sender As Object, e As EventArgs) Handles GrigliaComponenti.Click

        Dim CmdTMP As New MySqlCommand

        ' Selection is cleared here, on mouse down and up, and at the end, so the grid never shows
        ' a highlighted row; the current cell still tells which column was clicked.
        GrigliaComponenti.ClearSelection()

        Dim NumeroLottoTMP As String
        Dim ScadenzaLottoTMP As String = ""
        Dim Lotto As String 'serve per testare il numero lotto

        'qui CLICK SU COLONNA NumeroLotto 
        If (GrigliaComponenti.CurrentCellAddress.X = 14) Then
            NumeroLottoTMP = ""
            ' Only articles that ArticoloConLotti accepts open the lot picker; for the others the
            ' user gets a warning and nothing is written.
            If ArticoloConLotti(Trim(ConvertiInStringa(GrigliaComponenti.Rows(GrigliaComponenti.CurrentRow.Index).Cells(3).FormattedValue))) = True Then
                'qui carica pagina inserimento numero lotto
                g_DataRiferimentoScadenza = DataRiferimento.Text

                ' The reference date reaches the picker through g_DataRiferimentoScadenza.
                ' Disposing the default instance first makes the next reference build a fresh
                ' form, so nothing from an earlier opening carries over before CodiceArticolo is
                ' set and the lot grid reloaded.
                F_InserimentoNumeroLotto.Dispose()
                F_InserimentoNumeroLotto.CodiceArticolo.Text = Trim(ConvertiInStringa(GrigliaComponenti.Rows(GrigliaComponenti.CurrentRow.Index).Cells(3).FormattedValue))
                F_InserimentoNumeroLotto.AggiornaGrigliaLotti()
                F_InserimentoNumeroLotto.ShowDialog()

                ' The picker returns its choice in g_NumeroLottoSelezionato and
                ' g_ScadenzaLottoSelezionato. An empty lot leaves NumeroLottoTMP at "", which is
                ' treated below as a cancelled operation, and an expiry that IsDateCris rejects is
                ' ignored.
                If g_NumeroLottoSelezionato <> "" Then
                    NumeroLottoTMP = g_NumeroLottoSelezionato
                End If

                If IsDateCris(g_ScadenzaLottoSelezionato) Then
                    ScadenzaLottoTMP = g_ScadenzaLottoSelezionato
                End If

            Else
                MsgBox("Attenzione, l'articolo selezionato non ha lotti associati!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            If Trim(NumeroLottoTMP) = "" Then
                MsgBox("Operazione annullata!", MsgBoxStyle.Information)
                Exit Sub
            Else
                ' ControllaNumeroLotto receives the lot, the numeric value of cell 2, the article
                ' code and the reference date. It returns the literal "Valido" on success or a
                ' reason text that is quoted back to the user; any other return stops the write.
                Lotto = ControllaNumeroLotto(Trim(NumeroLottoTMP), Val(GrigliaComponenti.Rows(GrigliaComponenti.CurrentRow.Index).Cells(2).FormattedValue), Trim(ConvertiInStringa(GrigliaComponenti.Rows(GrigliaComponenti.CurrentRow.Index).Cells(3).FormattedValue)), DateValue(DataRiferimento.Text))
                If Lotto <> "Valido" Then
                    MsgBox("Numero lotto non valido in quanto: " + Chr(34) + Lotto + Chr(34), MsgBoxStyle.Exclamation)
                    Exit Sub
                End If

                'scrivo sulla tabella TabellaAssociataSchedaProduzione
                g_Comando = "UPDATE TabellaAssociataSchedaProduzione SET "
                ' The UPDATE is built piece by piece. The trailing comma after NumeroLottoOK is
                ' always followed by a ScadenzaLottoOK clause from one of the two branches, so the
                ' SET list stays well formed. Lot and expiry go in as parameters, and the expiry
                ' is formatted by ConvertiInDataPerDBMySQL.
                g_Comando = g_Comando + "NumeroLottoOK = @NumeroLottoOK, "
                CmdTMP.Parameters.AddWithValue("@NumeroLottoOK", NumeroLottoTMP)

                'qui aggiorno anche la data di scadenza se è stata individuata dal numero lotto
                If IsDateCris(ScadenzaLottoTMP) = True Then
                    g_Comando = g_Comando + "ScadenzaLottoOK = @ScadenzaLottoOK "
                    CmdTMP.Parameters.AddWithValue("@ScadenzaLottoOK", ConvertiInDataPerDBMySQL(DateValue(ScadenzaLottoTMP)))
                Else
                    ' Without a usable expiry the column is set to NULL, which also replaces any
                    ' expiry saved with an earlier lot.
                    g_Comando = g_Comando + "ScadenzaLottoOK = Null "
                End If

                ' Both keys pass through Val, so a non-numeric cell yields 0 and matches only a
                ' row whose index is 0.
                g_Comando = g_Comando & " WHERE IndiceAssociatoSchedaProduzione = " & Val(Indice.Text) & " and Indice = " & Val(GrigliaComponenti.Rows(GrigliaComponenti.CurrentRow.Index).Cells(0).FormattedValue) & " "

                CmdTMP.CommandText = g_Comando
                CmdTMP.Connection = ConnessioneDB
                CmdTMP.ExecuteNonQuery()

                CmdTMP.Dispose()

                'aggiorno la visualizzazione
                AggiornaGrigliaComponenti()
            End If
        End If

        'qui CLICK SU COLONNA "Del"
        If (GrigliaComponenti.CurrentCellAddress.X = 15) Then
            ' Deletion asks for confirmation and shows the code (cell 3) and the text in cell 4.
            ' On Yes the lot is blanked to an empty string and the expiry set to NULL, using the
            ' same two keys as above.
            If MsgBox("Cancellare il lotto associato all'articolo: " & GrigliaComponenti.Rows(GrigliaComponenti.CurrentRow.Index).Cells(3).FormattedValue & " - " & GrigliaComponenti.Rows(GrigliaComponenti.CurrentRow.Index).Cells(4).FormattedValue & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                'qui cancella lotto
                g_Comando = "UPDATE TabellaAssociataSchedaProduzione SET "
                g_Comando = g_Comando + "NumeroLottoOK = '', "
                g_Comando = g_Comando + "ScadenzaLottoOK = Null "
                g_Comando = g_Comando & " WHERE IndiceAssociatoSchedaProduzione = " & Val(Indice.Text) & " and Indice = " & Val(GrigliaComponenti.Rows(GrigliaComponenti.CurrentRow.Index).Cells(0).FormattedValue) & " "

                CmdTMP.CommandText = g_Comando
                CmdTMP.Connection = ConnessioneDB
                CmdTMP.ExecuteNonQuery()

                CmdTMP.Dispose()

                'aggiorno la visualizzazione
                AggiornaGrigliaComponenti()
            End If
        End If

        GrigliaComponenti.ClearSelection()

    End Sub

    Private Sub GrigliaComponenti_MouseDown(sender As Object, e As MouseEventArgs) Handles GrigliaComponenti.MouseDown
        GrigliaComponenti.ClearSelection()
    End Sub

    Private Sub GrigliaComponenti_MouseUp(sender As Object, e As MouseEventArgs) Handles GrigliaComponenti.MouseUp
        GrigliaComponenti.ClearSelection()
    End Sub

    Private Sub CodiceArticoloDaProdurre_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CodiceArticoloDaProdurre.KeyPress

        ' Enter (code 13) loads the article typed in the code box and moves focus to the quantity.
        ' e.Handled is set for Enter so the key inserts no character.
        Dim KeyAscTMP As Short = Asc(e.KeyChar)

        If KeyAscTMP = 13 Then

            CaricaArticoloDaProdurre()

            QuantitaArticoloDaProdurre.Focus()

        End If

        e.Handled = Convert.ToInt32(e.KeyChar) = 13
    End Sub

    Private Sub QuantitaArticoloDaProdurre_LostFocus(sender As Object, e As EventArgs) Handles QuantitaArticoloDaProdurre.LostFocus

        ' Quantity is never left at zero or below; such values become 1, and the others are
        ' reformatted with g_DecimaliQta decimals. For example, with 2 decimals 3 becomes 3.00 and
        ' -2 becomes 1.00, with the separator following the current culture.
        If ConvertiInNumero(QuantitaArticoloDaProdurre.Text) <= 0 Then
            QuantitaArticoloDaProdurre.Text = FormatNumber("1", g_DecimaliQta)
        Else
            QuantitaArticoloDaProdurre.Text = FormatNumber(ConvertiInNumero(QuantitaArticoloDaProdurre.Text), g_DecimaliQta)
        End If

    End Sub

    ''' <summary>
    ''' The status text drives the state of the whole form. "Produzione Effettuata" locks saving,
    ''' warehouse, lot, grid, price realignment and article data, and turns Produci into a disabled
    ''' caption reading "Articolo Prodotto"; any other text unlocks them.
    ''' </summary>
    Private Sub StatoSchedaProduzione_TextChanged(sender As Object, e As EventArgs) Handles StatoSchedaProduzione.TextChanged
        'mostro se la scheda è stata prodotta
        If StatoSchedaProduzione.Text = "Produzione Effettuata" Then
            SalvaSchedaProduzione.Enabled = False
            GroupBoxMagazzino.Enabled = False
            GroupBoxLotto.Enabled = False
            GrigliaComponenti.Enabled = False
            RiallineaPrezzi.Enabled = False
            Produci.Enabled = False
            Produci.Text = "Articolo Prodotto"
            Produci.Font = New Font("Arial", 9, FontStyle.Regular)
            Produci.Visible = True
            InfoProduzione.Visible = True
            GroupBoxDatiArticolo.Enabled = False
        Else
            SalvaSchedaProduzione.Enabled = True
            InfoProduzione.Text = ""
            ' An Indice.Text of 0 means the card has not been saved yet. Only then can the article
            ' data be edited, and only a saved card shows the Produci button.
            If Val(Indice.Text) = 0 Then
                GroupBoxDatiArticolo.Enabled = True
            End If
            InfoProduzione.Visible = False
            GroupBoxMagazzino.Enabled = True
            GrigliaComponenti.Enabled = True
            RiallineaPrezzi.Enabled = True
            Produci.Enabled = True
            If Val(Indice.Text) > 0 Then
                Produci.Visible = True
            Else
                Produci.Visible = False
            End If

            Produci.Text = "« Produci Articolo »"
            Produci.Font = New Font("Arial", 9, FontStyle.Bold)
        End If
    End Sub

    ''' <summary>
    ''' Production cost is the sum of TotalePrezzoAcquistoArticolo over all component rows of this
    ''' card. SUM over no rows returns one NULL row, which the DBNull check turns into 0, the same
    ''' result as a missing row.
    ''' </summary>
    Public Function CalcolaCostoProduzioneArticolo() As Double

        Dim CmdTMP As New MySqlCommand
        Dim MyReader As MySqlDataReader

        g_Comando = "Select SUM(TotalePrezzoAcquistoArticolo) as TotaleAcquisto  FROM TabellaAssociataSchedaProduzione WHERE IndiceAssociatoSchedaProduzione = " & Val(Indice.Text)
        CmdTMP.CommandText = g_Comando
        CmdTMP.Connection = ConnessioneDB

        MyReader = CmdTMP.ExecuteReader()

        If MyReader.HasRows Then
            MyReader.Read()
            If Not IsDBNull(MyReader("TotaleAcquisto")) Then
                CalcolaCostoProduzioneArticolo = MyReader("TotaleAcquisto")
            Else
                CalcolaCostoProduzioneArticolo = 0
            End If

        Else
            CalcolaCostoProduzioneArticolo = 0
        End If

        MyReader.Close()

    End Function

    ''' <summary>
    ''' Resolves a scanned code to an article code through the in-memory TabellaArticoli table,
    ''' whose CodiciAggiuntivi holds extra codes each wrapped in pipes. The pattern |code| matches a
    ''' whole entry only: with "|A1|B22|", input "B22" matches but "B2" does not. The first matching
    ''' row's Codice is returned; with no match the input comes back unchanged.
    ''' </summary>
    Public Function InserisciCodiceSeEsisteCodiceABarre(ByVal CodiceABarreTMP As String) As String

        InserisciCodiceSeEsisteCodiceABarre = ""

        Dim resArray() As DataRow
        Dim resRow As DataRow

        resArray = DataSetGenericoDiAppoggio.Tables("TabellaArticoli").Select("CodiciAggiuntivi like '%|" + ConvertiInStringaPerLikeSuDataSet(CodiceABarreTMP) + "|%'")

        If resArray.Count > 0 Then
            For Each resRow In resArray
                InserisciCodiceSeEsisteCodiceABarre = resRow("Codice")
                Exit For
            Next
        Else
            InserisciCodiceSeEsisteCodiceABarre = CodiceABarreTMP
        End If

    End Function

    ''' <summary>
    ''' Marks in firebrick the column 7 value of each row where it exceeds the column 11 value, and
    ''' sets EsistenzaArticoliNonDisponibili when at least one row does. The flag is reset first, so
    ''' it reflects only the current grid.
    ''' </summary>
    Public Sub ColoraQuantitaArticoliNonDisponibili()

        EsistenzaArticoliNonDisponibili = False

        Dim i As Integer

        For i = 0 To GrigliaComponenti.RowCount - 1
            If ConvertiInNumero(GrigliaComponenti.Rows(i).Cells(7).FormattedValue) > ConvertiInNumero(GrigliaComponenti.Rows(i).Cells(11).FormattedValue) Then
                GrigliaComponenti(7, i).Style.ForeColor = Color.Firebrick
                EsistenzaArticoliNonDisponibili = True
            End If
        Next

    End Sub

    Private Sub Stampa_Click(sender As Object, e As EventArgs) Handles Stampa.Click
        ' The report to print reaches the preview form through g_ReportStampa. The preview opens
        ' non-modally, so the wait cursor lasts only while it is being shown.
        g_ReportStampa = "StampaSchedaProduzione"
        Me.Cursor = Cursors.WaitCursor
        F_AnteprimaDiStampa.Show()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Draws a 2-pixel light gray border inset within the area being repainted.
    ''' </summary>
    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs)
        Dim p As Pen
        p = New Pen(Color.LightGray, 2)
        p.Alignment = Drawing2D.PenAlignment.Inset
        e.Graphics.DrawRectangle(p, e.ClipRectangle)
        p.Dispose()
    End Sub

    ''' <summary>
    ''' The warehouse name and code combos mirror each other by index, so both lists must hold their
    ''' items in the same order. Setting the other box's Text selects its matching item.
    ''' </summary>
    Private Sub Magazzino_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Magazzino.SelectedIndexChanged
        CodiceMagazzino.Text = CodiceMagazzino.Items(Magazzino.SelectedIndex)
    End Sub

    Private Sub CodiceMagazzino_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CodiceMagazzino.SelectedIndexChanged
        Magazzino.Text = Magazzino.Items(CodiceMagazzino.SelectedIndex)
    End Sub

    Private Sub NumeroLotto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles NumeroLotto.KeyPress

        Dim KeyAscTMP As Short = Asc(e.KeyChar)

        ' Enter in the lot box moves on to the expiry box instead of inserting a character.
        If KeyAscTMP = 13 Then
            e.Handled = True

            ScadenzaLotto.Focus()
        End If

        e.Handled = Convert.ToInt32(e.KeyChar) = 13
    End Sub

    ''' <summary>
    ''' A blank or whitespace-only lot is emptied and its expiry cleared as well, so an expiry is
    ''' not kept without a lot.
    ''' </summary>
    Private Sub NumeroLotto_LostFocus(sender As Object, e As EventArgs) Handles NumeroLotto.LostFocus
        If Trim(NumeroLotto.Text) = "" Then
            NumeroLotto.Text = ""
            ScadenzaLotto.Text = ""
        End If
    End Sub

    Private Sub NumeroLotto_TextChanged(sender As Object, e As EventArgs) Handles NumeroLotto.TextChanged
        ' Marks the card as changed; edits to the expiry box do the same.
        Modificato = True
    End Sub

    Private Sub ScadenzaLotto_DoubleClick(sender As Object, e As EventArgs) Handles ScadenzaLotto.DoubleClick

        ' Errors in this block are ignored. The current date goes to F_Calendario through
        ' g_DataSelezionata, and the box changes only when that comes back non-empty.
        On Error Resume Next

        g_DataSelezionata = ScadenzaLotto.Text
        F_Calendario.ShowDialog()

        If g_DataSelezionata <> "" Then
            ScadenzaLotto.Text = g_DataSelezionata
        End If

        On Error GoTo 0

    End Sub

    Private Sub ScadenzaLotto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ScadenzaLotto.KeyPress

        Dim KeyAscTMP As Short = Asc(e.KeyChar)

        ' Enter is swallowed here without moving focus.
        If KeyAscTMP = 13 Then
            e.Handled = True
        End If

        e.Handled = Convert.ToInt32(e.KeyChar) = 13
    End Sub

    Private Sub ScadenzaLotto_LostFocus(sender As Object, e As EventArgs) Handles ScadenzaLotto.LostFocus
        ' The typed text is normalised by ConvertiInData and blanked when IsDateCris rejects the
        ' result, so the box holds either a date it accepts or nothing.
        ScadenzaLotto.Text = ConvertiInData(ScadenzaLotto.Text)

        If IsDateCris(ScadenzaLotto.Text) = False Then
            ScadenzaLotto.Text = ""
        End If
    End Sub

    Private Sub ScadenzaLotto_TextChanged(sender As Object, e As EventArgs) Handles ScadenzaLotto.TextChanged
        Modificato = True
    End Sub

    ''' <summary>
    ''' Shows the attachment count on the button and switches the image: ImmagineAllegati when at
    ''' least one file exists, ImmagineAllegati1 otherwise.
    ''' </summary>
    Sub AggiornaLabelAllegati()

        Dim NumeroAllegati As Integer = 0

        Allegati.Text = "Allegati ..."
        Allegati.Image = ImmagineAllegati1.Image

        NumeroAllegati = ContaNumeroAllegati(Val(Indice.Text))

        If NumeroAllegati > 0 Then
            Allegati.Text = "Allegati (" & NumeroAllegati & ")"
            Allegati.Image = ImmagineAllegati.Image
        Else
            Allegati.Text = "Allegati ..."
            Allegati.Image = ImmagineAllegati1.Image
        End If

    End Sub

    ''' <summary>
    ''' Counts rows in TabellaAllegati of type 'Produzione' for this card through the separate
    ''' ConnessioneDB_FILE connection, taking the card index from Indice.Text. COUNT(*) returns one
    ''' row even with no matches, so zero attachments arrive as the value 0.
    ''' </summary>
    Function ContaNumeroAllegati(ByVal IndiceDocumentoTMP As Long) As Integer

        Dim CmdTMP As New MySqlCommand
        Dim MyReader As MySqlDataReader

        Dim Comando As String

        Comando = " select count(*) as SommaFile from TabellaAllegati where IndiceAssociato = " & Val(Indice.Text) & " and Tipo = 'Produzione'"

        CmdTMP.CommandText = Comando
        CmdTMP.Connection = ConnessioneDB_FILE
        MyReader = CmdTMP.ExecuteReader()

        If MyReader.HasRows Then 'se il database non mi ritorna una riga vuol dire che non ho allegati
            MyReader.Read()

            If Not IsDBNull(MyReader("SommaFile")) Then
                ContaNumeroAllegati = MyReader("SommaFile")
            Else
                ContaNumeroAllegati = 0
            End If
        Else
            ContaNumeroAllegati = 0
        End If

        MyReader.Close()

    End Function

    Private Sub Allegati_Click(sender As Object, e As EventArgs) Handles Allegati.Click
        ' The caller tag "Produzione" matches the Tipo filter used by ContaNumeroAllegati. The
        ' label is refreshed once the modal dialog closes.
        g_ChiChiamaFinestraAllegati = "Produzione"
        F_Allegati.ShowDialog()

        AggiornaLabelAllegati()
    End Sub

    Private Sub IndiceArticoloDaProdurre_SelectedIndexChanged(sender As Object, e As EventArgs) Handles IndiceArticoloDaProdurre.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Reloads the bill-of-materials grid for the article in CodiceArticoloDaProdurre. Data and
    ''' columns are cleared, then four columns are inserted at fixed positions 0 to 3 and bound by
    ''' DataPropertyName to the joined rows, sorted by Ordinamento. Positions matter: the lookups
    ''' below read the code from cell 1, the price from cell 2 and the list from cell 3. On a
    ''' database error the message is shown and the grid has no data.
    ''' </summary>
    Sub AggiornaGrigliaDistintaBaseArticoloDaProdurre()

        'Inizializzo la griglia
        GrigliaDistintaBaseArticoloDaProdurre.DataSource = Nothing
        GrigliaDistintaBaseArticoloDaProdurre.RowCount = 1
        GrigliaDistintaBaseArticoloDaProdurre.CurrentCell = Nothing
        GrigliaDistintaBaseArticoloDaProdurre.ColumnCount = 0
        GrigliaDistintaBaseArticoloDaProdurre.Refresh()

        'Imposto la proprietà di generazione automatica delle colonne a false
        GrigliaDistintaBaseArticoloDaProdurre.AutoGenerateColumns = False

        'Carico griglia visualizzando gli articoli compresi nella distinta base
        Dim sql As String = "Select * from TabellaDistintaBase INNER JOIN TabellaArticoli ON TabellaArticoli.Codice = TabellaDistintaBase.CodiceArticolo where CodiceArticoloComposto = @CodiceArticoloComposto ORDER BY Ordinamento "

        Try
            Dim TabellaDistintaBase As New DataSet
            Dim CmdDistinta As New MySqlCommand(sql, ConnessioneDB)
            CmdDistinta.Parameters.AddWithValue("@CodiceArticoloComposto", CodiceArticoloDaProdurre.Text)
            Dim da As New MySql.Data.MySqlClient.MySqlDataAdapter(CmdDistinta)
            da.Fill(TabellaDistintaBase, "TabellaDistintaBase")

            Dim IndiceArticolo As New DataGridViewTextBoxColumn()
            IndiceArticolo.DataPropertyName = "IndiceArticolo"
            IndiceArticolo.HeaderText = "IndiceArticolo"
            IndiceArticolo.Name = "IndiceArticolo"

            Dim MyColumngroup As New DataGridViewTextBoxColumn()
            MyColumngroup.DataPropertyName = "CodiceArticolo"
            MyColumngroup.HeaderText = "Codice"
            MyColumngroup.Name = "CodiceArticolo"

            Dim PrezzoArticolo As New DataGridViewTextBoxColumn()
            PrezzoArticolo.DataPropertyName = "PrezzoArticolo"
            PrezzoArticolo.HeaderText = "PrezzoArticolo"
            PrezzoArticolo.Name = "PrezzoArticolo"

            Dim Listino As New DataGridViewTextBoxColumn()
            Listino.DataPropertyName = "Listino"
            Listino.HeaderText = "Listino"
            Listino.Name = "Listino"

            'aggiungo le colonne alla gridview
            GrigliaDistintaBaseArticoloDaProdurre.Columns.Insert(0, IndiceArticolo)
            GrigliaDistintaBaseArticoloDaProdurre.Columns.Insert(1, MyColumngroup)
            GrigliaDistintaBaseArticoloDaProdurre.Columns.Insert(2, PrezzoArticolo)
            GrigliaDistintaBaseArticoloDaProdurre.Columns.Insert(3, Listino)

            GrigliaDistintaBaseArticoloDaProdurre.DataSource = TabellaDistintaBase.Tables("TabellaDistintaBase").DefaultView

        Catch ex As System.Exception

            MessageBox.Show(ex.Message)

        Finally

        End Try

        GrigliaDistintaBaseArticoloDaProdurre.ClearSelection()

    End Sub

    Private Sub RiallineaPrezzi_Click(sender As Object, e As EventArgs) Handles RiallineaPrezzi.Click

        Dim CmdTMP As New MySqlCommand

        ' Blocked under the "SollerixRead" licence type. Also skipped for a produced card while
        ' GroupBoxStatoSchedaPrenotazione is visible.
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", 48)
            Exit Sub
        End If

        'se è già stato prodotto non eseguo l'istruzione
        If StatoSchedaProduzione.Text = "Produzione Effettuata" And GroupBoxStatoSchedaPrenotazione.Visible = True Then
            Exit Sub
        End If

        ' DefaultButton2 makes No the default answer.
        If MsgBox("Attenzione, aggiornare i prezzi degli articoli inseriti in base a quelli attuali in magazzino?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.No Then
            Exit Sub
        End If

        ' The bill-of-materials grid must be fresh before the loop, because the manual price and
        ' the price list are looked up in it by component code.
        AggiornaGrigliaDistintaBaseArticoloDaProdurre()

        Dim PrezzoAcquistoArticolo As Double
        Dim i As Integer
        For i = 0 To GrigliaComponenti.RowCount - 1

            ' The purchase price always comes from the article data. The selling price depends on
            ' the composite article's TipologiaPrezziDistinta: "Manuali" takes the price stored in
            ' the bill of materials, and any other value recomputes it with
            ' TrovaPrezzoArticoloDaCodice using the list recorded there for the component.
            PrezzoAcquistoArticolo = ConvertiInNumero(TrovaDatiArticolo(GrigliaComponenti.Rows(i).Cells(3).FormattedValue, "PrezzoAcquisto"))

            g_Comando = "UPDATE TabellaAssociataSchedaProduzione SET "

            If TrovaDatiArticolo(ConvertiInStringa(CodiceArticoloDaProdurre.Text), "TipologiaPrezziDistinta") = "Manuali" Then
                g_Comando = g_Comando + "PrezzoArticolo = " + Str(ConvertiInNumero(TrovaPrezzoArticoloInGrigliaDistintaBase(GrigliaComponenti.Rows(i).Cells(3).FormattedValue))) + ", "
            Else
                g_Comando = g_Comando + "PrezzoArticolo = " + Str(TrovaPrezzoArticoloDaCodice(ConvertiInStringa(GrigliaComponenti.Rows(i).Cells(3).FormattedValue), ConvertiInStringa(TrovaListinoArticoloInGrigliaDistintaBase(GrigliaComponenti.Rows(i).Cells(3).FormattedValue)), False, "")) + ", "
            End If

            ' Str writes numbers with a dot decimal separator whatever the culture, so 12.5
            ' becomes " 12.5" and can go straight into the SQL text. Rows are matched by their own
            ' Indice alone.
            g_Comando = g_Comando + "PrezzoAcquistoArticolo = " + Str(PrezzoAcquistoArticolo) + " "
            g_Comando = g_Comando & "WHERE Indice = " & Val(GrigliaComponenti.Rows(i).Cells(0).FormattedValue) & " "

            CmdTMP.CommandText = g_Comando
            CmdTMP.Connection = ConnessioneDB
            CmdTMP.ExecuteNonQuery()

            CmdTMP.Dispose()

        Next

        ' Once every row is written, StringaScriviValoreAggiornamentoDB is called for "Articoli"
        ' and the component grid is reloaded to show the new prices.
        StringaScriviValoreAggiornamentoDB("Articoli", True)

        AggiornaGrigliaComponenti()

    End Sub

    ''' <summary>
    ''' Scans the bill-of-materials grid comparing cell 1 with the code and returns cell 2 of the
    ''' first match. It returns an empty string when the code is absent or the grid has no rows.
    ''' </summary>
    Public Function TrovaPrezzoArticoloInGrigliaDistintaBase(ByVal CodiceTMP As String) As String
        Dim i As Integer
        TrovaPrezzoArticoloInGrigliaDistintaBase = ""
        For i = 0 To GrigliaDistintaBaseArticoloDaProdurre.RowCount - 1
            If GrigliaDistintaBaseArticoloDaProdurre.Rows(i).Cells(1).FormattedValue = CodiceTMP Then
                TrovaPrezzoArticoloInGrigliaDistintaBase = GrigliaDistintaBaseArticoloDaProdurre.Rows(i).Cells(2).FormattedValue
                Exit For
            End If
        Next
    End Function

    ''' <summary>
    ''' Same scan as the price lookup, returning the list in cell 3 of the first matching row, or an
    ''' empty string.
    ''' </summary>
    Public Function TrovaListinoArticoloInGrigliaDistintaBase(ByVal CodiceTMP As String) As String
        Dim i As Integer
        TrovaListinoArticoloInGrigliaDistintaBase = ""
        For i = 0 To GrigliaDistintaBaseArticoloDaProdurre.RowCount - 1
            If GrigliaDistintaBaseArticoloDaProdurre.Rows(i).Cells(1).FormattedValue = CodiceTMP Then
                TrovaListinoArticoloInGrigliaDistintaBase = GrigliaDistintaBaseArticoloDaProdurre.Rows(i).Cells(3).FormattedValue
                Exit For
            End If
        Next
    End Function

End Class
