' Shared helpers for electronic-invoice work and article checks. They run against the module-wide
' MySQL connection ConnessioneDB and keep the SQL text in g_Comando. Send progressives are base-62
' numbers: a new one is built from the seconds elapsed since a fixed start, and the decoder turns
' up to five digits back into a Long. Other routines store a document's progressive and refresh
' the documents form, tell whether an article code is referenced anywhere, keep the invoicing
' credentials in the configuration table and in globals, and fetch company data for a VAT number
' from a web service into globals. The last routine passes connection settings to a helper
' executable through an INI file and then starts that helper.
Option Strict Off
Option Explicit On

Imports MySql.Data.MySqlClient
Imports ActiveReports
Imports ActiveReports.Document

Partial Module FunzioniGenerali

    ''' <summary>
    ''' Reads the string as a base-62 number, most significant digit first, over the alphabet 0-9,
    ''' A-Z, a-z. Each digit's value is its 1-based InStr position minus one, and the binary compare
    ''' makes 'A' (10) and 'a' (36) different digits. Each case sums the digits with weights 62,
    ''' 3844 = 62^2, 238328 = 62^3 and 14776336 = 62^4; for example "1A" gives 1*62 + 10 = 72.
    ''' Nothing, an empty string or more than five characters yield 0, and the ByRef argument is
    ''' never changed.
    ''' </summary>
    Public Function DecodificaProgressivoDiInvioBase62(ByRef StringDaDecodificare As String) As Long

        ' Character order fixes each digit's value, so a progressive decodes back to its number
        ' only if it was encoded over this same alphabet.
        Dim StringBase62 As String = "0123456789ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz"

        If StringDaDecodificare = Nothing Or StringDaDecodificare = "" Then
            DecodificaProgressivoDiInvioBase62 = 0
            Exit Function
        End If

        ' The case number is the highest power of 62 present, so five characters (case 4) reach at
        ' most 62^5 - 1 = 916132831.
        Select Case Len(StringDaDecodificare) - 1
            Case 0
                DecodificaProgressivoDiInvioBase62 = InStr(1, StringBase62, StringDaDecodificare, CompareMethod.Binary) - 1
            Case 1
                DecodificaProgressivoDiInvioBase62 = (InStr(1, StringBase62, StringDaDecodificare.Substring(0, 1), CompareMethod.Binary) - 1) * 62L +
                InStr(1, StringBase62, Mid(StringDaDecodificare, 2, 1), CompareMethod.Binary) - 1L
            Case 2
                DecodificaProgressivoDiInvioBase62 = (InStr(1, StringBase62, StringDaDecodificare.Substring(0, 1), CompareMethod.Binary) - 1) * 3844L +
                (InStr(1, StringBase62, Mid(StringDaDecodificare, 2, 1), CompareMethod.Binary) - 1) * 62L +
                InStr(1, StringBase62, Mid(StringDaDecodificare, 3, 1), CompareMethod.Binary) - 1L
            Case 3
                DecodificaProgressivoDiInvioBase62 = (InStr(1, StringBase62, StringDaDecodificare.Substring(0, 1), CompareMethod.Binary) - 1) * 238328L +
                (InStr(1, StringBase62, Mid(StringDaDecodificare, 2, 1), CompareMethod.Binary) - 1) * 3844L +
                (InStr(1, StringBase62, Mid(StringDaDecodificare, 3, 1), CompareMethod.Binary) - 1) * 62L +
                InStr(1, StringBase62, Mid(StringDaDecodificare, 4, 1), CompareMethod.Binary) - 1L
            Case 4
                DecodificaProgressivoDiInvioBase62 = (InStr(1, StringBase62, StringDaDecodificare.Substring(0, 1), CompareMethod.Binary) - 1) * 14776336L +
                (InStr(1, StringBase62, Mid(StringDaDecodificare, 2, 1), CompareMethod.Binary) - 1) * 238328L +
                (InStr(1, StringBase62, Mid(StringDaDecodificare, 3, 1), CompareMethod.Binary) - 1) * 3844L +
                (InStr(1, StringBase62, Mid(StringDaDecodificare, 4, 1), CompareMethod.Binary) - 1) * 62L +
                InStr(1, StringBase62, Mid(StringDaDecodificare, 5, 1), CompareMethod.Binary) - 1L
            Case Else
                DecodificaProgressivoDiInvioBase62 = 0
        End Select

    End Function

    ''' <summary>
    ''' Counts whole seconds from a fixed start to now and encodes that count in base 62. Two calls
    ''' in the same second therefore get the same count, and later calls get larger counts. The
    ''' start literal has the same day and month numbers, so DateValue reads it identically under
    ''' day-first and month-first cultures.
    ''' </summary>
    Public Function TrovaNuovoProgressivoFE() As String

        Dim Differenza As Long

        ' DateDiff with DateInterval.Second returns a Long; for example, one hour after the start
        ' it is 3600.
        Differenza = DateDiff(DateInterval.Second, DateValue("01/01/2019"), Now())
        TrovaNuovoProgressivoFE = CodificaProgressivoDiInvioBase62(Differenza)

    End Function

    ''' <summary>
    ''' Writes a send progressive to the TabellaDocumenti row with the given Indice and shows it on
    ''' the open F_Documenti form. Inserisci takes ProgressivoTMP and Modifica takes
    ''' ProgressivoNEWTMP, both into ProgressivoInvioFatturaPA. InserisciProgressivoInviato puts
    ''' ProgressivoTMP into that column and also into ProgressivoInvioFEInviato. Any other
    ''' TipoOperazione updates no row but still reaches the refresh at the end.
    ''' </summary>
    Public Sub InserisciModificaCancellaProgressivo(TipoOperazione As String, ProgressivoTMP As String, IndiceDocumentoTMP As Long, ProgressivoNEWTMP As String, RiferimentoDocumentoTMP As String)

        Dim Comando As New MySql.Data.MySqlClient.MySqlCommand

        Select Case TipoOperazione

            Case "Inserisci"
                g_Comando = "UPDATE TabellaDocumenti SET "
                g_Comando = g_Comando & "ProgressivoInvioFatturaPA = @Progressivo "
                ' The index is a Long concatenated as digits, while the progressive goes in as the
                ' @Progressivo parameter.
                g_Comando = g_Comando & "WHERE Indice = " & IndiceDocumentoTMP & " "
                Comando.CommandText = g_Comando
                Comando.Parameters.AddWithValue("@Progressivo", ProgressivoTMP)
                Comando.Connection = ConnessioneDB
                Comando.ExecuteNonQuery()

                Comando.Dispose()

                F_Documenti.LabelProgressivoFE.Text = ProgressivoTMP

            Case "Modifica"
                g_Comando = "UPDATE TabellaDocumenti SET "
                g_Comando = g_Comando & "ProgressivoInvioFatturaPA = @Progressivo "
                g_Comando = g_Comando & "WHERE Indice = " & IndiceDocumentoTMP & " "
                Comando.CommandText = g_Comando
                Comando.Parameters.AddWithValue("@Progressivo", ProgressivoNEWTMP)
                Comando.Connection = ConnessioneDB
                Comando.ExecuteNonQuery()

                Comando.Dispose()

                F_Documenti.LabelProgressivoFE.Text = ProgressivoNEWTMP

            Case "InserisciProgressivoInviato"
                g_Comando = "UPDATE TabellaDocumenti SET "
                g_Comando = g_Comando & "ProgressivoInvioFatturaPA = @Progressivo, "
                ' One parameter fills both columns, so after this update the stored and the sent
                ' progressive are equal.
                g_Comando = g_Comando & "ProgressivoInvioFEInviato = @Progressivo "
                g_Comando = g_Comando & "WHERE Indice = " & IndiceDocumentoTMP & " "
                Comando.CommandText = g_Comando
                Comando.Parameters.AddWithValue("@Progressivo", ProgressivoTMP)
                Comando.Connection = ConnessioneDB
                Comando.ExecuteNonQuery()

                Comando.Dispose()

                ' Only the sent-progressive label is set in this case; LabelProgressivoFE keeps
                ' its current text.
                F_Documenti.LabelProgressivoInvioFEInviato.Text = ProgressivoTMP

        End Select

        ' Runs for every TipoOperazione, after the labels have been set.
        F_Documenti.AggiornaLabelInvioFE()

    End Sub

    ''' <summary>
    ''' Returns True as soon as the code is found in one of seven tables, searched in this order:
    ''' TabellaRighe, TabellaMovimentiArticoli, TabellaRigheInventario, TabellaDistintaBase,
    ''' TabellaSchedaProduzione, TabellaAssociataSchedaProduzione and
    ''' TabellaRigheSpostamentoArticoli. It returns False only when none of the seven has a matching
    ''' row.
    ''' </summary>
    Public Function ArticoloUtilizzato(CodiceArticoloTMP As String) As Boolean

        Dim Comando As New MySql.Data.MySqlClient.MySqlCommand
        Dim MySqlRn As MySqlDataReader
        Dim Ritorno As Boolean

        Ritorno = False

        ' The parameter is added once and reused by every query below, which only replace
        ' CommandText. A Nothing code is searched as an empty string.
        Comando.Parameters.AddWithValue("@Codice", If(CodiceArticoloTMP, ""))

        g_Comando = "Select Indice from TabellaRighe where Codice = @Codice"
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        MySqlRn = Comando.ExecuteReader
        If MySqlRn.HasRows = True Then
            MySqlRn.Read()

            Ritorno = True

        End If

        ' Each reader is closed before the next ExecuteReader because MySql.Data allows one open
        ' reader per connection.
        MySqlRn.Close()

        If Ritorno = True Then
            ArticoloUtilizzato = Ritorno
            Exit Function
        End If

        g_Comando = "Select Indice from TabellaMovimentiArticoli where Codice = @Codice"
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        MySqlRn = Comando.ExecuteReader
        If MySqlRn.HasRows = True Then
            MySqlRn.Read()

            Ritorno = True

        End If

        MySqlRn.Close()

        If Ritorno = True Then
            ArticoloUtilizzato = Ritorno
            Exit Function
        End If

        g_Comando = "Select Indice from TabellaRigheInventario where Codice = @Codice"
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        MySqlRn = Comando.ExecuteReader
        If MySqlRn.HasRows = True Then
            MySqlRn.Read()

            Ritorno = True

        End If

        MySqlRn.Close()

        If Ritorno = True Then
            ArticoloUtilizzato = Ritorno
            Exit Function
        End If

        ' This table and the next two use differently named columns (CodiceArticolo,
        ' CodiceArticoloDaProdurre), but all match the same @Codice value.
        g_Comando = "Select Indice from TabellaDistintaBase where CodiceArticolo = @Codice"
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        MySqlRn = Comando.ExecuteReader
        If MySqlRn.HasRows = True Then
            MySqlRn.Read()

            Ritorno = True

        End If

        MySqlRn.Close()

        If Ritorno = True Then
            ArticoloUtilizzato = Ritorno
            Exit Function
        End If

        g_Comando = "Select Indice from TabellaSchedaProduzione where CodiceArticoloDaProdurre = @Codice"
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        MySqlRn = Comando.ExecuteReader
        If MySqlRn.HasRows = True Then
            MySqlRn.Read()

            Ritorno = True

        End If

        MySqlRn.Close()

        If Ritorno = True Then
            ArticoloUtilizzato = Ritorno
            Exit Function
        End If

        g_Comando = "Select Indice from TabellaAssociataSchedaProduzione where CodiceArticolo = @Codice"
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        MySqlRn = Comando.ExecuteReader
        If MySqlRn.HasRows = True Then
            MySqlRn.Read()

            Ritorno = True

        End If

        MySqlRn.Close()

        If Ritorno = True Then
            ArticoloUtilizzato = Ritorno
            Exit Function
        End If

        g_Comando = "Select Indice from TabellaRigheSpostamentoArticoli where Codice = @Codice"
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        MySqlRn = Comando.ExecuteReader
        If MySqlRn.HasRows = True Then
            MySqlRn.Read()

            Ritorno = True

        End If

        MySqlRn.Close()

        ' Reached only when the first six tables had no match, so the result depends on the last
        ' table alone.
        ArticoloUtilizzato = Ritorno

    End Function

    ''' <summary>
    ''' Takes the user code and encrypted password stored under the F_InviaFatturaXMLzalvoVo keys,
    ''' trimmed. Both are saved only when both are non-empty; if either is blank, both are cleared,
    ''' so this routine never leaves half a pair.
    ''' </summary>
    Public Sub CopiaCredenzialiFEInConfigurazioni()

        Dim UtenteTMP As String
        Dim PasswordTMP As String

        UtenteTMP = Trim(LeggiVarString("F_InviaFatturaXMLzalvoVo_CodiceCliente"))
        PasswordTMP = Trim(LeggiVarString("F_InviaFatturaXMLzalvoVo_PasswordCifrata"))

        If UtenteTMP <> "" And PasswordTMP <> "" Then
            SalvaCredenzialiFEInConfigurazioni(UtenteTMP, PasswordTMP)
        Else
            RimuoviCredenzialiFEInConfigurazioni()
        End If

    End Sub

    ''' <summary>
    ''' Updates every configuration row with a positive Indice, then sets the globals. The global
    ''' user code is upper-cased, while the table keeps the code as passed. Nothing arguments are
    ''' stored as empty strings.
    ''' </summary>
    Public Sub SalvaCredenzialiFEInConfigurazioni(UtenteTMP As String, PasswordTMP As String)

        Dim Comando As New MySql.Data.MySqlClient.MySqlCommand

        g_Comando = "UPDATE TabellaConfigurazioni SET UtenteFE = @UtenteFE, PasswordFE = @PasswordFE WHERE Indice > 0 "
        Comando.CommandText = g_Comando
        Comando.Parameters.AddWithValue("@UtenteFE", If(UtenteTMP, ""))
        Comando.Parameters.AddWithValue("@PasswordFE", If(PasswordTMP, ""))
        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()
        Comando.Dispose()

        g_CodiceClientezalvoVo = UCase(UtenteTMP)
        g_PasswordCifratazalvoVo = PasswordTMP

    End Sub

    ''' <summary>
    ''' Counterpart of the save: empties both columns on the same rows and both globals.
    ''' </summary>
    Public Sub RimuoviCredenzialiFEInConfigurazioni()

        Dim Comando As New MySql.Data.MySqlClient.MySqlCommand

        g_Comando = "UPDATE TabellaConfigurazioni SET UtenteFE = '', PasswordFE = '' WHERE Indice > 0 "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()
        Comando.Dispose()

        g_CodiceClientezalvoVo = ""
        g_PasswordCifratazalvoVo = ""

    End Sub


#Region "Richiesta Dati Anagrafici Webservice"

    ''' <summary>
    ''' Asks the company-data web service about the VAT number and returns nothing; callers read the
    ''' outcome from globals afterwards. g_EsitoRichiestaDatiAnagraficiWebService is Positivo after
    ''' a 200 reply has been read and Negativo otherwise. The other g_...WebService globals hold the
    ''' text extracted for each field.
    ''' </summary>
    Public Sub ScaricaDatiAnagraficiDaWebService(PartitaIvaTMP As String)

        ' Any runtime error jumps to Errore and sets the outcome to Negativo. This includes the
        ' WebException that GetResponse raises for an error status or an unreachable host.
        On Error GoTo Errore

        Dim TrovataPartitaIva As Boolean
        Dim ChiaveDaCriptare As String
        Dim IstanzaCritto As String
        Dim ChiavePartitaIvaInseritaInConfigurazioni As String
        Dim IstanzaCrittoPartitaIvaInseritaInConfigurazioni As String
        Dim RichiestaHttp As System.Net.HttpWebRequest = Nothing
        Dim i As Integer
        Dim PosizioneTMP As Integer
        Dim StringaDaCercare As String

        ' Cleared first, so an early Negativo does not leave values from an earlier lookup.
        g_EsitoRichiestaDatiAnagraficiWebService = ""
        g_RagioneSocialeWebService = ""
        g_IndirizzoWebService = ""
        g_CapWebService = ""
        g_ComuneWebService = ""
        g_ProvinciaWebService = ""
        g_PartitaIvaWebService = ""
        g_CodiceFiscaleWebService = ""

        TrovataPartitaIva = False

        ChiaveDaCriptare = ""

        ChiavePartitaIvaInseritaInConfigurazioni = ""

        If Trim(PartitaIvaTMP) = "" Then
            g_EsitoRichiestaDatiAnagraficiWebService = "Negativo"
            Exit Sub
        End If

        '-- Rimuovo gli spazi dalla Partita Iva
        PartitaIvaTMP = Trim(PartitaIvaTMP)

        '-- Se I primi due caratteri della Partita Iva sono IT elimino
        If UCase(Mid(PartitaIvaTMP, 1, 2)) = "IT" Then
            ' Keeps at most 11 characters after the prefix; for example " IT12345678901 " becomes
            ' 12345678901 after the trim and the cut.
            PartitaIvaTMP = Mid(PartitaIvaTMP, 3, 11)
        End If

        '-- Controllo se la Partita Iva è corretta
        TrovataPartitaIva = ControllaPIVA(PartitaIvaTMP)

        ' An invalid number stops here, before any request is sent.
        If TrovataPartitaIva = False Then
            g_EsitoRichiestaDatiAnagraficiWebService = "Negativo"
            Exit Sub
        End If

        '-- Inserisco in una variabile String la Partita Iva che andrò a cercare
        ChiaveDaCriptare = PartitaIvaTMP

        '-- Inserisco in una variabile String la Partita Iva del cliente
        ChiavePartitaIvaInseritaInConfigurazioni = g_PartitaIvaInseritaInConfigurazioni

        '-- Cripto la Chiave di ricerca
        IstanzaCritto = CriptaPartitaIvaFE(ChiaveDaCriptare)

        '-- cripto la Chiave della Partita Iva del Cliente
        IstanzaCrittoPartitaIvaInseritaInConfigurazioni = CriptaPartitaIvaFE(ChiavePartitaIvaInseritaInConfigurazioni)

        ' The installation's configured VAT number and the searched one are both encrypted with
        ' CriptaPartitaIvaFE. They are sent as path segments in this order: base URL, /getsearch/,
        ' configured number, searched number.
        RichiestaHttp = CType(System.Net.WebRequest.Create(My.Settings.URLDatiAziendaliWebService & "/getsearch/" & IstanzaCrittoPartitaIvaInseritaInConfigurazioni & "/" & IstanzaCritto), Net.HttpWebRequest)

        Dim rispostaHttp As System.Net.HttpWebResponse = CType(RichiestaHttp.GetResponse(), Net.HttpWebResponse)

        ' Because GetResponse already throws on error codes, the Else branch only sees other
        ' non-error statuses.
        If rispostaHttp.StatusCode = Net.HttpStatusCode.OK Then

            Dim StreamXML As System.IO.Stream
            Dim LettoreXML As System.IO.StreamReader
            Dim StringaXML As String
            Dim StringaXMLSenzaMaiuscolo As String
            Dim KeyDaTrovare As String

            StreamXML = rispostaHttp.GetResponseStream
            LettoreXML = New System.IO.StreamReader(StreamXML)

            'Leggere lo Stream fino alla fine come una stringa.
            StringaXML = LettoreXML.ReadToEnd()

            '-- Controllo se ha letto un JSon valido
            If Trim(StringaXML.ToString) = "" Then
                g_EsitoRichiestaDatiAnagraficiWebService = "Negativo"
                Exit Sub
            End If

            '-- Sostituisco gli apici con lo spazio per eliminare eventuali spazi inseriti nel nome delle ditte
            StringaXML = PulisciStringaDaCaratteriSpeciali(StringaXML.ToString)

            StringaXMLSenzaMaiuscolo = LCase(StringaXML)

            '-- Estraggo la Ragione Sociale
            KeyDaTrovare = "RagioneSociale" & Chr(34) & ": " & Chr(34)
            ' Each field is read by finding the text Key": " and copying characters up to the next
            ' double quote. For example, in "Cap": "20100" the copy starts just after the value's
            ' opening quote and yields 20100. IndexOf is case-sensitive and takes the first
            ' occurrence, so each key's spelling must match the reply exactly.
            PosizioneTMP = StringaXML.IndexOf(KeyDaTrovare) + KeyDaTrovare.Length
            For i = PosizioneTMP To StringaXML.Length - 1
                If StringaXML(i) <> Chr(34) Then
                    g_RagioneSocialeWebService = g_RagioneSocialeWebService & StringaXML(i)
                Else
                    Exit For
                End If
            Next

            g_RagioneSocialeWebService = PulisciStringaDaCaratteriSpeciali(g_RagioneSocialeWebService)

            '-- Estraggo l'Indirizzo
            KeyDaTrovare = "Indirizzo" & Chr(34) & ": " & Chr(34)
            PosizioneTMP = StringaXML.IndexOf(KeyDaTrovare) + KeyDaTrovare.Length
            For i = PosizioneTMP To StringaXML.Length - 1
                If StringaXML(i) <> Chr(34) Then
                    g_IndirizzoWebService = g_IndirizzoWebService & StringaXML(i)
                Else
                    Exit For
                End If
            Next

            ' The reply escapes slashes as \/ in JSON style, and they are turned back into /
            ' before cleaning; for example Via Roma 1\/A becomes Via Roma 1/A.
            If g_IndirizzoWebService.Contains("\/") = True Then
                g_IndirizzoWebService = g_IndirizzoWebService.Replace("\/", "/")
            End If

            g_IndirizzoWebService = PulisciStringaDaCaratteriSpeciali(g_IndirizzoWebService)

            '-- Estraggo il CAP
            KeyDaTrovare = "Cap" & Chr(34) & ": " & Chr(34)
            PosizioneTMP = StringaXML.IndexOf(KeyDaTrovare) + KeyDaTrovare.Length
            For i = PosizioneTMP To StringaXML.Length - 1
                If StringaXML(i) <> Chr(34) Then
                    g_CapWebService = g_CapWebService & StringaXML(i)
                Else
                    Exit For
                End If
            Next

            g_CapWebService = PulisciStringaDaCaratteriSpeciali(g_CapWebService)

            '-- Estraggo il Comune
            KeyDaTrovare = "Comune" & Chr(34) & ": " & Chr(34)
            PosizioneTMP = StringaXML.IndexOf(KeyDaTrovare) + KeyDaTrovare.Length
            For i = PosizioneTMP To StringaXML.Length - 1
                If StringaXML(i) <> Chr(34) Then
                    g_ComuneWebService = g_ComuneWebService & StringaXML(i)
                Else
                    Exit For
                End If
            Next

            g_ComuneWebService = PulisciStringaDaCaratteriSpeciali(g_ComuneWebService)

            '-- Estraggo la Provincia
            KeyDaTrovare = "Provincia" & Chr(34) & ": " & Chr(34)
            PosizioneTMP = StringaXML.IndexOf(KeyDaTrovare) + KeyDaTrovare.Length
            For i = PosizioneTMP To StringaXML.Length - 1
                If StringaXML(i) <> Chr(34) Then
                    g_ProvinciaWebService = g_ProvinciaWebService & StringaXML(i)
                Else
                    Exit For
                End If
            Next

            g_ProvinciaWebService = PulisciStringaDaCaratteriSpeciali(g_ProvinciaWebService)

            '-- Estraggo la Partita Iva
            KeyDaTrovare = "PartitaIva" & Chr(34) & ": " & Chr(34)
            ' The VAT number and the tax code are kept as read, without a second
            ' PulisciStringaDaCaratteriSpeciali pass.
            PosizioneTMP = StringaXML.IndexOf(KeyDaTrovare) + KeyDaTrovare.Length
            For i = PosizioneTMP To StringaXML.Length - 1
                If StringaXML(i) <> Chr(34) Then
                    g_PartitaIvaWebService = g_PartitaIvaWebService & StringaXML(i)
                Else
                    Exit For
                End If
            Next

            '-- Estraggo il Codice Fiscale
            KeyDaTrovare = "CodiceFiscale" & Chr(34) & ": " & Chr(34)
            PosizioneTMP = StringaXML.IndexOf(KeyDaTrovare) + KeyDaTrovare.Length
            For i = PosizioneTMP To StringaXML.Length - 1
                If StringaXML(i) <> Chr(34) Then
                    g_CodiceFiscaleWebService = g_CodiceFiscaleWebService & StringaXML(i)
                Else
                    Exit For
                End If
            Next

            ' Positivo is set only at the end of the 200 branch, after all seven fields have been
            ' scanned.
            g_EsitoRichiestaDatiAnagraficiWebService = "Positivo"

        Else
            g_EsitoRichiestaDatiAnagraficiWebService = "Negativo"
        End If

        ' Leaves before the label, so a successful run does not fall into the error handling.
        Exit Sub

Errore:

        g_EsitoRichiestaDatiAnagraficiWebService = "Negativo"

    End Sub

#End Region

#Region "Aggiorna Database MySql Locale FE"

    ''' <summary>
    ''' Returns True when the name, without its extension and ignoring case, is contained in some
    ''' running process name. Containment is enough, so a longer process name that includes it also
    ''' counts. With no match the function returns its default, False.
    ''' </summary>
    Public Function EseguibileInEsecuzione(NomeEXE As String) As Boolean

        Dim ProcessoEsempaio() As Process
        Dim Processo As Process

        ProcessoEsempaio = System.Diagnostics.Process.GetProcesses()
        For Each Processo In ProcessoEsempaio
            ' ProcessName has no extension ("AggiornaSituazioneLocaleFE"), so the name is compared without it.
            ' Under Mono the name is read only now, and a process that has ended since the list was
            ' taken has none (Windows takes it with the list): such a process is not running.
            Try
                If LCase(Processo.ProcessName).Contains(LCase(System.IO.Path.GetFileNameWithoutExtension(NomeEXE))) Then
                    EseguibileInEsecuzione = True
                    Exit Function
                End If
            Catch ex As InvalidOperationException
            End Try
        Next

    End Function

    ''' <summary>
    ''' Passes connection settings to AggiornaSituazioneLocaleFE.exe through the FE INI file in the
    ''' shared folder. It then starts the helper from the application folder unless the file is
    ''' absent or the helper is already running. The INI is written first, so a helper started here
    ''' finds the current values.
    ''' </summary>
    Public Sub EseguiAggiornamentoFESuDBLocale()

        ' When the production flag is off, fixed test credentials are written instead of the
        ' configured ones.
        If g_UtilizzaWebService2CSolProduzione = False Then
            ScriviSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "Parametri", "CodiceClientezalvoVo", "<CODICE_CLIENTE_TEST>", False)
            ScriviSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "Parametri", "PasswordCifratazalvoVo", "<PASSWORD_CIFRATA_TEST>", False)
        Else
            ScriviSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "Parametri", "CodiceClientezalvoVo", g_CodiceClientezalvoVo, False)
            ScriviSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "Parametri", "PasswordCifratazalvoVo", g_PasswordCifratazalvoVo, False)
        End If

        ' StatoAggiornamento is reset to empty on every call, before the helper can be started.
        ScriviSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "Parametri", "StatoAggiornamento", "", False)

        ScriviSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "Parametri", "TipoDatabase", g_TipoDatabase, False)
        ScriviSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "Parametri", "IPCloud", g_IPServer, False)
        ScriviSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "Parametri", "NomeDatabaseCloud", g_NomeDatabase, False)
        ' The cloud port is always written as 3306, the usual MySQL port, whatever g_IPServer
        ' holds.
        ScriviSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "Parametri", "PortaCloud", "3306", False)
        ScriviSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "Parametri", "UtenteCloud", g_UtenteDatabase, False)
        ScriviSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "Parametri", "PasswordCloud", g_PasswordAccount, False)

        ScriviSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "Parametri", "IPMySqlLocale", g_IPMySqlLocale, False)
        ' The local database name gets the suffix _dati; for example, a base name azienda is
        ' written as azienda_dati.
        ScriviSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "Parametri", "NomeDatabaseMySqlLocale", g_NomeDatabaseMySqlLocale & "_dati", False)
        ScriviSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "Parametri", "PortaMySqlLocale", g_PortaMySqlLocale, False)
        ScriviSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "Parametri", "UtenteMySqlLocale", g_UtenteDatabaseMySqlLocale, False)
        ScriviSuIni(g_CartellaCondivisa & "\" & g_FileFEINI, "Parametri", "PasswordMySqlLocale", g_PasswordUtenteMySqlLocale, False)

        If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\" & "AggiornaSituazioneLocaleFE.exe") = True Then
            If EseguibileInEsecuzione("AggiornaSituazioneLocaleFE.exe") = False Then
                ' The Integer 1 is passed as the argument string "1" under Option Strict Off. The
                ' helper is started and not awaited.
                Call System.Diagnostics.Process.Start(IO.Path.Combine(My.Application.Info.DirectoryPath, "AggiornaSituazioneLocaleFE.exe"), 1)
            End If
        End If

    End Sub

#End Region

End Module
