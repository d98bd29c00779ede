' Fills rows of the grid RigheCreazioneMultiplaDocumenti from in-memory tables held in
' DataSetGenericoDiAppoggio. Article codes are resolved against TabellaArticoli. A kit row
' receives its code and description and is then passed to InserisciArticoliCollegatiKIT, while an
' ordinary article receives unit, quantity, VAT code, price and discounts from the chosen price
' list, plus a line total and its warehouse. Duplicate detection scans the other article rows,
' first by main code and then by the main code that an additional code or barcode maps to.
' Description rows come from TabellaDicitureDocumenti and are flagged as non-articles in column
' NumColArticolo, which the duplicate check relies on; both insertion routines end with
' CalcolaTotali so document totals follow the grid.
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing
Imports Microsoft
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports BelneNix.ClsFatturaElettronica
Imports BelneNix.WSAruba
Imports System.Xml.Serialization
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports BelneNix.ImportExportExcel
Partial Public Class F_CreazioneMultiplaDocumenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks up Codice in TabellaArticoli and writes that article into grid row Riga, returning
    ''' True only when the code exists. When Tipologia is "ArticoloCompostoKit", only code,
    ''' description and the article flag are written before the linked items are handled; any other
    ''' value takes the full stock, quantity and pricing path. Totals are recalculated whether or
    ''' not the code was found.
    ''' </summary>
    Public Function InserisciArticoloInRiga(ByVal Codice As String, ByVal Riga As Integer, ByVal Tipologia As String) As Boolean
        Dim AggiornaTabella As Boolean
        Dim CondizioneWhere, Listino As String
        Dim ArticoloTrovato As Boolean
        ' Quantity typed in the entry box; when the article has no calculated field, a zero here
        ' falls back to a quantity of 1.
        Dim Quantita As Double = ConvertiInNumero(QtaInserimentoArticoloInGriglia.Text)
        ' Any out-of-stock warning left from a previous insertion is hidden and its timer stopped,
        ' so the warning reappears only if this article triggers it again.
        InfoArticoloNonDisponibile.Visible = False
        TimerArticoloNonDisponibile.Stop()
        TimerArticoloNonDisponibile.Enabled = False
        CondizioneWhere = Codice
        If DataSetGenericoDiAppoggio.Tables("TabellaArticoli").Select("Codice = '" + ConvertiInStringa(Codice) + "'").Count > 0 Then
            ArticoloTrovato = True
            ' The Exit For at the end of the body means only the first matching record is ever
            ' written into the row.
            For Each Riga_Recordset In DataSetGenericoDiAppoggio.Tables("TabellaArticoli").Select("Codice = '" + ConvertiInStringa(Codice) + "'")
                ' The kit branch skips the stock check, pricing and line total, but it still sets
                ' NumColArticolo to 1, so TrovatoArticoloGiaInDocumento treats the row as an
                ' article.
                If Tipologia = "ArticoloCompostoKit" Then
                    RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(0).Value = Riga_Recordset.Item("Codice").ToString
                    RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(1).Value = Riga_Recordset.Item("Descrizione").ToString
                    RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(NumColArticolo).Value = 1
                    Call InserisciArticoliCollegatiKIT(Riga_Recordset.Item("Codice").ToString, Riga)
                Else
                    ' The stock column name is built from the current warehouse code, so
                    ' availability is checked per warehouse. Zero or negative stock only shows the
                    ' warning; the row is filled in anyway.
                    If ConvertiInNumero(Riga_Recordset.Item("QtaMagazzino" + g_CodiceMagazzino).ToString) <= 0 Then
                        InfoArticoloNonDisponibile.Visible = True
                        TimerArticoloNonDisponibile.Enabled = True
                        TimerArticoloNonDisponibile.Start()
                    End If
                    RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(0).Value = Riga_Recordset.Item("Codice").ToString
                    RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(1).Value = Riga_Recordset.Item("Descrizione").ToString
                    RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(2).Value = Riga_Recordset.Item("UM").ToString
                    ' A non-zero ValoreCampoCalcolato means the article carries a per-unit
                    ' measure. The user is asked for a multiplier, and that multiplier becomes the
                    ' row quantity in place of the typed quantity.
                    If Not ConvertiInNumero(Riga_Recordset.Item("ValoreCampoCalcolato").ToString) = 0 Then
                        Dim QuantitaCampoCalcolato As Double
                        ' Dots are turned into commas before conversion, so an input of "2.5"
                        ' arrives as "2,5". A result of zero or less is replaced by 1.
                        QuantitaCampoCalcolato = ConvertiInNumero(InputBox("Inserire la quantità da utilizzare per il campo calcolato:", "Quantità", "1").Replace(".", ","))
                        If QuantitaCampoCalcolato <= 0 Then QuantitaCampoCalcolato = 1
                        ' Appends a second line to the description after CR LF. For example, a
                        ' ValoreCampoCalcolato of 1.25 and a multiplier of 3 give a total of 3.75,
                        ' followed by the unit in UMCampoCalcolato and the text in
                        ' DicituraAggiuntivaCampoCalcolato.
                        RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(1).Value = RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(1).FormattedValue & Chr(13) & Chr(10) &
                            "Totale " & Riga_Recordset.Item("UMCampoCalcolato").ToString & " = " & Format(Riga_Recordset.Item("ValoreCampoCalcolato") * QuantitaCampoCalcolato, "###,###,##0.##") & " " &
                            Riga_Recordset.Item("DicituraAggiuntivaCampoCalcolato").ToString
                        RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(3).Value = FormatNumber(QuantitaCampoCalcolato, g_DecimaliQta)
                    Else
                        If Not Quantita = 0 Then
                            RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(3).Value = FormatNumber(Quantita, g_DecimaliQta)
                        Else
                            RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(3).Value = FormatNumber("1", g_DecimaliQta)
                        End If
                    End If
                    RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(8).Value = Riga_Recordset.Item("CodiceIva").ToString
                    Listino = LeggiVarString("F_CreazioneMultiplaDocumenti_ListinoInUso")
                    Listino = Me.Listino.Text
                    ' The price list is taken from the Listino control's text, and an empty
                    ' selection is treated as "Vendita 1".
                    If Listino = "" Then
                        Listino = "Vendita 1"
                    End If
                    ' Each price-list name selects its own price and discount columns, and
                    ' IvaInclusa chooses between the net and the VAT-inclusive price column. A
                    ' zero price is written as an empty string rather than 0. For a name outside
                    ' these six, no branch writes cells 4 to 6.
                    If Not AggiornaTabella Then
                        If Listino = "Acquisto" Then
                            If IvaInclusa.Checked = False Then
                                RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(4).Value = FormatNumber(ConvertiInNumeroPerDB(Riga_Recordset.Item("PrezzoAcquisto").ToString), g_DecimaliPrezzo)
                                If ConvertiInNumeroPerDB(Riga_Recordset.Item("PrezzoAcquisto").ToString) = 0 Then RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(4).Value = ""
                            Else
                                RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(4).Value = FormatNumber(ConvertiInNumeroPerDB(Riga_Recordset.Item("PrezzoAcquistoIvaInclusa").ToString), g_DecimaliPrezzo)
                                If ConvertiInNumeroPerDB(Riga_Recordset.Item("PrezzoAcquistoIvaInclusa").ToString) = 0 Then RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(4).Value = ""
                            End If
                            ' Column 5 receives the discount as text, and column 6 receives the
                            ' first discount as a number.
                            RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(5).Value = Riga_Recordset.Item("ScontoAcquistoTEXT").ToString
                            RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(6).Value = Riga_Recordset.Item("Sconto1Acquisto").ToString
                        End If
                        If Listino = "Vendita 1" Then
                            If IvaInclusa.Checked = False Then
                                RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(4).Value = FormatNumber(ConvertiInNumeroPerDB(Riga_Recordset.Item("PrezzoVendita1").ToString), g_DecimaliPrezzo)
                                If ConvertiInNumeroPerDB(Riga_Recordset.Item("PrezzoVendita1").ToString) = 0 Then RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(4).Value = ""
                            Else
                                RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(4).Value = FormatNumber(ConvertiInNumeroPerDB(Riga_Recordset.Item("PrezzoVendita1IvaInclusa").ToString), g_DecimaliPrezzo)
                                If ConvertiInNumeroPerDB(Riga_Recordset.Item("PrezzoVendita1IvaInclusa").ToString) = 0 Then RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(4).Value = ""
                            End If
                            RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(5).Value = Riga_Recordset.Item("ScontoVendita1TEXT").ToString
                            RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(6).Value = Riga_Recordset.Item("Sconto1Vendita1").ToString
                        End If
                        If Listino = "Vendita 2" Then
                            If IvaInclusa.Checked = False Then
                                RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(4).Value = FormatNumber(ConvertiInNumeroPerDB(Riga_Recordset.Item("PrezzoVendita2").ToString), g_DecimaliPrezzo)
                                If ConvertiInNumeroPerDB(Riga_Recordset.Item("PrezzoVendita2").ToString) = 0 Then RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(4).Value = ""
                            Else
                                RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(4).Value = FormatNumber(ConvertiInNumeroPerDB(Riga_Recordset.Item("PrezzoVendita2IvaInclusa").ToString), g_DecimaliPrezzo)
                                If ConvertiInNumeroPerDB(Riga_Recordset.Item("PrezzoVendita2IvaInclusa").ToString) = 0 Then RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(4).Value = ""
                            End If
                            RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(5).Value = Riga_Recordset.Item("ScontoVendita2TEXT").ToString
                            RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(6).Value = Riga_Recordset.Item("Sconto1Vendita2").ToString
                        End If
                        If Listino = "Vendita 3" Then
                            If IvaInclusa.Checked = False Then
                                RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(4).Value = FormatNumber(ConvertiInNumeroPerDB(Riga_Recordset.Item("PrezzoVendita3").ToString), g_DecimaliPrezzo)
                                If ConvertiInNumeroPerDB(Riga_Recordset.Item("PrezzoVendita3").ToString) = 0 Then RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(4).Value = ""
                            Else
                                RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(4).Value = FormatNumber(ConvertiInNumeroPerDB(Riga_Recordset.Item("PrezzoVendita3IvaInclusa").ToString), g_DecimaliPrezzo)
                                If ConvertiInNumeroPerDB(Riga_Recordset.Item("PrezzoVendita3IvaInclusa").ToString) = 0 Then RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(4).Value = ""
                            End If
                            RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(5).Value = Riga_Recordset.Item("ScontoVendita3TEXT").ToString
                            RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(6).Value = Riga_Recordset.Item("Sconto1Vendita3").ToString
                        End If
                        If Listino = "Vendita 4" Then
                            If IvaInclusa.Checked = False Then
                                RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(4).Value = FormatNumber(ConvertiInNumeroPerDB(Riga_Recordset.Item("PrezzoVendita4").ToString), g_DecimaliPrezzo)
                                If ConvertiInNumeroPerDB(Riga_Recordset.Item("PrezzoVendita4").ToString) = 0 Then RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(4).Value = ""
                            Else
                                RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(4).Value = FormatNumber(ConvertiInNumeroPerDB(Riga_Recordset.Item("PrezzoVendita4IvaInclusa").ToString), g_DecimaliPrezzo)
                                If ConvertiInNumeroPerDB(Riga_Recordset.Item("PrezzoVendita4IvaInclusa").ToString) = 0 Then RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(4).Value = ""
                            End If
                            RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(5).Value = Riga_Recordset.Item("ScontoVendita4TEXT").ToString
                            RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(6).Value = Riga_Recordset.Item("Sconto1Vendita4").ToString
                        End If
                        If Listino = "Vendita 5" Then
                            If IvaInclusa.Checked = False Then
                                RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(4).Value = FormatNumber(ConvertiInNumeroPerDB(Riga_Recordset.Item("PrezzoVendita5").ToString), g_DecimaliPrezzo)
                                If ConvertiInNumeroPerDB(Riga_Recordset.Item("PrezzoVendita5").ToString) = 0 Then RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(4).Value = ""
                            Else
                                RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(4).Value = FormatNumber(ConvertiInNumeroPerDB(Riga_Recordset.Item("PrezzoVendita5IvaInclusa").ToString), g_DecimaliPrezzo)
                                If ConvertiInNumeroPerDB(Riga_Recordset.Item("PrezzoVendita5IvaInclusa").ToString) = 0 Then RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(4).Value = ""
                            End If
                            RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(5).Value = Riga_Recordset.Item("ScontoVendita5TEXT").ToString
                            RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(6).Value = Riga_Recordset.Item("Sconto1Vendita5").ToString
                        End If
                    End If
                    ' This blanking applies to whichever price list was used, so a zero or
                    ' unparsable price is always shown empty.
                    If ConvertiInNumero(RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(4).Value) = 0 Then RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(4).Value = ""
                    ' With no first discount, the discount text, the discount and column 7 are all
                    ' cleared, so values from an article previously on this row do not remain.
                    If ConvertiInNumero(RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(6).Value) = 0 Then
                        RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(5).Value = ""
                        RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(6).Value = ""
                        RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(7).Value = ""
                    End If
                    ' TotaleRiga runs only after quantity, price and discount cells are written,
                    ' so the total reflects them. A zero total is then shown as blank.
                    RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(9).Value = FormatNumber(TotaleRiga(Riga), g_DecimaliValuta)
                    If ConvertiInNumero(RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(9).FormattedValue) = 0 Then RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(9).Value = ""
                    RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(NumColArticolo).Value = 1
                    ' The warehouse column shows the code joined to its description by " - ".
                    RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(NumColCodiceMagazzino).Value = CodiceMagazzino.Text + " - " + TrovaDescrizioneCodiceMagazzino(CodiceMagazzino.Text)
                End If
                Exit For
            Next
        Else
            ArticoloTrovato = False
        End If
        ' Runs even when the code was not found, so the totals are refreshed on every call.
        Call CalcolaTotali()
        ' For kits, the current cell moves to the first column of the grid's last row and
        ' RimaniInCodice is set.
        If Tipologia = "ArticoloCompostoKit" Then
            RigheCreazioneMultiplaDocumenti.CurrentCell = RigheCreazioneMultiplaDocumenti(0, RigheCreazioneMultiplaDocumenti.RowCount - 1)
            RimaniInCodice = True
        End If
        Return ArticoloTrovato
    End Function
    ''' <summary>
    ''' Returns True when another article row already holds the same article. The whole check is
    ''' skipped, returning False, when NonFareControlloEsistenzaArticoloRipetuto is True. Row
    ''' NumeroRiga is excluded so the row being edited never matches itself.
    ''' </summary>
    Public Function TrovatoArticoloGiaInDocumento(ByVal CodiceArticolo As String, ByVal NumeroRiga As Integer) As Boolean
        TrovatoArticoloGiaInDocumento = False
        If NonFareControlloEsistenzaArticoloRipetuto = True Then
        Else
            For RigaRicerca = 0 To RigheCreazioneMultiplaDocumenti.RowCount - 1
                If Not RigaRicerca = NumeroRiga Then
                    ' Only rows with a code and NumColArticolo equal to 1 count. Description rows
                    ' written by InserisciDicituraInRiga carry 0 and are ignored.
                    If RigheCreazioneMultiplaDocumenti.Rows(RigaRicerca).Cells(0).Value <> "" And RigheCreazioneMultiplaDocumenti.Rows(RigaRicerca).Cells(NumColArticolo).Value = 1 Then
                        ' The comparison ignores case, so "abc1" matches a row holding "ABC1".
                        If UCase(CodiceArticolo) = UCase(ConvertiInStringa(RigheCreazioneMultiplaDocumenti.Rows(RigaRicerca).Cells(0).Value)) Then
                            TrovatoArticoloGiaInDocumento = True
                            Exit For
                        End If
                    End If
                End If
            Next
            ' The second pass handles input typed as an additional code or barcode.
            ' EsistenzaCodiceCodiceABarre maps that input to the article's main code, which is
            ' then compared with each upper-cased row code.
            If Not TrovatoArticoloGiaInDocumento Then
                For RigaRicerca = 0 To RigheCreazioneMultiplaDocumenti.RowCount - 1
                    If Not RigaRicerca = NumeroRiga Then
                        If RigheCreazioneMultiplaDocumenti.Rows(RigaRicerca).Cells(0).Value <> "" And RigheCreazioneMultiplaDocumenti.Rows(RigaRicerca).Cells(NumColArticolo).Value = 1 Then
                            If EsistenzaCodiceCodiceABarre(CodiceArticolo) = UCase(ConvertiInStringa(RigheCreazioneMultiplaDocumenti.Rows(RigaRicerca).Cells(0).Value)) Then
                                TrovatoArticoloGiaInDocumento = True
                                Exit For
                            End If
                        End If
                    End If
                Next
            End If
        End If
    End Function
    ''' <summary>
    ''' Maps an additional code to the main Codice of an article whose CodiciAggiuntivi contains it,
    ''' or returns "" when none does. Codes in that column are delimited by pipes, and the pattern
    ''' requires a pipe on both sides. For example, "ABC" matches "|800123|ABC|" but not "|XABC|".
    ''' </summary>
    Public Function EsistenzaCodiceCodiceABarre(ByVal CodiceArticolo As String) As String
        EsistenzaCodiceCodiceABarre = ""
        If DataSetGenericoDiAppoggio.Tables("TabellaArticoli").Select("CodiciAggiuntivi like '%|" + ConvertiInStringaPerLikeSuDataSet(CodiceArticolo) + "|%'").Count > 0 Then
            For Each Riga_Recordset In DataSetGenericoDiAppoggio.Tables("TabellaArticoli").Select("CodiciAggiuntivi like '%|" + ConvertiInStringaPerLikeSuDataSet(CodiceArticolo) + "|%'")
                ' Returning inside the loop means the first matching article wins when several
                ' share the same additional code.
                Return Riga_Recordset.Item("Codice")
            Next
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Puts stored description text into row Riga, taken from the first entry of
    ''' TabellaDicitureDocumenti whose Codice matches while ignoring case. Code, unit, quantity,
    ''' VAT, price, discount and total cells are cleared, and NumColArticolo is set to 0 so the row
    ''' is treated as plain text. When no entry matches, the row is left untouched but totals are
    ''' still recalculated.
    ''' </summary>
    Public Sub InserisciDicituraInRiga(ByVal Codice As String, ByVal Riga As Integer)
        ' With On Error Resume Next, a failing statement is skipped and execution continues with
        ' the next one, so an error on one entry or cell does not stop the method. On Error GoTo 0
        ' at the end switches this handling off again.
        On Error Resume Next
        For I As Integer = 0 To DataSetGenericoDiAppoggio.Tables("TabellaDicitureDocumenti").Rows.Count - 1
            If UCase(DataSetGenericoDiAppoggio.Tables("TabellaDicitureDocumenti").Rows(I).Item("Codice")) = UCase(ConvertiInStringa(Codice)) Then
                RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(0).Value = ""
                RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(1).Value = DataSetGenericoDiAppoggio.Tables("TabellaDicitureDocumenti").Rows(I).Item("Dicitura")
                RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(2).Value = ""
                RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(3).Value = ""
                RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(8).Value = ""
                RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(4).Value = ""
                RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(6).Value = ""
                RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(7).Value = ""
                RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(9).Value = ""
                ' A flag of 0 keeps this row out of the duplicate check in
                ' TrovatoArticoloGiaInDocumento.
                RigheCreazioneMultiplaDocumenti.Rows(Riga).Cells(NumColArticolo).Value = 0
                Exit For
            End If
        Next
        ' Totals are recalculated because the row may previously have held a priced article whose
        ' amounts have just been cleared.
        CalcolaTotali()
        On Error GoTo 0
    End Sub
End Class
