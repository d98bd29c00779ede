' Fills the totals section of the report from the amounts and settings on F_Documenti, then stacks
' the visible totals into text columns. AggiornaTotali decides, for each amount (net to pay, stamp
' duty, add/subtract adjustment, withholding, collection and other expenses, deposit), whether its
' label and value controls are shown and what they read. g_SezioneTotaliInMinuscolo chooses
' between mixed-case and upper-case labels throughout. AggiornaTotali ends by calling
' PosizionaTotali, which reads only the Visible flags and Text of those controls, so it must run
' after them. PosizionaTotali copies each shown value and its label, line by line, into two
' identical pairs of columns.
Imports DataDynamics.ActiveReports.Document
Imports BelneNix.FunzioniGenerali

Partial Public Class StampaDocumentoA5Doppio
    Inherits DataDynamics.ActiveReports.ActiveReport

    ''' <summary>
    ''' Reads each amount from F_Documenti as text, tests it for zero through ConvertiInNumero, and
    ''' mostly copies the text as shown. Only the withholding base and the imponibili total are
    ''' computed here.
    ''' </summary>
    Sub AggiornaTotali()

        Dim DettaglioRitenuta As String
        ' These are Doubles despite the suffix; they are formatted later with FormatNumber and
        ' g_DecimaliValuta.
        Dim TotaleSpeseIncassoFormattato, TotaleSpeseFormattato As Double
        Dim StringaDescr As String

        If g_SezioneTotaliInMinuscolo = True Then
            LabelTotaleImponibile.Text = "Totale imponibile:"
            LabelTotaleIva.Text = "Totale iva:"
        Else
            LabelTotaleImponibile.Text = "TOTALE IMPONIBILE:"
            LabelTotaleIva.Text = "TOTALE IVA:"
        End If

        ' A nonzero net amount or the checked net-discount box switches to two-line mode. Totale1
        ' and Totale2_2 then show the net to pay, and Totale2 shows the document total, made
        ' visible so PosizionaTotali lists it. Otherwise Totale2 is hidden and Totale1/Totale2_2
        ' show the document total.
        If ConvertiInNumero(F_Documenti.NettoDaPagare.Text) <> 0 Or F_Documenti.AbilitaScontoNettoDaPagare.Checked = True Then
            LabelTotale2.Visible = True
            If g_SezioneTotaliInMinuscolo = True Then
                LabelTotale1.Text = "Netto da pagare:"
                LabelTotale2_2.Text = "Netto da pagare:"
                LabelTotale2.Text = "Totale documento:"
            Else
                LabelTotale1.Text = "NETTO DA PAGARE:"
                LabelTotale2_2.Text = "NETTO DA PAGARE:"
                LabelTotale2.Text = "TOTALE DOCUMENTO:"
            End If
            Totale2.Visible = True
            Totale2.Text = F_Documenti.TotaleDocumento.Text
            Totale1.Text = F_Documenti.NettoDaPagare.Text
            Totale2_2.Text = F_Documenti.NettoDaPagare.Text
        Else
            LabelTotale2.Visible = False
            If g_SezioneTotaliInMinuscolo = True Then
                LabelTotale1.Text = "Totale documento:"
                LabelTotale2_2.Text = "Totale documento:"
            Else
                LabelTotale1.Text = "TOTALE DOCUMENTO:"
                LabelTotale2_2.Text = "TOTALE DOCUMENTO:"
            End If
            Totale2.Visible = False
            Totale1.Text = F_Documenti.TotaleDocumento.Text
            Totale2_2.Text = F_Documenti.TotaleDocumento.Text
        End If

        If ConvertiInNumero(F_Documenti.ImportoBollo.Text) <> 0 Then
            LabelBollo.Visible = True
            Bollo.Visible = True
            ' The stamp number is added only when it is non-blank after trimming. For example,
            ' description "Bollo" and number " 12 " give "Bollo (n° 12) ", which then gets ":"
            ' appended. The upper-case branch upper-cases the whole composed text.
            If Trim(F_Documenti.NumeroBollo.Text) <> "" Then
                LabelBollo.Text = F_Documenti.DescrizioneBollo.Text & " (n° " & Trim(F_Documenti.NumeroBollo.Text) & ") "
            Else
                LabelBollo.Text = F_Documenti.DescrizioneBollo.Text
            End If
            If g_SezioneTotaliInMinuscolo = True Then
                LabelBollo.Text = LabelBollo.Text & ":"
            Else
                LabelBollo.Text = UCase(LabelBollo.Text) & ":"
            End If
            Bollo.Text = F_Documenti.ImportoBollo.Text & " €"
        Else
            LabelBollo.Visible = False
            Bollo.Visible = False
        End If

        If ConvertiInNumero(F_Documenti.ImportoSottraiAggiungi.Text) <> 0 Then
            LabelSottraiAggiungi.Visible = True
            ImportoSottraiAggiungi.Visible = True
            StringaDescr = F_Documenti.DescrizioneSottraiAggiungi.Text
            ' Long descriptions are cut to their first 15 characters before the colon is added, so
            ' a 20-character description prints as 15 characters plus ":".
            If Len(StringaDescr) > 15 Then
                StringaDescr = Mid(StringaDescr, 1, 15)
            End If
            If g_SezioneTotaliInMinuscolo = True Then
                LabelSottraiAggiungi.Text = StringaDescr & ":"
            Else
                LabelSottraiAggiungi.Text = UCase(StringaDescr) & ":"
            End If
            ' Only the exact text "Sottrai" gets a leading minus; any other type prints the amount
            ' unsigned.
            If F_Documenti.TipoSottraiAggiungi.Text = "Sottrai" Then
                ImportoSottraiAggiungi.Text = "-" & F_Documenti.ImportoSottraiAggiungi.Text & " €"
            Else
                ImportoSottraiAggiungi.Text = F_Documenti.ImportoSottraiAggiungi.Text & " €"
            End If
        Else
            LabelSottraiAggiungi.Visible = False
            ImportoSottraiAggiungi.Visible = False
        End If

        If F_Documenti.AbilitaRitenuta.Checked = True Then
            LabelTotaleRitenuta.Visible = True
            TotaleRitenuta.Visible = True
            ' At 100 the base is printed as entered. Otherwise it is scaled by the calculation
            ' percentage: a base of 1000 at 20 gives 1000 / 100 * 20 = 200, formatted to
            ' g_DecimaliValuta decimals.
            If ConvertiInNumero(F_Documenti.PercentualeCalcoloRitenuta.Text) = 100 Then
                DettaglioRitenuta = " (" & F_Documenti.PercentualeRitenuta.Text & "% su " & F_Documenti.TotaleImponibileRitenuta.Text & " €):"
                If g_SezioneTotaliInMinuscolo = True Then
                    LabelTotaleRitenuta.Text = "(R) Rit. " & DettaglioRitenuta
                Else
                    LabelTotaleRitenuta.Text = "(R) RIT. " & DettaglioRitenuta
                End If
            Else
                DettaglioRitenuta = " (" & F_Documenti.PercentualeRitenuta.Text & "% su " & FormatNumber(ConvertiInNumero(F_Documenti.TotaleImponibileRitenuta.Text) / 100 * ConvertiInNumero(F_Documenti.PercentualeCalcoloRitenuta.Text), g_DecimaliValuta) & " €):"
                If g_SezioneTotaliInMinuscolo = True Then
                    LabelTotaleRitenuta.Text = "(R) Rit. " & DettaglioRitenuta
                Else
                    LabelTotaleRitenuta.Text = "(R) RIT. " & DettaglioRitenuta
                End If
            End If
            ' The withholding amount is copied from F_Documenti, not recalculated from the base
            ' shown in the label.
            TotaleRitenuta.Text = F_Documenti.TotaleRitenuta.Text & " €"
        End If

        'SPESE INCASSO
        LabelSpeseIncasso.Visible = False
        SpeseIncasso.Visible = False
        LabelSpeseIncasso.Text = ""
        SpeseIncasso.Text = ""
        'spese
        LabelSpese.Visible = False
        Spese.Visible = False
        LabelSpese.Text = ""
        Spese.Text = ""
        LabelTotaleImportiImponibili.Visible = False
        TotaleImportiImponibili.Visible = False
        LabelSpeseIncasso.Text = ""
        SpeseIncasso.Text = ""
        ' Unchecked, the amounts are used as entered. Checked, each goes through SottraiIva with
        ' the value TrovaValoreCodiceIva returns for its own code, so the two expenses can use
        ' different codes.
        If F_Documenti.IvaInclusa.Checked <> True Then
            TotaleSpeseIncassoFormattato = ConvertiInNumero(F_Documenti.ImportoSpeseIncasso.Text)
            TotaleSpeseFormattato = ConvertiInNumero(F_Documenti.ImportoSpese.Text)
        Else
            TotaleSpeseIncassoFormattato = SottraiIva(ConvertiInNumero(F_Documenti.ImportoSpeseIncasso.Text), TrovaValoreCodiceIva(F_Documenti.CodiceIvaSpeseIncasso.Text))
            'spese
            TotaleSpeseFormattato = SottraiIva(ConvertiInNumero(F_Documenti.ImportoSpese.Text), TrovaValoreCodiceIva(F_Documenti.IvaSpese.Text))
        End If

        ' Runs only if at least one expense is nonzero. It then shows the summary row and
        ' whichever expense rows are nonzero.
        If (TotaleSpeseIncassoFormattato <> 0 Or TotaleSpeseFormattato <> 0) Then
            'spese incasso
            If TotaleSpeseIncassoFormattato <> 0 Then

                LabelSpeseIncasso.Visible = True
                SpeseIncasso.Visible = True
                StringaDescr = F_Documenti.DescrizioneSpeseIncasso.Text
                ' Expense descriptions allow 18 characters, more than the 15 used for the
                ' add/subtract label.
                If Len(StringaDescr) > 18 Then
                    StringaDescr = Mid(StringaDescr, 1, 18)
                End If
                If g_SezioneTotaliInMinuscolo = True Then
                    ' With a single row in GrigliaIvaDocumento the code is left out. With more
                    ' rows "(C.I. code)" is appended, so the reader can tell which code the
                    ' expense falls under.
                    If F_Documenti.GrigliaIvaDocumento.RowCount = 1 Then
                        LabelSpeseIncasso.Text = StringaDescr
                    Else
                        LabelSpeseIncasso.Text = StringaDescr & " (C.I. " & F_Documenti.CodiceIvaSpeseIncasso.Text & ")"
                    End If
                Else
                    If F_Documenti.GrigliaIvaDocumento.RowCount = 1 Then
                        LabelSpeseIncasso.Text = UCase(StringaDescr)
                    Else
                        LabelSpeseIncasso.Text = UCase(StringaDescr) & " (C.I. " & F_Documenti.CodiceIvaSpeseIncasso.Text & ")"
                    End If
                End If

                ' The "(R)" marker pairs the expense with the "(R) Rit." withholding line shown
                ' when withholding is enabled.
                If F_Documenti.AbilitaRitenuta.Checked = True Then
                    LabelSpeseIncasso.Text = LabelSpeseIncasso.Text & " (R):"
                Else
                    LabelSpeseIncasso.Text = LabelSpeseIncasso.Text & ":"
                End If

                ' The label gets its colon above, and the value is reformatted from the Double so
                ' both layouts show g_DecimaliValuta decimals.
                SpeseIncasso.Text = FormatNumber(TotaleSpeseIncassoFormattato, g_DecimaliValuta) & " €"
            End If
            'spese
            If TotaleSpeseFormattato <> 0 Then

                LabelSpese.Visible = True
                Spese.Visible = True
                ' Same steps as the collection-expense row, using DescrizioneSpese and the
                ' IvaSpese code.
                StringaDescr = F_Documenti.DescrizioneSpese.Text
                If Len(StringaDescr) > 18 Then
                    StringaDescr = Mid(StringaDescr, 1, 18)
                End If
                If g_SezioneTotaliInMinuscolo = True Then
                    If F_Documenti.GrigliaIvaDocumento.RowCount = 1 Then
                        LabelSpese.Text = StringaDescr
                    Else
                        LabelSpese.Text = StringaDescr & " (C.I. " & F_Documenti.IvaSpese.Text & ")"
                    End If
                Else
                    If F_Documenti.GrigliaIvaDocumento.RowCount = 1 Then
                        LabelSpese.Text = UCase(StringaDescr)
                    Else
                        LabelSpese.Text = UCase(StringaDescr) & " (C.I. " & F_Documenti.IvaSpese.Text & ")"
                    End If
                End If

                If F_Documenti.AbilitaRitenuta.Checked = True Then
                    LabelSpese.Text = LabelSpese.Text & " (R):"
                Else
                    LabelSpese.Text = LabelSpese.Text & ":"
                End If

                Spese.Text = FormatNumber(TotaleSpeseFormattato, g_DecimaliValuta) & " €"
            End If

            ' The summary row is shown whenever this block runs, even if only one expense is
            ' nonzero.
            LabelTotaleImportiImponibili.Visible = True
            TotaleImportiImponibili.Visible = True
            If g_SezioneTotaliInMinuscolo = True Then
                LabelTotaleImportiImponibili.Text = "Totale importi imponibili:"
            Else
                LabelTotaleImportiImponibili.Text = "TOTALE IMPORTI IMPONIBILI:"
            End If
            ' Subtracts the displayed expense texts, parsed back by ConvertiInNumero, from the
            ' total imponibile. A hidden row is "" from the reset above. For example, imponibile
            ' 1000 with expenses of 10 and 2 parsed back gives 988.
            TotaleImportiImponibili.Text = FormatNumber((ConvertiInNumero(F_Documenti.TotaleImponibile.Text)) - ConvertiInNumero(SpeseIncasso.Text) - ConvertiInNumero(Spese.Text), g_DecimaliValuta) & " €"


        End If

        ' Imponibile and IVA are always copied. Their Visible flags are not changed here, so
        ' PosizionaTotali lists them according to whatever visibility they already have.
        TotaleImponibile.Text = F_Documenti.TotaleImponibile.Text

        TotaleIva.Text = F_Documenti.TotaleIva.Text

        ' The deposit row is shown only for a nonzero amount. Its description is used untruncated,
        ' unlike the expense and adjustment labels.
        If (ConvertiInNumero(F_Documenti.ImportoAcconto.Text)) <> 0 Then
            TotaleAcconto.Visible = True
            If g_SezioneTotaliInMinuscolo = True Then
                LabelTotaleAcconto.Text = F_Documenti.DescrizioneAcconto.Text & ":"
            Else
                LabelTotaleAcconto.Text = UCase(F_Documenti.DescrizioneAcconto.Text) & ":"
            End If
            LabelTotaleAcconto.Visible = True
            TotaleAcconto.Text = F_Documenti.ImportoAcconto.Text & " €"
        End If


        ' Must come last, because PosizionaTotali decides what to list solely from the Visible
        ' flags set above.
        PosizionaTotali()

    End Sub

''' <summary>
''' Lists the visible totals in a fixed order, each block using the same pattern. If the value
''' column already has text, a CRLF plus the value is appended, and the label is appended to the
''' label column in step. Otherwise both are set. Label lines therefore match value lines only while
''' each value and label is a single line. Both column pairs receive the same lines, and nothing
''' here clears them first.
''' </summary>
Public Sub PosizionaTotali()

    ' The imponibili summary comes first, ahead of the expense rows it was derived from.
    If TotaleImportiImponibili.Visible = True Then
        If TextTotali1.Text <> "" Then
            TextTotali1.Text = TextTotali1.Text & vbCrLf & TotaleImportiImponibili.Text
            TextLabelTotali1.Text = TextLabelTotali1.Text & vbCrLf & LabelTotaleImportiImponibili.Text
        Else
            TextTotali1.Text = TotaleImportiImponibili.Text
            TextLabelTotali1.Text = LabelTotaleImportiImponibili.Text
        End If
        If TextTotali2.Text <> "" Then
            TextTotali2.Text = TextTotali2.Text & vbCrLf & TotaleImportiImponibili.Text
            TextLabelTotali2.Text = TextLabelTotali2.Text & vbCrLf & LabelTotaleImportiImponibili.Text
        Else
            TextTotali2.Text = TotaleImportiImponibili.Text
            TextLabelTotali2.Text = LabelTotaleImportiImponibili.Text
        End If
    End If
    ' Other expenses are listed before collection expenses, the reverse of the order in which
    ' AggiornaTotali fills them.
    If Spese.Visible = True Then
        If TextTotali1.Text <> "" Then
            TextTotali1.Text = TextTotali1.Text & vbCrLf & Spese.Text
            TextLabelTotali1.Text = TextLabelTotali1.Text & vbCrLf & LabelSpese.Text
        Else
            TextTotali1.Text = Spese.Text
            TextLabelTotali1.Text = LabelSpese.Text
        End If
        If TextTotali2.Text <> "" Then
            TextTotali2.Text = TextTotali2.Text & vbCrLf & Spese.Text
            TextLabelTotali2.Text = TextLabelTotali2.Text & vbCrLf & LabelSpese.Text
        Else
            TextTotali2.Text = Spese.Text
            TextLabelTotali2.Text = LabelSpese.Text
        End If
    End If
    ' Collection expenses follow, using the same append pattern.
    If SpeseIncasso.Visible = True Then
        If TextTotali1.Text <> "" Then
            TextTotali1.Text = TextTotali1.Text & vbCrLf & SpeseIncasso.Text
            TextLabelTotali1.Text = TextLabelTotali1.Text & vbCrLf & LabelSpeseIncasso.Text
        Else
            TextTotali1.Text = SpeseIncasso.Text
            TextLabelTotali1.Text = LabelSpeseIncasso.Text
        End If
        If TextTotali2.Text <> "" Then
            TextTotali2.Text = TextTotali2.Text & vbCrLf & SpeseIncasso.Text
            TextLabelTotali2.Text = TextLabelTotali2.Text & vbCrLf & LabelSpeseIncasso.Text
        Else
            TextTotali2.Text = SpeseIncasso.Text
            TextLabelTotali2.Text = LabelSpeseIncasso.Text
        End If
    End If
    ' Taxable total and VAT follow the expense rows.
    If TotaleImponibile.Visible = True Then
        If TextTotali1.Text <> "" Then
            TextTotali1.Text = TextTotali1.Text & vbCrLf & TotaleImponibile.Text
            TextLabelTotali1.Text = TextLabelTotali1.Text & vbCrLf & LabelTotaleImponibile.Text
        Else
            TextTotali1.Text = TotaleImponibile.Text
            TextLabelTotali1.Text = LabelTotaleImponibile.Text
        End If
        If TextTotali2.Text <> "" Then
            TextTotali2.Text = TextTotali2.Text & vbCrLf & TotaleImponibile.Text
            TextLabelTotali2.Text = TextLabelTotali2.Text & vbCrLf & LabelTotaleImponibile.Text
        Else
            TextTotali2.Text = TotaleImponibile.Text
            TextLabelTotali2.Text = LabelTotaleImponibile.Text
        End If
    End If
    If TotaleIva.Visible = True Then
        If TextTotali1.Text <> "" Then
            TextTotali1.Text = TextTotali1.Text & vbCrLf & TotaleIva.Text
            TextLabelTotali1.Text = TextLabelTotali1.Text & vbCrLf & LabelTotaleIva.Text
        Else
            TextTotali1.Text = TotaleIva.Text
            TextLabelTotali1.Text = LabelTotaleIva.Text
        End If
        If TextTotali2.Text <> "" Then
            TextTotali2.Text = TextTotali2.Text & vbCrLf & TotaleIva.Text
            TextLabelTotali2.Text = TextLabelTotali2.Text & vbCrLf & LabelTotaleIva.Text
        Else
            TextTotali2.Text = TotaleIva.Text
            TextLabelTotali2.Text = LabelTotaleIva.Text
        End If
    End If
    ' Totale2 is visible only in net-to-pay mode, so the document total appears in these columns
    ' only then. The final amount in Totale1/Totale2_2 is not placed here.
    If Totale2.Visible = True Then
        If TextTotali1.Text <> "" Then
            TextTotali1.Text = TextTotali1.Text & vbCrLf & Totale2.Text
            TextLabelTotali1.Text = TextLabelTotali1.Text & vbCrLf & LabelTotale2.Text
        Else
            TextTotali1.Text = Totale2.Text
            TextLabelTotali1.Text = LabelTotale2.Text
        End If
        If TextTotali2.Text <> "" Then
            TextTotali2.Text = TextTotali2.Text & vbCrLf & Totale2.Text
            TextLabelTotali2.Text = TextLabelTotali2.Text & vbCrLf & LabelTotale2.Text
        Else
            TextTotali2.Text = Totale2.Text
            TextLabelTotali2.Text = LabelTotale2.Text
        End If
    End If

    ' Withholding is listed after the document total.
    If TotaleRitenuta.Visible = True Then
        If TextTotali1.Text <> "" Then
            TextTotali1.Text = TextTotali1.Text & vbCrLf & TotaleRitenuta.Text
            TextLabelTotali1.Text = TextLabelTotali1.Text & vbCrLf & LabelTotaleRitenuta.Text
        Else
            TextTotali1.Text = TotaleRitenuta.Text
            TextLabelTotali1.Text = LabelTotaleRitenuta.Text
        End If
        If TextTotali2.Text <> "" Then
            TextTotali2.Text = TextTotali2.Text & vbCrLf & TotaleRitenuta.Text
            TextLabelTotali2.Text = TextLabelTotali2.Text & vbCrLf & LabelTotaleRitenuta.Text
        Else
            TextTotali2.Text = TotaleRitenuta.Text
            TextLabelTotali2.Text = LabelTotaleRitenuta.Text
        End If
    End If

    ' The stamp and the add/subtract adjustment follow the withholding line.
    If Bollo.Visible = True Then
        If TextTotali1.Text <> "" Then
            TextTotali1.Text = TextTotali1.Text & vbCrLf & Bollo.Text
            TextLabelTotali1.Text = TextLabelTotali1.Text & vbCrLf & LabelBollo.Text
        Else
            TextTotali1.Text = Bollo.Text
            TextLabelTotali1.Text = LabelBollo.Text
        End If
        If TextTotali2.Text <> "" Then
            TextTotali2.Text = TextTotali2.Text & vbCrLf & Bollo.Text
            TextLabelTotali2.Text = TextLabelTotali2.Text & vbCrLf & LabelBollo.Text
        Else
            TextTotali2.Text = Bollo.Text
            TextLabelTotali2.Text = LabelBollo.Text
        End If
    End If

    If ImportoSottraiAggiungi.Visible = True Then
        If TextTotali1.Text <> "" Then
            TextTotali1.Text = TextTotali1.Text & vbCrLf & ImportoSottraiAggiungi.Text
            TextLabelTotali1.Text = TextLabelTotali1.Text & vbCrLf & LabelSottraiAggiungi.Text
        Else
            TextTotali1.Text = ImportoSottraiAggiungi.Text
            TextLabelTotali1.Text = LabelSottraiAggiungi.Text
        End If
        If TextTotali2.Text <> "" Then
            TextTotali2.Text = TextTotali2.Text & vbCrLf & ImportoSottraiAggiungi.Text
            TextLabelTotali2.Text = TextLabelTotali2.Text & vbCrLf & LabelSottraiAggiungi.Text
        Else
            TextTotali2.Text = ImportoSottraiAggiungi.Text
            TextLabelTotali2.Text = LabelSottraiAggiungi.Text
        End If
    End If
    ' The deposit is always the last line when shown.
    If TotaleAcconto.Visible = True Then
        If TextTotali1.Text <> "" Then
            TextTotali1.Text = TextTotali1.Text & vbCrLf & TotaleAcconto.Text
            TextLabelTotali1.Text = TextLabelTotali1.Text & vbCrLf & LabelTotaleAcconto.Text
        Else
            TextTotali1.Text = TotaleAcconto.Text
            TextLabelTotali1.Text = LabelTotaleAcconto.Text
        End If
        If TextTotali2.Text <> "" Then
            TextTotali2.Text = TextTotali2.Text & vbCrLf & TotaleAcconto.Text
            TextLabelTotali2.Text = TextLabelTotali2.Text & vbCrLf & LabelTotaleAcconto.Text
        Else
            TextTotali2.Text = TotaleAcconto.Text
            TextLabelTotali2.Text = LabelTotaleAcconto.Text
        End If
    End If

End Sub

End Class
