' Manages two sub-lists on the article form: the article's FatturaPA codes and its suppliers, both
' held in MySQL tables keyed by the article's Indice and reached through the shared ConnessioneDB
' connection and g_Comando string. Saving a FatturaPA code first looks up the selected code index
' to choose between UPDATE and INSERT, then refreshes that grid. AggiornaGrigliaFornitori rebuilds
' the supplier grid with columns in a fixed order. The click handler copies a row's cells into the
' edit fields by that position, and deletion by the image column or the Delete key reloads the
' grid. Two shared flags stop selection events from acting while the grid is rebuilt or right
' after a row is deleted.
Imports MySql.Data.MySqlClient

Partial Public Class F_SchedaArticolo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set True after a row is deleted from the image column, so that a later Click only clears the
    ''' selection instead of loading a row; each MouseDown sets it back to False.
    ''' </summary>
    Dim NoGrigliaFornitoriClick As Boolean
    ''' <summary>
    ''' True only while AggiornaGrigliaFornitori rebuilds the grid, so the SelectionChanged events
    ''' raised by rebinding neither load nor clear the edit fields.
    ''' </summary>
    Dim NonFareClickGrigliaFornitori As Boolean

    Friend WithEvents ValoreCodiceFatturaPA As System.Windows.Forms.ComboBox
    Friend WithEvents ScontoFornitoreTEXT As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Both the code and its value must be non-empty before any query runs. The existence check
    ''' uses Val of IndiceCodiceFatturaPA, so a blank field is looked up as index 0.
    ''' </summary>
    Private Sub InserisciCodiceFatturaPA_Click(sender As Object, e As EventArgs) Handles InserisciCodiceFatturaPA.Click

        Dim MyCmd As New MySqlCommand
        Dim MyRd As MySqlDataReader

        'faccio i controlli sul dati inseriti
        If CodiceFatturaPA.Text = "" Then
            MsgBox("Attenzione il codice deve essere valorizzato!", vbCritical)
            CodiceFatturaPA.Focus()
            Exit Sub
        End If

        If ValoreCodiceFatturaPA.Text = "" Then
            MsgBox("Attenzione il valore del codice deve essere valorizzato!", vbCritical)
            ValoreCodiceFatturaPA.Focus()
            Exit Sub
        End If

        g_Comando = "Select Indice FROM TabellaCodiciFatturaPA where indice = " & Val(IndiceCodiceFatturaPA.Text) & " "

        MyCmd.CommandText = g_Comando

        MyCmd.Connection = ConnessioneDB

        ' The reader is closed on both paths before the same connection runs the write, because a
        ' MySQL connection cannot run another command while a reader is still open on it.
        MyRd = MyCmd.ExecuteReader

        'se il codice Fattura PA è già stato assegnato lo modifico altrimenti lo inserisco
        If MyRd.HasRows Then
            If MsgBox("Attenzione modificare il codice selezionato?", vbQuestion + vbYesNo) = vbNo Then
                PulisciCampiCodiciFatturaPA()
                MyRd.Close()
                Exit Sub
            End If

            g_Comando = "UPDATE TabellaCodiciFatturaPA SET "

            ' The article index is concatenated as a number through Val, while the text values go
            ' through parameters. The UPDATE and INSERT branches use the same three parameter
            ' names, so one set of AddWithValue calls below serves either statement.
            g_Comando = g_Comando & "IndiceArticoloAssociatoOK = " & Val(Indice.Text) & ", "

            g_Comando = g_Comando & "CodiceArticoloAssociato = @CodiceArticoloAssociato, "

            g_Comando = g_Comando & "CodiceFatturaPA = @CodiceFatturaPA, "

            g_Comando = g_Comando & "ValoreCodiceFatturaPA = @ValoreCodiceFatturaPA "

            g_Comando = g_Comando & "WHERE Indice = " & Val(IndiceCodiceFatturaPA.Text) & " "

        Else
            g_Comando = "INSERT INTO TabellaCodiciFatturaPA (IndiceArticoloAssociatoOK, CodiceArticoloAssociato, CodiceFatturaPA, ValoreCodiceFatturaPA)"

            g_Comando = g_Comando & "VALUES ("

            g_Comando = g_Comando & "" & Val(Indice.Text) & ","

            g_Comando = g_Comando & "@CodiceArticoloAssociato, "

            g_Comando = g_Comando & "@CodiceFatturaPA, "

            g_Comando = g_Comando & "@ValoreCodiceFatturaPA "

            g_Comando = g_Comando & ")"

        End If

        MyRd.Close()


        ' The same command object that ran the SELECT is reused here; only its text changes, and
        ' the parameters are added now, so the SELECT ran without any.
        MyCmd.CommandText = g_Comando
        MyCmd.Connection = ConnessioneDB
        MyCmd.Parameters.AddWithValue("@CodiceArticoloAssociato", Codice.Text)
        MyCmd.Parameters.AddWithValue("@CodiceFatturaPA", CodiceFatturaPA.Text)
        MyCmd.Parameters.AddWithValue("@ValoreCodiceFatturaPA", ValoreCodiceFatturaPA.Text)
        MyCmd.ExecuteNonQuery()
        MyCmd.Dispose()

        ' The log line is written only when g_DisabilitaLogOperazioni is False. It records user,
        ' machine, time, article code and description.
        If Not g_DisabilitaLogOperazioni Then ScriviLog(g_Utente, My.Computer.Name, Now, "Creazione/Modifica codice per FatturaPA (Articolo: " & Codice.Text & " - " & Descrizione.Text & ")", False)

        ' The grid is refreshed before the fields are cleared, and focus returns to the code field
        ' so the next code can be typed at once.
        AggiornaGrigliaCodiciFatturaPA()

        PulisciCampiCodiciFatturaPA()

        CodiceFatturaPA.Focus()

    End Sub

    ''' <summary>
    ''' Rebuilds the supplier grid from scratch on each call. It hides and unbinds the grid, drops
    ''' all columns, defines eleven columns by hand, binds the query result, then hides the index
    ''' and numeric-discount columns. Rows come ordered by PrezzoFornitore ascending, so the lowest
    ''' imponibile is first.
    ''' </summary>
    Public Sub AggiornaGrigliaFornitori()

        Dim TabellaImmagini As DataGridViewImageColumn
        Dim TabellaSconto1 As DataGridViewTextBoxColumn
        Dim TabellaSconto2 As DataGridViewTextBoxColumn
        Dim TabellaScontoTEXT As DataGridViewTextBoxColumn
        Dim ColonneDaAggiungere As Integer
        Dim Comando As String

        'aggiorno la griglia dei fornitori
        NonFareClickGrigliaFornitori = True

        GrigliaFornitori.Visible = False

        GrigliaFornitori.DataSource = Nothing

        GrigliaFornitori.RowCount = 1

        ' Under Mono removing columns below a current cell fails: the cell is released first.
        GrigliaFornitori.CurrentCell = Nothing
        GrigliaFornitori.ColumnCount = 0

        GrigliaFornitori.Refresh()

        ' With automatic generation off, binding shows only the columns built below, each matched
        ' to a dataset field by its DataPropertyName.
        GrigliaFornitori.AutoGenerateColumns = False

        Comando = "Select * From TabellaFornitoriArticoli WHERE IndiceArticoloAssociatoOK = " & Val(Indice.Text) & " ORDER BY PrezzoFornitore "

        Try

            Dim Adattatore As MySqlDataAdapter
            Dim gr_Dataset As DataSet

            gr_Dataset = New DataSet

            Adattatore = New MySqlDataAdapter(Comando, ConnessioneDB)
            Adattatore.Fill(gr_Dataset, "TabellaFornitoriArticoli")

            Dim TabellaIndice As New DataGridViewTextBoxColumn
            TabellaIndice.DataPropertyName = "Indice"
            TabellaIndice.HeaderText = "Indice"
            TabellaIndice.Name = "Indice"

            ColonneDaAggiungere = 1

            Dim TabellaIndiceArticoloAssociatiOK As New DataGridViewTextBoxColumn
            TabellaIndiceArticoloAssociatiOK.DataPropertyName = "IndiceArticoloAssociatoOK"
            TabellaIndiceArticoloAssociatiOK.HeaderText = "IndiceArticoloAssociatoOK"
            TabellaIndiceArticoloAssociatiOK.Name = "IndiceArticoloAssociatoOK"

            Dim TabellaIndiceFornitore As New DataGridViewTextBoxColumn
            TabellaIndiceFornitore.DataPropertyName = "IndiceFornitore"
            TabellaIndiceFornitore.HeaderText = "IndiceFornitore"
            TabellaIndiceFornitore.Name = "IndiceFornitore"
            TabellaIndiceFornitore.Width = 100

            Dim TabellaCodFornitore As New DataGridViewTextBoxColumn
            TabellaCodFornitore.DataPropertyName = "CodiceFornitore"
            TabellaCodFornitore.HeaderText = "Cod."
            TabellaCodFornitore.Name = "CodiceFornitore"
            TabellaCodFornitore.Width = 45

            Dim TabellaNomeFornitore As New DataGridViewTextBoxColumn
            TabellaNomeFornitore.DataPropertyName = "Fornitore"
            TabellaNomeFornitore.HeaderText = "Fornitore"
            TabellaNomeFornitore.Name = "Fornitore"
            ' The name column is sized from the Fornitore text box plus ColonneDaAggiungere, less
            ' the 45 pixels of the Cod. column. For example, a 300-pixel text box gives 300 + 1 -
            ' 45 = 256, so the two columns together span about the width of the field.
            TabellaNomeFornitore.Width = Fornitore.Width + ColonneDaAggiungere - 45

            Dim TabellaCodArticoloFornitore As New DataGridViewTextBoxColumn
            TabellaCodArticoloFornitore.DataPropertyName = "CodiceArticoloFornitore"
            TabellaCodArticoloFornitore.HeaderText = "Cod. Art."
            TabellaCodArticoloFornitore.Name = "CodiceArticoloFornitore"
            TabellaCodArticoloFornitore.Width = CodiceArticoloFornitore.Width + ColonneDaAggiungere

            Dim TabellaPrezzoFornitore As New DataGridViewTextBoxColumn
            TabellaPrezzoFornitore.DataPropertyName = "PrezzoFornitore"
            TabellaPrezzoFornitore.HeaderText = "Imponibile"
            TabellaPrezzoFornitore.Name = "PrezzoFornitore"
            TabellaPrezzoFornitore.DefaultCellStyle.BackColor = Color.WhiteSmoke
            ' Prices are shown with the shared g_FormatoNumeri format. GrigliaFornitori_Click
            ' reads FormattedValue, so PrezzoFornitore receives this formatted text.
            TabellaPrezzoFornitore.DefaultCellStyle.Format = g_FormatoNumeri
            TabellaPrezzoFornitore.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            TabellaPrezzoFornitore.Width = PrezzoFornitore.Width

            ' Only the textual discount is shown. Sconto1Fornitore and Sconto2Fornitore are still
            ' bound at positions 8 and 9, hidden below, so a row click can copy them into their
            ' fields.
            TabellaScontoTEXT = New DataGridViewTextBoxColumn
            TabellaScontoTEXT.DataPropertyName = "ScontoFornitoreTEXT"
            TabellaScontoTEXT.HeaderText = "Sconti"
            TabellaScontoTEXT.Name = "ScontoFornitoreTEXT"
            TabellaScontoTEXT.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            TabellaScontoTEXT.Width = ScontoFornitoreTEXT.Width

            TabellaSconto1 = New DataGridViewTextBoxColumn
            TabellaSconto1.DataPropertyName = "Sconto1Fornitore"
            TabellaSconto1.HeaderText = ""
            TabellaSconto1.Name = "Sconto1Fornitore"
            TabellaSconto1.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            TabellaSconto1.Width = Sconto1Fornitore.Width

            TabellaSconto2 = New DataGridViewTextBoxColumn
            TabellaSconto2.DataPropertyName = "Sconto2Fornitore"
            TabellaSconto2.HeaderText = ""
            TabellaSconto2.Name = "Sconto2Fornitore"
            TabellaSconto2.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            TabellaSconto2.Width = Sconto2Fornitore.Width

            ' The image column has no data field. Every row shows the PulsantePerImmagine image,
            ' and a click on a cell of this column (index 10) deletes that row's supplier.
            TabellaImmagini = New DataGridViewImageColumn
            TabellaImmagini.Image = PulsantePerImmagine.Image
            TabellaImmagini.DataPropertyName = ""
            TabellaImmagini.HeaderText = ""
            TabellaImmagini.Name = ""
            TabellaImmagini.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            TabellaImmagini.Width = CancellaTuttiCodiciABarre.Width

            ' These positions are relied on by index: the Cells(n) reads in
            ' GrigliaFornitori_Click, the Visible and SortMode lines below, and the X = 10 test.
            ' Changing the order means updating all of them.
            GrigliaFornitori.Columns.Insert(0, TabellaIndice)
            GrigliaFornitori.Columns.Insert(1, TabellaIndiceArticoloAssociatiOK)
            GrigliaFornitori.Columns.Insert(2, TabellaIndiceFornitore)
            GrigliaFornitori.Columns.Insert(3, TabellaCodFornitore)
            GrigliaFornitori.Columns.Insert(4, TabellaNomeFornitore)
            GrigliaFornitori.Columns.Insert(5, TabellaCodArticoloFornitore)
            GrigliaFornitori.Columns.Insert(6, TabellaPrezzoFornitore)
            GrigliaFornitori.Columns.Insert(7, TabellaScontoTEXT)
            GrigliaFornitori.Columns.Insert(8, TabellaSconto1)
            GrigliaFornitori.Columns.Insert(9, TabellaSconto2)
            GrigliaFornitori.Columns.Insert(10, TabellaImmagini)

            GrigliaFornitori.DataSource = gr_Dataset
            GrigliaFornitori.DataMember = "TabellaFornitoriArticoli"

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        GrigliaFornitori.Columns(0).Visible = False
        GrigliaFornitori.Columns(1).Visible = False
        GrigliaFornitori.Columns(2).Visible = False

        GrigliaFornitori.Columns(8).Visible = False
        GrigliaFornitori.Columns(9).Visible = False


        ' Header sorting is turned off for these columns, which keeps the price order from the
        ' query. A header click also clears the edit fields through
        ' GrigliaFornitori_ColumnHeaderMouseClick.
        GrigliaFornitori.Columns(4).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaFornitori.Columns(5).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaFornitori.Columns(6).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaFornitori.Columns(7).SortMode = DataGridViewColumnSortMode.NotSortable

        GrigliaFornitori.Columns(8).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaFornitori.Columns(9).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaFornitori.Columns(10).SortMode = DataGridViewColumnSortMode.NotSortable

        GrigliaFornitori.Visible = True

        ' No row is left selected after the rebuild, so the edit fields stay as they are until the
        ' user picks a row.
        GrigliaFornitori.ClearSelection()

        NonFareClickGrigliaFornitori = False

    End Sub

    ''' <summary>
    ''' Clearing the other three grids leaves this one as the only list with a selection. On Error
    ''' Resume Next skips any line that fails, for example when there is no current row, and the
    ''' fields that failed keep their previous text.
    ''' </summary>
    Private Sub GrigliaFornitori_Click(sender As Object, e As EventArgs) Handles GrigliaFornitori.Click

        On Error Resume Next

        GrigliaCodiciABarre.ClearSelection()
        GrigliaCodiciFatturaPA.ClearSelection()
        GrigliaMagazzini.ClearSelection()

        If NoGrigliaFornitoriClick Then
            GrigliaFornitori.ClearSelection()
            Exit Sub
        End If

        ' Each edit field takes the formatted value of the current row's cell at a fixed column
        ' index. IndiceFornitori receives the row's own Indice, which CancellaFornitore later uses
        ' as the delete key.
        IndiceFornitori.Text = GrigliaFornitori.Rows(GrigliaFornitori.CurrentRow.Index).Cells(0).FormattedValue
        IndiceFornitore.Text = GrigliaFornitori.Rows(GrigliaFornitori.CurrentRow.Index).Cells(2).FormattedValue
        CodiceFornitore.Text = GrigliaFornitori.Rows(GrigliaFornitori.CurrentRow.Index).Cells(3).FormattedValue
        Fornitore.Text = GrigliaFornitori.Rows(GrigliaFornitori.CurrentRow.Index).Cells(4).FormattedValue
        CodiceArticoloFornitore.Text = GrigliaFornitori.Rows(GrigliaFornitori.CurrentRow.Index).Cells(5).FormattedValue
        PrezzoFornitore.Text = GrigliaFornitori.Rows(GrigliaFornitori.CurrentRow.Index).Cells(6).FormattedValue
        ScontoFornitoreTEXT.Text = GrigliaFornitori.Rows(GrigliaFornitori.CurrentRow.Index).Cells(7).FormattedValue
        Sconto1Fornitore.Text = GrigliaFornitori.Rows(GrigliaFornitori.CurrentRow.Index).Cells(8).FormattedValue
        Sconto2Fornitore.Text = GrigliaFornitori.Rows(GrigliaFornitori.CurrentRow.Index).Cells(9).FormattedValue

        NoGrigliaFornitoriClick = False

        Dim CellaCorrente As Point = GrigliaFornitori.CurrentCellAddress

        ' A click in column 10, the image column, deletes the supplier just loaded.
        ' NoGrigliaFornitoriClick is then set so that further Click events only clear the
        ' selection until the next mouse press.
        If CellaCorrente.X = 10 Then
            CancellaFornitore()
            NoGrigliaFornitoriClick = True
        End If

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Each real mouse press re-enables loading a row on click after a deletion from the image
    ''' column.
    ''' </summary>
    Private Sub GrigliaFornitori_MouseDown(sender As Object, e As MouseEventArgs) Handles GrigliaFornitori.MouseDown
        NoGrigliaFornitoriClick = False

    End Sub

    Private Sub GrigliaFornitori_KeyPress(sender As Object, e As KeyPressEventArgs) Handles GrigliaFornitori.KeyPress

        Dim ValoreKey As Short = Asc(e.KeyChar)

        If ValoreKey = 27 Then  'attiva pulisci campi quando viene premuto esc

            PulisciCampiFornitori()

            Fornitore.Focus()

        End If

    End Sub

    ''' <summary>
    ''' When a row is selected, the click logic is run through ClickDaSelezione with "" and
    ''' AcceptButton as sender and arguments. When no row is selected, the fields are cleared unless
    ''' SelezioneInSpostamento returns True for this grid.
    ''' </summary>
    Private Sub GrigliaFornitori_SelectionChanged(sender As Object, e As EventArgs) Handles GrigliaFornitori.SelectionChanged

        If NonFareClickGrigliaFornitori Then Exit Sub

        If GrigliaFornitori.SelectedRows.Count > 0 Then
            ClickDaSelezione(GrigliaFornitori, Sub() GrigliaFornitori_Click("", AcceptButton))
        ElseIf Not SelezioneInSpostamento(GrigliaFornitori) Then
            PulisciCampiFornitori()
        End If

    End Sub

    Private Sub GrigliaFornitori_KeyDown(sender As Object, e As KeyEventArgs) Handles GrigliaFornitori.KeyDown

        ' Enter is suppressed so the grid does not move to the next row.
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If

        'premendo il tasto canc viene cancellato il codice selezionato
        If e.KeyCode = Keys.Delete Then CancellaFornitore()

    End Sub

    ''' <summary>
    ''' On leaving the field, the discount text is normalised, and Sconto1Fornitore is recalculated
    ''' from it as a percentage value. Empty text empties Sconto1Fornitore, and Sconto2Fornitore is
    ''' left unchanged.
    ''' </summary>
    Private Sub ScontoFornitoreTEXT_LostFocus(sender As Object, e As EventArgs) Handles ScontoFornitoreTEXT.LostFocus

        ScontoFornitoreTEXT.Text = PulisciStringaCampoScontoTEXT(ScontoFornitoreTEXT.Text)

        If ScontoFornitoreTEXT.Text <> "" Then
            Sconto1Fornitore.Text = CalcolaValorePercentualeDaTesto(ScontoFornitoreTEXT.Text)
        Else
            Sconto1Fornitore.Text = ""
        End If

    End Sub

    Private Sub GrigliaFornitori_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles GrigliaFornitori.ColumnHeaderMouseClick
        PulisciCampiFornitori()
    End Sub

    ''' <summary>
    ''' Deletes the one supplier row whose Indice is in IndiceFornitori, after a Yes/No
    ''' confirmation. Val of empty or non-numeric text gives 0, which is treated as no selection. On
    ''' success the grid is rebuilt and the fields are cleared.
    ''' </summary>
    Public Sub CancellaFornitore()

        Dim MyCmd As New MySqlCommand

        If Val(IndiceFornitori.Text) = 0 Then
            MsgBox("Attenzione selezionare il fornitore da cancellare!", vbCritical)
            GrigliaFornitori.ClearSelection()
            Exit Sub
        End If

        If MsgBox("Attenzione cancellare il fornitore selezionato?", vbQuestion + vbYesNo) = vbNo Then

            GrigliaFornitori.ClearSelection()

            Exit Sub

        End If

        g_Comando = "DELETE from TabellaFornitoriArticoli where indice = " & Val(IndiceFornitori.Text)

        MyCmd.CommandText = g_Comando

        MyCmd.Connection = ConnessioneDB

        MyCmd.ExecuteNonQuery()
        MyCmd.Dispose()

        AggiornaGrigliaFornitori()

        PulisciCampiFornitori()

    End Sub

    ''' <summary>
    ''' Checks that the grid has rows and asks for confirmation, naming the article by its
    ''' description, before calling CancellaFornitoriAssociatiArticolo. Either refusal clears the
    ''' edit fields.
    ''' </summary>
    Private Sub CancellaTuttiFornitori_Click(sender As Object, e As EventArgs) Handles CancellaTuttiFornitori.Click

        If GrigliaFornitori.RowCount = 0 Then
            MsgBox("Nessun fornitore da cancellare!", vbCritical)
            PulisciCampiFornitori()
            Exit Sub
        End If

        If MsgBox("Attenzione, cancellare tutti i fornitori associati all'articolo " & Descrizione.Text & "?", vbQuestion + vbYesNo) = vbNo Then
            PulisciCampiFornitori()
            Exit Sub
        End If

        CancellaFornitoriAssociatiArticolo()

    End Sub

    ''' <summary>
    ''' Deletes every supplier row linked to the current article's Indice without asking for
    ''' confirmation, so the caller must confirm first, as CancellaTuttiFornitori_Click does. It
    ''' then rebuilds the grid and clears the fields.
    ''' </summary>
    Public Sub CancellaFornitoriAssociatiArticolo()


        Dim MyCmd As New MySqlCommand

        g_Comando = "DELETE from TabellaFornitoriArticoli WHERE IndiceArticoloAssociatoOK = " & Val(Indice.Text) & ""

        MyCmd.CommandText = g_Comando

        MyCmd.Connection = ConnessioneDB

        MyCmd.ExecuteNonQuery()
        MyCmd.Dispose()

        AggiornaGrigliaFornitori()

        PulisciCampiFornitori()

    End Sub


End Class
