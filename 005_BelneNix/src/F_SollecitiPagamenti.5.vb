' Lists overdue open payment deadlines in a grid so the user can tick some and record that a
' payment reminder was sent for them. AggiornaGriglia builds a MySQL query from the customer index
' and the Dal/Al date boxes, rebuilds the grid columns and binds the result; column 9 is an
' unbound checkbox column that the click handlers toggle. ImpostaScadenzeComeInviate writes
' today's date as DataInvio for each ticked row and remembers the ticked row positions in
' VScadenzeSelezionate. It then reloads the grid, ticks the same positions again and restores the
' scroll position. Other handlers fill the date filter from year and month, reset the default
' reminder templates and show the associated bank's details.
Imports MySql.Data.MySqlClient
Imports BelneNix.FunzioniGenerali
Imports BelneNix.DichiarazioniGenerali
Imports MySql.Data
Imports ActiveReports
Imports System.IO.Ports
Imports Microsoft.VisualBasic.FileIO
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Data.OleDb
Partial Public Class F_SollecitiPagamenti
    Inherits Form

    ''' <summary>
    ''' Rebuilds the grid from scratch on every call. The columns are recreated and the data is
    ''' queried again, so any checkbox ticks are lost unless they are restored afterwards, as
    ''' ImpostaScadenzeComeInviate does.
    ''' </summary>
    Sub AggiornaGriglia()
        ' *** Aggiorna la Griglia ***
        Griglia.Visible = False
        ' The grid must be unbound before RowCount and ColumnCount can be set, so DataSource is
        ' cleared first.
        Griglia.DataSource = Nothing
        Griglia.RowCount = 1
        Griglia.CurrentCell = Nothing
        Griglia.ColumnCount = 0
        Griglia.Refresh()
        ' With auto-generation off, only the columns inserted below appear. Otherwise every field
        ' of the "select *" join would become a column.
        Griglia.AutoGenerateColumns = False
        ' The base filter keeps deadlines dated before today that have an Avere amount and aperta
        ' = 1. The LEFT JOIN keeps deadlines with no reminder row; their DataInvio comes back null
        ' and shows as an empty cell, which ImpostaScadenzeComeInviate uses to choose between
        ' INSERT and UPDATE.
        Dim comando As String = "select * from TabellaScadenze LEFT JOIN TabellaSollecitiPagamenti ON TabellaSollecitiPagamenti.IndiceScadenza = TabellaScadenze.Indice where Data < '" & ConvertiInDataPerDBMySQL(DateValue(Now.Date)) & "' and Avere IS NOT NULL and aperta = 1 "
        ' Val gives 0 for empty or non-numeric text, so the customer filter is added only for a
        ' positive index.
        If Val(IndiceAnagrafica.Text) > 0 Then
            comando = comando & " and IndiceAnagrafica = " & Val(IndiceAnagrafica.Text) & " "
        End If
        ' The three date branches cover both bounds valid, only Dal valid, and only Al valid. When
        ' neither is a date, no extra bound is added. The "before today" condition still applies,
        ' so an Al later than today does not widen the list.
        If IsDateCris(Dal.Text) And IsDateCris(Al.Text) Then
            comando = comando & " and TabellaScadenze.data >= '" & ConvertiInDataPerDBMySQL(DateValue(Dal.Text)) & "'  and TabellaScadenze.data <= '" & ConvertiInDataPerDBMySQL(DateValue(Al.Text)) & "' "
        End If
        If IsDateCris(Dal.Text) And IsDateCris(Al.Text) = False Then
            comando = comando & " and TabellaScadenze.data >= '" & ConvertiInDataPerDBMySQL(DateValue(Dal.Text)) & "' "
        End If
        If IsDateCris(Dal.Text) = False And IsDateCris(Al.Text) Then
            comando = comando & " and TabellaScadenze.data <= '" & ConvertiInDataPerDBMySQL(DateValue(Al.Text)) & "' "
        End If
        ' Oldest deadlines come first; among equal dates, the higher Indice comes first.
        comando = comando & " ORDER BY Data, TabellaScadenze.Indice Desc "
        Try
            Dim dataset As New DataSet()
            Dim dataadapter As New MySqlDataAdapter(comando, ConnessioneDB)
            dataadapter.Fill(dataset, "TabellaScadenze")
            Dim Colonna As New DataGridViewTextBoxColumn
            Dim Colonna1 As New DataGridViewTextBoxColumn
            Dim Colonna2 As New DataGridViewTextBoxColumn
            Dim Colonna3 As New DataGridViewTextBoxColumn
            Dim Colonna4 As New DataGridViewTextBoxColumn
            Dim Colonna5 As New DataGridViewTextBoxColumn
            Dim Colonna6 As New DataGridViewTextBoxColumn
            Dim Colonna8 As New DataGridViewTextBoxColumn
            Dim ColonnaCheckBox As New DataGridViewCheckBoxColumn
            Colonna.DataPropertyName = "Indice"
            Colonna.HeaderText = "Indice"
            Colonna.Name = "Indice"
            Colonna1.DataPropertyName = "Data"
            Colonna1.HeaderText = "Data"
            Colonna1.Name = "Data"
            Colonna1.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Colonna1.Width = 70
            Colonna2.DataPropertyName = "IndiceAnagrafica"
            Colonna2.HeaderText = "IndiceAnagrafica"
            Colonna2.Name = "IndiceAnagrafica"
            ColumnAnagrafica.DataPropertyName = "Anagrafica"
            ColumnAnagrafica.HeaderText = "Anagrafica"
            ColumnAnagrafica.Name = "Anagrafica"
            ' The Anagrafica column takes the form width beyond 785 px. For example, a form 1280
            ' wide gives 495 and one 1400 wide gives 615. ColumnAnagrafica is a form-level column
            ' reused on each rebuild rather than created here.
            ColumnAnagrafica.Width = Me.Width - 1280 + 495
            Colonna3.DataPropertyName = "Descrizione255"
            Colonna3.HeaderText = "Descrizione"
            Colonna3.Name = "Descrizione255"
            Colonna3.Width = 120
            Colonna8.DataPropertyName = "Riferimento"
            Colonna8.HeaderText = "Riferimento"
            Colonna8.Name = "Riferimento"
            Colonna8.Width = 260
            Colonna4.DataPropertyName = "Avere"
            Colonna4.HeaderText = "Importo"
            Colonna4.Name = "Avere"
            Colonna4.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Colonna4.DefaultCellStyle.Format = g_FormatoValuta
            Colonna4.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
            Colonna4.DefaultCellStyle.ForeColor = Color.Gray
            Colonna4.DefaultCellStyle.BackColor = Color.Gainsboro
            Colonna4.Width = 85
            Colonna5.DataPropertyName = "ResiduoDaPagare"
            Colonna5.HeaderText = "Residuo"
            Colonna5.Name = "ResiduoDaPagare"
            Colonna5.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Colonna5.DefaultCellStyle.Format = g_FormatoValuta
            Colonna5.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
            Colonna5.DefaultCellStyle.ForeColor = Color.Red
            Colonna5.Width = 70
            Colonna6.DataPropertyName = "DataInvio"
            Colonna6.HeaderText = "Inviato il..."
            Colonna6.Name = "DataInvio"
            Colonna6.Width = 85
            ' The checkbox column has no DataPropertyName, so its values live only in the grid
            ' cells and are not saved to the dataset.
            ColonnaCheckBox.HeaderText = " "
            ColonnaCheckBox.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ColonnaCheckBox.Width = 41
            ' These insert positions fix the indices the rest of the class relies on: 0 Indice, 2
            ' IndiceAnagrafica, 8 DataInvio, 9 checkbox.
            Griglia.Columns.Insert(0, Colonna)
            Griglia.Columns.Insert(1, Colonna1)
            Griglia.Columns.Insert(2, Colonna2)
            Griglia.Columns.Insert(3, ColumnAnagrafica)
            Griglia.Columns.Insert(4, Colonna3)
            Griglia.Columns.Insert(5, Colonna8)
            Griglia.Columns.Insert(6, Colonna4)
            Griglia.Columns.Insert(7, Colonna5)
            Griglia.Columns.Insert(8, Colonna6)
            Griglia.Columns.Insert(9, ColonnaCheckBox)
            Griglia.DataSource = dataset.Tables("TabellaScadenze").DefaultView
        Catch ex As Exception
            ' A failed query or binding is only reported to the user. The code below still runs
            ' and makes the grid visible again.
            MessageBox.Show(ex.Message)
        Finally
        End Try
        ' Indice and IndiceAnagrafica are hidden but stay readable through Cells(0) and Cells(2),
        ' which the double-click and marking code use.
        Griglia.Columns(0).Visible = False
        Griglia.Columns(2).Visible = False
        Griglia.Visible = True
        Griglia.ClearSelection()
    End Sub

    ''' <summary>
    ''' Loads the clicked row's customer into the form by copying its IndiceAnagrafica into the
    ''' filter box. Clicks on the checkbox column are ignored so ticking does not also load the
    ''' customer.
    ''' </summary>
    Private Sub Griglia_DoubleClick(sender As Object, e As EventArgs) Handles Griglia.DoubleClick
        ' *** getion doppio click sulla griglia ***
        If Griglia.CurrentCellAddress.X = 9 Then Exit Sub
        ' The flag is raised only while CaricaDatiAnagrafica runs and lowered straight after it.
        NonFareSelectChangeRagioneSociale = True
        IndiceAnagrafica.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(2).FormattedValue
        CaricaDatiAnagrafica("Indice")
        NonFareSelectChangeRagioneSociale = False
        Griglia.ClearSelection()
    End Sub

    Private Sub Griglia_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles Griglia.CellMouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Griglia_CellMouseMove(sender As Object, e As DataGridViewCellMouseEventArgs) Handles Griglia.CellMouseMove
        ' The hand cursor appears only over the checkbox column, the only column whose clicks
        ' change anything.
        If e.ColumnIndex = 9 Then Me.Cursor = Cursors.Hand Else Me.Cursor = Cursors.Default
    End Sub

    Private Sub Griglia_Click(sender As Object, e As EventArgs) Handles Griglia.Click
        ' *** gestione click sulla griglia ***
        If Griglia.CurrentCellAddress.X = 9 Then
            ' Toggles between 1 and 0. A cell never set yet holds Nothing, which does not compare
            ' equal to 1, so the first click sets it to 1.
            If Griglia.Rows(Griglia.CurrentRow.Index).Cells(9).Value = 1 Then Griglia.Rows(Griglia.CurrentRow.Index).Cells(9).Value = 0 Else Griglia.Rows(Griglia.CurrentRow.Index).Cells(9).Value = 1
        End If
        Griglia.ClearSelection()
    End Sub

    Private Sub Griglia_MouseUp(sender As Object, e As MouseEventArgs) Handles Griglia.MouseUp
        ' *** gestione click sulla griglia ***
        Griglia.ClearSelection()
    End Sub

    ''' <summary>
    ''' Clearing the selection on every change keeps rows from ever showing highlighted, so ticks
    ''' are the only visible choice.
    ''' </summary>
    Private Sub Griglia_SelectionChanged(sender As Object, e As EventArgs) Handles Griglia.SelectionChanged
        Griglia.ClearSelection()
    End Sub

    ''' <summary>
    ''' Stops at the first ticked row; an empty grid or a grid with no ticks returns False.
    ''' </summary>
    Function ControllaSeSelezionataAlmenoUnaScadenza() As Boolean
        Dim RitornoFunzione As Boolean = False
        For Indice As Integer = 0 To Griglia.RowCount - 1
            If Griglia.Rows(Indice).Cells(9).Value = 1 Then RitornoFunzione = True : Exit For
        Next
        Return RitornoFunzione
    End Function

    ''' <summary>
    ''' Empties all 101 slots (0 to 100) so RiselezionaScadenze does not re-tick rows from an
    ''' earlier pass.
    ''' </summary>
    Sub PulisciVettoreScadenzeSelezionate()
        For Indice As Integer = 0 To 100
            VScadenzeSelezionate(Indice) = ""
        Next
    End Sub

    ''' <summary>
    ''' Walks the slots from 0 and stops at the first empty one, relying on
    ''' ImpostaScadenzeComeInviate filling them contiguously from slot 0. The saved values are row
    ''' positions, not deadline indices, so they tick the same deadlines only if the reload returns
    ''' the same rows in the same order.
    ''' </summary>
    Sub RiselezionaScadenze()
        For Indice As Integer = 0 To 100
            If VScadenzeSelezionate(Indice) <> "" Then
                Griglia.Rows(VScadenzeSelezionate(Indice)).Cells(9).Value = 1
            Else
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Each ticked row gets a reminder record dated today, and the grid is then refreshed with the
    ''' ticks and scroll position kept.
    ''' </summary>
    Sub ImpostaScadenzeComeInviate()
        ' *** imposta le scadenze selezionate come inviate ***
        Dim MyComand As New MySqlCommand
        Dim IndiceRiga As Integer
        Dim Contatore As Integer = 0
        ' The first visible row is captured before the loop because AggiornaGriglia rebinds the
        ' grid and scrolls it back to the top.
        PrimaRigaVisualizzata = Griglia.FirstDisplayedScrollingRowIndex
        For IndiceRiga = 0 To Griglia.RowCount - 1
            If Griglia.Rows(IndiceRiga).Cells(9).Value = 1 Then
                ' Contatore counts only ticked rows, so the slots fill in order without gaps. For
                ' example, ticks on rows 2 and 5 store 2 in slot 0 and 5 in slot 1.
                VScadenzeSelezionate(Contatore) = IndiceRiga ' *** salvo l'indice della scadenza sulla VScadenzeSelezionate
                ' A non-empty DataInvio means the LEFT JOIN found an existing reminder row, so
                ' that row is updated. Otherwise a new row is inserted.
                If Griglia.Rows(IndiceRiga).Cells(8).FormattedValue <> "" Then
                    ' *** effettua un update sulle righe solo se sono già state inserite ***
                    g_Comando = "UPDATE TabellaSollecitiPagamenti SET "
                    ' IndiceScadenza is set to the same value it is matched on, so in effect only
                    ' DataInvio changes.
                    g_Comando = g_Comando & "IndiceScadenza = " & Val(Griglia.Rows(IndiceRiga).Cells(0).FormattedValue) & ", "
                    g_Comando = g_Comando & "DataInvio = '" & ConvertiInDataPerDBMySQL(DateValue(Now.Date)) & "' "
                    g_Comando = g_Comando & "WHERE IndiceScadenza = " & Val(Griglia.Rows(IndiceRiga).Cells(0).FormattedValue) & " "
                    MyComand.CommandText = g_Comando
                    MyComand.Connection = ConnessioneDB
                    MyComand.ExecuteNonQuery()
                    MyComand.Dispose()
                Else
                    ' *** completa l'insert ***
                    g_Comando = "INSERT INTO TabellaSollecitiPagamenti (IndiceScadenza, DataInvio) "
                    g_Comando = g_Comando & "VALUES ("
                    g_Comando = g_Comando & "" & Val(Griglia.Rows(IndiceRiga).Cells(0).FormattedValue) & ", "
                    g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(Now.Date)) & "' "
                    g_Comando = g_Comando & ") "
                    MyComand.CommandText = g_Comando
                    MyComand.Connection = ConnessioneDB
                    MyComand.ExecuteNonQuery()
                    MyComand.Dispose()
                End If
                Contatore = Contatore + 1
            End If
        Next
        ' The reload makes the new DataInvio visible; re-ticking afterwards restores the user's
        ' selection, which the rebind cleared.
        AggiornaGriglia()
        RiselezionaScadenze()
        ' Zero is skipped because it is already the top position after the rebind; the stored
        ' value is then reset for the next call.
        If PrimaRigaVisualizzata <> 0 Then    '### Riposiziona la griglia dopo l'aggiornamento ###
            Griglia.FirstDisplayedScrollingRowIndex = PrimaRigaVisualizzata
            PrimaRigaVisualizzata = 0
        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation, with No as the default button. It then deletes the templates named
    ''' Lettera and Email and inserts them again from the hidden default RTF text boxes.
    ''' </summary>
    Private Sub ReimpostaModelliDefault_Click(sender As Object, e As EventArgs) Handles ReimpostaModelliDefault.Click
        Dim MyComand As New MySqlCommand
        If MsgBox("Attenzione, questa operazione reimposterà i modelli di default, continuare?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) = MsgBoxResult.No Then Exit Sub

        ' *** cancella i modelli di solleciti nella tabella anagrafica ***
        g_Comando = "DELETE From TabellaModelliSollecitoPagamento Where Nome = 'Lettera' or Nome = 'Email' "
        MyComand.CommandText = g_Comando
        MyComand.Connection = ConnessioneDB
        MyComand.ExecuteNonQuery()
        MyComand.Dispose()

        ' *** inserisce i nuovi modelli di default ***
        g_Comando = "INSERT INTO TabellaModelliSollecitoPagamento (Nome, Corpo, InserisciTotale) "
        g_Comando = g_Comando & "VALUES ("
        g_Comando = g_Comando & "'Lettera', "
        g_Comando = g_Comando & "'" & Trim(ConvertiInStringa(TestoRTFModelloLetteraSollecitoDefault.Text)) & "', "
        ' Boolean.GetHashCode gives 1 for True and 0 for False, so the checkbox state is stored as
        ' a numeric flag.
        g_Comando = g_Comando & "" & "" & InserisciTotaleScadenze.Checked.GetHashCode & " "
        g_Comando = g_Comando & ") "
        MyComand.CommandText = g_Comando
        MyComand.Connection = ConnessioneDB
        MyComand.ExecuteNonQuery()
        MyComand.Dispose()

        g_Comando = "INSERT INTO TabellaModelliSollecitoPagamento (Nome, Corpo, InserisciTotale) "
        g_Comando = g_Comando & "VALUES ("
        g_Comando = g_Comando & "'Email', "
        g_Comando = g_Comando & "'" & Trim(ConvertiInStringa(TestoRTFModelloEmailSollecitoDefault.Text)) & "', "
        g_Comando = g_Comando & "" & "" & InserisciTotaleScadenze.Checked.GetHashCode & " "
        g_Comando = g_Comando & ") "
        MyComand.CommandText = g_Comando
        MyComand.Connection = ConnessioneDB
        MyComand.ExecuteNonQuery()
        MyComand.Dispose()

        ' Pulisce la maschera dei modelli e ricarica i dati
        PulisciCampiModelloSollecito()
        ' The template fields are cleared before the reload so no values from the deleted rows
        ' stay on screen.
        CaricaModelliSolleciti()

        ' The reset is logged with user, machine and time unless operation logging is turned off.
        If g_DisabilitaLogOperazioni = False Then ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Ripristino modelli di sollecito di default", False)
        MsgBox("Modelli reimpostati!", MsgBoxStyle.Information)
        Nome.Focus()
    End Sub

    ''' <summary>
    ''' Fills the bank-code combo with active bank codes, each code once because of GROUP BY, in
    ''' code order. A blank first entry lets the user pick no bank.
    ''' </summary>
    Sub CaricaCodiciBanche()
        ' *** carica i codici delle Banche ***
        Dim MyComand As New MySqlCommand
        Dim MyReader As MySqlDataReader
        CodiceBancaAssociata.Text = ""
        CodiceBancaAssociata.Items.Clear()
        CodiceBancaAssociata.Items.Add("")
        g_Comando = " select Codice from TabellaBanche where Codice >=  '" & ConvertiInStringa(CodiceBancaAssociata.Text) & " ' and attiva = 1  group by Codice ORDER by Codice "
        MyComand.CommandText = g_Comando
        MyComand.Connection = ConnessioneDB
        MyReader = MyComand.ExecuteReader
        If MyReader.HasRows Then
            While MyReader.Read <> 0
                ' Rows with an empty code are skipped so the only blank entry is the one added
                ' first.
                If MyReader("Codice") <> "" Then CodiceBancaAssociata.Items.Add(MyReader("Codice"))
            End While
        End If
        ' The reader is closed because a MySQL connection allows only one open reader, and
        ' ConnessioneDB is shared by the rest of the form.
        MyReader.Close()
    End Sub

    ''' <summary>
    ''' Looks the code up in the in-memory TabellaBanche table of DataSetGenericoDiAppoggio rather
    ''' than in the database. If several rows match, the last one's values remain; if none match,
    ''' every bank field, the code included, is cleared.
    ''' </summary>
    Sub CaricaDatiBancaDaCodice()
        ' *** carica le informazioni di una banca dal codce ***
        Dim OrderBy As String = "Codice"
        Dim Filtro As String = "Codice = '" & ConvertiInStringa(CodiceBancaAssociata.Text) & "'"
        Dim Righe() As DataRow
        Dim Riga As DataRow
        Righe = DataSetGenericoDiAppoggio.Tables("TabellaBanche").Select(Filtro, OrderBy)
        If Righe.Count > 0 Then
            For Each Riga In Righe
                CodiceBancaAssociata.Text = Riga("Codice").ToString
                BancaAssociata.Text = Riga("Banca").ToString
                AgenziaAssociata.Text = Riga("Agenzia").ToString
                IbanAssociata.Text = Riga("Iban").ToString
                BicAssociata.Text = Riga("Bic").ToString
            Next
        Else
            CodiceBancaAssociata.Text = ""
            BancaAssociata.Text = ""
            AgenziaAssociata.Text = ""
            IbanAssociata.Text = ""
            BicAssociata.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' The info icon turns blue and clickable only when the chosen bank has an IBAN; otherwise the
    ''' grey icon and the default cursor are shown.
    ''' </summary>
    Private Sub CodiceBancaAssociata_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CodiceBancaAssociata.SelectedIndexChanged
        ' *** gestisce la visualizzazione della scritta con l'Iban della banca associata ***
        CaricaDatiBancaDaCodice()
        If IbanAssociata.Text <> "" Then
            InfoBancaAssociata.Image = ImmagineInfoBlu.Image
            InfoBancaAssociata.Cursor = Cursors.Hand
        Else
            InfoBancaAssociata.Image = ImmagineInfoGrigia.Image
            InfoBancaAssociata.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub InfoBancaAssociata_Click(sender As Object, e As EventArgs) Handles InfoBancaAssociata.Click
        ' *** Al click sulla scritta "Info" visualizza i dati completi della banca associata ***
        If CodiceBancaAssociata.Text <> "" Then
            ' Shows agency, IBAN and BIC on separate lines, using the fields
            ' CaricaDatiBancaDaCodice filled.
            MsgBox("Agenzia: " & AgenziaAssociata.Text & Chr(10) & Chr(13) & "Iban: " & IbanAssociata.Text & Chr(10) & Chr(13) & "BIC: " & BicAssociata.Text, MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Only the cell values change; no query runs until the ticked rows are marked as sent.
    ''' </summary>
    Private Sub SelezionaTutti_Click(sender As Object, e As EventArgs) Handles SelezionaTutti.Click
        ' *** seleziona tutto in griglia ***
        For Indice As Integer = 0 To Griglia.RowCount - 1
            Griglia.Rows(Indice).Cells(9).Value = 1
        Next
    End Sub

    Private Sub DeselezionaTutti_Click(sender As Object, e As EventArgs) Handles DeselezionaTutti.Click
        ' *** deseleziona tutto in griglia ***
        For Indice As Integer = 0 To Griglia.RowCount - 1
            Griglia.Rows(Indice).Cells(9).Value = 0
        Next
    End Sub

    ''' <summary>
    ''' Enter in Dal fills in today's date when the box is empty and IsDateCris rejects it, then
    ''' moves the focus to Al.
    ''' </summary>
    Private Sub Dal_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Dal.KeyPress
        ' *** gestione data su pressione di INVIO ***
        Select Case Asc(e.KeyChar)
            Case 13
                e.Handled = True
                If Dal.Text = "" Then If IsDateCris(Dal.Text) = False Then Dal.Text = Now.Date ' *** reimposta data Odierna se non indicata ***
                Al.Focus()
        End Select
        ' Handled is recomputed for every key, so only Enter is swallowed and other keys reach the
        ' text box.
        Dim keyAscii As Integer = Convert.ToInt32(e.KeyChar)
        e.Handled = keyAscii = 13
    End Sub

    Private Sub Al_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Al.KeyPress
        ' *** gestione data su pressione INVIO ***
        Select Case Asc(e.KeyChar)
            Case 13
                e.Handled = True
                ' The same Enter handling as Dal, except that the focus stays on Al because it is
                ' the last date field.
                If Al.Text = "" Then If IsDateCris(Al.Text) = False Then Al.Text = Now.Date ' *** reimposta data Odierna se non indicata ***
                Al.Focus()
        End Select
        Dim keyAscii As Integer = Convert.ToInt32(e.KeyChar)
        e.Handled = keyAscii = 13
    End Sub

    ''' <summary>
    ''' Turns the chosen year, and month if one is set, into a dd/MM/yyyy Dal/Al range and reloads
    ''' the grid. Clearing the year also clears the month and both dates, which removes the date
    ''' filter.
    ''' </summary>
    Private Sub Anno_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Anno.SelectedIndexChanged
        ' *** gestione dell'anno per filtro griglia ***
        If Anno.Text = "" Then
            Dal.Text = ""
            Al.Text = ""
            Mese.Text = ""
        Else
            ' *** compila i campi dal e al in base all'anno e al mese impostato ***
            If Mese.Text <> "" Then
                Select Case Mese.Text
                    Case "Gennaio"
                        Dal.Text = "01/01/" & Anno.Text
                        Al.Text = "31/01/" & Anno.Text
                    Case "Febbraio"
                        Dal.Text = "01/02/" & Anno.Text
                        ' February's last day comes from GiorniMese, so leap years get the 29th.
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
                ' With no month, the range covers the whole year, from 1 January to 31 December.
                Dal.Text = "01/01/" & Anno.Text
                Al.Text = "31/12/" & Anno.Text
            End If
        End If
        ' *** aggiorno la griglia delle scadenze ***
        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' Opens the calendar dialog, passing the current text in through g_DataSelezionata and reading
    ''' the chosen date back. An empty result leaves Dal unchanged, and the grid is reloaded either
    ''' way.
    ''' </summary>
    Private Sub Dal_DoubleClick(sender As Object, e As EventArgs) Handles Dal.DoubleClick
        ' Any error from the dialog or the conversion skips to the next statement, so the reload
        ' still runs.
        On Error Resume Next
        g_DataSelezionata = Dal.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then Dal.Text = g_DataSelezionata
        AggiornaGriglia()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' On every focus loss the text is normalised to a date without a message box and the grid is
    ''' queried again.
    ''' </summary>
    Private Sub Dal_LostFocus(sender As Object, e As EventArgs) Handles Dal.LostFocus
        Dal.Text = ConvertiInDataSenzaMsgbox(Dal.Text)
        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' The same calendar flow as for Dal, applied to the upper bound of the range.
    ''' </summary>
    Private Sub Al_DoubleClick(sender As Object, e As EventArgs) Handles Al.DoubleClick
        On Error Resume Next
        g_DataSelezionata = Al.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then Al.Text = g_DataSelezionata
        AggiornaGriglia()
        On Error GoTo 0
    End Sub

End Class
