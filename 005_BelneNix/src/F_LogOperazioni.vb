' Shows the operations log held in the MySQL table TabellaLog in a grid, filtered by date,
' computer, user and description text, and lets the user export it, delete it or switch logging
' off. Load runs ScriviLogSuDatabase and PulisciLog, fills the two filter combos from the table,
' then calls AggiornaGriglia. Each filter control, the reset button and the log actions call
' AggiornaGriglia again and then select the last row. AggiornaGriglia rebuilds the grid columns in
' a fixed order with the Indice column hidden at position 0. Both exporters read cells 1 to 5 by
' position, so that column order is shared state between them. Database access goes through the
' shared connection ConnessioneDB, and some queries pass through the global g_Comando.
Imports MySql.Data.MySqlClient
Public Class F_LogOperazioni

    ''' <summary>
    ''' Restores the window size from ResizeForm.ini in the shared folder, using the form name as
    ''' the section. If Full is "No", the saved Width and Height are applied and the form is
    ''' centred. If Full is "Si", the form is maximised. Any other value, or a missing file, leaves
    ''' the designer size unchanged.
    ''' </summary>
    Private Sub F_LogOperazioni_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        If System.IO.File.Exists(g_CartellaCondivisa & "\ResizeForm.ini") = True Then

            If LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "No" Then

                Me.Width = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Width", "", False)
                Me.Height = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Height", "", False)
                ' Integer division centres the form in the working area. For example, a working
                ' height of 1040 and a form height of 600 give Top = 520 - 300 = 220.
                Me.Top = My.Computer.Screen.WorkingArea.Height \ 2 - Me.Height \ 2
                Me.Left = My.Computer.Screen.WorkingArea.Width \ 2 - Me.Width \ 2

            ElseIf LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "Si" Then

                WindowState = FormWindowState.Maximized

            End If
        End If

    End Sub

    Private Sub F_LogOperazioni_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' For a Boolean, GetHashCode returns 1 for True and 0 for False, so the checkbox is stored
        ' as an integer setting that Load reads back through Converti10. The same state is also
        ' copied into the global g_DisabilitaLogOperazioni.
        ScriviVarInteger("F_LogOperazioni_DisabilitaLog", DisabilitaLog.Checked.GetHashCode())
        g_DisabilitaLogOperazioni = DisabilitaLog.Checked

        SalvaDimensioniDelForm(Me.Name, Me.Width, Me.Height, WindowState)

    End Sub

    Private Sub F_LogOperazioni_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Runs before any grid formatting and before the first AggiornaGriglia call.
        GriglieModificateSoloDaCodice(Me)

        If g_IconaFormImposta = True Then

            Me.Icon = g_IconaForm

        End If

        Me.Text = "BelneNix    -    Log"


        ' Formattazione griglia
        Griglia.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        Griglia.DefaultCellStyle.ForeColor = Color.Black

        Griglia.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        Griglia.ColumnHeadersDefaultCellStyle.ForeColor = Color.Black


        ' Setting Checked here also raises CheckedChanged, so the checkbox colour matches the
        ' stored state before the form is shown.
        DisabilitaLog.Checked = Converti10(LeggiVarInteger("F_LogOperazioni_DisabilitaLog"))

        ' Runs ScriviLogSuDatabase and PulisciLog before the combos and grid are loaded, so the
        ' query sees the table after these calls. The same pair runs before each reload that
        ' follows a new ScriviLog entry.
        ScriviLogSuDatabase()
        PulisciLog()

        CaricaComboNomeComputer()
        CaricaComboUtenti()

        Call AggiornaGriglia()

        ' Column 1 is the first visible column, because column 0 (Indice) is hidden by
        ' AggiornaGriglia. Selecting a cell in the hidden column would fail, so the last row is
        ' selected through column 1.
        If Griglia.RowCount > 1 Then

            Griglia.Item(1, Griglia.RowCount - 1).Selected = True

        End If

    End Sub

#Region "AGGIORNA GRIGLIA"

    ''' <summary>
    ''' Rebuilds the grid from scratch on every call. It unbinds the grid, drops all columns, runs a
    ''' parameterised SELECT built from the current filters, recreates six columns in a fixed order
    ''' and binds the result. It then hides Indice, disables sorting, scrolls to the end and updates
    ''' the row-count label.
    ''' </summary>
    Sub AggiornaGriglia()

        ' The grid stays hidden while it is rebuilt, which avoids repainting half-built states.
        Griglia.Visible = False
        ' DataSource must be cleared first, because RowCount and ColumnCount cannot be set on a
        ' data-bound DataGridView.
        Griglia.DataSource = Nothing
        Griglia.RowCount = 1
        Griglia.CurrentCell = Nothing
        Griglia.ColumnCount = 0
        Griglia.Refresh()

        Griglia.AutoGenerateColumns = False

        ' The always-true condition Indice > 0 lets each optional filter be appended as " and
        ' ...", whichever filters are present.
        Dim Comando As String = "Select * From TabellaLog Where Indice > 0  "
        Dim Parametri As New List(Of MySqlParameter)

        ' Data.Text holds either a valid date or an empty string, because Data_LostFocus clears
        ' invalid input. Only the date part of DataEdOra is compared.
        If IsDateCris(Data.Text) = True Then

            Comando = Comando & " and Date(DataEdOra) = @DataEdOra "
            Parametri.Add(New MySqlParameter("@DataEdOra", ConvertiInDataPerDBMySQL(DateValue(Data.Text))))

        End If

        If NomeComputer.Text <> "" Then

            Comando = Comando & " and NomeComputer = @NomeComputer "
            Parametri.Add(New MySqlParameter("@NomeComputer", NomeComputer.Text))

        End If

        If Utente.Text <> "" Then

            Comando = Comando & " and Utente = @Utente "
            Parametri.Add(New MySqlParameter("@Utente", Utente.Text))

        End If

        ' The search text is wrapped in % wildcards for a substring match. For example, "stampa"
        ' becomes the parameter "%stampa%". Text that is only whitespace adds no filter, but other
        ' text is passed untrimmed.
        If Trim(Descrizione.Text) <> "" Then

            Comando = Comando & " and Descrizione like @Descrizione "
            Parametri.Add(New MySqlParameter("@Descrizione", "%" & Descrizione.Text & "%"))

        End If

        ' Rows come out oldest first, with Indice breaking ties within the same timestamp. This is
        ' why the last row is the newest entry and the grid scrolls to the end.
        Comando = Comando & " Order BY DataEdOra , Indice "

        Try

            Dim DataSet As DataSet = New DataSet
            Dim DataAdapter As MySqlDataAdapter = New MySqlDataAdapter(Comando, ConnessioneDB)
            DataAdapter.SelectCommand.Parameters.AddRange(Parametri.ToArray())

            DataAdapter.Fill(DataSet, "TabellaLog")

            Dim ColIndice As DataGridViewTextBoxColumn
            Dim ColData As DataGridViewTextBoxColumn
            Dim ColComputer As DataGridViewTextBoxColumn
            Dim ColUtente As DataGridViewTextBoxColumn
            Dim ColOperazione As DataGridViewTextBoxColumn

            Dim ColRelease As DataGridViewTextBoxColumn

            ColIndice = New DataGridViewTextBoxColumn
            ColIndice.DataPropertyName = "Indice"
            ColIndice.HeaderText = "Indice"
            ColIndice.Name = "Indice"

            ColData = New DataGridViewTextBoxColumn
            ColData.DataPropertyName = "DataEdOra"
            ColData.HeaderText = "Data / Ora"
            ColData.Name = "DataEdOra"
            ' "G" shows the general date with long time in the current culture. That formatted
            ' text is what both exporters write.
            ColData.DefaultCellStyle.Format = "G"
            ColData.DefaultCellStyle.ForeColor = Color.Black
            ColData.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
            ColData.Width = 145


            ColUtente = New DataGridViewTextBoxColumn
            ColUtente.DataPropertyName = "Utente"
            ColUtente.HeaderText = "Utente"
            ColUtente.Name = "Utente"
            ColUtente.Width = 140

            ColComputer = New DataGridViewTextBoxColumn
            ColComputer.DataPropertyName = "NomeComputer"
            ColComputer.HeaderText = "Computer"
            ColComputer.Name = "NomeComputer"
            ColComputer.Width = 146

            ColOperazione = New DataGridViewTextBoxColumn
            ColOperazione.DataPropertyName = "Descrizione"
            ColOperazione.HeaderText = "Operazione"
            ColOperazione.Name = "Descrizione"
            ' The Operazione column takes all remaining width, while the other columns have fixed
            ' pixel widths.
            ColOperazione.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            ColRelease = New DataGridViewTextBoxColumn
            ColRelease.DataPropertyName = "ReleaseSoftware"
            ColRelease.HeaderText = "Rel."
            ColRelease.Name = "ReleaseSoftware"
            ColRelease.Width = 50

            ' The insert order fixes the positions 0 to 5 that EsportaExcel and EsportaTXT read
            ' through Cells(1) to Cells(5).
            Griglia.Columns.Insert(0, ColIndice)
            Griglia.Columns.Insert(1, ColData)
            Griglia.Columns.Insert(2, ColUtente)
            Griglia.Columns.Insert(3, ColComputer)
            Griglia.Columns.Insert(4, ColOperazione)
            Griglia.Columns.Insert(5, ColRelease)


            ' Binding the DefaultView with AutoGenerateColumns off fills only the six columns
            ' defined above, matched through DataPropertyName. Any other column in TabellaLog is
            ' not shown.
            Griglia.DataSource = DataSet.Tables("TabellaLog").DefaultView


        Catch ex As Exception

            ' A query error is shown as a message and the method continues with whatever columns
            ' exist at that point.
            MessageBox.Show(ex.Message)
        Finally

        End Try

        Griglia.Columns(0).Visible = False
        Griglia.Visible = True

        ' Inibisco l'ordinamento delle colonne

        For i As Integer = 0 To Griglia.ColumnCount - 1

            ' Sorting is turned off for every column, so row order always stays as the ORDER BY
            ' produced it.
            Griglia.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable

        Next

        ' Scorro fino all'ultima riga
        If Griglia.RowCount > 2 Then

            ' This scrolls the view so the last rows are on screen. For example, with 10 rows the
            ' first displayed index becomes 8.
            Griglia.FirstDisplayedScrollingRowIndex = Griglia.RowCount - 2

        End If

        If Griglia.RowCount > 0 Then

            ' RowCount counts every grid row, so the label reports all rows shown under the
            ' current filters.
            LabelElencoOperazioni.Text = "Ultime " & CStr(Griglia.RowCount) & " operazioni effettuate ..."

        End If

        ' Clearing the selection leaves the selection of the last row to the caller, which every
        ' caller does after AggiornaGriglia returns.
        Griglia.ClearSelection()

    End Sub

#End Region

#Region "ESPORTAZIONE"

    ''' <summary>
    ''' Writes the five visible grid columns to a new workbook through late-bound Excel automation
    ''' (CreateObject). Headers go in row 1 and grid row i goes in sheet row i + 2. Any runtime
    ''' error jumps to Errore, which reports it and offers a text export instead.
    ''' </summary>
    Sub EsportaExcel()

        Dim i As Integer
        Dim Percorso As String
        Dim oExcel As Object
        Dim oBook As Object
        Dim oSheet As Object
        Dim Campo As String

        On Error GoTo Errore

        ' This check ends the export when the grid has no rows.
        If Griglia.RowCount = 0 Then
            MsgBox("Attenzione, nessun record da esportare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        SaveFileDialog1.Filter = "File EXCEL|*.xlsx"
        SaveFileDialog1.FileName = "BelneNix_Log"
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file xlsx"

        SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            Percorso = SaveFileDialog1.FileName

        Else

            Exit Sub

        End If

        ' The bar advances by one for each exported row, so its maximum equals the row count.
        ProgressBarMenu.Maximum = Griglia.RowCount
        ProgressBarMenu.Value = 0

        ' An existing file at the chosen path is deleted first, so SaveAs writes a fresh file. If
        ' the file is open elsewhere, the delete raises the error handled at Errore.
        If System.IO.File.Exists(Percorso) = True Then
            System.IO.File.Delete(Percorso)
        End If

        Me.Cursor = Cursors.WaitCursor

        oExcel = CreateObject("Excel.Application")

        oBook = oExcel.Workbooks.Add

        oSheet = oBook.Worksheets(1)
        ' Headers come from grid columns 1 to 5, skipping the hidden Indice column.
        oSheet.Range("A1").Value = Griglia.Columns(1).HeaderText
        oSheet.Range("B1").Value = Griglia.Columns(2).HeaderText
        oSheet.Range("C1").Value = Griglia.Columns(3).HeaderText
        oSheet.Range("D1").Value = Griglia.Columns(4).HeaderText
        oSheet.Range("E1").Value = Griglia.Columns(5).HeaderText

        oSheet.Range("A1").ColumnWidth = 15
        oSheet.Range("B1").ColumnWidth = 15
        oSheet.Range("C1").ColumnWidth = 15
        oSheet.Range("D1").ColumnWidth = 50
        oSheet.Range("E1").ColumnWidth = 10
        oSheet.Range("A1:B1:C1:D1:E1").Font.Bold = True
        oSheet.Range("A1:B1:C1:D1:E1").Interior.Color = Color.Gray
        oSheet.Range("A1:B1:C1:D1:E1").Font.Color = Color.White

        For i = 0 To Griglia.RowCount - 1 Step +1

            Campo = "A" & CStr(i + 2) & ":B" & CStr(i + 2) & ":C" & CStr(i + 2) & ":D" & CStr(i + 2) & ":E" & CStr(i + 2)

            ' Text format is set before the values are written, so Excel stores the grid's
            ' formatted strings as they are, for example the "G" date text, instead of
            ' reinterpreting them.
            oSheet.Range(Campo).NumberFormat = "@"

            ' Sheet rows are offset by 2 from grid rows: grid row 0 goes to row 2, just under the
            ' header.
            Campo = "A" & CStr(i + 2)
            oSheet.Range(Campo).Value = Griglia.Rows(i).Cells(1).FormattedValue

            Campo = "B" & CStr(i + 2)
            oSheet.Range(Campo).Value = Griglia.Rows(i).Cells(2).FormattedValue

            Campo = "C" & CStr(i + 2)
            oSheet.Range(Campo).Value = Griglia.Rows(i).Cells(3).FormattedValue

            Campo = "D" & CStr(i + 2)
            oSheet.Range(Campo).Value = Griglia.Rows(i).Cells(4).FormattedValue

            Campo = "E" & CStr(i + 2)
            oSheet.Range(Campo).Value = Griglia.Rows(i).Cells(5).FormattedValue


            ProgressBarMenu.Value = ProgressBarMenu.Value + 1

        Next i

        oBook.SaveAs(Percorso)
        oExcel.Quit()

        Me.Cursor = Cursors.Default

        MsgBox("Esportazione completata!", MsgBoxStyle.Information)

        ' The timer's Tick handler resets the progress bar to 0 and stops the timer, so the full
        ' bar stays visible until the first tick.
        TimerProgressBarEsportazione.Start()

        Me.BringToFront()

        On Error GoTo 0

        Exit Sub

        ' GESTIONE ERRORI
Errore:
        Me.Cursor = Cursors.Default

        ' Error 57 gets a dedicated "file in use" message. Every other error shows its number and
        ' description.
        If Err.Number = 57 Then


            MsgBox("File in uso!", MsgBoxStyle.Critical)

        Else

            MsgBox("Esportazione completata con errori:" & vbNewLine & Err.Number _
            & " - " & Err.Description, MsgBoxStyle.Exclamation)

        End If

        ' Whatever the error, the user can fall back to EsportaTXT, which asks for its own path.
        If MsgBox("Esportare i dati in un file di testo?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then

            EsportaTXT()

        End If


    End Sub

    ''' <summary>
    ''' Writes each grid row as one line holding columns 1 to 5 joined by ";", with a trailing ";".
    ''' A row therefore looks like "date;user;computer;operation;release;". Progress and completion
    ''' feedback work the same way as in EsportaExcel.
    ''' </summary>
    Sub EsportaTXT()

        Dim ObjWriter As System.IO.StreamWriter
        Dim i As Integer
        Dim Percorso As String

        SaveFileDialog1.Filter = "File TXT|*.txt"
        SaveFileDialog1.FileName = "BelneNix_Log"
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file txt"
        SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            Percorso = SaveFileDialog1.FileName

        Else

            Exit Sub

        End If

        ProgressBarMenu.Maximum = Griglia.RowCount
        ProgressBarMenu.Value = 0

        ' Deleting the file first means the writer, although opened in append mode, always starts
        ' with an empty file.
        If System.IO.File.Exists(Percorso) = True Then
            System.IO.File.Delete(Percorso)
        End If

        Me.Cursor = Cursors.WaitCursor

        ObjWriter = New System.IO.StreamWriter(Percorso, True)


        For i = 0 To Griglia.RowCount - 1 Step +1

            ObjWriter.WriteLine(Griglia.Rows(i).Cells(1).FormattedValue & ";" &
                                    Griglia.Rows(i).Cells(2).FormattedValue & ";" &
                                    Griglia.Rows(i).Cells(3).FormattedValue & ";" &
                                    Griglia.Rows(i).Cells(4).FormattedValue & ";" &
                                    Griglia.Rows(i).Cells(5).FormattedValue & ";")

            ProgressBarMenu.Value = ProgressBarMenu.Value + 1

        Next i

        ObjWriter.Close()


        Me.Cursor = Cursors.Default

        MsgBox("Esportazione completata!", MsgBoxStyle.Information)

        TimerProgressBarEsportazione.Start()

        Me.BringToFront()

        On Error GoTo 0

    End Sub

#End Region

    ''' <summary>
    ''' The export button always tries Excel first. Text export is only reached through the error
    ''' path of EsportaExcel.
    ''' </summary>
    Private Sub Esporta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Esporta.Click

        EsportaExcel()

    End Sub

    Private Sub TimerProgressBarEsportazione_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerProgressBarEsportazione.Tick

        ProgressBarMenu.Value = 0

        TimerProgressBarEsportazione.Stop()
        TimerProgressBarEsportazione.Enabled = False

    End Sub

    ''' <summary>
    ''' Two prompts guard the deletion, and DefaultButton2 makes No the default answer. After the
    ''' DELETE, a ScriviLog entry records the deletion and the ScriviLogSuDatabase and PulisciLog
    ''' pair runs before the grid is reloaded.
    ''' </summary>
    Private Sub CancellaLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancellaLog.Click

        Dim Comando As New MySqlCommand

        MsgBox("Attenzione, questa operazione cancellerà definitivamente il log delle operazioni eseguite dagli utenti su BelneNix ...", MsgBoxStyle.Exclamation)

        If MsgBox("Eseguire la cancellazione del log operazioni utente?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.No Then Exit Sub

        ' The condition Indice > 0 matches every row with a positive Indice.
        g_Comando = "DELETE from TabellaLog Where Indice > 0 "
        Comando.CommandText = g_Comando

        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()
        Comando.Dispose()

        ScriviLog(g_Utente, My.Computer.Name, Date.Now(), "Cancellazione movimenti log", False)

        ScriviLogSuDatabase()
        PulisciLog()

        Call AggiornaGriglia()

        If Griglia.RowCount > 0 Then

            Griglia.Item(1, Griglia.RowCount - 1).Selected = True

        End If

    End Sub

    ''' <summary>
    ''' MouseDown inverts Checked, so MouseUp can read the state the user is asking for and choose
    ''' the matching question.
    ''' </summary>
    Private Sub DisabilitaLog_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DisabilitaLog.MouseDown

        If DisabilitaLog.Checked = True Then

            DisabilitaLog.Checked = False

        Else

            DisabilitaLog.Checked = True

        End If

    End Sub

    Private Sub DisabilitaLog_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DisabilitaLog.MouseUp

        If DisabilitaLog.Checked = True Then

            ' The checkbox shows "logging disabled". A Yes answer keeps the new state and records
            ' the change with ScriviLog before refreshing the grid.
            If MsgBox("""DISATTIVARE"" il salvataggio del log operazioni utente?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then

                DisabilitaLog.Checked = True

                ScriviLog(g_Utente, My.Computer.Name, Date.Now(), "Modifica stato log operazioni utente: DISATTIVATO", False)

                ScriviLogSuDatabase()
                PulisciLog()

                Call AggiornaGriglia()

                If Griglia.RowCount > 1 Then

                    Griglia.Item(1, Griglia.RowCount - 1).Selected = True

                End If

            Else

                ' A No answer puts the checkbox back to the state it had before MouseDown.
                DisabilitaLog.Checked = False

            End If

        Else

            If MsgBox("""ATTIVARE"" il salvataggio del log operazioni utente?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then

                DisabilitaLog.Checked = False

                ScriviLog(g_Utente, My.Computer.Name, Date.Now(), "Modifica stato log operazioni utente: ATTIVATO", False)

                ScriviLogSuDatabase()
                PulisciLog()

                Call AggiornaGriglia()

                If Griglia.RowCount > 1 Then

                    Griglia.Item(1, Griglia.RowCount - 1).Selected = True

                End If

            Else

                ' This undoes the MouseDown inversion when the user declines to re-enable logging.
                DisabilitaLog.Checked = True

            End If

        End If


    End Sub

    Private Sub DisabilitaLog_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisabilitaLog.CheckedChanged

        If DisabilitaLog.Checked = True Then

            ' The checkbox text turns red while logging is disabled and black otherwise.
            DisabilitaLog.ForeColor = Color.FromArgb(202, 1, 0)

        Else

            DisabilitaLog.ForeColor = Color.Black

        End If

    End Sub

#Region "FILTRI DI RICERCA"

    ''' <summary>
    ''' Fills the user filter with the distinct user names found in the log, sorted by GROUP BY and
    ''' ORDER BY. The leading empty item selects no user filter, because AggiornaGriglia ignores an
    ''' empty Utente. Errors are suppressed by On Error Resume Next.
    ''' </summary>
    Sub CaricaComboUtenti()

        On Error Resume Next

        Dim Comando As New MySqlCommand
        Dim Reader As MySqlDataReader

        Utente.Text = ""

        Utente.Items.Clear()
        Utente.Items.Add("")

        g_Comando = "Select Utente FROM TabellaLog WHERE Indice > 0 GROUP BY Utente ORDER BY Utente "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB

        Reader = Comando.ExecuteReader()

        If Reader.HasRows = True Then

            Do While Reader.Read()

                ' Blank names are skipped, so the only empty entry is the one added first.
                If Reader("Utente") <> "" Then

                    Utente.Items.Add(Reader("Utente"))

                End If

            Loop

        End If

        Reader.Close()

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Works the same way as CaricaComboUtenti, but for the distinct computer names.
    ''' </summary>
    Sub CaricaComboNomeComputer()

        On Error Resume Next

        Dim Comando As New MySqlCommand
        Dim Reader As MySqlDataReader

        NomeComputer.Text = ""

        NomeComputer.Items.Clear()
        NomeComputer.Items.Add("")

        g_Comando = "Select NomeComputer FROM TabellaLog WHERE Indice > 0 GROUP BY NomeComputer ORDER BY NomeComputer "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB

        Reader = Comando.ExecuteReader()

        If Reader.HasRows = True Then

            Do While Reader.Read()

                If Reader("NomeComputer") <> "" Then

                    NomeComputer.Items.Add(Reader("NomeComputer"))

                End If

            Loop

        End If

        Reader.Close()

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' g_DataSelezionata is the shared value passed to and from F_Calendario. It is seeded with the
    ''' current date text and copied back only when not empty. The grid is then reloaded with the
    ''' date filter.
    ''' </summary>
    Private Sub Data_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Data.DoubleClick

        On Error Resume Next

        g_DataSelezionata = Data.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then Data.Text = g_DataSelezionata

        Call AggiornaGriglia()

        If Griglia.RowCount > 1 Then

            Griglia.Item(1, Griglia.RowCount - 1).Selected = True

        End If

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' LabelData is the placeholder drawn over the empty date box. Clicking it opens the same
    ''' calendar flow as a double-click, then moves focus to the box.
    ''' </summary>
    Private Sub LabelData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelData.Click

        On Error Resume Next

        g_DataSelezionata = Data.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then Data.Text = g_DataSelezionata

        Call AggiornaGriglia()

        If Griglia.RowCount > 1 Then

            Griglia.Item(1, Griglia.RowCount - 1).Selected = True

        End If

        Data.Focus()

        On Error GoTo 0

    End Sub

    Private Sub Data_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Data.GotFocus

        LabelData.Visible = False

        If Data.Text <> "" Then

            Data.SelectAll()

        End If

    End Sub

    ''' <summary>
    ''' The Enter key (character 13) is marked as handled so it does not reach the text box. Every
    ''' other key passes through.
    ''' </summary>
    Private Sub Data_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Data.KeyPress

        Dim key As Short
        Dim keyascii As Integer

        key = Asc(e.KeyChar)

        If key = 13 Then
            e.Handled = True
        End If

        keyascii = Convert.ToInt32(e.KeyChar)

        e.Handled = (keyascii = 13)

    End Sub

    ''' <summary>
    ''' Normalises the typed text with ConvertiInData and empties it when IsDateCris rejects it.
    ''' This keeps the text either a valid date or empty for AggiornaGriglia. The placeholder
    ''' visibility is decided on the text before this normalisation.
    ''' </summary>
    Private Sub Data_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Data.LostFocus

        If Data.Text = "" Then

            LabelData.Visible = True

        Else

            LabelData.Visible = False

        End If

        Data.Text = ConvertiInData(Data.Text)

        If IsDateCris(Data.Text) = False Then

            Data.Text = ""

        End If


    End Sub

    ''' <summary>
    ''' The placeholder is shown only when the box is empty and does not have focus.
    ''' </summary>
    Private Sub Data_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Data.TextChanged

        If Data.Text = "" And Data.Focused = False Then

            LabelData.Visible = True

        Else

            LabelData.Visible = False

        End If

    End Sub

    Private Sub LabelDescrizione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelDescrizione.Click

        LabelDescrizione.Visible = False
        Descrizione.Focus()

    End Sub

    Private Sub Descrizione_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Descrizione.GotFocus

        LabelDescrizione.Visible = False

        If Descrizione.Text <> "" Then

            Descrizione.SelectAll()

        End If

    End Sub

    ''' <summary>
    ''' The grid is requeried on every key release in the description box, including keys that do
    ''' not change the text.
    ''' </summary>
    Private Sub Descrizione_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Descrizione.KeyUp

        Call AggiornaGriglia()

        If Griglia.RowCount > 1 Then

            Griglia.Item(1, Griglia.RowCount - 1).Selected = True

        End If


    End Sub

    Private Sub Descrizione_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Descrizione.LostFocus

        If Descrizione.Text = "" Then

            LabelDescrizione.Visible = True

        Else

            LabelDescrizione.Visible = False

        End If

    End Sub

    Private Sub Descrizione_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Descrizione.TextChanged

        If Descrizione.Text = "" And Descrizione.Focused = False Then

            LabelDescrizione.Visible = True

        Else

            LabelDescrizione.Visible = False

        End If

    End Sub
    ''' <summary>
    ''' Changing the selection, including back to the empty item, reloads the grid with the new user
    ''' filter.
    ''' </summary>
    Private Sub Utente_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Utente.SelectedIndexChanged

        Call AggiornaGriglia()

        If Griglia.RowCount > 1 Then

            Griglia.Item(1, Griglia.RowCount - 1).Selected = True

        End If

    End Sub

    Private Sub NomeComputer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NomeComputer.SelectedIndexChanged

        Call AggiornaGriglia()

        If Griglia.RowCount > 1 Then

            Griglia.Item(1, Griglia.RowCount - 1).Selected = True

        End If

    End Sub

    ''' <summary>
    ''' Clears all four filters and then reloads once, which shows the whole log.
    ''' </summary>
    Private Sub ResetCampi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetCampi.Click

        Data.Text = ""
        NomeComputer.Text = ""
        Utente.Text = ""
        Descrizione.Text = ""

        Call AggiornaGriglia()

        If Griglia.RowCount > 1 Then

            Griglia.Item(1, Griglia.RowCount - 1).Selected = True

        End If

    End Sub

#End Region

    Private Sub Chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chiudi.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Opens a desktop copy of the text file named by g_PathFileLogGenericoTXT. Nothing happens if
    ''' that file does not exist.
    ''' </summary>
    Private Sub LogGenerico_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LogGenerico.Click

        On Error Resume Next
        If System.IO.File.Exists(g_PathFileLogGenericoTXT) Then
            ' Any LogSollerix.txt already on the desktop is overwritten. The copy is opened with
            ' the program associated with .txt. Any failure is ignored and nothing is shown.
            System.IO.File.Copy(CStr(g_PathFileLogGenericoTXT), Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & "\LogSollerix.txt", True)
            System.Diagnostics.Process.Start(Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & "\LogSollerix.txt")
        End If
        On Error GoTo 0

    End Sub

End Class
