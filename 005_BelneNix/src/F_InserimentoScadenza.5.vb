' Shows and maintains the payments of one due date, which the form identifies by the Indice text
' box. AggiornaGrigliaPagamenti loads rows from TabellaPagamentiScadenza into Griglia, and the
' paid and remaining amounts are then recalculated from the grid. Clicking a row copies it into
' the payment edit fields; clicking the image column also soft-deletes it. Payment rows carry two
' flags, RecordTemporaneo and RecordDaCancellare, which the "record temporanei" routines later
' purge, promote or restore. Other handlers keep Dare and Avere mutually exclusive, set the shared
' Modificato flag and fill combo boxes from tables in DataSetGenericoDiAppoggio.
Imports MySql.Data.MySqlClient

Partial Public Class F_InserimentoScadenza
    Inherits System.Windows.Forms.Form

#Region "Gestione tabella pagamenti"

    ''' <summary>
    ''' Rebuilds the grid from scratch on each call. Its nine columns are inserted in a fixed order,
    ''' and other methods read cells by position: 0 is Indice, 2 to 7 are the fields copied by
    ''' Griglia_Click, 7 is the amount summed by CalcolaTotalePagato, and 8 is the delete image.
    ''' </summary>
    Public Sub AggiornaGrigliaPagamenti()

        ' The grid is hidden while it is rebuilt. ColumnCount = 0 drops the columns of the
        ' previous call, so the inserts below do not pile up.
        Griglia.Visible = False
        Griglia.DataSource = Nothing
        Griglia.RowCount = 1
        Griglia.CurrentCell = Nothing
        Griglia.ColumnCount = 0
        Griglia.Refresh()
        ' With auto-generation off, only the columns defined below appear, and each binds to the
        ' data through its DataPropertyName.
        Griglia.AutoGenerateColumns = False
        ' This local is a loop counter; the form's Indice text box is reached through Me.Indice.
        Dim Indice As Integer

        ' Val turns non-numeric or empty text into 0, so the query then matches
        ' IndiceAssociatoScadenza = 0. Rows flagged for deletion are hidden, and the newest
        ' payment comes first.
        Dim SQLGrid As String = "Select *" & " From TabellaPagamentiScadenza WHERE IndiceAssociatoScadenza = " & Val(Me.Indice.Text) & " and RecordDaCancellare = 0 order by datapagamento DESC "

        Try

            Dim DS As New DataSet
            Dim Ad As New MySqlDataAdapter(SQLGrid, ConnessioneDB)

            Ad.Fill(DS, "TabellaPagamentiScadenza")

            Dim ColonnaIndice As New DataGridViewTextBoxColumn
            ColonnaIndice.DataPropertyName = "Indice"
            ColonnaIndice.HeaderText = "Indice"
            ColonnaIndice.Name = "Indice"

            Dim ColonnaIndiceAssociato As New DataGridViewTextBoxColumn
            ColonnaIndiceAssociato.DataPropertyName = "IndiceAssociatoScadenza"
            ColonnaIndiceAssociato.HeaderText = "IndiceAssociatoScadenza"
            ColonnaIndiceAssociato.Name = "IndiceAssociatoScadenza"


            Indice = 1

            Dim ColonnaData2 As New DataGridViewTextBoxColumn
            ColonnaData2.DataPropertyName = "DataPagamento"
            ColonnaData2.HeaderText = "Data"
            ColonnaData2.Name = "DataPagamento"
            ' Each data column takes the width of its matching edit control on the form.
            ColonnaData2.Width = Me.DataPagamento.Width

            Dim ColonnaData3 As New DataGridViewTextBoxColumn
            ColonnaData3.DataPropertyName = "DescrizionePagamento"
            ColonnaData3.HeaderText = "Descrizione"
            ColonnaData3.Name = "DescrizionePagamento"
            ColonnaData3.Width = Me.DescrizionePagamento.Width

            Dim ColonnaData1 As New DataGridViewTextBoxColumn
            ColonnaData1.DataPropertyName = "CodicePagamento"
            ColonnaData1.HeaderText = " "
            ColonnaData1.Name = "CodicePagamento"
            ColonnaData1.Width = Me.CodicePagamentoScadenza.Width


            Dim ColonnaData11 As New DataGridViewTextBoxColumn
            ColonnaData11.DataPropertyName = "MetodoDiPagamento"
            ColonnaData11.HeaderText = "Pagamento"
            ColonnaData11.Name = "MetodoDiPagamento"
            ColonnaData11.Width = Me.MetodoDiPagamento.Width + 1

            Dim ColonnaData4 As New DataGridViewTextBoxColumn
            ColonnaData4.DataPropertyName = "Conto"
            ColonnaData4.HeaderText = "Conto"
            ColonnaData4.Name = "Conto"
            ColonnaData4.Width = Me.ContoPagamento.Width + 1


            Dim ColonnaData5 As New DataGridViewTextBoxColumn
            ColonnaData5.DataPropertyName = "ImportoPagamento"
            ColonnaData5.HeaderText = "Importo"
            ColonnaData5.Name = "ImportoPagamento"
            ColonnaData5.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' The format applies only to the displayed text. Griglia_Click reads FormattedValue,
            ' so it receives this formatted amount, while CalcolaTotalePagato reads the raw Value.
            ColonnaData5.DefaultCellStyle.Format = g_FormatoValuta
            ColonnaData5.Width = Me.ImportoPagamento.Width + 1


            ' This unbound image column repeats PulsantePerImmagine's picture on every row and
            ' fills the remaining width. It is the column-8 target checked by the click and
            ' mouse-move handlers.
            Dim ColonnaData12 As New DataGridViewImageColumn
            ColonnaData12.Image = Me.PulsantePerImmagine.Image
            ColonnaData12.DataPropertyName = ""
            ColonnaData12.HeaderText = ""
            ColonnaData12.Name = ""
            ColonnaData12.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ColonnaData12.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            ' The insertion order fixes the column indices. Changing it means updating every
            ' Cells(n) and every column-8 check in this class.
            Griglia.Columns.Insert(0, ColonnaIndice)
            Griglia.Columns.Insert(1, ColonnaIndiceAssociato)
            Griglia.Columns.Insert(2, ColonnaData2)
            Griglia.Columns.Insert(3, ColonnaData3)
            Griglia.Columns.Insert(4, ColonnaData1)
            Griglia.Columns.Insert(5, ColonnaData11)
            Griglia.Columns.Insert(6, ColonnaData4)
            Griglia.Columns.Insert(7, ColonnaData5)
            Griglia.Columns.Insert(8, ColonnaData12)

            ' Binding to DefaultView fills the predefined columns by DataPropertyName.
            Griglia.DataSource = DS.Tables("TabellaPagamentiScadenza").DefaultView


        Catch ex As Exception
            ' The error is only shown; the code after End Try still runs.
            MessageBox.Show(ex.Message)

        Finally

        End Try

        ' The two index columns stay in the grid, hidden, so that Griglia_Click can still read the
        ' payment's Indice from cell 0.
        Griglia.Columns(0).Visible = False
        Griglia.Columns(1).Visible = False

        ' Sorting is disabled so the rows keep the query's descending date order.
        For Indice = 0 To Griglia.ColumnCount - 1
            Griglia.Columns(Indice).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        Griglia.Visible = True

        ' The totals are recalculated from the freshly loaded rows, and the selection is cleared
        ' so no row looks selected for editing.
        AggiornaResiduoETotalePagato()
        Griglia.ClearSelection()
    End Sub

    ''' <summary>
    ''' Updates the values of <see cref="Residuo"/> and <see cref="Pagato"/>
    ''' from <see cref="Avere"/>, <see cref="Dare"/> and the payments in the grid.
    ''' </summary>
    Public Sub AggiornaResiduoETotalePagato()

        ' While the due date is not settled: Avere 1000 with grid payments of 300 and 200 gives
        ' Residuo 500 and Pagato 500. When Saldata is checked, Residuo is blanked and Pagato shows
        ' the whole enabled amount, whatever the grid holds.
        If Not Saldata.Checked Then
            Residuo.Text = FormatNumber(CalcolaResiduoDaPagare(), g_DecimaliValuta)
            Pagato.Text = FormatNumber(CalcolaTotalePagato(), g_DecimaliValuta)
        Else
            Residuo.Text = ""
            If AbilitaAvere.Checked Then
                Pagato.Text = FormatNumber(ConvertiInNumero(Avere.Text), g_DecimaliValuta)
            End If
            If AbilitaDare.Checked Then
                Pagato.Text = FormatNumber(ConvertiInNumero(Dare.Text), g_DecimaliValuta)
            End If

        End If

    End Sub

    ''' <summary>
    ''' On Error Resume Next makes a failing step, such as a missing current row or an unparsable
    ''' date, be skipped rather than raised. The edit fields are filled before the column-8 check
    ''' because CancellaPagamento deletes the payment whose Indice was just copied into
    ''' IndicePagamento.
    ''' </summary>
    Private Sub Griglia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Griglia.Click

        On Error Resume Next

        ' Exits when no row is selected or the columns have not been built.
        If Griglia.SelectedRows.Count = 0 Or Griglia.ColumnCount <= 1 Then Exit Sub

        IndicePagamento.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(0).FormattedValue
        DataPagamento.Text = FormatDateTime(Griglia.Rows(Griglia.CurrentRow.Index).Cells(2).FormattedValue, DateFormat.ShortDate)
        DescrizionePagamento.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(3).FormattedValue
        CodicePagamentoScadenza.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(4).FormattedValue
        MetodoDiPagamento.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(5).FormattedValue
        ContoPagamento.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(6).FormattedValue
        ImportoPagamento.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(7).FormattedValue

        Dim Punto As System.Drawing.Point

        ' CurrentCellAddress.X is the column index of the clicked cell, so 8 means the delete
        ' image.
        Punto = Me.Griglia.CurrentCellAddress

        If Punto.X = 8 Then
            CancellaPagamento()
        End If

        On Error GoTo 0

    End Sub

    Private Sub Griglia_CellMouseLeave(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Griglia.CellMouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Griglia_CellMouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Griglia.CellMouseMove

        ' Shows a hand cursor over the delete column; CellMouseLeave restores the default cursor.
        If e.ColumnIndex = 8 Then
            Me.Cursor = Cursors.Hand
        Else
            Me.Cursor = Cursors.Default
        End If

    End Sub

    Private Sub Griglia_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Griglia.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))

        ' Keys.Escape is 27, the character code of Esc, so pressing Esc in the grid clears the
        ' payment edit fields.
        If KeyAscii = Keys.Escape Then
            PulisciCampiPagamenti()
        End If

    End Sub

    ''' <summary>
    ''' Subtracts CalcolaTotalePagato from whichever amount is enabled. Example: Dare 1200 with
    ''' payments of 400 and 300 gives 500. If neither box is checked the result stays 0. If both
    ''' were checked, Dare would win because it is assigned last.
    ''' </summary>
    Public Function CalcolaResiduoDaPagare() As Double

        CalcolaResiduoDaPagare = 0

        If AbilitaAvere.Checked Then
            CalcolaResiduoDaPagare = ConvertiInNumero(Me.Avere.Text) - CalcolaTotalePagato()
        End If

        If AbilitaDare.Checked Then
            CalcolaResiduoDaPagare = ConvertiInNumero(Me.Dare.Text) - CalcolaTotalePagato()
        End If

    End Function

    ''' <summary>
    ''' Sums the raw amounts in column 7, skipping the row whose Indice matches the payment loaded
    ''' in IndicePagamento. Example: rows 5 (100) and 6 (250) with IndicePagamento 6 give 100. With
    ''' IndicePagamento empty, Val gives 0 and every row counts, giving 350.
    ''' </summary>
    Public Function CalcolaTotalePagato() As Double

        CalcolaTotalePagato = 0

        For Indice As Integer = 0 To Griglia.RowCount - 1
            If Val(Me.IndicePagamento.Text) = 0 Or Val(Me.IndicePagamento.Text) <> Val(Griglia.Rows(Indice).Cells(0).Value) Then
                CalcolaTotalePagato = CalcolaTotalePagato + ConvertiInNumero(Griglia.Rows(Indice).Cells(7).Value)
            End If
        Next Indice

    End Function

#End Region

#Region "DareAvere"

    ''' <summary>
    ''' Keeps the two checkboxes exclusive and enables only the matching amount box and label. Any
    ''' other string changes only TabStop, which keeps both checkboxes out of tab navigation.
    ''' </summary>
    Public Sub AbilitaDisabilitaDareAvere(ByVal CosaFare As String)

        If CosaFare = "Abilita Dare" Then
            Me.AbilitaAvere.Checked = False
            Me.AbilitaDare.Checked = True
            Me.Dare.Enabled = True
            Me.Avere.Enabled = False
            Me.Label7.Enabled = True
            Me.Label9.Enabled = False
        End If

        If CosaFare = "Abilita Avere" Then
            Me.AbilitaAvere.Checked = True
            Me.AbilitaDare.Checked = False
            Me.Dare.Enabled = False
            Me.Avere.Enabled = True
            Me.Label7.Enabled = False
            Me.Label9.Enabled = True
        End If

        Me.AbilitaDare.TabStop = False
        Me.AbilitaAvere.TabStop = False


    End Sub

    Private Sub AbilitaAvere_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles AbilitaAvere.MouseUp

        AbilitaDisabilitaDareAvere("Abilita Avere")
        ' Clearing the now-disabled amount also fires Dare_TextChanged, which sets Modificato,
        ' before the totals are recalculated.
        Me.Dare.Text = ""

        AggiornaResiduoETotalePagato()

    End Sub

    Private Sub AbilitaDare_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles AbilitaDare.MouseUp

        AbilitaDisabilitaDareAvere("Abilita Dare")
        ' The Avere counterpart of the handler above: the disabled amount is cleared, which sets
        ' Modificato, and the totals are recalculated.
        Me.Avere.Text = ""

        AggiornaResiduoETotalePagato()

    End Sub

#End Region

#Region "Gestione dei record temporanei"

    ''' <summary>
    ''' Removes every row flagged as temporary in the whole table, not only those of this due date.
    ''' </summary>
    Public Sub CancellaPagamentiTemporanei()

        Dim xCMD As New MySqlCommand

        g_Comando = "DELETE" & " " & _
                    "from TabellaPagamentiScadenza" & " " & _
                    "where RecordTemporaneo = 1"

        xCMD.CommandText = g_Comando
        xCMD.Connection = ConnessioneDB
        xCMD.ExecuteNonQuery()
        xCMD.Dispose()

    End Sub

    ''' <summary>
    ''' Physically removes every row soft-deleted by CancellaPagamento, across the whole table.
    ''' </summary>
    Public Sub CancellaPagamentiDaCancellare()

        Dim xCMD As New MySqlCommand

        g_Comando = "DELETE" & " " & _
                    "from TabellaPagamentiScadenza" & " " & _
                    "where RecordDaCancellare = 1"

        xCMD.CommandText = g_Comando
        xCMD.Connection = ConnessioneDB
        xCMD.ExecuteNonQuery()
        xCMD.Dispose()

    End Sub

    ''' <summary>
    ''' If any temporary rows exist, builds an UPDATE that attaches them to the current due date and
    ''' clears both flags. When there are none, g_Comando still holds the SELECT, which
    ''' ExecuteNonQuery then runs again without changing data.
    ''' </summary>
    Public Sub ImpostaPagamentiTemporaneiComeDefinitivi()

        Dim xCMD As New MySqlCommand
        Dim xDR As MySqlDataReader

        g_Comando = "Select Indice" & " " & _
                    "from TabellaPagamentiScadenza" & " " & _
                    "where RecordTemporaneo = 1" & " "

        xCMD.CommandText = g_Comando
        xCMD.Connection = ConnessioneDB
        xDR = xCMD.ExecuteReader()

        If xDR.HasRows Then
            g_Comando = "UPDATE TabellaPagamentiScadenza SET "
            g_Comando = g_Comando & "IndiceAssociatoScadenza = " & Val(Me.Indice.Text) & ", "
            g_Comando = g_Comando & "RecordTemporaneo = 0, "
            g_Comando = g_Comando & "RecordDaCancellare = 0 "
            g_Comando = g_Comando & "WHERE RecordTemporaneo = 1 "
        End If

        ' The reader is closed before the command is reused, because a MySQL connection accepts no
        ' new command while a reader is open on it.
        xDR.Close()

        xCMD.CommandText = g_Comando
        xCMD.Connection = ConnessioneDB
        xCMD.ExecuteNonQuery()
        xCMD.Dispose()


    End Sub

    ''' <summary>
    ''' Restores soft-deleted rows: it clears RecordDaCancellare, so they appear in the grid again,
    ''' and attaches them to the current due date. It follows the same SELECT-then-UPDATE pattern as
    ''' the temporary version.
    ''' </summary>
    Public Sub ImpostaPagamentiDaCancellareComeDefinitivi()

        Dim xCMD As New MySqlCommand
        Dim xDR As MySqlDataReader

        g_Comando = "Select Indice" & " " & _
                    "from TabellaPagamentiScadenza" & " " & _
                    "where RecordDaCancellare = 1" & " "

        xCMD.CommandText = g_Comando
        xCMD.Connection = ConnessioneDB
        xDR = xCMD.ExecuteReader()

        If xDR.HasRows Then
            g_Comando = "UPDATE TabellaPagamentiScadenza SET "
            g_Comando = g_Comando & "IndiceAssociatoScadenza = " & Val(Me.Indice.Text) & ", "
            g_Comando = g_Comando & "RecordTemporaneo = 0, "
            g_Comando = g_Comando & "RecordDaCancellare = 0 "
            g_Comando = g_Comando & "WHERE RecordDaCancellare = 1 "
        End If

        xDR.Close()

        xCMD.CommandText = g_Comando
        xCMD.Connection = ConnessioneDB
        xCMD.ExecuteNonQuery()
        xCMD.Dispose()

    End Sub

    ''' <summary>
    ''' Deletes the flagged rows first, then makes the temporary payments definitive for the due
    ''' date in Me.Indice.
    ''' </summary>
    Public Sub AggiornaSituazioneRecordPagamenti()

        CancellaPagamentiDaCancellare()
        ImpostaPagamentiTemporaneiComeDefinitivi()

    End Sub

#End Region

    ''' <summary>
    ''' Soft delete: the row gets RecordDaCancellare = 1 and loses RecordTemporaneo. It vanishes
    ''' from the grid filter but stays in the table until CancellaPagamentiDaCancellare runs, and
    ''' ImpostaPagamentiDaCancellareComeDefinitivi can still restore it.
    ''' </summary>
    Public Sub CancellaPagamento()

        Dim xCMD As New MySqlCommand

        ' Requires a payment loaded by clicking a row; empty text gives Val 0.
        If Val(Me.IndicePagamento.Text) = 0 Then
            MsgBox("Attenzione selezionare la scadenza da cancellare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If MsgBox("Attenzione cancellare la scadenza selezionata?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            PulisciCampiPagamenti()
            Exit Sub
        End If


        g_Comando = "UPDATE TabellaPagamentiScadenza SET "
        g_Comando = g_Comando & "IndiceAssociatoScadenza = " & Val(Me.Indice.Text) & ", "
        g_Comando = g_Comando & "RecordTemporaneo = 0, "
        g_Comando = g_Comando & "RecordDaCancellare = 1 "
        g_Comando = g_Comando & "WHERE indice = " & Val(IndicePagamento.Text)

        xCMD.CommandText = g_Comando
        xCMD.Connection = ConnessioneDB
        xCMD.ExecuteNonQuery()
        xCMD.Dispose()

        ' Setting Checked from code raises no MouseUp, so Aperta_MouseUp does not run here and
        ' DataSaldo keeps its text and enabled state.
        If Saldata.Checked Then Aperta.Checked = True

        ' Reloading the grid also recalculates the totals without the deleted amount.
        AggiornaGrigliaPagamenti()
        PulisciCampiPagamenti()
        Modificato = True

    End Sub

    Private Sub DataSaldo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataSaldo.Click

        On Error Resume Next

        ' The current date travels to F_Calendario through the global g_DataSelezionata. An empty
        ' value on return leaves DataSaldo unchanged.
        g_DataSelezionata = DataSaldo.Text
        F_Calendario.ShowDialog()

        If g_DataSelezionata <> "" Then
            DataSaldo.Text = g_DataSelezionata
        End If

        On Error GoTo 0

    End Sub

    Private Sub DataSaldo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataSaldo.TextChanged
        Modificato = True
    End Sub

    Private Sub Campo1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Modificato = True
    End Sub

    Private Sub Campo2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Modificato = True
    End Sub

    Private Sub Dare_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Dare.KeyUp

        ' The totals are recalculated on each key release so Residuo follows the typing;
        ' TextChanged only marks the form as modified.
        AggiornaResiduoETotalePagato()

    End Sub

    Private Sub Dare_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Dare.TextChanged
        Modificato = True
    End Sub

    Private Sub Avere_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Avere.KeyUp

        AggiornaResiduoETotalePagato()

    End Sub
    Private Sub Avere_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Avere.TextChanged
        Modificato = True
    End Sub

    Private Sub Insoluta_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Insoluta.MouseUp

        AggiornaResiduoETotalePagato()
        ' Unpaid status has no settlement date, so the date is cleared and locked. The clear also
        ' raises DataSaldo_TextChanged.
        DataSaldo.Enabled = False
        DataSaldo.Text = ""
        Modificato = True
    End Sub

    Private Sub Saldata_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Saldata.MouseUp

        AggiornaResiduoETotalePagato()
        ' Settling enables the date and proposes today in short date format.
        DataSaldo.Enabled = True
        DataSaldo.Text = FormatDateTime(Now.Date, DateFormat.ShortDate)
        Modificato = True

    End Sub

    Private Sub Aperta_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Aperta.MouseUp

        AggiornaResiduoETotalePagato()
        ' Like Insoluta: an open due date has no settlement date.
        DataSaldo.Enabled = False
        DataSaldo.Text = ""
        Modificato = True

    End Sub

    Private Sub Visibile_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Visibile.MouseUp
        Modificato = True
    End Sub
    Private Sub Nascosta_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Nascosta.MouseUp
        Modificato = True
    End Sub

#Region "PAGAMENTI"

    Private Sub Pagamento_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pagamento.SelectedIndexChanged

        ' While NonCaricareCodicePagamento is set, selection changes do not overwrite
        ' CodicePagamento.
        If NonCaricareCodicePagamento Then
        Else
            CaricaCodicePagamento()
        End If

    End Sub

    ''' <summary>
    ''' Finds the first TabellaPagamenti row whose Descrizione equals the combo text, ignoring case,
    ''' and copies its Codice. With no match, CodicePagamento keeps its value, and errors are
    ''' silently skipped.
    ''' </summary>
    Public Sub CaricaCodicePagamento()

        Dim IndiceRiga As Integer

        On Error Resume Next

        For IndiceRiga = 0 To DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows.Count - 1
            If UCase(DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(IndiceRiga).Item("Descrizione")) = UCase(ConvertiInStringa(Pagamento.Text)) Then
                CodicePagamento.Text = DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(IndiceRiga).Item("Codice")
                Exit For
            End If
        Next

        On Error GoTo 0

    End Sub

    Public Sub CaricaCodiciBanche()

        Dim Riga As Integer
        Dim PuntoDiInserimentoCommessa As Long
        Dim LunghezzaSelezioneCommessa As Long

        ' The caret and selection are saved before Items.Clear and put back afterwards, before the
        ' codes are reloaded.
        PuntoDiInserimentoCommessa = Me.CodiceBanca.SelectionStart
        LunghezzaSelezioneCommessa = Me.CodiceBanca.SelectionLength

        Me.CodiceBanca.Items.Clear()

        Me.CodiceBanca.SelectionStart = PuntoDiInserimentoCommessa
        Me.CodiceBanca.SelectionLength = LunghezzaSelezioneCommessa

        For Riga = 0 To DataSetGenericoDiAppoggio.Tables("TabellaBanche").Rows.Count - 1
            Me.CodiceBanca.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaBanche").Rows(Riga).Item("Codice"))
        Next

    End Sub

    Private Sub CodiceBancaa_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CodiceBanca.SelectedIndexChanged

        CaricaDatiBancaDaCodice()

    End Sub

    ''' <summary>
    ''' Matches the typed code against TabellaBanche ignoring case, then rewrites the code with the
    ''' stored spelling and fills Banca. With no match, both fields are left as they are.
    ''' </summary>
    Public Sub CaricaDatiBancaDaCodice()

        Dim IndiceRiga As Integer

        For IndiceRiga = 0 To DataSetGenericoDiAppoggio.Tables("TabellaBanche").Rows.Count - 1
            If UCase(DataSetGenericoDiAppoggio.Tables("TabellaBanche").Rows(IndiceRiga).Item("Codice")) = UCase(ConvertiInStringa(CodiceBanca.Text)) Then
                Me.CodiceBanca.Text = DataSetGenericoDiAppoggio.Tables("TabellaBanche").Rows(IndiceRiga).Item("Codice")
                Me.Banca.Text = DataSetGenericoDiAppoggio.Tables("TabellaBanche").Rows(IndiceRiga).Item("Banca")
                Exit For
            End If
        Next

    End Sub

    Public Sub CaricaPagamenti()

        Dim IndiceRiga As Integer

        On Error Resume Next

        ' Empties the combo and the code before refilling it with every payment description.
        Pagamento.Text = ""
        Pagamento.Items.Clear()

        CodicePagamento.Text = ""

        For IndiceRiga = 0 To DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows.Count - 1
            Pagamento.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(IndiceRiga)("Descrizione"))
        Next

        On Error GoTo 0

    End Sub

    Public Sub CaricaMetodiDiPagamento()

        Dim Riga As DataRow

        MetodoDiPagamento.Text = ""
        MetodoDiPagamento.Items.Clear()

        CodicePagamentoScadenza.Text = ""

        ' Both combos start with an empty entry, so no method can be chosen.
        MetodoDiPagamento.Items.Add("")
        MetodoSaldo.Items.Add("")

        ' Only methods with one installment due immediately (NumeroRate = 1, MesiPrimaRata = 0)
        ' are listed, sorted by Codice.
        Dim Righe() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Select("NumeroRate = 1 and MesiPrimaRata = 0", "Codice")

        If Righe.Count > 0 Then
            For Each Riga In Righe
                MetodoDiPagamento.Items.Add(Riga.Item("Descrizione"))
                MetodoSaldo.Items.Add(Riga.Item("Descrizione"))
            Next
        End If

    End Sub

    Private Sub MetodoDiPagamento_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MetodoDiPagamento.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))

        ' Keys.Enter is 13, the carriage-return character, so Enter moves focus to ContoPagamento.
        If KeyAscii = Keys.Enter Then
            ContoPagamento.Focus()
        End If

        e.Handled = True

        Dim keychar As Integer = Convert.ToInt32(e.KeyChar)
        ' This overrides the assignment above: only Enter is swallowed, and other keys reach the
        ' combo normally.
        e.Handled = keychar = Keys.Enter

    End Sub

    Private Sub MetodoDiPagamento_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MetodoDiPagamento.TextChanged
        Modificato = True
    End Sub

#End Region

#Region "COMMESSE"

    ''' <summary>
    ''' Fills two parallel combos in the same order, sorted by Descrizione and each starting with an
    ''' empty item, so position n in DescrizioneCommessa matches position n in IndiceCommessa.
    ''' </summary>
    Public Sub CaricaComboCommesse()

        Dim Riga As DataRow

        DescrizioneCommessa.Text = ""
        DescrizioneCommessa.Items.Clear()
        DescrizioneCommessa.Items.Add("")

        IndiceCommessa.Text = ""
        IndiceCommessa.Items.Clear()
        IndiceCommessa.Items.Add("")

        Dim Righe() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaCommesse").Select("Indice > 0", "Descrizione")

        If Righe.Count > 0 Then

            For Each Riga In Righe
                IndiceCommessa.Items.Add(Riga.Item("Indice"))
                DescrizioneCommessa.Items.Add(Riga.Item("Descrizione"))
            Next

        End If

    End Sub

    Private Sub DescrizioneCommessa_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DescrizioneCommessa.SelectedIndexChanged

        On Error Resume Next

        If NonAggiornareCommessa Then Exit Sub

        ' Relies on that parallel order. A SelectedIndex of -1 makes Items(...) raise, and On
        ' Error Resume Next skips it and still loads the job data.
        Me.IndiceCommessa.Text = Me.IndiceCommessa.Items(Me.DescrizioneCommessa.SelectedIndex)

        Cursor = Cursors.WaitCursor

        ' The wait cursor is shown while CaricaDatiCommessa loads the job by its Indice.
        CaricaDatiCommessa("Indice")

        Cursor = Cursors.Default
        On Error GoTo 0

    End Sub

    Private Sub ResetCampiCommessa_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ResetCampiCommessa.Click

        ' After the job fields are cleared, focus returns to CodiceCommessa for a new entry.
        PulisciCampiCommessa()
        Me.CodiceCommessa.Focus()

    End Sub

#End Region

End Class
