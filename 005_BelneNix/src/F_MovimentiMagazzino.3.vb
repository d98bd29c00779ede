' Filters and reloads the grid of movement rows read from TabellaMovimentiArticoli. Each free-text
' filter box has a companion label that acts as a placeholder: the label shows while the box is
' empty and unfocused, and clicking it moves focus into the box. Editing a filter enables the
' Aggiorna control, and AggiornaGriglia disables it again after rebuilding the grid, so its
' enabled state means the filters have changes not yet applied. AggiornaGriglia builds a
' parameterised MySQL query from the filters, fills a DataSet, recreates the grid columns at fixed
' positions and binds the result. The lot-column toggle and the hidden-column code rely on those
' positions.
Imports BelneNix.FunzioniGenerali
Imports BelneNix.DichiarazioniGenerali
Imports MySql.Data.MySqlClient

Partial Public Class F_MovimentiMagazzino
    Inherits System.Windows.Forms.Form

    '******************* GESTIONE CLICK SULLE LABEL *********************

    Private Sub RagioneSociale_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RagioneSociale.TextChanged

        ' The label is shown only when both conditions hold, so clearing the text while the user
        ' is still typing in the box leaves the placeholder hidden until focus moves away.
        If RagioneSociale.Text = "" And RagioneSociale.Focused = False Then

            Me.LabelRagioneSociale.Visible = True

        Else

            Me.LabelRagioneSociale.Visible = False

        End If

        ' Any text change, including one made in code, marks the filters as changed;
        ' AggiornaGriglia turns this flag off again after a reload.
        Aggiorna.Enabled = True

    End Sub

    ''' <summary>
    ''' Clicking the placeholder hides it first and then focuses the box; the GotFocus handler below
    ''' would hide it anyway, so both paths end with the label hidden.
    ''' </summary>
    Private Sub LabelCampo1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCampo1.Click

        Me.LabelCampo1.Visible = False
        Campo1.Focus()

    End Sub

    ''' <summary>
    ''' Selecting existing text on entry lets a new value overwrite the old filter with one
    ''' keystroke; an empty box has nothing to select.
    ''' </summary>
    Private Sub Campo1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Campo1.GotFocus

        Me.LabelCampo1.Visible = False

        ' The same four handlers (label click, GotFocus, LostFocus, TextChanged) are repeated for
        ' Campo2 to Campo5 and NumeroLotto; a change to the placeholder logic must be made in each
        ' copy.
        If Not Campo1.Text = "" Then

            Campo1.SelectAll()

        End If

    End Sub

    ''' <summary>
    ''' On leaving the box the placeholder comes back only if nothing was typed, which completes the
    ''' rule applied in TextChanged.
    ''' </summary>
    Private Sub Campo1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Campo1.LostFocus

        If Campo1.Text = "" Then

            Me.LabelCampo1.Visible = True

        Else

            Me.LabelCampo1.Visible = False

        End If

    End Sub

    ''' <summary>
    ''' The Focused check matters when the text is cleared in code while another control has focus:
    ''' the label then reappears at once, with no need for a focus change.
    ''' </summary>
    Private Sub Campo1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo1.TextChanged

        If Campo1.Text = "" And Campo1.Focused = False Then

            Me.LabelCampo1.Visible = True

        Else

            Me.LabelCampo1.Visible = False

        End If

        Aggiorna.Enabled = True

    End Sub

    Private Sub LabelCampo2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCampo2.Click

        Me.LabelCampo2.Visible = False
        Campo2.Focus()

    End Sub

    Private Sub Campo2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Campo2.GotFocus

        Me.LabelCampo2.Visible = False

        If Not Campo2.Text = "" Then

            Campo2.SelectAll()

        End If

    End Sub

    Private Sub Campo2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Campo2.LostFocus

        If Campo2.Text = "" Then

            Me.LabelCampo2.Visible = True

        Else

            Me.LabelCampo2.Visible = False

        End If

    End Sub

    Private Sub Campo2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo2.TextChanged

        If Campo2.Text = "" And Campo2.Focused = False Then

            Me.LabelCampo2.Visible = True

        Else

            Me.LabelCampo2.Visible = False

        End If

        Aggiorna.Enabled = True

    End Sub

    Private Sub LabelCampo3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCampo3.Click

        Me.LabelCampo3.Visible = False
        Campo3.Focus()

    End Sub

    Private Sub Campo3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Campo3.GotFocus

        Me.LabelCampo3.Visible = False

        If Not Campo3.Text = "" Then

            Campo3.SelectAll()

        End If

    End Sub

    Private Sub Campo3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Campo3.LostFocus

        If Campo3.Text = "" Then

            Me.LabelCampo3.Visible = True

        Else

            Me.LabelCampo3.Visible = False

        End If

    End Sub

    Private Sub Campo3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo3.TextChanged

        If Campo3.Text = "" And Campo3.Focused = False Then

            Me.LabelCampo3.Visible = True

        Else

            Me.LabelCampo3.Visible = False

        End If

        Aggiorna.Enabled = True

    End Sub

    Private Sub LabelCampo4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCampo4.Click

        Me.LabelCampo4.Visible = False
        Campo4.Focus()

    End Sub

    Private Sub Campo4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Campo4.GotFocus

        Me.LabelCampo4.Visible = False

        If Not Campo4.Text = "" Then

            Campo4.SelectAll()

        End If

    End Sub

    Private Sub Campo4_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Campo4.LostFocus

        If Campo4.Text = "" Then

            Me.LabelCampo4.Visible = True

        Else

            Me.LabelCampo4.Visible = False

        End If

    End Sub

    Private Sub Campo4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo4.TextChanged

        If Campo4.Text = "" And Campo4.Focused = False Then

            Me.LabelCampo4.Visible = True

        Else

            Me.LabelCampo4.Visible = False

        End If

        Aggiorna.Enabled = True

    End Sub

    Private Sub LabelCampo5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCampo5.Click

        Me.LabelCampo5.Visible = False
        Campo5.Focus()

    End Sub

    Private Sub Campo5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Campo5.GotFocus

        Me.LabelCampo5.Visible = False

        If Not Campo5.Text = "" Then

            Campo5.SelectAll()

        End If

    End Sub

    Private Sub Campo5_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Campo5.LostFocus

        If Campo5.Text = "" Then

            Me.LabelCampo5.Visible = True

        Else

            Me.LabelCampo5.Visible = False

        End If

    End Sub

    Private Sub Campo5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo5.TextChanged

        If Campo5.Text = "" And Campo5.Focused = False Then

            Me.LabelCampo5.Visible = True

        Else

            Me.LabelCampo5.Visible = False

        End If

        Aggiorna.Enabled = True

    End Sub

    Private Sub LabelNumeroLotto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelNumeroLotto.Click

        Me.LabelNumeroLotto.Visible = False
        NumeroLotto.Focus()

    End Sub

    Private Sub NumeroLotto_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumeroLotto.GotFocus

        Me.LabelNumeroLotto.Visible = False

        If Not NumeroLotto.Text = "" Then

            NumeroLotto.SelectAll()

        End If

    End Sub

    ''' <summary>
    ''' For NumeroLotto the refresh flag is raised on key release instead of in TextChanged, so
    ''' setting its text in code does not by itself enable Aggiorna.
    ''' </summary>
    Private Sub NumeroLotto_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NumeroLotto.KeyUp

        Aggiorna.Enabled = True

    End Sub

    Private Sub NumeroLotto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumeroLotto.LostFocus

        If NumeroLotto.Text = "" Then

            Me.LabelNumeroLotto.Visible = True

        Else

            Me.LabelNumeroLotto.Visible = False

        End If

    End Sub

    ''' <summary>
    ''' Unlike the Campo boxes, this TextChanged handler only manages the placeholder and leaves
    ''' Aggiorna alone; that task is done in KeyUp above.
    ''' </summary>
    Private Sub NumeroLotto_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumeroLotto.TextChanged

        If NumeroLotto.Text = "" And NumeroLotto.Focused = False Then

            Me.LabelNumeroLotto.Visible = True

        Else

            Me.LabelNumeroLotto.Visible = False

        End If

    End Sub


    'Visualizza i dati del lotto
    Private Sub VisualizzaDatiLotto_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles VisualizzaDatiLotto.MouseUp

        ' Before the first load the grid has no columns, so indexing columns 15 and 16 would
        ' throw; the guard skips the toggle until AggiornaGriglia has built them.
        If Griglia.ColumnCount = 0 Then Exit Sub
        ' Columns 15 and 16 are the lot number and lot expiry columns inserted by AggiornaGriglia;
        ' this runs on MouseUp only, and AggiornaGriglia applies the same checked state again on
        ' each reload.
        Griglia.Columns(15).Visible = VisualizzaDatiLotto.Checked
        Griglia.Columns(16).Visible = VisualizzaDatiLotto.Checked

    End Sub

    Private Sub Doc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Doc.SelectedIndexChanged

        ' Doc and CodiceDocumento are kept in step by position, so both lists must hold their
        ' items in the same order and count; the query reads its filter from CodiceDocumento.Text,
        ' not from Doc.
        CodiceDocumento.SelectedIndex = Doc.SelectedIndex
        Aggiorna.Enabled = True

    End Sub

    Private Sub Anno_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Anno.SelectedIndexChanged

        ' Choosing a year fills the range with that whole year in day/month/year form, for example
        ' year Y gives 01/01/Y to 31/12/Y, which AggiornaGriglia then uses as the date filter.
        Dal.Text = "01/01/" & Anno.Text
        Al.Text = "31/12/" & Anno.Text
        Aggiorna.Enabled = True

    End Sub

    'FUNZIONE PER AGGIORNARE LA GRIGLIA ----------------------------------------------------------------------------------------------------------------------------

    Public Sub AggiornaGriglia()

        ' The grid is hidden during the rebuild so that clearing it, inserting the 17 columns and
        ' binding the data do not repaint it step by step.
        Me.Cursor = Cursors.WaitCursor
        Griglia.Visible = False

        ' The old data source is detached first, and then the existing rows and columns are
        ' cleared, so that the insertions below start from an empty grid and land at indexes 0 to
        ' 16.
        Griglia.DataSource = Nothing
        Griglia.RowCount = 1
        Griglia.CurrentCell = Nothing
        Griglia.ColumnCount = 0
        Griglia.Refresh()

        ' With automatic columns off, only the columns built below are shown; the other selected
        ' fields, such as TipoDocumento and the raw DataRiferimentoMovimentoArticoli, stay in the
        ' DataSet but are not displayed.
        Griglia.AutoGenerateColumns = False

        ' DataRiferimentoMovimentoArticoli is selected twice; the copy aliased as Data is the one
        ' the first grid column binds to, while the WHERE and ORDER BY clauses use the full column
        ' name.
        Dim Condizione As String = "Select TabellaMovimentiArticoli.Codice, " & _
        "TabellaMovimentiArticoli.Descrizione," & _
        "TabellaMovimentiArticoli.UM, " & _
        " TabellaMovimentiArticoli.Scarica as Scarica, " & _
        "TabellaMovimentiArticoli.Carica as Carica," & _
        "TabellaMovimentiArticoli.PrezzoUnitario, " & _
        "TabellaMovimentiArticoli.CodiceDocumento, " & _
        "TabellaMovimentiArticoli.TipoDocumento, " & _
        "TabellaMovimentiArticoli.NumeroDocumento, " & _
        "TabellaMovimentiArticoli.SerieDocumento, " & _
        "TabellaMovimentiArticoli.DataDocumento, " & _
        " TabellaMovimentiArticoli.RagioneSociale, " & _
        "TabellaMovimentiArticoli.DataRiferimentoMovimentoArticoli, " & _
        "TabellaMovimentiArticoli.DescrizioneDocumento, " & _
        "TabellaMovimentiArticoli.CodiceMagazzino, " & _
         "TabellaMovimentiArticoli.TipoMovimento, " & _
        "TabellaMovimentiArticoli.NumeroLotto, TabellaMovimentiArticoli.ScadenzaLotto, " & _
        "TabellaMovimentiArticoli.DataRiferimentoMovimentoArticoli as Data " & _
        "FROM TabellaMovimentiArticoli "

        ' Each optional filter appends its own SQL fragment and adds a matching entry here; each
        ' key is added at most once per call, so the dictionary never receives a duplicate key.
        Dim Parametri As New Dictionary(Of String, String)

        ' TabellaArticoli is joined only when at least one Campo filter is filled, because only
        ' those conditions refer to its columns; a Campo filter added without this join would name
        ' a table missing from the query.
        If Campo1.Text <> "" Or Campo2.Text <> "" Or Campo3.Text <> "" Or Campo4.Text <> "" Or Campo5.Text <> "" Then

            Condizione = Condizione & " LEFT JOIN TabellaArticoli ON TabellaArticoli.Codice = TabellaMovimentiArticoli.Codice "

        End If

        ' Rows with Indice not above zero, and rows where both Scarica and Carica are zero, are
        ' always excluded, so the grid lists only real quantity movements.
        Condizione = Condizione & " Where TabellaMovimentiArticoli.Indice > 0 and (TabellaMovimentiArticoli.Scarica <> 0 or TabellaMovimentiArticoli.Carica <> 0) "

        ' The entry Tutti means every store location, so in that case no CodiceMagazzino condition
        ' and no parameter are added.
        If CodiceMagazzino.Text <> "Tutti" Then

            Condizione = Condizione & "and TabellaMovimentiArticoli.CodiceMagazzino = @CodiceMagazzino"
            Parametri.Add("@CodiceMagazzino", CodiceMagazzino.Text)

        End If

        ' The party filter matches on CodiceAnagrafica, which is held in CodiceRagioneSociale; the
        ' visible RagioneSociale text is not used in the query.
        If CodiceRagioneSociale.Text <> "" Then

            Condizione = Condizione & " and TabellaMovimentiArticoli.CodiceAnagrafica = @CodiceAnagrafica "
            Parametri.Add("@CodiceAnagrafica", CodiceRagioneSociale.Text)

        End If

        ' The three date blocks are mutually exclusive: both bounds valid gives a closed range,
        ' only Dal gives a lower bound, only Al gives an upper bound, and if neither is valid no
        ' date condition is added. The dates are inserted as quoted literals after conversion by
        ' ConvertiInDataPerDBMySQL, not as parameters.
        If IsDateCris(Dal.Text) = True And IsDateCris(Al.Text) = True Then

            Condizione = Condizione & " and TabellaMovimentiArticoli.DataRiferimentoMovimentoArticoli >= '" & ConvertiInDataPerDBMySQL(DateValue(Dal.Text)) & "' " & _
                                     " and TabellaMovimentiArticoli.DataRiferimentoMovimentoArticoli <= '" & ConvertiInDataPerDBMySQL(DateValue(Al.Text)) & "' "

        End If

        ' With only a start date, for example Al left empty, every movement on or after Dal is
        ' returned.
        If IsDateCris(Dal.Text) = True And IsDateCris(Al.Text) = False Then

            Condizione = Condizione & " and TabellaMovimentiArticoli.DataRiferimentoMovimentoArticoli >= '" & ConvertiInDataPerDBMySQL(DateValue(Dal.Text)) & "' "

        End If

        ' With only an end date, every movement up to and including Al is returned.
        If IsDateCris(Dal.Text) = False And IsDateCris(Al.Text) = True Then

            Condizione = Condizione & " and TabellaMovimentiArticoli.DataRiferimentoMovimentoArticoli <= '" & ConvertiInDataPerDBMySQL(DateValue(Al.Text)) & "' "

        End If

        If CodiceArticolo.Text <> "" Then

            Condizione = Condizione & " and TabellaMovimentiArticoli.Codice = @CodiceArticolo "
            Parametri.Add("@CodiceArticolo", CodiceArticolo.Text)

        End If

        ' Each Campo filter is an exact equality match on the joined TabellaArticoli column; as a
        ' WHERE condition it also drops movement rows with no matching article.
        If Campo1.Text <> "" Then

            Condizione = Condizione & " and TabellaArticoli.Campo1 = @Campo1 "
            Parametri.Add("@Campo1", Campo1.Text)

        End If

        If Campo2.Text <> "" Then

            Condizione = Condizione & " and TabellaArticoli.Campo2 = @Campo2 "
            Parametri.Add("@Campo2", Campo2.Text)

        End If

        If Campo3.Text <> "" Then

            Condizione = Condizione & " and TabellaArticoli.Campo3 = @Campo3 "
            Parametri.Add("@Campo3", Campo3.Text)

        End If

        If Campo4.Text <> "" Then

            Condizione = Condizione & " and TabellaArticoli.Campo4 = @Campo4 "
            Parametri.Add("@Campo4", Campo4.Text)

        End If

        If Campo5.Text <> "" Then

            Condizione = Condizione & " and TabellaArticoli.Campo5 = @Campo5 "
            Parametri.Add("@Campo5", Campo5.Text)

        End If

        ' The lot filter matches NumeroLotto exactly and does not depend on whether the lot
        ' columns are visible.
        If NumeroLotto.Text <> "" Then

            Condizione = Condizione & " and TabellaMovimentiArticoli.NumeroLotto = @NumeroLotto "
            Parametri.Add("@NumeroLotto", NumeroLotto.Text)

        End If

        If CodiceDocumento.Text <> "" Then

            ' Manuale is a reserved choice that filters on TipoMovimento, not on CodiceDocumento,
            ' so it needs no parameter; any other non-empty value is matched as a document code.
            If CodiceDocumento.Text = "Manuale" Then

                Condizione = Condizione & " and TabellaMovimentiArticoli.TipoMovimento = 'Manuale' "

            Else

                ' CodiceDocumento here is still the form's selection, because the local grid
                ' column with the same name is declared later, inside the Try block.
                Condizione = Condizione & " and TabellaMovimentiArticoli.CodiceDocumento = @CodiceDocumento "
                Parametri.Add("@CodiceDocumento", CodiceDocumento.Text)

            End If


        End If

        ' Newest movements come first, and movements on the same date are ordered by Indice,
        ' highest first.
        Condizione = Condizione & "ORDER BY TabellaMovimentiArticoli.DataRiferimentoMovimentoArticoli DESC, TabellaMovimentiArticoli.Indice DESC "

        Try

            Dim d_set As New DataSet
            Dim adapter As New MySqlDataAdapter(Condizione, ConnessioneDB)

            ' Every collected parameter is bound by name to the select command, so the filter text
            ' reaches MySQL as a value and not as SQL.
            For Each Parametro As KeyValuePair(Of String, String) In Parametri
                adapter.SelectCommand.Parameters.AddWithValue(Parametro.Key, Parametro.Value)
            Next

            ' Fill runs the query and loads the rows into a table named TabellaMovimentiArticoli,
            ' which is the name read back when binding below.
            adapter.Fill(d_set, "TabellaMovimentiArticoli")


            ' Each column is tied to a result field through DataPropertyName, which must match the
            ' SQL column name or alias exactly, otherwise the cells stay empty.
            Dim Data As New DataGridViewTextBoxColumn
            With Data

                .DataPropertyName = "Data"
                .HeaderText = "Data"
                .Name = "Data"
                .Width = 75

                .DefaultCellStyle.BackColor = Color.WhiteSmoke
                .DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)

            End With

            Dim Codice As New DataGridViewTextBoxColumn
            With Codice

                .DataPropertyName = "Codice"
                .HeaderText = "Codice"
                .Name = "Codice"
                .Width = 110

            End With

            Dim Descrizione As New DataGridViewTextBoxColumn
            With Descrizione

                .DataPropertyName = "Descrizione"
                .HeaderText = "Descrizione"
                .Name = "Descrizione"
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            End With

            Dim UM As New DataGridViewTextBoxColumn
            With UM

                .DataPropertyName = "UM"
                .HeaderText = "UM"
                .Name = "UM"
                .Width = 35

            End With

            ' The quantity columns use g_FormatoQta while the price column uses g_FormatoNumeri,
            ' so quantities and prices can show different decimal formats.
            Dim Scarico As New DataGridViewTextBoxColumn
            With Scarico

                .DataPropertyName = "Scarica"
                .HeaderText = "Scarico"
                .Name = "Scarica"
                .DefaultCellStyle.Format = g_FormatoQta
                .Width = 65

                .DefaultCellStyle.BackColor = Color.WhiteSmoke
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)

            End With

            Dim Carico As New DataGridViewTextBoxColumn
            With Carico

                .DataPropertyName = "Carica"
                .HeaderText = "Carico"
                .Name = "Carica"
                .DefaultCellStyle.Format = g_FormatoQta
                .Width = 65

                .DefaultCellStyle.BackColor = Color.WhiteSmoke
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)

            End With

            Dim PrezzoUnitario As New DataGridViewTextBoxColumn
            With PrezzoUnitario

                .DataPropertyName = "PrezzoUnitario"
                .HeaderText = "Prz. Un."
                .Name = "PrezzoUnitario"
                .DefaultCellStyle.Format = g_FormatoNumeri
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Width = 80

            End With

            Dim DescrizioneDocumento As New DataGridViewTextBoxColumn
            With DescrizioneDocumento

                .DataPropertyName = "DescrizioneDocumento"
                .HeaderText = "Documento"
                .Name = "DescrizioneDocumento"
                .Width = 200

            End With

            ' Inside this Try block the names CodiceDocumento, NumeroLotto and RagioneSociale
            ' refer to these local columns, which hide the form controls with the same names;
            ' those controls can only be reached as Me members here.
            Dim CodiceDocumento As New DataGridViewTextBoxColumn
            With CodiceDocumento

                .DataPropertyName = "CodiceDocumento"
                .HeaderText = "CodiceDocumento"
                .Name = "CodiceDocumento"
                .Width = 100

            End With

            Dim NumeroDocumento As New DataGridViewTextBoxColumn
            With NumeroDocumento

                .DataPropertyName = "NumeroDocumento"
                .HeaderText = "NumeroDocumento"
                .Name = "NumeroDocumento"
                .Width = 100

            End With


            Dim SerieDocumento As New DataGridViewTextBoxColumn
            With SerieDocumento

                .DataPropertyName = "SerieDocumento"
                .HeaderText = "SerieDocumento"
                .Name = "SerieDocumento"
                .Width = 100

            End With

            Dim DataDocumento As New DataGridViewTextBoxColumn
            With DataDocumento

                .DataPropertyName = "DataDocumento"
                .HeaderText = "DataDocumento"
                .Name = "DataDocumento"
                .Width = 100

            End With

            Dim RagioneSociale As New DataGridViewTextBoxColumn
            With RagioneSociale

                .DataPropertyName = "RagioneSociale"
                .HeaderText = "Ragione Sociale"
                .Name = "RagioneSociale"
                .Width = 200

            End With

            Dim Magazzino As New DataGridViewTextBoxColumn
            With Magazzino

                .DataPropertyName = "CodiceMagazzino"
                .HeaderText = "Mag."
                .Name = "CodiceMagazzino"
                .Width = 40

            End With

            Dim TipoMovimento As New DataGridViewTextBoxColumn
            With TipoMovimento

                .DataPropertyName = "TipoMovimento"
                .HeaderText = "TipoMovimento"
                .Name = "TipoMovimento"
                .Width = 100

            End With

            Dim NumeroLotto As New DataGridViewTextBoxColumn
            With NumeroLotto

                .DataPropertyName = "NumeroLotto"
                .HeaderText = "Lotto N°"
                .Name = "NumeroLotto"
                .Width = 90

            End With

            Dim ScadenzaLotto As New DataGridViewTextBoxColumn
            With ScadenzaLotto

                .DataPropertyName = "ScadenzaLotto"
                .HeaderText = "Scadenza"
                .Name = "ScadenzaLotto"
                .Width = 80

            End With

            ' The insertion order fixes the indexes that the code below and
            ' VisualizzaDatiLotto_MouseUp use: 8 to 11 for the document fields, 14 for
            ' TipoMovimento, and 15 and 16 for the lot data.
            Griglia.Columns.Insert(0, Data)
            Griglia.Columns.Insert(1, Codice)
            Griglia.Columns.Insert(2, Descrizione)
            Griglia.Columns.Insert(3, UM)
            Griglia.Columns.Insert(4, Scarico)
            Griglia.Columns.Insert(5, Carico)
            Griglia.Columns.Insert(6, PrezzoUnitario)
            Griglia.Columns.Insert(7, DescrizioneDocumento)
            Griglia.Columns.Insert(8, CodiceDocumento)
            Griglia.Columns.Insert(9, NumeroDocumento)
            Griglia.Columns.Insert(10, SerieDocumento)
            Griglia.Columns.Insert(11, DataDocumento)
            Griglia.Columns.Insert(12, RagioneSociale)
            Griglia.Columns.Insert(13, Magazzino)
            Griglia.Columns.Insert(14, TipoMovimento)
            Griglia.Columns.Insert(15, NumeroLotto)
            Griglia.Columns.Insert(16, ScadenzaLotto)

            ' Binding the DefaultView, not the table itself, lets the grid sort the rows through
            ' the view without changing the DataSet.
            Griglia.DataSource = d_set.Tables("TabellaMovimentiArticoli").DefaultView

        Catch ex As Exception

            ' A query or binding error is shown to the user as its message, and the method then
            ' carries on with the steps that follow.
            MessageBox.Show(ex.Message)

        Finally


        End Try

        ' The document code, number, series, date and movement type columns are kept in the grid,
        ' so their values stay available in each row, but they are hidden from view.
        Griglia.Columns(8).Visible = False
        Griglia.Columns(9).Visible = False
        Griglia.Columns(10).Visible = False
        Griglia.Columns(11).Visible = False
        Griglia.Columns(14).Visible = False

        ' The lot columns follow the current checkbox state on each reload, because the columns
        ' were just rebuilt with default visibility.
        If VisualizzaDatiLotto.Checked = False Then

            Griglia.Columns(15).Visible = False
            Griglia.Columns(16).Visible = False

        Else

            Griglia.Columns(15).Visible = True
            Griglia.Columns(16).Visible = True

        End If

        Griglia.Visible = True

        ' The window title shows the row count only when at least one row was returned.
        If Griglia.RowCount > 0 Then

            Text = "BelneNix" & "    -    Movimenti Magazzino (" & Griglia.RowCount & ")"

        Else

            Text = "BelneNix" & "    -    Movimenti Magazzino"

        End If

        ' Clearing the selection after binding means no row starts highlighted.
        Griglia.ClearSelection()

        ' CalcolaTotali is called only after the new rows are bound, so it works on the filtered
        ' result.
        CalcolaTotali()

        ' Disabling Aggiorna marks the current filters as applied; any later filter edit enables
        ' it again.
        Aggiorna.Enabled = False

        Me.Cursor = Cursors.Default


    End Sub

End Class
