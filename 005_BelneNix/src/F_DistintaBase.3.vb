' Lets the user build the component list of a composite article: a mouse-up on column 21 of the
' article grid copies that article into the components grid, priced from the price list currently
' shown. If a component row with the same article index already exists, its quantity goes up by
' one; otherwise a new row is added. AggiornaGrigliaComponenti rebuilds the sixteen component
' columns in a fixed order, and the click handler and the cursor handler both address cells by
' those positions, so the layout and the hard-coded indices must change together. Every mouse-up
' ends by recalculating the composite total and clearing both grids' selections.
Partial Public Class F_DistintaBase
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Reads the clicked article row, works out its discounted price for the shown list, and adds
    ''' or updates a component row when the click is in column 21.
    ''' </summary>
    Private Sub GrigliaArticoli_MouseUp(sender As Object, e As MouseEventArgs) Handles GrigliaArticoli.MouseUp
        Dim Codice, Descrizione As String
        Dim Articolo As String = ""
        Dim Trovato As Boolean = False

        ' VERIFICA CHE LA GRIGLIA ABBIA DEFINITO UNA RIGA CORRENTE.
        On Error Resume Next

        If GrigliaArticoli.CurrentRow.Index = -1 Then
            Exit Sub
        End If

        ' Restores normal error handling, so any failure in the rest of the handler is raised
        ' instead of skipped.
        On Error GoTo 0

        ' Columns 0 to 3 of the article grid hold the index, code, description and unit of
        ' measure, and they are copied as text into the component row below.
        Dim Indice As String = GrigliaArticoli.Rows(GrigliaArticoli.CurrentRow.Index).Cells(0).FormattedValue
        Codice = GrigliaArticoli.Rows(GrigliaArticoli.CurrentRow.Index).Cells(1).FormattedValue
        Descrizione = GrigliaArticoli.Rows(GrigliaArticoli.CurrentRow.Index).Cells(2).FormattedValue
        Dim UM As String = GrigliaArticoli.Rows(GrigliaArticoli.CurrentRow.Index).Cells(3).FormattedValue
        Dim Sconto = CalcolaValorePercentualeDaTesto(GrigliaArticoli.Rows(GrigliaArticoli.CurrentRow.Index).Cells(6).FormattedValue)

        ' Picks the price and discount cells that match the shown list: "Acquisto" uses cells 5
        ' and 6, and sales list N uses cells 5+2N and 6+2N. For example, "Vendita 3" reads 11 and
        ' 12. Any other text leaves Articolo empty.
        Select Case ListinoVisualizzato.Text
            Case "Acquisto"
                ' The discounted price is formatted with g_DecimaliPrezzo decimals, so Articolo
                ' holds display text, not a number.
                Articolo = FormatNumber(CalcolaSconto(ConvertiInNumero(GrigliaArticoli.Rows(GrigliaArticoli.CurrentRow.Index).Cells(5).FormattedValue), CalcolaValorePercentualeDaTesto(GrigliaArticoli.Rows(GrigliaArticoli.CurrentRow.Index).Cells(6).FormattedValue), 0), DichiarazioniGenerali.g_DecimaliPrezzo)
            Case "Vendita 1"
                Articolo = FormatNumber(CalcolaSconto(ConvertiInNumero(GrigliaArticoli.Rows(GrigliaArticoli.CurrentRow.Index).Cells(7).FormattedValue), CalcolaValorePercentualeDaTesto(GrigliaArticoli.Rows(GrigliaArticoli.CurrentRow.Index).Cells(8).FormattedValue), 0), DichiarazioniGenerali.g_DecimaliPrezzo)
            Case "Vendita 2"
                Articolo = FormatNumber(CalcolaSconto(ConvertiInNumero(GrigliaArticoli.Rows(GrigliaArticoli.CurrentRow.Index).Cells(9).FormattedValue), CalcolaValorePercentualeDaTesto(GrigliaArticoli.Rows(GrigliaArticoli.CurrentRow.Index).Cells(10).FormattedValue), 0), DichiarazioniGenerali.g_DecimaliPrezzo)
            Case "Vendita 3"
                Articolo = FormatNumber(CalcolaSconto(ConvertiInNumero(GrigliaArticoli.Rows(GrigliaArticoli.CurrentRow.Index).Cells(11).FormattedValue), CalcolaValorePercentualeDaTesto(GrigliaArticoli.Rows(GrigliaArticoli.CurrentRow.Index).Cells(12).FormattedValue), 0), DichiarazioniGenerali.g_DecimaliPrezzo)
            Case "Vendita 4"
                Articolo = FormatNumber(CalcolaSconto(ConvertiInNumero(GrigliaArticoli.Rows(GrigliaArticoli.CurrentRow.Index).Cells(13).FormattedValue), CalcolaValorePercentualeDaTesto(GrigliaArticoli.Rows(GrigliaArticoli.CurrentRow.Index).Cells(14).FormattedValue), 0), DichiarazioniGenerali.g_DecimaliPrezzo)
            Case "Vendita 5"
                Articolo = FormatNumber(CalcolaSconto(ConvertiInNumero(GrigliaArticoli.Rows(GrigliaArticoli.CurrentRow.Index).Cells(15).FormattedValue), CalcolaValorePercentualeDaTesto(GrigliaArticoli.Rows(GrigliaArticoli.CurrentRow.Index).Cells(16).FormattedValue), 0), DichiarazioniGenerali.g_DecimaliPrezzo)
        End Select

        With GrigliaArticoli.CurrentCellAddress
            ' Only a click in column 21 changes the components, but the total below is
            ' recalculated on every mouse-up wherever it lands.
            If .X = 21 Then
                ' The loop does not stop at the first match, so every component row carrying this
                ' index is updated and incremented.
                For Dx As Integer = 0 To GrigliaComponenti.RowCount - 1 Step 1
                    ' The match is made on the hidden IndiceArticolo column (1), not on the code,
                    ' so two articles with the same code stay separate rows.
                    If GrigliaComponenti.Rows(Dx).Cells(1).Value = Indice Then
                        ' ECCO LA VERIFICA
                        GrigliaComponenti.Rows(Dx).Cells(0).Value = ""
                        GrigliaComponenti.Rows(Dx).Cells(1).Value = Indice
                        GrigliaComponenti.Rows(Dx).Cells(2).Value = Codice
                        GrigliaComponenti.Rows(Dx).Cells(3).Value = Descrizione
                        GrigliaComponenti.Rows(Dx).Cells(4).Value = UM
                        ' Each click adds one unit to the existing quantity. A row holding 2
                        ' becomes 3.
                        GrigliaComponenti.Rows(Dx).Cells(5).Value = Val(GrigliaComponenti.Rows(Dx).Cells(5).Value) + 1
                        ' A price that converts to zero is stored as an empty cell, not as a
                        ' formatted zero.
                        If ConvertiInNumero(Articolo) = 0 Then
                            GrigliaComponenti.Rows(Dx).Cells(7).Value = ""
                        Else
                            GrigliaComponenti.Rows(Dx).Cells(7).Value = Articolo
                        End If
                        ' Records which list the price came from, so the Listino column always
                        ' matches the price just written.
                        GrigliaComponenti.Rows(Dx).Cells(8).Value = ListinoVisualizzato.Text
                        Trovato = True
                    End If
                Next
                ' No row had this index, so a new row is appended and filled with the same fields.
                If Not Trovato Then
                    GrigliaComponenti.Rows.Add(1)
                    GrigliaComponenti.Rows(GrigliaComponenti.RowCount - 1).Cells(0).Value = ""
                    GrigliaComponenti.Rows(GrigliaComponenti.RowCount - 1).Cells(1).Value = Indice
                    GrigliaComponenti.Rows(GrigliaComponenti.RowCount - 1).Cells(2).Value = Codice
                    GrigliaComponenti.Rows(GrigliaComponenti.RowCount - 1).Cells(3).Value = Descrizione
                    GrigliaComponenti.Rows(GrigliaComponenti.RowCount - 1).Cells(4).Value = UM
                    ' The new row's quantity cell starts empty, which Val reads as 0, so the first
                    ' click gives a quantity of 1.
                    GrigliaComponenti.Rows(GrigliaComponenti.RowCount - 1).Cells(5).Value = Val(GrigliaComponenti.Rows(GrigliaComponenti.RowCount - 1).Cells(5).Value) + 1
                    If ConvertiInNumero(Articolo) = 0 Then
                        GrigliaComponenti.Rows(GrigliaComponenti.RowCount - 1).Cells(7).Value = ""
                    Else
                        GrigliaComponenti.Rows(GrigliaComponenti.RowCount - 1).Cells(7).Value = Articolo
                    End If
                    GrigliaComponenti.Rows(GrigliaComponenti.RowCount - 1).Cells(8).Value = ListinoVisualizzato.Text
                End If
                ' Marks the bill of materials as changed whenever a component was added or
                ' incremented.
                Modificato = True
            End If
        End With

        ' Recomputes the composite total from the components grid after any change.
        CalcolaTotaleArticoloComposto()

        ' Clearing both selections leaves no highlighted cell after the click.
        GrigliaArticoli.ClearSelection()
        GrigliaComponenti.ClearSelection()

    End Sub

    ''' <summary>
    ''' Rebuilds the components grid from scratch with an empty layout of sixteen columns. Column
    ''' positions 0 to 15 are fixed here and relied on by the other handlers.
    ''' </summary>
    Public Sub AggiornaGrigliaComponenti()
        ' NASCONDO LA GRIGLIA DEI COMPONENTI.
        GrigliaComponenti.Visible = False

        ' AZZERO LO SCHEMA DELLA GRIGLIA DEI COMPONENTI.
        GrigliaComponenti.DataSource = Nothing
        ' DataSource is cleared before the column count is touched, because a bound DataGridView
        ' does not allow ColumnCount to be set.
        GrigliaComponenti.RowCount = 1
        GrigliaComponenti.CurrentCell = Nothing
        ' Setting ColumnCount to 0 removes every column and with them every existing row, so any
        ' components shown before are discarded.
        GrigliaComponenti.ColumnCount = 0
        GrigliaComponenti.Refresh()

        ' These columns are created fresh on every call.
        Dim ColumnPulsanteLibero As DataGridViewButtonColumn
        Dim ColumnPulsanteRigaSuperiore As DataGridViewButtonColumn
        Dim ColumnPulsanteRigaInferiore As DataGridViewButtonColumn
        Dim ColumnPulsanteEliminaRiga As DataGridViewButtonColumn
        Dim ColumnPercentuale As DataGridViewImageColumn
        Dim ColumnCodice As DataGridViewTextBoxColumn
        Dim ColumnDescrizione As DataGridViewTextBoxColumn
        Dim ColumnUnitaMisura As DataGridViewTextBoxColumn
        Dim ColumnQuantita As DataGridViewTextBoxColumn
        Dim ColumnOrdinamento As DataGridViewTextBoxColumn
        Dim ColumnIndice As DataGridViewTextBoxColumn
        Dim ColumnIndiceArticolo As DataGridViewTextBoxColumn

        ' CREO LE COLONNE CHE COMPONGONO LA GRIGLIA DEI COMPONENTI.
        ColumnIndice = New DataGridViewTextBoxColumn
        ColumnIndice.HeaderText = "Indice"
        ColumnIndice.Width = 50

        ColumnIndiceArticolo = New DataGridViewTextBoxColumn
        ColumnIndiceArticolo.HeaderText = "IndiceArticolo"
        ColumnIndiceArticolo.Width = 50

        ColumnCodice = New DataGridViewTextBoxColumn
        ColumnCodice.HeaderText = "Codice"
        ColumnCodice.Width = 120
        ColumnCodice.DefaultCellStyle.SelectionBackColor = Color.White
        ColumnCodice.DefaultCellStyle.SelectionForeColor = Color.Black

        ColumnDescrizione = New DataGridViewTextBoxColumn
        ColumnDescrizione.HeaderText = "Descrizione"
        ColumnDescrizione.Width = 420
        ColumnDescrizione.DefaultCellStyle.SelectionBackColor = Color.White
        ColumnDescrizione.DefaultCellStyle.SelectionForeColor = Color.Black
        ColumnDescrizione.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        ColumnUnitaMisura = New DataGridViewTextBoxColumn
        ColumnUnitaMisura.HeaderText = "UM"
        ColumnUnitaMisura.Width = 50
        ColumnUnitaMisura.DefaultCellStyle.SelectionBackColor = Color.White
        ColumnUnitaMisura.DefaultCellStyle.SelectionForeColor = Color.Black

        ColumnQuantita = New DataGridViewTextBoxColumn
        ColumnQuantita.HeaderText = "Q.tà"
        ColumnQuantita.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColumnQuantita.DefaultCellStyle.BackColor = Color.WhiteSmoke
        ColumnQuantita.DefaultCellStyle.SelectionBackColor = Color.WhiteSmoke
        ColumnQuantita.DefaultCellStyle.SelectionForeColor = Color.Black
        ' Quantities are displayed with the shared g_FormatoQta format string.
        ColumnQuantita.DefaultCellStyle.Format = g_FormatoQta
        ColumnQuantita.Width = 80

        ' ColumnModificaQuantita, ColumnPrezzoAcquisto, ColumnListino and ColumnModificaPrezzo are
        ' not created here. The existing objects are reconfigured on each call and inserted again
        ' after the grid was emptied.
        With ColumnModificaQuantita
            .Text = "«"
            .DefaultCellStyle.Font = New Font("Verdana", 8, FontStyle.Regular)
            .DataPropertyName = ""
            .UseColumnTextForButtonValue = True
            .HeaderText = ""
            .Name = ""
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .DefaultCellStyle.BackColor = TotaleDistinta.BackColor
            .Width = 25
        End With

        With ColumnPrezzoAcquisto
            .HeaderText = "Prezzo Imp. Un."
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = g_FormatoNumeri
            .DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
            .DefaultCellStyle.BackColor = TotaleDistinta.BackColor
            .DefaultCellStyle.SelectionBackColor = TotaleDistinta.BackColor
            .DefaultCellStyle.SelectionForeColor = Color.Black

            ' With manual prices the price column is widened from 120 to 160 pixels.
            If TipologiaPrezziDistinta.Text = "Manuali" Then
                .Width = 160
            Else
                .Width = 120
            End If
        End With

        With ColumnListino
            .HeaderText = "Listino"
            .Width = 65
            .DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
            .DefaultCellStyle.SelectionBackColor = Color.White
            .DefaultCellStyle.SelectionForeColor = Color.Black
        End With

        With ColumnModificaPrezzo
            .Text = "«"
            .DefaultCellStyle.Font = New Font("Verdana", 8, FontStyle.Regular)
            .DataPropertyName = ""
            .UseColumnTextForButtonValue = True
            .HeaderText = ""
            .Name = ""
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .DefaultCellStyle.BackColor = TotaleDistinta.BackColor
            .Width = 25
        End With

        ColumnPulsanteLibero = New DataGridViewButtonColumn
        With ColumnPulsanteLibero
            .Text = "+"
            .DefaultCellStyle.Font = New Font("Verdana", 8, FontStyle.Regular)
            .DataPropertyName = ""
            .UseColumnTextForButtonValue = True
            .HeaderText = ""
            .Name = ""
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Width = 25
        End With

        ColumnPulsanteEliminaRiga = New DataGridViewButtonColumn
        With ColumnPulsanteEliminaRiga
            .Text = "-"
            .DefaultCellStyle.Font = New Font("Verdana", 8, FontStyle.Regular)
            .DataPropertyName = ""
            .UseColumnTextForButtonValue = True
            .HeaderText = ""
            .Name = ""
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Width = 25
        End With

        ColumnPercentuale = New DataGridViewImageColumn
        With ColumnPercentuale
            ' Every cell of the image column shows the image of PulsantePerImmagine.
            .Image = PulsantePerImmagine.Image
            .DataPropertyName = ""
            .HeaderText = ""
            .Name = ""
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Width = 30
        End With


        ColumnPulsanteRigaSuperiore = New DataGridViewButtonColumn
        With ColumnPulsanteRigaSuperiore
            .Text = "↑"
            .DefaultCellStyle.Font = New Font("Verdana", 8, FontStyle.Regular)
            .DataPropertyName = ""
            .UseColumnTextForButtonValue = True
            .HeaderText = ""
            .Name = ""
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Width = 25
        End With

        ColumnPulsanteRigaInferiore = New DataGridViewButtonColumn
        With ColumnPulsanteRigaInferiore
            .Text = "↓"
            .DefaultCellStyle.Font = New Font("Verdana", 8, FontStyle.Regular)
            .DataPropertyName = ""
            .UseColumnTextForButtonValue = True
            .HeaderText = ""
            .Name = ""
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Width = 25
        End With


        ' NELLA GRIGLIA NON E' PIU' IMPHOSTATO ALCUN IDENTIFICATIVO PER L'ORDINAMENTO DEI CODICI.
        ColumnOrdinamento = New DataGridViewTextBoxColumn
        With ColumnOrdinamento
            .HeaderText = "Ordinamento"
            .Width = 100
        End With

        ' AGGIUNGO LE COLONNE GIA' CREATE ALLA GRIGLIA.
        GrigliaComponenti.Columns.Insert(0, ColumnIndice)
        GrigliaComponenti.Columns.Insert(1, ColumnIndiceArticolo)
        GrigliaComponenti.Columns.Insert(2, ColumnCodice)
        GrigliaComponenti.Columns.Insert(3, ColumnDescrizione)
        GrigliaComponenti.Columns.Insert(4, ColumnUnitaMisura)
        GrigliaComponenti.Columns.Insert(5, ColumnQuantita)
        GrigliaComponenti.Columns.Insert(6, ColumnModificaQuantita)
        GrigliaComponenti.Columns.Insert(7, ColumnPrezzoAcquisto)
        GrigliaComponenti.Columns.Insert(8, ColumnListino)
        GrigliaComponenti.Columns.Insert(9, ColumnModificaPrezzo)
        GrigliaComponenti.Columns.Insert(10, ColumnPulsanteLibero)
        GrigliaComponenti.Columns.Insert(11, ColumnPulsanteEliminaRiga)
        GrigliaComponenti.Columns.Insert(12, ColumnPercentuale)
        GrigliaComponenti.Columns.Insert(13, ColumnPulsanteRigaSuperiore)
        GrigliaComponenti.Columns.Insert(14, ColumnPulsanteRigaInferiore)
        GrigliaComponenti.Columns.Insert(15, ColumnOrdinamento)

        ' ELIMINO LE COLONNE INUTILI.
        GrigliaComponenti.Columns(0).Visible = False
        GrigliaComponenti.Columns(1).Visible = False
        GrigliaComponenti.Columns(15).Visible = False

        ' DISABILITO L'ORDINAMENTO DI TUTTE LE COLONNE (MOMENTANEAMENTE).
        For Dx As Integer = 0 To GrigliaComponenti.ColumnCount - 1 Step 1
            GrigliaComponenti.Columns(Dx).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' RENDO NUOVAMENTE VISIBILE LA GRIGLIA.
        GrigliaComponenti.Visible = True

        GrigliaComponenti.ClearSelection()
    End Sub

    Private Sub GrigliaComponenti_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles GrigliaComponenti.CellMouseLeave
        ' Restores the normal cursor when the pointer leaves any cell, undoing the hand set by the
        ' mouse-move handler.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub GrigliaComponenti_CellMouseMove(sender As Object, e As DataGridViewCellMouseEventArgs) Handles GrigliaComponenti.CellMouseMove
        ' Columns 6 and 9 to 14 are the two « buttons, the +, -, image, ↑ and ↓ columns from
        ' AggiornaGrigliaComponenti. Over any of them the pointer becomes a hand, and over any
        ' other cell it returns to the default.
        If (e.ColumnIndex = 6 Or e.ColumnIndex = 9 Or e.ColumnIndex = 10 Or e.ColumnIndex = 11 Or e.ColumnIndex = 12 Or e.ColumnIndex = 13 Or e.ColumnIndex = 14) Then
            Me.Cursor = Cursors.Hand
        Else
            Me.Cursor = Cursors.Default
        End If
    End Sub



    Private Sub GrigliaComponenti_Click(sender As Object, e As EventArgs) Handles GrigliaComponenti.Click

    End Sub

End Class
