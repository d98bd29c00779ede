' Helper routines for string cleanup, barcodes, colours, Chrome lookup and log cleanup. The
' barcode routines read the in-memory "TabellaArticoli" table in DataSetGenericoDiAppoggio, where
' CodiciAggiuntivi holds codes in the form "|code1|code2|". CreaBarcodeEAN13Random calls
' ControllaEsistenzaCodiceABarre until it produces a code no article already has.
' AssociaBarcodeAdArticolo then writes the extended list to MySQL through ConnessioneDB. The
' routines share the module-level g_Comando text and the two connections, ConnessioneDB and
' ConnessioneDBL.
Imports System.Globalization
Imports MySql.Data.MySqlClient

Partial Module FunzioniGenerali

    ''' <summary>
    ''' Keeps only whitelisted characters: space, CR, LF, digits, ASCII letters, the listed accented
    ''' letters and the listed symbols; everything else, such as tabs or "~", is dropped. The check
    ''' uses the lowercase form but appends the original character, so case is kept: "Café~1" gives
    ''' "Café1".
    ''' </summary>
    Function PulisciStringaDaCaratteriSpeciali(ByVal StringaDaPulire As String) As String

        Dim Carattere As String
        Dim I As Integer

        Dim Risultato As String = ""

        For I = 1 To Len(StringaDaPulire)

            Carattere = Mid(StringaDaPulire, I, 1)

            Select Case LCase(Carattere)

                Case " ", vbCr, vbLf
                    Risultato = Risultato & Carattere

                Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
                    Risultato = Risultato & Carattere

                Case "q", "w", "e", "r", "t", "y", "u", "i", "o", "p", "a", "s", "d", "f", "g", "h", "j", "k", "l", "z", "x", "c", "v", "b", "n", "m"
                    Risultato = Risultato & Carattere
                Case "è", "ò", "à", "ù", "ì"
                    Risultato = Risultato & Carattere
                Case "\", "|", "!", Chr(34), "£", "$", "%", "&", "/", "(", ")", "=", "?", "'", "ì", "^", "[", "é", "]", "*", "+", "ç", "@", "°", "#", "§", "<", ">", ",", ";", ".", ":", "-", "_"
                    Risultato = Risultato & Carattere
                Case "«", "»", "{", "}", "Ø", LCase("Ø"), "µ", LCase("µ")
                    Risultato = Risultato & Carattere
                Case Else
                    'Niente
            End Select

        Next

        Return Risultato

    End Function

    ''' <summary>
    ''' Drops every CR and LF and keeps every other character, so "a" &amp; vbCrLf &amp; "b" gives
    ''' "ab".
    ''' </summary>
    Function PulisciStringaDaReturn(ByVal StringaDaPulire As String) As String

        Dim Carattere As String
        Dim I As Integer

        Dim Risultato As String = ""

        For I = 1 To Len(StringaDaPulire)

            Carattere = Mid(StringaDaPulire, I, 1)

            Select Case LCase(Carattere)

                Case vbCr, vbLf
                    'Niente

                Case Else
                    Risultato = Risultato & Carattere
            End Select

        Next

        Return Risultato

    End Function

    ''' <summary>
    ''' Removes spaces and line breaks, so "12 3" &amp; vbLf &amp; "4" gives "1234".
    ''' </summary>
    Function PulisciStringaDaSpazi(ByVal StringaDaPulire As String) As String

        Dim Carattere As String
        Dim I As Integer

        Dim Risultato As String = ""

        For I = 1 To Len(StringaDaPulire)

            Carattere = Mid(StringaDaPulire, I, 1)

            Select Case LCase(Carattere)

                Case " ", vbCr, vbLf
                    'Niente

                Case " "
                    'Niente

                Case Else
                    Risultato = Risultato & Carattere
            End Select

        Next

        Return Risultato

    End Function

    Function EstrapolaPrimoCodiceInCodiciAggiuntiviArticolo(ByVal StringaCodici As String) As String

        Dim Carattere As String
        Dim I As Integer
        Dim Risultato As String = ""

        ' Starts at zero-based index 1 to skip the leading "|", then collects up to the next "|".
        ' "|8001234567890|555|" gives "8001234567890". An empty string gives "" because the loop
        ' runs zero times.
        For I = 1 To StringaCodici.Length - 1

            Carattere = StringaCodici.Substring(I, 1)
            If Carattere = "|" Then
                Exit For
            Else
                Risultato = Risultato & Carattere
            End If
        Next

        Return Risultato

    End Function

    Function TrovaCodiceABarreArticolo(ByVal CodiceArticoloTMP As String) As String

        Dim Rows() As DataRow
        Dim ArticoloTMP As DataRow

        Dim Risultato As String = ""

        ' Only the first matching row is used; with no match the result stays "".
        Rows = DataSetGenericoDiAppoggio.Tables("TabellaArticoli").Select("Codice = '" & ConvertiInStringa(CodiceArticoloTMP) & "'")

        If Rows.Count > 0 Then

            For Each ArticoloTMP In Rows

                Risultato = EstrapolaPrimoCodiceInCodiciAggiuntiviArticolo(ArticoloTMP.Item("CodiciAggiuntivi"))
                Exit For

            Next

        End If

        Return Risultato

    End Function

    Function CreaBarcodeEAN13Random(ByVal ParteFissa As String) As String

        Dim Codice_Barre As String
        Dim I As Integer
        Dim Sum3 As Integer
        Dim Check_Digit As Integer
        Dim Numero_Random As Long = Nothing
        Dim CodiceGiaEsistente As Boolean = False

        CreaBarcodeEAN13Random = Nothing
        Codice_Barre = ParteFissa

        Randomize()

        Do

            ' Pads ParteFissa with random digits up to 12 characters; a ParteFissa of 12 or more
            ' characters adds no digits. Int(9 * Rnd()) gives 0 to 8, and a first added digit of 2
            ' is turned into 3.
            For I = 1 To 12 - Len(Codice_Barre)
                Numero_Random = Int(9 * Rnd())
                If I = 1 And Numero_Random = 2 Then Numero_Random = 3
                Codice_Barre = Codice_Barre & Numero_Random
            Next I

            ' EAN-13 check digit: digits in even positions count three times and odd positions
            ' once. For "400638133393", the even digits 0+6+8+3+3+3=23 give 69, the odd digits
            ' give 20, and the sum is 89, so the check is 10-9=1.
            Sum3 = 0
            For I = 12 To 2 Step -2
                Sum3 = Sum3 + 3 * Val(Mid(Codice_Barre, I, 1))
            Next I
            For I = 11 To 1 Step -2
                Sum3 = Sum3 + Val(Mid(Codice_Barre, I, 1))
            Next I
            Check_Digit = 10 - (Sum3 Mod 10)
            ' A sum that is a multiple of 10 gives 10 here, which must become 0 to stay one digit.
            If Check_Digit = 10 Then Check_Digit = 0
            Codice_Barre = Codice_Barre & Check_Digit

            ' On a clash the work restarts from ParteFissa alone, so every retry draws all its
            ' random digits again.
            If ControllaEsistenzaCodiceABarre(Codice_Barre) = True Then

                Codice_Barre = ParteFissa
                CodiceGiaEsistente = True

            Else

                CodiceGiaEsistente = False

            End If

        Loop While CodiceGiaEsistente = True

        CreaBarcodeEAN13Random = Codice_Barre

    End Function

    Function ControllaEsistenzaCodiceABarre(ByVal CodiceABarreTMP As String) As Boolean

        Dim RowsArticoli() As DataRow

        ControllaEsistenzaCodiceABarre = False

        ' The pipes around the code make the LIKE match whole codes only: "123" does not match a
        ' row holding "|91234|".
        RowsArticoli = DataSetGenericoDiAppoggio.Tables("TabellaArticoli").Select("CodiciAggiuntivi like '%|" & ConvertiInStringaPerLikeSuDataSet(CodiceABarreTMP) & "|%'")

        If RowsArticoli.Count > 0 Then

            ControllaEsistenzaCodiceABarre = True

        End If

    End Function

    Sub AssociaBarcodeAdArticolo(ByVal IndiceArticoloTMP As Long, ByVal CodiceArticoloTMP As String, ByVal BarcodeDaAssociareTMP As String)

        Dim RowsArticoli() As DataRow
        Dim ArticoloTMP As DataRow
        Dim g_ComandoSql As MySqlCommand

        RowsArticoli = DataSetGenericoDiAppoggio.Tables("TabellaArticoli").Select("Codice = '" & ConvertiInStringa(CodiceArticoloTMP) & "'")
        g_ComandoSql = New MySqlCommand
        Dim CodiciAggiuntivi As String = ""

        If RowsArticoli.Count > 0 Then

            For Each ArticoloTMP In RowsArticoli

                ' Takes the current list from the in-memory row, not from the database; the
                ' in-memory row itself is not changed here.
                CodiciAggiuntivi = ArticoloTMP.Item("CodiciAggiuntivi")
                Exit For

            Next

        End If

        ' Keeps the "|code|" format: an empty list becomes "|222|", and "|111|" becomes
        ' "|111|222|". The append assumes the existing list already ends with "|".
        If CodiciAggiuntivi = "" Then
            CodiciAggiuntivi = "|" & BarcodeDaAssociareTMP & "|"
        Else
            CodiciAggiuntivi = CodiciAggiuntivi & BarcodeDaAssociareTMP & "|"
        End If

        g_Comando = "UPDATE TabellaArticoli SET "
        g_Comando = g_Comando & "CodiciAggiuntivi = @CodiciAggiuntivi "
        g_Comando = g_Comando & "WHERE Codice = @Codice"

        g_ComandoSql.CommandText = g_Comando
        g_ComandoSql.Parameters.AddWithValue("@CodiciAggiuntivi", CodiciAggiuntivi)
        g_ComandoSql.Parameters.AddWithValue("@Codice", CodiceArticoloTMP)
        g_ComandoSql.Connection = ConnessioneDB
        g_ComandoSql.ExecuteNonQuery()

        g_ComandoSql.Dispose()

    End Sub

    Function ConvertiEsadecimaleToColor(ByVal EsadecimaleTMP As String) As Color
        ' Accepts the value with or without "#". A length other than 6 or 3 gives black (0,0,0),
        ' and non-hex digits make Integer.Parse throw.
        If EsadecimaleTMP.IndexOf("#"c) <> -1 Then EsadecimaleTMP = EsadecimaleTMP.Replace("#", "")
        Dim CodeR As Integer = 0
        Dim CodeG As Integer = 0
        Dim CodeB As Integer = 0
        If EsadecimaleTMP.Length = 6 Then
            CodeR = Integer.Parse(EsadecimaleTMP.Substring(0, 2), NumberStyles.AllowHexSpecifier)
            CodeG = Integer.Parse(EsadecimaleTMP.Substring(2, 2), NumberStyles.AllowHexSpecifier)
            CodeB = Integer.Parse(EsadecimaleTMP.Substring(4, 2), NumberStyles.AllowHexSpecifier)
        ElseIf EsadecimaleTMP.Length = 3 Then
            ' Short form doubles each digit, so "f80" gives ff,88,00, which is 255,136,0.
            CodeR = Integer.Parse(EsadecimaleTMP(0).ToString & EsadecimaleTMP(0).ToString, NumberStyles.AllowHexSpecifier)
            CodeG = Integer.Parse(EsadecimaleTMP(1).ToString & EsadecimaleTMP(1).ToString, NumberStyles.AllowHexSpecifier)
            CodeB = Integer.Parse(EsadecimaleTMP(2).ToString & EsadecimaleTMP(2).ToString, NumberStyles.AllowHexSpecifier)
        End If
        Return Color.FromArgb(CodeR, CodeG, CodeB)
    End Function

    ''' <summary>
    ''' Checks four fixed install paths in turn. A later existing path overwrites an earlier one, so
    ''' the last match wins, and "" means none was found.
    ''' </summary>
    Function ChromeInstallato() As String

        ChromeInstallato = ""

        If System.IO.File.Exists("C:\Program Files (x86)\Google\Chrome\Application\chrome.exe") = True Then

            ChromeInstallato = "C:\Program Files (x86)\Google\Chrome\Application\chrome.exe"

        End If

        If System.IO.File.Exists("C:\Programmi\Google\Chrome\Application\chrome.exe") = True Then

            ChromeInstallato = "C:\Programmi\Google\Chrome\Application\chrome.exe"

        End If

        If System.IO.File.Exists("C:\Programmi (x86)\Google\Chrome\Application\chrome.exe") = True Then

            ChromeInstallato = "C:\Programmi (x86)\Google\Chrome\Application\chrome.exe"

        End If

        If System.IO.File.Exists("C:\Program files\Google\Chrome\Application\chrome.exe") = True Then

            ChromeInstallato = "C:\Program files\Google\Chrome\Application\chrome.exe"

        End If

    End Function

    Function SostituisciLettereAccentate(ByVal StringaTMP As String) As String

        Dim Risultato As String = ""
        Dim I As Integer
        Dim CaratterePrecedente As String = ""
        Dim Carattere As String = ""

        For I = 1 To Len(StringaTMP)

            CaratterePrecedente = Mid(StringaTMP, I, 1)

            ' Matching is on the lowercase form, so "È" also becomes the lowercase "e'". Letters
            ' not listed, such as "é", pass through unchanged: "Caffè" gives "Caffe'".
            Select Case LCase(CaratterePrecedente)

                Case "à"
                    Carattere = "a'"
                Case "è"
                    Carattere = "e'"
                Case "ì"
                    Carattere = "i'"
                Case "ò"
                    Carattere = "o'"
                Case "ù"
                    Carattere = "u'"
                Case Else
                    Carattere = CaratterePrecedente
            End Select

            Risultato = Risultato & Carattere

        Next
        SostituisciLettereAccentate = Risultato

    End Function

    Sub PulisciLog()

        ' Any error from here on is skipped and execution continues with the next statement, so a
        ' failed open or delete ends silently.
        On Error Resume Next

        Dim g_ComandoSqlL As New OleDb.OleDbCommand

        If ConnessioneDBL.State = ConnectionState.Closed Then

            ConnessioneDBL.Open()

        End If

        ' OleDb binds "?" placeholders by their order, so the parameter name added below does not
        ' affect matching.
        g_Comando = "DELETE From TabellaLog Where NomeDatabase = ? "

        g_ComandoSqlL.CommandText = g_Comando
        g_ComandoSqlL.Parameters.AddWithValue("@NomeDatabase", g_NomeDatabase)
        g_ComandoSqlL.Connection = ConnessioneDBL
        g_ComandoSqlL.ExecuteNonQuery()

        g_ComandoSqlL.Dispose()

        ' Closes the connection even when it was already open before this call.
        ConnessioneDBL.Close()

        On Error GoTo 0

    End Sub

End Module
