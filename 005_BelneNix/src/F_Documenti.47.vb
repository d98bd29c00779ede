' Supports the document-editing form: keeping the row numbers in GrigliaAltriDati aligned with row
' inserts and deletes, and marking the form as modified when the reference fields change. It also
' copies the priced rows into F_Banco, adds a discount-total note row, loads reference data from
' the customer's latest document, and opens the list editors and search dialogs. The Modificato
' flag is shared state: actions that work on the saved document first pass through
' VerificaModificato. Dialogs receive and return values through globals such as g_DataSelezionata,
' g_RiferimentoCombo and g_IndiceRicercato, which are set before ShowDialog and read or reset
' after it.
Imports MySql.Data.MySqlClient

Partial Public Class F_Documenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shifts the number in column 6 of every GrigliaAltriDati row at or above NumeroRiga: up by
    ''' one for "Inserimento", down by one for "Cancellazione". For example, inserting at 3 turns 3
    ''' and 5 into 4 and 6 and leaves 2 as it is. Any other Azione changes nothing. Val reads an
    ''' empty cell as 0, so such a cell moves only when NumeroRiga is 0 or less.
    ''' </summary>
    Public Sub RiallineaNumeriRiga(ByVal Azione As String, ByVal NumeroRiga As Integer)
        Select Case Azione
            Case "Inserimento"
                For Indice As Integer = 0 To GrigliaAltriDati.RowCount - 1
                    If Val(GrigliaAltriDati.Rows(Indice).Cells(6).FormattedValue) >= NumeroRiga Then
                        GrigliaAltriDati.Rows(Indice).Cells(6).Value = Val(GrigliaAltriDati.Rows(Indice).Cells(6).FormattedValue) + 1
                    End If
                Next
            Case "Cancellazione"
                For Indice As Integer = 0 To GrigliaAltriDati.RowCount - 1
                    If Val(GrigliaAltriDati.Rows(Indice).Cells(6).FormattedValue) >= NumeroRiga Then
                        GrigliaAltriDati.Rows(Indice).Cells(6).Value = Val(GrigliaAltriDati.Rows(Indice).Cells(6).FormattedValue) - 1
                    End If
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Each text change sets Modificato, so later actions such as the export or the discount note
    ''' first pass through VerificaModificato.
    ''' </summary>
    Private Sub CausaleFE_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CausaleFE.TextChanged
        Modificato = True
    End Sub
    Private Sub TipoDato_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TipoDato.TextChanged
        Modificato = True
    End Sub
    Private Sub RiferimentoTesto_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RiferimentoTesto.TextChanged
        Modificato = True
    End Sub
    Private Sub RiferimentoNumero_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles RiferimentoNumero.LostFocus
        ' Rewrites the text in the normalized numeric form, and a zero value is shown as an empty
        ' field instead of 0.
        RiferimentoNumero.Text = ConvertiInNumero(RiferimentoNumero.Text)
        If ConvertiInNumero(RiferimentoNumero.Text) = 0 Then RiferimentoNumero.Text = ""
    End Sub
    Private Sub RiferimentoNumero_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RiferimentoNumero.TextChanged
        Modificato = True
    End Sub
    Private Sub RiferimentoData_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles RiferimentoData.DoubleClick
        ' Errors from the calendar dialog are ignored, so a failure leaves the field as it was.
        On Error Resume Next
        ' The current text is handed to F_Calendario through the global, and an empty value on
        ' return means nothing was chosen.
        g_DataSelezionata = RiferimentoData.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then RiferimentoData.Text = g_DataSelezionata
        On Error GoTo 0
    End Sub
    Private Sub RiferimentoData_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles RiferimentoData.LostFocus
        RiferimentoData.Text = ConvertiInData(RiferimentoData.Text)
        ' Text that is still not a valid date after conversion is cleared, so the field holds
        ' either a date or nothing.
        If Not IsDateCris(RiferimentoData.Text) Then RiferimentoData.Text = ""
    End Sub
    Private Sub RiferimentoData_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RiferimentoData.TextChanged
        Modificato = True
    End Sub

    Private Sub EsportaArticoliInVenditaAlBancoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EsportaArticoliInVenditaAlBancoToolStripMenuItem.Click
        If Modificato Then
            ' Unsaved changes must be resolved first, and a False result from VerificaModificato
            ' stops the export.
            If Not VerificaModificato() Then Exit Sub
        End If

        ' A RowCount of 1 or less means the grid holds only its final row, which is never read
        ' because the loops stop at RowCount - 2. A zero document total also aborts.
        If Righe.RowCount <= 1 Or ConvertiInNumero(TotaleDocumento.Text) = 0 Then Exit Sub

        NonSalvareDimensioniFormInChiusura = True

        Dim ScontoImporto As Double = 0
        Dim TotaleRiga As Double = 0
        ' F_Banco is shown before its fields are filled, and this form is minimized so the counter
        ' form is in front.
        F_Banco.Show()

        Me.WindowState = FormWindowState.Minimized

        F_Banco.IndiceCliente.Text = IndiceAnagrafica.Text
        F_Banco.CodiceCliente.Text = CodiceAnagrafica.Text
        F_Banco.Cliente.Text = RagioneSociale.Text

        F_Banco.Sconto1Anagrafica.Text = Sconto1Anagrafica
        F_Banco.Sconto2Anagrafica.Text = Sconto2Anagrafica
        F_Banco.ListinoAnagrafica.Text = ListinoAnagrafica

        ' The button grids of F_Banco are loaded before any receipt rows are added.
        F_Banco.CaricaPulsantiInGriglia()
        F_Banco.CaricaPulsanti()

        For Riga As Integer = 0 To Righe.RowCount - 2

            ' Only rows with a positive total are copied, so rows with a zero or empty total are
            ' skipped.
            If ConvertiInNumero(Righe.Rows(Riga).Cells(NumColPrezzoTotale).FormattedValue) > 0 Then
                ' When prices already include VAT the discount and total are taken as they are;
                ' otherwise both get VAT added using the rate found for the code in column 9.
                If IvaInclusa.Checked Then
                    ScontoImporto = CalcolaSconto(Righe.Rows(Riga).Cells(4).FormattedValue, ConvertiInNumero(Righe.Rows(Riga).Cells(7).FormattedValue), 0)
                    TotaleRiga = ConvertiInNumero(Righe.Rows(Riga).Cells(NumColPrezzoTotale).FormattedValue)
                Else
                    ScontoImporto = AggiungiIva(CalcolaSconto(Righe.Rows(Riga).Cells(4).FormattedValue, ConvertiInNumero(Righe.Rows(Riga).Cells(7).FormattedValue), 0), TrovaValoreCodiceIva(Righe.Rows(Riga).Cells(9).FormattedValue))
                    TotaleRiga = AggiungiIva(ConvertiInNumero(Righe.Rows(Riga).Cells(NumColPrezzoTotale).FormattedValue), TrovaValoreCodiceIva(Righe.Rows(Riga).Cells(9).FormattedValue))
                End If

                ' One row is appended, and every following assignment targets that last row,
                ' RowCount - 1.
                F_Banco.RigheScontrino.Rows.Add(1)

                F_Banco.RigheScontrino.Rows(F_Banco.RigheScontrino.RowCount - 1).Cells(0).Value = Righe.Rows(Riga).Cells(0).FormattedValue
                F_Banco.RigheScontrino.Rows(F_Banco.RigheScontrino.RowCount - 1).Cells(1).Value = Righe.Rows(Riga).Cells(1).FormattedValue
                ' Receipt columns are filled from the document row: the quantity from source
                ' column 3, the discount and total computed above, the VAT code and its rate,
                ' source column 2, and the fixed tag "Articolo" in column 9.
                F_Banco.RigheScontrino.Rows(F_Banco.RigheScontrino.RowCount - 1).Cells(2).Value = ConvertiInNumero(Righe.Rows(Riga).Cells(3).FormattedValue)
                F_Banco.RigheScontrino.Rows(F_Banco.RigheScontrino.RowCount - 1).Cells(3).Value = ScontoImporto
                F_Banco.RigheScontrino.Rows(F_Banco.RigheScontrino.RowCount - 1).Cells(4).Value = TotaleRiga
                F_Banco.RigheScontrino.Rows(F_Banco.RigheScontrino.RowCount - 1).Cells(6).Value = Righe.Rows(Riga).Cells(9).FormattedValue
                F_Banco.RigheScontrino.Rows(F_Banco.RigheScontrino.RowCount - 1).Cells(7).Value = Righe.Rows(Riga).Cells(2).FormattedValue
                F_Banco.RigheScontrino.Rows(F_Banco.RigheScontrino.RowCount - 1).Cells(8).Value = TrovaValoreCodiceIva(Righe.Rows(Riga).Cells(9).FormattedValue)
                F_Banco.RigheScontrino.Rows(F_Banco.RigheScontrino.RowCount - 1).Cells(9).Value = "Articolo"
            End If
        Next

        ' Resets the quantity and command state of F_Banco so it starts ready for input, then
        ' recalculates the total from the copied rows.
        F_Banco.QuantitaDaInserire.Text = ""
        F_Banco.CalcolaTotaleScontrino()

        F_Banco.Comando.Text = ""
        F_Banco.GroupBoxComando.Visible = False

        F_Banco.RigheScontrino.ClearSelection()
        F_Banco.RigaSelezionata.Text = ""
        F_Banco.Codice.Focus()

        F_Banco.CalcolaTotaleScontrino()

        F_Banco.RigheScontrino.ClearSelection()
        F_Banco.Codice.Focus()
    End Sub
    Private Sub InserisciTotaleScontoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles InserisciTotaleScontoToolStripMenuItem.Click
        If Modificato Then
            If Not VerificaModificato() Then Exit Sub
        End If
        Dim ImportoTotale As Double
        ImportoTotale = 0
        For Riga As Integer = 0 To Righe.RowCount - 2
            ' Adds each row's list amount (column 3 times column 4) minus its discounted total.
            ' For example, 2 × 10.00 with a total of 18.00 adds 2.00.
            ImportoTotale = ImportoTotale + (ConvertiInNumero(Righe.Rows(Riga).Cells(3).FormattedValue) * ConvertiInNumero(Righe.Rows(Riga).Cells(4).FormattedValue)) - ConvertiInNumero(Righe.Rows(Riga).Cells(NumColPrezzoTotale).FormattedValue) '(PREZZO * QUANTITA) - IMPORTO SCONTATO
        Next
        ' A note is added only when the sum is positive, so documents without discounts are left
        ' unchanged.
        If ImportoTotale > 0 Then
            CalcolaTotali()
            Me.Cursor = Cursors.WaitCursor
            ' Adds two rows and writes the note into the second-to-last one, then moves the
            ' current cell to the last row and scrolls so the note stays in view.
            Righe.Rows.Add(2)
            Righe.ClearSelection()
            Righe.Rows(Righe.RowCount - 2).Cells(1).Value = "Importo sconto: " & FormatNumber(ImportoTotale, g_DecimaliValuta) & " €"
            Righe.CurrentCell = Righe(0, Righe.RowCount - 1)
            Righe.Focus()
            If Righe.RowCount > 2 Then Righe.FirstDisplayedScrollingRowIndex = Righe.RowCount - 2
            Me.Cursor = Cursors.Default
            Modificato = True
        End If
    End Sub

    Private Sub CaricaDatiFEUltimoDocumento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CaricaDatiFEUltimoDocumento.Click
        Dim Comando As New MySqlCommand
        Dim RsLetturaDati As MySqlDataReader
        ' Nothing happens without a selected customer. Otherwise the four reference fields are
        ' cleared first, so they stay empty when no earlier document matches.
        If IndiceAnagrafica.Text = "" Then Exit Sub
        TipoDato.Text = ""
        RiferimentoTesto.Text = ""
        RiferimentoNumero.Text = ""
        RiferimentoData.Text = ""
        ' Documents of the same customer with a non-empty TipoDato, newest date first and then
        ' highest Indice, so the first row read is the most recent one.
        g_Comando = " select * from TabellaDocumenti " & _
                    "where IndiceAnagrafica = " & Val(IndiceAnagrafica.Text) & " and TipoDato <> '' " & _
                    "ORDER BY DataDocumento DESC, Indice DESC "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        RsLetturaDati = Comando.ExecuteReader
        If RsLetturaDati.HasRows Then
            RsLetturaDati.Read()
            If Not IsDBNull(RsLetturaDati("TipoDato")) Then TipoDato.Text = RsLetturaDati("TipoDato") Else TipoDato.Text = ""
            If Not IsDBNull(RsLetturaDati("RiferimentoTesto")) Then RiferimentoTesto.Text = RsLetturaDati("RiferimentoTesto") Else RiferimentoTesto.Text = ""
            If Not IsDBNull(RsLetturaDati("RiferimentoNumero")) Then
                ' The number is formatted with the currency decimals, and a value that converts to
                ' zero is shown as blank.
                RiferimentoNumero.Text = FormatNumber(RsLetturaDati("RiferimentoNumero"), g_DecimaliValuta)
                If ConvertiInNumeroPerDB(RiferimentoNumero.Text) = 0 Then RiferimentoNumero.Text = ""
            Else : RiferimentoNumero.Text = ""
            End If
            If Not IsDBNull(RsLetturaDati("RiferimentoData")) Then RiferimentoData.Text = RsLetturaDati("RiferimentoData") Else RiferimentoData.Text = ""
        End If
        ' The reader is closed because the command runs on the shared ConnessioneDB, and a MySQL
        ' connection allows only one open reader at a time.
        RsLetturaDati.Close()
    End Sub
    Private Sub LucidatriceLPL80108ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LucidatriceLPL80108ToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        F_LorvoTiaLPL80107.Show()
        F_LorvoTiaLPL80107.WindowState = FormWindowState.Normal
        ' Customer data is copied into the opened form only when a customer index is set;
        ' otherwise the form opens empty.
        If Val(IndiceAnagrafica.Text) > 0 Then
            F_LorvoTiaLPL80107.IndiceAnagrafica.Text = IndiceAnagrafica.Text
            F_LorvoTiaLPL80107.CodiceAnagrafica.Text = CodiceAnagrafica.Text
            F_LorvoTiaLPL80107.RagioneSociale.Text = RagioneSociale.Text
            F_LorvoTiaLPL80107.MQTotali.Focus()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ConfiguraAspettoBeni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfiguraAspettoBeni.Click
        ' Disposing the earlier instance, ignoring any error, makes the default-instance reference
        ' create a fresh F_DatiCombo. g_RiferimentoCombo selects which list it edits, and
        ' AggiornaComboAccompagnatori is set before the dialog opens. The key is cleared
        ' afterwards so later openings do not inherit it. The three handlers below follow the same
        ' steps with their own title and key.
        On Error Resume Next
        F_DatiCombo.Dispose()
        On Error GoTo 0
        F_DatiCombo.LabelTitolo.Text = "Aspetto Beni"
        g_RiferimentoCombo = "AspettoBeni_DatiAccompagnatoriDocumenti"
        AggiornaComboAccompagnatori = True
        F_DatiCombo.ShowDialog()
        ActivatedDopoShowDialog(Me)
        g_RiferimentoCombo = ""
    End Sub
    Private Sub ConfiguraCausale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfiguraCausale.Click
        On Error Resume Next
        F_DatiCombo.Dispose()
        On Error GoTo 0
        F_DatiCombo.LabelTitolo.Text = "Causale"
        g_RiferimentoCombo = "Causale_DatiAccompagnatoriDocumenti"
        AggiornaComboAccompagnatori = True
        F_DatiCombo.ShowDialog()
        ActivatedDopoShowDialog(Me)
        g_RiferimentoCombo = ""
    End Sub
    Private Sub ConfiguraPorto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfiguraPorto.Click
        On Error Resume Next
        F_DatiCombo.Dispose()
        On Error GoTo 0
        F_DatiCombo.LabelTitolo.Text = "Porto"
        g_RiferimentoCombo = "Porto_DatiAccompagnatoriDocumenti"
        AggiornaComboAccompagnatori = True
        F_DatiCombo.ShowDialog()
        ActivatedDopoShowDialog(Me)
        g_RiferimentoCombo = ""
    End Sub
    Private Sub ConfiguraTrasportoAMezzoDi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfiguraTrasportoAMezzoDi.Click
        On Error Resume Next
        F_DatiCombo.Dispose()
        On Error GoTo 0
        F_DatiCombo.LabelTitolo.Text = "Trasporto a mezzo di ..."
        g_RiferimentoCombo = "TrasportoAMezzoDi_DatiAccompagnatoriDocumenti"
        AggiornaComboAccompagnatori = True
        F_DatiCombo.ShowDialog()
        ActivatedDopoShowDialog(Me)
        g_RiferimentoCombo = ""
    End Sub

    ''' <summary>
    ''' Rebuilds the four combo lists with a single query. The typed text of each combo is saved
    ''' first and restored at the end, because clearing the items could otherwise drop it.
    ''' </summary>
    Public Sub CaricaComboAccompagnatori()
        Dim RsComboAccompagnatori As MySqlDataReader
        Dim ComboAccompagnatori As New MySqlCommand
        Dim Appoggio1 As String
        Dim Appoggio2 As String
        Dim Appoggio3 As String
        Dim Appoggio4 As String
        Appoggio1 = Aspetto.Text
        Aspetto.Items.Clear()
        Appoggio2 = Causale.Text
        Causale.Items.Clear()
        Appoggio3 = Porto.Text
        Porto.Items.Clear()
        Appoggio4 = TrasportoAMezzoDi.Text
        TrasportoAMezzoDi.Items.Clear()
        ' A blank first entry in each list lets the user choose no value.
        Aspetto.Items.Add("")
        Causale.Items.Add("")
        Porto.Items.Add("")
        TrasportoAMezzoDi.Items.Add("")
        ' The rows come back grouped by RiferimentoCombo and ordered by NumeroRiga, so each list
        ' keeps the order it was stored in.
        g_Comando = "Select * From TabellaDatiCombo Where " & _
                    "RiferimentoCombo = 'AspettoBeni_DatiAccompagnatoriDocumenti' or " & _
                    "RiferimentoCombo = 'Causale_DatiAccompagnatoriDocumenti' or " & _
                    "RiferimentoCombo = 'Porto_DatiAccompagnatoriDocumenti' or " & _
                    "RiferimentoCombo = 'TrasportoAMezzoDi_DatiAccompagnatoriDocumenti' " & _
                    "ORDER BY RiferimentoCombo, NumeroRiga"
        ComboAccompagnatori.CommandText = g_Comando
        ComboAccompagnatori.Connection = ConnessioneDB
        RsComboAccompagnatori = ComboAccompagnatori.ExecuteReader
        If RsComboAccompagnatori.HasRows Then
            While RsComboAccompagnatori.Read()
                ' Each row goes to the combo matching its key, and keys outside the four cases are
                ' ignored.
                Select Case RsComboAccompagnatori("RiferimentoCombo")
                    Case "AspettoBeni_DatiAccompagnatoriDocumenti" : Aspetto.Items.Add(RsComboAccompagnatori("Descrizione"))
                    Case "Causale_DatiAccompagnatoriDocumenti" : Causale.Items.Add(RsComboAccompagnatori("Descrizione"))
                    Case "Porto_DatiAccompagnatoriDocumenti" : Porto.Items.Add(RsComboAccompagnatori("Descrizione"))
                    Case "TrasportoAMezzoDi_DatiAccompagnatoriDocumenti" : TrasportoAMezzoDi.Items.Add(RsComboAccompagnatori("Descrizione"))
                End Select
            End While
        End If
        RsComboAccompagnatori.Close()
        Aspetto.Text = Appoggio1
        Causale.Text = Appoggio2
        Porto.Text = Appoggio3
        TrasportoAMezzoDi.Text = Appoggio4
    End Sub
    Private Sub InfoAnagrafica_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles InfoAnagrafica.Click
    End Sub
    Private Sub LabelCodiceIvaAssociatoAnagrafica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCodiceIvaAssociatoAnagrafica.Click
    End Sub
    Private Sub CercaDestinazione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CercaDestinazione.Click
        ' The search globals are reset before F_CercaInGriglia is recreated and opened in
        ' "Destinazioni" mode, so a leftover index from an earlier search is not taken as a new
        ' selection.
        g_IndiceRicercato = 0
        g_Descrizione1Ricercata = ""
        g_Descrizione2Ricercata = ""
        g_Descrizione3Ricercata = ""
        g_Descrizione4Ricercata = ""
        F_CercaInGriglia.Dispose()
        g_CosaCercareInGriglia_FormCercaInGriglia = "Destinazioni"
        g_StringaDaCercareInGriglia_FormCercaInGriglia = ""
        F_CercaInGriglia.ShowDialog()
        g_StringaDaCercareInGriglia_FormCercaInGriglia = ""
        ' A non-zero index means a destination was picked. All destination fields are cleared
        ' before the new index is set, so CaricaDatiDestinazione fills them without leaving values
        ' from the previous destination.
        If g_IndiceRicercato <> 0 Then
            IndiceDestinazione.Text = ""
            CodiceDestinazione.Text = ""
            RagioneSocialeDestinazione.Text = ""
            IndirizzoDestinazione.Text = ""
            CapDestinazione.Text = ""
            ComuneDestinazione.Text = ""
            ProvinciaDestinazione.Text = ""
            StatoDestinazione.Text = ""
            TelefonoDestinazione.Text = ""
            NoteDestinazione.Text = ""
            IndiceDestinazione.Text = g_IndiceRicercato
            CaricaDatiDestinazione()
        End If
    End Sub
    ''' <summary>
    ''' Runs on CheckedChanged, so the editor opens both when the box is checked and when it is
    ''' unchecked. It sets AggiornaDescrizioneSpese instead of the accompanying-data flag.
    ''' </summary>
    Private Sub ConfiguraDescrizioneSpeseDiTrasporto_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ConfiguraDescrizioneSpeseDiTrasporto.CheckedChanged
        On Error Resume Next
        F_DatiCombo.Dispose()
        On Error GoTo 0
        F_DatiCombo.LabelTitolo.Text = "Spese di Trasporto"
        g_RiferimentoCombo = "F_Documenti_DescrizioneSpeseDiTrasporto"
        AggiornaDescrizioneSpese = True
        F_DatiCombo.ShowDialog()
        ActivatedDopoShowDialog(Me)
        g_RiferimentoCombo = ""
    End Sub

End Class
