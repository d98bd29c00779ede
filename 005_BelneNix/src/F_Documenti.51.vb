' Fills the combo boxes of a document's extra charges (transport and collection costs, stamp duty,
' down payment, rounding) and of its carrier and vehicle, and keeps these fields, their
' placeholder labels and the totals in step. Most lists come from tables already held in
' DataSetGenericoDiAppoggio; the lists of used descriptions are read from the database through
' ConnessioneDB. Each reload saves the typed text, clears the items, puts the text back and then
' adds the items, so a reload keeps what the user entered. Edits to amounts and VAT codes, and the
' clear buttons, call CalcolaTotali. Choosing a carrier or vehicle copies its row into the related
' boxes, and Enter moves the focus along a fixed field order.
Imports MySql.Data.MySqlClient

Partial Public Class F_Documenti
    Inherits System.Windows.Forms.Form

#Region "Combo spese, bollo, acconto e arrotondamenti"

    ''' <summary>
    ''' Both VAT lists take the codes of the shared TabellaIVA; the current code is kept across
    ''' the reload.
    ''' </summary>
    Public Sub CaricaIvaSpese()
        ' Items.Clear can wipe the shown text, so the code is saved first and put back before the
        ' items are added; the restored code need not be one of the new items.
        Dim mAppoggio As String = IvaSpese.Text
        IvaSpese.Text = ""
        IvaSpese.Items.Clear()
        IvaSpese.Text = mAppoggio
        ' Codes are added in table order; an empty TabellaIVA leaves the restored text with no
        ' items to choose from.
        For i As Integer = 0 To DataSetGenericoDiAppoggio.Tables("TabellaIVA").Rows.Count - 1
            IvaSpese.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaIVA").Rows(i).Item("Codice"))
        Next
    End Sub

    ''' <summary>
    ''' Same reload for the VAT code of the collection costs.
    ''' </summary>
    Public Sub CaricaIvaSpeseIncasso()
        Dim mAppoggio As String = CodiceIvaSpeseIncasso.Text
        CodiceIvaSpeseIncasso.Text = ""
        CodiceIvaSpeseIncasso.Items.Clear()
        CodiceIvaSpeseIncasso.Text = mAppoggio
        For i As Integer = 0 To DataSetGenericoDiAppoggio.Tables("TabellaIVA").Rows.Count - 1
            CodiceIvaSpeseIncasso.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaIVA").Rows(i).Item("Codice"))
        Next
    End Sub

    ''' <summary>
    ''' Same reload for the VAT code of the stamp duty.
    ''' </summary>
    Public Sub CaricaIvaBollo()
        Dim mAppoggio As String = IvaBollo.Text
        IvaBollo.Text = ""
        IvaBollo.Items.Clear()
        IvaBollo.Text = mAppoggio
        For i As Integer = 0 To DataSetGenericoDiAppoggio.Tables("TabellaIVA").Rows.Count - 1
            IvaBollo.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaIVA").Rows(i).Item("Codice"))
        Next
    End Sub

    ''' <summary>
    ''' Fills a description list with a fixed first entry and the descriptions already used in
    ''' the documents (TabellaDocumenti, column NomeCampo), keeping the typed text.
    ''' </summary>
    Private Sub CaricaDescrizioniUsate(ByVal Combo As ComboBox, ByVal NomeCampo As String, ByVal PrimaVoce As String)
        Dim Rs As MySqlDataReader
        Dim cmd As New MySqlCommand
        Dim Descrizione As String

        Descrizione = Combo.Text
        Combo.Text = ""
        Combo.Items.Clear()
        Combo.Text = Descrizione

        ' The fixed entry goes in first, so it is always item 0 and comes before the alphabetical
        ' list of stored values.
        Combo.Items.Add(PrimaVoce)
        ' NomeCampo is a column name joined into the SQL, so callers pass fixed names only. GROUP
        ' BY returns each distinct value once, and <> '' drops empty (and NULL) descriptions.
        g_Comando = "Select " & NomeCampo & " From TabellaDocumenti Where " & NomeCampo & " <> '' GROUP BY " & NomeCampo & " ORDER BY " & NomeCampo
        cmd.CommandText = g_Comando
        cmd.Connection = ConnessioneDB
        ' The reader runs on the shared connection and must be closed before another command uses
        ' that connection.
        Rs = cmd.ExecuteReader()
        If Rs.HasRows Then
            Do While Rs.Read()
                ' Keeps the fixed first entry from appearing twice when the same text is already
                ' stored, e.g. "Acconto" saved as a down-payment description.
                If Not Combo.Items.Contains(Rs(NomeCampo)) Then Combo.Items.Add(Rs(NomeCampo))
            Loop
        End If
        Rs.Close()
    End Sub

    Public Sub CaricaDescrizioneAcconto()
        ' Column and combo have the same name; the list reads "Acconto" followed by the
        ' down-payment descriptions already saved.
        CaricaDescrizioniUsate(DescrizioneAcconto, "DescrizioneAcconto", "Acconto")
    End Sub

    Public Sub CaricaDescrizioneBollo()
        CaricaDescrizioniUsate(DescrizioneBollo, "DescrizioneBollo", "Imposta di bollo")
    End Sub

    Public Sub CaricaDescrizioneSottraiAggiungi()
        CaricaDescrizioniUsate(DescrizioneSottraiAggiungi, "DescrizioneSottraiAggiungi", "Arrotondamento")
    End Sub

    ''' <summary>
    ''' "Spese di Trasporto" first, then the descriptions kept with Configura
    ''' (TabellaDatiCombo 'F_Documenti_DescrizioneSpeseDiTrasporto').
    ''' </summary>
    Public Sub CaricaDescrizioneSpese()
        Dim Rs As MySqlDataReader
        Dim cmd As New MySqlCommand
        Dim Descrizione As String

        Descrizione = DescrizioneSpese.Text
        DescrizioneSpese.Text = ""
        DescrizioneSpese.Items.Clear()
        DescrizioneSpese.Text = Descrizione

        DescrizioneSpese.Items.Add("Spese di Trasporto")
        ' RiferimentoCombo is fixed by the Where, so the rows come in NumeroRiga order, the order
        ' set in Configura.
        g_Comando = "Select * From TabellaDatiCombo Where RiferimentoCombo = 'F_Documenti_DescrizioneSpeseDiTrasporto' ORDER BY RiferimentoCombo, NumeroRiga "
        cmd.CommandText = g_Comando
        cmd.Connection = ConnessioneDB
        Rs = cmd.ExecuteReader()
        If Rs.HasRows Then
            Do While Rs.Read()
                ' Unlike CaricaDescrizioniUsate, there is no check against the fixed first entry
                ' here.
                DescrizioneSpese.Items.Add(Rs("Descrizione"))
            Loop
        End If
        Rs.Close()
    End Sub

    ''' <summary>
    ''' The down payment is booked on the account of the payment chosen here (TabellaPagamenti);
    ''' CodicePagamentoAcconto follows the description.
    ''' </summary>
    Public Sub CaricaPagamentiAcconto()
        ' The empty first item means no payment; row k of TabellaPagamenti becomes item k + 1.
        PagamentoAcconto.Items.Clear()
        PagamentoAcconto.Items.Add("")
        For k As Integer = 0 To DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows.Count - 1
            PagamentoAcconto.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(k).Item("Descrizione").ToString)
        Next
    End Sub

    Private Sub PagamentoAcconto_SelectedIndexChanged(sender As Object, e As EventArgs) Handles PagamentoAcconto.SelectedIndexChanged
        ' Cleared first, so a description with no matching row never keeps the previous payment's
        ' code.
        CodicePagamentoAcconto.Text = ""
        For i As Integer = 0 To DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows.Count - 1
            ' Matches on description, ignoring case, and the first matching row wins; choosing the
            ' empty item leaves the code empty unless a payment has an empty description.
            If UCase(DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(i).Item("Descrizione").ToString) = UCase(ConvertiInStringa(PagamentoAcconto.Text)) Then
                CodicePagamentoAcconto.Text = DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(i).Item("Codice").ToString
                Exit For
            End If
        Next
    End Sub

    Private Sub PulisciCampiSpese_Click(sender As Object, e As EventArgs) Handles PulisciCampiSpese.Click
        DescrizioneSpese.Text = ""
        ImportoSpese.Text = ""
        IvaSpese.Text = ""
        ' Totals are recomputed so the removed charge drops out; the text changes also run the
        ' TextChanged handlers of the fields they cover.
        CalcolaTotali()
    End Sub

    Private Sub PulisciCampiAcconto_Click(sender As Object, e As EventArgs) Handles PulisciCampiAcconto.Click
        DescrizioneAcconto.Text = ""
        CodicePagamentoAcconto.Text = ""
        PagamentoAcconto.Text = ""
        ImportoAcconto.Text = ""
        ' The payment code is cleared with its description, so no code survives without a payment.
        CalcolaTotali()
    End Sub

    Private Sub PulisciCampiBollo_Click(sender As Object, e As EventArgs) Handles PulisciCampiBollo.Click
        DescrizioneBollo.Text = ""
        NumeroBollo.Text = ""
        ImportoBollo.Text = ""
        IvaBollo.Text = ""
        CalcolaTotali()
    End Sub

    ' The labels lie over the fields as placeholders: a click hands the focus to the field, and
    ' they show again only for an empty field without focus (the amount boxes do this in their
    ' TextChanged).
    Private Function EtichettaSpese(ByVal Campo As Object) As Label
        ' Any other sender falls through to LabelImportoBollo, including ImportoBollo itself, so a
        ' new field needs its own test before the last Return.
        If Campo Is DescrizioneSpese Then Return LabelDescrizioneSpese
        If Campo Is IvaSpese Then Return LabelCodiceIvaSpese
        If Campo Is ImportoSpese Then Return LabelImportoSpese
        If Campo Is DescrizioneAcconto Then Return LabelDescrizioneAcconto
        If Campo Is ImportoAcconto Then Return LabelImportoAcconto
        If Campo Is DescrizioneBollo Then Return LabelDescrizioneBollo
        If Campo Is NumeroBollo Then Return LabelNumeroBollo
        Return LabelImportoBollo
    End Function

    Private Sub LabelSpese_Click(sender As Object, e As EventArgs) Handles LabelDescrizioneSpese.Click, LabelCodiceIvaSpese.Click, LabelImportoSpese.Click, LabelDescrizioneAcconto.Click, LabelImportoAcconto.Click, LabelDescrizioneBollo.Click, LabelNumeroBollo.Click, LabelImportoBollo.Click
        ' Hides the clicked label at once; the GotFocus handler of the field would hide it too.
        CType(sender, Label).Visible = False
        Select Case True
            Case sender Is LabelDescrizioneSpese : DescrizioneSpese.Focus()
            Case sender Is LabelCodiceIvaSpese : IvaSpese.Focus()
            Case sender Is LabelImportoSpese : ImportoSpese.Focus()
            Case sender Is LabelDescrizioneAcconto : DescrizioneAcconto.Focus()
            Case sender Is LabelImportoAcconto : ImportoAcconto.Focus()
            Case sender Is LabelDescrizioneBollo : DescrizioneBollo.Focus()
            Case sender Is LabelNumeroBollo : NumeroBollo.Focus()
            Case sender Is LabelImportoBollo : ImportoBollo.Focus()
        End Select
    End Sub

    Private Sub CampiSpese_GotFocus(sender As Object, e As EventArgs) Handles DescrizioneSpese.GotFocus, IvaSpese.GotFocus, ImportoSpese.GotFocus, DescrizioneAcconto.GotFocus, ImportoAcconto.GotFocus, DescrizioneBollo.GotFocus, NumeroBollo.GotFocus, ImportoBollo.GotFocus
        EtichettaSpese(sender).Visible = False
        ' Turns off form-level key preview, so keys typed here go to the field's own handlers
        ' first.
        KeyPreview = False
    End Sub

    ''' <summary>
    ''' Amounts are shown with the currency decimals, a zero amount as an empty box.
    ''' </summary>
    Private Sub CampiSpese_LostFocus(sender As Object, e As EventArgs) Handles DescrizioneSpese.LostFocus, IvaSpese.LostFocus, ImportoSpese.LostFocus, DescrizioneAcconto.LostFocus, ImportoAcconto.LostFocus, DescrizioneBollo.LostFocus, NumeroBollo.LostFocus, ImportoBollo.LostFocus
        Dim Campo As Control = CType(sender, Control)
        If sender Is ImportoSpese Or sender Is ImportoAcconto Or sender Is ImportoBollo Then
            ' E.g. an entry of 12,5 with two currency decimals is shown as 12,50 in the current
            ' culture's number format; zero becomes an empty box.
            If ConvertiInNumero(Campo.Text) <> 0 Then
                Campo.Text = FormatNumber(ConvertiInNumero(Campo.Text), g_DecimaliValuta)
            Else
                Campo.Text = ""
            End If
            ' Totals are recomputed after the reformat, so they use the amount as it is now shown.
            CalcolaTotali()
        End If
        ' The label comes back only if the field ends up empty, e.g. after a zero amount is
        ' blanked.
        EtichettaSpese(sender).Visible = (Campo.Text = "")
    End Sub

    ''' <summary>
    ''' The amount boxes are not listed here. Any text change, including one made by code such as a
    ''' clear button, marks the document as changed.
    ''' </summary>
    Private Sub CampiSpese_TextChanged(sender As Object, e As EventArgs) Handles DescrizioneSpese.TextChanged, IvaSpese.TextChanged, DescrizioneAcconto.TextChanged, DescrizioneBollo.TextChanged, NumeroBollo.TextChanged
        Modificato = True
        ' Both conditions must hold: a field emptied while it still has the focus keeps its label
        ' hidden.
        EtichettaSpese(sender).Visible = (CType(sender, Control).Text = "" And Not CType(sender, Control).Focused)
    End Sub

    ''' <summary>
    ''' The full stop types the decimal comma in the amounts; Enter is kept out of the boxes.
    ''' </summary>
    Private Sub CampiSpese_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ImportoSpese.KeyPress, ImportoAcconto.KeyPress, ImportoBollo.KeyPress, NumeroBollo.KeyPress, ImportoSottraiAggiungi.KeyPress
        ' Code 46 is the full stop and 13 is Enter. NumeroBollo keeps its full stops, and
        ' ImportoSottraiAggiungi also gets the comma. Enter is swallowed here without moving the
        ' focus.
        If Asc(e.KeyChar) = 46 And Not sender Is NumeroBollo Then e.KeyChar = ","
        If Asc(e.KeyChar) = 13 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Enter moves from the description to the next field of its row and is swallowed.
    ''' </summary>
    Private Sub DescrizioniSpese_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DescrizioneAcconto.KeyPress, DescrizioneBollo.KeyPress, DescrizioneSpese.KeyPress
        ' Only Enter is handled; other keys are typed as usual.
        If Asc(e.KeyChar) <> 13 Then Exit Sub
        Select Case True
            Case sender Is DescrizioneAcconto : PagamentoAcconto.Focus()
            Case sender Is DescrizioneBollo : NumeroBollo.Focus()
            Case sender Is DescrizioneSpese : IvaSpese.Focus()
        End Select
        e.Handled = True
    End Sub

    Private Sub ImportiSpese_KeyUp(sender As Object, e As KeyEventArgs) Handles ImportoSpese.KeyUp, ImportoAcconto.KeyUp, ImportoBollo.KeyUp, ImportoSottraiAggiungi.KeyUp
        ' KeyUp recomputes totals on every key, so they follow the amount while it is typed,
        ' before LostFocus reformats it.
        CalcolaTotali()
    End Sub

    Private Sub IvaSpeseBollo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles IvaSpese.SelectedIndexChanged, IvaBollo.SelectedIndexChanged
        ' A new VAT code changes the tax on the charge, so the totals are recomputed.
        Modificato = True
        CalcolaTotali()
    End Sub

#End Region

#Region "Vettori e automezzi"

    ''' <summary>
    ''' IndiceVettore (hidden) and RagioneSocialeVettore are parallel lists of the carriers
    ''' (TabellaAnagrafiche Vettore = 1, shared as TabellaVettori), each with an empty first item.
    ''' </summary>
    Public Sub CaricaVettori()
        Dim Appoggio As String = RagioneSocialeVettore.Text
        IndiceVettore.Items.Clear()
        RagioneSocialeVettore.Items.Clear()
        ' Both lists get the empty item, so row k of the filtered list is item k + 1 in each and
        ' the indexes stay aligned.
        IndiceVettore.Items.Add("")
        RagioneSocialeVettore.Items.Add("")
        ' One row array, filtered to Indice > 0 and sorted by RagioneSociale, feeds both lists,
        ' which keeps them parallel.
        For Each row As DataRow In DataSetGenericoDiAppoggio.Tables("TabellaVettori").Select("Indice > 0", "RagioneSociale")
            IndiceVettore.Items.Add(row.Item("Indice").ToString)
            RagioneSocialeVettore.Items.Add(row.Item("RagioneSociale").ToString)
        Next
        RagioneSocialeVettore.Text = Appoggio
    End Sub

    Private Sub RagioneSocialeVettore_SelectedIndexChanged(sender As Object, e As EventArgs) Handles RagioneSocialeVettore.SelectedIndexChanged
        ' A typed name that is not in the list gives -1 and leaves the hidden index unchanged.
        If RagioneSocialeVettore.SelectedIndex < 0 Then Exit Sub
        ' Selecting the same position in the hidden list runs IndiceVettore_SelectedIndexChanged,
        ' which copies the carrier's data.
        IndiceVettore.SelectedIndex = RagioneSocialeVettore.SelectedIndex
    End Sub

    ''' <summary>
    ''' Copies the chosen carrier's data into the transport fields; the empty item clears them.
    ''' </summary>
    Private Sub IndiceVettore_SelectedIndexChanged(sender As Object, e As EventArgs) Handles IndiceVettore.SelectedIndexChanged
        ' Val turns the hidden text into a number; the empty item gives 0.
        Dim Trovati() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaVettori").Select("Indice = " & Val(IndiceVettore.Text))
        If Trovati.Count = 0 Then
            ' With no matching carrier, every carrier field is cleared through the reset handler.
            ResetCampiVettore_Click(sender, e)
            Exit Sub
        End If
        CodiceVettore.Text = Trovati(0)("Codice").ToString
        ' The name is rewritten as stored in the table.
        RagioneSocialeVettore.Text = Trovati(0)("RagioneSociale").ToString
        IndirizzoVettore.Text = Trovati(0)("Indirizzo").ToString
        CapVettore.Text = Trovati(0)("Cap").ToString
        ComuneVettore.Text = Trovati(0)("Comune").ToString
        ProvinciaVettore.Text = Trovati(0)("Provincia").ToString
        PartitaIvaVettore.Text = Trovati(0)("PartitaIva").ToString
        NumeroIscrizioneAlboVettore.Text = Trovati(0)("NumeroIscrizioneAlbo").ToString
    End Sub

    Private Sub ResetCampiVettore_Click(sender As Object, e As EventArgs) Handles ResetCampiVettore.Click
        IndiceVettore.Text = ""
        CodiceVettore.Text = ""
        RagioneSocialeVettore.Text = ""
        IndirizzoVettore.Text = ""
        CapVettore.Text = ""
        ComuneVettore.Text = ""
        ProvinciaVettore.Text = ""
        PartitaIvaVettore.Text = ""
        NumeroIscrizioneAlboVettore.Text = ""
    End Sub

    ''' <summary>
    ''' The vehicle codes of the shared TabellaAutomezzi, with an empty first item.
    ''' </summary>
    Public Sub CaricaAutomezzi()
        ' Same save, clear and restore of the typed code as the other lists; vehicles are sorted
        ' by code.
        Dim Appoggio As String = CodiceAutomezzo.Text
        CodiceAutomezzo.Items.Clear()
        CodiceAutomezzo.Items.Add("")
        For Each row As DataRow In DataSetGenericoDiAppoggio.Tables("TabellaAutomezzi").Select("Indice > 0", "Codice")
            CodiceAutomezzo.Items.Add(row.Item("Codice").ToString)
        Next
        CodiceAutomezzo.Text = Appoggio
    End Sub

    Private Sub CodiceAutomezzo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CodiceAutomezzo.SelectedIndexChanged
        ' Exact match on the code in a DataTable filter; without a match, the four vehicle fields
        ' are cleared.
        Dim Trovati() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaAutomezzi").Select("Codice = '" & ConvertiInStringa(CodiceAutomezzo.Text) & "'")
        If Trovati.Count = 0 Then
            DescrizioneAutomezzo.Text = ""
            Modello.Text = ""
            Targa.Text = ""
            Proprietario.Text = ""
            Exit Sub
        End If
        DescrizioneAutomezzo.Text = Trovati(0)("Descrizione").ToString
        Modello.Text = Trovati(0)("Modello").ToString
        Targa.Text = Trovati(0)("Targa").ToString
        Proprietario.Text = Trovati(0)("Proprietario").ToString
    End Sub

    Private Sub ResetCampiAutomezzo_Click(sender As Object, e As EventArgs) Handles ResetCampiAutomezzo.Click
        ' Only the text is cleared; the items of CodiceAutomezzo stay loaded.
        CodiceAutomezzo.Text = ""
        DescrizioneAutomezzo.Text = ""
        Modello.Text = ""
        Targa.Text = ""
        Proprietario.Text = ""
    End Sub

    ''' <summary>
    ''' The transport starts now: today's date and the current time (hh:mm).
    ''' </summary>
    Private Sub ProponiDataEOraInizioTrasporto_Click(sender As Object, e As EventArgs) Handles ProponiDataEOraInizioTrasporto.Click
        ' The date is written as text in the current culture's short format; the time is on a
        ' 24-hour clock, e.g. 14:05.
        DataInizioTrasporto.Text = Now.Date
        OraInizioTrasporto.Text = Format(Now, "HH:mm")
    End Sub

    ''' <summary>
    ''' Enter moves on to the next field of the transport, carrier and vehicle boxes, as they are
    ''' laid out (U.M. stands before Peso), and is swallowed; the last field of a box keeps the
    ''' focus. In Colli and Peso the full stop types the decimal comma.
    ''' </summary>
    Private Sub CampiTrasporto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TrasportoAMezzoDi.KeyPress, DataInizioTrasporto.KeyPress, OraInizioTrasporto.KeyPress, Causale.KeyPress, Porto.KeyPress, Aspetto.KeyPress, Colli.KeyPress, UMPeso.KeyPress, Peso.KeyPress, RagioneSocialeVettore.KeyPress, IndirizzoVettore.KeyPress, CapVettore.KeyPress, ComuneVettore.KeyPress, ProvinciaVettore.KeyPress, PartitaIvaVettore.KeyPress, NumeroIscrizioneAlboVettore.KeyPress, CodiceAutomezzo.KeyPress, DescrizioneAutomezzo.KeyPress, Modello.KeyPress, Targa.KeyPress, Proprietario.KeyPress
        ' Colli and Peso take decimals, so only they change the full stop into a comma.
        If Asc(e.KeyChar) = 46 And (sender Is Colli Or sender Is Peso) Then e.KeyChar = ","
        ' Keys other than Enter pass through, after the comma change above.
        If Asc(e.KeyChar) <> 13 Then Exit Sub
        Select Case True
            Case sender Is TrasportoAMezzoDi : DataInizioTrasporto.Focus()
            Case sender Is DataInizioTrasporto : OraInizioTrasporto.Focus()
            Case sender Is OraInizioTrasporto : Causale.Focus()
            Case sender Is Causale : Porto.Focus()
            Case sender Is Porto : Aspetto.Focus()
            Case sender Is Aspetto : Colli.Focus()
            Case sender Is Colli : UMPeso.Focus()
            Case sender Is UMPeso : Peso.Focus()
            Case sender Is RagioneSocialeVettore : IndirizzoVettore.Focus()
            Case sender Is IndirizzoVettore : CapVettore.Focus()
            Case sender Is CapVettore : ComuneVettore.Focus()
            Case sender Is ComuneVettore : ProvinciaVettore.Focus()
            Case sender Is ProvinciaVettore : PartitaIvaVettore.Focus()
            Case sender Is PartitaIvaVettore : NumeroIscrizioneAlboVettore.Focus()
            Case sender Is CodiceAutomezzo : DescrizioneAutomezzo.Focus()
            Case sender Is DescrizioneAutomezzo : Modello.Focus()
            Case sender Is Modello : Targa.Focus()
            Case sender Is Targa : Proprietario.Focus()
        End Select
        ' Enter is swallowed after the focus moves, and also in the last field of a box, where no
        ' case matches.
        e.Handled = True
    End Sub

#End Region

End Class
