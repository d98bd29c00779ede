' Code behind a document-grouping form: it fills filter combos, refreshes the main grid when a
' filter changes, builds a temporary row grid and checks whether a target document's date fits the
' numbering sequence. Description/code combo pairs (Pagamento/CodicePagamento,
' Agente/CodiceAgente, DescrizioneCommessa/IndiceCommessa) are filled item by item in parallel,
' each starting with a blank entry, so one SelectedIndex picks matching items in both. GrigliaTEMP
' must be shaped by DimensionaGrigliaTEMP before InserisciRigaDocumento writes cells 0 to 15 into
' it. Queries share the global g_Comando text and the ConnessioneDB connection, and date pickers
' exchange values through g_DataSelezionata.
Imports MySql.Data.MySqlClient


Partial Public Class F_RaggruppamentoDocumenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appends one document line to GrigliaTEMP, writing the arguments to cells 0 to 15 in the
    ''' column order created by DimensionaGrigliaTEMP, so that method must have run first. Only the
    ''' line total is shown, not the tax or gross values computed here.
    ''' </summary>
    Sub InserisciRigaDocumento(ByVal IndiceDocumento As Long, ByVal Codice As String, ByVal Descrizione As String, ByVal UM As String, _
                              ByVal Qta As Double, ByVal PrezzoUnitario As Double, ByVal ScontoTEXT As String, ByVal Sconto1 As Double, _
                              ByVal Sconto2 As Double, ByVal CodiceIva As String, ByVal TotaleRiga As Double, ByVal Ritenuta As Integer, _
                              ByVal Articolo As Integer, ByVal Seriale As String, ByVal NumeroLotto As String, ByVal ScadenzaLotto As String)

        Dim Imposta As Double = 0
        Dim Imponibile As Double = 0
        Dim TotaleDocumento As Double = 0

        Imponibile = TotaleRiga
        ' The rate is divided by 100, so a lookup returning 22 on TotaleRiga 200 gives Imposta 44
        ' and TotaleDocumento 244; the lookup is called twice with the same code.
        Imposta = TotaleRiga / 100 * FunzioniGenerali.TrovaValoreCodiceIva(CodiceIva)
        TotaleDocumento = TotaleRiga / 100 * FunzioniGenerali.TrovaValoreCodiceIva(CodiceIva) + TotaleRiga

        ' Every cell assignment below targets the row at RowCount - 1 after this Add.
        GrigliaTEMP.Rows.Add()

        GrigliaTEMP.Rows(GrigliaTEMP.RowCount - 1).Cells(0).Value = IndiceDocumento
        GrigliaTEMP.Rows(GrigliaTEMP.RowCount - 1).Cells(1).Value = Codice
        GrigliaTEMP.Rows(GrigliaTEMP.RowCount - 1).Cells(2).Value = Descrizione
        GrigliaTEMP.Rows(GrigliaTEMP.RowCount - 1).Cells(3).Value = UM
        GrigliaTEMP.Rows(GrigliaTEMP.RowCount - 1).Cells(4).Value = Qta
        ' Zero quantity, price, discounts and total are shown as an empty cell instead of 0;
        ' Ritenuta and Articolo keep a numeric 0.
        If Qta = 0 Then GrigliaTEMP.Rows(GrigliaTEMP.RowCount - 1).Cells(4).Value = ""
        GrigliaTEMP.Rows(GrigliaTEMP.RowCount - 1).Cells(5).Value = PrezzoUnitario
        If PrezzoUnitario = 0 Then GrigliaTEMP.Rows(GrigliaTEMP.RowCount - 1).Cells(5).Value = ""
        GrigliaTEMP.Rows(GrigliaTEMP.RowCount - 1).Cells(6).Value = ScontoTEXT
        GrigliaTEMP.Rows(GrigliaTEMP.RowCount - 1).Cells(7).Value = Sconto1
        If Sconto1 = 0 Then GrigliaTEMP.Rows(GrigliaTEMP.RowCount - 1).Cells(7).Value = ""
        GrigliaTEMP.Rows(GrigliaTEMP.RowCount - 1).Cells(8).Value = Sconto2
        If Sconto2 = 0 Then GrigliaTEMP.Rows(GrigliaTEMP.RowCount - 1).Cells(8).Value = ""
        GrigliaTEMP.Rows(GrigliaTEMP.RowCount - 1).Cells(9).Value = CodiceIva
        GrigliaTEMP.Rows(GrigliaTEMP.RowCount - 1).Cells(10).Value = TotaleRiga
        If TotaleRiga = 0 Then GrigliaTEMP.Rows(GrigliaTEMP.RowCount - 1).Cells(10).Value = ""
        GrigliaTEMP.Rows(GrigliaTEMP.RowCount - 1).Cells(11).Value = Ritenuta
        GrigliaTEMP.Rows(GrigliaTEMP.RowCount - 1).Cells(12).Value = Articolo
        GrigliaTEMP.Rows(GrigliaTEMP.RowCount - 1).Cells(13).Value = Seriale
        GrigliaTEMP.Rows(GrigliaTEMP.RowCount - 1).Cells(14).Value = NumeroLotto
        GrigliaTEMP.Rows(GrigliaTEMP.RowCount - 1).Cells(15).Value = ScadenzaLotto

    End Sub
    ''' <summary>
    ''' Clears the registry-data fields, then reloads the grid so the removed filter takes effect at
    ''' once.
    ''' </summary>
    Private Sub ResetCampiAnagrafica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetCampiAnagrafica.Click


        PulisciCampiAnagrafica()
        AggiornaGriglia()
    End Sub
    ''' <summary>
    ''' Has no Handles clause, so it only reloads the grid when wired to an event at run time.
    ''' </summary>
    Private Sub NascondiFatturati_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        AggiornaGriglia()

    End Sub
    ''' <summary>
    ''' The current text goes to the calendar dialog through g_DataSelezionata and the chosen value
    ''' is read back from it; an empty result leaves Dal unchanged. On Error Resume Next means a
    ''' failure in the dialog or the refresh is ignored.
    ''' </summary>
    Private Sub Dal_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Dal.DoubleClick
        On Error Resume Next
        g_DataSelezionata = Dal.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then Dal.Text = g_DataSelezionata
        AggiornaGriglia()
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Same exchange as Dal_DoubleClick, applied to the Al date.
    ''' </summary>
    Private Sub Al_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Al.DoubleClick
        On Error Resume Next
        g_DataSelezionata = Al.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then Al.Text = g_DataSelezionata
        AggiornaGriglia()
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Blanks both date fields and reloads the grid.
    ''' </summary>
    Private Sub ResetDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetDate.Click
        Dal.Text = ""
        Al.Text = ""
        AggiornaGriglia()
    End Sub
    ''' <summary>
    ''' Fills the Pagamento and CodicePagamento combos from one of two sources, chosen by
    ''' CaricaSoloPagamentiConfigurati. The leading blank item in both lists keeps their indexes
    ''' aligned and allows choosing no payment.
    ''' </summary>
    Public Sub CaricaPagamenti()


        Dim MioCOMMAND As New MySql.Data.MySqlClient.MySqlCommand
        Dim Mydatareader As MySql.Data.MySqlClient.MySqlDataReader

        CodicePagamento.Text = ""
        CodicePagamento.Items.Clear()
        Pagamento.Text = ""
        Pagamento.Items.Clear()

        CodicePagamento.Items.Add("")
        Pagamento.Items.Add("")

        If CaricaSoloPagamentiConfigurati.Checked = True Then

            Dim R As System.Data.DataRow
            Dim ArrayDIRIGHE() As System.Data.DataRow
            Dim Indice As Long

            ' Only active configured payments, sorted by description, are taken from the in-memory
            ' dataset.
            ArrayDIRIGHE = DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Select("Attivo = 1", "Descrizione")

            If ArrayDIRIGHE.Count > 0 Then

                For Indice = 0 To ArrayDIRIGHE.Length - 1
                    R = ArrayDIRIGHE(Indice)

                    Pagamento.Items.Add(R("Descrizione").ToString)
                    CodicePagamento.Items.Add(R("Codice").ToString)

                Next

            End If

        Else


            ' Otherwise payments are taken from those already used in documents: grouping by both
            ' Pagamento and CodicePagamento yields one row per distinct pair, so one description
            ' with two codes appears twice. MIN only returns the group's own value.
            g_Comando = " select MIN(CodicePagamento) as PrimoCodice, MIN(Pagamento) as PrimoPagamento from TabellaDocumenti where Indice > 0 group by Pagamento, CodicePagamento ORDER by Pagamento "

            MioCOMMAND.CommandText = g_Comando
            MioCOMMAND.Connection = ConnessioneDB
            Mydatareader = MioCOMMAND.ExecuteReader()

            If Mydatareader.HasRows Then
                Do While Mydatareader.Read()
                    ' Null or empty descriptions are skipped for both combos together, so their
                    ' items stay paired.
                    If IsDBNull(Mydatareader("PrimoPagamento")) = False Then
                        If Mydatareader("PrimoPagamento") <> "" Then
                            Pagamento.Items.Add(Mydatareader("PrimoPagamento"))
                            CodicePagamento.Items.Add(Mydatareader("PrimoCodice"))
                        End If
                    End If
                Loop
            End If
            ' The reader is closed because a MySql connection serves one open reader at a time,
            ' and ConnessioneDB is shared.
            Mydatareader.Close()
        End If
    End Sub
    Private Sub Pagamento_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pagamento.SelectedIndexChanged
        ' Relies on the parallel item lists built in CaricaPagamenti to select the matching code.
        CodicePagamento.SelectedIndex = Pagamento.SelectedIndex
        AggiornaGriglia()
    End Sub
    Private Sub Doc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Doc.SelectedIndexChanged
        ' Keeps the source document code aligned with the chosen description; unlike other filters
        ' it does not reload the grid.
        CodiceDocumentoPartenza.SelectedIndex = Doc.SelectedIndex
    End Sub
    Private Sub DocArrivo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DocArrivo.SelectedIndexChanged
        ' After aligning the code, reloads the target document type's parameters.
        CodiceDocumentoArrivo.SelectedIndex = DocArrivo.SelectedIndex
        CaricaParametriDocumento()
    End Sub
    Public Sub CaricaParametriDocumento()


        Dim R As System.Data.DataRow
        Dim ArrayDIRIGHE() As System.Data.DataRow

        ' Looks up the chosen target document type and copies only the first match's
        ' DocumentoDaTerzi flag into DaTerzi; Val turns non-numeric text into 0. With no match
        ' DaTerzi keeps its state.
        ArrayDIRIGHE = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Select("Codice = '" & ConvertiInStringa(CodiceDocumentoArrivo.Text) & "'")
        If ArrayDIRIGHE.Count > 0 Then

            For Each R In ArrayDIRIGHE
                DaTerzi.Checked = Converti10(CInt(Val(R("DocumentoDaTerzi").ToString)))
                Exit For
            Next
        End If
    End Sub
    ''' <summary>
    ''' Setting CodiceAgente's index fires its handler, which sets this index back; that second
    ''' assignment changes nothing, so the chain stops, but the label and AggiornaGriglia run in
    ''' both handlers.
    ''' </summary>
    Private Sub Agente_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Agente.SelectedIndexChanged
        CodiceAgente.SelectedIndex = Agente.SelectedIndex
        If CodiceAgente.Text <> "" Then
            PercentualeProvvigioneAgente.Visible = True
            ' The commission percentage is shown in brackets, for example "(5 %)"; a blank agent
            ' hides the label.
            PercentualeProvvigioneAgente.Text = "(" & TrovaPercentualeAgente(CodiceAgente.Text) & " %)"
        Else
            PercentualeProvvigioneAgente.Visible = False
            PercentualeProvvigioneAgente.Text = ""
        End If
        AggiornaGriglia()
    End Sub
    ''' <summary>
    ''' Mirror of Agente_SelectedIndexChanged, starting from the code combo.
    ''' </summary>
    Private Sub CodiceAgente_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CodiceAgente.SelectedIndexChanged
        Agente.SelectedIndex = CodiceAgente.SelectedIndex
        If CodiceAgente.Text <> "" Then
            PercentualeProvvigioneAgente.Visible = True
            PercentualeProvvigioneAgente.Text = "(" & TrovaPercentualeAgente(CodiceAgente.Text) & " %)"
        Else
            PercentualeProvvigioneAgente.Visible = False
            PercentualeProvvigioneAgente.Text = ""
        End If
        AggiornaGriglia()
    End Sub

    Private Sub GrigliaDocumenti_ColumnHeaderMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GrigliaDocumenti.ColumnHeaderMouseClick
        IndiceTMP = 0
    End Sub

    Private Sub CambiaOrdinamento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CambiaOrdinamento.Click

        ' Toggles the saved sort direction: "Desc" or an unset value becomes "Asc", anything else
        ' becomes "Desc", so the first click ever gives ascending order.
        If LeggiVarString("F_RaggruppamentoDocumenti_Ordinamento") = "Desc" Or LeggiVarString("F_RaggruppamentoDocumenti_Ordinamento") = "" Then
            ScriviVarString("F_RaggruppamentoDocumenti_Ordinamento", "Asc")
        Else
            ScriviVarString("F_RaggruppamentoDocumenti_Ordinamento", "Desc")
        End If
        AggiornaGriglia()
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' The worker only asks ApriFinestraDaWorker to open F_ComunicazioneDataBaseWeb with this
        ' form, passing the window through a function rather than directly.
        ApriFinestraDaWorker(Me, Function() F_ComunicazioneDataBaseWeb)
    End Sub

    ''' <summary>
    ''' Returns True, after a message, if another document of the same year breaks the date-number
    ''' order of the target document: one dated later with a lower number, or dated earlier with a
    ''' higher number. Example: target number 10 on 15 March conflicts with number 8 dated 20 March.
    ''' Documents on the same date never conflict. DateValue raises an exception on unreadable date
    ''' text, and nothing here catches it.
    ''' </summary>
    Public Function EsistenzaDataDocumentoAntecedente() As Boolean
        Dim R As Boolean = False

        Dim MioCOMMAND As New MySql.Data.MySqlClient.MySqlCommand
        Dim Mydatareader As MySql.Data.MySqlClient.MySqlDataReader


        ' With no numbering group the check covers only documents with the same type code;
        ' otherwise it covers every document type whose Gruppo matches, via the join on
        ' TabellaTipiDiDocumenti.
        If GruppoNumerazioneArrivo.Text = "" Then

            g_Comando = " Select Indice FROM TabellaDocumenti " & _
            "WHERE TabellaDocumenti.CodiceDocumento = '" & ConvertiInStringa(CodiceDocumentoArrivo.Text) & "'" & _
            " and Year(TabellaDocumenti.datadocumento) = " & Year(DateValue(DataDocumentoArrivo.Text)) & _
            "  and ((TabellaDocumenti.datadocumento > '" & ConvertiInDataPerDBMySQL(DateValue(DataDocumentoArrivo.Text)) & "' and TabellaDocumenti.numerodocumento < " & Val(NumeroDocumentoArrivo.Text) & ")  or (TabellaDocumenti.datadocumento < '" & ConvertiInDataPerDBMySQL(DateValue(DataDocumentoArrivo.Text)) & "' and TabellaDocumenti.numerodocumento > " & Val(NumeroDocumentoArrivo.Text) & "))"

            MioCOMMAND.CommandText = g_Comando
            MioCOMMAND.Connection = ConnessioneDB
            Mydatareader = MioCOMMAND.ExecuteReader()

            ' One row is enough to prove a conflict, so only the first is read.
            If Mydatareader.HasRows Then
                Mydatareader.Read()
                R = True
                MsgBox("Attenzione, ci sono incongruenze nella data del documento (non può essere inferiore a quella di un documento precedente o maggiore di quella di un documento successivo), impossibile memorizzare!", MsgBoxStyle.Information)
            End If

            Mydatareader.Close()

        Else

            g_Comando = " select TabellaDocumenti.Indice from TabellaDocumenti LEFT JOIN TabellaTipiDiDocumenti ON TabellaTipiDiDocumenti.Codice = TabellaDocumenti.CodiceDocumento " & _
                        " where TabellaTipiDiDocumenti.Gruppo = '" & ConvertiInStringa(GruppoNumerazioneArrivo.Text) & "'" & _
                        " and Year(TabellaDocumenti.datadocumento) = " & Year(DateValue(DataDocumentoArrivo.Text)) & _
                        "  and ((TabellaDocumenti.datadocumento > '" & ConvertiInDataPerDBMySQL(DateValue(DataDocumentoArrivo.Text)) & "' and TabellaDocumenti.numerodocumento < " & Val(NumeroDocumentoArrivo.Text) & ")  or (TabellaDocumenti.datadocumento < '" & ConvertiInDataPerDBMySQL(DateValue(DataDocumentoArrivo.Text)) & "' and TabellaDocumenti.numerodocumento > " & Val(NumeroDocumentoArrivo.Text) & " )) "


            MioCOMMAND.CommandText = g_Comando
            MioCOMMAND.Connection = ConnessioneDB
            Mydatareader = MioCOMMAND.ExecuteReader()

            If Mydatareader.HasRows Then
                Mydatareader.Read()
                R = True
                MsgBox("Attenzione, ci sono incongruenze nella data del documento (non può essere inferiore a quella di un documento precedente o maggiore di quella di un documento successivo), impossibile memorizzare!", MsgBoxStyle.Information)
            End If

            Mydatareader.Close()
        End If


        Return R
    End Function

    Public Sub PulisciCampiCommessa()
        IndiceCommessa.Text = ""
        CodiceCommessa.Text = ""
        DescrizioneCommessa.Text = ""
    End Sub
    ''' <summary>
    ''' Fills IndiceCommessa and DescrizioneCommessa in parallel, sorted by description, each after
    ''' a blank item. On Error Resume Next lets an error, such as a missing table, leave the lists
    ''' partly filled without a message.
    ''' </summary>
    Public Sub CaricaComboCommesse()
        On Error Resume Next

        Dim MioCOMMAND As New MySql.Data.MySqlClient.MySqlCommand

        DescrizioneCommessa.Text = ""
        DescrizioneCommessa.Items.Clear()
        DescrizioneCommessa.Items.Add("")
        IndiceCommessa.Text = ""
        IndiceCommessa.Items.Clear()
        IndiceCommessa.Items.Add("")

        Dim R As System.Data.DataRow
        Dim ArrayDIRIGHE() As System.Data.DataRow
        Dim Indice As Long

        ArrayDIRIGHE = DataSetGenericoDiAppoggio.Tables("TabellaCommesse").Select("Indice > 0", "Descrizione")

        If ArrayDIRIGHE.Count > 0 Then

            For Indice = 0 To ArrayDIRIGHE.Length - 1
                R = ArrayDIRIGHE(Indice)

                IndiceCommessa.Items.Add(R("Indice"))
                DescrizioneCommessa.Items.Add(R("Descrizione"))

            Next
        End If
        On Error GoTo 0
    End Sub
    Private Sub DescrizioneCommessa_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DescrizioneCommessa.SelectedIndexChanged

        On Error Resume Next


        ' Takes the index at the same position as the chosen description; the blank item gives an
        ' empty index, so CaricaDatiCommessa finds nothing and clears the fields.
        IndiceCommessa.Text = IndiceCommessa.Items(DescrizioneCommessa.SelectedIndex)
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        CaricaDatiCommessa("Indice")

        Me.Cursor = System.Windows.Forms.Cursors.Default
        AggiornaGriglia()
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Tramite picks the lookup key: "Indice" matches the numeric IndiceCommessa, "Codice" matches
    ''' the CodiceCommessa text. The first matching row fills all three fields; with no match, or
    ''' any other Tramite value, Parziale stays False and all three are cleared.
    ''' </summary>
    Public Sub CaricaDatiCommessa(ByVal Tramite As String)

        Dim MioCOMMAND As New MySql.Data.MySqlClient.MySqlCommand


        Dim R As System.Data.DataRow
        Dim ArrayDIRIGHE() As System.Data.DataRow
        Dim Indice As Long

        Dim Parziale As Boolean

        Select Case Tramite

            Case "Indice"

                ArrayDIRIGHE = DataSetGenericoDiAppoggio.Tables("TabellaCommesse").Select("Indice = " & Val(IndiceCommessa.Text))

                If ArrayDIRIGHE.Count > 0 Then

                    For Indice = 0 To ArrayDIRIGHE.Length - 1
                        R = ArrayDIRIGHE(Indice)

                        IndiceCommessa.Text = R("Indice")
                        CodiceCommessa.Text = R("Codice")
                        DescrizioneCommessa.Text = R("Descrizione")
                        Parziale = True
                        Exit For
                    Next
                End If

            Case "Codice"

                ArrayDIRIGHE = DataSetGenericoDiAppoggio.Tables("TabellaCommesse").Select("Codice = '" & ConvertiInStringa(CodiceCommessa.Text) & "'")

                If ArrayDIRIGHE.Count > 0 Then

                    For Indice = 0 To ArrayDIRIGHE.Length - 1
                        R = ArrayDIRIGHE(Indice)

                        IndiceCommessa.Text = R("Indice")
                        CodiceCommessa.Text = R("Codice")
                        DescrizioneCommessa.Text = R("Descrizione")
                        Parziale = True
                        Exit For
                    Next
                End If

        End Select

        If Parziale = False Then
            IndiceCommessa.Text = ""
            CodiceCommessa.Text = ""
            DescrizioneCommessa.Text = ""
        End If
    End Sub
    Private Sub CodiceCommessa_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CodiceCommessa.KeyPress

        ' Enter moves focus to the description combo.
        Dim tastoinserito As Short = Asc(e.KeyChar)
        If tastoinserito = 13 Then
            e.Handled = True
            DescrizioneCommessa.Focus()
        End If
        Dim KeyAscii As Integer = Convert.ToInt32(e.KeyChar)
        ' Recomputes Handled: True only for Enter, which suppresses the key, and False for every
        ' other key, so normal typing goes through.
        e.Handled = (KeyAscii = 13)

    End Sub
    ''' <summary>
    ''' Rebuilds GrigliaTEMP as an unbound grid with 16 text columns. Their positions are the cell
    ''' indexes InserisciRigaDocumento writes, so adding or reordering columns here must be matched
    ''' there.
    ''' </summary>
    Public Sub DimensionaGrigliaTEMP()

        ' The grid is detached from any data source first, because WinForms does not allow setting
        ' RowCount or ColumnCount on a bound grid.
        GrigliaTEMP.DataSource = Nothing
        GrigliaTEMP.RowCount = 1
        ' Under Mono removing columns below a current cell fails: the cell is released first.
        GrigliaTEMP.CurrentCell = Nothing
        GrigliaTEMP.ColumnCount = 0

        GrigliaTEMP.Refresh()

        Dim colIndiceDocumento As New DataGridViewTextBoxColumn
        colIndiceDocumento.HeaderText = "IndiceDocumento"
        colIndiceDocumento.Width = 100

        Dim colCodice As New DataGridViewTextBoxColumn
        colCodice.HeaderText = "Codice"
        colCodice.Width = 100

        Dim colDescrizione As New DataGridViewTextBoxColumn
        colDescrizione.HeaderText = "Descrizione"
        colDescrizione.Width = 100

        Dim colUM As New DataGridViewTextBoxColumn
        colUM.HeaderText = "UM"
        colUM.Width = 100

        Dim colQta As New DataGridViewTextBoxColumn
        colQta.HeaderText = "Qta"
        colQta.Width = 100

        Dim colPrezzoUnitario As New DataGridViewTextBoxColumn
        colPrezzoUnitario.HeaderText = "PrezzoUnitario"
        colPrezzoUnitario.Width = 100

        Dim colSconto As New DataGridViewTextBoxColumn
        colSconto.HeaderText = "Sconti"
        colSconto.Width = 100

        Dim colSconto1 As New DataGridViewTextBoxColumn
        colSconto1.HeaderText = "Sconto1"
        colSconto1.Width = 100

        Dim colSconto2 As New DataGridViewTextBoxColumn
        colSconto2.HeaderText = "Sconto2"
        colSconto2.Width = 100

        Dim colCIva As New DataGridViewTextBoxColumn
        colCIva.HeaderText = "C.Iva"
        colCIva.Width = 50

        Dim colPrezzoTotale As New DataGridViewTextBoxColumn
        colPrezzoTotale.HeaderText = "PrezzoTotale"
        colPrezzoTotale.Width = 100

        Dim colRit As New DataGridViewTextBoxColumn
        colRit.HeaderText = "Rit."
        colRit.Width = 50

        Dim colArt As New DataGridViewTextBoxColumn
        colArt.HeaderText = "Art."
        colArt.Width = 50

        Dim colSeriale As New DataGridViewTextBoxColumn
        colSeriale.HeaderText = "Seriale"
        colSeriale.Width = 100

        Dim colNumeroLotto As New DataGridViewTextBoxColumn
        colNumeroLotto.HeaderText = "NumeroLotto"
        colNumeroLotto.Width = 100

        Dim colScadenzaLotto As New DataGridViewTextBoxColumn
        colScadenzaLotto.HeaderText = "ScadenzaLotto"
        colScadenzaLotto.Width = 100

        ' Columns are inserted at fixed positions 0 to 15, the same order used by the cell writes
        ' in InserisciRigaDocumento.
        GrigliaTEMP.Columns.Insert(0, colIndiceDocumento)
        GrigliaTEMP.Columns.Insert(1, colCodice)
        GrigliaTEMP.Columns.Insert(2, colDescrizione)
        GrigliaTEMP.Columns.Insert(3, colUM)
        GrigliaTEMP.Columns.Insert(4, colQta)
        GrigliaTEMP.Columns.Insert(5, colPrezzoUnitario)
        GrigliaTEMP.Columns.Insert(6, colSconto)
        GrigliaTEMP.Columns.Insert(7, colSconto1)
        GrigliaTEMP.Columns.Insert(8, colSconto2)
        GrigliaTEMP.Columns.Insert(9, colCIva)
        GrigliaTEMP.Columns.Insert(10, colPrezzoTotale)
        GrigliaTEMP.Columns.Insert(11, colRit)
        GrigliaTEMP.Columns.Insert(12, colArt)
        GrigliaTEMP.Columns.Insert(13, colSeriale)
        GrigliaTEMP.Columns.Insert(14, colNumeroLotto)
        GrigliaTEMP.Columns.Insert(15, colScadenzaLotto)

        GrigliaTEMP.ClearSelection()

    End Sub

End Class
