' Keeps the rows of the document grid Righe consistent with lookups in DataSetGenericoDiAppoggio:
' it detects an article code already used on another row (directly or through an additional code),
' fills a row with a text line from TabellaDicitureDocumenti, and reprices or re-assigns the
' warehouse on article rows. Rows whose NumColArticolo cell is 1 are treated as article rows;
' InserisciDicituraInRiga writes 0 there, so the bulk updates skip text rows. The six list-price
' buttons all follow one sequence: they save the choice, update LabelListinoInUso, refresh the
' grid, and then call ModificaPrezziRighe, which reads that label text to pick the list. The bulk
' updates ask for confirmation and leave the grid's last row untouched.
Partial Public Class F_Documenti
    Inherits System.Windows.Forms.Form
    'variabile usata quando si modifica un codice articolo in griglia

    Function TrovatoArticoloGiaInDocumento(CodiceArticolo As String, NumeroRiga As Integer) As Boolean
        Dim I, I2 As Integer
        TrovatoArticoloGiaInDocumento = False
        ' When this flag is set the duplicate check is switched off and the function reports
        ' False.
        If NonFareControlloEsistenzaArticoloRipetuto = True Then Exit Function
        ' First pass compares the entered code with the code in column 0 of every other row,
        ' ignoring case. The row at NumeroRiga is skipped so the row being edited never matches
        ' itself.
        For I = 0 To Righe.RowCount - 1
            If I <> NumeroRiga Then
                If Righe.Rows(I).Cells(0).Value <> "" Then
                    If UCase(CodiceArticolo) = UCase(ConvertiInStringa(Righe.Rows(I).Cells(0).Value)) Then
                        TrovatoArticoloGiaInDocumento = True
                        Exit For
                    End If
                End If
            End If
        Next
        ' Second pass runs only if no direct match was found. It resolves the entered code through
        ' the additional codes to a main article code and compares that with the other rows.
        ' Example: typing "800123" when article "ABC" lists "|800123|" in CodiciAggiuntivi gives
        ' "ABC", which matches a row holding "abc".
        If TrovatoArticoloGiaInDocumento = False Then
            For I2 = 0 To Righe.RowCount - 1
                If I2 <> NumeroRiga Then
                    If Righe.Rows(I2).Cells(0).FormattedValue <> "" Then
                        If EsistenzaCodiceCodiceABarre(CodiceArticolo) = UCase(ConvertiInStringa(Righe.Rows(I2).Cells(0).Value)) Then
                            TrovatoArticoloGiaInDocumento = True
                            Exit For
                        End If
                    End If
                End If
            Next
        End If
    End Function
    Function EsistenzaCodiceCodiceABarre(CodiceArticolo As String) As String
        EsistenzaCodiceCodiceABarre = ""
        ' The pattern wraps the code in pipes, so only a whole entry of the pipe-delimited
        ' CodiciAggiuntivi field matches. For example, "|123|456|" matches "456" but not "45".
        Dim CodiceArticoloDaTrovare As DataRow() = DataSetGenericoDiAppoggio.Tables("TabellaArticoli").Select("CodiciAggiuntivi like '%|" & ConvertiInStringaPerLikeSuDataSet(CodiceArticolo) & "|%'")
        ' Only the first matching row's Codice is returned; with no match the result stays the
        ' empty string.
        If CodiceArticoloDaTrovare.Count > 0 Then
            For Each dr As DataRow In CodiceArticoloDaTrovare
                EsistenzaCodiceCodiceABarre = dr("Codice")
                Exit For
            Next
        Else
            EsistenzaCodiceCodiceABarre = ""
        End If
    End Function
    Sub InserisciDicituraInRiga(Codice As String, Riga As Integer)
        Dim I As Integer
        ' The text-line code is matched case-insensitively, and only the first match is used.
        For I = 0 To DataSetGenericoDiAppoggio.Tables("TabellaDicitureDocumenti").Rows.Count - 1
            If UCase(DataSetGenericoDiAppoggio.Tables("TabellaDicitureDocumenti").Rows(I).Item("Codice").ToString) = UCase(ConvertiInStringa(Codice)) Then
                ' Turns the row into a text-only line: the description goes in column 1, and the
                ' code, quantity-related, price, discount and total cells are blanked.
                Righe.Rows(Riga).Cells(0).Value = ""
                Righe.Rows(Riga).Cells(1).Value = DataSetGenericoDiAppoggio.Tables("TabellaDicitureDocumenti").Rows(I).Item("Dicitura").ToString
                Righe.Rows(Riga).Cells(2).Value = ""
                Righe.Rows(Riga).Cells(3).Value = ""
                Righe.Rows(Riga).Cells(9).Value = ""
                Righe.Rows(Riga).Cells(4).Value = ""
                Righe.Rows(Riga).Cells(7).Value = ""
                Righe.Rows(Riga).Cells(8).Value = ""
                Righe.Rows(Riga).Cells(NumColPrezzoTotale).Value = ""
                ' A 0 here marks the row as not an article, which makes ModificaPrezziRighe and
                ' CambiaMagazziniInRighe skip it.
                Righe.Rows(Riga).Cells(NumColArticolo).Value = 0
                Exit For
            End If
        Next
        ' Totals are recomputed even when no text-line code matched and the row was left
        ' unchanged.
        CalcolaTotali()
    End Sub
    Private Sub ListinoAcquisto_Click(sender As System.Object, e As System.EventArgs) Handles ListinoAcquisto.Click
        ' The chosen list is stored under a key that includes the document code, so each document
        ' code keeps its own selection.
        ScriviVarString("F_Documenti_ListinoInUso" & Me.CodiceDocumento.Text, "Acquisto")
        GroupBoxListinoInUso.Visible = False
        ' This exact label text is what ModificaPrezziRighe compares against to choose the list.
        ' It must be set before ModificaPrezziRighe runs, and the strings must stay identical in
        ' both places.
        Me.LabelListinoInUso.Text = "Listino in uso: "" Acquisto """
        AggiornaGrigliaArticoli()
        CercaInGriglia()
        ' Runs last, after the label and the article grid have been updated for the new list.
        ModificaPrezziRighe()
    End Sub
    Private Sub ListinoVendita1_Click(sender As System.Object, e As System.EventArgs) Handles ListinoVendita1.Click
        ScriviVarString("F_Documenti_ListinoInUso" & Me.CodiceDocumento.Text, "Vendita 1")
        GroupBoxListinoInUso.Visible = False
        Me.LabelListinoInUso.Text = "Listino in uso: "" Vendita 1 """
        AggiornaGrigliaArticoli()
        CercaInGriglia()
        ModificaPrezziRighe()
    End Sub
    Private Sub ListinoVendita2_Click(sender As System.Object, e As System.EventArgs) Handles ListinoVendita2.Click
        ScriviVarString("F_Documenti_ListinoInUso" & Me.CodiceDocumento.Text, "Vendita 2")
        GroupBoxListinoInUso.Visible = False
        Me.LabelListinoInUso.Text = "Listino in uso: "" Vendita 2 """
        AggiornaGrigliaArticoli()
        CercaInGriglia()
        ModificaPrezziRighe()
    End Sub
    Private Sub ListinoVendita3_Click(sender As System.Object, e As System.EventArgs) Handles ListinoVendita3.Click
        ScriviVarString("F_Documenti_ListinoInUso" & Me.CodiceDocumento.Text, "Vendita 3")
        GroupBoxListinoInUso.Visible = False
        Me.LabelListinoInUso.Text = "Listino in uso: "" Vendita 3 """
        AggiornaGrigliaArticoli()
        CercaInGriglia()
        ModificaPrezziRighe()
    End Sub
    Private Sub ListinoVendita4_Click(sender As System.Object, e As System.EventArgs) Handles ListinoVendita4.Click
        ScriviVarString("F_Documenti_ListinoInUso" & Me.CodiceDocumento.Text, "Vendita 4")
        GroupBoxListinoInUso.Visible = False
        Me.LabelListinoInUso.Text = "Listino in uso: "" Vendita 4 """
        AggiornaGrigliaArticoli()
        CercaInGriglia()
        ModificaPrezziRighe()
    End Sub
    Private Sub ListinoVendita5_Click(sender As System.Object, e As System.EventArgs) Handles ListinoVendita5.Click
        ScriviVarString("F_Documenti_ListinoInUso" & Me.CodiceDocumento.Text, "Vendita 5")
        GroupBoxListinoInUso.Visible = False
        Me.LabelListinoInUso.Text = "Listino in uso: "" Vendita 5 """
        AggiornaGrigliaArticoli()
        CercaInGriglia()
        ModificaPrezziRighe()
    End Sub
    Sub ModificaPrezziRighe()
        Dim I As Integer
        ' With one row or fewer there is nothing the loop would touch, so the method returns
        ' without asking.
        If Righe.RowCount > 1 Then
            If MsgBox("Modificare i prezzi degli articoli inseriti nel documento in base al listino selezionato?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then Exit Sub
        Else
            Exit Sub
        End If
        ' The loop stops at RowCount - 2, so the final grid row is never repriced. For example,
        ' with RowCount 3 only rows 0 and 1 are processed.
        For I = 0 To Righe.RowCount - 2
            'if Acquisto
            If LabelListinoInUso.Text = "Listino in uso: "" Acquisto """ Then
                ' A row is repriced only when it has a code, is flagged as an article, and the
                ' code still exists as an article.
                If Righe.Rows(I).Cells(0).FormattedValue <> "" And Righe.Rows(I).Cells(NumColArticolo).Value = 1 Then
                    If EsistenzaCodice(Righe.Rows(I).Cells(0).FormattedValue, "Articolo") = True Then
                        ' The price from the Acquisto list is formatted to DecimaliPrezzoDocumento
                        ' decimals; IvaInclusa.Checked is passed through to the lookup.
                        Righe.Rows(I).Cells(4).Value = FormatNumber(TrovaPrezzoArticoloDaCodice(Righe.Rows(I).Cells(0).Value, "Acquisto", IvaInclusa.Checked, "Prezzo"), DecimaliPrezzoDocumento, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                        ' The discount globals are read right after the price lookup for this same
                        ' row. A zero discount or an empty text discount leaves its cell blank
                        ' rather than showing 0.
                        If g_Sconto1ArticoloCercato <> 0 Then Righe.Rows(I).Cells(7).Value = g_Sconto1ArticoloCercato Else Righe.Rows(I).Cells(7).Value = ""
                        If g_Sconto2ArticoloCercato <> 0 Then Righe.Rows(I).Cells(8).Value = g_Sconto2ArticoloCercato Else Righe.Rows(I).Cells(8).Value = ""
                        If g_ScontoTEXTArticoloCercato <> "" Then Righe.Rows(I).Cells(6).Value = g_ScontoTEXTArticoloCercato Else Righe.Rows(I).Cells(6).Value = ""
                    End If
                End If
            End If
            'if Vendita 1
            If LabelListinoInUso.Text = "Listino in uso: "" Vendita 1 """ Then
                ' Same steps as the Acquisto branch, using list "Vendita 1".
                If Righe.Rows(I).Cells(0).FormattedValue <> "" And Righe.Rows(I).Cells(NumColArticolo).Value = 1 Then
                    If EsistenzaCodice(Righe.Rows(I).Cells(0).FormattedValue, "Articolo") = True Then
                        Righe.Rows(I).Cells(4).Value = FormatNumber(TrovaPrezzoArticoloDaCodice(Righe.Rows(I).Cells(0).Value, "Vendita 1", IvaInclusa.Checked, "Prezzo"), DecimaliPrezzoDocumento, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                        If g_Sconto1ArticoloCercato <> 0 Then Righe.Rows(I).Cells(7).Value = g_Sconto1ArticoloCercato Else Righe.Rows(I).Cells(7).Value = ""
                        If g_Sconto2ArticoloCercato <> 0 Then Righe.Rows(I).Cells(8).Value = g_Sconto2ArticoloCercato Else Righe.Rows(I).Cells(8).Value = ""
                        If g_ScontoTEXTArticoloCercato <> "" Then Righe.Rows(I).Cells(6).Value = g_ScontoTEXTArticoloCercato Else Righe.Rows(I).Cells(6).Value = ""
                    End If
                End If
            End If
            'if Vendita 2
            If LabelListinoInUso.Text = "Listino in uso: "" Vendita 2 """ Then
                ' Same steps using list "Vendita 2".
                If Righe.Rows(I).Cells(0).FormattedValue <> "" And Righe.Rows(I).Cells(NumColArticolo).Value = 1 Then
                    If EsistenzaCodice(Righe.Rows(I).Cells(0).FormattedValue, "Articolo") = True Then
                        Righe.Rows(I).Cells(4).Value = FormatNumber(TrovaPrezzoArticoloDaCodice(Righe.Rows(I).Cells(0).FormattedValue, "Vendita 2", IvaInclusa.Checked, "Prezzo"), DecimaliPrezzoDocumento, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                        If g_Sconto1ArticoloCercato <> 0 Then Righe.Rows(I).Cells(7).Value = g_Sconto1ArticoloCercato Else Righe.Rows(I).Cells(7).Value = ""
                        If g_Sconto2ArticoloCercato <> 0 Then Righe.Rows(I).Cells(8).Value = g_Sconto2ArticoloCercato Else Righe.Rows(I).Cells(8).Value = ""
                        If g_ScontoTEXTArticoloCercato <> "" Then Righe.Rows(I).Cells(6).Value = g_ScontoTEXTArticoloCercato Else Righe.Rows(I).Cells(6).Value = ""
                    End If
                End If
            End If
            'if Vendita 3
            If LabelListinoInUso.Text = "Listino in uso: "" Vendita 3 """ Then
                ' Same steps using list "Vendita 3".
                If Righe.Rows(I).Cells(0).FormattedValue <> "" And Righe.Rows(I).Cells(NumColArticolo).Value = 1 Then
                    If EsistenzaCodice(Righe.Rows(I).Cells(0).FormattedValue, "Articolo") = True Then
                        Righe.Rows(I).Cells(4).Value = FormatNumber(TrovaPrezzoArticoloDaCodice(Righe.Rows(I).Cells(0).Value, "Vendita 3", IvaInclusa.Checked, "Prezzo"), DecimaliPrezzoDocumento, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                        If g_Sconto1ArticoloCercato <> 0 Then Righe.Rows(I).Cells(7).Value = g_Sconto1ArticoloCercato Else Righe.Rows(I).Cells(7).Value = ""
                        If g_Sconto2ArticoloCercato <> 0 Then Righe.Rows(I).Cells(8).Value = g_Sconto2ArticoloCercato Else Righe.Rows(I).Cells(8).Value = ""
                        If g_ScontoTEXTArticoloCercato <> "" Then Righe.Rows(I).Cells(6).Value = g_ScontoTEXTArticoloCercato Else Righe.Rows(I).Cells(6).Value = ""
                    End If
                End If
            End If
            'if Vendita 4
            If LabelListinoInUso.Text = "Listino in uso: "" Vendita 4 """ Then
                ' Same steps using list "Vendita 4".
                If Righe.Rows(I).Cells(0).FormattedValue <> "" And Righe.Rows(I).Cells(NumColArticolo).Value = 1 Then
                    If EsistenzaCodice(Righe.Rows(I).Cells(0).FormattedValue, "Articolo") = True Then
                        Righe.Rows(I).Cells(4).Value = FormatNumber(TrovaPrezzoArticoloDaCodice(Righe.Rows(I).Cells(0).Value, "Vendita 4", IvaInclusa.Checked, "Prezzo"), DecimaliPrezzoDocumento, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                        If g_Sconto1ArticoloCercato <> 0 Then Righe.Rows(I).Cells(7).Value = g_Sconto1ArticoloCercato Else Righe.Rows(I).Cells(7).Value = ""
                        If g_Sconto2ArticoloCercato <> 0 Then Righe.Rows(I).Cells(8).Value = g_Sconto2ArticoloCercato Else Righe.Rows(I).Cells(8).Value = ""
                        If g_ScontoTEXTArticoloCercato <> "" Then Righe.Rows(I).Cells(6).Value = g_ScontoTEXTArticoloCercato Else Righe.Rows(I).Cells(6).Value = ""
                    End If
                End If
            End If
            'if Vendita 5
            If LabelListinoInUso.Text = "Listino in uso: "" Vendita 5 """ Then
                ' Same steps using list "Vendita 5".
                If Righe.Rows(I).Cells(0).FormattedValue <> "" And Righe.Rows(I).Cells(NumColArticolo).Value = 1 Then
                    If EsistenzaCodice(Righe.Rows(I).Cells(0).FormattedValue, "Articolo") = True Then
                        Righe.Rows(I).Cells(4).Value = FormatNumber(TrovaPrezzoArticoloDaCodice(Righe.Rows(I).Cells(0).Value, "Vendita 5", IvaInclusa.Checked, "Prezzo"), DecimaliPrezzoDocumento, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                        If g_Sconto1ArticoloCercato <> 0 Then Righe.Rows(I).Cells(7).Value = g_Sconto1ArticoloCercato Else Righe.Rows(I).Cells(7).Value = ""
                        If g_Sconto2ArticoloCercato <> 0 Then Righe.Rows(I).Cells(8).Value = g_Sconto2ArticoloCercato Else Righe.Rows(I).Cells(8).Value = ""
                        If g_ScontoTEXTArticoloCercato <> "" Then Righe.Rows(I).Cells(6).Value = g_ScontoTEXTArticoloCercato Else Righe.Rows(I).Cells(6).Value = ""
                    End If
                End If
            End If
            'ricalcolo il prezzo totale della riga
            Righe.Rows(I).Cells(NumColPrezzoTotale).Value = FormatNumber(TotaleRiga(I), g_DecimaliValuta, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        Next
        ' Document totals are refreshed once, after all rows have been updated.
        CalcolaTotali()
    End Sub
    Sub CambiaMagazziniInRighe()
        Dim f_I As Integer
        ' Like ModificaPrezziRighe, this asks for confirmation only when there is more than one
        ' row.
        If Righe.RowCount > 1 Then
            If MsgBox("Modificare i codici dei magazzini degli articoli inseriti nel documento in base al magazzino selezionato?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then Exit Sub
        Else
            Exit Sub
        End If
        ' The last grid row is excluded here too.
        For f_I = 0 To Righe.RowCount - 2
            ' Only article rows with a code get the new warehouse, written as code, " - ", then
            ' description. For example, warehouse "01" gives "01 - " followed by its description.
            ' No totals are recomputed afterwards.
            If Righe.Rows(f_I).Cells(0).FormattedValue <> "" And Righe.Rows(f_I).Cells(NumColArticolo).Value = 1 Then Righe.Rows(f_I).Cells(NumColCodiceMagazzino).Value = CodiceMagazzino.Text & " - " & TrovaDescrizioneCodiceMagazzino(CodiceMagazzino.Text)
        Next
    End Sub
End Class
