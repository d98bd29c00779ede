' Builds the day's appointment grid for the repair date and derives from it the start times and
' durations offered for the current intervention, then handles the article text boxes and the
' buttons that edit their lists. DimensionaGrigliaGiorno rebuilds the four columns and calls
' AggiornaIntervalloGriglia to add one row per time slot. AggiornaComboOrario and
' CaricaDurataIntervento only read those rows, so they give useful results only after the grid has
' been filled. A slot counts as available when column 0 is blank, or when column 2 holds this
' record's Indice and Indice is above zero. Each article box has an overlay label that shows while
' the box is empty and unfocused, and every edit sets Modificato. The configure buttons set
' g_RiferimentoCombo and a refresh flag before opening F_DatiCombo modally.
Imports System.Data.OleDb
Imports System.Math
Imports System.Convert

Partial Public Class F_SchedaAssistenza
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each flag is set to True by its matching Configura click handler just before F_DatiCombo is
    ''' shown; nothing in this part resets them.
    ''' </summary>
    Public AggiornaComboDescrizioneArticolo, AggiornaComboMarcaArticolo, AggiornaComboModelloArticolo As Boolean

    Public Sub DimensionaGrigliaGiorno()
        ' questa routine inizializza la griglia giornaliera in base all'intervallo di ogni slot
        If Not IsDate(DataInterventoRiparazione.Value) Then
            Exit Sub
        End If

        ' The data source is detached first because a bound DataGridView does not allow RowCount
        ' or ColumnCount to be set by hand.
        Griglia.DataSource = Nothing
        Griglia.RowCount = 1
        Griglia.CurrentCell = Nothing
        ' Removing every column means the four inserted below are the only ones, so the fixed
        ' indexes 0 to 3 used by the other methods stay valid.
        Griglia.ColumnCount = 0

        ' Column layout: 0 is the appointment index (non-blank means the slot is taken), 1 is the
        ' slot time, 2 is the intervention index that owns the slot, and 3 is the customer name.
        Dim Colonna As New DataGridViewTextBoxColumn
        Dim Colonna1 As New DataGridViewTextBoxColumn
        Dim Colonna2 As New DataGridViewTextBoxColumn
        Dim Colonna3 As New DataGridViewTextBoxColumn

        Colonna.HeaderText = "IndiceAppuntamento"
        Colonna.Width = 100
        Colonna.AutoSizeMode = DataGridViewAutoSizeColumnMode.None

        Colonna1.HeaderText = "Ora"
        Colonna1.ReadOnly = True
        Colonna1.Width = 40
        Colonna1.SortMode = DataGridViewColumnSortMode.NotSortable
        Colonna1.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Colonna1.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        Colonna1.DefaultCellStyle.ForeColor = Color.DarkGray


        Colonna2.HeaderText = "IndiceIntervento"
        Colonna2.Width = 100
        Colonna2.AutoSizeMode = DataGridViewAutoSizeColumnMode.None

        Colonna3.HeaderText = "Anagrafica"
        Colonna3.ReadOnly = True
        Colonna3.Width = 300
        Colonna3.SortMode = DataGridViewColumnSortMode.NotSortable
        Colonna3.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Colonna3.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9, System.Drawing.FontStyle.Bold)
        Colonna3.AutoSizeMode = DataGridViewAutoSizeColumnMode.None

        Griglia.Columns.Insert(0, Colonna)
        Griglia.Columns.Insert(1, Colonna1)
        Griglia.Columns.Insert(2, Colonna2)
        Griglia.Columns.Insert(3, Colonna3)

        ' Rows are added only after the columns exist, because the filling routine writes into
        ' Cells(1) and Cells(3).
        AggiornaIntervalloGriglia()
        Griglia.ColumnHeadersDefaultCellStyle.Font = New System.Drawing.Font("Arial", 9, System.Drawing.FontStyle.Regular)
        Griglia.ColumnHeadersDefaultCellStyle.ForeColor = Color.Black

        Griglia.ClearSelection()

    End Sub

    ''' <summary>
    ''' Adds one row per slot from OraInizio up to and including OraFine. For example, 08:00 to
    ''' 09:00 with Intervallo 30 gives three rows: 08:00, 08:30 and 09:00.
    ''' </summary>
    Public Sub AggiornaIntervalloGriglia()
        Dim IntervalloGriglia As Integer
        Dim DataPocketInizio As Date
        Dim DataPocketFine As Date

        If Not IsDate(OraInizio.Text) Then
            Exit Sub
        End If

        ' The time text is appended to the format pattern after the literal T, so the result is
        ' the repair date followed by that time, and it is then parsed back into a Date.
        DataPocketInizio = Convert.ToDateTime(Format(DateValue(CType(DataInterventoRiparazione.Value, String)), "yyyy-MM-ddT" & OraInizio.Text))
        DataPocketFine = Convert.ToDateTime(Format(DateValue(CType(DataInterventoRiparazione.Value, String)), "yyyy-MM-ddT" & OraFine.Text))

        ' Val returns 0 for blank or non-numeric text, and the zero case falls back to 60 minutes
        ' below.
        IntervalloGriglia = CInt(Val(Intervallo.Text))

        ' Existing rows are cleared before the date check, so an early exit below leaves the grid
        ' empty.
        Griglia.RowCount = 0

        If IntervalloGriglia = 0 Then
            IntervalloGriglia = 60
        End If

        If Not IsDate(DataInterventoRiparazione.Value) Then
            Exit Sub
        End If

        ' If the end time comes before the start time, no rows are added.
        Do While (DataPocketInizio <= DataPocketFine)
            Griglia.Rows.Add()

            Griglia.Rows(Griglia.RowCount - 1).Cells(1).Value = FormatDateTime(DataPocketInizio, DateFormat.ShortTime)
            Griglia.Rows(Griglia.RowCount - 1).Cells(3).Value = ""

            DataPocketInizio = DateAdd(DateInterval.Minute, IntervalloGriglia, DataPocketInizio)
        Loop

        Griglia.ClearSelection()

    End Sub


    ''' <summary>
    ''' Fills the start-time list with a leading blank item and then the time of every available
    ''' slot. With Indice 5, a slot whose column 0 is blank is listed, and so is a slot whose column
    ''' 2 holds 5; a slot owned by index 7 is skipped.
    ''' </summary>
    Public Sub AggiornaComboOrario()
        Dim indirow As Integer
        ' On an empty grid the method returns before clearing, so the previous items remain.
        If Griglia.RowCount = 0 Then Exit Sub
        OraIntervento.Items.Clear()
        OraIntervento.Items.Add("")
        For indirow = 0 To Griglia.RowCount - 1
            ' The Indice > 0 test stops a record with a zero or blank index from matching slots
            ' whose column 2 is blank, since Val of blank is also 0.
            If Griglia.Rows(indirow).Cells(0).FormattedValue = "" Or _
            (Val(Griglia.Rows(indirow).Cells(2).FormattedValue) = Val(Indice.Text) And Val(Indice.Text) > 0) Then OraIntervento.Items.Add(Griglia.Rows(indirow).Cells(1).FormattedValue)
        Next
    End Sub

    ''' <summary>
    ''' Finds the row of the chosen time, counts the consecutive available slots from that row
    ''' onward, and offers durations from two slots up to that count. With Intervallo 30, a choice
    ''' of 09:00, and 09:00, 09:30 and 10:00 available but 10:30 taken, B is 3, so the items are "60
    ''' min." and "90 min.".
    ''' </summary>
    Public Sub CaricaDurataIntervento()
        Dim T, A, B As Integer
        DurataIntervento.Items.Clear()
        DurataIntervento.Items.Add("")
        A = 0
        B = 0
        If OraIntervento.Text = "" Then Exit Sub
        ' If several rows match, the last one wins. If none match, A stays 0 and counting starts
        ' from the first row.
        For T = 0 To Griglia.RowCount - 1
            If Griglia.Rows(T).Cells(1).FormattedValue = OraIntervento.Text Then A = T
        Next

        ' Counting stops at the first unavailable slot, so a later free block is never added to
        ' the duration.
        For T = A To Griglia.RowCount - 1
            If Griglia.Rows(T).Cells(0).FormattedValue = "" Or _
            (Val(Griglia.Rows(T).Cells(2).FormattedValue) = Val(Indice.Text) And Val(Indice.Text) > 0) Then B = B + 1 Else Exit For
        Next
        ' The loop starts at 2, so a single free slot produces only the blank item.
        For T = 2 To B
            ' The step is taken from the Intervallo text as it stands, without the 60-minute
            ' fallback that AggiornaIntervalloGriglia applies.
            DurataIntervento.Items.Add(Val(Intervallo.Text) * T & " min.")
        Next
        ' The list is enabled even when it holds only the blank item.
        DurataIntervento.Enabled = True
    End Sub


    ''' <summary>
    ''' Clearing the start time only disables the duration list, leaving its items and Modificato
    ''' unchanged. Any other choice rebuilds the durations and marks the record as modified.
    ''' </summary>
    Private Sub OraInterventoRiparazione_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OraIntervento.SelectedIndexChanged
        If OraIntervento.Text = "" Then
            DurataIntervento.Enabled = False
        Else
            CaricaDurataIntervento()
            Modificato = True
        End If
    End Sub


    ''' <summary>
    ''' The label sits over the empty box, so clicking it hides the label and passes focus to the
    ''' box underneath.
    ''' </summary>
    Private Sub LabelDescrizioneArticolo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelDescrizioneArticolo.Click
        LabelDescrizioneArticolo.Visible = False
        DescrizioneArticolo.Focus()
    End Sub

    ''' <summary>
    ''' Selecting the existing text means the next keystroke replaces it.
    ''' </summary>
    Private Sub DescrizioneArticolo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DescrizioneArticolo.GotFocus
        LabelDescrizioneArticolo.Visible = False
        If DescrizioneArticolo.Text <> "" Then DescrizioneArticolo.SelectAll()
    End Sub

    ''' <summary>
    ''' Enter moves focus to MarcaArticolo. Marking only Enter as handled keeps a carriage return
    ''' from being added to the text.
    ''' </summary>
    Private Sub DescrizioneArticolo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DescrizioneArticolo.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 13 Then
            MarcaArticolo.Focus()
        End If
        e.Handled = (Convert.ToInt32(e.KeyChar) = 13)
    End Sub

    Private Sub DescrizioneArticolo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DescrizioneArticolo.LostFocus
        If DescrizioneArticolo.Text = "" Then
            LabelDescrizioneArticolo.Visible = True
        Else
            LabelDescrizioneArticolo.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The label returns only when the box is empty and not focused, so text cleared by code while
    ''' the box is unfocused brings the placeholder back.
    ''' </summary>
    Private Sub DescrizioneArticolo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DescrizioneArticolo.TextChanged
        Modificato = True
        If DescrizioneArticolo.Text = "" And Not DescrizioneArticolo.Focused Then
            LabelDescrizioneArticolo.Visible = True
        Else
            LabelDescrizioneArticolo.Visible = False
        End If
    End Sub

    Private Sub LabelMarcaArticolo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelMarcaArticolo.Click
        LabelMarcaArticolo.Visible = False
        MarcaArticolo.Focus()
    End Sub

    Private Sub MarcaArticolo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MarcaArticolo.GotFocus
        LabelMarcaArticolo.Visible = False
        If MarcaArticolo.Text <> "" Then MarcaArticolo.SelectAll()
    End Sub

    ''' <summary>
    ''' Enter moves focus to ModelloArticolo, and the key itself is swallowed.
    ''' </summary>
    Private Sub MarcaArticolo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MarcaArticolo.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 13 Then
            ModelloArticolo.Focus()
        End If
        e.Handled = (Convert.ToInt32(e.KeyChar) = 13)
    End Sub

    Private Sub MarcaArticolo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MarcaArticolo.LostFocus
        If MarcaArticolo.Text = "" Then
            LabelMarcaArticolo.Visible = True
        Else
            LabelMarcaArticolo.Visible = False
        End If
    End Sub

    Private Sub MarcaArticolo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MarcaArticolo.TextChanged
        Modificato = True
        If MarcaArticolo.Text = "" And Not MarcaArticolo.Focused Then
            LabelMarcaArticolo.Visible = True
        Else
            LabelMarcaArticolo.Visible = False
        End If
    End Sub

    Private Sub LabelModelloArticolo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelModelloArticolo.Click
        LabelModelloArticolo.Visible = False
        ModelloArticolo.Focus()
    End Sub

    Private Sub ModelloArticolo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ModelloArticolo.GotFocus
        LabelModelloArticolo.Visible = False
        If ModelloArticolo.Text <> "" Then ModelloArticolo.SelectAll()
    End Sub

    ''' <summary>
    ''' Enter moves focus to SerialeArticolo, and the key itself is swallowed.
    ''' </summary>
    Private Sub ModelloArticolo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ModelloArticolo.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 13 Then
            SerialeArticolo.Focus()
        End If
        e.Handled = (Convert.ToInt32(e.KeyChar) = 13)
    End Sub

    Private Sub ModelloArticolo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ModelloArticolo.LostFocus
        If ModelloArticolo.Text = "" Then
            LabelModelloArticolo.Visible = True
        Else
            LabelModelloArticolo.Visible = False
        End If
    End Sub

    Private Sub ModelloArticolo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ModelloArticolo.TextChanged
        Modificato = True
        If ModelloArticolo.Text = "" And Not ModelloArticolo.Focused Then
            LabelModelloArticolo.Visible = True
        Else
            LabelModelloArticolo.Visible = False
        End If
    End Sub

    Private Sub LabelSerialeArticolo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelSerialeArticolo.Click
        LabelSerialeArticolo.Visible = False
        SerialeArticolo.Focus()
    End Sub

    Private Sub SerialeArticolo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SerialeArticolo.GotFocus
        LabelSerialeArticolo.Visible = False
        If SerialeArticolo.Text <> "" Then SerialeArticolo.SelectAll()
    End Sub

    ''' <summary>
    ''' Enter moves focus to AccessoriArticolo, and the key itself is swallowed.
    ''' </summary>
    Private Sub SerialeArticolo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles SerialeArticolo.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 13 Then
            AccessoriArticolo.Focus()
        End If

        e.Handled = (Convert.ToInt32(e.KeyChar) = 13)
    End Sub


    Private Sub SerialeArticolo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SerialeArticolo.LostFocus
        If SerialeArticolo.Text = "" Then
            LabelSerialeArticolo.Visible = True
        Else
            LabelSerialeArticolo.Visible = False
        End If
    End Sub

    Private Sub SerialeArticolo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SerialeArticolo.TextChanged
        Modificato = True
        If SerialeArticolo.Text = "" And Not SerialeArticolo.Focused Then
            LabelSerialeArticolo.Visible = True
        Else
            LabelSerialeArticolo.Visible = False
        End If
    End Sub

    Private Sub LabelAccessoriArticolo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelAccessoriArticolo.Click
        LabelAccessoriArticolo.Visible = False
        AccessoriArticolo.Focus()
    End Sub

    Private Sub AccessoriArticolo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles AccessoriArticolo.GotFocus
        LabelAccessoriArticolo.Visible = False
        If AccessoriArticolo.Text <> "" Then AccessoriArticolo.SelectAll()
    End Sub

    ''' <summary>
    ''' Enter sets focus back on AccessoriArticolo itself, so focus stays in this field; the key is
    ''' still swallowed.
    ''' </summary>
    Private Sub AccessoriArticolo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles AccessoriArticolo.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 13 Then
            AccessoriArticolo.Focus()
        End If
        e.Handled = (Convert.ToInt32(e.KeyChar) = 13)
    End Sub

    Private Sub AccessoriArticolo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles AccessoriArticolo.LostFocus
        If AccessoriArticolo.Text = "" Then
            LabelAccessoriArticolo.Visible = True
        Else
            LabelAccessoriArticolo.Visible = False
        End If
    End Sub

    Private Sub AccessoriArticolo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AccessoriArticolo.TextChanged
        Modificato = True
        If AccessoriArticolo.Text = "" And Not AccessoriArticolo.Focused Then
            LabelAccessoriArticolo.Visible = True
        Else
            LabelAccessoriArticolo.Visible = False
        End If
    End Sub

    Private Sub LabelNoteArticolo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelNoteArticolo.Click
        LabelNoteArticolo.Visible = False
        NoteArticolo.Focus()
    End Sub

    Private Sub NoteArticolo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NoteArticolo.GotFocus
        LabelNoteArticolo.Visible = False
        If NoteArticolo.Text <> "" Then NoteArticolo.SelectAll()
    End Sub

    ''' <summary>
    ''' Enter is not intercepted here, so this box receives every key normally.
    ''' </summary>
    Private Sub NoteArticolo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NoteArticolo.KeyPress

    End Sub

    Private Sub NoteArticolo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NoteArticolo.LostFocus
        If NoteArticolo.Text = "" Then
            LabelNoteArticolo.Visible = True
        Else
            LabelNoteArticolo.Visible = False
        End If
    End Sub

    Private Sub NoteArticolo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NoteArticolo.TextChanged
        Modificato = True
        If NoteArticolo.Text = "" And Not NoteArticolo.Focused Then
            LabelNoteArticolo.Visible = True
        Else
            LabelNoteArticolo.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Disposing the default F_DatiCombo instance makes the next reference create a fresh form.
    ''' Resume Next ignores any error from that disposal, and GoTo 0 restores normal error handling
    ''' before the form is set up.
    ''' </summary>
    Private Sub ConfiguraDescrizioneArticolo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ConfiguraDescrizioneArticolo.Click

        On Error Resume Next

        F_DatiCombo.Dispose()

        On Error GoTo 0

        F_DatiCombo.LabelTitolo.Text = "Descrizione Articolo"

        ' g_RiferimentoCombo tells the dialog which list it is editing. It is reset to empty once
        ' the modal dialog has closed.
        g_RiferimentoCombo = "F_SchedaAssistenza_DescrizioneArticolo"
        AggiornaComboDescrizioneArticolo = True

        F_DatiCombo.ShowDialog()
        ActivatedDopoShowDialog(Me)

        g_RiferimentoCombo = ""

    End Sub

    ''' <summary>
    ''' Same sequence as the description button, but with the title, key and refresh flag for the
    ''' brand list.
    ''' </summary>
    Private Sub ConfiguraMarcaArticolo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ConfiguraMarcaArticolo.Click

        On Error Resume Next

        F_DatiCombo.Dispose()

        On Error GoTo 0

        F_DatiCombo.LabelTitolo.Text = "Marca Articolo"

        g_RiferimentoCombo = "F_SchedaAssistenza_MarcaArticolo"
        AggiornaComboMarcaArticolo = True

        F_DatiCombo.ShowDialog()
        ActivatedDopoShowDialog(Me)

        g_RiferimentoCombo = ""

    End Sub

    ''' <summary>
    ''' Same sequence again, this time with the title, key and refresh flag for the model list.
    ''' </summary>
    Private Sub ConfiguraModelloArticolo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ConfiguraModelloArticolo.Click

        On Error Resume Next

        F_DatiCombo.Dispose()

        On Error GoTo 0

        F_DatiCombo.LabelTitolo.Text = "Modello Articolo"

        g_RiferimentoCombo = "F_SchedaAssistenza_ModelloArticolo"
        AggiornaComboModelloArticolo = True

        F_DatiCombo.ShowDialog()
        ActivatedDopoShowDialog(Me)

        g_RiferimentoCombo = ""

    End Sub

End Class
