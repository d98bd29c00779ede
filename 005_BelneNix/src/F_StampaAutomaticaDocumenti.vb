' Lists the documents of one type and date range in a grid where every row starts ticked, then
' prints or exports the ticked ones in grid order. Cerca_Click fills the grid. For each ticked
' row, ApriDocumento hands the hidden Indice value to F_Documenti, which is reloaded for every
' document. The batch settings live in globals that F_Documenti reads, so they are set just before
' each loop; the PDF flag is cleared after the loop and again when this form closes. Document
' types and their codes come from DataSetGenericoDiAppoggio.
Imports MySql.Data.MySqlClient

''' <summary>
''' Strumenti > Stampa / Esportazione Multipla Documenti. The documents of one type in a date
''' range are listed; the ticked ones are opened one by one in F_Documenti and printed through
''' F_Documenti.StampaAutomatica (printer and copies from g_StampanteStampaAutomaticaDocumenti and
''' g_NumeroCopieStampaAutomaticaDocumenti, set here) or exported through F_Documenti.StampaPdf_Click
''' with g_EsportazioneMultiplaDocumentiInPDF set, which writes each PDF to
''' g_PercorsoFileDaEsportareInPDF \ g_NomeFileDaEsportareInPDF without asking.
''' </summary>
Public Class F_StampaAutomaticaDocumenti

    ''' <summary>
    ''' Document types load first. The date range defaults to the first day of the current month
    ''' through today.
    ''' </summary>
    Private Sub F_StampaAutomaticaDocumenti_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        If g_IconaFormImposta = True Then Me.Icon = g_IconaForm
        Me.Text = "BelneNix    -    Stampa / Esportazione Multipla Documenti"

        Griglia.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        Griglia.DefaultCellStyle.ForeColor = Color.Black
        Griglia.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)

        CaricaDocumenti()

        ' The printer list starts with an empty entry: the default printer of the configuration.
        Stampante.Items.Clear()
        Stampante.Items.Add("")
        For Each NomeStampante As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            Stampante.Items.Add(NomeStampante)
        Next
        Stampante.SelectedIndex = 0
        ' The first copies entry is preselected. Stampa_Click reads it through Val.
        NumeroCopie.SelectedIndex = 0

        DataDal.Text = FormatDateTime(DateSerial(Now.Year, Now.Month, 1), DateFormat.ShortDate)
        DataAl.Text = FormatDateTime(Now.Date, DateFormat.ShortDate)

        ' The grid starts with its columns and no rows. Cerca_Click rebuilds it for every search.
        DimensionaGriglia()
    End Sub

    Private Sub F_StampaAutomaticaDocumenti_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' A batch export left half way must not turn later single exports into silent ones.
        g_EsportazioneMultiplaDocumentiInPDF = False
    End Sub

    Private Sub Chiudi_Click(sender As System.Object, e As System.EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The document types of the cached TabellaTipologieDocumenti, in their menu order; the codes
    ''' sit at the same index in the hidden CodiceDocumento list.
    ''' </summary>
    Sub CaricaDocumenti()
        Documento.Items.Clear()
        CodiceDocumento.Items.Clear()
        ' Select with an empty filter and "Ordinamento" as sort returns all rows ordered by that
        ' column. Index n in Documento matches index n in CodiceDocumento.
        For Each Dato As DataRow In DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Select("", "Ordinamento")
            Documento.Items.Add(Dato("Documento").ToString)
            CodiceDocumento.Items.Add(Dato("Codice").ToString)
        Next
        If Documento.Items.Count > 0 Then Documento.SelectedIndex = 0
    End Sub

    Private Sub Documento_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Documento.SelectedIndexChanged
        ' Keeps the hidden code list in step with the visible one. Cerca_Click reads the code from
        ' CodiceDocumento.Text.
        CodiceDocumento.SelectedIndex = Documento.SelectedIndex
    End Sub

    Private Sub DataDal_DoubleClick(sender As Object, e As EventArgs) Handles DataDal.DoubleClick
        On Error Resume Next
        ' F_Calendario exchanges the date through g_DataSelezionata. It is preloaded with the
        ' current text, and an empty value afterwards leaves the field as it was. Errors in this
        ' handler are ignored.
        g_DataSelezionata = DataDal.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then DataDal.Text = g_DataSelezionata
        On Error GoTo 0
    End Sub

    Private Sub DataAl_DoubleClick(sender As Object, e As EventArgs) Handles DataAl.DoubleClick
        On Error Resume Next
        ' The same exchange as DataDal_DoubleClick, for the end date.
        g_DataSelezionata = DataAl.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then DataAl.Text = g_DataSelezionata
        On Error GoTo 0
    End Sub

    Private Sub DataDal_LostFocus(sender As Object, e As EventArgs) Handles DataDal.LostFocus
        ' The text is normalised through ConvertiInData when the field loses focus. Cerca_Click
        ' still checks both dates with IsDateCris.
        DataDal.Text = ConvertiInData(DataDal.Text)
    End Sub

    Private Sub DataAl_LostFocus(sender As Object, e As EventArgs) Handles DataAl.LostFocus
        DataAl.Text = ConvertiInData(DataAl.Text)
    End Sub

    ''' <summary>
    ''' 0 the tick, 1 Indice (hidden), 2 type, 3 number, 4 series, 5 date, 6 customer/supplier,
    ''' 7 total.
    ''' </summary>
    Sub DimensionaGriglia()
        ' Rows are cleared before columns, so every call drops the results of any previous search.
        Griglia.Rows.Clear()
        Griglia.Columns.Clear()

        Dim ColonnaSeleziona As New DataGridViewCheckBoxColumn
        ColonnaSeleziona.HeaderText = ""
        ColonnaSeleziona.Width = 30
        ColonnaSeleziona.DefaultCellStyle.BackColor = Color.LightYellow

        Dim ColonnaIndice As New DataGridViewTextBoxColumn
        ColonnaIndice.HeaderText = "Indice"
        ColonnaIndice.Visible = False

        Dim ColonnaTipoDocumento As New DataGridViewTextBoxColumn
        ColonnaTipoDocumento.HeaderText = "Documento"
        ColonnaTipoDocumento.Width = 180

        Dim ColonnaNumeroDocumento As New DataGridViewTextBoxColumn
        ColonnaNumeroDocumento.HeaderText = "N°"
        ColonnaNumeroDocumento.Width = 60
        ColonnaNumeroDocumento.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        Dim ColonnaSerieDocumento As New DataGridViewTextBoxColumn
        ColonnaSerieDocumento.HeaderText = "S."
        ColonnaSerieDocumento.Width = 40

        Dim ColonnaDataDocumento As New DataGridViewTextBoxColumn
        ColonnaDataDocumento.HeaderText = "Data"
        ColonnaDataDocumento.Width = 80

        Dim ColonnaRagioneSociale As New DataGridViewTextBoxColumn
        ColonnaRagioneSociale.HeaderText = "Ragione Sociale"
        ColonnaRagioneSociale.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        Dim ColonnaTotale As New DataGridViewTextBoxColumn
        ColonnaTotale.HeaderText = "Totale"
        ColonnaTotale.Width = 100
        ColonnaTotale.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        Griglia.Columns.Insert(0, ColonnaSeleziona)
        Griglia.Columns.Insert(1, ColonnaIndice)
        Griglia.Columns.Insert(2, ColonnaTipoDocumento)
        Griglia.Columns.Insert(3, ColonnaNumeroDocumento)
        Griglia.Columns.Insert(4, ColonnaSerieDocumento)
        Griglia.Columns.Insert(5, ColonnaDataDocumento)
        Griglia.Columns.Insert(6, ColonnaRagioneSociale)
        Griglia.Columns.Insert(7, ColonnaTotale)

        ' Sorting is disabled so the rows keep the query order. Only the tick column at index 0 is
        ' editable.
        For j As Integer = 0 To Griglia.ColumnCount - 1
            Griglia.Columns(j).SortMode = DataGridViewColumnSortMode.NotSortable
            Griglia.Columns(j).ReadOnly = (j <> 0)
        Next
    End Sub

    Private Sub Cerca_Click(sender As System.Object, e As System.EventArgs) Handles Cerca.Click
        Dim Comando As New MySqlCommand
        Dim Lettore As MySqlDataReader

        ' Both dates are checked before the type, so a bad date is reported even when no type is
        ' selected.
        If IsDateCris(DataDal.Text) = False Or IsDateCris(DataAl.Text) = False Then
            MsgBox("Attenzione valorizzare le date in modo corretto!", MsgBoxStyle.Critical)
            DataDal.Focus()
            Exit Sub
        End If

        If CodiceDocumento.Text = "" Then
            MsgBox("Attenzione selezionare il documento!", MsgBoxStyle.Critical)
            Documento.Focus()
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor

        DimensionaGriglia()

        ' Both bounds are inclusive and are written into the SQL as MySql date strings, while the
        ' document code goes as a parameter. Rows come by date, then number, then Indice for ties.
        Comando.CommandText = "Select Indice, TipoDocumento, NumeroDocumento, SerieDocumento, DataDocumento, RagioneSociale, TotaleDocumento From TabellaDocumenti " &
                              "Where CodiceDocumento = @CodiceDocumento and DataDocumento >= '" & ConvertiInDataPerDBMySQL(DataDal.Text) & "' and DataDocumento <= '" & ConvertiInDataPerDBMySQL(DataAl.Text) & "' " &
                              "Order by DataDocumento, NumeroDocumento, Indice"
        Comando.Parameters.AddWithValue("@CodiceDocumento", CodiceDocumento.Text)
        Comando.Connection = ConnessioneDB
        Lettore = Comando.ExecuteReader
        Do While Lettore.Read()
            ' Each row is added already ticked. The date is shown as a short date, which is the
            ' text EsportaPDF_Click later slices for the file name.
            Griglia.Rows.Add(True, Lettore("Indice"), Lettore("TipoDocumento").ToString, Lettore("NumeroDocumento").ToString, Lettore("SerieDocumento").ToString,
                             FormatDateTime(Lettore("DataDocumento"), DateFormat.ShortDate), Lettore("RagioneSociale").ToString,
                             FormatNumber(ConvertiInNumeroPerDB(Lettore("TotaleDocumento")), 2))
        Loop
        Lettore.Close()

        Griglia.ClearSelection()
        LabelTotaleDocumenti.Text = "Documenti trovati: " & Griglia.RowCount

        Cursor = Cursors.Default
    End Sub

    Private Sub SelTutti_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles SelTutti.LinkClicked
        ' Ticks every listed row. DeselTutti_LinkClicked does the reverse.
        For I As Integer = 0 To Griglia.RowCount - 1
            Griglia.Rows(I).Cells(0).Value = True
        Next
    End Sub

    Private Sub DeselTutti_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles DeselTutti.LinkClicked
        For I As Integer = 0 To Griglia.RowCount - 1
            Griglia.Rows(I).Cells(0).Value = False
        Next
    End Sub

    ''' <summary>
    ''' Without this commit, a tick clicked just before pressing Stampa or EsportaPDF would not yet
    ''' be in the cell value that NumeroDocumentiSelezionati reads.
    ''' </summary>
    Private Sub Griglia_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles Griglia.CurrentCellDirtyStateChanged
        ' The tick is kept at once, not only when the cell is left.
        If Griglia.IsCurrentCellDirty Then Griglia.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub

    Function NumeroDocumentiSelezionati() As Integer
        NumeroDocumentiSelezionati = 0
        For I As Integer = 0 To Griglia.RowCount - 1
            ' CBool treats a cell that was never set as False, so only explicit ticks count.
            If CBool(Griglia.Rows(I).Cells(0).Value) = True Then NumeroDocumentiSelezionati = NumeroDocumentiSelezionati + 1
        Next
    End Function

    ''' <summary>
    ''' Loads the document in F_Documenti the way the other callers do: the index in
    ''' g_IndiceDocumento, the form closed and shown again (minimised) so that its Load reads it.
    ''' </summary>
    Sub ApriDocumento(ByVal IndiceDocumentoTMP As Long)
        g_IndiceDocumento = IndiceDocumentoTMP
        ' The window state is set before and after Show so the form stays minimised. DoEvents lets
        ' pending messages run before the caller prints or exports.
        F_Documenti.Close()
        F_Documenti.WindowState = FormWindowState.Minimized
        F_Documenti.Show()
        F_Documenti.WindowState = FormWindowState.Minimized
        Application.DoEvents()
    End Sub

    Private Sub Stampa_Click(sender As System.Object, e As System.EventArgs) Handles Stampa.Click
        Dim NumeroStampati As Integer = 0

        If NumeroDocumentiSelezionati() = 0 Then
            MsgBox("Attenzione nessun documento selezionato!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' The count is taken again for the question. Answering No leaves every batch setting
        ' unchanged.
        If MsgBox("Stampare i " & NumeroDocumentiSelezionati() & " documenti selezionati?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        ' Printer and copies are set once for the whole batch; Val("2") gives 2 copies.
        g_StampanteStampaAutomaticaDocumenti = Stampante.Text
        g_NumeroCopieStampaAutomaticaDocumenti = Val(NumeroCopie.Text)

        Cursor = Cursors.WaitCursor
        ' The bar runs over all grid rows, ticked or not, so it advances one step per row
        ' examined.
        ProgressBarMenu.Maximum = Griglia.RowCount
        ProgressBarMenu.Value = 0

        For I As Integer = 0 To Griglia.RowCount - 1
            If CBool(Griglia.Rows(I).Cells(0).Value) = True Then
                ' Cell 1 is the hidden Indice. Each ticked document is loaded into F_Documenti and
                ' printed before the next one is opened.
                ApriDocumento(Val(Griglia.Rows(I).Cells(1).Value))
                F_Documenti.StampaAutomatica()
                NumeroStampati = NumeroStampati + 1
            End If
            ProgressBarMenu.Value = I + 1
        Next

        ' Closes the last document loaded once the batch ends.
        F_Documenti.Close()

        ' Unless logging is disabled, the log records the document type and how many documents
        ' were printed.
        If g_DisabilitaLogOperazioni = False Then
            ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Stampa multipla documenti (" & Documento.Text & ": " & NumeroStampati & " documenti)", False)
        End If

        ProgressBarMenu.Value = 0
        Cursor = Cursors.Default
        Me.Activate()

        F_MsgBox.Show()
    End Sub

    Private Sub EsportaPDF_Click(sender As System.Object, e As System.EventArgs) Handles EsportaPDF.Click
        Dim NumeroEsportati As Integer = 0
        Dim Cartella As New FolderBrowserDialog
        Dim DataTMP As String

        If NumeroDocumentiSelezionati() = 0 Then
            MsgBox("Attenzione nessun documento selezionato!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Cartella.Description = "Seleziona la cartella in cui esportare i documenti in PDF"
        ' Cancelling the folder dialog exits before any global changes, so the export flag stays
        ' False.
        If Cartella.ShowDialog() <> DialogResult.OK Then Exit Sub

        Cursor = Cursors.WaitCursor
        ProgressBarMenu.Maximum = Griglia.RowCount
        ProgressBarMenu.Value = 0

        g_PercorsoFileDaEsportareInPDF = Cartella.SelectedPath
        ' Set only after a folder was chosen. Every document in the loop uses the same folder.
        g_EsportazioneMultiplaDocumentiInPDF = True

        For I As Integer = 0 To Griglia.RowCount - 1
            If CBool(Griglia.Rows(I).Cells(0).Value) = True Then
                ApriDocumento(Val(Griglia.Rows(I).Cells(1).Value))
                ' One file per document, named as the single export proposes it:
                ' "<type> N° <number><series> del dd-mm-yyyy.pdf".
                DataTMP = Griglia.Rows(I).Cells(5).Value.ToString
                ' Mid takes characters 1-2, 4-5 and 7-10 of the short date in column 5, so a
                ' dd/mm/yyyy text becomes dd-mm-yyyy. The series goes through
                ' F_Documenti.PulisciSerieDocumento before it is appended to the number.
                g_NomeFileDaEsportareInPDF = Griglia.Rows(I).Cells(2).Value.ToString & " N° " & Griglia.Rows(I).Cells(3).Value.ToString & F_Documenti.PulisciSerieDocumento(Griglia.Rows(I).Cells(4).Value.ToString) &
                                             " del " & Mid(DataTMP, 1, 2) & "-" & Mid(DataTMP, 4, 2) & "-" & Mid(DataTMP, 7, 4) & ".pdf"
                ' The export handler is called directly with an empty sender, once per ticked
                ' document, after that document's file name is set.
                F_Documenti.StampaPdf_Click("", EventArgs.Empty)
                NumeroEsportati = NumeroEsportati + 1
            End If
            ProgressBarMenu.Value = I + 1
        Next

        ' Both globals are reset after a full run. If the loop throws, this reset does not run,
        ' and FormClosing clears the flag instead.
        g_EsportazioneMultiplaDocumentiInPDF = False
        g_NomeFileDaEsportareInPDF = ""

        F_Documenti.Close()

        If g_DisabilitaLogOperazioni = False Then
            ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Esportazione multipla documenti in PDF (" & Documento.Text & ": " & NumeroEsportati & " documenti)", False)
        End If

        ProgressBarMenu.Value = 0
        Cursor = Cursors.Default
        Me.Activate()

        ' Unlike printing, the export ends with a plain message box.
        MsgBox("Esportazione Effettuata!", MsgBoxStyle.Information)
    End Sub

End Class
