' Builds a list of labels in a grid and prints them through the F_StampaEtichetteNEWConfigurazione
' form. Each row holds five text lines, a copy count, and a barcode or QR text. The printer combo
' is filled from the installed printers, and the label-configuration combos are filled from
' TabellaVariabiliNEW over the shared ConnessioneDB connection; choosing a printer enables the
' configuration group. DimensionaGriglia fixes the column positions that every grid handler
' addresses by index. Row additions, removals and count edits reset the CalcolaNumeroEtichette
' link to its prompt style. Printing copies each filled row into the configuration form's fields
' and calls its Stampa_Click once per row.
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing

Partial Public Class F_StampaEtichetteNEW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds an empty entry first, which Stampante_SelectedIndexChanged treats as "no printer", then
    ''' one entry per installed printer in the order the system returns them. Existing items are
    ''' kept, so every call appends the blank entry and the printer names again.
    ''' </summary>
    Public Sub CaricaStampanti()

        Dim ImpostazioniPagina As New PageSettings
        Dim Stampanti As PrinterSettings.StringCollection
        Stampanti = PrinterSettings.InstalledPrinters
        Stampante.Items.Add("")
        For i As Integer = 0 To Stampanti.Count - 1
            Stampante.Items.Add(Stampanti(i))
        Next

    End Sub

    ''' <summary>
    ''' Fills Indice and NomeEtichetta as parallel lists from the same rows, ordered by Indice, so
    ''' item n of one combo belongs with item n of the other. Both lists start with a blank item. On
    ''' Error Resume Next covers the whole query, so a failure leaves only the blank entries.
    ''' </summary>
    Sub CaricaNomiEtichette()

        'GROUP BOX NOMI ETICHETTE********************************************************

        On Error Resume Next
        Dim Comando As New MySqlCommand 'comando mysql
        Dim Lettore As MySqlDataReader
        Dim Appoggio As String

        ' The typed text is saved before Items.Clear and put back afterwards, so a reload keeps
        ' what the user had in the combo even if it is no longer in the list.
        Appoggio = Indice.Text
        Indice.Text = ""
        Indice.Items.Clear()
        Indice.Text = Appoggio

        Appoggio = NomeEtichetta.Text
        NomeEtichetta.Text = ""
        NomeEtichetta.Items.Clear()
        NomeEtichetta.Text = Appoggio

        Indice.Items.Add("")
        NomeEtichetta.Items.Add("")
        ' g_Comando is a shared field that is overwritten here; the query contains only literals
        ' and no parameters.
        g_Comando = "Select * FROM TabellaVariabiliNEW WHERE NomeVariabile = 'F_StampaEtichetteNEW_NomeEtichetta' ORDER BY Indice "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        ' Uses the shared ConnessioneDB, which must already be open; the reader is closed below
        ' because a MySQL connection allows only one open reader, and later commands on
        ' ConnessioneDB would fail while it stays open.
        Lettore = Comando.ExecuteReader()
        If Lettore.HasRows = True Then
            Do While Lettore.Read()
                Indice.Items.Add(Lettore("IndiceTEXT"))
                NomeEtichetta.Items.Add(Lettore("ValoreString"))
            Loop
        End If
        Lettore.Close()

        On Error GoTo 0

        'GROUP BOX NOMI ETICHETTE********************************************************


    End Sub

    ''' <summary>
    ''' Empties the grid and rebuilds nine unbound columns in fixed positions: 0–4 text lines, 5
    ''' copy count, 6 barcode/QR text, 7 delete image, 8 insert button. CellEndEdit, CellMouseMove,
    ''' Click, CellEnter, DefaultValuesNeeded and Stampa_Click all use these indexes, so reordering
    ''' the columns here means changing those handlers too.
    ''' </summary>
    Sub DimensionaGriglia()

        GrigliaEtichette.Visible = False 'faccio così non devo aspettare che finisce di caricare la griglia per ogni singola riga
        GrigliaEtichette.DataSource = Nothing 'serve perchè quando faccio routine non si inizializza (se è gia inizializzata come quando faccio routine la rimette tutta vuota) ' quando carico l'anagrafica e in .temp non c'è la tabella (es. stanno creando un app su WC) se la griglia è collegata ad una tabella data source il programma si blocca!!!!
        ' A single row remains; everywhere else the last row is treated as the new-entry row and
        ' is left out of printing and bulk filling.
        GrigliaEtichette.RowCount = 1
        GrigliaEtichette.CurrentCell = Nothing
        ' Dropping all columns first stops repeated calls, such as the one from CancellaTutto,
        ' from stacking duplicate columns.
        GrigliaEtichette.ColumnCount = 0
        GrigliaEtichette.Refresh()

        'Colonna 0
        Dim Riga1 As New DataGridViewTextBoxColumn
        Riga1.HeaderText = "Riga1"
        Riga1.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Riga1.Width = 137

        'Colonna 1
        Dim Riga2 As New DataGridViewTextBoxColumn
        Riga2.HeaderText = "Riga2"
        Riga2.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Riga2.Width = 137

        'Colonna 2
        Dim Riga3 As New DataGridViewTextBoxColumn
        Riga3.HeaderText = "Riga3"
        Riga3.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Riga3.Width = 137

        'Colonna 3
        Dim Riga4 As New DataGridViewTextBoxColumn
        Riga4.HeaderText = "Riga4"
        Riga4.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Riga4.Width = 137

        'Colonna 4
        Dim Riga5 As New DataGridViewTextBoxColumn
        Riga5.HeaderText = "Riga5"
        Riga5.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Riga5.Width = 137

        'Colonna 5
        Dim Numero As New DataGridViewTextBoxColumn
        Numero.HeaderText = "N°"
        Numero.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Numero.DefaultCellStyle.BackColor = Color.WhiteSmoke
        Numero.DefaultCellStyle.ForeColor = Color.DimGray
        Numero.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9, FontStyle.Bold)
        Numero.Width = 32

        'Colonna 6
        Dim Barcode As New DataGridViewTextBoxColumn
        Barcode.HeaderText = "Barcode"
        Barcode.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Barcode.Width = 107


        'Colonna 7
        Dim Immagine As New DataGridViewImageColumn
        ' The column's default image is the PulsantePerImmagine image, so rows created later also
        ' show the delete icon.
        Immagine.Image = PulsantePerImmagine.Image
        Immagine.DataPropertyName = ""
        Immagine.HeaderText = ""
        Immagine.Name = ""
        Immagine.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Immagine.Width = 25


        'Colonna 8
        Dim PulsanteCerca As New DataGridViewButtonColumn
        PulsanteCerca.Text = "< Inserisci"
        PulsanteCerca.DefaultCellStyle.Font = New System.Drawing.Font("Verdana", 8, FontStyle.Regular)
        PulsanteCerca.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' With UseColumnTextForButtonValue every button cell shows "< Inserisci" whatever the cell
        ' value is.
        PulsanteCerca.UseColumnTextForButtonValue = True
        PulsanteCerca.Width = 119


        ' Inserting at explicit indexes into an empty collection gives the same order as Add;
        ' these positions are what the handlers rely on.
        GrigliaEtichette.Columns.Insert(0, Riga1)
        GrigliaEtichette.Columns.Insert(1, Riga2)
        GrigliaEtichette.Columns.Insert(2, Riga3)
        GrigliaEtichette.Columns.Insert(3, Riga4)
        GrigliaEtichette.Columns.Insert(4, Riga5)
        GrigliaEtichette.Columns.Insert(5, Numero)
        GrigliaEtichette.Columns.Insert(6, Barcode)
        GrigliaEtichette.Columns.Insert(7, Immagine)
        GrigliaEtichette.Columns.Insert(8, PulsanteCerca)

        'Non fa diventare nessuna colonna cliccabile (solo l'intestazione (zoom minimo (doppio clic separatore colonna)))
        For i As Integer = 0 To GrigliaEtichette.ColumnCount - 1
            ' Sorting would reorder the rows. With resizing blocked, the widths stay fixed: 5 ×
            ' 137 + 32 + 107 + 25 + 119 = 968 pixels across.
            GrigliaEtichette.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            GrigliaEtichette.Columns(i).Resizable = DataGridViewTriState.False
        Next


        'CARICA L'IMMAGINE SUL PULSANTE PREFISSATO NELLA ULTIMA RIGA DELLA GRIGLIA ****************************************

        On Error Resume Next
        ' Puts the delete image on the last row; errors are ignored, so a grid without that row or
        ' cell is passed over.
        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 1).Cells(7).Value = PulsantePerImmagine.Image
        On Error GoTo 0

        'CARICA L'IMMAGINE SUL PULSANTE PREFISSATO NELLA ULTIMA RIGA DELLA GRIGLIA ****************************************

        GrigliaEtichette.Visible = True
        GrigliaEtichette.ClearSelection()
    End Sub

    ''' <summary>
    ''' Blanks columns 0 to ColumnCount − 2, which is 0 to 7 with nine columns, so only the button
    ''' column 8 is not written. NumeroRiga must be an existing row index.
    ''' </summary>
    Public Sub PulisciRiga(NumeroRiga As Integer)
        For i As Integer = 0 To GrigliaEtichette.ColumnCount - 2
            GrigliaEtichette.Rows(NumeroRiga).Cells(i).Value = ""
        Next
    End Sub

    Private Sub GrigliaEtichette_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GrigliaEtichette.CellEndEdit

        Dim LunghezzaInserita As Integer = 0
        Dim CodiceDaCercare As String = ""
        ' BarCodeInseritoETrovatoInArticolo is a shared field that is cleared at the end of every
        ' cell edit, whatever the column.
        BarCodeInseritoETrovatoInArticolo = ""

        'Quantità
        If e.ColumnIndex = 5 Then
            LunghezzaInserita = 2
            ' The copy count is rounded to zero decimals by FormatNumber after ConvertiInNumero
            ' turns the cell text into a number.
            GrigliaEtichette.Rows(GrigliaEtichette.CurrentRow.Index).Cells(e.ColumnIndex).Value = FormatNumber(ConvertiInNumero(GrigliaEtichette.Rows(GrigliaEtichette.CurrentRow.Index).Cells(e.ColumnIndex).Value), 0)

            ' A count of zero or below leaves the cell empty rather than showing "0".
            If ConvertiInNumeroPerDB(GrigliaEtichette.Rows(GrigliaEtichette.CurrentRow.Index).Cells(e.ColumnIndex).FormattedValue) <= 0 Then GrigliaEtichette.Rows(GrigliaEtichette.CurrentRow.Index).Cells(e.ColumnIndex).Value = ""

            ' Changing a count sets the CalcolaNumeroEtichette link back to its blue, bold,
            ' underlined prompt. RowsAdded and RowsRemoved do the same.
            CalcolaNumeroEtichette.Text = "Calcola N° Etichette"
            CalcolaNumeroEtichette.ForeColor = System.Drawing.Color.FromArgb(0, 0, 255)
            CalcolaNumeroEtichette.Font = New System.Drawing.Font(CalcolaNumeroEtichette.Font.Name, CalcolaNumeroEtichette.Font.Size, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))

        End If

        'Prima Colonna Riga(Le prime 4 colonne riguardano sempre le stesse variabili solo che sono nomi identificativi diversi)
        If e.ColumnIndex = 0 Or e.ColumnIndex = 1 Or e.ColumnIndex = 2 Or e.ColumnIndex = 3 Or e.ColumnIndex = 4 Then LunghezzaInserita = 20

        ' Only columns 0–5 get a length limit; LunghezzaInserita stays 0 for the others, so the
        ' barcode column 6 keeps any length. Errors such as a missing current row are ignored.
        On Error Resume Next
        If LunghezzaInserita <> 0 Then
            ' Values at or over the limit are cut to the first LunghezzaInserita characters: a
            ' count of "150" becomes "15", and a 25-character text line keeps 20.
            If GrigliaEtichette.Rows(GrigliaEtichette.CurrentRow.Index).Cells(e.ColumnIndex).FormattedValue.Length >= LunghezzaInserita Then
                GrigliaEtichette.Rows(GrigliaEtichette.CurrentRow.Index).Cells(e.ColumnIndex).Value = Microsoft.VisualBasic.Mid(GrigliaEtichette.Rows(GrigliaEtichette.CurrentRow.Index).Cells(e.ColumnIndex).FormattedValue, 1, LunghezzaInserita)
            End If
        End If
        On Error GoTo 0

        ' KeyPreview is switched on in CellEnter and off here, so the form sees key presses first
        ' only between entering a cell and finishing its edit.
        KeyPreview = False

    End Sub

    Private Sub GrigliaEtichette_MouseLeave(sender As Object, e As System.EventArgs) Handles GrigliaEtichette.MouseLeave
        ' This handler and CellMouseLeave leave a WaitCursor in place, so the busy cursor set
        ' during printing survives mouse movement.
        If Me.Cursor <> Cursors.WaitCursor Then
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub GrigliaEtichette_CellMouseLeave(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GrigliaEtichette.CellMouseLeave
        If Me.Cursor <> Cursors.WaitCursor Then
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub GrigliaEtichette_CellMouseMove(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GrigliaEtichette.CellMouseMove

        ' Shows an I-beam over the editable columns 0–6 and a hand over the image and button
        ' columns 7–8. Any other index, such as −1 on the row header, falls back to the default
        ' cursor.
        Select Case e.ColumnIndex

            Case 0, 1, 2, 3, 4, 5, 6
                Me.Cursor = Cursors.IBeam

            Case 7, 8
                Me.Cursor = Cursors.Hand

            Case Else
                If Me.Cursor <> Cursors.Default Then Me.Cursor = Cursors.Default

        End Select

    End Sub

    ''' <summary>
    ''' Acts on the current cell's column, not on the mouse position. Column 7 deletes the row after
    ''' confirmation, and column 8 fills the barcode column 6. Both checks skip the last row, which
    ''' is the new-entry row.
    ''' </summary>
    Private Sub GrigliaEtichette_Click(sender As Object, e As System.EventArgs) Handles GrigliaEtichette.Click

        Dim CodiceBarra As String
        Dim ParteFissaCodiceBarra As String
        Dim QRCode As String


        If GrigliaEtichette.CurrentCellAddress.X = 7 Then ' immagine per cancellare

            ' The flag stops LostFocus from clearing the selection while the MsgBox holds focus,
            ' so the row about to be deleted stays highlighted. It is reset at the end of this
            ' handler.
            NonEffettuareLostFocusGriglia = True

            If GrigliaEtichette.RowCount > 1 And GrigliaEtichette.CurrentRow.Index <> GrigliaEtichette.RowCount - 1 Then

                GrigliaEtichette.Rows(GrigliaEtichette.CurrentRow.Index).Selected = True

                If MsgBox("Cancellare la riga selezionata?", vbQuestion + vbYesNo) = vbYes Then
                    GrigliaEtichette.Rows.RemoveAt(GrigliaEtichette.CurrentRow.Index)
                End If

                GrigliaEtichette.Rows(GrigliaEtichette.CurrentRow.Index).Selected = False 'Lo faccio sempre perchè anche se non cancella non so com'è fatto do primi click di Windows (alcune volte se non si seleziona non si può cliccare di nuovo) quindi meglio fare così

            Else
                GrigliaEtichette.ClearSelection()
            End If

        End If

        If GrigliaEtichette.CurrentCellAddress.X = 8 Then

            If TipoColonnaBarcode.Text = "Barcode" Then

                ' A barcode is generated only for an existing row whose column 6 is still blank. A
                ' filled cell gets the warning instead.
                If GrigliaEtichette.RowCount > 1 And GrigliaEtichette.CurrentRow.Index <> GrigliaEtichette.RowCount - 1 And Trim(GrigliaEtichette.Rows(GrigliaEtichette.CurrentRow.Index).Cells(6).FormattedValue) = "" Then

                    ' The fixed part is trimmed and cut to 7 characters, so "ABC12345" becomes
                    ' "ABC1234" before it reaches CreaBarcodeEAN13Random.
                    ParteFissaCodiceBarra = Trim(InputBox("Parte fissa barcode (max 7)", "Parte Fissa"))
                    If ParteFissaCodiceBarra.Length > 7 Then
                        ParteFissaCodiceBarra = Mid(ParteFissaCodiceBarra, 1, 7)
                    End If
                    CodiceBarra = CreaBarcodeEAN13Random(Trim(ParteFissaCodiceBarra))
                    GrigliaEtichette.Rows(GrigliaEtichette.CurrentRow.Index).Cells(6).Value = CodiceBarra

                ElseIf Trim(GrigliaEtichette.Rows(GrigliaEtichette.CurrentRow.Index).Cells(6).FormattedValue) <> "" Then
                    MsgBox("Barcode già presente!", vbCritical)
                End If

            End If

            If TipoColonnaBarcode.Text = "QRCode" Then
                ' The QR text overwrites column 6 on any row, including the new-entry row. A
                ' cancelled InputBox returns an empty string, which clears the cell.
                QRCode = Trim(InputBox("Testo QR Code", "Qr Code"))
                GrigliaEtichette.Rows(GrigliaEtichette.CurrentRow.Index).Cells(6).Value = QRCode
            End If

            If TipoColonnaBarcode.Text = "" Then
                ' With no type chosen, the type combo is opened so the user can pick one straight
                ' away.
                MsgBox("Selezionare la tipologia di campo!", MsgBoxStyle.Exclamation)
                TipoColonnaBarcode.DroppedDown = True
            End If

        End If

        GrigliaEtichette.ClearSelection()

        NonEffettuareLostFocusGriglia = False

    End Sub

    Private Sub GrigliaEtichette_RowsAdded(sender As Object, e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles GrigliaEtichette.RowsAdded

        ' Errors are ignored, for instance when column 7 does not exist yet while
        ' DimensionaGriglia is rebuilding the grid.
        On Error Resume Next

        ' The row that is now last gets the delete image as its cell value.
        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 1).Cells(7).Value = PulsantePerImmagine.Image


        CalcolaNumeroEtichette.Text = "Calcola N° Etichette"
        CalcolaNumeroEtichette.ForeColor = System.Drawing.Color.FromArgb(0, 0, 255)
        CalcolaNumeroEtichette.Font = New System.Drawing.Font(CalcolaNumeroEtichette.Font.Name, CalcolaNumeroEtichette.Font.Size, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))

        On Error GoTo 0

    End Sub

    Private Sub GrigliaEtichette_RowsRemoved(sender As Object, e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles GrigliaEtichette.RowsRemoved

        CalcolaNumeroEtichette.Text = "Calcola N° Etichette"
        CalcolaNumeroEtichette.ForeColor = System.Drawing.Color.FromArgb(0, 0, 255)
        CalcolaNumeroEtichette.Font = New System.Drawing.Font(CalcolaNumeroEtichette.Font.Name, CalcolaNumeroEtichette.Font.Size, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))

    End Sub

    ''' <summary>
    ''' Records shared state for the other handlers: RigaAttuale holds the row, CellaModificata is
    ''' reset, and ValoreCellaRighe keeps the value before editing. Image column 7 is skipped.
    ''' </summary>
    Private Sub GrigliaEtichette_CellEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GrigliaEtichette.CellEnter

        KeyPreview = True
        RigaAttuale = GrigliaEtichette.CurrentCell.RowIndex
        CellaModificata = False

        If e.ColumnIndex <> 7 Then
            ValoreCellaRighe = GrigliaEtichette.Rows(GrigliaEtichette.CurrentRow.Index).Cells(e.ColumnIndex).FormattedValue
        End If

        If e.ColumnIndex = 5 Then
            ' An existing row with a blank or non-positive count gets "1" when entered, so each
            ' printable row asks for at least one copy. The new-entry row is left alone.
            If ConvertiInNumero(GrigliaEtichette.Rows(GrigliaEtichette.CurrentRow.Index).Cells(e.ColumnIndex).FormattedValue) <= 0 And GrigliaEtichette.CurrentRow.Index <> GrigliaEtichette.RowCount - 1 Then GrigliaEtichette.Rows(GrigliaEtichette.CurrentRow.Index).Cells(e.ColumnIndex).Value = "1"
        End If

    End Sub

    Private Sub GrigliaEtichette_LostFocus(sender As Object, e As System.EventArgs) Handles GrigliaEtichette.LostFocus

        ' The selection is kept only while the Click handler has the flag set.
        If NonEffettuareLostFocusGriglia = False Then GrigliaEtichette.ClearSelection()

    End Sub

    Private Sub GrigliaEtichette_DefaultValuesNeeded(sender As Object, e As System.Windows.Forms.DataGridViewRowEventArgs) Handles GrigliaEtichette.DefaultValuesNeeded
        ' Rows typed into the new-entry row start with a count of 1.
        e.Row.Cells(5).Value = "1"
    End Sub

    Private Sub Stampante_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles Stampante.SelectedIndexChanged

        ' A blank printer disables the label-configuration group and also clears the chosen
        ' configuration name.
        If Stampante.Text <> "" Then
            GroupBoxNomeEtichetta.Enabled = True
        Else
            NomeEtichetta.Text = ""
            GroupBoxNomeEtichetta.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Checks in this order: licence type, printer, whether any configuration exists, whether one
    ''' is chosen, whether any rows exist, and then asks for confirmation. Any of these can stop the
    ''' print.
    ''' </summary>
    Private Sub Stampa_Click(sender As Object, e As System.EventArgs) Handles Stampa.Click

        ' Printing is blocked for the "SollerixRead" licence type.
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", vbExclamation)
            Exit Sub
        End If


        If Stampante.Text = "" Then
            MsgBox("Selezionare la stampante da utilizzare per la stampa!", vbCritical)
            Stampante.DroppedDown = True
            Exit Sub
        End If


        ' After CaricaNomiEtichette the list holds at least the blank item, so a count of zero
        ' means the combo was never filled.
        If NomeEtichetta.Items.Count = 0 Then

            If MsgBox("Non sono state trovate configurazioni legate a questa stampante, configurare ora?", vbInformation + vbYesNoCancel) = vbYes Then
                ' Disposing the default instance first means ShowDialog opens a freshly created
                ' form. After the dialog closes, the method ends without printing.
                F_StampaEtichetteNEWConfigurazione.Dispose()
                F_StampaEtichetteNEWConfigurazione.ShowDialog()
            Else
                Exit Sub
            End If

        ElseIf NomeEtichetta.Text = "" Then

            MsgBox("Selezionare la configurazione di etichetta da utilizzare per la stampa!", vbCritical)
            NomeEtichetta.DroppedDown = True
            Exit Sub

        Else

            ' A row count of 1 or less means only the new-entry row exists.
            If GrigliaEtichette.RowCount <= 1 Then

                MsgBox("Non ci sono etichette da stampare!", vbCritical)
                Exit Sub

            ElseIf MsgBox("Procedere con la stampa?", vbQuestion + vbYesNo) = vbNo Then

                Exit Sub

            End If

            Me.Cursor = Cursors.WaitCursor

            GrigliaEtichette.Focus()
            ' Moving the current cell to the new-entry row ends any edit in progress, so
            ' CellEndEdit normalizes that value before the rows are read.
            GrigliaEtichette.CurrentCell = GrigliaEtichette(0, GrigliaEtichette.RowCount - 1)

            F_StampaEtichetteNEWConfigurazione.WindowState = FormWindowState.Minimized '' da mettere per forza prima del show
            ' The form is shown non-modally so this loop can set its controls and call its
            ' Stampa_Click. DoEvents lets it finish loading and react to the NomeEtichetta change
            ' before the row values arrive.
            F_StampaEtichetteNEWConfigurazione.Show()

            System.Windows.Forms.Application.DoEvents()

            F_StampaEtichetteNEWConfigurazione.NomeEtichetta.Text = NomeEtichetta.Text

            System.Windows.Forms.Application.DoEvents()

            ' Goes through rows 0 to RowCount − 2, leaving out the new-entry row; with 4 rows,
            ' rows 0–2 are printed. Val turns a count of "3" into 3 and a blank count into 0.
            For a As Integer = 0 To GrigliaEtichette.RowCount - 2

                F_StampaEtichetteNEWConfigurazione.NumeroEtichetteDaStampare.Text = Val(GrigliaEtichette.Rows(a).Cells(5).FormattedValue)

                F_StampaEtichetteNEWConfigurazione.Riga1.Text = GrigliaEtichette.Rows(a).Cells(0).FormattedValue

                F_StampaEtichetteNEWConfigurazione.Riga2.Text = GrigliaEtichette.Rows(a).Cells(1).FormattedValue

                F_StampaEtichetteNEWConfigurazione.Riga3.Text = GrigliaEtichette.Rows(a).Cells(2).FormattedValue

                F_StampaEtichetteNEWConfigurazione.Riga4.Text = GrigliaEtichette.Rows(a).Cells(3).FormattedValue

                F_StampaEtichetteNEWConfigurazione.Riga5.Text = GrigliaEtichette.Rows(a).Cells(4).FormattedValue

                F_StampaEtichetteNEWConfigurazione.CodiceABarre.Text = GrigliaEtichette.Rows(a).Cells(6).FormattedValue

                ' Prints one row per call, passing an empty string as the sender and this form's
                ' AcceptButton in the event-args position.
                F_StampaEtichetteNEWConfigurazione.Stampa_Click("", AcceptButton)

            Next

            ' The configuration form is disposed only after the loop. The chosen combo values are
            ' then saved as defaults, and the wait cursor is cleared.
            F_StampaEtichetteNEWConfigurazione.Dispose()
            SalvaSelezionePredefinitaTipologieCombo()

            Me.Cursor = Cursors.Default


        End If

    End Sub

    Private Sub CreaBarcodeATuttiGliArticoli_Click(sender As Object, e As System.EventArgs) Handles CreaATuttiGliArticoli.Click

        Dim CodiceBarra As String
        Dim ParteFissaCodiceBarra As String = ""
        Dim QRCode As String = ""
        Dim i As Integer

        ' The button text is empty when no type is chosen (see
        ' TipoColonnaBarcode_SelectedIndexChanged), and the button then does nothing.
        If CreaATuttiGliArticoli.Text = "" Then
            Exit Sub
        ElseIf GrigliaEtichette.RowCount <= 1 Then
            MsgBox("Nessuna riga presente!", vbCritical)
            GrigliaEtichette.Focus()
            GrigliaEtichette.CurrentCell = GrigliaEtichette(0, GrigliaEtichette.RowCount - 1)
            Exit Sub
        End If

        If TipoColonnaBarcode.Text = "Barcode" Then

            If MsgBox("Attenzione, creare ed associare un codice EAN13 a tutti gli articoli presenti nell'elenco che non hanno alcun barcode associato?", vbQuestion + vbYesNo) = vbNo Then Exit Sub

            ' The same 7-character limit as in the single-row case; one fixed part is used for
            ' every generated code.
            ParteFissaCodiceBarra = Trim(InputBox("Parte fissa barcode (max 7)", "Parte Fissa"))
            If ParteFissaCodiceBarra.Length > 7 Then
                ParteFissaCodiceBarra = Mid(ParteFissaCodiceBarra, 1, 7)
            End If

        Else
            If MsgBox("Attenzione, inserire un QRCode a tutti gli articoli presenti nell'elenco?", vbQuestion + vbYesNo) = vbNo Then Exit Sub

            QRCode = Trim(InputBox("Testo del QRCode", "QrCode"))
        End If

        ProgressBarMenu.Value = 0
        ' The bar's maximum is RowCount − 1 and the loop's last value is RowCount − 2, so with 5
        ' rows the maximum is 4 and the bar stops at 3.
        ProgressBarMenu.Maximum = GrigliaEtichette.RowCount - 1


        For i = 0 To GrigliaEtichette.RowCount - 2

            ' Only blank cells are filled in both modes; existing barcodes or QR texts are kept.
            ' Each barcode row gets its own CreaBarcodeEAN13Random call.
            If Trim(GrigliaEtichette.Rows(i).Cells(6).FormattedValue) = "" Then
                If TipoColonnaBarcode.Text = "Barcode" Then
                    CodiceBarra = CreaBarcodeEAN13Random(Trim(ParteFissaCodiceBarra))
                    GrigliaEtichette.Rows(i).Cells(6).Value = CodiceBarra
                Else
                    GrigliaEtichette.Rows(i).Cells(6).Value = QRCode
                End If
            End If
            ProgressBarMenu.Value = i
            ProgressBarMenu.Refresh()

        Next

        ProgressBarMenu.Value = 0
        ProgressBarMenu.Refresh()

        F_MsgBox.Show()

    End Sub

    Private Sub Chiudi_Click(sender As Object, e As System.EventArgs) Handles Chiudi.Click
        Close()
    End Sub

    Private Sub CancellaTutto_Click(sender As Object, e As System.EventArgs) Handles CancellaTutto.Click

        If MsgBox("Resettare l'elenco delle etichette da stampare?", vbYesNo + vbQuestion) = vbNo Then Exit Sub

        ' Clearing the rows and then calling DimensionaGriglia rebuilds the columns and leaves the
        ' single new-entry row. Focus then moves to that row.
        GrigliaEtichette.Rows.Clear()

        DimensionaGriglia()

        GrigliaEtichette.Focus()
        GrigliaEtichette.CurrentCell = GrigliaEtichette(0, GrigliaEtichette.RowCount - 1)

    End Sub


    Private Sub TipoColonnaBarcode_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles TipoColonnaBarcode.SelectedIndexChanged

        ' The button text set here is what CreaBarcodeATuttiGliArticoli_Click checks: an empty
        ' text turns that action off.
        Select Case TipoColonnaBarcode.Text

            Case "Barcode"
                CreaATuttiGliArticoli.Text = "Genera EAN13"

            Case "QRCode"
                CreaATuttiGliArticoli.Text = "Genera QRCode"

            Case Else
                CreaATuttiGliArticoli.Text = ""

        End Select

    End Sub

End Class
