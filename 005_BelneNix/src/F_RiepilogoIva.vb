' Shows the rows of TabellaRiepilogoIva in a grid and lets the user load one into the edit boxes,
' save it back as an update or a new row, or delete it. AggiornaGriglia rebuilds the grid's
' columns and rebinds them to a fresh query. Selecting or clicking a row copies its displayed
' cells into the text boxes, including the hidden Indice into IndiceSelezione. A non-zero
' IndiceSelezione makes Inserisci_Click update that row, and Cancella delete it; otherwise
' Inserisci_Click inserts a new row. Both operations end by reloading the grid and calling
' PulisciCampi, and the grid handlers rely on the fixed column positions set in AggiornaGriglia.
Imports MySql
Imports MySql.Data.MySqlClient

Public Class F_RiepilogoIva

    ''' <summary>
    ''' Set True after a delete from the image column so that the next Griglia_Click only clears the
    ''' selection instead of refilling the boxes from the rebuilt grid; Griglia_MouseDown sets it
    ''' back to False so the next real click works again.
    ''' </summary>
    Dim NoGrigliaClick As Boolean

    Private Sub Chiudi_Click(sender As System.Object, e As System.EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub

    ' As in F_EsportazioneInvioXML: the window is fixed at its size, Windows scales MinimumSize/MaximumSize
    ' with the form's font scaling (AutoScaleMode), Mono does not and cut off the edge of the window.
    Protected Overrides Sub ScaleControl(ByVal factor As SizeF, ByVal specified As BoundsSpecified)
        MyBase.ScaleControl(factor, specified)
        MinimumSize = Size : MaximumSize = Size
    End Sub

    Private Sub F_RiepilogoIva_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)
        If g_IconaFormImposta = True Then Me.Icon = g_IconaForm
        Me.Text = "BelneNix    -    Debiti / Crediti IVA"

        Griglia.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9, FontStyle.Regular)
        Griglia.DefaultCellStyle.ForeColor = Color.Black
        Griglia.ColumnHeadersDefaultCellStyle.Font = New System.Drawing.Font("Arial", 9, FontStyle.Bold)
        Griglia.ColumnHeadersDefaultCellStyle.ForeColor = Color.Black

        ' PulisciCampi never clears Tipo, so this default stays until the user changes it or a row
        ' is loaded.
        Tipo.Text = "Trimestrale"

        ' The grid is filled before PulisciCampi so the form opens with a populated grid and empty
        ' edit boxes.
        AggiornaGriglia()

        PulisciCampi()
    End Sub

    ''' <summary>
    ''' Rebuilds all ten columns on every call and rebinds them to a new DataSet, so it also serves
    ''' as the refresh after each insert, update or delete.
    ''' </summary>
    Public Sub AggiornaGriglia()
        Griglia.Visible = False
        Griglia.DataSource = Nothing
        ' Dropping every column here keeps each reload from adding another set of ten columns next
        ' to the old ones.
        Griglia.RowCount = 1
        Griglia.CurrentCell = Nothing
        Griglia.ColumnCount = 0
        Griglia.Refresh()
        ' With generation off, only the columns built below are shown; table fields without a
        ' column here, such as Mensile and Trimestrale, stay hidden.
        Griglia.AutoGenerateColumns = False

        ' Newest years come first; the query sets no order within one year.
        Dim SQLSelect As String = "Select * From TabellaRiepilogoIva ORDER BY Anno DESC "

        Try 'provo a eseguire le istruzioni

            Dim DataSet = New DataSet()
            Dim DataAdapter As New MySqlDataAdapter(SQLSelect, ConnessioneDB)
            DataAdapter.Fill(DataSet, "TabellaRiepilogoIva")

            Dim Col2 = New DataGridViewTextBoxColumn() 'creo colonna di testo (quella con freccia su giu)
            Col2.DataPropertyName = "Indice"
            Col2.HeaderText = "Indice"
            Col2.Name = "Indice"

            Dim Col10 = New DataGridViewTextBoxColumn() 'creo colonna di testo (quella con freccia su giu)
            Col10.DataPropertyName = "Tipo"
            Col10.HeaderText = "Tipo"
            Col10.Name = "Tipo"
            ' Each grid column takes the width of the matching edit box, plus one pixel for most
            ' columns, so the grid widths follow the edit boxes.
            Col10.Width = Tipo.Width

            Dim Col13 = New DataGridViewTextBoxColumn() 'creo colonna di testo (quella con freccia su giu)
            Col13.DataPropertyName = "Mese"
            Col13.HeaderText = "Mese"
            Col13.Name = "Mese"
            Col13.Width = Mese.Width + 1

            Dim Col14 = New DataGridViewTextBoxColumn() 'creo colonna di testo (quella con freccia su giu)
            Col14.DataPropertyName = "Trimestre"
            Col14.HeaderText = "Trimestre"
            Col14.Name = "Trimestre"
            Col14.Width = Trimestre.Width + 1

            Dim Col3 = New DataGridViewTextBoxColumn() 'creo colonna di testo (quella con freccia su giu)
            Col3.DataPropertyName = "Anno"
            Col3.HeaderText = "Anno"
            Col3.Name = "Anno"
            Col3.Width = Anno.Width + 1

            Dim Col6 = New DataGridViewTextBoxColumn() 'creo colonna di testo (quella con freccia su giu)
            Col6.DataPropertyName = "AccontoGiaVersato"
            Col6.HeaderText = "Acconto"
            Col6.Name = "AccontoGiaVersato"
            Col6.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' Amounts are shown with g_FormatoValuta, and Griglia_Click copies these formatted
            ' strings into the text boxes.
            Col6.DefaultCellStyle.Format = g_FormatoValuta
            Col6.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9, FontStyle.Bold)
            Col6.Width = AccontoGiaVersato.Width + 1

            Dim Col11 = New DataGridViewTextBoxColumn() 'creo colonna di testo (quella con freccia su giu)
            Col11.DataPropertyName = "SaldoPrecedenteADebito"
            Col11.HeaderText = "Debito"
            Col11.Name = "SaldoPrecedenteADebito"
            Col11.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Col11.DefaultCellStyle.Format = g_FormatoValuta
            Col11.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9, FontStyle.Bold)
            Col11.Width = SaldoPrecedenteADebito.Width + 1

            Dim Col7 = New DataGridViewTextBoxColumn() 'creo colonna di testo (quella con freccia su giu)
            Col7.DataPropertyName = "Maggiorazione"
            Col7.HeaderText = "Magg."
            Col7.Name = "Maggiorazione"
            Col7.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' Stored as a whole percent (1 = 1 %); the escaped % is shown without multiplying by
            ' 100, and Griglia_Click reads "1,0 %" back as 1.
            Col7.DefaultCellStyle.Format = "#0.0 \%"
            Col7.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9, FontStyle.Bold)
            Col7.Width = Maggiorazione.Width + 1

            Dim Col12 = New DataGridViewTextBoxColumn() 'creo colonna di testo (quella con freccia su giu)
            Col12.DataPropertyName = "SaldoPrecedenteACredito"
            Col12.HeaderText = "Credito"
            Col12.Name = "SaldoPrecedenteACredito"
            Col12.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Col12.DefaultCellStyle.Format = g_FormatoValuta
            Col12.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9, FontStyle.Bold)
            Col12.Width = SaldoPrecedenteACredito.Width + 1

            ' Unbound image column that shows the image of PulsantePerImmagine on every row and
            ' fills the leftover width; a click on it deletes the row through Griglia_Click.
            Dim Col9 = New DataGridViewImageColumn() 'cancella
            Col9.Image = PulsantePerImmagine.Image
            Col9.DataPropertyName = ""
            Col9.HeaderText = ""
            Col9.Name = ""
            Col9.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Col9.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            ' The insertion order fixes the indexes 0 to 9 that Griglia_Click and
            ' Griglia_CellMouseMove read, so moving a column means updating those handlers too.
            Griglia.Columns.Insert(0, Col2)
            Griglia.Columns.Insert(1, Col10)
            Griglia.Columns.Insert(2, Col13)
            Griglia.Columns.Insert(3, Col14)
            Griglia.Columns.Insert(4, Col3)
            Griglia.Columns.Insert(5, Col6)
            Griglia.Columns.Insert(6, Col11)
            Griglia.Columns.Insert(7, Col7)
            Griglia.Columns.Insert(8, Col12)
            Griglia.Columns.Insert(9, Col9)

            ' Binding comes after the columns exist, and each column finds its field through
            ' DataPropertyName.
            Griglia.DataSource = DataSet.Tables("TabellaRiepilogoIva").DefaultView

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
        End Try
        ' Indice stays hidden but is still read by Griglia_Click to identify the row.
        Griglia.Columns(0).Visible = False
        '--disabilita l'ordinamento nelle colonne
        For c = 0 To Griglia.ColumnCount - 1
            Griglia.Columns(c).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        Griglia.Visible = True
        Griglia.ClearSelection()
    End Sub

    Private Sub IndiceSelezione_TextChanged(sender As System.Object, e As System.EventArgs) Handles IndiceSelezione.TextChanged
        On Error Resume Next
        ' Val of empty or non-numeric text is 0, so a cleared IndiceSelezione labels the button
        ' "Inserisci" and a loaded index labels it "Modifica", matching the branch Inserisci_Click
        ' will take.
        If Val(IndiceSelezione.Text) = 0 Then
            Inserisci.Text = "Inserisci"
        Else
            Inserisci.Text = "Modifica"
        End If
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Enter moves focus along Anno, AccontoGiaVersato, SaldoPrecedenteADebito, Maggiorazione,
    ''' SaldoPrecedenteACredito, and Enter in the last box saves.
    ''' </summary>
    Private Sub Anno_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Anno.KeyPress
        Dim Carattere As Short = Asc(e.KeyChar)

        If Carattere = 13 Then
            AccontoGiaVersato.Focus()
            e.Handled = True
        End If
        ' Nothing converts to False for a Boolean, so Handled ends up True only for Enter, and
        ' every other key still reaches the box.
        e.Handled = If(Convert.ToInt32(e.KeyChar) = 13, True, Nothing)
    End Sub

    Private Sub AccontoGiaVersato_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles AccontoGiaVersato.KeyPress
        Dim Carattere As Short = Asc(e.KeyChar)

        ' A typed period is turned into a comma, the decimal separator these amount boxes use.
        If Carattere = 46 Then
            e.KeyChar = ","
        End If
        If Carattere = 13 Then
            SaldoPrecedenteADebito.Focus()
            e.Handled = True
        End If
        e.Handled = If(Convert.ToInt32(e.KeyChar) = 13, True, Nothing)
    End Sub

    Private Sub SaldoPrecedenteADebito_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles SaldoPrecedenteADebito.KeyPress
        Dim Carattere As Short = Asc(e.KeyChar)

        If Carattere = 46 Then
            e.KeyChar = ","
        End If
        If Carattere = 13 Then
            Maggiorazione.Focus()
            e.Handled = True
        End If
        e.Handled = If(Convert.ToInt32(e.KeyChar) = 13, True, Nothing)
    End Sub

    Private Sub SaldoPrecedenteACredito_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles SaldoPrecedenteACredito.KeyPress
        Dim Carattere As Short = Asc(e.KeyChar)

        If Carattere = 46 Then
            e.KeyChar = ","
        End If
        If Carattere = 13 Then
            ' Enter in the last box saves the row; Inserisci_Click does not read the arguments
            ' passed here.
            Inserisci_Click("", AcceptButton)
            e.Handled = True
        End If
        e.Handled = If(Convert.ToInt32(e.KeyChar) = 13, True, Nothing)
    End Sub

    Private Sub Maggiorazione_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Maggiorazione.KeyPress
        Dim Carattere As Short = Asc(e.KeyChar)

        If Carattere = 46 Then
            e.KeyChar = ","
        End If
        If Carattere = 13 Then
            SaldoPrecedenteACredito.Focus()
            e.Handled = True
        End If
        e.Handled = If(Convert.ToInt32(e.KeyChar) = 13, True, Nothing)
    End Sub

    ''' <summary>
    ''' Empties every edit box except Tipo; clearing IndiceSelezione switches the button back to
    ''' "Inserisci", so the next save inserts instead of updating.
    ''' </summary>
    Public Sub PulisciCampi()
        On Error Resume Next
        IndiceSelezione.Text = ""
        Mese.Text = ""
        Trimestre.Text = ""
        Anno.Text = ""
        AccontoGiaVersato.Text = ""
        SaldoPrecedenteACredito.Text = ""
        SaldoPrecedenteADebito.Text = ""
        Maggiorazione.Text = ""

        Griglia.ClearSelection()

        Tipo.Focus()

        On Error GoTo 0
    End Sub

    Private Sub Griglia_Click(sender As Object, e As System.EventArgs) Handles Griglia.Click
        On Error Resume Next

        ' After a delete from the image column the grid has been rebuilt, so the first click event
        ' that follows only drops the selection.
        If NoGrigliaClick = True Then
            Griglia.ClearSelection()
            Exit Sub
        End If

        ' FormattedValue gives the text as displayed (currency amounts, "x,x %"), and saving turns
        ' these strings back into numbers through ConvertiInNumero. If there is no current row,
        ' each line fails and On Error Resume Next skips it.
        IndiceSelezione.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(0).FormattedValue
        Tipo.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(1).FormattedValue
        Mese.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(2).FormattedValue
        Trimestre.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(3).FormattedValue
        Anno.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(4).FormattedValue
        AccontoGiaVersato.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(5).FormattedValue
        SaldoPrecedenteADebito.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(6).FormattedValue
        Maggiorazione.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(7).FormattedValue
        SaldoPrecedenteACredito.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(8).FormattedValue

        NoGrigliaClick = False

        Dim VerificaTD As Point
        ' X is the column index of the current cell, and 9 is the delete image column. The boxes
        ' are already filled above, so Cancella has the row's Indice and the values it writes to
        ' the log.
        VerificaTD = Griglia.CurrentCellAddress
        If VerificaTD.X = 9 Then
            Cancella()
            ' Set even when the user declines the confirmation, and it stays set until the next
            ' mouse press on the grid.
            NoGrigliaClick = True
        End If

        On Error GoTo 0
    End Sub

    Private Sub Griglia_CellMouseLeave(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Griglia.CellMouseLeave
        Cursor = Cursors.Default
    End Sub

    Private Sub Griglia_CellMouseMove(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Griglia.CellMouseMove
        ' A hand cursor appears only over the delete image column.
        If e.ColumnIndex = 9 Then
            Cursor = Cursors.Hand
        Else
            Cursor = Cursors.Default
        End If
    End Sub

    Private Sub Griglia_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Griglia.MouseDown
        NoGrigliaClick = False
    End Sub

    Private Sub Griglia_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Griglia.KeyPress
        Dim Carattere As Short = Asc(e.KeyChar)
        ' Esc (27) drops the loaded row and the selection.
        If Carattere = 27 Then
            PulisciCampi()
        End If
    End Sub

    ''' <summary>
    ''' When a row is selected, a callback that runs Griglia_Click is handed to ClickDaSelezione.
    ''' With no selection, the boxes are cleared unless SelezioneInSpostamento returns True for the
    ''' grid.
    ''' </summary>
    Private Sub Griglia_SelectionChanged(sender As Object, e As System.EventArgs) Handles Griglia.SelectionChanged
        If Griglia.SelectedRows.Count > 0 Then
            ClickDaSelezione(Griglia, Sub() Griglia_Click("", AcceptButton))
        ElseIf Not SelezioneInSpostamento(Griglia) Then
            PulisciCampi()
        End If
    End Sub

    Private Sub Griglia_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Griglia.KeyDown
        ' Enter is suppressed so it does not move the grid to the next row. Delete removes the row
        ' whose Indice is in IndiceSelezione, which is the row last loaded into the boxes.
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If
        If e.KeyCode = Keys.Delete Then
            Cancella()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the row loaded in the edit boxes after a license check, a selection check and a
    ''' confirmation, then logs the deletion, reloads the grid and clears the boxes.
    ''' </summary>
    Public Sub Cancella()

        Dim ComandoSQL As New MySqlCommand

        ' This license type cannot delete.
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' An index of 0 means no row is loaded.
        If Val(IndiceSelezione.Text) = 0 Then
            MsgBox("Attenzione selezionare la riga da cancellare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If MsgBox("Attenzione cancellare la riga selezionata?", MsgBoxStyle.Question + vbYesNo) = MsgBoxResult.No Then Exit Sub

        ' Val yields a number, so only that number reaches the SQL text; for example, "12" gives
        ' "where Indice = 12".
        g_Comando = "DELETE from TabellaRiepilogoIva where Indice = " & Val(IndiceSelezione.Text)
        ComandoSQL.CommandText = g_Comando
        ComandoSQL.Connection = ConnessioneDB
        ComandoSQL.ExecuteNonQuery()
        ComandoSQL.Dispose()
        ' The log reads the box texts before PulisciCampi empties them, so it has to come before
        ' the reload and clear.
        If g_DisabilitaLogOperazioni = False Then
            ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Cancellazione riga riepilogo iva (" & Tipo.Text & " - " & Mese.Text & " - " & Trimestre.Text & " - " & Anno.Text & ")", False)
        End If

        AggiornaGriglia()
        PulisciCampi()
    End Sub

    ''' <summary>
    ''' Saves the edit boxes: it queries for a row with the current IndiceSelezione, updates it
    ''' after a confirmation if found, and inserts a new row otherwise.
    ''' </summary>
    Private Sub Inserisci_Click(sender As Object, e As System.EventArgs) Handles Inserisci.Click

        Dim ComandoSQL As New MySqlCommand
        Dim lettore As MySqlDataReader

        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' A row needs at least a month or a quarter; with both boxes empty, nothing is saved.
        If Mese.Text = "" And Trimestre.Text = "" Then
            MsgBox("Attenzione valorizzare mese o trimestre!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' An empty IndiceSelezione gives Val 0, so the query looks for Indice 0, and HasRows alone
        ' chooses between update and insert.
        g_Comando = "Select Indice " &
                    "FROM TabellaRiepilogoIva " &
                    "where indice = " & Val(IndiceSelezione.Text) & " "

        ComandoSQL.CommandText = g_Comando
        ComandoSQL.Connection = ConnessioneDB
        lettore = ComandoSQL.ExecuteReader()
        If lettore.HasRows Then 'modifica
            If MsgBox("Attenzione modificare la riga selezionata?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                ' The reader is closed on every path, here and after the branch, because a
                ' MySqlConnection allows only one open reader, and ExecuteNonQuery below runs on
                ' the same connection.
                lettore.Close()
                Exit Sub
            End If
            g_Comando = "UPDATE TabellaRiepilogoIva SET "
            ' Any Tipo other than "Mensile" stores Mensile 0 and Trimestrale 1; the text of Tipo
            ' is also saved in its own field.
            If Tipo.Text = "Mensile" Then
                g_Comando = g_Comando & "Mensile = " & 1 & ", "
                g_Comando = g_Comando & "Trimestrale = " & 0 & ", "
            Else
                g_Comando = g_Comando & "Mensile = " & 0 & ", "
                g_Comando = g_Comando & "Trimestrale = " & 1 & ", "
            End If
            g_Comando = g_Comando & "Mese = @Mese, "
            g_Comando = g_Comando & "Trimestre = @Trimestre, "
            g_Comando = g_Comando & "Anno = @Anno, "
            ' Str always uses a period as the decimal separator and puts a leading space before
            ' non-negative numbers; for example, 1234.5 becomes " 1234.5", a valid SQL literal
            ' whatever the locale.
            g_Comando = g_Comando & "AccontoGiaVersato = " & Str(ConvertiInNumero(AccontoGiaVersato.Text)) & ", "
            g_Comando = g_Comando & "SaldoPrecedenteADebito = " & Str(ConvertiInNumero(SaldoPrecedenteADebito.Text)) & ", "
            ' Maggiorazione is rounded to a whole number by the "0" format; for example, 2.6
            ' becomes "3".
            g_Comando = g_Comando & "Maggiorazione = " & Str(Format(ConvertiInNumero(Maggiorazione.Text), "0")) & ", "
            g_Comando = g_Comando & "SaldoPrecedenteACredito = " & Str(ConvertiInNumero(SaldoPrecedenteACredito.Text)) & ", "
            g_Comando = g_Comando & "Tipo = @Tipo "
            g_Comando = g_Comando & "WHERE Indice = " & Val(IndiceSelezione.Text) & " "

            ' The log is written before the UPDATE runs, so it is recorded even if the command
            ' then fails.
            If g_DisabilitaLogOperazioni = False Then
                ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Modifica riepilogo iva (" & Tipo.Text & " - " & Mese.Text & " - " & Trimestre.Text & " - " & Anno.Text & ")", False)
            End If

        Else 'inserimento
            ' The values must follow this column list: first the Mensile and Trimestrale flags,
            ' then Mese, Trimestre and Anno as parameters, the four numbers, and Tipo last.
            g_Comando = "INSERT INTO TabellaRiepilogoIva (Mensile, Trimestrale, Mese, Trimestre, Anno, AccontoGiaVersato, SaldoPrecedenteADebito, Maggiorazione, SaldoPrecedenteACredito, Tipo)"
            g_Comando = g_Comando & "VALUES ("
            If Tipo.Text = "Mensile" Then
                g_Comando = g_Comando & "1" & ", "
                g_Comando = g_Comando & "0" & ", "
            Else
                g_Comando = g_Comando & "0" & ", "
                g_Comando = g_Comando & "1" & ", "
            End If
            g_Comando = g_Comando & "@Mese, "
            g_Comando = g_Comando & "@Trimestre, "
            g_Comando = g_Comando & "@Anno, "
            g_Comando = g_Comando & "" & Str(ConvertiInNumero(AccontoGiaVersato.Text)) & ", "
            g_Comando = g_Comando & "" & Str(ConvertiInNumero(SaldoPrecedenteADebito.Text)) & ", "
            g_Comando = g_Comando & "" & Str(Format(ConvertiInNumero(Maggiorazione.Text), "0")) & ", "
            g_Comando = g_Comando & "" & Str(ConvertiInNumero(SaldoPrecedenteACredito.Text)) & ", "
            g_Comando = g_Comando & "@Tipo "
            g_Comando = g_Comando & ")"

            If g_DisabilitaLogOperazioni = False Then ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Creazione riepilogo iva (" & Tipo.Text & " - " & Mese.Text & " - " & Trimestre.Text & " - " & Anno.Text & ")", False)

        End If
        lettore.Close()

        ComandoSQL.CommandText = g_Comando
        ' The command object is reused from the SELECT. Only the four text values go in as
        ' parameters, while the numbers are already written into the SQL text.
        ComandoSQL.Parameters.Clear()
        ComandoSQL.Parameters.AddWithValue("@Mese", Mese.Text)
        ComandoSQL.Parameters.AddWithValue("@Trimestre", Trimestre.Text)
        ComandoSQL.Parameters.AddWithValue("@Anno", Anno.Text)
        ComandoSQL.Parameters.AddWithValue("@Tipo", Tipo.Text)
        ComandoSQL.Connection = ConnessioneDB
        ComandoSQL.ExecuteNonQuery()
        ComandoSQL.Dispose()

        ' The grid is reloaded, then the boxes are cleared, so a new row shows at once and the
        ' next save starts as an insert.
        AggiornaGriglia()

        PulisciCampi()

        Tipo.Focus()

    End Sub

End Class
