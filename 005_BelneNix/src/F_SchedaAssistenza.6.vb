' Drives part of the service-sheet form: placeholder labels and Enter-key navigation for the
' destination and reference text fields, the dialog that edits this sheet's list of states, the
' rebuild and sizing of the RigheAssistenza row grid, and the two paired warehouse combos. Each
' text field follows the same cycle. Its label hides on focus and reappears when the field is left
' empty, and every edit sets the shared Modificato flag. PulisciGrigliaRighe inserts the columns
' at fixed positions and then calls DimensionaGrigliaRighe for widths and visibility. Warehouse
' changes either refresh the article grid or offer to rewrite the warehouse code on every article
' row.
Imports MySql.Data.MySqlClient
Imports System.Math
Imports System.Drawing.Drawing2D
Imports System.IO.Path
Imports BelneNix.FunzioniGenerali.InteroperationClass
Imports BelneNix.FunzioniGenerali

Partial Public Class F_SchedaAssistenza
    Inherits System.Windows.Forms.Form

#Region "Dichiarazioni Tabella Articoli"
    ''' <summary>
    ''' Set to True just before the states dialog opens in ConfiguraStati_Click; nothing here resets
    ''' it.
    ''' </summary>
    Public AggiornaComboStati As Boolean

    ''' <summary>
    ''' Fixed column positions that PulisciGrigliaRighe inserts into. Positions 0-9 and 16 are
    ''' written as literals instead. Because columns are inserted in ascending order, each one lands
    ''' exactly at its constant. NumColCodiceMagazzino (18) must stay the highest index, since the
    ''' setup loop runs up to it.
    ''' </summary>
    Public Const NumColSeriale As Integer = 10
    Public Const NumColSu As Integer = 11
    Public Const NumColGiu As Integer = 12
    Public Const NumColArticolo As Integer = 13
    Public Const NumColScarica As Integer = 14
    Public Const NumColImponibile As Integer = 15
    Public Const NumColIvato As Integer = 17
    Public Const NumColCodiceMagazzino As Integer = 18

#End Region

#Region "Stato Destinazione"
    ''' <summary>
    ''' Hides the placeholder label and selects any existing text, so typing replaces it rather than
    ''' appending.
    ''' </summary>
    Private Sub StatoDestinazione_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles StatoDestinazione.GotFocus
        LabelStatoDestinazione.Visible = False
        If StatoDestinazione.Text <> "" Then StatoDestinazione.SelectAll()
    End Sub
    ''' <summary>
    ''' Enter moves focus to TelefonoDestinazione. Setting Handled stops the Enter character from
    ''' reaching the text box.
    ''' </summary>
    Private Sub StatoDestinazione_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles StatoDestinazione.KeyPress
        Dim Tasto As Short = Asc(e.KeyChar)
        If Tasto = 13 Then
            TelefonoDestinazione.Focus()
        End If
        Dim keyAscii As Integer = Convert.ToInt32(e.KeyChar)
        If keyAscii = 13 Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' The label works as a placeholder and is shown only when the field is left empty.
    ''' </summary>
    Private Sub StatoDestinazione_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles StatoDestinazione.LostFocus
        If StatoDestinazione.Text = "" Then
            LabelStatoDestinazione.Visible = True
        Else
            LabelStatoDestinazione.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Marks the sheet as modified. The Focused test means text cleared in code while the field is
    ''' not focused brings the label back. While the user is typing, the label stays hidden even if
    ''' the field becomes empty.
    ''' </summary>
    Private Sub StatoDestinazione_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles StatoDestinazione.TextChanged
        Modificato = True
        If StatoDestinazione.Text = "" And StatoDestinazione.Focused = False Then
            LabelStatoDestinazione.Visible = True
        Else
            LabelStatoDestinazione.Visible = False
        End If
    End Sub
#End Region

#Region "Telefono Destinazione"
    ''' <summary>
    ''' Clicking the placeholder label removes it and puts the caret in the field underneath it.
    ''' </summary>
    Private Sub LabelTelefonoDestinazione_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelTelefonoDestinazione.Click
        LabelTelefonoDestinazione.Visible = False
        TelefonoDestinazione.Focus()
    End Sub
    ''' <summary>
    ''' Same focus behaviour as the other destination fields: hide the label, select existing text.
    ''' </summary>
    Private Sub TelefonoDestinazione_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TelefonoDestinazione.GotFocus
        LabelTelefonoDestinazione.Visible = False
        If TelefonoDestinazione.Text <> "" Then TelefonoDestinazione.SelectAll()
    End Sub
    ''' <summary>
    ''' Enter advances to ZonaDestinazione and is then swallowed, continuing the chain Stato →
    ''' Telefono → Zona → Note.
    ''' </summary>
    Private Sub TelefonoDestinazione_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TelefonoDestinazione.KeyPress
        Dim Tasto As Short = Asc(e.KeyChar)
        If Tasto = 13 Then
            ZonaDestinazione.Focus()
        End If
        Dim keyAscii As Integer = Convert.ToInt32(e.KeyChar)
        If keyAscii = 13 Then
            e.Handled = True
        End If
    End Sub
    Private Sub TelefonoDestinazione_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TelefonoDestinazione.LostFocus
        If TelefonoDestinazione.Text = "" Then
            LabelTelefonoDestinazione.Visible = True
        Else
            LabelTelefonoDestinazione.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Sets Modificato and shows the label only when the field is empty and not focused.
    ''' </summary>
    Private Sub TelefonoDestinazione_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TelefonoDestinazione.TextChanged
        Modificato = True
        If TelefonoDestinazione.Text = "" And TelefonoDestinazione.Focused = False Then
            LabelTelefonoDestinazione.Visible = True
        Else
            LabelTelefonoDestinazione.Visible = False
        End If
    End Sub
#End Region

#Region "Note Destinazione"
    Private Sub LabelNoteDestinazione_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelNoteDestinazione.Click
        LabelNoteDestinazione.Visible = False
        NoteDestinazione.Focus()
    End Sub
    Private Sub NoteDestinazione_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NoteDestinazione.GotFocus
        LabelNoteDestinazione.Visible = False
        If NoteDestinazione.Text <> "" Then NoteDestinazione.SelectAll()
    End Sub
    ''' <summary>
    ''' Enter is swallowed but focus does not move, so the chain of destination fields ends here.
    ''' </summary>
    Private Sub NoteDestinazione_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NoteDestinazione.KeyPress
        Dim Tasto As Short = Asc(e.KeyChar)
        Dim keyAscii As Integer = Convert.ToInt32(e.KeyChar)
        If keyAscii = 13 Then
            e.Handled = True
        End If
    End Sub
    Private Sub NoteDestinazione_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NoteDestinazione.LostFocus
        If NoteDestinazione.Text = "" Then
            LabelNoteDestinazione.Visible = True
        Else
            LabelNoteDestinazione.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Same dirty-flag and placeholder logic as the other destination fields.
    ''' </summary>
    Private Sub NoteDestinazione_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NoteDestinazione.TextChanged
        Modificato = True
        If NoteDestinazione.Text = "" And NoteDestinazione.Focused = False Then
            LabelNoteDestinazione.Visible = True
        Else
            LabelNoteDestinazione.Visible = False
        End If
    End Sub
#End Region

#Region "Documento di Riferimento"
    Private Sub LabelDocumentoDiRiferimento_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelDocumentoDiRiferimento.Click
        LabelDocumentoDiRiferimento.Visible = False
        DocumentoDiRiferimento.Focus()
    End Sub
    Private Sub DocumentoDiRiferimento_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DocumentoDiRiferimento.GotFocus
        LabelDocumentoDiRiferimento.Visible = False
        If DocumentoDiRiferimento.Text <> "" Then DocumentoDiRiferimento.SelectAll()
    End Sub
    ''' <summary>
    ''' Enter jumps from the reference-document field to Stato.
    ''' </summary>
    Private Sub DocumentoDiRiferimento_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DocumentoDiRiferimento.KeyPress
        Dim Tasto As Short = Asc(e.KeyChar)
        If Tasto = 13 Then
            Stato.Focus()
        End If
        Dim keyAscii As Integer = Convert.ToInt32(e.KeyChar)
        If keyAscii = 13 Then
            e.Handled = True
        End If
    End Sub
    Private Sub DocumentoDiRiferimento_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DocumentoDiRiferimento.LostFocus
        If DocumentoDiRiferimento.Text = "" Then
            LabelDocumentoDiRiferimento.Visible = True
        Else
            LabelDocumentoDiRiferimento.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Any change to the reference document marks the sheet as modified.
    ''' </summary>
    Private Sub DocumentoDiRiferimento_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DocumentoDiRiferimento.TextChanged
        Modificato = True
        If DocumentoDiRiferimento.Text = "" And DocumentoDiRiferimento.Focused = False Then
            LabelDocumentoDiRiferimento.Visible = True
        Else
            LabelDocumentoDiRiferimento.Visible = False
        End If
    End Sub
#End Region

#Region "Zona Destinazione"
    Private Sub LabelZonaDestinazione_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelZonaDestinazione.Click
    End Sub
    Private Sub ZonaDestinazione_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ZonaDestinazione.GotFocus
        LabelZonaDestinazione.Visible = False
        If ZonaDestinazione.Text <> "" Then ZonaDestinazione.SelectAll()
    End Sub
    ''' <summary>
    ''' Enter moves from the zone field on to NoteDestinazione.
    ''' </summary>
    Private Sub ZonaDestinazione_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ZonaDestinazione.KeyPress
        Dim Tasto As Short = Asc(e.KeyChar)
        If Tasto = 13 Then
            NoteDestinazione.Focus()
        End If
        Dim keyAscii As Integer = Convert.ToInt32(e.KeyChar)
        If keyAscii = 13 Then
            e.Handled = True
        End If
    End Sub
    Private Sub ZonaDestinazione_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ZonaDestinazione.LostFocus
        If ZonaDestinazione.Text = "" Then
            LabelZonaDestinazione.Visible = True
        Else
            LabelZonaDestinazione.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Marks the sheet as modified and keeps the zone placeholder in step with the field's content.
    ''' </summary>
    Private Sub ZonaDestinazione_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ZonaDestinazione.TextChanged
        Modificato = True
        If ZonaDestinazione.Text = "" And ZonaDestinazione.Focused = False Then
            LabelZonaDestinazione.Visible = True
        Else
            LabelZonaDestinazione.Visible = False
        End If
    End Sub
#End Region

#Region "Stati Assistenza scheda"
    ''' <summary>
    ''' Opens a modal editor for the states of this specific sheet. The key in g_RiferimentoCombo
    ''' includes the sheet code, so code A12 gives "F_SchedaAssistenza_Stati_A12" and each sheet
    ''' keeps its own list. The form's default instance is disposed first so the dialog opens fresh.
    ''' On Error Resume Next ignores a failure there.
    ''' </summary>
    Private Sub ConfiguraStati_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfiguraStatiInterventi.Click

        'Dichiara un'instanza della form F_DatiCombo per la gestione degli Stati dell'Assistenza selezionata
        On Error Resume Next
        F_DatiCombo.Dispose()
        ' Restores normal error handling, so errors in the rest of the method are raised.
        On Error GoTo 0
        F_DatiCombo.LabelTitolo.Text = "Stati Assistenza (" & CodiceSchedaAssistenza.Text & ")"
        g_RiferimentoCombo = "F_SchedaAssistenza_Stati_" & CodiceSchedaAssistenza.Text

        ' ShowDialog is modal, so the lines after it run only once the dialog has closed.
        AggiornaComboStati = True
        'Apre la Form per la gestione degli Stati dell'Assistenza selezionata
        F_DatiCombo.ShowDialog()
        ActivatedDopoShowDialog(Me)
        ' Clears the key once the dialog has closed, so a later F_DatiCombo session does not reuse
        ' this sheet's reference.
        g_RiferimentoCombo = ""

    End Sub
#End Region

#Region "Costruzione della Griglia Righe Documento"
    ''' <summary>
    ''' Rebuilds the row grid from nothing. It hides the grid, unbinds it and drops rows and
    ''' columns, then creates 19 columns and inserts them at indices 0-18. Sorting is disabled on
    ''' every column, then DimensionaGrigliaRighe applies widths and visibility. Other code
    ''' addresses cells by these indices, so insertion order and the NumCol constants must agree.
    ''' </summary>
    Public Sub PulisciGrigliaRighe()

        RigheAssistenza.Visible = False

        ' The data source is removed before RowCount and ColumnCount are set, because those
        ' properties can only be changed on an unbound grid.
        RigheAssistenza.DataSource = Nothing
        RigheAssistenza.RowCount = 1
        RigheAssistenza.CurrentCell = Nothing
        RigheAssistenza.ColumnCount = 0
        RigheAssistenza.Refresh()

        Dim ColonnaCodice As New DataGridViewTextBoxColumn
        With ColonnaCodice
            .HeaderText = "Codice"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
            .MinimumWidth = 55
        End With

        Dim ColonnaDescrizione As New DataGridViewTextBoxColumn
        With ColonnaDescrizione
            .HeaderText = "Descrizione"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        End With

        ' Unit combo: the leading empty item lets a row have no unit. Every other unit comes from
        ' the UM column of TabellaUM. A cell value not in Items makes the DataGridView raise a
        ' DataError.
        Dim ColonnaUm As New DataGridViewComboBoxColumn
        With ColonnaUm
            .DataPropertyName = "UM"
            .HeaderText = "U.M."
            .DropDownWidth = 160
            .MaxDropDownItems = 3
            .FlatStyle = FlatStyle.Flat
            .Items.Add("")
            For Rif As Integer = 0 To DataSetGenericoDiAppoggio.Tables("TabellaUM").Rows.Count - 1
                .Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaUM").Rows(Rif).Item("UM"))
            Next
            .ReadOnly = False
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
        End With

        Dim ColonnaQta As New DataGridViewTextBoxColumn
        With ColonnaQta
            .HeaderText = "Q.tà"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight
        End With

        Dim ColonnaQta2 As New DataGridViewTextBoxColumn
        With ColonnaQta2
            .HeaderText = ""
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight
        End With

        Dim ColonnaSconti As New DataGridViewTextBoxColumn
        With ColonnaSconti
            .HeaderCell.Style.Font = New Font("Arial", 9, FontStyle.Underline)
            .HeaderText = "Sconti"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
        End With

        Dim ColonnaSconto1 As New DataGridViewTextBoxColumn
        With ColonnaSconto1
            .HeaderText = "Sc.1"
            .HeaderCell.Style.Font = New Font("Arial", 9, FontStyle.Underline)
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
        End With

        Dim ColonnaSconto2 As New DataGridViewTextBoxColumn
        With ColonnaSconto2
            .HeaderText = "Sc.2"
            .HeaderCell.Style.Font = New Font("Arial", 9, FontStyle.Underline)
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
        End With

        ' VAT combo: items are the Codice values of TabellaIVA after an empty entry. The back
        ' colour is copied from ColoreIva on F_Documenti so VAT cells look the same there and
        ' here.
        Dim ColonnaAliquotaIva As New DataGridViewComboBoxColumn
        With ColonnaAliquotaIva
            .DataPropertyName = "CodIva"
            .HeaderText = "Iva"
            .DropDownWidth = 160
            .MaxDropDownItems = 3
            .FlatStyle = FlatStyle.Flat
            .Items.Add("")
            .DefaultCellStyle.BackColor = F_Documenti.ColoreIva.BackColor
            For Rif As Integer = 0 To DataSetGenericoDiAppoggio.Tables("TabellaIVA").Rows.Count - 1
                .Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaIVA").Rows(Rif).Item("Codice"))
            Next
            .ReadOnly = False
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
        End With

        Dim ColonnaTotale As New DataGridViewTextBoxColumn
        With ColonnaTotale
            .HeaderText = "Totale €"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight
        End With

        ' Up and down button columns. UseColumnTextForButtonValue makes every cell show the arrow
        ' whatever its value.
        Dim ColonnaSu As New DataGridViewButtonColumn
        With ColonnaSu
            ' Set the text string for the click button.
            .Text = "↑"
            .DefaultCellStyle.Font = New Font("Verdana", 8, FontStyle.Regular)
            .DefaultCellStyle.ForeColor = Color.FromArgb(64, 64, 64)
            .DataPropertyName = ""
            .UseColumnTextForButtonValue = True
            ' Change the column header text.
            .HeaderText = ""
            .Name = ""
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Width = 20
        End With

        Dim ColonnaGiu As New DataGridViewButtonColumn
        With ColonnaGiu
            ' Set the text string for the click button.
            .Text = "↓"
            .DefaultCellStyle.Font = New Font("Verdana", 8, FontStyle.Regular)
            .DefaultCellStyle.ForeColor = Color.FromArgb(64, 64, 64)
            .DataPropertyName = ""
            .UseColumnTextForButtonValue = True
            ' Change the column header text.
            .HeaderText = ""
            .Name = ""
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Width = 20
        End With

        ' The Articolo and Scarica checkbox columns are hidden later but still hold per-row flags.
        ' CambiaMagazziniInRighe tests Articolo = 1.
        Dim ColonnaCheckBoxArticolo As New DataGridViewCheckBoxColumn
        With ColonnaCheckBoxArticolo
            .HeaderText = "Articolo"
        End With

        Dim ColonnaCheckBoxScarico As New DataGridViewCheckBoxColumn
        With ColonnaCheckBoxScarico
            .HeaderText = "Scarica"
        End With

        ' The header comes from the global g_NomeCodiceIdentificativoArticolo, so its caption
        ' depends on configuration.
        Dim ColonnaSeriale As New DataGridViewTextBoxColumn
        With ColonnaSeriale
            .HeaderText = g_NomeCodiceIdentificativoArticolo
            .DefaultCellStyle.BackColor = Color.White
            .DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        End With

        Dim ColonnaImponibile As New DataGridViewTextBoxColumn
        With ColonnaImponibile
            .HeaderText = "Imponibile"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight
        End With

        Dim ColonnaIva As New DataGridViewTextBoxColumn
        With ColonnaIva
            .HeaderText = "Iva"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight
        End With

        Dim ColonnaIvato As New DataGridViewTextBoxColumn
        With ColonnaIvato
            .HeaderText = "Ivato"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight
        End With

        ' Warehouse combo. Items read "code - description", so VMagazzini(1,1)="01" with
        ' VMagazzini(1,2)="Centrale" gives "01 - Centrale", the format CambiaMagazziniInRighe
        ' writes into cells. Empty slots are skipped but all 20 are scanned, unlike
        ' CaricaMagazzini, which stops at the first empty code.
        Dim ColonnaMagazzino As New DataGridViewComboBoxColumn
        With ColonnaMagazzino
            .DataPropertyName = "CodiceMagazzino"
            .HeaderText = "Cod. Mag."
            .DropDownWidth = 160
            .MaxDropDownItems = 3
            .FlatStyle = FlatStyle.Flat
            .Items.Add("")
            For Riga As Integer = 1 To 20
                If VMagazzini(Riga, 1) <> "" Then
                    .Items.Add(VMagazzini(Riga, 1) & " - " & VMagazzini(Riga, 2))
                End If
            Next Riga
            .ReadOnly = False
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
        End With

        ' Inserting in ascending order puts each column at its stated index. The constants mark
        ' the positions other code reads or writes.
        RigheAssistenza.Columns.Insert(0, ColonnaCodice)
        RigheAssistenza.Columns.Insert(1, ColonnaDescrizione)
        RigheAssistenza.Columns.Insert(2, ColonnaUm)
        RigheAssistenza.Columns.Insert(3, ColonnaQta)
        RigheAssistenza.Columns.Insert(4, ColonnaQta2)
        RigheAssistenza.Columns.Insert(5, ColonnaSconti)
        RigheAssistenza.Columns.Insert(6, ColonnaSconto1)
        RigheAssistenza.Columns.Insert(7, ColonnaSconto2)
        RigheAssistenza.Columns.Insert(8, ColonnaAliquotaIva)
        RigheAssistenza.Columns.Insert(9, ColonnaTotale)
        RigheAssistenza.Columns.Insert(NumColSeriale, ColonnaSeriale)
        RigheAssistenza.Columns.Insert(NumColSu, ColonnaSu)
        RigheAssistenza.Columns.Insert(NumColGiu, ColonnaGiu)
        RigheAssistenza.Columns.Insert(NumColArticolo, ColonnaCheckBoxArticolo)
        RigheAssistenza.Columns.Insert(NumColScarica, ColonnaCheckBoxScarico)
        RigheAssistenza.Columns.Insert(NumColImponibile, ColonnaImponibile)
        RigheAssistenza.Columns.Insert(16, ColonnaIva)
        RigheAssistenza.Columns.Insert(NumColIvato, ColonnaIvato)
        RigheAssistenza.Columns.Insert(NumColCodiceMagazzino, ColonnaMagazzino)


        ' Covers all 19 columns. Sorting is turned off so clicking a header never reorders rows,
        ' whose order is managed by the arrow buttons. Only column 0 stays user-resizable.
        For Colonna As Integer = 0 To NumColCodiceMagazzino
            RigheAssistenza.Columns(Colonna).SortMode = DataGridViewColumnSortMode.NotSortable
            If Colonna <> 0 Then RigheAssistenza.Columns(Colonna).Resizable = DataGridViewTriState.False
        Next Colonna

        ' Widths and visibility can only be applied once the columns exist.
        DimensionaGrigliaRighe()

        RigheAssistenza.Visible = True
        RigheAssistenza.ClearSelection()

    End Sub
    ''' <summary>
    ''' Applies fixed widths and visibility by column index. It exits when the grid has one column
    ''' or none, because the indexed lookups below would fail on a grid that is not built yet.
    ''' Discount columns 6-7, the Articolo and Scarica flags, and the taxable, VAT and gross amounts
    ''' are hidden. The warehouse column shows only when VisualizzaMagazziniInRighe is checked.
    ''' </summary>
    Public Sub DimensionaGrigliaRighe()
        If RigheAssistenza.ColumnCount <= 1 Then Exit Sub
        RigheAssistenza.Columns(0).Width = 105
        RigheAssistenza.Columns(1).Width = 340
        RigheAssistenza.Columns(2).Width = 52
        RigheAssistenza.Columns(3).Width = 70
        RigheAssistenza.Columns(4).Width = 90
        RigheAssistenza.Columns(5).Width = 80
        RigheAssistenza.Columns(6).Width = 40
        RigheAssistenza.Columns(7).Width = 40
        RigheAssistenza.Columns(6).Visible = False
        RigheAssistenza.Columns(7).Visible = False
        RigheAssistenza.Columns(8).Width = 70
        RigheAssistenza.Columns(9).Width = 100
        ' The total column is computed rather than typed, so it is read-only and styled bold grey.
        RigheAssistenza.Columns(9).ReadOnly = True
        RigheAssistenza.Columns(9).DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        RigheAssistenza.Columns(9).DefaultCellStyle.ForeColor = Color.DimGray
        RigheAssistenza.Columns(NumColSu).Width = 20
        RigheAssistenza.Columns(NumColGiu).Width = 20
        RigheAssistenza.Columns(NumColArticolo).Visible = False
        RigheAssistenza.Columns(NumColScarica).Visible = False
        RigheAssistenza.Columns(NumColImponibile).Visible = False ' non si può visualizzare anche questa colonna
        RigheAssistenza.Columns(NumColImponibile).Width = 80
        RigheAssistenza.Columns(16).Visible = False
        RigheAssistenza.Columns(16).Width = 80
        RigheAssistenza.Columns(NumColIvato).Visible = False
        RigheAssistenza.Columns(NumColIvato).Width = 80
        ' The warehouse column's visibility follows the checkbox each time this method runs.
        If VisualizzaMagazziniInRighe.Checked = True Then
            RigheAssistenza.Columns(NumColCodiceMagazzino).Visible = True
            RigheAssistenza.Columns(NumColCodiceMagazzino).Width = 130
        Else
            RigheAssistenza.Columns(NumColCodiceMagazzino).Visible = False
        End If

        ' A stored width for the description column overrides the default, and zero means no saved
        ' value. For example, 412.6 stored gives 413 after CInt rounding, while 0 keeps 340.
        If LeggiVarDouble("F_SchedaAssistenza_DimColonna1") <> 0 Then
            RigheAssistenza.Columns(1).Width = CInt(LeggiVarDouble("F_SchedaAssistenza_DimColonna1"))
        Else
            RigheAssistenza.Columns(1).Width = 340
        End If

        ' Cell text wraps instead of being cut off at the column edge.
        RigheAssistenza.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        ' Column 0 is made resizable again here because this method can be called without
        ' PulisciGrigliaRighe. A saved width replaces 105 only when it is non-zero.
        RigheAssistenza.Columns(0).Resizable = DataGridViewTriState.True
        If LeggiVarDouble("F_SchedaAssistenza_DimColonna0") <> 0 Then
            RigheAssistenza.Columns(0).Width = CInt(LeggiVarDouble("F_SchedaAssistenza_DimColonna0"))
        End If
    End Sub
#End Region

#Region "Magazzini"

    ''' <summary>
    ''' Refills the warehouse code and description combos as parallel lists, so the same index in
    ''' both means the same warehouse. It then sets both to the current global warehouse. Any error
    ''' anywhere in the method is ignored because of On Error Resume Next.
    ''' </summary>
    Public Sub CaricaMagazzini()
        On Error Resume Next
        CodiceMagazzino.Text = ""
        CodiceMagazzino.Items.Clear()
        Magazzino.Text = ""
        Magazzino.Items.Clear()
        ' With several warehouses the list comes from VMagazzini. Otherwise only the single global
        ' warehouse is offered.
        If g_EsistenzaPiuMagazzini Then
            For IndiceMagazzini As Integer = 1 To 20
                If VMagazzini(IndiceMagazzini, 1) <> "" Then
                    CodiceMagazzino.Items.Add(VMagazzini(IndiceMagazzini, 1))
                    Magazzino.Items.Add(VMagazzini(IndiceMagazzini, 2))
                Else
                    ' Stops at the first empty code, so any warehouse stored after a gap is not
                    ' listed here.
                    Exit For
                End If
            Next
            CodiceMagazzino.Text = g_CodiceMagazzino
            Magazzino.Text = g_DescrizioneMagazzino
        Else
            CodiceMagazzino.Items.Add(g_CodiceMagazzino)
            Magazzino.Items.Add(g_DescrizioneMagazzino)
            CodiceMagazzino.Text = g_CodiceMagazzino
            Magazzino.Text = g_DescrizioneMagazzino
        End If
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Copies the code at the same index from CodiceMagazzino, which relies on both combos being
    ''' filled in the same order. If the article panel is showing, that grid is refreshed and
    ''' searched again. Otherwise the user may be offered a bulk update of row warehouses. Either
    ''' way the sheet becomes modified.
    ''' </summary>
    Private Sub Magazzino_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Magazzino.SelectedIndexChanged
        CodiceMagazzino.Text = CodiceMagazzino.Items(Magazzino.SelectedIndex)
        If GroupBoxArticoli.Visible = True Then
            AggiornaGrigliaArticoli()
            CercaInGriglia()
        Else
            ' When this flag is True, rows keep their warehouse codes and no question is asked.
            If NonChiedereDiModificareIMgazziniDiOgniArticolo = False Then
                CambiaMagazziniInRighe()
            End If
        End If
        Modificato = True
    End Sub
    ''' <summary>
    ''' Reverse synchronisation: picking a code selects the description at the same index.
    ''' </summary>
    Private Sub CodiceMagazzino_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CodiceMagazzino.SelectedIndexChanged
        Magazzino.Text = Magazzino.Items(CodiceMagazzino.SelectedIndex)
    End Sub
    ''' <summary>
    ''' Offers to set every article row to the warehouse now selected. Nothing happens with fewer
    ''' than two rows or if the user answers No. The loop stops at RowCount-2, so the last row is
    ''' never changed. With RowCount = 4, rows 0-2 are checked and row 3 is skipped.
    ''' </summary>
    Public Sub CambiaMagazziniInRighe()
        Dim Messaggio As Boolean
        If RigheAssistenza.RowCount > 1 Then
            ' Messaggio holds True when the user answered No, which cancels the update.
            Messaggio = MsgBox("Modificare i codici dei magazzini degli articoli inseriti nella scheda in base al magazzino selezionato?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No
            If Messaggio = True Then
                Exit Sub
            End If
        Else
            Exit Sub
        End If
        For Riga As Integer = 0 To RigheAssistenza.RowCount - 2
            ' Only rows with a non-empty code that are flagged as articles (Articolo cell = 1) are
            ' changed. Descriptive rows keep their value.
            Messaggio = RigheAssistenza.Rows(Riga).Cells(0).FormattedValue <> "" And RigheAssistenza.Rows(Riga).Cells(NumColArticolo).Value = 1
            If Messaggio = True Then
                ' Writes "code - description", matching the item format of the grid's warehouse
                ' combo column.
                RigheAssistenza.Rows(Riga).Cells(NumColCodiceMagazzino).Value = CodiceMagazzino.Text & " - " & TrovaDescrizioneCodiceMagazzino(CodiceMagazzino.Text)
            End If
        Next Riga
    End Sub

#End Region

    ''' <summary>
    ''' Any cell edit in the row grid marks the sheet as modified, just as the text fields do.
    ''' </summary>
    Private Sub RigheAssistenza_CellValueChanged(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles RigheAssistenza.CellValueChanged
        Modificato = True
    End Sub
End Class
