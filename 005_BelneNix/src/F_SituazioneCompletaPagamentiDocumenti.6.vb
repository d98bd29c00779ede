' Exports the rows of the Griglia grid either to an Excel workbook, built through late-bound COM
' automation, or to a semicolon-separated text file. It also manages the filter inputs:
' placeholder labels over the RagioneSociale, Dal and Al fields, and date picking through
' F_Calendario. A filter change enables VisualizzaSituazione. Both exports share SaveFileDialog1
' and ProgressBarMenu, and TimerProgressBarEsportazione resets the bar after a successful export.
' If the Excel export fails, its error handler offers the text export as a fallback, and the date
' pickers exchange values with F_Calendario through the shared g_DataSelezionata.
Partial Public Class F_SituazioneCompletaPagamentiDocumenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes grid columns 3 to 7 into sheet columns A to E, with headers in row 1 and data from
    ''' row 2. For example, grid row 0 lands in A2:E2 and grid row 9 in A11:E11.
    ''' </summary>
    Sub EsportaExcel()
        Dim i As Integer
        Dim NomeFileExcel As String
        Dim ApriExcel As Object
        Dim ApriFoglio As Object
        Dim NumeroRiga As String

        ' Any runtime error from here jumps to errori, which restores the cursor, reports the
        ' error and offers the text export.
        On Error GoTo errori
        If Griglia.RowCount = 0 Then
            MsgBox("Attenzione, nessun record da esportare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        SaveFileDialog1.Filter = "File EXCEL|*.xlsx"
        SaveFileDialog1.FileName = "BelneNix_SituazionePagamentiDocumenti"
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file xlsx"
        SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            NomeFileExcel = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        ' Each exported row adds 1 to the bar, so it ends exactly at Maximum; with 25 rows it goes
        ' from 0 to 25.
        ProgressBarMenu.Maximum = Griglia.RowCount
        ProgressBarMenu.Value = 0

        ' The chosen file is removed first so that SaveAs writes a new file; a failure here also
        ' goes to errori.
        If IO.File.Exists(NomeFileExcel) Then
            IO.File.Delete(NomeFileExcel)
        End If

        Cursor = Cursors.WaitCursor

        ' ApriExcel and ApriFoglio are declared As Object, so every Excel member below is resolved
        ' at run time. If Excel cannot be created, the error goes to errori.
        ApriExcel = CreateObject("Excel.Application")
        ApriFoglio = ApriExcel.Workbooks.Add
        With ApriFoglio.Worksheets(1)
            .Range("A1").Value = Griglia.Columns(3).HeaderText
            .Range("B1").Value = Griglia.Columns(4).HeaderText
            .Range("C1").Value = Griglia.Columns(5).HeaderText
            .Range("D1").Value = Griglia.Columns(6).HeaderText
            .Range("E1").Value = Griglia.Columns(7).HeaderText

            ' Column A gets a fixed width of 50, while columns B to E all share the width held in
            ' NumeroColonnaTabellaDocumentiRagioneSociale.
            .Range("A1").ColumnWidth = 50
            .Range("B1").ColumnWidth = NumeroColonnaTabellaDocumentiRagioneSociale
            .Range("C1").ColumnWidth = NumeroColonnaTabellaDocumentiRagioneSociale
            .Range("D1").ColumnWidth = NumeroColonnaTabellaDocumentiRagioneSociale
            .Range("E1").ColumnWidth = NumeroColonnaTabellaDocumentiRagioneSociale

            .Range("A1:B1:C1:D1:E1").Font.Bold = True
            .Range("A1:B1:C1:D1:E1").Interior.Color = Color.Gray
            .Range("A1:B1:C1:D1:E1").Font.Color = Color.White

            For i = 0 To Griglia.RowCount - 1
                NumeroRiga = "A" & i + 2 ' i + 2 perchè la prima riga 1 è già riempita
                ' Each row's formats are set before its values, so the column A text keeps the
                ' text format and columns B to E use g_FormatoNumeri.
                .Range(NumeroRiga).NumberFormat = "@"
                NumeroRiga = "B" & i + 2 & ":" & "C" & i + 2 & ":" & "D" & i + 2 & ":" & "E" & i + 2
                .Range(NumeroRiga).NumberFormat = g_FormatoNumeri
                NumeroRiga = "A" & i + 2 ' i + 2 perchè la prima riga 1 è già riempita
                .Range(NumeroRiga).Value = Griglia.Rows(i).Cells(3).FormattedValue

                NumeroRiga = "B" & i + 2
                ' A non-empty cell is passed through ConvertiInNumeroPerDB before being written,
                ' and an empty cell is written as an empty string. The same rule repeats for
                ' columns C, D and E.
                If Griglia.Rows(i).Cells(4).FormattedValue <> "" Then
                    .Range(NumeroRiga).Value = ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(4).FormattedValue)
                Else
                    .Range(NumeroRiga).Value = ""
                End If

                NumeroRiga = "C" & i + 2
                If Griglia.Rows(i).Cells(5).FormattedValue <> "" Then
                    .Range(NumeroRiga).Value = ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(5).FormattedValue)
                Else
                    .Range(NumeroRiga).Value = ""
                End If

                NumeroRiga = "D" & i + 2
                If Griglia.Rows(i).Cells(6).FormattedValue <> "" Then
                    .Range(NumeroRiga).Value = ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(6).FormattedValue)
                Else
                    .Range(NumeroRiga).Value = ""
                End If

                NumeroRiga = "E" & i + 2
                If Griglia.Rows(i).Cells(7).FormattedValue <> "" Then
                    .Range(NumeroRiga).Value = ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(7).FormattedValue)
                Else
                    .Range(NumeroRiga).Value = ""
                End If

                ProgressBarMenu.Value = ProgressBarMenu.Value + 1
            Next
        End With

        ' The workbook is saved to the chosen path before Excel is closed.
        ApriFoglio.SaveAs(NomeFileExcel)
        ApriExcel.Quit()

        Cursor = Cursors.Default

        MsgBox("Esportazione completata!", MsgBoxStyle.Information)
        ' The timer clears the progress bar on its first tick, so the full bar stays visible until
        ' then.
        TimerProgressBarEsportazione.Start()
        Me.BringToFront()

        On Error GoTo 0
        Exit Sub
errori:
        Cursor = Cursors.Default
        ' Error 57 is reported as the file being in use, and other errors show their number and
        ' description. Either way the user is then asked whether to export to text.
        If Err.Number = 57 Then
            MsgBox("File in uso!", MsgBoxStyle.Critical)
        Else
            MsgBox("Esportazione completata con errori:" & vbNewLine & Err.Number & " - " & Err.Description, MsgBoxStyle.Exclamation)
        End If
        If MsgBox("Esportare i dati in un file di testo?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            EsportaTXT()
        End If
    End Sub
    ''' <summary>
    ''' Writes one line per grid row from cells 3, 5, 6 and 7, each value followed by a semicolon.
    ''' For example, "Rossi", "10,00", "5,00" and "5,00" become "Rossi;10,00;5,00;5,00;".
    ''' </summary>
    Sub EsportaTXT()
        Dim i As Integer
        Dim NomeFileTesto As String

        SaveFileDialog1.Filter = "File TXT|*.txt"
        SaveFileDialog1.FileName = "BelneNix_SituazionePagamentiDocumenti"
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file txt"
        SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            NomeFileTesto = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        ProgressBarMenu.Maximum = Griglia.RowCount
        ProgressBarMenu.Value = 0

        If IO.File.Exists(NomeFileTesto) Then
            IO.File.Delete(NomeFileTesto)
        End If

        Cursor = Cursors.WaitCursor


        ' The writer is opened in append mode, but the file was deleted just above, so the output
        ' starts from an empty file.
        Dim sw As New System.IO.StreamWriter(NomeFileTesto, True)

        For i = 0 To Griglia.RowCount - 1
            sw.WriteLine(Griglia.Rows(i).Cells(3).FormattedValue & ";" & Griglia.Rows(i).Cells(5).FormattedValue & ";" & Griglia.Rows(i).Cells(6).FormattedValue & ";" & Griglia.Rows(i).Cells(7).FormattedValue & ";")
            ProgressBarMenu.Value = ProgressBarMenu.Value + 1
        Next
        sw.Close()

        Cursor = Cursors.Default

        MsgBox("Esportazione completata!", MsgBoxStyle.Information)
        TimerProgressBarEsportazione.Start()
        Me.BringToFront()

        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Runs once per export: it resets the bar, then stops and disables the timer until the next
    ''' export starts it again.
    ''' </summary>
    Private Sub TimerProgressBarEsportazione_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerProgressBarEsportazione.Tick
        ProgressBarMenu.Value = 0
        TimerProgressBarEsportazione.Stop()
        TimerProgressBarEsportazione.Enabled = False
    End Sub
    ' Sub che attiva la combobox RagioneSociale quando si clicca sulla label
    Private Sub LabelRagioneSociale_Click(sender As System.Object, e As System.EventArgs) Handles LabelRagioneSociale.Click
        LabelRagioneSociale.Visible = False
        RagioneSociale.Focus()
    End Sub
    ''' <summary>
    ''' Placeholder pattern: the label hides while the field has focus or text, and shows again only
    ''' when the field is empty and unfocused.
    ''' </summary>
    Private Sub RagioneSociale_GotFocus(sender As Object, e As EventArgs) Handles RagioneSociale.GotFocus
        LabelRagioneSociale.Visible = False
        If RagioneSociale.Text <> "" Then
            RagioneSociale.SelectAll()
        End If
    End Sub
    Private Sub RagioneSociale_LostFocus(sender As Object, e As EventArgs) Handles RagioneSociale.LostFocus
        If RagioneSociale.Text = "" Then
            LabelRagioneSociale.Visible = True
        Else
            LabelRagioneSociale.Visible = False
        End If
    End Sub
    Private Sub RagioneSociale_TextChanged(sender As Object, e As EventArgs) Handles RagioneSociale.TextChanged
        ' The Focused check lets the label reappear when the text is cleared by code while the
        ' field is not focused.
        If RagioneSociale.Text = "" And RagioneSociale.Focused = False Then
            LabelRagioneSociale.Visible = True
        Else
            LabelRagioneSociale.Visible = False
        End If
    End Sub

    Private Sub OmettiDocumentiSaldati_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles OmettiDocumentiSaldati.CheckedChanged

    End Sub

    ''' <summary>
    ''' The refresh button is enabled on mouse release, so only a mouse click on the checkbox
    ''' enables it here; CheckedChanged does nothing.
    ''' </summary>
    Private Sub OmettiDocumentiSaldati_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles OmettiDocumentiSaldati.MouseUp
        VisualizzaSituazione.Enabled = True
    End Sub

    Private Sub Doc_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Doc.SelectedIndexChanged
        ' CodiceDocumento follows Doc by position, so both lists must hold matching items in the
        ' same order.
        CodiceDocumento.SelectedIndex = Doc.SelectedIndex
        VisualizzaSituazione.Enabled = True
    End Sub

    Private Sub ResetDate_Click(sender As System.Object, e As System.EventArgs) Handles ResetDate.Click
        Dal.Text = ""
        Al.Text = ""
        VisualizzaSituazione.Enabled = True
    End Sub

    ''' <summary>
    ''' g_DataSelezionata passes the current Dal text into F_Calendario and holds the chosen date
    ''' afterwards. If it comes back empty, Dal keeps its previous text. On Error Resume Next skips
    ''' any failure in these steps.
    ''' </summary>
    Private Sub LabelDalDocumento_Click(sender As System.Object, e As System.EventArgs) Handles LabelDalDocumento.Click
        On Error Resume Next

        g_DataSelezionata = Dal.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then
            Dal.Text = g_DataSelezionata
        End If

        VisualizzaSituazione.Enabled = True

        ' Moving focus to Dal runs Dal_GotFocus, which hides the label and selects the text.
        Dal.Focus()
        On Error GoTo 0
    End Sub
    Private Sub Dal_GotFocus(sender As Object, e As EventArgs) Handles Dal.GotFocus
        LabelDalDocumento.Visible = False
        If Dal.Text <> "" Then
            Dal.SelectAll()
        End If
    End Sub
    Private Sub Dal_LostFocus(sender As Object, e As EventArgs) Handles Dal.LostFocus
        If Dal.Text = "" Then
            LabelDalDocumento.Visible = True
        Else
            LabelDalDocumento.Visible = False
        End If
        ' On leaving the field, the text is normalized by ConvertiInData, and it is cleared if
        ' IsDateCris does not accept the result.
        Dal.Text = ConvertiInData(Dal.Text)
        If Not IsDateCris(Dal.Text) Then
            Dal.Text = ""
        End If
    End Sub
    Private Sub Dal_TextChanged(sender As Object, e As EventArgs) Handles Dal.TextChanged
        If Dal.Text = "" And Dal.Focused = False Then
            LabelDalDocumento.Visible = True
        Else
            LabelDalDocumento.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same flow as LabelDalDocumento_Click, applied to the end date Al.
    ''' </summary>
    Private Sub LabelAlDocumento_Click(sender As System.Object, e As System.EventArgs) Handles LabelAlDocumento.Click
        On Error Resume Next

        g_DataSelezionata = Al.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then
            Al.Text = g_DataSelezionata
        End If

        VisualizzaSituazione.Enabled = True

        Al.Focus()
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Hides the Al placeholder and selects any existing text so that typing replaces it.
    ''' </summary>
    Private Sub Al_GotFocus(sender As Object, e As EventArgs) Handles Al.GotFocus
        LabelAlDocumento.Visible = False
        If Al.Text <> "" Then
            Al.SelectAll()
        End If
    End Sub

End Class
