' Prints the totals block of a document report built on ActiveReports, taking nearly every value
' from the open F_Documenti form and not from the data source. ReportStart opens a MySQL reader on
' the document row as the report's data source, attaches the VAT and due-date subreports, and
' fills the agent, payment and bank lines through CaricaBancaPagamento and InserisciBanca.
' ReportHeader1_Format then chooses how due dates are shown, fills each separate total field and
' its label, and ends by calling PosizionaTotali, which stacks the visible totals into two
' parallel multi-line text boxes. Every label follows the global g_SezioneTotaliInMinuscolo flag
' for mixed case or upper case.
Imports MySql.Data.MySqlClient
Imports DataDynamics
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

Public Class SRTotali
    Inherits DataDynamics.ActiveReports.ActiveReport

    ''' <summary>
    ''' Holds the query text built in ReportStart.
    ''' </summary>
    Dim sqlString As String
    ''' <summary>
    ''' Reader over the TabellaDocumenti row of this document; it becomes the report's DataSource,
    ''' so it is left open after ReportStart for the report to read from.
    ''' </summary>
    Dim reader As MySqlDataReader
    ''' <summary>
    ''' Connection belonging to this report, opened in ReportStart from g_StringaConnessioneDB; it
    ''' carries the reader above, apart from the global ConnessioneDB that CaricaBancaPagamentoOLD
    ''' uses.
    ''' </summary>
    Dim ConnessioneDBTMP As New MySqlConnection
    Dim i As Integer
    ''' <summary>
    ''' Subreport instances created with the report and attached to the SubReportIva and
    ''' SubReportScadenze controls in ReportStart.
    ''' </summary>
    Dim SottoReportIva As New SSIva
    Dim SottoReportScadenze As New SRScadenze

    ''' <summary>
    ''' Runs before any section is formatted. It opens the connection, binds the document row, wires
    ''' the subreports and sets the agent and bank lines, none of which depend on section layout.
    ''' </summary>
    Private Sub StampaGenericaV_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        ConnessioneDBTMP.ConnectionString = g_StringaConnessioneDB
        ConnessioneDBTMP.Open()

        ' Val reads the leading number of the form's index text, so empty or non-numeric text
        ' gives 0 in the query.
        sqlString = "Select * FROM TabellaDocumenti where Indice = " & Val(F_Documenti.Indice.Text)
        Dim cmd As New MySqlCommand(sqlString, ConnessioneDBTMP)
        reader = cmd.ExecuteReader()

        Me.DataSource = reader
        SubReportIva.Report = SottoReportIva
        SubReportScadenze.Report = SottoReportScadenze

        'TOTALI
        If F_Documenti.TipologiaParametriDocumento.Text = "Preventivo" Then
            LabelScadenze.Visible = False
            SubReportScadenze.Visible = False
        End If

        ' The print option is stored per document code, so the key is the fixed prefix plus
        ' CodiceDocumento. The agent group header is shown only when the option is on and the form
        ' shows a non-empty agent, as "code - name".
        If Converti10(LeggiVarInteger("F_OpzioniStampaDocumento_StampaAgente_" & F_Documenti.CodiceDocumento.Text)) = True Then
            If F_Documenti.Agente.Visible = True And F_Documenti.Agente.Text <> "" Then
                GroupHeader1.Visible = True
                Agente.Text = F_Documenti.CodiceAgente.Text & " - " & F_Documenti.Agente.Text
            End If
        End If

        ' Both bank lines are shown when either the own bank or the customer/supplier bank has a
        ' description, and are hidden otherwise. Their text is filled later by
        ' CaricaBancaPagamento.
        If F_Documenti.Banca.Text <> "" Or F_Documenti.DescrizioneBancaCliente.Text <> "" Then
            BancaRiga1.Visible = True
            BancaRiga2.Visible = True
        Else
            BancaRiga1.Visible = False
            BancaRiga2.Visible = False
        End If

        ' Must follow the visibility choice above, which it leaves untouched for BancaRiga1 and
        ' BancaRiga2; it only writes their text and sets Pagamento and RigheBanca.
        CaricaBancaPagamento()

    End Sub

    Private Sub Detail1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Detail1.Format
    End Sub

    Private Sub PageFooter1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Fills every individual total field and label from the form, then hands them to
    ''' PosizionaTotali. The order matters: PosizionaTotali reads the Visible and Text values set
    ''' here, so every change to a total must be made before the call at the end.
    ''' </summary>
    Private Sub ReportHeader1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportHeader1.Format

        Dim Iva As String
        Dim VarTappo As String
        Dim TotaleImponibileEsente As Boolean
        Dim TotaleImponibileEscluso As Boolean
        Dim TotaleImponibileNonImponibile As Boolean
        Dim Contatore As Integer
        Dim TotaleImponibileNonImponibileValore As Double



        ' Row count picks the due-date layout. With 0 to 4 rows, or more than 8, the subreport is
        ' used, subject to the hiding rules below. With 5 to 8 rows the subreport is hidden and
        ' CaricaScadenze fills the fixed fields Scadenza1..8 instead. For example, 3 rows use the
        ' subreport and 6 rows use the fixed fields.
        If F_Documenti.GrigliaScadenze.RowCount <= 4 Or F_Documenti.GrigliaScadenze.RowCount > 8 Then
            SubReportScadenze.Visible = True
            Line7.Visible = False


            ' An empty CreaCreditoDebito on the form means no due dates are printed at all. The
            ' same happens when the user has ticked NascondiScadenzeInStampa.
            If F_Documenti.CreaCreditoDebito.Text <> "" Then
                If F_Documenti.NascondiScadenzeInStampa.Checked = True Then
                    LabelScadenze.Visible = False
                    SubReportScadenze.Visible = False
                    Line2.Visible = False
                Else
                    ' A single installment whose date equals the document date is not printed as a
                    ' due date. DateValue fails if either value is not a readable date.
                    If F_Documenti.GrigliaScadenze.RowCount = 1 Then
                        If DateValue(F_Documenti.DataDocumento.Text) = DateValue(F_Documenti.GrigliaScadenze.Rows(0).Cells(0).Value) Then
                            LabelScadenze.Visible = False
                            SubReportScadenze.Visible = False
                            Line2.Visible = False
                        End If
                    End If
                End If
            Else
                LabelScadenze.Visible = False
                SubReportScadenze.Visible = False
                Line2.Visible = False
            End If

        Else
            ' 5 to 8 rows: the fixed fields are used. CaricaScadenze applies the same hiding rules
            ' itself before filling them.
            SubReportScadenze.Visible = False
            CaricaScadenze()
        End If

        ' Line8 is hidden when the payment description is empty or only spaces.
        If Trim(F_Documenti.Pagamento.Text) = "" Then
            Line8.Visible = False
        End If


        'LabelTotali
        If g_SezioneTotaliInMinuscolo = True Then
            LabelTotaleImponibile.Text = "Totale imponibile:"
            LabelTotaleIva.Text = "Totale iva:"
        Else
            LabelTotaleImponibile.Text = "TOTALE IMPONIBILE:"
            LabelTotaleIva.Text = "TOTALE IVA:"
        End If

        'Nuove defizioni:04/2014

        TotaleImponibileEsente = False
        TotaleImponibileEscluso = False
        TotaleImponibileNonImponibile = False
        TotaleImponibileNonImponibileValore = 0
        ' TotaleImponibile2 starts hidden and is shown only when the loop below finds at least one
        ' exempt, excluded or non-taxable VAT row. The flags and sum above are reset for the same
        ' reason.
        TotaleImponibile2.Visible = False

        ' Each VAT summary row is classed by its code in column 0. The amounts in column 2 of the
        ' N3, N1 and N4 rows are summed into one value. Example: rows coded 22% on 1000, N4 on 200
        ' and N1 on 50 set the Esente and Escluso flags and give a sum of 250.
        For Contatore = 0 To F_Documenti.GrigliaIvaDocumento.RowCount - 1
            VarTappo = TrovaClasseCodiceIva(F_Documenti.GrigliaIvaDocumento.Rows(Contatore).Cells(0).FormattedValue)
            ' Rows of class "Imponibile" are skipped. Any class other than the three listed is
            ' ignored as well and adds nothing to the sum.
            If VarTappo <> "Imponibile" Then
                Select Case VarTappo
                    Case "N3 - Non imponibile"
                        TotaleImponibileNonImponibile = True
                        TotaleImponibileNonImponibileValore += ConvertiInNumeroPerDB(F_Documenti.GrigliaIvaDocumento.Rows(Contatore).Cells(2).FormattedValue)
                    Case "N1 - Escluso"
                        TotaleImponibileEscluso = True
                        TotaleImponibileNonImponibileValore += ConvertiInNumeroPerDB(F_Documenti.GrigliaIvaDocumento.Rows(Contatore).Cells(2).FormattedValue)
                    Case "N4 - Esente"
                        TotaleImponibileEsente = True
                        TotaleImponibileNonImponibileValore += ConvertiInNumeroPerDB(F_Documenti.GrigliaIvaDocumento.Rows(Contatore).Cells(2).FormattedValue)
                End Select
            End If
        Next


        ' The label lists the flagged classes in a fixed order: non imp., esclusi, esenti.
        ' Example: Escluso and Esente set gives "Tot. importi esclusi esenti iva:", or the
        ' upper-case form when g_SezioneTotaliInMinuscolo is False.
        If TotaleImponibileNonImponibile = True Or TotaleImponibileEscluso = True Or TotaleImponibileEsente = True Then
            If g_SezioneTotaliInMinuscolo = True Then
                LabelTotaleImponibile2.Text = "Tot. importi "
                If TotaleImponibileNonImponibile = True Then
                    LabelTotaleImponibile2.Text = LabelTotaleImponibile2.Text & "non imp. "
                End If
                If TotaleImponibileEscluso = True Then
                    LabelTotaleImponibile2.Text = LabelTotaleImponibile2.Text & "esclusi "
                End If
                If TotaleImponibileEsente = True Then
                    LabelTotaleImponibile2.Text = LabelTotaleImponibile2.Text & "esenti "
                End If
                LabelTotaleImponibile2.Text = LabelTotaleImponibile2.Text & "iva:"
            Else
                LabelTotaleImponibile2.Text = "TOT. IMPORTI "
                If TotaleImponibileNonImponibile = True Then
                    LabelTotaleImponibile2.Text = LabelTotaleImponibile2.Text & "NON IMP. "
                End If
                If TotaleImponibileEscluso = True Then
                    LabelTotaleImponibile2.Text = LabelTotaleImponibile2.Text & "ESCLUSI "
                End If
                If TotaleImponibileEsente = True Then
                    LabelTotaleImponibile2.Text = LabelTotaleImponibile2.Text & "ESENTI "
                End If
                LabelTotaleImponibile2.Text = LabelTotaleImponibile2.Text & "IVA:"
            End If

            ' The summed value is formatted with g_DecimaliValuta decimals and the euro sign; the
            ' same sum is later taken out of TotaleImponibile.
            TotaleImponibile2.Text = FormatNumber(ConvertiInNumeroPerDB(TotaleImponibileNonImponibileValore), g_DecimaliValuta) & " €"
            TotaleImponibile2.Visible = True
        End If


        ' With a non-zero net payable amount, or the net discount enabled, two totals are shown:
        ' Totale1 gets the net payable and Totale2 the document total. Otherwise only Totale1
        ' shows the document total. PosizionaTotali stacks Totale2 but not Totale1, so Totale1
        ' stays in its own field.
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

        ' The stamp-duty label is the form's description, followed by " (n° X) " when a stamp
        ' number is given, then a colon. It is upper-cased when mixed case is off.
        If ConvertiInNumero(F_Documenti.ImportoBollo.Text) <> 0 Then
            LabelBollo.Visible = True
            Bollo.Visible = True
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

        ' The add/subtract description is cut to its first 15 characters so the label fits.
        If ConvertiInNumero(F_Documenti.ImportoSottraiAggiungi.Text) <> 0 Then
            LabelSottraiAggiungi.Visible = True
            ImportoSottraiAggiungi.Visible = True
            Dim tmp As String
            tmp = F_Documenti.DescrizioneSottraiAggiungi.Text
            If Len(tmp) > 15 Then
                tmp = Mid(tmp, 1, 15)
            End If
            If g_SezioneTotaliInMinuscolo = True Then
                LabelSottraiAggiungi.Text = tmp & ":"
            Else
                LabelSottraiAggiungi.Text = UCase(tmp) & ":"
            End If
            ' Only the exact text "Sottrai" prints the amount with a leading minus; any other type
            ' prints it as entered.
            If F_Documenti.TipoSottraiAggiungi.Text = "Sottrai" Then
                ImportoSottraiAggiungi.Text = "-" & F_Documenti.ImportoSottraiAggiungi.Text & " €"
            Else
                ImportoSottraiAggiungi.Text = F_Documenti.ImportoSottraiAggiungi.Text & " €"
            End If
        Else
            LabelSottraiAggiungi.Visible = False
            ImportoSottraiAggiungi.Visible = False
        End If


        ' Withholding line. When the calculation percentage is 100, the taxable base is shown as
        ' typed on the form. Otherwise the base is scaled: base 1000 at calculation percentage 50
        ' gives 1000 / 100 * 50 = 500, so the label reads " (rate% su 500 €):" with
        ' g_DecimaliValuta decimals.
        If F_Documenti.AbilitaRitenuta.Checked = True Then

            LabelTotaleRitenuta.Visible = True
            TotaleRitenuta.Visible = True

            If ConvertiInNumero(F_Documenti.PercentualeCalcoloRitenuta.Text) = 100 Then
                Iva = " (" & F_Documenti.PercentualeRitenuta.Text & "% su " & F_Documenti.TotaleImponibileRitenuta.Text & " €):"

                If g_SezioneTotaliInMinuscolo = True Then
                    LabelTotaleRitenuta.Text = "(R) Rit. " & Iva
                Else
                    LabelTotaleRitenuta.Text = "(R) RIT. " & Iva
                End If
            Else
                Iva = " (" & F_Documenti.PercentualeRitenuta.Text & "% su " & FormatNumber((ConvertiInNumero(F_Documenti.TotaleImponibileRitenuta.Text) / 100 * ConvertiInNumero(F_Documenti.PercentualeCalcoloRitenuta.Text)), g_DecimaliValuta) & " €):"

                If g_SezioneTotaliInMinuscolo = True Then
                    LabelTotaleRitenuta.Text = "(R) Rit. " & Iva
                Else
                    LabelTotaleRitenuta.Text = "(R) RIT. " & Iva
                End If
            End If

            TotaleRitenuta.Text = F_Documenti.TotaleRitenuta.Text & " €"
        End If


        ' Same scheme as the withholding line above, using the Enasarco rate, base and calculation
        ' percentage.
        If F_Documenti.AbilitaEnasarco.Checked = True Then
            LabelTotaleEnasarco.Visible = True
            TotaleEnasarco.Visible = True

            If ConvertiInNumero(F_Documenti.PercentualeCalcoloEnasarco.Text) = 100 Then
                Iva = " (" & F_Documenti.PercentualeEnasarco.Text & "% su " & F_Documenti.TotaleImponibileEnasarco.Text & " €):"
                If g_SezioneTotaliInMinuscolo = True Then
                    LabelTotaleEnasarco.Text = "(E) Enas. " & Iva
                Else
                    LabelTotaleEnasarco.Text = "(E) ENAS. " & Iva
                End If
            Else
                Iva = " (" & F_Documenti.PercentualeEnasarco.Text & "% su " & FormatNumber((ConvertiInNumero(F_Documenti.TotaleImponibileEnasarco.Text) / 100 * ConvertiInNumero(F_Documenti.PercentualeCalcoloEnasarco.Text)), g_DecimaliValuta) & " €):"
                If g_SezioneTotaliInMinuscolo = True Then
                    LabelTotaleEnasarco.Text = "(E) Enas. " & Iva
                Else
                    LabelTotaleEnasarco.Text = "(E) ENAS. " & Iva
                End If
            End If
            TotaleEnasarco.Text = F_Documenti.TotaleEnasarco.Text & " €"
        End If


        ' Both charge lines and the taxable-total line start hidden and empty. They are shown
        ' below only for non-zero amounts, so a document without charges adds no rows in
        ' PosizionaTotali.
        LabelSpeseIncasso.Visible = False
        SpeseIncasso.Visible = False
        LabelSpeseIncasso.Text = ""
        SpeseIncasso.Text = ""
        LabelSpese.Visible = False
        Spese.Visible = False
        LabelSpese.Text = ""
        Spese.Text = ""
        Dim VarSpeseIncasso As Double
        Dim VarSpese As Double
        LabelTotaleImportiImponibili.Visible = False
        TotaleImportiImponibili.Visible = False
        LabelSpeseIncasso.Text = ""
        SpeseIncasso.Text = ""


        ' When prices include VAT, each charge is reduced with SottraiIva using the rate of its
        ' own VAT code from TrovaValoreCodiceIva. Without included VAT, the amounts are used as
        ' entered.
        If F_Documenti.IvaInclusa.Checked = False Then
            VarSpeseIncasso = ConvertiInNumero(F_Documenti.ImportoSpeseIncasso.Text)
            VarSpese = ConvertiInNumero(F_Documenti.ImportoSpese.Text)
        Else
            VarSpeseIncasso = SottraiIva(ConvertiInNumero(F_Documenti.ImportoSpeseIncasso.Text), TrovaValoreCodiceIva(F_Documenti.CodiceIvaSpeseIncasso.Text))
            VarSpese = SottraiIva(ConvertiInNumero(F_Documenti.ImportoSpese.Text), TrovaValoreCodiceIva(F_Documenti.IvaSpese.Text))
        End If


        ' Either charge being non-zero also shows the separate "taxable amounts" line. That line
        ' equals the taxable total minus the displayed charges.
        If VarSpeseIncasso <> 0 Or VarSpese <> 0 Then

            If VarSpeseIncasso <> 0 Then
                LabelSpeseIncasso.Visible = True
                SpeseIncasso.Visible = True
                Dim tmp As String
                tmp = F_Documenti.DescrizioneSpeseIncasso.Text
                ' The description is cut to 18 characters. The VAT code is added as " (C.I. code)"
                ' only when the document has more than one VAT row, because with a single row the
                ' code is unambiguous.
                If Len(tmp) > 18 Then
                    tmp = Mid(tmp, 1, 18)
                End If
                If g_SezioneTotaliInMinuscolo = True Then
                    If F_Documenti.GrigliaIvaDocumento.RowCount = 1 Then
                        LabelSpeseIncasso.Text = tmp
                    Else
                        LabelSpeseIncasso.Text = tmp & " (C.I. " & F_Documenti.CodiceIvaSpeseIncasso.Text & ")"
                    End If
                Else
                    If F_Documenti.GrigliaIvaDocumento.RowCount = 1 Then
                        LabelSpeseIncasso.Text = UCase(tmp)
                    Else
                        LabelSpeseIncasso.Text = UCase(tmp) & " (C.I. " & F_Documenti.CodiceIvaSpeseIncasso.Text & ")"
                    End If
                End If
                ' Suffix rules for collection charges: ritenuta only gives " (R):"; Enasarco only
                ' gives " (E):" when the charge's VAT rate is above 0, else ":"; both give "
                ' (R|E):" with a rate above 0, else " (R):"; neither gives ":".
                If F_Documenti.AbilitaRitenuta.Checked = True Or F_Documenti.AbilitaEnasarco.Checked = True Then
                    If F_Documenti.AbilitaRitenuta.Checked = True And F_Documenti.AbilitaEnasarco.Checked = False Then
                        LabelSpeseIncasso.Text = LabelSpeseIncasso.Text & " (R):"
                    ElseIf F_Documenti.AbilitaRitenuta.Checked = False And F_Documenti.AbilitaEnasarco.Checked = True Then
                        If TrovaValoreCodiceIva(F_Documenti.CodiceIvaSpeseIncasso.Text) > 0 Then
                            LabelSpeseIncasso.Text = LabelSpeseIncasso.Text & " (E):"
                        Else
                            LabelSpeseIncasso.Text = LabelSpeseIncasso.Text & ":"
                        End If
                    ElseIf F_Documenti.AbilitaRitenuta.Checked = True And F_Documenti.AbilitaEnasarco.Checked = True Then
                        If TrovaValoreCodiceIva(F_Documenti.CodiceIvaSpeseIncasso.Text) > 0 Then
                            LabelSpeseIncasso.Text = LabelSpeseIncasso.Text & " (R|E):"
                        Else
                            LabelSpeseIncasso.Text = LabelSpeseIncasso.Text & " (R):"
                        End If
                    End If
                Else
                    LabelSpeseIncasso.Text = LabelSpeseIncasso.Text & ":"
                End If
                SpeseIncasso.Text = FormatNumber(VarSpeseIncasso, g_DecimaliValuta) & " €"
            End If

            If VarSpese <> 0 Then
                LabelSpese.Visible = True
                Spese.Visible = True
                Dim tmp As String
                tmp = F_Documenti.DescrizioneSpese.Text
                If Len(tmp) > 18 Then
                    tmp = Mid(tmp, 1, 18)
                End If
                If g_SezioneTotaliInMinuscolo = True Then
                    If F_Documenti.GrigliaIvaDocumento.RowCount = 1 Then
                        LabelSpese.Text = tmp
                    Else
                        LabelSpese.Text = tmp & " (C.I. " & F_Documenti.IvaSpese.Text & ")"
                    End If
                Else
                    If F_Documenti.GrigliaIvaDocumento.RowCount = 1 Then
                        LabelSpese.Text = UCase(tmp)
                    Else
                        LabelSpese.Text = UCase(tmp) & " (C.I. " & F_Documenti.IvaSpese.Text & ")"
                    End If
                End If
                ' Transport/other charges use RitenutaSuSpese instead of AbilitaRitenuta. So with
                ' ritenuta enabled, RitenutaSuSpese unchecked and Enasarco off, no branch matches
                ' and no suffix, not even the colon, is added.
                If F_Documenti.AbilitaRitenuta.Checked = True Or F_Documenti.AbilitaEnasarco.Checked = True Then
                    If F_Documenti.RitenutaSuSpese.Checked = True And F_Documenti.AbilitaEnasarco.Checked = False Then
                        LabelSpese.Text = LabelSpese.Text & " (R):"
                    ElseIf F_Documenti.RitenutaSuSpese.Checked = False And F_Documenti.AbilitaEnasarco.Checked = True Then
                        If TrovaValoreCodiceIva(F_Documenti.IvaSpese.Text) > 0 Then
                            LabelSpese.Text = LabelSpese.Text & " (E):"
                        Else
                            LabelSpese.Text = LabelSpese.Text & ":"
                        End If
                    ElseIf F_Documenti.RitenutaSuSpese.Checked = True And F_Documenti.AbilitaEnasarco.Checked = True Then
                        If TrovaValoreCodiceIva(F_Documenti.IvaSpese.Text) > 0 Then
                            LabelSpese.Text = LabelSpese.Text & " (R|E):"
                        Else
                            LabelSpese.Text = LabelSpese.Text & " (R):"
                        End If

                    End If
                Else
                    LabelSpese.Text = LabelSpese.Text & ":"
                End If
                Spese.Text = FormatNumber(VarSpese, g_DecimaliValuta) & " €"
            End If

            LabelTotaleImportiImponibili.Visible = True
            TotaleImportiImponibili.Visible = True
            If g_SezioneTotaliInMinuscolo = True Then
                LabelTotaleImportiImponibili.Text = "Totale importi imponibili:"
            Else
                LabelTotaleImportiImponibili.Text = "TOTALE IMPORTI IMPONIBILI:"
            End If
            ' The displayed charge texts are converted back to numbers and subtracted from the
            ' form's taxable total. Example: 1000 taxable, collection charges showing 5 and other
            ' charges showing 20 give 975 with g_DecimaliValuta decimals. A hidden charge has
            ' empty text here.
            TotaleImportiImponibili.Text = FormatNumber(ConvertiInNumero(F_Documenti.TotaleImponibile.Text) - ConvertiInNumero(SpeseIncasso.Text) - ConvertiInNumero(Spese.Text), g_DecimaliValuta) & " €"

            'Separare il totale imponibile se presente spese incasso o spese trasporto

        End If

        ' The printed taxable total leaves out the exempt, excluded and non-taxable amounts summed
        ' earlier. Example: form total 1250 with 250 from N-class rows prints 1000.
        TotaleImponibile.Text = F_Documenti.TotaleImponibile.Text

        If TotaleImponibileNonImponibileValore <> 0 Then
            TotaleImponibile.Text = FormatNumber(ConvertiInNumero(TotaleImponibile.Text) - TotaleImponibileNonImponibileValore, g_DecimaliValuta) & " €"
        End If


        TotaleIva.Text = F_Documenti.TotaleIva.Text

        ' The down payment is shown only for a non-zero amount; its label is the form's
        ' description plus a colon.
        If ConvertiInNumero(F_Documenti.ImportoAcconto.Text) <> 0 Then
            TotaleAcconto.Visible = True
            If g_SezioneTotaliInMinuscolo = True Then
                LabelTotaleAcconto.Text = F_Documenti.DescrizioneAcconto.Text & ":"
            Else
                LabelTotaleAcconto.Text = UCase(F_Documenti.DescrizioneAcconto.Text) & ":"
            End If
            LabelTotaleAcconto.Visible = True
            TotaleAcconto.Text = F_Documenti.ImportoAcconto.Text & " €"
        End If

        ' Must be the last step, because it stacks fields according to the Visible and Text values
        ' set above.
        PosizionaTotali()

    End Sub

    Private Sub PageHeader1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub GroupHeader1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupHeader1.Format
    End Sub

    Private Sub GroupHeader2_Format(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub


    ''' <summary>
    ''' Writes one bank into BancaRiga1 as "Banca: description  -  branch" and appends IBAN and BIC
    ''' to BancaRiga2. "ClienteFornitore" uses the counterpart's bank and "Propria" the company's
    ''' own. Any other value, or an empty bank description, leaves both lines unchanged.
    ''' </summary>
    Public Sub InserisciBanca(ByVal Quale As String)
        Select Case Quale
            Case "ClienteFornitore"
                If F_Documenti.DescrizioneBancaCliente.Text <> "" Then
                    BancaRiga1.Text = "Banca: " & F_Documenti.DescrizioneBancaCliente.Text
                    If F_Documenti.AgenziaBancaCliente.Text <> "" Then
                        BancaRiga1.Text = BancaRiga1.Text & "  -  " & F_Documenti.AgenziaBancaCliente.Text
                    End If
                    If F_Documenti.IbanBancaCliente.Text <> "" Then
                        ' BancaRiga2 is appended to, not replaced, so it keeps any earlier text.
                        ' With no IBAN but a BIC, the line starts with "  -  BIC:".
                        ' CaricaBancaPagamento calls this at most once per run, since its branches
                        ' exclude each other.
                        BancaRiga2.Text = BancaRiga2.Text & "Iban:" & F_Documenti.IbanBancaCliente.Text
                    End If
                    If F_Documenti.BicBancaCliente.Text <> "" Then
                        BancaRiga2.Text = BancaRiga2.Text & "  -  BIC:" & F_Documenti.BicBancaCliente.Text
                    End If
                End If
            Case "Propria"
                If F_Documenti.Banca.Text <> "" Then
                    BancaRiga1.Text = "Banca: " & F_Documenti.Banca.Text
                    If F_Documenti.Agenzia.Text <> "" Then
                        BancaRiga1.Text = BancaRiga1.Text & "  -  " & F_Documenti.Agenzia.Text
                    End If
                    If F_Documenti.Iban.Text <> "" Then
                        BancaRiga2.Text = BancaRiga2.Text & "Iban:" & F_Documenti.Iban.Text
                    End If
                    If F_Documenti.Bic.Text <> "" Then
                        BancaRiga2.Text = BancaRiga2.Text & "  -  BIC:" & F_Documenti.Bic.Text
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Sets the payment line, picks which bank to print, and joins the bank lines into RigheBanca.
    ''' The bank choice depends on whether due dates are automatic, the payment type, and the
    ''' order/supplier flags.
    ''' </summary>
    Public Sub CaricaBancaPagamento()
        Dim TuttiUguali As Boolean = True
        Dim ControlloPrimoValore As Integer
        Dim VarValoreToglieMostra As String = ""
        Dim salta As Boolean = True


        ' A payment description on the form is printed as is. Without one, manual due dates may
        ' supply it, but only when every non-empty value in column 3 is the same.
        If F_Documenti.Pagamento.Text <> "" Then
            Pagamento.Visible = True
            Pagamento.Text = "Pagamento: " & F_Documenti.Pagamento.Text
        Else
            If F_Documenti.ScadenzeManuali.Checked = True Then
                ' Blank cells are skipped. The first differing non-empty value sets salta to False
                ' and stops the scan. Example: "X", "", "X" prints "Pagamento: X"; "X", "Y" prints
                ' nothing.
                For ControlloPrimoValore = 0 To F_Documenti.GrigliaScadenze.RowCount - 1
                    If F_Documenti.GrigliaScadenze.Rows(ControlloPrimoValore).Cells(3).FormattedValue <> "" Then
                        If VarValoreToglieMostra <> "" Then
                            If VarValoreToglieMostra <> F_Documenti.GrigliaScadenze.Rows(ControlloPrimoValore).Cells(3).FormattedValue Then
                                salta = False
                                Exit For
                            End If
                        End If
                        VarValoreToglieMostra = F_Documenti.GrigliaScadenze.Rows(ControlloPrimoValore).Cells(3).FormattedValue
                    End If
                Next

                If VarValoreToglieMostra <> "" And salta = True Then
                    Pagamento.Visible = True
                    Pagamento.Text = "Pagamento: " & VarValoreToglieMostra
                End If

            End If
        End If

        ' Select Case on the check state: Case False covers manual due dates, and Case
        ' TuttiUguali, which is always True, covers automatic ones.
        Select Case F_Documenti.ScadenzeAutomatiche.Checked
            Case False
                ' Manual due dates use the own bank when a bank code is set and no customer bank
                ' exists. When a customer bank exists, it is printed, except for orders to
                ' suppliers, which get the own bank.
                If F_Documenti.CodiceBanca.Text <> "" And F_Documenti.DescrizioneBancaCliente.Text = "" Then
                    InserisciBanca("Propria")
                End If

                If F_Documenti.DescrizioneBancaCliente.Text <> "" Then
                    If F_Documenti.TipologiaParametriDocumento.Text = "Ordine" And F_Documenti.DocumentoAFornitore.Checked = True Then
                        InserisciBanca("Propria")
                    Else
                        InserisciBanca("ClienteFornitore")
                    End If
                End If
            Case TuttiUguali

                ' Bank transfer uses the own bank when the document creates a credit, or neither a
                ' credit nor a debit; with a debit it uses the counterpart's bank.
                If F_Documenti.TipoPagamento.Text = "Bonifico" Then
                    If F_Documenti.CreaCredito.Checked = True Or (F_Documenti.CreaCredito.Checked = False And F_Documenti.CreaDebito.Checked = False) Then
                        InserisciBanca("Propria")
                    Else
                        InserisciBanca("ClienteFornitore")
                    End If
                End If
                ' Bank receipt (Riba) uses the counterpart's bank, except for orders to suppliers,
                ' which show the own bank.
                If F_Documenti.TipoPagamento.Text = "Riba" Then
                    If F_Documenti.TipologiaParametriDocumento.Text = "Ordine" And F_Documenti.DocumentoAFornitore.Checked = True Then
                        InserisciBanca("Propria")
                    Else
                        InserisciBanca("ClienteFornitore")
                    End If
                End If

        End Select

        ' RigheBanca combines the two lines with a single space. It is written only when the bank
        ' lines have text, so otherwise it keeps its previous content.
        If BancaRiga1.Text <> "" Then
            RigheBanca.Text = BancaRiga1.Text
        End If
        If BancaRiga2.Text <> "" Then
            RigheBanca.Text = RigheBanca.Text & " " & BancaRiga2.Text
        End If
    End Sub

    ''' <summary>
    ''' Builds the same payment and bank lines as CaricaBancaPagamento, but reads bank details from
    ''' the stored TabellaDocumenti row through the global ConnessioneDB and g_Comando instead of
    ''' the form. It prefixes the customer bank with "Banca Cliente: " on the automatic path.
    ''' </summary>
    Public Sub CaricaBancaPagamentoOLD()
        Dim Comando As New MySqlCommand
        Dim reader As MySqlDataReader

        g_Comando = "Select * from TabellaDocumenti where indice = " & Val(F_Documenti.Indice.Text)
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        reader = Comando.ExecuteReader
        ' RigheBanca is cleared first so the final join starts from empty text.
        RigheBanca.Text = ""
        If reader.HasRows Then
            reader.Read()
            ' Only Pagamento is checked for DBNull; the bank columns below are compared to ""
            ' directly.
            If IsDBNull(reader("Pagamento")) = False Then
                If reader("Pagamento") <> "" Then
                    Pagamento.Visible = True
                    Pagamento.Text = "Pagamento: " & reader("Pagamento")
                End If
            End If
            ' The branch structure mirrors CaricaBancaPagamento: automatic due dates choose by
            ' payment type and credit flag, while manual ones use the bank code, the customer bank
            ' and the order/supplier case.
            If F_Documenti.ScadenzeAutomatiche.Checked = True Then
                If F_Documenti.TipoPagamento.Text = "Bonifico" Then
                    If F_Documenti.CreaCredito.Checked = True Then
                        If reader("Banca") <> "" Then
                            BancaRiga1.Text = "Banca: " & reader("Banca")
                            If reader("Agenzia") <> "" Then
                                BancaRiga1.Text = BancaRiga1.Text & "  -  " & reader("Agenzia")
                            End If
                            If reader("Iban") <> "" Then
                                BancaRiga2.Text = BancaRiga2.Text & "Iban:" & reader("Iban")
                            End If
                            If reader("BIC") <> "" Then
                                BancaRiga2.Text = BancaRiga2.Text & "  -  BIC:" & reader("BIC")
                            End If
                        End If
                    Else
                        If reader("DescrizioneBancaCliente") <> "" Then
                            BancaRiga1.Text = "Banca Cliente: " & reader("DescrizioneBancaCliente")
                            If reader("AgenziaBancaCliente") <> "" Then
                                BancaRiga1.Text = BancaRiga1.Text & "  -  " & reader("AgenziaBancaCliente")
                            End If
                            If reader("IbanBancaCliente") <> "" Then
                                BancaRiga2.Text = BancaRiga2.Text & "Iban:" & reader("IbanBancaCliente")
                            End If
                            If reader("BICBancaCliente") <> "" Then
                                BancaRiga2.Text = BancaRiga2.Text & "  -  BIC:" & reader("BICBancaCliente")
                            End If
                        End If
                    End If
                End If
                If F_Documenti.TipoPagamento.Text = "Riba" Then
                    If F_Documenti.TipologiaParametriDocumento.Text = "Ordine" And F_Documenti.DocumentoAFornitore.Checked = True Then
                        If reader("Banca") <> "" Then
                            BancaRiga1.Text = "Banca: " & reader("Banca")
                            If reader("Agenzia") <> "" Then
                                BancaRiga1.Text = BancaRiga1.Text & "  -  " & reader("Agenzia")
                            End If
                            If reader("Iban") <> "" Then
                                BancaRiga2.Text = BancaRiga2.Text & "Iban:" & reader("Iban")
                            End If
                            If reader("BIC") <> "" Then
                                BancaRiga2.Text = BancaRiga2.Text & "  -  BIC:" & reader("BIC")
                            End If
                        End If
                    Else
                        If reader("DescrizioneBancaCliente") <> "" Then
                            BancaRiga1.Text = "Banca Cliente: " & reader("DescrizioneBancaCliente")
                            If reader("AgenziaBancaCliente") <> "" Then
                                BancaRiga1.Text = BancaRiga1.Text & "  -  " & reader("AgenziaBancaCliente")
                            End If
                            If reader("IbanBancaCliente") <> "" Then
                                BancaRiga2.Text = BancaRiga2.Text & "Iban:" & reader("IbanBancaCliente")
                            End If
                            If reader("BICBancaCliente") <> "" Then
                                BancaRiga2.Text = BancaRiga2.Text & "  -  BIC:" & reader("BICBancaCliente")
                            End If
                        End If
                    End If
                End If
            Else
                If F_Documenti.CodiceBanca.Text <> "" And F_Documenti.DescrizioneBancaCliente.Text = "" Then
                    If reader("Banca") <> "" Then
                        BancaRiga1.Text = "Banca: " & reader("Banca")
                        If reader("Agenzia") <> "" Then
                            BancaRiga1.Text = BancaRiga1.Text & "  -  " & reader("Agenzia")
                        End If
                        If reader("Iban") <> "" Then
                            BancaRiga2.Text = BancaRiga2.Text & "Iban:" & reader("Iban")
                        End If
                        If reader("BIC") <> "" Then
                            BancaRiga2.Text = BancaRiga2.Text & "  -  BIC:" & reader("BIC")
                        End If
                    End If
                End If
                If F_Documenti.DescrizioneBancaCliente.Text <> "" Then
                    If F_Documenti.TipologiaParametriDocumento.Text = "Ordine" And F_Documenti.DocumentoAFornitore.Checked = True Then
                        If reader("Banca") <> "" Then
                            BancaRiga1.Text = "Banca: " & reader("Banca")
                            If reader("Agenzia") <> "" Then
                                BancaRiga1.Text = BancaRiga1.Text & "  -  " & reader("Agenzia")
                            End If
                            If reader("Iban") <> "" Then
                                BancaRiga2.Text = BancaRiga2.Text & "Iban:" & reader("Iban")
                            End If
                            If reader("BIC") <> "" Then
                                BancaRiga2.Text = BancaRiga2.Text & "  -  BIC:" & reader("BIC")
                            End If
                        End If
                    Else
                        If reader("DescrizioneBancaCliente") <> "" Then
                            BancaRiga1.Text = "Banca: " & reader("DescrizioneBancaCliente")
                            If reader("AgenziaBancaCliente") <> "" Then
                                BancaRiga1.Text = BancaRiga1.Text & "  -  " & reader("AgenziaBancaCliente")
                            End If
                            If reader("IbanBancaCliente") <> "" Then
                                BancaRiga2.Text = BancaRiga2.Text & "Iban:" & reader("IbanBancaCliente")
                            End If
                            If reader("BICBancaCliente") <> "" Then
                                BancaRiga2.Text = BancaRiga2.Text & "  -  BIC:" & reader("BICBancaCliente")
                            End If
                        End If
                    End If
                End If
            End If
        End If

        ' The reader is closed before the join so the shared global connection is free for other
        ' commands.
        reader.Close()

        If BancaRiga1.Text <> "" Then
            RigheBanca.Text = BancaRiga1.Text
        End If

        If BancaRiga2.Text <> "" Then
            RigheBanca.Text = RigheBanca.Text & " " & BancaRiga2.Text
        End If
    End Sub

    ''' <summary>
    ''' The signature footer is printed only when the document parameter AbilitaFirmaFineDocumento
    ''' is "1". Its wording comes from DicituraFirmaFineDocumento.
    ''' </summary>
    Private Sub ReportFooter1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportFooter1.Format
        If TrovaParametriDocumento(F_Documenti.CodiceDocumento.Text, "AbilitaFirmaFineDocumento") = "1" Then
            LabelFirma.Text = TrovaParametriDocumento(F_Documenti.CodiceDocumento.Text, "DicituraFirmaFineDocumento")
            ReportFooter1.Visible = True
        Else
            ReportFooter1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Builds the totals as two parallel multi-line boxes: TextLabelTotali holds the labels and
    ''' TextTotali the amounts. Each row is added to both at the same time so line n of one matches
    ''' line n of the other. The order of the blocks below is the printed order.
    ''' </summary>
    Public Sub PosizionaTotali()

        ' With the quantity-totals option on, each row of GrigliaTotaliQuantita adds "name:" to
        ' TextLabelTotaliQuantita and its value to TextQuantita, separated by CR LF.
        If Converti10(LeggiVarInteger("F_OpzioniStampaDocumento_StampaTotaliQuantita_" & F_Documenti.CodiceDocumento.Text)) = True Then
            Dim contr As Integer
            If F_Documenti.GrigliaTotaliQuantita.RowCount > 0 Then
                ' Line9 is hidden when there are more than 4 quantity rows, and shown otherwise.
                If F_Documenti.GrigliaTotaliQuantita.RowCount > 4 Then
                    Line9.Visible = False
                Else
                    Line9.Visible = True
                End If
                For contr = 0 To F_Documenti.GrigliaTotaliQuantita.RowCount - 1
                    If TextQuantita.Text <> "" Then
                        TextQuantita.Text = TextQuantita.Text & Chr(13) & Chr(10) & F_Documenti.GrigliaTotaliQuantita.Rows(contr).Cells(1).FormattedValue
                        TextLabelTotaliQuantita.Text = TextLabelTotaliQuantita.Text & Chr(13) & Chr(10) & F_Documenti.GrigliaTotaliQuantita.Rows(contr).Cells(0).FormattedValue & ":"
                    Else
                        TextQuantita.Text = F_Documenti.GrigliaTotaliQuantita.Rows(contr).Cells(1).FormattedValue
                        TextLabelTotaliQuantita.Text = F_Documenti.GrigliaTotaliQuantita.Rows(contr).Cells(0).FormattedValue & ":"
                    End If
                Next
            End If
        Else
            ' Without quantity totals, their caption and line are hidden. The totals boxes move
            ' into the quantity area and are set to a height of 1.85 so they take that space.
            Label5.Visible = False
            Line9.Visible = False
            TextLabelTotali.Location = TextLabelTotaliQuantita.Location
            TextTotali.Location = TextQuantita.Location
            TextLabelTotali.Height = 1.85
            TextTotali.Height = 1.85
        End If


        ' Each block adds its row only when the field was made visible in ReportHeader1_Format.
        ' The first row found replaces the box text, and later rows are joined with CR LF.
        If TotaleImportiImponibili.Visible = True Then
            If TextTotali.Text <> "" Then
                TextTotali.Text = TextTotali.Text & Chr(13) & Chr(10) & TotaleImportiImponibili.Text
                TextLabelTotali.Text = TextLabelTotali.Text & Chr(13) & Chr(10) & LabelTotaleImportiImponibili.Text
            Else
                TextTotali.Text = TotaleImportiImponibili.Text
                TextLabelTotali.Text = LabelTotaleImportiImponibili.Text
            End If
        End If
        If Spese.Visible = True Then
            If TextTotali.Text <> "" Then
                TextTotali.Text = TextTotali.Text & Chr(13) & Chr(10) & Spese.Text
                TextLabelTotali.Text = TextLabelTotali.Text & Chr(13) & Chr(10) & LabelSpese.Text
            Else
                TextTotali.Text = Spese.Text
                TextLabelTotali.Text = LabelSpese.Text
            End If
        End If
        If SpeseIncasso.Visible = True Then
            If TextTotali.Text <> "" Then
                TextTotali.Text = TextTotali.Text & Chr(13) & Chr(10) & SpeseIncasso.Text
                TextLabelTotali.Text = TextLabelTotali.Text & Chr(13) & Chr(10) & LabelSpeseIncasso.Text
            Else
                TextTotali.Text = SpeseIncasso.Text
                TextLabelTotali.Text = LabelSpeseIncasso.Text
            End If
        End If
        If TotaleImponibile.Visible = True Then
            If TextTotali.Text <> "" Then
                TextTotali.Text = TextTotali.Text & Chr(13) & Chr(10) & TotaleImponibile.Text
                TextLabelTotali.Text = TextLabelTotali.Text & Chr(13) & Chr(10) & LabelTotaleImponibile.Text
            Else
                TextTotali.Text = TotaleImponibile.Text
                TextLabelTotali.Text = LabelTotaleImponibile.Text
            End If
        End If
        If TotaleIva.Visible = True Then
            If TextTotali.Text <> "" Then
                TextTotali.Text = TextTotali.Text & Chr(13) & Chr(10) & TotaleIva.Text
                TextLabelTotali.Text = TextLabelTotali.Text & Chr(13) & Chr(10) & LabelTotaleIva.Text
            Else
                TextTotali.Text = TotaleIva.Text
                TextLabelTotali.Text = LabelTotaleIva.Text
            End If
        End If
        If TotaleImponibile2.Visible = True Then
            If TextTotali.Text <> "" Then
                TextTotali.Text = TextTotali.Text & Chr(13) & Chr(10) & TotaleImponibile2.Text
                TextLabelTotali.Text = TextLabelTotali.Text & Chr(13) & Chr(10) & LabelTotaleImponibile2.Text
            Else
                TextTotali.Text = TotaleImponibile2.Text
                TextLabelTotali.Text = LabelTotaleImponibile2.Text
            End If
        End If
        ' Only Totale2 (the document total when a net amount is also shown) is stacked; Totale1 is
        ' not.
        If Totale2.Visible = True Then
            If TextTotali.Text <> "" Then
                TextTotali.Text = TextTotali.Text & Chr(13) & Chr(10) & Totale2.Text
                TextLabelTotali.Text = TextLabelTotali.Text & Chr(13) & Chr(10) & LabelTotale2.Text
            Else
                TextTotali.Text = Totale2.Text
                TextLabelTotali.Text = LabelTotale2.Text
            End If
        End If
        If TotaleRitenuta.Visible = True Then
            If TextTotali.Text <> "" Then
                TextTotali.Text = TextTotali.Text & Chr(13) & Chr(10) & TotaleRitenuta.Text
                TextLabelTotali.Text = TextLabelTotali.Text & Chr(13) & Chr(10) & LabelTotaleRitenuta.Text
            Else
                TextTotali.Text = TotaleRitenuta.Text
                TextLabelTotali.Text = LabelTotaleRitenuta.Text
            End If
        End If
        If TotaleEnasarco.Visible = True Then
            If TextTotali.Text <> "" Then
                TextTotali.Text = TextTotali.Text & Chr(13) & Chr(10) & TotaleEnasarco.Text
                TextLabelTotali.Text = TextLabelTotali.Text & Chr(13) & Chr(10) & LabelTotaleEnasarco.Text
            Else
                TextTotali.Text = TotaleEnasarco.Text
                TextLabelTotali.Text = LabelTotaleEnasarco.Text
            End If
        End If
        If Bollo.Visible = True Then
            If TextTotali.Text <> "" Then
                TextTotali.Text = TextTotali.Text & Chr(13) & Chr(10) & Bollo.Text
                TextLabelTotali.Text = TextLabelTotali.Text & Chr(13) & Chr(10) & LabelBollo.Text
            Else
                TextTotali.Text = Bollo.Text
                TextLabelTotali.Text = LabelBollo.Text
            End If
        End If
        If ImportoSottraiAggiungi.Visible = True Then
            If TextTotali.Text <> "" Then
                TextTotali.Text = TextTotali.Text & Chr(13) & Chr(10) & ImportoSottraiAggiungi.Text
                TextLabelTotali.Text = TextLabelTotali.Text & Chr(13) & Chr(10) & LabelSottraiAggiungi.Text
            Else
                TextTotali.Text = ImportoSottraiAggiungi.Text
                TextLabelTotali.Text = LabelSottraiAggiungi.Text
            End If
        End If
        If TotaleAcconto.Visible = True Then
            If TextTotali.Text <> "" Then
                TextTotali.Text = TextTotali.Text & Chr(13) & Chr(10) & TotaleAcconto.Text
                TextLabelTotali.Text = TextLabelTotali.Text & Chr(13) & Chr(10) & LabelTotaleAcconto.Text
            Else
                TextTotali.Text = TotaleAcconto.Text
                TextLabelTotali.Text = LabelTotaleAcconto.Text
            End If
        End If

    End Sub


    ''' <summary>
    ''' Fills the fixed due-date fields when the document has 5 to 8 installments. It first applies
    ''' the same hiding rules as the subreport path and leaves early when due dates are not printed.
    ''' </summary>
    Sub CaricaScadenze()
        ' A document code with no credit/debit setting prints no due dates; the caption and line
        ' are hidden.
        If DocumentoCreaDebitoCredito(F_Documenti.CodiceDocumento.Text) = "" Then
            LabelScadenze.Visible = False
            Line2.Visible = False
            Exit Sub
        End If
        If F_Documenti.NascondiScadenzeInStampa.Checked = True Then
            LabelScadenze.Visible = False
            Line2.Visible = False
            Exit Sub
        End If


        ' A single installment dated on the document date is not printed.
        If F_Documenti.GrigliaScadenze.RowCount = 1 Then
            If DateValue(F_Documenti.DataDocumento.Text) = DateValue(F_Documenti.GrigliaScadenze.Rows(0).Cells(0).Value) Then
                LabelScadenze.Visible = False
                Line2.Visible = False
                Exit Sub
            End If
        End If
        Dim ControlloScadenze As Integer
        ' More than 9 rows leaves the fixed fields unfilled; the caller only reaches here with 5
        ' to 8 rows.
        ControlloScadenze = F_Documenti.GrigliaScadenze.RowCount - 1
        If ControlloScadenze > 8 Then
            Exit Sub
        End If

        ' Rows beyond the grid's count raise errors that are skipped, so their fields keep their
        ' designed text. For example, with 6 rows, Scadenza7 and Scadenza8 are not written.
        On Error Resume Next
        Scadenza1.Text = F_Documenti.GrigliaScadenze.Rows(0).Cells(0).FormattedValue & " »"
        ImportoScadenza1.Text = F_Documenti.GrigliaScadenze.Rows(0).Cells(1).FormattedValue & " €"
        Scadenza2.Text = F_Documenti.GrigliaScadenze.Rows(1).Cells(0).FormattedValue & " »"
        ImportoScadenza2.Text = F_Documenti.GrigliaScadenze.Rows(1).Cells(1).FormattedValue & " €"
        Scadenza3.Text = F_Documenti.GrigliaScadenze.Rows(2).Cells(0).FormattedValue & " »"
        ImportoScadenza3.Text = F_Documenti.GrigliaScadenze.Rows(2).Cells(1).FormattedValue & " €"
        Scadenza4.Text = F_Documenti.GrigliaScadenze.Rows(3).Cells(0).FormattedValue & " »"
        ImportoScadenza4.Text = F_Documenti.GrigliaScadenze.Rows(3).Cells(1).FormattedValue & " €"
        Scadenza5.Text = F_Documenti.GrigliaScadenze.Rows(4).Cells(0).FormattedValue & " »"
        ImportoScadenza5.Text = F_Documenti.GrigliaScadenze.Rows(4).Cells(1).FormattedValue & " €"
        Scadenza6.Text = F_Documenti.GrigliaScadenze.Rows(5).Cells(0).FormattedValue & " »"
        ImportoScadenza6.Text = F_Documenti.GrigliaScadenze.Rows(5).Cells(1).FormattedValue & " €"
        Scadenza7.Text = F_Documenti.GrigliaScadenze.Rows(6).Cells(0).FormattedValue & " »"
        ImportoScadenza7.Text = F_Documenti.GrigliaScadenze.Rows(6).Cells(1).FormattedValue & " €"
        Scadenza8.Text = F_Documenti.GrigliaScadenze.Rows(7).Cells(0).FormattedValue & " »"
        ImportoScadenza8.Text = F_Documenti.GrigliaScadenze.Rows(7).Cells(1).FormattedValue & " €"
        On Error GoTo 0
    End Sub


End Class
