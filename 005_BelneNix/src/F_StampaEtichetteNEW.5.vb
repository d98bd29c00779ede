' Builds the data grid for the label printing form and imports into it according to which window
' opened the form, read from g_ChiChiamaStampaEtichetteNEW. The import click handler checks the
' licence type, checks that the calling window is still visible and holds data, and requires at
' least one field selection. It then hands off to a routine chosen by the caller. Three refresh
' routines each rebuild Griglia from the shared ConnessioneDB: articles, contact records
' (anagrafiche) and the lines of the open document. They reuse the query or the Indice of the
' calling window, so that window must be open and loaded first.
Imports MySql.Data.MySqlClient
Partial Public Class F_StampaEtichetteNEW
    Inherits System.Windows.Forms.Form


#Region "Importa Dati"

    ''' <summary>
    ''' Importa i dati richiesti nella tabella caso per caso 
    ''' </summary>
    Private Sub ImportaDati_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportaDati.Click


        ' The "Read" licence type blocks the import before any other check, so no grid or database
        ' work happens in that mode.
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' The first pass only validates: for the recorded caller it needs the source window
        ' visible and holding data, and otherwise exits with no message. A caller value that
        ' matches no case skips these checks, and the second Select below then matches nothing
        ' either.
        Select Case g_ChiChiamaStampaEtichetteNEW

            ' A single article needs a loaded record, shown by a non-empty Indice in
            ' F_SchedaArticolo.
            Case "F_SchedaArticolo"  ' Se la finestra Stampa Etichette è stata chiamata da grossi da F_SchedaArticolo estragge i dati giusti
                If F_SchedaArticolo.Visible = False Then Exit Sub
                If F_SchedaArticolo.Indice.Text = "" Then Exit Sub

            ' The warehouse list must have at least one row in its grid.
            Case "F_Magazzino" ' Se la finestra Stampa Etichette è stata chiamata da grossi da F_Magazzino estragge i dati giusti
                If F_Magazzino.Visible = False Then Exit Sub
                If F_Magazzino.Griglia.RowCount = 0 Then Exit Sub


            ' A single contact record needs a non-empty Indice, as for the article card.
            Case "F_SchedaAnagrafica" ' Se la finestra Stampa Etichette è stata chiamata da grossi da F_SchedaAnagrafica estragge i dati giusti
                If F_SchedaAnagrafica.Visible = False Then Exit Sub
                If F_SchedaAnagrafica.Indice.Text = "" Then Exit Sub

            ' The contact list must show at least one row.
            Case "F_ElencoAnagrafiche" ' Se la finestra Stampa Etichette è stata chiamata da grossi da F_ElencoAnagrafiche estragge i dati giusti
                If F_ElencoAnagrafiche.Visible = False Then Exit Sub
                If F_ElencoAnagrafiche.Griglia.RowCount = 0 Then Exit Sub

            ' Document rows need more than one row in F_Documenti.Righe, so a grid with a single
            ' row counts as empty and nothing is imported.
            Case "Documento_StampaRigheDocumento"
                If F_Documenti.Visible = False Then Exit Sub
                If F_Documenti.Righe.RowCount <= 1 Then Exit Sub

            ' The document holder is present only when IndiceAnagrafica on the document is filled
            ' in.
            Case "Documento_StampaIntestatario"
                If F_Documenti.Visible = False Then Exit Sub
                If F_Documenti.IndiceAnagrafica.Text = "" Then Exit Sub

            ' The destination counts as present only when its company name is filled in. An empty
            ' name stops the import even if other destination fields hold data.
            Case "Documento_StampaDestinazione"
                If F_Documenti.Visible = False Then Exit Sub
                If F_Documenti.RagioneSocialeDestinazione.Text = "" Then Exit Sub

        End Select

        ' At least one of the five TipoColonnaRiga selectors must hold a choice. When all are
        ' blank the user is told and the first list is opened to guide the selection. The And
        ' operator evaluates all five tests.
        If TipoColonnaRiga1.Text = "" And TipoColonnaRiga2.Text = "" And TipoColonnaRiga3.Text = "" And TipoColonnaRiga4.Text = "" And TipoColonnaRiga5.Text = "" Then
            MsgBox("Effetturare la selezione di campi da importare!", MsgBoxStyle.Critical)
            TipoColonnaRiga1.DroppedDown = True
            Exit Sub
        End If


        ' The wait cursor covers the whole dispatch and goes back to default once the chosen
        ' routine returns.
        Cursor = Cursors.WaitCursor

        ' The second pass runs the same caller values to the routine that fills the data. The
        ' article windows share one routine and the contact windows share another.
        Select Case g_ChiChiamaStampaEtichetteNEW

            Case "F_Magazzino", "F_SchedaArticolo"
                InserisciArticoli()

            Case "F_ElencoAnagrafiche", "F_SchedaAnagrafica"
                InserisciAnagrafiche()

            Case "Documento_StampaRigheDocumento" ' Se la finestra Stampa Etichette è stata chiamata da grossi da F_Documenti estragge i dati giusti
                InserisciRigheDocumento()

            Case "Documento_StampaIntestatario" ' Se la finestra Stampa Etichette è stata chiamata da grossi da F_Documenti estragge i dati giusti
                InserisciIntestatarioDocumento()

            Case "Documento_StampaDestinazione" ' Se la finestra Stampa Etichette è stata chiamata da grossi da F_Documenti estragge i dati giusti
                InserisciDestinazioneDocumento()

        End Select

        Cursor = Cursors.Default

    End Sub

#End Region

    ''' <summary>
    ''' Copia il contenuto di una griglia in un'altra pre-elaborando qualche dato
    ''' </summary>
    ''' <param name="grigliaOrigine"></param>
    ''' <param name="grigliaDestinazione"></param>
    Private Sub CopiaContenutoGriglia(ByVal grigliaOrigine As DataGridView, ByVal grigliaDestinazione As DataGridView)

        ' Only the rows are cleared. The destination's existing columns stay, and the source
        ' columns are appended after them, so a source ColumnIndex lines up with the same
        ' destination cell only when the destination starts with no columns.
        grigliaDestinazione.Rows.Clear()

        For Each colonna As DataGridViewColumn In grigliaOrigine.Columns
            ' Clone copies the column definition (type, header, style) without any cell values.
            ' The values are copied cell by cell below.
            grigliaDestinazione.Columns.Add(colonna.Clone)
        Next

        For Each riga As DataGridViewRow In grigliaOrigine.Rows
            ' Rows.Add() returns the index of the new empty row, which is then filled using each
            ' source cell's ColumnIndex.
            Dim i As Integer = grigliaDestinazione.Rows.Add()
            For Each cella As DataGridViewCell In riga.Cells
                grigliaDestinazione.Rows(i).Cells(cella.ColumnIndex).Value = cella.Value
            Next
        Next

    End Sub

    Public Sub AggiornaGrigliaArticoli()

        Dim tabellaArticoliTMP As New DataTable
        Dim objComando As New MySqlCommand

        ' Resetting in this order matters. The grid must be unbound before RowCount or ColumnCount
        ' is set, because a bound DataGridView refuses them. Setting ColumnCount to 0 removes the
        ' old columns so the new binding generates fresh ones.
        Griglia.DataSource = Nothing
        Griglia.RowCount = 1
        Griglia.CurrentCell = Nothing
        Griglia.ColumnCount = 0
        Griglia.Refresh()

        ' The temporary table fixes the column names and types shown in the grid. Rows.Add below
        ' fills them by position, so adding, removing or moving a column here needs the same
        ' change in the value list.
        tabellaArticoliTMP.TableName = "Articoli"
        tabellaArticoliTMP.Columns.Add("Codice", Type.GetType("System.String"))
        tabellaArticoliTMP.Columns.Add("Descrizione", Type.GetType("System.String"))
        tabellaArticoliTMP.Columns.Add("UM", Type.GetType("System.String"))
        tabellaArticoliTMP.Columns.Add("CodiceIVA", Type.GetType("System.String"))
        tabellaArticoliTMP.Columns.Add("PrezzoAcquisto", Type.GetType("System.Decimal"))
        tabellaArticoliTMP.Columns.Add("PrezzoAcquistoIvaInclusa", Type.GetType("System.Decimal"))
        tabellaArticoliTMP.Columns.Add("PrezzoVendita1", Type.GetType("System.Decimal"))
        tabellaArticoliTMP.Columns.Add("PrezzoVendita1IvaInclusa", Type.GetType("System.Decimal"))
        tabellaArticoliTMP.Columns.Add("PrezzoVendita2", Type.GetType("System.Decimal"))
        tabellaArticoliTMP.Columns.Add("PrezzoVendita2IvaInclusa", Type.GetType("System.Decimal"))
        tabellaArticoliTMP.Columns.Add("PrezzoVendita3", Type.GetType("System.Decimal"))
        tabellaArticoliTMP.Columns.Add("PrezzoVendita3IvaInclusa", Type.GetType("System.Decimal"))
        tabellaArticoliTMP.Columns.Add("PrezzoVendita4", Type.GetType("System.Decimal"))
        tabellaArticoliTMP.Columns.Add("PrezzoVendita4IvaInclusa", Type.GetType("System.Decimal"))
        tabellaArticoliTMP.Columns.Add("PrezzoVendita5", Type.GetType("System.Decimal"))
        tabellaArticoliTMP.Columns.Add("PrezzoVendita5IvaInclusa", Type.GetType("System.Decimal"))
        tabellaArticoliTMP.Columns.Add("Campo1", Type.GetType("System.String"))
        tabellaArticoliTMP.Columns.Add("Campo2", Type.GetType("System.String"))
        tabellaArticoliTMP.Columns.Add("Campo3", Type.GetType("System.String"))
        tabellaArticoliTMP.Columns.Add("Campo4", Type.GetType("System.String"))
        tabellaArticoliTMP.Columns.Add("Campo5", Type.GetType("System.String"))
        tabellaArticoliTMP.Columns.Add("Sconto1Acquisto", Type.GetType("System.Decimal"))
        tabellaArticoliTMP.Columns.Add("Sconto1Vendita1", Type.GetType("System.Decimal"))
        tabellaArticoliTMP.Columns.Add("Sconto1Vendita2", Type.GetType("System.Decimal"))
        tabellaArticoliTMP.Columns.Add("Sconto1Vendita3", Type.GetType("System.Decimal"))
        tabellaArticoliTMP.Columns.Add("Sconto1Vendita4", Type.GetType("System.Decimal"))
        tabellaArticoliTMP.Columns.Add("Sconto1Vendita5", Type.GetType("System.Decimal"))
        tabellaArticoliTMP.Columns.Add("CodiciAggiuntivi", Type.GetType("System.String"))


        ' From the article card, one record is read by its Indice. Val turns text that is not a
        ' number into 0. From the warehouse list, F_Magazzino.Query is reused, so the grid holds
        ' whatever set that window last queried.
        If g_ChiChiamaStampaEtichetteNEW = "F_SchedaArticolo" Then ' Se la finestra Stampa Etichette è stata chiamata da grossi da F_SchedaArticolo estragge i dati giusti
            objComando.CommandText = "Select * From TabellaArticoli WHERE Indice = " & Val(F_SchedaArticolo.Indice.Text) & ""
        Else
            objComando.CommandText = F_Magazzino.Query
        End If

        objComando.Connection = ConnessioneDB
        Dim objLettura As MySqlDataReader
        ' ExecuteReader needs ConnessioneDB already open. Nothing here opens it.
        objLettura = objComando.ExecuteReader()

        If objLettura.HasRows = True Then

            While objLettura.Read


                ' Each value goes in the position of its column. Prices and discounts pass through
                ' ConvertiInNumeroPerDB from their string form before entering the Decimal
                ' columns, while text fields are copied as read.
                tabellaArticoliTMP.Rows.Add( _
                                objLettura("Codice"), _
                                objLettura("Descrizione"), _
                                objLettura("UM"), _
                                objLettura("CodiceIVA"), _
                                ConvertiInNumeroPerDB(objLettura("PrezzoAcquisto").ToString()), _
                                ConvertiInNumeroPerDB(objLettura("PrezzoAcquistoIvaInclusa").ToString()), _
                                ConvertiInNumeroPerDB(objLettura("PrezzoVendita1").ToString()), _
                                ConvertiInNumeroPerDB(objLettura("PrezzoVendita1IvaInclusa").ToString()), _
                                ConvertiInNumeroPerDB(objLettura("PrezzoVendita2").ToString()), _
                                ConvertiInNumeroPerDB(objLettura("PrezzoVendita2IvaInclusa").ToString()), _
                                ConvertiInNumeroPerDB(objLettura("PrezzoVendita3").ToString()), _
                                ConvertiInNumeroPerDB(objLettura("PrezzoVendita3IvaInclusa").ToString()), _
                                ConvertiInNumeroPerDB(objLettura("PrezzoVendita4").ToString()), _
                                ConvertiInNumeroPerDB(objLettura("PrezzoVendita4IvaInclusa").ToString()), _
                                ConvertiInNumeroPerDB(objLettura("PrezzoVendita5").ToString()), _
                                ConvertiInNumeroPerDB(objLettura("PrezzoVendita5IvaInclusa").ToString()), _
                                objLettura("Campo1"), _
                                objLettura("Campo2"), _
                                objLettura("Campo3"), _
                                objLettura("Campo4"), _
                                objLettura("Campo5"), _
                                ConvertiInNumeroPerDB(objLettura("Sconto1Acquisto").ToString()), _
                                ConvertiInNumeroPerDB(objLettura("Sconto1Vendita1").ToString()), _
                                ConvertiInNumeroPerDB(objLettura("Sconto1Vendita2").ToString()), _
                                ConvertiInNumeroPerDB(objLettura("Sconto1Vendita3").ToString()), _
                                ConvertiInNumeroPerDB(objLettura("Sconto1Vendita4").ToString()), _
                                ConvertiInNumeroPerDB(objLettura("Sconto1Vendita5").ToString()), _
                                objLettura("CodiciAggiuntivi"))
            End While

        End If

        ' The reader is closed before binding, because a MySqlConnection allows only one open
        ' reader at a time. Leaving it open would make the next command on ConnessioneDB fail.
        objLettura.Close()

        ' Binding the DataTable lets the grid generate one column per table column, in the order
        ' defined above. ClearSelection then leaves no row highlighted.
        Griglia.DataSource = tabellaArticoliTMP
        Griglia.ClearSelection()

    End Sub

    Public Sub AggiornaGrigliaAnagrafiche()

        Dim tabellaAnagraficheTMP As New DataTable
        Dim objComando As New MySqlCommand

        ' The reset matches the article grid: unbind first, then clear rows and columns so the new
        ' table produces its own columns.
        Griglia.DataSource = Nothing
        Griglia.RowCount = 1
        Griglia.CurrentCell = Nothing
        Griglia.ColumnCount = 0
        Griglia.Refresh()

        ' The table holds the stored address fields plus one computed column, CapComuneProvincia,
        ' built per row in the loop.
        tabellaAnagraficheTMP.TableName = "Anagrafiche"
        tabellaAnagraficheTMP.Columns.Add("Codice", Type.GetType("System.String"))
        tabellaAnagraficheTMP.Columns.Add("RagioneSociale", Type.GetType("System.String"))
        tabellaAnagraficheTMP.Columns.Add("Cognome", Type.GetType("System.String"))
        tabellaAnagraficheTMP.Columns.Add("Nome", Type.GetType("System.String"))
        tabellaAnagraficheTMP.Columns.Add("Indirizzo", Type.GetType("System.String"))
        tabellaAnagraficheTMP.Columns.Add("Cap", Type.GetType("System.String"))
        tabellaAnagraficheTMP.Columns.Add("Comune", Type.GetType("System.String"))
        tabellaAnagraficheTMP.Columns.Add("Provincia", Type.GetType("System.String"))
        tabellaAnagraficheTMP.Columns.Add("CapComuneProvincia", Type.GetType("System.String"))
        tabellaAnagraficheTMP.Columns.Add("TelefonoCasa", Type.GetType("System.String"))
        tabellaAnagraficheTMP.Columns.Add("TelefonoUfficio", Type.GetType("System.String"))
        tabellaAnagraficheTMP.Columns.Add("CellularePrivato", Type.GetType("System.String"))
        tabellaAnagraficheTMP.Columns.Add("CellulareUfficio", Type.GetType("System.String"))
        tabellaAnagraficheTMP.Columns.Add("Campo1", Type.GetType("System.String"))
        tabellaAnagraficheTMP.Columns.Add("Campo2", Type.GetType("System.String"))
        tabellaAnagraficheTMP.Columns.Add("Campo3", Type.GetType("System.String"))
        tabellaAnagraficheTMP.Columns.Add("Campo4", Type.GetType("System.String"))
        tabellaAnagraficheTMP.Columns.Add("Campo5", Type.GetType("System.String"))
        tabellaAnagraficheTMP.Columns.Add("Campo6", Type.GetType("System.String"))
        tabellaAnagraficheTMP.Columns.Add("Campo7", Type.GetType("System.String"))
        tabellaAnagraficheTMP.Columns.Add("Campo8", Type.GetType("System.String"))
        tabellaAnagraficheTMP.Columns.Add("Campo9", Type.GetType("System.String"))


        ' From the contact card, one record is loaded by Indice (Val gives 0 for text that is not
        ' a number). From the contact list, its current Query is reused.
        If g_ChiChiamaStampaEtichetteNEW = "F_SchedaAnagrafica" Then ' Se la finestra Stampa Etichette è stata chiamata da grossi da F_SchedaAnagrafica estragge i dati giusti
            objComando.CommandText = "Select * From TabellaAnagrafiche WHERE Indice = " & Val(F_SchedaAnagrafica.Indice.Text) & ""
        Else
            objComando.CommandText = F_ElencoAnagrafiche.Query
        End If

        objComando.Connection = ConnessioneDB
        Dim objLettura As MySqlDataReader
        objLettura = objComando.ExecuteReader()

        Dim CapComuneProvincia As String = ""
        If objLettura.HasRows = True Then

            While objLettura.Read

                ' Joins postcode, town and province into one label line. For example "20100",
                ' "Milano" and "MI" give "20100 Milano (MI)". When all three are empty the result
                ' is " ()", which trims to "()" and is blanked. A partial result such as "20100
                ' Milano ()" is kept.
                CapComuneProvincia = objLettura("Cap") & " " & objLettura("Comune") & " (" & objLettura("Provincia") & ")"
                If Trim(CapComuneProvincia) = "()" Then CapComuneProvincia = ""

                ' The values are in column order, with the computed CapComuneProvincia in the
                ' ninth position between Provincia and TelefonoCasa.
                tabellaAnagraficheTMP.Rows.Add( _
                                               objLettura("Codice"), _
                                               objLettura("RagioneSociale"), _
                                               objLettura("Cognome"), _
                                               objLettura("Nome"), _
                                               objLettura("Indirizzo"), _
                                               objLettura("Cap"), _
                                               objLettura("Comune"), _
                                               objLettura("Provincia"), _
                                               CapComuneProvincia, _
                                               objLettura("TelefonoCasa"), _
                                               objLettura("TelefonoUfficio"), _
                                               objLettura("CellularePrivato"), _
                                               objLettura("CellulareUfficio"), _
                                               objLettura("Campo1"), _
                                               objLettura("Campo2"), _
                                               objLettura("Campo3"), _
                                               objLettura("Campo4"), _
                                               objLettura("Campo5"), _
                                               objLettura("Campo6"), _
                                               objLettura("Campo7"), _
                                               objLettura("Campo8"), _
                                               objLettura("Campo9"))
            End While

        End If

        ' The reader must be closed before ConnessioneDB is used again, for the same
        ' one-reader-per-connection rule as the articles.
        objLettura.Close()

        Griglia.DataSource = tabellaAnagraficheTMP


        ' For the contact list, the list's own filter is copied to the view here, so the grid
        ' shows the same subset the user sees there and not every row the query returned.
        If g_ChiChiamaStampaEtichetteNEW = "F_ElencoAnagrafiche" Then ' Se la finestra Stampa Etichette è stata chiamata da grossi da F_ElencoAnagrafiche estragge i dati giusti
            If F_ElencoAnagrafiche.FiltroTMP <> "" Then
                ' TryCast succeeds because DataSource was set to the DataTable just above.
                ' String.Format with no arguments returns the filter text unchanged, unless the
                ' text contains braces.
                TryCast(Griglia.DataSource, DataTable).DefaultView.RowFilter = String.Format(F_ElencoAnagrafiche.FiltroTMP)
            End If
        End If

        Griglia.ClearSelection()

    End Sub

    Public Sub AggiornaGrigliaRigheDocumento()

        Griglia.DataSource = Nothing
        Griglia.RowCount = 1
        Griglia.CurrentCell = Nothing
        Griglia.ColumnCount = 0
        Griglia.Refresh()

        ' Turning off automatic columns means only the ten columns built below appear, even though
        ' the query returns every column of TabellaRighe.
        Griglia.AutoGenerateColumns = False
        Dim stringaCaricamento As String
        stringaCaricamento = ""
        ' Reads the lines of the document open in F_Documenti, ordered by their indice so the grid
        ' matches the document's line order.
        stringaCaricamento = "Select * FROM TabellaRighe where IndiceDocumento = " & Val(F_Documenti.Indice.Text) & " order by indice "


        Try

            Dim dataSet1 As New DataSet
            ' The adapter runs the query and fills dataSet1 under the table name "TabellaRighe",
            ' which is used again when binding. Fill opens the connection itself if it is closed
            ' and leaves it as it found it.
            Dim adapter As New MySqlDataAdapter(stringaCaricamento, ConnessioneDB) 'chiede due parametri
            'vuole la query per definire cosa estrarre e la connessione giusta verso il DB online
            adapter.Fill(dataSet1, "TabellaRighe")
            'aggiunge le sfumature del design
            Dim colonnaCodice As New DataGridViewTextBoxColumn
            ' DataPropertyName ties each column to a field of the filled table. Name is the key
            ' used to reach the column in code.
            colonnaCodice.DataPropertyName = "Codice"
            colonnaCodice.HeaderText = "Codice"
            colonnaCodice.Name = "Codice"
            colonnaCodice.Width = 130
            Dim colonnaDescrizione As New DataGridViewTextBoxColumn
            colonnaDescrizione.DataPropertyName = "Descrizione"
            colonnaDescrizione.HeaderText = "Descrizione"
            colonnaDescrizione.Name = "Descrizione"
            Dim colonnaUM As New DataGridViewTextBoxColumn
            colonnaUM.DataPropertyName = "UM"
            colonnaUM.HeaderText = "UM"
            colonnaUM.Name = "UM"
            colonnaUM.DefaultCellStyle.Format = g_FormatoNumeri
            Dim colonnaPrezzoUnitario As New DataGridViewTextBoxColumn
            colonnaPrezzoUnitario.DataPropertyName = "PrezzoUnitario"
            colonnaPrezzoUnitario.HeaderText = "PrezzoUnitario"
            colonnaPrezzoUnitario.Name = "PrezzoUnitario"
            ' Price and total are right-aligned and formatted with the shared g_FormatoNumeri
            ' pattern, so amounts line up in the grid.
            colonnaPrezzoUnitario.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            colonnaPrezzoUnitario.DefaultCellStyle.Format = g_FormatoNumeri
            Dim colonnaTotale As New DataGridViewTextBoxColumn
            colonnaTotale.DataPropertyName = "Totale"
            colonnaTotale.HeaderText = "Totale"
            colonnaTotale.Name = "Totale"
            colonnaTotale.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            colonnaTotale.DefaultCellStyle.Format = g_FormatoNumeri
            Dim colonnaCodiceIva As New DataGridViewTextBoxColumn
            colonnaCodiceIva.DataPropertyName = "CodiceIva"
            colonnaCodiceIva.HeaderText = "CodiceIva"
            colonnaCodiceIva.Name = "CodiceIva"
            Dim colonnaSeriale As New DataGridViewTextBoxColumn
            colonnaSeriale.DataPropertyName = "Seriale"
            colonnaSeriale.HeaderText = "Seriale"
            colonnaSeriale.Name = "Seriale"
            Dim colonnaNumeroLotto As New DataGridViewTextBoxColumn
            colonnaNumeroLotto.DataPropertyName = "NumeroLotto"
            colonnaNumeroLotto.HeaderText = "NumeroLotto"
            colonnaNumeroLotto.Name = "NumeroLotto"
            Dim colonnaScadenzaLotto As New DataGridViewTextBoxColumn
            colonnaScadenzaLotto.DataPropertyName = "ScadenzaLotto"
            colonnaScadenzaLotto.HeaderText = "ScadenzaLotto"
            colonnaScadenzaLotto.Name = "ScadenzaLotto"
            Dim colonnaQta As New DataGridViewTextBoxColumn
            colonnaQta.DataPropertyName = "Qta"
            colonnaQta.HeaderText = "Qta"
            colonnaQta.Name = "Qta"

            ' With ColumnCount reset to 0, these inserts at 0 to 9 fix the display order and are
            ' the grid's only columns.
            Griglia.Columns.Insert(0, colonnaCodice)
            Griglia.Columns.Insert(1, colonnaDescrizione)
            Griglia.Columns.Insert(2, colonnaUM)
            Griglia.Columns.Insert(3, colonnaPrezzoUnitario)
            Griglia.Columns.Insert(4, colonnaTotale)
            Griglia.Columns.Insert(5, colonnaCodiceIva)
            Griglia.Columns.Insert(6, colonnaSeriale)
            Griglia.Columns.Insert(7, colonnaNumeroLotto)
            Griglia.Columns.Insert(8, colonnaScadenzaLotto)
            Griglia.Columns.Insert(9, colonnaQta)
            ' Binding to DefaultView, not the table itself, leaves room for sorting or filtering
            ' the view without reloading.
            Griglia.DataSource = dataSet1.Tables("TabellaRighe").DefaultView

        Catch ex As Exception
            ' A failed query or fill is only shown as a message. The method then carries on to
            ' ClearSelection, leaving the grid as the reset left it, with any columns already
            ' added.
            MessageBox.Show(ex.Message)
        Finally

        End Try

        ' Runs on both success and failure, so no row starts selected.
        Griglia.ClearSelection()

    End Sub


End Class
