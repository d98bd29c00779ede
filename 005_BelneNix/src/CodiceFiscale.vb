''' <summary>
''' Calcolo del codice fiscale delle persone fisiche (DM 23/12/1976): 3 lettere del cognome,
''' 3 del nome, anno, mese, giorno (+40 per le donne), codice catastale del comune di nascita,
''' carattere di controllo.
''' </summary>
Public Class CodiceFiscale

    ''' <summary>
    ''' Inputs captured for the parameterless calcolaCF. They are read-only and never validated.
    ''' </summary>
    Private ReadOnly Cognome As String
    Private ReadOnly Nome As String
    Private ReadOnly DataNascita As Date
    Private ReadOnly CodiceCatastale As String
    Private ReadOnly Sesso As String

    ''' <summary>
    ''' Month letters indexed from 1, with January as "A", so Mid picks "E" for May and "H" for
    ''' June.
    ''' </summary>
    Private Const LettereMese As String = "ABCDEHLMPRST"

    Public Sub New(ByVal Cognome As String, ByVal Nome As String, ByVal DataNascita As Date, ByVal CodiceCatastale As String, ByVal Sesso As String)
        Me.Cognome = Cognome
        Me.Nome = Nome
        Me.DataNascita = DataNascita
        Me.CodiceCatastale = CodiceCatastale
        Me.Sesso = Sesso
    End Sub

    Public Function calcolaCF() As String
        ' Forwards the stored fields to the overload, whose parameter order puts Sesso before
        ' CodiceCatastale, the reverse of the constructor.
        Return calcolaCF(Cognome, Nome, DataNascita, Sesso, CodiceCatastale)
    End Function

    Public Function calcolaCF(ByVal Cognome As String, ByVal Nome As String, ByVal DataNascita As Date, ByVal Sesso As String, ByVal CodiceCatastale As String) As String
        Dim CF As String
        Dim Giorno As Integer = DataNascita.Day

        ' The comparison ignores case, so "f" also counts. For example, day 7 becomes 47, and any
        ' other value leaves the day unchanged.
        If UCase(Sesso) = "F" Then Giorno = Giorno + 40

        CF = CodiceCognome(Cognome) & CodiceNome(Nome)
        ' Two-digit year, so 1985 and 2085 both give "85".
        CF = CF & Format(DataNascita.Year Mod 100, "00")
        CF = CF & Mid(LettereMese, DataNascita.Month, 1)
        CF = CF & Format(Giorno, "00")
        CF = CF & UCase(Trim(CodiceCatastale))
        ' The check character reads exactly the first 15 characters, so CodiceCatastale must trim
        ' to 4 characters. A shorter one makes Chars throw.
        CF = CF & CarattereDiControllo(CF)

        Return CF
    End Function

    ''' <summary>
    ''' Upper-cases the text, folds accented vowels to plain ones and drops every other character,
    ''' so "D'Amico" gives "DAMICO".
    ''' </summary>
    Private Shared Function SoloLettere(ByVal Testo As String) As String
        Dim Risultato As String = ""
        For Each Carattere As Char In UCase(Testo)
            Select Case Carattere
                Case "À"c : Risultato &= "A"
                Case "È"c, "É"c : Risultato &= "E"
                Case "Ì"c : Risultato &= "I"
                Case "Ò"c : Risultato &= "O"
                Case "Ù"c : Risultato &= "U"
                Case "A"c To "Z"c : Risultato &= Carattere
            End Select
        Next
        Return Risultato
    End Function

    Private Shared Function Consonanti(ByVal Testo As String) As String
        Dim Risultato As String = ""
        For Each Carattere As Char In Testo
            If "AEIOU".IndexOf(Carattere) < 0 Then Risultato &= Carattere
        Next
        Return Risultato
    End Function

    Private Shared Function Vocali(ByVal Testo As String) As String
        Dim Risultato As String = ""
        For Each Carattere As Char In Testo
            If "AEIOU".IndexOf(Carattere) >= 0 Then Risultato &= Carattere
        Next
        Return Risultato
    End Function

    ''' <summary>
    ''' Consonants come first, then vowels, padded with X. For example, "Rossi" gives "RSS" and "Fo"
    ''' gives "FOX".
    ''' </summary>
    Private Shared Function CodiceCognome(ByVal Cognome As String) As String
        Dim Lettere As String = SoloLettere(Cognome)
        Return Left(Consonanti(Lettere) & Vocali(Lettere) & "XXX", 3)
    End Function

    Private Shared Function CodiceNome(ByVal Nome As String) As String
        Dim Lettere As String = SoloLettere(Nome)
        Dim Cons As String = Consonanti(Lettere)
        ' Con quattro o più consonanti si prendono la prima, la terza e la quarta.
        If Len(Cons) >= 4 Then Return Mid(Cons, 1, 1) & Mid(Cons, 3, 2)
        ' With three or fewer consonants the surname rule applies, so "Anna" gives "NNA".
        Return Left(Cons & Vocali(Lettere) & "XXX", 3)
    End Function

    Private Shared Function CarattereDiControllo(ByVal Codice15 As String) As String
        ' Weights for odd positions, indexed by the character's value, with digits and letters
        ' both counted from 0.
        Dim ValoriDispari() As Integer = {1, 0, 5, 7, 9, 13, 15, 17, 19, 21, 2, 4, 18, 20, 11, 3, 6, 8, 12, 14, 16, 10, 22, 25, 24, 23}
        Dim Somma As Integer = 0
        Dim Valore As Integer
        For Posizione As Integer = 1 To 15
            Dim Carattere As Char = Codice15.Chars(Posizione - 1)
            If Char.IsDigit(Carattere) Then
                Valore = AscW(Carattere) - AscW("0"c)
            Else
                Valore = AscW(Carattere) - AscW("A"c)
            End If
            ' Positions 1, 3, 5 and so on take the table weight, and even positions add the raw
            ' value.
            If Posizione Mod 2 = 1 Then
                Somma = Somma + ValoriDispari(Valore)
            Else
                Somma = Somma + Valore
            End If
        Next
        ' A remainder of 0 to 25 maps to A to Z. For example, a sum of 53 gives 1, and so "B".
        Return ChrW(AscW("A"c) + (Somma Mod 26))
    End Function

End Class
