' Edits a monthly attendance diary: a grid where each employee has a block of rows, one per
' typology, with hours per day of the month. The data is stored in TabellaDiarioPresenze, and a
' second grid shows yearly totals per employee and typology. Choosing a year or month runs three
' steps in order. DimensionaGriglia rebuilds the columns. AggiornaPulsanti checks whether the
' month exists and loads it through CaricaMese. AggiornaGrigliaRiepilogo rebuilds the summary.
' Saving deletes the month's rows and reinserts every grid row in batched INSERTs. The Modificato
' flag, set by cell edits and cleared by every load or save, drives the save prompts, and the
' global g_Comando is reused as scratch SQL text.
Imports MySql.Data.MySqlClient
Public Class F_DiarioPresenze

    ''' <summary>
    ''' Becomes True in Griglia_CellEndEdit when a cell's value differs from the one captured on
    ''' entry; every load, save, creation and deletion resets it to False.
    ''' </summary>
    Private Modificato As Boolean
    Private NoMSGConfermaOperazione As Boolean
    Private RegistrazioneCompletata As Boolean
    ''' <summary>
    ''' While True, DimensionaGriglia, CaricaMese, AggiornaGrigliaRiepilogo and both combo
    ''' SelectedIndexChanged handlers return at once; Load raises it while it fills the year and
    ''' month combos.
    ''' </summary>
    Private NonEseguireDimensionaGriglia As Boolean
    ''' <summary>
    ''' When True, CreaSalvaMese_Click skips its closing confirmation dialog; it is raised when a
    ''' new month finds no employees and around the silent save done when adding an employee.
    ''' </summary>
    Private NonMostrareConfermaRegistrazione As Boolean
    ''' <summary>
    ''' Counted by CaricaMese as the loaded rows with a non-empty employee code, which are the first
    ''' row of each employee block; AggiornaTipologieMeseToolStripMenuItem_Click adds it to its loop
    ''' bound to cover the rows it inserts.
    ''' </summary>
    Private NumeroDipendentiPresentiInMese As Integer
    ''' <summary>
    ''' Formatted value of the current cell when editing starts, compared in Griglia_CellEndEdit to
    ''' decide whether the month is modified.
    ''' </summary>
    Private ValoreIngressoCella As String
    ''' <summary>
    ''' Set when the user, clicking a combo with unsaved changes, agrees to lose them, so later
    ''' clicks do not ask again; the matching SelectedIndexChanged handler clears it.
    ''' </summary>
    Private FareSelectionChangeAnno As Boolean
    Private FareSelectionChangeMese As Boolean
    ''' <summary>
    ''' Set by VerificaModificato when the user declines saving, so FormClosing closes without
    ''' calling the save.
    ''' </summary>
    Private NonSalvareModificheInChiusura As Boolean

    ''' <summary>
    ''' Becomes True after the first user-initiated close pass, so a later UserClosing event skips
    ''' the unsaved-changes check.
    ''' </summary>
    Dim CliccatoSuX As Boolean

    ''' <summary>
    ''' Asks whether to save and returns True when the caller may go on. It does so either after a
    ''' save that left RegistrazioneCompletata True, or when the user chose not to save. Any other
    ''' answer leaves the default False, so callers abort their action.
    ''' </summary>
    Public Function VerificaModificato() As Boolean

        NonSalvareModificheInChiusura = False

        Select Case MsgBox("Salvare le modifiche apportate?", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question Or MsgBoxStyle.AbortRetryIgnore)
            Case MsgBoxResult.Yes
                NoMSGConfermaOperazione = True
                ' The click handler is called directly with dummy arguments; it does not read
                ' sender or e.
                CreaSalvaMese_Click("", AcceptButton)
                NoMSGConfermaOperazione = False
                If RegistrazioneCompletata Then
                    VerificaModificato = True
                Else
                    VerificaModificato = False
                End If
            Case MsgBoxResult.No
                VerificaModificato = True
                NonSalvareModificheInChiusura = True
            ' Cancel assigns nothing, so the function returns False and the pending action is
            ' abandoned.
            Case MsgBoxResult.Cancel
        End Select

    End Function

    ''' <summary>
    ''' A user close with unsaved changes asks first: a False answer from VerificaModificato cancels
    ''' the close, otherwise the month is saved unless the user refused. The window size is stored
    ''' on every close, whatever the reason.
    ''' </summary>
    Private Sub F_DiarioPresenze_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If e.CloseReason = CloseReason.UserClosing And CliccatoSuX = False Then
            If Modificato Then
                If VerificaModificato() = False Then
                    e.Cancel = True
                    Exit Sub
                ElseIf NonSalvareModificheInChiusura = False Then
                    ' Reached only when VerificaModificato allowed the close and the user did not
                    ' choose to discard the changes.
                    CreaSalvaMese_Click("", AcceptButton)
                End If
            End If
            CliccatoSuX = True
        End If

        SalvaDimensioniForm()

    End Sub

    ''' <summary>
    ''' Remembers width and height in an ini file in the shared folder while the window is not
    ''' maximized; when it is maximized, the ini file is removed so no size is kept.
    ''' </summary>
    Public Sub SalvaDimensioniForm()

        If WindowState <> FormWindowState.Maximized Then
            ScriviSuIni(g_CartellaCondivisa & "\ResizeFormDiarioPresenze.ini", "ResizeFormDiarioPresenze", "FormDiarioPresenzeWidth", Me.Width)
            ScriviSuIni(g_CartellaCondivisa & "\ResizeFormDiarioPresenze.ini", "ResizeFormDiarioPresenze", "FormDiarioPresenzeHeight", Me.Height)
        Else
            If Dir(g_CartellaCondivisa & "\ResizeFormDiarioPresenze.ini") <> "" Then
                System.IO.File.Delete(g_CartellaCondivisa & "\ResizeFormDiarioPresenze.ini")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Styles both grids, fills the year combo, selects the current month and year, then runs the
    ''' same rebuild sequence used when the selection changes.
    ''' </summary>
    Private Sub F_DiarioPresenze_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If g_IconaFormImposta Then
            Me.Icon = g_IconaForm
        End If

        Me.Text = "BelneNix    -    Diario Presenze"

        Dim TOOLTIP As New ToolTip
        TOOLTIP.SetToolTip(MeseCorrente, "Imposta mese corrente")

        Me.Griglia.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        Me.Griglia.DefaultCellStyle.ForeColor = Color.Black
        Me.Griglia.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        Me.Griglia.ColumnHeadersDefaultCellStyle.ForeColor = Color.Black

        Me.GrigliaRiepilogo.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        Me.GrigliaRiepilogo.DefaultCellStyle.ForeColor = Color.Black
        Me.GrigliaRiepilogo.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        Me.GrigliaRiepilogo.ColumnHeadersDefaultCellStyle.ForeColor = Color.Black

        ' Setting the combo texts below would otherwise fire SelectedIndexChanged and rebuild the
        ' grids half-initialized; the rebuild is instead run once after the flag is lowered.
        NonEseguireDimensionaGriglia = True

        Dim Contatore As Integer

        ' Contatore from -1 to 5 adds seven years, from next year (Y+1) down to five years back
        ' (Y-5).
        For Contatore = -1 To 5
            Me.Anno.Items.Add(Year(Now) - Contatore)
        Next
        Anno.Text = Year(Now)
        Mese.Text = ConvertiMeseInStringa(Now.Month)

        NonEseguireDimensionaGriglia = False

        DimensionaGriglia()
        AggiornaPulsanti()
        AggiornaGrigliaRiepilogo()
        ' Loading fills cells, so the modified flag is reset afterwards.
        Modificato = False
        Griglia.ClearSelection()

    End Sub

    ''' <summary>
    ''' Returns True when at least one diary row exists for the selected month; the year and month
    ''' are read from the Anno and Mese combos, with the year put into the SQL through Val and the
    ''' month bound as a parameter. Only HasRows is checked before the reader is closed.
    ''' </summary>
    Function EsistenzaMese(ByVal MeseTMP As String, ByVal AnnoTMP As String) As Boolean
        Dim sdrTMP As MySqlDataReader
        Dim ComandoTMP As MySqlCommand
        ComandoTMP = New MySqlCommand
        EsistenzaMese = False
        g_Comando = "Select Indice from TabellaDiarioPresenze where Anno = " & Val(Anno.Text) & " and Mese = @Mese "
        ComandoTMP.CommandText = g_Comando
        ComandoTMP.Parameters.AddWithValue("@Mese", Mese.Text)
        ComandoTMP.Connection = ConnessioneDB
        sdrTMP = ComandoTMP.ExecuteReader
        If sdrTMP.HasRows Then EsistenzaMese = True
        sdrTMP.Close()
    End Function

    ''' <summary>
    ''' Recreates the grid columns for the selected month. Column 0 is the hidden employee index, 1
    ''' the code, 2 the name and 3 the typology. Then come one column per day and a final total
    ''' column. For a 29-day February, the day columns run 4 to 32 and the total is column 33.
    ''' CaricaMese, CreaSalvaMese_Click and the export all rely on this layout.
    ''' </summary>
    Sub DimensionaGriglia()

        If NonEseguireDimensionaGriglia Then Exit Sub
        Me.Griglia.Visible = False
        Me.Griglia.AllowUserToAddRows = False
        Me.Griglia.AllowUserToDeleteRows = False

        Me.Griglia.DataSource = Nothing
        Me.Griglia.RowCount = 1
        ' Under Mono removing columns below a current cell fails: the cell is released first.
        Me.Griglia.CurrentCell = Nothing
        Me.Griglia.ColumnCount = 0

        Me.Griglia.Refresh()
        Dim ColonnaIndice As DataGridViewTextBoxColumn
        ColonnaIndice = New DataGridViewTextBoxColumn
        ColonnaIndice.HeaderText = "Indice"
        ColonnaIndice.ReadOnly = True
        ColonnaIndice.Width = 50
        ColonnaIndice.SortMode = DataGridViewColumnSortMode.NotSortable
        ColonnaIndice.DefaultCellStyle.BackColor = Color.WhiteSmoke
        ColonnaIndice.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        Dim ColonnaCodice As DataGridViewTextBoxColumn
        ColonnaCodice = New DataGridViewTextBoxColumn
        ColonnaCodice.HeaderText = "Cod."
        ColonnaCodice.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        ColonnaCodice.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ColonnaCodice.Width = 70
        ColonnaCodice.ReadOnly = True
        ColonnaCodice.SortMode = DataGridViewColumnSortMode.NotSortable
        ColonnaCodice.DefaultCellStyle.BackColor = Color.WhiteSmoke
        ColonnaCodice.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        ColonnaCodice.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        Dim ColonnaRagione As DataGridViewTextBoxColumn
        ColonnaRagione = New DataGridViewTextBoxColumn
        ColonnaRagione.HeaderText = "Dipendente"
        ColonnaRagione.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        ColonnaRagione.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ColonnaRagione.Width = 170
        ColonnaRagione.ReadOnly = True
        ColonnaRagione.SortMode = DataGridViewColumnSortMode.NotSortable
        ColonnaRagione.DefaultCellStyle.BackColor = Color.WhiteSmoke
        ColonnaRagione.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        ColonnaRagione.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        Dim ColonnaTipo As DataGridViewTextBoxColumn
        ColonnaTipo = New DataGridViewTextBoxColumn
        ColonnaTipo.HeaderText = "Tipologia"
        ColonnaTipo.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        ColonnaTipo.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ColonnaTipo.Width = 90
        ColonnaTipo.ReadOnly = True
        ColonnaTipo.SortMode = DataGridViewColumnSortMode.NotSortable
        ColonnaTipo.DefaultCellStyle.BackColor = Color.WhiteSmoke
        ColonnaTipo.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        ColonnaTipo.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)

        Me.Griglia.Columns.Insert(0, ColonnaIndice)
        Me.Griglia.Columns.Insert(1, ColonnaCodice)
        Me.Griglia.Columns.Insert(2, ColonnaRagione)
        Me.Griglia.Columns.Insert(3, ColonnaTipo)

        Dim Contatore As Integer

        Dim Colonna As DataGridViewTextBoxColumn
        ' The upper bound uses GiorniMese plus the four fixed columns; the save code expects this
        ' day count to be between 28 and 31.
        For Contatore = 4 To GiorniMese(ConvertiMeseInNumero(Mese.Text), Val(Anno.Text)) + 3
            Colonna = New DataGridViewTextBoxColumn
            ' Header is the day number, so column 4 shows 1.
            Colonna.HeaderText = Contatore - 3
            Colonna.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Colonna.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
            Colonna.SortMode = DataGridViewColumnSortMode.NotSortable
            ' Five characters leave room for values such as 12,50.
            Colonna.MaxInputLength = 5
            Me.Griglia.Columns.Insert(Contatore, Colonna)

            ' Saturday and Sunday columns take their background from the ColoreSabato and
            ' ColoreDomenica controls, so changing those controls' colours recolours the weekends.
            If DateValue(CStr(Contatore - 3) & "/" & CStr(ConvertiMeseInNumero(Mese.Text)) & "/" & CStr(Val(Anno.Text))).DayOfWeek = DayOfWeek.Saturday Then
                Colonna.DefaultCellStyle.BackColor = ColoreSabato.BackColor
            End If
            If DateValue(CStr(Contatore - 3) & "/" & CStr(ConvertiMeseInNumero(Mese.Text)) & "/" & CStr(Val(Anno.Text))).DayOfWeek = DayOfWeek.Sunday Then
                Colonna.DefaultCellStyle.BackColor = ColoreDomenica.BackColor
            End If
        Next
        Dim ColonnaTotale As DataGridViewTextBoxColumn
        ColonnaTotale = New DataGridViewTextBoxColumn
        ColonnaTotale.HeaderText = "Tot."
        ColonnaTotale.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColonnaTotale.Width = 50
        ColonnaTotale.ReadOnly = True
        ColonnaTotale.SortMode = DataGridViewColumnSortMode.NotSortable
        ColonnaTotale.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        ColonnaTotale.DefaultCellStyle.BackColor = Color.WhiteSmoke
        ColonnaTotale.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        Me.Griglia.Columns.Insert(Griglia.ColumnCount, ColonnaTotale)

        ' The index column stays hidden but is kept, because saving writes it as IndiceDipendente
        ' and deleting an employee finds rows by it.
        Me.Griglia.Columns(0).Visible = False
        Me.Griglia.Visible = True
        Me.Griglia.ClearSelection()

    End Sub
    ''' <summary>
    ''' Fills an empty grid for a new month. Each employee flagged Dipendente = 1, sorted by name,
    ''' gets an Ordinario row holding code and name, plus one row per other typology in
    ''' TabellaTipologieDiarioPresenze. Those rows hold only the index and the typology. With three
    ''' typologies including Ordinario, each employee gets three rows.
    ''' </summary>
    Sub InserisciDipendenti()

        Me.Griglia.Visible = False
        ' With AllowUserToAddRows on, the grid keeps a trailing new-row placeholder, so each
        ' Rows.Add lands just above it at RowCount - 2, which is why every write below targets
        ' that index.
        Me.Griglia.AllowUserToAddRows = True
        Me.Griglia.AllowUserToDeleteRows = True

        Dim DRAnagrafiche() As DataRow, RecordAnagrafica As DataRow
        DRAnagrafiche = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Dipendente = 1", "RagioneSociale")
        If DRAnagrafiche.Count > 0 Then
            For Each RecordAnagrafica In DRAnagrafiche
                Me.Griglia.Rows.Add()
                Me.Griglia.Rows(Me.Griglia.RowCount - 2).Cells(0).Value = RecordAnagrafica("Indice")
                Me.Griglia.Rows(Me.Griglia.RowCount - 2).Cells(1).Value = RecordAnagrafica("Codice")
                Me.Griglia.Rows(Me.Griglia.RowCount - 2).Cells(2).Value = RecordAnagrafica("RagioneSociale")
                Me.Griglia.Rows(Me.Griglia.RowCount - 2).Cells(3).Value = "Ordinario"
                For Contatore As Integer = 0 To DataSetGenericoDiAppoggio.Tables("TabellaTipologieDiarioPresenze").Rows.Count - 1
                    If DataSetGenericoDiAppoggio.Tables("TabellaTipologieDiarioPresenze").Rows(Contatore).Item("Tipologia") <> "Ordinario" Then
                        Me.Griglia.Rows.Add(1)
                        Me.Griglia.Rows(Me.Griglia.RowCount - 2).Cells(0).Value = RecordAnagrafica("Indice")
                        Me.Griglia.Rows(Me.Griglia.RowCount - 2).Cells(3).Value = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDiarioPresenze").Rows(Contatore).Item("Tipologia")
                    End If
                Next
            Next
            NonMostrareConfermaRegistrazione = False

        Else
            MsgBox("Attenzione, non sono presenti dipendenti tra le anagrafiche!", MsgBoxStyle.Critical)
            ' With no employees nothing is inserted, so the save that follows skips its
            ' confirmation dialog.
            NonMostrareConfermaRegistrazione = True
        End If
        Modificato = False
        Me.Griglia.AllowUserToAddRows = False
        Me.Griglia.AllowUserToDeleteRows = False

        Me.Griglia.Visible = True

    End Sub

    ''' <summary>
    ''' Receives keys only while KeyPreview is on, which the grid turns on when a cell is entered
    ''' and off after an edit. Escape moves focus to the save button and clears the selection, and a
    ''' typed dot becomes a comma.
    ''' </summary>
    Private Sub F_DiarioPresenze_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress

        Dim KeyAscii As Short = Convert.ToInt16(Asc(e.KeyChar))
        If KeyAscii = Keys.Escape Then
            CreaSalvaMese.Focus()
            Griglia.ClearSelection()
        End If
        If CStr(e.KeyChar) = "." Then
            e.KeyChar = CChar(",")
        End If

    End Sub
    ''' <summary>
    ''' The entry value is captured only while the month is still unmodified; once Modificato is
    ''' True no further comparison is needed.
    ''' </summary>
    Private Sub Griglia_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Griglia.CellEnter

        KeyPreview = True
        If Modificato = False Then
            ValoreIngressoCella = Me.Griglia.Rows(Me.Griglia.CurrentRow.Index).Cells(e.ColumnIndex).FormattedValue
        End If

    End Sub

    ''' <summary>
    ''' Checks the edited cell. A value at or below 0 or above 24 clears it, so "25" becomes empty,
    ''' and any other value is rounded to two decimals, so "7,456" becomes 7.46. The row total is
    ''' then recomputed over all day columns, and the month is marked modified if the cell differs
    ''' from its entry value.
    ''' </summary>
    Private Sub Griglia_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Griglia.CellEndEdit

        Dim Totale As Double
        Dim GiornoCorrente As Double

        Dim ContenutoCella As String = Me.Griglia.Rows(Me.Griglia.CurrentRow.Index).Cells(e.ColumnIndex).FormattedValue
        If ConvertiInNumero(ContenutoCella) <= 0 Or ConvertiInNumero(ContenutoCella) > 24 Then
            Me.Griglia.Rows(Me.Griglia.CurrentRow.Index).Cells(e.ColumnIndex).Value = ""
        Else
            Me.Griglia.Rows(Me.Griglia.CurrentRow.Index).Cells(e.ColumnIndex).Value = Math.Round(ConvertiInNumero(ContenutoCella), 2)
        End If

        ' The day columns run from 4 to ColumnCount - 2, stopping before the total column; empty
        ' cells add 0.
        For Contatore As Integer = 4 To Griglia.ColumnCount - 2
            GiornoCorrente = ConvertiInNumeroPerDB(Me.Griglia.Rows(Me.Griglia.CurrentRow.Index).Cells(Contatore).FormattedValue)
            If GiornoCorrente > 0 Then
                g_Comando = g_Comando & Str(GiornoCorrente) & ", "
            Else
                g_Comando = g_Comando & "Null, "
            End If
            Totale = Totale + GiornoCorrente
        Next
        ' A zero total is shown as an empty cell, matching how CaricaMese leaves zero totals
        ' blank.
        If Totale > 0 Then
            Me.Griglia.Rows(Me.Griglia.CurrentRow.Index).Cells(Griglia.ColumnCount - 1).Value = Totale
        Else
            Me.Griglia.Rows(Me.Griglia.CurrentRow.Index).Cells(Griglia.ColumnCount - 1).Value = ""
        End If

        KeyPreview = False

        If Modificato = False Then
            If ValoreIngressoCella <> Me.Griglia.Rows(Me.Griglia.CurrentRow.Index).Cells(e.ColumnIndex).FormattedValue Then
                Modificato = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Switches the save button between create and save mode and enables deletion and the employee
    ''' menu only when the month exists. Only an existing month is loaded, and since CaricaMese
    ''' appends rows, DimensionaGriglia must have run just before.
    ''' </summary>
    Sub AggiornaPulsanti()
        If EsistenzaMese(Mese.Text, Anno.Text) = False Then
            Me.CreaSalvaMese.Text = "Crea mese ..."
            Me.CancellaMese.Enabled = False
            Me.DipendentiMenu.Enabled = False
        Else
            Me.CreaSalvaMese.Text = "Salva mese ..."
            Me.CancellaMese.Enabled = True
            Me.DipendentiMenu.Enabled = True
            CaricaMese()
        End If
    End Sub

    ''' <summary>
    ''' Asks only while there are unsaved changes and no earlier confirmation; Yes records the
    ''' confirmation in FareSelectionChangeAnno.
    ''' </summary>
    Private Sub Anno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Anno.Click
        If Modificato = True And FareSelectionChangeAnno = False Then
            If MsgBox("Attenzione, il mese è stato modificato, continuando le modifiche apportate andranno perse, continuare?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
                FareSelectionChangeAnno = False
            Else
                FareSelectionChangeAnno = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same rebuild order as Load: columns first, then month data, then the yearly summary.
    ''' </summary>
    Private Sub Anno_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Anno.SelectedIndexChanged
        If NonEseguireDimensionaGriglia Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        DimensionaGriglia()
        AggiornaPulsanti()
        AggiornaGrigliaRiepilogo()
        FareSelectionChangeAnno = False
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Mese_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mese.Click
        If Modificato = True And FareSelectionChangeMese = False Then
            If MsgBox("Attenzione, il mese è stato modificato, continuando le modifiche apportate andranno perse, continuare?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
                FareSelectionChangeMese = False
            Else
                FareSelectionChangeMese = True
            End If
        End If
    End Sub
    Private Sub Mese_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Mese.SelectedIndexChanged
        If NonEseguireDimensionaGriglia Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        DimensionaGriglia()
        AggiornaPulsanti()
        AggiornaGrigliaRiepilogo()
        FareSelectionChangeMese = False
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Jumps to the current month and year once VerificaModificato allows leaving unsaved changes,
    ''' then rebuilds columns, data and summary.
    ''' </summary>
    Private Sub MeseCorrente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MeseCorrente.Click

        If Modificato Then
            If Not VerificaModificato() Then
                Exit Sub
            End If
        End If
        Mese.Text = ConvertiMeseInStringa(Now.Month)
        Anno.Text = Now.Year
        Me.Cursor = Cursors.WaitCursor

        DimensionaGriglia()
        AggiornaPulsanti()
        AggiornaGrigliaRiepilogo()

        Me.Cursor = Cursors.Default


    End Sub
    ''' <summary>
    ''' Saves the whole month by replacing it. A grid without rows is filled from the employee
    ''' registry as a new month; otherwise all stored rows for the month are deleted first. Every
    ''' grid row is then written as an INSERT. The statements are joined with semicolons and run in
    ''' batches through one command whose parameter names carry the row number.
    ''' </summary>
    Private Sub CreaSalvaMese_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreaSalvaMese.Click
        Dim Riga As Integer
        Dim RigaSingoli As Integer
        Dim Colonna As Integer
        Dim Totale As Double
        Dim VALORE As Double
        Dim VALORESTRINGA As String

        Dim ComandoTMP As MySqlCommand
        ComandoTMP = New MySqlCommand

        ' The read-only licence type cannot save.
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim SQLTMP As String

        SQLTMP = ""
        Riga = 0
        RigaSingoli = 0
        VALORESTRINGA = ""

        ' DimensionaGriglia leaves no rows and CaricaMese adds none for a missing month, so an
        ' empty grid means the month is being created.
        If Me.Griglia.RowCount = 0 Then
            InserisciDipendenti()
        Else
            g_Comando = "DELETE from TabellaDiarioPresenze where Anno = " & Val(Anno.Text) & " and Mese = @Mese "
            ComandoTMP.CommandText = g_Comando
            ComandoTMP.Parameters.AddWithValue("@Mese", Mese.Text)
            ComandoTMP.Connection = ConnessioneDB
            ComandoTMP.ExecuteNonQuery()
            ComandoTMP.Parameters.Clear()
            ComandoTMP.Dispose()
        End If

        ' The progress bar maximum also serves as the total row count in the batch test below.
        ProgressBarMenu.Maximum = Griglia.RowCount
        ProgressBarMenu.Value = 0

        For Rigaxxx = 0 To Griglia.RowCount - 1
            Totale = 0
            ' Typology rows have an empty name, so they keep the name from the last Ordinario row
            ' above. That name is stored as RagioneSocialePerOrdinamento, which keeps an
            ' employee's rows together when CaricaMese sorts.
            If ConvertiInStringa(Griglia.Rows(Rigaxxx).Cells(2).FormattedValue) <> "" Then VALORESTRINGA = Convert.ToString(Griglia.Rows(Rigaxxx).Cells(2).FormattedValue)
            g_Comando = "INSERT INTO TabellaDiarioPresenze (Anno, Mese, IndiceDipendente, CodiceDipendente, Tipologia, G01, G02, G03, G04, G05, G06, G07, G08, G09, G10, G11, G12, G13, G14, G15, G16, G17, G18, G19, G20, G21, G22, G23, G24, G25, G26, G27"
            ' Days minus 28 chooses the trailing day columns: a 30-day month gives case 2 and the
            ' list G28, G29, G30, matching the 30 values the column loop appends.
            Select Case GiorniMese(ConvertiMeseInNumero(Mese.Text), Val(Anno.Text)) - 28
                Case 0
                    g_Comando = g_Comando & ", G28, Totale, RagioneSocialePerOrdinamento) "
                Case 1
                    g_Comando = g_Comando & ", G28, G29, Totale, RagioneSocialePerOrdinamento) "
                Case 2
                    g_Comando = g_Comando & ", G28, G29, G30, Totale, RagioneSocialePerOrdinamento) "
                Case 3
                    g_Comando = g_Comando & ", G28, G29, G30, G31, Totale, RagioneSocialePerOrdinamento) "
            End Select

            g_Comando = g_Comando & "VALUES ("                  'Valori
            g_Comando = g_Comando & Val(Anno.Text) & ","
            ' Many INSERTs share one command, so each row gets its own parameter names, such as
            ' @Mese0 and @Mese1, to keep their values apart.
            g_Comando = g_Comando & "@Mese" & CStr(Rigaxxx) & ","
            ComandoTMP.Parameters.AddWithValue("@Mese" & CStr(Rigaxxx), Mese.Text)
            g_Comando = g_Comando & Val(Griglia.Rows(Rigaxxx).Cells(0).FormattedValue) & ","
            g_Comando = g_Comando & "@CodiceDipendente" & CStr(Rigaxxx) & ","
            ComandoTMP.Parameters.AddWithValue("@CodiceDipendente" & CStr(Rigaxxx), Convert.ToString(Griglia.Rows(Rigaxxx).Cells(1).FormattedValue))
            g_Comando = g_Comando & "@Tipologia" & CStr(Rigaxxx) & ","
            ComandoTMP.Parameters.AddWithValue("@Tipologia" & CStr(Rigaxxx), Convert.ToString(Griglia.Rows(Rigaxxx).Cells(3).FormattedValue))
            For Colonna = 4 To Griglia.ColumnCount - 2
                VALORE = ConvertiInNumeroPerDB(Griglia.Rows(Rigaxxx).Cells(Colonna).FormattedValue)
                ' Values above zero are written with Str, which always uses a dot as decimal
                ' separator; empty or zero cells become NULL and add nothing to the total.
                If VALORE > 0 Then
                    g_Comando = g_Comando & Str(VALORE) & ", "
                Else
                    g_Comando = g_Comando & "Null, "
                End If
                Totale = Totale + VALORE
            Next
            g_Comando = g_Comando & Str(Totale) & ","
            g_Comando = g_Comando & "@RagioneSociale" & CStr(Rigaxxx)
            ComandoTMP.Parameters.AddWithValue("@RagioneSociale" & CStr(Rigaxxx), VALORESTRINGA)

            g_Comando = g_Comando & ")"
            SQLTMP = SQLTMP & g_Comando & ";"


            Riga = Riga + 1
            RigaSingoli = RigaSingoli + 1
            ' Runs the batch every 50 rows. The else branch runs the leftover rows once the last
            ' partial batch is complete. With 120 rows, batches run at 50 and 100. The last 20 run
            ' at row 120, where Riga is above 120 - 20 = 100 and RigaSingoli equals 20. With 40
            ' rows, the test is Riga above 0 and RigaSingoli equal to 40.
            If Riga Mod 50 = 0 Then                       'Cambiare questo valore in relazione all'incremento della progress bar
                ComandoTMP.CommandText = SQLTMP
                ComandoTMP.Connection = ConnessioneDB
                ComandoTMP.ExecuteNonQuery()
                ' Clearing the parameters after each batch keeps the collection limited to the
                ' statements of the next batch.
                ComandoTMP.Parameters.Clear()
                ComandoTMP.Dispose()
                SQLTMP = ""
                RigaSingoli = 0
            Else
                If Riga > Val(ProgressBarMenu.Maximum) - (Val(ProgressBarMenu.Maximum) Mod 50) And RigaSingoli = (Val(ProgressBarMenu.Maximum) Mod 50) Then
                    ComandoTMP.CommandText = SQLTMP                 'occhio alla Riga
                    ComandoTMP.Connection = ConnessioneDB
                    ComandoTMP.ExecuteNonQuery()
                    ComandoTMP.Parameters.Clear()
                    ComandoTMP.Dispose()
                    SQLTMP = ""
                    RigaSingoli = 0
                End If
            End If
            ProgressBarMenu.Value = Me.ProgressBarMenu.Value + 1
            ProgressBarMenu.Refresh()
        Next
        If Griglia.RowCount > 0 Then
            If g_DisabilitaLogOperazioni = False Then
                ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Salvataggio/Modifica del mese di " & Me.Mese.Text & " del Diario Presenze")
            End If
        End If
        Griglia.ClearSelection()
        ' After any save the month exists, so the controls move to save mode.
        CreaSalvaMese.Text = "Salva mese ..."
        CancellaMese.Enabled = True
        DipendentiMenu.Enabled = True

        AggiornaGrigliaRiepilogo()

        ' The timer resets the progress bar to zero on its first tick and stops.
        TimerProgressBar.Start()

        Modificato = False

        Me.Cursor = Cursors.Default

        If NonMostrareConfermaRegistrazione = False Then
            F_MsgBox.ShowDialog()
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Appends the stored rows of the selected month to the grid. They are sorted by
    ''' RagioneSocialePerOrdinamento and then by the typology's Ordinamento, so each employee's rows
    ''' stay together in typology order. The grid must already have the month's columns and no rows,
    ''' since rows are only added.
    ''' </summary>
    Public Sub CaricaMese()
        Dim sdrTMP As MySqlDataReader
        Dim ComandoTMP As MySqlCommand
        ComandoTMP = New MySqlCommand
        Dim CICLO As Integer
        Dim Colonna As Integer

        If NonEseguireDimensionaGriglia Then Exit Sub
        Me.Griglia.AllowUserToAddRows = True
        Me.Griglia.AllowUserToDeleteRows = True

        ' The registry join is by code, so only rows with a code, which are the Ordinario rows
        ' written by the save, get a name; typology rows show a blank name.
        g_Comando = "Select * from (TabellaDiarioPresenze LEFT JOIN TabellaAnagrafiche ON TabellaAnagrafiche.Codice = TabellaDiarioPresenze.CodiceDipendente)LEFT JOIN TabellaTipologieDiarioPresenze ON TabellaDiarioPresenze.Tipologia = TabellaTipologieDiarioPresenze.Tipologia where Anno = " & Val(Anno.Text) & " and Mese = @Mese ORDER BY TabellaDiarioPresenze.RagioneSocialePerOrdinamento, TabellaTipologieDiarioPresenze.Ordinamento "
        ComandoTMP.CommandText = g_Comando
        ComandoTMP.Parameters.AddWithValue("@Mese", Mese.Text)
        ComandoTMP.Connection = ConnessioneDB
        sdrTMP = ComandoTMP.ExecuteReader


        NumeroDipendentiPresentiInMese = 0
        Griglia.Visible = False

        If sdrTMP.HasRows = True Then
            While sdrTMP.Read = True
                Me.Griglia.Rows.Add()
                Me.Griglia.Rows(Me.Griglia.RowCount - 2).Cells(0).Value = sdrTMP.Item("IndiceDipendente")
                Me.Griglia.Rows(Me.Griglia.RowCount - 2).Cells(1).Value = sdrTMP.Item("CodiceDipendente")
                If sdrTMP.Item("CodiceDipendente") <> "" Then Me.Griglia.Rows(Me.Griglia.RowCount - 2).Cells(2).Value = sdrTMP.Item("RagioneSociale")
                If sdrTMP.Item("CodiceDipendente") <> "" Then NumeroDipendentiPresentiInMese = NumeroDipendentiPresentiInMese + 1
                Me.Griglia.Rows(Me.Griglia.RowCount - 2).Cells(3).Value = sdrTMP.Item("Tipologia")


                For Colonna = 4 To (Griglia.ColumnCount - 2)
                    ' Column 4 reads G01 and column 12 reads G09, because Format pads the day
                    ' number to two digits; NULL days become empty cells.
                    If Not IsDBNull(sdrTMP.Item("G" & Format(Colonna - 3, "00"))) Then
                        Me.Griglia.Rows(Me.Griglia.RowCount - 2).Cells(Colonna).Value = sdrTMP.Item("G" & Format(Colonna - 3, "00"))
                    Else
                        Me.Griglia.Rows(Me.Griglia.RowCount - 2).Cells(Colonna).Value = ""
                    End If
                Next
                ' A zero total stays blank, the same convention CellEndEdit uses.
                If sdrTMP.Item("Totale") > 0 Then Me.Griglia.Rows(Me.Griglia.RowCount - 2).Cells(Me.Griglia.ColumnCount - 1).Value = (sdrTMP.Item("Totale"))
            End While
        End If
        Me.Griglia.Visible = True
        sdrTMP.Close()
        Modificato = False
        Me.Griglia.AllowUserToAddRows = False
        Me.Griglia.AllowUserToDeleteRows = False
        Griglia.ClearSelection()

    End Sub

    ''' <summary>
    ''' One-shot: clears the progress bar some time after a save or export and stops itself.
    ''' </summary>
    Private Sub TimerProgressBar_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerProgressBar.Tick
        ProgressBarMenu.Value = 0
        TimerProgressBar.Stop()
        TimerProgressBar.Enabled = False
    End Sub

    ''' <summary>
    ''' Deletes every stored row of the selected month after the licence check and a confirmation,
    ''' logs the deletion, then leaves an empty column layout in create mode.
    ''' </summary>
    Private Sub CancellaMese_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancellaMese.Click
        Dim ComandoTMP As MySqlCommand
        ComandoTMP = New MySqlCommand
        If Me.Griglia.RowCount = 0 Then Exit Sub

        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If MsgBox("Attenzione, cancellare il mese di " & Me.Mese.Text & " " & Me.Anno.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        g_Comando = "DELETE from TabellaDiarioPresenze where Anno = " & Val(Anno.Text) & " and Mese = @Mese "
        ComandoTMP.CommandText = g_Comando
        ComandoTMP.Parameters.AddWithValue("@Mese", Mese.Text)
        ComandoTMP.Connection = ConnessioneDB
        ComandoTMP.ExecuteNonQuery()
        ComandoTMP.Dispose()

        If g_DisabilitaLogOperazioni = False Then
            ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Cancellazione del mese di " & Me.Mese.Text & " del Diario Presenze")
        End If

        DimensionaGriglia()
        CreaSalvaMese.Text = "Crea mese ..."
        CancellaMese.Enabled = False
        DipendentiMenu.Enabled = False

        AggiornaGrigliaRiepilogo()

        Modificato = False

        F_MsgBox.ShowDialog()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Adds one employee to an existing month. The code must exist in the registry and must not
    ''' already be in the grid. The employee's block is appended at the bottom, the whole month is
    ''' saved silently, and the grid is emptied and reloaded so the new block sorts into place by
    ''' name.
    ''' </summary>
    Private Sub AggiungiDipendenteAMeseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AggiungiDipendenteAMeseToolStripMenuItem.Click

        Dim CodiceDipendente As String
        Dim CICLO As Integer
        Dim Flag As Boolean

        CodiceDipendente = Trim(InputBox("Codice dipendente:", "Inserire il codice del dipendente da aggiungere al mese visualizzato"))
        If Trim(CodiceDipendente) = "" Then Exit Sub
        If (Not EsistenzaCodice(CodiceDipendente, "Dipendente")) Then
            MsgBox("Codice dipendente non presente in archivio!", MsgBoxStyle.Critical)
            Exit Sub
        End If


        ' Only the first row of each block carries the code, so each employee matches at most
        ' once.
        For CICLO = 0 To Griglia.RowCount - 1
            If Me.Griglia.Rows(CICLO).Cells(1).FormattedValue = CodiceDipendente Then
                MsgBox("Codice dipendente già presente per il mese di " & Me.Mese.Text & " " & Me.Anno.Text & "!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        Next

        Me.Griglia.AllowUserToAddRows = True
        Me.Griglia.AllowUserToDeleteRows = True

        Dim DRAnagrafiche() As DataRow, RecordAnagrafica As DataRow

        DRAnagrafiche = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Dipendente = 1 and Codice = '" & ConvertiInStringa(CodiceDipendente) & "'")
        If DRAnagrafiche.Count > 0 Then
            For Each RecordAnagrafica In DRAnagrafiche
                ' Builds the block the same way InserisciDipendenti does: an Ordinario row with
                ' code and name, then one row per other typology.
                Me.Griglia.Rows.Add()
                Me.Griglia.Rows(Me.Griglia.RowCount - 2).Cells(0).Value = RecordAnagrafica("Indice")
                Me.Griglia.Rows(Me.Griglia.RowCount - 2).Cells(1).Value = RecordAnagrafica("Codice")
                Me.Griglia.Rows(Me.Griglia.RowCount - 2).Cells(2).Value = RecordAnagrafica("RagioneSociale")
                Me.Griglia.Rows(Me.Griglia.RowCount - 2).Cells(3).Value = "Ordinario"
                For Contatore As Integer = 0 To DataSetGenericoDiAppoggio.Tables("TabellaTipologieDiarioPresenze").Rows.Count - 1
                    If DataSetGenericoDiAppoggio.Tables("TabellaTipologieDiarioPresenze").Rows(Contatore).Item("Tipologia") <> "Ordinario" Then
                        Me.Griglia.Rows.Add(1)
                        Me.Griglia.Rows(Me.Griglia.RowCount - 2).Cells(0).Value = RecordAnagrafica("Indice")
                        Me.Griglia.Rows(Me.Griglia.RowCount - 2).Cells(3).Value = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDiarioPresenze").Rows(Contatore).Item("Tipologia")
                    End If
                Next
            Next
        End If
        Me.Griglia.AllowUserToAddRows = False
        Me.Griglia.AllowUserToDeleteRows = False

        NonMostrareConfermaRegistrazione = True
        CreaSalvaMese_Click("", AcceptButton)
        NonMostrareConfermaRegistrazione = False

        ' CaricaMese only appends, so the rows must be cleared before reloading.
        Me.Griglia.RowCount = 0

        If g_DisabilitaLogOperazioni = False Then
            ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Aggiunta dipendente " & "(cod. " & CodiceDipendente & ") nel mese di " & Me.Mese.Text & " del Diario Presenze")
        End If

        CaricaMese()

        F_MsgBox.ShowDialog()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Removes an employee after checking the code appears in the grid and asking for confirmation.
    ''' The delete matches on IndiceDipendente, which every typology row of the block shares, so the
    ''' whole block goes. The month and summary are then rebuilt.
    ''' </summary>
    Private Sub RimuoviDipendenteDaMeseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RimuoviDipendenteDaMeseToolStripMenuItem.Click
        Dim ComandoTMP As MySqlCommand
        ComandoTMP = New MySqlCommand

        Dim CodiceDipendente As String
        Dim CICLO As Integer
        Dim Flag As Boolean

        Flag = False

        CodiceDipendente = Trim(InputBox("Codice dipendente:", "Inserire il codice del dipendente da rimuovere dal mese visualizzato"))
        If Trim(CodiceDipendente) = "" Then Exit Sub

        For CICLO = 0 To Griglia.RowCount - 1
            If Me.Griglia.Rows(CICLO).Cells(1).FormattedValue = CodiceDipendente Then
                Flag = True
                Exit For
            End If
        Next
        If Flag = False Then
            MsgBox("Dipendente non presente nel mese di " & Me.Mese.Text & " " & Me.Anno.Text & "!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If MsgBox("Attenzione, cancellare il dipendente con codice " & CodiceDipendente & " dal mese di " & Me.Mese.Text & " " & Me.Anno.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        g_Comando = "DELETE from TabellaDiarioPresenze where Anno = " & Val(Anno.Text) & " and Mese = @Mese and IndiceDipendente = " & TrovaIndiceDipendenteInGriglia(ConvertiInStringa(CodiceDipendente)) & " "
        ComandoTMP.CommandText = g_Comando
        ComandoTMP.Parameters.AddWithValue("@Mese", Mese.Text)
        ComandoTMP.Connection = ConnessioneDB
        ComandoTMP.ExecuteNonQuery()
        ComandoTMP.Dispose()

        If g_DisabilitaLogOperazioni = False Then
            ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Cancellazione dipendente " & "(cod. " & CodiceDipendente & ") dal mese di " & Me.Mese.Text & " del Diario Presenze")
        End If

        DimensionaGriglia()
        CaricaMese()
        AggiornaGrigliaRiepilogo()
        F_MsgBox.ShowDialog()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Returns the hidden index of the first grid row whose code matches, or 0 when no row does.
    ''' </summary>
    Function TrovaIndiceDipendenteInGriglia(ByVal CodiceDipendente As String) As Long
        Dim CICLO As Integer
        TrovaIndiceDipendenteInGriglia = 0
        For CICLO = 0 To Griglia.RowCount - 1
            If Me.Griglia.Rows(CICLO).Cells(1).FormattedValue = CodiceDipendente Then
                TrovaIndiceDipendenteInGriglia = CLng(Val(Me.Griglia.Rows(CICLO).Cells(0).FormattedValue))
                Exit For
            End If
        Next
    End Function

    ''' <summary>
    ''' Clicking a read-only column (code, name or typology) moves the current cell to the row's
    ''' first day; clicking the total moves it to the last day. Errors in the redirect, such as no
    ''' current row, are ignored.
    ''' </summary>
    Private Sub Griglia_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Griglia.CellMouseUp
        On Error Resume Next
        If e.ColumnIndex = 1 Or e.ColumnIndex = 2 Or e.ColumnIndex = 3 Then Me.Griglia.CurrentCell = Griglia.Item(4, Griglia.CurrentRow.Index)
        If e.ColumnIndex = Griglia.ColumnCount - 1 Then Me.Griglia.CurrentCell = Griglia.Item(Griglia.ColumnCount - 2, Griglia.CurrentRow.Index)
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Keeps arrow keys inside the day columns: Left reaching the typology column returns to day 1,
    ''' and Right reaching the total returns to the last day.
    ''' </summary>
    Private Sub Griglia_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Griglia.KeyUp
        On Error Resume Next
        If e.KeyCode = Keys.Left And Griglia.CurrentCell.ColumnIndex = 3 Then Me.Griglia.CurrentCell = Griglia.Item(4, Griglia.CurrentRow.Index)
        If e.KeyCode = Keys.Right And Griglia.CurrentCell.ColumnIndex = Griglia.ColumnCount - 1 Then Me.Griglia.CurrentCell = Griglia.Item(Griglia.ColumnCount - 2, Griglia.CurrentRow.Index)
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Same redirect as Griglia_KeyUp, applied when the key goes down.
    ''' </summary>
    Private Sub Griglia_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Griglia.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Left And Griglia.CurrentCell.ColumnIndex = 3 Then Me.Griglia.CurrentCell = Griglia.Item(4, Griglia.CurrentRow.Index)
        If e.KeyCode = Keys.Right And Griglia.CurrentCell.ColumnIndex = Griglia.ColumnCount - 1 Then Me.Griglia.CurrentCell = Griglia.Item(Griglia.ColumnCount - 2, Griglia.CurrentRow.Index)
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' The summary is display-only, so any selection is cleared at once.
    ''' </summary>
    Private Sub GrigliaRiepilogo_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GrigliaRiepilogo.MouseUp
        GrigliaRiepilogo.ClearSelection()
    End Sub

    Private Sub GrigliaRiepilogo_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrigliaRiepilogo.SelectionChanged
        GrigliaRiepilogo.ClearSelection()
    End Sub

    ''' <summary>
    ''' Order matters: the auxiliary totals grid is filled first, then the summary columns are
    ''' built, then the rows are filled from that grid.
    ''' </summary>
    Sub AggiornaGrigliaRiepilogo()
        If NonEseguireDimensionaGriglia Then Exit Sub
        AggiornaGrigliaRiepilogoTMP()
        DimensionaGrigliaRiepilogo()
        InserisciDatiInGrigliaRiepilogo()
    End Sub
    ''' <summary>
    ''' Builds the summary columns: hidden index, code, name, then one column per distinct typology
    ''' found in the year's rows, ordered by the typology table's Ordinamento. A row whose typology
    ''' is NULL gets the header "#ERRORE#". The headers must equal the stored typology text, since
    ''' InserisciDatiInGrigliaRiepilogo matches on them.
    ''' </summary>
    Sub DimensionaGrigliaRiepilogo()
        Dim sdrTMP As MySqlDataReader
        Dim ComandoTMP As MySqlCommand
        ComandoTMP = New MySqlCommand

        LabelAnno.Text = "(" & Anno.Text & ")"
        'Indice, CodiceDipendente, RagioneSociale, Tipologia
        Me.GrigliaRiepilogo.Visible = False
        Me.GrigliaRiepilogo.AllowUserToAddRows = False
        Me.GrigliaRiepilogo.AllowUserToDeleteRows = False

        Me.GrigliaRiepilogo.DataSource = Nothing
        Me.GrigliaRiepilogo.RowCount = 1
        Me.GrigliaRiepilogo.CurrentCell = Nothing
        Me.GrigliaRiepilogo.ColumnCount = 0

        Me.GrigliaRiepilogo.Refresh()
        Dim ColonnaIndice As DataGridViewTextBoxColumn
        ColonnaIndice = New DataGridViewTextBoxColumn
        ColonnaIndice.HeaderText = "Indice"
        ColonnaIndice.ReadOnly = True
        ColonnaIndice.Width = 50
        ColonnaIndice.SortMode = DataGridViewColumnSortMode.NotSortable
        ColonnaIndice.DefaultCellStyle.BackColor = Color.WhiteSmoke
        ColonnaIndice.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        Dim ColonnaCodice As DataGridViewTextBoxColumn
        ColonnaCodice = New DataGridViewTextBoxColumn
        ColonnaCodice.HeaderText = "Cod."
        ColonnaCodice.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ColonnaCodice.Width = 70
        ColonnaCodice.ReadOnly = True
        ColonnaCodice.SortMode = DataGridViewColumnSortMode.NotSortable
        ColonnaCodice.DefaultCellStyle.BackColor = Color.WhiteSmoke
        ColonnaCodice.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        ColonnaCodice.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        Dim ColonnaRagione As DataGridViewTextBoxColumn
        ColonnaRagione = New DataGridViewTextBoxColumn
        ColonnaRagione.HeaderText = "Dipendente"
        ColonnaRagione.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ColonnaRagione.Width = 200
        ColonnaRagione.ReadOnly = True
        ColonnaRagione.SortMode = DataGridViewColumnSortMode.NotSortable
        ColonnaRagione.DefaultCellStyle.BackColor = Color.WhiteSmoke
        ColonnaRagione.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        ColonnaRagione.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)

        Me.GrigliaRiepilogo.Columns.Insert(0, ColonnaIndice)
        Me.GrigliaRiepilogo.Columns.Insert(1, ColonnaCodice)
        Me.GrigliaRiepilogo.Columns.Insert(2, ColonnaRagione)
        'Inserimento colonne dinamiche:
        g_Comando = "Select MIN(TabellaTipologieDiarioPresenze.Ordinamento) as Ordinamento, MIN(TabellaDiarioPresenze.Tipologia) as Tipologia from TabellaDiarioPresenze LEFT JOIN TabellaTipologieDiarioPresenze ON TabellaTipologieDiarioPresenze.Tipologia = TabellaDiarioPresenze.Tipologia where Anno = " & Val(Anno.Text) & "  GROUP BY TabellaDiarioPresenze.Tipologia, TabellaTipologieDiarioPresenze.Ordinamento ORDER BY Ordinamento "
        ComandoTMP.CommandText = g_Comando
        ComandoTMP.Connection = ConnessioneDB
        sdrTMP = ComandoTMP.ExecuteReader
        Dim Colonna As DataGridViewTextBoxColumn
        If sdrTMP.HasRows Then
            While sdrTMP.Read = True
                Colonna = New DataGridViewTextBoxColumn
                If Not IsDBNull(sdrTMP.Item("Tipologia")) Then
                    Colonna.HeaderText = CStr(sdrTMP.Item("Tipologia"))
                Else
                    Colonna.HeaderText = "#ERRORE#"
                End If
                Colonna.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                Colonna.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
                Colonna.SortMode = DataGridViewColumnSortMode.NotSortable
                Colonna.ReadOnly = True
                Me.GrigliaRiepilogo.Columns.Insert(Me.GrigliaRiepilogo.ColumnCount, Colonna)
            End While
        End If
        sdrTMP.Close()

        Me.GrigliaRiepilogo.Columns(0).Visible = False
        Me.GrigliaRiepilogo.Visible = True

        Me.GrigliaRiepilogo.ClearSelection()
    End Sub
    ''' <summary>
    ''' Adds one summary row per employee with rows in the year; the empty-code filter keeps only
    ''' the Ordinario head rows. Each typology column is filled by a linear search of
    ''' GrigliaRiepilogoTMP for the same index and typology. The yearly total is written when
    ''' positive, and unmatched cells stay empty.
    ''' </summary>
    Sub InserisciDatiInGrigliaRiepilogo()
        Dim sdrTMP As MySqlDataReader
        Dim ComandoTMP As MySqlCommand
        ComandoTMP = New MySqlCommand

        Me.GrigliaRiepilogo.AllowUserToAddRows = True
        Me.GrigliaRiepilogo.AllowUserToDeleteRows = True

        g_Comando = "Select MIN(RagioneSocialePerOrdinamento) as RagioneSocialePerOrdinamento, MIN(CodiceDipendente) as CodiceDipendente, MIN(IndiceDipendente) as IndiceDipendente, MIN(TabellaAnagrafiche.RagioneSociale) as RagioneSociale from TabellaDiarioPresenze LEFT JOIN TabellaAnagrafiche ON TabellaAnagrafiche.Codice = TabellaDiarioPresenze.CodiceDipendente where Anno = " & Val(Anno.Text) & " and CodiceDipendente <> '' GROUP BY RagioneSocialePerOrdinamento, CodiceDipendente ORDER BY RagioneSocialePerOrdinamento "
        ComandoTMP.CommandText = g_Comando
        ComandoTMP.Connection = ConnessioneDB
        sdrTMP = ComandoTMP.ExecuteReader

        If sdrTMP.HasRows Then
            While sdrTMP.Read = True
                Me.GrigliaRiepilogo.Rows.Add()
                Me.GrigliaRiepilogo.Rows(Me.GrigliaRiepilogo.RowCount - 2).Cells(0).Value = sdrTMP.Item("IndiceDipendente")
                Me.GrigliaRiepilogo.Rows(Me.GrigliaRiepilogo.RowCount - 2).Cells(1).Value = sdrTMP.Item("CodiceDipendente")
                Me.GrigliaRiepilogo.Rows(Me.GrigliaRiepilogo.RowCount - 2).Cells(2).Value = sdrTMP.Item("RagioneSociale")

                For COL As Integer = 3 To Me.GrigliaRiepilogo.ColumnCount - 1
                    For CICLOTMP As Integer = 0 To Me.GrigliaRiepilogoTMP.RowCount - 1
                        If Val(Me.GrigliaRiepilogoTMP.Rows(CICLOTMP).Cells(0).FormattedValue) = Val(sdrTMP.Item("IndiceDipendente")) And Me.GrigliaRiepilogoTMP.Rows(CICLOTMP).Cells(3).FormattedValue = Me.GrigliaRiepilogo.Columns(COL).HeaderText Then
                            If Val(Me.GrigliaRiepilogoTMP.Rows(CICLOTMP).Cells(2).FormattedValue) > 0 Then
                                Me.GrigliaRiepilogo.Rows(Me.GrigliaRiepilogo.RowCount - 2).Cells(COL).Value = Me.GrigliaRiepilogoTMP.Rows(CICLOTMP).Cells(2).FormattedValue
                            Else
                                Me.GrigliaRiepilogo.Rows(Me.GrigliaRiepilogo.RowCount - 2).Cells(COL).Value = ""
                            End If
                            Exit For
                        End If
                    Next
                Next
            End While
        End If
        sdrTMP.Close()

        Me.GrigliaRiepilogo.AllowUserToAddRows = False
        Me.GrigliaRiepilogo.AllowUserToDeleteRows = False

        Me.GrigliaRiepilogo.ClearSelection()
    End Sub
    ''' <summary>
    ''' Fills the auxiliary grid with yearly sums of Totale per IndiceDipendente and Tipologia. Its
    ''' columns are fixed by position: 0 index, 1 sort name, 2 total, 3 typology, the positions
    ''' InserisciDatiInGrigliaRiepilogo reads. A query error is shown in a message box.
    ''' </summary>
    Sub AggiornaGrigliaRiepilogoTMP()
        Me.GrigliaRiepilogoTMP.DataSource = Nothing
        Me.GrigliaRiepilogoTMP.RowCount = 1
        Me.GrigliaRiepilogoTMP.CurrentCell = Nothing
        Me.GrigliaRiepilogoTMP.ColumnCount = 0
        Me.GrigliaRiepilogoTMP.Refresh()
        ' Columns are added by hand, so automatic generation stays off to avoid duplicates when
        ' the data is bound.
        Me.GrigliaRiepilogoTMP.AutoGenerateColumns = False
        Dim SQL As String = "Select MIN(IndiceDipendente) as IndiceDipendente, MIN(RagioneSocialePerOrdinamento) as RagioneSocialePerOrdinamento, SUM(Totale) as totale, MIN(Tipologia) as Tipologia from TabellaDiarioPresenze where Anno = " & Val(Anno.Text) & " GROUP BY IndiceDipendente, Tipologia ORDER BY IndiceDipendente "
        Try
            Dim ds As New DataSet()
            Dim da As MySqlDataAdapter = New MySqlDataAdapter(SQL, ConnessioneDB)
            da.Fill(ds, "TabellaDiarioPresenze")

            Dim dgColonnaIndice As New DataGridViewTextBoxColumn()
            dgColonnaIndice.DataPropertyName = "IndiceDipendente"
            dgColonnaIndice.HeaderText = "IndiceDipendente"
            dgColonnaIndice.Name = "IndiceDipendente"

            Dim dgColonnaRagion As New DataGridViewTextBoxColumn()
            dgColonnaRagion.DataPropertyName = "RagioneSocialePerOrdinamento"
            dgColonnaRagion.HeaderText = "RagioneSociale"
            dgColonnaRagion.Name = "RagioneSocialePerOrdinamento"

            Dim dgColonnaTotale As New DataGridViewTextBoxColumn()
            dgColonnaTotale.DataPropertyName = "Totale"
            dgColonnaTotale.HeaderText = "Totale"
            dgColonnaTotale.Name = "Totale"

            Dim dgColonnaTipologia As New DataGridViewTextBoxColumn()
            dgColonnaTipologia.DataPropertyName = "Tipologia"
            dgColonnaTipologia.HeaderText = "Tipologia"
            dgColonnaTipologia.Name = "Tipologia"

            Me.GrigliaRiepilogoTMP.Columns.Insert(0, dgColonnaIndice)
            Me.GrigliaRiepilogoTMP.Columns.Insert(1, dgColonnaRagion)
            Me.GrigliaRiepilogoTMP.Columns.Insert(2, dgColonnaTotale)
            Me.GrigliaRiepilogoTMP.Columns.Insert(3, dgColonnaTipologia)

            Me.GrigliaRiepilogoTMP.DataSource = ds.Tables("TabellaDiarioPresenze").DefaultView
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
        End Try
        Me.GrigliaRiepilogoTMP.ClearSelection()
    End Sub

    ''' <summary>
    ''' Disposes the default instance of the typology form so ShowDialog opens a fresh one, then
    ''' rebuilds the month and summary once the dialog closes, since typologies may have changed.
    ''' Errors in these steps are skipped.
    ''' </summary>
    Private Sub TabellaTipologieToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabellaTipologieToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        F_TipologieDiarioPresenze.Dispose()
        F_TipologieDiarioPresenze.ShowDialog()
        DimensionaGriglia()
        CaricaMese()
        DimensionaGrigliaRiepilogo()
        AggiornaGrigliaRiepilogo()
        F_TipologieDiarioPresenze.WindowState = FormWindowState.Normal
        Me.Cursor = Cursors.Default
        F_TipologieDiarioPresenze.Ordinamento.Focus()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' For each typology with no stored row for the month (filtered on Tipologia and Mese), inserts
    ''' a row into every employee block, then saves. The typology's Ordinamento is used as the
    ''' stride. With Ordinamento 3 and blocks of two rows, rows go in at positions 2, 5, 8 and so
    ''' on, each third in its block and copying the index of the row above.
    ''' </summary>
    Private Sub AggiornaTipologieMeseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AggiornaTipologieMeseToolStripMenuItem.Click
        Dim ComandoTMP As MySqlCommand
        ComandoTMP = New MySqlCommand
        Dim Contatore As Integer
        Dim ValoreBoolean As Boolean

        If MsgBox("Attenzione, aggiornare il mese visualizzato in base alle tipologie presenti nella ""Tabella Tipologie""?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        ValoreBoolean = False

        Dim sdrTMP As MySqlDataReader
        Dim TipologiaOperazioni As String
        Dim Contatore2 As Integer
        Dim ContVuoti As Integer

        ContVuoti = 0

        Me.GrigliaRiepilogo.AllowUserToAddRows = True
        Me.GrigliaRiepilogo.AllowUserToDeleteRows = True

        For Contatore = 0 To DataSetGenericoDiAppoggio.Tables("TabellaTipologieDiarioPresenze").Rows.Count - 1

            TipologiaOperazioni = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDiarioPresenze").Rows(Contatore).Item("Tipologia")
            g_Comando = "Select * From TabellaDiarioPresenze Where Tipologia = @Tipologia and Mese = @Mese "
            ComandoTMP.CommandText = g_Comando
            ComandoTMP.Parameters.Clear()
            ComandoTMP.Parameters.AddWithValue("@Tipologia", TipologiaOperazioni)
            ComandoTMP.Parameters.AddWithValue("@Mese", Me.Mese.Text)
            ComandoTMP.Connection = ConnessioneDB
            sdrTMP = ComandoTMP.ExecuteReader
            If Not sdrTMP.HasRows Then

                ContVuoti = Val(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDiarioPresenze").Rows(Contatore).Item("Ordinamento"))

                ' A For bound is computed once, so the employee count is added to cover the rows
                ' inserted while looping.
                For Contatore2 = 0 To Griglia.RowCount + NumeroDipendentiPresentiInMese
                    If Contatore2 Mod ContVuoti = 0 Then
                        If Contatore2 <> 0 Then
                            Me.Griglia.Rows.Insert(Contatore2 - 1, 1)
                            Me.Griglia.Rows(Contatore2 - 1).Cells(0).Value = Me.Griglia.Rows(Contatore2 - 2).Cells(0).Value
                            Me.Griglia.Rows(Contatore2 - 1).Cells(1).Value = ""
                            Me.Griglia.Rows(Contatore2 - 1).Cells(2).Value = ""
                            Me.Griglia.Rows(Contatore2 - 1).Cells(3).Value = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDiarioPresenze").Rows(Contatore).Item("Tipologia")
                            ValoreBoolean = True
                        End If
                    End If
                Next
            End If
            sdrTMP.Close()

        Next

        Me.GrigliaRiepilogo.AllowUserToAddRows = False
        Me.GrigliaRiepilogo.AllowUserToDeleteRows = False

        ' The month is saved only when at least one row was inserted.
        If ValoreBoolean Then
            CreaSalvaMese_Click("", AcceptButton)
        Else
            MsgBox("Le tipologie erano già aggiornate!", MsgBoxStyle.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' Every resize rebuilds the columns and reloads the month from the database, so grid edits not
    ''' yet saved are replaced by the stored data.
    ''' </summary>
    Private Sub F_DiarioPresenze_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        DimensionaGriglia()
        CaricaMese()
    End Sub

    ''' <summary>
    ''' Printing needs a saved month: OK saves first, Cancel aborts, and the preview opens only if
    ''' Modificato is False afterwards, with g_ReportStampa naming the report to show.
    ''' </summary>
    Private Sub Stampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Stampa.Click
        If Modificato Then
            Select Case MsgBox("Attenzione, il mese è stato modificato, salvarlo prima di stampare!", MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.Critical)
                Case MsgBoxResult.Ok
                    NoMSGConfermaOperazione = True
                    CreaSalvaMese_Click("", AcceptButton)
                    NoMSGConfermaOperazione = False
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If

        If Modificato = False Then
            g_ReportStampa = "StampaDiarioPresenze"
            Me.Cursor = Cursors.WaitCursor
            F_AnteprimaDiStampa.Show()
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Moving focus off the grid ends any open cell edit, so CellEndEdit updates Modificato before
    ''' the Click handler reads it.
    ''' </summary>
    Private Sub StampaSituazioneMensileToolStripMenuItem_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Stampa.MouseDown
        CreaSalvaMese.Focus()
    End Sub

    ''' <summary>
    ''' Opening the typology menu with unsaved changes requires saving first; Cancel closes the
    ''' dropdown.
    ''' </summary>
    Private Sub TipologieToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TipologieMenu.Click
        If Modificato Then
            Select Case MsgBox("Attenzione, il mese è stato modificato, salvarlo prima eseguire ulteriori modifiche!", MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.Critical)
                Case MsgBoxResult.Ok
                    NoMSGConfermaOperazione = True
                    CreaSalvaMese_Click("", AcceptButton)
                    NoMSGConfermaOperazione = False
                Case MsgBoxResult.Cancel
                    TipologieMenu.HideDropDown()
                    Exit Sub
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Same rule as the typology menu, applied to the employee menu.
    ''' </summary>
    Private Sub DipendentiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DipendentiMenu.Click
        If Modificato Then
            Select Case MsgBox("Attenzione, il mese è stato modificato, salvarlo prima eseguire ulteriori modifiche!", MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.Critical)
                Case MsgBoxResult.Ok
                    NoMSGConfermaOperazione = True
                    CreaSalvaMese_Click("", AcceptButton)
                    NoMSGConfermaOperazione = False
                Case MsgBoxResult.Cancel
                    DipendentiMenu.HideDropDown()
                    Exit Sub
            End Select
        End If
    End Sub

    Private Sub TipologieToolStripMenuItem_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TipologieMenu.MouseDown
        CreaSalvaMese.Focus()
    End Sub

    Private Sub DipendentiToolStripMenuItem_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DipendentiMenu.MouseDown
        CreaSalvaMese.Focus()
    End Sub

    Private Sub Chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Exports the grid to a new workbook through Excel COM automation. Columns A to C hold code,
    ''' name and typology, followed by one column per day and the total. CorrispondenzaLetteraNumero
    ''' gives the sheet column for a grid column. On error 57 the file is reported in use; any other
    ''' error is reported, and in both cases a text export is offered.
    ''' </summary>
    Sub EsportaArticoliFileExcel()
        Dim MyFileName As String
        Dim Contatore As Integer
        Dim Colonna As Integer
        Dim COLONA As String
        Dim ListaChiaviPrimarieTMP As String

        On Error GoTo ERRORE


        If Griglia.RowCount = 0 Then
            MsgBox("Attenzione, nessun record da esportare!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        SaveFileDialog1.Filter = "File EXCEL|*.xlsx"
        SaveFileDialog1.FileName = "BelneNix_DiarioPresenze_" & Mese.Text & "_" & Anno.Text
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file xlsx"
        SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop)
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            MyFileName = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If
        ProgressBarMenu.Maximum = Griglia.RowCount
        ProgressBarMenu.Value = 0


        ' Any existing file is deleted first, so SaveAs writes a new file.
        If System.IO.File.Exists(MyFileName) Then System.IO.File.Delete(MyFileName)
        Me.Cursor = Cursors.WaitCursor
        Dim APPLICAZIONE As Object
        Dim WORKBOOK As Object
        Dim FOGLIO As Object
        APPLICAZIONE = CreateObject("Excel.Application")
        WORKBOOK = APPLICAZIONE.Workbooks.Add
        FOGLIO = WORKBOOK.Worksheets(1)
        FOGLIO.Range("A1").Value = Griglia.Columns(1).HeaderText
        FOGLIO.Range("B1").Value = Griglia.Columns(2).HeaderText
        FOGLIO.Range("C1").Value = Griglia.Columns(3).HeaderText

        For Colonna = 4 To GiorniMese(ConvertiMeseInNumero(Mese.Text), Val(Anno.Text)) + 3
            FOGLIO.Range(CorrispondenzaLetteraNumero(Colonna) & "1").Value = Griglia.Columns(Colonna).HeaderText
        Next

        FOGLIO.Range(CorrispondenzaLetteraNumero(Griglia.ColumnCount - 1) & "1").Value = Griglia.Columns(Griglia.ColumnCount - 1).HeaderText


        FOGLIO.Range("A1").ColumnWidth = 10
        FOGLIO.Range("B1").ColumnWidth = 50
        FOGLIO.Range("C1").ColumnWidth = 15

        For Colonna = 4 To GiorniMese(ConvertiMeseInNumero(Mese.Text), Val(Anno.Text)) + 3
            FOGLIO.Range(CorrispondenzaLetteraNumero(Colonna) & "1").ColumnWidth = 5
        Next

        FOGLIO.Range(CorrispondenzaLetteraNumero(Griglia.ColumnCount - 1) & "1").ColumnWidth = 5


        FOGLIO.Range(CreaStringaEsportazioneExcel).Font.Bold = True
        FOGLIO.Range(CreaStringaEsportazioneExcel).Interior.Color = Color.Gray
        FOGLIO.Range(CreaStringaEsportazioneExcel).Font.Color = Color.White
        For Contatore = 0 To Griglia.RowCount - 1
            ' Code, name and typology cells get the text format "@", which keeps codes as typed.
            ListaChiaviPrimarieTMP = "A" & CStr(Contatore + 2) & ":B" & CStr(Contatore + 2) & ":C" & CStr(Contatore + 2)
            FOGLIO.Range(ListaChiaviPrimarieTMP).NumberFormat = "@"
            For Colonna = 4 To GiorniMese(ConvertiMeseInNumero(Mese.Text), Val(Anno.Text)) + 3
                FOGLIO.Range(CorrispondenzaLetteraNumero(Colonna) & CStr(Contatore + 2)).NumberFormat = "0"
            Next

            FOGLIO.Range(CorrispondenzaLetteraNumero(Griglia.ColumnCount - 1) & CStr(Contatore + 2)).NumberFormat = "0"

            COLONA = "A" & CStr(Contatore + 2)
            FOGLIO.Range(COLONA).Value = Griglia.Rows(Contatore).Cells(1).FormattedValue

            COLONA = "B" & CStr(Contatore + 2)
            FOGLIO.Range(COLONA).Value = Griglia.Rows(Contatore).Cells(2).FormattedValue

            COLONA = "C" & CStr(Contatore + 2)
            FOGLIO.Range(COLONA).Value = Griglia.Rows(Contatore).Cells(3).FormattedValue

            For Colonna = 4 To GiorniMese(ConvertiMeseInNumero(Mese.Text), Val(Anno.Text)) + 3
                ' Only positive day values are written as numbers; other cells are written empty.
                If Val(Griglia.Rows(Contatore).Cells(Colonna).FormattedValue) > 0 Then
                    FOGLIO.Range(CorrispondenzaLetteraNumero(Colonna) & CStr(Contatore + 2)).Value = Val(Griglia.Rows(Contatore).Cells(Colonna).FormattedValue)
                Else
                    FOGLIO.Range(CorrispondenzaLetteraNumero(Colonna) & CStr(Contatore + 2)).Value = ""
                End If
            Next
            If Val(Griglia.Rows(Contatore).Cells(Griglia.ColumnCount - 1).FormattedValue) > 0 Then
                FOGLIO.Range(CorrispondenzaLetteraNumero(Griglia.ColumnCount - 1) & CStr(Contatore + 2)).Value = Val(Griglia.Rows(Contatore).Cells(Griglia.ColumnCount - 1).FormattedValue)
            Else
                FOGLIO.Range(CorrispondenzaLetteraNumero(Griglia.ColumnCount - 1) & CStr(Contatore + 2)).Value = ""
            End If
            ProgressBarMenu.Value = ProgressBarMenu.Value + 1
        Next


        WORKBOOK.SaveAs(MyFileName)
        APPLICAZIONE.Quit()
        Me.Cursor = Cursors.Default
        MsgBox("Esportazione completata!", MsgBoxStyle.Information)

        TimerProgressBar.Start()

        Me.BringToFront()

        On Error GoTo 0
        Exit Sub

ERRORE:
        Me.Cursor = Cursors.Default
        If Err.Number = 57 Then
            MsgBox("File in uso!", MsgBoxStyle.Critical)
        Else
            MsgBox("Esportazione completata con errori:" & Chr(13) & Chr(10) & CStr(Err.Number) & " - " & Err.Description, MsgBoxStyle.Exclamation)
        End If
        If MsgBox("Esportare i dati in un file di testo?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            EsportaArticoliFileTXT()
        End If
    End Sub
    ''' <summary>
    ''' Returns the colon-separated list of header cells, for example A1:B1:C1: then one cell per
    ''' day and the total cell, used to style the header row in one range.
    ''' </summary>
    Function CreaStringaEsportazioneExcel() As String
        Dim Colonna As Integer
        CreaStringaEsportazioneExcel = "A1:B1:C1:"
        For Colonna = 4 To GiorniMese(ConvertiMeseInNumero(Mese.Text), Val(Anno.Text)) + 3
            CreaStringaEsportazioneExcel = CreaStringaEsportazioneExcel & CorrispondenzaLetteraNumero(Colonna) & "1" & ":"

        Next
        CreaStringaEsportazioneExcel = CreaStringaEsportazioneExcel & CorrispondenzaLetteraNumero(Griglia.ColumnCount - 1) & "1"
    End Function
    ''' <summary>
    ''' Writes the grid to a text file with semicolons. Each line holds cells 0 to 9 (hidden index,
    ''' code, name, typology and days 1 to 6), each followed by a semicolon.
    ''' </summary>
    Public Sub EsportaArticoliFileTXT()
        Dim MyFileName As String
        Dim Contatore As Integer
        SaveFileDialog1.Filter = "File TXT|*.txt"
        SaveFileDialog1.FileName = "BelneNix_DiarioPresenze_" & Mese.Text & "_" & Anno.Text
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file txt"
        SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop)
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            MyFileName = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        ProgressBarMenu.Maximum = Griglia.RowCount
        ProgressBarMenu.Value = 0

        If System.IO.File.Exists(MyFileName) Then System.IO.File.Delete(MyFileName)
        Me.Cursor = Cursors.WaitCursor
        ' The writer opens in append mode, but the file was deleted just above, so the output
        ' starts empty.
        Dim scrivi As New System.IO.StreamWriter(MyFileName, True)

        For Contatore = 0 To Griglia.RowCount - 1
            scrivi.WriteLine(Griglia.Rows(Contatore).Cells(0).FormattedValue & ";" & Griglia.Rows(Contatore).Cells(1).FormattedValue & ";" & _
              Griglia.Rows(Contatore).Cells(2).FormattedValue & ";" & Griglia.Rows(Contatore).Cells(3).FormattedValue & ";" & _
              Griglia.Rows(Contatore).Cells(4).FormattedValue & ";" & Griglia.Rows(Contatore).Cells(5).FormattedValue & ";" & _
              Griglia.Rows(Contatore).Cells(6).FormattedValue & ";" & Griglia.Rows(Contatore).Cells(7).FormattedValue & ";" & _
              Griglia.Rows(Contatore).Cells(8).FormattedValue & ";" & Griglia.Rows(Contatore).Cells(9).FormattedValue & ";")
            ProgressBarMenu.Value = ProgressBarMenu.Value + 1
        Next
        scrivi.Close()
        Me.Cursor = Cursors.Default
        MsgBox("Esportazione completata!", MsgBoxStyle.Information)

        TimerProgressBar.Start()

        Me.BringToFront()

        On Error GoTo 0
        Exit Sub
    End Sub

    Private Sub Esporta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Esporta.Click
        EsportaArticoliFileExcel()
    End Sub
End Class
