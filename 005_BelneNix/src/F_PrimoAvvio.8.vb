' Drives the start screen's dashboard grids (memos, items below stock, vehicle deadlines),
' rebuilds the two new-document dropdown menus from the database, and opens other forms from menu
' items and links. A click on a marked column of a grid opens the matching detail form, and the
' row's id in column 0 is passed through a global variable (g_IndiceMemo,
' g_IndiceAutomezzoAziendale). Column 8 of the below-stock grid holds a 0/1 selection flag.
' NessunArticoloSelezionato and CreaOrdine read that flag to copy the flagged rows into a new OF
' document in F_Documenti. Memo edits come back through the shared g_MemoInseritaModificata flag,
' which is checked after F_Memo closes and then reset.
Partial Public Class F_PrimoAvvio
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clearing on mouse up keeps rows from staying highlighted, so the grid behaves like a list of
    ''' links rather than a selectable table.
    ''' </summary>
    Private Sub GrigliaMemo_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GrigliaMemo.MouseUp
        GrigliaMemo.ClearSelection()
    End Sub
    ''' <summary>
    ''' Selection is also cleared on every selection change, including changes made by keyboard or
    ''' by code, so no highlight persists.
    ''' </summary>
    Private Sub GrigliaMemo_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrigliaMemo.SelectionChanged
        GrigliaMemo.ClearSelection()
    End Sub
    Private Sub GrigliaMemo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrigliaMemo.Click
        ' Errors are suppressed, so statements that fail, for example on a click with no current
        ' row, are skipped and execution continues.
        On Error Resume Next

        Dim Posizione As System.Drawing.Point
        ' CurrentCellAddress gives the column in X and the row in Y, and both are -1 when there is
        ' no current cell.
        Posizione = GrigliaMemo.CurrentCellAddress

        ' Column 5 is the clickable column, the same one for which CellMouseMove shows the hand
        ' cursor.
        If Posizione.X = 5 Then
            ' Column 0 holds the memo id, and Val turns empty or non-numeric text into 0, so such
            ' rows do nothing; Val("") is 0 and Val("12") is 12.
            If Val(GrigliaMemo.Rows(GrigliaMemo.CurrentRow.Index).Cells(0).Value) <> 0 Then 'E' una qualsiasi riga
                ' Saves the top visible row in PrimaRigaVisualizzataMemo before the dialog and a
                ' possible InserisciMemo refill of the grid.
                PrimaRigaVisualizzataMemo = GrigliaMemo.FirstDisplayedScrollingRowIndex
                ' The id reaches F_Memo through the global g_IndiceMemo.
                g_IndiceMemo = Val(GrigliaMemo.Rows(GrigliaMemo.CurrentRow.Index).Cells(0).FormattedValue)
                ' Closing the default instance first means the ShowDialog call works on a freshly
                ' loaded form that reads the current g_IndiceMemo, not on a copy already open.
                F_Memo.Close()
                F_Memo.ShowDialog()
                ' ShowDialog blocks, so the flag is read only after the memo dialog has closed,
                ' and the grid is refilled only when it is True.
                If g_MemoInseritaModificata = True Then
                    InserisciMemo()
                End If
                ' Reset here so the next opening starts from False.
                g_MemoInseritaModificata = False
            End If
        End If
        On Error GoTo 0
    End Sub
    Private Sub GrigliaMemo_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GrigliaMemo.CellMouseLeave
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub GrigliaMemo_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GrigliaMemo.CellMouseMove
        ' Hand cursor only over column 5, matching the column the Click handler reacts to.
        If e.ColumnIndex = 5 Then
            Me.Cursor = Cursors.Hand
        Else
            Me.Cursor = Cursors.Default
        End If

    End Sub
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Errors are suppressed, so a link with no data or a target that cannot be opened produces
        ' no message.
        On Error Resume Next
        Dim TMPLetturaDaNet As String
        TMPLetturaDaNet = e.Link.LinkData
        ' Process.Start hands the link data to the shell, which opens it with its default handler,
        ' for example a web address in the browser.
        Process.Start(TMPLetturaDaNet)

        On Error GoTo 0
    End Sub
    Private Sub GrigliaSottoScorta_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrigliaSottoScorta.Click
        ' Column 8 is a toggle: a 1 becomes 0 and any other value, including an empty cell,
        ' becomes 1.
        If GrigliaSottoScorta.CurrentCellAddress.X = 8 Then
            If GrigliaSottoScorta.Rows(GrigliaSottoScorta.CurrentRow.Index).Cells(8).Value = 1 Then
                GrigliaSottoScorta.Rows(GrigliaSottoScorta.CurrentRow.Index).Cells(8).Value = 0
            Else
                GrigliaSottoScorta.Rows(GrigliaSottoScorta.CurrentRow.Index).Cells(8).Value = 1
            End If
        End If
        ' Clears the highlight so only the flag value shows the choice.
        GrigliaSottoScorta.ClearSelection()
    End Sub
    Private Sub GrigliaSottoScorta_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GrigliaSottoScorta.CellMouseLeave
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub GrigliaSottoScorta_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GrigliaSottoScorta.CellMouseMove
        If e.ColumnIndex = 8 Then
            Me.Cursor = Cursors.Hand
        Else
            Me.Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Returns True when no row has 1 in column 8 and stops at the first flagged row; an empty grid
    ''' gives True.
    ''' </summary>
    Public Function NessunArticoloSelezionato() As Boolean
        Dim I As Integer
        NessunArticoloSelezionato = True
        For I = 0 To GrigliaSottoScorta.RowCount - 1
            If GrigliaSottoScorta.Rows(I).Cells(8).Value = 1 Then
                NessunArticoloSelezionato = False
                Exit For
            End If
        Next
    End Function
    ''' <summary>
    ''' Builds a supplier order: it checks for a selection, the OF document type and its parameter,
    ''' then asks for confirmation, reopens F_Documenti and copies each flagged row into the
    ''' document's row grid.
    ''' </summary>
    Private Sub CreaOrdine_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles CreaOrdine.LinkClicked
        Dim I As Integer
        Dim TMPRiga As Integer

        ' With nothing flagged it exits without a message.
        If NessunArticoloSelezionato() = True Then
            Exit Sub
        End If
        ' The OF document type must exist, and its OrdinaAFornitore parameter must equal 1,
        ' otherwise the user gets a critical message and nothing is created.
        If EsistenzaCodiceDocumento("OF") = True Then
            If TrovaParametriDocumento("OF", "OrdinaAFornitore") <> 1 Then
                MsgBox("Il parametro ""Imposta come ordinato a Fornitore"" nel documento (OF) è stato disabilitato, impossibile procedere!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        Else
            MsgBox("Il documento a fornitore (OF) non esiste più, impossibile procedere!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If MsgBox("Creare l'ordine a fornitore (OF) con gli articoli selezionati?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
            Exit Sub
        End If

        ' Closing an open F_Documenti discards whatever document it was showing before the new one
        ' is built.
        If F_Documenti.Visible = True Then
            F_Documenti.Close()
        End If
        ' DoEvents lets the close and show messages be processed before the form's controls are
        ' set.
        Application.DoEvents()
        F_Documenti.Show()
        Application.DoEvents()
        ' The document code is set before the row grid is dimensioned and filled.
        F_Documenti.CodiceDocumento.Text = "OF"

        F_Documenti.DimensionaGrigliaRighe()

        ' TMPRiga indexes the target rows separately from I, which walks every source row; if
        ' source rows 0 and 2 are flagged, they become rows 0 and 1 of Righe.
        TMPRiga = 0
        For I = 0 To GrigliaSottoScorta.RowCount - 1
            If GrigliaSottoScorta.Rows(I).Cells(8).Value = 1 Then
                ' Rows.Add(1) appends one empty row, which TMPRiga then addresses.
                F_Documenti.Righe.Rows.Add(1)
                Application.DoEvents()
                ' Source column 1 is the item code, also used as the key for the TrovaDatiArticolo
                ' lookups below; columns 2, 3, 6 and 7 map to target columns 1, 2, 3 and 4.
                F_Documenti.Righe.Rows(TMPRiga).Cells(0).Value = GrigliaSottoScorta.Rows(I).Cells(1).FormattedValue
                F_Documenti.Righe.Rows(TMPRiga).Cells(1).Value = GrigliaSottoScorta.Rows(I).Cells(2).FormattedValue
                F_Documenti.Righe.Rows(TMPRiga).Cells(2).Value = GrigliaSottoScorta.Rows(I).Cells(3).FormattedValue
                F_Documenti.Righe.Rows(TMPRiga).Cells(3).Value = GrigliaSottoScorta.Rows(I).Cells(6).FormattedValue
                ' The VAT code and the two purchase discounts come from the item's stored data,
                ' not from the grid.
                F_Documenti.Righe.Rows(TMPRiga).Cells(9).Value = TrovaDatiArticolo(GrigliaSottoScorta.Rows(I).Cells(1).FormattedValue, "CodiceIva")
                F_Documenti.Righe.Rows(TMPRiga).Cells(4).Value = GrigliaSottoScorta.Rows(I).Cells(7).FormattedValue 'Prezzo di acquisto memorizzato nel documento pronto per il salvataggio
                F_Documenti.Righe.Rows(TMPRiga).Cells(7).Value = TrovaDatiArticolo(GrigliaSottoScorta.Rows(I).Cells(1).FormattedValue, "Sconto1Acquisto")
                F_Documenti.Righe.Rows(TMPRiga).Cells(8).Value = TrovaDatiArticolo(GrigliaSottoScorta.Rows(I).Cells(1).FormattedValue, "Sconto2Acquisto")
                ' The row total is computed only after the quantity, price and discounts of the
                ' row are written, and it is formatted to g_DecimaliValuta decimals.
                F_Documenti.Righe.Rows(TMPRiga).Cells(10).Value = FormatNumber(F_Documenti.TotaleRiga(TMPRiga), g_DecimaliValuta)
                ' Every generated row gets 1 in column 13.
                F_Documenti.Righe.Rows(TMPRiga).Cells(13).Value = 1
                TMPRiga = TMPRiga + 1
                Application.DoEvents()
            End If
        Next
        F_Documenti.Righe.ClearSelection()
        ' Totals are computed once, after all rows are in place.
        F_Documenti.CalcolaTotali()
    End Sub
    Private Sub SelTutti_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles SelTutti.LinkClicked
        Dim I As Integer
        ' Sets every flag to 1; the rows are toggled back one by one by clicks on column 8.
        For I = 0 To GrigliaSottoScorta.RowCount - 1
            GrigliaSottoScorta.Rows(I).Cells(8).Value = 1
        Next
    End Sub
    Private Sub DeselTutti_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles DeselTutti.LinkClicked
        Dim I As Integer
        ' Sets every flag to 0, after which CreaOrdine exits at its first check.
        For I = 0 To GrigliaSottoScorta.RowCount - 1
            GrigliaSottoScorta.Rows(I).Cells(8).Value = 0
        Next
    End Sub
    Private Sub F_PrimoAvvio_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' Both flags are cleared before Refresh forces PanelInfo to repaint at the new size.
        NonEseguireDisegnaBordiPanel = False
        NonEseguireDisegnaBordiPanelAggiornamentoNecessario = False
        PanelInfo.Refresh()
    End Sub
    ''' <summary>
    ''' Rebuilds the customer-side new-document menu: one item per active document type that is not
    ''' from third parties, a separator, a sort-order item, and an item shown only to the
    ''' administrator. Errors are suppressed throughout.
    ''' </summary>
    Public Sub CaricaDocumentiInMenu()
        On Error Resume Next
        Dim ComandoMYSQL As New MySql.Data.MySqlClient.MySqlCommand
        Dim MyReader As MySql.Data.MySqlClient.MySqlDataReader
        Dim Predefinito As Integer

        ' Clearing first stops repeated calls from duplicating the items.
        NuovoDocumento.DropDownItems.Clear()

        ' The parent item is reset to regular style and the StoricoDocumenti color before the
        ' loop, so it is underlined and blue only if a default type is found this time.
        NuovoDocumento.Font = New System.Drawing.Font("Arial", 9, Drawing.FontStyle.Regular)
        NuovoDocumento.ForeColor = StoricoDocumenti.ForeColor

        ' The INNER JOIN keeps only types that have a parameters row, and DocumentoDaTerzi = 0
        ' separates this menu from the incoming-documents one.
        g_Comando = "Select Codice, Documento, Predefinito FROM TabellaTipiDiDocumenti INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaTipiDiDocumenti.Codice WHERE Attivo = 1 and DocumentoDaTerzi = 0 order by Ordinamento "
        ComandoMYSQL.CommandText = g_Comando
        ComandoMYSQL.Connection = ConnessioneDB
        MyReader = ComandoMYSQL.ExecuteReader

        If MyReader.HasRows Then
            Do While (MyReader.Read())
                ' The text is "Codice - Documento", and every item shares one click handler, which
                ' can tell them apart by Name.
                Dim Voce As New Windows.Forms.ToolStripMenuItem(MyReader("Codice") & " - " & MyReader("Documento"), Nothing, AddressOf Me.ApriNuovoDocumentoSelezionato_Click)

                Voce.Name = MyReader("Codice")

                ' A null Predefinito counts as 0.
                If Not IsDBNull(MyReader("Predefinito")) Then
                    Predefinito = MyReader("Predefinito")
                Else
                    Predefinito = 0
                End If

                ' Every row with Predefinito = 1 is made bold with the default image, so several
                ' defaults are all marked.
                If Predefinito = 1 Then
                    Voce.Font = New System.Drawing.Font("Arial", 9, Drawing.FontStyle.Bold)
                    Voce.Image = ImmaginePredefinito.Image

                    NuovoDocumento.Font = New System.Drawing.Font("Arial", 9, Drawing.FontStyle.Underline)
                    NuovoDocumento.ForeColor = Color.MediumBlue
                Else
                    Voce.Font = New System.Drawing.Font("Arial", 9, Drawing.FontStyle.Regular)
                End If


                NuovoDocumento.DropDownItems.Add(Voce)
            Loop
        End If
        ' The reader is closed before anything else can use the shared ConnessioneDB, since a
        ' MySQL connection cannot run another command while a reader is open.
        MyReader.Close()

        ' Adding the text "-" to a ToolStrip item collection creates a separator.
        NuovoDocumento.DropDownItems.Add("-")

        Dim VoceMenuDalmezo = New Windows.Forms.ToolStripMenuItem("Modifica ordinamento", Nothing, AddressOf ApriNuovoDocumentoSelezionato_Click)
        ' The names "Ordinamento" and "AltriDocumenti" let the shared handler tell these items
        ' apart from document codes.
        VoceMenuDalmezo.Name = "Ordinamento"
        VoceMenuDalmezo.Image = ImmagineOrdinamentoDocumenti.Image
        VoceMenuDalmezo.Font = New System.Drawing.Font("Arial", 9, Drawing.FontStyle.Bold)
        NuovoDocumento.DropDownItems.Add(VoceMenuDalmezo)
        ' Only when g_Utente equals "Amministratore" is the configuration item added.
        If g_Utente = "Amministratore" Then
            Dim VoceMenuSide = New Windows.Forms.ToolStripMenuItem("Configura altri documenti ...", Nothing, AddressOf ApriNuovoDocumentoSelezionato_Click)
            VoceMenuSide.Name = "AltriDocumenti"
            VoceMenuSide.Image = Opzioni.Image
            VoceMenuSide.Font = New System.Drawing.Font("Arial", 9, Drawing.FontStyle.Bold)
            NuovoDocumento.DropDownItems.Add(VoceMenuSide)
        End If
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Same construction for incoming documents: DocumentoDaTerzi = 1, sorted by
    ''' OrdinamentoIngresso, filling NuovoDocumentoFornitore; the two trailing items are wired to
    ''' ApriNuovoDocumentoIngressoSelezionato_Click.
    ''' </summary>
    Public Sub CaricaDocumentiIngressoInMenu()
        On Error Resume Next
        Dim ComandoMYSQL As New MySql.Data.MySqlClient.MySqlCommand
        Dim MyReader As MySql.Data.MySqlClient.MySqlDataReader
        Dim Predefinito As Integer

        NuovoDocumentoFornitore.DropDownItems.Clear()

        NuovoDocumentoFornitore.Font = New System.Drawing.Font("Arial", 9, Drawing.FontStyle.Regular)
        NuovoDocumentoFornitore.ForeColor = StoricoDocumenti.ForeColor

        g_Comando = "Select Codice, Documento, Predefinito FROM TabellaTipiDiDocumenti INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaTipiDiDocumenti.Codice WHERE Attivo = 1 and DocumentoDaTerzi = 1 order by OrdinamentoIngresso "
        ComandoMYSQL.CommandText = g_Comando
        ComandoMYSQL.Connection = ConnessioneDB
        MyReader = ComandoMYSQL.ExecuteReader

        If MyReader.HasRows Then
            Do While (MyReader.Read())
                Dim Voce As New Windows.Forms.ToolStripMenuItem(MyReader("Codice") & " - " & MyReader("Documento"), Nothing, AddressOf Me.ApriNuovoDocumentoSelezionato_Click)

                Voce.Name = MyReader("Codice")

                If Not IsDBNull(MyReader("Predefinito")) Then
                    Predefinito = MyReader("Predefinito")
                Else
                    Predefinito = 0
                End If

                If Predefinito = 1 Then
                    Voce.Font = New System.Drawing.Font("Arial", 9, Drawing.FontStyle.Bold)
                    Voce.Image = ImmaginePredefinito.Image

                    NuovoDocumentoFornitore.Font = New System.Drawing.Font("Arial", 9, Drawing.FontStyle.Underline)
                    NuovoDocumentoFornitore.ForeColor = Color.MediumBlue
                Else
                    Voce.Font = New System.Drawing.Font("Arial", 9, Drawing.FontStyle.Regular)
                End If


                NuovoDocumentoFornitore.DropDownItems.Add(Voce)
            Loop
        End If

        MyReader.Close()

        NuovoDocumentoFornitore.DropDownItems.Add("-")

        Dim VoceMenuDalmezo = New Windows.Forms.ToolStripMenuItem("Modifica ordinamento", Nothing, AddressOf ApriNuovoDocumentoIngressoSelezionato_Click)
        VoceMenuDalmezo.Name = "Ordinamento"
        VoceMenuDalmezo.Image = ImmagineOrdinamentoDocumenti.Image
        VoceMenuDalmezo.Font = New System.Drawing.Font("Arial", 9, Drawing.FontStyle.Bold)
        NuovoDocumentoFornitore.DropDownItems.Add(VoceMenuDalmezo)
        If g_Utente = "Amministratore" Then
            Dim VoceMenuSide = New Windows.Forms.ToolStripMenuItem("Configura altri documenti ...", Nothing, AddressOf ApriNuovoDocumentoIngressoSelezionato_Click)
            VoceMenuSide.Name = "AltriDocumenti"
            VoceMenuSide.Image = Opzioni.Image
            VoceMenuSide.Font = New System.Drawing.Font("Arial", 9, Drawing.FontStyle.Bold)
            NuovoDocumentoFornitore.DropDownItems.Add(VoceMenuSide)
        End If
        On Error GoTo 0
    End Sub
    Private Sub RiallineamentoPrezziMagazzinoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RiallineamentoPrezziMagazzino.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor

        ' ShowDialog blocks, so the wait cursor stays until the dialog closes and the following
        ' lines run only afterwards.
        F_RiallineamentoPrezziArticoli.ShowDialog()
        F_RiallineamentoPrezziArticoli.WindowState = FormWindowState.Normal

        Me.Cursor = Cursors.Default
        F_RiallineamentoPrezziArticoli.ReimpostaATuttiGliArticoli.Focus()
        On Error GoTo 0
    End Sub
    Private Sub LabelMessaggioAllert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' A user other than the administrator needs g_PermessiMagazzino; without it the click is
        ' ignored.
        If g_Utente <> "Amministratore" Then
            If Not g_PermessiMagazzino Then Exit Sub
        End If

        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor

        F_RiallineamentoPrezziArticoli.ShowDialog()
        F_RiallineamentoPrezziArticoli.WindowState = FormWindowState.Normal

        Me.Cursor = Cursors.Default
        F_RiallineamentoPrezziArticoli.ReimpostaATuttiGliArticoli.Focus()
        On Error GoTo 0
    End Sub
    Private Sub BackgroundWorkerCaricaDati_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorkerCaricaDati.DoWork
        ' DoWork runs on a thread-pool thread; the form and a function returning F_CaricaDati are
        ' passed to ApriFinestraDaWorker.
        ApriFinestraDaWorker(Me, Function() F_CaricaDati)
    End Sub

    ''' <summary>
    ''' Returns the part of the string before the first "/", for example "AB/7" gives "AB"; without
    ''' a slash the whole string comes back, and an empty string gives "".
    ''' </summary>
    Public Function PulisciStringaDaSlash(ByVal StringaTMP As String) As String
        Dim I As Integer
        Dim TMPLettera As String

        PulisciStringaDaSlash = ""
        For I = 1 To Len(StringaTMP)
            TMPLettera = Mid(StringaTMP, I, 1)
            If TMPLettera <> "/" Then
                PulisciStringaDaSlash = PulisciStringaDaSlash & TMPLettera
            Else
                Exit Function
            End If
        Next
    End Function
    Private Sub ImmagineAggiungiMagazzino_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ImmagineAggiungiMagazzino.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor

        ' Show is not modal, so the cursor reset and focus run at once.
        F_TabellaMagazzini.Show()
        F_TabellaMagazzini.WindowState = FormWindowState.Normal

        Me.Cursor = Cursors.Default
        F_TabellaMagazzini.CodiceMagazzino01.Focus()
        On Error GoTo 0
    End Sub
    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs)
        ' Records that the page has finished loading in PaginaCaricata.
        PaginaCaricata = True
    End Sub
    Private Sub PanelInfo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PanelInfo.Click
        ' Turning Visible off and back on makes each of the four grids be laid out and painted
        ' again.
        GrigliaScadenze.Visible = False
        GrigliaSottoScorta.Visible = False
        GrigliaUltimiDocumenti.Visible = False
        GrigliaMemo.Visible = False

        GrigliaScadenze.Visible = True
        GrigliaSottoScorta.Visible = True
        GrigliaUltimiDocumenti.Visible = True
        GrigliaMemo.Visible = True
    End Sub
    Private Sub CreaMemo_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles CreaMemo.LinkClicked
        ' Same close, dialog and refill sequence as a click on column 5 of GrigliaMemo, but
        ' g_IndiceMemo is not set here.
        F_Memo.Close()
        F_Memo.ShowDialog()
        If g_MemoInseritaModificata = True Then
            InserisciMemo()
        End If
        g_MemoInseritaModificata = False
    End Sub
    Private Sub TutteMemo_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TutteMemo.MouseUp
        ' The memo grid is refilled for the current filter, then the checked state of all three
        ' filter options is saved as integers under fixed keys.
        InserisciMemo()

        ScriviVarInteger("F_PrimoAvvio_TutteMemo", ConvertiTrueFalse(TutteMemo.Checked))
        ScriviVarInteger("F_PrimoAvvio_SoloMemoDaEseguire", ConvertiTrueFalse(SoloMemoDaEseguire.Checked))
        ScriviVarInteger("F_PrimoAvvio_SoloMemoEseguite", ConvertiTrueFalse(SoloMemoEseguite.Checked))
    End Sub
    Private Sub SoloMemoDaEseguire_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SoloMemoDaEseguire.MouseUp
        InserisciMemo()

        ScriviVarInteger("F_PrimoAvvio_TutteMemo", ConvertiTrueFalse(TutteMemo.Checked))
        ScriviVarInteger("F_PrimoAvvio_SoloMemoDaEseguire", ConvertiTrueFalse(SoloMemoDaEseguire.Checked))
        ScriviVarInteger("F_PrimoAvvio_SoloMemoEseguite", ConvertiTrueFalse(SoloMemoEseguite.Checked))
    End Sub
    Private Sub SoloMemoEseguite_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SoloMemoEseguite.MouseUp
        InserisciMemo()

        ScriviVarInteger("F_PrimoAvvio_TutteMemo", ConvertiTrueFalse(TutteMemo.Checked))
        ScriviVarInteger("F_PrimoAvvio_SoloMemoDaEseguire", ConvertiTrueFalse(SoloMemoDaEseguire.Checked))
        ScriviVarInteger("F_PrimoAvvio_SoloMemoEseguite", ConvertiTrueFalse(SoloMemoEseguite.Checked))
    End Sub
    Private Sub CommesseToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CommesseToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor

        F_TabellaCommesse.Show()
        F_TabellaCommesse.WindowState = FormWindowState.Normal

        Me.Cursor = Cursors.Default
        F_TabellaCommesse.Codice.Focus()
        On Error GoTo 0
    End Sub
    Private Sub DiarioPresenze_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DiarioPresenze.Click
        Me.Cursor = Cursors.WaitCursor
        ' Dir returns an empty string when the file is missing; if the ini file exists, its saved
        ' width and height are applied and the form is centered, otherwise it opens maximized.
        If Dir(g_CartellaCondivisa + "\ResizeFormDiarioPresenze.ini") <> "" Then
            F_DiarioPresenze.Width = LeggiSuIni(g_CartellaCondivisa + "\ResizeFormDiarioPresenze.ini", "ResizeFormDiarioPresenze", "FormDiarioPresenzeWidth", "", False)
            F_DiarioPresenze.Height = LeggiSuIni(g_CartellaCondivisa + "\ResizeFormDiarioPresenze.ini", "ResizeFormDiarioPresenze", "FormDiarioPresenzeHeight", "", False)
            F_DiarioPresenze.StartPosition = FormStartPosition.CenterScreen
        Else
            F_DiarioPresenze.WindowState = FormWindowState.Maximized
        End If
        F_DiarioPresenze.Show()
        F_DiarioPresenze.Mese.Focus()
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub CalendarioAppuntamenti_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CalendarioAppuntamenti.Click
        Me.Cursor = Cursors.WaitCursor
        F_CalendarioAppuntamenti.Show()
        F_CalendarioAppuntamenti.WindowState = FormWindowState.Normal
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub SchedaAutomezzo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SchedaAutomezzo.Click
        Me.Cursor = Cursors.WaitCursor
        ' Shown without a prior Close, so an already open vehicle card is brought back as it is.
        F_SchedaAutomezzo.Show()
        F_SchedaAutomezzo.Codice.Focus()
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub ElencoAutomezzi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ElencoAutomezzi.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor

        F_ElencoAutomezziAziendali.Show()
        F_ElencoAutomezziAziendali.WindowState = FormWindowState.Normal

        Me.Cursor = Cursors.Default
        F_ElencoAutomezziAziendali.Tipologia.Focus()
        On Error GoTo 0
    End Sub
    Private Sub GrigliaScadenzeAutomezziAziendali_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GrigliaScadenzeAutomezziAziendali.CellMouseLeave
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub GrigliaScadenzeAutomezziAziendali_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GrigliaScadenzeAutomezziAziendali.CellMouseMove
        ' Hand cursor only over column 5, the column the Click handler reacts to.
        If e.ColumnIndex = 5 Then
            Me.Cursor = Cursors.Hand
        Else
            Me.Cursor = Cursors.Default
        End If
    End Sub
    Private Sub GrigliaScadenzeAutomezziAziendali_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GrigliaScadenzeAutomezziAziendali.CellContentClick
        GrigliaScadenzeAutomezziAziendali.ClearSelection()
    End Sub
    Private Sub GrigliaScadenzeAutomezziAziendali_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrigliaScadenzeAutomezziAziendali.Click
        On Error Resume Next

        Dim Posizione As System.Drawing.Point
        Posizione = GrigliaScadenzeAutomezziAziendali.CurrentCellAddress

        ' A click on column 5 passes the id from column 0 through g_IndiceAutomezzoAziendale, then
        ' closes and reopens F_SchedaAutomezzo so it loads that vehicle.
        If Posizione.X = 5 Then
            Me.Cursor = Cursors.WaitCursor
            g_IndiceAutomezzoAziendale = Val(GrigliaScadenzeAutomezziAziendali.Rows(GrigliaScadenzeAutomezziAziendali.CurrentRow.Index).Cells(0).FormattedValue)

            F_SchedaAutomezzo.Close()
            F_SchedaAutomezzo.Show()
            Me.Cursor = Cursors.Default
        End If
        On Error GoTo 0
    End Sub
    Private Sub GrigliaScadenzeAutomezziAziendali_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GrigliaScadenzeAutomezziAziendali.MouseUp
        GrigliaScadenzeAutomezziAziendali.ClearSelection()
    End Sub
End Class
