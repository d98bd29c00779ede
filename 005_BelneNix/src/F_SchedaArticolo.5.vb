' Manages two parts of an article record form: the article's supplier links and its per-warehouse
' stock grid. A supplier entry is checked on screen, tested for duplicates against an in-memory
' table, then written as an UPDATE or an INSERT into TabellaFornitoriArticoli, after which the
' supplier grid is refreshed and the input fields are cleared. The Enter key moves focus through
' the supplier fields, and on the last field it triggers the save. The warehouse grid is rebuilt
' with four columns in a fixed order, and every other routine reads and writes cells by those
' indexes. Rows come from VMagazzini, and each row's quantity and enabled flag come from the
' article's row in TabellaArticoli.
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Drawing.Imaging
Imports MySql.Data.MySqlClient
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Xml.Serialization
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports BelneNix.Enumerazioni
Partial Public Class F_SchedaArticolo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True by GrigliaMagazzini_Click right after it toggles a checkbox, and reset to False
    ''' by each MouseDown. While it is True, further Click events only clear the selection, so one
    ''' press toggles a cell once.
    ''' </summary>
    Dim NoGrigliaMagazziniClick As Boolean
    ''' <summary>
    ''' Shared description column that AggiornaGrigliaMagazzini configures and inserts but does not
    ''' create, so it must hold a column instance before that method runs.
    ''' </summary>
    Dim ColumnDescrizioneMagazzino As DataGridViewTextBoxColumn

#Region "Instance methods"
    Private Sub InserisciFornitore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InserisciFornitore.Click
        Dim Comando As MySqlCommand = New MySqlCommand
        Dim RDR As MySqlDataReader

        ' The checks run in order and stop at the first failure: a supplier is required, then a
        ' price or a supplier code, then a supplier code that differs from the article code.
        If Fornitore.Text = "" Then
            MsgBox("Attenzione, selezionare il fornitore da associare!", MsgBoxStyle.Critical)
            Fornitore.Focus()
            Exit Sub
        End If
        ' Only one of the two is required, so a link with a code and no price, or with a price and
        ' no code, is accepted.
        If ConvertiInNumero(PrezzoFornitore.Text) = 0 And CodiceArticoloFornitore.Text = "" Then
            MsgBox("Attenzione, valorizzare il codice del fornitore e/o il prezzo!", MsgBoxStyle.Critical)
            CodiceArticoloFornitore.Focus()
            Exit Sub
        End If
        ' The comparison ignores case, so the supplier code "abc" is rejected for the article
        ' "ABC".
        If UCase(CodiceArticoloFornitore.Text) = UCase(Codice.Text) Then
            MsgBox("Attenzione, il codice del fornitore non può corrispondere con quello dell'articolo!", MsgBoxStyle.Critical)
            CodiceArticoloFornitore.Focus()
            Exit Sub
        End If
        ' The free-text discount is normalised first. Sconto1 receives the value computed from
        ' that text, and Sconto2 is always emptied, so the text field alone drives the stored
        ' discounts.
        ScontoFornitoreTEXT.Text = PulisciStringaCampoScontoTEXT(ScontoFornitoreTEXT.Text)
        If ScontoFornitoreTEXT.Text <> "" Then
            Sconto1Fornitore.Text = CalcolaValorePercentualeDaTesto(ScontoFornitoreTEXT.Text)
            Sconto2Fornitore.Text = ""
        Else
            Sconto1Fornitore.Text = ""
            Sconto2Fornitore.Text = ""
        End If

        ' A discount that converts to zero clears all three discount fields, so the columns below
        ' get NULL instead of 0.
        If ConvertiInNumero(ScontoFornitoreTEXT.Text) = 0 Then
            ScontoFornitoreTEXT.Text = ""
            Sconto1Fornitore.Text = ""
            Sconto2Fornitore.Text = ""
        End If
        ' The duplicate test leaves out the row being edited, so re-saving an existing link does
        ' not count as a duplicate. On a hit, EsistenzaFornitore has already shown the message and
        ' cleared the fields.
        If EsistenzaFornitore(Val(Indice.Text), Val(IndiceFornitori.Text), Trim(CodiceFornitore.Text)) Then
            Exit Sub
        End If
        ' IndiceFornitori holds the index of the link being edited. For a new entry Val of the
        ' empty box is 0, so the lookup finds no row and the INSERT branch runs.
        g_Comando = "Select Indice FROM TabellaFornitoriArticoli where indice = " & Val(IndiceFornitori.Text) & " "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        RDR = Comando.ExecuteReader
        If RDR.HasRows Then
            ' Declining the edit clears the fields and closes the reader before returning, so the
            ' shared connection is left free for later commands.
            If MsgBox("Attenzione modificare il fornitore selezionato?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                PulisciCampiFornitori()
                RDR.Close()
                Fornitore.Focus()
                Exit Sub
            End If
            g_Comando = "UPDATE TabellaFornitoriArticoli SET "
            g_Comando = g_Comando & "IndiceArticoloAssociatoOK = " & Val(Indice.Text) & ","
            g_Comando = g_Comando & "CodiceArticoloAssociato = @CodiceArticoloAssociato, "
            g_Comando = g_Comando & "IndiceFornitore = " & Val(IndiceFornitore.Text) & ","
            g_Comando = g_Comando & "CodiceFornitore = @CodiceFornitore, "
            g_Comando = g_Comando & "Fornitore = @Fornitore, "
            g_Comando = g_Comando & "CodiceArticoloFornitore = @CodiceArticoloFornitore, "
            ' A zero price is stored as NULL. Str always writes a dot as the decimal separator,
            ' whatever the locale, so 12,5 is written into the SQL as " 12.5".
            If ConvertiInNumero(PrezzoFornitore.Text) = 0 Then
                g_Comando = g_Comando & "PrezzoFornitore = null, "
            Else
                g_Comando = g_Comando & "PrezzoFornitore = " & Str(ConvertiInNumero(PrezzoFornitore.Text)) & ", "
            End If
            g_Comando = g_Comando & "ScontoFornitoreTEXT = @ScontoFornitoreTEXT, "
            If ConvertiInNumero(Sconto1Fornitore.Text) = 0 Then
                g_Comando = g_Comando & "Sconto1Fornitore = null, "
            Else
                g_Comando = g_Comando & "Sconto1Fornitore = " & Str(ConvertiInNumero(Sconto1Fornitore.Text)) & ", "
            End If
            If ConvertiInNumero(Sconto2Fornitore.Text) = 0 Then
                g_Comando = g_Comando & "Sconto2Fornitore = null "
            Else
                g_Comando = g_Comando & "Sconto2Fornitore = " & Str(ConvertiInNumero(Sconto2Fornitore.Text)) & " "
            End If
            g_Comando = g_Comando & "WHERE Indice = " & Val(IndiceFornitori.Text) & " "
        Else
            ' The values below follow the column order of this list one for one. Text fields go
            ' through parameters and numbers are written inline with Str.
            g_Comando = "INSERT INTO TabellaFornitoriArticoli (IndiceArticoloAssociatoOK, CodiceArticoloAssociato, IndiceFornitore, CodiceFornitore, Fornitore, CodiceArticoloFornitore, PrezzoFornitore, ScontoFornitoreTEXT, Sconto1Fornitore, Sconto2Fornitore)"
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "" & Val(Indice.Text) & ","
            g_Comando = g_Comando & "@CodiceArticoloAssociato, "
            g_Comando = g_Comando & "" & Val(IndiceFornitore.Text) & ","
            g_Comando = g_Comando & "@CodiceFornitore, "
            g_Comando = g_Comando & "@Fornitore, "
            g_Comando = g_Comando & "@CodiceArticoloFornitore, "
            If ConvertiInNumero(PrezzoFornitore.Text) = 0 Then
                g_Comando = g_Comando & "Null, "
            Else
                g_Comando = g_Comando & "" & Str(ConvertiInNumero(PrezzoFornitore.Text)) & ", "
            End If
            g_Comando = g_Comando & "@ScontoFornitoreTEXT, "
            If ConvertiInNumero(Sconto1Fornitore.Text) = 0 Then
                g_Comando = g_Comando & "null, "
            Else
                g_Comando = g_Comando & "" & Str(ConvertiInNumero(Sconto1Fornitore.Text)) & ", "
            End If
            If ConvertiInNumero(Sconto2Fornitore.Text) = 0 Then
                g_Comando = g_Comando & "null "
            Else
                g_Comando = g_Comando & "" & Str(ConvertiInNumero(Sconto2Fornitore.Text)) & " "
            End If
            g_Comando = g_Comando & ")"
        End If
        ' The reader must be closed before ExecuteNonQuery, because a MySQL connection cannot run
        ' a command while a reader on it is still open.
        RDR.Close()
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        ' The UPDATE and the INSERT both use these same five parameter names, so one set of
        ' bindings serves either statement.
        Comando.Parameters.AddWithValue("@CodiceArticoloAssociato", Codice.Text)
        Comando.Parameters.AddWithValue("@CodiceFornitore", CodiceFornitore.Text)
        Comando.Parameters.AddWithValue("@Fornitore", Trim(Fornitore.Text))
        Comando.Parameters.AddWithValue("@CodiceArticoloFornitore", Trim(CodiceArticoloFornitore.Text))
        Comando.Parameters.AddWithValue("@ScontoFornitoreTEXT", Trim(ScontoFornitoreTEXT.Text))
        Comando.ExecuteNonQuery()
        Comando.Dispose()
        ' The grid is reloaded before the fields are cleared, so it shows the row that was just
        ' saved.
        AggiornaGrigliaFornitori()
        PulisciCampiFornitori()
        Fornitore.Focus()
    End Sub

    ''' <summary>
    ''' Searches the in-memory table TabellaFornitoriArticoli held in DataSetGenericoDiAppoggio, not
    ''' the database. With code F01, article 7 and edited row 12, it matches rows with
    ''' CodiceFornitore 'F01', IndiceArticoloAssociatoOK 7 and Indice other than 12. On a match it
    ''' also shows the error and clears the fields.
    ''' </summary>
    Function EsistenzaFornitore(ByVal IndiceArticoloTMP As Long, ByVal IndiceFornitoriTMP As Long, ByVal CodiceFornitoreTMP As String) As Boolean
        Dim Tabella As DataTable
        Dim RigheDaCancellare() As DataRow
        EsistenzaFornitore = False
        Tabella = DataSetGenericoDiAppoggio.Tables("TabellaFornitoriArticoli")
        RigheDaCancellare = Tabella.Select("CodiceFornitore = '" & ConvertiInStringa(CodiceFornitoreTMP) & "' and IndiceArticoloAssociatoOK = " & IndiceArticoloTMP & " and Indice <> " & IndiceFornitoriTMP)
        If RigheDaCancellare.Count > 0 Then
            EsistenzaFornitore = True
            MsgBox("Attenzione, fornitore già inserito." & vbLf & vbCr & "Impossibile memorizzare!", MsgBoxStyle.Critical)
            PulisciCampiFornitori()
        End If
    End Function
    Private Sub GrigliaFornitori_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GrigliaFornitori.CellMouseLeave
        Cursor = Cursors.Default
    End Sub
    Private Sub GrigliaFornitori_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GrigliaFornitori.CellMouseMove
        ' Only column 10 of the supplier grid shows the hand cursor.
        If e.ColumnIndex = 10 Then
            Cursor = Cursors.Hand
        Else
            Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Enter moves focus along the chain Fornitore, CodiceArticoloFornitore, PrezzoFornitore,
    ''' ScontoFornitoreTEXT. The last line recomputes Handled, so Enter is consumed and every other
    ''' key reaches the box.
    ''' </summary>
    Private Sub Fornitore_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Fornitore.KeyPress
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
            CodiceArticoloFornitore.Focus()
        End If
        e.Handled = Convert.ToInt32(e.KeyChar) = Keys.Enter
    End Sub
    Private Sub CodiceArticoloFornitore_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CodiceArticoloFornitore.KeyPress
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
            PrezzoFornitore.Focus()
        End If
        e.Handled = Convert.ToInt32(e.KeyChar) = Keys.Enter
    End Sub
    Private Sub PrezzoFornitore_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PrezzoFornitore.KeyPress
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
            ScontoFornitoreTEXT.Focus()
        End If
        ' A typed dot (46) is replaced with a comma, so decimals always enter with a comma.
        If Asc(e.KeyChar) = 46 Then
            e.KeyChar = ","
        End If
        e.Handled = Convert.ToInt32(e.KeyChar) = Keys.Enter
    End Sub
    Private Sub ScontoFornitoreTEXT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ScontoFornitoreTEXT.KeyPress
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
            ' Enter on the discount field saves the link directly. The sender and argument values
            ' passed here are not used by the handler.
            InserisciFornitore_Click("", AcceptButton)
        End If
        If Asc(e.KeyChar) = 46 Then
            e.KeyChar = ","
        End If
        e.Handled = Convert.ToInt32(e.KeyChar) = Keys.Enter
    End Sub
    ''' <summary>
    ''' Enter moves from the first discount to the second, and on the second discount Enter saves.
    ''' </summary>
    Private Sub Sconto1Fornitore_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Sconto1Fornitore.KeyPress
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
            Sconto2Fornitore.Focus()
        End If
        If Asc(e.KeyChar) = 46 Then
            e.KeyChar = ","
        End If
        e.Handled = Convert.ToInt32(e.KeyChar) = Keys.Enter
    End Sub
    Private Sub Sconto2Fornitore_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Sconto2Fornitore.KeyPress
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
            InserisciFornitore_Click("", AcceptButton)
        End If
        If Asc(e.KeyChar) = 46 Then
            e.KeyChar = ","
        End If
    End Sub

    ''' <summary>
    ''' Returns False at the first row whose checkbox cell (column 3) is 0. A grid with no rows
    ''' returns True.
    ''' </summary>
    Function TuttiMagazziniSelezionati() As Boolean
        Dim Indice As Integer

        TuttiMagazziniSelezionati = True
        For Indice = 0 To GrigliaMagazzini.RowCount - 1
            If GrigliaMagazzini.Rows(Indice).Cells(3).Value = 0 Then
                TuttiMagazziniSelezionati = False
                Exit For
            End If
        Next
    End Function

    ''' <summary>
    ''' Rebuilds the grid from nothing. It is hidden while it is rebuilt, the data source is
    ''' detached and the old columns are dropped, then exactly four columns are inserted at indexes
    ''' 0 to 3: code, name, quantity and checkbox.
    ''' </summary>
    Sub AggiornaGrigliaMagazzini()
        GrigliaMagazzini.Visible = False
        GrigliaMagazzini.DataSource = Nothing
        GrigliaMagazzini.RowCount = 1
        GrigliaMagazzini.CurrentCell = Nothing
        GrigliaMagazzini.ColumnCount = 0
        GrigliaMagazzini.Refresh()
        GrigliaMagazzini.AutoGenerateColumns = False


        Dim Indice As Integer = 1
        Dim ColumnCodice As New DataGridViewTextBoxColumn()
        ColumnCodice.HeaderText = "Cod."
        ColumnCodice.Width = 40
        ColumnDescrizioneMagazzino.HeaderText = "Denominazione"
        ' The name column's width and the position of Label46 change together with the
        ' all-warehouses checkbox, so the label stays lined up with the column.
        If InTuttiIMagazzini.Checked = True Then
            ColumnDescrizioneMagazzino.Width = 340
            Label46.Location = New Point(383, 11)
        Else
            ColumnDescrizioneMagazzino.Width = 315
            Label46.Location = New Point(357, 11)
        End If

        Dim ColumnQuantita As New DataGridViewTextBoxColumn()
        ColumnQuantita.HeaderText = "Q.tà"
        ColumnQuantita.DefaultCellStyle.BackColor = Color.WhiteSmoke
        ColumnQuantita.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColumnQuantita.DefaultCellStyle.Font = New Drawing.Font("Arial", 9, FontStyle.Regular)
        ColumnQuantita.Width = 80
        Dim ColumnCheckBox As New DataGridViewCheckBoxColumn()
        ColumnCheckBox.HeaderText = ""
        ColumnCheckBox.DefaultCellStyle.BackColor = Color.Gainsboro
        ColumnCheckBox.Width = 24
        GrigliaMagazzini.Columns.Insert(0, ColumnCodice)
        GrigliaMagazzini.Columns.Insert(1, ColumnDescrizioneMagazzino)
        GrigliaMagazzini.Columns.Insert(2, ColumnQuantita)
        GrigliaMagazzini.Columns.Insert(3, ColumnCheckBox)
        'Imposto il SortMode di tutte le colonne a NotSortable per disattivare l'ordinamento manuale
        GrigliaMagazzini.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaMagazzini.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaMagazzini.Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaMagazzini.Columns(3).SortMode = DataGridViewColumnSortMode.NotSortable

        ' Rows and stored values are loaded first, and only then is the checkbox state
        ' synchronised.
        InserisciMagazziniInGriglia()
        AggiornaSituazioneCheckMagazzini()

        GrigliaMagazzini.Visible = True
        GrigliaMagazzini.ClearSelection()
    End Sub
    Sub InserisciMagazziniInGriglia()
        Dim Comando As MySqlCommand = New MySqlCommand
        Dim Riga As String
        Dim RDR As MySqlDataReader
        Dim TotaleGiacenza As Double

        ' VMagazzini holds up to 20 warehouses, with the code in slot 1 and the name in slot 2.
        ' The loop stops at the first empty code, so entries after a gap are never shown. Each new
        ' row starts with an empty quantity and a checked box.
        For Indice As Integer = 1 To 20
            If VMagazzini(Indice, 1) <> "" Then
                GrigliaMagazzini.Rows.Add()
                GrigliaMagazzini.Rows(GrigliaMagazzini.RowCount - 1).Cells(0).Value = VMagazzini(Indice, 1)
                GrigliaMagazzini.Rows(GrigliaMagazzini.RowCount - 1).Cells(1).Value = VMagazzini(Indice, 2)
                GrigliaMagazzini.Rows(GrigliaMagazzini.RowCount - 1).Cells(2).Value = ""
                GrigliaMagazzini.Rows(GrigliaMagazzini.RowCount - 1).Cells(3).Value = 1
            Else
                Exit For
            End If
        Next

        ' With no article code the rows keep their defaults, and the all-warehouses checkbox and
        ' the total label are left unchanged.
        If Trim(Codice.Text) = "" Then Exit Sub

        Riga = "Select * From TabellaArticoli WHERE Codice = @Codice "
        Comando.CommandText = Riga
        Comando.Connection = ConnessioneDB
        Comando.Parameters.AddWithValue("@Codice", Trim(Codice.Text))
        RDR = Comando.ExecuteReader

        If RDR.HasRows Then
            RDR.Read()
            For Indice As Integer = 0 To GrigliaMagazzini.RowCount - 1
                ' Column names are built from the warehouse code: code 3 reads QtaMagazzino3 and
                ' Magazzino3. A NULL quantity leaves the cell empty, and a NULL flag leaves the
                ' row unchecked.
                If Not IsDBNull(RDR.Item("QtaMagazzino" & GrigliaMagazzini.Rows(Indice).Cells(0).FormattedValue)) Then
                    GrigliaMagazzini.Rows(Indice).Cells(2).Value = FormatNumber(RDR.Item("QtaMagazzino" & GrigliaMagazzini.Rows(Indice).Cells(0).FormattedValue), g_DecimaliQta)
                Else
                    GrigliaMagazzini.Rows(Indice).Cells(2).Value = ""
                End If
                If Not IsDBNull(RDR.Item("Magazzino" & GrigliaMagazzini.Rows(Indice).Cells(0).FormattedValue)) Then
                    GrigliaMagazzini.Rows(Indice).Cells(3).Value = ConvertiTrueFalse(RDR.Item("Magazzino" & GrigliaMagazzini.Rows(Indice).Cells(0).FormattedValue))
                Else
                    GrigliaMagazzini.Rows(Indice).Cells(3).Value = 0
                End If
                ' The total sums the formatted quantities. For example, 10 and -15 give -5, which
                ' turns the label maroon below.
                TotaleGiacenza = TotaleGiacenza + ConvertiInNumero(GrigliaMagazzini.Rows(Indice).Cells(2).FormattedValue)
            Next
        End If
        RDR.Close()
        ' The all-warehouses checkbox mirrors whether every row ended up checked.
        If TuttiMagazziniSelezionati() Then InTuttiIMagazzini.Checked = True Else InTuttiIMagazzini.Checked = False
        ' The same total is shown in both cases; only the caption changes, according to
        ' g_GestioneImpegnato.
        If g_GestioneImpegnato Then
            LabelGiacenzaTotale.Text = "Disponibilità totale: " & FormatNumber(TotaleGiacenza, g_DecimaliQta)
        Else
            LabelGiacenzaTotale.Text = "Giacenza totale: " & FormatNumber(TotaleGiacenza, g_DecimaliQta)
        End If

        If TotaleGiacenza < 0 Then
            LabelGiacenzaTotale.ForeColor = Color.Maroon
        Else
            LabelGiacenzaTotale.ForeColor = Color.White
        End If
    End Sub

    Private Sub GrigliaMagazzini_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrigliaMagazzini.DoubleClick
        GrigliaMagazzini.ClearSelection()
    End Sub
    Private Sub GrigliaMagazzini_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrigliaMagazzini.Click
        ' Any error in this handler is ignored, so the click simply has no effect.
        On Error Resume Next
        GrigliaCodiciABarre.ClearSelection()
        GrigliaCodiciFatturaPA.ClearSelection()
        GrigliaFornitori.ClearSelection()
        ' After a toggle, another Click without a new MouseDown only clears the selection. This
        ' stops a second toggle from the same press.
        If NoGrigliaMagazziniClick Then
            GrigliaMagazzini.ClearSelection()
            Exit Sub
        Else
            NoGrigliaMagazziniClick = False
            ' Only a click on column 3 switches the row between 1 and 0 and marks the record as
            ' modified. Clicks on other columns just clear the selection.
            If GrigliaMagazzini.CurrentCellAddress().X = 3 Then
                If GrigliaMagazzini.Rows(GrigliaMagazzini.CurrentRow.Index).Cells(3).Value = 1 Then
                    GrigliaMagazzini.Rows(GrigliaMagazzini.CurrentRow.Index).Cells(3).Value = 0
                Else
                    GrigliaMagazzini.Rows(GrigliaMagazzini.CurrentRow.Index).Cells(3).Value = 1
                End If
                Modificato = True
                NoGrigliaMagazziniClick = True
            Else
                GrigliaMagazzini.ClearSelection()
            End If
        End If
        On Error GoTo 0
    End Sub
    Private Sub GrigliaMagazzini_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GrigliaMagazzini.MouseDown
        NoGrigliaMagazziniClick = False
    End Sub
    ''' <summary>
    ''' Enter is suppressed so the grid does not move to the next row.
    ''' </summary>
    Private Sub GrigliaMagazzini_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GrigliaMagazzini.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If
    End Sub
    Private Sub GrigliaMagazzini_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GrigliaMagazzini.CellMouseLeave
        Cursor = Cursors.Default
    End Sub
    Private Sub GrigliaMagazzini_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GrigliaMagazzini.CellMouseMove
        If e.ColumnIndex = 3 Then
            Cursor = Cursors.Hand
        Else
            Cursor = Cursors.Default
        End If
    End Sub
    Private Sub GrigliaMagazzini_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GrigliaMagazzini.MouseUp
        GrigliaMagazzini.ClearSelection()
    End Sub

    ''' <summary>
    ''' The selection is cleared at once, so this grid never shows highlighted rows. Clicks are
    ''' handled through CurrentCellAddress instead.
    ''' </summary>
    Private Sub GrigliaMagazzini_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrigliaMagazzini.SelectionChanged
        GrigliaMagazzini.ClearSelection()
    End Sub

    ''' <summary>
    ''' The barcode grid is kept free of visible selection in the same way, on mouse release and on
    ''' every selection change.
    ''' </summary>
    Private Sub GrigliaCodiciABarre_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GrigliaCodiciABarre.MouseUp
        GrigliaCodiciABarre.ClearSelection()
    End Sub
    Private Sub GrigliaCodiciABarre_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrigliaCodiciABarre.SelectionChanged
        GrigliaCodiciABarre.ClearSelection()
    End Sub

#End Region 'Instance methods
End Class
