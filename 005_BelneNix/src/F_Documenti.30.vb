' Computes and displays the totals of a document whose line prices already include VAT. It reads
' rates and amounts from the form's boxes and lets CompilaGrigliaIva fill the VAT summary grid. It
' then sums that grid, the line grid Righe and two VAT-inclusive expense fields into the document
' total, the taxable total, withholding and Enasarco. The net payable is built up in
' NettoDaPagare.Text in a fixed order (deductions, stamp duty, add/subtract amount, discount), and
' each step reads the text left by the step before. AggiornaEnasarcoAnagrafica and
' AggiornaRitenutaAnagrafica run last when their options are checked.
Partial Public Class F_Documenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The Double locals start at zero on each call, so every sum is rebuilt from the current form
    ''' state and the method can be rerun after any edit.
    ''' </summary>
    Public Sub CalcolaTotaliIvaInclusa()

        Dim ContaRighe As Integer
        Dim ImponibileRiga As Double
        Dim NettoRiga As Double
        Dim ImportoIvaSpese As Double
        Dim ImportoIva As Double
        Dim PercRitenuta As Double
        Dim PercEnasarco As Double
        Dim PercCalcoloEnasarco As Double
        Dim PercCalcoloRitenuta As Double
        Dim ValoreBollo As Double
        Dim ValoreSottraiAggiungi As Double
        Dim ImportoIvaDocumento As Double
        Dim ImportoIvaReverse As Double
        ' TotaleImponibileEnasarcoTmp accumulates the Enasarco contribution and ends up in
        ' TotaleEnasarco, while ImponibileEnasarcoTmp accumulates the base for it and ends up in
        ' TotaleImponibileEnasarco.
        Dim TotaleImponibileEnasarcoTmp As Double
        Dim ImponibileEnasarcoTmp As Double
        Dim TotaleImponibileRitenutaTmp As Double
        ' ImportoSpeseIva accumulates the withholding amount that is shown in TotaleRitenuta, not
        ' a VAT on expenses.
        Dim ImportoSpeseIva As Double
        Dim TotaleDocumentoTmp As Double

        Dim TotaleDaTerzi As Boolean

        ' Blanking the outputs first means a total whose condition fails below stays empty instead
        ' of keeping the value from an earlier call.
        TotaleImponibile.Text = ""
        TotaleIva.Text = ""
        TotaleDocumento.Text = ""
        NettoDaPagare.Text = ""
        TotaleImponibileRitenuta.Text = ""
        TotaleRitenuta.Text = ""
        TotaleImponibileEnasarco.Text = ""
        TotaleEnasarco.Text = ""

        TotaleDaTerzi = DaTerzi.Checked

        PercRitenuta = FunzioniGenerali.ConvertiInNumero(PercentualeRitenuta.Text)
        PercEnasarco = FunzioniGenerali.ConvertiInNumero(PercentualeEnasarco.Text)
        ValoreBollo = FunzioniGenerali.ConvertiInNumero(ImportoBollo.Text)
        ValoreSottraiAggiungi = FunzioniGenerali.ConvertiInNumero(ImportoSottraiAggiungi.Text)
        PercCalcoloRitenuta = FunzioniGenerali.ConvertiInNumero(PercentualeCalcoloRitenuta.Text)
        PercCalcoloEnasarco = FunzioniGenerali.ConvertiInNumero(PercentualeCalcoloEnasarco.Text)
        ImportoIva = 0

        ' The grid must be filled before the loop, because the VAT total and the reverse-charge
        ' VAT are read from it.
        CompilaGrigliaIva()

        For ContaRighe = 0 To GrigliaIvaDocumento.RowCount - 1
            ' Columns 2 and 3 are rewritten as rounded strings, so the VAT read on the next lines
            ' is already rounded to g_DecimaliValuta and the total is a sum of rounded values.
            GrigliaIvaDocumento.Rows(ContaRighe).Cells(2).Value = FormatNumber(CDbl(GrigliaIvaDocumento.Rows(ContaRighe).Cells(2).Value), g_DecimaliValuta)
            GrigliaIvaDocumento.Rows(ContaRighe).Cells(3).Value = FormatNumber(CDbl(GrigliaIvaDocumento.Rows(ContaRighe).Cells(3).Value), g_DecimaliValuta)
            ImportoIva = GrigliaIvaDocumento.Rows(ContaRighe).Cells(3).Value
            ImportoIvaDocumento = ImportoIvaDocumento + ImportoIva
            If TotaleDaTerzi = True Then
                Dim TipoCodiceIvaGriglia As String
                ' Only with DaTerzi checked is the VAT class of each grid row looked up; VAT of
                ' the two matching classes is collected separately and later deducted from the net
                ' payable.
                TipoCodiceIvaGriglia = FunzioniGenerali.TrovaClasseCodiceIva(GrigliaIvaDocumento.Rows(ContaRighe).Cells(0).FormattedValue)
                If TipoCodiceIvaGriglia = "Acq. intra-UE" Or TipoCodiceIvaGriglia = "N6 - Acq. rev. charge" Then
                    ImportoIvaReverse = ImportoIvaReverse + ImportoIva
                End If
            End If
        Next

        TotaleIva.Text = FormatNumber(ImportoIvaDocumento, g_DecimaliValuta) & " €"

        ImportoIva = 0
        ImponibileRiga = 0
        NettoRiga = 0

        For ContaRighe = 0 To Righe.RowCount - 1
            ' A row with an empty total price counts as zero. This also covers description-only
            ' rows whose cells may hold no number.
            If (Righe.Rows(ContaRighe).Cells(NumColPrezzoTotale).FormattedValue = "") Then
                ImportoIva = 0
                ImponibileRiga = 0
                NettoRiga = 0
            Else
                ImportoIva = Righe.Rows(ContaRighe).Cells(NumColPrezzoTotale).Value
                ' Both the withholding base and the Enasarco base are the row's taxable column,
                ' while the gross price feeds the document total.
                ImponibileRiga = Righe.Rows(ContaRighe).Cells(NumColImponibile).Value
                NettoRiga = Righe.Rows(ContaRighe).Cells(NumColImponibile).Value
            End If
            TotaleDocumentoTmp = TotaleDocumentoTmp + ImportoIva
            If Righe.Rows(ContaRighe).Cells(NumColRitenuta).Value = True Then
                If Righe.Rows(ContaRighe).Cells(NumColPrezzoTotale).FormattedValue <> "" Then
                    ' With a calculation percentage of 100 the whole base is taxed. Otherwise only
                    ' that share is: taxable 1000, PercCalcoloRitenuta 50, PercRitenuta 20 gives
                    ' 1000/100*50/100*20 = 100, against 200 at 100%.
                    If PercCalcoloRitenuta = 100 Then
                        ImportoSpeseIva = ImportoSpeseIva + (ImponibileRiga / 100 * PercRitenuta)
                        TotaleImponibileRitenutaTmp = TotaleImponibileRitenutaTmp + ImponibileRiga
                    Else
                        ImportoSpeseIva = ImportoSpeseIva + (ImponibileRiga / 100 * PercCalcoloRitenuta / 100 * PercRitenuta)
                        TotaleImponibileRitenutaTmp = TotaleImponibileRitenutaTmp + ImponibileRiga
                    End If
                Else
                    ' A withholding flag on a row without a price is cleared, so the grid never
                    ' keeps a flagged empty row.
                    Righe.Rows(ContaRighe).Cells(NumColRitenuta).Value = False
                End If
            End If
            If Righe.Rows(ContaRighe).Cells(NumColEnasarco).Value = True Then
                If Righe.Rows(ContaRighe).Cells(NumColPrezzoTotale).FormattedValue <> "" Then
                    If PercCalcoloEnasarco = 100 Then
                        TotaleImponibileEnasarcoTmp = TotaleImponibileEnasarcoTmp + (NettoRiga / 100 * PercEnasarco)
                        ImponibileEnasarcoTmp = ImponibileEnasarcoTmp + NettoRiga
                    Else
                        TotaleImponibileEnasarcoTmp = TotaleImponibileEnasarcoTmp + (NettoRiga / 100 * PercCalcoloEnasarco / 100 * PercEnasarco)
                        ImponibileEnasarcoTmp = ImponibileEnasarcoTmp + NettoRiga
                    End If
                Else
                    ' The Enasarco flag on a row without a price is cleared the same way.
                    Righe.Rows(ContaRighe).Cells(NumColEnasarco).Value = False
                End If
            End If
        Next

        ' General expenses count only when both the amount and its VAT code are set. Otherwise
        ' ImportoIva is zeroed so the addition to the document total adds nothing.
        If Not FunzioniGenerali.ConvertiInNumero(ImportoSpese.Text) = 0 And Not IvaSpese.Text = "" Then
            ImportoIva = FunzioniGenerali.ConvertiInNumero(ImportoSpese.Text)
            ' The expense amount is VAT-inclusive: the gross amount goes into the document total,
            ' while the value SottraiIva returns for the code's rate becomes the base for
            ' withholding and Enasarco.
            ImportoIvaSpese = FunzioniGenerali.SottraiIva(FunzioniGenerali.ConvertiInNumero(ImportoSpese.Text), FunzioniGenerali.TrovaValoreCodiceIva(IvaSpese.Text))
            If RitenutaSuSpese.Checked = True Then
                If PercCalcoloRitenuta = 100 Then
                    ImportoSpeseIva = ImportoSpeseIva + (ImportoIvaSpese / 100 * PercRitenuta)
                    TotaleImponibileRitenutaTmp = TotaleImponibileRitenutaTmp + ImportoIvaSpese
                Else
                    ImportoSpeseIva = ImportoSpeseIva + (ImportoIvaSpese / 100 * PercCalcoloRitenuta / 100 * PercRitenuta)
                    TotaleImponibileRitenutaTmp = TotaleImponibileRitenutaTmp + ImportoIvaSpese
                End If
            End If
            ' Unlike document rows, expenses bear Enasarco only when Enasarco is enabled on the
            ' document and the VAT code's rate is above zero.
            If (AbilitaEnasarco.Checked And FunzioniGenerali.TrovaValoreCodiceIva(IvaSpese.Text) > 0) Then
                If PercCalcoloEnasarco = 100 Then
                    TotaleImponibileEnasarcoTmp = TotaleImponibileEnasarcoTmp + (ImportoIvaSpese / 100 * PercEnasarco)
                    ImponibileEnasarcoTmp = ImponibileEnasarcoTmp + ImportoIvaSpese
                Else
                    TotaleImponibileEnasarcoTmp = TotaleImponibileEnasarcoTmp + (ImportoIvaSpese / 100 * PercCalcoloEnasarco / 100 * PercEnasarco)
                    ImponibileEnasarcoTmp = ImponibileEnasarcoTmp + ImportoIvaSpese
                End If
            End If
        Else
            ImportoIva = 0
        End If
        TotaleDocumentoTmp = TotaleDocumentoTmp + ImportoIva

        ' Collection expenses follow the same rules as general expenses, but their withholding
        ' depends on AbilitaRitenuta rather than RitenutaSuSpese.
        If Not FunzioniGenerali.ConvertiInNumero(ImportoSpeseIncasso.Text) = 0 And Not CodiceIvaSpeseIncasso.Text = "" Then
            ImportoIva = FunzioniGenerali.ConvertiInNumero(ImportoSpeseIncasso.Text)
            ImportoIvaSpese = FunzioniGenerali.SottraiIva(FunzioniGenerali.ConvertiInNumero(ImportoSpeseIncasso.Text), FunzioniGenerali.TrovaValoreCodiceIva(CodiceIvaSpeseIncasso.Text))
            If AbilitaRitenuta.Checked = True Then
                If PercCalcoloRitenuta = 100 Then
                    ImportoSpeseIva = ImportoSpeseIva + (ImportoIvaSpese / 100 * PercRitenuta)
                    TotaleImponibileRitenutaTmp = TotaleImponibileRitenutaTmp + ImportoIvaSpese
                Else
                    ImportoSpeseIva = ImportoSpeseIva + (ImportoIvaSpese / 100 * PercCalcoloRitenuta / 100 * PercRitenuta)
                    TotaleImponibileRitenutaTmp = TotaleImponibileRitenutaTmp + ImportoIvaSpese
                End If
            End If
            If (AbilitaEnasarco.Checked And FunzioniGenerali.TrovaValoreCodiceIva(CodiceIvaSpeseIncasso.Text) > 0) Then
                If PercCalcoloEnasarco = 100 Then
                    TotaleImponibileEnasarcoTmp = TotaleImponibileEnasarcoTmp + (ImportoIvaSpese / 100 * PercEnasarco)
                    ImponibileEnasarcoTmp = ImponibileEnasarcoTmp + ImportoIvaSpese
                Else
                    TotaleImponibileEnasarcoTmp = TotaleImponibileEnasarcoTmp + (ImportoIvaSpese / 100 * PercCalcoloEnasarco / 100 * PercEnasarco)
                    ImponibileEnasarcoTmp = ImponibileEnasarcoTmp + ImportoIvaSpese
                End If
            End If
        Else
            ImportoIva = 0
        End If
        TotaleDocumentoTmp = TotaleDocumentoTmp + ImportoIva

        TotaleDocumento.Text = FormatNumber(TotaleDocumentoTmp, g_DecimaliValuta) & " €"
        ' The taxable total is derived as gross document total minus the VAT summed from the grid.
        TotaleImponibile.Text = FormatNumber(TotaleDocumentoTmp - ImportoIvaDocumento, g_DecimaliValuta) & " €"

        If AbilitaRitenuta.Checked = True And Not ImportoSpeseIva = 0 Then
            TotaleImponibileRitenuta.Text = FormatNumber(TotaleImponibileRitenutaTmp, g_DecimaliValuta)
            TotaleRitenuta.Text = "-" & FormatNumber(ImportoSpeseIva, g_DecimaliValuta)
        End If

        If (AbilitaEnasarco.Checked And Not TotaleImponibileEnasarcoTmp = 0) Then
            ' The cap applies only when g_MassimaleEnasarco is positive. Cap 10000,
            ' TotaleEnasarcoAnnoAnagrafica 9000 and a base of 2000 shrink the base to 1000, and
            ' the contribution is recomputed from that reduced base.
            If g_MassimaleEnasarco < ImponibileEnasarcoTmp + TotaleEnasarcoAnnoAnagrafica And g_MassimaleEnasarco > 0 Then
                ImponibileEnasarcoTmp = g_MassimaleEnasarco - TotaleEnasarcoAnnoAnagrafica
                If PercCalcoloEnasarco = 100 Then
                    TotaleImponibileEnasarcoTmp = ImponibileEnasarcoTmp / 100 * PercEnasarco
                Else
                    TotaleImponibileEnasarcoTmp = ImponibileEnasarcoTmp / 100 * PercCalcoloEnasarco / 100 * PercEnasarco
                End If
            End If
            TotaleImponibileEnasarco.Text = FormatNumber(ImponibileEnasarcoTmp, g_DecimaliValuta)
            TotaleEnasarco.Text = "-" & FormatNumber(TotaleImponibileEnasarcoTmp, g_DecimaliValuta)
        End If

        ' The net payable is only written when something makes it differ from the total; otherwise
        ' it stays blank, and later steps treat that as no net amount.
        If Not TotaleImponibileEnasarcoTmp = 0 Or Not ImportoSpeseIva = 0 Or Not ImportoIvaReverse = 0 Or Not ValoreBollo = 0 Or SplitPayment.Checked = True Then
            If SplitPayment.Checked = True Then
                ' Each term is rounded before it is combined. With split payment the start is the
                ' taxable total, so total 1220, VAT 220, stamp 2 and withholding 200 give
                ' 1000+2-200 = 802.
                NettoDaPagare.Text = FormatNumber(FormatNumber(TotaleDocumentoTmp - ImportoIvaDocumento, g_DecimaliValuta) + ValoreBollo - FormatNumber(ImportoSpeseIva, g_DecimaliValuta) - FormatNumber(TotaleImponibileEnasarcoTmp, g_DecimaliValuta) - ImportoIvaReverse, g_DecimaliValuta) & " €"
            Else
                NettoDaPagare.Text = FormatNumber(FormatNumber(TotaleDocumentoTmp, g_DecimaliValuta) + ValoreBollo - FormatNumber(ImportoSpeseIva, g_DecimaliValuta) - FormatNumber(TotaleImponibileEnasarcoTmp, g_DecimaliValuta) - ImportoIvaReverse, g_DecimaliValuta) & " €"
            End If
        End If

        ' With XML export checked, the stamp duty is taken back out of the net payable already
        ' shown.
        If Not ValoreBollo = 0 And EsportazioneXML.Checked = True Then
            NettoDaPagare.Text = FormatNumber(FunzioniGenerali.ConvertiInNumero(NettoDaPagare.Text) - ValoreBollo, g_DecimaliValuta) & " €"
        End If

        If Not TipoSottraiAggiungi.Text = "" Then
            If Not ValoreSottraiAggiungi = 0 Then
                ' A nonzero net payable is adjusted directly. Otherwise the add/subtract amount is
                ' applied to the document total. Any sign other than "+" subtracts.
                If Not FunzioniGenerali.ConvertiInNumero(NettoDaPagare.Text) = 0 Then
                    If TipoSottraiAggiungi.Text = "+" Then
                        NettoDaPagare.Text = FormatNumber(FunzioniGenerali.ConvertiInNumero(NettoDaPagare.Text) + ValoreSottraiAggiungi, g_DecimaliValuta) & " €"
                    Else
                        NettoDaPagare.Text = FormatNumber(FunzioniGenerali.ConvertiInNumero(NettoDaPagare.Text) - ValoreSottraiAggiungi, g_DecimaliValuta) & " €"
                    End If
                Else
                    If TipoSottraiAggiungi.Text = "+" Then
                        NettoDaPagare.Text = FormatNumber(FunzioniGenerali.ConvertiInNumero(TotaleDocumento.Text) + ValoreSottraiAggiungi, g_DecimaliValuta) & " €"
                    Else
                        NettoDaPagare.Text = FormatNumber(FunzioniGenerali.ConvertiInNumero(TotaleDocumento.Text) - ValoreSottraiAggiungi, g_DecimaliValuta) & " €"
                    End If
                End If
            End If
        End If

        If AbilitaScontoNettoDaPagare.Checked = True Then
            ' The discount works only when no earlier step produced a net payable. Otherwise the
            ' discount option is switched off, its percentage is cleared and the user is warned.
            If Not FunzioniGenerali.ConvertiInNumero(NettoDaPagare.Text) = 0 Then
                PercentualeScontoNettoDaPagare.Text = ""
                AbilitaScontoNettoDaPagare.Checked = False
                MsgBox("Errore: Sconto su Netto da Pagare" & vbLf & vbCr & "Operazione non compatibile con i calcoli del documento, la funzione verrà disabilitata", MsgBoxStyle.Exclamation)
            Else
                ' For a private customer or an empty VAT number, the discount is taken on the
                ' VAT-inclusive total. Otherwise it is taken on the taxable total, and the VAT
                ' total is added back unchanged.
                If UtentePrivato.Checked = True Or PartitaIva.Text = "" Then
                    NettoDaPagare.Text = FormatNumber(FunzioniGenerali.CalcolaSconto(FunzioniGenerali.ConvertiInNumero(TotaleDocumento.Text), FunzioniGenerali.ConvertiInNumero(PercentualeScontoNettoDaPagare.Text), 0), g_DecimaliValuta) & " €"
                Else
                    NettoDaPagare.Text = FormatNumber(FunzioniGenerali.CalcolaSconto(FunzioniGenerali.ConvertiInNumero(TotaleImponibile.Text), FunzioniGenerali.ConvertiInNumero(PercentualeScontoNettoDaPagare.Text), 0) + FunzioniGenerali.ConvertiInNumero(TotaleIva.Text), g_DecimaliValuta) & " €"
                End If
            End If
        End If

        ' These refreshes run after every total is displayed, on each call where the matching
        ' option is checked.
        If AbilitaEnasarco.Checked Then
            AggiornaEnasarcoAnagrafica()
        End If
        If AbilitaRitenuta.Checked Then
            AggiornaRitenutaAnagrafica()
        End If
    End Sub

End Class
