' Shows the latest document rows for one article, optionally restricted to one customer, and hands
' the chosen row's price, discounts and price type back through shared global variables.
' InserisciRigheInGriglia reads the codes from the form's CodiceArticolo and CodiceAnagrafica text
' boxes, queries MySQL over ConnessioneDB and fills a grid whose columns DimensionaGriglia builds
' once. Clicking a row copies its values into the selection text boxes. The Applica button column
' or Enter then copies those boxes into the g_Ultimo globals and closes the form, while Escape
' zeroes the globals before closing. The FormClosing handler clears the text boxes on every close.
Imports MySql.Data.MySqlClient
Public Class F_UltimiPrezziCliente
    Private Sub F_UltimiPrezziCliente_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Runs each time the form becomes active, not only on first load, so Enter and Escape
        ' (handled below) reach the grid directly.
        Griglia.Focus()
    End Sub

    Private Sub F_UltimiPrezziCliente_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Clears both the query inputs and the selected values, including after the globals have
        ' been copied, so the next display does not start from a stale article or selection.
        CodiceAnagrafica.Text = ""
        CodiceArticolo.Text = ""
        PrezzoSelezionato.Text = ""
        ScontoTEXTSelezionato.Text = ""
        Sconto1Selezionato.Text = ""
        Sconto2Selezionato.Text = ""
        TipoPrezzo.Text = ""
    End Sub

    Private Sub F_UltimiPrezziCliente_Load(sender As Object, e As EventArgs) Handles Me.Load
        GriglieModificateSoloDaCodice(Me)
        ' The global icon is applied only when its flag is set; otherwise the form keeps its own
        ' icon.
        If g_IconaFormImposta = True Then Me.Icon = g_IconaForm

        Griglia.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        Griglia.DefaultCellStyle.ForeColor = Drawing.Color.Black

        ' Columns are built before any query. InserisciRigheInGriglia also calls DimensionaGriglia
        ' when the grid has no columns, so filling still works if they are missing at that point.
        Me.DimensionaGriglia()

        Griglia.Focus()

        Dim colore As System.Drawing.Color

    End Sub

    Public Sub DimensionaGriglia()

        ' Dimensiona la griglia.
        If Griglia.ColumnCount <= 0 Then

            ' Hidden while columns are inserted and shown again at the end, so a half-built grid
            ' is not drawn.
            Griglia.Visible = False

            ' Column order is the contract every other method relies on by index: 0 document
            ' index, 1 description, 2 quantity, 3 price, 4 discount text, 5 and 6 the two numeric
            ' discounts, 7 price type, 8 the Applica button. Names are left empty, so cells are
            ' reached by position only.
            Dim Colonna0 As New DataGridViewTextBoxColumn
            With Colonna0
                .DataPropertyName = ""
                .HeaderText = "Indice Documento"
                .Name = ""
            End With
            Dim Colonna1 As New DataGridViewTextBoxColumn
            With Colonna1
                .DataPropertyName = ""
                .HeaderText = "Documento"
                .Name = ""
                .DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
                ' Fill lets the description take whatever width the fixed-width columns leave.
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With
            Dim Colonna2 As New DataGridViewTextBoxColumn
            With Colonna2
                .DataPropertyName = ""
                .HeaderText = "Q.tà"
                .Name = ""
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
                .Width = 80
            End With
            Dim Colonna3 As New DataGridViewTextBoxColumn
            With Colonna3
                .DataPropertyName = ""
                .HeaderText = "Prezzo"
                .Name = ""
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = g_FormatoNumeri
                .DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
                .Width = 80
            End With
            Dim Colonna4 As New DataGridViewTextBoxColumn
            With Colonna4
                .DataPropertyName = ""
                .HeaderText = "Sconti"
                .Name = ""
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
                .Width = 80
            End With
            Dim Colonna4_1 As New DataGridViewTextBoxColumn
            With Colonna4_1
                .DataPropertyName = ""
                .HeaderText = "Sc.1"
                .Name = ""
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
                .Width = 40
            End With
            Dim Colonna4_2 As New DataGridViewTextBoxColumn
            With Colonna4_2
                .DataPropertyName = ""
                .HeaderText = "Sc.2"
                .Name = ""
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
                .Width = 40
            End With
            Dim Colonna5 As New DataGridViewTextBoxColumn
            With Colonna5
                .DataPropertyName = ""
                .HeaderText = "Tipo Prezzo"
                .Name = ""
            End With
            Dim Colonna6 As New DataGridViewButtonColumn
            With Colonna6
                .Text = "Applica"
                .DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
                .DataPropertyName = ""
                ' Every row shows the caption Applica instead of a cell value; a click whose
                ' current cell is in this column (index 8) is what Griglia_Click treats as
                ' confirmation.
                .UseColumnTextForButtonValue = True
                .HeaderText = ""
                .Name = ""
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Width = 60
            End With


            Griglia.Columns.Insert(0, Colonna0)
            Griglia.Columns.Insert(1, Colonna1)
            Griglia.Columns.Insert(2, Colonna2)
            Griglia.Columns.Insert(3, Colonna3)
            Griglia.Columns.Insert(4, Colonna4)
            Griglia.Columns.Insert(5, Colonna4_1)
            Griglia.Columns.Insert(6, Colonna4_2)
            Griglia.Columns.Insert(7, Colonna5)
            Griglia.Columns.Insert(8, Colonna6)


            ' The document index and both numeric discount columns are hidden but still hold
            ' values that Griglia_Click reads.
            Griglia.Columns(0).Visible = False
            Griglia.Columns(5).Visible = False
            Griglia.Columns(6).Visible = False

            ' Sorting is disabled on every column, so rows keep the query's newest-first order and
            ' the alternating shading set while filling stays in place.
            For i As Integer = 0 To Griglia.ColumnCount - 1
                Griglia.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Next

            Griglia.Visible = True

        End If


    End Sub


    Public Sub InserisciRigheInGriglia()
        Dim Comando As New MySqlCommand

        ' Errors are ignored only while the grid is emptied. The data source is detached first
        ' because RowCount cannot be set on a bound grid.
        On Error Resume Next
        Griglia.DataSource = Nothing
        Griglia.RowCount = 0
        On Error GoTo 0

        ' The rows below are written by column index up to 7, so the columns must exist first.
        If Griglia.ColumnCount = 0 Then Me.DimensionaGriglia()


        Dim Last10 As MySqlDataReader
        Dim rowIndex As Integer = 0
        ' Joins each row to its document header. The article code is always bound as a parameter.
        ' The customer filter is appended only when the customer box is not blank after trimming,
        ' so an empty customer code lists the article's rows for every customer.
        g_Comando = "Select * FROM TabellaRighe INNER JOIN TabellaDocumenti ON TabellaDocumenti.Indice = TabellaRighe.IndiceDocumento WHERE Codice = @CodiceArticolo "
        Comando.Parameters.AddWithValue("@CodiceArticolo", Me.CodiceArticolo.Text)
        If Trim(Me.CodiceAnagrafica.Text) <> "" Then
            g_Comando = g_Comando & "and TabellaRighe.CodiceAnagrafica = @CodiceAnagrafica "
            Comando.Parameters.AddWithValue("@CodiceAnagrafica", Me.CodiceAnagrafica.Text)
        End If
        ' The leading space keeps the appended clauses separated. Rows with document code INV or
        ' SP are excluded, and at most 50 rows are returned, newest document date first.
        g_Comando = g_Comando & " and TabellaRighe.CodiceDocumento <> 'INV' and TabellaRighe.CodiceDocumento <> 'SP' ORDER BY TabellaRighe.DataDocumento DESC LIMIT 50"
        Comando.CommandText = g_Comando
        ' ExecuteReader needs this shared connection to be open already, and while the reader is
        ' open the connection cannot run another command.
        Comando.Connection = ConnessioneDB
        Last10 = Comando.ExecuteReader

        If Last10.HasRows Then
            Do While Last10.Read
                ' rowIndex always equals the index of the row just added, because the grid was
                ' emptied above and each Add appends one row.
                Griglia.Rows.Add()
                Griglia.Rows(rowIndex).Cells(0).Value = Last10("IndiceDocumento")
                ' For a document of type X, number 12 and series A, the text is "X n° 12A del "
                ' followed by the date in the system short date format; the series is appended
                ' with no separator.
                Griglia.Rows(rowIndex).Cells(1).Value = Last10("TipoDocumento") & " n° " & Last10("NumeroDocumento") & Last10("SerieDocumento") & " del " & FormatDateTime(Last10("DataDocumento"), DateFormat.ShortDate)
                ' Quantity and price are stored as text rounded to the configured decimal counts;
                ' with 2 price decimals, 3.456 becomes 3.46. Griglia_Click turns the text back
                ' into numbers with ConvertiInNumero.
                Griglia.Rows(rowIndex).Cells(2).Value = FormatNumber(Last10("Qta"), g_DecimaliQta)
                Griglia.Rows(rowIndex).Cells(3).Value = FormatNumber(Last10("PrezzoUnitario"), g_DecimaliPrezzo)
                Griglia.Rows(rowIndex).Cells(4).Value = Last10("ScontoTEXT")
                Griglia.Rows(rowIndex).Cells(5).Value = Last10("Sconto1")
                ' The second discount cell is set to an empty string for every row.
                Griglia.Rows(rowIndex).Cells(6).Value = ""

                ' IvaInclusa equal to 1 shows Ivato and any other value shows Imponibile; this
                ' label is what is later returned as the price type.
                If Last10("IvaInclusa") = 1 Then
                    Griglia.Rows(rowIndex).Cells(7).Value = "Ivato"
                Else
                    Griglia.Rows(rowIndex).Cells(7).Value = "Imponibile"
                End If
                ' Rows with an odd index (the second, fourth and so on) get a light background for
                ' banding, while row 0 keeps the default.
                If rowIndex Mod 2 <> 0 Then
                    Griglia.Rows(rowIndex).DefaultCellStyle.BackColor = Color.WhiteSmoke
                End If

                rowIndex = rowIndex + 1
            Loop
        End If

        ' Closing the reader frees the shared connection for the next command.
        Last10.Close()

        Griglia.Focus()

    End Sub

    Private Sub Griglia_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles Griglia.CellMouseLeave
        'Cambio la cursor dell Griglia
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Griglia_CellMouseMove(sender As Object, e As DataGridViewCellMouseEventArgs) Handles Griglia.CellMouseMove
        'Cambio la cursor dell Griglia
        If e.ColumnIndex = 8 Then
            Me.Cursor = Cursors.Hand
        Else
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub Griglia_Click(sender As Object, e As EventArgs) Handles Griglia.Click
        ' Nothing can be copied when no cell is current, for example on an empty grid.
        If Griglia.CurrentCell Is Nothing Then Exit Sub
        ' A click on any column copies the current row into the selection boxes. Price and
        ' discounts are converted back from their formatted text, while the discount text and
        ' price type are copied as shown.
        PrezzoSelezionato.Text = ConvertiInNumero(Griglia.Rows(Griglia.CurrentCell.RowIndex).Cells(3).FormattedValue)
        ScontoTEXTSelezionato.Text = ( _
            Griglia.Rows(Griglia.CurrentCell.RowIndex).Cells(4).FormattedValue)
        Sconto1Selezionato.Text = ConvertiInNumero(Griglia.Rows(Griglia.CurrentCell.RowIndex).Cells(5).FormattedValue)
        Sconto2Selezionato.Text = ConvertiInNumero(Griglia.Rows(Griglia.CurrentCell.RowIndex).Cells(6).FormattedValue)
        TipoPrezzo.Text = ( _
            Griglia.Rows(Griglia.CurrentCell.RowIndex).Cells(7).FormattedValue)

        ' Only when the current cell is in column 8 is the selection published to the globals and
        ' the form closed. The current cell decides, not the mouse position.
        If (Griglia.CurrentCellAddress.X) = 8 Then
            g_UltimoPrezzoArticolo = ConvertiInNumero(PrezzoSelezionato.Text)
            g_UltimoScontoTEXTArticolo = ScontoTEXTSelezionato.Text
            g_UltimoSconto1PrezzoArticolo = ConvertiInNumero(Sconto1Selezionato.Text)
            g_UltimoSconto2PrezzoArticolo = ConvertiInNumero(Sconto2Selezionato.Text)
            g_UltimoTipoPrezzoArticolo = TipoPrezzo.Text
            Me.Close()
        End If
    End Sub

    Private Sub Griglia_KeyDown(sender As Object, e As KeyEventArgs) Handles Griglia.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Suppressing the key press stops Enter from also raising KeyPress, so only this
            ' handler acts on it. The values come from the selection boxes, that is, from the row
            ' last copied by Griglia_Click.
            e.SuppressKeyPress = True
            g_UltimoPrezzoArticolo = ConvertiInNumero(PrezzoSelezionato.Text)
            g_UltimoScontoTEXTArticolo = ScontoTEXTSelezionato.Text
            g_UltimoSconto1PrezzoArticolo = ConvertiInNumero(Sconto1Selezionato.Text)
            g_UltimoSconto2PrezzoArticolo = ConvertiInNumero(Sconto2Selezionato.Text)
            g_UltimoTipoPrezzoArticolo = TipoPrezzo.Text
            Me.Close()
        End If
    End Sub

    Private Sub Griglia_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Griglia.KeyPress
        Dim Tasto As Int16

        ' Asc gives the character code: 13 is Enter and 27 is Escape.
        Tasto = Asc(e.KeyChar)

        ' Mirrors Griglia_KeyDown; it is reached only when KeyDown has not suppressed the key
        ' press.
        If Tasto = 13 Then
            g_UltimoPrezzoArticolo = ConvertiInNumero(PrezzoSelezionato.Text)
            g_UltimoScontoTEXTArticolo = ScontoTEXTSelezionato.Text
            g_UltimoSconto1PrezzoArticolo = ConvertiInNumero(Sconto1Selezionato.Text)
            g_UltimoSconto2PrezzoArticolo = ConvertiInNumero(Sconto2Selezionato.Text)
            g_UltimoTipoPrezzoArticolo = TipoPrezzo.Text

            Me.Close()
        End If

        If Tasto = 27 Then
            ' Escape publishes zero and empty values before closing, so no earlier selection is
            ' left in the globals.
            g_UltimoPrezzoArticolo = 0
            g_UltimoScontoTEXTArticolo = ""
            g_UltimoSconto1PrezzoArticolo = 0
            g_UltimoSconto2PrezzoArticolo = 0
            g_UltimoTipoPrezzoArticolo = ""
            Me.Close()
        End If

    End Sub

    Private Sub Griglia_SelectionChanged(sender As Object, e As EventArgs) Handles Griglia.SelectionChanged
        If Griglia.SelectedRows.Count > 0 Then
            ' With a selected row, Griglia_Click is passed to ClickDaSelezione as a delegate, so
            ' that helper can run the same copying a mouse click does; with no selection, the grid
            ' is passed to SelezioneInSpostamento.
            ClickDaSelezione(Griglia, Sub() Griglia_Click("", AcceptButton))
        Else
            SelezioneInSpostamento(Griglia)
        End If

    End Sub

End Class
