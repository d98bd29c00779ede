' Helper routines for a management application, covering several tasks. One computes an account's
' open balance from due-date rows in MySQL, and another counts a year's sent and received
' e-invoices in a password-protected Access archive. Three parse discount text such as "10+5+2".
' One posts a courtesy-invoice request as JSON over HTTPS, one flags a fixed set of document type
' codes, and two reverse each other to encode and decode strings. The functions share no state of
' their own beyond the module-level ConnessioneDB, g_Comando and g_PercorsoDBFE they read or
' overwrite.
Imports MySql.Data.MySqlClient
Imports System
Imports System.Data
Imports System.Text
Imports System.IO
Imports System.Windows.Forms
Imports System.Net
Imports ActiveReports

Partial Module FunzioniGenerali

    ''' <summary>
    ''' Returns the Avere residue total minus the Dare residue total for one account, excluding rows
    ''' tied to the given document. For example, Avere residues of 300 and 200 and a Dare residue of
    ''' 150 give 350. Each reader is closed before the next ExecuteReader because the shared
    ''' connection cannot run a second command while a reader is open.
    ''' </summary>
    Public Function SaldoPrecedenteAnagrafica(IndiceDocumento As Long, CodiceAnagraficaTMP As String, IndiceAnagraficaTMP As Long, TipoSaldoTMP As String) As Double
        Dim Comando As New MySqlCommand
        Dim Reader As MySqlDataReader
        Dim SaldoAvere As Double = 0
        Dim SaldoDare As Double = 0
        Dim SaldoPrecedente As Double = 0

        'Saldo AVERE ossia soldi da PRENDERE per il fido CLIENTE
        g_Comando = "Select SUM(ResiduoDaPagare) as SommaAvere FROM TabellaScadenze where Avere > 0 and IndiceDocumentoAssociato <> " & IndiceDocumento & " and IndiceAnagrafica = " & IndiceAnagraficaTMP
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Reader = Comando.ExecuteReader
        If Reader.HasRows = True Then
            Reader.Read()
            ' SUM yields a single NULL row when nothing matches, so the total stays 0 instead of
            ' failing on conversion.
            If IsDBNull(Reader.Item("SommaAvere")) = False Then
                SaldoAvere = Reader.Item("SommaAvere")
            End If
        End If
        Reader.Close()

        'Saldo DARE ossia soldi da DARE per il fido FORNITORE
        g_Comando = "Select SUM(ResiduoDaPagare) as SommaDare FROM TabellaScadenze where Dare > 0 and IndiceDocumentoAssociato <> " & IndiceDocumento & " and IndiceAnagrafica = " & IndiceAnagraficaTMP
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Reader = Comando.ExecuteReader
        If Reader.HasRows = True Then
            Reader.Read()
            If IsDBNull(Reader.Item("SommaDare")) = False Then
                SaldoDare = Reader.Item("SommaDare")
            End If
        End If
        Reader.Close()

        ' A positive result means more is still due on Avere than on Dare. With no matching rows
        ' on either side, the result is 0.
        SaldoPrecedente = SaldoAvere - SaldoDare

        Return SaldoPrecedente

    End Function

    ''' <summary>
    ''' Opens the Jet archive at g_PercorsoDBFE, counts the rows dated in Anno for the given user
    ''' code in both the sent and received tables, and returns the sum.
    ''' </summary>
    Public Function CalcolaFEConservateAnno(Anno As Integer, CodiceCliente2C As String, PartitaIva As String) As Integer
        Dim ConnessioneDBF As OleDb.OleDbConnection
        Dim Comando As OleDb.OleDbCommand
        Dim Reader As OleDb.OleDbDataReader
        Dim ComandoSql As String
        Dim ConnectionString As String
        Dim SommaRecord As Integer

        ConnessioneDBF = New OleDb.OleDbConnection
        Comando = New OleDb.OleDbCommand
        SommaRecord = 0

        ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & g_PercorsoDBFE & _
                            ";Jet OLEDB:Database Password=" & "ARCHIVE_PASSWORD_PLACEHOLDER"

        ConnessioneDBF.ConnectionString = ConnectionString
        ConnessioneDBF.Open()

        ' Jet binds "?" parameters by position, so the name given to AddWithValue is ignored. A
        ' Nothing code is sent as an empty string.
        ComandoSql = "Select Count(*) as SommaRecord FROM TabellaFEInviate WHERE Year(DataSdi) = " & Anno & " and CodiceUtente2C = ?"
        Comando.CommandText = ComandoSql
        Comando.Connection = ConnessioneDBF
        Comando.Parameters.Clear()
        Comando.Parameters.AddWithValue("@CodiceUtente2C", If(CodiceCliente2C, ""))
        Reader = Comando.ExecuteReader
        If Reader.HasRows = True Then
            Reader.Read()
            ' Count(*) always returns one row, so HasRows only guards the read.
            SommaRecord = Reader.Item("SommaRecord")
        End If
        Reader.Close()

        ComandoSql = "Select Count(*) as SommaRecord FROM TabellaFERicevute WHERE Year(DataSdi) = " & Anno & " and CodiceUtente2C = ?"
        Comando.CommandText = ComandoSql
        Comando.Connection = ConnessioneDBF
        Comando.Parameters.Clear()
        Comando.Parameters.AddWithValue("@CodiceUtente2C", If(CodiceCliente2C, ""))
        Reader = Comando.ExecuteReader
        If Reader.HasRows = True Then
            Reader.Read()
            SommaRecord = SommaRecord + Reader.Item("SommaRecord")
        End If
        Reader.Close()

        ConnessioneDBF.Close()

        Return SommaRecord
    End Function

    ''' <summary>
    ''' Returns the Nth term (1-based) of a "+"-separated discount text. Given "10+5+2", position 2
    ''' reaches k=2 at the second "+" and converts the slice "5+". The slice keeps the trailing "+"
    ''' for every term but the last, so the value depends on how ConvertiInNumero reads it. A
    ''' position of zero, a negative position, or one above the term count returns 0.
    ''' </summary>
    Public Function ValorePercentualeScontoDaTesto(TestoTMP As String, NumeroPosizioneSconto As Integer) As Double
        Dim i As Integer
        Dim k As Integer = 0
        Dim SlashPrecedente As Integer
        Dim PercentualeSconto As Double = 0

        If Trim(TestoTMP) = "" Then
            GoTo Fine
        End If

        If TestoTMP Like "*+*" = True Then

            PercentualeSconto = 0
            SlashPrecedente = 0

            For i = 1 To TestoTMP.Length
                ' The final character also closes a term, so the last term is read without a
                ' trailing "+". A text ending in "+" counts that position only once.
                If Mid(TestoTMP, i, 1) = "+" Or i = TestoTMP.Length Then
                    k = k + 1
                    If NumeroPosizioneSconto = k Then
                        PercentualeSconto = ConvertiInNumero(Mid(TestoTMP, SlashPrecedente + 1, i - SlashPrecedente))
                        GoTo Fine
                    Else
                        SlashPrecedente = i
                    End If
                End If
            Next

        Else
            ' Plain text holds a single term, so only position 1 has a value.
            If NumeroPosizioneSconto > 1 Then
                PercentualeSconto = 0D
            Else
                PercentualeSconto = ConvertiInNumero(TestoTMP)
            End If
        End If

Fine:

        Return PercentualeSconto

    End Function

    ''' <summary>
    ''' Compounds chained discounts into one equivalent percentage, with each term applied to what
    ''' is left after the previous ones. For "10+5", the steps are 0+100×10/100=10, then
    ''' 10+90×5/100=14.5. Text without "+" is converted directly, and blank text gives 0.
    ''' </summary>
    Public Function CalcolaValorePercentualeDaTesto(TestoTMP As String) As Double
        Dim i As Integer
        Dim SlashPrecedente As Integer
        Dim ValoreScontoImponibile As Double
        Dim ValorePercentuale As Double

        If Trim(TestoTMP) <> "" Then
            If TestoTMP Like "*+*" = True Then

                CalcolaValorePercentualeDaTesto = 0D
                SlashPrecedente = 0
                ValoreScontoImponibile = 0D

                For i = 1 To TestoTMP.Length
                    If Mid(TestoTMP, i, 1) = "+" Or i = TestoTMP.Length Then

                        ValorePercentuale = ConvertiInNumero(Mid(TestoTMP, SlashPrecedente + 1, i - SlashPrecedente))
                        ValoreScontoImponibile = ValoreScontoImponibile + (100D - ValoreScontoImponibile) * ValorePercentuale / 100D
                        SlashPrecedente = i

                    End If
                Next

                CalcolaValorePercentualeDaTesto = ValoreScontoImponibile

            Else
                CalcolaValorePercentualeDaTesto = ConvertiInNumero(TestoTMP)
            End If
        Else
            CalcolaValorePercentualeDaTesto = 0
        End If

    End Function

    ''' <summary>
    ''' Rebuilds a "+" discount text from its converted terms and drops any term that is not above
    ''' zero, so "10+0+5" becomes "10+5". A single value is always returned, even 0, which gives
    ''' "0". CStr formats numbers with the current culture's decimal separator.
    ''' </summary>
    Public Function PulisciStringaCampoScontoTEXT(TestoTMP As String) As String
        Dim i As Integer
        Dim SlashPrecedente As Integer
        Dim StringaTesto As String = ""
        Dim ValoreNumerico As Double

        If Trim(TestoTMP) <> "" Then

            If TestoTMP Like "*+*" = True Then

                SlashPrecedente = 0

                For i = 1 To TestoTMP.Length
                    If Mid(TestoTMP, i, 1) = "+" Or i = TestoTMP.Length Then

                        ValoreNumerico = ConvertiInNumero(Mid(TestoTMP, SlashPrecedente + 1, i - SlashPrecedente))

                        If ValoreNumerico > 0 Then
                            ' The first kept term opens the string, which avoids a leading "+"
                            ' when earlier terms were dropped.
                            If StringaTesto <> "" Then
                                StringaTesto = StringaTesto & "+" & ValoreNumerico
                            Else
                                StringaTesto = CStr(ValoreNumerico)
                            End If
                        End If

                        SlashPrecedente = i

                    End If
                Next

            Else
                StringaTesto = CStr(ConvertiInNumero(TestoTMP))
            End If

        Else
            StringaTesto = ""
        End If

        Return StringaTesto

    End Function

    Public Sub InviaFatturaDiCortesiaTramiteEmail(IDFattura As String, RagioneSocialeMittente As String, PartitaIvaMittente As String,
                         RagioneSocialeDestinatario As String, PartitaIvaDestinatario As String, CodiceFiscaleDestinatario As String, EmailDestinatario As String,
                         DescrizioneFattura As String, NomeSoftware As String)

        ' Any failure in the rest of the routine, whether the URL, the network or the response, is
        ' skipped silently, so callers get no error signal.
        On Error Resume Next

        ' These ServicePointManager settings are process-wide, so they also apply to every later
        ' HttpWebRequest in the application.
        ServicePointManager.Expect100Continue = True
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

        Dim Richiesta As HttpWebRequest = WebRequest.Create(CStr(My.Settings.UrlEmailFE))
        ' The JSON is built by concatenation. Only the two company names pass through
        ' PulisciStringaPerWeb, and every other value is inserted exactly as received.
        Dim DatiJson As String = "{" & Chr(34) & "IdSdiFattura" & Chr(34) & ": " & Chr(34) & IDFattura & Chr(34) & "," &
                                        Chr(34) & "RagioneSocialeMittente" & Chr(34) & ": " & Chr(34) & PulisciStringaPerWeb(RagioneSocialeMittente) & Chr(34) & "," &
                                        Chr(34) & "PartitaIvaMittente" & Chr(34) & ": " & Chr(34) & PartitaIvaMittente & Chr(34) & "," &
                                        Chr(34) & "RagioneSocialeDestinatario" & Chr(34) & ": " & Chr(34) & PulisciStringaPerWeb(RagioneSocialeDestinatario) & Chr(34) & "," &
                                        Chr(34) & "PartitaIvaDestinatario" & Chr(34) & ": " & Chr(34) & PartitaIvaDestinatario & Chr(34) & "," &
                                        Chr(34) & "CodiceFiscaleDestinatario" & Chr(34) & ": " & Chr(34) & CodiceFiscaleDestinatario & Chr(34) & "," &
                                        Chr(34) & "EmailDestinatario" & Chr(34) & ": " & Chr(34) & EmailDestinatario & Chr(34) & "," &
                                        Chr(34) & "DescrizioneFattura" & Chr(34) & ": " & Chr(34) & DescrizioneFattura & Chr(34) & "," &
                                        Chr(34) & "NomeSoftware" & Chr(34) & ": " & Chr(34) & NomeSoftware & Chr(34) &
                                    "}"

        Dim DatiBinari() As Byte = System.Text.Encoding.UTF8.GetBytes(DatiJson)

        Richiesta.ContentType = "application/json"
        Richiesta.Method = "POST"
        ' The length must be the UTF-8 byte count, not the character count, or non-ASCII names
        ' would truncate the body.
        Richiesta.ContentLength = DatiBinari.Length
        Richiesta.Headers.Add("Authorization", "Secret <API_SECRET>")

        Dim FlussoJson As Stream = Richiesta.GetRequestStream()
        FlussoJson.Write(DatiBinari, 0, DatiBinari.Length)
        FlussoJson.Close()

        Dim Risposta As HttpWebResponse = Richiesta.GetResponse()

        Dim SoidDocumentoAltaCapacita As String
        ' The response body is read to the end before the response is closed.
        Using FlussoRisposta As Stream = Risposta.GetResponseStream()
            Dim isr As StreamReader = New StreamReader(FlussoRisposta)
            Dim sr3 = isr.ReadToEnd()
            SoidDocumentoAltaCapacita = sr3.ToString()
        End Using

        Risposta.Close()

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' True only for an exact, case-sensitive match on one of the five listed type codes.
    ''' </summary>
    Public Function DocumentoIntegrazione(TipoDocumentoTMP As String) As Boolean

        Select Case TipoDocumentoTMP
            Case "TD17", "TD18", "TD19", "TD22", "TD23"
                Return True
            Case Else
                Return False
        End Select

    End Function

    ''' <summary>
    ''' Encodes each character as (character code + 99999) × its 1-based position, passes the value
    ''' through CodificaProgressivoDiInvioBase62, and joins the pieces with "-". For example, "A" at
    ''' position 2 gives (65+99999)×2=200128. Empty input makes the final Mid call fail, and On
    ''' Error Resume Next leaves the result as "".
    ''' </summary>
    Public Function CriptaStringa(stringadacriptare As String) As String

        On Error Resume Next

        Dim i As Integer

        CriptaStringa = ""

        Dim tmp As String
        Dim k As Long
        For i = 1 To stringadacriptare.Length
            tmp = Mid(stringadacriptare, i, 1)

            k = (Asc(tmp) + 99999) * (i)
            CriptaStringa = CriptaStringa & CodificaProgressivoDiInvioBase62(k) & "-"
        Next

        ' Removes the separator appended after the last character.
        CriptaStringa = Mid(CriptaStringa, 1, CriptaStringa.Length - 1)

        On Error GoTo 0

        Return CriptaStringa

    End Function

    ''' <summary>
    ''' Reverses CriptaStringa by splitting on "-" and decoding each piece. quadro tracks the
    ''' 1-based position, so the piece for 200128 at position 2 gives 200128/2−99999=65, which is
    ''' "A". This assumes the encoded pieces never contain "-".
    ''' </summary>
    Public Function DecriptaStringa(stringadadecriptare As String) As String

        On Error Resume Next

        Dim tmp As String
        DecriptaStringa = ""
        Dim indicestringa As Integer, quadro As Integer
        Dim poscaratterecodificato As String
        poscaratterecodificato = ""
        quadro = 1
        For indicestringa = 1 To stringadadecriptare.Length
            tmp = Mid(stringadadecriptare, indicestringa, 1)
            If tmp <> "-" Then
                poscaratterecodificato = poscaratterecodificato & tmp
            Else
                'Il trattino sta a separare il valore di ogni carattere
                DecriptaStringa = DecriptaStringa & Chr((DecodificaProgressivoDiInvioBase62(poscaratterecodificato) / quadro) - 99999)
                poscaratterecodificato = ""
                quadro = quadro + 1
            End If
            'Se siamo giunti alla fine della stringa, in pratica trattasi dell'ultima lettera da decriptare...
            If indicestringa = stringadadecriptare.Length Then
                ' The last piece has no trailing "-", so it is decoded when the loop reaches the
                ' final character.
                DecriptaStringa = DecriptaStringa & Chr((DecodificaProgressivoDiInvioBase62(poscaratterecodificato) / quadro) - 99999)
            End If
        Next

        On Error GoTo 0

        Return DecriptaStringa

    End Function

End Module
