''' <summary>
''' Scelta o inserimento del lotto di un articolo. Il chiamante imposta CodiceArticolo, chiama
''' AggiornaGrigliaLotti e apre con ShowDialog; il lotto torna in g_NumeroLottoSelezionato e
''' g_ScadenzaLottoSelezionato (vuoti se annullato).
''' </summary>
Public Class F_InserimentoNumeroLotto

    ''' <summary>
    ''' Load empties both results before the user acts, so closing with Annulla or the window box
    ''' hands back empty strings; only Conferma fills them.
    ''' </summary>
    Private Sub F_InserimentoNumeroLotto_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        If g_IconaFormImposta Then
            Me.Icon = g_IconaForm
        End If
        g_NumeroLottoSelezionato = ""
        g_ScadenzaLottoSelezionato = ""
        NumeroLotto.Focus()
    End Sub

    ''' <summary>
    ''' Lotti attivi dell'articolo, dalla tabella lotti in memoria.
    ''' </summary>
    Public Sub AggiornaGrigliaLotti()

        ' Columns are created only on the first call, when the grid has none, so later calls for
        ' another article rebuild just the rows.
        GrigliaLotti.Rows.Clear()
        If GrigliaLotti.ColumnCount = 0 Then
            GrigliaLotti.Columns.Add("NumeroLotto", "Lotto")
            GrigliaLotti.Columns.Add("ScadenzaLotto", "Scadenza")
            GrigliaLotti.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            GrigliaLotti.Columns(1).Width = 90
        End If

        ' The filter keeps only lots of the article shown in CodiceArticolo with Attivo = 1,
        ' sorted by lot number; the code passes through ConvertiInStringa before going between
        ' quotes. With no match the grid stays empty.
        For Each Lotto As DataRow In DataSetGenericoDiAppoggio.Tables("TabellaLotti").Select("CodiceArticoloAssociato = '" & ConvertiInStringa(Trim(CodiceArticolo.Text)) & "' AND Attivo = 1", "NumeroLotto")
            GrigliaLotti.Rows.Add(Lotto("NumeroLotto").ToString, Lotto("ScadenzaLotto").ToString)
        Next
        ' Without this the grid would show its first row as selected, although no lot has been
        ' chosen yet.
        GrigliaLotti.ClearSelection()

    End Sub

    Private Sub GrigliaLotti_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GrigliaLotti.CellClick
        ' Clicks on the column header carry RowIndex -1 and are ignored.
        If e.RowIndex < 0 Then Exit Sub
        NumeroLotto.Text = GrigliaLotti.Rows(e.RowIndex).Cells(0).Value
        ScadenzaLotto.Text = GrigliaLotti.Rows(e.RowIndex).Cells(1).Value
    End Sub

    Private Sub GrigliaLotti_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GrigliaLotti.CellDoubleClick
        ' The first click of the double-click has already copied the row into the fields through
        ' CellClick, so confirming keeps that lot.
        If e.RowIndex >= 0 Then Conferma_Click(sender, EventArgs.Empty)
    End Sub

    Private Sub ScadenzaLotto_LostFocus(sender As Object, e As System.EventArgs) Handles ScadenzaLotto.LostFocus
        ScadenzaLotto.Text = ConvertiInData(ScadenzaLotto.Text)
    End Sub

    Private Sub Conferma_Click(sender As System.Object, e As System.EventArgs) Handles Conferma.Click
        ' Only the lot number is required; an empty expiry is passed to ConvertiInDataSenzaMsgbox
        ' as it is.
        If Trim(NumeroLotto.Text) = "" Then
            MsgBox("Indicare il numero del lotto!", MsgBoxStyle.Critical)
            NumeroLotto.Focus()
            Exit Sub
        End If
        g_NumeroLottoSelezionato = Trim(NumeroLotto.Text)
        g_ScadenzaLottoSelezionato = ConvertiInDataSenzaMsgbox(Trim(ScadenzaLotto.Text))
        Me.Close()
    End Sub

    Private Sub Annulla_Click(sender As System.Object, e As System.EventArgs) Handles Annulla.Click
        Me.Close()
    End Sub

End Class
