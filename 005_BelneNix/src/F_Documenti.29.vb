' Recomputes the totals shown on the document form from the line grid, the header expenses and the
' form's percentage fields, then writes them back as formatted text. Rows flagged for Ritenuta or
' Enasarco add to those levies, and header expense and collection expense amounts add to the
' taxable total and may add to the levies. The Enasarco levy is capped against g_MassimaleEnasarco
' and TotaleEnasarcoAnnoAnagrafica. The VAT summary comes from CompilaGrigliaIva, and
' NettoDaPagare is then adjusted in a fixed order: deductions, stamp duty, add or subtract, and
' the net discount.
Imports MySql.Data.MySqlClient
Imports System.Math


Partial Public Class F_Documenti
    Inherits System.Windows.Forms.Form

#Region "Calcolo Totali su Form"
    ''' <summary>
    ''' Every amount is a Double rounded only for display through FormatNumber with
    ''' g_DecimaliValuta. Intermediate totals are never written back into the grid.
    ''' </summary>
    Public Sub CalcolaTotaliImponibile()
        Dim PrezzoTotale As Double
        Dim TotaleImponibile As Double
        Dim TotaleRitenuta As Double
        Dim TotaleImponibileRitenuta As Double
        Dim TotaleEnasarco As Double
        Dim TotaleImponibileEnasarco As Double
        Dim SpeseBollo As Double
        Dim AggiungiSottrai As Double

        Dim I As Integer
        Dim ImportoDaPagare As Double
        Dim ClasseIva As String ' Natura IVA (Esigibilità IVA)
        Dim TotaleAccIntraUE As Double
        Dim TotalePercRitenuta As Double
        Dim TotalePercCalcoloRitenuta As Double
        Dim TotalePercEnasarco As Double
        Dim TotalePercCalcoloEnasarco As Double
        Dim FatturaDaTerzi As Boolean

        ' Pulisco i Totali su Form
        Me.TotaleImponibile.Text = ""
        Me.TotaleIva.Text = ""
        Me.TotaleDocumento.Text = ""
        Me.NettoDaPagare.Text = ""
        Me.TotaleImponibileRitenuta.Text = ""
        Me.TotaleRitenuta.Text = ""
        Me.TotaleImponibileEnasarco.Text = ""
        Me.TotaleEnasarco.Text = ""

        FatturaDaTerzi = Me.DaTerzi.Checked

        ' Inizializzo Variabili
        TotaleImponibile = 0
        PrezzoTotale = 0
        TotaleRitenuta = 0
        TotaleEnasarco = 0
        TotaleImponibileEnasarco = 0
        TotaleImponibileRitenuta = 0
        AggiungiSottrai = 0
        SpeseBollo = 0
        TotaleAccIntraUE = 0

        ' Each levy uses two percentages: PercentualeCalcolo is the share of the amount that is
        ' subject to the levy, and Percentuale is the rate applied to that share.
        TotalePercRitenuta = ConvertiInNumero(Me.PercentualeRitenuta.Text)
        TotalePercCalcoloRitenuta = ConvertiInNumero(Me.PercentualeCalcoloRitenuta.Text)
        TotalePercEnasarco = ConvertiInNumero(Me.PercentualeEnasarco.Text)
        TotalePercCalcoloEnasarco = ConvertiInNumero(Me.PercentualeCalcoloEnasarco.Text)

        ' Stamp duty and the add/subtract amount are read here but are used only after the
        ' document total is known.
        SpeseBollo = ConvertiInNumero(Me.ImportoBollo.Text)
        AggiungiSottrai = ConvertiInNumero(Me.ImportoSottraiAggiungi.Text)

        ' Imposto Variabili Per Dati su Griglia
        PrezzoTotale = 0

        ' Verifico che la griglia contenga almeno un Articolo
        If Righe.ColumnCount <= 1 Then
            ' Leaving here keeps all eight total boxes blank, because they were cleared above, and
            ' skips the VAT grid and the anagrafica updates.
            Exit Sub
        End If

        ' Scorre tutte le righe della fattura
        For I = 0 To Righe.RowCount - 1
            ' A cell that displays as empty counts as zero. Otherwise its raw Value is converted
            ' with CDbl, so a non-numeric value would raise an error here.
            If Righe.Rows(I).Cells(NumColPrezzoTotale).FormattedValue = "" Then
                PrezzoTotale = 0
            Else
                PrezzoTotale = CDbl(Righe.Rows(I).Cells(NumColPrezzoTotale).Value)
            End If


            ' Aggiorno il Calcolo del Totale Imponibile
            TotaleImponibile = TotaleImponibile + PrezzoTotale


            ' Calcolo del Totale Imponibile Ritenuta
            If Righe.Rows(I).Cells(NumColRitenuta).Value = True Then
                ' A row flagged for Ritenuta but with no price has its flag switched off, so this
                ' calculation also edits the grid.
                If Righe.Rows(I).Cells(NumColPrezzoTotale).FormattedValue <> "" Then

                    If TotalePercCalcoloRitenuta = 100 Then
                        TotaleRitenuta = TotaleRitenuta + (PrezzoTotale / 100) * TotalePercRitenuta
                        TotaleImponibileRitenuta = TotaleImponibileRitenuta + PrezzoTotale
                    Else
                        TotaleRitenuta = TotaleRitenuta + (((PrezzoTotale / 100) * TotalePercCalcoloRitenuta) / 100) * TotalePercRitenuta
                        TotaleImponibileRitenuta = TotaleImponibileRitenuta + PrezzoTotale
                    End If

                Else
                    Righe.Rows(I).Cells(NumColRitenuta).Value = False
                End If
            End If

            ' Calcolo del Totale Imponibile Enasarco
            If Righe.Rows(I).Cells(NumColEnasarco).Value = True Then
                ' Same rule as for Ritenuta: a flag without a price is cleared.
                If Righe.Rows(I).Cells(NumColPrezzoTotale).FormattedValue <> "" Then

                    If TotalePercCalcoloEnasarco = 100 Then
                        TotaleEnasarco = TotaleEnasarco + (PrezzoTotale / 100) * TotalePercEnasarco
                        TotaleImponibileEnasarco = TotaleImponibileEnasarco + PrezzoTotale
                    Else
                        TotaleEnasarco = TotaleEnasarco + (((PrezzoTotale / 100) * TotalePercCalcoloEnasarco) / 100) * TotalePercEnasarco
                        TotaleImponibileEnasarco = TotaleImponibileEnasarco + PrezzoTotale
                    End If

                Else
                    Righe.Rows(I).Cells(NumColEnasarco).Value = False
                End If
            End If
        Next I

        ' Verifica su Spese Dati Testata
        If ConvertiInNumero(ImportoSpese.Text) <> 0 And IvaSpese.Text <> "" Then
            ' Header expenses count only when the amount is nonzero and a VAT code is set.
            ' PrezzoTotale is reused to carry the amount into the taxable total after the End If.
            PrezzoTotale = ConvertiInNumero(ImportoSpese.Text)
            ' Aggiorno il Calcolo del Totale Imponibile Ritenuta
            If RitenutaSuSpese.Checked = True Then
                If TotalePercCalcoloRitenuta = 100 Then
                    TotaleRitenuta = TotaleRitenuta + (PrezzoTotale / 100) * TotalePercRitenuta
                    TotaleImponibileRitenuta = TotaleImponibileRitenuta + PrezzoTotale
                Else
                    TotaleRitenuta = TotaleRitenuta + (((PrezzoTotale / 100) * TotalePercCalcoloRitenuta) / 100) * TotalePercRitenuta
                    TotaleImponibileRitenuta = TotaleImponibileRitenuta + PrezzoTotale
                End If

            End If
            ' Aggiorno il Calcolo del Totale Imponibile Enasarco su Spese
            If AbilitaEnasarco.Checked = True And TrovaValoreCodiceIva(IvaSpese.Text) > 0 Then
                If TotalePercCalcoloEnasarco = 100 Then
                    TotaleEnasarco = TotaleEnasarco + (PrezzoTotale / 100) * TotalePercEnasarco
                    TotaleImponibileEnasarco = TotaleImponibileEnasarco + PrezzoTotale
                Else
                    TotaleEnasarco = TotaleEnasarco + (((PrezzoTotale / 100) * TotalePercCalcoloEnasarco) / 100) * TotalePercEnasarco
                    TotaleImponibileEnasarco = TotaleImponibileEnasarco + PrezzoTotale
                End If
            End If
        Else
            ' Zeroing here makes the following addition to TotaleImponibile add nothing when there
            ' are no header expenses.
            PrezzoTotale = 0
        End If

        ' Aggiorno Il Totale Imponibile Indipendente da Spese o Sconti
        TotaleImponibile = TotaleImponibile + PrezzoTotale

        ' Verifica su Spese Dati Incasso Testata
        If ConvertiInNumero(ImportoSpeseIncasso.Text) <> 0 And CodiceIvaSpeseIncasso.Text <> "" Then
            ' Collection expenses follow the same pattern, but their Ritenuta depends on
            ' AbilitaRitenuta instead of RitenutaSuSpese.
            PrezzoTotale = ConvertiInNumero(ImportoSpeseIncasso.Text)
            ' Aggiorno il Calcolo del Totale Imponibile Ritenuta
            If AbilitaRitenuta.Checked = True Then
                If TotalePercCalcoloRitenuta = 100 Then
                    TotaleRitenuta = TotaleRitenuta + (PrezzoTotale / 100) * TotalePercRitenuta
                    TotaleImponibileRitenuta = TotaleImponibileRitenuta + PrezzoTotale
                Else
                    TotaleRitenuta = TotaleRitenuta + (((PrezzoTotale / 100) * TotalePercCalcoloRitenuta) / 100) * TotalePercRitenuta
                    TotaleImponibileRitenuta = TotaleImponibileRitenuta + PrezzoTotale
                End If
            End If
            ' Aggiorno il Calcolo del Totale Imponibile Enasarco su Spese
            If AbilitaEnasarco.Checked = True And TrovaValoreCodiceIva(CodiceIvaSpeseIncasso.Text) > 0 Then
                If TotalePercCalcoloEnasarco = 100 Then
                    TotaleEnasarco = TotaleEnasarco + (PrezzoTotale / 100) * TotalePercEnasarco
                    TotaleImponibileEnasarco = TotaleImponibileEnasarco + PrezzoTotale
                Else
                    TotaleEnasarco = TotaleEnasarco + (((PrezzoTotale / 100) * TotalePercCalcoloEnasarco) / 100) * TotalePercEnasarco
                    TotaleImponibileEnasarco = TotaleImponibileEnasarco + PrezzoTotale
                End If
            End If
        Else
            PrezzoTotale = 0
        End If

        ' Aggiorno il Calcolo del Totale Imponibile
        TotaleImponibile = TotaleImponibile + PrezzoTotale

        ' Formatto i risultati
        If Me.AbilitaRitenuta.Checked = True And TotaleRitenuta <> 0 Then
            ' Levies appear only when enabled and nonzero, and they are shown with a leading minus
            ' as deductions.
            Me.TotaleImponibileRitenuta.Text = FormatNumber(TotaleImponibileRitenuta, g_DecimaliValuta)
            Me.TotaleRitenuta.Text = "-" & FormatNumber(TotaleRitenuta, g_DecimaliValuta)
        End If

        If Me.AbilitaEnasarco.Checked = True And TotaleEnasarco <> 0 Then
            ' If a positive ceiling would be passed by this document plus the year's amount, the
            ' taxable base becomes the remaining room and the levy is recomputed from it. For
            ' example, ceiling 10000, year 9000 and document 3000 gives a base of 1000, and at
            ' rate 8 with PercentualeCalcolo 100 a levy of 80.
            If g_MassimaleEnasarco < (TotaleImponibileEnasarco + Me.TotaleEnasarcoAnnoAnagrafica) And g_MassimaleEnasarco > 0 Then
                TotaleImponibileEnasarco = g_MassimaleEnasarco - Me.TotaleEnasarcoAnnoAnagrafica
                If TotalePercCalcoloEnasarco = 100 Then
                    TotaleEnasarco = (TotaleImponibileEnasarco / 100) * TotalePercEnasarco
                Else
                    TotaleEnasarco = (((TotaleImponibileEnasarco / 100) * TotalePercCalcoloEnasarco) / 100) * TotalePercEnasarco
                End If
            End If
            Me.TotaleImponibileEnasarco.Text = FormatNumber(TotaleImponibileEnasarco, g_DecimaliValuta)
            Me.TotaleEnasarco.Text = "-" & FormatNumber(TotaleEnasarco, g_DecimaliValuta)
        End If

        ' TotaleImponibile is formatted with the euro sign here, and it is read back later by
        ' ConvertiInNumero for the net discount.
        Me.TotaleImponibile.Text = FormatNumber(TotaleImponibile, g_DecimaliValuta) & " €"

        '--------------------------------------------------------------------------------------
        ' Calcolo &  Stampo del Totale IVA
        '--------------------------------------------------------------------------------------

        ImportoDaPagare = 0
        TotaleAccIntraUE = 0
        PrezzoTotale = 0

        ' CompilaGrigliaIva must run before the loop, since the loop reads the rows it builds.
        ' Column 3 of each row is summed as the VAT total, and column 0 supplies the VAT code for
        ' classification.
        Call CompilaGrigliaIva()

        For I = 0 To Me.GrigliaIvaDocumento.RowCount - 1

            ' Columns 2 and 3 are overwritten with their rounded text, so the sum uses the
            ' displayed values.
            Me.GrigliaIvaDocumento.Rows(I).Cells(2).Value = FormatNumber(CDbl(Me.GrigliaIvaDocumento.Rows(I).Cells(2).Value), g_DecimaliValuta)
            Me.GrigliaIvaDocumento.Rows(I).Cells(3).Value = FormatNumber(CDbl(Me.GrigliaIvaDocumento.Rows(I).Cells(3).Value), g_DecimaliValuta)

            ' PrezzoTotale now holds the row's VAT amount, converted implicitly from the formatted
            ' cell text.
            PrezzoTotale = Me.GrigliaIvaDocumento.Rows(I).Cells(3).Value
            ImportoDaPagare = ImportoDaPagare + PrezzoTotale

            ' Calcolo il Totale per chi sta emettendo la Fattura a Ditte Terze (Committente)
            If FatturaDaTerzi = True Then

                ' Only when DaTerzi is checked, VAT on rows whose class equals one of these two
                ' exact strings is collected in TotaleAccIntraUE and subtracted from the net
                ' below.
                ClasseIva = TrovaClasseCodiceIva(Me.GrigliaIvaDocumento.Rows(I).Cells(0).FormattedValue)
                If ClasseIva = "Acq. intra-UE" Or ClasseIva = "N6 - Acq. rev. charge" Then
                    TotaleAccIntraUE = TotaleAccIntraUE + PrezzoTotale
                End If
            End If
        Next

        ' Aggiorno Il Formato del Totale IVA
        Me.TotaleIva.Text = FormatNumber(ImportoDaPagare, g_DecimaliValuta) & " €"

        '--------------------------------------------------------------------------------------
        ' Stampo il  Totale del Documento 
        '--------------------------------------------------------------------------------------

        Me.TotaleDocumento.Text = FormatNumber(TotaleImponibile + ImportoDaPagare, g_DecimaliValuta) & " €"

        ' The net is computed only when there is a deduction, stamp duty or split payment;
        ' otherwise NettoDaPagare stays blank. Each term is rounded first so the net matches the
        ' shown figures.
        If TotaleRitenuta <> 0 Or TotaleEnasarco <> 0 Or TotaleAccIntraUE <> 0 Or SpeseBollo <> 0 Or SplitPayment.Checked = True Then
            ' With split payment the VAT is left out of the net. For example, taxable 1000, VAT
            ' 220 and Ritenuta 200 give 1000 - 200 = 800, while the other branch gives 1220 - 200
            ' = 1020.
            If SplitPayment.Checked = True Then
                Me.NettoDaPagare.Text = FormatNumber(CDbl(FormatNumber(TotaleImponibile, g_DecimaliValuta)) + SpeseBollo - CDbl(FormatNumber(TotaleRitenuta, g_DecimaliValuta)) - _
                                                 CDbl(FormatNumber(TotaleEnasarco, g_DecimaliValuta)) - TotaleAccIntraUE, g_DecimaliValuta) & " €"
            Else
                Me.NettoDaPagare.Text = FormatNumber(CDbl(FormatNumber(TotaleImponibile + ImportoDaPagare, g_DecimaliValuta)) + SpeseBollo - CDbl(FormatNumber(TotaleRitenuta, g_DecimaliValuta)) - _
                                                 CDbl(FormatNumber(TotaleEnasarco, g_DecimaliValuta)) - TotaleAccIntraUE, g_DecimaliValuta) & " €"
            End If

        End If

        ' With XML export checked, the stamp duty added above is taken back out by reparsing the
        ' net just written.
        If SpeseBollo <> 0 And EsportazioneXML.Checked = True Then
            Me.NettoDaPagare.Text = FormatNumber(ConvertiInNumero(Me.NettoDaPagare.Text) - SpeseBollo, g_DecimaliValuta) & " €"
        End If

        ' The adjustment is applied to the net when one exists, otherwise to TotaleDocumento. "+"
        ' adds, and any other non-empty sign subtracts.
        If Me.TipoSottraiAggiungi.Text <> "" Then
            If AggiungiSottrai <> 0 Then
                If ConvertiInNumero(Me.NettoDaPagare.Text) <> 0 Then
                    If Me.TipoSottraiAggiungi.Text = "+" Then
                        Me.NettoDaPagare.Text = FormatNumber(ConvertiInNumero(Me.NettoDaPagare.Text) + AggiungiSottrai, g_DecimaliValuta) & " €"
                    Else
                        Me.NettoDaPagare.Text = FormatNumber(ConvertiInNumero(Me.NettoDaPagare.Text) - AggiungiSottrai, g_DecimaliValuta) & " €"
                    End If
                Else
                    If Me.TipoSottraiAggiungi.Text = "+" Then
                        Me.NettoDaPagare.Text = FormatNumber(ConvertiInNumero(Me.TotaleDocumento.Text) + AggiungiSottrai, g_DecimaliValuta) & " €"
                    Else
                        Me.NettoDaPagare.Text = FormatNumber(ConvertiInNumero(Me.TotaleDocumento.Text) - AggiungiSottrai, g_DecimaliValuta) & " €"
                    End If
                End If
            End If
        End If

        If Me.AbilitaScontoNettoDaPagare.Checked = True Then
            ' The discount cannot be combined with a net that is already computed. In that case it
            ' is cleared, switched off and reported, and the net keeps its value.
            If ConvertiInNumero(Me.NettoDaPagare.Text) <> 0 Then
                ' SCONTO SU TOTALE DOCUMENTO CON NETTO DA PAGARE GIà SPECIFICATO
                Me.PercentualeScontoNettoDaPagare.Text = ""
                Me.AbilitaScontoNettoDaPagare.Checked = False
                MsgBox("Errore: Sconto su Netto da Pagare" & vbLf & vbCr & "Operazione non compatibile con i calcoli del documento, la funzione verrà disabilitata", vbExclamation)
            Else
                ' For a private customer or an empty PartitaIva, the discount applies to the whole
                ' document total. Otherwise it applies to the taxable amount only, and TotaleIva
                ' is added back unchanged.
                If Me.UtentePrivato.Checked = True Or Me.PartitaIva.Text = "" Then
                    Me.NettoDaPagare.Text = FormatNumber(CalcolaSconto(ConvertiInNumero(Me.TotaleDocumento.Text), ConvertiInNumero(Me.PercentualeScontoNettoDaPagare.Text), 0), g_DecimaliValuta) & " €"
                Else
                    Me.NettoDaPagare.Text = FormatNumber(CalcolaSconto(ConvertiInNumero(Me.TotaleImponibile.Text), ConvertiInNumero(Me.PercentualeScontoNettoDaPagare.Text), 0) + ConvertiInNumero(Me.TotaleIva.Text), g_DecimaliValuta) & " €"
                End If

            End If
        End If

        ' The anagrafica updates run last, after every total on the form has been written.
        If Me.AbilitaEnasarco.Checked = True Then
            Call AggiornaEnasarcoAnagrafica()
        End If

        If Me.AbilitaRitenuta.Checked = True Then
            Call AggiornaRitenutaAnagrafica()
        End If

    End Sub
#End Region

End Class
