' Manages the price, supplier, last-purchase and warehouse parts of the article form. Many
' handlers only set Modificato to True, and LabelSpostaArticolo_Click later checks that flag
' through VerificaModificato before it opens the move panel. CaricaImmaginiPrezziPredefiniti
' decides, for the purchase price and five sale prices, whether the net or the VAT-inclusive field
' is editable. AggiornaGrigliaUltimiAcquisti reads past purchase lines from MySQL into a grid that
' is rebuilt on each call. A click on that grid stores the document index, and a double click
' opens the document. Parallel combo boxes hold supplier and warehouse codes and names at matching
' indexes.
Imports MySql.Data.MySqlClient
Imports System.Drawing

Partial Public Class F_SchedaArticolo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' MouseUp fires only for a mouse action, so setting Checked or Image from code, as
    ''' CaricaImmaginiPrezziPredefiniti does, never sets Modificato. The same holds for every
    ''' MouseUp handler below.
    ''' </summary>
    Private Sub ImmagineIvatoVendita4_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ImmagineIvatoVendita4.MouseUp
        Modificato = True
    End Sub
    Private Sub ImmagineImponibileVendita5_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ImmagineImponibileVendita5.MouseUp
        Modificato = True
    End Sub
    Private Sub ImmagineIvatoVendita5_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ImmagineIvatoVendita5.MouseUp
        Modificato = True
    End Sub
    ''' <summary>
    ''' Each price has a net checkbox and an "Ivato" checkbox. Both only mark the form changed here,
    ''' and CaricaImmaginiPrezziPredefiniti reads them.
    ''' </summary>
    Private Sub PredefinitoAcquisto_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PredefinitoAcquisto.MouseUp
        Modificato = True
    End Sub
    Private Sub PredefinitoAcquistoIvato_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PredefinitoAcquistoIvato.MouseUp
        Modificato = True
    End Sub
    Private Sub PredefinitoVendita1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PredefinitoVendita1.MouseUp
        Modificato = True
    End Sub
    Private Sub PredefinitoVendita1Ivato_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PredefinitoVendita1Ivato.MouseUp
        Modificato = True
    End Sub
    Private Sub PredefinitoVendita2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PredefinitoVendita2.MouseUp
        Modificato = True
    End Sub
    Private Sub PredefinitoVendita2Ivato_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PredefinitoVendita2Ivato.MouseUp
        Modificato = True
    End Sub
    Private Sub PredefinitoVendita3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PredefinitoVendita3.MouseUp
        Modificato = True
    End Sub
    Private Sub PredefinitoVendita3Ivato_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PredefinitoVendita3Ivato.MouseUp
        Modificato = True
    End Sub
    Private Sub PredefinitoVendita4_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PredefinitoVendita4.MouseUp
        Modificato = True
    End Sub
    Private Sub PredefinitoVendita4Ivato_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PredefinitoVendita4Ivato.MouseUp
        Modificato = True
    End Sub
    Private Sub PredefinitoVendita5_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PredefinitoVendita5.MouseUp
        Modificato = True
    End Sub
    Private Sub PredefinitoVendita5Ivato_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PredefinitoVendita5Ivato.MouseUp
        Modificato = True
    End Sub
    ''' <summary>
    ''' Runs six independent pairs of checks: purchase, then sale prices 1 to 5. For each price, the
    ''' checked box makes its own field editable and white, makes the other field read-only and
    ''' Gainsboro, and moves the ImmaginePredefinito picture next to it. For example, with
    ''' PredefinitoVendita2Ivato checked, PrezzoVendita2 becomes read-only and grey,
    ''' PrezzoVendita2IvaInclusa becomes editable, and ImmagineIvatoVendita2 gets the default image.
    ''' If neither box of a pair is checked, that price's controls are left as they were.
    ''' </summary>
    Public Sub CaricaImmaginiPrezziPredefiniti()

        If PredefinitoAcquisto.Checked = True Then 'Acquisto
            PrezzoAcquisto.ReadOnly = False
            PrezzoAcquistoIvaInclusa.ReadOnly = True
            PrezzoAcquisto.BackColor = Color.White
            PrezzoAcquistoIvaInclusa.BackColor = Color.Gainsboro
            ImmagineImponibileAcquisto.Image = ImmaginePredefinito.Image
            ImmagineIvatoAcquisto.Image = ImmagineNoPredefinito.Image
        End If
        ' The Ivato block runs after the net block, so if both boxes were checked, the
        ' VAT-inclusive field would end up editable. The same order holds for every sale price
        ' below.
        If PredefinitoAcquistoIvato.Checked = True Then 'Acquisto
            PrezzoAcquisto.ReadOnly = True
            PrezzoAcquistoIvaInclusa.ReadOnly = False
            PrezzoAcquisto.BackColor = Color.Gainsboro
            PrezzoAcquistoIvaInclusa.BackColor = Color.White
            ImmagineImponibileAcquisto.Image = ImmagineNoPredefinito.Image
            ImmagineIvatoAcquisto.Image = ImmaginePredefinito.Image
        End If

        If PredefinitoVendita1.Checked = True Then 'Vendita 1
            PrezzoVendita1.ReadOnly = False
            PrezzoVendita1IvaInclusa.ReadOnly = True
            PrezzoVendita1.BackColor = Color.White
            PrezzoVendita1IvaInclusa.BackColor = Color.Gainsboro
            ImmagineImponibileVendita1.Image = ImmaginePredefinito.Image
            ImmagineIvatoVendita1.Image = ImmagineNoPredefinito.Image
        End If
        If PredefinitoVendita1Ivato.Checked = True Then 'Vendita 1
            PrezzoVendita1.ReadOnly = True
            PrezzoVendita1IvaInclusa.ReadOnly = False
            PrezzoVendita1.BackColor = Color.Gainsboro
            PrezzoVendita1IvaInclusa.BackColor = Color.White
            ImmagineImponibileVendita1.Image = ImmagineNoPredefinito.Image
            ImmagineIvatoVendita1.Image = ImmaginePredefinito.Image
        End If

        If PredefinitoVendita2.Checked = True Then 'Vendita 2
            PrezzoVendita2.ReadOnly = False
            PrezzoVendita2IvaInclusa.ReadOnly = True
            PrezzoVendita2.BackColor = Color.White
            PrezzoVendita2IvaInclusa.BackColor = Color.Gainsboro
            ImmagineImponibileVendita2.Image = ImmaginePredefinito.Image
            ImmagineIvatoVendita2.Image = ImmagineNoPredefinito.Image
        End If
        If PredefinitoVendita2Ivato.Checked = True Then 'Vendita 2
            PrezzoVendita2.ReadOnly = True
            PrezzoVendita2IvaInclusa.ReadOnly = False
            PrezzoVendita2.BackColor = Color.Gainsboro
            PrezzoVendita2IvaInclusa.BackColor = Color.White
            ImmagineImponibileVendita2.Image = ImmagineNoPredefinito.Image
            ImmagineIvatoVendita2.Image = ImmaginePredefinito.Image
        End If

        If PredefinitoVendita3.Checked = True Then 'Vendita 3
            PrezzoVendita3.ReadOnly = False
            PrezzoVendita3IvaInclusa.ReadOnly = True
            PrezzoVendita3.BackColor = Color.White
            PrezzoVendita3IvaInclusa.BackColor = Color.Gainsboro
            ImmagineImponibileVendita3.Image = ImmaginePredefinito.Image
            ImmagineIvatoVendita3.Image = ImmagineNoPredefinito.Image
        End If
        If PredefinitoVendita3Ivato.Checked = True Then 'Vendita 3
            PrezzoVendita3.ReadOnly = True
            PrezzoVendita3IvaInclusa.ReadOnly = False
            PrezzoVendita3.BackColor = Color.Gainsboro
            PrezzoVendita3IvaInclusa.BackColor = Color.White
            ImmagineImponibileVendita3.Image = ImmagineNoPredefinito.Image
            ImmagineIvatoVendita3.Image = ImmaginePredefinito.Image
        End If

        If PredefinitoVendita4.Checked = True Then 'Vendita 4
            PrezzoVendita4.ReadOnly = False
            PrezzoVendita4IvaInclusa.ReadOnly = True
            PrezzoVendita4.BackColor = Color.White
            PrezzoVendita4IvaInclusa.BackColor = Color.Gainsboro
            ImmagineImponibileVendita4.Image = ImmaginePredefinito.Image
            ImmagineIvatoVendita4.Image = ImmagineNoPredefinito.Image
        End If
        If PredefinitoVendita4Ivato.Checked = True Then 'Vendita 4
            PrezzoVendita4.ReadOnly = True
            PrezzoVendita4IvaInclusa.ReadOnly = False
            PrezzoVendita4.BackColor = Color.Gainsboro
            PrezzoVendita4IvaInclusa.BackColor = Color.White
            ImmagineImponibileVendita4.Image = ImmagineNoPredefinito.Image
            ImmagineIvatoVendita4.Image = ImmaginePredefinito.Image
        End If

        If PredefinitoVendita5.Checked = True Then 'Vendita 5
            PrezzoVendita5.ReadOnly = False
            PrezzoVendita5IvaInclusa.ReadOnly = True
            PrezzoVendita5.BackColor = Color.White
            PrezzoVendita5IvaInclusa.BackColor = Color.Gainsboro
            ImmagineImponibileVendita5.Image = ImmaginePredefinito.Image
            ImmagineIvatoVendita5.Image = ImmagineNoPredefinito.Image
        End If
        If PredefinitoVendita5Ivato.Checked = True Then 'Vendita 5
            PrezzoVendita5.ReadOnly = True
            PrezzoVendita5IvaInclusa.ReadOnly = False
            PrezzoVendita5.BackColor = Color.Gainsboro
            PrezzoVendita5IvaInclusa.BackColor = Color.White
            ImmagineImponibileVendita5.Image = ImmagineNoPredefinito.Image
            ImmagineIvatoVendita5.Image = ImmaginePredefinito.Image
        End If

    End Sub
    ''' <summary>
    ''' Runs on the worker thread. F_ComunicazioneDataBaseWeb is passed inside a lambda, so the form
    ''' is only resolved when ApriFinestraDaWorker calls the function, not when this handler starts.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ApriFinestraDaWorker(Me, Function() F_ComunicazioneDataBaseWeb)
    End Sub
    ''' <summary>
    ''' Fornitore, IndiceFornitore and CodiceFornitore are filled in the same order, so one index
    ''' selects the matching entry in each. When SelectedIndex is -1 or past the end of the other
    ''' lists, the Items lookups raise errors that Resume Next skips, and both texts stay unchanged.
    ''' </summary>
    Private Sub Fornitore_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Fornitore.SelectedIndexChanged
        On Error Resume Next
        IndiceFornitore.Text = IndiceFornitore.Items(Fornitore.SelectedIndex)
        CodiceFornitore.Text = CodiceFornitore.Items(Fornitore.SelectedIndex)
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Disposing first makes the default instance build a new form, so the dialog starts fresh each
    ''' time. MovimentiArticoloModificati, read after the modal closes, decides whether the
    ''' warehouse grid and the article balances are recalculated.
    ''' </summary>
    Private Sub Movimenti_Click(sender As System.Object, e As System.EventArgs) Handles Movimenti.Click
        F_MovimentiArticolo.Dispose()
        F_MovimentiArticolo.ShowDialog()
        If MovimentiArticoloModificati = True Then
            AggiornaGrigliaMagazzini()
            CalcolaSaldiArticolo()
            If F_Magazzino.Visible = True Then
                ' An open F_Magazzino is not refreshed from here. Only the flag is set for that
                ' form to act on.
                g_AggiornaF_MagazzinoInActivated = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Val gives 0 for empty or non-numeric text, so "no supplier" covers both cases. For "12", Val
    ''' is 12, and the insert button turns light yellow while the last-purchases button is enabled.
    ''' Both branches hide the last-purchases box, so a list loaded for an earlier supplier never
    ''' stays on screen.
    ''' </summary>
    Private Sub IndiceFornitori_TextChanged(sender As System.Object, e As System.EventArgs) Handles IndiceFornitori.TextChanged
        On Error Resume Next
        If Val(IndiceFornitori.Text) = 0 Then
            ' Copying another button's BackColor puts the insert button back to the normal button
            ' colour.
            InserisciFornitore.BackColor = CancellaTuttiCodiciABarre.BackColor
            InserisciFornitore.UseVisualStyleBackColor = True
            GroupBoxUltimiAcquisti.Visible = False
            VisualizzaUltimiAcquisti.Enabled = False
        Else
            InserisciFornitore.UseVisualStyleBackColor = True
            InserisciFornitore.BackColor = Color.LightYellow
            GroupBoxUltimiAcquisti.Visible = False
            VisualizzaUltimiAcquisti.Enabled = True
        End If
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' RowsAdded and RowsRemoved share this check, so the "supplier price only" option can be used
    ''' only while the supplier grid has at least one row.
    ''' </summary>
    Private Sub GrigliaFornitori_RowsAdded(sender As System.Object, e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles GrigliaFornitori.RowsAdded
        If GrigliaFornitori.RowCount = 0 Then
            AggiornaSoloPrezzoFornitore.Enabled = False
        Else
            AggiornaSoloPrezzoFornitore.Enabled = True
        End If
    End Sub
    Private Sub GrigliaFornitori_RowsRemoved(sender As System.Object, e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles GrigliaFornitori.RowsRemoved
        If GrigliaFornitori.RowCount = 0 Then
            AggiornaSoloPrezzoFornitore.Enabled = False
        Else
            AggiornaSoloPrezzoFornitore.Enabled = True
        End If
    End Sub
    Private Sub AggiornaSoloPrezzoFornitore_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles AggiornaSoloPrezzoFornitore.CheckedChanged
        Modificato = True
    End Sub
    ''' <summary>
    ''' The text reaches F_Informazioni through the global g_TestoInformazioni, which must be set
    ''' before ShowDialog.
    ''' </summary>
    Private Sub InformazioniPrezziFornitori_Click(sender As System.Object, e As System.EventArgs) Handles InformazioniPrezziFornitori.Click
        On Error Resume Next
        g_TestoInformazioni = "Inserendo l'articolo in un documento impostato per aggiornare il prezzo di acquisto, verrà" _
                        & " aggiornato solo il prezzo del fornitore altrimenti il prezzo di acquisto generale." & vbNewLine & vbNewLine
        F_Informazioni.ShowDialog()
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' The move panel is hidden first, so that it and the last-purchases box are never shown
    ''' together. The grid is reloaded only when the box is opened, so it always shows the supplier
    ''' currently in Fornitore.
    ''' </summary>
    Private Sub VisualizzaUltimiAcquisti_Click(sender As System.Object, e As System.EventArgs) Handles VisualizzaUltimiAcquisti.Click
        GroupBoxSpostamentoArticolo.Visible = False
        If GroupBoxUltimiAcquisti.Visible = True Then
            GroupBoxUltimiAcquisti.Visible = False
        Else
            AggiornaGrigliaUltimiAcquisti()
            LabelUltimiAcquisti.Text = "Ultimi acquisti da: " & Fornitore.Text
            GroupBoxUltimiAcquisti.Visible = True
            GrigliaUltimiAcquisti.ClearSelection()
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the grid from nothing on each call: it unbinds it, drops its columns, runs the
    ''' query for Codice and CodiceFornitore, adds seven unbound-by-default columns, and then binds
    ''' the DataSet. The grid is kept hidden while this happens and shown again at the end.
    ''' </summary>
    Public Sub AggiornaGrigliaUltimiAcquisti()

        GrigliaUltimiAcquisti.Visible = False

        ' DataGridView refuses to set RowCount while a DataSource is bound, so the binding must be
        ' removed before the next lines run.
        GrigliaUltimiAcquisti.DataSource = Nothing

        GrigliaUltimiAcquisti.RowCount = 1
        GrigliaUltimiAcquisti.CurrentCell = Nothing
        ' Setting ColumnCount to 0 removes the columns added by the previous call, so Insert below
        ' does not pile up duplicate columns.
        GrigliaUltimiAcquisti.ColumnCount = 0
        GrigliaUltimiAcquisti.Refresh()

        ' With automatic columns off, only the seven columns defined below appear, each linked to
        ' a query field through DataPropertyName.
        GrigliaUltimiAcquisti.AutoGenerateColumns = False

        Dim Trovati As Int32
        Dim stringaSql As String

        ' Picks this article's lines (Articolo = 1) for the chosen supplier, from documents whose
        ' type has both DocumentoDaTerzi and CreaDebito set, newest DataRiferimento first. The
        ' type is found by joining CodiceDocumentoAssociato to the line's CodiceDocumento. The IF
        ' turns a zero discount into an empty string, so Sconto1 = 0 shows as a blank cell while
        ' 10 shows as 10.
        stringaSql = "Select TabellaDocumenti.Indice, TabellaDocumenti.Riferimento, TabellaDocumenti.NumeroRiferimento, " _
                        & "TabellaRighe.PrezzoUnitario, TabellaDocumenti.DataRiferimento, " _
                        & " IF(TabellaRighe.Sconto1 = 0, '', TabellaRighe.Sconto1) as PrimoSconto1," _
                        & " IF(TabellaRighe.Sconto2 = 0, '', TabellaRighe.Sconto2) as PrimoSconto2 " _
                        & " From (TabellaRighe INNER JOIN TabellaDocumenti ON TabellaDocumenti.Indice = TabellaRighe.IndiceDocumento) " _
                        & " INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaRighe.CodiceDocumento " _
                        & " WHERE TabellaRighe.Codice = @Codice and TabellaRighe.Articolo = 1 " _
                        & " and TabellaParametriDocumenti.DocumentoDaTerzi = 1 and TabellaParametriDocumenti.CreaDebito = 1 " _
                        & " and TabellaRighe.CodiceAnagrafica = @CodiceAnagrafica " _
                        & "ORDER BY TabellaDocumenti.DataRiferimento DESC"

        Try

            Dim StoricoData As New DataSet()
            Dim StoricoDataAdapter As New MySqlDataAdapter(stringaSql, ConnessioneDB)
            ' The article code and supplier code are sent as parameters, so quotes or other
            ' characters in them cannot change the SQL text.
            StoricoDataAdapter.SelectCommand.Parameters.AddWithValue("@Codice", Codice.Text)
            StoricoDataAdapter.SelectCommand.Parameters.AddWithValue("@CodiceAnagrafica", CodiceFornitore.Text)

            ' The table name given to Fill must match the DataMember set below, or the grid binds
            ' to nothing.
            StoricoDataAdapter.Fill(StoricoData, "TabellaDocumenti")

            Trovati = 1
            Dim ColIndice As New DataGridViewTextBoxColumn
            Dim ColDataRiferimento As New DataGridViewTextBoxColumn
            Dim ColNumero As New DataGridViewTextBoxColumn
            Dim ColRiferimento As New DataGridViewTextBoxColumn
            Dim ColPrezzoUnitario As New DataGridViewTextBoxColumn
            Dim ColPrimoSconto1 As New DataGridViewTextBoxColumn
            Dim ColPrimoSconto2 As New DataGridViewTextBoxColumn

            ColIndice.DataPropertyName = "Indice"
            ColIndice.HeaderText = "Indice"
            ColIndice.Name = "Indice"

            ColRiferimento.DataPropertyName = "Riferimento"
            ColRiferimento.HeaderText = "Riferimento"
            ColRiferimento.Name = "Riferimento"
            ColRiferimento.Width = 140

            ColNumero.DataPropertyName = "NumeroRiferimento"
            ColNumero.HeaderText = "N°"
            ColNumero.Name = "NumeroRiferimento"
            ColNumero.Width = 70

            ColDataRiferimento.DataPropertyName = "DataRiferimento"
            ColDataRiferimento.HeaderText = "Data"
            ColDataRiferimento.Name = "DataRiferimento"
            ColDataRiferimento.Width = 70

            ColPrezzoUnitario.DataPropertyName = "PrezzoUnitario"
            ColPrezzoUnitario.HeaderText = "Prezzo"
            ColPrezzoUnitario.Name = "PrezzoUnitario"
            ColPrezzoUnitario.DefaultCellStyle.BackColor = Color.WhiteSmoke
            ColPrezzoUnitario.DefaultCellStyle.Format = g_FormatoNumeri
            ColPrezzoUnitario.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' Widths are copied from the supplier price and discount entry fields. Both discount
            ' columns take Sconto1Fornitore's width.
            ColPrezzoUnitario.Width = PrezzoFornitore.Width

            ColPrimoSconto1.DataPropertyName = "PrimoSconto1"
            ColPrimoSconto1.HeaderText = ""
            ColPrimoSconto1.Name = "PrimoSconto1"
            ColPrimoSconto1.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ColPrimoSconto1.Width = Sconto1Fornitore.Width

            ColPrimoSconto2.DataPropertyName = "PrimoSconto2"
            ColPrimoSconto2.HeaderText = ""
            ColPrimoSconto2.Name = "PrimoSconto2"
            ColPrimoSconto2.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ColPrimoSconto2.Width = Sconto1Fornitore.Width

            ' The insert positions fix the display order, which differs from the SELECT order.
            ' Position 0 must stay Indice, because the click handler reads Cells(0) and the code
            ' below hides Columns(0).
            GrigliaUltimiAcquisti.Columns.Insert(0, ColIndice)
            GrigliaUltimiAcquisti.Columns.Insert(1, ColRiferimento)
            GrigliaUltimiAcquisti.Columns.Insert(2, ColNumero)
            GrigliaUltimiAcquisti.Columns.Insert(3, ColDataRiferimento)
            GrigliaUltimiAcquisti.Columns.Insert(4, ColPrezzoUnitario)

            GrigliaUltimiAcquisti.Columns.Insert(5, ColPrimoSconto1)
            GrigliaUltimiAcquisti.Columns.Insert(6, ColPrimoSconto2)

            ' Binding happens only after the columns exist, so their DataPropertyName values
            ' attach to the DataSet fields.
            GrigliaUltimiAcquisti.DataSource = StoricoData
            GrigliaUltimiAcquisti.DataMember = "TabellaDocumenti"

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
        End Try

        ' Indice is hidden but kept, because clicks read it to know which document to open.
        GrigliaUltimiAcquisti.Columns(0).Visible = False

        ' Sorting is turned off on all seven columns, so the rows keep the newest-first order from
        ' the query's ORDER BY.
        GrigliaUltimiAcquisti.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable

        GrigliaUltimiAcquisti.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaUltimiAcquisti.Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaUltimiAcquisti.Columns(3).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaUltimiAcquisti.Columns(4).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaUltimiAcquisti.Columns(5).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaUltimiAcquisti.Columns(6).SortMode = DataGridViewColumnSortMode.NotSortable

        GrigliaUltimiAcquisti.Visible = True
        GrigliaUltimiAcquisti.ClearSelection()

    End Sub
    ''' <summary>
    ''' Copies the hidden Indice of the current row into IndiceDocumentoFornitore for the
    ''' double-click handler. When no row is current, CurrentRow is Nothing, and Resume Next leaves
    ''' the old value in place.
    ''' </summary>
    Private Sub GrigliaUltimiAcquisti_Click(sender As System.Object, e As System.EventArgs) Handles GrigliaUltimiAcquisti.Click
        On Error Resume Next
        IndiceDocumentoFornitore.Text = GrigliaUltimiAcquisti.Rows(GrigliaUltimiAcquisti.CurrentRow.Index).Cells(0).FormattedValue
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Relies on the Click handler having stored the index first. Val of empty or non-numeric text
    ''' is 0, which opens nothing. The document index reaches F_Documenti through the global
    ''' g_IndiceDocumento. Closing before Show makes the form open again rather than just come
    ''' forward.
    ''' </summary>
    Private Sub GrigliaUltimiAcquisti_DoubleClick(sender As System.Object, e As System.EventArgs) Handles GrigliaUltimiAcquisti.DoubleClick
        If Val(IndiceDocumentoFornitore.Text) <> 0 Then
            g_IndiceDocumento = Val(IndiceDocumentoFornitore.Text)
            F_Documenti.Close()
            F_Documenti.Show()
        End If
    End Sub
    ''' <summary>
    ''' Column 3 of GrigliaMagazzini holds a per-warehouse 0/1 flag.
    ''' AggiornaSituazioneCheckMagazzini sets every row to 1 when the box is checked. When it is
    ''' unchecked, every row is then cleared to 0, so each warehouse has to be chosen again.
    ''' </summary>
    Private Sub InTuttiIMagazzini_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles InTuttiIMagazzini.MouseUp
        Modificato = True
        AggiornaSituazioneCheckMagazzini()
        If InTuttiIMagazzini.Checked = False Then
            For i = 0 To GrigliaMagazzini.RowCount - 1
                GrigliaMagazzini.Rows(i).Cells(3).Value = 0
            Next
        End If
    End Sub
    ''' <summary>
    ''' When the grid has no rows, both loops run zero times, so only the width of 10 is applied,
    ''' and column 3 visibility and Label46 stay unchanged. With rows, "all warehouses" hides the
    ''' flag column and widens the description to 340, while the other case shows the flag column
    ''' and narrows it to 315. Label46 moves so it stays next to the description.
    ''' </summary>
    Public Sub AggiornaSituazioneCheckMagazzini()
        If GrigliaMagazzini.RowCount = 0 Then
            ColumnDescrizioneMagazzino.Width = 10
        End If
        If InTuttiIMagazzini.Checked = True Then
            For i = 0 To GrigliaMagazzini.RowCount - 1
                GrigliaMagazzini.Rows(i).Cells(3).Value = 1
                GrigliaMagazzini.Columns(3).Visible = False
                ColumnDescrizioneMagazzino.Width = 340
                Label46.Location = New Point(383, 11)
            Next
        Else
            For i = 0 To GrigliaMagazzini.RowCount - 1
                GrigliaMagazzini.Columns(3).Visible = True
                ColumnDescrizioneMagazzino.Width = 315
                Label46.Location = New Point(357, 11)
            Next
        End If
    End Sub
    ''' <summary>
    ''' The calendar receives the current text and returns the picked date through
    ''' g_DataSelezionata. An empty result leaves the field as it was.
    ''' </summary>
    Private Sub DataSpostamento_DoubleClick(sender As System.Object, e As System.EventArgs) Handles DataSpostamento.DoubleClick
        On Error Resume Next
        g_DataSelezionata = DataSpostamento.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then
            DataSpostamento.Text = g_DataSelezionata
        End If
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' The typed text is normalised by ConvertiInData whenever the field loses focus.
    ''' </summary>
    Private Sub DataRiferimentoSpostamentoArticoli_LostFocus(sender As System.Object, e As System.EventArgs) Handles DataSpostamento.LostFocus
        DataSpostamento.Text = ConvertiInData(DataSpostamento.Text)
    End Sub
    Private Sub QtaDaSpostare_GotFocus(sender As System.Object, e As System.EventArgs) Handles QtaDaSpostare.GotFocus
        QtaDaSpostare.SelectAll()
    End Sub
    ''' <summary>
    ''' Character 46 is the period and 44 is the comma, so typing a period puts a comma into the
    ''' quantity as its decimal separator.
    ''' </summary>
    Private Sub QtaDaSpostare_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles QtaDaSpostare.KeyPress
        Dim QKeyAscii As Short = Asc(e.KeyChar)
        If QKeyAscii = 46 Then
            e.KeyChar = Chr(44)
        End If
    End Sub
    ''' <summary>
    ''' The quantity is parsed by ConvertiInNumero and shown again with g_DecimaliQta decimal
    ''' places.
    ''' </summary>
    Private Sub QtaDaSpostare_LostFocus(sender As System.Object, e As System.EventArgs) Handles QtaDaSpostare.LostFocus
        QtaDaSpostare.Text = FormatNumber(ConvertiInNumero(QtaDaSpostare.Text), g_DecimaliQta)
    End Sub
    ''' <summary>
    ''' Unsaved changes must first pass VerificaModificato, and if that returns False the panel is
    ''' not toggled. Opening the panel reloads the warehouse lists and resets the date to today and
    ''' the quantity to 1. The last-purchases box is always hidden, so the two panels never overlap.
    ''' </summary>
    Private Sub LabelSpostaArticolo_Click(sender As System.Object, e As System.EventArgs) Handles LabelSpostaArticolo.Click
        If Modificato = True Then
            If VerificaModificato() = False Then Exit Sub
        End If
        GroupBoxUltimiAcquisti.Visible = False
        If GroupBoxSpostamentoArticolo.Visible = False Then
            CaricaMagazzini()
            DataSpostamento.Text = FormatDateTime(Now.Date, DateFormat.ShortDate)
            QtaDaSpostare.Text = FormatNumber(1, g_DecimaliQta)
            GroupBoxSpostamentoArticolo.Visible = True
        Else
            GroupBoxSpostamentoArticolo.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' The code and name combos are filled in the same order by CaricaMagazzini, so one index
    ''' matches them. Selecting in either combo sets the other's text, and the paired handler then
    ''' sets the first combo's text back to the same entry.
    ''' </summary>
    Private Sub MagazzinoPartenza_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles MagazzinoPartenza.SelectedIndexChanged
        CodiceMagazzinoPartenza.Text = CodiceMagazzinoPartenza.Items(MagazzinoPartenza.SelectedIndex)
    End Sub
    Private Sub CodiceMagazzinoPartenza_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CodiceMagazzinoPartenza.SelectedIndexChanged
        MagazzinoPartenza.Text = MagazzinoPartenza.Items(CodiceMagazzinoPartenza.SelectedIndex)
    End Sub
    Private Sub MagazzinoArrivo_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles MagazzinoArrivo.SelectedIndexChanged
        CodiceMagazzinoArrivo.Text = CodiceMagazzinoArrivo.Items(MagazzinoArrivo.SelectedIndex)
    End Sub
    Private Sub CodiceMagazzinoArrivo_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CodiceMagazzinoArrivo.SelectedIndexChanged
        MagazzinoArrivo.Text = MagazzinoArrivo.Items(CodiceMagazzinoArrivo.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Empties all four combos, then fills them from VMagazzini rows 1 to 20, with column 1 as the
    ''' code and column 2 as the name. Filling stops at the first empty code. For example, if rows 1
    ''' and 2 have codes and row 3 is empty, each combo gets two items and the loop exits at ii = 3.
    ''' Row 0 is never read.
    ''' </summary>
    Public Sub CaricaMagazzini()
        On Error Resume Next
        Dim ii As Integer

        CodiceMagazzinoPartenza.Text = ""
        CodiceMagazzinoPartenza.Items.Clear()

        CodiceMagazzinoArrivo.Text = ""
        CodiceMagazzinoArrivo.Items.Clear()

        MagazzinoPartenza.Text = ""
        MagazzinoPartenza.Items.Clear()

        MagazzinoArrivo.Text = ""
        MagazzinoArrivo.Items.Clear()

        If g_EsistenzaPiuMagazzini = True Then
            ii = 1
            Do
                If VMagazzini(ii, 1) <> "" Then
                    CodiceMagazzinoPartenza.Items.Add(VMagazzini(ii, 1))
                    CodiceMagazzinoArrivo.Items.Add(VMagazzini(ii, 1))
                    MagazzinoPartenza.Items.Add(VMagazzini(ii, 2))
                    MagazzinoArrivo.Items.Add(VMagazzini(ii, 2))
                Else
                    Exit Do
                End If
                ii = ii + 1
            Loop Until ii > 20
        Else
            CodiceMagazzinoPartenza.Items.Add(g_CodiceMagazzino)
            CodiceMagazzinoArrivo.Items.Add(g_CodiceMagazzino)
            MagazzinoPartenza.Items.Add(g_DescrizioneMagazzino)
            MagazzinoArrivo.Items.Add(g_DescrizioneMagazzino)
        End If
        ' Start and arrival are both preset to the default warehouse, so the user picks at least
        ' one side to make a real move.
        CodiceMagazzinoPartenza.Text = g_CodiceMagazzino
        CodiceMagazzinoArrivo.Text = g_CodiceMagazzino

        MagazzinoPartenza.Text = g_DescrizioneMagazzino
        MagazzinoArrivo.Text = g_DescrizioneMagazzino
        On Error GoTo 0
    End Sub

End Class
