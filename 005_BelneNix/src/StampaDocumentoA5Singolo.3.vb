' Fills the totals area of the report from the values already shown on F_Documenti's controls.
' AggiornaTotali sets the text and visibility of each pair of caption and amount controls for the
' totals, Bollo, SottraiAggiungi, Ritenuta, SpeseIncasso, Spese and Acconto. It chooses mixed-case
' or upper-case captions from g_SezioneTotaliInMinuscolo. It then calls PosizionaTotali, which
' stacks every visible pair into the two multi-line boxes TextTotali1 and TextLabelTotali1 in a
' fixed order, so the visibility set earlier decides which lines are printed. Detail1_Format
' rewrites each detail row into display form as ActiveReports raises the row's Format event.
Partial Public Class StampaDocumentoA5Singolo
    Inherits DataDynamics.ActiveReports.ActiveReport

    ''' <summary>
    ''' Must run after F_Documenti's totals controls hold their final text, since every caption and
    ''' amount here is copied or derived from them. It ends by calling PosizionaTotali, so a control
    ''' whose visibility changes after this call does not reach the stacked boxes.
    ''' </summary>
    Sub AggiornaTotali()

        ' The same g_SezioneTotaliInMinuscolo switch repeats for every caption below; in the
        ' upper-case branch, free-text descriptions taken from F_Documenti are passed through
        ' UCase.
        If g_SezioneTotaliInMinuscolo = True Then
            LabelTotaleImponibile.Text = "Totale imponibile:"
            LabelTotaleIva.Text = "Totale iva:"
        Else
            LabelTotaleImponibile.Text = "TOTALE IMPONIBILE:"
            LabelTotaleIva.Text = "TOTALE IVA:"
        End If

        ' Two totals are shown when NettoDaPagare is non-zero or the AbilitaScontoNettoDaPagare
        ' box is checked. Example: with netto 950 and documento 1000, Totale1 shows 950 and
        ' Totale2 shows 1000. With netto 0 and the box unchecked, Totale1 shows 1000 and Totale2
        ' is hidden, so PosizionaTotali skips it.
        If ConvertiInNumero(F_Documenti.NettoDaPagare.Text) <> 0 Or F_Documenti.AbilitaScontoNettoDaPagare.Checked = True Then
            LabelTotale2.Visible = True
            If g_SezioneTotaliInMinuscolo = True Then
                LabelTotale1.Text = "Netto da pagare:"
                LabelTotale2.Text = "Totale documento:"
            Else
                LabelTotale1.Text = "NETTO DA PAGARE:"
                LabelTotale2.Text = "TOTALE DOCUMENTO:"
            End If
            Totale2.Visible = True
            Totale2.Text = F_Documenti.TotaleDocumento.Text
            ' PosizionaTotali does not read Totale1, so it stays in its own control; Totale2 is
            ' the one that joins the stacked boxes.
            Totale1.Text = F_Documenti.NettoDaPagare.Text
        Else
            LabelTotale2.Visible = False
            If g_SezioneTotaliInMinuscolo = True Then
                LabelTotale1.Text = "Totale documento:"
            Else
                LabelTotale1.Text = "TOTALE DOCUMENTO:"
            End If
            Totale2.Visible = False
            Totale1.Text = F_Documenti.TotaleDocumento.Text
        End If

        ' ****************************************************************************
        ' Bollo
        ' ****************************************************************************

        If ConvertiInNumero(F_Documenti.ImportoBollo.Text) <> 0 Then
            ' Bollo lines appear only when ImportoBollo converts to a non-zero number; otherwise
            ' both controls are hidden.
            LabelBollo.Visible = True
            Bollo.Visible = True

            If Trim(F_Documenti.NumeroBollo.Text) <> "" Then
                ' The NumeroBollo text is added only when it is not blank after trimming. Example:
                ' description X with number 12 gives "X (n° 12) ", and the colon added below turns
                ' it into "X (n° 12) :". In upper-case mode, UCase also changes the bracketed
                ' part.
                LabelBollo.Text = F_Documenti.DescrizioneBollo.Text + " (n° " + Trim(F_Documenti.NumeroBollo.Text) + ") "
            Else
                LabelBollo.Text = F_Documenti.DescrizioneBollo.Text
            End If


            If g_SezioneTotaliInMinuscolo = True Then
                LabelBollo.Text = LabelBollo.Text + ":"
            Else
                LabelBollo.Text = UCase(LabelBollo.Text) + ":"
            End If

            ' The amount is copied as text with " €" appended rather than reformatted, so it
            ' prints with whatever decimals F_Documenti shows.
            Bollo.Text = F_Documenti.ImportoBollo.Text + " €"

        Else
            LabelBollo.Visible = False
            Bollo.Visible = False

        End If

        ' ****************************************************************************
        ' Sconto in fattura
        ' ****************************************************************************
        If ConvertiInNumero(F_Documenti.ImportoSottraiAggiungi.Text) <> 0 Then
            LabelSottraiAggiungi.Visible = True

            ImportoSottraiAggiungi.Visible = True

            Dim DescrizioneSottraiAggiungi As String = F_Documenti.DescrizioneSottraiAggiungi.Text

            ' Descriptions longer than 15 characters are cut to their first 15; shorter ones are
            ' kept whole.
            If Len(DescrizioneSottraiAggiungi) > 15 Then DescrizioneSottraiAggiungi = Mid(DescrizioneSottraiAggiungi, 1, 15)

            If g_SezioneTotaliInMinuscolo = True Then
                LabelSottraiAggiungi.Text = DescrizioneSottraiAggiungi & ":"
            Else
                LabelSottraiAggiungi.Text = UCase(DescrizioneSottraiAggiungi) & ":"
            End If

            ' Only the exact text "Sottrai" adds a minus sign; any other TipoSottraiAggiungi text
            ' prints the amount unsigned. Example: 20 with Sottrai prints "-20 €".
            If F_Documenti.TipoSottraiAggiungi.Text = "Sottrai" Then
                ImportoSottraiAggiungi.Text = "-" & F_Documenti.ImportoSottraiAggiungi.Text & " €"

            Else
                ImportoSottraiAggiungi.Text = F_Documenti.ImportoSottraiAggiungi.Text & " €"
            End If

        Else
            LabelSottraiAggiungi.Visible = False
            ImportoSottraiAggiungi.Visible = False

        End If

        ' ****************************************************************************
        ' Ritenuta
        ' ****************************************************************************
        If F_Documenti.AbilitaRitenuta.Checked = True Then
            ' When AbilitaRitenuta is unchecked, none of this block runs. The two Ritenuta
            ' controls then keep the visibility and text they had before the call, and
            ' PosizionaTotali includes them only if they were already visible.
            LabelTotaleRitenuta.Visible = True
            TotaleRitenuta.Visible = True
            Dim DescrizioneTotale As String

            ' A PercentualeCalcoloRitenuta of exactly 100 shows F_Documenti's
            ' TotaleImponibileRitenuta text as the base. Any other value shows that percentage of
            ' it, recomputed and formatted with g_DecimaliValuta.
            If ConvertiInNumero(F_Documenti.PercentualeCalcoloRitenuta.Text) = 100 Then
                DescrizioneTotale = " (" & F_Documenti.PercentualeRitenuta.Text & "% su " & F_Documenti.TotaleImponibileRitenuta.Text & " €):"
                If g_SezioneTotaliInMinuscolo = True Then
                    LabelTotaleRitenuta.Text = "(R) Rit. " & DescrizioneTotale

                Else
                    LabelTotaleRitenuta.Text = "(R) RIT. " & DescrizioneTotale

                End If


            Else
                ' Example: base 1000, PercentualeRitenuta 20 and PercentualeCalcoloRitenuta 50
                ' give 1000 / 100 * 50 = 500. The caption then reads "(R) Rit.  (20% su 500 €):",
                ' with 500 printed to g_DecimaliValuta decimals.
                DescrizioneTotale = " (" & F_Documenti.PercentualeRitenuta.Text & "% su " _
                                    & FormatNumber(ConvertiInNumero(F_Documenti.TotaleImponibileRitenuta.Text) / 100 * ConvertiInNumero(F_Documenti.PercentualeCalcoloRitenuta.Text), g_DecimaliValuta) & " €):"
                If g_SezioneTotaliInMinuscolo = True Then
                    LabelTotaleRitenuta.Text = "(R) Rit. " & DescrizioneTotale

                Else
                    LabelTotaleRitenuta.Text = "(R) RIT. " & DescrizioneTotale

                End If

            End If

            ' The withholding amount itself is copied as text from TotaleRitenuta and is not
            ' recomputed here.
            TotaleRitenuta.Text = F_Documenti.TotaleRitenuta.Text + " €"
        End If

        ' spese incasso

        LabelSpeseIncasso.Visible = False
        ' Both expense lines and their subtotal start hidden and empty on each call, so a line
        ' shows only if its amount passes the tests below. The SpeseIncasso and Spese texts are
        ' also read back later when computing TotaleImportiImponibili.
        SpeseIncasso.Visible = False
        LabelSpeseIncasso.Text = ""
        SpeseIncasso.Text = ""

        LabelSpese.Visible = False
        Spese.Visible = False
        LabelSpese.Text = ""
        Spese.Text = ""

        LabelTotaleImportiImponibili.Visible = False
        TotaleImportiImponibili.Visible = False

        LabelSpeseIncasso.Text = ""
        SpeseIncasso.Text = ""

        Dim ImportoSpeseIncasso As Double
        Dim ImportoSpese As Double

        ' With IvaInclusa unchecked, the expense amounts are used as entered. When it is checked,
        ' each amount is passed through SottraiIva together with the value TrovaValoreCodiceIva
        ' returns for that expense's own code, CodiceIvaSpeseIncasso or IvaSpese. That result is
        ' what is then tested, printed and subtracted below.
        If F_Documenti.IvaInclusa.Checked = False Then
            ImportoSpeseIncasso = ConvertiInNumero(F_Documenti.ImportoSpeseIncasso.Text)
            ImportoSpese = ConvertiInNumero(F_Documenti.ImportoSpese.Text)
        Else
            ImportoSpeseIncasso = SottraiIva(ConvertiInNumero(F_Documenti.ImportoSpeseIncasso.Text), TrovaValoreCodiceIva(F_Documenti.CodiceIvaSpeseIncasso.Text))
            ImportoSpese = SottraiIva(ConvertiInNumero(F_Documenti.ImportoSpese.Text), TrovaValoreCodiceIva(F_Documenti.IvaSpese.Text))
        End If


        ' The TotaleImportiImponibili subtotal is shown when at least one expense amount is
        ' non-zero; each expense line then also passes its own separate test.
        If ImportoSpeseIncasso <> 0 Or ImportoSpese <> 0 Then
            If ImportoSpeseIncasso <> 0 Then

                LabelSpeseIncasso.Visible = True
                SpeseIncasso.Visible = True
                Dim DescrizioneSpeseIncasso As String = F_Documenti.DescrizioneSpeseIncasso.Text
                ' Expense descriptions are cut to 18 characters, a longer limit than the 15 used
                ' for SottraiAggiungi.
                If Len(DescrizioneSpeseIncasso) > 18 Then DescrizioneSpeseIncasso = Mid(DescrizioneSpeseIncasso, 1, 18)

                If g_SezioneTotaliInMinuscolo = True Then
                    ' The "(C.I. code)" suffix is added whenever GrigliaIvaDocumento does not have
                    ' exactly one row, which includes the case where it has none.
                    If F_Documenti.GrigliaIvaDocumento.RowCount = 1 Then
                        LabelSpeseIncasso.Text = DescrizioneSpeseIncasso

                    Else
                        LabelSpeseIncasso.Text = DescrizioneSpeseIncasso &
                                                 " (C.I. " &
                                                 F_Documenti.CodiceIvaSpeseIncasso.Text &
                                                 ")"
                    End If

                Else
                    If F_Documenti.GrigliaIvaDocumento.RowCount = 1 Then
                        LabelSpeseIncasso.Text = UCase(DescrizioneSpeseIncasso)

                    Else
                        LabelSpeseIncasso.Text = UCase(DescrizioneSpeseIncasso) &
                                                 " (C.I. " &
                                                 F_Documenti.CodiceIvaSpeseIncasso.Text &
                                                 ")"
                    End If

                End If

                ' When AbilitaRitenuta is checked, the caption ends with " (R):", the same tag
                ' that opens the Ritenuta caption.
                If F_Documenti.AbilitaRitenuta.Checked = True Then
                    LabelSpeseIncasso.Text = LabelSpeseIncasso.Text + " (R):"

                Else
                    LabelSpeseIncasso.Text = LabelSpeseIncasso.Text + ":"

                End If

                ' Unlike Bollo, this amount is reformatted from the number, which is the
                ' SottraiIva result when IvaInclusa is checked.
                SpeseIncasso.Text = FormatNumber(ImportoSpeseIncasso, g_DecimaliValuta) & " €"


            End If
            ' Same steps as for SpeseIncasso, but using DescrizioneSpese and the IvaSpese code.
            If ImportoSpese <> 0 Then

                LabelSpese.Visible = True
                Spese.Visible = True
                Dim DescrizioneSpese As String = F_Documenti.DescrizioneSpese.Text

                If Len(DescrizioneSpese) > 18 Then DescrizioneSpese = Mid(DescrizioneSpese, 1, 18)

                If g_SezioneTotaliInMinuscolo = True Then
                    If F_Documenti.GrigliaIvaDocumento.RowCount = 1 Then
                        LabelSpese.Text = DescrizioneSpese

                    Else
                        LabelSpese.Text = DescrizioneSpese &
                                          " (C.I. " &
                                          F_Documenti.IvaSpese.Text &
                                          ")"
                    End If

                Else
                    If F_Documenti.GrigliaIvaDocumento.RowCount = 1 Then
                        LabelSpese.Text = UCase(DescrizioneSpese)

                    Else
                        LabelSpese.Text = UCase(DescrizioneSpese) &
                                          " (C.I. " &
                                          F_Documenti.IvaSpese.Text &
                                          ")"
                    End If

                End If
                If F_Documenti.AbilitaRitenuta.Checked = True Then
                    LabelSpese.Text = LabelSpese.Text + " (R):"

                Else
                    LabelSpese.Text = LabelSpese.Text + ":"

                End If

                Spese.Text = FormatNumber(ImportoSpese, g_DecimaliValuta) & " €"


            End If
            LabelTotaleImportiImponibili.Visible = True
            TotaleImportiImponibili.Visible = True

            If g_SezioneTotaliInMinuscolo = True Then
                LabelTotaleImportiImponibili.Text = "Totale importi imponibili:"
            Else
                LabelTotaleImportiImponibili.Text = "TOTALE IMPORTI IMPONIBILI:"
            End If

            ' Subtracts both expenses from TotaleImponibile, reading them back from the formatted
            ' SpeseIncasso and Spese texts rather than from the local doubles. The values
            ' subtracted are therefore the ones rounded to g_DecimaliValuta. Example: imponibile
            ' 1000 with expenses of 2 and 10 gives 988.
            TotaleImportiImponibili.Text = FormatNumber(ConvertiInNumero(F_Documenti.TotaleImponibile.Text) -
                                                        ConvertiInNumero(SpeseIncasso.Text) -
                                                        ConvertiInNumero(Spese.Text), g_DecimaliValuta) & " €"


        End If

        ' TotaleImponibile and TotaleIva are filled on every call, but their visibility is not set
        ' here. PosizionaTotali prints them only if they are already visible.
        TotaleImponibile.Text = F_Documenti.TotaleImponibile.Text
        TotaleIva.Text = F_Documenti.TotaleIva.Text
        ' ****************************************************************************
        ' aggiunto il visualizzatore dell'acconto
        ' ****************************************************************************
        If ConvertiInNumero(F_Documenti.ImportoAcconto.Text) <> 0 Then
            ' The Acconto lines are shown only for a non-zero ImportoAcconto, and the caption uses
            ' DescrizioneAcconto untruncated. When the amount is zero, the controls keep their
            ' earlier visibility.
            TotaleAcconto.Visible = True

            If g_SezioneTotaliInMinuscolo = True Then
                LabelTotaleAcconto.Text = F_Documenti.DescrizioneAcconto.Text & ":"
            Else
                LabelTotaleAcconto.Text = UCase(F_Documenti.DescrizioneAcconto.Text) & ":"

            End If
            LabelTotaleAcconto.Visible = True
            TotaleAcconto.Text = F_Documenti.ImportoAcconto.Text + " €"
        End If

        ' Must come after every Visible flag and text above is final, because PosizionaTotali only
        ' reads these controls.
        PosizionaTotali()

    End Sub

    ''' <summary>
    ''' Builds two parallel columns: each visible amount goes into TextTotali1 and its caption into
    ''' TextLabelTotali1 in the same step, so line n of one matches line n of the other. It appends
    ''' to whatever text the boxes already hold without clearing them first. The order of the blocks
    ''' below is the printed order.
    ''' </summary>
    Sub PosizionaTotali()
        If TotaleImportiImponibili.Visible = True Then
            ' While a box is still empty, the value is placed without a leading vbCrLf; later
            ' values are preceded by one. Example: with only TotaleImponibile and TotaleIva
            ' visible and both boxes starting empty, TextTotali1 becomes the imponibile text, then
            ' vbCrLf, then the IVA text.
            If TextTotali1.Text <> "" Then
                TextTotali1.Text = TextTotali1.Text + vbCrLf + TotaleImportiImponibili.Text
                TextLabelTotali1.Text = TextLabelTotali1.Text + vbCrLf + LabelTotaleImportiImponibili.Text

            Else
                TextTotali1.Text = TotaleImportiImponibili.Text
                TextLabelTotali1.Text = LabelTotaleImportiImponibili.Text

            End If
        End If
        If Spese.Visible = True Then
            If TextTotali1.Text <> "" Then
                TextTotali1.Text = TextTotali1.Text + vbCrLf + Spese.Text
                TextLabelTotali1.Text = TextLabelTotali1.Text + vbCrLf + LabelSpese.Text

            Else
                TextTotali1.Text = Spese.Text
                TextLabelTotali1.Text = LabelSpese.Text

            End If
        End If
        If SpeseIncasso.Visible = True Then
            If TextTotali1.Text <> "" Then
                TextTotali1.Text = TextTotali1.Text + vbCrLf + SpeseIncasso.Text
                TextLabelTotali1.Text = TextLabelTotali1.Text + vbCrLf + LabelSpeseIncasso.Text

            Else
                TextTotali1.Text = SpeseIncasso.Text
                TextLabelTotali1.Text = LabelSpeseIncasso.Text

            End If
        End If
        If TotaleImponibile.Visible = True Then
            If TextTotali1.Text <> "" Then
                TextTotali1.Text = TextTotali1.Text + vbCrLf + TotaleImponibile.Text
                TextLabelTotali1.Text = TextLabelTotali1.Text + vbCrLf + LabelTotaleImponibile.Text

            Else
                TextTotali1.Text = TotaleImponibile.Text
                TextLabelTotali1.Text = LabelTotaleImponibile.Text

            End If
        End If

        If TotaleIva.Visible = True Then
            If TextTotali1.Text <> "" Then
                TextTotali1.Text = TextTotali1.Text + vbCrLf + TotaleIva.Text
                TextLabelTotali1.Text = TextLabelTotali1.Text + vbCrLf + LabelTotaleIva.Text

            Else
                TextTotali1.Text = TotaleIva.Text
                TextLabelTotali1.Text = LabelTotaleIva.Text

            End If
        End If

        If Totale2.Visible = True Then
            If TextTotali1.Text <> "" Then
                TextTotali1.Text = TextTotali1.Text + vbCrLf + Totale2.Text
                TextLabelTotali1.Text = TextLabelTotali1.Text + vbCrLf + LabelTotale2.Text

            Else
                TextTotali1.Text = Totale2.Text
                TextLabelTotali1.Text = LabelTotale2.Text

            End If
        End If

        If TotaleRitenuta.Visible = True Then
            If TextTotali1.Text <> "" Then
                TextTotali1.Text = TextTotali1.Text + vbCrLf + TotaleRitenuta.Text
                TextLabelTotali1.Text = TextLabelTotali1.Text + vbCrLf + LabelTotaleRitenuta.Text

            Else
                TextTotali1.Text = TotaleRitenuta.Text
                TextLabelTotali1.Text = LabelTotaleRitenuta.Text

            End If
        End If

        If Bollo.Visible = True Then
            If TextTotali1.Text <> "" Then
                TextTotali1.Text = TextTotali1.Text + vbCrLf + Bollo.Text
                TextLabelTotali1.Text = TextLabelTotali1.Text + vbCrLf + LabelBollo.Text

            Else
                TextTotali1.Text = Bollo.Text
                TextLabelTotali1.Text = LabelBollo.Text

            End If
        End If

        If ImportoSottraiAggiungi.Visible = True Then
            If TextTotali1.Text <> "" Then
                TextTotali1.Text = TextTotali1.Text + vbCrLf + ImportoSottraiAggiungi.Text
                TextLabelTotali1.Text = TextLabelTotali1.Text + vbCrLf + LabelSottraiAggiungi.Text

            Else
                TextTotali1.Text = ImportoSottraiAggiungi.Text
                TextLabelTotali1.Text = LabelSottraiAggiungi.Text

            End If
        End If


        If TotaleAcconto.Visible = True Then
            If TextTotali1.Text <> "" Then
                TextTotali1.Text = TextTotali1.Text + vbCrLf + TotaleAcconto.Text
                TextLabelTotali1.Text = TextLabelTotali1.Text + vbCrLf + LabelTotaleAcconto.Text

            Else
                TextTotali1.Text = TotaleAcconto.Text
                TextLabelTotali1.Text = LabelTotaleAcconto.Text

            End If
        End If

    End Sub


    ''' <summary>
    ''' Runs for each detail row before it prints, rewriting the row's quantity, unit price and
    ''' total texts into display form.
    ''' </summary>
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
        Qta1.Text = FormatNumber(ConvertiInNumero(Qta1.Text), g_DecimaliQta)

        ' The printed unit price is the CalcolaSconto result for the price and both row values
        ' Sconto1_1 and Sconto2_1, not the raw price, and it is formatted with g_DecimaliPrezzo.
        PrezzoUnitario1.Text = FormatNumber(CalcolaSconto(ConvertiInNumero(PrezzoUnitario1.Text), ConvertiInNumero(Sconto1_1.Text), ConvertiInNumero(Sconto2_1.Text)), g_DecimaliPrezzo)

        PrezzoTotale1.Text = FormatNumber(ConvertiInNumero(PrezzoTotale1.Text), g_DecimaliValuta)
        ' These zero tests run on the already formatted text, so a value that rounds to zero
        ' prints as blank. Example: a quantity of 0.004 with g_DecimaliQta set to 2 formats to
        ' zero at two decimals, and the cell is then emptied.
        If ConvertiInNumero(Qta1.Text) = 0 Then Qta1.Text = ""
        If ConvertiInNumero(PrezzoUnitario1.Text) = 0 Then PrezzoUnitario1.Text = ""
        If ConvertiInNumero(PrezzoTotale1.Text) = 0 Then PrezzoTotale1.Text = ""

        ' Ritenuta  al 29/07/2018
        If F_Documenti.AbilitaRitenuta.Checked = True Then

            ' LabelRitenuta1 marks rows whose Ritenuta1 box is checked. When AbilitaRitenuta is
            ' unchecked, the label's visibility is left as it was for that row.
            If Ritenuta1.Checked = True Then
                LabelRitenuta1.Visible = True
            Else
                LabelRitenuta1.Visible = False
            End If
        End If

    End Sub

    Private Sub PageFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format

    End Sub

End Class
