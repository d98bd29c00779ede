' Partial form class that builds the columns of four DataGridView grids (documents, articles and
' two grids of scadenze) and routes clicks on a scadenza's button column to a modal editing form.
' DimensionaGriglie rebuilds the columns of all four grids and InserisciDati fills them under a
' wait cursor, so the columns must exist before the fill runs. Both scadenze grids use the same
' eight-column layout, with the hidden key in column 0 and the button in column 7. For that reason
' the mouse-move handlers show a hand cursor only over column 7. On GrigliaScadenzeSaldate the
' click handler reads the key from column 0 of the current row, stores it in g_IndiceScadenza and
' opens F_InserimentoScadenza.
Partial Public Class F_Commessa
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Column 7 is the button column that DimensionaGrigliaScadenzeSaldate inserts into this grid,
    ''' so the hand cursor marks the cell that can be clicked. Every other column, including the
    ''' hidden key column 0, gets the default cursor again.
    ''' </summary>
    Private Sub GrigliaScadenzeDaSaldare_CellMouseMove(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GrigliaScadenzeDaSaldare.CellMouseMove
        If e.ColumnIndex = 7 Then
            Me.Cursor = Cursors.Hand
        Else
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Releasing the mouse button clears any highlight the click left on this grid.
    ''' </summary>
    Private Sub GrigliaScadenzeSaldate_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles GrigliaScadenzeSaldate.MouseUp
        GrigliaScadenzeSaldate.ClearSelection()
    End Sub

    ''' <summary>
    ''' Clearing the selection inside SelectionChanged means rows never stay highlighted in this
    ''' grid. ClearSelection leaves CurrentCell alone, so the click handler can still find the
    ''' clicked cell through CurrentCellAddress.
    ''' </summary>
    Private Sub GrigliaScadenzeSaldate_SelectionChanged(sender As Object, e As System.EventArgs) Handles GrigliaScadenzeSaldate.SelectionChanged
        GrigliaScadenzeSaldate.ClearSelection()
    End Sub

    ''' <summary>
    ''' Acts only on clicks in column 7, the button column. It reads the key from column 0 of the
    ''' current row, asks for confirmation and opens F_InserimentoScadenza as a modal dialog for
    ''' that scadenza.
    ''' </summary>
    Private Sub GrigliaScadenzeSaldate_Click(sender As Object, e As System.EventArgs) Handles GrigliaScadenzeSaldate.Click
        ' With Resume Next, any error below (for example no current row) skips to the next
        ' statement instead of stopping the handler. The steps that follow can then run on values
        ' that were never set.
        On Error Resume Next
        Dim pos As Point
        ' CurrentCellAddress gives the column index in X and the row index in Y. The current cell
        ' is used instead of the selection because the other handlers keep clearing the selection.
        pos = GrigliaScadenzeSaldate.CurrentCellAddress
        If pos.X = 7 Then
            ' Column 0 is the hidden IndiceScadenza column. A row whose key Val reads as 0, such
            ' as an empty cell (Val of "" is 0), has no scadenza to open, so the click is ignored.
            If Val(GrigliaScadenzeSaldate.Rows(GrigliaScadenzeSaldate.CurrentRow.Index).Cells(0).Value) = 0 Then
                Exit Sub
            End If
            ' Confirmation runs before any state changes. Answering No leaves g_IndiceScadenza
            ' unchanged and opens nothing.
            If MsgBox("Aprire la scadenza selezionata?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbNo Then
                Exit Sub
            End If
            ' The key goes to the shared g_IndiceScadenza, which the dialog can read. For example,
            ' a column 0 cell showing "125" sets it to 125.
            g_IndiceScadenza = Val(GrigliaScadenzeSaldate.Rows(GrigliaScadenzeSaldate.CurrentRow.Index).Cells(0).FormattedValue)
            ' Closing the default instance first means ShowDialog does not run on a form that is
            ' already visible, because WinForms refuses to show a visible form modally.
            F_InserimentoScadenza.Close()
            F_InserimentoScadenza.ShowDialog()
            ' Runs only after the modal dialog has closed, and passes this form to
            ' ActivatedDopoShowDialog.
            ActivatedDopoShowDialog(Me)
        End If
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Resets the cursor when the pointer leaves a cell, so the hand from column 7 does not stay
    ''' once the mouse is off the grid.
    ''' </summary>
    Private Sub GrigliaScadenzeSaldate_CellMouseLeave(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GrigliaScadenzeSaldate.CellMouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same rule as the other scadenze grid: column 7 holds the button, so only that column shows
    ''' the hand cursor.
    ''' </summary>
    Private Sub GrigliaScadenzeSaldate_CellMouseMove(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GrigliaScadenzeSaldate.CellMouseMove
        If e.ColumnIndex = 7 Then
            Me.Cursor = Cursors.Hand
        Else
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the columns of all four grids in sequence. Each called method removes the grid's
    ''' existing columns first, so calling this more than once does not duplicate columns.
    ''' </summary>
    Public Sub DimensionaGriglie()
        DimensionaGrigliaDocumenti()
        DimensionaGrigliaArticoli()
        DimensionaGrigliaScadenzeSaldate()
        DimensionaGrigliaScadenzeDaSaldare()
    End Sub

    ''' <summary>
    ''' Builds the twelve columns of GrigliaDocumenti. Column 0 holds the hidden document key and
    ''' column 11 holds a button column, and code that reads the grid depends on these fixed
    ''' indexes.
    ''' </summary>
    Public Sub DimensionaGrigliaDocumenti()
        Dim ColonnaIndice As System.Windows.Forms.DataGridViewTextBoxColumn                        '0
        Dim ColonnaCodice As System.Windows.Forms.DataGridViewTextBoxColumn                        '1
        Dim ColonnaTipo As System.Windows.Forms.DataGridViewTextBoxColumn                          '2
        Dim ColonnaN As System.Windows.Forms.DataGridViewTextBoxColumn                             '3
        Dim ColonnaSuffisso As System.Windows.Forms.DataGridViewTextBoxColumn                      '4
        Dim ColonnaData As System.Windows.Forms.DataGridViewTextBoxColumn                          '5
        Dim ColonnaRagSoc As System.Windows.Forms.DataGridViewTextBoxColumn                        '6
        Dim ColonnaTotaleIva As System.Windows.Forms.DataGridViewTextBoxColumn                     '7
        Dim ColonnaTotaleImponibile As System.Windows.Forms.DataGridViewTextBoxColumn              '8
        Dim ColonnaTotale As System.Windows.Forms.DataGridViewTextBoxColumn                        '9
        Dim ColonnaDovuto As System.Windows.Forms.DataGridViewTextBoxColumn                        '10
        Dim ColonnaApri As System.Windows.Forms.DataGridViewButtonColumn                           '11

        ' The grid is hidden while its columns are torn down and rebuilt, then shown again at the
        ' end, so partial layouts are never painted.
        GrigliaDocumenti.Visible = False
        ' The grid is unbound first because RowCount cannot be set while a DataSource is attached.
        ' The grid is then in unbound mode for the later fill.
        GrigliaDocumenti.DataSource = Nothing
        GrigliaDocumenti.RowCount = 1
        GrigliaDocumenti.CurrentCell = Nothing
        ' Setting ColumnCount to 0 removes every existing column, and the rows with them, so the
        ' inserts below start from an empty grid.
        GrigliaDocumenti.ColumnCount = 0
        GrigliaDocumenti.Refresh()

        ' The key column is given a width even though it is hidden further down, in case it is
        ' made visible.
        ColonnaIndice = New System.Windows.Forms.DataGridViewTextBoxColumn
        ColonnaIndice.HeaderText = "IndiceDocumento"
        ColonnaIndice.Width = 100

        ColonnaCodice = New System.Windows.Forms.DataGridViewTextBoxColumn
        ColonnaCodice.HeaderText = "Codice"
        ColonnaCodice.Width = 80

        ColonnaTipo = New System.Windows.Forms.DataGridViewTextBoxColumn
        ColonnaTipo.HeaderText = "Tipo"
        ColonnaTipo.Width = 180

        ColonnaN = New System.Windows.Forms.DataGridViewTextBoxColumn
        ColonnaN.HeaderText = "N°"
        ColonnaN.Width = 50

        ColonnaSuffisso = New System.Windows.Forms.DataGridViewTextBoxColumn
        ColonnaSuffisso.HeaderText = "S."
        ColonnaSuffisso.Width = 30

        ColonnaData = New System.Windows.Forms.DataGridViewTextBoxColumn
        ColonnaData.HeaderText = "Data"
        ' Dates are centred, while the four amount columns below are right-aligned in bold Arial 9
        ' so that figures line up.
        ColonnaData.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ColonnaData.Width = 90

        ColonnaRagSoc = New System.Windows.Forms.DataGridViewTextBoxColumn
        ColonnaRagSoc.HeaderText = "Ragione Sociale"
        ColonnaRagSoc.Width = 340
        ' Ragione Sociale is the only Fill column in this grid, so it takes the width left after
        ' the fixed visible columns. Those add up to 80+180+50+30+90+90+90+90+90+40 = 830 pixels.
        ColonnaRagSoc.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        ColonnaTotaleIva = New System.Windows.Forms.DataGridViewTextBoxColumn
        ColonnaTotaleIva.HeaderText = "Iva"
        ColonnaTotaleIva.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColonnaTotaleIva.Width = 90
        ColonnaTotaleIva.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)

        ColonnaTotaleImponibile = New System.Windows.Forms.DataGridViewTextBoxColumn
        ColonnaTotaleImponibile.HeaderText = "Imponibile"
        ColonnaTotaleImponibile.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColonnaTotaleImponibile.Width = 90
        ColonnaTotaleImponibile.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)

        ColonnaTotale = New System.Windows.Forms.DataGridViewTextBoxColumn
        ColonnaTotale.HeaderText = "Totale"
        ColonnaTotale.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColonnaTotale.Width = 90
        ColonnaTotale.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)

        ColonnaDovuto = New System.Windows.Forms.DataGridViewTextBoxColumn
        ColonnaDovuto.HeaderText = "Dovuto"
        ColonnaDovuto.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColonnaDovuto.Width = 90
        ColonnaDovuto.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)

        ' Button column at index 11. UseColumnTextForButtonValue is set to True and then to False,
        ' so the last assignment is the one that stays in effect. HeaderText and Name are both
        ' empty.
        ColonnaApri = New System.Windows.Forms.DataGridViewButtonColumn
        ColonnaApri.Text = "Apri"
        ColonnaApri.DefaultCellStyle.Font = New Font("Arial", 8, FontStyle.Regular)
        ColonnaApri.DataPropertyName = ""
        ColonnaApri.UseColumnTextForButtonValue = True
        ColonnaApri.HeaderText = ""
        ColonnaApri.Name = ""
        ColonnaApri.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ColonnaApri.UseColumnTextForButtonValue = False
        ColonnaApri.Width = 40


        ' Each column is inserted at an explicit index matching the trailing index comments on the
        ' declarations. Handlers that test a column number depend on this order.
        GrigliaDocumenti.Columns.Insert(0, ColonnaIndice)
        GrigliaDocumenti.Columns.Insert(1, ColonnaCodice)
        GrigliaDocumenti.Columns.Insert(2, ColonnaTipo)
        GrigliaDocumenti.Columns.Insert(3, ColonnaN)
        GrigliaDocumenti.Columns.Insert(4, ColonnaSuffisso)
        GrigliaDocumenti.Columns.Insert(5, ColonnaData)
        GrigliaDocumenti.Columns.Insert(6, ColonnaRagSoc)
        GrigliaDocumenti.Columns.Insert(7, ColonnaTotaleIva)
        GrigliaDocumenti.Columns.Insert(8, ColonnaTotaleImponibile)
        GrigliaDocumenti.Columns.Insert(9, ColonnaTotale)
        GrigliaDocumenti.Columns.Insert(10, ColonnaDovuto)
        GrigliaDocumenti.Columns.Insert(11, ColonnaApri)

        ' The document key stays in the row for code to read, but the user never sees it.
        GrigliaDocumenti.Columns(0).Visible = False

        ' Every column is made non-sortable, so clicking a header never reorders the rows and the
        ' rows keep the order in which they were filled.
        For intRiga As Integer = 0 To GrigliaDocumenti.ColumnCount - 1
            GrigliaDocumenti.Columns(intRiga).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' The grid is shown only after all columns exist. ClearSelection then removes the
        ' highlight WinForms would otherwise put on the first cell.
        GrigliaDocumenti.Visible = True
        GrigliaDocumenti.ClearSelection()
    End Sub

    ''' <summary>
    ''' Builds the eleven columns of GrigliaArticoli with the same reset sequence as the documents
    ''' grid. This grid has no hidden key column and no button column, so all eleven columns are
    ''' visible.
    ''' </summary>
    Public Sub DimensionaGrigliaArticoli()
        Dim ColonnaChiave As System.Windows.Forms.DataGridViewTextBoxColumn
        Dim ColonnaCodice As System.Windows.Forms.DataGridViewTextBoxColumn
        Dim ColonnaDescrizione As System.Windows.Forms.DataGridViewTextBoxColumn
        Dim ColonnaUm As System.Windows.Forms.DataGridViewTextBoxColumn
        Dim ColonnaQtaMov As System.Windows.Forms.DataGridViewTextBoxColumn
        Dim ColonnaQtaGiacDoc As System.Windows.Forms.DataGridViewTextBoxColumn
        Dim ColonnaElementoConto As System.Windows.Forms.DataGridViewTextBoxColumn
        Dim ColonnaQtaScaglione As System.Windows.Forms.DataGridViewTextBoxColumn
        Dim ColonnaImpUn As System.Windows.Forms.DataGridViewTextBoxColumn
        Dim ColonnaCodIva As System.Windows.Forms.DataGridViewTextBoxColumn
        Dim ColonnaTotale As System.Windows.Forms.DataGridViewTextBoxColumn

        ' Hide, unbind, reset the row count, clear the current cell and drop all columns, in that
        ' order, as in the other grids, so that RowCount can be set and the rebuild starts empty.
        GrigliaArticoli.Visible = False
        GrigliaArticoli.DataSource = Nothing
        GrigliaArticoli.RowCount = 1
        GrigliaArticoli.CurrentCell = Nothing
        GrigliaArticoli.ColumnCount = 0
        GrigliaArticoli.Refresh()

        ColonnaChiave = New System.Windows.Forms.DataGridViewTextBoxColumn
        ColonnaChiave.HeaderText = "Riferimento"
        ColonnaChiave.Width = 220

        ColonnaCodice = New System.Windows.Forms.DataGridViewTextBoxColumn
        ColonnaCodice.HeaderText = "Codice"
        ColonnaCodice.Width = 110

        ColonnaDescrizione = New System.Windows.Forms.DataGridViewTextBoxColumn
        ColonnaDescrizione.HeaderText = "Descrizione"
        ColonnaDescrizione.Width = 400
        ' Descrizione is the only Fill column here, so it takes the width left after the fixed
        ' columns.
        ColonnaDescrizione.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        ColonnaUm = New System.Windows.Forms.DataGridViewTextBoxColumn
        ColonnaUm.HeaderText = "UM"
        ColonnaUm.Width = 50

        ColonnaQtaMov = New System.Windows.Forms.DataGridViewTextBoxColumn
        ColonnaQtaMov.HeaderText = "Scarico"
        ' The five numeric columns from Scarico to Imp. Un., and Totale, are right-aligned in bold
        ' so quantities and amounts line up. The Iva column stays left-aligned and in normal
        ' weight.
        ColonnaQtaMov.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColonnaQtaMov.Width = 70
        ColonnaQtaMov.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)

        ColonnaQtaGiacDoc = New System.Windows.Forms.DataGridViewTextBoxColumn
        ColonnaQtaGiacDoc.HeaderText = "Carico"
        ColonnaQtaGiacDoc.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColonnaQtaGiacDoc.Width = 70
        ColonnaQtaGiacDoc.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)

        ColonnaElementoConto = New System.Windows.Forms.DataGridViewTextBoxColumn
        ColonnaElementoConto.HeaderText = "Ord. C."
        ColonnaElementoConto.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColonnaElementoConto.Width = 70
        ColonnaElementoConto.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)

        ColonnaQtaScaglione = New System.Windows.Forms.DataGridViewTextBoxColumn
        ColonnaQtaScaglione.HeaderText = "Ord. F."
        ColonnaQtaScaglione.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColonnaQtaScaglione.Width = 70
        ColonnaQtaScaglione.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)

        ColonnaImpUn = New System.Windows.Forms.DataGridViewTextBoxColumn
        ColonnaImpUn.HeaderText = "Imp. Un."
        ColonnaImpUn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColonnaImpUn.Width = 80
        ColonnaImpUn.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)

        ColonnaCodIva = New System.Windows.Forms.DataGridViewTextBoxColumn
        ColonnaCodIva.HeaderText = "Iva"
        ColonnaCodIva.Width = 40

        ColonnaTotale = New System.Windows.Forms.DataGridViewTextBoxColumn
        ColonnaTotale.HeaderText = "Totale"
        ColonnaTotale.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColonnaTotale.Width = 80
        ColonnaTotale.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)

        ' Inserted at fixed indexes 0 to 10 in declaration order.
        GrigliaArticoli.Columns.Insert(0, ColonnaChiave)
        GrigliaArticoli.Columns.Insert(1, ColonnaCodice)
        GrigliaArticoli.Columns.Insert(2, ColonnaDescrizione)
        GrigliaArticoli.Columns.Insert(3, ColonnaUm)
        GrigliaArticoli.Columns.Insert(4, ColonnaQtaMov)
        GrigliaArticoli.Columns.Insert(5, ColonnaQtaGiacDoc)
        GrigliaArticoli.Columns.Insert(6, ColonnaElementoConto)
        GrigliaArticoli.Columns.Insert(7, ColonnaQtaScaglione)
        GrigliaArticoli.Columns.Insert(8, ColonnaImpUn)
        GrigliaArticoli.Columns.Insert(9, ColonnaCodIva)
        GrigliaArticoli.Columns.Insert(10, ColonnaTotale)

        ' Header clicks cannot sort this grid either, so row order stays as filled.
        For intRiga As Integer = 0 To GrigliaArticoli.ColumnCount - 1
            GrigliaArticoli.Columns(intRiga).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        GrigliaArticoli.Visible = True
        GrigliaArticoli.ClearSelection()
    End Sub

    ''' <summary>
    ''' Despite its name, this method resets and rebuilds GrigliaScadenzeDaSaldare. It creates the
    ''' eight-column layout whose column 7 button is the one the DaSaldare mouse-move handler
    ''' checks.
    ''' </summary>
    Public Sub DimensionaGrigliaScadenzeSaldate()
        Dim ColonnaChiave As System.Windows.Forms.DataGridViewTextBoxColumn                     '0
        Dim ColonnaData As System.Windows.Forms.DataGridViewTextBoxColumn                       '1
        Dim ColonnaRagioneSociale As System.Windows.Forms.DataGridViewTextBoxColumn             '2
        Dim ColonnaDescrizione As System.Windows.Forms.DataGridViewTextBoxColumn                '3
        Dim ColonnaRiferimento As System.Windows.Forms.DataGridViewTextBoxColumn               '4
        Dim ColonnaDare As System.Windows.Forms.DataGridViewTextBoxColumn                 '5
        Dim ColonnaAvere As System.Windows.Forms.DataGridViewTextBoxColumn                '6
        Dim ColonnaApri As System.Windows.Forms.DataGridViewButtonColumn                        '7


        ' Same teardown as the other grids: hide, unbind so RowCount can be set, clear the current
        ' cell, remove all columns, repaint.
        GrigliaScadenzeDaSaldare.Visible = False
        GrigliaScadenzeDaSaldare.DataSource = Nothing
        GrigliaScadenzeDaSaldare.RowCount = 1
        GrigliaScadenzeDaSaldare.CurrentCell = Nothing
        GrigliaScadenzeDaSaldare.ColumnCount = 0
        GrigliaScadenzeDaSaldare.Refresh()

        ColonnaChiave = New System.Windows.Forms.DataGridViewTextBoxColumn
        ColonnaChiave.HeaderText = "IndiceScadenza"
        ColonnaChiave.Width = 80

        ColonnaData = New System.Windows.Forms.DataGridViewTextBoxColumn
        ColonnaData.HeaderText = "Data"
        ColonnaData.Width = 80

        ColonnaRagioneSociale = New System.Windows.Forms.DataGridViewTextBoxColumn
        ColonnaRagioneSociale.HeaderText = "Ragione Sociale"
        ColonnaRagioneSociale.Width = 350
        ' Ragione Sociale, Descrizione and Riferimento are all Fill columns, so they share the
        ' width left after Data, Dare, Avere, the button and the hidden key.
        ColonnaRagioneSociale.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        ColonnaDescrizione = New System.Windows.Forms.DataGridViewTextBoxColumn
        ColonnaDescrizione.HeaderText = "Descrizione"
        ColonnaDescrizione.Width = 200
        ColonnaDescrizione.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        ColonnaRiferimento = New System.Windows.Forms.DataGridViewTextBoxColumn
        ColonnaRiferimento.HeaderText = "Riferimento"
        ColonnaRiferimento.Width = 300
        ColonnaRiferimento.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        ColonnaDare = New System.Windows.Forms.DataGridViewTextBoxColumn
        ColonnaDare.HeaderText = "Dare"
        ColonnaDare.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColonnaDare.Width = 105
        ColonnaDare.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)

        ColonnaAvere = New System.Windows.Forms.DataGridViewTextBoxColumn
        ColonnaAvere.HeaderText = "Avere"
        ColonnaAvere.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColonnaAvere.Width = 105
        ColonnaAvere.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)

        ColonnaApri = New System.Windows.Forms.DataGridViewButtonColumn
        ColonnaApri.Text = "Apri"
        ColonnaApri.DefaultCellStyle.Font = New Font("Arial", 8, FontStyle.Regular)
        ColonnaApri.DataPropertyName = ""
        ColonnaApri.UseColumnTextForButtonValue = True
        ColonnaApri.HeaderText = ""
        ColonnaApri.Name = ""
        ColonnaApri.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ColonnaApri.UseColumnTextForButtonValue = False
        ColonnaApri.Width = 40

        ' The indexes must stay 0 to 7: column 0 is the key and column 7 is the button column
        ' tested by the mouse-move handler.
        GrigliaScadenzeDaSaldare.Columns.Insert(0, ColonnaChiave)                                   '0
        GrigliaScadenzeDaSaldare.Columns.Insert(1, ColonnaData)                                     '1
        GrigliaScadenzeDaSaldare.Columns.Insert(2, ColonnaRagioneSociale)                           '2
        GrigliaScadenzeDaSaldare.Columns.Insert(3, ColonnaDescrizione)                              '3
        GrigliaScadenzeDaSaldare.Columns.Insert(4, ColonnaRiferimento)                                    '4
        GrigliaScadenzeDaSaldare.Columns.Insert(5, ColonnaDare)                                     '5
        GrigliaScadenzeDaSaldare.Columns.Insert(6, ColonnaAvere)                                    '6
        GrigliaScadenzeDaSaldare.Columns.Insert(7, ColonnaApri)                                     '7

        ' The key column is hidden, but its value stays in each row for code that reads column 0.
        GrigliaScadenzeDaSaldare.Columns(0).Visible = False

        For intRiga As Integer = 0 To GrigliaScadenzeDaSaldare.ColumnCount - 1
            GrigliaScadenzeDaSaldare.Columns(intRiga).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        GrigliaScadenzeDaSaldare.Visible = True
        GrigliaScadenzeDaSaldare.ClearSelection()
    End Sub

    ''' <summary>
    ''' Despite its name, this method rebuilds GrigliaScadenzeSaldate, the grid whose Click handler
    ''' reads the key from column 0 and reacts to column 7. The layout is the same eight columns as
    ''' the other scadenze grid.
    ''' </summary>
    Public Sub DimensionaGrigliaScadenzeDaSaldare()
        Dim ColonnaChiave As System.Windows.Forms.DataGridViewTextBoxColumn                     '0
        Dim ColonnaData As System.Windows.Forms.DataGridViewTextBoxColumn                       '1
        Dim ColonnaRagioneSociale As System.Windows.Forms.DataGridViewTextBoxColumn             '2
        Dim ColonnaDescrizione As System.Windows.Forms.DataGridViewTextBoxColumn                '3
        Dim ColonnaRiferimento As System.Windows.Forms.DataGridViewTextBoxColumn               '4
        Dim ColonnaDare As System.Windows.Forms.DataGridViewTextBoxColumn                 '5
        Dim ColonnaAvere As System.Windows.Forms.DataGridViewTextBoxColumn                '6
        Dim ColonnaApri As System.Windows.Forms.DataGridViewButtonColumn                        '7

        ' Hide, unbind, clear the current cell and remove all columns before rebuilding, as in the
        ' other three grids.
        GrigliaScadenzeSaldate.Visible = False
        GrigliaScadenzeSaldate.DataSource = Nothing
        GrigliaScadenzeSaldate.RowCount = 1
        GrigliaScadenzeSaldate.CurrentCell = Nothing
        GrigliaScadenzeSaldate.ColumnCount = 0
        GrigliaScadenzeSaldate.Refresh()

        ColonnaChiave = New System.Windows.Forms.DataGridViewTextBoxColumn
        ColonnaChiave.HeaderText = "IndiceScadenza"
        ColonnaChiave.Width = 80

        ColonnaData = New System.Windows.Forms.DataGridViewTextBoxColumn
        ColonnaData.HeaderText = "Data"
        ColonnaData.Width = 80

        ColonnaRagioneSociale = New System.Windows.Forms.DataGridViewTextBoxColumn
        ColonnaRagioneSociale.HeaderText = "Ragione Sociale"
        ColonnaRagioneSociale.Width = 350
        ColonnaRagioneSociale.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        ColonnaDescrizione = New System.Windows.Forms.DataGridViewTextBoxColumn
        ColonnaDescrizione.HeaderText = "Descrizione"
        ColonnaDescrizione.Width = 200
        ColonnaDescrizione.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        ColonnaRiferimento = New System.Windows.Forms.DataGridViewTextBoxColumn
        ColonnaRiferimento.HeaderText = "Riferimento"
        ColonnaRiferimento.Width = 300
        ColonnaRiferimento.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        ColonnaDare = New System.Windows.Forms.DataGridViewTextBoxColumn
        ColonnaDare.HeaderText = "Dare"
        ColonnaDare.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColonnaDare.Width = 105
        ColonnaDare.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)

        ColonnaAvere = New System.Windows.Forms.DataGridViewTextBoxColumn
        ColonnaAvere.HeaderText = "Avere"
        ColonnaAvere.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColonnaAvere.Width = 105
        ColonnaAvere.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)

        ColonnaApri = New System.Windows.Forms.DataGridViewButtonColumn
        ColonnaApri.Text = "Apri"
        ColonnaApri.DefaultCellStyle.Font = New Font("Arial", 8, FontStyle.Regular)
        ColonnaApri.DataPropertyName = ""
        ColonnaApri.UseColumnTextForButtonValue = True
        ColonnaApri.HeaderText = ""
        ColonnaApri.Name = ""
        ColonnaApri.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ColonnaApri.UseColumnTextForButtonValue = False
        ColonnaApri.Width = 40

        ' The Click handler depends on these indexes: it reads Cells(0) for the key and acts only
        ' when the current column is 7.
        GrigliaScadenzeSaldate.Columns.Insert(0, ColonnaChiave)                                   '0
        GrigliaScadenzeSaldate.Columns.Insert(1, ColonnaData)                                     '1
        GrigliaScadenzeSaldate.Columns.Insert(2, ColonnaRagioneSociale)                           '2
        GrigliaScadenzeSaldate.Columns.Insert(3, ColonnaDescrizione)                              '3
        GrigliaScadenzeSaldate.Columns.Insert(4, ColonnaRiferimento)                                    '4
        GrigliaScadenzeSaldate.Columns.Insert(5, ColonnaDare)                                     '5
        GrigliaScadenzeSaldate.Columns.Insert(6, ColonnaAvere)                                    '6
        GrigliaScadenzeSaldate.Columns.Insert(7, ColonnaApri)                                     '7

        ' The hidden column 0 still holds the key that the Click handler passes to
        ' F_InserimentoScadenza through g_IndiceScadenza.
        GrigliaScadenzeSaldate.Columns(0).Visible = False

        For intRiga As Integer = 0 To GrigliaScadenzeSaldate.ColumnCount - 1
            GrigliaScadenzeSaldate.Columns(intRiga).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' Clearing the selection after showing the grid matches the SelectionChanged and MouseUp
        ' handlers, which keep this grid free of highlighted rows.
        GrigliaScadenzeSaldate.Visible = True
        GrigliaScadenzeSaldate.ClearSelection()
    End Sub

    ''' <summary>
    ''' Fills the grids with data. The columns must already have been built by DimensionaGriglie,
    ''' since the fill methods work with those column positions.
    ''' </summary>
    Public Sub InserisciDati()

        ' The wait cursor stays on while documents, scadenze and articles are loaded in that
        ' order. It is set back to the default cursor only after the last fill returns.
        Me.Cursor = Cursors.WaitCursor

        InserisciDocumenti()

        InserisciScadenze()

        InserisciArticoli()

        ' Reached only if none of the three fill calls throws, and then the default cursor is
        ' restored.
        Me.Cursor = Cursors.Default
    End Sub

End Class
