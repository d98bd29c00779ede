''' <summary>
''' Lists finished rows of TabellaLavorazioniLorvoTia, newest first, in GrigliaStoricoLavorazioni.
''' It lets the user open one row's per-shift figures in F_LorvoTiaLPL80107_DatiCommessa by
''' double-clicking, or delete the row through the image column at index 9. Selecting a row copies
''' its hidden Indice and its Commessa into IndiceCommessaStorico and CommessaStorico. The
''' double-click and delete code read only those two text boxes, never the grid itself. Escape, or
''' losing the selection, empties them again. The NoGrigliaStoricoClick flag is set after a delete
''' and cleared on MouseDown, and it decides whether a Click selects a row or only clears the
''' selection.
''' </summary>
Public Class F_LorvoTiaLPL80107_Storico
    ''' <summary>
    ''' Set to True right after a delete from column 9, so the next Click that arrives without a new
    ''' mouse press only clears the selection; MouseDown resets it to False.
    ''' </summary>
    Dim NoGrigliaStoricoClick As Boolean

    ''' <summary>
    ''' The size and window state are saved under the form's name before closing.
    ''' </summary>
    Private Sub F_LorvoTiaLPL80107_Storico_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        SalvaDimensioniDelForm(Me.Name, Me.Width, Me.Height, Me.WindowState)
        ' Errors are ignored around disposing the details form so that a failure there cannot stop
        ' this form from closing.
        On Error Resume Next
        F_LorvoTiaLPL80107_DatiCommessa.Dispose()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Sizing happens here rather than in Load so the layout is applied when the form is first
    ''' shown. When Full is "No", the stored Width and Height are applied and the form is centred in
    ''' the working area. For example, with a 1920x1040 area and an 800x600 form, Top = 520-300 =
    ''' 220 and Left = 960-400 = 560. "Si" maximizes the form, while any other value or a missing
    ''' file keeps the designer size.
    ''' </summary>
    Private Sub F_LorvoTiaLPL80107_Storico_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If System.IO.File.Exists(g_CartellaCondivisa & "\ResizeForm.ini") Then
            If LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "No" Then
                Me.Width = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Width", "", False)
                Me.Height = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Height", "", False)
                Me.Top = (My.Computer.Screen.WorkingArea.Height \ 2) - (Me.Height \ 2)
                Me.Left = (My.Computer.Screen.WorkingArea.Width \ 2) - (Me.Width \ 2)
            Else
                If LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "Si" Then
                    Me.WindowState = FormWindowState.Maximized
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' The icon is replaced only when the global flag says one has been set, and then the grid is
    ''' filled.
    ''' </summary>
    Private Sub F_LorvoTiaLPL80107_Storico_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)
        If g_IconaFormImposta Then Me.Icon = g_IconaForm
        Me.Text = "BelneNix    -    LorvoTia (Storico - Lucidatrice LPL 80/107)"
        AggiornaGrigliaStorico()
    End Sub

    Private Sub Chiudi_Click(sender As Object, e As EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch each time it is called: on Load and after every delete. Any
    ''' error jumps to Errore and is shown in a critical message box.
    ''' </summary>
    Public Sub AggiornaGrigliaStorico()
        Dim StringaSelect As String
        Dim dataset1 As New DataSet
        Dim mydata As MySql.Data.MySqlClient.MySqlDataAdapter

        On Error GoTo Errore

        ' The grid is hidden during the rebuild, and binding and columns are cleared, so old
        ' columns are removed before the new ones are inserted.
        GrigliaStoricoLavorazioni.Visible = False

        GrigliaStoricoLavorazioni.DataSource = Nothing
        GrigliaStoricoLavorazioni.RowCount = 1
        GrigliaStoricoLavorazioni.CurrentCell = Nothing
        GrigliaStoricoLavorazioni.ColumnCount = 0
        GrigliaStoricoLavorazioni.Refresh()
        ' With automatic columns off, only the ten columns defined below appear, each bound to a
        ' field through DataPropertyName.
        GrigliaStoricoLavorazioni.AutoGenerateColumns = False

        ' Only rows with Indice above zero whose Stato equals the finished-state text of
        ' F_LorvoTiaLPL80107 are loaded, highest Indice first, capped at 10000 rows.
        StringaSelect = "Select * From TabellaLavorazioniLorvoTia WHERE Indice > 0 and Stato = '" & ConvertiInStringa(F_LorvoTiaLPL80107.StatoTerminata) & "' order by Indice DESC LIMIT 10000 "

        mydata = New MySql.Data.MySqlClient.MySqlDataAdapter(StringaSelect, ConnessioneDB)
        mydata.Fill(dataset1, "TabellaLavorazioniLorvoTia")

        Dim Indice As New DataGridViewTextBoxColumn()
        Indice.DataPropertyName = "Indice"
        Indice.HeaderText = "Indice"
        Indice.Name = "Indice"

        Dim Commessa As New DataGridViewTextBoxColumn()
        Commessa.DataPropertyName = "Commessa"
        Commessa.HeaderText = "Commessa"
        Commessa.Name = "Commessa"
        Commessa.Width = 76

        Dim Data As New DataGridViewTextBoxColumn()
        Data.DataPropertyName = "Data"
        Data.HeaderText = "Data"
        Data.Name = "Data"
        Data.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Data.Width = 94

        Dim MQTotali As New DataGridViewTextBoxColumn()
        MQTotali.DataPropertyName = "MQTotali"
        MQTotali.HeaderText = "MQ"
        MQTotali.Name = "MQTotali"
        MQTotali.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        MQTotali.Width = 71

        Dim Formato As New DataGridViewTextBoxColumn()
        Formato.DataPropertyName = "Formato"
        Formato.HeaderText = "Formato"
        Formato.Name = "Formato"
        Formato.Width = 164

        Dim IndiceAnagrafica As New DataGridViewTextBoxColumn()
        IndiceAnagrafica.DataPropertyName = "IndiceAnagrafica"
        IndiceAnagrafica.HeaderText = "IndiceAnagrafica"
        IndiceAnagrafica.Name = "IndiceAnagrafica"

        Dim Codice As New DataGridViewTextBoxColumn()
        Codice.DataPropertyName = "CodiceAnagrafica"
        Codice.HeaderText = "Cod."
        Codice.Name = "CodiceAnagrafica"
        Codice.Width = 76

        Dim RagioneSociale As New DataGridViewTextBoxColumn()
        RagioneSociale.DataPropertyName = "RagioneSociale"
        RagioneSociale.HeaderText = "Ragione Sociale"
        RagioneSociale.Name = "RagioneSociale"
        RagioneSociale.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        Dim Stato As New DataGridViewTextBoxColumn()
        Stato.DataPropertyName = "Stato"
        Stato.HeaderText = "Stato"
        Stato.Name = "Stato"
        Stato.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        Stato.Width = 150

        ' This column is not bound to any field, so every row shows the image of
        ' PulsantePerImmagine; it serves as the delete button.
        Dim CancellaRiga As New DataGridViewImageColumn()
        CancellaRiga.Image = PulsantePerImmagine.Image
        CancellaRiga.DataPropertyName = ""
        CancellaRiga.HeaderText = ""
        CancellaRiga.Name = ""
        CancellaRiga.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        CancellaRiga.Width = 25

        ' Insertion order fixes the column indexes that other handlers depend on: Click reads cell
        ' 0 (Indice) and cell 2 (Commessa), and both Click and CellMouseMove treat index 9 as the
        ' delete column. Reordering these lines breaks those handlers.
        GrigliaStoricoLavorazioni.Columns.Insert(0, Indice)
        GrigliaStoricoLavorazioni.Columns.Insert(1, Data)
        GrigliaStoricoLavorazioni.Columns.Insert(2, Commessa)
        GrigliaStoricoLavorazioni.Columns.Insert(3, MQTotali)
        GrigliaStoricoLavorazioni.Columns.Insert(4, Formato)
        GrigliaStoricoLavorazioni.Columns.Insert(5, IndiceAnagrafica)
        GrigliaStoricoLavorazioni.Columns.Insert(6, Codice)
        GrigliaStoricoLavorazioni.Columns.Insert(7, RagioneSociale)
        GrigliaStoricoLavorazioni.Columns.Insert(8, Stato)
        GrigliaStoricoLavorazioni.Columns.Insert(9, CancellaRiga)

        GrigliaStoricoLavorazioni.DataSource = dataset1.Tables("TabellaLavorazioniLorvoTia").DefaultView
        ' Indice and IndiceAnagrafica are hidden, but their cells can still be read; Click takes
        ' the record key from cell 0.
        GrigliaStoricoLavorazioni.Columns(0).Visible = False
        GrigliaStoricoLavorazioni.Columns(5).Visible = False

        ' Sorting is disabled on every column so the grid keeps the descending Indice order
        ' returned by the query.
        For i = 0 To GrigliaStoricoLavorazioni.ColumnCount - 1
            GrigliaStoricoLavorazioni.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        GrigliaStoricoLavorazioni.Visible = True
        GrigliaStoricoLavorazioni.ClearSelection()

        On Error GoTo 0
        Exit Sub

Errore:
        MsgBox(Err.Description, MsgBoxStyle.Critical)
    End Sub

    ''' <summary>
    ''' Does nothing while no row is selected, because Val of an empty or non-numeric text is 0.
    ''' </summary>
    Private Sub GrigliaStoricoLavorazioni_DoubleClick(sender As Object, e As EventArgs) Handles GrigliaStoricoLavorazioni.DoubleClick
        Dim ComandoSelect As New MySql.Data.MySqlClient.MySqlCommand
        Dim Reader As MySql.Data.MySqlClient.MySqlDataReader

        If Val(IndiceCommessaStorico.Text) = 0 Then
        Else
            Me.Cursor = Cursors.WaitCursor
            ' Disposing first and then calling Show makes VB create a fresh default instance, so
            ' the details form always opens empty.
            F_LorvoTiaLPL80107_DatiCommessa.Dispose()
            F_LorvoTiaLPL80107_DatiCommessa.Show()
            F_LorvoTiaLPL80107_DatiCommessa.Commessa.Text = "COMMESSA " & CommessaStorico.Text
            F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text = ""

            ' Val turns the text into a number before it goes into the query, so "123" produces
            ' "indice = 123".
            g_Comando = "Select * from TabellaLavorazioniLorvoTia where indice = " & Val(IndiceCommessaStorico.Text) & ""
            ComandoSelect.CommandText = g_Comando
            ComandoSelect.Connection = ConnessioneDB
            Reader = ComandoSelect.ExecuteReader
            ' Entry, exit, square metres, hours and minutes for shifts 1 to 3 are written one per
            ' line with CR LF, with an empty line between shifts. If no row matches, the text box
            ' stays blank.
            If Reader.HasRows Then
                Reader.Read()
                F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text = "EntrataTurno1 ... » " & Reader("EntrataTurno1")
                F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text = F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text & vbCr & vbLf & "UscitaTurno1 ... » " & Reader("UscitaTurno1")
                F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text = F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text & vbCr & vbLf & "MQProdottiTurno1 ... » " & Reader("MQProdottiTurno1")
                F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text = F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text & vbCr & vbLf & "OreLavorateTurno1 ... » " & Reader("OreLavorateTurno1")
                F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text = F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text & vbCr & vbLf & "MinutiLavoratiTurno1 ... » " & Reader("MinutiLavoratiTurno1")
                F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text = F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text & vbCr & vbLf
                F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text = F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text & vbCr & vbLf & "EntrataTurno2 ... » " & Reader("EntrataTurno2")
                F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text = F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text & vbCr & vbLf & "UscitaTurno2 ... » " & Reader("UscitaTurno2")
                F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text = F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text & vbCr & vbLf & "MQProdottiTurno2 ... » " & Reader("MQProdottiTurno2")
                F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text = F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text & vbCr & vbLf & "OreLavorateTurno2 ... » " & Reader("OreLavorateTurno2")
                F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text = F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text & vbCr & vbLf & "MinutiLavoratiTurno2 ... » " & Reader("MinutiLavoratiTurno2")
                F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text = F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text & vbCr & vbLf
                F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text = F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text & vbCr & vbLf & "EntrataTurno3 ... » " & Reader("EntrataTurno3")
                F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text = F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text & vbCr & vbLf & "UscitaTurno3 ... » " & Reader("UscitaTurno3")
                F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text = F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text & vbCr & vbLf & "MQProdottiTurno3 ... » " & Reader("MQProdottiTurno3")
                F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text = F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text & vbCr & vbLf & "OreLavorateTurno3 ... » " & Reader("OreLavorateTurno3")
                F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text = F_LorvoTiaLPL80107_DatiCommessa.DatiCommessa.Text & vbCr & vbLf & "MinutiLavoratiTurno3 ... » " & Reader("MinutiLavoratiTurno3")
            End If
            ' The reader must be closed because the shared ConnessioneDB cannot run another
            ' command while a reader is open on it.
            Reader.Close()
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Errors are ignored here, for example when CurrentRow is Nothing. The handler exits when no
    ''' row is selected or when the grid has not yet been rebuilt with its columns.
    ''' </summary>
    Private Sub GrigliaStoricoLavorazioni_Click(sender As Object, e As EventArgs) Handles GrigliaStoricoLavorazioni.Click
        On Error Resume Next
        If GrigliaStoricoLavorazioni.SelectedRows.Count = 0 Or GrigliaStoricoLavorazioni.ColumnCount <= 1 Then
            Exit Sub
        End If
        ' After a delete the flag is True, so a Click raised without a new mouse press only clears
        ' the selection instead of picking a row.
        If NoGrigliaStoricoClick = True Then
            GrigliaStoricoLavorazioni.ClearSelection()
            Exit Sub
        End If

        IndiceCommessaStorico.Text = GrigliaStoricoLavorazioni.Rows(GrigliaStoricoLavorazioni.CurrentRow.Index).Cells(0).FormattedValue
        CommessaStorico.Text = GrigliaStoricoLavorazioni.Rows(GrigliaStoricoLavorazioni.CurrentRow.Index).Cells(2).FormattedValue
        ' CurrentCellAddress.X is the column index of the clicked cell; 9 is the image column,
        ' which triggers the delete and then sets the flag.
        NoGrigliaStoricoClick = False : Dim iCol As Point = GrigliaStoricoLavorazioni.CurrentCellAddress
        If iCol.X = 9 Then CancellaCommessaStorico() : NoGrigliaStoricoClick = True
        On Error GoTo 0
    End Sub


    ''' <summary>
    ''' Requires a non-zero index in IndiceCommessaStorico and a Yes to the confirmation before the
    ''' row is deleted by Indice.
    ''' </summary>
    Public Sub CancellaCommessaStorico()
        Dim ComandoInsert As New MySql.Data.MySqlClient.MySqlCommand

        If Val(IndiceCommessaStorico.Text) = 0 Then
            MsgBox("Attenzione selezionare la commessa da cancellare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If MsgBox("Attenzione cancellare la commessa selezionata?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
            Exit Sub
        End If

        g_Comando = "DELETE from TabellaLavorazioniLorvoTia where Indice = " & Val(IndiceCommessaStorico.Text)
        ComandoInsert.CommandText = g_Comando
        ComandoInsert.Connection = ConnessioneDB
        ComandoInsert.ExecuteNonQuery()
        ComandoInsert.Dispose()
        ' The text boxes are emptied after the rebuild, so any values written into them by
        ' selection events during the rebuild are discarded.
        AggiornaGrigliaStorico()
        IndiceCommessaStorico.Text = ""
        CommessaStorico.Text = ""
    End Sub

    ''' <summary>
    ''' Every real mouse press resets the flag, so a genuine click after a delete is handled
    ''' normally.
    ''' </summary>
    Private Sub GrigliaStoricoLavorazioni_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles GrigliaStoricoLavorazioni.MouseDown
        NoGrigliaStoricoClick = False
    End Sub

    Private Sub GrigliaStoricoLavorazioni_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles GrigliaStoricoLavorazioni.KeyPress
        ' Character 27 is Escape; it clears both text boxes and the selection.
        Select Case Asc(e.KeyChar)
            Case 27
                IndiceCommessaStorico.Text = ""
                CommessaStorico.Text = ""
                GrigliaStoricoLavorazioni.ClearSelection()
        End Select
    End Sub

    Private Sub GrigliaStoricoLavorazioni_SelectionChanged(sender As System.Object, e As System.EventArgs) Handles GrigliaStoricoLavorazioni.SelectionChanged
        ' When a row is selected, the Click logic runs through ClickDaSelezione; the sender and
        ' argument passed are placeholders that Click does not use. With no selection, the text
        ' boxes are cleared unless SelezioneInSpostamento reports that the selection is moving.
        If GrigliaStoricoLavorazioni.SelectedRows.Count > 0 Then
            ClickDaSelezione(GrigliaStoricoLavorazioni, Sub() GrigliaStoricoLavorazioni_Click("", Me.AcceptButton))
        ElseIf Not SelezioneInSpostamento(GrigliaStoricoLavorazioni) Then
            IndiceCommessaStorico.Text = ""
            CommessaStorico.Text = ""
        End If
    End Sub

    Private Sub GrigliaStoricoLavorazioni_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles GrigliaStoricoLavorazioni.KeyDown
        ' Enter is suppressed so it does not move the current row down.
        If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True
    End Sub

    Private Sub GrigliaStoricoLavorazioni_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles GrigliaStoricoLavorazioni.CellMouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub GrigliaStoricoLavorazioni_CellMouseMove(sender As Object, e As DataGridViewCellMouseEventArgs) Handles GrigliaStoricoLavorazioni.CellMouseMove
        ' The hand cursor appears only over the delete column, index 9; CellMouseLeave restores
        ' the default cursor.
        If e.ColumnIndex = 9 Then Me.Cursor = Cursors.Hand Else Me.Cursor = Cursors.Default
    End Sub

End Class
