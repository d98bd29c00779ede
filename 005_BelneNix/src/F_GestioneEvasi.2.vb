' Rebuilds the evasion grid from the rows already loaded into GrigliaTemp, and drives the form
' controls that filter and edit it. CaricaGriglia groups consecutive rows by the value in column
' 0, which is also the document index opened on click. It adds a bold read-only subtotal row after
' each group and sums the overall OC and OF residuals into two labels. Aggiorna runs the whole
' reload, and the date and year handlers call it after the range changes. The grid handlers treat
' rows with an empty column 0 as non-selectable and steer quantity entry to column 9, which is
' checked against the row's OC and OF residuals.
Imports MySql.Data.MySqlClient

Partial Public Class F_GestioneEvasi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies every GrigliaTemp row into GrigliaEvasioneArticoli and inserts a subtotal row each
    ''' time the column 0 value changes. GrigliaTemp must already be filled, so it is called after
    ''' CaricaGrigliaTEMP in Aggiorna. Example with column 0 values 5, 5, 7: the 5 rows land at
    ''' indexes 0 and 1 and the second has its document text cleared. The 7 row is added at 2, then
    ''' the subtotal for 5 is inserted at 2, pushing 7 to 3. The subtotal for 7 is appended at 4
    ''' after the loop.
    ''' </summary>
    Sub CaricaGriglia()

        Dim g_Riga As Integer
        Dim Codice As String
        Dim Documento As String
        Dim Articolo As String
        Dim Descrizione As String
        Dim Unita As String
        Dim QtaPresenteInOF As Double
        Dim QtaPresenteInOC As Double
        Dim Richiesta As Double
        Dim DescrizioneDoc As String
        Dim CodiciPesiOl As String
        ' Shared by every subtotal cell, so the totals stand out from the detail rows.
        Dim FontGrassetto As Font = New Font("Arial", 9, FontStyle.Bold)

        ' The grid stays hidden while rows are added and inserted, and is shown again at the end.
        GrigliaEvasioneArticoli.Visible = False
        ' One progress step per source row; inserted subtotal rows do not count.
        ProgressBarMenu.Maximum = GrigliaTemp.RowCount
        ProgressBarMenu.Value = 0
        ' These stay on during the build; with the new-row placeholder at the bottom, RowCount - 2
        ' after the loop is the last added row.
        GrigliaEvasioneArticoli.AllowUserToAddRows = True
        GrigliaEvasioneArticoli.AllowUserToDeleteRows = True
        TotaleOC.Text = ""
        TotaleOF.Text = ""

        ' The general totals run across all rows and go to the labels; the three per-group totals
        ' are emptied each time a subtotal row is written.
        Dim TotaleGeneraleOF As Double = 0
        Dim TotaleGeneraleOC As Double = 0
        Dim TotaleOFArticolo As Double = 0
        Dim TotaleOCArticolo As Double = 0
        Dim TotaleRichiestoArticolo As Double = 0
        Dim Prossimo As Boolean
        ' Starts empty, so the first row opens a group without writing a subtotal for a group that
        ' does not exist.
        Dim CodiceTemp As String = ""
        ' Kept apart from g_Riga because each inserted subtotal shifts the target index one ahead
        ' of the source index.
        Dim GrigliaRiga As Integer = 0

        For g_Riga = 0 To GrigliaTemp.RowCount - 1

            ' Val turns the text into a number, so the value is compared as its numeric string
            ' form; text that does not start with a number becomes "0".
            Codice = Val(GrigliaTemp.Rows(g_Riga).Cells(0).FormattedValue)
            Documento = Val(GrigliaTemp.Rows(g_Riga).Cells(1).FormattedValue)
            ' Builds the document label from cells 3 to 6, as type, " n° ", number and suffix, "
            ' del ", date; only the first row of each group keeps it.
            DescrizioneDoc = GrigliaTemp.Rows(g_Riga).Cells(3).FormattedValue & " n° " & GrigliaTemp.Rows(g_Riga).Cells(4).FormattedValue & GrigliaTemp.Rows(g_Riga).Cells(5).FormattedValue & " del " & GrigliaTemp.Rows(g_Riga).Cells(6).FormattedValue
            CodiciPesiOl = GrigliaTemp.Rows(g_Riga).Cells(15).FormattedValue
            Articolo = GrigliaTemp.Rows(g_Riga).Cells(7).FormattedValue
            Descrizione = GrigliaTemp.Rows(g_Riga).Cells(8).FormattedValue
            ' The quantity from cell 10 is formatted with g_DecimaliQta and followed by the unit
            ' from cell 9, for example "12,00 KG".
            Unita = Trim(FormatNumber(ConvertiInNumeroPerDB(GrigliaTemp.Rows(g_Riga).Cells(10).FormattedValue), g_DecimaliQta) + " " & GrigliaTemp.Rows(g_Riga).Cells(9).FormattedValue)
            QtaPresenteInOC = ConvertiInNumeroPerDB(GrigliaTemp.Rows(g_Riga).Cells(11).FormattedValue)
            QtaPresenteInOF = ConvertiInNumeroPerDB(GrigliaTemp.Rows(g_Riga).Cells(12).FormattedValue)
            Richiesta = ConvertiInNumeroPerDB(GrigliaTemp.Rows(g_Riga).Cells(13).FormattedValue)

            GrigliaEvasioneArticoli.Rows.Add()
            GrigliaEvasioneArticoli.Rows(GrigliaRiga).Cells(0).Value = Codice
            GrigliaEvasioneArticoli.Rows(GrigliaRiga).Cells(1).Value = Documento
            GrigliaEvasioneArticoli.Rows(GrigliaRiga).Cells(2).Value = DescrizioneDoc
            GrigliaEvasioneArticoli.Rows(GrigliaRiga).Cells(3).Value = CodiciPesiOl
            GrigliaEvasioneArticoli.Rows(GrigliaRiga).Cells(4).Value = Articolo
            GrigliaEvasioneArticoli.Rows(GrigliaRiga).Cells(5).Value = Descrizione
            GrigliaEvasioneArticoli.Rows(GrigliaRiga).Cells(6).Value = Unita

            ' Only a positive remaining OC quantity is shown; zero or a shortfall leaves the cell
            ' blank. The same rule applies to OF below.
            If QtaPresenteInOC - Richiesta <= 0 Then
                GrigliaEvasioneArticoli.Rows(GrigliaRiga).Cells(7).Value = ""
            Else
                GrigliaEvasioneArticoli.Rows(GrigliaRiga).Cells(7).Value = FormatNumber(QtaPresenteInOC - Richiesta, g_DecimaliQta)
            End If
            If QtaPresenteInOF - Richiesta <= 0 Then
                GrigliaEvasioneArticoli.Rows(GrigliaRiga).Cells(8).Value = ""
            Else
                GrigliaEvasioneArticoli.Rows(GrigliaRiga).Cells(8).Value = FormatNumber(QtaPresenteInOF - Richiesta, g_DecimaliQta)
            End If
            ' Column 10 keeps the raw requested number, while column 11 takes cell 17 of the
            ' source row, which is also summed into the group total.
            GrigliaEvasioneArticoli.Rows(GrigliaRiga).Cells(10).Value = Richiesta
            GrigliaEvasioneArticoli.Rows(GrigliaRiga).Cells(11).Value = ConvertiInNumeroPerDB(GrigliaTemp.Rows(g_Riga).Cells(17).FormattedValue)

            'reset dei totali ogni volta che trovi un' articolo diverso
            If CodiceTemp <> Codice Or CodiceTemp = "" Then
                Prossimo = True
            Else
                Prossimo = False
            End If
            ' On later rows of the same group, the document label and cell 3 are blanked so they
            ' appear once per group.
            If Prossimo = False Then
                GrigliaEvasioneArticoli.Rows(GrigliaRiga).Cells(2).Value = ""
                GrigliaEvasioneArticoli.Rows(GrigliaRiga).Cells(3).Value = ""
            Else
                ' A change of value with a group already open first writes that group's subtotal
                ' at the current index, above the row just added.
                If CodiceTemp <> "" Then
                    GrigliaEvasioneArticoli.Rows.Insert(GrigliaRiga, 1)
                    ' The column 11 total uses g_DecimaliValuta, while the OC and OF totals use
                    ' g_DecimaliQta.
                    GrigliaEvasioneArticoli.Rows(GrigliaRiga).Cells(11).Value = FormatNumber(TotaleRichiestoArticolo, g_DecimaliValuta)
                    GrigliaEvasioneArticoli(11, GrigliaRiga).Style.Font = FontGrassetto
                    GrigliaEvasioneArticoli(11, GrigliaRiga).Style.ForeColor = Color.Black
                    ' A total is written only when it is above zero; rows whose request exceeded
                    ' the stock lower the sum, so a group can end up with a blank total.
                    If TotaleOCArticolo > 0 Then
                        GrigliaEvasioneArticoli.Rows(GrigliaRiga).Cells(7).Value = FormatNumber(TotaleOCArticolo, g_DecimaliQta)
                        GrigliaEvasioneArticoli(7, GrigliaRiga).Style.Font = FontGrassetto
                        GrigliaEvasioneArticoli(7, GrigliaRiga).Style.ForeColor = Color.Black
                    End If
                    If TotaleOFArticolo > 0 Then
                        GrigliaEvasioneArticoli.Rows(GrigliaRiga).Cells(8).Value = FormatNumber(TotaleOFArticolo, g_DecimaliQta)
                        GrigliaEvasioneArticoli(8, GrigliaRiga).Style.Font = FontGrassetto
                        GrigliaEvasioneArticoli(8, GrigliaRiga).Style.ForeColor = Color.Black
                    End If
                    ' The subtotal row has an empty column 0, which the mouse and selection
                    ' handlers use to keep it unselectable. It is also made read-only so column 9
                    ' cannot be typed into.
                    GrigliaEvasioneArticoli.Rows(GrigliaRiga).ReadOnly = True

                    ' Moves past the inserted subtotal so GrigliaRiga points again at the detail
                    ' row that was pushed down.
                    GrigliaRiga = GrigliaRiga + 1
                    TotaleRichiestoArticolo = 0
                    TotaleOFArticolo = 0
                    TotaleOCArticolo = 0
                End If
            End If

            ' Added after the possible reset, so the current row counts toward its own new group.
            TotaleRichiestoArticolo = TotaleRichiestoArticolo + ConvertiInNumeroPerDB(GrigliaTemp.Rows(g_Riga).Cells(17).FormattedValue)

            ' Only rows with some OF quantity take part, and each adds its residual (quantity
            ' minus request), which can be negative. The OC totals below follow the same rule.
            If QtaPresenteInOF > 0 Then
                TotaleGeneraleOF = TotaleGeneraleOF + QtaPresenteInOF - Richiesta
                TotaleOFArticolo = TotaleOFArticolo + QtaPresenteInOF - Richiesta
            End If
            If QtaPresenteInOC > 0 Then
                TotaleGeneraleOC = TotaleGeneraleOC + QtaPresenteInOC - Richiesta
                TotaleOCArticolo = TotaleOCArticolo + QtaPresenteInOC - Richiesta
            End If

            CodiceTemp = Codice
            GrigliaRiga = GrigliaRiga + 1
            ' Refresh repaints the bar at once, since the loop does not hand control back to the
            ' message loop.
            ProgressBarMenu.Value = ProgressBarMenu.Value + 1
            ProgressBarMenu.Refresh()
        Next g_Riga

        ' The last group never meets a change of value inside the loop, so its subtotal is written
        ' here into one more added row.
        If GrigliaEvasioneArticoli.RowCount > 0 Then
            GrigliaEvasioneArticoli.Rows.Add()
            ' With the placeholder still last, RowCount - 2 addresses the row Rows.Add just
            ' created.
            GrigliaEvasioneArticoli.Rows(GrigliaEvasioneArticoli.RowCount - 2).Cells(11).Value = FormatNumber(TotaleRichiestoArticolo, g_DecimaliValuta)
            GrigliaEvasioneArticoli(11, GrigliaEvasioneArticoli.RowCount - 2).Style.Font = FontGrassetto
            GrigliaEvasioneArticoli(11, GrigliaEvasioneArticoli.RowCount - 2).Style.ForeColor = Color.Black
            GrigliaEvasioneArticoli.Rows(GrigliaEvasioneArticoli.RowCount - 2).ReadOnly = True
            If TotaleOCArticolo > 0 Then
                GrigliaEvasioneArticoli.Rows(GrigliaEvasioneArticoli.RowCount - 2).Cells(7).Value = FormatNumber(TotaleOCArticolo, g_DecimaliQta)
                GrigliaEvasioneArticoli(7, GrigliaEvasioneArticoli.RowCount - 2).Style.Font = FontGrassetto
                GrigliaEvasioneArticoli(7, GrigliaEvasioneArticoli.RowCount - 2).Style.ForeColor = Color.Black
            End If
            If TotaleOFArticolo > 0 Then
                GrigliaEvasioneArticoli.Rows(GrigliaEvasioneArticoli.RowCount - 2).Cells(8).Value = FormatNumber(TotaleOFArticolo, g_DecimaliQta)
                GrigliaEvasioneArticoli(8, GrigliaEvasioneArticoli.RowCount - 2).Style.Font = FontGrassetto
                GrigliaEvasioneArticoli(8, GrigliaEvasioneArticoli.RowCount - 2).Style.ForeColor = Color.Black
            End If
        End If

        ' The labels show the overall OF and OC residual sums built in the loop.
        TotaleOC.Text = FormatNumber(TotaleGeneraleOC, g_DecimaliQta)
        TotaleOF.Text = FormatNumber(TotaleGeneraleOF, g_DecimaliQta)

        TimerProgressBar.Start()
        ' User adding and deleting are turned off again once the build is finished, so the
        ' placeholder row goes away.
        GrigliaEvasioneArticoli.AllowUserToAddRows = False
        GrigliaEvasioneArticoli.AllowUserToDeleteRows = False
        GrigliaEvasioneArticoli.Visible = True
        ' Removes the default selection so no row appears chosen after the reload.
        GrigliaEvasioneArticoli.ClearSelection()
    End Sub

    ''' <summary>
    ''' Order matters: the grid is first set up by DimensionaGriglia, then GrigliaTemp is loaded,
    ''' and only then can CaricaGriglia read from it.
    ''' </summary>
    Sub Aggiorna()

        Me.Cursor = Cursors.WaitCursor
        DimensionaGriglia()
        CaricaGrigliaTEMP()
        CaricaGriglia()
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Fills the reference combo with the distinct, non-empty ComboRiferimentoDocumento values of
    ''' documents with Indice &gt; 0, in sorted order, after an empty first entry.
    ''' </summary>
    Sub CaricaRiferimenti()
        Dim RcAppoggio As MySqlDataReader
        Dim cmd As New MySqlCommand

        ComboRiferimentoDocumento.Text = ""
        ComboRiferimentoDocumento.Items.Clear()
        ComboRiferimentoDocumento.Items.Add("")

        ' The GROUP BY gives one row per value, and MIN just returns that value under a fixed
        ' alias.
        g_Comando = " select MIN(ComboRiferimentoDocumento) as PrimoComboRiferimentoDocumento from TabellaDocumenti where Indice > 0 group by ComboRiferimentoDocumento ORDER by ComboRiferimentoDocumento "
        cmd.CommandText = g_Comando
        cmd.Connection = ConnessioneDB
        RcAppoggio = cmd.ExecuteReader()

        If RcAppoggio.HasRows Then
            Do While RcAppoggio.Read
                If IsDBNull(RcAppoggio("PrimoComboRiferimentoDocumento")) = False Then
                    If RcAppoggio("PrimoComboRiferimentoDocumento") <> "" Then
                        ComboRiferimentoDocumento.Items.Add(RcAppoggio("PrimoComboRiferimentoDocumento"))
                    End If
                End If
            Loop
        End If
        ' The reader is closed so the shared connection can run the next command.
        RcAppoggio.Close()

    End Sub

    ''' <summary>
    ''' Loads the active document types, ordered by Ordinamento, into two combos in step.
    ''' CodiceDocumento holds the codes and Doc holds "Documento  (Codice)" labels, so equal indexes
    ''' refer to the same type.
    ''' </summary>
    Sub CaricaDocumenti()
        Dim codice As String
        Dim Ricerca As DataRow()
        Dim RigaCorrente As DataRow

        ' The typed code is saved and put back after the items are cleared.
        codice = CodiceDocumento.Text
        CodiceDocumento.Text = ""
        CodiceDocumento.Items.Clear()
        CodiceDocumento.Text = codice

        Doc.Text = ""
        Doc.Items.Clear()

        ' Both combos get an empty first item, so their indexes stay aligned with each other.
        CodiceDocumento.Items.Add("")
        Doc.Items.Add("")

        Ricerca = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Select("Attivo = 1", "Ordinamento")

        If Ricerca.Count > 0 Then
            For Each RigaCorrente In Ricerca
                CodiceDocumento.Items.Add(RigaCorrente("Codice"))
                Doc.Items.Add(RigaCorrente("Documento") & "  (" & RigaCorrente("Codice") & ")")
                ' When a type matches the stored value, it becomes the selected code and Doc is
                ' moved to the same index. Its description is then loaded through
                ' CaricaTipoDocumento.
                If RigaCorrente("Codice") = LeggiVarString("F_ElencoDocumenti_CodiceDocumento") Then
                    CodiceDocumento.Text = RigaCorrente("Codice")
                    Doc.SelectedIndex = CodiceDocumento.SelectedIndex
                    CaricaTipoDocumento()
                End If
            Next
        End If
    End Sub

    Sub CaricaTipoDocumento()
        Dim Ricerca As DataRow()
        Dim RigaCorrente As DataRow

        ' Only the first row matching the current code is used to set TipoDocumento; if no row
        ' matches, the text is left as it was.
        Ricerca = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Select("Codice = '" + ConvertiInStringa(CodiceDocumento.Text) + "'")

        If Ricerca.Count > 0 Then
            For Each RigaCorrente In Ricerca
                TipoDocumento.Text = RigaCorrente("Documento")
                Exit For
            Next
        End If

    End Sub

    Private Sub Doc_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Doc.SelectedIndexChanged
        ' Keeps the code combo on the same index as the label combo, which relies on both being
        ' filled in the same order.
        CodiceDocumento.SelectedIndex = Doc.SelectedIndex
    End Sub

    Private Sub GrigliaEvasioneArticoli_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GrigliaEvasioneArticoli.MouseUp
        ' Rows with an empty column 0, such as the subtotal rows, lose their selection as soon as
        ' they are clicked.
        If GrigliaEvasioneArticoli.Rows(GrigliaEvasioneArticoli.CurrentRow.Index).Cells(0).FormattedValue = "" Then
            GrigliaEvasioneArticoli.ClearSelection()
        End If
    End Sub

    Private Sub GrigliaEvasioneArticoli_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrigliaEvasioneArticoli.SelectionChanged
        If GrigliaEvasioneArticoli.Rows(GrigliaEvasioneArticoli.CurrentRow.Index).Cells(0).FormattedValue = "" Then
            GrigliaEvasioneArticoli.ClearSelection()
        End If
    End Sub

    Private Sub GrigliaEvasioneArticoli_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrigliaEvasioneArticoli.Click
        Dim Posizione As Point

        ' Nothing happens unless a row is selected and the grid has more than one column.
        If GrigliaEvasioneArticoli.SelectedRows.Count = 0 Or GrigliaEvasioneArticoli.ColumnCount <= 1 Then Exit Sub

        Posizione = GrigliaEvasioneArticoli.CurrentCellAddress

        ' Only the document label cell reacts, and it is filled only on the first row of each
        ' group, so subtotals and later rows are ignored.
        If Posizione.X = 2 And GrigliaEvasioneArticoli.Rows(GrigliaEvasioneArticoli.CurrentRow.Index).Cells(2).FormattedValue <> "" Then
            If MsgBox("Aprire il documento selezionato?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                AggiornaInActivate = True
                Me.Cursor = Cursors.WaitCursor
                ' The scroll position and the document index from column 0 are stored in globals
                ' before F_Documenti is closed and shown again for that document.
                g_PrimaRigaVisualizzata = GrigliaEvasioneArticoli.FirstDisplayedScrollingRowIndex
                g_IndiceDocumento = Val(GrigliaEvasioneArticoli.Rows(GrigliaEvasioneArticoli.CurrentRow.Index).Cells(0).FormattedValue)
                F_Documenti.Close()
                F_Documenti.Show()
                Me.Cursor = Cursors.Default
            End If
        End If

    End Sub

    Private Sub GrigliaEvasioneArticoli_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GrigliaEvasioneArticoli.CellMouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub GrigliaEvasioneArticoli_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GrigliaEvasioneArticoli.CellMouseMove
        ' The check uses the current row, not the row under the pointer. On data rows the pointer
        ' becomes a text cursor over the editable column 9, and over column 2 it is left as it is.
        If GrigliaEvasioneArticoli.Rows(GrigliaEvasioneArticoli.CurrentRow.Index).Cells(0).FormattedValue = "" Then
            Me.Cursor = Cursors.Default
        Else
            If e.ColumnIndex = 9 Then
                Me.Cursor = Cursors.IBeam
            Else
                If e.ColumnIndex <> 2 Then
                    Me.Cursor = Cursors.Default
                End If
            End If
        End If
    End Sub

    Private Sub GrigliaEvasioneArticoli_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GrigliaEvasioneArticoli.CellEnter
        ' KeyPreview stays on while a cell is active and is turned off again in CellEndEdit.
        Me.KeyPreview = True
    End Sub

    Private Sub GrigliaEvasioneArticoli_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GrigliaEvasioneArticoli.CellEndEdit
        If e.ColumnIndex = 9 Then
            ' An entered quantity is kept only when it is above zero and no more than column 7
            ' plus column 8. For example, with 5 in column 7 and 3 in column 8, an entry of 10 is
            ' cleared and an entry of 4 is reformatted with g_DecimaliQta.
            If ConvertiInNumero(GrigliaEvasioneArticoli.Rows(GrigliaEvasioneArticoli.CurrentRow.Index).Cells(9).Value) <= 0 Or ConvertiInNumero(GrigliaEvasioneArticoli.Rows(GrigliaEvasioneArticoli.CurrentRow.Index).Cells(9).Value) > ConvertiInNumero(GrigliaEvasioneArticoli.Rows(Me.GrigliaEvasioneArticoli.CurrentRow.Index).Cells(7).Value) + ConvertiInNumero(GrigliaEvasioneArticoli.Rows(GrigliaEvasioneArticoli.CurrentRow.Index).Cells(8).Value) Then
                GrigliaEvasioneArticoli.Rows(GrigliaEvasioneArticoli.CurrentRow.Index).Cells(9).Value = ""
            Else
                GrigliaEvasioneArticoli.Rows(GrigliaEvasioneArticoli.CurrentRow.Index).Cells(9).Value = FormatNumber(ConvertiInNumero(GrigliaEvasioneArticoli.Rows(GrigliaEvasioneArticoli.CurrentRow.Index).Cells(9).Value), g_DecimaliQta)
            End If
        End If
        Me.Cursor = Cursors.Default
        Me.KeyPreview = False
    End Sub

    Private Sub GrigliaEvasioneArticoli_CellMouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GrigliaEvasioneArticoli.CellMouseUp
        If GrigliaEvasioneArticoli.Rows(GrigliaEvasioneArticoli.CurrentRow.Index).Cells(0).FormattedValue = "" Then Exit Sub
        If e.ColumnIndex <> 9 Then
            ' Clicking any other cell of a data row moves the current cell to column 9, so entry
            ' always happens in the quantity column.
            GrigliaEvasioneArticoli.CurrentCell = GrigliaEvasioneArticoli(9, GrigliaEvasioneArticoli.CurrentRow.Index)
        End If
    End Sub

    ''' <summary>
    ''' Sets the From and To dates in dd/mm/yyyy form from the year and month. An empty year clears
    ''' all three fields, and an empty month covers the whole year.
    ''' </summary>
    Private Sub Anno_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Anno.SelectedIndexChanged
        Dim testo As String

        If Anno.Text = "" Then
            Dal.Text = ""
            Al.Text = ""
            Mese.Text = ""
        Else
            ' For example, "Aprile" gives "01/04/" and "30/04/" plus the year. February asks
            ' GiorniMese for the last day of that year's February, and month text outside the list
            ' leaves the dates unchanged.
            If Mese.Text <> "" Then
                testo = Mese.Text
                If testo = "Gennaio" Then
                    Dal.Text = "01/01/" + Anno.Text
                    Al.Text = "31/01/" + Anno.Text
                ElseIf testo = "Febbraio" Then
                    Dal.Text = "01/02/" + Anno.Text
                    Al.Text = GiorniMese(2, Anno.Text) & "/02/" + Anno.Text
                ElseIf testo = "Marzo" Then
                    Dal.Text = "01/03/" + Anno.Text
                    Al.Text = "31/03/" + Anno.Text
                ElseIf testo = "Aprile" Then
                    Dal.Text = "01/04/" + Anno.Text
                    Al.Text = "30/04/" + Anno.Text
                ElseIf testo = "Maggio" Then
                    Dal.Text = "01/05/" + Anno.Text
                    Al.Text = "31/05/" + Anno.Text
                ElseIf testo = "Giugno" Then
                    Dal.Text = "01/06/" + Anno.Text
                    Al.Text = "30/06/" + Anno.Text
                ElseIf testo = "Luglio" Then
                    Dal.Text = "01/07/" + Anno.Text
                    Al.Text = "31/07/" + Anno.Text
                ElseIf testo = "Agosto" Then
                    Dal.Text = "01/08/" + Anno.Text
                    Al.Text = "31/08/" + Anno.Text
                ElseIf testo = "Settembre" Then
                    Dal.Text = "01/09/" + Anno.Text
                    Al.Text = "30/09/" + Anno.Text
                ElseIf testo = "Ottobre" Then
                    Dal.Text = "01/10/" + Anno.Text
                    Al.Text = "31/10/" + Anno.Text
                ElseIf testo = "Novembre" Then
                    Dal.Text = "01/11/" + Anno.Text
                    Al.Text = "30/11/" + Anno.Text
                ElseIf testo = "Dicembre" Then
                    Dal.Text = "01/12/" + Anno.Text
                    Al.Text = "31/12/" + Anno.Text
                End If
            Else
                Dal.Text = "01/01/" + Anno.Text
                Al.Text = "31/12/" + Anno.Text
            End If
        End If
        ' The reload is skipped while CliccatoSuResetDate is set.
        If CliccatoSuResetDate = False Then Aggiorna()
    End Sub

    Private Sub Dal_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dal.DoubleClick
        On Error Resume Next

        ' The calendar is seeded with the current date through g_DataSelezionata, and an empty
        ' value coming back keeps the old date.
        g_DataSelezionata = Dal.Text

        F_Calendario.ShowDialog()

        If g_DataSelezionata <> "" Then
            Dal.Text = g_DataSelezionata
        End If

        ' The grid is reloaded even when the date did not change; errors raised in this handler
        ' are skipped.
        Aggiorna()

        On Error GoTo 0
    End Sub

    Private Sub Al_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Al.DoubleClick

        On Error Resume Next

        ' Same flow as Dal_DoubleClick, applied to the end date.
        g_DataSelezionata = Al.Text
        F_Calendario.ShowDialog()

        If g_DataSelezionata <> "" Then
            Al.Text = g_DataSelezionata
        End If

        Aggiorna()

        On Error GoTo 0
    End Sub

End Class
