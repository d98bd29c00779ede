' General helpers that download a company credit report from a web service and parse fields out of
' its JSON text into shared globals. They also post JSON to a push-notification service and an
' XML-to-PDF service, map e-invoice document types and VAT nature codes to labels, and format
' dates. The rest count orders in an Access database and batch-insert rows from a shared array
' into a MySQL table. The report download returns nothing: callers must read
' g_EsitoRichiestaReportAnagraficiWebService ("Positivo"/"Negativo") and the g_ fields it fills.
' Both POST helpers send a UTF-8 body with an explicit length and return the raw response text.
Imports System.Math
Imports System.Data.OleDb
Imports System.Text
Imports System.IO
Imports System.IO.Compression
Imports System.Net
Imports MySql.Data.MySqlClient

Partial Module FunzioniGenerali


    ''' <summary>
    ''' Fills g_DataRegistrazionePartitaIva, g_ValoreUltimaProduzione, g_Rischio, g_RischioValore
    ''' and g_ValoreRating by plain text searches for fixed markers in the response, not by a JSON
    ''' parser.
    ''' </summary>
    Public Sub ScaricaReportAziendaleWebService(PartitaIvaTMP As String)

        ' Any runtime error jumps to Errore and ends as "Negativo". That includes the WebException
        ' HttpWebRequest.GetResponse raises for HTTP error statuses.
        On Error GoTo Errore

        Dim Y As Integer

        Dim PartitaIvaDaCercareTMP, ComunicazioneCriptataTMP As String
        Dim PartitaIvaConfigurazioneCriptataTMP As String

        Dim PartitaIvaConfigurazioneTMP As String
        Dim myReq As HttpWebRequest = Nothing

        Dim CondizioneDiRicerca As String


        ' Results are reset first, so a failed call never leaves values from an earlier company in
        ' the globals.
        g_EsitoRichiestaReportAnagraficiWebService = ""

        g_ValoreUltimaProduzione = ""
        g_Rischio = ""
        g_RischioValore = ""
        g_ValoreRating = ""

        PartitaIvaDaCercareTMP = ""
        ComunicazioneCriptataTMP = ""

        If Trim(PartitaIvaTMP) = "" Then
            g_EsitoRichiestaReportAnagraficiWebService = "Negativo"
            Exit Sub
        End If

        PartitaIvaTMP = Trim(PartitaIvaTMP)
        ' A country prefix is dropped and at most 11 characters kept, e.g. "it12345678901" becomes
        ' "12345678901" before validation.
        If UCase(Mid(PartitaIvaTMP, 1, 2)) = "IT" Then PartitaIvaTMP = Mid(PartitaIvaTMP, 3, 11)

        If ControllaPIVA(PartitaIvaTMP) = False Then
            g_EsitoRichiestaReportAnagraficiWebService = "Negativo"
            Exit Sub
        End If

        ' prelevo la partita iva da cercare e la password che ho inserito in configurazioni per poter effettuare la richiesta
        ' le trasformo in modo da renderle vaganti 
        PartitaIvaDaCercareTMP = PartitaIvaTMP
        PartitaIvaConfigurazioneTMP = g_PartitaIvaInseritaInConfigurazioni
        ' Both the searched VAT number and the configured one go through CriptaPartitaIvaFE and
        ' become the two path segments of the request URL.
        ComunicazioneCriptataTMP = CriptaPartitaIvaFE(PartitaIvaDaCercareTMP)
        PartitaIvaConfigurazioneCriptataTMP = CriptaPartitaIvaFE(PartitaIvaConfigurazioneTMP)


        myReq = WebRequest.Create(My.Settings.URLDatiAziendaliWebService & "/getreport/" & PartitaIvaConfigurazioneCriptataTMP & "/" + ComunicazioneCriptataTMP)


        ' Only a 200 status parses the body; other success codes fall to the Else branch and give
        ' "Negativo".
        Dim response As HttpWebResponse = myReq.GetResponse()

        ' Get response  
        If response.StatusCode = Net.HttpStatusCode.OK Then

            Dim datastream As Stream = response.GetResponseStream()
            Dim reader As StreamReader = New StreamReader(datastream)
            Dim responseFromServer As String = reader.ReadToEnd()

            Dim RisultatoScaricoTMP As String

            Dim PosizioneTMP As Integer
            Dim Stringa1TMP As String


            ' An empty body is treated as no report.
            If Trim(responseFromServer.ToString) = "" Then
                g_EsitoRichiestaReportAnagraficiWebService = "Negativo"
                Exit Sub
            End If


            RisultatoScaricoTMP = PulisciStringaDaCaratteriSpeciali(responseFromServer.ToString)


            ' prendo la data di registrazione della partita iva
            Stringa1TMP = "reaInscriptionDate"":"

            CondizioneDiRicerca = RisultatoScaricoTMP
            ' IndexOf is 0-based and Mid is 1-based, so +1 converts to Mid's position. The second
            ' +1 skips the character right after the colon, the opening quote of the value. Ten
            ' characters are then taken as the date text.
            PosizioneTMP = CondizioneDiRicerca.IndexOf(Stringa1TMP) + Stringa1TMP.Length + 2

            g_DataRegistrazionePartitaIva = Mid(RisultatoScaricoTMP, PosizioneTMP, 10)

            ' Text that is not a valid date clears the field instead of keeping the raw 10
            ' characters.
            If IsDateCris(g_DataRegistrazionePartitaIva) = True Then
                g_DataRegistrazionePartitaIva = DateValue(g_DataRegistrazionePartitaIva)
            Else
                g_DataRegistrazionePartitaIva = ""
            End If

            'prendo valore ultima produzione
            Stringa1TMP = "latestTurnoverFigure"":{""currency"":""EUR"",""value"":"

            CondizioneDiRicerca = RisultatoScaricoTMP
            ' The value starts right after the marker and is read up to the closing brace of the
            ' turnover object.
            PosizioneTMP = CondizioneDiRicerca.IndexOf(Stringa1TMP) + Stringa1TMP.Length

            For Y = PosizioneTMP To RisultatoScaricoTMP.Length - 1

                ' Y only grows, so this test matters on the first pass. A missing marker gives
                ' IndexOf -1, and the start becomes the marker length minus 1: 48 - 1 = 47 here.
                ' That is at most 50, so the field is cleared instead of reading from the top of
                ' the response.
                If Y <= 50 Then
                    g_ValoreUltimaProduzione = ""
                    Exit For
                End If

                ' Characters are appended one at a time until "}" ends the numeric value.
                If RisultatoScaricoTMP.Chars(Y) <> "}" Then
                    g_ValoreUltimaProduzione = g_ValoreUltimaProduzione & RisultatoScaricoTMP.Chars(Y)
                Else
                    Exit For
                End If

            Next Y

            g_ValoreUltimaProduzione = PulisciStringaDaCaratteriSpeciali(g_ValoreUltimaProduzione)


            'prendo Rischio
            Stringa1TMP = "commonDescription"":"""

            CondizioneDiRicerca = RisultatoScaricoTMP
            ' The risk description is read from after its opening quote up to the next comma.
            PosizioneTMP = CondizioneDiRicerca.IndexOf(Stringa1TMP) + Stringa1TMP.Length

            For Y = PosizioneTMP To RisultatoScaricoTMP.Length - 1

                If Y <= 50 Then
                    g_Rischio = ""
                    Exit For
                End If

                If RisultatoScaricoTMP.Chars(Y) <> "," Then
                    g_Rischio = g_Rischio & RisultatoScaricoTMP.Chars(Y)
                Else
                    ' The comma is not appended, but the closing quote before it was, so one
                    ' trailing character is cut.
                    g_Rischio = Mid(g_Rischio, 1, g_Rischio.Length - 1)
                    Exit For
                End If

            Next Y

            g_Rischio = PulisciStringaDaCaratteriSpeciali(g_Rischio)


            'prendo Codice Rischio
            Stringa1TMP = "creditRating"":{""commonValue"":"""

            CondizioneDiRicerca = RisultatoScaricoTMP
            ' Same scan as the risk description, read from the value that follows the credit
            ' rating marker.
            PosizioneTMP = CondizioneDiRicerca.IndexOf(Stringa1TMP) + Stringa1TMP.Length

            For Y = PosizioneTMP To RisultatoScaricoTMP.Length - 1

                If Y <= 50 Then
                    g_RischioValore = ""
                    Exit For
                End If

                If RisultatoScaricoTMP.Chars(Y) <> "," Then
                    g_RischioValore = g_RischioValore & RisultatoScaricoTMP.Chars(Y)
                Else
                    g_RischioValore = Mid(g_RischioValore, 1, g_RischioValore.Length - 1)
                    Exit For
                End If

            Next Y

            g_RischioValore = PulisciStringaDaCaratteriSpeciali(g_RischioValore)


            ' prendo valore rating
            Stringa1TMP = "providerValue"":{""maxValue"":""100"",""minValue"":""0"",""value"":"""

            CondizioneDiRicerca = RisultatoScaricoTMP
            ' The marker includes the fixed min/max of the score object, so it only matches a
            ' provider value with that exact layout.
            PosizioneTMP = CondizioneDiRicerca.IndexOf(Stringa1TMP) + Stringa1TMP.Length

            For Y = PosizioneTMP To RisultatoScaricoTMP.Length - 1

                If Y <= 50 Then
                    g_ValoreRating = ""
                    Exit For
                End If

                If RisultatoScaricoTMP.Chars(Y) <> "," Then
                    g_ValoreRating = g_ValoreRating & RisultatoScaricoTMP.Chars(Y)
                Else
                    ' Two trailing characters are cut here rather than one, so whatever precedes
                    ' the comma in this value loses two characters.
                    g_ValoreRating = Mid(g_ValoreRating, 1, g_ValoreRating.Length - 2)
                    Exit For
                End If

            Next Y

            g_ValoreRating = PulisciStringaDaCaratteriSpeciali(g_ValoreRating)

            ' Reached only when every step ran without a runtime error; an empty or missing field
            ' still counts as "Positivo".
            g_EsitoRichiestaReportAnagraficiWebService = "Positivo"

        Else

            g_EsitoRichiestaReportAnagraficiWebService = "Negativo"

        End If

        On Error GoTo 0

        Exit Sub
' Error handler target; On Error GoTo 0 and Exit Sub above keep the normal path from falling into
' it.
Errore:

        g_EsitoRichiestaReportAnagraficiWebService = "Negativo"

    End Sub

    ''' <summary>
    ''' Returns True only for the VAT numbers listed in the Case. The Date comparison below turns
    ''' every result False once the current date passes the fixed limit.
    ''' </summary>
    Function PartitaIvaAbilitataAScaricareReportCreditSafe(PartitaIvaTMP As String) As Boolean

        Dim BoolTMP As Boolean = False

        Select Case PartitaIvaTMP

            Case "11111111111", "22222222222", "33333333333", "44444444444"
                BoolTMP = True

            Case Else
                BoolTMP = False

        End Select

        ' The string literal is converted to a Date by VB's implicit conversion before the
        ' comparison.
        If Now.Date > "31/12/2024" Then BoolTMP = False

        PartitaIvaAbilitataAScaricareReportCreditSafe = BoolTMP

    End Function

    ''' <summary>
    ''' Maps e-invoice document type codes to Italian labels; codes not listed, including empty,
    ''' return "".
    ''' </summary>
    Function TrovaTipoDocumentoXML(TipoTMP As String) As String

        Dim Stringa As String = ""

        Select Case TipoTMP

            Case "TD01", "TD07"
                Stringa = "fattura"

            Case "TD02"
                Stringa = "acconto/anticipo su fattura"

            Case "TD03"
                Stringa = "acconto/anticipo su parcella"

            Case "TD04", "TD08"
                Stringa = "nota di credito"

            Case "TD05", "TD09"
                Stringa = "nota di debito"

            Case "TD06"
                Stringa = "parcella"

            Case "TD16", "TD17", "TD18", "TD19"
                Stringa = "integrazione fattura"

            Case "TD22", "TD23"
                Stringa = "estrazione deposito IVA"

            Case "TD24", "TD25"
                Stringa = "fattura differita"


        End Select

        TrovaTipoDocumentoXML = Stringa

    End Function

    ''' <summary>
    ''' Tests whether the file can be opened exclusively for read/write. False means either the file
    ''' does not exist or another handle holds it.
    ''' </summary>
    Function FileFree(ByVal nomefile As String) As Boolean

        If System.IO.File.Exists(nomefile) Then

            Try

                ' FileShare.None makes the open fail whenever any other process or handle has the
                ' file open, which is the condition being tested.
                Dim f As System.IO.FileStream = New System.IO.FileStream(nomefile, System.IO.FileMode.Open, System.IO.FileAccess.ReadWrite, System.IO.FileShare.None)

                f.Close()
                FileFree = True

            Catch ex As Exception
                FileFree = False
            End Try
        Else
            FileFree = False
        End If

    End Function

    ''' <summary>
    ''' Posts a notification about a service sheet and returns the server's raw response text.
    ''' Network or HTTP errors are not caught here and reach the caller.
    ''' </summary>
    Function InviaNotificaPushApp(IndiceSchedaTMP As String, IndiceClienteTMP As String, DataSchedaTMP As String, OraSchedaTMP As String, IncaricatoTMP As String) As String

        ' ServicePointManager is process-wide, so this forces TLS 1.2 for every later request in
        ' the application too.
        System.Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12

        Dim myReq As WebRequest = WebRequest.Create(My.Settings.URLNotifichePush)

        ' The JSON is built by string concatenation; the configured VAT number is always sent
        ' along with the caller's values.
        Dim corpo As String
        Dim corpoArray As Array

        Dim rispostaDellaRichiesta As WebResponse
        Dim rispostaInputStream As Stream
        Dim rispostaStreamReader As System.IO.StreamReader

        Dim streamDaInviare As Stream

        Dim rispostaStringa As String
        Dim tempresponse As String = ""

        ' prepara il corpo
        corpo = "" _
              & "{" _
              & """PartitaIva"": """ & g_PartitaIvaInseritaInConfigurazioni & """," _
              & """IndiceSchedaAssistenza"": """ & IndiceSchedaTMP & """," _
              & """IndiceCliente"": """ & IndiceClienteTMP & """," _
              & """DataOra"": """ & DataSchedaTMP & " " & OraSchedaTMP & """," _
              & """NomeTecnico"": """ & IncaricatoTMP & """" _
              & "}"

        ' Codifica in UTF-8 il corpo della richiesta senza il quale la chiamata non funzionerà 
        corpoArray = System.Text.Encoding.UTF8.GetBytes(corpo)


        ' La richiesta http viene creata con il web request e si vuole una risposta in formato json.
        myReq.ContentType = "application/json"

        ' Ore si setta la richiesta come post che rechi un corpo.
        myReq.Method = "POST"
        ' ContentLength must match the byte count of the UTF-8 body, not the character count, and
        ' must be set before GetRequestStream.
        myReq.ContentLength = corpoArray.Length
        myReq.Headers.Add("Authorization", "Secret <API_SECRET>")

        ' Si recupera lo stream che conterrà nella richiesta post e verra inviato al server che la riceverà. 
        streamDaInviare = myReq.GetRequestStream()
        ' Su questo stream si scrive il parametro per la richiesta. 
        streamDaInviare.Write(corpoArray, 0, corpoArray.Length)
        ' The request stream must be closed before GetResponse so the body is complete when the
        ' request is sent.
        streamDaInviare.Close()

        ' Inviamo la richiesta e recuperiamo lo stream di risposta del server.

        rispostaDellaRichiesta = myReq.GetResponse()
        rispostaInputStream = rispostaDellaRichiesta.GetResponseStream()

        Try
            rispostaStreamReader = New StreamReader(rispostaInputStream)
            'Leggiamo tutto lo stream e lo mettiamo nella stringa risposta
            rispostaStringa = rispostaStreamReader.ReadToEnd()

            tempresponse = rispostaStringa.ToString()

        Finally
            ' The Finally releases the response stream even if reading it fails; the response
            ' object itself is closed only on the normal path.
            If Not rispostaInputStream Is Nothing Then rispostaInputStream.Dispose()
        End Try

        ' Chiudiamo lo stream di risposta. 
        rispostaDellaRichiesta.Close()

        InviaNotificaPushApp = tempresponse


    End Function

    ''' <summary>
    ''' Formats a date as year-month-day with two-digit month and day, e.g. month 3 and day 5 become
    ''' "03" and "05".
    ''' </summary>
    Function TrasformaDataPerJson(DataTMP As Date) As String

        Dim Stringatmp As String

        If IsDateCris(DataTMP) = False Then
            TrasformaDataPerJson = ""
        Else

            Stringatmp = DataTMP.Year & "-" & Format(DataTMP.Month, "00") & "-" & Format(DataTMP.Day, "00")

            TrasformaDataPerJson = Stringatmp

        End If

    End Function

    ''' <summary>
    ''' Formats a date as day/month/year, with two-digit day and month and the year as is.
    ''' </summary>
    Function TrasformaDataDaJsonANormale(DataTMP As Date) As String

        Dim Stringatmp As String

        If IsDateCris(DataTMP) = False Then
            TrasformaDataDaJsonANormale = ""
        Else

            Stringatmp = Format(DataTMP.Day, "00") & "/" & Format(DataTMP.Month, "00") & "/" & DataTMP.Year

            TrasformaDataDaJsonANormale = Stringatmp

        End If

    End Function

    ''' <summary>
    ''' Counts orders for g_CodiceClientezalvoVo in the Access order table, optionally bounded by a
    ''' start date, an end date or both. It returns 0 when no count is read.
    ''' </summary>
    Function NumeroOrdiniNSO(DalTMP As String, AlTMP As String) As Integer

        Dim Comando1 As OleDbCommand
        Dim ConnessioneNSO As OleDbConnection
        Dim RecordsetNSO As OleDbDataReader

        ConnessioneNSO = New System.Data.OleDb.OleDbConnection()
        Comando1 = New System.Data.OleDb.OleDbCommand()

        NumeroOrdiniNSO = 0

        ConnessioneNSO.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & g_PercorsoDBNSO & ";Jet OLEDB:Database Password=PASSWORD_ARCHIVIO"
        ConnessioneNSO.Open()

        Dim SelectTMP As String = "Select count(Indice) as NumeroRecord From TabellaOrdiniRicevuti WHERE CodiceUtente2C = ? "
        ' OLE DB binds "?" markers by position, not by name, so parameters must be added in the
        ' same order the markers appear in SelectTMP. The customer code always comes first.
        Comando1.Parameters.AddWithValue("@CodiceUtente", "" & g_CodiceClientezalvoVo)

        ' The three branches cover both bounds, only the start, or only the end; with both empty,
        ' only the customer filter applies.
        If DalTMP <> "" And AlTMP <> "" Then
            SelectTMP = SelectTMP & " and DataOrdine >= datevalue( ?) and DataOrdine <= datevalue( ?) "
            Comando1.Parameters.AddWithValue("@Dal", DalTMP)
            Comando1.Parameters.AddWithValue("@Al", AlTMP)
        End If

        If DalTMP <> "" And AlTMP = "" Then
            SelectTMP = SelectTMP & " and DataOrdine >= datevalue( ?) "
            Comando1.Parameters.AddWithValue("@Dal", DalTMP)
        End If

        If DalTMP = "" And AlTMP <> "" Then
            SelectTMP = SelectTMP & " and DataOrdine <= datevalue( ?) "
            Comando1.Parameters.AddWithValue("@Al", AlTMP)
        End If


        Comando1.CommandText = SelectTMP
        Comando1.Connection = ConnessioneNSO

        RecordsetNSO = Comando1.ExecuteReader()

        ' A COUNT query returns one row, so this guards only against a driver returning none.
        If RecordsetNSO.HasRows Then

            RecordsetNSO.Read()

            If Not IsDBNull(RecordsetNSO("NumeroRecord")) Then
                NumeroOrdiniNSO = RecordsetNSO("NumeroRecord")
            End If

        End If

        RecordsetNSO.Close()

        ConnessioneNSO.Close()

    End Function

    ''' <summary>
    ''' Posts a Base64 XML document and file name to the conversion service and returns the raw
    ''' response text. FormatoTMP is appended directly to the configured URL to choose the output
    ''' format.
    ''' </summary>
    Public Function FileXMLToPDF(XMLBase64DaConvertire As String, FormatoTMP As String, FileName As String) As String

        System.Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12

        Dim myReq As WebRequest = WebRequest.Create(My.Settings.UrlXmlToPdf & FormatoTMP)

        Dim corpo As String
        Dim corpoArray As Array

        Dim rispostaDellaRichiesta As WebResponse
        Dim rispostaInputStream As Stream
        Dim rispostaStreamReader As System.IO.StreamReader

        Dim streamDaInviare As Stream

        Dim rispostaStringa As String
        Dim tempresponse As String = ""

        ' prepara il corpo
        corpo = "" _
              & "{" _
              & """XMLBase64"": """ & XMLBase64DaConvertire & """," _
              & """FileName"": """ & FileName & """" _
              & "}"

        ' Codifica in UTF-8 il corpo della richiesta senza il quale la chiamata non funzionerà 
        corpoArray = System.Text.Encoding.UTF8.GetBytes(corpo)

        ' La richiesta http viene creata con il web request e si vuole una risposta in formato json.
        myReq.ContentType = "application/json"

        ' Ore si setta la richiesta come post che rechi un corpo.
        myReq.Method = "POST"
        myReq.ContentLength = corpoArray.Length
        myReq.Headers.Add("Authorization", "Bearer <API_TOKEN>")

        ' Si recupera lo stream che conterrà nella richiesta post e verra inviato al server che la riceverà. 
        streamDaInviare = myReq.GetRequestStream()
        ' Su questo stream si scrive il parametro per la richiesta. 
        streamDaInviare.Write(corpoArray, 0, corpoArray.Length)
        streamDaInviare.Close()

        ' Inviamo la richiesta e recuperiamo lo stream di risposta del server.

        rispostaDellaRichiesta = myReq.GetResponse()
        rispostaInputStream = rispostaDellaRichiesta.GetResponseStream()

        Try
            rispostaStreamReader = New StreamReader(rispostaInputStream)
            'Leggiamo tutto lo stream e lo mettiamo nella stringa risposta
            rispostaStringa = rispostaStreamReader.ReadToEnd()

            tempresponse = rispostaStringa.ToString()


        Finally
            If Not rispostaInputStream Is Nothing Then rispostaInputStream.Dispose()
        End Try

        ' Chiudiamo lo stream di risposta. 
        rispostaDellaRichiesta.Close()

        FileXMLToPDF = tempresponse

    End Function

    ''' <summary>
    ''' Extracts the VAT exemption nature code from a class description by its first four
    ''' characters, case-insensitively. For example "n3.2 - description" gives "N3.2".
    ''' </summary>
    Function TrovaNaturaClasseIva(ClasseIvaTMP As String) As String

        Dim StringaTrovataTMP As String = ""

        Select Case UCase(Left(ClasseIvaTMP, 4))

            Case ""
                StringaTrovataTMP = ""

            ' Single-level codes are matched with the " -" separator that follows them, so "N1 -"
            ' gives "N1". "N1" alone, shorter than four characters, falls to Case Else.
            Case "N1 -"
                StringaTrovataTMP = "N1"

            Case "N2 -"
                StringaTrovataTMP = "N2"

            Case "N2.1"
                StringaTrovataTMP = "N2.1"

            Case "N2.2"
                StringaTrovataTMP = "N2.2"

            Case "N3 -"
                StringaTrovataTMP = "N3"

            Case "N3.1"
                StringaTrovataTMP = "N3.1"

            Case "N3.2"
                StringaTrovataTMP = "N3.2"

            Case "N3.3"
                StringaTrovataTMP = "N3.3"

            Case "N3.4"
                StringaTrovataTMP = "N3.4"

            Case "N3.5"
                StringaTrovataTMP = "N3.5"

            Case "N3.6"
                StringaTrovataTMP = "N3.6"

            Case "N4 -"
                StringaTrovataTMP = "N4"

            Case "N5 -"
                StringaTrovataTMP = "N5"

            Case "N6 -"
                StringaTrovataTMP = "N6"

            Case "N6.1"
                StringaTrovataTMP = "N6.1"

            Case "N6.2"
                StringaTrovataTMP = "N6.2"

            Case "N6.3"
                StringaTrovataTMP = "N6.3"

            Case "N6.4"
                StringaTrovataTMP = "N6.4"

            Case "N6.5"
                StringaTrovataTMP = "N6.5"

            Case "N6.6"
                StringaTrovataTMP = "N6.6"

            Case "N6.7"
                StringaTrovataTMP = "N6.7"

            Case "N6.8"
                StringaTrovataTMP = "N6.8"

            Case "N6.9"
                StringaTrovataTMP = "N6.9"

            Case "N7 -"
                StringaTrovataTMP = "N7"

            ' Unknown prefixes and anything shorter than a full code return "", the same as empty
            ' input.
            Case Else
                StringaTrovataTMP = ""

        End Select

        TrovaNaturaClasseIva = StringaTrovataTMP

    End Function

    ''' <summary>
    ''' Writes the rows of VTabellaVariabiliNEW into TabellaVariabiliNEW as one batch of INSERT
    ''' statements on a single command, then clears the array.
    ''' </summary>
    Public Sub ScriviInTabellaVariabiliNEW()

        Dim ComandoSql As New MySqlCommand

        Dim Y As Integer

        g_Comando = ""

        ' Rows are read from index 1 up to 100; the first row whose column 1 is empty or Nothing
        ' ends the batch, so later rows are never written.
        For Y = 1 To 100

            If IsNothing(VTabellaVariabiliNEW(Y, 1)) Or VTabellaVariabiliNEW(Y, 1) = "" Then Exit For

            g_Comando = g_Comando & "INSERT INTO TabellaVariabiliNEW (IndiceTEXT, NomeVariabile, ValoreString, ValoreInteger, ValoreLong, ValoreDouble, ValoreDate) "
            g_Comando = g_Comando & "VALUES ("
            ' Each parameter name carries the row number, e.g. @ValoreLong3 for row 3, so all rows
            ' can share one command without name clashes.
            g_Comando = g_Comando & "@IndiceTEXT" & Y & ", @NomeVariabile" & Y & ", @ValoreString" & Y & ", @ValoreInteger" & Y & ", @ValoreLong" & Y & ", @ValoreDouble" & Y & ", @ValoreDate" & Y
            ComandoSql.Parameters.AddWithValue("@IndiceTEXT" & Y, "" & VTabellaVariabiliNEW(Y, 1))

            If Not IsNothing(VTabellaVariabiliNEW(Y, 2)) And VTabellaVariabiliNEW(Y, 2) <> "" Then
                ComandoSql.Parameters.AddWithValue("@NomeVariabile" & Y, "" & VTabellaVariabiliNEW(Y, 2))
            Else
                ComandoSql.Parameters.AddWithValue("@NomeVariabile" & Y, "")
            End If

            If Not IsNothing(VTabellaVariabiliNEW(Y, 3)) And VTabellaVariabiliNEW(Y, 3) <> "" Then
                ComandoSql.Parameters.AddWithValue("@ValoreString" & Y, "" & VTabellaVariabiliNEW(Y, 3))
            Else
                ComandoSql.Parameters.AddWithValue("@ValoreString" & Y, "")
            End If

            If Not IsNothing(VTabellaVariabiliNEW(Y, 4)) And VTabellaVariabiliNEW(Y, 4) <> "" Then
                ' Val reads the leading numeric part of the text, and empty columns become 0
                ' rather than NULL.
                ComandoSql.Parameters.AddWithValue("@ValoreInteger" & Y, Val(VTabellaVariabiliNEW(Y, 4)))
            Else
                ComandoSql.Parameters.AddWithValue("@ValoreInteger" & Y, 0)
            End If

            If Not IsNothing(VTabellaVariabiliNEW(Y, 5)) And VTabellaVariabiliNEW(Y, 5) <> "" Then
                ComandoSql.Parameters.AddWithValue("@ValoreLong" & Y, Val(VTabellaVariabiliNEW(Y, 5)))
            Else
                ComandoSql.Parameters.AddWithValue("@ValoreLong" & Y, 0)
            End If

            If Not IsNothing(VTabellaVariabiliNEW(Y, 6)) And VTabellaVariabiliNEW(Y, 6) <> "" Then
                ComandoSql.Parameters.AddWithValue("@ValoreDouble" & Y, ConvertiInNumero(VTabellaVariabiliNEW(Y, 6)))
            Else
                ComandoSql.Parameters.AddWithValue("@ValoreDouble" & Y, 0)
            End If

            If Not IsNothing(VTabellaVariabiliNEW(Y, 7)) And VTabellaVariabiliNEW(Y, 7) <> "" Then
                ' Only the date column is stored as NULL when empty; otherwise it goes through
                ' DateValue and ConvertiInDataPerDBMySQL.
                ComandoSql.Parameters.AddWithValue("@ValoreDate" & Y, ConvertiInDataPerDBMySQL(DateValue(VTabellaVariabiliNEW(Y, 7))))
            Else
                ComandoSql.Parameters.AddWithValue("@ValoreDate" & Y, DBNull.Value)
            End If

            ' Each row ends with ");" so the command text is a sequence of separate INSERT
            ' statements.
            g_Comando = g_Comando & ");"


        Next Y


        ' ConnessioneDB is shared and not opened here, so it must already be open when this runs.
        ComandoSql.Connection = ConnessioneDB
        ComandoSql.CommandText = g_Comando
        ComandoSql.ExecuteNonQuery()

        ComandoSql.Dispose()

        ' The array is cleared only after ExecuteNonQuery succeeds; if the insert throws, the rows
        ' stay in the array.
        PulisciVettoreTabellaVariabiliNEW()

    End Sub

End Module
