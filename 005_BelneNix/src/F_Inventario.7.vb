' Manages part of an inventory form: placeholder labels over four input fields, grid refreshes and
' searches as the user types, a stock import from an Excel sheet, and the database save that
' follows it. The import loads the sheet into the preview grid GrigliaGiacenzeDaImportare. It then
' matches each sheet row against Griglia by article code and writes the quantity into Griglia
' column 11. Next it calls SalvaQtaArticoli, which turns every Griglia row into an UPDATE on
' TabellaRigheInventario, and only then calls AggiornaGriglia. Griglia's column layout is shared
' by both methods: column 0 holds the row key, column 1 the code and column 11 the counted
' quantity.
Imports MySql.Data.MySqlClient

Partial Public Class F_Inventario
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Changing the selection in Campo4 reruns CercaInGriglia. Typing in any field instead goes
    ''' through the KeyUp handlers further down, which call AggiornaGriglia.
    ''' </summary>
    Private Sub Campo4_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Campo4.SelectedIndexChanged
        CercaInGriglia()
    End Sub

#Region "Label Make Up - Campo 1"
    ''' <summary>
    ''' Each LabelCampoN sits over its field as a placeholder. Clicking it hides it and moves the
    ''' focus into the field, so typing lands where the label was drawn.
    ''' </summary>
    Private Sub LabelCampo1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LabelCampo1.Click
        LabelCampo1.Visible = False
        Campo1.Focus()
    End Sub

    ''' <summary>
    ''' Selecting the existing text on entry lets the next keystroke replace the previous value
    ''' instead of appending to it.
    ''' </summary>
    Private Sub Campo1_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Campo1.GotFocus
        LabelCampo1.Visible = False
        If Campo1.Text <> "" Then Campo1.SelectAll()
    End Sub

    ''' <summary>
    ''' On leaving the field, the placeholder returns only if the field was left empty.
    ''' </summary>
    Private Sub Campo1_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Campo1.LostFocus
        If Campo1.Text = "" Then
            LabelCampo1.Visible = True
        Else
            LabelCampo1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' This also covers text cleared by code while the field has no focus. While the field is
    ''' focused, the label stays hidden even when the text is empty.
    ''' </summary>
    Private Sub Campo1_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Campo1.TextChanged
        If Campo1.Text = "" And Campo1.Focused = False Then
            LabelCampo1.Visible = True
        Else
            LabelCampo1.Visible = False
        End If
    End Sub
#End Region


#Region "Label Make Up - Campo 2"
    ''' <summary>
    ''' Same placeholder behaviour as Campo1, applied to Campo2 and LabelCampo2.
    ''' </summary>
    Private Sub LabelCampo2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LabelCampo2.Click
        LabelCampo2.Visible = False
        Campo2.Focus()
    End Sub

    Private Sub Campo2_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Campo2.GotFocus
        LabelCampo2.Visible = False
        If Campo2.Text <> "" Then Campo2.SelectAll()
    End Sub

    Private Sub Campo2_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Campo2.LostFocus
        If Campo2.Text = "" Then
            LabelCampo2.Visible = True
        Else
            LabelCampo2.Visible = False
        End If
    End Sub

    Private Sub Campo2_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Campo2.TextChanged
        If Campo2.Text = "" And Campo2.Focused = False Then
            LabelCampo2.Visible = True
        Else
            LabelCampo2.Visible = False
        End If
    End Sub
#End Region


#Region "Label Make Up - Campo 3"
    ''' <summary>
    ''' Same placeholder behaviour as Campo1, applied to Campo3 and LabelCampo3.
    ''' </summary>
    Private Sub LabelCampo3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LabelCampo3.Click
        LabelCampo3.Visible = False
        Campo3.Focus()
    End Sub

    Private Sub Campo3_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Campo3.GotFocus
        LabelCampo3.Visible = False
        If Campo3.Text <> "" Then Campo3.SelectAll()
    End Sub

    Private Sub Campo3_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Campo3.LostFocus
        If Campo3.Text = "" Then
            LabelCampo3.Visible = True
        Else
            LabelCampo3.Visible = False
        End If
    End Sub

    Private Sub Campo3_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Campo3.TextChanged
        If Campo3.Text = "" And Campo3.Focused = False Then
            LabelCampo3.Visible = True
        Else
            LabelCampo3.Visible = False
        End If
    End Sub
#End Region


#Region "Label Make Up - Campo 4"
    ''' <summary>
    ''' Same placeholder behaviour as Campo1, applied to Campo4 and LabelCampo4.
    ''' </summary>
    Private Sub LabelCampo4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LabelCampo4.Click
        LabelCampo4.Visible = False
        Campo4.Focus()
    End Sub

    Private Sub Campo4_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Campo4.GotFocus
        LabelCampo4.Visible = False
        If Campo4.Text <> "" Then Campo4.SelectAll()
    End Sub

    Private Sub Campo4_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Campo4.LostFocus
        If Campo4.Text = "" Then
            LabelCampo4.Visible = True
        Else
            LabelCampo4.Visible = False
        End If
    End Sub

    Private Sub Campo4_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Campo4.TextChanged
        If Campo4.Text = "" And Campo4.Focused = False Then
            LabelCampo4.Visible = True
        Else
            LabelCampo4.Visible = False
        End If
    End Sub
#End Region

    ''' <summary>
    ''' KeyUp fires on every key release, including arrows and Tab, so the grid refreshes after each
    ''' keystroke in any of the four fields.
    ''' </summary>
    Private Sub Campo1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Campo1.KeyUp
        AggiornaGriglia()
    End Sub

    Private Sub Campo2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Campo2.KeyUp
        AggiornaGriglia()
    End Sub

    Private Sub Campo3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Campo3.KeyUp
        AggiornaGriglia()
    End Sub

    Private Sub Campo4_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Campo4.KeyUp
        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' Imports counted quantities from the sheet Foglio1. Each sheet row whose Codice equals a
    ''' Griglia code in column 1 overwrites that row's column 11 with its Qta. Matched and unmatched
    ''' rows are counted for the final message, and the result is then persisted.
    ''' </summary>
    Private Sub ImportaGiacenzeDaExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportaGiacenzeDaExcel.Click

        Dim f_Percorso As String
        Dim Connessione As OleDb.OleDbConnection
        Dim Adattatore As OleDb.OleDbDataAdapter
        Dim ds As DataSet
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim ColonnaCodice As Integer
        Dim ColonnaGiacenze As Integer
        Dim GiacenzaPresenteInFileExcel As Boolean
        Dim ImportateCorrettamente As Integer
        Dim NonImportate As Integer
        Dim PrimaRiga As Integer
        Dim PrimaColonna As Integer
        Dim ColonnaCodiceTrovata As Boolean
        Dim ColonnaQtaTrovata As Boolean

        Dim risposta As MsgBoxResult

        ' With both starts at zero, every data row and every column of the sheet is copied. The
        ' provider takes the column names from the sheet's first row, and the header search below
        ' relies on those names.
        PrimaRiga = 0
        PrimaColonna = 0
        ColonnaCodiceTrovata = False
        ColonnaQtaTrovata = False

        MsgBox("Attenzione, il file Excel dal quale importare le giacenze attuali deve rispettare le seguenti caratteristiche: " & vbCrLf & vbCrLf & _
               "- Formato File: Excel 97/2003 .xls" & vbCrLf & _
               "- Nome Foglio: ""Foglio1""" & vbCrLf & _
               "- Presenza colonna denominata: ""Codice""" & vbCrLf & _
               "- Presenza colonna denominata: ""Qta""", MsgBoxStyle.Information)

        ' DefaultButton2 makes No the default answer, so pressing Enter cancels the import.
        risposta = MsgBox("Procedere con l'importazione?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2)

        If risposta = MsgBoxResult.No Then
            Exit Sub
        End If

        ColonnaCodice = 0
        ColonnaGiacenze = 0
        ImportateCorrettamente = 0
        NonImportate = 0

        GiacenzaPresenteInFileExcel = False

        ' The preview grid is detached and stripped of columns, so the earlier import's layout
        ' does not survive before the columns are added by hand below.
        GrigliaGiacenzeDaImportare.DataSource = Nothing
        GrigliaGiacenzeDaImportare.RowCount = 1
        GrigliaGiacenzeDaImportare.CurrentCell = Nothing
        GrigliaGiacenzeDaImportare.ColumnCount = 0
        GrigliaGiacenzeDaImportare.Refresh()

        OpenFileDialog1.Filter = "File Excel|*.xls;|Tutti i file|*.*"""
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Title = "Seleziona File Excel ..."
        OpenFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

        ' Cancelling the dialog leaves both grids and the database untouched.
        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            f_Percorso = OpenFileDialog1.FileName

        Else

            Exit Sub

        End If

        Connessione = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source='" & _
                                                f_Percorso & " '; Extended Properties=Excel 8.0;")
        Adattatore = New OleDb.OleDbDataAdapter("select * from [Foglio1$]", Connessione)
        ds = New DataSet()
        ' Fill opens the connection if needed and loads the whole sheet into ds.Tables(0).
        Adattatore.Fill(ds)

        ' Each grid column is named "Colonna" plus its index and headed with the sheet's column
        ' name. Because PrimaColonna is 0, grid cell i matches DataTable column i.
        For i = PrimaColonna To ds.Tables(0).Columns.Count - 1
            GrigliaGiacenzeDaImportare.Columns.Add("Colonna" & i, ds.Tables(0).Columns(i).ColumnName)
        Next

        For j = PrimaRiga To ds.Tables(0).Rows.Count - 1
            ' Rows.Add appends a row, and RowCount - 1 then addresses that new row for filling.
            GrigliaGiacenzeDaImportare.Rows.Add()
            For i = PrimaColonna To ds.Tables(0).Columns.Count - 1
                GrigliaGiacenzeDaImportare.Rows(GrigliaGiacenzeDaImportare.RowCount - 1).Cells(i).Value = ds.Tables(0).Rows(j)(i)
                GrigliaGiacenzeDaImportare.Rows(GrigliaGiacenzeDaImportare.RowCount - 1).ReadOnly = True
            Next
        Next

        Connessione.Close()

        Cursor = Cursors.WaitCursor

        ' The maximum equals the worst case of the nested scan, one step per pair of rows. For
        ' example, 200 inventory rows and 50 sheet rows give 10000.
        ProgressBarMenu.Maximum = Griglia.RowCount * GrigliaGiacenzeDaImportare.RowCount
        ProgressBarMenu.Value = 0

        ColonnaCodiceTrovata = False
        ColonnaQtaTrovata = False

        ' Headers are compared case-insensitively, so "CODICE" or "qta" also match. If a name
        ' appears twice, the later column wins.
        For i = 0 To GrigliaGiacenzeDaImportare.ColumnCount - 1
            If LCase(GrigliaGiacenzeDaImportare.Columns(i).HeaderText) = LCase("Codice") Then
                ColonnaCodice = i
                ColonnaCodiceTrovata = True
            End If
            If LCase(GrigliaGiacenzeDaImportare.Columns(i).HeaderText) = LCase("Qta") Then
                ColonnaGiacenze = i
                ColonnaQtaTrovata = True
            End If
        Next

        ' The method exits before Griglia is touched. When both columns are missing, only the
        ' Codice message is shown.
        If ColonnaCodiceTrovata = False Or ColonnaQtaTrovata = False Then
            If ColonnaCodiceTrovata = False Then
                MsgBox("Attenzione, colonna ""Codice"" non trovata nel file Excel.")
                Cursor = Cursors.Default
            ElseIf ColonnaQtaTrovata = False Then
                MsgBox("Attenzione, colonna ""Qta"" non trovata nel file Excel.")
                Cursor = Cursors.Default
            End If
            Exit Sub
        End If

        ' Codes are compared by their displayed text. The first matching Griglia row takes the
        ' value and the search stops, so a code repeated in Griglia updates only its first row. A
        ' code repeated in the sheet is overwritten by its later row.
        For k = 0 To GrigliaGiacenzeDaImportare.RowCount - 1

            GiacenzaPresenteInFileExcel = False

            For w = 0 To Griglia.RowCount - 1

                ProgressBarMenu.Value = ProgressBarMenu.Value + 1
                ProgressBarMenu.Refresh()

                Cursor = Cursors.WaitCursor

                If Griglia.Rows(w).Cells(1).FormattedValue = GrigliaGiacenzeDaImportare.Rows(k).Cells(ColonnaCodice).FormattedValue Then

                    'L'articolo è presente nell'inventario
                    Griglia.Rows(w).Cells(11).Value = ConvertiInNumero(GrigliaGiacenzeDaImportare.Rows(k).Cells(ColonnaGiacenze).FormattedValue)
                    ' The quantity goes through ConvertiInNumero before being stored in column 11.
                    ImportateCorrettamente = ImportateCorrettamente + 1

                    GiacenzaPresenteInFileExcel = True

                    ' A match jumps the progress bar to the end of this sheet row's block. With
                    ' 200 inventory rows and k = 2 it becomes 600, the same value an unmatched
                    ' scan reaches by stepping.
                    ProgressBarMenu.Value = Griglia.RowCount * (k + 1)
                    ProgressBarMenu.Refresh()

                    Exit For

                End If

            Next

            ' A sheet row with no matching code in Griglia counts as not imported.
            If GiacenzaPresenteInFileExcel = False Then
                NonImportate = NonImportate + 1
            End If

        Next

        ' Saving sends column 11 of every Griglia row, including rows the sheet did not mention.
        SalvaQtaArticoli()

        AggiornaGriglia()

        Griglia.ClearSelection()
        GrigliaGiacenzeDaImportare.ClearSelection()

        Cursor = Cursors.Default

        TimerProgressBarEsportazione.Start()

        MsgBox("Giacenze importate correttamente: " & ImportateCorrettamente & vbCrLf & _
               "Corrispondenze non trovate: " & NonImportate, MsgBoxStyle.Information)


    End Sub

    ''' <summary>
    ''' Builds one UPDATE per Griglia row, setting QtaEffettiva from column 11 (Null when blank)
    ''' where Indice equals column 0. It joins the statements with ";" into batches of 100, stores
    ''' the batches in ElencoComandiUpdate, and runs them in order on ConnessioneDB between the
    ''' BloccaSblocca "Blocca" and "Sblocca" calls.
    ''' </summary>
    Sub SalvaQtaArticoli()

        Dim k As Long
        Dim comando As MySqlCommand
        Dim i As Integer
        Dim riga As Integer
        Dim c1 As Integer
        Dim Blocco As Integer
        Dim ComandoSQL As String
        Dim NumeroComandi As Integer

        ' Slots 1 to 1000 hold batches. An empty string marks a free slot and, during execution,
        ' the end of the list.
        Dim ElencoComandiUpdate(1000) As String

        Dim RigheTotaliPerProgressBar As Integer


        comando = New MySqlCommand

        BloccaSblocca("Blocca", "")

        ComandoSQL = ""

        riga = 0
        c1 = 0
        Blocco = 0
        NumeroComandi = 0

        For k = 1 To 1000
            ElencoComandiUpdate(k) = ""
        Next

        RigheTotaliPerProgressBar = Griglia.RowCount

        For i = 0 To Griglia.RowCount - 1

            riga = riga + 1

            ' g_Comando is rebuilt from scratch for each row, then appended to the running batch
            ' text.
            g_Comando = "UPDATE TabellaRigheInventario SET "

            If Griglia.Rows(i).Cells(11).FormattedValue <> "" Then
                ' Str always writes a period as decimal separator and puts a leading space before
                ' non-negative numbers. For example, 12.5 becomes " 12.5".
                g_Comando = g_Comando & "QtaEffettiva = " + Str(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(11).FormattedValue)) + " "
            Else
                g_Comando = g_Comando & "QtaEffettiva = " & "Null" & " "
            End If

            ' Val reads the leading number of the key text, and text that does not start with a
            ' digit yields 0.
            g_Comando = g_Comando & "WHERE Indice = " & Val(Griglia.Rows(i).Cells(0).FormattedValue) & ""
            ComandoSQL = ComandoSQL & g_Comando & ";"

            c1 = c1 + 1

            Blocco = Blocco + 1

            ' Every 100th statement closes a batch. Because slots fill in order, the free slot
            ' found is always NumeroComandi + 1.
            If c1 Mod 100 = 0 Then

                For k = 1 To 1000
                    If ElencoComandiUpdate(k) = "" Then
                        ElencoComandiUpdate(k) = ComandoSQL
                        NumeroComandi = NumeroComandi + 1
                        Exit For
                    End If
                Next

                ComandoSQL = ""
                Blocco = 0

            ElseIf c1 > RigheTotaliPerProgressBar - (RigheTotaliPerProgressBar Mod 100) And Blocco = RigheTotaliPerProgressBar Mod 100 Then

                For k = 1 To 1000
                    If ElencoComandiUpdate(k) = "" Then
                        ElencoComandiUpdate(k) = ComandoSQL
                        NumeroComandi = NumeroComandi + 1
                        Exit For
                    End If
                Next

                ComandoSQL = ""
                Blocco = 0

            End If

        Next

        ' The progress bar counts batches, not rows.
        Me.ProgressBar1.Maximum = NumeroComandi
        Me.ProgressBar1.Value = 0

        ' Batches run in slot order, and the loop stops at the first empty slot.
        For k = 1 To 1000

            If ElencoComandiUpdate(k) <> "" Then


                comando.CommandText = ElencoComandiUpdate(k)

                comando.Connection = ConnessioneDB

                comando.ExecuteNonQuery()
                comando.Dispose()

                ' DoEvents lets the form repaint between batches.
                Application.DoEvents()

                Me.ProgressBar1.Value = Me.ProgressBar1.Value + 1
                Me.ProgressBar1.Refresh()


            Else
                Exit For
            End If

        Next

        ' The unlock comes only after every batch has been executed.
        BloccaSblocca("Sblocca", "")

        Me.ProgressBar1.Value = 0
    End Sub


#Region "Esportazione Griglia TXT e EXCEL"

    ''' <summary>
    ''' The export menu entries pass straight to EsportaExcel and EsportaTXT.
    ''' </summary>
    Private Sub InExcelToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles InExcelToolStripMenuItem.Click
        EsportaExcel()
    End Sub

    Private Sub InTXTToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles InTXTToolStripMenuItem.Click
        EsportaTXT()
    End Sub

#End Region


End Class
