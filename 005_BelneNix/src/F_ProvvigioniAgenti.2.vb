' Shows agents' commission movements from TabellaMovimentiAgenti in a grid, filtered by the form's
' date, customer, place, document and agent fields, and lets the user switch a commission between
' paid and unpaid by clicking its Pagata cell. On load the form restores the saved hide-paid
' choice, defaults the start date, fills the agent and document lists and then calls
' AggiornaGriglia. AggiornaGriglia appends QueryGenerale's fragment to its SELECT and rebuilds the
' grid with fixed column positions, which Griglia_Click and the mouse handlers address by index.
' On close the hide-paid flag, document code and window size are saved.
Imports MySql.Data.MySqlClient
Imports ActiveReports
Imports System.Drawing.Printing
Imports System.Windows.Forms.VisualStyles.VisualStyleElement

Partial Public Class F_ProvvigioniAgenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Size comes from ResizeForm.ini in the shared folder: Full = "No" applies the saved Width and
    ''' Height and centres the form, "Si" maximises it, and any other value or a missing file keeps
    ''' the designer size.
    ''' </summary>
    Private Sub F_ProvvigioniAgenti_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        If System.IO.File.Exists(g_CartellaCondivisa & "\ResizeForm.ini") = True Then
            If LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "No" Then
                Me.Width = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Width", "", False)
                Me.Height = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Height", "", False)

                ' Integer division centres the form in the working area; for a working area 1080
                ' high and a form 600 high, Top = 540 - 300 = 240.
                Me.Top = My.Computer.Screen.WorkingArea.Height \ 2 - Me.Height \ 2
                Me.Left = My.Computer.Screen.WorkingArea.Width \ 2 - Me.Width \ 2
            ElseIf LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "Si" Then
                Me.WindowState = FormWindowState.Maximized
            End If
        End If
    End Sub

    ''' <summary>
    ''' Every condition starts with " and ", so the result can follow an existing condition such as
    ''' "Indice &gt; 0"; with no filter field filled in it returns an empty string. Text values go
    ''' through ConvertiInStringa before being quoted.
    ''' </summary>
    Function QueryGenerale() As String
        QueryGenerale = ""

        ' A date bound counts only if IsDateCris accepts it; this branch and the next two cover
        ' both bounds, only Dal, and only Al, so at most one date clause is added.
        If IsDateCris(Dal.Text) And IsDateCris(Al.Text) Then
            QueryGenerale = QueryGenerale & " and DataDocumento >= '" & ConvertiInDataPerDBMySQL(DateValue(Dal.Text)) & "'  and DataDocumento <= '" & _
                            ConvertiInDataPerDBMySQL(DateValue(Al.Text)) & "' "
        End If

        If IsDateCris(Dal.Text) And Not IsDateCris(Al.Text) Then
            QueryGenerale = QueryGenerale & " and DataDocumento >= '" & ConvertiInDataPerDBMySQL(DateValue(Dal.Text)) & "' "
        End If

        If Not IsDateCris(Dal.Text) And IsDateCris(Al.Text) Then
            QueryGenerale = QueryGenerale & " and DataDocumento <= '" & _
                        ConvertiInDataPerDBMySQL(DateValue(Al.Text)) & "' "
        End If

        If CodiceAnagrafica.Text <> "" Then
            QueryGenerale = QueryGenerale & " and CodiceAnagrafica = '" & ConvertiInStringa(CodiceAnagrafica.Text) & "' "
        End If
        ' Comune and Provincia match any substring through LIKE '%...%', while the code fields
        ' below need an exact match.
        If Comune.Text <> "" Then
            QueryGenerale = QueryGenerale & " and Comune like '%" & ConvertiInStringa(Comune.Text) & "%' "
        End If
        If Provincia.Text <> "" Then
            QueryGenerale = QueryGenerale & " and Provincia like '%" & ConvertiInStringa(Provincia.Text) & "%' "
        End If

        If CodiceDocumento.Text <> "" Then
            QueryGenerale = QueryGenerale & " and CodiceDocumento = '" & ConvertiInStringa(CodiceDocumento.Text) & "'"
        End If
        If CodiceAgente.Text <> "" Then
            QueryGenerale = QueryGenerale & " and CodiceAgente = '" & ConvertiInStringa(CodiceAgente.Text) & "'"
        End If

    End Function

    ''' <summary>
    ''' The preview form is closed with errors ignored, since it may not be open, before the
    ''' settings are written for the next opening.
    ''' </summary>
    Private Sub F_ProvvigioniAgenti_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        F_AnteprimaDiStampa.Close()

        On Error GoTo 0

        ' Boolean.GetHashCode gives 1 for True and 0 for False, so the checkbox is stored as an
        ' integer that Load reads back through Converti10.
        ScriviVarInteger("F_ProvvigioniAgenti_NascondiProvvigioniPagate", NascondiProvvigioniPagate.Checked.GetHashCode)

        ScriviVarString("F_ProvvigioniAgenti_CodiceDocumento", CodiceDocumento.Text)
        SalvaDimensioniDelForm(Me.Name, Me.Width, Me.Height, Me.WindowState)
    End Sub


    Private Sub F_ProvvigioniAgenti_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)
        If g_IconaFormImposta = True Then
            Me.Icon = g_IconaForm
        End If

        Me.Text = "BelneNix    -    Provvigioni Agenti"
        Griglia.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        Griglia.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        Griglia.DefaultCellStyle.ForeColor = Color.Black

        GrigliaDettaglio.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        GrigliaDettaglio.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaDettaglio.DefaultCellStyle.ForeColor = Color.Black

        TotaleProvvigioni.BackColor = g_ColoreAgente

        NascondiProvvigioniPagate.Checked = Converti10(LeggiVarInteger("F_ProvvigioniAgenti_NascondiProvvigioniPagate"))

        ' With Dal set and Al empty, QueryGenerale adds only the lower bound, so the first list
        ' covers everything from the start of the current year.
        Dal.Text = "01/01/" & Year(Now.Date)

        CaricaAgenti()

        CaricaDocumenti()

        ' Runs last so the first query already uses the restored checkbox and the default Dal.
        AggiornaGriglia()
    End Sub

    Private Sub Chiudi_Click(sender As System.Object, e As System.EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub

    Sub AggiornaGriglia()

        ' Clearing the data source, rows and columns first keeps repeated calls from leaving old
        ' columns next to the newly inserted ones.
        Griglia.Visible = False
        Griglia.DataSource = Nothing
        Griglia.RowCount = 1
        Griglia.CurrentCell = Nothing
        Griglia.ColumnCount = 0
        Griglia.Refresh()

        ' Turned off so only the eight columns built below appear, although SELECT * returns every
        ' field of the table.
        Griglia.AutoGenerateColumns = False
        Dim Sql As String = "Select * From TabellaMovimentiAgenti WHERE Indice > 0 " & QueryGenerale()

        ' The paid filter is applied in SQL, so a row toggled to paid afterwards stays visible
        ' until the next refresh.
        If NascondiProvvigioniPagate.Checked = True Then
            Sql = Sql & " and ProvvigionePagata = 0 "
        End If
        Sql = Sql & " order by DataDocumento DESC, NumeroDocumento DESC "

        Try
            Dim TabellaElenco As New DataSet
            Dim AdapterPerGrid As New MySqlDataAdapter(Sql, ConnessioneDB)
            AdapterPerGrid.Fill(TabellaElenco, "TabellaMovimentiAgenti")

            ' Column order is fixed by the inserts below and read by index elsewhere: 0 Indice, 1
            ' Agente, 2 IndiceDocumento, 3 document description, 5 Provvigione, 6 Maturata, 7
            ' Pagata.
            Dim DataGridIndice As New DataGridViewTextBoxColumn
            Dim DataGridAgente As New DataGridViewTextBoxColumn
            Dim DataGridIndiceDoc As New DataGridViewTextBoxColumn 'PeraddietroLaRicerca
            Dim DataGridDoc As New DataGridViewTextBoxColumn
            Dim DataGridRagione As New DataGridViewTextBoxColumn
            Dim DataGridProvv As New DataGridViewTextBoxColumn
            Dim DataGridProvvMatur As New DataGridViewTextBoxColumn
            Dim DataGridPagata As New DataGridViewCheckBoxColumn

            With DataGridIndice
                .DataPropertyName = "Indice"
                .HeaderText = "Indice"
                .Name = "Indice"
            End With

            With DataGridAgente
                .DataPropertyName = "Agente"
                .HeaderText = "Agente"
                .Name = "Agente"
                .Width = 180
            End With

            With DataGridIndiceDoc
                .DataPropertyName = "IndiceDocumento"
                .HeaderText = "IndiceDocumento"
                .Name = "IndiceDocumento"
                .Width = 200

            End With

            With DataGridDoc
                .DataPropertyName = "DescrizioneLungaDocumento"
                .HeaderText = "Documento"
                .Name = "DescrizioneLungaDocumento"
                .Width = 300
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With

            With DataGridRagione
                .DataPropertyName = "RagioneSociale"
                .HeaderText = "Ragione Sociale"
                .Name = "RagioneSociale"
                .Width = 220
            End With

            With DataGridProvv
                .DataPropertyName = "Provvigione"
                .HeaderText = "Provvigione"
                .Name = "Provvigione"
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = g_FormatoValuta
                .DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
                .DefaultCellStyle.BackColor = Color.WhiteSmoke
                .Width = 85
            End With

            With DataGridProvvMatur
                .DataPropertyName = "ProvvigioneMaturata"
                .HeaderText = "Maturata"
                .Name = "ProvvigioneMaturata"
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = g_FormatoValuta
                .DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
                ' Maturata cells take the colour of the TotaleProvvigioniMaturate box, linking the
                ' column to its total.
                .DefaultCellStyle.BackColor = TotaleProvvigioniMaturate.BackColor
                .Width = 85
            End With

            With DataGridPagata
                .DataPropertyName = "ProvvigionePagata"
                .HeaderText = "Pagata"
                .Name = "ProvvigionePagata"
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .DefaultCellStyle.BackColor = Color.WhiteSmoke
                .Width = 60
            End With

            Griglia.Columns.Insert(0, DataGridIndice)
            Griglia.Columns.Insert(1, DataGridAgente)
            Griglia.Columns.Insert(2, DataGridIndiceDoc)
            Griglia.Columns.Insert(3, DataGridDoc)
            Griglia.Columns.Insert(4, DataGridRagione)
            Griglia.Columns.Insert(5, DataGridProvv)
            Griglia.Columns.Insert(6, DataGridProvvMatur)
            Griglia.Columns.Insert(7, DataGridPagata)
            ' DataPropertyName on each column maps it to the field of the same name in the bound
            ' DefaultView.
            Griglia.DataSource = (TabellaElenco.Tables("TabellaMovimentiAgenti").DefaultView)


        Catch ErroreGriglia As Exception
            ' A failing query or binding only shows its message; the rest of the method still
            ' runs.
            MessageBox.Show(ErroreGriglia.Message)
        Finally

        End Try

        ' Indice Invisibile...
        Griglia.Columns(0).Visible = False

        ' Indice and IndiceDocumento are hidden but kept, because Griglia_Click reads the row key
        ' from column 0 and the document index from column 2.
        Griglia.Columns(2).Visible = False

        ' Header clicks cannot reorder rows, so the date and number order from the SQL stays.
        For CicloFor = 0 To 7
            Griglia.Columns(CicloFor).SortMode = DataGridViewColumnSortMode.NotSortable
        Next


        ' Totals and colouring run after binding because they work on the loaded rows.
        CalcolaTotaleProvvigioni()

        ColoraProvvigioni()

        ' No row is selected after a refresh, so the document index is emptied to match.
        IndiceDocumento.Text = ""
        Griglia.Visible = True

        Griglia.ClearSelection()
    End Sub

    Private Sub Griglia_CellMouseLeave(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Griglia.CellMouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Griglia_CellMouseMove(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Griglia.CellMouseMove
        ' The hand cursor marks the Pagata column as the clickable one.
        If e.ColumnIndex = 7 Then
            Me.Cursor = Cursors.Hand
        Else
            Me.Cursor = Cursors.Default
        End If

    End Sub

    Private Sub Griglia_Click(sender As Object, e As System.EventArgs) Handles Griglia.Click
        ' Any failing step is skipped and the following lines still run.
        On Error Resume Next

        ' Leaves when nothing is selected or the grid has not been built with its columns yet.
        If Griglia.SelectedRows.Count = 0 Or Griglia.ColumnCount <= 1 Then Exit Sub

        ' Toggling is allowed only when the displayed Maturata equals the displayed Provvigione;
        ' with Provvigione 100,00 and Maturata 60,00 the click falls to the Else branch, which
        ' only clears IndiceDocumento.
        If Griglia.CurrentCellAddress.X = 7 And ConvertiInNumero(Griglia.Rows(Griglia.CurrentRow.Index).Cells(6).FormattedValue) = ConvertiInNumero(Griglia.Rows(Griglia.CurrentRow.Index).Cells(5).FormattedValue) Then

            ' The flag is set before ClearSelection and is set back to False by a click on any
            ' other column.
            NonAggiornareDettaglio = True

            Griglia.ClearSelection()

            ' A value of 1 means paid; the database row is found through the hidden Indice in
            ' column 0, then the cell is changed to match without requerying.
            If Griglia.Rows(Griglia.CurrentRow.Index).Cells(7).Value = 1 Then
                ImpostaProvvigioneComeNonPagata(Val(Griglia.Rows(Griglia.CurrentRow.Index).Cells(0).FormattedValue))
                Griglia.Rows(Griglia.CurrentRow.Index).Cells(7).Value = 0

                If g_DisabilitaLogOperazioni = False Then
                    ' The log entry names the agent, the document description and the amount of
                    ' the toggled commission.
                    FunzioniGenerali.ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Modifica stato provvigione agente (""NON PAGATA"" - " & Griglia.Rows(Griglia.CurrentRow.Index).Cells(1).FormattedValue & " - " & Griglia.Rows(Griglia.CurrentRow.Index).Cells(3).FormattedValue & " € " & Griglia.Rows(Griglia.CurrentRow.Index).Cells(5).FormattedValue & ")", False)
                End If
            Else
                ImpostaProvvigioneComePagata(Val(Griglia.Rows(Griglia.CurrentRow.Index).Cells(0).FormattedValue))
                Griglia.Rows(Griglia.CurrentRow.Index).Cells(7).Value = 1

                If g_DisabilitaLogOperazioni = False Then
                    FunzioniGenerali.ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Modifica stato provvigione agente (""PAGATA"" - " & Griglia.Rows(Griglia.CurrentRow.Index).Cells(1).FormattedValue & " - " & Griglia.Rows(Griglia.CurrentRow.Index).Cells(3).FormattedValue & " € " & Griglia.Rows(Griglia.CurrentRow.Index).Cells(5).FormattedValue & ")", False)
                End If

            End If
            ' Totals are recomputed because the paid state of one row changed.
            CalcolaTotaleProvvigioni()
        Else
            If Griglia.CurrentCellAddress.X <> 7 Then
                NonAggiornareDettaglio = False

                ' Takes the document index from hidden column 2 of the clicked row.
                IndiceDocumento.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(2).FormattedValue
            Else
                IndiceDocumento.Text = ""
            End If
        End If

        ' After a toggle, ClearSelection leaves the row unselected, so IndiceDocumento also ends
        ' empty in that case.
        If Griglia.Rows(Griglia.CurrentRow.Index).Selected = False Then IndiceDocumento.Text = ""


        On Error GoTo 0
    End Sub

End Class
