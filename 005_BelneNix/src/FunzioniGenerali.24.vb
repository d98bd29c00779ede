' Text helpers for FatturaElettronica invoice XML. They replace characters outside a fixed allowed
' set, wrap an invoice's header and body in a new prolog, xml-stylesheet instruction and root
' element, and choose the XSL stylesheet from version tokens in the text. Smaller helpers count
' digits after a comma, strip spaces from an IBAN, format a date as ddMMyyyy and encode a number
' in base 62. The functions share no state and can be called in any order. PulisciTestoFatturaXML
' and TrovaFileCSSDaUtilizzare apply the same token-to-stylesheet mapping with the same
' precedence.
Imports System.Xml
Imports MySql.Data.MySqlClient

Partial Module FunzioniGenerali

    ''' <summary>
    ''' Output has the input's length: listed characters are kept, the typographic apostrophe, euro
    ''' sign and en dash get ASCII replacements, and anything else (including &lt; and &gt;) becomes
    ''' a space, so "a&lt;b" gives "a b".
    ''' </summary>
    Public Function PulisciStringaFeXml(ByVal StringaIn As String)
        Dim CarTMP As String
        Dim i As Long
        Dim StringaTMP As String = ""
        For i = 1 To Len(StringaIn)
            CarTMP = Mid(StringaIn, i, 1)

            Select Case CarTMP
                Case "a", "b", "c", "d", "e", "f", "g", "h", "i", "j", "k", "l", "m", "n", "o", "p", "q", "r", "s", "t", "u", "v", "w", "x", "y", "z"
                Case "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z"
                Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
                Case "&", " ", "\", "|", "!", """", "£", "$", "%", "/", "(", ")", "=", "?", "'", "ì", "^", "é", "è", "[", "*", "+", "]", "@", "ò", "à", "#", "°", "ù", "_", "-", ".", ":", ",", ";"
                Case "«", "»", "{", "}", "÷", "Ø", "ø", "µ"
                Case "’"
                    CarTMP = "'"
                Case "€"
                    CarTMP = "E"
                Case "–"
                    CarTMP = "-"
                Case Else
                    CarTMP = " "
            End Select

            StringaTMP = StringaTMP & CarTMP
        Next
        Return StringaTMP
    End Function


    ''' <summary>
    ''' Rebuilds the document from its first "&lt;FatturaElettronicaHeader" onward under a new
    ''' prolog and root element, then cuts it after the body. Any runtime error returns the input
    ''' unchanged. Without a header tag the result is an empty string, since StringaXML is never
    ''' assigned.
    ''' </summary>
    Public Function PulisciTestoFatturaXML(StringaXMLTMP) As String
        On Error GoTo errPulisciTestoFatturaXML

        Dim i As Integer
        Dim iLoop As Integer
        Dim FogliSTileTMP As String = ""
        Dim StringaXML As String = ""
        Dim VersioneFeTMP As String = ""

        For i = 1 To Len(StringaXMLTMP)
            If Mid(StringaXMLTMP, i, 25) = "<FatturaElettronicaHeader" Then
                ' The checks are not exclusive, so when several tokens occur anywhere in the text
                ' the later check wins: FSM10 beats SDI11, which beats FPR12, which beats FPA12.
                If StringaXMLTMP.Contains("FPA12") Then
                    FogliSTileTMP = "fatturaPA_v1_2_1.xsl"
                    VersioneFeTMP = "FPA12"
                End If

                If StringaXMLTMP.Contains("FPR12") Then
                    FogliSTileTMP = "fatturaordinaria_v1_2_1.xsl"
                    VersioneFeTMP = "FPR12"
                End If

                If StringaXMLTMP.Contains("SDI11") Then
                    FogliSTileTMP = "fatturaPA_v1_1.xsl"
                    VersioneFeTMP = "SDI11"
                End If

                If StringaXMLTMP.Contains("FSM10") Then
                    FogliSTileTMP = "FSM_10.xsl"
                    VersioneFeTMP = "FSM10"
                End If

                'Stringa XML stampa utilizzando un singolo foglio di stile.
                If VersioneFeTMP = "FSM10" Then
                    ' Only FSM10 gets the simplified root and its namespace; every other case,
                    ' including no token found, gets the FatturaElettronica root.
                    StringaXML = "<?xml version=""1.0"" encoding=""utf-8""?><?xml-stylesheet type='text/xsl' href='" & FogliSTileTMP & "'?><p:FatturaElettronicaSemplificata xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:ds=""http://www.w3.org/2000/09/xmldsig#"" xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:p=""http://ivaservizi.agenziaentrate.gov.it/docs/xsd/fatture/v1.0"" versione=""" & VersioneFeTMP & """>" & Mid(StringaXMLTMP, i)
                Else
                    StringaXML = "<?xml version=""1.0"" encoding=""utf-8""?><?xml-stylesheet type='text/xsl' href='" & FogliSTileTMP & "'?><p:FatturaElettronica xmlns:p=""http://ivaservizi.agenziaentrate.gov.it/docs/xsd/fatture/v1.2"" xmlns:ds=""http://www.w3.org/2000/09/xmldsig#"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" versione=""" & VersioneFeTMP & """>" & Mid(StringaXMLTMP, i)
                End If

                Exit For
            End If
        Next

        ' Stops at the first closing body tag not directly followed by an opening body tag (25
        ' plus 24 characters, hence the 49-character window), so only adjacent bodies stay
        ' together.
        For iLoop = 1 To Len(StringaXML)
            If VersioneFeTMP = "FSM10" Then
                If Mid(StringaXML, iLoop, 25) = "</FatturaElettronicaBody>" And Mid(StringaXML, iLoop, 49) <> "</FatturaElettronicaBody><FatturaElettronicaBody>" Then
                    ' The closing tag is 25 characters, so keeping iLoop + 24 ends on its '>': a
                    ' tag at position 100 keeps characters 1 to 124.
                    StringaXML = Mid(StringaXML, 1, iLoop + 24) & "</p:FatturaElettronicaSemplificata>"
                    Exit For
                End If
            Else
                If Mid(StringaXML, iLoop, 25) = "</FatturaElettronicaBody>" And Mid(StringaXML, iLoop, 49) <> "</FatturaElettronicaBody><FatturaElettronicaBody>" Then
                    StringaXML = Mid(StringaXML, 1, iLoop + 24) & "</p:FatturaElettronica>"
                    Exit For
                End If
            End If

        Next

        On Error GoTo 0
        Return StringaXML


errPulisciTestoFatturaXML:
        Return StringaXMLTMP
    End Function

    ''' <summary>
    ''' Returns the stylesheet PulisciTestoFatturaXML would choose for this text, or an empty string
    ''' when no token is present.
    ''' </summary>
    Public Function TrovaFileCSSDaUtilizzare(ByVal TestiDelFile As String) As String
        Dim FogliSTileTMP As String = ""
        If TestiDelFile.Contains("FPA12") Then
            FogliSTileTMP = "fatturaPA_v1_2_1.xsl"
        End If

        If TestiDelFile.Contains("FPR12") Then
            FogliSTileTMP = "fatturaordinaria_v1_2_1.xsl"
        End If

        If TestiDelFile.Contains("SDI11") Then
            FogliSTileTMP = "fatturaPA_v1_1.xsl"
        End If

        If TestiDelFile.Contains("FSM10") Then
            FogliSTileTMP = "FSM_10.xsl"
        End If

        Return FogliSTileTMP
    End Function

    ''' <summary>
    ''' Counts every character after the first comma: "12,345" gives 3, "1,2,3" gives 3 (the second
    ''' comma counts), and "12.50" gives 0.
    ''' </summary>
    Public Function TrovaDecimaliDopoLaVirgola(ByVal Importo As String) As Integer
        Dim pos As Integer
        Dim NDec As Integer = 0
        Dim FlVirgola As Boolean = False

        For pos = 1 To Importo.Length
            If FlVirgola Then NDec += 1

            If Mid(Importo, pos, 1) = "," Then FlVirgola = True
        Next

        Return NDec
    End Function

    ''' <summary>
    ''' Only space characters are removed; tabs and other whitespace stay.
    ''' </summary>
    Public Function TogliSpaziDaIban(ByVal IbanTMP As String) As String
        Dim i As Integer
        Dim CarTMP As String = ""
        Dim NuovoIban As String = ""

        For i = 1 To IbanTMP.Length
            CarTMP = Mid(IbanTMP, i, 1)
            If CarTMP <> " " Then
                NuovoIban = NuovoIban & CarTMP
            End If
        Next

        Return NuovoIban
    End Function

    ''' <summary>
    ''' Empty when IsDateCris rejects the input; otherwise DateValue parses with the current culture
    ''' and parts are zero-padded, so day 5 of month 3 starts "0503".
    ''' </summary>
    Public Function PulisciData(ByVal DataTMP As String) As String
        PulisciData = ""

        If IsDateCris(DataTMP) = False Then
            Exit Function
        Else
            PulisciData = Format(DateValue(DataTMP).Day, "00") & Format(DateValue(DataTMP).Month, "00") & Format(DateValue(DataTMP).Year, "0000")
        End If

    End Function


    'Funzione che trasforma il numero attuale in base62
    '0-9,A-Z,a-z
    Public Function CodificaProgressivoDiInvioBase62(ByRef NumeroDaCodificareTMP As Long) As String
        Dim NumeroTMP As Long = NumeroDaCodificareTMP
        Dim Caratteri As String = "0123456789ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz"

        ' Zero skips the five-character padding below and returns just "0".
        If NumeroTMP = 0 Then
            Return "0"
        End If

        Dim NumeroPiccoloBase62 As String = Nothing

        ' Each pass prepends the digit for the remainder and divides by 62: 62 gives remainder 0,
        ' then 1, producing "10".
        While (NumeroTMP <> 0)
            NumeroPiccoloBase62 = Mid(Caratteri, CInt((NumeroTMP Mod 62) + 1), 1) & NumeroPiccoloBase62
            NumeroTMP = NumeroTMP \ 62
        End While

        ' Pads to five characters, so "10" becomes "00010"; values from 916132832 (62^5) upward
        ' give longer strings, never truncated.
        If NumeroPiccoloBase62.Length < 5 Then
            Select Case NumeroPiccoloBase62.Length - 1
                Case 3
                    NumeroPiccoloBase62 = "0" & NumeroPiccoloBase62
                Case 2
                    NumeroPiccoloBase62 = "00" & NumeroPiccoloBase62
                Case 1
                    NumeroPiccoloBase62 = "000" & NumeroPiccoloBase62
                Case 0
                    NumeroPiccoloBase62 = "0000" & NumeroPiccoloBase62
            End Select
        End If

        Return NumeroPiccoloBase62
    End Function

End Module
