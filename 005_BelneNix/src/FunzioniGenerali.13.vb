' Looks up article prices and contact emails by code in in-memory DataTables, without querying the
' database. TrovaPrezzoArticoloDaCodice chooses one of six price lists ("Acquisto" or "Vendita 1"
' to "Vendita 5"), net or VAT-inclusive. It either returns the stored price and publishes its
' discounts through the g_ variables, or returns the price after CalcolaSconto. The other
' functions only test whether a code is present in a table, or pick the flagged email of a
' contact. Every function filters on the Codice column and reads only the first matching row, so
' DataSetGenericoDiAppoggio and DataTableArticoliDaImpostareComeDaRiallinare must be filled before
' any call.
Imports System.Security.Cryptography
Imports MySql.Data.MySqlClient
Imports System.Net.Mail
Imports Ionic.Zip
Partial Module FunzioniGenerali

    ''' <summary>
    ''' Returns the price of the article whose Codice equals CodiceTMP from the list named by
    ''' Listino. Ivato selects the VAT-inclusive price columns (suffix IvaInclusa) instead of the
    ''' net ones. TipoDiPrezzo "Prezzo" returns the price as stored and copies its discounts into
    ''' the g_ variables. Any other TipoDiPrezzo returns CalcolaSconto applied to the price and its
    ''' two discounts.
    ''' </summary>
    Function TrovaPrezzoArticoloDaCodice(ByVal CodiceTMP As String, ByVal Listino As String, ByVal Ivato As Boolean, ByVal TipoDiPrezzo As String) As Double
        ' Stays 0 when no row matches the code or Listino names none of the six lists, so a zero
        ' result does not tell a missing article from a stored zero price.
        Dim PrezzoArticoloCercato As Double = 0
        ' One set of price, two discounts and a discount text is declared for each list, but a
        ' call fills only the set of the list named by Listino.
        Dim PrezzoAcquistoTMP As Double
        Dim PrezzoVendita1TMP As Double
        Dim PrezzoVendita2TMP As Double
        Dim PrezzoVendita3TMP As Double
        Dim PrezzoVendita4TMP As Double
        Dim PrezzoVendita5TMP As Double

        Dim Sconto1AcquistoTMP As Double
        Dim Sconto1Vendita1TMP As Double
        Dim Sconto1Vendita2TMP As Double
        Dim Sconto1Vendita3TMP As Double
        Dim Sconto1Vendita4TMP As Double
        Dim Sconto1Vendita5TMP As Double

        Dim Sconto2AcquistoTMP As Double
        Dim Sconto2Vendita1TMP As Double
        Dim Sconto2Vendita2TMP As Double
        Dim Sconto2Vendita3TMP As Double
        Dim Sconto2Vendita4TMP As Double
        Dim Sconto2Vendita5TMP As Double

        ' Free-text discount description for each list; it reaches g_ScontoTEXTArticoloCercato
        ' only in the "Prezzo" case.
        Dim ScontoAcquistoTEXTTMP As String
        Dim ScontoVendita1TEXTTMP As String
        Dim ScontoVendita2TEXTTMP As String
        Dim ScontoVendita3TEXTTMP As String
        Dim ScontoVendita4TEXTTMP As String
        Dim ScontoVendita5TEXTTMP As String

        ' The four shared results are reset on every call. After any call that did not take a
        ' "Prezzo" path they therefore hold zeros and an empty string, never values from an
        ' earlier lookup. Callers must read them after this call and before the next lookup
        ' overwrites them.
        g_PrezzoArticoloCercato = 0
        g_Sconto1ArticoloCercato = 0
        g_Sconto2ArticoloCercato = 0
        g_ScontoTEXTArticoloCercato = ""
        Dim MyDataRow() As DataRow = Nothing
        ' Exact match on Codice, with the code placed between single quotes in the filter
        ' expression after passing through ConvertiInStringa. TabellaArticoli must already be in
        ' DataSetGenericoDiAppoggio; otherwise Tables yields Nothing and Select fails.
        MyDataRow = DataSetGenericoDiAppoggio.Tables("TabellaArticoli").Select("Codice = '" & ConvertiInStringa(CodiceTMP) & "'")
        ' With no matching row the loop is skipped and 0 is returned with the globals just reset.
        If MyDataRow.Count > 0 Then
            ' Only the first matching row is read; the Exit For at the end of the body stops
            ' there, so later rows with the same code are ignored.
            For Each DR As DataRow In MyDataRow
                ' The net branch reads PrezzoAcquisto or PrezzoVenditaN, and the Else branch reads
                ' the IvaInclusa column of the same list. Both branches read the same discount and
                ' discount-text columns.
                If Ivato = False Then
                    ' The six If blocks are separate rather than ElseIf, but Listino can equal
                    ' only one literal, so at most one block runs. The comparison is on the whole
                    ' string, so a value such as "Vendita1" without the space matches nothing.
                    If Listino = "Acquisto" Then
                        ' A DBNull price becomes 0. The same rule gives 0 to missing discounts and
                        ' an empty string to missing discount text, so a row with empty cells
                        ' never raises a conversion error here.
                        If Not IsDBNull(DR.Item("PrezzoAcquisto")) Then
                            ' The cell is converted implicitly from Object to Double.
                            PrezzoAcquistoTMP = DR.Item("PrezzoAcquisto")
                        Else
                            PrezzoAcquistoTMP = 0
                        End If

                        If Not IsDBNull(DR.Item("Sconto1Acquisto")) Then
                            Sconto1AcquistoTMP = DR.Item("Sconto1Acquisto")
                        Else
                            Sconto1AcquistoTMP = 0
                        End If

                        If Not IsDBNull(DR.Item("Sconto2Acquisto")) Then
                            Sconto2AcquistoTMP = DR.Item("Sconto2Acquisto")
                        Else
                            Sconto2AcquistoTMP = 0
                        End If

                        ' The text is read on every call but used only by the "Prezzo" case below.
                        If Not IsDBNull(DR.Item("ScontoAcquistoTEXT")) Then
                            ScontoAcquistoTEXTTMP = DR.Item("ScontoAcquistoTEXT")
                        Else
                            ScontoAcquistoTEXTTMP = ""
                        End If

                        ' Worked case: with PrezzoAcquisto 50, Sconto1Acquisto 10 and
                        ' Sconto2Acquisto DBNull, "Prezzo" returns 50 and sets
                        ' g_Sconto1ArticoloCercato to 10 and g_Sconto2ArticoloCercato to 0. Any
                        ' other TipoDiPrezzo returns CalcolaSconto(50, 10, 0) and leaves the
                        ' globals at their reset values.
                        Select Case TipoDiPrezzo
                            Case Is = "Prezzo"
                                PrezzoArticoloCercato = PrezzoAcquistoTMP
                                g_PrezzoArticoloCercato = PrezzoAcquistoTMP
                                g_Sconto1ArticoloCercato = Sconto1AcquistoTMP
                                g_Sconto2ArticoloCercato = Sconto2AcquistoTMP
                                g_ScontoTEXTArticoloCercato = ScontoAcquistoTEXTTMP
                            Case Else
                                ' CalcolaSconto receives the price followed by the first and
                                ' second discount. Its result is returned without touching the
                                ' globals, so callers of this path cannot read the discounts back.
                                PrezzoArticoloCercato = CalcolaSconto(PrezzoAcquistoTMP, Sconto1AcquistoTMP, Sconto2AcquistoTMP)
                        End Select
                    End If
                    ' Same steps as the purchase list, on the net columns of sales list 1.
                    If Listino = "Vendita 1" Then
                        If Not IsDBNull(DR.Item("PrezzoVendita1")) Then
                            PrezzoVendita1TMP = DR.Item("PrezzoVendita1")
                        Else
                            PrezzoVendita1TMP = 0
                        End If

                        If Not IsDBNull(DR.Item("Sconto1Vendita1")) Then
                            Sconto1Vendita1TMP = DR.Item("Sconto1Vendita1")
                        Else
                            Sconto1Vendita1TMP = 0
                        End If

                        If Not IsDBNull(DR.Item("Sconto2Vendita1")) Then
                            Sconto2Vendita1TMP = DR.Item("Sconto2Vendita1")
                        Else
                            Sconto2Vendita1TMP = 0
                        End If

                        If Not IsDBNull(DR.Item("ScontoVendita1TEXT")) Then
                            ScontoVendita1TEXTTMP = DR.Item("ScontoVendita1TEXT")
                        Else
                            ScontoVendita1TEXTTMP = ""
                        End If

                        Select Case TipoDiPrezzo
                            Case Is = "Prezzo"
                                ' In the "Prezzo" case the return value and
                                ' g_PrezzoArticoloCercato carry the same number, so callers may
                                ' read either.
                                PrezzoArticoloCercato = PrezzoVendita1TMP
                                g_PrezzoArticoloCercato = PrezzoVendita1TMP
                                g_Sconto1ArticoloCercato = Sconto1Vendita1TMP
                                g_Sconto2ArticoloCercato = Sconto2Vendita1TMP
                                g_ScontoTEXTArticoloCercato = ScontoVendita1TEXTTMP
                            Case Else
                                PrezzoArticoloCercato = CalcolaSconto(PrezzoVendita1TMP, Sconto1Vendita1TMP, Sconto2Vendita1TMP)
                        End Select
                    End If
                    ' Sales list 2, net columns; the steps match the blocks above.
                    If Listino = "Vendita 2" Then
                        If Not IsDBNull(DR.Item("PrezzoVendita2")) Then
                            PrezzoVendita2TMP = DR.Item("PrezzoVendita2")
                        Else
                            PrezzoVendita2TMP = 0
                        End If

                        If Not IsDBNull(DR.Item("Sconto1Vendita2")) Then
                            Sconto1Vendita2TMP = DR.Item("Sconto1Vendita2")
                        Else
                            Sconto1Vendita2TMP = 0
                        End If

                        If Not IsDBNull(DR.Item("Sconto2Vendita2")) Then
                            Sconto2Vendita2TMP = DR.Item("Sconto2Vendita2")
                        Else
                            Sconto2Vendita2TMP = 0
                        End If

                        If Not IsDBNull(DR.Item("ScontoVendita2TEXT")) Then
                            ScontoVendita2TEXTTMP = DR.Item("ScontoVendita2TEXT")
                        Else
                            ScontoVendita2TEXTTMP = ""
                        End If

                        Select Case TipoDiPrezzo
                            Case Is = "Prezzo"
                                PrezzoArticoloCercato = PrezzoVendita2TMP
                                g_PrezzoArticoloCercato = PrezzoVendita2TMP
                                g_Sconto1ArticoloCercato = Sconto1Vendita2TMP
                                g_Sconto2ArticoloCercato = Sconto2Vendita2TMP
                                g_ScontoTEXTArticoloCercato = ScontoVendita2TEXTTMP
                            Case Else
                                PrezzoArticoloCercato = CalcolaSconto(PrezzoVendita2TMP, Sconto1Vendita2TMP, Sconto2Vendita2TMP)
                        End Select
                    End If
                    ' Sales list 3, net columns.
                    If Listino = "Vendita 3" Then
                        If Not IsDBNull(DR.Item("PrezzoVendita3")) Then
                            PrezzoVendita3TMP = DR.Item("PrezzoVendita3")
                        Else
                            PrezzoVendita3TMP = 0
                        End If

                        If Not IsDBNull(DR.Item("Sconto1Vendita3")) Then
                            Sconto1Vendita3TMP = DR.Item("Sconto1Vendita3")
                        Else
                            Sconto1Vendita3TMP = 0
                        End If

                        If Not IsDBNull(DR.Item("Sconto2Vendita3")) Then
                            Sconto2Vendita3TMP = DR.Item("Sconto2Vendita3")
                        Else
                            Sconto2Vendita3TMP = 0
                        End If

                        If Not IsDBNull(DR.Item("ScontoVendita3TEXT")) Then
                            ScontoVendita3TEXTTMP = DR.Item("ScontoVendita3TEXT")
                        Else
                            ScontoVendita3TEXTTMP = ""
                        End If

                        Select Case TipoDiPrezzo
                            Case Is = "Prezzo"
                                PrezzoArticoloCercato = PrezzoVendita3TMP
                                g_PrezzoArticoloCercato = PrezzoVendita3TMP
                                g_Sconto1ArticoloCercato = Sconto1Vendita3TMP
                                g_Sconto2ArticoloCercato = Sconto2Vendita3TMP
                                g_ScontoTEXTArticoloCercato = ScontoVendita3TEXTTMP
                            Case Else
                                PrezzoArticoloCercato = CalcolaSconto(PrezzoVendita3TMP, Sconto1Vendita3TMP, Sconto2Vendita3TMP)
                        End Select
                    End If
                    ' Sales list 4, net columns.
                    If Listino = "Vendita 4" Then
                        If Not IsDBNull(DR.Item("PrezzoVendita4")) Then
                            PrezzoVendita4TMP = DR.Item("PrezzoVendita4")
                        Else
                            PrezzoVendita4TMP = 0
                        End If

                        If Not IsDBNull(DR.Item("Sconto1Vendita4")) Then
                            Sconto1Vendita4TMP = DR.Item("Sconto1Vendita4")
                        Else
                            Sconto1Vendita4TMP = 0
                        End If

                        If Not IsDBNull(DR.Item("Sconto2Vendita4")) Then
                            Sconto2Vendita4TMP = DR.Item("Sconto2Vendita4")
                        Else
                            Sconto2Vendita4TMP = 0
                        End If

                        If Not IsDBNull(DR.Item("ScontoVendita4TEXT")) Then
                            ScontoVendita4TEXTTMP = DR.Item("ScontoVendita4TEXT")
                        Else
                            ScontoVendita4TEXTTMP = ""
                        End If

                        Select Case TipoDiPrezzo
                            Case Is = "Prezzo"
                                PrezzoArticoloCercato = PrezzoVendita4TMP
                                g_PrezzoArticoloCercato = PrezzoVendita4TMP
                                g_Sconto1ArticoloCercato = Sconto1Vendita4TMP
                                g_Sconto2ArticoloCercato = Sconto2Vendita4TMP
                                g_ScontoTEXTArticoloCercato = ScontoVendita4TEXTTMP
                            Case Else
                                PrezzoArticoloCercato = CalcolaSconto(PrezzoVendita4TMP, Sconto1Vendita4TMP, Sconto2Vendita4TMP)
                        End Select
                    End If
                    ' Last net list. A Listino beyond these five values falls through every block,
                    ' and the method returns 0.
                    If Listino = "Vendita 5" Then
                        If Not IsDBNull(DR.Item("PrezzoVendita5")) Then
                            PrezzoVendita5TMP = DR.Item("PrezzoVendita5")
                        Else
                            PrezzoVendita5TMP = 0
                        End If

                        If Not IsDBNull(DR.Item("Sconto1Vendita5")) Then
                            Sconto1Vendita5TMP = DR.Item("Sconto1Vendita5")
                        Else
                            Sconto1Vendita5TMP = 0
                        End If

                        If Not IsDBNull(DR.Item("Sconto2Vendita5")) Then
                            Sconto2Vendita5TMP = DR.Item("Sconto2Vendita5")
                        Else
                            Sconto2Vendita5TMP = 0
                        End If

                        If Not IsDBNull(DR.Item("ScontoVendita5TEXT")) Then
                            ScontoVendita5TEXTTMP = DR.Item("ScontoVendita5TEXT")
                        Else
                            ScontoVendita5TEXTTMP = ""
                        End If

                        Select Case TipoDiPrezzo
                            Case Is = "Prezzo"
                                PrezzoArticoloCercato = PrezzoVendita5TMP
                                g_PrezzoArticoloCercato = PrezzoVendita5TMP
                                g_Sconto1ArticoloCercato = Sconto1Vendita5TMP
                                g_Sconto2ArticoloCercato = Sconto2Vendita5TMP
                                g_ScontoTEXTArticoloCercato = ScontoVendita5TEXTTMP
                            Case Else
                                PrezzoArticoloCercato = CalcolaSconto(PrezzoVendita5TMP, Sconto1Vendita5TMP, Sconto2Vendita5TMP)
                        End Select
                    End If
                Else
                    ' VAT-inclusive path. Only the price column changes, to
                    ' PrezzoAcquistoIvaInclusa; the discounts still come from Sconto1Acquisto and
                    ' Sconto2Acquisto. The same discount values are therefore applied to the
                    ' VAT-inclusive base.
                    If Listino = "Acquisto" Then
                        If Not IsDBNull(DR.Item("PrezzoAcquistoIvaInclusa")) Then
                            PrezzoAcquistoTMP = DR.Item("PrezzoAcquistoIvaInclusa")
                        Else
                            PrezzoAcquistoTMP = 0
                        End If

                        If Not IsDBNull(DR.Item("Sconto1Acquisto")) Then
                            Sconto1AcquistoTMP = DR.Item("Sconto1Acquisto")
                        Else
                            Sconto1AcquistoTMP = 0
                        End If

                        If Not IsDBNull(DR.Item("Sconto2Acquisto")) Then
                            Sconto2AcquistoTMP = DR.Item("Sconto2Acquisto")
                        Else
                            Sconto2AcquistoTMP = 0
                        End If

                        If Not IsDBNull(DR.Item("ScontoAcquistoTEXT")) Then
                            ScontoAcquistoTEXTTMP = DR.Item("ScontoAcquistoTEXT")
                        Else
                            ScontoAcquistoTEXTTMP = ""
                        End If

                        Select Case TipoDiPrezzo
                            Case Is = "Prezzo"
                                PrezzoArticoloCercato = PrezzoAcquistoTMP
                                g_PrezzoArticoloCercato = PrezzoAcquistoTMP
                                g_Sconto1ArticoloCercato = Sconto1AcquistoTMP
                                g_Sconto2ArticoloCercato = Sconto2AcquistoTMP
                                g_ScontoTEXTArticoloCercato = ScontoAcquistoTEXTTMP
                            Case Else
                                ' Discounted VAT-inclusive purchase price; the globals stay at
                                ' their reset values as in the net path.
                                PrezzoArticoloCercato = CalcolaSconto(PrezzoAcquistoTMP, Sconto1AcquistoTMP, Sconto2AcquistoTMP)
                        End Select
                    End If
                    ' Sales list 1 on its VAT-inclusive price column, with the discounts shared
                    ' with the net path.
                    If Listino = "Vendita 1" Then
                        If Not IsDBNull(DR.Item("PrezzoVendita1IvaInclusa")) Then
                            PrezzoVendita1TMP = DR.Item("PrezzoVendita1IvaInclusa")
                        Else
                            PrezzoVendita1TMP = 0
                        End If

                        If Not IsDBNull(DR.Item("Sconto1Vendita1")) Then
                            Sconto1Vendita1TMP = DR.Item("Sconto1Vendita1")
                        Else
                            Sconto1Vendita1TMP = 0
                        End If

                        If Not IsDBNull(DR.Item("Sconto2Vendita1")) Then
                            Sconto2Vendita1TMP = DR.Item("Sconto2Vendita1")
                        Else
                            Sconto2Vendita1TMP = 0
                        End If

                        If Not IsDBNull(DR.Item("ScontoVendita1TEXT")) Then
                            ScontoVendita1TEXTTMP = DR.Item("ScontoVendita1TEXT")
                        Else
                            ScontoVendita1TEXTTMP = ""
                        End If
                        Select Case TipoDiPrezzo
                            Case Is = "Prezzo"
                                PrezzoArticoloCercato = PrezzoVendita1TMP
                                g_PrezzoArticoloCercato = PrezzoVendita1TMP
                                g_Sconto1ArticoloCercato = Sconto1Vendita1TMP
                                g_Sconto2ArticoloCercato = Sconto2Vendita1TMP
                                g_ScontoTEXTArticoloCercato = ScontoVendita1TEXTTMP
                            Case Else
                                PrezzoArticoloCercato = CalcolaSconto(PrezzoVendita1TMP, Sconto1Vendita1TMP, Sconto2Vendita1TMP)
                        End Select
                    End If
                    ' Sales list 2 on its VAT-inclusive price column.
                    If Listino = "Vendita 2" Then
                        If Not IsDBNull(DR.Item("PrezzoVendita2IvaInclusa")) Then
                            PrezzoVendita2TMP = DR.Item("PrezzoVendita2IvaInclusa")
                        Else
                            PrezzoVendita2TMP = 0
                        End If

                        If Not IsDBNull(DR.Item("Sconto1Vendita2")) Then
                            Sconto1Vendita2TMP = DR.Item("Sconto1Vendita2")
                        Else
                            Sconto1Vendita2TMP = 0
                        End If

                        If Not IsDBNull(DR.Item("Sconto2Vendita2")) Then
                            Sconto2Vendita2TMP = DR.Item("Sconto2Vendita2")
                        Else
                            Sconto2Vendita2TMP = 0
                        End If

                        If Not IsDBNull(DR.Item("ScontoVendita2TEXT")) Then
                            ScontoVendita2TEXTTMP = DR.Item("ScontoVendita2TEXT")
                        Else
                            ScontoVendita2TEXTTMP = ""
                        End If

                        ' Worked case with Ivato True: PrezzoVendita2IvaInclusa 12.2,
                        ' Sconto1Vendita2 5, and DBNull in Sconto2Vendita2 and ScontoVendita2TEXT.
                        ' For "Prezzo" these return 12.2 with g_Sconto1ArticoloCercato 5,
                        ' g_Sconto2ArticoloCercato 0 and an empty g_ScontoTEXTArticoloCercato.
                        Select Case TipoDiPrezzo
                            Case Is = "Prezzo"
                                PrezzoArticoloCercato = PrezzoVendita2TMP
                                g_PrezzoArticoloCercato = PrezzoVendita2TMP
                                g_Sconto1ArticoloCercato = Sconto1Vendita2TMP
                                g_Sconto2ArticoloCercato = Sconto2Vendita2TMP
                                g_ScontoTEXTArticoloCercato = ScontoVendita2TEXTTMP
                            Case Else
                                PrezzoArticoloCercato = CalcolaSconto(PrezzoVendita2TMP, Sconto1Vendita2TMP, Sconto2Vendita2TMP)
                        End Select
                    End If
                    ' Sales list 3 on its VAT-inclusive price column.
                    If Listino = "Vendita 3" Then

                        If Not IsDBNull(DR.Item("PrezzoVendita3IvaInclusa")) Then
                            PrezzoVendita3TMP = DR.Item("PrezzoVendita3IvaInclusa")
                        Else
                            PrezzoVendita3TMP = 0
                        End If

                        If Not IsDBNull(DR.Item("Sconto1Vendita3")) Then
                            Sconto1Vendita3TMP = DR.Item("Sconto1Vendita3")
                        Else
                            Sconto1Vendita3TMP = 0
                        End If

                        If Not IsDBNull(DR.Item("Sconto2Vendita3")) Then
                            Sconto2Vendita3TMP = DR.Item("Sconto2Vendita3")
                        Else
                            Sconto2Vendita3TMP = 0
                        End If

                        If Not IsDBNull(DR.Item("ScontoVendita3TEXT")) Then
                            ScontoVendita3TEXTTMP = DR.Item("ScontoVendita3TEXT")
                        Else
                            ScontoVendita3TEXTTMP = ""
                        End If

                        Select Case TipoDiPrezzo
                            Case Is = "Prezzo"
                                PrezzoArticoloCercato = PrezzoVendita3TMP
                                g_PrezzoArticoloCercato = PrezzoVendita3TMP
                                g_Sconto1ArticoloCercato = Sconto1Vendita3TMP
                                g_Sconto2ArticoloCercato = Sconto2Vendita3TMP
                                g_ScontoTEXTArticoloCercato = ScontoVendita3TEXTTMP
                            Case Else
                                PrezzoArticoloCercato = CalcolaSconto(PrezzoVendita3TMP, Sconto1Vendita3TMP, Sconto2Vendita3TMP)
                        End Select
                    End If
                    ' Sales list 4 on its VAT-inclusive price column.
                    If Listino = "Vendita 4" Then

                        If Not IsDBNull(DR.Item("PrezzoVendita4IvaInclusa")) Then
                            PrezzoVendita4TMP = DR.Item("PrezzoVendita4IvaInclusa")
                        Else
                            PrezzoVendita4TMP = 0
                        End If

                        If Not IsDBNull(DR.Item("Sconto1Vendita4")) Then
                            Sconto1Vendita4TMP = DR.Item("Sconto1Vendita4")
                        Else
                            Sconto1Vendita4TMP = 0
                        End If

                        If Not IsDBNull(DR.Item("Sconto2Vendita4")) Then
                            Sconto2Vendita4TMP = DR.Item("Sconto2Vendita4")
                        Else
                            Sconto2Vendita4TMP = 0
                        End If

                        If Not IsDBNull(DR.Item("ScontoVendita4TEXT")) Then
                            ScontoVendita4TEXTTMP = DR.Item("ScontoVendita4TEXT")
                        Else
                            ScontoVendita4TEXTTMP = ""
                        End If

                        Select Case TipoDiPrezzo
                            Case Is = "Prezzo"
                                PrezzoArticoloCercato = PrezzoVendita4TMP
                                g_PrezzoArticoloCercato = PrezzoVendita4TMP
                                g_Sconto1ArticoloCercato = Sconto1Vendita4TMP
                                g_Sconto2ArticoloCercato = Sconto2Vendita4TMP
                                g_ScontoTEXTArticoloCercato = ScontoVendita4TEXTTMP
                            Case Else
                                PrezzoArticoloCercato = CalcolaSconto(PrezzoVendita4TMP, Sconto1Vendita4TMP, Sconto2Vendita4TMP)
                        End Select
                    End If
                    ' Sales list 5 on its VAT-inclusive price column; an unmatched Listino falls
                    ' through here as in the net branch.
                    If Listino = "Vendita 5" Then

                        If Not IsDBNull(DR.Item("PrezzoVendita5IvaInclusa")) Then
                            PrezzoVendita5TMP = DR.Item("PrezzoVendita5IvaInclusa")
                        Else
                            PrezzoVendita5TMP = 0
                        End If

                        If Not IsDBNull(DR.Item("Sconto1Vendita5")) Then
                            Sconto1Vendita5TMP = DR.Item("Sconto1Vendita5")
                        Else
                            Sconto1Vendita5TMP = 0
                        End If

                        If Not IsDBNull(DR.Item("Sconto2Vendita5")) Then
                            Sconto2Vendita5TMP = DR.Item("Sconto2Vendita5")
                        Else
                            Sconto2Vendita5TMP = 0
                        End If

                        If Not IsDBNull(DR.Item("ScontoVendita5TEXT")) Then
                            ScontoVendita5TEXTTMP = DR.Item("ScontoVendita5TEXT")
                        Else
                            ScontoVendita5TEXTTMP = ""
                        End If

                        Select Case TipoDiPrezzo
                            Case Is = "Prezzo"
                                PrezzoArticoloCercato = PrezzoVendita5TMP
                                g_PrezzoArticoloCercato = PrezzoVendita5TMP
                                g_Sconto1ArticoloCercato = Sconto1Vendita5TMP
                                g_Sconto2ArticoloCercato = Sconto2Vendita5TMP
                                g_ScontoTEXTArticoloCercato = ScontoVendita5TEXTTMP
                            Case Else
                                PrezzoArticoloCercato = CalcolaSconto(PrezzoVendita5TMP, Sconto1Vendita5TMP, Sconto2Vendita5TMP)
                        End Select
                    End If
                End If
                ' Leaves the loop after the first row, whichever branch ran.
                Exit For
            Next
        End If
        ' Either the stored price, the discounted price, or 0 when nothing matched.
        Return PrezzoArticoloCercato
    End Function


    ''' <summary>
    ''' Returns True when CodiceTMP appears in TabellaArticoliCheNonMovimentano of
    ''' DataSetGenericoDiAppoggio. The result is set through the function name and starts at False,
    ''' so an absent code returns False.
    ''' </summary>
    Function ArticoloCheNonMovimentaMagazzino(ByVal CodiceTMP As String) As Boolean
        ArticoloCheNonMovimentaMagazzino = False
        Dim MyDataRow() As DataRow = Nothing
        MyDataRow = DataSetGenericoDiAppoggio.Tables("TabellaArticoliCheNonMovimentano").Select("Codice = '" & ConvertiInStringa(CodiceTMP) & "'")
        ' One matching row or several gives the same answer; only presence counts.
        If MyDataRow.Count > 0 Then
            ArticoloCheNonMovimentaMagazzino = True
        End If
    End Function


    ''' <summary>
    ''' Returns True when a row with this Codice is already in
    ''' DataTableArticoliDaImpostareComeDaRiallinare. That table is used directly rather than
    ''' through DataSetGenericoDiAppoggio, so it must exist before the first call.
    ''' </summary>
    Function ArticoloGiaInseritoInDataTableArticoliDaImpostareComeDaRiallinare(ByVal CodiceTMP As String) As Boolean
        ArticoloGiaInseritoInDataTableArticoliDaImpostareComeDaRiallinare = False
        Dim MyDataRow() As DataRow = Nothing
        MyDataRow = DataTableArticoliDaImpostareComeDaRiallinare.Select("Codice = '" & ConvertiInStringa(CodiceTMP) & "'")
        ' Duplicates in the table count the same as a single row.
        If MyDataRow.Count > 0 Then
            ArticoloGiaInseritoInDataTableArticoliDaImpostareComeDaRiallinare = True
        End If
    End Function


    ''' <summary>
    ''' Returns the default email of the contact with this code from TabellaAnagrafiche. It returns
    ''' an empty string when the code is absent or when neither email is flagged as default.
    ''' </summary>
    Function TrovaEmailAnagrafica(ByVal CodiceTMP As String) As String
        TrovaEmailAnagrafica = ""
        Dim MyDataRow() As DataRow = Nothing
        MyDataRow = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Codice = '" & ConvertiInStringa(CodiceTMP) & "'")
        If MyDataRow.Count > 0 Then
            ' Only the first matching contact row is examined.
            For Each DR As DataRow In MyDataRow
                ' Val turns the flag into a number, so a flag stored as the text "1" also counts.
                If Val(DR.Item("PredefinitoEmail1")) = 1 Then TrovaEmailAnagrafica = DR.Item("Email1")
                ' Both checks run in order, so when both flags are 1 this later assignment wins
                ' and Email2 is returned.
                If Val(DR.Item("PredefinitoEmail2")) = 1 Then TrovaEmailAnagrafica = DR.Item("Email2")
                ' Stops after the first row, as the price lookup does.
                Exit For
            Next
        End If
    End Function

End Module
