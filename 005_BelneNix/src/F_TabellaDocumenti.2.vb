' Maintains the document types stored in TabellaTipiDiDocumenti. AggiornaGriglia rebuilds the grid
' from the table with a fixed column layout, and CaricaColonnaCreatiDOC then fills one unbound
' column that tells, for each type, whether documents of that type already exist. Clicking a row
' copies its values into the edit fields and locks the identity fields of types already in use.
' Clicking the Predefinito column works as a toggle across two events: Click records the choice
' and MouseUp rewrites the flag in the database. On closing, the form refreshes the global flag
' that says whether any document has lot management.
Imports System.Drawing.Printing

Partial Public Class F_TabellaDocumenti
    Inherits System.Windows.Forms.Form

#Region "Controllo Uscita"
    Private Sub F_TabellaDocumenti_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Errors are ignored here so that a failing lot check or preview form can never block the
        ' form from closing.
        On Error Resume Next
        ControllaSeLottiAbilitati()
        F_AnteprimaDiStampa.Close()
        On Error GoTo 0
    End Sub
#End Region

    ''' <summary>
    ''' Sets g_NessunDocumentoConGestioneLotti to True only when no row of TabellaParametriDocumenti
    ''' has Lotti = 1. One matching row is enough to set it to False. The reader is opened on the
    ''' shared ConnessioneDB and closed before returning, so that connection is free again for the
    ''' next command.
    ''' </summary>
    Sub ControllaSeLottiAbilitati()
        Dim MyCommand As New MySql.Data.MySqlClient.MySqlCommand

        MyCommand.CommandText = "Select Indice from TabellaParametriDocumenti where Lotti = 1 "
        MyCommand.Connection = ConnessioneDB

        Dim RDSelez As MySql.Data.MySqlClient.MySqlDataReader

        RDSelez = MyCommand.ExecuteReader()
        If RDSelez.HasRows Then
            g_NessunDocumentoConGestioneLotti = False
        Else
            g_NessunDocumentoConGestioneLotti = True
        End If
        RDSelez.Close()

    End Sub

#Region "Load"

    Private Sub F_TabellaDocumenti_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The custom icon is applied only when another part of the program has set
        ' g_IconaFormImposta; otherwise the designer icon stays.
        If g_IconaFormImposta Then
            Me.Icon = g_IconaForm
        End If

        Me.Text = "BelneNix    -    Tabella Documenti"
        '-------------------------------------------------------------------------------
        ' ToolTip sul pulsante inserisci codice articolo fornitore
        '-------------------------------------------------------------------------------

        Dim MioToolTip As New ToolTip
        MioToolTip.SetToolTip(InserisciCodiceArticoloFornitore, "Inserisci automaticamente nella descrizione dell'articolo il codice articolo associato al fornitore")

        Griglia.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        Griglia.DefaultCellStyle.ForeColor = Color.Black
        ' Order matters below. The group, series and document lists are loaded before the grid.
        ' CaricaColonnaCreatiDOC must run after AggiornaGriglia, because the rebuild throws away
        ' every column value and that column is not bound to the table.
        CaselleDiControlloGriglia(Griglia)

        CaricaGruppi()
        CaricaSerie()

        CaricaDocumenti()

        Me.Cursor = Cursors.WaitCursor
        AggiornaGriglia()
        CaricaColonnaCreatiDOC()

        Me.Cursor = Cursors.Default
        '--------------------------------------------------------------------------------
        If g_NomeCodiceIdentificativoArticolo = "Seriale" Then
            Seriali.Text = "Seriali"
        End If
        If g_NomeCodiceIdentificativoArticolo = "Matricola" Then
            Seriali.Text = "Matricole"
        End If
        If g_NomeCodiceIdentificativoArticolo = "IMEI" Then
            Seriali.Text = "IMEI"
        End If

        ' PulisciCampi reloads the group, series and document lists a second time and leaves the
        ' form in "new entry" state with the focus on the code field.
        PulisciCampi()
        Codice.Focus()

    End Sub


#End Region

    ''' <summary>
    ''' Reads the code in column 1 of each row and stores the converted result in column 8. That
    ''' column has no DataPropertyName, so this is its only source of values, and it is lost on
    ''' every AggiornaGriglia. Griglia_Click reads it to decide whether a type is locked.
    ''' </summary>
    Sub CaricaColonnaCreatiDOC()

        For z = 0 To Griglia.RowCount - 1
            Griglia.Rows(z).Cells(8).Value = ConvertiTrueFalse(CreatiDocumentiConTipoDocumento(ConvertiInStringa(Griglia.Rows(z).Cells(1).FormattedValue)))
        Next
    End Sub


    ''' <summary>
    ''' Rebuilds the grid from scratch on each call. It unbinds the grid, drops all columns,
    ''' re-creates thirteen columns at fixed positions and binds the DefaultView of a freshly filled
    ''' DataSet. The indices used throughout the form depend on this order: 0 Indice, 1 Codice, 2
    ''' Documento, 3 Serie, 4 Gruppo, 5 Modello, 6 Attivo, 7 Predefinito, 8 Creati DOC, 9
    ''' FormatoStampa, 10 RegistroIva, 11 TipoDocumentoFatturaElettronica, 12
    ''' SezionaleProgressivoFE.
    ''' </summary>
    Sub AggiornaGriglia()

        Dim dtsTMP As DataSet
        Dim dtaTMP As MySql.Data.MySqlClient.MySqlDataAdapter
        Dim SQLGrigliaStringa As String

        ' The grid is hidden while columns are removed and added, so the partial states are never
        ' painted.
        Griglia.Visible = False


        '---------------------------------------------------------
        ' scollego
        Griglia.DataSource = Nothing
        Griglia.RowCount = 1
        ' Under Mono removing columns below a current cell fails: the cell is released first.
        Griglia.CurrentCell = Nothing
        Griglia.ColumnCount = 0
        Griglia.Refresh()
        ' With auto-generation off, only the columns inserted below appear. Each one picks its
        ' table field through DataPropertyName, so any other fields of the table stay out of the
        ' grid.
        Griglia.AutoGenerateColumns = False

        ' Rows are ordered by Indice. Because every column is later made not sortable, this stays
        ' the display order.
        SQLGrigliaStringa = "Select * From TabellaTipiDiDocumenti ORDER BY Indice"

        Try
            dtsTMP = New DataSet()
            dtaTMP = New MySql.Data.MySqlClient.MySqlDataAdapter(SQLGrigliaStringa, ConnessioneDB)
            dtaTMP.Fill(dtsTMP, "TabellaTipiDiDocumenti")

            '-------------------------------------------------------------------------------------------------------
            ' colonna indice
            '-------------------------------------------------------------------------------------------------------

            Dim Indice As New DataGridViewTextBoxColumn()
            Indice.DataPropertyName = "Indice"
            Indice.HeaderText = "Indice"
            Indice.Name = "Indice"

            Dim _indicefattura As Integer = 1

            '-------------------------------------------------------------------------------------------------------
            ' colonna Codice
            '-------------------------------------------------------------------------------------------------------

            Dim Codice As New DataGridViewTextBoxColumn()
            Codice.DataPropertyName = "Codice"
            Codice.HeaderText = "Codice"
            Codice.Name = "Codice"
            Codice.Width = 60


            '-------------------------------------------------------------------------------------------------------
            ' colonna DocumentoSerie
            '-------------------------------------------------------------------------------------------------------

            Dim DocumentoSerie As New DataGridViewTextBoxColumn()
            DocumentoSerie.DataPropertyName = "Documento"
            DocumentoSerie.HeaderText = "Documento"
            DocumentoSerie.Name = "Documento"
            DocumentoSerie.Width = 160
            ' Fill mode lets the document name absorb the width left over by the fixed-width
            ' columns.
            DocumentoSerie.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill


            '-------------------------------------------------------------------------------------------------------
            'Colonna Serie
            '-------------------------------------------------------------------------------------------------------

            Dim Serie As New DataGridViewTextBoxColumn()
            Serie.DataPropertyName = "Serie"
            Serie.HeaderText = "S."
            Serie.Name = "Serie"

            Serie.Width = 45

            '-------------------------------------------------------------------------------------------------------
            'Colonna Gruppo
            '-------------------------------------------------------------------------------------------------------
            Dim Gruppo As New DataGridViewTextBoxColumn()
            Gruppo.DataPropertyName = "Gruppo"
            Gruppo.HeaderText = "Numerazione"
            Gruppo.Name = "Gruppo"

            Gruppo.Width = 100

            '-------------------------------------------------------------------------------------------------------
            'Colonna Modello
            '-------------------------------------------------------------------------------------------------------
            Dim Modello As New DataGridViewTextBoxColumn()
            Modello.DataPropertyName = "ModelloDocumento"
            Modello.HeaderText = "Modello"
            Modello.Name = "ModelloDocumento"

            Modello.Width = 100

            '-------------------------------------------------------------------------------------------------------
            'Colonna Attivo
            '-------------------------------------------------------------------------------------------------------
            Dim Attivo As New DataGridViewCheckBoxColumn()
            Attivo.DataPropertyName = "Attivo"
            Attivo.HeaderText = "Attivo"
            Attivo.Name = "Attivo"

            Attivo.Width = 50

            '-------------------------------------------------------------------------------------------------------
            'Colonna Predefinito
            '-------------------------------------------------------------------------------------------------------
            Dim Predefinito As New DataGridViewCheckBoxColumn()
            Predefinito.DataPropertyName = "Predefinito"
            Predefinito.HeaderText = "Pred."
            Predefinito.Name = "Predefinito"
            Predefinito.DefaultCellStyle.BackColor = Color.LightGray
            Predefinito.Width = 40

            '-------------------------------------------------------------------------------------------------------
            'Colonna Creati DOC
            '-------------------------------------------------------------------------------------------------------
            Dim CreatiDoc As New DataGridViewCheckBoxColumn()
            ' No DataPropertyName and no Name are set here: the column is unbound and is reached
            ' only by its index, 8.
            CreatiDoc.HeaderText = "Creati DOC"
            CreatiDoc.Width = 60

            '-------------------------------------------------------------------------------------------------------
            ' colonna FormtoStampa
            '-------------------------------------------------------------------------------------------------------

            Dim FormtoStampa As New DataGridViewTextBoxColumn()
            FormtoStampa.DataPropertyName = "FormatoStampa"
            FormtoStampa.HeaderText = "FormatoStampa"
            FormtoStampa.Name = "FormatoStampa"

            FormtoStampa.Width = 100


            '-------------------------------------------------------------------------------------------------------
            ' colonna RegistroIva
            '-------------------------------------------------------------------------------------------------------

            Dim RegistroIva As New DataGridViewTextBoxColumn()
            RegistroIva.DataPropertyName = "RegistroIva"
            RegistroIva.HeaderText = "RegistroIva"
            RegistroIva.Name = "RegistroIva"

            RegistroIva.Width = 100

            '-------------------------------------------------------------------------------------------------------
            ' colonna TipoDocumentoFatturaElettronica
            '-------------------------------------------------------------------------------------------------------

            Dim TipoDocumentoFatturaElettronica As New DataGridViewTextBoxColumn()
            TipoDocumentoFatturaElettronica.DataPropertyName = "TipoDocumentoFatturaElettronica"
            TipoDocumentoFatturaElettronica.HeaderText = "TipoDocumentoFatturaElettronica"
            TipoDocumentoFatturaElettronica.Name = "TipoDocumentoFatturaElettronica"

            TipoDocumentoFatturaElettronica.Width = 100

            '-------------------------------------------------------------------------------------------------------
            ' colonna SezionaleProgressivoFE
            '-------------------------------------------------------------------------------------------------------

            Dim SezionaleProgressivoFE As New DataGridViewTextBoxColumn()
            SezionaleProgressivoFE.DataPropertyName = "SezionaleProgressivoFE"
            SezionaleProgressivoFE.HeaderText = "SezionaleProgressivoFE"
            SezionaleProgressivoFE.Name = "SezionaleProgressivoFE"

            SezionaleProgressivoFE.Width = 100

            '-------------------------------------------------------------------------------------------------------
            ' inserisco le colonne
            '-------------------------------------------------------------------------------------------------------
            Griglia.Columns.Insert(0, Indice)
            Griglia.Columns.Insert(1, Codice)
            Griglia.Columns.Insert(2, DocumentoSerie)
            Griglia.Columns.Insert(3, Serie)
            Griglia.Columns.Insert(4, Gruppo)
            Griglia.Columns.Insert(5, Modello)
            Griglia.Columns.Insert(6, Attivo)
            Griglia.Columns.Insert(7, Predefinito)
            Griglia.Columns.Insert(8, CreatiDoc)
            Griglia.Columns.Insert(9, FormtoStampa)
            Griglia.Columns.Insert(10, RegistroIva)
            Griglia.Columns.Insert(11, TipoDocumentoFatturaElettronica)
            Griglia.Columns.Insert(12, SezionaleProgressivoFE)

            '-------------------------------------------------------------------------------------------------------
            ' collego
            Griglia.DataSource = dtsTMP.Tables("TabellaTipiDiDocumenti").DefaultView

        Catch ex As Exception
            ' A load failure is only shown to the user; the code then carries on to the column
            ' setup below.
            MessageBox.Show(ex.Message)
        Finally
        End Try

        '-------------------------------------------------------------------------------------------------------
        ' nascondo le colonne che non servono
        '-------------------------------------------------------------------------------------------------------
        Griglia.Columns(0).Visible = False
        Griglia.Columns(5).Visible = False    'modello
        Griglia.Columns(8).Visible = False     'creati doc
        Griglia.Columns(9).Visible = False     'formato Stampa
        Griglia.Columns(10).Visible = False     'REgistro Iva
        Griglia.Columns(11).Visible = False     'Tipo Documento Fattura Elettronica
        Griglia.Columns(12).Visible = False     'SezionaleProgressivoFE

        Dim d As Integer = 0

        ' Sorting is turned off on every column so that row order always matches Indice. A header
        ' click clears the edit fields instead (see Griglia_ColumnHeaderMouseClick).
        For d = 0 To Griglia.ColumnCount - 1
            Griglia.Columns(d).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        Griglia.Visible = True

        ' No row is preselected after a rebuild, so no record appears loaded into the edit fields.
        Griglia.ClearSelection()


    End Sub

    ''' <summary>
    ''' Resets the edit area to a new, empty type. Model and print format get fixed defaults, and
    ''' the type starts as active. The lists are reloaded and the document parameters cleared.
    ''' Errors are skipped one statement at a time, so a failing control does not stop the remaining
    ''' resets.
    ''' </summary>
    Sub PulisciCampi()

        On Error Resume Next

        IndiceSelezione.Text = ""
        Codice.Text = ""
        Documento.Text = ""
        Serie.Text = ""
        Gruppo.Text = ""
        ModelloDocumento.Text = "Standard"
        FormatoStampa.Text = "A4 - Completo"
        RegistroIva.Text = ""
        TipoDocumentoFatturaElettronica.Text = ""

        Attivo.Checked = True

        CaricaGruppi()
        CaricaSerie()
        CaricaDocumenti()
        PulisciParametriDocumento()

        Griglia.ClearSelection()
        Codice.Focus()

        On Error GoTo 0

    End Sub

#Region "Griglia_Click"

    Private Sub Griglia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Griglia.Click
        On Error Resume Next
        Dim k As Integer

        ' Nothing is done without a selected row, or while the grid has not been rebuilt with its
        ' columns yet.
        If Griglia.SelectedRows.Count = 0 Or Griglia.ColumnCount <= 1 Then
            Exit Sub
        End If

        ' NoGrigliaClick lets code elsewhere turn the next click into a plain deselect.
        ' Griglia_MouseDown resets it before each click, and it is reset again at the end of this
        ' method.
        If NoGrigliaClick Then

            Griglia.ClearSelection()
            PulisciParametriDocumento()

            Exit Sub
        End If

        ' A click on column 7 (Predefinito) only stores the row's code in
        ' g_CodiceDocumentoPredefinito and sets CliccatoSuPredefinito. Windows Forms raises Click
        ' before MouseUp, so Griglia_MouseUp finds the flag set and writes the change. The edit
        ' fields are not touched here.
        If Griglia.CurrentCellAddress.X = 7 Then
            CliccatoSuPredefinito = True
            k = TrovaRigaSelezionata()
            g_CodiceDocumentoPredefinito = ConvertiInStringa(Griglia.Rows(k).Cells(1).FormattedValue)
            Griglia.ClearSelection()
            Exit Sub
        End If

        CliccatoSuPredefinito = False

        ' For the first row, the row to read comes from TrovaRigaSelezionata. For any other row it
        ' is the current row. In both branches the same cells are copied into the same fields.
        If Griglia.CurrentRow.Index = 0 Then

            k = TrovaRigaSelezionata()

            IndiceSelezione.Text = ConvertiInStringa(Griglia.Rows(k).Cells(0).FormattedValue)

            Codice.Text = ConvertiInStringa(Griglia.Rows(k).Cells(1).FormattedValue)
            Documento.Text = ConvertiInStringa(Griglia.Rows(k).Cells(2).FormattedValue)
            Serie.Text = ConvertiInStringa(Griglia.Rows(k).Cells(3).FormattedValue)
            Gruppo.Text = ConvertiInStringa(Griglia.Rows(k).Cells(4).FormattedValue)
            ModelloDocumento.Text = ConvertiInStringa(Griglia.Rows(k).Cells(5).FormattedValue)
            ' Attivo is read from the raw cell value rather than the formatted text, so
            ' ConvertiInBoolean gets the stored value.
            Attivo.Checked = ConvertiInBoolean(Griglia.Rows(k).Cells(6).Value)
            FormatoStampa.Text = ConvertiInStringa(Griglia.Rows(k).Cells(9).FormattedValue)

            Select Case Griglia.Rows(k).Cells(10).FormattedValue
                ' Only the six register names of the list are copied into the edit field; any
                ' other stored value leaves it blank.
                Case "Vendite +", "Vendite -", "Acquisti +", "Acquisti -", "Corrispettivi (Vendite) +", "Corrispettivi (Vendite) -"
                    RegistroIva.Text = ConvertiInStringa(Griglia.Rows(k).Cells(10).FormattedValue)
                Case Else
                    RegistroIva.Text = ""
            End Select

            TipoDocumentoFatturaElettronica.Text = ConvertiInStringa(Griglia.Rows(k).Cells(11).FormattedValue)


            k = 0

        Else

            IndiceSelezione.Text = ConvertiInStringa(Griglia.Rows(Griglia.CurrentRow.Index).Cells(0).FormattedValue)

            Codice.Text = ConvertiInStringa(Griglia.Rows(Griglia.CurrentRow.Index).Cells(1).FormattedValue)
            Documento.Text = ConvertiInStringa(Griglia.Rows(Griglia.CurrentRow.Index).Cells(2).FormattedValue)
            Serie.Text = ConvertiInStringa(Griglia.Rows(Griglia.CurrentRow.Index).Cells(3).FormattedValue)
            Gruppo.Text = ConvertiInStringa(Griglia.Rows(Griglia.CurrentRow.Index).Cells(4).FormattedValue)
            ModelloDocumento.Text = ConvertiInStringa(Griglia.Rows(Griglia.CurrentRow.Index).Cells(5).FormattedValue)
            Attivo.Checked = ConvertiInBoolean(Griglia.Rows(Griglia.CurrentRow.Index).Cells(6).Value)
            FormatoStampa.Text = ConvertiInStringa(Griglia.Rows(Griglia.CurrentRow.Index).Cells(9).FormattedValue)

            ' As in the branch above, only the six listed register names are copied; any other
            ' stored value leaves the field blank.
            Select Case Griglia.Rows(Griglia.CurrentRow.Index).Cells(10).FormattedValue
                Case "Vendite +", "Vendite -", "Acquisti +", "Acquisti -", "Corrispettivi (Vendite) +", "Corrispettivi (Vendite) -"
                    RegistroIva.Text = ConvertiInStringa(Griglia.Rows(Griglia.CurrentRow.Index).Cells(10).FormattedValue)
                Case Else
                    RegistroIva.Text = ""
            End Select

            TipoDocumentoFatturaElettronica.Text = ConvertiInStringa(Griglia.Rows(Griglia.CurrentRow.Index).Cells(11).FormattedValue)

        End If

        ' A saved type (Indice other than 0) whose Creati DOC cell holds 1 keeps its code, name
        ' and series locked, and cannot be deleted. Group, model and active state stay editable.
        ' In every other case, including a row with Indice 0, all fields and the delete button are
        ' enabled.
        If Griglia.Rows(Griglia.CurrentRow.Index).Cells(8).Value = 1 And Val(IndiceSelezione.Text) <> 0 Then
            Codice.Enabled = False
            Documento.Enabled = False
            Serie.Enabled = False
            Gruppo.Enabled = True
            ModelloDocumento.Enabled = True
            Attivo.Enabled = True
            CancellaTipoDocumento.Enabled = False
        Else
            Codice.Enabled = True
            Documento.Enabled = True
            Serie.Enabled = True
            Gruppo.Enabled = True
            ModelloDocumento.Enabled = True
            Attivo.Enabled = True
            CancellaTipoDocumento.Enabled = True
        End If

        ' Loads the parameters tied to the selected type once the edit fields are filled.
        ' NoGrigliaClick is then reset so the next click acts normally.
        CaricaParametriAssociatiDocumento()
        NoGrigliaClick = False
        On Error GoTo 0

    End Sub

    Private Sub Griglia_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Griglia.CellMouseLeave
        Cursor = Cursors.Default
    End Sub

    Private Sub Griglia_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Griglia.CellMouseMove
        ' The hand cursor over column 7 marks Predefinito as the one clickable column.
        ' CellMouseLeave restores the default cursor.
        If e.ColumnIndex = 7 Then
            Cursor = Cursors.Hand
        Else
            Cursor = Cursors.Default
        End If
    End Sub

    Private Sub Griglia_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Griglia.MouseUp

        ' This runs only after Griglia_Click has flagged a click on column 7. A nonzero cell means
        ' the row is already the default: clearing every row turns the default off. For example,
        ' clicking a row whose cell is 1 leaves no default at all. Clicking a row whose cell is 0
        ' clears all rows and then makes only this row the default.
        If CliccatoSuPredefinito Then
            ' Mono's check-box cell gives the raw value (a number) where Windows gives a Boolean.
            If Val(Griglia.Rows(Griglia.CurrentRow.Index).Cells(7).Value & "") <> 0 Then
                CancellaPredefiniti()
            Else
                CancellaPredefiniti()
                Griglia.Rows(Griglia.CurrentRow.Index).Cells(7).Value = 1
                ' The row's Indice is passed as its formatted text and converted to the Long
                ' parameter.
                ImpostaDocumentoComePredefinito(Griglia.Rows(Griglia.CurrentRow.Index).Cells(0).FormattedValue)
                Griglia.ClearSelection()
            End If

            ' The flag is reset so that later mouse-ups not preceded by a click on column 7 do
            ' nothing.
            CliccatoSuPredefinito = False
            Griglia.ClearSelection()



        End If

    End Sub

    ''' <summary>
    ''' Sets the Predefinito cell of every grid row to 0, then sends one batch that resets the flag
    ''' row by row, one UPDATE per row keyed by Indice. For rows with Indice 4, 7 and 9 the batch
    ''' has three statements: "...WHERE Indice = 4; ...WHERE Indice = 7; ...WHERE Indice = 9; ".
    ''' Only rows shown in the grid are reset. With an empty grid nothing is sent.
    ''' </summary>
    Sub CancellaPredefiniti()
        Dim MyCommand As New MySql.Data.MySqlClient.MySqlCommand
        Dim q As Integer

        For q = 0 To Griglia.RowCount - 1
            Griglia.Rows(q).Cells(7).Value = 0
        Next

        Dim s As Integer
        Dim ComandoSQL As String
        ComandoSQL = ""

        For s = 0 To Griglia.RowCount - 1
            ComandoSQL = ComandoSQL & "UPDATE TabellaTipiDiDocumenti SET Predefinito = 0 WHERE Indice = " & Val(Griglia.Rows(s).Cells(0).FormattedValue) & "; "
        Next

        If ComandoSQL <> "" Then
            MyCommand.CommandText = ComandoSQL
            MyCommand.Connection = ConnessioneDB
            MyCommand.ExecuteNonQuery()
            MyCommand.Dispose()
        End If

    End Sub


    ''' <summary>
    ''' Sets the flag for the given Indice only, so it must follow CancellaPredefiniti to leave a
    ''' single default. The statement is also kept in g_Comando.
    ''' </summary>
    Sub ImpostaDocumentoComePredefinito(ByVal IndiceTMP As Long)
        Dim MyCommand As New MySql.Data.MySqlClient.MySqlCommand

        g_Comando = "UPDATE TabellaTipiDiDocumenti SET Predefinito = 1 WHERE Indice = " & IndiceTMP & " "

        MyCommand.CommandText = g_Comando
        MyCommand.Connection = ConnessioneDB
        MyCommand.ExecuteNonQuery()
        MyCommand.Dispose()

        ' The log message uses g_CodiceDocumentoPredefinito, which Griglia_Click stored during the
        ' same click, rather than IndiceTMP.
        If g_DisabilitaLogOperazioni = False Then
            ScriviLog(g_Utente, My.Computer.Name, System.DateTime.Now, "Documento impostato come predefinito (" & g_CodiceDocumentoPredefinito & ")", False)
        End If

    End Sub

#End Region

    Private Sub Griglia_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Griglia.MouseDown
        On Error Resume Next
        ' Each new mouse press re-enables normal click handling before Griglia_Click runs.
        NoGrigliaClick = False
        On Error GoTo 0

    End Sub

#Region "Griglia_KeyPress Esc PulisciCampi"

    Private Sub Griglia_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Griglia.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)

        ' Keys.Escape equals character code 27, so comparing the key code with the typed character
        ' works for Esc.
        If KeyAscii = System.Windows.Forms.Keys.Escape Then
            PulisciCampi()
        End If
    End Sub
    Private Sub Griglia_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Griglia.KeyDown
        ' Enter is suppressed, so no KeyPress follows it, and every key is marked as handled in
        ' this event.
        If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True
        e.Handled = True
    End Sub
#End Region

    Private Sub Griglia_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Griglia.ColumnHeaderMouseClick
        ' The columns are not sortable, so a header click is used to clear the edit fields and the
        ' selection.
        PulisciCampi()
    End Sub

#Region "Codice Keypress Esc"

    Private Sub Codice_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Codice.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' Enter moves the focus to the document name field and Esc clears the form. Only Enter is
        ' then marked handled, which keeps that character out of the text box; every other key is
        ' typed normally.
        If KeyAscii = 13 Then Documento.Focus()
        If KeyAscii = 27 Then PulisciCampi()
        Dim mychar As Integer
        mychar = Convert.ToInt32(e.KeyChar)
        e.Handled = mychar = 13

    End Sub

#End Region



End Class
