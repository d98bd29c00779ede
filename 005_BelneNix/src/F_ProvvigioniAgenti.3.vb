' Code-behind for a form that filters and totals agent commission movements. Each filter control
' (agent, date range, document type, customer, town, province, hide-paid box) refreshes the main
' grid through AggiornaGriglia when its value changes. Paired combo boxes (Agente/CodiceAgente,
' Doc/CodiceDocumento) share item order and mirror each other's SelectedIndex. Lookups for agents
' and customers run on in-memory tables in DataSetGenericoDiAppoggio, while document types and
' totals are read from MySQL through the shared ConnessioneDB. Selecting a grid row puts its
' document index into IndiceDocumento, whose TextChanged handler reloads the detail grid.
Imports MySql.Data.MySqlClient

Partial Public Class F_ProvvigioniAgenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the document index of the current row into IndiceDocumento, which drives the detail
    ''' grid. NonAggiornareDettaglio lets other code suppress this while it repopulates the grid.
    ''' The handler also exits when nothing is selected or the grid has at most one column. Any
    ''' runtime error in between is swallowed by On Error Resume Next.
    ''' </summary>
    Private Sub Griglia_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Griglia.SelectionChanged

        On Error Resume Next
        If NonAggiornareDettaglio Then Exit Sub
        If Griglia.SelectedRows.Count = 0 Or Griglia.ColumnCount <= 1 Then Exit Sub

        ' If the current row is not actually selected, the index is cleared so the detail grid
        ' empties instead of showing a stale document.
        If Griglia.Rows(Griglia.CurrentRow.Index).Selected = True Then
            IndiceDocumento.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(2).FormattedValue
        Else
            IndiceDocumento.Text = ""
        End If

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Suppressing Enter keeps the grid from moving the current cell to the next row, which would
    ''' otherwise change the selection and reload the detail.
    ''' </summary>
    Private Sub Griglia_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Griglia.KeyDown
        If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True
    End Sub

    Private Sub Griglia_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Griglia.KeyPress
        Select Case Asc(e.KeyChar)
            ' Esc deselects everything. Clearing IndiceDocumento only raises TextChanged when the
            ' text was not already empty, so the explicit AggiornaGrigliaDettaglio call also
            ' covers that case.
            Case 27 ' - Esc
                IndiceDocumento.Text = ""
                AggiornaGrigliaDettaglio()
                Griglia.ClearSelection()
        End Select
    End Sub

    ''' <summary>
    ''' Agente and CodiceAgente hold the same rows in the same order, so copying the index keeps
    ''' name and code aligned. When the index changes, CodiceAgente's own handler also runs and
    ''' refreshes the grid, then this handler refreshes it again.
    ''' </summary>
    Private Sub Agente_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Agente.SelectedIndexChanged
        Me.Cursor = Cursors.WaitCursor
        CodiceAgente.SelectedIndex = Agente.SelectedIndex
        CaricaDatiAgente()
        AggiornaGriglia()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Shows the agent's rate in the label, e.g. a rate of 10 from TrovaPercentualeAgente gives
    ''' "Prov. (10 %)". An empty agent code hides the label.
    ''' </summary>
    Public Sub CaricaDatiAgente()
        If CodiceAgente.Text <> "" Then
            PercentualeProvvigioneAgente.Visible = True
            PercentualeProvvigioneAgente.Text = "Prov. (" & TrovaPercentualeAgente(CodiceAgente.Text) & " %)"
        Else
            PercentualeProvvigioneAgente.Visible = False
            PercentualeProvvigioneAgente.Text = ""
        End If
    End Sub

    Private Sub CodiceAgente_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceAgente.SelectedIndexChanged
        Agente.SelectedIndex = CodiceAgente.SelectedIndex
        CaricaDatiAgente()
        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' Rebuilds both agent lists from TabellaAgenti while restoring whatever text was typed before
    ''' the clear. The blank first item means "no agent" and shifts every table row c to index c+1
    ''' in both lists, which keeps them parallel. Errors, such as a missing table, are ignored.
    ''' </summary>
    Public Sub CaricaAgenti()
        On Error Resume Next
        Dim c As Integer
        Dim t As String

        t = Agente.Text
        Agente.Text = "" : Agente.Items.Clear() : Agente.Text = t
        t = CodiceAgente.Text
        CodiceAgente.Text = "" : CodiceAgente.Items.Clear() : CodiceAgente.Text = t
        CodiceAgente.Items.Add("")
        Agente.Items.Add("")

        For c = 0 To DataSetGenericoDiAppoggio.Tables("TabellaAgenti").Rows.Count - 1

            CodiceAgente.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaAgenti").Rows(c).Item("Codice"))
            Agente.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaAgenti").Rows(c).Item("Agente"))

        Next
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' The calendar dialog exchanges its value through g_DataSelezionata: it is preset with the
    ''' current text, and an empty result after closing leaves the field and grid unchanged.
    ''' </summary>
    Private Sub Dal_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dal.DoubleClick
        On Error Resume Next
        g_DataSelezionata = Dal.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then
            Dal.Text = g_DataSelezionata
            AggiornaGriglia()
        End If
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Refreshes only when IsDateCris accepts the text or the field is empty, so the half-typed
    ''' dates produced while typing do not reach the query.
    ''' </summary>
    Private Sub Dal_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Dal.KeyUp
        If IsDateCris(Dal.Text) Or Dal.Text = "" Then
            AggiornaGriglia()
        End If
    End Sub

    ''' <summary>
    ''' Same calendar exchange as for Dal, applied to the end date.
    ''' </summary>
    Private Sub Al_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Al.DoubleClick
        On Error Resume Next
        g_DataSelezionata = Al.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then
            Al.Text = g_DataSelezionata
            AggiornaGriglia()
        End If
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Same rule as Dal_KeyUp: only a complete date or an empty field triggers a refresh.
    ''' </summary>
    Private Sub Al_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Al.KeyUp
        If IsDateCris(Al.Text) Or Al.Text = "" Then
            AggiornaGriglia()
        End If
    End Sub

    ''' <summary>
    ''' Reloads the document-type lists from the active rows ordered by Ordinamento. Doc shows "Name
    ''' (Code)" at the same index as the bare code in CodiceDocumento. The code saved under
    ''' F_ProvvigioniAgenti_CodiceDocumento is reselected while reading. Errors are ignored.
    ''' </summary>
    Public Sub CaricaDocumenti()

        On Error Resume Next
        Dim CommandDocumenti As New MySqlCommand
        Dim ReaderDocumenti As MySqlDataReader
        Dim t As String

        t = CodiceDocumento.Text
        CodiceDocumento.Text = "" : CodiceDocumento.Items.Clear() : CodiceDocumento.Text = t
        Doc.Text = "" : Doc.Items.Clear() : Doc.Text = t

        ' Blank first entries mean "no document filter" and keep both lists index-aligned with
        ' each other.
        CodiceDocumento.Items.Add("")
        Doc.Items.Add("")

        g_Comando = "Select * FROM TabellaTipiDiDocumenti WHERE attivo = 1 order by Ordinamento "


        CommandDocumenti.CommandText = g_Comando
        CommandDocumenti.Connection = ConnessioneDB
        ReaderDocumenti = CommandDocumenti.ExecuteReader
        If ReaderDocumenti.HasRows Then

            While ReaderDocumenti.Read
                CodiceDocumento.Items.Add(ReaderDocumenti.Item("Codice"))
                Doc.Items.Add(ReaderDocumenti.Item("Documento") & "  " & "(" & ReaderDocumenti.Item("Codice") & ")")

                ' When the stored preferred code is reached, it is selected, Doc is aligned to the
                ' same index, and TipoDocumento is filled.
                If ReaderDocumenti.Item("Codice") = LeggiVarString("F_ProvvigioniAgenti_CodiceDocumento") Then
                    CodiceDocumento.Text = ReaderDocumenti.Item("Codice")
                    Doc.SelectedIndex = CodiceDocumento.SelectedIndex
                    CaricaTipoDocumento()
                End If
            End While

        End If

        ' The reader must be closed because ConnessioneDB is shared; MySQL allows only one open
        ' reader per connection, so later commands would fail.
        ReaderDocumenti.Close()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Doc_SelectedIndexChanged sets this index, and this handler sets Doc back. Because the index
    ''' is already equal at that point, the round trip stops after one pass.
    ''' </summary>
    Private Sub CodiceDocumento_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceDocumento.SelectedIndexChanged
        Doc.SelectedIndex = CodiceDocumento.SelectedIndex
        CaricaTipoDocumento()
        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' Looks up the type description with a parameterized query. An unknown or empty code leaves
    ''' TipoDocumento empty. Unlike the loaders, this has no On Error, so database errors propagate
    ''' to the caller.
    ''' </summary>
    Public Sub CaricaTipoDocumento()

        Dim CommandTipo As New MySqlCommand
        g_Comando = "Select Documento FROM TabellaTipiDiDocumenti where Codice = @Codice "
        CommandTipo.CommandText = g_Comando
        CommandTipo.Parameters.AddWithValue("@Codice", CodiceDocumento.Text)
        CommandTipo.Connection = ConnessioneDB
        Dim ReaderTipo As MySqlDataReader = CommandTipo.ExecuteReader

        If ReaderTipo.HasRows Then
            ReaderTipo.Read()
            TipoDocumento.Text = ReaderTipo.Item("Documento")
        Else
            TipoDocumento.Text = ""
        End If

        ReaderTipo.Close()
    End Sub

    Private Sub Doc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Doc.SelectedIndexChanged
        CodiceDocumento.SelectedIndex = Doc.SelectedIndex
    End Sub

    ''' <summary>
    ''' Clearing both dates removes the date range from the filter before refreshing.
    ''' </summary>
    Private Sub ResetDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetDate.Click
        Dal.Text = ""
        Al.Text = ""
        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' Clears the code, the visible name and the description, so no document-type filter remains.
    ''' </summary>
    Private Sub ResetDocumenti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetDocumenti.Click
        CodiceDocumento.Text = ""
        Doc.Text = ""
        TipoDocumento.Text = ""
        AggiornaGriglia()
    End Sub


    Public Sub PulisciCampiRagioneSociale()
        IndiceAnagrafica.Text = ""
        CodiceAnagrafica.Text = ""
        RagioneSociale.Text = ""
        PartitaIva.Text = ""
        CodiceFiscale.Text = ""
    End Sub

    ''' <summary>
    ''' On Enter, the customer is looked up by code only when no index is loaded yet (Val of the
    ''' index is 0). The grid is refreshed only if a customer index resulted, then focus moves on.
    ''' </summary>
    Private Sub CodiceAnagrafica_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CodiceAnagrafica.KeyPress
        Select Case Asc(e.KeyChar)
            Case 13 ' - Invio
                If Val(IndiceAnagrafica.Text) = 0 Then
                    CaricaDatiAnagrafica("Codice")
                End If

                If Val(IndiceAnagrafica.Text) > 0 Then
                    AggiornaGriglia()
                End If

                RagioneSociale.Focus()
        End Select

        ' Marking Enter as handled keeps the carriage return out of the text box.
        Dim KeyAscii As Integer = Convert.ToInt32(e.KeyChar)
        e.Handled = (KeyAscii = 13)

    End Sub

    ''' <summary>
    ''' Fills all five customer fields from the first row of TabellaAnagrafiche that matches the
    ''' chosen key, using DataTable.Select filter expressions. Exit For stops after one match. With
    ''' no match, the fields keep what the user typed.
    ''' </summary>
    Public Sub CaricaDatiAnagrafica(ByVal CaricaDa As String)
        Select Case CaricaDa
            Case "Indice"
                ' Val turns the index text into a number, e.g. "12abc" becomes 12 and "" becomes
                ' 0.
                For Each Dr As DataRow In DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Indice = " & ConvertiInStringa(Val(IndiceAnagrafica.Text)) & "")
                    IndiceAnagrafica.Text = Dr.Item("Indice")
                    CodiceAnagrafica.Text = Dr.Item("Codice").ToString
                    RagioneSociale.Text = Dr.Item("RagioneSociale").ToString
                    PartitaIva.Text = Dr.Item("PartitaIva").ToString
                    CodiceFiscale.Text = Dr.Item("CodiceFiscale").ToString
                    Exit For
                Next
            Case "Codice"
                For Each Dr As DataRow In DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Codice = '" & ConvertiInStringa(CodiceAnagrafica.Text) & "'")
                    IndiceAnagrafica.Text = Dr.Item("Indice")
                    CodiceAnagrafica.Text = Dr.Item("Codice").ToString
                    RagioneSociale.Text = Dr.Item("RagioneSociale").ToString
                    PartitaIva.Text = Dr.Item("PartitaIva").ToString
                    CodiceFiscale.Text = Dr.Item("CodiceFiscale").ToString
                    Exit For
                Next
            Case "PartitaIva"
                ' Matches the VAT number with or without an "IT" prefix. Typing 01234 finds a
                ' stored IT01234, and the field is then overwritten with the stored form.
                For Each Dr As DataRow In DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("PartitaIva = '" & ConvertiInStringa(PartitaIva.Text) & "' or PartitaIva = 'IT" & ConvertiInStringa(PartitaIva.Text) & "'")
                    IndiceAnagrafica.Text = Dr.Item("Indice")
                    CodiceAnagrafica.Text = Dr.Item("Codice").ToString
                    RagioneSociale.Text = Dr.Item("RagioneSociale").ToString
                    PartitaIva.Text = Dr.Item("PartitaIva").ToString
                    CodiceFiscale.Text = Dr.Item("CodiceFiscale").ToString
                    Exit For
                Next
            Case "CodiceFiscale"
                For Each Dr As DataRow In DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("CodiceFiscale = '" & ConvertiInStringa(CodiceFiscale.Text) & "'")
                    IndiceAnagrafica.Text = Dr.Item("Indice")
                    CodiceAnagrafica.Text = Dr.Item("Codice").ToString
                    RagioneSociale.Text = Dr.Item("RagioneSociale").ToString
                    PartitaIva.Text = Dr.Item("PartitaIva").ToString
                    CodiceFiscale.Text = Dr.Item("CodiceFiscale").ToString
                    Exit For
                Next
        End Select
    End Sub

    Private Sub ResetRagioneSociale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetRagioneSociale.Click
        PulisciCampiRagioneSociale()
        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' Loads the customer only when CercaAnagraficaDa finds an exact match. Its check does not try
    ''' the "IT" prefix, so typing 01234 does not load a customer stored as IT01234.
    ''' </summary>
    Private Sub PartitaIva_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PartitaIva.KeyUp
        If PartitaIva.Text <> "" Then
            If CercaAnagraficaDa("PartitaIva") Then CaricaDatiAnagrafica("PartitaIva")
        End If
    End Sub

    Private Sub CodiceFiscale_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CodiceFiscale.KeyUp
        If CodiceFiscale.Text <> "" Then
            If CercaAnagraficaDa("CodiceFiscale") Then CaricaDatiAnagrafica("CodiceFiscale")
        End If
    End Sub

    ''' <summary>
    ''' Returns True when at least one row matches the typed value exactly. Any CercaDa value other
    ''' than the two handled ones returns False.
    ''' </summary>
    Public Function CercaAnagraficaDa(ByVal CercaDa As String) As Boolean

        CercaAnagraficaDa = False
        Select Case CercaDa
            Case "PartitaIva"
                If DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("PartitaIva = '" & ConvertiInStringa(PartitaIva.Text) & "'").Count > 0 Then
                    CercaAnagraficaDa = True
                End If
            Case "CodiceFiscale"
                If DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("CodiceFiscale = '" & ConvertiInStringa(CodiceFiscale.Text) & "'").Count > 0 Then
                    CercaAnagraficaDa = True
                End If
        End Select
    End Function

    ''' <summary>
    ''' Clearing town and province removes both filters before a single refresh.
    ''' </summary>
    Private Sub ResetCampiComuneProvincia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetCampiComuneProvincia.Click
        Comune.Text = ""
        Provincia.Text = ""
        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' Refreshes on every key release, so each keystroke in the town field reruns the grid query.
    ''' </summary>
    Private Sub Comune_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Comune.KeyUp
        AggiornaGriglia()
    End Sub

    Private Sub Provincia_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Provincia.KeyUp
        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' Computes the summary labels from three aggregate queries with the same QueryGenerale filter
    ''' appended. That filter follows an existing WHERE condition, so it must be empty or start with
    ''' a connective. An aggregate without GROUP BY returns one row even when nothing matches, with
    ''' NULL sums, so the IsDBNull branches handle the empty case.
    ''' </summary>
    Public Sub CalcolaTotaleProvvigioni()

        Dim Command As New MySqlCommand

        g_Comando = "Select sum(Provvigione) as TotaleProvvigione, sum(ProvvigioneMaturata) as TotaleProvvigioneMaturata from TabellaMovimentiAgenti where Indice > 0 " & QueryGenerale()
        ' The hide-paid option narrows only this first query; the paid and to-pay totals below
        ' ignore it.
        If NascondiProvvigioniPagate.Checked = True Then
            g_Comando = g_Comando & " and ProvvigionePagata = 0 "
        End If

        Command.CommandText = g_Comando
        Command.Connection = ConnessioneDB
        Dim Reader As MySqlDataReader = Command.ExecuteReader
        If Reader.HasRows Then
            Reader.Read()
            If IsDBNull(Reader.Item("TotaleProvvigione")) = False Then
                ' ChrW(8364) is the euro sign. The fallback text is fixed at two decimals whatever
                ' g_DecimaliValuta holds.
                TotaleProvvigioni.Text = FormatNumber(Reader.Item("TotaleProvvigione"), g_DecimaliValuta) & " " & ChrW(8364)
            Else
                TotaleProvvigioni.Text = "0,00 €"
            End If

            If IsDBNull(Reader.Item("TotaleProvvigioneMaturata")) = False Then
                TotaleProvvigioniMaturate.Text = FormatNumber(Reader.Item("TotaleProvvigioneMaturata"), g_DecimaliValuta) & " " & ChrW(8364)
            Else
                TotaleProvvigioniMaturate.Text = "0,00 €"
            End If
        Else
            TotaleProvvigioni.Text = "0,00 €"
            TotaleProvvigioniMaturate.Text = "0,00 €"
        End If
        Reader.Close()

        ' Paid total is the sum of the matured amount on rows flagged ProvvigionePagata = 1.
        g_Comando = "Select sum(ProvvigioneMaturata) as TotaleProvvigioniPagate from TabellaMovimentiAgenti where ProvvigionePagata = 1 " & QueryGenerale()

        Command.CommandText = g_Comando
        Command.Connection = ConnessioneDB
        Reader = Command.ExecuteReader
        If Reader.HasRows Then
            Reader.Read()
            If IsDBNull(Reader.Item("TotaleProvvigioniPagate")) = False Then
                TotaleProvvigioniPagate.Text = FormatNumber(Reader.Item("TotaleProvvigioniPagate"), g_DecimaliValuta) & " " & ChrW(8364) & ""
            Else
                TotaleProvvigioniPagate.Text = "0,00 €"
            End If
        Else
            TotaleProvvigioniPagate.Text = "0,00 €"
        End If
        Reader.Close()

        ' To-pay total counts only unpaid rows whose matured amount equals the full commission.
        g_Comando = "Select sum(ProvvigioneMaturata) as TotaleProvvigioniDaPagare from TabellaMovimentiAgenti where ProvvigionePagata = 0 and ProvvigioneMaturata = Provvigione " & QueryGenerale()

        Command.CommandText = g_Comando
        Command.Connection = ConnessioneDB
        Reader = Command.ExecuteReader
        If Reader.HasRows Then
            Reader.Read()
            If IsDBNull(Reader.Item("TotaleProvvigioniDaPagare")) = False Then
                TotaleProvvigioniDaPagare.Text = FormatNumber(Reader.Item("TotaleProvvigioniDaPagare"), g_DecimaliValuta) & " " & ChrW(8364) & ""
            Else
                TotaleProvvigioniDaPagare.Text = "0,00 €"
            End If
        Else
            TotaleProvvigioniDaPagare.Text = "0,00 €"
        End If
        Reader.Close()

        ' Still-to-mature is total minus matured, parsed back from the label text by
        ' ConvertiInNumero, e.g. 1000 total and 750 matured give 250.
        TotaleProvvigioniDaMaturare.Text = FormatNumber((ConvertiInNumero(TotaleProvvigioni.Text) - ConvertiInNumero(TotaleProvvigioniMaturate.Text)), g_DecimaliValuta) & " " & ChrW(8364) & ""


    End Sub

    ''' <summary>
    ''' Flags a single movement as paid by its Indice; the caller must refresh the grid and totals
    ''' to see the change.
    ''' </summary>
    Public Sub ImpostaProvvigioneComePagata(ByVal Indice As Long)
        Dim Command As New MySqlCommand
        g_Comando = "UPDATE TabellaMovimentiAgenti SET "
        g_Comando = g_Comando & "ProvvigionePagata = 1 "
        g_Comando = g_Comando & "WHERE Indice = " & Val(Indice) & ""
        Command.CommandText = g_Comando
        Command.Connection = ConnessioneDB
        Command.ExecuteNonQuery()
        Command.Dispose()
    End Sub

    ''' <summary>
    ''' Reverse of ImpostaProvvigioneComePagata: clears the paid flag on one movement.
    ''' </summary>
    Public Sub ImpostaProvvigioneComeNonPagata(ByVal Indice As Long)
        Dim Command As New MySqlCommand
        g_Comando = "UPDATE TabellaMovimentiAgenti SET "
        g_Comando = g_Comando & "ProvvigionePagata = 0 "
        g_Comando = g_Comando & "WHERE Indice = " & Val(Indice) & ""
        Command.CommandText = g_Comando
        Command.Connection = ConnessioneDB
        Command.ExecuteNonQuery()
        Command.Dispose()
    End Sub

    ''' <summary>
    ''' Colours the matured column (cell 6) by comparing it with the commission in cell 5. Equal
    ''' values turn orange and bold: 100/100, 0/0 and -50/-50 all do. A positive commission above
    ''' the matured amount turns light gray (100/40). A non-positive commission below it does too
    ''' (-50/0). Styles are only ever set here, not cleared.
    ''' </summary>
    Public Sub ColoraProvvigioni()

        Dim c As Integer
        Dim ValoreProvvigione As Double = 0
        Dim ValoreProvvigioneMaturata As Double = 0

        For c = 0 To Griglia.RowCount - 1

            ValoreProvvigione = ConvertiInNumero(Griglia.Rows(c).Cells(5).FormattedValue())
            ValoreProvvigioneMaturata = ConvertiInNumero(Griglia.Rows(c).Cells(6).FormattedValue())

            If ValoreProvvigione = ValoreProvvigioneMaturata Then
                Griglia.Item(6, c).Style.ForeColor = Color.FromArgb(255, 128, 0)
                Griglia.Item(6, c).Style.Font = New Font("Arial", 9, FontStyle.Bold)
            End If
            If ValoreProvvigione > 0 Then
                If ValoreProvvigione > ValoreProvvigioneMaturata Then
                    Griglia.Item(6, c).Style.ForeColor = Color.LightGray
                    Griglia.Item(6, c).Style.Font = New Font("Arial", 9, FontStyle.Bold)
                End If
            ElseIf ValoreProvvigione < ValoreProvvigioneMaturata Then
                Griglia.Item(6, c).Style.ForeColor = Color.LightGray
                Griglia.Item(6, c).Style.Font = New Font("Arial", 9, FontStyle.Bold)
            End If

        Next

    End Sub

    ''' <summary>
    ''' The refresh runs on mouse release, so only a mouse click on the box triggers it from this
    ''' handler.
    ''' </summary>
    Private Sub NascondiProvvigioniPagate_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NascondiProvvigioniPagate.MouseUp
        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' Picks the detail loader by whether the document's prices include VAT. An empty index is read
    ''' by Val as 0.
    ''' </summary>
    Private Sub IndiceDocumento_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IndiceDocumento.TextChanged
        If DocumentiPrezziIvaInclusa(Val(IndiceDocumento.Text)) = False Then
            AggiornaGrigliaDettaglio()
        Else
            AggiornaGrigliaDettaglioIvaInclusa()
        End If

    End Sub


End Class
