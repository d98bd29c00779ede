' Loads a document's linked reference rows from MySQL into a grid, computes the net amount to pay
' for the label beside the totals, and keeps an error grid in step with a message text box, all
' through this form's controls. The net figure is built from the row grid, the two bank-charge
' fields, the VAT grid and the withholding, Enasarco, stamp and add/subtract fields.
' DimensionaGrigliaErrori must run before InserisciMessaggio, because messages are written into
' the grid's second column. The RowsAdded handler fills the first column of each new error row.
Imports MySql.Data.MySqlClient

Partial Public Class F_EsportazioneInvioXML
    Inherits System.Windows.Forms.Form

    Public Sub AggiornaGrigliaCollegamentiRigheRiferimentiDocumenti(ByVal IndiceTMP As Long)

        ' The DataSource is cleared first because RowCount and ColumnCount cannot be set while the
        ' grid is data-bound. This lets the column set be rebuilt from scratch on every call.
        GrigliaCollegamentiRigheRiferimentiDocumenti.DataSource = Nothing
        GrigliaCollegamentiRigheRiferimentiDocumenti.RowCount = 1
        GrigliaCollegamentiRigheRiferimentiDocumenti.CurrentCell = Nothing
        GrigliaCollegamentiRigheRiferimentiDocumenti.ColumnCount = 0
        GrigliaCollegamentiRigheRiferimentiDocumenti.Refresh()
        ' With automatic columns off, only the three columns built below appear. They are matched
        ' to the table by DataPropertyName, so any other fields of the table stay hidden.
        GrigliaCollegamentiRigheRiferimentiDocumenti.AutoGenerateColumns = False

        ' IndiceTMP is joined into the SQL text as a number. Rows come back in Indice order, and
        ' nothing sorts them after loading.
        Dim Comando As String = "Select * FROM TabellaAssociataDatiAggiuntiviPA where IndiceDocumento = " & IndiceTMP & "  ORDER BY Indice "

        Try
            Dim TabellaScadenze As New DataSet
            Dim da As New MySqlDataAdapter(Comando, ConnessioneDB)
            da.Fill(TabellaScadenze, "TabellaAssociataDatiAggiuntiviPA")

            Dim Colonna00 As New DataGridViewTextBoxColumn
            Colonna00.DataPropertyName = "Tipo"
            Colonna00.HeaderText = "Tipo"
            Colonna00.Name = "Tipo"

            Dim Colonna01 As New DataGridViewTextBoxColumn
            Colonna01.DataPropertyName = "NumeroDocumentoPA"
            Colonna01.HeaderText = "NumeroDocumentoPA"
            Colonna01.Name = "NumeroDocumentoPA"

            Dim Colonna02 As New DataGridViewTextBoxColumn
            Colonna02.DataPropertyName = "NumeroLinea"
            Colonna02.HeaderText = "NumeroLinea"
            Colonna02.Name = "NumeroLinea"

            GrigliaCollegamentiRigheRiferimentiDocumenti.Columns.Insert(0, Colonna00)
            GrigliaCollegamentiRigheRiferimentiDocumenti.Columns.Insert(1, Colonna01)
            GrigliaCollegamentiRigheRiferimentiDocumenti.Columns.Insert(2, Colonna02)

            GrigliaCollegamentiRigheRiferimentiDocumenti.DataSource = TabellaScadenze.Tables("TabellaAssociataDatiAggiuntiviPA").DefaultView

        Catch ex As Exception
            ' After a failure the message is shown and the grid keeps whatever columns were
            ' inserted before the error. The loop below still runs over them.
            MessageBox.Show(ex.Message)
        End Try

        ' Header-click sorting is turned off so the rows stay in the order the query returned.
        For i = 0 To GrigliaCollegamentiRigheRiferimentiDocumenti.ColumnCount - 1
            GrigliaCollegamentiRigheRiferimentiDocumenti.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        GrigliaCollegamentiRigheRiferimentiDocumenti.ClearSelection()

    End Sub

    Public Sub ValorizzaLabelBaseDiScontoNettoDaPagare()

        Dim DocDaTerzi As Boolean = DocumentoDaTerzi.Checked
        Dim BaseSoggettaARit As Double
        Dim BaseSoggettaAEnasarco As Double
        Dim RitSuSpeseImpR As Double
        Dim RitSuSpeseImpE As Double

        ' All percentages and amounts are read from text through ConvertiInNumero. Withholding and
        ' Enasarco then accumulate separately, each as an amount (RitSuSpeseImp*) and as its base
        ' (BaseSoggetta*).
        Dim PercRit As Double = ConvertiInNumero(PercentualeRitenuta.Text)
        Dim PercCalcRit As Double = ConvertiInNumero(PercentualeCalcoloRitenuta.Text)
        Dim PercEnas As Double = ConvertiInNumero(PercentualeEnasarco.Text)
        Dim PercCalcEnas As Double = ConvertiInNumero(PercentualeCalcoloEnasarco.Text)
        Dim Bollo As Double = ConvertiInNumero(ImportoBollo.Text)
        Dim SommaSottrai As Double = ConvertiInNumero(ImportoSottraiAggiungi.Text)
        Dim NettoDaPagare As Double = 0

        ' The label is reset first, so it shows zero whenever AbilitaScontoNettoDaPagare is
        ' unchecked at the end.
        LabelNettoDaPagare.Text = "0,00 €"
        Dim TipoClasse As String

        Dim TotaleImponibileBaseNettoDaPagare As Double = 0
        Dim ValoreAppoggio As Double = 0

        ' Righe
        For row = 0 To Righe.RowCount - 1
            ' Column 9 holds the row amount, and an empty cell counts as 0 toward the total.
            ' Column 10 flags withholding and column 20 flags Enasarco, and both also skip empty
            ' amounts.
            If Righe.Rows(row).Cells(9).FormattedValue = "" Then
                ValoreAppoggio = 0
            Else
                ValoreAppoggio = Righe.Rows(row).Cells(9).Value
            End If
            TotaleImponibileBaseNettoDaPagare += ValoreAppoggio
            If Righe.Rows(row).Cells(10).Value = True Then
                If Righe.Rows(row).Cells(9).FormattedValue <> "" Then
                    ' The calculation percentage sets how much of the amount is subject. For
                    ' example, an amount of 1000 with PercCalcRit 20 and PercRit 20 gives
                    ' 1000/100*20 = 200 subject, then 200/100*20 = 40 withheld. With PercCalcRit
                    ' 100 the same row gives 200.
                    If (PercCalcRit = 100) Then
                        RitSuSpeseImpR += ((ValoreAppoggio / 100) * PercRit)
                        BaseSoggettaARit += ValoreAppoggio
                    Else
                        RitSuSpeseImpR += (((ValoreAppoggio / 100) * PercCalcRit) / 100) * PercRit
                        BaseSoggettaARit += ValoreAppoggio
                    End If
                End If
            End If
            If Righe.Rows(row).Cells(20).Value = True Then
                If Righe.Rows(row).Cells(9).FormattedValue <> "" Then
                    If (PercCalcEnas = 100) Then
                        RitSuSpeseImpE += ((ValoreAppoggio / 100) * PercEnas)
                        BaseSoggettaAEnasarco += ValoreAppoggio
                    Else
                        RitSuSpeseImpE += (((ValoreAppoggio / 100) * PercCalcEnas) / 100) * PercEnas
                        BaseSoggettaAEnasarco += ValoreAppoggio
                    End If
                End If
            End If
        Next

        ' Spese Bancarie
        If ConvertiInNumero(ImportoSpese.Text) <> 0 And IvaSpese.Text <> "" Then
            ValoreAppoggio = ConvertiInNumero(ImportoSpese.Text)
            If RitenutaSuSpese.Checked = True Then
                If (PercCalcRit = 100) Then
                    RitSuSpeseImpR += ((ValoreAppoggio / 100) * PercRit)
                    BaseSoggettaARit += ValoreAppoggio
                Else
                    RitSuSpeseImpR += (((ValoreAppoggio / 100) * PercCalcRit) / 100) * PercRit
                    BaseSoggettaARit += ValoreAppoggio
                End If
            End If
            If AbilitaEnasarco.Checked = True And TrovaValoreCodiceIva(IvaSpese.Text) > 0 Then
                If (PercCalcEnas = 100) Then
                    RitSuSpeseImpE += ((ValoreAppoggio / 100) * PercEnas)
                    BaseSoggettaAEnasarco += ValoreAppoggio
                Else
                    RitSuSpeseImpE += (((ValoreAppoggio / 100) * PercCalcEnas) / 100) * PercEnas
                    BaseSoggettaAEnasarco += ValoreAppoggio
                End If
            End If
        Else
            ValoreAppoggio = 0
        End If
        TotaleImponibileBaseNettoDaPagare += ValoreAppoggio

        ' Spese Bancarie Incasso
        If ConvertiInNumero(ImportoSpeseIncasso.Text) <> 0 And CodiceIvaSpeseIncasso.Text <> "" Then
            ValoreAppoggio = ConvertiInNumero(ImportoSpeseIncasso.Text)
            ' Unlike the bank charges above, collection charges take their withholding switch from
            ' AbilitaRitenuta.
            If AbilitaRitenuta.Checked = True Then
                If (PercCalcRit = 100) Then
                    RitSuSpeseImpR += ((ValoreAppoggio / 100) * PercRit)
                    BaseSoggettaARit += ValoreAppoggio
                Else
                    RitSuSpeseImpR += (((ValoreAppoggio / 100) * PercCalcRit) / 100) * PercRit
                    BaseSoggettaARit += ValoreAppoggio
                End If
            End If
            If AbilitaEnasarco.Checked = True And TrovaValoreCodiceIva(CodiceIvaSpeseIncasso.Text) > 0 Then
                If (PercCalcEnas = 100) Then
                    RitSuSpeseImpE += ((ValoreAppoggio / 100) * PercEnas)
                    BaseSoggettaAEnasarco += ValoreAppoggio
                Else
                    RitSuSpeseImpE += (((ValoreAppoggio / 100) * PercCalcEnas) / 100) * PercEnas
                    BaseSoggettaAEnasarco += ValoreAppoggio
                End If
            End If
        Else
            ValoreAppoggio = 0
        End If
        TotaleImponibileBaseNettoDaPagare += ValoreAppoggio

        Dim TotaleIVA As Double = 0
        Dim BaseSoggettaIVAD As Double = 0
        ValoreAppoggio = 0
        ' Column 3 of the VAT grid is summed into TotaleIVA. For third-party documents, the VAT of
        ' rows classed as intra-EU purchase or reverse charge also goes into BaseSoggettaIVAD,
        ' which is subtracted from the net below.
        For row = 0 To GrigliaIvaDocumento.RowCount - 1
            ValoreAppoggio = GrigliaIvaDocumento.Rows(row).Cells(3).Value
            TotaleIVA += ValoreAppoggio
            If DocDaTerzi = True Then
                TipoClasse = TrovaClasseCodiceIva(GrigliaIvaDocumento.Rows(row).Cells(0).FormattedValue)
                If TipoClasse = "Acq. intra-UE" Or TipoClasse = "N6 - Acq. rev. charge" Then
                    BaseSoggettaIVAD += ValoreAppoggio
                End If
            End If
        Next

        ' A net figure is computed only when there is a deduction, stamp duty or split payment;
        ' otherwise it stays 0 and the fallbacks below apply. Split payment leaves the VAT out.
        ' For example, taxable 1000, VAT 220 and withholding 200 give 1020, or 800 with split
        ' payment.
        If RitSuSpeseImpR <> 0 Or RitSuSpeseImpE <> 0 Or BaseSoggettaIVAD <> 0 Or Bollo <> 0 Or SplitPayment.Checked = True Then
            If SplitPayment.Checked = True Then
                NettoDaPagare = (TotaleImponibileBaseNettoDaPagare + Bollo - RitSuSpeseImpR - RitSuSpeseImpE - BaseSoggettaIVAD)
            Else
                NettoDaPagare = (TotaleImponibileBaseNettoDaPagare + TotaleIVA + Bollo - RitSuSpeseImpR - RitSuSpeseImpE - BaseSoggettaIVAD)
            End If
        End If

        ' The stamp duty added above is taken off again, so it changes the result only by forcing
        ' the computation. For example, 1000 + 220 + 2 - 2 = 1220.
        If Bollo <> 0 Then
            NettoDaPagare = (NettoDaPagare - Bollo)
        End If

        ' A "+" type adds the adjustment, and any other non-empty type subtracts it. When no net
        ' figure was computed, the adjustment is applied to TotaleDocumento instead.
        If TipoSottraiAggiungi.Text <> "" Then
            If SommaSottrai <> 0 Then
                If NettoDaPagare <> 0 Then
                    If TipoSottraiAggiungi.Text = "+" Then
                        NettoDaPagare = ConvertiInNumero(NettoDaPagare) + SommaSottrai
                    Else
                        NettoDaPagare = ConvertiInNumero(NettoDaPagare) - SommaSottrai
                    End If
                Else
                    If TipoSottraiAggiungi.Text = "+" Then
                        NettoDaPagare = ConvertiInNumero(TotaleDocumento.Text) + SommaSottrai
                    Else
                        NettoDaPagare = ConvertiInNumero(TotaleDocumento.Text) - SommaSottrai
                    End If
                End If
            End If
        End If

        ' When the net is 0, the label falls back to TotaleDocumento for a private customer or an
        ' empty VAT number, and to TotaleImponibile otherwise.
        If AbilitaScontoNettoDaPagare.Checked = True Then
            If NettoDaPagare <> 0 Then
                LabelNettoDaPagare.Text = FormatNumber(NettoDaPagare, g_DecimaliValuta) & " €"
            Else
                If UtentePrivato.Checked = True Or PartitaIva.Text = "" Then
                    LabelNettoDaPagare.Text = FormatNumber(ConvertiInNumero(TotaleDocumento.Text), g_DecimaliValuta) & " €"
                Else
                    LabelNettoDaPagare.Text = FormatNumber(ConvertiInNumero(TotaleImponibile.Text), g_DecimaliValuta) & " €"
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' The grid is hidden while its columns are rebuilt: a 15-pixel bullet image column, then a
    ''' text column that fills the remaining width.
    ''' </summary>
    Public Sub DimensionaGrigliaErrori()

        GrigliaErrori.Visible = False
        ' PULISCE LE RIGHE E LE COLONNE PER LA DIMENSIONE
        GrigliaErrori.DataSource = Nothing
        GrigliaErrori.RowCount = 1
        GrigliaErrori.CurrentCell = Nothing
        GrigliaErrori.ColumnCount = 0
        GrigliaErrori.Refresh()

        Dim Colonna0 As New DataGridViewImageColumn
        Colonna0.HeaderText = ""
        Colonna0.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Colonna0.Width = 15
        Dim Colonna01 As New DataGridViewTextBoxColumn
        Colonna01.HeaderText = " "
        Colonna01.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Colonna01.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        ' INSERISCE LE COLONNE NELLA GRIGLIA
        GrigliaErrori.Columns.Insert(0, Colonna0)
        GrigliaErrori.Columns.Insert(1, Colonna01)

        ' E ORDINA
        For i = 0 To GrigliaErrori.ColumnCount - 1
            GrigliaErrori.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        GrigliaErrori.ClearSelection()
        GrigliaErrori.Visible = True
    End Sub

    Private Sub GrigliaErrori_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles GrigliaErrori.RowsAdded
        ' The image is put on the last row, so this relies on new rows being appended at the end,
        ' as Rows.Add does in InserisciMessaggio.
        GrigliaErrori.Rows(GrigliaErrori.RowCount - 1).Cells(0).Value = ImmaginePallino.Image
    End Sub

    Private Sub GrigliaErrori_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GrigliaErrori.MouseUp
        ' Selection is cleared on both mouse-up and selection change, so the error grid never
        ' keeps a highlighted row.
        GrigliaErrori.ClearSelection()
    End Sub

    Private Sub GrigliaErrori_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrigliaErrori.SelectionChanged
        GrigliaErrori.ClearSelection()
    End Sub

    Public Sub InserisciMessaggio(Messaggio As String)

        ' A blank text box takes the message as it is; otherwise the message goes on a new line
        ' after a CRLF.
        If Trim(Messaggi.Text) = "" Then
            Messaggi.Text = Messaggio
        Else
            Messaggi.Text = Messaggi.Text & vbCrLf & Messaggio
        End If
        ' Inserimento in Griglia degli errori
        GrigliaErrori.Rows.Add()
        ' Messaggio
        GrigliaErrori.Rows(GrigliaErrori.RowCount - 1).Cells(1).Value = Mid(Messaggio, 3, Len(Messaggio) - 2)
    End Sub

End Class
