' Code-behind event handlers for the deadline-schedule form. Picking a year or month fills the Dal
' and Al range boxes with a dd/mm/yyyy range, and double-clicking either box opens F_Calendario,
' exchanging the date through the shared g_DataSelezionata. The Indice box tracks the current grid
' row and switches InserisciScadenza between "Nuova" and "Modifica". Column 15 of Griglia holds
' the multi-selection checkboxes, which also toggle the bulk buttons. Paired combos (Anagrafica,
' Pagamento, Banca) are kept aligned with hidden code lists by position.
Imports MySql.Data.MySqlClient

Partial Public Class F_Scadenzario
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' An empty year clears the range and the month. With no month chosen the whole year is used,
    ''' for example Anno 2030 gives 01/01/2030 to 31/12/2030.
    ''' </summary>
    Private Sub Anno_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Anno.SelectedIndexChanged

        If Anno.Text = "" Then

            Dal.Text = ""
            Al.Text = ""
            Mese.Text = ""

            Exit Sub

        End If

        If Mese.Text <> "" Then

            Select Case Mese.Text

                Case "Gennaio" : Dal.Text = "01/01/" & Anno.Text : Al.Text = "31/01/" & Anno.Text

                ' February's last day is the day part returned by GiorniMese for month 2 of the
                ' typed year, so it follows that year rather than a fixed number.
                Case "Febbraio" : Dal.Text = "01/02/" & Anno.Text : Al.Text = GiorniMese(2, Anno.Text) & "/02/" & Anno.Text

                Case "Marzo" : Dal.Text = "01/03/" & Anno.Text : Al.Text = "31/03/" & Anno.Text

                Case "Aprile" : Dal.Text = "01/04/" & Anno.Text : Al.Text = "30/04/" & Anno.Text

                Case "Maggio" : Dal.Text = "01/05/" & Anno.Text : Al.Text = "31/05/" & Anno.Text

                Case "Giugno" : Dal.Text = "01/06/" & Anno.Text : Al.Text = "30/06/" & Anno.Text

                Case "Luglio" : Dal.Text = "01/07/" & Anno.Text : Al.Text = "31/07/" & Anno.Text

                Case "Agosto" : Dal.Text = "01/08/" & Anno.Text : Al.Text = "31/08/" & Anno.Text

                Case "Settembre" : Dal.Text = "01/09/" & Anno.Text : Al.Text = "30/09/" & Anno.Text

                Case "Ottobre" : Dal.Text = "01/10/" & Anno.Text : Al.Text = "31/10/" & Anno.Text

                Case "Novembre" : Dal.Text = "01/11/" & Anno.Text : Al.Text = "30/11/" & Anno.Text

                Case "Dicembre" : Dal.Text = "01/12/" & Anno.Text : Al.Text = "31/12/" & Anno.Text

            End Select

        Else

            Dal.Text = "01/01/" & Anno.Text
            Al.Text = "31/12/" & Anno.Text

        End If

    End Sub

    Private Sub Dal_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dal.DoubleClick

        ' Any error in this handler is skipped and execution continues with the next line.
        On Error Resume Next

        ' The current text goes in through the shared g_DataSelezionata, the modal calendar reads
        ' and rewrites it, and a non-empty result after closing replaces the box text.
        g_DataSelezionata = Dal.Text

        F_Calendario.ShowDialog()

        If g_DataSelezionata <> "" Then

            Dal.Text = g_DataSelezionata

        End If

        On Error GoTo 0

    End Sub

    Private Sub Al_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Al.DoubleClick

        On Error Resume Next

        ' Same exchange as for Dal, through the shared g_DataSelezionata, but for the end date.
        g_DataSelezionata = Al.Text

        F_Calendario.ShowDialog()

        If g_DataSelezionata <> "" Then

            Al.Text = g_DataSelezionata

        End If

        On Error GoTo 0

    End Sub

    Private Sub Mese_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Mese.SelectedIndexChanged

        ' Without a year no range can be built, so the month choice is ignored and Dal and Al stay
        ' as they are.
        If Anno.Text = "" Then

            Exit Sub

        End If

        Select Case Mese.Text

            Case "Gennaio" : Dal.Text = "01/01/" & Anno.Text : Al.Text = "31/01/" & Anno.Text

            Case "Febbraio" : Dal.Text = "01/02/" & Anno.Text : Al.Text = GiorniMese(2, Anno.Text) & "/02/" & Anno.Text

            Case "Marzo" : Dal.Text = "01/03/" & Anno.Text : Al.Text = "31/03/" & Anno.Text

            Case "Aprile" : Dal.Text = "01/04/" & Anno.Text : Al.Text = "30/04/" & Anno.Text

            Case "Maggio" : Dal.Text = "01/05/" & Anno.Text : Al.Text = "31/05/" & Anno.Text

            Case "Giugno" : Dal.Text = "01/06/" & Anno.Text : Al.Text = "30/06/" & Anno.Text

            Case "Luglio" : Dal.Text = "01/07/" & Anno.Text : Al.Text = "31/07/" & Anno.Text

            Case "Agosto" : Dal.Text = "01/08/" & Anno.Text : Al.Text = "31/08/" & Anno.Text

            Case "Settembre" : Dal.Text = "01/09/" & Anno.Text : Al.Text = "30/09/" & Anno.Text

            Case "Ottobre" : Dal.Text = "01/10/" & Anno.Text : Al.Text = "31/10/" & Anno.Text

            Case "Novembre" : Dal.Text = "01/11/" & Anno.Text : Al.Text = "30/11/" & Anno.Text

            Case "Dicembre" : Dal.Text = "01/12/" & Anno.Text : Al.Text = "31/12/" & Anno.Text

            ' Clearing the month widens the range back to the whole year. The inner empty-year
            ' branch cannot be reached, because of the check at the top.
            Case ""

                If Anno.Text <> "" Then

                    Dal.Text = "01/01/" & Anno.Text
                    Al.Text = "31/12/" & Anno.Text

                Else

                    Dal.Text = ""
                    Al.Text = ""

                End If

        End Select

    End Sub

    ''' <summary>
    ''' When SelezioneEffettuata is true, the form offers a new entry. Otherwise, an Indice that is
    ''' empty or not a number (Val gives 0) also means "Nuova". Any other value means an existing
    ''' row is being edited, and that row is highlighted.
    ''' </summary>
    Private Sub Indice_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Indice.TextChanged

        If SelezioneEffettuata() = True Then

            InserisciScadenza.Text = "Nuova"

        ElseIf Val(Indice.Text) = 0 Then

            InserisciScadenza.Text = "Nuova"

        Else

            InserisciScadenza.Text = "Modifica"

            Griglia.Rows(TrovaRowSelezionata(Val(Indice.Text))).Selected = True

        End If

    End Sub

    ''' <summary>
    ''' Scans the grid top to bottom and returns the first row whose column 0 displays IndiceTMP. It
    ''' returns 0 when nothing matches, which looks the same as a match on the first row. Errors are
    ''' skipped.
    ''' </summary>
    Function TrovaRowSelezionata(ByVal IndiceTMP As Integer) As Integer

        On Error Resume Next

        Dim CounterRow As Integer

        TrovaRowSelezionata = 0

        For CounterRow = 0 To Griglia.RowCount - 1

            If Griglia.Rows(CounterRow).Cells(0).FormattedValue = IndiceTMP Then

                TrovaRowSelezionata = CounterRow
                Exit For

            End If

        Next

        On Error GoTo 0

    End Function

    Private Sub Anagrafica_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Anagrafica.KeyUp

        ' Backspace or Delete drops the whole chosen record rather than editing its text, so the
        ' hidden index and code boxes never disagree with the visible name.
        If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then

            IndiceAnagrafica.Text = ""
            CodiceAnagrafica.Text = ""
            Anagrafica.Text = ""

        End If

    End Sub

    Private Sub Anagrafica_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Anagrafica.SelectedIndexChanged

        ' IndiceAnagrafica and CodiceAnagrafica must hold their items in the same order as
        ' Anagrafica, because they are read at the same position.
        IndiceAnagrafica.Text = IndiceAnagrafica.Items(Anagrafica.SelectedIndex)
        CodiceAnagrafica.Text = CodiceAnagrafica.Items(Anagrafica.SelectedIndex)

    End Sub

    ''' <summary>
    ''' Returns the sum of ImportoPagamento over the payments linked to the given deadline index.
    ''' SUM yields NULL when no payment exists, which becomes 0.
    ''' </summary>
    Function TotaleImportoPagatoScadenza(ByVal IndiceTMP As Long) As Double

        Dim Comando As New MySqlCommand
        Dim Reader As MySqlDataReader
        Dim Sql As String

        Sql = "Select sum(ImportoPagamento) as SommaDiImportoPagamento from TabellaPagamentiScadenza where IndiceAssociatoScadenza = " & IndiceTMP & ""

        Comando.CommandText = Sql
        Comando.Connection = ConnessioneDB

        Reader = Comando.ExecuteReader

        If Reader.HasRows = True Then

            Reader.Read()

            If Not IsDBNull(Reader!SommaDiImportoPagamento) Then

                TotaleImportoPagatoScadenza = Reader!SommaDiImportoPagamento

            Else

                TotaleImportoPagatoScadenza = 0

            End If

        Else

            TotaleImportoPagatoScadenza = 0

        End If

        ' The reader is closed before returning, because the shared connection ConnessioneDB
        ' allows only one open reader at a time.
        Reader.Close()

    End Function

    Private Sub Pagamento_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pagamento.SelectedIndexChanged

        ' The code combo follows the visible combo by index, so both lists must be kept in the
        ' same order.
        CodicePagamento.SelectedIndex = Pagamento.SelectedIndex

    End Sub

    Private Sub Banca_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Banca.SelectedIndexChanged

        ' Same positional pairing for banks: Banca and CodiceBanca must list entries in the same
        ' order.
        CodiceBanca.SelectedIndex = Banca.SelectedIndex

    End Sub

    Private Sub SelezionaTutte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SelezionaTutte.Click

        On Error Resume Next

        Dim CounterRow As Integer

        Cursor = Cursors.WaitCursor

        For CounterRow = 0 To Griglia.RowCount - 1

            ' Column 15 is the row checkbox. Ticking every row enables bulk delete and settle, and
            ' disables single insertion.
            Griglia.Rows(CounterRow).Cells(15).Value = True

        Next

        Cursor = Cursors.Default

        CancellazioneMultipla.Enabled = True
        InserisciScadenza.Enabled = False
        SaldaScadenze.Enabled = True

        On Error GoTo 0

    End Sub

    Private Sub DeselezionaTutte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeselezionaTutte.Click

        On Error Resume Next

        Dim CounterRow As Integer

        Cursor = Cursors.WaitCursor

        For CounterRow = 0 To Griglia.RowCount - 1

            ' Unticking every row restores single insertion and disables the bulk buttons.
            Griglia.Rows(CounterRow).Cells(15).Value = False

        Next

        Cursor = Cursors.Default

        CancellazioneMultipla.Enabled = False
        InserisciScadenza.Enabled = True
        SaldaScadenze.Enabled = False

        On Error GoTo 0

    End Sub

    Private Sub StatoDaImpostare_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        ' Marking every key as handled stops typing into the control this is attached to.
        e.Handled = True

    End Sub

    Private Sub StatoDaImpostare_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        e.Handled = True

    End Sub

    Private Sub Griglia_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Griglia.SelectionChanged

        ' A selected row is handed to ClickDaSelezione with a callback to Griglia_Click. When
        ' nothing is selected and SelezioneInSpostamento reports no move in progress, Indice is
        ' cleared, and Indice_TextChanged then resets the button.
        If Griglia.SelectedRows.Count > 0 Then

            ClickDaSelezione(Griglia, Sub() Griglia_Click("", AcceptButton))

        ElseIf Not SelezioneInSpostamento(Griglia) Then

            Indice.Text = ""
            Griglia.ClearSelection()

        End If

    End Sub

    Private Sub MeseCorrente_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MeseCorrente.Click

        ' Month and day parts are not zero-padded here. For example, in March Dal starts "01/3/"
        ' followed by the year, and Al uses GiorniMese for the last day.
        Dal.Text = "01/" & DateAndTime.Now.Month & "/" & DateAndTime.Now.Year

        Al.Text = GiorniMese(DateAndTime.Now.Month, DateAndTime.Now.Year) & "/" & DateAndTime.Now.Month & "/" & DateAndTime.Now.Year

        Mese.Text = ConvertiMeseInStringa(DateAndTime.Now.Month)
        Anno.Text = DateAndTime.Now.Year

        ' The grid reloads only after the range and the combos have been set, so it uses the
        ' current month.
        AggiornaGriglia()

    End Sub

    Private Sub Esporta_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Esporta.Click

        EsportaExcel()

    End Sub

End Class
