' Keeps each article's paired net and VAT-inclusive price columns (purchase and five sale prices)
' consistent with the article's ValoreIva rate. AllineaListiniPerCloud rewrites one side of every
' pair from the other across all rows of TabellaArticoli, then sets the Predefinito flags to mark
' which side is authoritative. ControllaSeNecessarioEseguireRiallineamentoPrezzi decides whether
' such an alignment is needed, checking either the open article form or every stored row, and
' records "SI" under EseguireRiallineamentoPrezziArticoli when a pair disagrees. Both methods
' share the open ConnessioneDB connection and round through g_DecimaliPrezzo.
Imports MySql.Data.MySqlClient

Partial Module FunzioniGenerali
    ''' <summary>
    ''' Each Boolean picks the authoritative side of one price pair: True keeps the net price and
    ''' recomputes the VAT-inclusive one, False does the reverse. For example, with
    ''' ImponibileAcquisto True, PrezzoAcquisto 100 and ValoreIva 22, PrezzoAcquistoIvaInclusa
    ''' becomes 122; with it False, a VAT-inclusive 122 yields a net price of 100.
    ''' </summary>
    Public Sub AllineaListiniPerCloud(ImponibileAcquisto As Boolean, ImponibileVendita1 As Boolean, ImponibileVendita2 As Boolean, ImponibileVendita3 As Boolean, ImponibileVendita4 As Boolean, ImponibileVendita5 As Boolean)
        Dim Cmd As New MySqlCommand
        Dim Comando As String = " UPDATE TabellaArticoli SET "
        If ImponibileAcquisto = True Then
            ' The IF tests the column being written, not the source, so a NULL target stays NULL
            ' and only already-filled prices are recomputed; a NULL source makes the arithmetic
            ' NULL too.
            Comando &= " PrezzoAcquistoIvaInclusa = IF(PrezzoAcquistoIvaInclusa IS NULL, Null, PrezzoAcquisto * (1 + ValoreIva / 100)), "
        Else
            Comando &= " PrezzoAcquisto = IF(PrezzoAcquisto IS NULL, Null, PrezzoAcquistoIvaInclusa / (1 + ValoreIva / 100)), "
        End If
        If ImponibileVendita1 = True Then
            Comando &= " PrezzoVendita1IvaInclusa = IF(PrezzoVendita1IvaInclusa IS NULL, Null, PrezzoVendita1 * (1 + ValoreIva / 100)), "
        Else
            Comando &= " PrezzoVendita1 = IF(PrezzoVendita1 IS NULL, Null, PrezzoVendita1IvaInclusa / (1 + ValoreIva / 100)), "
        End If
        If ImponibileVendita2 = True Then
            Comando &= " PrezzoVendita2IvaInclusa = IF(PrezzoVendita2IvaInclusa IS NULL, Null, PrezzoVendita2 * (1 + ValoreIva / 100)), "
        Else
            Comando &= " PrezzoVendita2 = IF(PrezzoVendita2 IS NULL, Null, PrezzoVendita2IvaInclusa / (1 + ValoreIva / 100)), "
        End If
        If ImponibileVendita3 = True Then
            Comando &= " PrezzoVendita3IvaInclusa = IF(PrezzoVendita3IvaInclusa IS NULL, Null, PrezzoVendita3 * (1 + ValoreIva / 100)), "
        Else
            Comando &= " PrezzoVendita3 = IF(PrezzoVendita3 IS NULL, Null, PrezzoVendita3IvaInclusa / (1 + ValoreIva / 100)), "
        End If
        If ImponibileVendita4 = True Then
            Comando &= " PrezzoVendita4IvaInclusa = IF(PrezzoVendita4IvaInclusa IS NULL, Null, PrezzoVendita4 * (1 + ValoreIva / 100)), "
        Else
            Comando &= " PrezzoVendita4 = IF(PrezzoVendita4 IS NULL, Null, PrezzoVendita4IvaInclusa / (1 + ValoreIva / 100)), "
        End If
        ' The fifth pair is the last SET assignment, so its text ends without a comma; the other
        ' five clauses each end with ", " so the statement stays valid SQL.
        If ImponibileVendita5 = True Then
            Comando &= " PrezzoVendita5IvaInclusa = IF(PrezzoVendita5IvaInclusa IS NULL, Null, PrezzoVendita5 * (1 + ValoreIva / 100)) "
        Else
            Comando &= " PrezzoVendita5 = IF(PrezzoVendita5 IS NULL, Null, PrezzoVendita5IvaInclusa / (1 + ValoreIva / 100)) "
        End If
        ' All rows with Indice > 0 are updated in one statement; no per-article filter is applied.
        Comando &= " WHERE Indice > 0"
        Cmd.CommandText = Comando
        Cmd.Connection = ConnessioneDB
        Cmd.ExecuteNonQuery()
        Cmd.Dispose()
        ' The second statement stores the same choices as flags, so each pair ends with exactly
        ' one of Predefinito… and Predefinito…Ivato set to 1.
        Comando = "UPDATE TabellaArticoli SET "
        If ImponibileAcquisto = True Then
            Comando &= "PredefinitoAcquisto = 1, PredefinitoAcquistoIvato = 0, "
        Else
            Comando &= "PredefinitoAcquisto = 0, PredefinitoAcquistoIvato = 1, "
        End If
        If ImponibileVendita1 = True Then
            Comando &= "PredefinitoVendita1 = 1, PredefinitoVendita1Ivato = 0, "
        Else
            Comando &= "PredefinitoVendita1 = 0, PredefinitoVendita1Ivato = 1, "
        End If
        If ImponibileVendita2 = True Then
            Comando &= "PredefinitoVendita2 = 1, PredefinitoVendita2Ivato = 0, "
        Else
            Comando &= "PredefinitoVendita2 = 0, PredefinitoVendita2Ivato = 1, "
        End If
        If ImponibileVendita3 = True Then
            Comando &= "PredefinitoVendita3 = 1, PredefinitoVendita3Ivato = 0, "
        Else
            Comando &= "PredefinitoVendita3 = 0, PredefinitoVendita3Ivato = 1, "
        End If
        If ImponibileVendita4 = True Then
            Comando &= "PredefinitoVendita4 = 1, PredefinitoVendita4Ivato = 0, "
        Else
            Comando &= "PredefinitoVendita4 = 0, PredefinitoVendita4Ivato = 1, "
        End If
        If ImponibileVendita5 = True Then
            Comando &= "PredefinitoVendita5 = 1, PredefinitoVendita5Ivato = 0 "
        Else
            Comando &= "PredefinitoVendita5 = 0, PredefinitoVendita5Ivato = 1 "
        End If
        Comando &= "Where Indice > 0 "
        Cmd.CommandText = Comando
        Cmd.Connection = ConnessioneDB
        Cmd.ExecuteNonQuery()
        Cmd.Dispose()
    End Sub
    ''' <summary>
    ''' Returns True when at least one price pair differs from net × (1 + ValoreIva/100) by more
    ''' than two units of the last price decimal. Cosa "Articolo" checks the values typed on
    ''' F_SchedaArticolo; any other value scans every stored article.
    ''' </summary>
    Public Function ControllaSeNecessarioEseguireRiallineamentoPrezzi(Cosa As String) As Boolean
        Dim Cmd As New MySqlCommand
        Dim ValoreIva As Double
        Dim EseguireRiallineamento As Boolean = False
        Dim Rs As MySqlDataReader

        If Cosa = "Articolo" Then
            ' Exit Function leaves the Boolean return value at its default False, so a closed form
            ' or a missing VAT code counts as "no realignment" and nothing is written to the
            ' settings.
            If VerificaFormAperto("F_SchedaArticolo") = False Then Exit Function
            If F_SchedaArticolo.CodiceIva.Text = "" Then Exit Function
        End If

        If Cosa = "Articolo" Then
            ' The rate comes from the VAT code currently on the form, not from the stored
            ' ValoreIva, so unsaved edits to the code are taken into account.
            ValoreIva = TrovaValoreCodiceIva(F_SchedaArticolo.CodiceIva.Text)
            If Trim(F_SchedaArticolo.PrezzoAcquistoIvaInclusa.Text) <> "" And Trim(F_SchedaArticolo.PrezzoAcquisto.Text) <> "" Then
                ' Both sides are rounded to g_DecimaliPrezzo before comparing, and the tolerance
                ' is 2 / 10^decimals. With 2 decimals the tolerance is 0.02: net 10.00 at 22%
                ' gives 12.20, so a gross of 12.23 (difference 0.03) triggers realignment while
                ' 12.22 does not.
                If Math.Abs(CDbl(FormatNumber(ConvertiInNumero(F_SchedaArticolo.PrezzoAcquistoIvaInclusa.Text), g_DecimaliPrezzo)) - CDbl(FormatNumber(ConvertiInNumero(F_SchedaArticolo.PrezzoAcquisto.Text) * (1 + ValoreIva / 100), g_DecimaliPrezzo))) > 2 / Math.Pow(10, g_DecimaliPrezzo) Then EseguireRiallineamento = True
            End If
            ' Pairs with an empty field are skipped; unlike the database branch, a zero price here
            ' is still compared, and later checks keep running after a mismatch but cannot reset
            ' the flag.
            If Trim(F_SchedaArticolo.PrezzoVendita1IvaInclusa.Text) <> "" And Trim(F_SchedaArticolo.PrezzoVendita1.Text) <> "" Then
                If Math.Abs(CDbl(FormatNumber(ConvertiInNumero(F_SchedaArticolo.PrezzoVendita1IvaInclusa.Text), g_DecimaliPrezzo)) - CDbl(FormatNumber(ConvertiInNumero(F_SchedaArticolo.PrezzoVendita1.Text) * (1 + ValoreIva / 100), g_DecimaliPrezzo))) > 2 / Math.Pow(10, g_DecimaliPrezzo) Then EseguireRiallineamento = True
            End If
            If Trim(F_SchedaArticolo.PrezzoVendita2IvaInclusa.Text) <> "" And Trim(F_SchedaArticolo.PrezzoVendita2.Text) <> "" Then
                If Math.Abs(CDbl(FormatNumber(ConvertiInNumero(F_SchedaArticolo.PrezzoVendita2IvaInclusa.Text), g_DecimaliPrezzo)) - CDbl(FormatNumber(ConvertiInNumero(F_SchedaArticolo.PrezzoVendita2.Text) * (1 + ValoreIva / 100), g_DecimaliPrezzo))) > 2 / Math.Pow(10, g_DecimaliPrezzo) Then EseguireRiallineamento = True
            End If
            If Trim(F_SchedaArticolo.PrezzoVendita3IvaInclusa.Text) <> "" And Trim(F_SchedaArticolo.PrezzoVendita3.Text) <> "" Then
                If Math.Abs(CDbl(FormatNumber(ConvertiInNumero(F_SchedaArticolo.PrezzoVendita3IvaInclusa.Text), g_DecimaliPrezzo)) - CDbl(FormatNumber(ConvertiInNumero(F_SchedaArticolo.PrezzoVendita3.Text) * (1 + ValoreIva / 100), g_DecimaliPrezzo))) > 2 / Math.Pow(10, g_DecimaliPrezzo) Then EseguireRiallineamento = True
            End If
            If Trim(F_SchedaArticolo.PrezzoVendita4IvaInclusa.Text) <> "" And Trim(F_SchedaArticolo.PrezzoVendita4.Text) <> "" Then
                If Math.Abs(CDbl(FormatNumber(ConvertiInNumero(F_SchedaArticolo.PrezzoVendita4IvaInclusa.Text), g_DecimaliPrezzo)) - CDbl(FormatNumber(ConvertiInNumero(F_SchedaArticolo.PrezzoVendita4.Text) * (1 + ValoreIva / 100), g_DecimaliPrezzo))) > 2 / Math.Pow(10, g_DecimaliPrezzo) Then EseguireRiallineamento = True
            End If
            If Trim(F_SchedaArticolo.PrezzoVendita5IvaInclusa.Text) <> "" And Trim(F_SchedaArticolo.PrezzoVendita5.Text) <> "" Then
                If Math.Abs(CDbl(FormatNumber(ConvertiInNumero(F_SchedaArticolo.PrezzoVendita5IvaInclusa.Text), g_DecimaliPrezzo)) - CDbl(FormatNumber(ConvertiInNumero(F_SchedaArticolo.PrezzoVendita5.Text) * (1 + ValoreIva / 100), g_DecimaliPrezzo))) > 2 / Math.Pow(10, g_DecimaliPrezzo) Then EseguireRiallineamento = True
            End If
        Else

            ' The query text goes through the shared g_Comando variable.
            g_Comando = "Select * from TabellaArticoli where Indice > 0 "

            Cmd.CommandText = g_Comando
            Cmd.Connection = ConnessioneDB
            Rs = Cmd.ExecuteReader
            If Rs.HasRows = True Then
                Do While Rs.Read()
                    ' Rows with no VAT code or no stored ValoreIva cannot be checked and are
                    ' skipped entirely.
                    If IsDBNull(Rs("CodiceIva")) = False Then
                        If IsDBNull(Rs("ValoreIva")) = False Then
                            ValoreIva = Rs("ValoreIva")
                            If IsDBNull(Rs("PrezzoAcquistoIvaInclusa")) = False And IsDBNull(Rs("PrezzoAcquisto")) = False Then
                                ' A zero on either side means the pair is treated as unset, so
                                ' such pairs never trigger realignment.
                                If Rs("PrezzoAcquistoIvaInclusa") <> 0 And Rs("PrezzoAcquisto") <> 0 Then
                                    If Math.Abs(CDbl(FormatNumber(Rs("PrezzoAcquistoIvaInclusa"), g_DecimaliPrezzo)) - CDbl(FormatNumber(Rs("PrezzoAcquisto") * (1 + ValoreIva / 100), g_DecimaliPrezzo))) > 2 / Math.Pow(10, g_DecimaliPrezzo) Then
                                        EseguireRiallineamento = True
                                        ' The first mismatch is enough to answer, so Exit Do stops
                                        ' reading the remaining rows; the reader is still closed
                                        ' after the loop.
                                        Exit Do
                                    End If
                                End If
                            End If
                            If IsDBNull(Rs("PrezzoVendita1IvaInclusa")) = False And IsDBNull(Rs("PrezzoVendita1")) = False Then
                                If Rs("PrezzoVendita1IvaInclusa") <> 0 And Rs("PrezzoVendita1") <> 0 Then
                                    If Math.Abs(CDbl(FormatNumber(Rs("PrezzoVendita1IvaInclusa"), g_DecimaliPrezzo)) - CDbl(FormatNumber(Rs("PrezzoVendita1") * (1 + ValoreIva / 100), g_DecimaliPrezzo))) > 2 / Math.Pow(10, g_DecimaliPrezzo) Then
                                        EseguireRiallineamento = True
                                        Exit Do
                                    End If
                                End If
                            End If
                            If IsDBNull(Rs("PrezzoVendita2IvaInclusa")) = False And IsDBNull(Rs("PrezzoVendita2")) = False Then
                                If Rs("PrezzoVendita2IvaInclusa") <> 0 And Rs("PrezzoVendita2") <> 0 Then
                                    If Math.Abs(CDbl(FormatNumber(Rs("PrezzoVendita2IvaInclusa"), g_DecimaliPrezzo)) - CDbl(FormatNumber(Rs("PrezzoVendita2") * (1 + ValoreIva / 100), g_DecimaliPrezzo))) > 2 / Math.Pow(10, g_DecimaliPrezzo) Then
                                        EseguireRiallineamento = True
                                        Exit Do
                                    End If
                                End If
                            End If
                            If IsDBNull(Rs("PrezzoVendita3IvaInclusa")) = False And IsDBNull(Rs("PrezzoVendita3")) = False Then
                                If Rs("PrezzoVendita3IvaInclusa") <> 0 And Rs("PrezzoVendita3") <> 0 Then
                                    If Math.Abs(CDbl(FormatNumber(Rs("PrezzoVendita3IvaInclusa"), g_DecimaliPrezzo)) - CDbl(FormatNumber(Rs("PrezzoVendita3") * (1 + ValoreIva / 100), g_DecimaliPrezzo))) > 2 / Math.Pow(10, g_DecimaliPrezzo) Then
                                        EseguireRiallineamento = True
                                        Exit Do
                                    End If
                                End If
                            End If
                            If IsDBNull(Rs("PrezzoVendita4IvaInclusa")) = False And IsDBNull(Rs("PrezzoVendita4")) = False Then
                                If Rs("PrezzoVendita4IvaInclusa") <> 0 And Rs("PrezzoVendita4") <> 0 Then
                                    If Math.Abs(CDbl(FormatNumber(Rs("PrezzoVendita4IvaInclusa"), g_DecimaliPrezzo)) - CDbl(FormatNumber(Rs("PrezzoVendita4") * (1 + ValoreIva / 100), g_DecimaliPrezzo))) > 2 / Math.Pow(10, g_DecimaliPrezzo) Then
                                        EseguireRiallineamento = True
                                        Exit Do
                                    End If
                                End If
                            End If
                            If IsDBNull(Rs("PrezzoVendita5IvaInclusa")) = False And IsDBNull(Rs("PrezzoVendita5")) = False Then
                                If Rs("PrezzoVendita5IvaInclusa") <> 0 And Rs("PrezzoVendita5") <> 0 Then
                                    If Math.Abs(CDbl(FormatNumber(Rs("PrezzoVendita5IvaInclusa"), g_DecimaliPrezzo)) - CDbl(FormatNumber(Rs("PrezzoVendita5") * (1 + ValoreIva / 100), g_DecimaliPrezzo))) > 2 / Math.Pow(10, g_DecimaliPrezzo) Then
                                        EseguireRiallineamento = True
                                        Exit Do
                                    End If
                                End If
                            End If
                        End If
                    End If
                Loop
            End If
            ' Closing the reader is required before ConnessioneDB can run another command.
            Rs.Close()
        End If

        ' The setting is only ever set to "SI" here; a False result leaves any previously stored
        ' value untouched.
        If EseguireRiallineamento = True Then ScriviVarString("EseguireRiallineamentoPrezziArticoli", "SI")

        Return EseguireRiallineamento
    End Function
End Module
