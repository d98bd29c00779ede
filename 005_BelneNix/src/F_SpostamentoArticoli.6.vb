' Manages the article-transfer form's field hints, its quantity checkboxes and its export of the
' transfer grid. Each of the four text fields Campo1 to Campo4 has an overlay label that shows
' only while the field is empty and unfocused; clicking the label hides it and moves focus to the
' field. The Esporta button writes the grid to an Excel workbook through late-bound COM
' automation. If that fails, the user is offered a semicolon-separated text file instead. Both
' exports share the save dialog, the progress bar and the wait cursor, and each starts a timer
' whose tick zeroes the progress bar after the completion message.
Imports System.IO

Partial Public Class F_SpostamentoArticoli
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' QtaProposta is editable only while the manual-quantity box is checked.
    ''' </summary>
    Private Sub InserisciQtaManuale_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InserisciQtaManuale.CheckedChanged

        If InserisciQtaManuale.Checked Then
            QtaProposta.Enabled = True
        Else
            QtaProposta.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Reads InserisciQtaManuale, not its own checkbox, so toggling this box reapplies the same
    ''' rule as the handler above.
    ''' </summary>
    Private Sub InserisciGiacenzaArticolo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InserisciGiacenzaArticolo.CheckedChanged

        If InserisciQtaManuale.Checked Then
            QtaProposta.Enabled = True
        Else
            QtaProposta.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Runs once per export: the bar is zeroed and the timer is stopped and disabled, so it does
    ''' not fire again until an export calls Start.
    ''' </summary>
    Private Sub TimerProgressBarEsportazione_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerProgressBarEsportazione.Tick

        ProgressBarMenu.Value = 0
        TimerProgressBarEsportazione.Stop()
        TimerProgressBarEsportazione.Enabled = False

    End Sub

    ''' <summary>
    ''' The label acts as a placeholder over Campo1. Moving focus here raises Campo1_GotFocus, which
    ''' also keeps the label hidden.
    ''' </summary>
    Private Sub LabelCampo1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelCampo1.Click

        LabelCampo1.Visible = False
        Campo1.Focus()

    End Sub

    Private Sub Campo1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Campo1.GotFocus

        LabelCampo1.Visible = False
        ' Selecting the existing text lets new typing replace it. An empty field has nothing to
        ' select.
        If Not Campo1.Text = "" Then Campo1.SelectAll()

    End Sub

    Private Sub Campo1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Campo1.LostFocus

        ' The hint comes back only when the user leaves the field empty.
        If Campo1.Text = "" Then
            LabelCampo1.Visible = True
        Else
            LabelCampo1.Visible = False
        End If

    End Sub

    Private Sub Campo1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Campo1.TextChanged

        ' The Focused test keeps the hint hidden while the user clears the field during editing.
        ' Text cleared by code while the field is unfocused brings the hint back.
        If Campo1.Text = "" And Campo1.Focused = False Then
            LabelCampo1.Visible = True
        Else
            LabelCampo1.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Campo2, Campo3 and Campo4 repeat the Campo1 hint pattern with their own labels.
    ''' </summary>
    Private Sub LabelCampo2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelCampo2.Click

        LabelCampo2.Visible = False
        Campo2.Focus()

    End Sub

    Private Sub Campo2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Campo2.GotFocus

        LabelCampo2.Visible = False
        If Not Campo2.Text = "" Then Campo2.SelectAll()

    End Sub

    Private Sub Campo2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Campo2.LostFocus

        If Campo2.Text = "" Then
            LabelCampo2.Visible = True
        Else
            LabelCampo2.Visible = False
        End If

    End Sub

    Private Sub Campo2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Campo2.TextChanged

        If Campo2.Text = "" And Campo2.Focused = False Then
            LabelCampo2.Visible = True
        Else
            LabelCampo2.Visible = False
        End If

    End Sub

    Private Sub LabelCampo3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelCampo3.Click

        LabelCampo3.Visible = False
        Campo3.Focus()

    End Sub

    Private Sub Campo3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Campo3.GotFocus

        LabelCampo3.Visible = False
        If Not Campo3.Text = "" Then Campo3.SelectAll()

    End Sub

    Private Sub Campo3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Campo3.LostFocus

        If Campo3.Text = "" Then
            LabelCampo3.Visible = True
        Else
            LabelCampo3.Visible = False
        End If

    End Sub

    Private Sub Campo3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Campo3.TextChanged

        If Campo3.Text = "" And Campo3.Focused = False Then
            LabelCampo3.Visible = True
        Else
            LabelCampo3.Visible = False
        End If

    End Sub

    Private Sub LabelCampo4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelCampo4.Click

        LabelCampo4.Visible = False
        Campo4.Focus()

    End Sub

    Private Sub Campo4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Campo4.GotFocus

        LabelCampo4.Visible = False
        If Not Campo4.Text = "" Then Campo4.SelectAll()

    End Sub

    Private Sub Campo4_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Campo4.LostFocus

        If Campo4.Text = "" Then
            LabelCampo4.Visible = True
        Else
            LabelCampo4.Visible = False
        End If

    End Sub

    Private Sub Campo4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Campo4.TextChanged

        If Campo4.Text = "" And Campo4.Focused = False Then
            LabelCampo4.Visible = True
        Else
            LabelCampo4.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Runs on the worker thread and hands this form, plus a lambda yielding
    ''' F_ComunicazioneDataBaseWeb, to ApriFinestraDaWorker. The form reference is read only when
    ''' the helper invokes the lambda.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork

        ApriFinestraDaWorker(Me, Function() F_ComunicazioneDataBaseWeb)

    End Sub

    ''' <summary>
    ''' Builds a workbook with a header row from the grid's first six columns and one row per grid
    ''' row. On any runtime error it falls back to offering the text export.
    ''' </summary>
    Public Sub EsportaArticoliFileExcel()

        Dim NumeroRiga As Integer
        Dim FileName As String
        Dim FormulaCella As String

        ' From here, any error, including COM errors raised by Excel, jumps to ErroreEsportazione.
        On Error GoTo ErroreEsportazione

        ' An empty grid stops the export before any dialog or Excel instance is opened.
        If GrigliaSpostamento.RowCount = 0 Then
            MsgBox("Attenzione, nessun record da esportare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        SaveFileDialog1.Filter = "File EXCEL|*.xlsx"
        ' The default name joins the transfer number and the date as converted by
        ' ConvertiInDataPerDBMySQL. The .xlsx extension comes from the filter.
        SaveFileDialog1.FileName = "BelneNix_" + "Spostamento_Articoli_" + "N.ro " + NumeroSpostamentoArticoli.Text + " del " + ConvertiInDataPerDBMySQL(DataSpostamentoArticoli.Text)
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file xlsx"
        SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

        'Esco se l'utente non sceglie un path valido
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            FileName = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        'Progress bar: 
        ProgressBarMenu.Maximum = GrigliaSpostamento.RowCount
        ' With Maximum equal to the row count, each loop pass adds one, so the bar is full after
        ' the last row.
        ProgressBarMenu.Value = 0

        ' An existing file at the chosen path is removed first, so SaveAs writes a new file.
        If File.Exists(FileName) = True Then File.Delete(FileName)
        Me.Cursor = Cursors.WaitCursor

        ' Late binding through CreateObject needs Excel installed. Every member call on these
        ' Object variables is resolved at run time.
        Dim xlsApp As Object = CreateObject("Excel.Application")
        Dim WrkBook As Object = xlsApp.Workbooks.Add
        Dim WrkSheet As Object = WrkBook.Worksheets(1)


        'Imposto l'intestazione
        WrkSheet.Range("A1").Value = GrigliaSpostamento.Columns.Item(0).HeaderText
        WrkSheet.Range("B1").Value = GrigliaSpostamento.Columns.Item(1).HeaderText
        WrkSheet.Range("C1").Value = GrigliaSpostamento.Columns.Item(2).HeaderText
        WrkSheet.Range("D1").Value = GrigliaSpostamento.Columns.Item(3).HeaderText
        WrkSheet.Range("E1").Value = GrigliaSpostamento.Columns.Item(4).HeaderText
        WrkSheet.Range("F1").Value = GrigliaSpostamento.Columns.Item(5).HeaderText

        'Formatto ampiezza colonne
        WrkSheet.Range("A1").ColumnWidth = 15
        WrkSheet.Range("B1").ColumnWidth = 60
        WrkSheet.Range("C1").ColumnWidth = 5
        WrkSheet.Range("D1").ColumnWidth = 8
        WrkSheet.Range("E1").ColumnWidth = 25
        WrkSheet.Range("F1").ColumnWidth = 25

        'Formatto lo stile dell'interfaccia
        WrkSheet.Range("A1:B1:C1:D1:E1:F1").Font.Bold = True
        WrkSheet.Range("A1:B1:C1:D1:E1:F1").Interior.Color = System.Drawing.Color.Gray
        WrkSheet.Range("A1:B1:C1:D1:E1:F1").Font.Color = System.Drawing.Color.White

        'Scrivo nel file
        For NumeroRiga = 0 To GrigliaSpostamento.RowCount - 1

            'Formatto le colonne come stringhe
            FormulaCella = "A" + CStr(NumeroRiga + 2) + ":B" + CStr(NumeroRiga + 2) + ":C" + CStr(NumeroRiga + 2) + ":E" + CStr(NumeroRiga + 2) + ":F" + CStr(NumeroRiga + 2)
            ' Example: for NumeroRiga 0 the range is A2:B2:C2:E2:F2. These cells are set to text
            ' format "@" before their values are written, so codes with leading zeros stay as
            ' shown. Column D gets g_FormatoQta instead.
            WrkSheet.Range(FormulaCella).NumberFormat = "@"
            FormulaCella = "D" + CStr(NumeroRiga + 2)
            WrkSheet.Range(FormulaCella).NumberFormat = g_FormatoQta

            'Imposto i valori
            FormulaCella = "A" + CStr(NumeroRiga + 2)
            WrkSheet.Range(FormulaCella).Value = GrigliaSpostamento.Rows(NumeroRiga).Cells(0).FormattedValue
            FormulaCella = "B" + CStr(NumeroRiga + 2)
            WrkSheet.Range(FormulaCella).Value = GrigliaSpostamento.Rows(NumeroRiga).Cells(1).FormattedValue
            FormulaCella = "C" + CStr(NumeroRiga + 2)
            WrkSheet.Range(FormulaCella).Value = GrigliaSpostamento.Rows(NumeroRiga).Cells(2).FormattedValue
            FormulaCella = "D" + CStr(NumeroRiga + 2)
            ' The quantity goes through ConvertiInNumeroPerDB so the cell receives a number that
            ' g_FormatoQta can format, not the grid's display text.
            WrkSheet.Range(FormulaCella).Value = ConvertiInNumeroPerDB(GrigliaSpostamento.Rows(NumeroRiga).Cells(3).FormattedValue)
            FormulaCella = "E" + CStr(NumeroRiga + 2)
            WrkSheet.Range(FormulaCella).Value = GrigliaSpostamento.Rows(NumeroRiga).Cells(4).FormattedValue
            FormulaCella = "F" + CStr(NumeroRiga + 2)
            WrkSheet.Range(FormulaCella).Value = GrigliaSpostamento.Rows(NumeroRiga).Cells(5).FormattedValue
            ProgressBarMenu.Value = ProgressBarMenu.Value + 1

        Next NumeroRiga

        'Salvo
        WrkBook.SaveAs(FileName)
        xlsApp.Quit()
        Me.Cursor = Cursors.Default
        MsgBox("Esportazione completata!", MsgBoxStyle.Information)
        ' The timer's tick zeroes the bar once the user has seen the message.
        TimerProgressBarEsportazione.Start()
        Me.BringToFront()

        ' Exit Sub keeps the success path from falling into the error block.
        On Error GoTo 0
        Exit Sub
ErroreEsportazione:
        Me.Cursor = Cursors.Default

        ' Error 57 is reported as a file in use; any other error shows its number and description.
        If Err.Number = 57 Then
            MsgBox("File in uso!", MsgBoxStyle.Critical)
        Else
            MsgBox("Esportazione completata con errori:" & vbNewLine & CStr(Err.Number) & " - " & Err.Description(), MsgBoxStyle.Exclamation)
        End If

        ' The text export opens its own save dialog, so the user chooses a new path.
        If MsgBox("Esportare i dati in un file di testo?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then EsportaArticoliFileTXT()

    End Sub

    ''' <summary>
    ''' Writes one line per grid row with the first six cells' display values, with no header line.
    ''' </summary>
    Public Sub EsportaArticoliFileTXT()

        Dim NumeroRiga As Integer
        Dim Fileopen As StreamWriter
        Dim FileName As String

        SaveFileDialog1.Filter = "File TXT|*.txt"
        SaveFileDialog1.FileName = "BelneNix_" + "Spostamento_Articoli_" + "N.ro " + NumeroSpostamentoArticoli.Text + " del " + ConvertiInDataPerDBMySQL(DataSpostamentoArticoli.Text)
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file txt"
        SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

        'Esco se l'utente non sceglie un path valido
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            FileName = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        'Progress bar:
        ProgressBarMenu.Maximum = GrigliaSpostamento.RowCount
        ProgressBarMenu.Value = 0

        ' The writer below opens in append mode, so deleting first makes the result a fresh file
        ' rather than an extension of an old one.
        If File.Exists(FileName) = True Then File.Delete(FileName)
        Me.Cursor = Cursors.WaitCursor

        'Apro lo stream in formato TXT
        Fileopen = New StreamWriter(FileName, True)


        'Scrivo le righe nel file
        For NumeroRiga = 0 To GrigliaSpostamento.RowCount - 1
            ' Example line: code;description;unit;quantity;from;to; with a trailing separator.
            ' Values are written as displayed and are not quoted.
            Fileopen.WriteLine(GrigliaSpostamento.Rows(NumeroRiga).Cells(0).FormattedValue & ";" & GrigliaSpostamento.Rows(NumeroRiga).Cells(1).FormattedValue & ";" & GrigliaSpostamento.Rows(NumeroRiga).Cells(2).FormattedValue & ";" & GrigliaSpostamento.Rows(NumeroRiga).Cells(3).FormattedValue & ";" & GrigliaSpostamento.Rows(NumeroRiga).Cells(4).FormattedValue & ";" & GrigliaSpostamento.Rows(NumeroRiga).Cells(5).FormattedValue & ";")
            ProgressBarMenu.Value = ProgressBarMenu.Value + 1
        Next NumeroRiga

        'Salvo e chiudo
        Fileopen.Close()
        Me.Cursor = Cursors.Default
        MsgBox("Esportazione completata!", MsgBoxStyle.Information)
        TimerProgressBarEsportazione.Start()
        Me.BringToFront()

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' The button always starts with Excel; the text format is reachable only through the fallback
    ''' prompt.
    ''' </summary>
    Private Sub Esporta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Esporta.Click
        'Esporto in Excel
        EsportaArticoliFileExcel()
        Exit Sub
    End Sub

End Class
