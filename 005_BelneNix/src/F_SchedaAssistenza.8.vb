' Fills rows of the assistance-sheet grid RigheAssistenza from the in-memory tables in
' DataSetGenericoDiAppoggio. InserisciArticoloInRiga looks up an article by its exact code and
' writes its code, description, unit, quantity, VAT code, and the price and discount taken from
' the active price list. It then computes the row total and calls CalcolaTotali to refresh the
' sheet totals. TrovatoArticoloGiaInDocumento reports whether a code is already on another article
' row, either directly or through the additional-code lookup in EsistenzaCodiceCodiceABarre.
' InserisciDicituraInRiga turns a row into a text-only caption line. The fields
' ScontoTEXTAnagrafica, ListinoAnagrafica and CodiceIvaAnagrafica hold per-customer overrides, and
' this file's methods only read them.
Imports System.Math

Partial Public Class F_SchedaAssistenza
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Customer discount text. When it is not empty, it is appended with "+" to the article's own
    ''' discount text, but only on the Vendita 1 to 5 price lists.
    ''' </summary>
    Dim ScontoTEXTAnagrafica As String
    ''' <summary>
    ''' When this is not empty, it replaces the price list read from the saved per-sheet setting.
    ''' </summary>
    Dim ListinoAnagrafica As String
    ''' <summary>
    ''' When this is not empty, it is written to column 8 in place of the article's own CodiceIva.
    ''' </summary>
    Public CodiceIvaAnagrafica As String


    ''' <summary>
    ''' When True, TrovatoArticoloGiaInDocumento returns False at once without scanning the grid.
    ''' </summary>
    Dim NonFareControlloEsistenzaArticoloRipetuto As Boolean

    ''' <summary>
    ''' Riga must be the index of an existing grid row. The first article whose Codice equals Codice
    ''' is written into that row. Tipologia "ArticoloCompostoKit" writes a kit header row, and any
    ''' other value writes a normal priced row. The method returns False when no article matches.
    ''' </summary>
    Public Function InserisciArticoloInRiga(ByVal Codice As String, ByVal Riga As Integer, ByVal Tipologia As String) As Boolean

        Dim Articolo As String
        Dim Listino As String
        Dim GiacenzaNegativaDaVisualizzare As Boolean
        Dim TotalePiuNuovoCampoCalcolato As Double

        Dim QtaDaMettereInRiga As Double
        ' Quantity typed in the quick-insert box. A value of zero makes the row fall back to a
        ' quantity of 1 further down.
        QtaDaMettereInRiga = ConvertiInNumero(QtaInserimentoArticoloInGriglia.Text)

        ' Clears the out-of-stock notice left by a previous insert before the new lookup can raise
        ' it again.
        InfoArticoloNonDisponibile.Visible = False
        TimerArticoloNonDisponibile.Stop()
        TimerArticoloNonDisponibile.Enabled = False

        Articolo = Codice

        ' The code is placed between single quotes in a DataTable.Select filter, so the match is
        ' on the whole code value and is not a LIKE pattern.
        Dim RigheTrovate As DataRow() = DataSetGenericoDiAppoggio.Tables("TabellaArticoli").Select("Codice = '" & ConvertiInStringa(Codice) & "'")

        Dim TrovatoArticolo As Boolean = RigheTrovate.Count > 0

        If TrovatoArticolo Then


            ' Only the first matching row is used, because the loop always ends at the Exit For
            ' further down.
            For Each myRow As DataRow In RigheTrovate

                ' A kit row gets only its code, its description and the article flag. No quantity,
                ' price, VAT, discount or total is written to it here. The kit's code and this row
                ' index then go to InserisciArticoliCollegatiKIT.
                If Tipologia = "ArticoloCompostoKit" Then

                    RigheAssistenza.Rows(Riga).Cells(0).Value = myRow("Codice").ToString()
                    RigheAssistenza.Rows(Riga).Cells(1).Value = myRow("Descrizione").ToString()
                    RigheAssistenza.Rows(Riga).Cells(NumColArticolo).Value = 1

                    InserisciArticoliCollegatiKIT(myRow("Codice").ToString, Riga)

                Else

                    ' The stock column name is "QtaMagazzino" followed by g_CodiceMagazzino. Zero
                    ' or negative stock shows the notice and starts its timer, and the article is
                    ' still inserted.
                    If ConvertiInNumero(myRow("QtaMagazzino" & g_CodiceMagazzino).ToString) <= 0 Then
                        InfoArticoloNonDisponibile.Visible = True
                        TimerArticoloNonDisponibile.Enabled = True
                        TimerArticoloNonDisponibile.Start()
                    End If

                    RigheAssistenza.Rows(Riga).Cells(0).Value = myRow("Codice").ToString()
                    RigheAssistenza.Rows(Riga).Cells(1).Value = myRow("Descrizione").ToString()
                    RigheAssistenza.Rows(Riga).Cells(2).Value = myRow("UM").ToString()

                    ' An article with a non-zero ValoreCampoCalcolato prompts for a quantity. That
                    ' quantity goes into column 3 in place of the quick-insert quantity. For
                    ' example, ValoreCampoCalcolato 2.5 with an answer of 4 sets the quantity to 4
                    ' and adds the line "Totale <UM> = 10" to the description.
                    If ConvertiInNumero(myRow("ValoreCampoCalcolato").ToString) <> 0 Then

                        Dim ValoreLetto As String = InputBox("Inserire la quantità da utilizzare per il campo calcolato:", "Quantità", "1")
                        ' A dot typed as the decimal separator is turned into a comma before
                        ' ConvertiInNumero reads the answer.
                        TotalePiuNuovoCampoCalcolato = ConvertiInNumero(ValoreLetto.Replace(".", ","))

                        ' A zero or negative result is replaced by 1, so the row never gets a
                        ' non-positive calculated quantity.
                        If TotalePiuNuovoCampoCalcolato <= 0 Then
                            TotalePiuNuovoCampoCalcolato = 1
                        End If

                        ' Chr(13) & Chr(10) puts the calculated total on a second line of the
                        ' description cell. The pattern "###,###,##0.##" shows at most two
                        ' decimals.
                        RigheAssistenza.Rows(Riga).Cells(1).Value = RigheAssistenza.Rows(Riga).Cells(1).FormattedValue & Chr(13) & Chr(10) & "Totale " & myRow("UMCampoCalcolato").ToString & " = " & Format(myRow("ValoreCampoCalcolato") * TotalePiuNuovoCampoCalcolato, "###,###,##0.##") & " " & myRow("DicituraAggiuntivaCampoCalcolato").ToString

                        RigheAssistenza.Rows(Riga).Cells(3).Value = FormatNumber(TotalePiuNuovoCampoCalcolato, g_DecimaliQta)

                    Else

                        ' A quick-insert quantity of zero, such as from an empty box, defaults the
                        ' row to 1.
                        If QtaDaMettereInRiga <> 0 Then
                            RigheAssistenza.Rows(Riga).Cells(3).Value = FormatNumber(QtaDaMettereInRiga, g_DecimaliQta)
                        Else
                            RigheAssistenza.Rows(Riga).Cells(3).Value = FormatNumber("1", g_DecimaliQta)
                        End If

                    End If

                    If CodiceIvaAnagrafica = "" Then
                        RigheAssistenza.Rows(Riga).Cells(8).Value = myRow("CodiceIva").ToString
                    Else
                        RigheAssistenza.Rows(Riga).Cells(8).Value = CodiceIvaAnagrafica
                    End If

                    ' The price list is stored per sheet, because the saved-variable key ends with
                    ' the sheet code. A non-empty ListinoAnagrafica overrides it just below.
                    Listino = LeggiVarString("F_SchedaAssistenza_ListinoInUso" & CodiceSchedaAssistenza.Text)
                    GiacenzaNegativaDaVisualizzare = False

                    If GiacenzaNegativaDaVisualizzare = False Then

                        If ListinoAnagrafica <> "" Then
                            Listino = ListinoAnagrafica
                        End If

                        ' Each list name picks its own price and discount columns. The IvaInclusa
                        ' checkbox chooses the VAT-inclusive price column. A zero price leaves the
                        ' price cell blank. A name that matches none of the six branches leaves
                        ' the price and discount cells untouched. The Acquisto branch never
                        ' combines the customer discount.
                        If Listino = "Acquisto" Then
                            If IvaInclusa.Checked = False Then
                                RigheAssistenza.Rows(Riga).Cells(4).Value = FormatNumber(ConvertiInNumeroPerDB(myRow("PrezzoAcquisto").ToString), g_DecimaliPrezzo)
                                If ConvertiInNumeroPerDB(myRow("PrezzoAcquisto").ToString) = 0 Then
                                    RigheAssistenza.Rows(Riga).Cells(4).Value = ""
                                End If
                            Else
                                RigheAssistenza.Rows(Riga).Cells(4).Value = FormatNumber(ConvertiInNumeroPerDB(myRow("PrezzoAcquistoIvaInclusa").ToString), g_DecimaliPrezzo)
                                If ConvertiInNumeroPerDB(myRow("PrezzoAcquistoIvaInclusa").ToString) = 0 Then
                                    RigheAssistenza.Rows(Riga).Cells(4).Value = ""
                                End If
                            End If
                            RigheAssistenza.Rows(Riga).Cells(5).Value = myRow("ScontoAcquistoTEXT").ToString
                            RigheAssistenza.Rows(Riga).Cells(6).Value = myRow("Sconto1Acquisto").ToString
                        End If

                        If Listino = "Vendita 1" Then
                            If IvaInclusa.Checked = False Then
                                RigheAssistenza.Rows(Riga).Cells(4).Value = FormatNumber(ConvertiInNumeroPerDB(myRow("PrezzoVendita1").ToString), g_DecimaliPrezzo)
                                If ConvertiInNumeroPerDB(myRow("PrezzoVendita1").ToString) = 0 Then
                                    RigheAssistenza.Rows(Riga).Cells(4).Value = ""
                                End If
                            Else
                                RigheAssistenza.Rows(Riga).Cells(4).Value = FormatNumber(ConvertiInNumeroPerDB(myRow("PrezzoVendita1IvaInclusa").ToString), g_DecimaliPrezzo)
                                If ConvertiInNumeroPerDB(myRow("PrezzoVendita1IvaInclusa").ToString) = 0 Then
                                    RigheAssistenza.Rows(Riga).Cells(4).Value = ""
                                End If
                            End If
                            RigheAssistenza.Rows(Riga).Cells(5).Value = myRow("ScontoVendita1TEXT").ToString
                            RigheAssistenza.Rows(Riga).Cells(6).Value = myRow("Sconto1Vendita1").ToString

                            ' The customer discount is chained after the article discount. For
                            ' example, an article "10" and a customer "5" give "10+5".
                            ' PulisciStringaCampoScontoTEXT builds the text for column 5 from that
                            ' string, and CalcolaValorePercentualeDaTesto builds the numeric value
                            ' for column 6.
                            If ScontoTEXTAnagrafica <> "" Then
                                RigheAssistenza.Rows(Riga).Cells(5).Value = PulisciStringaCampoScontoTEXT(myRow("ScontoVendita1TEXT").ToString & "+" & ScontoTEXTAnagrafica)
                                RigheAssistenza.Rows(Riga).Cells(6).Value = CalcolaValorePercentualeDaTesto(myRow("ScontoVendita1TEXT").ToString & "+" & ScontoTEXTAnagrafica)
                            End If
                        End If

                        If Listino = "Vendita 2" Then
                            If IvaInclusa.Checked = False Then
                                RigheAssistenza.Rows(Riga).Cells(4).Value = FormatNumber(ConvertiInNumeroPerDB(myRow("PrezzoVendita2").ToString), g_DecimaliPrezzo)
                                If ConvertiInNumeroPerDB(myRow("PrezzoVendita2").ToString) = 0 Then
                                    RigheAssistenza.Rows(Riga).Cells(4).Value = ""
                                End If
                            Else
                                RigheAssistenza.Rows(Riga).Cells(4).Value = FormatNumber(ConvertiInNumeroPerDB(myRow("PrezzoVendita2IvaInclusa").ToString), g_DecimaliPrezzo)
                                If ConvertiInNumeroPerDB(myRow("PrezzoVendita2IvaInclusa").ToString) = 0 Then
                                    RigheAssistenza.Rows(Riga).Cells(4).Value = ""
                                End If
                            End If
                            RigheAssistenza.Rows(Riga).Cells(5).Value = myRow("ScontoVendita2TEXT").ToString
                            RigheAssistenza.Rows(Riga).Cells(6).Value = myRow("Sconto1Vendita2").ToString

                            If ScontoTEXTAnagrafica <> "" Then
                                RigheAssistenza.Rows(Riga).Cells(5).Value = PulisciStringaCampoScontoTEXT(myRow("ScontoVendita2TEXT").ToString & "+" & ScontoTEXTAnagrafica)
                                RigheAssistenza.Rows(Riga).Cells(6).Value = CalcolaValorePercentualeDaTesto(myRow("ScontoVendita2TEXT").ToString & "+" & ScontoTEXTAnagrafica)
                            End If
                        End If

                        If Listino = "Vendita 3" Then
                            If IvaInclusa.Checked = False Then
                                RigheAssistenza.Rows(Riga).Cells(4).Value = FormatNumber(ConvertiInNumeroPerDB(myRow("PrezzoVendita3").ToString), g_DecimaliPrezzo)
                                If ConvertiInNumeroPerDB(myRow("PrezzoVendita3").ToString) = 0 Then
                                    RigheAssistenza.Rows(Riga).Cells(4).Value = ""
                                End If
                            Else
                                RigheAssistenza.Rows(Riga).Cells(4).Value = FormatNumber(ConvertiInNumeroPerDB(myRow("PrezzoVendita3IvaInclusa").ToString), g_DecimaliPrezzo)
                                If ConvertiInNumeroPerDB(myRow("PrezzoVendita3IvaInclusa").ToString) = 0 Then
                                    RigheAssistenza.Rows(Riga).Cells(4).Value = ""
                                End If
                            End If
                            RigheAssistenza.Rows(Riga).Cells(5).Value = myRow("ScontoVendita3TEXT").ToString
                            RigheAssistenza.Rows(Riga).Cells(6).Value = myRow("Sconto1Vendita3").ToString

                            If ScontoTEXTAnagrafica <> "" Then
                                RigheAssistenza.Rows(Riga).Cells(5).Value = PulisciStringaCampoScontoTEXT(myRow("ScontoVendita3TEXT").ToString & "+" & ScontoTEXTAnagrafica)
                                RigheAssistenza.Rows(Riga).Cells(6).Value = CalcolaValorePercentualeDaTesto(myRow("ScontoVendita3TEXT").ToString & "+" & ScontoTEXTAnagrafica)
                            End If
                        End If

                        If Listino = "Vendita 4" Then
                            If IvaInclusa.Checked = False Then
                                RigheAssistenza.Rows(Riga).Cells(4).Value = FormatNumber(ConvertiInNumeroPerDB(myRow("PrezzoVendita4").ToString), g_DecimaliPrezzo)
                                If ConvertiInNumeroPerDB(myRow("PrezzoVendita4").ToString) = 0 Then
                                    RigheAssistenza.Rows(Riga).Cells(4).Value = ""
                                End If
                            Else
                                RigheAssistenza.Rows(Riga).Cells(4).Value = FormatNumber(ConvertiInNumeroPerDB(myRow("PrezzoVendita4IvaInclusa").ToString), g_DecimaliPrezzo)
                                If ConvertiInNumeroPerDB(myRow("PrezzoVendita4IvaInclusa").ToString) = 0 Then
                                    RigheAssistenza.Rows(Riga).Cells(4).Value = ""
                                End If
                            End If
                            RigheAssistenza.Rows(Riga).Cells(5).Value = myRow("ScontoVendita4TEXT").ToString
                            RigheAssistenza.Rows(Riga).Cells(6).Value = myRow("Sconto1Vendita4").ToString

                            If ScontoTEXTAnagrafica <> "" Then
                                RigheAssistenza.Rows(Riga).Cells(5).Value = PulisciStringaCampoScontoTEXT(myRow("ScontoVendita4TEXT").ToString & "+" & ScontoTEXTAnagrafica)
                                RigheAssistenza.Rows(Riga).Cells(6).Value = CalcolaValorePercentualeDaTesto(myRow("ScontoVendita4TEXT").ToString & "+" & ScontoTEXTAnagrafica)
                            End If
                        End If

                        If Listino = "Vendita 5" Then
                            If IvaInclusa.Checked = False Then
                                RigheAssistenza.Rows(Riga).Cells(4).Value = FormatNumber(ConvertiInNumeroPerDB(myRow("PrezzoVendita5").ToString), g_DecimaliPrezzo)
                                If ConvertiInNumeroPerDB(myRow("PrezzoVendita5").ToString) = 0 Then
                                    RigheAssistenza.Rows(Riga).Cells(4).Value = ""
                                End If
                            Else
                                RigheAssistenza.Rows(Riga).Cells(4).Value = FormatNumber(ConvertiInNumeroPerDB(myRow("PrezzoVendita5IvaInclusa").ToString), g_DecimaliPrezzo)
                                If ConvertiInNumeroPerDB(myRow("PrezzoVendita5IvaInclusa").ToString) = 0 Then
                                    RigheAssistenza.Rows(Riga).Cells(4).Value = ""
                                End If
                            End If
                            RigheAssistenza.Rows(Riga).Cells(5).Value = myRow("ScontoVendita5TEXT").ToString
                            RigheAssistenza.Rows(Riga).Cells(6).Value = myRow("Sconto1Vendita5").ToString

                            If ScontoTEXTAnagrafica <> "" Then
                                RigheAssistenza.Rows(Riga).Cells(5).Value = PulisciStringaCampoScontoTEXT(myRow("ScontoVendita5TEXT").ToString & "+" & ScontoTEXTAnagrafica)
                                RigheAssistenza.Rows(Riga).Cells(6).Value = CalcolaValorePercentualeDaTesto(myRow("ScontoVendita5TEXT").ToString & "+" & ScontoTEXTAnagrafica)
                            End If
                        End If

                    End If

                    ' Final tidy-up after every price list. A zero price is blanked. When the
                    ' numeric discount in column 6 is zero, the discount text, the percentage and
                    ' column 7 are cleared together so the row shows no empty discount.
                    If ConvertiInNumeroPerDB(RigheAssistenza.Rows(Riga).Cells(4).Value) = 0 Then
                        RigheAssistenza.Rows(Riga).Cells(4).Value = ""
                    End If
                    If ConvertiInNumeroPerDB(RigheAssistenza.Rows(Riga).Cells(6).Value) = 0 Then
                        RigheAssistenza.Rows(Riga).Cells(5).Value = ""
                        RigheAssistenza.Rows(Riga).Cells(6).Value = ""
                        RigheAssistenza.Rows(Riga).Cells(7).Value = ""
                    End If

                    ' TotaleRiga works from the cells written above, so it has to run after
                    ' quantity, price and discount are set. A total of zero is shown as a blank
                    ' cell.
                    RigheAssistenza.Rows(Riga).Cells(9).Value = FormatNumber(TotaleRiga(Riga), g_DecimaliValuta)
                    If ConvertiInNumeroPerDB(RigheAssistenza.Rows(Riga).Cells(9).FormattedValue) = 0 Then
                        RigheAssistenza.Rows(Riga).Cells(9).Value = ""
                    End If

                    ' A value of 1 marks the row as an article row. TrovatoArticoloGiaInDocumento
                    ' compares only rows with this flag, and InserisciDicituraInRiga sets it to 0.
                    RigheAssistenza.Rows(Riga).Cells(NumColArticolo).Value = 1
                    ' The warehouse column shows the currently selected warehouse code followed by
                    ' its description.
                    RigheAssistenza.Rows(Riga).Cells(NumColCodiceMagazzino).Value = CodiceMagazzino.Text & " - " & TrovaDescrizioneCodiceMagazzino(CodiceMagazzino.Text)

                End If

                Exit For

            Next

        Else
            InserisciArticoloInRiga = False
        End If

        ' Totals are recomputed on every call, even when no article was found.
        CalcolaTotali()

        ' After a kit is inserted, focus moves to the first column of the grid's last row and
        ' RimaniInCodice is set.
        If Tipologia = "ArticoloCompostoKit" Then
            RigheAssistenza.CurrentCell = RigheAssistenza.Item(0, RigheAssistenza.RowCount - 1)
            RimaniInCodice = True
        End If

    End Function

    ''' <summary>
    ''' Scans every grid row except NumeroRiga and the grid's last row, and looks only at rows with
    ''' a code and an article flag of 1. The first pass compares the code directly, ignoring case.
    ''' </summary>
    Public Function TrovatoArticoloGiaInDocumento(ByVal CodiceArticolo As String, ByVal NumeroRiga As Integer) As Boolean

        Dim I As Integer
        Dim J As Integer

        TrovatoArticoloGiaInDocumento = False

        If NonFareControlloEsistenzaArticoloRipetuto = True Then
            Exit Function
        End If

        For I = 0 To RigheAssistenza.RowCount - 2
            If I <> NumeroRiga Then
                If RigheAssistenza.Rows(I).Cells(0).Value <> "" And RigheAssistenza.Rows(I).Cells(NumColArticolo).Value = 1 Then
                    If UCase(CodiceArticolo) = UCase(ConvertiInStringa(RigheAssistenza.Rows(I).Cells(0).Value)) Then
                        TrovatoArticoloGiaInDocumento = True
                        Exit For
                    End If
                End If
            End If
        Next

        If TrovatoArticoloGiaInDocumento = False Then

            ' The second pass runs only when the first finds nothing. It resolves CodiceArticolo
            ' as an additional code to its main article code and compares that result with each
            ' row's upper-cased code.
            For J = 0 To RigheAssistenza.RowCount - 2
                If J <> NumeroRiga Then
                    If RigheAssistenza.Rows(J).Cells(0).Value <> "" And RigheAssistenza.Rows(J).Cells(NumColArticolo).Value = 1 Then
                        If EsistenzaCodiceCodiceABarre(CodiceArticolo) = UCase(ConvertiInStringa(RigheAssistenza.Rows(J).Cells(0).Value)) Then
                            TrovatoArticoloGiaInDocumento = True
                            Exit For
                        End If
                    End If
                End If
            Next

        End If

    End Function

    ''' <summary>
    ''' Returns the main Codice of the first article whose CodiciAggiuntivi contains the given code
    ''' between pipe characters, or "" when none matches. For example, CodiciAggiuntivi
    ''' "|800123|X9|" matches the input "X9" through the pattern '%|X9|%'.
    ''' </summary>
    Public Function EsistenzaCodiceCodiceABarre(ByVal CodiceArticolo As String) As String

        EsistenzaCodiceCodiceABarre = ""

        ' The pipes on both sides keep a short code from matching inside a longer one, so "X9"
        ' does not match "|AX99|". The value is first passed through
        ' ConvertiInStringaPerLikeSuDataSet before it enters the LIKE pattern.
        Dim RigheTrovate As DataRow() = DataSetGenericoDiAppoggio.Tables("TabellaArticoli").Select("CodiciAggiuntivi like '%|" & ConvertiInStringaPerLikeSuDataSet(CodiceArticolo) & "|%'")

        Dim TrovatoArticolo As Boolean = RigheTrovate.Count > 0

        If TrovatoArticolo Then

            For Each myRow As DataRow In RigheTrovate

                EsistenzaCodiceCodiceABarre = CStr(myRow("Codice"))
                Exit For

            Next

        Else
            EsistenzaCodiceCodiceABarre = ""
        End If

    End Function

    ''' <summary>
    ''' Finds the caption whose Codice equals Codice, ignoring case. Its Dicitura text goes into the
    ''' description cell, and the code, unit, quantity, VAT, price, discount and total cells are
    ''' blanked. The row is flagged 0, so duplicate checks skip it. When no caption matches, the row
    ''' is left unchanged, but totals are still recalculated.
    ''' </summary>
    Sub InserisciDicituraInRiga(ByVal Codice As String, ByVal Riga As Integer)

        ' Any runtime error, such as an invalid row index, is skipped and execution continues with
        ' the next statement until On Error GoTo 0 restores normal error handling.
        On Error Resume Next

        Dim I As Integer

        For I = 0 To DataSetGenericoDiAppoggio.Tables("TabellaDicitureDocumenti").Rows.Count - 1
            If UCase(DataSetGenericoDiAppoggio.Tables("TabellaDicitureDocumenti").Rows(I).Item("Codice")) = UCase(ConvertiInStringa(Codice)) Then
                RigheAssistenza.Rows(Riga).Cells(0).Value = ""
                RigheAssistenza.Rows(Riga).Cells(1).Value = DataSetGenericoDiAppoggio.Tables("TabellaDicitureDocumenti").Rows(I).Item("Dicitura")
                RigheAssistenza.Rows(Riga).Cells(2).Value = ""
                RigheAssistenza.Rows(Riga).Cells(3).Value = ""
                RigheAssistenza.Rows(Riga).Cells(8).Value = ""
                RigheAssistenza.Rows(Riga).Cells(4).Value = ""
                RigheAssistenza.Rows(Riga).Cells(6).Value = ""
                RigheAssistenza.Rows(Riga).Cells(7).Value = ""
                RigheAssistenza.Rows(Riga).Cells(9).Value = ""
                RigheAssistenza.Rows(Riga).Cells(NumColArticolo).Value = 0
                Exit For
            End If
        Next

        CalcolaTotali()

        On Error GoTo 0

    End Sub

End Class
