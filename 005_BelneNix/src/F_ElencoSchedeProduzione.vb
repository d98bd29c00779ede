' Lists production sheets from TabellaSchedaProduzione in a grid, filtered by article code,
' description, lot number and a reference-date range, and lets the user open one sheet or export
' the listed rows to an xlsx or semicolon-separated text file. AggiornaGriglia is the single
' rebuild path; load, resets, calendar picks and filter keystrokes all call it, and it recreates
' the columns in a fixed order that the click, export and visibility code address by position.
' Opening a sheet stores the scroll position, selected row and sheet index in globals before
' showing F_SchedaProduzione. Activated later consumes those values, plus a refresh flag, and
' resets them to zero. Window size is read from ResizeForm.ini in the shared folder on Shown and
' handed to SalvaDimensioniDelForm on closing.
Imports MySql.Data.MySqlClient
Imports System.IO

Public Class F_ElencoSchedeProduzione

    ''' <summary>
    ''' Uses the form's own Name as the ini section. Full = "No" applies the stored Width and Height
    ''' and centres the form with integer division; for example a working area 1080 high and a form
    ''' 600 high gives Top = 540 - 300 = 240. Full = "Si" maximizes. Any other value, or a missing
    ''' file, keeps the designer size.
    ''' </summary>
    Private Sub F_ElencoSchedeProduzione_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        If File.Exists(g_CartellaCondivisa + "\ResizeForm.ini") Then
            If LeggiSuIni(g_CartellaCondivisa + "\ResizeForm.ini", Me.Name, "Full", "", False) = "No" Then
                Me.Width = LeggiSuIni(g_CartellaCondivisa + "\ResizeForm.ini", Me.Name, "Width", "", False)
                Me.Height = LeggiSuIni(g_CartellaCondivisa + "\ResizeForm.ini", Me.Name, "Height", "", False)
                Me.Top = My.Computer.Screen.WorkingArea.Height \ 2 - Me.Height \ 2
                Me.Left = My.Computer.Screen.WorkingArea.Width \ 2 - Me.Width \ 2
            Else
                If LeggiSuIni(g_CartellaCondivisa + "\ResizeForm.ini", Me.Name, "Full", "", False) = "Si" Then
                    Me.WindowState = FormWindowState.Maximized
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Runs on every close, whatever the close reason, passing the current size and window state.
    ''' </summary>
    Private Sub F_ElencoSchedeProduzione_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SalvaDimensioniDelForm(Me.Name, Me.Width, Me.Height, Me.WindowState)
    End Sub

    ''' <summary>
    ''' Fires each time the form regains focus, including when the user comes back from
    ''' F_SchedaProduzione. The value 0 doubles as "nothing pending" for both saved indices.
    ''' </summary>
    Private Sub F_ElencoSchedeProduzione_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        ' If a saved row index is past the end of the reloaded grid, the failing statements are
        ' skipped and the handler carries on.
        On Error Resume Next

        ' The refresh has to come before the scroll and selection restore, so the saved indices
        ' apply to the reloaded rows.
        If g_AggiornaF_ElencoSchedeProduzioneInActivated = True Then
            AggiornaGriglia()
            g_AggiornaF_ElencoSchedeProduzioneInActivated = False
        End If
        If g_PrimaRigaVisualizzata <> 0 Then
            Griglia.FirstDisplayedScrollingRowIndex = g_PrimaRigaVisualizzata
            g_PrimaRigaVisualizzata = 0
        End If
        If g_RigaSelezionataElencoSchedeProduzione <> 0 Then
            Griglia.Focus()
            Griglia.ClearSelection()
            Griglia.Rows(g_RigaSelezionataElencoSchedeProduzione).Selected = True
            ' Copies the hidden Indice cell into the Indice box, so a double-click works without
            ' an extra click first.
            Indice.Text = Griglia.Rows(g_RigaSelezionataElencoSchedeProduzione).Cells(0).FormattedValue
            Griglia.Focus()
        End If
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' The column layout and the first query are built here, after the lot-management flag has been
    ''' read.
    ''' </summary>
    Private Sub F_ElencoSchedeProduzione_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)
        If g_IconaFormImposta Then Me.Icon = g_IconaForm
        Me.Text = "BelneNix    -    Elenco Schede Produzione"

        Griglia.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        Griglia.DefaultCellStyle.ForeColor = Color.Black

        ' Prefills only the lower bound with January 1st of the current year, so the first list
        ' shows this year's sheets and Al stays open-ended.
        Dal.Text = "01/01/" & Now.Year

        ' When no document uses lots, the lot filter is disabled here. AggiornaGriglia also hides
        ' the lot column for the same flag.
        If g_NessunDocumentoConGestioneLotti Then
            NumeroLotto.Enabled = False
            LabelNumeroLotto.Enabled = False
        End If


        AggiornaGriglia()
    End Sub

    Private Sub Chiudi_Click(sender As System.Object, e As System.EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Emptying Indice makes Val(Indice.Text) 0, so Griglia_DoubleClick does nothing until a row is
    ''' picked again.
    ''' </summary>
    Sub PulisciCampiGriglia()
        On Error Resume Next

        Indice.Text = ""
        Griglia.ClearSelection()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch on each call: it clears the binding and columns, composes the
    ''' query from the filter boxes, fills a new DataSet, inserts twelve columns and rebinds.
    ''' </summary>
    Public Sub AggiornaGriglia()
        Dim Accoda As String
        ' The grid stays hidden while it is rebuilt. The binding is cleared before RowCount and
        ' ColumnCount are touched, and AutoGenerateColumns is off so that only the columns built
        ' below appear.
        Griglia.Visible = False
        Griglia.DataSource = Nothing
        Griglia.RowCount = 1
        Griglia.CurrentCell = Nothing
        Griglia.ColumnCount = 0
        Griglia.Refresh()
        Griglia.AutoGenerateColumns = False

        ' The always-true "Indice > 0" lets every optional condition below be appended with a
        ' leading "and".
        Accoda = "Select * From TabellaSchedaProduzione WHERE Indice > 0 "

        ' The test trims the text, but the parameter below uses the text as typed. A blank-only
        ' box adds no condition.
        If Trim(CodiceArticolo.Text) <> "" Then
            Accoda = Accoda + " and CodiceArticoloDaProdurre like @CodiceArticolo "
        End If
        If Trim(DescrizioneArticolo.Text) <> "" Then
            Accoda = Accoda + " and DescrizioneArticoloDaProdurre like @DescrizioneArticolo "
        End If
        If Trim(NumeroLotto.Text) <> "" Then
            Accoda = Accoda + " and NumeroLotto like @NumeroLotto "
        End If
        ' Handles three cases: both dates valid gives an inclusive range, only Dal gives a lower
        ' bound, and only Al gives an upper bound. With neither date valid, no date condition is
        ' added at all.
        If IsDateCris(Dal.Text) And IsDateCris(Al.Text) Then Accoda = Accoda + " and DataRiferimento >= '" & ConvertiInDataPerDBMySQL(DateValue(Dal.Text)) & "'  and DataRiferimento <= '" & ConvertiInDataPerDBMySQL(DateValue(Al.Text)) & "' "
        If IsDateCris(Dal.Text) And Not IsDateCris(Al.Text) Then Accoda = Accoda + " and DataRiferimento >= '" & ConvertiInDataPerDBMySQL(DateValue(Dal.Text)) & "' "
        If Not IsDateCris(Dal.Text) And IsDateCris(Al.Text) Then Accoda = Accoda + " and DataRiferimento <= '" & ConvertiInDataPerDBMySQL(DateValue(Al.Text)) & "' "

        ' Newest sheets come first; sheets with the same date are ordered by number, highest
        ' first.
        Accoda = Accoda + " ORDER BY DataSchedaProduzione DESC, NumeroSchedaProduzione DESC "

        Try
            Dim Data3 As New DataSet
            Dim NomeColonna1 As DataGridViewTextBoxColumn
            Dim NomeColonna1b As DataGridViewTextBoxColumn
            Dim NomeColonna1c As DataGridViewTextBoxColumn
            Dim NomeColonna2 As DataGridViewTextBoxColumn
            Dim NomeColonna3 As DataGridViewTextBoxColumn
            Dim NomeColonna4 As DataGridViewTextBoxColumn
            Dim NomeColonna5 As DataGridViewTextBoxColumn
            Dim NomeColonna5b As DataGridViewTextBoxColumn
            Dim NomeColonna6 As DataGridViewTextBoxColumn
            Dim NomeColonna7 As DataGridViewTextBoxColumn
            Dim NomeColonna7b As DataGridViewTextBoxColumn
            Dim NomeColonna9 As DataGridViewCheckBoxColumn

            ' Each parameter is added under exactly the same Trim test as its placeholder, so
            ' every placeholder in Accoda gets a value. The value is wrapped in % for a substring
            ' match; for example "AB" becomes "%AB%" and matches "XAB1".
            Dim adp4 As New MySqlDataAdapter(Accoda, ConnessioneDB)
            If Trim(CodiceArticolo.Text) <> "" Then
                adp4.SelectCommand.Parameters.AddWithValue("@CodiceArticolo", "%" & CodiceArticolo.Text & "%")
            End If
            If Trim(DescrizioneArticolo.Text) <> "" Then
                adp4.SelectCommand.Parameters.AddWithValue("@DescrizioneArticolo", "%" & DescrizioneArticolo.Text & "%")
            End If
            If Trim(NumeroLotto.Text) <> "" Then
                adp4.SelectCommand.Parameters.AddWithValue("@NumeroLotto", "%" & NumeroLotto.Text & "%")
            End If
            ' If the query or Fill throws, the Catch shows the message and no columns are
            ' inserted.
            adp4.Fill(Data3, "TabellaSchedaProduzione")

            'indice
            NomeColonna1c = New DataGridViewTextBoxColumn()
            ' DataPropertyName binds the column to the SQL column, and Name is the key the column
            ' can be looked up by.
            NomeColonna1c.DataPropertyName = "Indice"
            NomeColonna1c.HeaderText = "Indice"
            NomeColonna1c.Name = "Indice"
            'codice
            NomeColonna1 = New DataGridViewTextBoxColumn()
            NomeColonna1.DataPropertyName = "CodiceSchedaProduzione"
            NomeColonna1.HeaderText = "Codice"
            NomeColonna1.Name = "CodiceSchedaProduzione"
            ' This column and the next three share the Indice box's background colour.
            NomeColonna1.DefaultCellStyle.BackColor = Indice.BackColor
            NomeColonna1.Width = 100
            'tipo scheda produzione
            NomeColonna1b = New DataGridViewTextBoxColumn()
            NomeColonna1b.DataPropertyName = "TipoSchedaProduzione"
            NomeColonna1b.HeaderText = "Tipo"
            NomeColonna1b.Name = "TipoSchedaProduzione"
            NomeColonna1b.DefaultCellStyle.BackColor = Indice.BackColor
            NomeColonna1b.Width = 200
            'numero
            NomeColonna2 = New DataGridViewTextBoxColumn()
            NomeColonna2.DataPropertyName = "NumeroSchedaProduzione"
            NomeColonna2.HeaderText = "N°"
            NomeColonna2.Name = "NumeroSchedaProduzione"
            NomeColonna2.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            NomeColonna2.DefaultCellStyle.BackColor = Indice.BackColor
            NomeColonna2.Width = 50
            'data
            NomeColonna3 = New DataGridViewTextBoxColumn()
            NomeColonna3.DataPropertyName = "DataSchedaProduzione"
            NomeColonna3.HeaderText = "Data"
            NomeColonna3.Name = "DataSchedaProduzione"
            NomeColonna3.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            NomeColonna3.DefaultCellStyle.BackColor = Indice.BackColor
            NomeColonna3.Width = 90
            'data prod
            NomeColonna4 = New DataGridViewTextBoxColumn()
            NomeColonna4.DataPropertyName = "DataRiferimento"
            NomeColonna4.HeaderText = "Data Prod."
            NomeColonna4.Name = "DataRiferimento"
            NomeColonna4.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            NomeColonna4.Width = 90
            'indicearticolo
            NomeColonna5b = New DataGridViewTextBoxColumn()
            NomeColonna5b.DataPropertyName = "IndiceArticoloDaProdurre"
            NomeColonna5b.HeaderText = "IndiceArticoloDaProdurre"
            NomeColonna5b.Name = "IndiceArticoloDaProdurre"
            NomeColonna5b.Width = 65
            'cod articolo
            NomeColonna5 = New DataGridViewTextBoxColumn()
            NomeColonna5.DataPropertyName = "CodiceArticoloDaProdurre"
            NomeColonna5.HeaderText = "Codice"
            NomeColonna5.Name = "CodiceArticoloDaProdurre"
            NomeColonna5.Width = 100
            'descr articolo
            NomeColonna6 = New DataGridViewTextBoxColumn()
            NomeColonna6.DataPropertyName = "DescrizioneArticoloDaProdurre"
            NomeColonna6.HeaderText = "Descrizione"
            NomeColonna6.Name = "DescrizioneArticoloDaProdurre"
            NomeColonna6.Width = 572
            ' Fill mode makes the description column absorb whatever width the other columns leave
            ' free.
            NomeColonna6.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            'numero lotto
            NomeColonna7b = New DataGridViewTextBoxColumn()
            NomeColonna7b.DataPropertyName = "NumeroLotto"
            NomeColonna7b.HeaderText = "N° Lotto"
            NomeColonna7b.Name = "NumeroLotto"
            NomeColonna7b.Width = 120
            'quantita
            NomeColonna7 = New DataGridViewTextBoxColumn()
            NomeColonna7.DataPropertyName = "QuantitaArticoloDaProdurre"
            NomeColonna7.HeaderText = "Q.tà"
            NomeColonna7.Name = "QuantitaArticoloDaProdurre"
            NomeColonna7.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' g_FormatoQta is the same format string that EsportaExcel applies to the quantity
            ' column in the sheet.
            NomeColonna7.DefaultCellStyle.Format = g_FormatoQta
            NomeColonna7.Width = 70
            'stato scheda produzione
            NomeColonna9 = New DataGridViewCheckBoxColumn()
            NomeColonna9.DataPropertyName = "StatoSchedaProduzione"
            NomeColonna9.HeaderText = "Prod."
            NomeColonna9.Name = "StatoSchedaProduzione"
            NomeColonna9.Width = 50

            ' These inserts fix positions 0 to 11. Griglia_Click and Activated read column 0, both
            ' exports read columns 1-5, 7, 8, 10 and 11, and the code below hides columns 0, 6 and
            ' 9. Changing the order would shift all of them.
            Griglia.Columns.Insert(0, NomeColonna1c)
            Griglia.Columns.Insert(1, NomeColonna1)
            Griglia.Columns.Insert(2, NomeColonna1b)
            Griglia.Columns.Insert(3, NomeColonna2)
            Griglia.Columns.Insert(4, NomeColonna3)
            Griglia.Columns.Insert(5, NomeColonna4)
            Griglia.Columns.Insert(6, NomeColonna5b)
            Griglia.Columns.Insert(7, NomeColonna5)
            Griglia.Columns.Insert(8, NomeColonna6)
            Griglia.Columns.Insert(9, NomeColonna7b)
            Griglia.Columns.Insert(10, NomeColonna7)
            Griglia.Columns.Insert(11, NomeColonna9)

            ' Binds through the table's DefaultView, so the grid rows follow the ORDER BY of the
            ' query.
            Griglia.DataSource = Data3.Tables("TabellaSchedaProduzione").DefaultView

        Catch ex As Exception
            MessageBox.Show(ex.Message)

        Finally

        End Try

        ' Indice and IndiceArticoloDaProdurre stay in the grid so code can read them, but the user
        ' never sees them.
        Griglia.Columns(0).Visible = False
        Griglia.Columns(6).Visible = False
        If g_NessunDocumentoConGestioneLotti Then Griglia.Columns(9).Visible = False

        ' Column sorting is disabled, so the grid always shows the query order.
        For NumeroColonna = 0 To Griglia.ColumnCount - 1
            Griglia.Columns(NumeroColonna).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        Griglia.Visible = True
        ' Clearing the selection raises SelectionChanged, which runs PulisciCampiGriglia and
        ' empties Indice.
        Griglia.ClearSelection()

    End Sub

    ''' <summary>
    ''' Clears only the three text filters and leaves the date range as it is.
    ''' </summary>
    Private Sub ResetArticolo_Click(sender As System.Object, e As System.EventArgs) Handles ResetArticolo.Click
        CodiceArticolo.Text = ""
        DescrizioneArticolo.Text = ""
        NumeroLotto.Text = ""
        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' Clearing both dates also drops the start-of-year default set in Load, so the date range no
    ''' longer limits the list.
    ''' </summary>
    Private Sub ResetDate_Click(sender As System.Object, e As System.EventArgs) Handles ResetDate.Click
        Dal.Text = ""
        Al.Text = ""
        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' Each key release in a text filter reruns the whole query, so the list follows the typing.
    ''' </summary>
    Private Sub DescrizioneArticolo_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DescrizioneArticolo.KeyUp
        AggiornaGriglia()
    End Sub

    Private Sub NumeroLotto_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles NumeroLotto.KeyUp
        AggiornaGriglia()
    End Sub

    Private Sub CodiceArticolo_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CodiceArticolo.KeyUp
        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' The calendar exchanges its value through g_DataSelezionata, which is preset here with the
    ''' current text. An empty result keeps the old text, and the grid is refreshed either way.
    ''' </summary>
    Private Sub Dal_DoubleClick(sender As Object, e As System.EventArgs) Handles Dal.DoubleClick
        On Error Resume Next

        g_DataSelezionata = Dal.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then Dal.Text = g_DataSelezionata

        AggiornaGriglia()

        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Refreshes only for a complete valid date or an empty box, so partial input such as "01/0"
    ''' triggers no query.
    ''' </summary>
    Private Sub Dal_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Dal.KeyUp
        If IsDateCris(Dal.Text) Or Dal.Text = "" Then
            AggiornaGriglia()
        End If
    End Sub

    ''' <summary>
    ''' Same calendar round trip as Dal_DoubleClick, applied to the upper bound.
    ''' </summary>
    Private Sub Al_DoubleClick(sender As Object, e As System.EventArgs) Handles Al.DoubleClick
        On Error Resume Next

        g_DataSelezionata = Al.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then Al.Text = g_DataSelezionata

        AggiornaGriglia()

        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Same rule as Dal_KeyUp: refreshes only for a valid date or an empty box.
    ''' </summary>
    Private Sub Al_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Al.KeyUp
        If IsDateCris(Al.Text) Or Al.Text = "" Then
            AggiornaGriglia()
        End If
    End Sub

    ''' <summary>
    ''' Copies the hidden Indice cell of the current row into the Indice box. The ColumnCount test
    ''' skips grids whose columns were not rebuilt.
    ''' </summary>
    Private Sub Griglia_Click(sender As System.Object, e As System.EventArgs) Handles Griglia.Click
        On Error Resume Next

        If Griglia.SelectedRows.Count = 0 Or Griglia.ColumnCount <= 1 Then Exit Sub

        Indice.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(0).FormattedValue

        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Val of the box is 0 when it is empty, so nothing opens without a selection. The scroll
    ''' position and row index saved here are restored in Activated.
    ''' </summary>
    Private Sub Griglia_DoubleClick(sender As Object, e As System.EventArgs) Handles Griglia.DoubleClick
        If Val(Indice.Text) <> 0 Then
            g_PrimaRigaVisualizzata = Griglia.FirstDisplayedScrollingRowIndex
            g_RigaSelezionataElencoSchedeProduzione = Griglia.CurrentRow.Index
            g_IndiceSchedaProduzione = Val(Indice.Text)

            ' Closing the default instance before showing it makes its load run again for the
            ' newly chosen index, even if the form was already open.
            F_SchedaProduzione.Close()
            F_SchedaProduzione.Show()

        End If
    End Sub

    ''' <summary>
    ''' Escape (character 27) clears the selection and the Indice box.
    ''' </summary>
    Private Sub Griglia_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Griglia.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 27 Then
            PulisciCampiGriglia()
        End If
    End Sub

    ''' <summary>
    ''' Suppressing Enter keeps the grid from moving the current cell down a row.
    ''' </summary>
    Private Sub Griglia_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Griglia.KeyDown
        If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True
    End Sub

    ''' <summary>
    ''' Reuses Griglia_Click, whose arguments are ignored, so keyboard navigation updates Indice the
    ''' same way a mouse click does.
    ''' </summary>
    Private Sub Griglia_SelectionChanged(sender As Object, e As System.EventArgs) Handles Griglia.SelectionChanged
        If Griglia.SelectedRows.Count > 0 Then
            Griglia_Click("", Me.AcceptButton)
        Else
            PulisciCampiGriglia()
        End If
    End Sub

    Private Sub Esporta_Click(sender As Object, e As System.EventArgs) Handles Esporta.Click
        EsportaExcel()
    End Sub

    ''' <summary>
    ''' Drives Excel through late-bound COM. Any runtime error jumps to L0, which reports the error
    ''' and offers the text export instead.
    ''' </summary>
    Public Sub EsportaExcel()
        On Error GoTo L0

        Dim CampoLetterale As String
        Dim PercorsoESalvaFile As String
        Dim x As Integer

        ' Stops with a message when the grid has no rows.
        If Griglia.RowCount = 0 Then
            MsgBox("Attenzione, nessun record da esportare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' SALVA ***************************************************
        SaveFileDialog1.Filter = "File EXCEL|*.xlsx"
        SaveFileDialog1.FileName = "BelneNix_Produzioni"
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file xlsx"
        SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            PercorsoESalvaFile = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If
        ' The progress bar advances one step per grid row.
        ProgressBarMenu.Maximum = Griglia.RowCount
        ProgressBarMenu.Value = 0

        ' Deleting an existing file first lets SaveAs write without an overwrite prompt. If the
        ' file is locked, the delete fails and control goes to L0.
        If File.Exists(PercorsoESalvaFile) Then
            File.Delete(PercorsoESalvaFile)
        End If
        '**************************************************
        Me.Cursor = Cursors.WaitCursor
        Dim xlApp
        Dim xlWB
        Dim xlSheet
        xlApp = CreateObject("Excel.Application")
        xlWB = xlApp.Workbooks.Add
        xlSheet = xlWB.Worksheets(1)

        xlSheet.Range("A1").Value = Griglia.Columns(1).HeaderText
        xlSheet.Range("B1").Value = Griglia.Columns(2).HeaderText
        xlSheet.Range("C1").Value = Griglia.Columns(3).HeaderText
        xlSheet.Range("D1").Value = Griglia.Columns(4).HeaderText
        xlSheet.Range("E1").Value = Griglia.Columns(5).HeaderText
        xlSheet.Range("F1").Value = Griglia.Columns(7).HeaderText
        xlSheet.Range("G1").Value = Griglia.Columns(8).HeaderText
        xlSheet.Range("H1").Value = Griglia.Columns(10).HeaderText
        xlSheet.Range("I1").Value = Griglia.Columns(11).HeaderText

        'dimensione colonne
        xlSheet.Range("A1").ColumnWidth = 10
        xlSheet.Range("B1").ColumnWidth = 15
        xlSheet.Range("C1").ColumnWidth = 10
        xlSheet.Range("D1").ColumnWidth = 10
        xlSheet.Range("E1").ColumnWidth = 10
        xlSheet.Range("F1").ColumnWidth = 10
        xlSheet.Range("G1").ColumnWidth = 30
        xlSheet.Range("H1").ColumnWidth = 10
        xlSheet.Range("I1").ColumnWidth = 10
        'grassetto intestazione
        xlSheet.Range("A1:B1:C1:D1:E1:F1:G1:H1:I1").Font.Bold = True
        'sfondo intestazione
        xlSheet.Range("A1:B1:C1:D1:E1:F1:G1:H1:I1").Interior.Color = Color.Gray
        xlSheet.Range("A1:B1:C1:D1:E1:F1:G1:H1:I1").Font.Color = Color.White

        For x = 0 To Griglia.RowCount - 1
            CampoLetterale = "A" & (x + 2).ToString & ":B" & (x + 2).ToString & ":C" & (x + 2).ToString & ":D" & (x + 2).ToString & ":E" & (x + 2).ToString & ":F" & (x + 2).ToString & ":G" & (x + 2).ToString & ":I" & (x + 2).ToString
            xlSheet.Range(CampoLetterale).NumberFormat = "@"

            CampoLetterale = "H" & (x + 2).ToString
            xlSheet.Range(CampoLetterale).NumberFormat = g_FormatoQta

            ' Grid row x goes to sheet row x + 2, because row 1 holds the headers; for example x =
            ' 0 writes to A2.
            CampoLetterale = "A" + (x + 2).ToString
            xlSheet.Range(CampoLetterale).Value = Griglia.Rows(x).Cells(1).FormattedValue

            CampoLetterale = "B" + (x + 2).ToString
            xlSheet.Range(CampoLetterale).Value = Griglia.Rows(x).Cells(2).FormattedValue

            CampoLetterale = "C" + (x + 2).ToString
            xlSheet.Range(CampoLetterale).Value = Griglia.Rows(x).Cells(3).FormattedValue

            CampoLetterale = "D" + (x + 2).ToString
            xlSheet.Range(CampoLetterale).Value = Griglia.Rows(x).Cells(4).FormattedValue

            CampoLetterale = "E" + (x + 2).ToString
            xlSheet.Range(CampoLetterale).Value = Griglia.Rows(x).Cells(5).FormattedValue


            CampoLetterale = "F" + (x + 2).ToString
            xlSheet.Range(CampoLetterale).Value = Griglia.Rows(x).Cells(7).FormattedValue


            CampoLetterale = "G" + (x + 2).ToString
            xlSheet.Range(CampoLetterale).Value = Griglia.Rows(x).Cells(8).FormattedValue


            CampoLetterale = "H" + (x + 2).ToString
            ' The quantity is converted to a number, so Excel applies the numeric format set on H.
            xlSheet.Range(CampoLetterale).Value = ConvertiInNumero(Griglia.Rows(x).Cells(10).FormattedValue)


            'prodotta
            CampoLetterale = "I" + (x + 2).ToString
            ' Same rule as the text export: a state value of 1 is written as "Si", any other value
            ' as "No".
            If Griglia.Rows(x).Cells(11).Value = 1 Then
                xlSheet.Range(CampoLetterale).Value = "Si"
            Else
                xlSheet.Range(CampoLetterale).Value = "No"
            End If


            ProgressBarMenu.Value = ProgressBarMenu.Value + 1
        Next

        ' Saves to the chosen path and then closes the Excel instance.
        xlWB.SaveAs(PercorsoESalvaFile)
        xlApp.Quit()

        Me.Cursor = Cursors.Default
        MsgBox("Esportazione completata!", MsgBoxStyle.Information)
        ' The timer resets the progress bar after the completion message is dismissed.
        TimerProgressBarEsportazione.Start()
        Me.BringToFront()
        On Error GoTo 0
        Exit Sub

' Error handler. It restores the cursor and treats error 57 as a locked file; any other error
' shows its number and description.
L0:
        Me.Cursor = Cursors.Default

        If Err.Number = 57 Then
            MsgBox("File in uso!", MsgBoxStyle.Critical)
        Else
            MsgBox("Esportazione completata con errori:" & Chr(13) & Chr(10) & Err.Number & " - " & Err.Description, MsgBoxStyle.Exclamation)
        End If

        ' Offers the text export as a fallback after a failed Excel export.
        If MsgBox("Esportare i dati in un file di testo?", vbYesNo + vbQuestion) = MsgBoxResult.Yes Then
            EsportaTXT()
        End If

    End Sub

    ''' <summary>
    ''' Writes one line per grid row, with the same columns as the Excel export separated by ";", a
    ''' trailing "Si;" or "No;", and no header line. It has no error handler of its own.
    ''' </summary>
    Public Sub EsportaTXT()

        Dim PercorsoESalvaFile As String
        Dim x As Integer

        ' SALVA ***************************************************
        SaveFileDialog1.Filter = "File TXT|*.txt"
        SaveFileDialog1.FileName = "BelneNix_Produzioni"
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file txt"
        SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            PercorsoESalvaFile = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If
        ProgressBarMenu.Maximum = Griglia.RowCount
        ProgressBarMenu.Value = 0

        ' Opening the writer in append mode therefore always starts from an empty file.
        If File.Exists(PercorsoESalvaFile) Then
            File.Delete(PercorsoESalvaFile)
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim scrittura As StreamWriter
        scrittura = New StreamWriter(PercorsoESalvaFile, True)

        For x = 0 To Griglia.RowCount - 1

            If Griglia.Rows(x).Cells(11).Value = 1 Then
                scrittura.WriteLine(Griglia.Rows(x).Cells(1).FormattedValue & ";" & Griglia.Rows(x).Cells(2).FormattedValue & ";" & Griglia.Rows(x).Cells(3).FormattedValue & ";" & Griglia.Rows(x).Cells(4).FormattedValue & ";" & Griglia.Rows(x).Cells(5).FormattedValue & ";" & Griglia.Rows(x).Cells(7).FormattedValue & ";" & Griglia.Rows(x).Cells(8).FormattedValue & ";" & Griglia.Rows(x).Cells(10).FormattedValue & ";Si;")
            Else
                scrittura.WriteLine(Griglia.Rows(x).Cells(1).FormattedValue & ";" & Griglia.Rows(x).Cells(2).FormattedValue & ";" & Griglia.Rows(x).Cells(3).FormattedValue & ";" & Griglia.Rows(x).Cells(4).FormattedValue & ";" & Griglia.Rows(x).Cells(5).FormattedValue & ";" & Griglia.Rows(x).Cells(7).FormattedValue & ";" & Griglia.Rows(x).Cells(8).FormattedValue & ";" & Griglia.Rows(x).Cells(10).FormattedValue & ";No;")
            End If

            ProgressBarMenu.Value = ProgressBarMenu.Value + 1
        Next

        scrittura.Close()

        Me.Cursor = Cursors.Default
        MsgBox("Esportazione completata!", MsgBoxStyle.Information)
        TimerProgressBarEsportazione.Start()
        Me.BringToFront()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Fires once after an export to empty the progress bar, then stops itself.
    ''' </summary>
    Private Sub TimerProgressBarEsportazione_Tick(sender As Object, e As EventArgs) Handles TimerProgressBarEsportazione.Tick
        ProgressBarMenu.Value = 0
        TimerProgressBarEsportazione.Stop()
        TimerProgressBarEsportazione.Enabled = False
    End Sub

    ''' <summary>
    ''' The placeholder label opens the calendar directly and then puts the caret in Dal.
    ''' </summary>
    Private Sub LabelDal_Click(sender As Object, e As System.EventArgs) Handles LabelDal.Click
        On Error Resume Next

        g_DataSelezionata = Dal.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then Dal.Text = g_DataSelezionata

        AggiornaGriglia()

        Dal.Focus()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' The placeholder label hides while the box has focus, and existing text is selected so typing
    ''' replaces it.
    ''' </summary>
    Private Sub Dal_GotFocus(sender As Object, e As System.EventArgs) Handles Dal.GotFocus
        LabelDal.Visible = False
        If Dal.Text <> "" Then Dal.SelectAll()
    End Sub

    ''' <summary>
    ''' On leaving the box, the text is normalized with ConvertiInData, and anything still not a
    ''' valid date is cleared. Clearing it raises TextChanged, which shows the label again.
    ''' </summary>
    Private Sub Dal_LostFocus(sender As Object, e As System.EventArgs) Handles Dal.LostFocus
        If Dal.Text = "" Then
            LabelDal.Visible = True
        Else
            LabelDal.Visible = False
        End If

        Dal.Text = ConvertiInData(Dal.Text)
        If Not IsDateCris(Dal.Text) Then Dal.Text = ""

    End Sub

    ''' <summary>
    ''' The label shows only when the box is empty and unfocused. This also covers text cleared by
    ''' code, as in ResetDate_Click.
    ''' </summary>
    Private Sub Dal_TextChanged(sender As Object, e As System.EventArgs) Handles Dal.TextChanged
        If Dal.Text = "" And Not Dal.Focused Then
            LabelDal.Visible = True
        Else
            LabelDal.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same as LabelDal_Click, for the upper bound.
    ''' </summary>
    Private Sub LabelAl_Click(sender As Object, e As System.EventArgs) Handles LabelAl.Click
        On Error Resume Next

        g_DataSelezionata = Al.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then Al.Text = g_DataSelezionata

        AggiornaGriglia()

        Al.Focus()

        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Same placeholder and select-all behaviour as Dal_GotFocus.
    ''' </summary>
    Private Sub Al_GotFocus(sender As Object, e As System.EventArgs) Handles Al.GotFocus
        LabelAl.Visible = False
        If Al.Text <> "" Then Al.SelectAll()
    End Sub

    ''' <summary>
    ''' Same normalization as Dal_LostFocus: invalid dates are cleared when the box loses focus.
    ''' </summary>
    Private Sub Al_LostFocus(sender As Object, e As System.EventArgs) Handles Al.LostFocus
        If Al.Text = "" Then
            LabelAl.Visible = True
        Else
            LabelAl.Visible = False
        End If

        Al.Text = ConvertiInData(Al.Text)
        If Not IsDateCris(Al.Text) Then Al.Text = ""

    End Sub

    ''' <summary>
    ''' Same visibility rule as Dal_TextChanged.
    ''' </summary>
    Private Sub Al_TextChanged(sender As Object, e As System.EventArgs) Handles Al.TextChanged
        If Al.Text = "" And Not Al.Focused Then
            LabelAl.Visible = True
        Else
            LabelAl.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The label sits over the empty box as a placeholder; clicking it passes focus to the field
    ''' underneath.
    ''' </summary>
    Private Sub LabelCodice_Click(sender As Object, e As System.EventArgs) Handles LabelCodice.Click
        LabelCodice.Visible = False
        CodiceArticolo.Focus()
    End Sub

    Private Sub CodiceArticolo_GotFocus(sender As Object, e As System.EventArgs) Handles CodiceArticolo.GotFocus
        LabelCodice.Visible = False
        If CodiceArticolo.Text <> "" Then CodiceArticolo.SelectAll()
    End Sub

    ''' <summary>
    ''' Unlike the date boxes, the text filters are not normalized on leaving; only the placeholder
    ''' is updated.
    ''' </summary>
    Private Sub CodiceArticolo_LostFocus(sender As Object, e As System.EventArgs) Handles CodiceArticolo.LostFocus
        If CodiceArticolo.Text = "" Then
            LabelCodice.Visible = True
        Else
            LabelCodice.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Covers programmatic clears such as ResetArticolo_Click, which empties the box without giving
    ''' it focus.
    ''' </summary>
    Private Sub CodiceArticolo_TextChanged(sender As Object, e As System.EventArgs) Handles CodiceArticolo.TextChanged
        If CodiceArticolo.Text = "" And Not CodiceArticolo.Focused Then
            LabelCodice.Visible = True
        Else
            LabelCodice.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same placeholder behaviour as LabelCodice_Click, for the description filter.
    ''' </summary>
    Private Sub LabelDescrizione_Click(sender As Object, e As System.EventArgs) Handles LabelDescrizione.Click
        LabelDescrizione.Visible = False
        DescrizioneArticolo.Focus()
    End Sub

    Private Sub DescrizioneArticolo_GotFocus(sender As Object, e As System.EventArgs) Handles DescrizioneArticolo.GotFocus
        LabelDescrizione.Visible = False
        If DescrizioneArticolo.Text <> "" Then DescrizioneArticolo.SelectAll()
    End Sub

    Private Sub DescrizioneArticolo_LostFocus(sender As Object, e As System.EventArgs) Handles DescrizioneArticolo.LostFocus
        If DescrizioneArticolo.Text = "" Then
            LabelDescrizione.Visible = True
        Else
            LabelDescrizione.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same visibility rule as CodiceArticolo_TextChanged.
    ''' </summary>
    Private Sub DescrizioneArticolo_TextChanged(sender As Object, e As System.EventArgs) Handles DescrizioneArticolo.TextChanged
        If DescrizioneArticolo.Text = "" And Not DescrizioneArticolo.Focused Then
            LabelDescrizione.Visible = True
        Else
            LabelDescrizione.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The lot label is also disabled in Load when lots are not in use.
    ''' </summary>
    Private Sub LabelNumeroLotto_Click(sender As Object, e As System.EventArgs) Handles LabelNumeroLotto.Click
        LabelNumeroLotto.Visible = False
        NumeroLotto.Focus()
    End Sub

    Private Sub NumeroLotto_GotFocus(sender As Object, e As System.EventArgs) Handles NumeroLotto.GotFocus
        LabelNumeroLotto.Visible = False
        If NumeroLotto.Text <> "" Then NumeroLotto.SelectAll()
    End Sub

    Private Sub NumeroLotto_LostFocus(sender As Object, e As System.EventArgs) Handles NumeroLotto.LostFocus
        If NumeroLotto.Text = "" Then
            LabelNumeroLotto.Visible = True
        Else
            LabelNumeroLotto.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same visibility rule as the other filter boxes.
    ''' </summary>
    Private Sub NumeroLotto_TextChanged(sender As Object, e As System.EventArgs) Handles NumeroLotto.TextChanged
        If NumeroLotto.Text = "" And Not NumeroLotto.Focused Then
            LabelNumeroLotto.Visible = True
        Else
            LabelNumeroLotto.Visible = False
        End If
    End Sub

End Class
