' Lists the rows of TabellaArticoliTemp whose Tipo matches the text in TipoArticoli, and lets the
' user change a row's quantity, delete every row of that type, copy quantities into an open
' inventory grid, or export the grid to an xlsx workbook or a semicolon-separated text file.
' CaricaArticoli rebuilds the grid from the database each time it runs, so it is called again
' after every write (ResetElenco, InserisciQtaEffettiva). The column order set in CaricaArticoli
' fixes the cell indices used by the click, import, count and export code: Indice 0, Data 1,
' Identificativo 2, Tipo 3, Codice 4, Descrizione 5, Qta 6, ModificaQta 7. Reordering those
' columns breaks all of these. Every query runs on the shared ConnessioneDB, which has to be open
' before any of these methods is called.
Imports MySql.Data.MySqlClient
Imports System.IO

Public Class F_ArticoliAPP
    Private Sub Chiudi_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub
    Private Sub F_ArticoliAPP_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)
        If g_IconaFormImposta Then Icon = g_IconaForm
        Me.Text = "BelneNix    -    Articoli APP"
        Griglia.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        Griglia.DefaultCellStyle.ForeColor = Color.Black
    End Sub
    ''' <summary>
    ''' Builds a new DataTable and binds it on each call. The Load handler does not call it, so the
    ''' grid stays empty until something sets TipoArticoli.Text and calls this method.
    ''' </summary>
    Public Sub CaricaArticoli()
        Dim DGrigliaRighe As New DataTable
        Dim WEseguiQuery As New MySqlCommand
        Dim RLReadDB As MySqlDataReader
        Me.Cursor = Cursors.WaitCursor
        ' The grid is hidden and its binding and columns are dropped first. Rebinding then
        ' regenerates the columns in the order of the DataTable below, with no stale columns from
        ' an earlier load.
        Griglia.Visible = False
        Griglia.DataSource = Nothing
        Griglia.RowCount = 1
        Griglia.CurrentCell = Nothing
        Griglia.ColumnCount = 0
        Griglia.Refresh()
        DGrigliaRighe.TableName = "Righe"
        ' The order of these Add calls defines the cell indices read throughout the form, for
        ' example Cells(6) for Qta and column 7 for the edit link.
        DGrigliaRighe.Columns.Add("Indice", System.Type.GetType("System.Int64"))
        DGrigliaRighe.Columns.Add("Data", System.Type.GetType("System.String"))
        DGrigliaRighe.Columns.Add("Identificativo", System.Type.GetType("System.String"))
        DGrigliaRighe.Columns.Add("Tipo", System.Type.GetType("System.String"))
        DGrigliaRighe.Columns.Add("Codice", System.Type.GetType("System.String"))
        DGrigliaRighe.Columns.Add("Descrizione", System.Type.GetType("System.String"))
        DGrigliaRighe.Columns.Add("Qta", System.Type.GetType("System.Decimal"))
        DGrigliaRighe.Columns.Add("ModificaQta", System.Type.GetType("System.String"))
        ' Only rows of the current type are read, ordered by Indice so they appear in insertion
        ' order.
        Dim Comando As String = "Select * From TabellaArticoliTemp WHERE Tipo = @Tipo ORDER BY Indice "
        WEseguiQuery.CommandText = Comando
        WEseguiQuery.Parameters.AddWithValue("@Tipo", TipoArticoli.Text)
        WEseguiQuery.Connection = ConnessioneDB
        RLReadDB = WEseguiQuery.ExecuteReader
        ' When there are no rows the table stays empty but is still bound, so the column setup
        ' below still finds every column by name.
        If RLReadDB.HasRows Then
            While RLReadDB.Read
                ' The description is not stored in the table. TrovaDescrizioneArticoloDaCodice
                ' looks it up once per row from the code. The last value is fixed link text that
                ' turns column 7 into a clickable "edit quantity" cell.
                DGrigliaRighe.Rows.Add(RLReadDB("Indice"), _
                                       RLReadDB("DataInserimento"), _
                                       RLReadDB("Identificativo"), _
                                       RLReadDB("Tipo"), _
                                       RLReadDB("Codice"), _
                                       TrovaDescrizioneArticoloDaCodice(RLReadDB("Codice")), _
                                       RLReadDB("Qta"), _
                                       "« Modifica Q.tà")
            End While
        End If
        ' The reader is closed before any other command runs, because a MySQL connection allows
        ' only one open reader at a time.
        RLReadDB.Close()
        Griglia.DataSource = DGrigliaRighe
        ' Indice is hidden but is still cell 0, which the selection handlers read to identify the
        ' database row.
        Griglia.Columns("Indice").Visible = False
        Griglia.Columns("Tipo").Visible = False
        Griglia.Columns("Qta").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Griglia.Columns("Qta").DefaultCellStyle.Format = g_FormatoQta
        Griglia.Columns("Qta").DefaultCellStyle.BackColor = Color.WhiteSmoke
        Griglia.Columns("Data").Width = 130
        Griglia.Columns("Identificativo").Width = 120
        Griglia.Columns("Codice").Width = 100
        Griglia.Columns("Descrizione").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Griglia.Columns("Qta").Width = 80
        Griglia.Columns("ModificaQta").Width = 95
        Griglia.Columns("ModificaQta").DefaultCellStyle.Font = New Font("Verdana", 8, FontStyle.Underline)
        Griglia.Columns("ModificaQta").DefaultCellStyle.ForeColor = Color.FromArgb(0, 0, 255)
        Griglia.Visible = True
        ' The title shows the row count and the summed quantity. For example, three rows with Qta
        ' 2, 5 and 1 give "3 / 8".
        Me.Text = "BelneNix    -    Articoli APP (anagrafiche articoli inseriti: " & Griglia.RowCount & "  /  numero articoli: " & ContaNumeroArticoli() & ")"
        Me.Cursor = Cursors.Default
        Griglia.ClearSelection()
    End Sub
    ''' <summary>
    ''' Sums the displayed Qta cell (index 6) of every grid row, parsed back to a number by
    ''' ConvertiInNumero. It reads the bound grid, not the database, so it only gives a current
    ''' total after CaricaArticoli has bound the table.
    ''' </summary>
    Public Function ContaNumeroArticoli() As Double
        Dim QtaTotale As Double = 0
        For I = 0 To Griglia.RowCount - 1
            QtaTotale = QtaTotale + ConvertiInNumero(Griglia.Rows(I).Cells(6).FormattedValue)
        Next I
        Return QtaTotale
    End Function
    ''' <summary>
    ''' Deletes every row of the current type but does not refresh the grid. The caller must reload
    ''' it, as CancellaArticoli_Click does with CaricaArticoli.
    ''' </summary>
    Public Sub ResetElenco()
        Dim WEseguiQuery As New MySqlCommand
        Me.Cursor = Cursors.WaitCursor
        g_Comando = "DELETE from TabellaArticoliTemp where Tipo = @Tipo; "
        WEseguiQuery.CommandText = g_Comando
        WEseguiQuery.Parameters.AddWithValue("@Tipo", TipoArticoli.Text)
        WEseguiQuery.Connection = ConnessioneDB
        WEseguiQuery.ExecuteNonQuery()
        WEseguiQuery.Dispose()
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub CancellaArticoli_Click(sender As Object, e As EventArgs) Handles CancellaArticoli.Click
        ' The "SollerixRead" licence type is blocked from deleting rows.
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If Griglia.RowCount = 0 Then
            MsgBox("Nessuna riga da cancellare!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If MsgBox("Attenzione, cancellare gli articoli visualizzati?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = vbNo Then Exit Sub
        ' The count is captured before the reset, because after the reload RowCount reflects the
        ' emptied table.
        Dim NumeroArticoliCancellati As Integer = Griglia.RowCount
        ResetElenco()
        CaricaArticoli()
        If Not g_DisabilitaLogOperazioni Then ScriviLog(g_Utente, My.Computer.Name, Now, "Cancellazione articoli letti da APP (n° anagrafiche articoli: " & NumeroArticoliCancellati & ")", False)
        F_MsgBox.ShowDialog()
    End Sub
    Private Sub ImportaArticoli_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ImportaArticoli.Click
        ' The "SollerixRead" licence type is blocked from importing quantities.
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If MsgBox("Attenzione, importare le quantità gli articoli visualizzati?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = vbNo Then Exit Sub
        ' The type comparison is case-insensitive because of LCase. Only "inventario" copies
        ' anything; any other type goes straight to the log entry and the confirmation message.
        Select Case LCase(TipoArticoli.Text)
            Case "inventario"
                ' Quantities are copied only while F_Inventario is visible. SalvaInventario is
                ' enabled whether or not that happened.
                If F_Inventario.Visible Then
                    ' Each grid row is compared with each inventory row on displayed text: Codice
                    ' (cell 4) here against cell 1 there. A match writes the quantity into
                    ' inventory cell 11 and bolds cells 1 and 2. If a code appears twice here, the
                    ' later row wins. For example, K=0 "A1" with 3 and then K=2 "A1" with 5 leaves
                    ' 5 in the inventory.
                    For K = 0 To Griglia.RowCount - 1
                        For I = 0 To F_Inventario.Griglia.RowCount - 1
                            If F_Inventario.Griglia.Rows(I).Cells(1).FormattedValue = Griglia.Rows(K).Cells(4).FormattedValue Then
                                F_Inventario.Griglia.Rows(I).Cells(11).Value = ConvertiInNumero(Griglia.Rows(K).Cells(6).FormattedValue)
                                F_Inventario.Griglia.Item(1, I).Style.Font = New Font("Arial", 9, FontStyle.Bold)
                                F_Inventario.Griglia.Item(2, I).Style.Font = New Font("Arial", 9, FontStyle.Bold)
                            End If
                        Next I
                    Next K
                End If
                F_Inventario.SalvaInventario.Enabled = True
        End Select
        If Not g_DisabilitaLogOperazioni Then ScriviLog(g_Utente, My.Computer.Name, Now, "Importazione articoli letti da APP (n° anagrafiche articoli: " & Griglia.RowCount & ")", False)
        MsgBox("Importazione quantità effettuata!", MsgBoxStyle.Information)
    End Sub
    Private Sub Griglia_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Griglia.Click
        ' Any runtime error in this handler is ignored and execution continues with the next
        ' statement.
        On Error Resume Next
        ' A column count of one or less means the grid is empty or being rebuilt by
        ' CaricaArticoli, so the click is ignored.
        If Griglia.SelectedRows.Count = 0 Or Griglia.ColumnCount <= 1 Then
            Exit Sub
        End If
        ' The hidden Indice of the clicked row is kept in IndiceSelezione, which later supplies
        ' the key to InserisciQtaEffettiva.
        IndiceSelezione.Text = Me.Griglia.Rows(Griglia.CurrentRow.Index).Cells(0).FormattedValue
        Select Case Griglia.CurrentCellAddress
            ' The Point case matches only when the current cell is in column 7 of the current row.
            ' Clicks on any other column just record the selection.
            Case New Point(7, Griglia.CurrentRow.Index)

                F_Password.Titolo.Text = "Inserire quantità:"
                ' The input dialog opens pre-filled with the quantity currently shown, and its
                ' answer comes back through g_PasswordValore.
                F_Password.ValoreProposto.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(6).FormattedValue
                F_Password.AbilitaPasswordChar.Checked = False
                F_Password.ShowDialog()
                ' An empty answer is treated as a cancel: the selection is cleared and nothing is
                ' written.
                If g_PasswordValore = "" Then
                    IndiceSelezione.Text = ""
                    Griglia.ClearSelection()
                    Exit Sub
                End If
                InserisciQtaEffettiva(Val(IndiceSelezione.Text), g_PasswordValore)
                ' Reloading shows the stored value and rebuilds the grid, so the selection state
                ' is reset just after.
                CaricaArticoli()
                IndiceSelezione.Text = ""
                Griglia.ClearSelection()
        End Select
        On Error GoTo 0
    End Sub
    Private Sub Griglia_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles Griglia.CellMouseLeave
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub Griglia_CellMouseMove(sender As Object, e As DataGridViewCellMouseEventArgs) Handles Griglia.CellMouseMove
        ' The hand cursor over column 7 marks the edit-quantity cells as clickable.
        If e.ColumnIndex = 7 Then
            Me.Cursor = Cursors.Hand
        Else
            Me.Cursor = Cursors.Default
        End If
    End Sub
    Private Sub Griglia_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles Griglia.ColumnHeaderMouseClick
        IndiceSelezione.Text = ""
        Griglia.ClearSelection()
    End Sub
    Private Sub Griglia_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Griglia.KeyPress
        IndiceSelezione.Text = ""
        Griglia.ClearSelection()
    End Sub
    Private Sub Griglia_SelectionChanged(sender As Object, e As EventArgs) Handles Griglia.SelectionChanged
        On Error Resume Next
        ' Keeps IndiceSelezione in step with the grid, and empties it when no row is selected.
        If Griglia.SelectedRows.Count > 0 Then
            IndiceSelezione.Text = Me.Griglia.Rows(Griglia.CurrentRow.Index).Cells(0).FormattedValue
        Else
            IndiceSelezione.Text = ""
            Griglia.ClearSelection()
        End If
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' A quantity that converts to zero is stored as NULL rather than 0. Str is used because it
    ''' always writes a period as the decimal separator, whatever the locale. For example, if
    ''' ConvertiInNumero gives 12.5 for row 7, the command becomes "UPDATE TabellaArticoliTemp SET
    ''' Qta =  12.5 WHERE Indice = 7".
    ''' </summary>
    Public Sub InserisciQtaEffettiva(ByVal Indice As Long, ByVal Qta As String)
        Dim WEseguiQuery As New MySqlCommand
        g_Comando = "UPDATE TabellaArticoliTemp SET "
        If ConvertiInNumero(Qta) = 0 Then
            g_Comando = g_Comando & "Qta = null "
        Else
            g_Comando = g_Comando & "Qta = " & Str(ConvertiInNumero(Qta)) & " "
        End If
        g_Comando = g_Comando & "WHERE Indice = " & Val(Indice) & ""
        WEseguiQuery.CommandText = g_Comando
        WEseguiQuery.Connection = ConnessioneDB
        WEseguiQuery.ExecuteNonQuery()
        WEseguiQuery.Dispose()
    End Sub
    Public Sub EsportaExcel()
        ' Any failure after this point jumps to L0, which reports the error and offers the text
        ' export instead.
        On Error GoTo L0
        If Griglia.RowCount = 0 Then
            MsgBox("Attenzione, nessun record da esportare!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        SaveFileDialog1.Filter = "File EXCEL|*.xlsx"
        SaveFileDialog1.FileName = "BelneNix_ArticoliAPP"
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file xlsx"
        SaveFileDialog1.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        Dim PercorsoFile As String
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            PercorsoFile = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If
        Dim Cont As Integer
        ProgressBarMenu.Maximum = Griglia.RowCount
        ProgressBarMenu.Value = 0
        'Cancello il file prima dell'esportazione
        If File.Exists(PercorsoFile) Then
            File.Delete(PercorsoFile)
        End If
        Cursor = Cursors.WaitCursor
        ' Excel is driven through late-bound COM automation, so the members of app, wb and sh are
        ' resolved at run time.
        Dim app = CreateObject("Excel.Application") ' Istanza dell'oggetto Excel
        Dim wb = app.Workbooks.Add ' Istanza cartella di lavoro
        Dim sh = wb.Worksheets(1) ' Lavora sul primo foglio
        ' Five grid columns are exported: cells 1, 2, 4, 5 and 6 (Data, Identificativo, Codice,
        ' Descrizione, Qta). The hidden Indice and Tipo columns and the link column are skipped.
        sh.Range("A1").Value = Griglia.Columns(1).HeaderText
        sh.Range("B1").Value = Griglia.Columns(2).HeaderText
        sh.Range("C1").Value = Griglia.Columns(4).HeaderText
        sh.Range("D1").Value = Griglia.Columns(5).HeaderText
        sh.Range("E1").Value = Griglia.Columns(6).HeaderText
        sh.Range("A1").ColumnWidth = 15
        sh.Range("B1").ColumnWidth = 15
        sh.Range("C1").ColumnWidth = 10
        sh.Range("D1").ColumnWidth = 30
        sh.Range("E1").ColumnWidth = 10
        sh.Range("A1:B1:C1:D1:E1").Font.Bold = True
        sh.Range("A1:B1:C1:D1:E1").Interior.Color = Color.Gray
        sh.Range("A1:B1:C1:D1:E1").Font.Color = Color.White
        ' Row 1 holds the headers, so grid row Cont goes to sheet row Cont+2. For example, Cont=0
        ' fills A2 to E2.
        For Cont = 0 To Griglia.RowCount - 1
            Dim Indice As String = "A" & Cont + 2 & ":B" & Cont + 2 & ":C" & Cont + 2 & ":D" & Cont + 2
            ' The text format "@" is applied before the values are written, so Excel keeps them as
            ' text instead of converting them. The quantity cell gets g_FormatoQta instead.
            sh.Range(Indice).NumberFormat = "@"
            Indice = "E" & Cont + 2
            sh.Range(Indice).NumberFormat = g_FormatoQta
            Indice = "A" & Cont + 2
            sh.Range(Indice).Value = Griglia.Rows(Cont).Cells(1).FormattedValue
            Indice = "B" & Cont + 2
            sh.Range(Indice).Value = Griglia.Rows(Cont).Cells(2).FormattedValue
            Indice = "C" & Cont + 2
            sh.Range(Indice).Value = Griglia.Rows(Cont).Cells(4).FormattedValue
            Indice = "D" & Cont + 2
            sh.Range(Indice).Value = Griglia.Rows(Cont).Cells(5).FormattedValue
            Indice = "E" & Cont + 2
            ' The quantity is converted through ConvertiInNumeroPerDB rather than written as the
            ' displayed string.
            sh.Range(Indice).Value = ConvertiInNumeroPerDB(Griglia.Rows(Cont).Cells(6).FormattedValue)
            ProgressBarMenu.Value = ProgressBarMenu.Value + 1
        Next Cont
        wb.SaveAs(PercorsoFile)
        app.Quit()
        Cursor = Cursors.Default
        MsgBox("Esportazione completata!", MsgBoxStyle.Information)
        TimerProgressBarEsportazione.Start()
        Me.BringToFront()
        On Error GoTo 0
        Exit Sub
L0:
        Cursor = Cursors.Default
        ' Error 57 is reported as a file in use. Any other error shows its number and description.
        If Err.Number = 57 Then
            MsgBox("File in uso!", MsgBoxStyle.Critical)
        Else
            MsgBox("Esportazione completata con errori:" & vbNewLine & Err.Number & " - " & Err.Description, MsgBoxStyle.Exclamation)
        End If
        If MsgBox("Esportare i dati in un file di testo?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = vbYes Then
            EsportaTXT()
        End If
    End Sub
    ''' <summary>
    ''' Has no error handler of its own. It writes one line per grid row with the same five columns
    ''' as the Excel export, each value followed by ";", and no header line. For example:
    ''' "data;ident;code;desc;qty;".
    ''' </summary>
    Public Sub EsportaTXT()
        SaveFileDialog1.Filter = "File TXT|*.txt"
        SaveFileDialog1.FileName = "BelneNix_ArticoliAPP"
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file txt"
        SaveFileDialog1.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        Dim PercorsoFile As String
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            PercorsoFile = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If
        Dim Cont As Integer
        ProgressBarMenu.Maximum = Griglia.RowCount
        ProgressBarMenu.Value = 0
        'Cancello il file prima dell'esportazione
        If File.Exists(PercorsoFile) Then
            File.Delete(PercorsoFile)
        End If
        Cursor = Cursors.WaitCursor
        'Scrivo il file di testo
        Dim SW As New StreamWriter(PercorsoFile, True)
        For Cont = 0 To Griglia.RowCount - 1
            SW.WriteLine(Griglia.Rows(Cont).Cells(1).FormattedValue & ";" & Griglia.Rows(Cont).Cells(2).FormattedValue & ";" & Griglia.Rows(Cont).Cells(4).FormattedValue & ";" & Griglia.Rows(Cont).Cells(5).FormattedValue & ";" & Griglia.Rows(Cont).Cells(6).FormattedValue & ";")
            ProgressBarMenu.Value = ProgressBarMenu.Value + 1
        Next Cont
        SW.Close()
        Cursor = Cursors.Default
        MsgBox("Esportazione completata!", MsgBoxStyle.Information)
        TimerProgressBarEsportazione.Start()
        Me.BringToFront()
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' A one-shot timer: it runs once after an export to reset the progress bar, then stops itself.
    ''' </summary>
    Private Sub TimerProgressBarEsportazione_Tick(sender As Object, e As EventArgs) Handles TimerProgressBarEsportazione.Tick
        ProgressBarMenu.Value = 0
        TimerProgressBarEsportazione.Stop()
        TimerProgressBarEsportazione.Enabled = False
    End Sub
    Private Sub InExcelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InExcelToolStripMenuItem.Click
        EsportaExcel()
    End Sub
    Private Sub InTXTToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InTXTToolStripMenuItem.Click
        EsportaTXT()
    End Sub
End Class
