' Fills the totals section of a simplified document printout from the values in the F_Documenti
' controls. ReportStart opens a MySQL connection, binds a reader over the TabellaDocumenti row
' matching F_Documenti.Indice, attaches the VAT sub-report and may show the agent group header.
' ReportEnd closes that same connection. ReportHeader1_Format sets the caption, value and
' visibility of each total, then calls PosizionaTotali, which stacks the visible ones into two
' parallel multi-line text boxes. The g_SezioneTotaliInMinuscolo flag chooses mixed-case or
' upper-case captions throughout.
Imports MySql.Data.MySqlClient

''' <summary>
''' Report per i totali semplificati
''' </summary>
Public Class SRTotaliSemplificato
    Private sqlString As String
    ''' <summary>
    ''' Kept as a field because it becomes the report's DataSource and must stay readable while the
    ''' report runs, after ReportStart returns.
    ''' </summary>
    Private reader As MySqlDataReader
    ''' <summary>
    ''' Opened in ReportStart and closed in ReportEnd, so this one connection covers the whole
    ''' report run.
    ''' </summary>
    Private ConnessioneDBTMP As MySqlConnection = New MySqlConnection
    Private i As Integer
    ''' <summary>
    ''' Created with the report and attached to the SubReportIva control in ReportStart.
    ''' </summary>
    Private SottoReportIva As SSIva = New SSIva

    ''' <summary>
    ''' Runs after the report has consumed the reader, so closing the connection here does not cut
    ''' the data source short.
    ''' </summary>
    Private Sub SRTotaliSemplificato_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd
        ConnessioneDBTMP.Close()
    End Sub

    Private Sub StampaGenericaV_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        '************************************
        'IMPOSTO LA CONNESSIONE AL DB
        ConnessioneDBTMP.ConnectionString = g_StringaConnessioneDB
        ' The connection must be open before ExecuteReader below, and the connection string comes
        ' from the global g_StringaConnessioneDB.
        ConnessioneDBTMP.Open()

        ' Val reads the leading number of the text and stops at the first non-numeric character,
        ' so "12x" gives 12 and text with no leading digits gives 0.
        sqlString = "Select * FROM TabellaDocumenti where Indice = " & Val(F_Documenti.Indice.Text)
        Dim sqlCommand As New MySqlCommand(sqlString, ConnessioneDBTMP)
        reader = sqlCommand.ExecuteReader

        ' Binding the reader makes the report iterate the TabellaDocumenti rows returned for that
        ' Indice.
        Me.DataSource = reader

        SubReportIva.Report = SottoReportIva

        ' The setting key is built from the document code. The agent line appears only when that
        ' setting is on, the agent control is visible and its text is non-empty. Otherwise
        ' GroupHeader1 keeps its designed visibility.
        If Converti10(LeggiVarInteger("F_OpzioniStampaDocumento_StampaAgente_" & F_Documenti.CodiceDocumento.Text)) Then
            If F_Documenti.Agente.Visible = True And F_Documenti.Agente.Text <> "" Then
                GroupHeader1.Visible = True
                ' For example, code "A01" and agent "Nord" give "A01 - Nord".
                Agente.Text = F_Documenti.CodiceAgente.Text & " - " & F_Documenti.Agente.Text
            End If
        End If
    End Sub


    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As EventArgs) _
      Handles Detail1.Format
    End Sub

    Private Sub PageFooter1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter1.Format

    End Sub

    ''' <summary>
    ''' Sets the text and visibility of every total control. PosizionaTotali reads exactly those
    ''' properties, which is why it is called last.
    ''' </summary>
    Private Sub ReportHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.Format
        Dim appoggio As String
        '
        ' Totale imponibile
        ''''''''''''''''''''
        If g_SezioneTotaliInMinuscolo = True Then
            LabelTotaleImponibile.Text = "Totale imponibile:"
            LabelTotaleIva.Text = "Totale iva:"
        Else
            LabelTotaleImponibile.Text = "TOTALE IMPONIBILE:"
            LabelTotaleIva.Text = "TOTALE IVA:"
        End If
        '
        ' Totale documento e netto da pagare
        '''''''''''''''''''''''''''''''''''''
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
        '
        ' Bollo
        ''''''''
        If ConvertiInNumero(F_Documenti.ImportoBollo.Text) <> 0 Then
            LabelBollo.Visible = True
            Bollo.Visible = True
            If g_SezioneTotaliInMinuscolo = True Then
                LabelBollo.Text = F_Documenti.DescrizioneBollo.Text & ":"
            Else
                LabelBollo.Text = UCase(F_Documenti.DescrizioneBollo.Text) & ":"
            End If
            Bollo.Text = F_Documenti.ImportoBollo.Text & " €"
        Else
            LabelBollo.Visible = False
            Bollo.Visible = False
        End If
        '
        '
        ' Sottrai aggiungi
        ''''''''''''''''''
        If ConvertiInNumero(F_Documenti.ImportoSottraiAggiungi.Text) <> 0 Then
            LabelSottraiAggiungi.Visible = True
            ImportoSottraiAggiungi.Visible = True
            appoggio = F_Documenti.DescrizioneSottraiAggiungi.Text
            ' Only the first 15 characters of the description are kept, so a 20-character
            ' description yields a 16-character caption once the colon is added.
            If Len(appoggio) > 15 Then appoggio = Mid(appoggio, 1, 15)
            If g_SezioneTotaliInMinuscolo = True Then
                LabelSottraiAggiungi.Text = appoggio & ":"
            Else
                LabelSottraiAggiungi.Text = UCase(appoggio) & ":"
            End If
            ' Only the exact type text "Sottrai" adds a minus sign, so "10,00" becomes "-10,00 €".
            ' Any other type text shows the amount unsigned.
            If F_Documenti.TipoSottraiAggiungi.Text = "Sottrai" Then
                ImportoSottraiAggiungi.Text = "-" & F_Documenti.ImportoSottraiAggiungi.Text & " €"
            Else
                ImportoSottraiAggiungi.Text = F_Documenti.ImportoSottraiAggiungi.Text & " €"
            End If
        Else
            LabelSottraiAggiungi.Visible = False
            ImportoSottraiAggiungi.Visible = False
        End If
        '
        '
        ' Ritenuta Acconto
        ''''''''''''''''''''
        If F_Documenti.AbilitaRitenuta.Checked = True Then
            LabelTotaleRitenuta.Visible = True
            TotaleRitenuta.Visible = True
            If g_SezioneTotaliInMinuscolo = True Then
                LabelTotaleRitenuta.Text = "Rit. Acc. (" & F_Documenti.PercentualeRitenuta.Text & "% su " & F_Documenti.TotaleImponibileRitenuta.Text & " €):"
            Else
                LabelTotaleRitenuta.Text = "RIT. ACC. (" & F_Documenti.PercentualeRitenuta.Text & "% su " & F_Documenti.TotaleImponibileRitenuta.Text & " €):"
            End If
            TotaleRitenuta.Text = F_Documenti.TotaleRitenuta.Text & " €"
        End If
        '
        ' Spese Incasso
        ''''''''''''''''
        If ConvertiInNumero(F_Documenti.ImportoSpeseIncasso.Text) <> 0 Then
            LabelSpeseIncasso.Visible = True
            SpeseIncasso.Visible = True
            appoggio = F_Documenti.DescrizioneSpeseIncasso.Text   'Spesa Incasso 45 carattri max
            If Len(appoggio) > 15 Then appoggio = Mid(appoggio, 1, 15)
            ' The VAT code is appended unless the VAT grid has exactly one row, so readers can
            ' tell which rate the fee falls under when several rates exist.
            If F_Documenti.GrigliaIvaDocumento.RowCount = 1 Then
                LabelSpeseIncasso.Text = appoggio & ":"
            Else
                LabelSpeseIncasso.Text = appoggio & " (C.I. " & F_Documenti.CodiceIvaSpeseIncasso.Text & "):"
            End If
            ' Unlike the other amounts, which are copied as typed, this one is reformatted with
            ' g_DecimaliValuta decimals. For example, 2.5 with 2 decimals prints as 2.50 in the
            ' current locale's format.
            SpeseIncasso.Text = FormatNumber(ConvertiInNumero(F_Documenti.ImportoSpeseIncasso.Text), g_DecimaliValuta) & " €"
        Else
            LabelSpeseIncasso.Visible = False
            SpeseIncasso.Visible = False
            LabelSpeseIncasso.Text = ""
            SpeseIncasso.Text = ""
            LabelSpeseIncasso.Text = ""
            SpeseIncasso.Text = ""
        End If
        '
        ' Totale Imponibile
        ''''''''''''''''''''
        TotaleImponibile.Text = F_Documenti.TotaleImponibile.Text
        TotaleIva.Text = F_Documenti.TotaleIva.Text
        '
        ' Acconto
        '''''''''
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
        ' This call must stay after every block above, because it reads the final Visible and Text
        ' values.
        Call PosizionaTotali()
    End Sub


    Private Sub PageHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader1.Format

    End Sub

    Private Sub GroupHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader1.Format

    End Sub

    Private Sub GroupHeader2_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader2.Format

    End Sub

    ''' <summary>
    ''' The signature footer prints only when the document-type parameter equals the string "1". Its
    ''' caption comes from a second parameter for the same document code.
    ''' </summary>
    Private Sub ReportFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter1.Format
        If TrovaParametriDocumento(F_Documenti.CodiceDocumento.Text, "AbilitaFirmaFineDocumento") = "1" Then
            LabelFirma.Text = TrovaParametriDocumento(F_Documenti.CodiceDocumento.Text, "DicituraFirmaFineDocumento")
            Me.ReportFooter1.Visible = True
        Else
            Me.ReportFooter1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Appends each visible amount to TextTotali and its caption to TextLabelTotali as one new
    ''' line, so line n of both boxes always belongs together. The order is fixed: collection fees,
    ''' taxable, VAT, Totale2, withholding, stamp, add/subtract, advance. Totale1 is not part of
    ''' this stacking. Both boxes keep whatever text they hold when this runs, and new lines are
    ''' appended after it.
    ''' </summary>
    Sub PosizionaTotali()
        Dim AppoggioVisibile As Boolean
        '
        AppoggioVisibile = SpeseIncasso.Visible
        If AppoggioVisibile = True Then
            ' The empty check avoids a leading blank line. With both boxes empty, fee "2,00"
            ' followed by taxable "100,00" gives "2,00", then a newline, then "100,00".
            If TextTotali.Text <> "" Then
                TextTotali.Text = TextTotali.Text & vbNewLine & SpeseIncasso.Text
                TextLabelTotali.Text = TextLabelTotali.Text & vbNewLine & LabelSpeseIncasso.Text
            Else
                TextTotali.Text = SpeseIncasso.Text
                TextLabelTotali.Text = LabelSpeseIncasso.Text
            End If
        End If
        '
        AppoggioVisibile = TotaleImponibile.Visible
        If AppoggioVisibile = True Then
            If TextTotali.Text <> "" Then
                TextTotali.Text = TextTotali.Text & vbNewLine & TotaleImponibile.Text
                TextLabelTotali.Text = TextLabelTotali.Text & vbNewLine & LabelTotaleImponibile.Text
            Else
                TextTotali.Text = TotaleImponibile.Text
                TextLabelTotali.Text = LabelTotaleImponibile.Text
            End If
        End If
        '
        AppoggioVisibile = TotaleIva.Visible
        If AppoggioVisibile = True Then
            If TextTotali.Text <> "" Then
                TextTotali.Text = TextTotali.Text & vbNewLine & TotaleIva.Text
                TextLabelTotali.Text = TextLabelTotali.Text & vbNewLine & LabelTotaleIva.Text
            Else
                TextTotali.Text = TotaleIva.Text
                TextLabelTotali.Text = LabelTotaleIva.Text
            End If
        End If
        '
        AppoggioVisibile = Totale2.Visible
        If AppoggioVisibile = True Then
            If TextTotali.Text <> "" Then
                TextTotali.Text = TextTotali.Text & vbNewLine & Totale2.Text
                TextLabelTotali.Text = TextLabelTotali.Text & vbNewLine & LabelTotale2.Text
            Else
                TextTotali.Text = Totale2.Text
                TextLabelTotali.Text = LabelTotale2.Text
            End If
        End If
        '
        AppoggioVisibile = TotaleRitenuta.Visible
        If AppoggioVisibile = True Then
            If TextTotali.Text <> "" Then
                TextTotali.Text = TextTotali.Text & vbNewLine & TotaleRitenuta.Text
                TextLabelTotali.Text = TextLabelTotali.Text & vbNewLine & LabelTotaleRitenuta.Text
            Else
                TextTotali.Text = TotaleRitenuta.Text
                TextLabelTotali.Text = LabelTotaleRitenuta.Text
            End If
        End If
        '
        AppoggioVisibile = Bollo.Visible
        If AppoggioVisibile = True Then
            If TextTotali.Text <> "" Then
                TextTotali.Text = TextTotali.Text & vbNewLine & Bollo.Text
                TextLabelTotali.Text = TextLabelTotali.Text & vbNewLine & LabelBollo.Text
            Else
                TextTotali.Text = Bollo.Text
                TextLabelTotali.Text = LabelBollo.Text
            End If
        End If
        '
        AppoggioVisibile = ImportoSottraiAggiungi.Visible
        If AppoggioVisibile = True Then
            If TextTotali.Text <> "" Then
                TextTotali.Text = TextTotali.Text & vbNewLine & ImportoSottraiAggiungi.Text
                TextLabelTotali.Text = TextLabelTotali.Text & vbNewLine & LabelSottraiAggiungi.Text
            Else
                TextTotali.Text = ImportoSottraiAggiungi.Text
                TextLabelTotali.Text = LabelSottraiAggiungi.Text
            End If
        End If
        '
        AppoggioVisibile = TotaleAcconto.Visible
        If AppoggioVisibile = True Then
            If TextTotali.Text <> "" Then
                TextTotali.Text = TextTotali.Text & vbNewLine & TotaleAcconto.Text
                TextLabelTotali.Text = TextLabelTotali.Text & vbNewLine & LabelTotaleAcconto.Text
            Else
                TextTotali.Text = TotaleAcconto.Text
                TextLabelTotali.Text = LabelTotaleAcconto.Text
            End If
        End If
    End Sub
End Class
