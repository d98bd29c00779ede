' Holds text and value helpers for export, web and electronic invoicing output. Two functions
' clean strings one character at a time and keep the length, one tests for digits only, one writes
' dates as ISO-style timestamps, and one turns a VAT number into groups of four digits. The
' functions share no state and can be called in any order.
Imports MySql.Data.MySqlClient

Partial Module FunzioniGenerali

    ''' <summary>
    ''' Each carriage return (13) or line feed (10) becomes one space, so "a" CR LF "b" gives "a  b"
    ''' with two spaces. Other characters pass unchanged, and an empty input returns "".
    ''' </summary>
    Public Function PulisciStringaPerEsportazioniInTXT(TestoTMP As String) As String
        Dim Carattere As String
        Dim StringaTMP As String = ""

        Dim Indice As Integer
        Dim i As Integer

        Indice = 1
        For i = Indice To Len(TestoTMP)
            Carattere = Mid(TestoTMP, i, 1)
            Select Case Asc(Carattere)
                Case 10, 13
                    StringaTMP = StringaTMP + " "

                Case Else
                    StringaTMP = StringaTMP + Carattere
            End Select
        Next

        Return StringaTMP
    End Function

    Public Function CriptaPartitaIvaFE(PartitaIvaTMP As String) As String
        Dim i As Long, RandomNumber As Long
        Dim StringaTMP As String
        Dim random As New Random()

        Randomize()
        random = New Random()
        ' Next's upper bound is exclusive, so RandomNumber is 1 to 10. Positions before it use
        ' digit*i*5+17 and later positions use digit*i*3+177. If the input is shorter than
        ' RandomNumber, every position uses the first formula.
        RandomNumber = random.Next(1, 11)
        StringaTMP = ""
        For i = 1 To Len(PartitaIvaTMP)
            If i < RandomNumber Then
                ' Val returns 0 for a non-digit character, so that group holds only the offset.
                StringaTMP = StringaTMP & Format(Val(Mid(PartitaIvaTMP, i, 1)) * i * 5 + 17, "0000")
            Else
                StringaTMP = StringaTMP & Format(Val(Mid(PartitaIvaTMP, i, 1)) * i * 3 + 177, "0000")
            End If
        Next
        ' Example: with RandomNumber 3 and input "12", i=1 gives 1*1*5+17=22 and i=2 gives
        ' 2*2*5+17=37. Adding the prefix 3*17=51 gives "005100220037".
        StringaTMP = Format(RandomNumber * 17, "0000") & StringaTMP

        CriptaPartitaIvaFE = StringaTMP
    End Function

    Public Function TrasformaDataPerFE2CSol(DataTMP As Date, Tipo As String) As String

        ' Dates that IsDateCris rejects return an empty string.
        If IsDateCris(DataTMP) = False Then
            TrasformaDataPerFE2CSol = ""
            Exit Function
        End If

        Select Case Tipo
            Case "Inizio"
                TrasformaDataPerFE2CSol = Year(DataTMP) & "-" & Format(Month(DataTMP), "00") & "-" _
                                            & Format(DateAndTime.Day(DataTMP), "00") & "T00:00:00"
            Case "Fine"
                TrasformaDataPerFE2CSol = Year(DataTMP) & "-" & Format(Month(DataTMP), "00") & "-" _
                                            & Format(DateAndTime.Day(DataTMP), "00") & "T23:59:59"
            ' Any Tipo other than "Inizio" or "Fine" returns the date through implicit
            ' Date-to-String conversion, so the text follows the current culture.
            Case Else
                TrasformaDataPerFE2CSol = DataTMP
        End Select
    End Function

    Public Function StringaContieneSoloNumeri(Stringa As String) As Boolean
        StringaContieneSoloNumeri = True

        ' Every character is checked with no early exit, and an empty string returns True.
        For i = 0 To Stringa.Length - 1
            If Char.IsDigit(Stringa(i)) = False Then
                StringaContieneSoloNumeri = False
            End If
        Next
    End Function

    Public Function PulisciStringaPerWeb(StringaIn As String)
        Dim Carattere As String
        Dim i As Long
        Dim Indice As Long
        Dim StringaRitorno As String

        StringaRitorno = ""
        Indice = 1
        For i = Indice To Len(StringaIn)
            Carattere = Mid(StringaIn, i, 1)
            ' Letters, digits and the listed symbols are kept by the empty Case branches. Three
            ' typographic characters are mapped to ASCII, and anything else, tabs and line breaks
            ' included, becomes a space, so the output length matches the input.
            Select Case Carattere
                Case "a", "b", "c", "d", "e", "f", "g", "h", "i", "j", "k", "l", "m", "n", "o", "p", "q", "r", "s", "t", "u", "v", "w", "x", "y", "z"
                Case "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z"
                Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
                Case "&", " ", "\", "|", "!", "£", "$", "%", "/", "(", ")", "=", "?", "'", "ì", "^", "é", "è", "[", "*", "+", "]", "@", "ò", "à", "#", "°", "ù", "_", "-", ".", ":", ",", ";", "«", "»", "{", "}", "÷", "Ø", "ø", "µ"
                Case "’"
                    Carattere = "'"
                Case "€"
                    Carattere = "E"
                Case "–"
                    Carattere = "-"
                Case Else
                    Carattere = " "
            End Select
            StringaRitorno = StringaRitorno & Carattere
        Next

        PulisciStringaPerWeb = StringaRitorno
    End Function

End Module
