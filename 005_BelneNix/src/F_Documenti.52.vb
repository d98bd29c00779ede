Imports MySql.Data.MySqlClient

Partial Public Class F_Documenti
    Inherits System.Windows.Forms.Form

#Region "Modalita' scadenze e stato pagamento"

    ''' <summary>
    ''' "Automatica": the due dates come from the payment terms; the payment box lies over the
    ''' manual entry row, the amount column fills the grid. "Manuale": the payment box is hidden,
    ''' so date, amount and payment of each due date are typed in the entry row and a row can be
    ''' deleted (column 5). The hidden option buttons keep the mode that is saved with the
    ''' document.
    ''' </summary>
    Public Sub BloccaSbloccaScadenzeManualiAutomatiche(ByVal CosaFare As String)
        Dim Automatica As Boolean = (CosaFare = "Automatica")

        ScadenzeAutomatiche.Checked = Automatica
        ScadenzeManuali.Checked = Not Automatica
        UtilizzaScadenzeManuali.Checked = Not Automatica

        If TipologiaParametriDocumento.Text <> "Autofattura" Then GroupBoxTipoPagamentoScadenzeAutomatiche.Visible = Automatica

        If GrigliaScadenze.ColumnCount > NumColPrezzoTotale Then
            GrigliaScadenze.Columns(3).Visible = Not Automatica
            GrigliaScadenze.Columns(5).Visible = Not Automatica
            If Automatica Then
                GrigliaScadenze.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Else
                GrigliaScadenze.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.None
                GrigliaScadenze.Columns(1).Width = ImportoScadenza.Width
            End If
        End If

        VisualizzaNascondiColonnaModificaScadenza()
    End Sub

    ''' <summary>
    ''' The check box the user clicks follows the saved mode (PulisciCampi clears it, a loaded
    ''' document sets it), so the hidden option buttons always match it.
    ''' </summary>
    Private Sub UtilizzaScadenzeManuali_CheckedChanged(sender As Object, e As EventArgs) Handles UtilizzaScadenzeManuali.CheckedChanged
        ScadenzeManuali.Checked = UtilizzaScadenzeManuali.Checked
        ScadenzeAutomatiche.Checked = Not UtilizzaScadenzeManuali.Checked
    End Sub

    ''' <summary>
    ''' The other way round: a mode set on the option buttons (the XML import) moves the check box
    ''' that the save reads. Both follow the manual one, so a document stored with neither mode
    ''' keeps neither.
    ''' </summary>
    Private Sub ScadenzeManualiAutomatiche_CheckedChanged(sender As Object, e As EventArgs) Handles ScadenzeManuali.CheckedChanged, ScadenzeAutomatiche.CheckedChanged
        UtilizzaScadenzeManuali.Checked = ScadenzeManuali.Checked
    End Sub

    ''' <summary>
    ''' A click switches the mode; back to automatic the due dates are built again from the
    ''' payment terms.
    ''' </summary>
    Private Sub UtilizzaScadenzeManuali_MouseUp(sender As Object, e As MouseEventArgs) Handles UtilizzaScadenzeManuali.MouseUp
        If UtilizzaScadenzeManuali.Checked Then
            BloccaSbloccaScadenzeManualiAutomatiche("Manuale")
        Else
            BloccaSbloccaScadenzeManualiAutomatiche("Automatica")
            CreaScadenzeAutomaticamente_Click(sender, e)
        End If
        Modificato = True
    End Sub

    ''' <summary>
    ''' Documents of a type that makes no credit or debit have no due dates: the entry panel and
    ''' the manual/print options are hidden.
    ''' </summary>
    Public Sub NascondiMostraCampiScadenze(ByVal CosaFare As String)
        Dim Mostra As Boolean = (CosaFare = "Mostra")
        PanelInserimentoManualeScadenze.Visible = Mostra
        GroupBox30.Visible = Mostra
    End Sub

    ''' <summary>
    ''' The "«" column opens a due date already stored in TabellaScadenze (index in column 6) for
    ''' its payments, so it shows only on a saved document with stored due dates.
    ''' </summary>
    Public Sub VisualizzaNascondiColonnaModificaScadenza()
        Dim Memorizzate As Boolean = False

        If GrigliaScadenze.ColumnCount <= 6 Then Exit Sub
        If Val(Indice.Text) <> 0 Then
            For i As Integer = 0 To GrigliaScadenze.RowCount - 1
                If Val(GrigliaScadenze.Rows(i).Cells(6).FormattedValue) <> 0 Then
                    Memorizzate = True
                    Exit For
                End If
            Next
        End If
        GrigliaScadenze.Columns(4).Visible = Memorizzate
    End Sub

    ''' <summary>
    ''' Paid due dates (Saldata, column 9) are written in green, the ones with payments recorded
    ''' against them (TabellaPagamentiScadenza) in the partly-paid colour, the others in black.
    ''' The green of column 1 is what the A5 prints read as "paid".
    ''' </summary>
    Public Sub ColoraStatoScadenze()
        Dim Comando As New MySqlCommand
        Dim Lettore As MySqlDataReader
        Dim ConPagamenti As New List(Of Long)
        Dim Colore As Color

        ' While a document loads its reader holds the connection: the load colours them at its end.
        If CaricamentoDocumentoInCorso Then Exit Sub

        If Val(Indice.Text) <> 0 Then
            g_Comando = "Select TabellaScadenze.Indice from TabellaScadenze INNER JOIN TabellaPagamentiScadenza ON TabellaPagamentiScadenza.IndiceAssociatoScadenza = TabellaScadenze.Indice " &
                        " where TabellaScadenze.IndiceDocumentoAssociato = " & Val(Indice.Text) & " and TabellaPagamentiScadenza.TipoRecord = 'Manuale' "
            Comando.CommandText = g_Comando
            Comando.Connection = ConnessioneDB
            Lettore = Comando.ExecuteReader()
            Do While Lettore.Read()
                ConPagamenti.Add(CLng(Lettore("Indice")))
            Loop
            Lettore.Close()
        End If

        For i As Integer = 0 To GrigliaScadenze.RowCount - 1
            If GrigliaScadenze.ColumnCount > 9 AndAlso Val(GrigliaScadenze.Rows(i).Cells(9).FormattedValue) = 1 Then
                Colore = Color.Green
            ElseIf GrigliaScadenze.ColumnCount > 9 AndAlso ConPagamenti.Contains(CLng(Val(GrigliaScadenze.Rows(i).Cells(6).FormattedValue))) Then
                Colore = ColorePagatoParzialmente.BackColor
            Else
                Colore = Color.Black
            End If
            GrigliaScadenze(0, i).Style.ForeColor = Colore
            GrigliaScadenze(1, i).Style.ForeColor = Colore
            GrigliaScadenze(0, i).Style.SelectionForeColor = Colore
            GrigliaScadenze(1, i).Style.SelectionForeColor = Colore
        Next
    End Sub

    ''' <summary>
    ''' Shows the payment state of the stored document with the wording the form and the prints
    ''' compare against ("Documento Pagato", "Pagato Parzialmente", "Documento non Pagato").
    ''' </summary>
    Public Sub ControllaStatoPagamentoDocumento()
        If Val(Indice.Text) = 0 Then
            LabelStatoPagamento.Text = ""
            Exit Sub
        End If
        Select Case FunzioniGenerali.ControllaStatoPagamentoDocumento(Val(Indice.Text))
            Case "Pagata"
                LabelStatoPagamento.Text = "Documento Pagato"
                LabelStatoPagamento.ForeColor = Color.Green
            Case "Pagata Parzialmente"
                LabelStatoPagamento.Text = "Pagato Parzialmente"
                LabelStatoPagamento.ForeColor = ColorePagatoParzialmente.BackColor
            Case Else
                LabelStatoPagamento.Text = "Documento non Pagato"
                LabelStatoPagamento.ForeColor = ColoreRossoRitenuta.BackColor
        End Select
    End Sub

    ''' <summary>
    ''' Without payment terms the whole amount to pay falls due on the document date (the
    ''' supplier's date for third-party documents), net of the down payment.
    ''' </summary>
    Public Sub CreaScadenzaAutomatica()
        Dim DataDoc As String
        Dim Totale As Double

        If Not IsDateCris(DataDocumento.Text) Then Exit Sub

        DataDoc = DataDocumento.Text
        If DaTerzi.Checked And IsDateCris(DataRiferimento.Text) Then DataDoc = DataRiferimento.Text

        If ModelloX.Checked = False Then
            If ConvertiInNumero(NettoDaPagare.Text) <> 0 Or AbilitaScontoNettoDaPagare.Checked = True Then
                Totale = ConvertiInNumero(NettoDaPagare.Text) - ConvertiInNumero(ImportoAcconto.Text)
            Else
                Totale = ConvertiInNumero(TotaleDocumento.Text) - ConvertiInNumero(ImportoAcconto.Text)
            End If
        Else
            Totale = ConvertiInNumero(TotaleOFT.Text)
        End If

        GrigliaScadenze.RowCount = 0
        If Totale = 0 Then Exit Sub

        DataScadenza.Text = DateValue(DataDoc)
        ImportoScadenza.Text = FormatNumber(Totale, g_DecimaliValuta)
        InserisciScadenza_Click("", AcceptButton)
        PulisciCampiScadenze()
    End Sub

#End Region

#Region "Ritenuta ed Enasarco"

    ''' <summary>
    ''' The withholding and Enasarco boxes and their row columns show with their check boxes,
    ''' also when a document or a party switches them.
    ''' </summary>
    Private Sub AbilitaRitenuta_CheckedChanged(sender As Object, e As EventArgs) Handles AbilitaRitenuta.CheckedChanged
        GroupBoxRitenuta.Visible = AbilitaRitenuta.Checked
        If Righe.ColumnCount > NumColRitenuta Then
            Righe.Columns(NumColRitenuta).Width = 40
            Righe.Columns(NumColRitenuta).Visible = AbilitaRitenuta.Checked
        End If
    End Sub

    Private Sub AbilitaEnasarco_CheckedChanged(sender As Object, e As EventArgs) Handles AbilitaEnasarco.CheckedChanged
        GroupBoxEnasarco.Visible = AbilitaEnasarco.Checked
        If Righe.ColumnCount > NumColEnasarco Then
            Righe.Columns(NumColEnasarco).Width = 40
            Righe.Columns(NumColEnasarco).Visible = AbilitaEnasarco.Checked
        End If
    End Sub

    Private Sub AbilitaRitenutaEnasarco_MouseUp(sender As Object, e As MouseEventArgs) Handles AbilitaRitenuta.MouseUp, AbilitaEnasarco.MouseUp
        If sender Is AbilitaRitenuta And AbilitaRitenuta.Checked Then AggiornaRitenutaAnagrafica()
        If sender Is AbilitaEnasarco And AbilitaEnasarco.Checked Then AggiornaEnasarcoAnagrafica()
        CalcolaTotali()
        Modificato = True
    End Sub

    ''' <summary>
    ''' An empty grid returns True.
    ''' </summary>
    Public Function NessunaRitenutaSelezionata() As Boolean
        Dim NessunoSelezionato As Boolean
        NessunoSelezionato = True

        For i As Integer = 0 To Righe.RowCount - 1
            If Righe.Rows(i).Cells(NumColRitenuta).Value = True Then NessunoSelezionato = False
        Next i
        Return NessunoSelezionato
    End Function

    ''' <summary>
    ''' Split payment (the public body pays the VAT) and withholding cannot stand on one document:
    ''' ticking split payment takes the withholding off, and while it is ticked the withholding
    ''' cannot be chosen.
    ''' </summary>
    Public Sub SincronizzaCheckSplitERitenuta()
        If SplitPayment.Checked Then
            If AbilitaRitenuta.Checked Then
                AbilitaRitenuta.Checked = False
                RitenutaSuSpese.Checked = False
                RitenutaPagata.Checked = False
            End If
            AbilitaRitenuta.Enabled = False
        ElseIf TipologiaParametriDocumento.Text <> "Fattura Conto Terzi" And TipologiaParametriDocumento.Text <> "Integrazione" Then
            AbilitaRitenuta.Enabled = True
        End If
    End Sub

#End Region

End Class
