' Validates and prices the rows of the document grid Righe, then totals the document.
' ControllaCorrettezzaRighe first clears inconsistent cells in each row. It rejects serials on
' rows with quantity above 1. It also requires every Enasarco-flagged row and both set expense VAT
' codes to share one VAT code. TotaleRiga and CalcolaTotaliPerCalcoli write the taxable, gross and
' VAT cells of each row, and the IvaInclusa checkbox sets the direction of the VAT step.
' CalcolaTotali uses the same checkbox to pick a totals routine, then refreshes the totals grid,
' the instalment amounts and the net-to-pay label, unless the loading flag is set.
Partial Public Class F_Documenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True unless a check fails. Under On Error Resume Next, a statement that raises an
    ''' error is skipped and the loop goes on. A serial error keeps looping and can show its message
    ''' once per offending row, while an Enasarco mismatch exits at the first one.
    ''' </summary>
    Public Function ControllaCorrettezzaRighe() As Boolean
        '---------------- Tutti i controlli vanno effettuati in questa funzione
        '--Correttezza Righe
        On Error Resume Next
        ControllaCorrettezzaRighe = True

        ' Holds the VAT code of the first Enasarco-flagged row and stays empty until one is found.
        ' Every later flagged row and both expense VAT codes are compared against it.
        Dim AliquotaIvaDocumentoEnasarco As String

        AliquotaIvaDocumentoEnasarco = ""

        Dim NumRiga As Integer
        For NumRiga = 0 To Righe.RowCount - 1
            ' A row with zero quantity or no VAT code loses its unit price, both discounts, VAT
            ' code and row total. This leaves nothing in those cells for the totals to pick up.
            If ConvertiInNumero(Righe.Rows(NumRiga).Cells(3).Value) = 0 Or Righe.Rows(NumRiga).Cells(9).Value = "" Then
                Righe.Rows(NumRiga).Cells(4).Value = ""
                Righe.Rows(NumRiga).Cells(7).Value = ""
                Righe.Rows(NumRiga).Cells(8).Value = ""
                Righe.Rows(NumRiga).Cells(9).Value = ""
                Righe.Rows(NumRiga).Cells(NumColPrezzoTotale).Value = ""
            End If
            ' A row with a VAT code but a zero unit price loses its VAT code. Once that code is
            ' empty, TotaleRiga writes zeros for the row.
            If ConvertiInNumero(Righe.Rows(NumRiga).Cells(4).Value) = 0 And Righe.Rows(NumRiga).Cells(9).Value <> "" Then Righe.Rows(NumRiga).Cells(9).Value = ""
            If ConvertiInNumero(Righe.Rows(NumRiga).Cells(3).Value) = 0 Then Righe.Rows(NumRiga).Cells(NumColSeriale).Value = ""

            ' For example, quantity 2 with a serial fails and quantity 1 passes. The result
            ' becomes False, but the loop continues, so later rows are still normalized.
            If Righe.Rows(NumRiga).Cells(NumColSeriale).FormattedValue <> "" And ConvertiInNumero(Righe.Rows(NumRiga).Cells(3).Value) > 1 Then
                ControllaCorrettezzaRighe = False

                MsgBox("Attenzione, non può essere associato un seriale ad una riga con quantità maggiore di 1." + Chr(13) +
                       "Per gli articoli ai quali si vuol associare un seriale, è consigliato creare una riga per ognuno di essi!", MsgBoxStyle.Critical)
            End If

            ' If column 0 is blank, an article flag of 1 is reset to 0.
            If Trim(Righe.Rows(NumRiga).Cells(0).FormattedValue) = "" And Righe.Rows(NumRiga).Cells(NumColArticolo).Value = 1 Then
                Righe.Rows(NumRiga).Cells(NumColArticolo).Value = 0
            End If

            ' The ritenuta and Enasarco flags are zeroed only when the option is unchecked and its
            ' column is hidden as well.
            If AbilitaRitenuta.Checked = False And Righe.Columns(NumColRitenuta).Visible = False Then
                Righe.Rows(NumRiga).Cells(NumColRitenuta).Value = 0
            End If

            If AbilitaEnasarco.Checked = False And Righe.Columns(NumColEnasarco).Visible = False Then
                Righe.Rows(NumRiga).Cells(NumColEnasarco).Value = 0
            End If

            ' For example, flagged rows with codes A, A pass. Codes A, B fail at the second row,
            ' and the function exits at once.
            If AbilitaEnasarco.Checked = True Then
                If Righe.Rows(NumRiga).Cells(NumColEnasarco).Value = True Then
                    If AliquotaIvaDocumentoEnasarco = "" Then
                        AliquotaIvaDocumentoEnasarco = Righe.Rows(NumRiga).Cells(9).FormattedValue
                    ElseIf AliquotaIvaDocumentoEnasarco <> Righe.Rows(NumRiga).Cells(9).FormattedValue Then
                        ControllaCorrettezzaRighe = False

                        MsgBox("Attenzione, l'Enasarco può esser applicato sono ad importi con la stessa aliquota iva!", MsgBoxStyle.Critical)
                        Exit Function
                    End If

                End If
            End If
        Next

        ' After the loop, each expense VAT code must equal the Enasarco code if it is non-empty
        ' and maps to a value above zero. When no row is flagged, the stored code is empty, so any
        ' such expense code fails.
        If AbilitaEnasarco.Checked Then
            If CodiceIvaSpeseIncasso.Text <> "" And TrovaValoreCodiceIva(CodiceIvaSpeseIncasso.Text) > 0 Then
                If AliquotaIvaDocumentoEnasarco <> CodiceIvaSpeseIncasso.Text Then
                    ControllaCorrettezzaRighe = False

                    MsgBox("Attenzione, l'Enasarco può esser applicato sono ad importi con la stessa aliquota iva!", MsgBoxStyle.Critical)
                    Exit Function
                End If
            End If

            If IvaSpese.Text <> "" And TrovaValoreCodiceIva(IvaSpese.Text) > 0 Then
                If AliquotaIvaDocumentoEnasarco <> IvaSpese.Text Then
                    ControllaCorrettezzaRighe = False

                    MsgBox("Attenzione, l'Enasarco può esser applicato sono ad importi con la stessa aliquota iva!", MsgBoxStyle.Critical)
                    Exit Function
                End If
            End If
        End If
        On Error GoTo 0
    End Function

    '---------------------------------------------------------------------------------------------
    '--Calcola il totale di riga 
    '-------------------------------------------------------------------------------------------
    Public Function TotaleRiga(ByVal NumeroRiga As Integer) As Double
        ' Recomputes one row and writes its taxable, gross and VAT cells. It returns the
        ' discounted quantity times unit price, which is gross when IvaInclusa is checked and net
        ' otherwise.
        Dim Quantita As Double
        Dim PrezzoUnitario As Double
        Dim PrezzoTotale As Double
        Dim Sconto1 As Double
        Dim Sconto2 As Double
        Dim CodiceIva As String
        Dim Imponibile As Double
        Dim Ivato As Double
        Dim ValoreIva As Double
        Dim PrezzoTotaleRiga As Double
        Dim ImponibileRiga As Double
        Dim IvatoRiga As Double


        Quantita = ConvertiInNumero(Righe.Rows(NumeroRiga).Cells(3).Value)
        PrezzoUnitario = ConvertiInNumero(Righe.Rows(NumeroRiga).Cells(4).Value)
        Sconto1 = ConvertiInNumero(Righe.Rows(NumeroRiga).Cells(7).Value)
        Sconto2 = ConvertiInNumero(Righe.Rows(NumeroRiga).Cells(8).Value)
        CodiceIva = Righe.Rows(NumeroRiga).Cells(9).FormattedValue

        ' Without a VAT code the row gets zeros. The stock columns keep their old values, and the
        ' return value stays 0 because PrezzoTotale is never assigned.
        If Righe.Rows(NumeroRiga).Cells(9).FormattedValue = "" Then
            Righe.Rows(NumeroRiga).Cells(NumColImponibile).Value = "0"
            Righe.Rows(NumeroRiga).Cells(NumColIvato).Value = "0"
            Righe.Rows(NumeroRiga).Cells(NumColIva).Value = "0"
        Else

            ValoreIva = TrovaValoreCodiceIva(CodiceIva)

            PrezzoTotaleRiga = PrezzoUnitario * Quantita
            PrezzoTotale = CalcolaSconto(PrezzoTotaleRiga, Sconto1, Sconto2)

            ' Without VAT included, the discounted amount is rounded to g_DecimaliValuta before
            ' VAT is added. With VAT included, the discounted gross is rounded first and then the
            ' VAT is taken out of it. Either way, one side is at currency precision before the
            ' other is derived.
            If Not IvaInclusa.Checked Then
                ImponibileRiga = CalcolaSconto((PrezzoUnitario * Quantita), Sconto1, Sconto2)
                IvatoRiga = AggiungiIva(FormatNumber(ImponibileRiga, g_DecimaliValuta), ValoreIva)
            Else
                '---SONO CAMBIATI I CALCOLI DEL DOCUMENTO PER NON AVERE DIFFERENZE SUL TOTOALDOCUMENTO PERCHé PRIMA 
                '---UTILIZZAVA UN VALORE DI 6 DECIMALI NEL CALCOLO DELL'IMPONIBILE PER PTENTE CHE POI VENIVA TRONCATO SUI TOTALI. COSI FACENDO VENIVA DIVERSO IL TOTALEDOCUMENTO

                '--Cosi come a video è stato presentato il valore al netto di iva al cliente verrà presentato il prezzo totale dei documenti

                IvatoRiga = FormatNumber(CalcolaSconto((PrezzoUnitario * Quantita), Sconto1, Sconto2), g_DecimaliValuta)
                ImponibileRiga = SottraiIva(FormatNumber(IvatoRiga, g_DecimaliValuta), ValoreIva)
            End If

            Righe.Rows(NumeroRiga).Cells(NumColImponibile).Value = ImponibileRiga
            Righe.Rows(NumeroRiga).Cells(NumColIvato).Value = IvatoRiga
            ' VAT is taken as the difference, so for each row the taxable amount plus VAT equals
            ' the gross exactly.
            Righe.Rows(NumeroRiga).Cells(NumColIva).Value = IvatoRiga - ImponibileRiga

            ' The movement columns are cleared, then each checked movement type gets the row
            ' quantity. Several can hold the quantity at once.
            Righe.Rows(NumeroRiga).Cells(NumColScarica).Value = ""
            Righe.Rows(NumeroRiga).Cells(NumColCarica).Value = ""
            Righe.Rows(NumeroRiga).Cells(16).Value = ""
            Righe.Rows(NumeroRiga).Cells(NumColOrdinaPerCliente).Value = ""
            Righe.Rows(NumeroRiga).Cells(NumColOrdinaAFornitore).Value = ""

            If Scarica.Checked Then Righe.Rows(NumeroRiga).Cells(NumColScarica).Value = Quantita
            If Carica.Checked Then Righe.Rows(NumeroRiga).Cells(NumColCarica).Value = Quantita
            If Impegna.Checked Then Righe.Rows(NumeroRiga).Cells(16).Value = Quantita
            If OrdinaPerCliente.Checked Then Righe.Rows(NumeroRiga).Cells(NumColOrdinaPerCliente).Value = Quantita
            If OrdinaAFornitore.Checked Then Righe.Rows(NumeroRiga).Cells(NumColOrdinaAFornitore).Value = Quantita
        End If

        TotaleRiga = PrezzoTotale

    End Function

    '#Procedura per ricalcolare rapidamente gli imponibili ivato e iva senza creatore scadenze nonchè altri calcoli inclusa valorizzazione dei totali
    Public Sub CalcolaTotaliPerCalcoli()
        ' Applies the same per-row arithmetic as TotaleRiga to every row. Unlike TotaleRiga, it
        ' has no branch for an empty VAT code, does not touch the movement columns and returns
        ' nothing.
        Dim NumRiga As Integer

        Dim Imponibile As Double
        Dim Ivato As Double
        Dim CodiceIva As String
        Dim ValoreIva As Double

        Dim Quantita As Double
        Dim PrezzoUnitario As Double
        Dim PrezzoTotale As Double
        Dim Sconto1 As Double
        Dim Sconto2 As Double
        Dim PrezzoTotaleRiga As Double

        For NumRiga = 0 To Righe.RowCount - 1

            Quantita = ConvertiInNumero(Righe.Rows(NumRiga).Cells(3).Value)
            PrezzoUnitario = ConvertiInNumero(Righe.Rows(NumRiga).Cells(4).Value)
            Sconto1 = ConvertiInNumero(Righe.Rows(NumRiga).Cells(7).Value)
            Sconto2 = ConvertiInNumero(Righe.Rows(NumRiga).Cells(8).Value)
            CodiceIva = Righe.Rows(NumRiga).Cells(9).FormattedValue
            ValoreIva = TrovaValoreCodiceIva(CodiceIva)

            PrezzoTotaleRiga = PrezzoUnitario * Quantita

            If Not IvaInclusa.Checked Then
                Imponibile = CalcolaSconto((PrezzoUnitario * Quantita), Sconto1, Sconto2)
                Ivato = AggiungiIva(FormatNumber(Imponibile, g_DecimaliValuta), ValoreIva)
            Else
                '---SONO CAMBIATI I CALCOLI DEL DOCUMENTO PER NON AVERE DIFFERENZE SUL TOTOALDOCUMENTO PERCHé PRIMA 
                '---UTILIZZAVA UN VALORE DI 6 DECIMALI NEL CALCOLO DELL'IMPONIBILE PER PTENTE CHE POI VENIVA TRONCATO SUI TOTALI. COSI FACENDO VENIVA DIVERSO IL TOTALEDOCUMENTO

                '--Cosi come a video è stato presentato il valore al netto di iva al cliente verrà presentato il prezzo totale dei documenti

                Ivato = FormatNumber(CalcolaSconto((PrezzoUnitario * Quantita), Sconto1, Sconto2), g_DecimaliValuta)
                ' The taxable amount is extracted from the gross already rounded to currency
                ' decimals, as in TotaleRiga.
                Imponibile = SottraiIva(FormatNumber(Ivato, g_DecimaliValuta), ValoreIva)
            End If

            Righe.Rows(NumRiga).Cells(NumColImponibile).Value = Imponibile
            Righe.Rows(NumRiga).Cells(NumColIvato).Value = Ivato
            Righe.Rows(NumRiga).Cells(NumColIva).Value = Ivato - Imponibile
        Next
    End Sub

    '--Calcola i totali del documento
    '#Questi totali poi verranno spalmati nel DB alla ripartizione delle scadenze
    Public Sub CalcolaTotali()

        'Se in processo di caricamento documento non effettuo nessun evento che ricalculerebbe tutto cio che sto caricando, almeno non velocizzo la procedura
        If NonEffettuareEventiMentreCaricaDocumento = True Then Exit Sub

        ' The totals routine is chosen by the same checkbox that selects the VAT direction in the
        ' row calculations.
        If IvaInclusa.Checked = False Then
            CalcolaTotaliImponibile()
        Else
            CalcolaTotaliIvaInclusa()
        End If

        ' The profit menu is enabled only when the document total is non-zero and DaTerzi is
        ' unchecked.
        If ConvertiInNumeroPerDB(TotaleDocumento.Text) <> 0 Then
            If DaTerzi.Checked = False Then
                CalcolaGuadagnoToolStripMenuItem.Enabled = True
            Else
                CalcolaGuadagnoToolStripMenuItem.Enabled = False
            End If
        Else
            CalcolaGuadagnoToolStripMenuItem.Enabled = False
        End If

        ' On every call that is not skipped, these run in this order after the totals routine: the
        ' totals grid, then the instalment amounts, then the net-to-pay label.
        AggiornaGrigliaTotali()
        CreaScadenzeSoloImporti()

        If AbilitaScontoNettoDaPagare.Checked = True Then
            ValorizzaLabelBaseDiScontoNettoDaPagare()
        Else
            ' With the net-to-pay discount off, the label shows zero formatted to the currency
            ' decimals, followed by the euro sign.
            LabelNettoDaPagare.Text = FormatNumber(0, g_DecimaliValuta) + " €"
        End If
    End Sub


End Class
