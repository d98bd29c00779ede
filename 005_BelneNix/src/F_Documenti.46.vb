' Computes the "net to pay" shown when the net-to-pay discount is enabled, keeps the discount
' controls in step, and manages the grid of extra data attached to document lines. The net is
' built from the line totals, shipping and collection costs, VAT summary, withholding, Enasarco,
' stamp duty, split payment and an add/subtract adjustment. The extra-data grid has its columns
' built by DimensionaGrigliaAltriDati and is filled by CaricaGrigliaAltriDati.
' SalvaGrigliaAltriDati writes it back by deleting and reinserting the rows. The rows' line
' numbers drive the bold styling of the Righe button cells. Every edit path sets the shared
' Modificato flag, which the label-print handlers check before saving.
Imports MySql.Data.MySqlClient

Partial Public Class F_Documenti
    Inherits Form

#Region "Sconto/Aumento e Netto da pagare"

    ''' <summary>
    ''' Any edit to the percentage marks the document as modified, so the save prompts in the
    ''' label-print handlers will fire.
    ''' </summary>
    Private Sub PercentualeScontoNettoDaPagare_TextChanged(sender As Object, e As EventArgs) Handles PercentualeScontoNettoDaPagare.TextChanged
        Modificato = True
    End Sub

    ''' <summary>
    ''' Handles only user clicks, after the check state has changed. It enables and focuses the
    ''' percentage, or clears and disables it. It then recalculates, so CalcolaTotali reads the
    ''' already-cleared percentage when the box is unticked.
    ''' </summary>
    Private Sub AbilitaScontoNettoDaPagare_MouseUp(sender As Object, e As MouseEventArgs) Handles AbilitaScontoNettoDaPagare.MouseUp

        If AbilitaScontoNettoDaPagare.Checked = True Then
            PercentualeScontoNettoDaPagare.Enabled = True
            PercentualeScontoNettoDaPagare.Focus()
        Else
            ' Focus moves back to the checkbox before the percentage box is emptied and disabled.
            AbilitaScontoNettoDaPagare.Focus()
            PercentualeScontoNettoDaPagare.Text = ""
            PercentualeScontoNettoDaPagare.Enabled = False
        End If

        CalcolaTotali()
        Modificato = True
    End Sub

    ''' <summary>
    ''' CheckedChanged also fires when Checked is set from code. It only keeps the percentage box's
    ''' Enabled state in step, and leaves the text, the totals and Modificato alone.
    ''' </summary>
    Private Sub AbilitaScontoNettoDaPagare_CheckedChanged(sender As Object, e As EventArgs) Handles AbilitaScontoNettoDaPagare.CheckedChanged
        If AbilitaScontoNettoDaPagare.Checked = True Then
            PercentualeScontoNettoDaPagare.Enabled = True
        Else
            PercentualeScontoNettoDaPagare.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Accumulates Prezzo, which is the line totals plus the qualifying costs. It also accumulates
    ''' the withholding amount (LabelBaseDiScontoSuNettoDaPagare), the Enasarco amount
    ''' (TotaleImongibileIvaDaTerzi) and reverse-charge VAT (TotaleImponibileIva). It then derives
    ''' the net as Prezzo + VAT + stamp − withholding − Enasarco − reverse-charge VAT, and writes it
    ''' to LabelNettoDaPagare.
    ''' </summary>
    Public Sub ValorizzaLabelBaseDiScontoNettoDaPagare()
        Dim DaTerzi As Boolean = Me.DaTerzi.Checked

        Dim Ritenuta As Double = ConvertiInNumero(Me.PercentualeRitenuta.Text)
        Dim RitenutaCalcolo As Double = ConvertiInNumero(Me.PercentualeCalcoloRitenuta.Text)
        Dim Enasarco As Double = ConvertiInNumero(Me.PercentualeEnasarco.Text)
        Dim EnasarcoCalcolo As Double = ConvertiInNumero(Me.PercentualeCalcoloEnasarco.Text)
        Dim Bollo As Double = ConvertiInNumero(Me.ImportoBollo.Text)
        Dim SottraiAggiungi As Double = ConvertiInNumero(Me.ImportoSottraiAggiungi.Text)

        Dim Imponibile As Double = 0
        Dim ImponibileVoceTabella As Double = 0
        Dim ImponibileInteroDocumentoDaTerzi As Double = 0
        Dim LabelBaseDiScontoSuNettoDaPagare As Double = 0

        ' The label keeps this zero value whenever AbilitaScontoNettoDaPagare is unchecked,
        ' because the label is written only at the end of the method, under that flag.
        LabelNettoDaPagare.Text = "0,00 €"

        Dim Prezzo As Double = 0
        Dim Iva As String
        Dim Imposta As Double = 0

        Dim TotaleNelDocumentoIva As Double = 0
        Dim TotaleImongibileIvaDaTerzi As Double = 0

        For I As Integer = 0 To Me.Righe.RowCount - 1

            ' An empty formatted total counts as zero, so blank rows add nothing and are never
            ' passed to CType.
            If Me.Righe.Rows(I).Cells(NumColPrezzoTotale).FormattedValue = "" Then
                ImponibileVoceTabella = 0
            Else
                ImponibileVoceTabella = CType(Me.Righe.Rows(I).Cells(NumColPrezzoTotale).Value, Double)
            End If

            Prezzo += ImponibileVoceTabella

            ' Withholding on a flagged line: with a total of 1000, RitenutaCalcolo 100 and
            ' Ritenuta 20, the amount is 1000/100*20 = 200. With RitenutaCalcolo 50 it is
            ' 1000/100*50/100*20 = 100, because only that share of the line is taxed.
            If Me.Righe.Rows(I).Cells(NumColRitenuta).Value = True Then
                If Me.Righe.Rows(I).Cells(NumColPrezzoTotale).FormattedValue <> "" Then
                    If RitenutaCalcolo = 100 Then
                        LabelBaseDiScontoSuNettoDaPagare += ImponibileVoceTabella / 100 * Ritenuta
                        Imponibile += ImponibileVoceTabella
                    Else
                        LabelBaseDiScontoSuNettoDaPagare += ImponibileVoceTabella / 100 * RitenutaCalcolo / 100 * Ritenuta
                        Imponibile += ImponibileVoceTabella
                    End If
                End If
            End If
            ' Enasarco uses the same two-step formula. A 1000 line with EnasarcoCalcolo 50 and
            ' Enasarco 10 gives 1000/100*50/100*10 = 50.
            If Me.Righe.Rows(I).Cells(NumColEnasarco).Value = True Then
                If Me.Righe.Rows(I).Cells(NumColPrezzoTotale).FormattedValue <> "" Then
                    If EnasarcoCalcolo = 100 Then
                        TotaleImongibileIvaDaTerzi += ImponibileVoceTabella / 100 * Enasarco
                        TotaleNelDocumentoIva += ImponibileVoceTabella
                    Else
                        TotaleImongibileIvaDaTerzi += ImponibileVoceTabella / 100 * EnasarcoCalcolo / 100 * Enasarco
                        TotaleNelDocumentoIva += ImponibileVoceTabella
                    End If
                End If
            End If

        Next

        'Aggiunto per gestire il totale del netto con le spese di trasporto) 08/04/2024....
        If (ConvertiInNumero(Me.ImportoSpese.Text) <> 0 And Me.IvaSpese.Text <> "") Then

            ' Imposta here holds the shipping amount, not a tax. The variable is reused for the
            ' collection costs below. Shipping counts only when both an amount and a VAT code are
            ' present; otherwise Imposta is 0 and nothing is added to Prezzo.
            Imposta = ConvertiInNumero(Me.ImportoSpese.Text)

            ' Withholding on shipping follows the RitenutaSuSpese box. Enasarco on shipping
            ' instead needs AbilitaEnasarco and a VAT code whose rate is above zero.
            If Me.RitenutaSuSpese.Checked = True Then
                If RitenutaCalcolo = 100 Then '*** per le ritenute si preferisce non scollarsi dagli altri programmi.... ****
                    LabelBaseDiScontoSuNettoDaPagare += Imposta / 100 * Ritenuta
                    Imponibile += Imposta
                Else
                    LabelBaseDiScontoSuNettoDaPagare += Imposta / 100 * RitenutaCalcolo / 100 * Ritenuta
                    Imponibile += Imposta
                End If
            End If

            If AbilitaEnasarco.Checked = True And TrovaValoreCodiceIva(Me.IvaSpese.Text) > 0 Then
                If EnasarcoCalcolo = 100 Then
                    TotaleImongibileIvaDaTerzi += Imposta / 100 * Enasarco
                    TotaleNelDocumentoIva += Imposta
                Else
                    TotaleImongibileIvaDaTerzi += Imposta / 100 * EnasarcoCalcolo / 100 * Enasarco
                    TotaleNelDocumentoIva += Imposta
                End If
            End If

        Else
            Imposta = 0
        End If
        'Fine rev....

        Prezzo += Imposta

        ' Collection costs follow the same pattern as shipping. Here withholding is governed by
        ' the document-wide AbilitaRitenuta box rather than a dedicated one.
        If (ConvertiInNumero(Me.ImportoSpeseIncasso.Text) <> 0 And Me.CodiceIvaSpeseIncasso.Text <> "") Then
            Imposta = ConvertiInNumero(Me.ImportoSpeseIncasso.Text)

            If AbilitaRitenuta.Checked = True Then
                If RitenutaCalcolo = 100 Then '*** per le ritenute si preferisce non scollarsi dagli altri programmi.... ****
                    LabelBaseDiScontoSuNettoDaPagare += Imposta / 100 * Ritenuta
                    Imponibile += Imposta
                Else
                    LabelBaseDiScontoSuNettoDaPagare += Imposta / 100 * RitenutaCalcolo / 100 * Ritenuta
                    Imponibile += Imposta
                End If
            End If

            If AbilitaEnasarco.Checked = True And TrovaValoreCodiceIva(CodiceIvaSpeseIncasso.Text) > 0 Then
                If EnasarcoCalcolo = 100 Then
                    TotaleImongibileIvaDaTerzi += Imposta / 100 * Enasarco
                    TotaleNelDocumentoIva += Imposta
                Else
                    TotaleImongibileIvaDaTerzi += Imposta / 100 * EnasarcoCalcolo / 100 * Enasarco
                    TotaleNelDocumentoIva += Imposta
                End If
            End If

        Else
            Imposta = 0
        End If

        Prezzo += Imposta

        Dim TotaleImponibileIva As Double = 0
        Dim TotaleImposteIva As Double = 0
        Dim Ivazione As Double = 0

        ' In the VAT summary grid, column 3 is the tax amount and column 0 the VAT code. Every
        ' row's tax goes into TotaleImposteIva. For third-party documents, the tax of codes
        ' classed "Acq. intra-UE" or "N6 - Acq. rev. charge" is also collected into
        ' TotaleImponibileIva. That amount is subtracted later, so for those codes the VAT cancels
        ' out of the net.
        For I As Integer = 0 To Me.GrigliaIvaDocumento.RowCount - 1
            Ivazione = CType(Me.GrigliaIvaDocumento.Rows(I).Cells(3).Value, Double)

            TotaleImposteIva += Ivazione

            If DaTerzi = True Then

                Iva = TrovaClasseCodiceIva(Me.GrigliaIvaDocumento.Rows(I).Cells(0).FormattedValue)

                If Iva = "Acq. intra-UE" Or Iva = "N6 - Acq. rev. charge" Then
                    TotaleImponibileIva += Ivazione
                End If

            End If

        Next

        ' The net is computed only when there is a deduction, a stamp or split payment. Otherwise
        ' it stays 0 and the fallbacks further down apply. Example: Prezzo 1000, VAT 220, stamp 2
        ' and withholding 200 give 1000+220+2−200 = 1022. With split payment the VAT is left out,
        ' giving 802.
        If LabelBaseDiScontoSuNettoDaPagare <> 0 Or TotaleImongibileIvaDaTerzi <> 0 Or TotaleImponibileIva <> 0 Or Bollo <> 0 Or Me.SplitPayment.Checked = True Then

            If Me.SplitPayment.Checked = True Then

                ImponibileInteroDocumentoDaTerzi = Prezzo + Bollo - LabelBaseDiScontoSuNettoDaPagare - TotaleImongibileIvaDaTerzi - TotaleImponibileIva
            Else
                ImponibileInteroDocumentoDaTerzi = Prezzo + TotaleImposteIva + Bollo - LabelBaseDiScontoSuNettoDaPagare - TotaleImongibileIvaDaTerzi - TotaleImponibileIva

            End If

        End If

        ' With XML export ticked, a non-zero stamp is taken back out, so the 1022 above becomes
        ' 1020.
        If Bollo <> 0 And EsportazioneXML.Checked = True Then
            'Gestione per la fattura pa che non richiede bollo... allora scorporo il bollo dal totale da pagare.
            ImponibileInteroDocumentoDaTerzi = ImponibileInteroDocumentoDaTerzi - Bollo
        End If

        ' The adjustment applies only when a type is chosen and the amount is non-zero. "+" adds
        ' and any other type subtracts. If no net was computed, it starts from TotaleDocumento
        ' instead: for example 1220 with "-" and 20 gives 1200.
        If Me.TipoSottraiAggiungi.Text <> "" Then

            If SottraiAggiungi <> 0 Then

                If ImponibileInteroDocumentoDaTerzi <> 0 Then
                    If Me.TipoSottraiAggiungi.Text = "+" Then
                        ImponibileInteroDocumentoDaTerzi = ConvertiInNumero(ImponibileInteroDocumentoDaTerzi) + SottraiAggiungi
                    Else
                        ImponibileInteroDocumentoDaTerzi = ConvertiInNumero(ImponibileInteroDocumentoDaTerzi) - SottraiAggiungi
                    End If
                Else

                    If Me.TipoSottraiAggiungi.Text = "+" Then
                        ImponibileInteroDocumentoDaTerzi = ConvertiInNumero(Me.TotaleDocumento.Text) + SottraiAggiungi
                    Else
                        ImponibileInteroDocumentoDaTerzi = ConvertiInNumero(Me.TotaleDocumento.Text) - SottraiAggiungi
                    End If

                End If

            End If

        End If

        ' A non-zero net is shown as is. Otherwise private users, or customers with an empty
        ' partita IVA, see TotaleDocumento, and everyone else sees TotaleImponibile. All three are
        ' formatted to g_DecimaliValuta decimals.
        If Me.AbilitaScontoNettoDaPagare.Checked = True Then
            If ImponibileInteroDocumentoDaTerzi <> 0 Then
                LabelNettoDaPagare.Text = FormatNumber(ImponibileInteroDocumentoDaTerzi, g_DecimaliValuta) & " €"

                '22/08/2022 - Gestione corretta per documenti privati.... [al condominio (codice fiscale)]
            ElseIf Me.UtentePrivato.Checked = True Or Me.PartitaIva.Text = "" Then
                LabelNettoDaPagare.Text = FormatNumber(ConvertiInNumero(Me.TotaleDocumento.Text), g_DecimaliValuta) & " €"
            Else
                LabelNettoDaPagare.Text = FormatNumber(ConvertiInNumero(Me.TotaleImponibile.Text), g_DecimaliValuta) & " €"
            End If
        End If

    End Sub

    ''' <summary>
    ''' Information dialog only; it changes no state. Each vbLf &amp; vbCr pair forms one line break
    ''' in the message.
    ''' </summary>
    Private Sub InformazioniScontoNettoDaPagare_Click(sender As Object, e As EventArgs) Handles InformazioniScontoNettoDaPagare.Click
        MsgBox("Questa sezione è dedicata allo sconto sul netto da pagare, da utilizzare ad es. in caso di cessione del credito." & vbLf & vbCr &
               "Nel caso in cui venga utilizzata questa procedura, dev'esser inserito il riferimento normativo nella causale del documento o nella sezione ""Altri dati gestionali""." & vbLf & vbCr & vbLf & vbCr &
               "Esempio dicitura: ""Sconto praticato in base all’121 del D.L. 19/05/2020, n°34""" & vbLf & vbCr & vbLf & vbCr &
               "------------------------------------" & vbLf & vbCr &
               "Tipo calcolo: " & vbLf & vbCr & vbLf & vbCr &
               "- Su imponibile" & vbLf & vbCr &
               "-- vs. Aziende" & vbLf & vbCr & vbLf & vbCr &
               "- Sul totale documento" & vbLf & vbCr &
               "-- vs. Persone fisiche (""Utente privato"")" & vbLf & vbCr &
               "-- vs. Condomini (valorizzando solo il CF del cliente)",
               MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Shown while the Enasarco management is off (AbilitaEnasarco disabled).
    ''' </summary>
    Private Sub InfoEnasarco_Click(sender As Object, e As EventArgs) Handles InfoEnasarco.Click
        ' Information message only; nothing on the form is changed.
        MsgBox("La gestione dell'Enasarco non è abilitata." & vbLf & vbCr &
               "Per abilitarla: Opzioni » Configurazioni » Documenti » ""Abilita gestione Enasarco"", dove impostare per ogni anno l'aliquota, la percentuale dell'imponibile su cui calcolarla e il massimale.",
               MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' If the document has unsaved changes, the user must confirm. Cancel aborts the print. OK
    ''' saves with NoMSGConfermaOperazione raised around the call, so the save runs without its own
    ''' confirmation message, and the flag is lowered again afterwards.
    ''' </summary>
    Private Sub StampaEtichettaIntestatario_Click(sender As Object, e As EventArgs) Handles StampaEtichettaIntestatario.Click

        If Modificato = True Then
            If MsgBox("Attenzione, il documento è stato modificato, salvarlo prima di stampare!", vbCritical + vbQuestion + vbOKCancel) = vbCancel Then
                Exit Sub
            Else
                NoMSGConfermaOperazione = True
                ' The save handler is called directly, with placeholder sender and event
                ' arguments.
                SalvaDocumento_Click("", AcceptButton)
                NoMSGConfermaOperazione = False
            End If
        End If

        ' The global g_ChiChiamaStampaEtichetteNEW tells the label form what to print. Disposing
        ' the default instance first makes ShowDialog open a freshly created form that reads this
        ' value.
        g_ChiChiamaStampaEtichetteNEW = "Documento_StampaIntestatario"
        F_StampaEtichetteNEW.Dispose()
        F_StampaEtichetteNEW.ShowDialog()

    End Sub

    ''' <summary>
    ''' Same save-then-print sequence as the holder label; only the caller key differs.
    ''' </summary>
    Private Sub StampaEtichettaDestinazione_Click(sender As Object, e As EventArgs) Handles StampaEtichettaDestinazione.Click

        If Modificato = True Then
            If MsgBox("Attenzione, il documento è stato modificato, salvarlo prima di stampare!", vbCritical + vbQuestion + vbOKCancel) = vbCancel Then
                Exit Sub
            Else
                NoMSGConfermaOperazione = True
                SalvaDocumento_Click("", AcceptButton)
                NoMSGConfermaOperazione = False
            End If
        End If

        g_ChiChiamaStampaEtichetteNEW = "Documento_StampaDestinazione"
        F_StampaEtichetteNEW.Dispose()
        F_StampaEtichetteNEW.ShowDialog()

    End Sub

    ''' <summary>
    ''' Same save-then-print sequence; the caller key selects printing of the document lines.
    ''' </summary>
    Private Sub StampaEtichettaRigheDocumento_Click(sender As Object, e As EventArgs) Handles StampaEtichettaRigheDocumento.Click

        If Modificato = True Then
            If MsgBox("Attenzione, il documento è stato modificato, salvarlo prima di stampare!", vbCritical + vbQuestion + vbOKCancel) = vbCancel Then
                Exit Sub
            Else
                NoMSGConfermaOperazione = True
                SalvaDocumento_Click("", AcceptButton)
                NoMSGConfermaOperazione = False
            End If
        End If

        g_ChiChiamaStampaEtichetteNEW = "Documento_StampaRigheDocumento"
        F_StampaEtichetteNEW.Dispose()
        F_StampaEtichetteNEW.ShowDialog()

    End Sub

#End Region
#Region "Metodi e procedure"

    ''' <summary>
    ''' Rebuilds the unbound grid with twelve text columns. Their positions are the indices that
    ''' CaricaGrigliaAltriDati, SalvaGrigliaAltriDati and ColoraPulsanteAltriDati read: 6 is the
    ''' line number, 7 the ordering, 8 the data type and 9 the text reference. The last two columns
    ''' go in at NumColPrezzoTotale and NumColRitenuta, the same indices the load and save code use
    ''' for the numeric and date references.
    ''' </summary>
    Public Sub DimensionaGrigliaAltriDati()

        Me.GrigliaAltriDati.DataSource = Nothing
        ' Existing rows are cut down to one before the columns are dropped, which empties the grid
        ' entirely.
        Me.GrigliaAltriDati.RowCount = 1
        ' Under Mono removing columns below a current cell fails: the cell is released first.
        Me.GrigliaAltriDati.CurrentCell = Nothing
        Me.GrigliaAltriDati.ColumnCount = 0
        Me.GrigliaAltriDati.Refresh()

        '*** Impostazioni propietà griglia ***
        Me.GrigliaAltriDati.AutoGenerateColumns = False

        '*** Aggiunta Colonne ***
        Dim TestoIndice As New System.Windows.Forms.DataGridViewTextBoxColumn
        TestoIndice.HeaderText = "Indice"
        TestoIndice.Width = 100
        Dim TestoIndiceAssociatoDocumento As New System.Windows.Forms.DataGridViewTextBoxColumn
        TestoIndiceAssociatoDocumento.HeaderText = "Indice doc."
        TestoIndiceAssociatoDocumento.Width = 100
        Dim TestoCodiceDocumento As New System.Windows.Forms.DataGridViewTextBoxColumn
        TestoCodiceDocumento.HeaderText = "Codice doc."
        TestoCodiceDocumento.Width = 100
        Dim TestoNumeroDocumento As New System.Windows.Forms.DataGridViewTextBoxColumn
        TestoNumeroDocumento.HeaderText = "Numero doc."
        TestoNumeroDocumento.Width = 105
        Dim TestoSerieDocumento As New System.Windows.Forms.DataGridViewTextBoxColumn
        TestoSerieDocumento.HeaderText = "Serie doc."
        TestoSerieDocumento.Width = 100
        Dim TestoDataDocumento As New System.Windows.Forms.DataGridViewTextBoxColumn
        TestoDataDocumento.HeaderText = "Data doc."
        TestoDataDocumento.Width = 100

        Dim TestoNumeroRiga As New System.Windows.Forms.DataGridViewTextBoxColumn
        TestoNumeroRiga.HeaderText = "Numero riga"
        TestoNumeroRiga.Width = 100
        Dim TestoOrdinamento As New System.Windows.Forms.DataGridViewTextBoxColumn
        TestoOrdinamento.HeaderText = "Ordinamento"
        TestoOrdinamento.Width = 100
        Dim TestoTipoDato As New System.Windows.Forms.DataGridViewTextBoxColumn
        TestoTipoDato.HeaderText = "Tipo Dato"
        TestoTipoDato.Width = 100
        Dim TestoRiferimentoTesto As New System.Windows.Forms.DataGridViewTextBoxColumn
        TestoRiferimentoTesto.HeaderText = "Rif. Testo"
        TestoRiferimentoTesto.Width = 100

        Dim TestoRiferimentoNumero As New System.Windows.Forms.DataGridViewTextBoxColumn
        TestoRiferimentoNumero.HeaderText = "Rif. Numero"
        TestoRiferimentoNumero.Width = 100
        Dim TestoRiferimentoData As New System.Windows.Forms.DataGridViewTextBoxColumn
        TestoRiferimentoData.HeaderText = "Rif. Data"
        TestoRiferimentoData.Width = 100

        Me.GrigliaAltriDati.Columns.Insert(0, TestoIndice)
        Me.GrigliaAltriDati.Columns.Insert(1, TestoIndiceAssociatoDocumento)
        Me.GrigliaAltriDati.Columns.Insert(2, TestoCodiceDocumento)
        Me.GrigliaAltriDati.Columns.Insert(3, TestoNumeroDocumento)
        Me.GrigliaAltriDati.Columns.Insert(4, TestoSerieDocumento)
        Me.GrigliaAltriDati.Columns.Insert(5, TestoDataDocumento)
        Me.GrigliaAltriDati.Columns.Insert(6, TestoNumeroRiga)
        Me.GrigliaAltriDati.Columns.Insert(7, TestoOrdinamento)
        Me.GrigliaAltriDati.Columns.Insert(8, TestoTipoDato)
        Me.GrigliaAltriDati.Columns.Insert(9, TestoRiferimentoTesto)
        Me.GrigliaAltriDati.Columns.Insert(NumColPrezzoTotale, TestoRiferimentoNumero)
        Me.GrigliaAltriDati.Columns.Insert(NumColRitenuta, TestoRiferimentoData)
        ' No column can be sorted, so rows keep the NumeroRiga/Ordinamento order they were loaded
        ' in.
        For Riga As Integer = 0 To Me.GrigliaAltriDati.ColumnCount - 1
            Me.GrigliaAltriDati.Columns(Riga).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
    End Sub

    ''' <summary>
    ''' Rows.Add during CaricaGrigliaAltriDati also raises this event, so loading the grid sets
    ''' Modificato too.
    ''' </summary>
    Private Sub GrigliaAltriDati_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles GrigliaAltriDati.RowsAdded
        Modificato = True
    End Sub

    ''' <summary>
    ''' Fired once for each row that CancellaRigheCorrispondentiAltriDati removes.
    ''' </summary>
    Private Sub GrigliaAltriDati_RowsRemoved(sender As Object, e As DataGridViewRowsRemovedEventArgs) Handles GrigliaAltriDati.RowsRemoved
        Modificato = True
    End Sub

    ''' <summary>
    ''' Appends the stored extra data of the document whose key is in Indice to the grid, without
    ''' clearing it first. If any rows end up in the grid, it then refreshes the bold styling on
    ''' Righe.
    ''' </summary>
    Public Sub CaricaGrigliaAltriDati()

        Dim ComandoDB As New MySqlCommand
        Dim Query As String

        ' Val turns an empty or non-numeric Indice into 0, so the query still runs.
        Query = "Select * FROM  TabellaAltriDatiRigheDocumento where IndiceAssociatoDocumento = " & Val(Me.Indice.Text) & " ORDER BY NumeroRiga, Ordinamento "
        ComandoDB.CommandText = Query
        ComandoDB.Connection = ConnessioneDB
        Dim MyReader As MySqlDataReader
        ' The reader runs on the shared ConnessioneDB and is closed before any other command uses
        ' that connection, since a MySQL connection allows only one open reader.
        MyReader = ComandoDB.ExecuteReader

        If MyReader.HasRows = True Then
            While MyReader.Read
                Me.GrigliaAltriDati.Rows.Add()
                Me.GrigliaAltriDati.Rows(Me.GrigliaAltriDati.RowCount - 1).Cells(0).Value = MyReader.Item("Indice")
                Me.GrigliaAltriDati.Rows(Me.GrigliaAltriDati.RowCount - 1).Cells(1).Value = MyReader.Item("IndiceAssociatoDocumento")
                Me.GrigliaAltriDati.Rows(Me.GrigliaAltriDati.RowCount - 1).Cells(2).Value = MyReader.Item("CodiceDocumento")
                Me.GrigliaAltriDati.Rows(Me.GrigliaAltriDati.RowCount - 1).Cells(3).Value = MyReader.Item("NumeroDocumento")
                Me.GrigliaAltriDati.Rows(Me.GrigliaAltriDati.RowCount - 1).Cells(4).Value = MyReader.Item("SerieDocumento")
                ' DataDocumento is formatted without a DBNull check, while RiferimentoData below
                ' is checked and left empty when null.
                Me.GrigliaAltriDati.Rows(Me.GrigliaAltriDati.RowCount - 1).Cells(5).Value = FormatDateTime(MyReader.Item("DataDocumento"), DateFormat.ShortDate)
                Me.GrigliaAltriDati.Rows(Me.GrigliaAltriDati.RowCount - 1).Cells(6).Value = MyReader.Item("NumeroRiga")
                Me.GrigliaAltriDati.Rows(Me.GrigliaAltriDati.RowCount - 1).Cells(7).Value = MyReader.Item("Ordinamento")
                Me.GrigliaAltriDati.Rows(Me.GrigliaAltriDati.RowCount - 1).Cells(8).Value = MyReader.Item("TipoDato")
                Me.GrigliaAltriDati.Rows(Me.GrigliaAltriDati.RowCount - 1).Cells(9).Value = MyReader.Item("RiferimentoTesto")
                Me.GrigliaAltriDati.Rows(Me.GrigliaAltriDati.RowCount - 1).Cells(NumColPrezzoTotale).Value = MyReader.Item("RiferimentoNumero")

                If Not IsDBNull(MyReader.Item("RiferimentoData")) Then
                    Me.GrigliaAltriDati.Rows(Me.GrigliaAltriDati.RowCount - 1).Cells(NumColRitenuta).Value = FormatDateTime(MyReader.Item("RiferimentoData"), DateFormat.ShortDate)
                End If
            End While
        End If
        MyReader.Close()

        ' With no rows in the grid, any bold styling already on Righe is left unchanged.
        If Me.GrigliaAltriDati.RowCount > 0 Then
            ColoraPulsanteAltriDati()
        End If

        Me.GrigliaAltriDati.ClearSelection()

    End Sub

    ''' <summary>
    ''' Replaces the document's stored extra data. One batch holds a DELETE for the document and
    ''' then one INSERT per grid row, all joined with semicolons and run as a single command. With
    ''' an empty grid only the DELETE runs. The code, series, number and date come from the form's
    ''' header fields, not from grid columns 1–5, and column 0 is not written.
    ''' </summary>
    Public Sub SalvaGrigliaAltriDati()

        Dim ComandoDB As New MySqlCommand
        Dim Q As String
        Dim I As Integer
        Q = ""
        g_Comando = "DELETE from TabellaAltriDatiRigheDocumento where IndiceAssociatoDocumento = " & Val(Me.Indice.Text) & " "
        Q = Q & g_Comando & ";"

        For I = 0 To GrigliaAltriDati.RowCount - 1

            g_Comando = "INSERT INTO TabellaAltriDatiRigheDocumento (IndiceAssociatoDocumento, CodiceDocumento, NumeroDocumento, SerieDocumento, DataDocumento, TipoDato, RiferimentoTesto, RiferimentoNumero, RiferimentoData, NumeroRiga, Ordinamento) "
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & Val(Me.Indice.Text) & ", "
            ' Parameter names carry the row index (@CodiceDocumento0, @CodiceDocumento1, …) so
            ' they stay unique inside the single batched command.
            g_Comando = g_Comando & "@CodiceDocumento" & I & ", "
            ComandoDB.Parameters.AddWithValue("@CodiceDocumento" & I, Me.CodiceDocumento.Text)
            g_Comando = g_Comando & Val(Me.NumeroDocumento.Text) & ", "
            g_Comando = g_Comando & "@SerieDocumento" & I & ", "
            ComandoDB.Parameters.AddWithValue("@SerieDocumento" & I, Me.SerieDocumento.Text)
            ' DataDocumento must hold a parseable date; DateValue throws otherwise and nothing is
            ' saved.
            g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(Me.DataDocumento.Text)) & "', "

            g_Comando = g_Comando & "@TipoDato" & I & ","
            ComandoDB.Parameters.AddWithValue("@TipoDato" & I, CStr(GrigliaAltriDati.Rows(I).Cells(8).FormattedValue))
            g_Comando = g_Comando & "@RiferimentoTesto" & I & ","
            ComandoDB.Parameters.AddWithValue("@RiferimentoTesto" & I, CStr(GrigliaAltriDati.Rows(I).Cells(9).FormattedValue))
            g_Comando = g_Comando & "@RiferimentoNumero" & I & ","
            ComandoDB.Parameters.AddWithValue("@RiferimentoNumero" & I, CStr(GrigliaAltriDati.Rows(I).Cells(NumColPrezzoTotale).FormattedValue))

            ' A reference date that IsDateCris rejects, including an empty one, is stored as SQL
            ' Null.
            If IsDateCris(GrigliaAltriDati.Rows(I).Cells(NumColRitenuta).FormattedValue) Then
                g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(GrigliaAltriDati.Rows(I).Cells(NumColRitenuta).FormattedValue)) & "',"
            Else
                g_Comando = g_Comando & "Null" & ","
            End If

            ' Line number and ordering go through Val, so empty cells are stored as 0.
            g_Comando = g_Comando & Val(GrigliaAltriDati.Rows(I).Cells(6).FormattedValue) & ", "
            g_Comando = g_Comando & Val(GrigliaAltriDati.Rows(I).Cells(7).FormattedValue) & " "

            g_Comando = g_Comando & ") "
            Q = Q & g_Comando & ";"

        Next

        ComandoDB.CommandText = Q
        ComandoDB.Connection = ConnessioneDB
        ComandoDB.ExecuteNonQuery()
        '*** Chiusura Comando ****************
        ComandoDB.Dispose()
    End Sub

    ''' <summary>
    ''' Removes every row whose line number, in column 6, equals NumeroRiga. It walks from the last
    ''' row to the first, so a removal only shifts rows already visited. With NRighe = 3 it checks
    ''' indices 2, 1 and 0, and each stays valid as the grid shrinks.
    ''' </summary>
    Public Sub CancellaRigheCorrispondentiAltriDati(NumeroRiga As Integer)
        Dim I As Integer
        Dim NRighe As Integer = GrigliaAltriDati.RowCount

        For I = 0 To NRighe - 1
            If Val(GrigliaAltriDati.Rows(NRighe - 1 - I).Cells(6).FormattedValue) = NumeroRiga Then
                GrigliaAltriDati.Rows.RemoveAt(NRighe - 1 - I)
            End If
        Next I

    End Sub

    ''' <summary>
    ''' Reads the bold flag of the Righe button cell. Any exception, such as a style whose Font is
    ''' Nothing or a row out of range, yields False.
    ''' </summary>
    Public Function PulsanteAltriDatiBold(NumeroRiga As Integer) As Boolean

        Try
            PulsanteAltriDatiBold = Righe.Item(NumColAltriDati, NumeroRiga).Style.Font.Bold

        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Works in two passes under a wait cursor. First, every Righe row except the last has its bold
    ''' button font reset to regular Arial 9. Then the cell of each line number in column 6 is made
    ''' bold; that number is used directly as the Righe row index, and a line with several data rows
    ''' is simply set bold more than once.
    ''' </summary>
    Public Sub ColoraPulsanteAltriDati()
        Dim NumeroRiga As Integer
        Dim I As Integer
        'Rimetto tutto normal
        Cursor = Cursors.WaitCursor
        For NumeroRiga = 0 To Righe.RowCount - 2
            If PulsanteAltriDatiBold(NumeroRiga) = True Then
                Righe.Item(NumColAltriDati, NumeroRiga).Style.Font = New Font("Arial", 9, FontStyle.Regular)
            End If
        Next NumeroRiga
        'Coloro solo quelle selezionate
        For I = 0 To GrigliaAltriDati.RowCount - 1
            NumeroRiga = Val(GrigliaAltriDati.Rows(I).Cells(6).FormattedValue)
            Righe.Item(NumColAltriDati, NumeroRiga).Style.Font = New Font("Arial", 9, FontStyle.Bold)
        Next I
        Cursor = Cursors.Default
    End Sub


#End Region

End Class
