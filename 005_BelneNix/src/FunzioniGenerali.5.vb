' Shared helpers for a MySQL-backed Windows Forms program: checks for stored images, clearing of
' module-level arrays, an Enasarco settings lookup, a skip list for database upgrades, INI file
' access through the Win32 profile functions, date, number and string normalisation, and a
' name/value store. The variable store works in two stages: the ScriviVar and LeggiVar methods
' only touch the TabellaVariabili table inside DataSetGenericoDiAppoggio, and SalvaVariabiliInDB
' later replaces the database table with that content. Queries run on the shared connections
' ConnessioneDB and ConnessioneDB_FILE, which must already be open, and several methods also
' overwrite the shared g_Comando text.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports system.Text.RegularExpressions
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.IO

Partial Module FunzioniGenerali

    ''' <summary>
    ''' Returns True when at least one TabellaImmagini row has Tipo 'LogoAzienda'; only the presence
    ''' of a row is tested, never the image data itself.
    ''' </summary>
    Public Function EsistenzaLogoAzienda() As Boolean
        Dim VComando As New MySqlCommand
        EsistenzaLogoAzienda = False

        ' The query text is also left in the shared g_Comando, so any caller relying on g_Comando
        ' sees it replaced.
        g_Comando = "Select Indice FROM TabellaImmagini Where Tipo = 'LogoAzienda' "
        VComando.CommandText = g_Comando
        VComando.Connection = ConnessioneDB_FILE

        Dim Dr = VComando.ExecuteReader
        If Dr.HasRows = True Then
            EsistenzaLogoAzienda = True
        Else
            EsistenzaLogoAzienda = False
        End If
        ' The reader must be closed here because a MySQL connection allows only one open reader at
        ' a time, and a later query on ConnessioneDB_FILE would fail otherwise.
        Dr.Close()
    End Function

    ''' <summary>
    ''' Same presence check as EsistenzaLogoAzienda, for the image of Tipo
    ''' 'ImmagineFinePaginaDocumenti'.
    ''' </summary>
    Public Function EsistenzaImmagineFineDocumenti() As Boolean
        Dim VComando As New MySqlCommand
        EsistenzaImmagineFineDocumenti = False

        g_Comando = "Select Indice FROM TabellaImmagini Where Tipo = 'ImmagineFinePaginaDocumenti' "
        VComando.CommandText = g_Comando
        VComando.Connection = ConnessioneDB_FILE

        Dim Dr = VComando.ExecuteReader
        If Dr.HasRows = True Then
            EsistenzaImmagineFineDocumenti = True
        Else
            EsistenzaImmagineFineDocumenti = False
        End If
        Dr.Close()

    End Function

    ''' <summary>
    ''' Same presence check for the A5 version of the end-of-page image, a separate Tipo value from
    ''' the full-size one.
    ''' </summary>
    Public Function EsistenzaImmagineFineDocumentiA5() As Boolean
        Dim VComando As New MySqlCommand
        EsistenzaImmagineFineDocumentiA5 = False

        g_Comando = "Select Indice FROM TabellaImmagini Where Tipo = 'ImmagineFinePaginaDocumentiA5' "
        VComando.CommandText = g_Comando
        VComando.Connection = ConnessioneDB_FILE

        Dim Dr = VComando.ExecuteReader
        If Dr.HasRows = True Then
            EsistenzaImmagineFineDocumentiA5 = True
        Else
            EsistenzaImmagineFineDocumentiA5 = False
        End If
        Dr.Close()

    End Function

    ''' <summary>
    ''' Blanks both columns of rows 1 to 20; index 0 of either dimension is left as it was.
    ''' </summary>
    Public Sub PulisciVettoreMagazzini()
        Dim NumRiga As Integer
        For NumRiga = 1 To 20
            VMagazzini(NumRiga, 1) = ""
            VMagazzini(NumRiga, 2) = ""
        Next NumRiga
    End Sub

    ''' <summary>
    ''' Assumes column 1 is filled contiguously from row 1: it stops at the first empty entry, so
    ''' any value placed after a gap survives the clearing.
    ''' </summary>
    Public Sub PulisciVettoreArticoloPerRiallineamentiCloud()
        Dim NumRiga As Integer
        For NumRiga = 1 To 5000
            If VArticoloPerRiallineamentiCloud(NumRiga, 1) <> "" Then
                VArticoloPerRiallineamentiCloud(NumRiga, 1) = ""
            Else
                Exit For
            End If
        Next NumRiga
    End Sub

    ''' <summary>
    ''' Blanks all seven columns of rows 1 to 100.
    ''' </summary>
    Public Sub PulisciVettoreTabellaVariabiliNEW()
        Dim NumRiga As Integer
        For NumRiga = 1 To 100
            VTabellaVariabiliNEW(NumRiga, 1) = ""
            VTabellaVariabiliNEW(NumRiga, 2) = ""
            VTabellaVariabiliNEW(NumRiga, 3) = ""
            VTabellaVariabiliNEW(NumRiga, 4) = ""
            VTabellaVariabiliNEW(NumRiga, 5) = ""
            VTabellaVariabiliNEW(NumRiga, 6) = ""
            VTabellaVariabiliNEW(NumRiga, 7) = ""
        Next NumRiga
    End Sub

    ''' <summary>
    ''' Looks up the Enasarco ceiling, proposed amount and its percentage for the year AnnoTMP in
    ''' the cached TabellaMassimaliEnasarco table and stores them in the three globals.
    ''' </summary>
    Public Sub ValorizzaVariabiliEnasarco(AnnoTMP As String)

        'Valorizzaione delle variabili relative al max imponibile e all'enasarco proposto e all'anno, sull'anno di default, in base al
        'max imponibile e le percentuali ed all'anno in essere singolarmente
        g_EnasarcoProposto = 0
        ' The globals are zeroed first, so a year with no matching row leaves all three at 0
        ' rather than at the values of a previous year.
        g_PercentualeCalcoloEnasarcoProposto = 0
        g_MassimaleEnasarco = 0

        For NumRiga As Integer = 0 To DataSetGenericoDiAppoggio.Tables("TabellaMassimaliEnasarco").Rows.Count - 1
            ' Every row is scanned without stopping, so if several rows share the year, the last
            ' one wins.
            If DataSetGenericoDiAppoggio.Tables("TabellaMassimaliEnasarco").Rows(NumRiga)("AnnoEnasarco") = AnnoTMP Then
                g_EnasarcoProposto = ConvertiInNumero(DataSetGenericoDiAppoggio.Tables("TabellaMassimaliEnasarco").Rows(NumRiga)("EnasarcoProposto"))
                g_PercentualeCalcoloEnasarcoProposto = ConvertiInNumero(DataSetGenericoDiAppoggio.Tables("TabellaMassimaliEnasarco").Rows(NumRiga)("PercentualeCalcoloEnasarcoProposto"))
                g_MassimaleEnasarco = ConvertiInNumero(DataSetGenericoDiAppoggio.Tables("TabellaMassimaliEnasarco").Rows(NumRiga)("MassimaleEnasarco"))
            End If
        Next
    End Sub

#Region "AGGIORNAMENTO DATABBASE TENENDO IN CONSIDERAZIONE L'ALLINEAMENTO DEI DATABASE MAGO"

    ''' <summary>
    ''' Returns False when the pair "VersionePartenza-VersioneArrivo" appears in slots 1 to 100 of
    ''' VVersioniDaNonAggiornare, True otherwise; for example "1.0.0" and "1.0.0" give
    ''' "1.0.0-1.0.0", which ValorizzaVettoreDataseDaNonAggiornare lists.
    ''' </summary>
    Public Function AggiornaDatabase(ByVal VersionePartenza As String, ByVal VersioneArrivo As String) As Boolean

        AggiornaDatabase = True

        For NumRiga As Integer = 1 To 100
            If VVersioniDaNonAggiornare(NumRiga) = VersionePartenza & "-" & VersioneArrivo Then
                AggiornaDatabase = False
                Exit For
            End If
        Next NumRiga
    End Function

    ''' <summary>
    ''' Fills the skip list read by AggiornaDatabase; it must run before that check, or every pair
    ''' is treated as upgradable.
    ''' </summary>
    Public Sub ValorizzaVettoreDataseDaNonAggiornare()
        VVersioniDaNonAggiornare(1) = "1.0.0-1.0.0"
    End Sub


#End Region

#Region "LETTURA SCRITTURA RECORD SUL FILE INI"

    ''' <summary>
    ''' Reads a key from an INI file via GetPrivateProfileString, returning lpDefault when the key
    ''' is absent.
    ''' </summary>
    Public Function LeggiSuIni(Filename As String, Section As String,
    Key As String, Optional lpDefault As String = "",
    Optional bRaiseError As Boolean = False) As String

        Dim ErrMsg As String
        Dim ret As Integer = 0
        ' in questo buffer viene restituito il valore del file INI
        Dim buffer As String = New String(" "c, 255)
        ' legge la chiave
        ret = GetPrivateProfileString(Section, Key, lpDefault,
                buffer, buffer.Length, Filename)
        ' A zero count means nothing was copied, which also happens for an existing but empty
        ' value or an empty default, so bRaiseError turns those cases into an exception too.
        If ret = 0 AndAlso bRaiseError Then
            If Not System.IO.File.Exists(Filename) Then
                ErrMsg = "Impossibile trovare il file " & Filename
            Else
                ErrMsg = "Impossibile eseguire l'operazione: la sezione o la chiave sono errate " & "oppure l'accesso al file non è consentito"
            End If
            Throw New System.Exception(ErrMsg)
        End If
        ' ritorna la stringa senza gli spazi finali
        Return buffer.Substring(0, ret)

    End Function

    ''' <summary>
    ''' Writes Value under Section/Key of the INI file via WritePrivateProfileString and returns
    ''' True when the API reports success.
    ''' </summary>
    Public Function ScriviSuIni(Filename As String, Section As String,
Key As String, Value As String,
Optional bRaiseError As Boolean = False) As Boolean
        Dim ret As Integer
        Dim ErrMsg As String

        Try
            ret = WritePrivateProfileString(Section, Key, Value, Filename)
        Catch ex As NullReferenceException When Value Is Nothing
            ' Nothing reaches the INI as a null value and deletes the key, as on Windows; only
            ' Mono's marshaller throws afterwards, copying the null string back.
            ret = 1
        End Try
        ' With bRaiseError False a failed write is only reported through the False return value.
        If ret = 0 And bRaiseError Then
            If Not System.IO.File.Exists(Filename) Then
                ErrMsg = "Impossibile trovare il file " & Filename
            Else
                ErrMsg = "Impossibile eseguire l'operazione: accesso al file non consentito"
            End If
            Throw New System.Exception(ErrMsg)
        End If

        Return IIf(ret = 0, False, True)
    End Function

#End Region

    ''' <summary>
    ''' Deletes the files directly inside CartellaTMP; subfolders and their content are left in
    ''' place.
    ''' </summary>
    Public Sub CancellaContenutoCartella(CartellaTMP As String)
        ' Any error, such as a missing folder or a locked file, jumps to the end and silently
        ' stops the loop, leaving the remaining files undeleted.
        On Error GoTo Errore
        Dim di As New IO.DirectoryInfo(CartellaTMP)
        Dim aryFi As IO.FileInfo() = di.GetFiles()
        Dim fi As IO.FileInfo
        For Each fi In aryFi
            fi.Delete()
        Next
Errore:
    End Sub

#Region "CONVERS TELDALIN TENENDO IN CONSIDERAZIONE LE PARTITE IVA E LE DATE"

    ''' <summary>
    ''' Sets PIva on every row of TabellaConfigurazioni to the trimmed g_PIva, passed as a parameter
    ''' so no quoting is needed.
    ''' </summary>
    Public Sub ImpostaPartitaIvaConfigurazioniCloud()
        Dim Comando As New MySqlCommand
        Dim ComandoSQL As String

        ComandoSQL = "UPDATE TabellaConfigurazioni SET PIva = @PIva"
        Comando.CommandText = ComandoSQL
        Comando.Parameters.AddWithValue("@PIva", Trim(g_PIva))
        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()
        Comando.Dispose()

    End Sub

#Region "DATE"

    ''' <summary>
    ''' Normalises a date text: six or eight bare digits get slashes inserted, e.g. "010224" becomes
    ''' "01/02/24" and "01022024" becomes "01/02/2024", then DateValue turns it into a date written
    ''' back as text in the current culture format; anything still invalid yields "".
    ''' </summary>
    Public Function ConvertiInDataSenzaMsgbox(ByVal DataDaConvertire As String) As String
        ConvertiInDataSenzaMsgbox = ""
        If Not IsDateCris(DataDaConvertire) Then
            If Len(DataDaConvertire) = 6 Then ' date senza / nè simboli
                DataDaConvertire = Left(DataDaConvertire, 2) & "/" & Mid(DataDaConvertire, 3, 2) & "/" & Right(DataDaConvertire, 2)
            Else
                If Len(DataDaConvertire) = 8 Then ' date senza / nè simboli
                    DataDaConvertire = Left(DataDaConvertire, 2) & "/" & Mid(DataDaConvertire, 3, 2) & "/" & Right(DataDaConvertire, 4)
                End If
            End If
        End If

        If IsDateCris(DataDaConvertire) Then
            DataDaConvertire = DateValue(DataDaConvertire)
        Else
            DataDaConvertire = ""
        End If
        ConvertiInDataSenzaMsgbox = DataDaConvertire

    End Function

    ''' <summary>
    ''' Same normalisation as ConvertiInDataSenzaMsgbox, but an invalid non-empty input raises a
    ''' message box and is returned as it stands, with any slashes already inserted, instead of "".
    ''' </summary>
    Public Function ConvertiInData(ByVal DataDaConvertire As String) As String
        ConvertiInData = ""

        If IsDateCris(DataDaConvertire) = False Then
            If Len(DataDaConvertire) = 6 Then ' date senza / nè simboli
                DataDaConvertire = Left(DataDaConvertire, 2) & "/" & Mid(DataDaConvertire, 3, 2) & "/" & Right(DataDaConvertire, 2)
            Else
                If Len(DataDaConvertire) = 8 Then ' date senza / nè simboli
                    DataDaConvertire = Left(DataDaConvertire, 2) & "/" & Mid(DataDaConvertire, 3, 2) & "/" & Right(DataDaConvertire, 4)
                End If
            End If
        End If

        If IsDateCris(DataDaConvertire) = False Then
            If DataDaConvertire <> "" Then
                MsgBox("Attenzione, la data non è corretta!", MsgBoxStyle.Critical)
            End If
        Else
            DataDaConvertire = DateValue(DataDaConvertire)
        End If
        ConvertiInData = DataDaConvertire

    End Function

#End Region

#Region "NUMERI"

    ''' <summary>
    ''' Non-numeric input and conversion errors both give 0, so callers can write the result to the
    ''' database without checking.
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

    ''' <summary>
    ''' First tries CDbl under the current culture; if that raises an error, the handler below
    ''' rebuilds the number by hand.
    ''' </summary>
    Public Function ConvertiInNumero(ByVal dato As Object) As Double
        'DESCRIZIONE: trasforma un dato passato in input in un numero usando la notazione americana (es. 10000.49876)
        'INPUT      : dato 
        'OUTPUT     : dato come numero americano
        On Error GoTo errore
        ' An empty value returns 0 straight away.
        If dato = "" Then ConvertiInNumero = 0 : Exit Function
        ConvertiInNumero = CDbl(dato)
        Exit Function
        ' METODO VECCHIO:
Errore:
        ' Fallback parser: keeps digits and only the first comma, drops every other character, and
        ' flips the sign on each "-", e.g. "-1.234,56" keeps "1234,56" with sign -1.
        Dim pos As Integer, CifraTMP As Object, Segno As Integer, Virgola As Integer
        Dim ValoreTMP As String, DatoTMP As String
        Segno = 1
        ValoreTMP = ""
        DatoTMP = CStr(dato)

        For pos = 1 To Len(DatoTMP)
            CifraTMP = Mid(DatoTMP, pos, 1)
            If CifraTMP = "," Then
                Virgola = Virgola + 1
                ' A second or later comma is skipped, so "1,2,3" becomes "1,23".
                If Virgola > 1 Then GoTo prossimo
            End If
            If CifraTMP = "-" Then Segno = -Segno
            If CifraTMP <> "," And (CifraTMP < "0" Or CifraTMP > "9") Then GoTo prossimo
            ValoreTMP = ValoreTMP + CifraTMP
prossimo:
        Next pos

        ' The kept text is converted again with CDbl; an error raised here is not caught again and
        ' reaches the caller.
        If ValoreTMP <> "" And ValoreTMP <> "," And ValoreTMP <> "-" Then
            ConvertiInNumero = Segno * CDbl(ValoreTMP)
        Else
            ConvertiInNumero = 0
        End If

    End Function

#End Region

#Region "STRINGHE DA DB VERSO CODICE"

    ''' <summary>
    ''' Trims the text and doubles single quotes and backslashes for use inside a quoted SQL
    ''' literal, e.g. O'Neil\x becomes O''Neil\\x; whitespace-only input returns "".
    ''' </summary>
    Public Function ConvertiInStringa(ByVal StringaIn As String) As String
        'DESCRIZIONE: prepara la stringa prima di un inserimento in database
        'INPUT      : StringaIn
        'OUTPUT     : StringaIn ripulita
        If Trim(StringaIn) = "" Then ConvertiInStringa = "" : Exit Function
        Dim StringaTMP As String
        StringaTMP = Trim(Replace(StringaIn, "'", "''"))
        StringaTMP = Trim(Replace(StringaTMP, "\", "\\"))
        ConvertiInStringa = StringaTMP

    End Function

    ''' <summary>
    ''' Like ConvertiInStringa, but also wraps * and % in brackets so a DataTable LIKE filter
    ''' matches them literally, e.g. "50%" becomes "50[%]".
    ''' </summary>
    Public Function ConvertiInStringaPerLikeSuDataSet(ByVal StringaIn As String) As String
        'DESCRIZIONE: prepara la stringa prima di un inserimento direttamente in un dataset usando la funzione like ad esempio per ricercare
        'INPUT      : StringaIn
        'OUTPUT     : StringaIn ripulita
        If Trim(StringaIn) = "" Then ConvertiInStringaPerLikeSuDataSet = "" : Exit Function
        Dim StringaTMP As String
        StringaTMP = Trim(Replace(StringaIn, "'", "''"))
        StringaTMP = Trim(Replace(StringaTMP, "\", "\\"))
        StringaTMP = Trim(Replace(StringaTMP, "*", "[*]"))
        StringaTMP = Trim(Replace(StringaTMP, "%", "[%]"))
        ConvertiInStringaPerLikeSuDataSet = StringaTMP

    End Function

    ''' <summary>
    ''' Only trims and doubles single quotes; backslashes are left unchanged.
    ''' </summary>
    Public Function ConvertiInStringaSoloApice(ByVal StringaIn As String) As String
        'DESCRIZIONE: prepara la stringa prima di un inserimento in database
        'INPUT      : StringaIn
        'OUTPUT     : StringaIn ripulita
        If Trim(StringaIn) = "" Then ConvertiInStringaSoloApice = "" : Exit Function
        Dim StringaTMP As String
        StringaTMP = Trim(Replace(StringaIn, "'", "''"))
        ConvertiInStringaSoloApice = StringaTMP

    End Function

    ''' <summary>
    ''' Doubles each ampersand, e.g. "a&amp;b" becomes "a&amp;&amp;b": the text up to and including
    ''' the "&amp;" is joined to the text starting again at that "&amp;".
    ''' </summary>
    Public Function ConvertiInStringa2(ByVal StringaIn As String) As String
        Dim StringaTMP As String, i As Long
        StringaTMP = StringaIn
        ' Scanning from the end keeps the positions still to be visited unaffected by the
        ' characters inserted.
        For i = Len(StringaTMP) To 1 Step -1
            If Mid(StringaTMP, i, 1) = "&" Then
                StringaTMP = Mid(StringaTMP, 1, i) + Mid(StringaTMP, i, Len(StringaTMP))
            End If
        Next i
        ConvertiInStringa2 = StringaTMP
    End Function

#End Region

    ''' <summary>
    ''' Returns the number of days in the month; a month outside 1 to 12 falls through every case
    ''' and returns 0.
    ''' </summary>
    Public Function GiorniMese(ByVal mese As Object, ByVal anno As Object) As Integer
        Select Case Val(mese)
            Case 1
                GiorniMese = 31
            Case 2
                Dim d As Date
                ' February is found as the day before 1 March of the given year, read as
                ' day/month/year under a day-first culture, so a leap year such as 2024 gives 29.
                d = DateValue("1/3/" & anno)
                d = DateAdd("d", -1, d)
                GiorniMese = d.Day
            Case 3
                GiorniMese = 31
            Case 4
                GiorniMese = 30
            Case 5
                GiorniMese = 31
            Case 6
                GiorniMese = 30
            Case 7
                GiorniMese = 31
            Case 8
                GiorniMese = 31
            Case 9
                GiorniMese = 30
            Case 10
                GiorniMese = 31
            Case 11
                GiorniMese = 30
            Case 12
                GiorniMese = 31
        End Select
    End Function

#End Region

#Region "GESTIONI DATASET TABELLA VARIABILI"

    ''' <summary>
    ''' Sets ValoreInteger of the first row named NomeVariabile, or adds a row; the Rows.Add order
    ''' shows the column order NomeVariabile, ValoreInteger, ValoreDouble, ValoreString.
    ''' </summary>
    Public Sub ScriviVarInteger(NomeVariabile As String, Valore As Integer)
        Dim RecT() As DataRow
        Dim RecR As System.Data.DataRow
        ' The name is escaped because the Select filter is a quoted expression; a name containing
        ' a quote would otherwise break it.
        RecT = DataSetGenericoDiAppoggio.Tables("TabellaVariabili").Select("NomeVariabile = '" & ConvertiInStringa(NomeVariabile) & "'")
        If RecT.Count > 0 Then
            RecT(0).Item("ValoreInteger") = Valore
        Else
            RecR = DataSetGenericoDiAppoggio.Tables("TabellaVariabili").Rows.Add(NomeVariabile, Valore, Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Same as ScriviVarInteger for the fourth column, ValoreString.
    ''' </summary>
    Public Sub ScriviVarString(NomeVariabile As String, Valore As String)
        Dim RecT() As DataRow
        Dim RecR As System.Data.DataRow
        RecT = DataSetGenericoDiAppoggio.Tables("TabellaVariabili").Select("NomeVariabile = '" & ConvertiInStringa(NomeVariabile) & "'")
        If RecT.Count > 0 Then
            RecT(0).Item("ValoreString") = Valore
        Else
            RecR = DataSetGenericoDiAppoggio.Tables("TabellaVariabili").Rows.Add(NomeVariabile, Nothing, Nothing, Valore)
        End If
    End Sub

    ''' <summary>
    ''' Same as ScriviVarInteger for the third column, ValoreDouble.
    ''' </summary>
    Public Sub ScriviVarDouble(NomeVariabile As String, Valore As Double)
        Dim RecT() As DataRow
        Dim RecR As System.Data.DataRow
        RecT = DataSetGenericoDiAppoggio.Tables("TabellaVariabili").Select("NomeVariabile = '" & ConvertiInStringa(NomeVariabile) & "'")
        If RecT.Count > 0 Then
            RecT(0).Item("ValoreDouble") = Valore
        Else
            RecR = DataSetGenericoDiAppoggio.Tables("TabellaVariabili").Rows.Add(NomeVariabile, Nothing, Valore, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Returns ValoreInteger of the first row with this name, or 0 when there is none or the value
    ''' is empty, since Val of an empty text gives 0.
    ''' </summary>
    Public Function LeggiVarInteger(NomeVariabile As String) As Integer
        Dim RecT() As DataRow
        Dim Record As DataRow
        Dim Valore As Integer
        RecT = DataSetGenericoDiAppoggio.Tables("TabellaVariabili").Select("NomeVariabile = '" & ConvertiInStringa(NomeVariabile) & "'")
        If RecT.Count > 0 Then
            For Each Record In RecT
                Valore = Val(Record("ValoreInteger").ToString)
                Exit For
            Next
        End If
        LeggiVarInteger = Valore
    End Function

    ''' <summary>
    ''' Returns ValoreString of the first matching row, or "" when the name is missing or the value
    ''' is null.
    ''' </summary>
    Public Function LeggiVarString(NomeVariabile As String) As String
        Dim RecT() As DataRow
        Dim Record As DataRow
        Dim Valore As String
        Valore = ""
        RecT = DataSetGenericoDiAppoggio.Tables("TabellaVariabili").Select("NomeVariabile = '" & ConvertiInStringa(NomeVariabile) & "'")
        If RecT.Count > 0 Then
            For Each Record In RecT
                Valore = Record("ValoreString").ToString
                Exit For
            Next
        End If
        LeggiVarString = Valore
    End Function

    ''' <summary>
    ''' Reads ValoreDouble through ConvertiInNumero, so a missing row or a null value gives 0.
    ''' </summary>
    Public Function LeggiVarDouble(NomeVariabile As String) As Double
        Dim RecT() As DataRow
        Dim Record As DataRow
        Dim Valore As Double
        RecT = DataSetGenericoDiAppoggio.Tables("TabellaVariabili").Select("NomeVariabile = '" & ConvertiInStringa(NomeVariabile) & "'")
        If RecT.Count > 0 Then
            For Each Record In RecT
                Valore = ConvertiInNumero(Record("ValoreDouble").ToString)
                Exit For
            Next
        End If
        LeggiVarDouble = Valore
    End Function

    ''' <summary>
    ''' Replaces the database TabellaVariabili with the in-memory rows; with an empty in-memory
    ''' table nothing is deleted or written.
    ''' </summary>
    Public Sub SalvaVariabiliInDB()
        Dim VComando As New MySqlCommand
        Dim ComandoTMP As String
        If DataSetGenericoDiAppoggio.Tables("TabellaVariabili").Rows.Count = 0 Then Exit Sub
        ' The whole database table is emptied before the inserts are built, which run afterwards
        ' as a separate command.
        g_Comando = "DELETE from TabellaVariabili "
        VComando.CommandText = g_Comando
        VComando.Connection = ConnessioneDB
        VComando.ExecuteNonQuery()
        VComando.Dispose()
        ComandoTMP = ""
        For Contarighe As Integer = 0 To DataSetGenericoDiAppoggio.Tables("TabellaVariabili").Rows.Count - 1
            If Not IsDBNull(DataSetGenericoDiAppoggio.Tables("TabellaVariabili").Rows(Contarighe)("ValoreString")) Then
                ' Empty strings, zero integers and zero doubles are not saved; this is harmless
                ' because LeggiVar already returns "" or 0 for missing names.
                If DataSetGenericoDiAppoggio.Tables("TabellaVariabili").Rows(Contarighe)("ValoreString") <> "" Then
                    ' Each non-empty column becomes its own INSERT, so a name holding several
                    ' values is stored as several database rows.
                    ComandoTMP = ComandoTMP & "INSERT INTO TabellaVariabili (NomeVariabile, ValoreString)"
                    ComandoTMP = ComandoTMP & "VALUES ("
                    ComandoTMP = ComandoTMP & "'" & ConvertiInStringa(DataSetGenericoDiAppoggio.Tables("TabellaVariabili").Rows(Contarighe)("NomeVariabile")) & "',"
                    ComandoTMP = ComandoTMP & "'" & ConvertiInStringa(DataSetGenericoDiAppoggio.Tables("TabellaVariabili").Rows(Contarighe)("ValoreString")) & "'"
                    ComandoTMP = ComandoTMP & ");"

                End If
            End If
            If Not IsDBNull(DataSetGenericoDiAppoggio.Tables("TabellaVariabili").Rows(Contarighe)("ValoreInteger")) Then
                If DataSetGenericoDiAppoggio.Tables("TabellaVariabili").Rows(Contarighe)("ValoreInteger") <> 0 Then
                    ComandoTMP = ComandoTMP & "INSERT INTO TabellaVariabili (NomeVariabile, ValoreInteger)"
                    ComandoTMP = ComandoTMP & "VALUES ("
                    ComandoTMP = ComandoTMP & "'" & ConvertiInStringa(DataSetGenericoDiAppoggio.Tables("TabellaVariabili").Rows(Contarighe)("NomeVariabile")) & "',"
                    ComandoTMP = ComandoTMP & "" & DataSetGenericoDiAppoggio.Tables("TabellaVariabili").Rows(Contarighe)("ValoreInteger") & ""
                    ComandoTMP = ComandoTMP & ");"

                End If
            End If
            If Not IsDBNull(DataSetGenericoDiAppoggio.Tables("TabellaVariabili").Rows(Contarighe)("ValoreDouble")) Then
                If DataSetGenericoDiAppoggio.Tables("TabellaVariabili").Rows(Contarighe)("ValoreDouble") <> 0 Then
                    ComandoTMP = ComandoTMP & "INSERT INTO TabellaVariabili (NomeVariabile, ValoreDouble)"
                    ComandoTMP = ComandoTMP & "VALUES ("
                    ComandoTMP = ComandoTMP & "'" & ConvertiInStringa(DataSetGenericoDiAppoggio.Tables("TabellaVariabili").Rows(Contarighe)("NomeVariabile")) & "',"
                    ' Str always uses a period as decimal separator and adds a leading space for
                    ' positive values, e.g. 3.5 becomes " 3.5", which MySQL accepts as a number
                    ' whatever the culture.
                    ComandoTMP = ComandoTMP & "" & Str(DataSetGenericoDiAppoggio.Tables("TabellaVariabili").Rows(Contarighe)("ValoreDouble")) & ""
                    ComandoTMP = ComandoTMP & ");"
                End If
            End If
        Next
        ' All INSERTs are sent as one batch of semicolon-separated statements in a single call.
        If ComandoTMP <> "" Then
            VComando.CommandText = ComandoTMP
            VComando.Connection = ConnessioneDB
            VComando.ExecuteNonQuery()
            VComando.Dispose()
        End If
    End Sub
#End Region

End Module
