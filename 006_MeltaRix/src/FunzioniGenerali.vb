' Funzioni di conversione usate da MeltaRix: copiate senza modifiche da BelneNix
' (005_BelneNix/src/FunzioniGenerali.5.vb, FunzioniGenerali.vb, FunzioniGenerali.31.vb).
Module FunzioniGenerali

    ''' <summary>
    ''' Returns the value as a Double when IsNumeric accepts it under the current culture, else 0; a
    ''' conversion error also gives 0, so "abc" or an empty string both yield 0.
    ''' </summary>
    Public Function ConvertiInNumeroPerDB(ByVal dato As Object) As Double
        On Error GoTo errore
        If IsNumeric(dato) Then
            ConvertiInNumeroPerDB = CDbl(dato)
        Else
            ConvertiInNumeroPerDB = 0
        End If
        Exit Function
Errore:
        ConvertiInNumeroPerDB = 0
    End Function

    Public Function ConvertiInNumero(ByVal dato As Object) As Double
        'DESCRIZIONE: trasforma un dato passato in input in un numero usando la notazione americana (es. 10000.49876)
        'INPUT      : dato 
        'OUTPUT     : dato come numero americano
        On Error GoTo errore
        ' An empty value gives 0; any other value goes to CDbl, and the character scan below runs
        ' only when CDbl fails.
        If dato = "" Then ConvertiInNumero = 0 : Exit Function
        ConvertiInNumero = CDbl(dato)
        Exit Function
        ' METODO VECCHIO:
Errore:
        Dim pos As Integer, CifraTMP As Object, Segno As Integer, Virgola As Integer
        Dim ValoreTMP As String, DatoTMP As String
        Segno = 1
        ValoreTMP = ""
        DatoTMP = CStr(dato)

        ' Keeps digits and the first comma, drops every other character and flips the sign at each
        ' minus: for "--5x" CDbl fails, the two minus signs cancel, ValoreTMP is "5" and the
        ' result is 5.
        For pos = 1 To Len(DatoTMP)
            CifraTMP = Mid(DatoTMP, pos, 1)
            If CifraTMP = "," Then
                Virgola = Virgola + 1
                If Virgola > 1 Then GoTo prossimo
            End If
            If CifraTMP = "-" Then Segno = -Segno
            If CifraTMP <> "," And (CifraTMP < "0" Or CifraTMP > "9") Then GoTo prossimo
            ValoreTMP = ValoreTMP + CifraTMP
prossimo:
        Next pos

        ' A scan that kept nothing, or only a comma, returns 0 without calling CDbl.
        If ValoreTMP <> "" And ValoreTMP <> "," And ValoreTMP <> "-" Then
            ConvertiInNumero = Segno * CDbl(ValoreTMP)
        Else
            ConvertiInNumero = 0
        End If

    End Function

    Public Function ConvertiInStringa(ByVal StringaIn As String) As String
        'DESCRIZIONE: prepara la stringa prima di un inserimento in database
        'INPUT      : StringaIn
        'OUTPUT     : StringaIn ripulita
        If Trim(StringaIn) = "" Then ConvertiInStringa = "" : Exit Function
        Dim StringaTMP As String
        ' Quotes are doubled and backslashes escaped so the text can sit inside a single-quoted
        ' MySQL literal: l'auto becomes l''auto. Whitespace-only input returns an empty string.
        StringaTMP = Trim(Replace(StringaIn, "'", "''"))
        StringaTMP = Trim(Replace(StringaTMP, "\", "\\"))
        ConvertiInStringa = StringaTMP

    End Function

    ''' <summary>
    ''' DateValue keeps only the date part, so any time in the input is dropped from the yyyy-MM-dd
    ''' result.
    ''' </summary>
    Public Function ConvertiInDataPerDBMySQL(ByVal DataDaConvertire As String) As String
        Return Format(DateValue(DataDaConvertire), "yyyy-MM-dd")
    End Function

    Public Function ConvertiInDataEdOraPerDBMySQL(ByVal DataEdOraDaConvertire As String) As String
        Return Format(Convert.ToDateTime(DataEdOraDaConvertire), "yyyy-MM-dd HH:mm:ss")
    End Function

    Public Function IsDateCris(ByVal DataTMP As String) As Boolean
        If IsDate(DataTMP) = True Then
            ' A parsable value whose year is 1900 or earlier counts as not a date, so callers that
            ' test IsDateCris first leave such values unformatted.
            If DateValue(DataTMP).Year > 1900 Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If

    End Function

    Public Function ConvertiFileInBase64(ByVal PercorsoFile As String) As String

        Dim BufferAppoggio() As Byte = Nothing
        Dim StringaReturn As String

        StringaReturn = ""

        ' A missing path returns an empty string; an existing file is read whole into memory
        ' before encoding.
        If IO.File.Exists(PercorsoFile) = True Then

            BufferAppoggio = My.Computer.FileSystem.ReadAllBytes(PercorsoFile)

            StringaReturn = Convert.ToBase64String(BufferAppoggio)

        End If

        ConvertiFileInBase64 = StringaReturn
    End Function

End Module
