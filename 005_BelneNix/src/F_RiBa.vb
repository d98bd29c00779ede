' The form's startup loads the bank list and then the order list, and every later filter change
' rebuilds the list from TabellaRiba rather than filtering rows already shown. Each tick is
' written straight to the table, so the grid and the table agree at every click. The print step
' collects the ticked indexes, opens the preview, and only then marks those rows and reloads the
' list. The two bank combos mirror each other by index, and the code combo's choice drives both
' the IBAN shown and the bank filter.
Imports MySql.Data.MySqlClient

''' <summary>
''' Ri.Ba. (bank receipts): lists the collection orders that F_Documenti.SalvaRiba writes to
''' TabellaRiba, filtered by due date, own bank and "already printed", lets the user tick the ones
''' to present (RibaSelezionata) and prints them with StampaRiba, which reads this form's filters;
''' the printed rows are then marked EsportataStampata, after which a document save no longer
''' rewrites them.
''' </summary>
Public Class F_RiBa

    ''' <summary>
    ''' Fixed positions of the tick column and the hidden row index, shared by AggiornaGriglia,
    ''' Griglia_CellClick and Stampa_Click.
    ''' </summary>
    Private Const NumColSelezionata As Integer = 0
    Private Const NumColIndice As Integer = 1

    Private Sub F_RiBa_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        If g_IconaFormImposta = True Then Me.Icon = g_IconaForm
        Me.Text = "BelneNix    -    Ri.Ba."

        Griglia.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        Griglia.DefaultCellStyle.ForeColor = Color.Black
        Griglia.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        Griglia.ColumnHeadersDefaultCellStyle.ForeColor = Color.Black

        Data.Text = Date.Today.ToShortDateString

        ' Banks come first because AggiornaGriglia filters on CodiceBanca.Text.
        CaricaBanche()
        AggiornaGriglia()
    End Sub

    Private Sub Chiudi_Click(sender As Object, e As System.EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills the two bank combos in the same order (with an empty first entry), so that one index
    ''' selects the same bank in both, and selects the default bank.
    ''' </summary>
    Sub CaricaBanche()
        Dim Comando As New MySqlCommand
        Dim Lettore As MySqlDataReader
        ' Stays 0, the empty entry and so no bank filter, when no bank is flagged Predefinita;
        ' otherwise it holds the first flagged one. With codes "", "A", "B" and only B flagged, it
        ' becomes 2.
        Dim IndicePredefinita As Integer = 0

        CodiceBanca.Items.Clear()
        Banca.Items.Clear()
        CodiceBanca.Items.Add("")
        Banca.Items.Add("")

        g_Comando = "Select Codice, Banca, Predefinita from TabellaBanche where Indice > 0 ORDER by Codice "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Lettore = Comando.ExecuteReader

        Do While Lettore.Read()
            ' Rows with a null or empty code are skipped in both combos together, which keeps the
            ' two lists aligned by index.
            If Not IsDBNull(Lettore("Codice")) Then
                If Lettore("Codice") <> "" Then
                    CodiceBanca.Items.Add(Lettore("Codice"))
                    Banca.Items.Add(Lettore("Banca").ToString)
                    If Not IsDBNull(Lettore("Predefinita")) Then
                        If Lettore("Predefinita") = 1 And IndicePredefinita = 0 Then IndicePredefinita = CodiceBanca.Items.Count - 1
                    End If
                End If
            End If
        Loop

        Lettore.Close()

        ' Setting the index raises CodiceBanca_SelectedIndexChanged, which mirrors the choice into
        ' Banca.
        CodiceBanca.SelectedIndex = IndicePredefinita
        CaricaIban()
    End Sub

    Sub CaricaIban()
        Dim Comando As New MySqlCommand
        Dim Lettore As MySqlDataReader

        Iban.Text = ""
        ' No bank chosen means no IBAN; otherwise the first row with that code supplies it, and a
        ' missing row leaves the box empty.
        If CodiceBanca.Text = "" Then Exit Sub

        g_Comando = "Select Iban from TabellaBanche where Codice = @Codice "
        Comando.CommandText = g_Comando
        Comando.Parameters.AddWithValue("@Codice", CodiceBanca.Text)
        Comando.Connection = ConnessioneDB
        Lettore = Comando.ExecuteReader
        If Lettore.Read() Then Iban.Text = Lettore("Iban").ToString
        Lettore.Close()
    End Sub

    ''' <summary>
    ''' Lists the orders with the same filters StampaRiba applies, so that the ticked rows shown
    ''' here are the ones that print.
    ''' </summary>
    Public Sub AggiornaGriglia()
        Dim Comando As New MySqlCommand
        Dim Lettore As MySqlDataReader

        ' The grid is hidden while columns and rows are rebuilt from scratch, since each call
        ' clears the columns too.
        Griglia.Visible = False
        Griglia.Rows.Clear()
        Griglia.Columns.Clear()

        Dim ColonnaSelezionata As New DataGridViewCheckBoxColumn
        ColonnaSelezionata.HeaderText = "Sel."
        ColonnaSelezionata.Width = 40

        Dim ColonnaIndice As New DataGridViewTextBoxColumn
        ColonnaIndice.HeaderText = "Indice"

        Dim ColonnaScadenza As New DataGridViewTextBoxColumn
        ColonnaScadenza.HeaderText = "Scadenza"
        ColonnaScadenza.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ColonnaScadenza.Width = 80

        Dim ColonnaCliente As New DataGridViewTextBoxColumn
        ColonnaCliente.HeaderText = "Cliente"
        ColonnaCliente.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        Dim ColonnaDocumento As New DataGridViewTextBoxColumn
        ColonnaDocumento.HeaderText = "Documento"
        ColonnaDocumento.Width = 200

        Dim ColonnaImporto As New DataGridViewTextBoxColumn
        ColonnaImporto.HeaderText = "Importo"
        ColonnaImporto.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColonnaImporto.DefaultCellStyle.Format = g_FormatoValuta
        ColonnaImporto.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        ColonnaImporto.Width = 90

        Dim ColonnaBancaCliente As New DataGridViewTextBoxColumn
        ColonnaBancaCliente.HeaderText = "Banca cliente"
        ColonnaBancaCliente.Width = 150

        Dim ColonnaIbanCliente As New DataGridViewTextBoxColumn
        ColonnaIbanCliente.HeaderText = "Iban cliente"
        ColonnaIbanCliente.Width = 200

        Dim ColonnaStampata As New DataGridViewTextBoxColumn
        ColonnaStampata.HeaderText = "Stampata"
        ColonnaStampata.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ColonnaStampata.Width = 65

        Griglia.Columns.Insert(0, ColonnaSelezionata)
        Griglia.Columns.Insert(1, ColonnaIndice)
        Griglia.Columns.Insert(2, ColonnaScadenza)
        Griglia.Columns.Insert(3, ColonnaCliente)
        Griglia.Columns.Insert(4, ColonnaDocumento)
        Griglia.Columns.Insert(5, ColonnaImporto)
        Griglia.Columns.Insert(6, ColonnaBancaCliente)
        Griglia.Columns.Insert(7, ColonnaIbanCliente)
        Griglia.Columns.Insert(8, ColonnaStampata)
        Griglia.Columns(NumColIndice).Visible = False

        ' The always-true "Indice > 0" lets every optional filter below start with "and". A date
        ' bound is applied only when its box holds a valid date, so an empty box leaves that end
        ' open.
        g_Comando = "Select * FROM TabellaRiba WHERE Indice > 0 "
        If IsDateCris(Dal.Text) Then g_Comando = g_Comando & " and DataScadenza >= '" & ConvertiInDataPerDBMySQL(DateValue(Dal.Text)) & "' "
        If IsDateCris(Al.Text) Then g_Comando = g_Comando & " and DataScadenza <= '" & ConvertiInDataPerDBMySQL(DateValue(Al.Text)) & "' "
        If CodiceBanca.Text <> "" Then g_Comando = g_Comando & " and CodiceBancaPropria = @CodiceBanca "
        If NascondiEsportateStampate.Checked = True Then g_Comando = g_Comando & " and (EsportataStampata = 0 or EsportataStampata IS NULL) "
        g_Comando = g_Comando & " ORDER BY DataScadenza "

        Comando.CommandText = g_Comando
        Comando.Parameters.AddWithValue("@CodiceBanca", CodiceBanca.Text)
        Comando.Connection = ConnessioneDB
        Lettore = Comando.ExecuteReader

        Do While Lettore.Read()
            Griglia.Rows.Add()
            With Griglia.Rows(Griglia.RowCount - 1)
                ' A null RibaSelezionata shows as unticked; AndAlso keeps the comparison off
                ' DBNull values.
                .Cells(NumColSelezionata).Value = Not IsDBNull(Lettore("RibaSelezionata")) AndAlso Lettore("RibaSelezionata") = 1
                .Cells(NumColIndice).Value = Lettore("Indice")
                If Not IsDBNull(Lettore("DataScadenza")) Then .Cells(2).Value = FormatDateTime(Lettore("DataScadenza"), DateFormat.ShortDate)
                .Cells(3).Value = Lettore("RagioneSociale").ToString
                .Cells(4).Value = Lettore("RiferimentoDocumento").ToString
                If Not IsDBNull(Lettore("ImportoScadenza")) Then .Cells(5).Value = Lettore("ImportoScadenza")
                .Cells(6).Value = Lettore("BancaCliente").ToString
                .Cells(7).Value = Lettore("IbanBancaCliente").ToString
                ' Rows not yet printed leave the Stampata cell empty.
                If Not IsDBNull(Lettore("EsportataStampata")) AndAlso Lettore("EsportataStampata") = 1 Then .Cells(8).Value = "Sì"
            End With
        Loop

        Lettore.Close()

        For Colonna = 0 To Griglia.ColumnCount - 1
            Griglia.Columns(Colonna).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        Griglia.Visible = True
        Griglia.ClearSelection()
    End Sub

    ''' <summary>
    ''' A click on the tick box selects or deselects the order for the print, at once in the table.
    ''' </summary>
    Private Sub Griglia_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles Griglia.CellClick
        ' Clicks on the header row (index -1) and on any column but the tick are ignored.
        If e.RowIndex < 0 Or e.ColumnIndex <> NumColSelezionata Then Exit Sub

        ' The new state is the opposite of the cell's current value; an empty cell counts as
        ' False, so the first click ticks it.
        Dim Selezionata As Boolean = Not CBool(Griglia.Rows(e.RowIndex).Cells(NumColSelezionata).Value)
        Dim Comando As New MySqlCommand

        ' The table is updated before the cell, so the tick survives each AggiornaGriglia reload.
        g_Comando = "UPDATE TabellaRiba SET RibaSelezionata = " & ConvertiTrueFalse(Selezionata) & " WHERE Indice = " & Val(Griglia.Rows(e.RowIndex).Cells(NumColIndice).Value) & " "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()
        Comando.Dispose()

        Griglia.Rows(e.RowIndex).Cells(NumColSelezionata).Value = Selezionata
    End Sub

    Private Sub Stampa_Click(sender As Object, e As System.EventArgs) Handles Stampa.Click
        ' Collects the indexes of ticked rows as a list; with rows 5 and 9 ticked it becomes "5,
        ' 9", giving "IN (5, 9)" below.
        Dim Selezionate As String = ""

        For Riga = 0 To Griglia.RowCount - 1
            If CBool(Griglia.Rows(Riga).Cells(NumColSelezionata).Value) = True Then
                If Selezionate <> "" Then Selezionate = Selezionate & ", "
                Selezionate = Selezionate & Val(Griglia.Rows(Riga).Cells(NumColIndice).Value)
            End If
        Next

        ' Without at least one tick nothing is printed or marked.
        If Selezionate = "" Then
            MsgBox("Attenzione, selezionare le Ri.Ba. da stampare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' The preview runs StampaRiba while it loads, reading this form's filters.
        g_ReportStampa = "StampaRiBa"
        g_QuerySelezioneReport = ""
        Me.Cursor = Cursors.WaitCursor
        F_AnteprimaDiStampa.Show()
        Me.Cursor = Cursors.Default

        Dim Comando As New MySqlCommand
        ' The mark is written only after Show returns, so the print has already read the rows. The
        ' reload that follows drops them from view when NascondiEsportateStampate is checked.
        g_Comando = "UPDATE TabellaRiba SET EsportataStampata = 1 WHERE Indice IN (" & Selezionate & ") "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()
        Comando.Dispose()

        AggiornaGriglia()
    End Sub

    Private Sub CodiceBanca_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles CodiceBanca.SelectedIndexChanged
        ' The two handlers set each other's index; the echo stops because assigning a ComboBox its
        ' current SelectedIndex raises no further event.
        Banca.SelectedIndex = CodiceBanca.SelectedIndex
        CaricaIban()
        ' The Visible check skips the reload while the combos are filled before the form is shown.
        If Me.Visible Then AggiornaGriglia()
    End Sub

    Private Sub Banca_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles Banca.SelectedIndexChanged
        CodiceBanca.SelectedIndex = Banca.SelectedIndex
    End Sub

    Private Sub NascondiEsportateStampate_CheckedChanged(sender As Object, e As System.EventArgs) Handles NascondiEsportateStampate.CheckedChanged
        ' The designer's default (checked) raises this before the form is shown.
        If Me.Visible Then AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' Leaving a date box normalises it, empties it if invalid and refreshes the list.
    ''' </summary>
    Private Sub Dal_LostFocus(sender As Object, e As System.EventArgs) Handles Dal.LostFocus
        Dal.Text = ConvertiInData(Dal.Text)
        If IsDateCris(Dal.Text) = False Then Dal.Text = ""
        AggiornaGriglia()
    End Sub

    Private Sub Al_LostFocus(sender As Object, e As System.EventArgs) Handles Al.LostFocus
        Al.Text = ConvertiInData(Al.Text)
        If IsDateCris(Al.Text) = False Then Al.Text = ""
        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' This date is not one of the list filters, so unlike Dal and Al it triggers no reload.
    ''' </summary>
    Private Sub Data_LostFocus(sender As Object, e As System.EventArgs) Handles Data.LostFocus
        Data.Text = ConvertiInData(Data.Text)
        If IsDateCris(Data.Text) = False Then Data.Text = ""
    End Sub

    ''' <summary>
    ''' The calendar exchanges its date through g_DataSelezionata, seeded with the box's text; an
    ''' empty result leaves the box unchanged.
    ''' </summary>
    Private Sub Dal_DoubleClick(sender As Object, e As System.EventArgs) Handles Dal.DoubleClick
        On Error Resume Next
        g_DataSelezionata = Dal.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then Dal.Text = g_DataSelezionata
        AggiornaGriglia()
        On Error GoTo 0
    End Sub

    Private Sub Al_DoubleClick(sender As Object, e As System.EventArgs) Handles Al.DoubleClick
        On Error Resume Next
        g_DataSelezionata = Al.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then Al.Text = g_DataSelezionata
        AggiornaGriglia()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Same calendar exchange as Dal and Al, without reloading the list.
    ''' </summary>
    Private Sub Data_DoubleClick(sender As Object, e As System.EventArgs) Handles Data.DoubleClick
        On Error Resume Next
        g_DataSelezionata = Data.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then Data.Text = g_DataSelezionata
        On Error GoTo 0
    End Sub

End Class
