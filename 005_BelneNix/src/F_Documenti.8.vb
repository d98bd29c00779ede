' Switches the documents form between ordinary documents and documents issued on behalf of third
' parties, lays out the agent and series areas, proposes document numbers and steps forward
' through saved documents. Each query is built in g_Comando and run on the shared ConnessioneDB
' connection, and every reader is closed before the next command runs on that connection. Document
' numbers count per calendar year of DataDocumento, either for one CodiceDocumento or, when
' GruppoNumerazione is filled, across every document type in that group. All the date boxes follow
' one pattern: a double click opens F_Calendario with the value passed through g_DataSelezionata,
' and losing focus normalises the text with ConvertiInData and IsDateCris.
Imports MySql.Data.MySqlClient
Imports BelneNix.FunzioniGenerali
Imports BelneNix.DichiarazioniGenerali

Partial Public Class F_Documenti
    Inherits Form

    ''' <summary>
    ''' "Attiva" turns the header into a supplier entry, locks destination, job, Enasarco and
    ''' withholding, hides printing, export and transform commands, and removes the payment,
    ''' reference, bank and e-invoicing pages; "Disattiva" re-enables the controls but does not add
    ''' those tab pages back; any other value changes nothing.
    ''' </summary>
    Public Sub ImpostaFatturaContoTerzi(ByVal CosaFare As String)
        Select Case CosaFare
            Case "Attiva"
                Intestatario.Text = "Fornitore        »"
                Destinazione.Enabled = False
                Commessa.Enabled = False
                CopiaInDestinazione.Enabled = False
                AbilitaEnasarco.Enabled = False
                AbilitaRitenuta.Enabled = False

                ToolStripMenuItem5.Visible = False
                StampaFoglioAdesivoPerPaccoToolStripMenuItem.Visible = False
                VisualizzaAnteprima.Visible = False
                Esporta.Visible = False
                TrasformaDocumento.Visible = False
                UtilityToolStripMenuItem.Enabled = False
                SplitPayment.Visible = False


                ' Each removal is guarded by Contains, so calling "Attiva" a second time finds the
                ' pages already gone and skips them.
                If TabBancaPagamento.TabPages.Contains(TabPagePagamento) = True Then TabBancaPagamento.TabPages.Remove(TabPagePagamento)
                If TabBancaPagamento.TabPages.Contains(TabPageRiferimenti) = True Then TabBancaPagamento.TabPages.Remove(TabPageRiferimenti)

                If TabControlVarie.TabPages.Contains(TabPageBanca) = True Then TabControlVarie.TabPages.Remove(TabPageBanca)
                If TabControlVarie.TabPages.Contains(TabPageBancaCliente) = True Then TabControlVarie.TabPages.Remove(TabPageBancaCliente)

                If TabBancaPagamento.TabPages.Contains(TabPageFatturazioneElettronica) = True Then TabBancaPagamento.TabPages.Remove(TabPageFatturazioneElettronica)

                VisualizzaOpzioniDocumento.Visible = False

            Case "Disattiva"

                Intestatario.Text = "Intestatario    »"
                Destinazione.Enabled = True
                Commessa.Enabled = True
                CopiaInDestinazione.Enabled = True

                ' Enasarco is re-enabled only when the global setting allows it, while withholding
                ' is always re-enabled.
                AbilitaEnasarco.Enabled = g_AbilitaEnasarco

                AbilitaRitenuta.Enabled = True

                ToolStripMenuItem5.Visible = True
                StampaFoglioAdesivoPerPaccoToolStripMenuItem.Visible = True
                VisualizzaAnteprima.Visible = True
                Esporta.Visible = True
                TrasformaDocumento.Visible = True
                UtilityToolStripMenuItem.Enabled = True
                SplitPayment.Visible = True

                ' The options button comes back only while the transform group box is hidden, so
                ' the two never show together from here.
                If GroupBoxTrasformaIn.Visible = False Then VisualizzaOpzioniDocumento.Visible = True
        End Select
    End Sub
    ''' <summary>
    ''' The order of the branches matters: the agent case wins first, then third-party documents or
    ''' an empty CreaCreditoDebito hide both boxes, then a document without an agent hides them too.
    ''' The final Else is reached only when agents are not enabled in the configuration; it then
    ''' fills the space with the blank box.
    ''' </summary>
    Public Sub AggiornaSituazioneGroupBoxAgenti()
        If g_EsistenzaAgenti = True And Agenti.Checked = True Then 'Fatturato tramite agente
            Call CaricaAgenti()

            GroupBoxAgente.Visible = True
            GroupBoxVuotoPagamenti.Visible = False

            Agente.BackColor = g_ColoreAgente

        ElseIf DaTerzi.Checked = True Or CreaCreditoDebito.Text = "" Then 'Devo nasconderlo perchè è un documento per Conto terzi o deve creare un credito o debito
            GroupBoxAgente.Visible = False
            GroupBoxVuotoPagamenti.Visible = False
        ElseIf g_EsistenzaAgenti = True And Agenti.Checked = False Then 'Non è fatturato tramite agente
            GroupBoxAgente.Visible = False
            GroupBoxVuotoPagamenti.Visible = False
        Else
            GroupBoxVuotoPagamenti.Visible = True
        End If

        ' When either box is showing, GroupBox30 sits at the fixed point (360, 28) with height 63.
        ' Otherwise it moves into the agent box's place and grows to 94 to fill the free area.
        If GroupBoxAgente.Visible = True Or GroupBoxVuotoPagamenti.Visible = True Then
            GroupBox30.Location = New Point(360, 28)
            GroupBox30.Height = 63

        Else
            GroupBox30.Location = GroupBoxAgente.Location
            GroupBox30.Height = 94
        End If

    End Sub

    ''' <summary>
    ''' Resets the info grid to an unbound grid with a single text column that fills the width. Rows
    ''' are cleared before columns are.
    ''' </summary>
    Public Sub DimensionaGrigliaInfo()
        Dim NewColumn As DataGridViewColumn

        ' The data source is detached first because RowCount cannot be set on a data-bound
        ' DataGridView.
        GrigliaInfo.DataSource = Nothing
        GrigliaInfo.RowCount = 0
        ' Under Mono removing columns below a current cell fails: the cell is released first.
        GrigliaInfo.CurrentCell = Nothing
        GrigliaInfo.ColumnCount = 0
        GrigliaInfo.Refresh()

        NewColumn = New DataGridViewTextBoxColumn()
        ' A single space keeps the header row present but visually empty.
        NewColumn.HeaderText = " "
        NewColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        NewColumn.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        GrigliaInfo.Columns.Insert(0, NewColumn)

    End Sub
    ''' <summary>
    ''' Fills the holder with the company's own configured data for a self-invoice. If the
    ''' configured VAT number fails ControllaPIVA, only a new code is computed and the other fields
    ''' keep their current text. If the number is valid, an existing record with that number is
    ''' loaded; otherwise a new code is paired with the configured name, address and tax codes, with
    ''' country IT.
    ''' </summary>
    Public Sub ProponiAnagraficaPerAutoFattura()
        If ControllaPIVA(g_PartitaIvaInseritaInConfigurazioni) = False Then
            CodiceAnagrafica.Text = CalcolaCodiceAnagrafica()
        Else
            ' TrovaCodiceAnagraficaDaPIva is called twice with the same VAT number, once to test
            ' for a match and once to fill the code.
            If TrovaCodiceAnagraficaDaPIva(g_PartitaIvaInseritaInConfigurazioni) <> "" Then 'Se trova un codice anagrafica con la partita iva allora lo carica altrimenti lo crea nuovo
                CodiceAnagrafica.Text = TrovaCodiceAnagraficaDaPIva(g_PartitaIvaInseritaInConfigurazioni)
                Call CaricaDatiAnagrafica("Codice")
            Else
                CodiceAnagrafica.Text = CalcolaCodiceAnagrafica()
                RagioneSociale.Text = g_RagioneSocialeInseritaInConfigurazioni
                Indirizzo.Text = g_IndirizzoInseritoInConfigurazioni
                Cap.Text = g_CapInseritoInConfigurazioni
                Comune.Text = g_ComuneInseritoInConfigurazioni
                Provincia.Text = g_ProvinciaInseritaInConfigurazioni
                PartitaIva.Text = g_PartitaIvaInseritaInConfigurazioni
                CodiceFiscale.Text = g_CodiceFiscaleInseritoInConfigurazioni 'Se è una ditta allora è la partita iva
                Stato.Text = "IT"
            End If
        End If

    End Sub
    ''' <summary>
    ''' Returns True only when a parameter row exists for the document code and its
    ''' DatiAccompagnatori column equals 1. A missing row or any other value returns False, and only
    ''' the first row is read.
    ''' </summary>
    Public Function DatiAccompagatoriDocumento(ByVal CodiceDocumentoTMP As String) As Boolean
        Dim CDCommand As New MySqlCommand
        Dim Lettore As MySqlDataReader

        g_Comando = " select DatiAccompagnatori from TabellaParametriDocumenti where CodiceDocumentoAssociato = '" & ConvertiInStringa(CodiceDocumentoTMP) & "' "
        CDCommand.CommandText = g_Comando
        CDCommand.Connection = ConnessioneDB
        Lettore = CDCommand.ExecuteReader
        DatiAccompagatoriDocumento = False
        If Lettore.HasRows = True Then
            Lettore.Read()
            If Lettore("DatiAccompagnatori") = 1 Then
                DatiAccompagatoriDocumento = True
            Else
                DatiAccompagatoriDocumento = False
            End If
        End If
        Lettore.Close()
    End Function
    ''' <summary>
    ''' Finds the series in the in-memory TabellaTipologieDocumenti table by matching Codice to the
    ''' current document code and stops at the first match. The series is cleared first, so a code
    ''' with no matching row leaves it empty and hidden.
    ''' </summary>
    Public Sub CaricaSerie()
        Dim i As Integer

        SerieDocumento.Text = ""

        For i = 0 To DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows.Count - 1
            If DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(i).Item("Codice").ToString = CodiceDocumento.Text Then
                SerieDocumento.Text = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(i).Item("Serie").ToString
                Exit For
            End If
        Next

        If SerieDocumento.Text = "" Then
            MostraNascondiSerie("Nascondi")
        Else
            MostraNascondiSerie("Mostra")
        End If
    End Sub
    ''' <summary>
    ''' Any value other than "Mostra" hides the series. Showing it shrinks the number box from 91 to
    ''' 52 pixels to make room for the series field.
    ''' </summary>
    Public Sub MostraNascondiSerie(ByVal CosaFare As String)
        Select Case CosaFare
            Case "Mostra"
                NumeroDocumento.Width = 52
                Label5.Visible = True
                SerieDocumento.Visible = True
            Case Else
                NumeroDocumento.Width = 91
                Label5.Visible = False
                SerieDocumento.Visible = False
        End Select

        ' When the number label reads "Prot.", the year label moves 14 pixels to the right (307
        ' instead of 293).
        If LabelNumeroDocumento.Text = "Prot." Then
            LabelAnnoNumerazione.Left = 293 + 14
        Else
            LabelAnnoNumerazione.Left = 293 + 0
        End If
        ' The header label follows the number box, so it is 52 or 91 pixels wide.
        LabelNumeroDocumento.Width = NumeroDocumento.Width

    End Sub
    ''' <summary>
    ''' The series box ignores the keyboard: both KeyDown and KeyPress are marked handled, so its
    ''' text comes only from CaricaSerie.
    ''' </summary>
    Private Sub SerieDocumento_KeyDown(sender As Object, e As KeyEventArgs) Handles SerieDocumento.KeyDown
        e.Handled = True
    End Sub
    Private Sub SerieDocumento_KeyPress(sender As Object, e As KeyPressEventArgs) Handles SerieDocumento.KeyPress
        e.Handled = True
    End Sub
    Private Sub DataDocumento_DoubleClick(sender As Object, e As System.EventArgs) Handles DataDocumento.DoubleClick
        ' Errors are ignored from here until On Error GoTo 0.
        On Error Resume Next
        g_DataSelezionata = DataDocumento.Text
        F_Calendario.ShowDialog()
        ' An empty g_DataSelezionata after the dialog closes leaves the date as it was.
        If g_DataSelezionata <> "" Then DataDocumento.Text = g_DataSelezionata
        ' Enasarco and withholding are refreshed after every double click, whether or not a new
        ' date was picked.
        AggiornaEnasarcoAnagrafica()
        AggiornaRitenutaAnagrafica()
        On Error GoTo 0
    End Sub
    Private Sub DataDocumento_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles DataDocumento.KeyPress
        ' Enter (character 13) is swallowed. Every other key passes through, because the next line
        ' sets Handled back to False for it.
        If Asc(e.KeyChar) = 13 Then e.Handled = True
        e.Handled = Convert.ToInt32(e.KeyChar) = 13
    End Sub

    ''' <summary>
    ''' The document date is never left invalid: unreadable text becomes today's date.
    ''' ProponiNumeroDocumento and Avanti_Click rely on this when they call DateValue on the field.
    ''' </summary>
    Private Sub DataDocumento_LostFocus(sender As Object, e As System.EventArgs) Handles DataDocumento.LostFocus
        DataDocumento.Text = ConvertiInData(DataDocumento.Text)
        If IsDateCris(DataDocumento.Text) = False Then DataDocumento.Text = Now.Date
    End Sub
    ''' <summary>
    ''' For third-party documents, the due dates are rebuilt with CreaScadenze only when the
    ''' schedule grid already has rows.
    ''' </summary>
    Private Sub DataRiferimento_DoubleClick(sender As Object, e As System.EventArgs) Handles DataRiferimento.DoubleClick
        On Error Resume Next
        g_DataSelezionata = DataRiferimento.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then DataRiferimento.Text = g_DataSelezionata

        If DaTerzi.Checked = True Then
            If GrigliaScadenze.RowCount > 0 Then CreaScadenze()
        End If
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Unlike the document date, an unreadable reference date is cleared rather than replaced. The
    ''' third-party due-date rebuild then runs on the cleared or normalised value.
    ''' </summary>
    Private Sub DataRiferimento_LostFocus(sender As Object, e As System.EventArgs) Handles DataRiferimento.LostFocus
        DataRiferimento.Text = ConvertiInData(DataRiferimento.Text)
        If IsDateCris(DataRiferimento.Text) = False Then DataRiferimento.Text = ""

        If DaTerzi.Checked = True Then
            If GrigliaScadenze.RowCount > 0 Then CreaScadenze()
        End If
    End Sub
    ''' <summary>
    ''' The date of a reference document and the start of the transport: the calendar on double
    ''' click, and an unreadable date is cleared (both may be empty).
    ''' </summary>
    Private Sub DataRiferimentoTrasporto_DoubleClick(sender As Object, e As System.EventArgs) Handles DataDocumentoRiferimento.DoubleClick, DataInizioTrasporto.DoubleClick
        On Error Resume Next
        ' One handler serves both the reference date and the transport start date, so the box is
        ' taken from sender.
        g_DataSelezionata = CType(sender, TextBox).Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then CType(sender, TextBox).Text = g_DataSelezionata
        On Error GoTo 0
    End Sub
    Private Sub DataRiferimentoTrasporto_LostFocus(sender As Object, e As System.EventArgs) Handles DataDocumentoRiferimento.LostFocus, DataInizioTrasporto.LostFocus
        CType(sender, TextBox).Text = ConvertiInData(CType(sender, TextBox).Text)
        If IsDateCris(CType(sender, TextBox).Text) = False Then CType(sender, TextBox).Text = ""
    End Sub
    ''' <summary>
    ''' The highest number in the year of DataDocumento, plus one, becomes the proposal. For
    ''' example, if the newest row has 41, the box gets 42; if the year has no documents, it gets 1.
    ''' DataDocumento must hold a date that DateValue can parse.
    ''' </summary>
    Public Sub ProponiNumeroDocumento()
        Dim CDCommand As New MySqlCommand
        Dim Lettore As MySqlDataReader

        If GruppoNumerazione.Text = "" Then
            g_Comando = " Select NumeroDocumento FROM TabellaDocumenti WHERE year(DataDocumento) = " & Year(DateValue(DataDocumento.Text)) & "  and CodiceDocumento = '" & ConvertiInStringa(CodiceDocumento.Text) & "' order by NumeroDocumento desc"
        Else
            ' The WHERE clause on Gruppo keeps only documents whose type belongs to the group, so
            ' numbering is shared across those types.
            g_Comando = " Select NumeroDocumento FROM TabellaDocumenti LEFT JOIN TabellaTipiDiDocumenti ON TabellaTipiDiDocumenti.Codice = TabellaDocumenti.CodiceDocumento  WHERE TabellaTipiDiDocumenti.Gruppo = '" & ConvertiInStringa(GruppoNumerazione.Text) & "' and year(TabellaDocumenti.DataDocumento) = " & Year(DateValue(DataDocumento.Text)) & "  order by TabellaDocumenti.NumeroDocumento desc"

        End If
        CDCommand.CommandText = g_Comando
        CDCommand.Connection = ConnessioneDB
        Lettore = CDCommand.ExecuteReader
        If Lettore.HasRows = True Then
            Lettore.Read()
            NumeroDocumento.Text = Lettore("NumeroDocumento") + 1
        Else
            NumeroDocumento.Text = "1"
        End If
        Lettore.Close()
    End Sub

    ''' <summary>
    ''' Moves to the next document in the same numbering sequence. If a higher number exists in the
    ''' year, it steps by exactly one: that number is loaded if present, otherwise a blank form
    ''' proposes it. For example, with 6 and 8 saved, moving from 5 loads 6, and moving from 6
    ''' offers an empty 7. If no higher number exists, it loads the lowest-numbered document of the
    ''' following year, or changes nothing when that year is empty.
    ''' </summary>
    Private Sub Avanti_Click(sender As System.Object, e As System.EventArgs) Handles Avanti.Click
        Dim RitornoQuery As Long
        Dim CDCommand As New MySqlCommand
        Dim Lettore As MySqlDataReader

        ' Unsaved changes are confirmed through VerificaModificato, and a False answer cancels the
        ' move.
        If Modificato = True Then If VerificaModificato() = False Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        ' Both navigation buttons stay disabled while loading, so a second click cannot start
        ' another move.
        Avanti.Enabled = False
        Indietro.Enabled = False
        'Verifico se esiste un documento successivo nel gruppo documenti altrimenti vado avanti con il numero
        If GruppoNumerazione.Text = "" Then
            ' Only existence matters here; the reader is closed without reading a row.
            g_Comando = " select TabellaDocumenti.Indice as IndiceTMP from TabellaDocumenti where numerodocumento > " & Val(NumeroDocumento.Text) & "  and CodiceDocumento = '" & ConvertiInStringa(CodiceDocumento.Text) & "' and year(datadocumento) = " & Year(DateValue(DataDocumento.Text)) & " order by numerodocumento "
        Else
            g_Comando = " select TabellaDocumenti.Indice as IndiceTMP from TabellaDocumenti LEFT JOIN TabellaTipiDiDocumenti ON TabellaTipiDiDocumenti.Codice = TabellaDocumenti.CodiceDocumento  where TabellaTipiDiDocumenti.Gruppo = '" & ConvertiInStringa(GruppoNumerazione.Text) & "' and TabellaDocumenti.numerodocumento > " & Val(NumeroDocumento.Text) & "  and year(TabellaDocumenti.datadocumento) = " & Year(DateValue(DataDocumento.Text)) & " order by TabellaDocumenti.numerodocumento "
        End If

        CDCommand.CommandText = g_Comando
        CDCommand.Connection = ConnessioneDB
        Lettore = CDCommand.ExecuteReader

        If Lettore.HasRows = True Then 'Trovato un numero successivo
            Lettore.Close()
            NumeroDocumento.Text = Val(NumeroDocumento.Text) + 1
            ' RitornoQuery keeps the incremented number so that it can be written back after
            ' PulisciCampi runs.
            RitornoQuery = Val(NumeroDocumento.Text)
            If GruppoNumerazione.Text = "" Then
                g_Comando = " select TabellaDocumenti.Indice as IndiceTMP from TabellaDocumenti where numerodocumento = " & Val(NumeroDocumento.Text) & "  and CodiceDocumento = '" & ConvertiInStringa(CodiceDocumento.Text) & "' and year(datadocumento) = " & Year(DateValue(DataDocumento.Text)) & " "
            Else
                g_Comando = " select TabellaDocumenti.Indice as IndiceTMP from TabellaDocumenti LEFT JOIN TabellaTipiDiDocumenti ON TabellaTipiDiDocumenti.Codice = TabellaDocumenti.CodiceDocumento  where TabellaTipiDiDocumenti.Gruppo = '" & ConvertiInStringa(GruppoNumerazione.Text) & "' and TabellaDocumenti.numerodocumento = " & Val(NumeroDocumento.Text) & "  and year(TabellaDocumenti.datadocumento) = " & Year(DateValue(DataDocumento.Text)) & " "
            End If

            CDCommand.CommandText = g_Comando
            CDCommand.Connection = ConnessioneDB
            Lettore = CDCommand.ExecuteReader
            If Lettore.HasRows = True Then 'E' stato trovato un documento con il numero successivo quindi lo carico
                Lettore.Read()
                Call PulisciCampi()
                ' The index is copied and the reader closed before CaricaDocumento runs, so no
                ' reader is left open on ConnessioneDB.
                Indice.Text = Lettore("IndiceTMP")
                Call Lettore.Close()
                CaricaDocumento()
            Else 'Non è stato trovato un numero successivo e quindi propongo il primo mancante nella sequenza
                Lettore.Close()
                Call PulisciCampi()
                NumeroDocumento.Text = RitornoQuery
            End If
        Else
            Lettore.Close()
            'Non trovato numero successivo deve iniziare nella prima scheda annuale
            If GruppoNumerazione.Text = "" Then
                ' The search moves to the year after DataDocumento, for the same code or group.
                g_Comando = " select TabellaDocumenti.Indice as IndiceTMP from TabellaDocumenti where CodiceDocumento = '" & ConvertiInStringa(CodiceDocumento.Text) & "' and year(datadocumento) = " & Year(DateValue(DataDocumento.Text)) + 1 & " "
            Else
                g_Comando = " select TabellaDocumenti.Indice as IndiceTMP from TabellaDocumenti LEFT JOIN TabellaTipiDiDocumenti ON TabellaTipiDiDocumenti.Codice = TabellaDocumenti.CodiceDocumento  where TabellaTipiDiDocumenti.Gruppo = '" & ConvertiInStringa(GruppoNumerazione.Text) & "' and year(TabellaDocumenti.datadocumento) = " & Year(DateValue(DataDocumento.Text)) + 1 & " "
            End If
            CDCommand.CommandText = g_Comando
            CDCommand.Connection = ConnessioneDB
            Lettore = CDCommand.ExecuteReader

            If Lettore.HasRows = True Then 'Ci sono documenti nell'anno successivo

                If GruppoNumerazione.Text = "" Then
                    ' This repeats the existence query with ordering by number, so the first row
                    ' read is the lowest-numbered document of the following year.
                    g_Comando = " select TabellaDocumenti.Indice as IndiceTMP from TabellaDocumenti where CodiceDocumento = '" & ConvertiInStringa(CodiceDocumento.Text) & "' and year(datadocumento) = " & Year(DateValue(DataDocumento.Text)) + 1 & " order by numerodocumento"
                Else
                    g_Comando = " select TabellaDocumenti.Indice as IndiceTMP from TabellaDocumenti LEFT JOIN TabellaTipiDiDocumenti ON TabellaTipiDiDocumenti.Codice = TabellaDocumenti.CodiceDocumento  where TabellaTipiDiDocumenti.Gruppo = '" & ConvertiInStringa(GruppoNumerazione.Text) & "' and year(TabellaDocumenti.datadocumento) = " & Year(DateValue(DataDocumento.Text)) + 1 & " order by TabellaDocumenti.numerodocumento "
                End If
                Lettore.Close()
                CDCommand.CommandText = g_Comando
                CDCommand.Connection = ConnessioneDB
                Lettore = CDCommand.ExecuteReader
                If Lettore.HasRows = True Then
                    Lettore.Read()
                    PulisciCampi()
                    Indice.Text = Lettore("IndiceTMP")
                    Lettore.Close()
                    CaricaDocumento()
                Else
                    Lettore.Close()
                End If
            Else
                Lettore.Close()        'Non ci sono documenti per l'anno successivo non faccio nulla.
            End If
        End If

        ' The cursor and buttons are restored on every path that reaches here. Modificato is reset
        ' even when nothing was loaded.
        Me.Cursor = Cursors.Default
        Avanti.Enabled = True
        Indietro.Enabled = True
        Modificato = False
    End Sub
End Class
