' Exports the rows of GrigliaIngresso to an xlsx workbook through late-bound Excel automation. If
' that fails, it offers a semicolon-separated text export instead, and a timer later resets the
' shared progress bar. It also refreshes the form through Aggiorna when display options, the
' selection in Magazzino or the year change, and rebuilds both grids and totals when the ordering
' changes. The Dal and Al date boxes exchange dates with F_Calendario through the shared
' g_DataSelezionata. Each box shows a placeholder label while empty and unfocused, and its text is
' normalized or cleared when it loses focus.
Imports System.IO
Imports Ionic.Zip
Imports System.Drawing.Printing

Partial Public Class F_StatisticheNEW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the grid headers on sheet row 1 and grid row i on sheet row i+2. Any run-time error
    ''' jumps to errExcel, which reports it and offers the text export.
    ''' </summary>
    Public Sub EsportaExcelArticoliIngresso()
        'Excel

        On Error GoTo errExcel

        ' An empty grid stops here, before any dialog is shown or Excel is started.
        If GrigliaIngresso.RowCount = 0 Then
            MsgBox("Attenzione, nessun record da esportare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        SaveFileDialog1.Filter = "File EXCEL|*.xlsx"
        SaveFileDialog1.FileName = "BelneNix_ArticoliIngresso"
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file xlsx"
        SaveFileDialog1.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

        Dim Riga As Integer
        Dim ws As Object
        Dim wb As Object
        Dim Excel As Object
        Dim Percorso As String
        Dim Cella As String

        If SaveFileDialog1.ShowDialog = DialogResult.OK Then
            Percorso = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        ' The bar advances one step per row, so its maximum equals the row count;
        ' TimerProgressBarEsportazione clears it afterwards.
        ProgressBarMenu.Maximum = GrigliaIngresso.RowCount
        ProgressBarMenu.Value = 0

        ' Deleting an existing file first lets SaveAs write to the chosen path; an error raised
        ' here goes to errExcel like any other.
        If System.IO.File.Exists(Percorso) = True Then
            System.IO.File.Delete(Percorso)
        End If

        Me.Cursor = Cursors.WaitCursor

        ' CreateObject binds to the installed Excel at run time, so every member used on Excel, wb
        ' and ws is resolved only when the line executes.
        Excel = CreateObject("Excel.Application")
        wb = Excel.Workbooks.Add
        ws = wb.Worksheets(1)

        'Intestazione
        ws.Range("A1").Value = GrigliaIngresso.Columns(0).HeaderText
        ws.Range("B1").Value = GrigliaIngresso.Columns(1).HeaderText
        ws.Range("C1").Value = GrigliaIngresso.Columns(2).HeaderText
        ws.Range("D1").Value = GrigliaIngresso.Columns(3).HeaderText

        ws.Range("A1").ColumnWidth = 10
        ws.Range("B1").ColumnWidth = 50
        ws.Range("C1").ColumnWidth = 10
        ws.Range("D1").ColumnWidth = 10

        ' The chained range string spans the four header cells A1 to D1.
        ws.Range("A1:B1:C1:D1").Font.Bold = True
        ws.Range("A1:B1:C1:D1").Interior.Color = ColorTranslator.ToOle(Color.Gray)
        ws.Range("A1:B1:C1:D1").Font.Color = ColorTranslator.ToOle(Color.White)

        ' Worked example: grid row 0 goes to sheet row 2, so A2:B2 get text format and C2:D2 get
        ' g_FormatoQta. Text format "@" stores the first two columns as typed rather than
        ' converting them to numbers.
        For Riga = 0 To GrigliaIngresso.RowCount - 1
            Cella = "A" & Riga + 2 & ":" & "B" & Riga + 2
            ws.Range(Cella).NumberFormat = "@"
            Cella = "C" & Riga + 2 & ":" & "D" & Riga + 2
            ws.Range(Cella).NumberFormat = g_FormatoQta
            Cella = "A" & Riga + 2
            ws.Range(Cella).Value = GrigliaIngresso.Rows(Riga).Cells(0).FormattedValue
            Cella = "B" & Riga + 2
            ws.Range(Cella).Value = GrigliaIngresso.Rows(Riga).Cells(1).FormattedValue
            Cella = "C" & Riga + 2
            ' A quantity that ConvertiInNumeroPerDB turns into 0 is written as an empty cell. Any
            ' other value is written as the converted number, so the conversion runs twice for it.
            If ConvertiInNumeroPerDB(GrigliaIngresso.Rows(Riga).Cells(2).FormattedValue) = 0 Then
                ws.Range(Cella).Value = ""
            Else
                ws.Range(Cella).Value = ConvertiInNumeroPerDB(GrigliaIngresso.Rows(Riga).Cells(2).FormattedValue)
            End If
            Cella = "D" & Riga + 2
            If ConvertiInNumeroPerDB(GrigliaIngresso.Rows(Riga).Cells(3).FormattedValue) = 0 Then
                ws.Range(Cella).Value = ""
            Else
                ws.Range(Cella).Value = ConvertiInNumeroPerDB(GrigliaIngresso.Rows(Riga).Cells(3).FormattedValue)
            End If
            ProgressBarMenu.Value = ProgressBarMenu.Value + 1
        Next

        ' After the workbook is saved to the chosen path, Quit closes the Excel instance.
        wb.SaveAs(Percorso)

        Excel.Quit()

        Me.Cursor = Cursors.Default
        MsgBox("Esportazione completata!", MsgBoxStyle.Information)
        ' Starting the timer leaves the full bar visible until the first tick resets it.
        TimerProgressBarEsportazione.Start()
        BringToFront()

        ' Exiting here keeps the success path from falling through into the errExcel messages.
        On Error GoTo 0
        Exit Sub

errExcel:
        Me.Cursor = Cursors.Default
        ' Error 57 is reported as the file being in use; any other error is shown with its number
        ' and description.
        If Err.Number = 57 Then
            MsgBox("File in uso!", MsgBoxStyle.Critical)
        Else
            MsgBox("Esportazione completata con errori:" & vbCrLf & Err.Number & " - " & Err.Description, MsgBoxStyle.Exclamation)
        End If
        ' Answering Yes starts the text export, which asks for its own path.
        If MsgBox("Esportare i dati in un file di testo?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = vbNo Then
            Exit Sub
        Else
            EsportaTXTArticoliIngresso()
        End If

    End Sub

    ''' <summary>
    ''' Writes one line per grid row: the four formatted cell values, each followed by a semicolon,
    ''' e.g. "a;b;c;d;". With an empty grid the loop does not run and an empty file is created.
    ''' </summary>
    Public Sub EsportaTXTArticoliIngresso()

        SaveFileDialog1.Filter = "File TXT|*.txt"
        SaveFileDialog1.FileName = "BelneNix_ArticoliIngresso"
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file txt"
        SaveFileDialog1.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

        Dim Riga As Integer
        Dim Percorso As String

        If SaveFileDialog1.ShowDialog = DialogResult.OK Then
            Percorso = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        ProgressBarMenu.Maximum = GrigliaIngresso.RowCount
        ProgressBarMenu.Value = 0

        If System.IO.File.Exists(Percorso) = True Then
            System.IO.File.Delete(Percorso)
        End If

        Me.Cursor = Cursors.WaitCursor

        ' The writer opens in append mode, but any existing file was deleted just above, so the
        ' output starts empty.
        Dim Writer As New IO.StreamWriter(Percorso, True)

        For Riga = 0 To GrigliaIngresso.RowCount - 1
            ' Values are written exactly as shown in the grid, without the numeric conversion and
            ' zero blanking used in the Excel export.
            Writer.WriteLine(GrigliaIngresso.Rows(Riga).Cells(0).FormattedValue & ";" & GrigliaIngresso.Rows(Riga).Cells(1).FormattedValue & ";" & GrigliaIngresso.Rows(Riga).Cells(2).FormattedValue & ";" & GrigliaIngresso.Rows(Riga).Cells(3).FormattedValue & ";")
            ProgressBarMenu.Value = ProgressBarMenu.Value + 1
        Next

        ' Closing the writer flushes the buffered text to the file.
        Writer.Close()

        Me.Cursor = Cursors.Default
        MsgBox("Esportazione completata!", MsgBoxStyle.Information)
        TimerProgressBarEsportazione.Start()
        BringToFront()

        On Error GoTo 0
        Exit Sub

    End Sub

    ''' <summary>
    ''' Runs once after an export: it clears the bar and stops the timer so the tick does not
    ''' repeat.
    ''' </summary>
    Private Sub TimerProgressBarEsportazione_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerProgressBarEsportazione.Tick
        ProgressBarMenu.Value = 0
        TimerProgressBarEsportazione.Stop()
        TimerProgressBarEsportazione.Enabled = False
    End Sub

#Region "Eventi Componenti"

    ''' <summary>
    ''' Both display toggles recompute the view through Aggiorna on mouse release.
    ''' </summary>
    Private Sub VisualizzaTotaleDocumento_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles VisualizzaTotaleDocumento.MouseUp
        Aggiorna()
    End Sub

    Private Sub VisualizzaTotaleDovuto_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles VisualizzaTotaleDovuto.MouseUp
        Aggiorna()
    End Sub

    Private Sub Magazzino_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Magazzino.SelectedIndexChanged
        ' CodiceMagazzino is read by the same index as Magazzino, so the two lists must stay in
        ' the same order.
        CodiceMagazzino.Text = CodiceMagazzino.Items(Magazzino.SelectedIndex)
        Aggiorna()
    End Sub

    Private Sub OrdinamentoArticoli_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OrdinamentoArticoli.SelectedIndexChanged

        ' Each grid is rebuilt before its totals are recalculated, for the outgoing grid first and
        ' then the incoming one.
        AggiornaGrigliaArticoliUscita()
        CalcolaTotaliArticoliUscita()

        AggiornaGrigliaArticoliIngresso()
        CalcolaTotaliArticoliIngresso()

    End Sub

#End Region

#Region "Calendari"

    Private Sub LabelDal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelDal.Click

        ' With Resume Next, an error in the dialog or the date assignment does not stop Aggiorna
        ' and the focus call.
        On Error Resume Next

        ' The current text goes to F_Calendario through g_DataSelezionata, and the chosen date
        ' comes back the same way. An empty result leaves Dal unchanged.
        g_DataSelezionata = Dal.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then Dal.Text = g_DataSelezionata

        Aggiorna()
        ' Giving Dal focus triggers Dal_GotFocus, which hides the label and selects the text.
        Dal.Focus()

        On Error GoTo 0

    End Sub

    Private Sub Dal_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Dal.GotFocus
        LabelDal.Visible = False
        If Dal.Text <> "" Then Dal.SelectAll()
    End Sub

    ''' <summary>
    ''' Label visibility is decided from the text before ConvertiInData normalizes it. Text that
    ''' IsDateCris rejects is then cleared.
    ''' </summary>
    Private Sub Dal_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Dal.LostFocus

        If Dal.Text = "" Then
            LabelDal.Visible = True
        Else
            LabelDal.Visible = False
        End If

        Dal.Text = ConvertiInData(Dal.Text)
        If IsDateCris(Dal.Text) = False Then
            Dal.Text = ""
        End If

    End Sub

    Private Sub Dal_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dal.TextChanged
        ' The placeholder label shows only while the box is empty and does not have focus, so it
        ' never covers text being typed.
        If Dal.Text = "" And Not Dal.Focused Then
            LabelDal.Visible = True
        Else
            LabelDal.Visible = False
        End If
    End Sub

    Private Sub LabelAl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelAl.Click

        On Error Resume Next

        ' Same calendar exchange as LabelDal_Click, applied to Al.
        g_DataSelezionata = Al.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then Al.Text = g_DataSelezionata

        Aggiorna()
        Al.Focus()

        On Error GoTo 0

    End Sub

    Private Sub Al_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Al.GotFocus
        LabelAl.Visible = False
        If Al.Text <> "" Then Al.SelectAll()
    End Sub

    ''' <summary>
    ''' Same normalization as Dal_LostFocus: converted by ConvertiInData, cleared if IsDateCris
    ''' rejects it.
    ''' </summary>
    Private Sub Al_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Al.LostFocus

        If Al.Text = "" Then
            LabelAl.Visible = True
        Else
            LabelAl.Visible = False
        End If

        Al.Text = ConvertiInData(Al.Text)
        If IsDateCris(Al.Text) = False Then
            Al.Text = ""
        End If

    End Sub

    Private Sub Al_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Al.TextChanged
        If Al.Text = "" And Not Al.Focused Then
            LabelAl.Visible = True
        Else
            LabelAl.Visible = False
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Worked example: Anno "2024" with Mese "Febbraio" gives Dal "01/02/2024" and Al as
    ''' GiorniMese(2, "2024") followed by "/02/2024". An empty Mese gives 01/01 to 31/12 of the
    ''' year. An empty Anno clears both dates and the month. Month text matching no case leaves the
    ''' dates unchanged, and Aggiorna runs in every case.
    ''' </summary>
    Private Sub Anno_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Anno.SelectedIndexChanged

        If Anno.Text = "" Then

            Dal.Text = ""
            Al.Text = ""
            Mese.Text = ""

        Else

            If Mese.Text <> "" Then

                Select Case Mese.Text

                    Case "Gennaio"
                        Dal.Text = "01/01/" & Anno.Text
                        Al.Text = "31/01/" & Anno.Text
                    Case "Febbraio"
                        Dal.Text = "01/02/" & Anno.Text
                        ' February's last day comes from GiorniMese rather than a fixed value,
                        ' because it depends on the year.
                        Al.Text = GiorniMese(2, Anno.Text) & "/02/" & Anno.Text
                    Case "Marzo"
                        Dal.Text = "01/03/" & Anno.Text
                        Al.Text = "31/03/" & Anno.Text
                    Case "Aprile"
                        Dal.Text = "01/04/" & Anno.Text
                        Al.Text = "30/04/" & Anno.Text
                    Case "Maggio"
                        Dal.Text = "01/05/" & Anno.Text
                        Al.Text = "31/05/" & Anno.Text
                    Case "Giugno"
                        Dal.Text = "01/06/" & Anno.Text
                        Al.Text = "30/06/" & Anno.Text
                    Case "Luglio"
                        Dal.Text = "01/07/" & Anno.Text
                        Al.Text = "31/07/" & Anno.Text
                    Case "Agosto"
                        Dal.Text = "01/08/" & Anno.Text
                        Al.Text = "31/08/" & Anno.Text
                    Case "Settembre"
                        Dal.Text = "01/09/" & Anno.Text
                        Al.Text = "30/09/" & Anno.Text
                    Case "Ottobre"
                        Dal.Text = "01/10/" & Anno.Text
                        Al.Text = "31/10/" & Anno.Text
                    Case "Novembre"
                        Dal.Text = "01/11/" & Anno.Text
                        Al.Text = "30/11/" & Anno.Text
                    Case "Dicembre"
                        Dal.Text = "01/12/" & Anno.Text
                        Al.Text = "31/12/" & Anno.Text

                End Select

            Else

                Dal.Text = "01/01/" & Anno.Text
                Al.Text = "31/12/" & Anno.Text

            End If

        End If

        Aggiorna()

    End Sub

    ''' <summary>
    ''' Opens the same calendar exchange as LabelDal_Click, but does not move focus afterwards.
    ''' </summary>
    Private Sub Dal_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dal.DoubleClick

        On Error Resume Next

        g_DataSelezionata = Dal.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then Dal.Text = g_DataSelezionata

        Aggiorna()

        On Error GoTo 0

    End Sub

End Class
