' Holds general helpers that share no state among themselves. Two validators recompute a check
' character: one for a 16-character alphanumeric code and one for an 11-digit number. Other
' helpers load configurable field labels into module globals, write a program and version info
' file to the shared folder, format dates, convert month names, and pick random dates in a range.
' The last one computes the next registry code from an in-memory table. CaricaNomiCampi needs
' ConnessioneDB already open, and CalcolaCodiceAnagrafica needs TabellaAnagrafiche already loaded
' into DataSetGenericoDiAppoggio.
Imports zxing
Imports MySql.Data.MySqlClient
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.Net.Mail
Imports System.Security.Cryptography

Partial Module FunzioniGenerali

    ''' <summary>
    ''' Validates a 16-character code by recomputing its final check letter from the first 15
    ''' characters. An empty string counts as valid and any other length as invalid. On Error Resume
    ''' Next means a failing step is skipped rather than raised.
    ''' </summary>
    Function ControllaCF(CF As String) As Boolean
        On Error Resume Next
        Dim num As Object
        Dim i As Object
        Dim somma As Object
        Dim dispari As Object


        somma = 0
        num = 0
        ControllaCF = True
        If CF = "" Then
            Exit Function
        End If
        If Len(CF) <> 16 Then
            ControllaCF = False
            Exit Function
        End If

        ' Upper-casing lets lower-case input match the letter cases below. CF is passed ByVal, so
        ' the caller's string is unchanged.
        CF = UCase(CF)


        ' Even positions 2 to 14 add their plain value: digits count 0 to 9 and letters count A=0
        ' up to Z=25.
        For i = 2 To 14 Step 2
            num = Mid(CF, i, 1)
            If "0" <= num And num <= "9" Then
                somma = somma + Asc(num) - Asc("0")
            Else
                somma = somma + Asc(num) - Asc("A")
            End If
        Next
        dispari = 0
        ' Odd positions 1 to 15 add a value from the table below, where each digit scores the same
        ' as the letter in its place (0 and A both give 1). A character matching no case adds
        ' nothing.
        For i = 1 To 15 Step 2
            num = Mid(CF, i, 1)
            Select Case num
                Case "0"
                    dispari = dispari + 1
                Case "1"
                    dispari = dispari + 0
                Case "2"
                    dispari = dispari + 5
                Case "3"
                    dispari = dispari + 7
                Case "4"
                    dispari = dispari + 9
                Case "5"
                    dispari = dispari + 13
                Case "6"
                    dispari = dispari + 15
                Case "7"
                    dispari = dispari + 17
                Case "8"
                    dispari = dispari + 19
                Case "9"
                    dispari = dispari + 21
                Case "A"
                    dispari = dispari + 1
                Case "B"
                    dispari = dispari + 0
                Case "C"
                    dispari = dispari + 5
                Case "D"
                    dispari = dispari + 7
                Case "E"
                    dispari = dispari + 9
                Case "F"
                    dispari = dispari + 13
                Case "G"
                    dispari = dispari + 15
                Case "H"
                    dispari = dispari + 17
                Case "I"
                    dispari = dispari + 19
                Case "J"
                    dispari = dispari + 21
                Case "K"
                    dispari = dispari + 2
                Case "L"
                    dispari = dispari + 4
                Case "M"
                    dispari = dispari + 18
                Case "N"
                    dispari = dispari + 20
                Case "O"
                    dispari = dispari + 11
                Case "P"
                    dispari = dispari + 3
                Case "Q"
                    dispari = dispari + 6
                Case "R"
                    dispari = dispari + 8
                Case "S"
                    dispari = dispari + 12
                Case "T"
                    dispari = dispari + 14
                Case "U"
                    dispari = dispari + 16
                Case "V"
                    dispari = dispari + 10
                Case "W"
                    dispari = dispari + 22
                Case "X"
                    dispari = dispari + 25
                Case "Y"
                    dispari = dispari + 24
                Case "Z"
                    dispari = dispari + 23
            End Select
        Next
        somma = somma + dispari
        ' The total modulo 26 picks the expected check letter. For example, a total of 53 gives 53
        ' Mod 26 = 1, so Chr(1 + 65) = "B" must be the 16th character.
        If Chr((somma Mod 26) + Asc("A")) <> Mid(CF, 16, 1) Then
            ControllaCF = False
        Else
            ControllaCF = True
        End If
        On Error GoTo 0
    End Function

    ''' <summary>
    ''' Validates an 11-digit number whose last digit is a check digit. Blank input counts as valid,
    ''' and a 13-character input is cut to its last 11 characters before checking.
    ''' </summary>
    Function ControllaPIVA(PIVA As String) As Boolean
        On Error Resume Next
        Dim i As Long
        Dim v(11) As Long
        Dim x As Long
        Dim y As Long
        Dim z As Long

        PIVA = Trim(PIVA)
        If Trim(PIVA) = "" Then
            ControllaPIVA = True
            Exit Function
        End If
        If Len(PIVA) = 13 Then
            PIVA = Mid(PIVA, 3, 11)
        End If
        If Len(PIVA) <> 11 Then
            ControllaPIVA = False
            Exit Function
        End If
        ' Rejects any non-digit: Val returns 0 for it, so a zero value whose character is not "0"
        ' marks a non-digit.
        For i = 1 To Len(PIVA)
            x = Val(Mid(PIVA, i, 1))
            y = Val(Mid(PIVA, i, 1))
            If (x = 0 And Mid(PIVA, i, 1) <> "0") Then
                ControllaPIVA = False
                Exit Function
            End If
        Next
        ' v is filled from index 1 so array positions match character positions; index 0 stays
        ' unused.
        For i = 1 To 11
            v(i) = Val(Mid(PIVA, i, 1))
        Next
        x = v(1) + v(3) + v(5) + v(7) + v(9)
        ' Even positions are doubled and reduced by 9 when above 9, so a 7 gives 14, which is
        ' counted as 5. Odd positions 1 to 9 were added unchanged.
        For i = 2 To 10 Step 2
            y = 2 * v(i)
            If y > 9 Then y = y - 9
            x = x + y
        Next
        ' The check digit is the amount that brings the sum up to the next multiple of ten. A sum
        ' of 37 gives 10 - 7 = 3, while a sum of 40 gives 10 Mod 10 = 0.
        z = (10 - (x Mod 10)) Mod 10

        If (z = v(11)) Then
            ControllaPIVA = True
        Else
            ControllaPIVA = False
        End If
        On Error GoTo 0
    End Function

    ''' <summary>
    ''' Loads user-defined labels for the registry and article fields into globals from the
    ''' configuration table over ConnessioneDB. Only the first row returned is read, and if none is
    ''' returned the globals keep their earlier values.
    ''' </summary>
    Sub CaricaNomiCampi()
        Dim cmd As New MySqlCommand
        Dim Reader As MySqlDataReader

        cmd.CommandText = "Select NomeCampo1, NomeCampo2, NomeCampo3, NomeCampo4, NomeCampo5, NomeCampo6, NomeCampo7, NomeCampo8, NomeCampo9, NomeCampo1Articoli, NomeCampo2Articoli, NomeCampo3Articoli, NomeCampo4Articoli FROM TabellaConfigurazioni where indice > 0 "

        cmd.Connection = ConnessioneDB
        Reader = cmd.ExecuteReader
        If Reader.HasRows Then
            Reader.Read()
            g_NomeCampo1Anagrafica = Reader("NomeCampo1")
            g_NomeCampo2Anagrafica = Reader("NomeCampo2")
            g_NomeCampo3Anagrafica = Reader("NomeCampo3")
            g_NomeCampo4Anagrafica = Reader("NomeCampo4")
            g_NomeCampo5Anagrafica = Reader("NomeCampo5")
            g_NomeCampo6Anagrafica = Reader("NomeCampo6")
            g_NomeCampo7Anagrafica = Reader("NomeCampo7")
            g_NomeCampo8Anagrafica = Reader("NomeCampo8")
            g_NomeCampo9Anagrafica = Reader("NomeCampo9")
            g_NomeCampo1Articolo = Reader("NomeCampo1Articoli")
            g_NomeCampo2Articolo = Reader("NomeCampo2Articoli")
            g_NomeCampo3Articolo = Reader("NomeCampo3Articoli")
            g_NomeCampo4Articolo = Reader("NomeCampo4Articoli")
        End If
        ' Closing the reader frees the connection, which with MySqlClient can serve only one open
        ' reader at a time.
        Reader.Close()

    End Sub
    ''' <summary>
    ''' Rewrites the info file in the shared folder with the program name and g_Versione. Errors
    ''' from the delete are ignored so that a missing file does not stop the writes, and removing it
    ''' first keeps stale entries from an earlier copy out.
    ''' </summary>
    Sub CreaFilePerAggiornamento()
        Dim fso As Object
        fso = CreateObject("Scripting.FileSystemObject")
        On Error Resume Next
        fso.DeleteFile(g_CartellaCondivisa & "\Programma.inf")
        On Error GoTo 0
        ScriviSuIni(g_CartellaCondivisa & "\Programma.inf", "Programma", "Programma", "BelneNix", False)
        ScriviSuIni(g_CartellaCondivisa & "\Programma.inf", "Programma", "Versione", g_Versione, False)

    End Sub


    Function FormattaData(Data As Date, Simbolo As String) As String
        On Error Resume Next
        ' Day and month are not zero-padded: day 5, month 3 with "/" gives "5/3/" followed by the
        ' year.
        FormattaData = DateAndTime.Day(Data) & Simbolo & Month(Data) & Simbolo & Year(Data)
        On Error GoTo 0
    End Function

    '*****************************************************************
    '*  Funzione:       ConvertiMeseInStringa(Mese As Long) As String
    '*  Descrizione:    Fa il contrario di ConvertiMeseInNumero
    '*                  Passando il numero in stringa
    '*========================================================
    Function ConvertiMeseInStringa(Mese As Long) As String
        Select Case Mese
            Case 0
                ConvertiMeseInStringa = ""
            Case 1
                ConvertiMeseInStringa = "Gennaio"
            Case 2
                ConvertiMeseInStringa = "Febbraio"
            Case 3
                ConvertiMeseInStringa = "Marzo"
            Case 4
                ConvertiMeseInStringa = "Aprile"
            Case 5
                ConvertiMeseInStringa = "Maggio"
            Case 6
                ConvertiMeseInStringa = "Giugno"
            Case 7
                ConvertiMeseInStringa = "Luglio"
            Case 8
                ConvertiMeseInStringa = "Agosto"
            Case 9
                ConvertiMeseInStringa = "Settembre"
            Case 10
                ConvertiMeseInStringa = "Ottobre"
            Case 11
                ConvertiMeseInStringa = "Novembre"
            Case 12
                ConvertiMeseInStringa = "Dicembre"
            Case Else
                ConvertiMeseInStringa = ""
        End Select
    End Function

    '*****************************************************************
    '*  Funzione:       ConvertiMeseInNumero(Mese As String) As Long
    '*  Descrizione:    Fa il contrario di ConvertiMeseInStringa
    '*                  Passando la stringa in numero
    '*========================================================
    Function ConvertiMeseInNumero(Mese As String) As Long
        ' Matching is on these exact names, so they must stay identical to those in
        ' ConvertiMeseInStringa. Any other text returns 0, which maps back to an empty string.
        Select Case Mese
            Case "Gennaio"
                ConvertiMeseInNumero = 1
            Case "Febbraio"
                ConvertiMeseInNumero = 2
            Case "Marzo"
                ConvertiMeseInNumero = 3
            Case "Aprile"
                ConvertiMeseInNumero = 4
            Case "Maggio"
                ConvertiMeseInNumero = 5
            Case "Giugno"
                ConvertiMeseInNumero = 6
            Case "Luglio"
                ConvertiMeseInNumero = 7
            Case "Agosto"
                ConvertiMeseInNumero = 8
            Case "Settembre"
                ConvertiMeseInNumero = 9
            Case "Ottobre"
                ConvertiMeseInNumero = 10
            Case "Novembre"
                ConvertiMeseInNumero = 11
            Case "Dicembre"
                ConvertiMeseInNumero = 12
            Case Else
                ConvertiMeseInNumero = 0
        End Select
    End Function

    '*****************************************************************
    '*  Funzione:       DataRandom( INIZIO AS STRINGA,FINE AS STRINGA)
    '*  Descrizione:    RESTITUISCE UNA DATA FRA INIZIO E FINE
    '*
    '*========================================================
    Function DataRandom(ByVal Tra As String, ByVal E As String) As Date
        ' If the start text is not a date, the function returns the default Date value. E is not
        ' checked, so an invalid end date makes CDate throw.
        If IsDateCris(Tra) = False Then
            Exit Function
        End If
        Dim DataRitorno As Date
        Dim Data1 As Date
        Dim Data2 As Date
        Dim x As Long
        Data1 = CDate(Tra)
        Data2 = CDate(E)
        x = DateDiff(DateInterval.Day, Data1, Data2)
        ' Next(0, x) returns 0 to x - 1, so the end date itself is never chosen: dates 10 days
        ' apart give offsets 0 to 9. Equal dates give offset 0, and an end before the start makes
        ' Next throw. Because the seed is the current millisecond, calls in the same millisecond
        ' over the same range return the same date.
        x = New Random(DateTime.Now.Millisecond).Next(0, x)
        DataRitorno = DateAdd(DateInterval.Day, x, Data1)
        DataRandom = DataRitorno
    End Function
    ''' <summary>
    ''' Returns the next registry code as one more than the highest OrdinamentoNumerico among rows
    ''' with Indice &gt; 0. It reflects only the rows currently loaded in the in-memory table.
    ''' </summary>
    Function CalcolaCodiceAnagrafica() As String
        CalcolaCodiceAnagrafica = ""
        Dim RigaDB() As DataRow
        RigaDB = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Indice > 0", "OrdinamentoNumerico DESC")

        If RigaDB.Count > 0 Then
            ' The rows are sorted descending, so only the first row is used before Exit For.
            For Each riga As DataRow In RigaDB
                ' Values up to 9999 are zero-padded to five digits, so 41 gives "00042" and 9999
                ' gives "10000". Larger values are returned unpadded, so 12000 gives "12001".
                If riga("OrdinamentoNumerico") > 9999 Then

                    CalcolaCodiceAnagrafica = riga("OrdinamentoNumerico") + 1
                Else
                    CalcolaCodiceAnagrafica = Format(Val(riga("OrdinamentoNumerico")) + 1, "00000")
                End If
                Exit For
            Next
        Else
            ' With no matching rows, numbering starts at 00001.
            CalcolaCodiceAnagrafica = "00001"
        End If

    End Function
    
End Module
