' Lets the user collect customers in a grid, pick a warehouse and edit a grid of document rows. A
' button appends every customer flagged for multiple document creation, sorted by business name
' and skipping those already listed. CaricaMagazzini fills the warehouse code and description
' combo boxes as two index-aligned lists, which the two SelectedIndexChanged handlers use to keep
' each other in step. PulisciGrigliaRighe rebuilds the rows grid at the positions given by the
' NumCol constants, and DimensionaGrigliaRighe then sets widths, visibility and saved widths.
' Changes to warehouse or cells set Modificato.
Partial Public Class F_CreazioneMultiplaDocumenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fixed column positions in the rows grid: PulisciGrigliaRighe inserts at these indexes and
    ''' DimensionaGrigliaRighe reads them back. Insert fails on an index past the current column
    ''' count, so together with the literals 0 to 9 and 16 the indexes must stay a gap-free sequence
    ''' in insertion order.
    ''' </summary>
    Public Const NumColSeriale As Integer = 10
    Public Const NumColSu As Integer = 11
    Public Const NumColGiu As Integer = 12
    Public Const NumColScarica As Integer = 14
    Public Const NumColImponibile As Integer = 15
    Public Const NumColIvato As Integer = 17
    Public Const NumColCodiceMagazzino As Integer = 18

    Private Sub InserisciClientiConFatturazioneAutomaticaAttiva_Click(sender As Object, e As EventArgs) Handles _
        InserisciClientiConFatturazioneAutomaticaAttiva.Click
        ' The default button is No, so pressing Enter leaves without touching the grid or the
        ' cursor.
        If MsgBox("Inserire tutti i clienti con la funzione ""Creazione Multipla Doc."" abilitata?", MsgBoxStyle.Question + vbYesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.No Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        ' Only rows whose CreazioneMultiplaDocumenti equals 1 are kept, ordered by RagioneSociale,
        ' so customers are appended to the grid alphabetically.
        Dim Anagrafiche() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("CreazioneMultiplaDocumenti = 1", "RagioneSociale")
        Dim Dr As DataRow
        If Anagrafiche.Count > 0 Then
            For Each Dr In Anagrafiche
                ' Rows for which ClienteEsistenteInGriglia returns True on the Codice are skipped,
                ' so pressing the button again adds only customers not yet listed.
                If Not ClienteEsistenteInGriglia(Dr("Codice")) Then
                    GrigliaClienti.Rows.Add()
                    ' RowCount - 1 addresses the row just added; cells 0, 1 and 2 receive Indice,
                    ' Codice and RagioneSociale in that order.
                    GrigliaClienti.Rows(GrigliaClienti.RowCount - 1).Cells(0).Value = Dr("Indice")
                    GrigliaClienti.Rows(GrigliaClienti.RowCount - 1).Cells(1).Value = Dr("Codice")
                    GrigliaClienti.Rows(GrigliaClienti.RowCount - 1).Cells(2).Value = Dr("RagioneSociale")
                End If
            Next
        Else
            ' The cursor is reset before the warning so it is not shown with the wait cursor; the
            ' clean-up steps below still run in this branch too.
            Me.Cursor = Cursors.Default
            MsgBox("Attenzione, non ci sono clienti con la funzione ""Creazione Multipla Doc."" attiva in archivio!", MsgBoxStyle.Exclamation)
        End If
        ' Runs whether or not any customer was found, then selection is cleared and focus goes
        ' back to the business name field.
        PulisciCampiAnagrafica()

        GrigliaClienti.ClearSelection()
        Me.Cursor = Cursors.Default
        RagioneSociale.Focus()
    End Sub
    Sub CaricaMagazzini()
        ' Any error inside the procedure is skipped and execution carries on with the next line,
        ' until error handling is reset at the end.
        On Error Resume Next
        CodiceMagazzino.Text = ""
        CodiceMagazzino.Items.Clear()
        Magazzino.Text = ""
        Magazzino.Items.Clear()
        ' Rows 1 to 20 of VMagazzini give code in column 1 and description in column 2; rows with
        ' an empty code are skipped in both lists, so item i of CodiceMagazzino always pairs with
        ' item i of Magazzino.
        If g_EsistenzaPiuMagazzini Then
            For i = 1 To 20
                If VMagazzini(i, 1) <> "" Then
                    CodiceMagazzino.Items.Add(VMagazzini(i, 1))
                    Magazzino.Items.Add(VMagazzini(i, 2))
                End If
            Next
            ' Setting the text after filling shows the global default warehouse as the current
            ' choice.
            CodiceMagazzino.Text = g_CodiceMagazzino
            Magazzino.Text = g_DescrizioneMagazzino
        Else
            ' With a single warehouse each combo holds only the global default, one item each, so
            ' the index pairing still holds.
            CodiceMagazzino.Items.Add(g_CodiceMagazzino)
            Magazzino.Items.Add(g_DescrizioneMagazzino)
            CodiceMagazzino.Text = g_CodiceMagazzino
            Magazzino.Text = g_DescrizioneMagazzino

        End If
        On Error GoTo 0
    End Sub
    Private Sub Magazzino_SelectedIndexChanged(sender As Object, e As EventArgs) Handles _
      Magazzino.SelectedIndexChanged
        ' Relies on the two lists being index-aligned: choosing the third description puts the
        ' third code in CodiceMagazzino.
        CodiceMagazzino.Text = CodiceMagazzino.Items(Magazzino.SelectedIndex)
        ' The article grid is reloaded and the current search reapplied only while the articles
        ' box is shown, so the list reflects the newly chosen warehouse.
        If GroupBoxArticoli.Visible Then
            AggiornaGrigliaArticoli()
            CercaInGriglia()
        End If
        Modificato = True

    End Sub
    Private Sub CodiceMagazzino_SelectedIndexChanged(sender As Object, e As EventArgs) Handles _
      CodiceMagazzino.SelectedIndexChanged
        ' Reverse mapping from code to description by the same index; this handler does not set
        ' Modificato itself.
        Magazzino.Text = Magazzino.Items(CodiceMagazzino.SelectedIndex)
    End Sub
    Sub PulisciGrigliaRighe()
        ' The grid is hidden and unbound while it is rebuilt; reducing to one row drops existing
        ' rows before all columns are removed.
        RigheCreazioneMultiplaDocumenti.Visible = False
        RigheCreazioneMultiplaDocumenti.DataSource = Nothing
        RigheCreazioneMultiplaDocumenti.RowCount = 1
        ' Under Mono removing columns below a current cell fails: the cell is released first.
        RigheCreazioneMultiplaDocumenti.CurrentCell = Nothing
        RigheCreazioneMultiplaDocumenti.ColumnCount = 0


        RigheCreazioneMultiplaDocumenti.Refresh()

        Dim ColCodice As DataGridViewTextBoxColumn
        ColCodice = New DataGridViewTextBoxColumn
        'prima colonna
        ColCodice.HeaderText = "Codice"
        ColCodice.DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
        ColCodice.MinimumWidth = 55

        Dim ColNome As DataGridViewTextBoxColumn
        ColNome = New DataGridViewTextBoxColumn
        'seconda colonna
        ColNome.HeaderText = "Descrizione"
        ColNome.DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
        ColNome.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        Dim ColImponibile, ColIvato, ColuDAge, ColQtà, ColTotale As DataGridViewTextBoxColumn
        Dim Su, Giu As DataGridViewButtonColumn
        Dim ColCodIva, ColCodMag As DataGridViewComboBoxColumn
        Dim ColumnArticolo As DataGridViewCheckBoxColumn
        Dim ColumnScarico As DataGridViewCheckBoxColumn
        Dim ColumnSeriale As DataGridViewTextBoxColumn
        Dim ColSconti As DataGridViewTextBoxColumn
        Dim Colsc1 As DataGridViewTextBoxColumn
        Dim Colsc2 As DataGridViewTextBoxColumn
        ' Each combo column starts with an empty item so a blank cell value has a matching entry;
        ' the remaining items are the UM values of TabellaUM in table order.
        Dim ColumnUM As DataGridViewComboBoxColumn = New DataGridViewComboBoxColumn
        With ColumnUM
            .DataPropertyName = "UM"
            .HeaderText = "U.M."
            .DropDownWidth = 160
            .MaxDropDownItems = 3
            .FlatStyle = FlatStyle.Flat
            .Items.Add("")

            For j = 0 To DataSetGenericoDiAppoggio.Tables("TabellaUM").Rows.Count - 1
                .Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaUM").Rows(j)("UM"))
            Next
            .ReadOnly = False
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
        End With

        ColuDAge = New DataGridViewTextBoxColumn
        ColuDAge.HeaderText = "Q.tà"
        ColuDAge.DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight

        ColQtà = New DataGridViewTextBoxColumn
        ' This quantity column has an empty header, unlike the Q.tà column before it.
        ColQtà.HeaderText = ""
        ColQtà.DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight
        ColSconti = New DataGridViewTextBoxColumn
        ColSconti.HeaderCell.Style.Font = New Font("Arial", 9, FontStyle.Underline)
        ColSconti.HeaderText = "Sconti"
        ColSconti.DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
        Colsc1 = New DataGridViewTextBoxColumn
        Colsc1.HeaderText = "Sc.1"
        Colsc1.HeaderCell.Style.Font = New Font("Arial", 9, FontStyle.Underline)
        Colsc1.DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
        Colsc2 = New DataGridViewTextBoxColumn
        Colsc2.HeaderText = "Sc.2"
        Colsc2.HeaderCell.Style.Font = New Font("Arial", 9, FontStyle.Underline)
        Colsc2.DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter

        ' Same pattern as the U.M. column: an empty item, then every Codice of TabellaIVA, with
        ' the back colour taken from F_Documenti.ColoreIva.
        ColCodIva = New DataGridViewComboBoxColumn
        With ColCodIva
            .DataPropertyName = "CodIva"
            .HeaderText = "Iva"
            .DropDownWidth = 160
            .MaxDropDownItems = 3
            .FlatStyle = FlatStyle.Flat
            .Items.Add("")

            .DefaultCellStyle.BackColor = F_Documenti.ColoreIva.BackColor
            For j = 0 To DataSetGenericoDiAppoggio.Tables("TabellaIVA").Rows.Count - 1
                .Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaIVA").Rows(j)("Codice"))
            Next
            .ReadOnly = False
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
        End With
        ColTotale = New DataGridViewTextBoxColumn
        ColTotale.HeaderText = "Totale €"
        ColTotale.DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight
        ' Su and Giu are button columns that show the same arrow text on every row because
        ' UseColumnTextForButtonValue is True.
        Su = New DataGridViewButtonColumn()
        Su.Text = "↑"
        Su.DefaultCellStyle.Font = New Font("Verdana", 8, FontStyle.Regular)
        Su.DefaultCellStyle.ForeColor = Color.FromArgb(64, 64, 64)

        Su.DataPropertyName = ""
        Su.UseColumnTextForButtonValue = True
        Su.HeaderText = ""
        Su.Name = ""
        Su.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Su.Width = 20
        Giu = New DataGridViewButtonColumn()
        Giu.Text = "↓"
        Giu.DefaultCellStyle.Font = New Font("Verdana", 8, FontStyle.Regular)
        Giu.DefaultCellStyle.ForeColor = Color.FromArgb(64, 64, 64)

        Giu.DataPropertyName = ""
        Giu.UseColumnTextForButtonValue = True
        Giu.HeaderText = ""
        Giu.Name = ""
        Giu.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Giu.Width = 20

        ColumnArticolo = New DataGridViewCheckBoxColumn
        ColumnArticolo.HeaderText = "Articolo"

        ColumnScarico = New DataGridViewCheckBoxColumn
        ColumnScarico.HeaderText = "Scarica"
        ColumnSeriale = New DataGridViewTextBoxColumn
        ' The header text comes from g_NomeCodiceIdentificativoArticolo; this column is hidden
        ' later by DimensionaGrigliaRighe.
        ColumnSeriale.HeaderText = g_NomeCodiceIdentificativoArticolo

        ColumnSeriale.DefaultCellStyle.BackColor = Color.White
        ColumnSeriale.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        ColImponibile = New DataGridViewTextBoxColumn
        ColImponibile.HeaderText = "Imponibile"
        ColImponibile.DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight

        ColIvato = New DataGridViewTextBoxColumn
        ColIvato.HeaderText = "Iva"
        ColIvato.DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight

        ' The column headed Ivato goes at NumColIvato (17), while ColIvato, headed Iva, sits at
        ' the literal index 16.
        Dim ColumnTotale As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn
        ColumnTotale.HeaderText = "Ivato"
        ColumnTotale.DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight

        ColCodMag = New DataGridViewComboBoxColumn
        With ColCodMag
            .DataPropertyName = "CodiceMagazzino"

            .HeaderText = "Cod. Mag."
            .DropDownWidth = 160
            .MaxDropDownItems = 3
            .FlatStyle = FlatStyle.Flat

            .Items.Add("")
            ' Items here join code and description as "code - description", unlike
            ' CaricaMagazzini, which keeps them in separate lists; a value put in this column must
            ' match that combined text or the empty item.
            For j As Integer = 1 To 20
                If VMagazzini(j, 1) <> "" Then
                    .Items.Add(VMagazzini(j, 1) & " - " & VMagazzini(j, 2))
                End If

            Next
            .ReadOnly = False
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
        End With

        ' Insertion runs in ascending order, so each index equals the column count at that moment.
        RigheCreazioneMultiplaDocumenti.Columns.Insert(0, ColCodice)
        RigheCreazioneMultiplaDocumenti.Columns.Insert(1, ColNome)
        RigheCreazioneMultiplaDocumenti.Columns.Insert(2, ColumnUM)
        RigheCreazioneMultiplaDocumenti.Columns.Insert(3, ColuDAge)
        RigheCreazioneMultiplaDocumenti.Columns.Insert(4, ColQtà)
        RigheCreazioneMultiplaDocumenti.Columns.Insert(5, ColSconti)
        RigheCreazioneMultiplaDocumenti.Columns.Insert(6, Colsc1)
        RigheCreazioneMultiplaDocumenti.Columns.Insert(7, Colsc2)
        RigheCreazioneMultiplaDocumenti.Columns.Insert(8, ColCodIva)
        RigheCreazioneMultiplaDocumenti.Columns.Insert(9, ColTotale)
        RigheCreazioneMultiplaDocumenti.Columns.Insert(NumColSeriale, ColumnSeriale)
        RigheCreazioneMultiplaDocumenti.Columns.Insert(NumColSu, Su)
        RigheCreazioneMultiplaDocumenti.Columns.Insert(NumColGiu, Giu)
        RigheCreazioneMultiplaDocumenti.Columns.Insert(NumColArticolo, ColumnArticolo)
        RigheCreazioneMultiplaDocumenti.Columns.Insert(NumColScarica, ColumnScarico)
        RigheCreazioneMultiplaDocumenti.Columns.Insert(NumColImponibile, ColImponibile)
        RigheCreazioneMultiplaDocumenti.Columns.Insert(16, ColIvato)
        RigheCreazioneMultiplaDocumenti.Columns.Insert(NumColIvato, ColumnTotale)

        RigheCreazioneMultiplaDocumenti.Columns.Insert(NumColCodiceMagazzino, ColCodMag)

        ' Columns 0 to NumColCodiceMagazzino (19 columns) are made not sortable, so header clicks
        ' cannot reorder the rows; all but column 0 lose user resizing.
        For j = 0 To NumColCodiceMagazzino
            RigheCreazioneMultiplaDocumenti.Columns(j).SortMode = DataGridViewColumnSortMode.NotSortable
            If j <> 0 Then
                RigheCreazioneMultiplaDocumenti.Columns(j).Resizable = DataGridViewTriState.False
            End If
        Next
        ' Sizing needs the columns to exist, so it follows the inserts; the grid is shown again
        ' only afterwards.
        DimensionaGrigliaRighe()
        RigheCreazioneMultiplaDocumenti.Visible = True
        RigheCreazioneMultiplaDocumenti.ClearSelection()
    End Sub
    Sub DimensionaGrigliaRighe()
        ' With zero or one column the fixed indexes below would be out of range, so the method
        ' exits before PulisciGrigliaRighe has built the grid.
        If RigheCreazioneMultiplaDocumenti.ColumnCount <= 1 Then Exit Sub
        RigheCreazioneMultiplaDocumenti.Columns(0).Width = 105
        RigheCreazioneMultiplaDocumenti.Columns(1).Width = 340
        RigheCreazioneMultiplaDocumenti.Columns(2).Width = 52
        RigheCreazioneMultiplaDocumenti.Columns(3).Width = 70
        RigheCreazioneMultiplaDocumenti.Columns(4).Width = 90
        RigheCreazioneMultiplaDocumenti.Columns(5).Width = 80
        RigheCreazioneMultiplaDocumenti.Columns(6).Width = 40
        RigheCreazioneMultiplaDocumenti.Columns(7).Width = 40
        ' The two single discount columns are hidden while the combined Sconti column stays
        ' visible.
        RigheCreazioneMultiplaDocumenti.Columns(6).Visible = False
        RigheCreazioneMultiplaDocumenti.Columns(7).Visible = False
        RigheCreazioneMultiplaDocumenti.Columns(8).Width = 70
        RigheCreazioneMultiplaDocumenti.Columns(9).Width = 100
        ' The Totale € column is read-only and drawn in bold grey.
        RigheCreazioneMultiplaDocumenti.Columns(9).ReadOnly = True
        RigheCreazioneMultiplaDocumenti.Columns(9).DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        RigheCreazioneMultiplaDocumenti.Columns(9).DefaultCellStyle.ForeColor = Color.DimGray
        RigheCreazioneMultiplaDocumenti.Columns(NumColSu).Width = 20
        RigheCreazioneMultiplaDocumenti.Columns(NumColGiu).Width = 20
        ' The article, unload, taxable, VAT and VAT-inclusive columns are hidden; their widths are
        ' still set so they have a size if shown.
        RigheCreazioneMultiplaDocumenti.Columns(NumColArticolo).Visible = False
        RigheCreazioneMultiplaDocumenti.Columns(NumColScarica).Visible = False
        RigheCreazioneMultiplaDocumenti.Columns(NumColImponibile).Visible = False
        RigheCreazioneMultiplaDocumenti.Columns(NumColImponibile).Width = 80
        RigheCreazioneMultiplaDocumenti.Columns(16).Visible = False
        RigheCreazioneMultiplaDocumenti.Columns(16).Width = 80
        RigheCreazioneMultiplaDocumenti.Columns(NumColIvato).Visible = False

        RigheCreazioneMultiplaDocumenti.Columns(NumColIvato).Width = 80
        ' The warehouse code column follows the VisualizzaMagazziniInRighe check box, so this
        ' method must run again when that box changes.
        RigheCreazioneMultiplaDocumenti.Columns(NumColCodiceMagazzino).Visible = VisualizzaMagazziniInRighe.Checked

        RigheCreazioneMultiplaDocumenti.Columns(NumColSeriale).Visible = False

        ' A stored value of 0 means no saved width: a stored 420 gives column 1 a width of 420,
        ' while 0 falls back to 340.
        If LeggiVarDouble("F_CreazioneMultiplaDocumenti_DimColonna1") <> 0 Then
            RigheCreazioneMultiplaDocumenti.Columns(1).Width = LeggiVarDouble("F_CreazioneMultiplaDocumenti_DimColonna1")
        Else
            RigheCreazioneMultiplaDocumenti.Columns(1).Width = 340
        End If
        RigheCreazioneMultiplaDocumenti.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        ' Column 0 gets resizing back here; its saved width is applied only when nonzero,
        ' otherwise the 105 set above stays.
        RigheCreazioneMultiplaDocumenti.Columns(0).Resizable = DataGridViewTriState.True
        If LeggiVarDouble("F_CreazioneMultiplaDocumenti_DimColonna0") <> 0 Then
            RigheCreazioneMultiplaDocumenti.Columns(0).Width = LeggiVarDouble("F_CreazioneMultiplaDocumenti_DimColonna0")
        End If
    End Sub
    Private Sub RigheCreazioneMultiplaDocumenti_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles _
      RigheCreazioneMultiplaDocumenti.CellValueChanged
        ' Any cell change marks the form modified; MantieniValoreCellaInModifica decides whether
        ' the cell's formatted value is also copied into ValoreCellaRighe.
        Modificato = True
        If MantieniValoreCellaInModifica(RigheCreazioneMultiplaDocumenti, e) Then
            ValoreCellaRighe = RigheCreazioneMultiplaDocumenti.Rows(e.RowIndex).Cells(e.ColumnIndex).FormattedValue
        End If

    End Sub
End Class
