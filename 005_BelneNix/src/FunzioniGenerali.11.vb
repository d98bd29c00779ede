' Lookup and check helpers for articles, suppliers, documents, units, VAT codes and warehouses.
' Most read the in-memory tables of DataSetGenericoDiAppoggio through DataTable.Select filters or
' loops, while the others query MySQL over the shared ConnessioneDB with a reader that is closed
' before returning. The Creati... and Esistenza... functions only answer whether matching records
' exist. AggiornaSaldoArticolo recomputes an article's stock from its movements, writes it to
' TabellaArticoli and leaves the warehouse balance in a global, and
' ValorizzaVariabiliPrezzoArticoloFornitore fills global price variables instead of returning
' values. Several database checks also leave their last SQL text in g_Comando.
Imports MySql.Data.MySqlClient
Partial Module FunzioniGenerali


    ''' <summary>
    ''' Returns a field of the first bill-of-materials row whose CodiceArticoloComposto equals
    ''' Codice; only CosaTrovare = "NascondiCodiceEDescrizioneKIT" is recognised, and any other
    ''' value or no matching row gives "".
    ''' </summary>
    Public Function TrovaDatiDistintaBaseArticolo(ByVal Codice As String, ByVal CosaTrovare As String) As String
        Dim DistintaBaseTMP As DataRow()
        Dim RigaTMP As DataRow
        DistintaBaseTMP = DataSetGenericoDiAppoggio.Tables("TabellaDistintaBase").Select("CodiceArticoloComposto = '" & ConvertiInStringa(Codice) & "'")
        TrovaDatiDistintaBaseArticolo = ""

        If DistintaBaseTMP.Count > 0 Then

            For Each RigaTMP In DistintaBaseTMP

                If CosaTrovare = "NascondiCodiceEDescrizioneKIT" Then
                    TrovaDatiDistintaBaseArticolo = RigaTMP("NascondiCodiceEDescrizioneKIT")
                End If
                ' Exit For sits outside the If, so only the first matching row is ever looked at,
                ' whatever CosaTrovare is.
                Exit For

            Next

        End If


    End Function

    ''' <summary>
    ''' Reads the column named by CosaTrovare from the TabellaSchedaProduzione row with the given
    ''' Indice; it returns "" when no row matches or the column is null.
    ''' </summary>
    Public Function TrovaDatiSchedaProduzione(ByVal IndiceTMP As Long, ByVal CosaTrovare As String) As String
        Dim MyComando As New MySqlCommand
        Dim cn As String
        Dim RDR As MySqlDataReader

        TrovaDatiSchedaProduzione = ""

        cn = "Select * FROM TabellaSchedaProduzione where Indice = " & Val(IndiceTMP) & " " & _
             ""
        MyComando.CommandText = cn
        MyComando.Connection = ConnessioneDB

        RDR = MyComando.ExecuteReader()
        If RDR.HasRows Then

            ' Only the first returned row is read, since Indice identifies a single production
            ' sheet.
            RDR.Read()

            If Not IsDBNull(RDR(CosaTrovare)) Then
                TrovaDatiSchedaProduzione = RDR(CosaTrovare)
            End If

        End If

        ' Closing the reader frees ConnessioneDB for the next command run on it.
        RDR.Close()

    End Function

    ''' <summary>
    ''' True when the text has a local part of word characters, dots or hyphens, an @, then either
    ''' dotted domain labels or the first three octets of a bracketed IPv4 literal, and finally a 2
    ''' to 5 letter ending or a 1 to 3 digit octet with an optional closing bracket. No DNS or
    ''' mailbox check is made.
    ''' </summary>
    Public Function FormatoEmailCorretto(ByVal EmailTMP As String) As Boolean
        Dim strRegex As String = "^([\w-\.]+)@((\[[0-9]{1,3}\.[0-9]{1,3}\.[0-9]{1,3}\.)|(([\w-]+\.)+))([a-zA-Z]{2,5}|[0-9]{1,3})(\]?)$"
        Return System.Text.RegularExpressions.Regex.IsMatch(EmailTMP, strRegex)
    End Function
    ''' <summary>
    ''' Supplier's own code for an article, taken from the first TabellaFornitoriArticoli row
    ''' linking CodiceArticoloAssociato and CodiceFornitore; "" when no link exists.
    ''' </summary>
    Public Function TrovaCodiceArticoloFornitore(ByVal CodiceArticoloTMP As String, ByVal CodiceFornitoreTMP As String) As String
        Dim RigaTMP As DataRow
        Dim RigheTMP As DataRow()

        TrovaCodiceArticoloFornitore = ""
        RigheTMP = DataSetGenericoDiAppoggio.Tables("TabellaFornitoriArticoli").Select("CodiceArticoloAssociato = '" & ConvertiInStringa(CodiceArticoloTMP) & "' and CodiceFornitore = '" & ConvertiInStringa(CodiceFornitoreTMP) & "'")


        If RigheTMP.Count > 0 Then
            For Each RigaTMP In RigheTMP
                TrovaCodiceArticoloFornitore = RigaTMP("CodiceArticoloFornitore").ToString
                Exit For
            Next
        End If

    End Function
    ''' <summary>
    ''' Same lookup as TrovaCodiceArticoloFornitore, but returns PrezzoFornitore converted with
    ''' ConvertiInNumero; a result of 0 can mean either no link row or a zero price.
    ''' </summary>
    Public Function TrovaPrezzoArticoloFornitore(ByVal CodiceArticoloTMP As String, ByVal CodiceFornitoreTMP As String) As Double
        Dim RigaTMP As DataRow
        Dim RigheTMP As DataRow()

        TrovaPrezzoArticoloFornitore = 0
        RigheTMP = DataSetGenericoDiAppoggio.Tables("TabellaFornitoriArticoli").Select("CodiceArticoloAssociato = '" & ConvertiInStringa(CodiceArticoloTMP) & "' and CodiceFornitore = '" & ConvertiInStringa(CodiceFornitoreTMP) & "'")

        If RigheTMP.Count > 0 Then
            For Each RigaTMP In RigheTMP
                TrovaPrezzoArticoloFornitore = ConvertiInNumero(RigaTMP("PrezzoFornitore").ToString)
                Exit For
            Next
        End If

    End Function
    ''' <summary>
    ''' True when at least one supplier-article link exists, which separates a missing link from a
    ''' zero price returned by TrovaPrezzoArticoloFornitore.
    ''' </summary>
    Public Function TrovaCorrispondenzaArticoloFornitore(ByVal CodiceArticoloTMP As String, ByVal CodiceFornitoreTMP As String) As Boolean
        Dim RigheTMP As DataRow()

        TrovaCorrispondenzaArticoloFornitore = False
        RigheTMP = DataSetGenericoDiAppoggio.Tables("TabellaFornitoriArticoli").Select("CodiceArticoloAssociato = '" & ConvertiInStringa(CodiceArticoloTMP) & "' and CodiceFornitore = '" & ConvertiInStringa(CodiceFornitoreTMP) & "'")

        If RigheTMP.Count > 0 Then
            TrovaCorrispondenzaArticoloFornitore = True
        End If

    End Function

    ''' <summary>
    ''' Loads price, two discounts and the discount text of the first matching supplier-article row
    ''' into the g_ globals for callers to read afterwards.
    ''' </summary>
    Public Sub ValorizzaVariabiliPrezzoArticoloFornitore(ByVal CodiceArticoloTMP As String, ByVal CodiceFornitoreTMP As String)
        Dim RigaTMP As DataRow
        Dim RigheTMP As DataRow()

        RigheTMP = DataSetGenericoDiAppoggio.Tables("TabellaFornitoriArticoli").Select("CodiceArticoloAssociato = '" & ConvertiInStringa(CodiceArticoloTMP) & "' and CodiceFornitore = '" & ConvertiInStringa(CodiceFornitoreTMP) & "'")

        ' When no row matches, the globals are left untouched and still hold the values of the
        ' previous call.
        If RigheTMP.Count > 0 Then
            For Each RigaTMP In RigheTMP
                g_ScontoTEXTArticoloFornitore = RigaTMP("ScontoFornitoreTEXT").ToString
                g_PrezzoArticoloFornitore = ConvertiInNumero(RigaTMP("PrezzoFornitore").ToString)
                g_Sconto1ArticoloFornitore = ConvertiInNumero(RigaTMP("Sconto1Fornitore").ToString)
                g_Sconto2ArticoloFornitore = ConvertiInNumero(RigaTMP("Sconto2Fornitore").ToString)
                Exit For
            Next
        End If

    End Sub

    ''' <summary>
    ''' True when TabellaArticoli holds a row with this Codice; TipologiaTMP takes no part in the
    ''' filter.
    ''' </summary>
    Public Function ControllaEsistenzaArticolo(ByVal CodiceTMP As String, ByVal TipologiaTMP As String) As Boolean
        Dim RigheTMP As DataRow()

        ControllaEsistenzaArticolo = False
        RigheTMP = DataSetGenericoDiAppoggio.Tables("TabellaArticoli").Select("Codice = '" & ConvertiInStringa(CodiceTMP) & "'")

        If RigheTMP.Count > 0 Then
            ControllaEsistenzaArticolo = True
        End If

    End Function

    ''' <summary>
    ''' Recomputes an article's overall and per-warehouse stock and its open customer and supplier
    ''' order quantities from TabellaMovimentiArticoli, writes them to TabellaArticoli, and
    ''' publishes the warehouse balance in g_SaldoArticoloDopoRiallineamento.
    ''' </summary>
    Public Sub AggiornaSaldoArticolo(ByVal CodiceArticoloTMP As String, ByVal CodiceMagazzinoTMP As String)
        Dim MyComando As New MySqlCommand
        Dim cn As String
        Dim RDR As MySqlDataReader
        Dim TotaleCarico As Double = 0
        Dim TotaleScarico As Double = 0
        Dim TotaleImpegnati As Double = 0
        Dim TotaleCaricoMagazzino As Double = 0
        Dim TotaleScaricoMagazzino As Double = 0
        Dim TotaleImpegnatiMagazzino As Double = 0
        'nuove var
        Dim TotaleOrdinatiPerCliente As Double = 0
        Dim TotaleOrdinatiAFornitore As Double = 0
        Dim SaldoQta As Double
        Dim SaldoQtaMagazzino As Double = 0

        SaldoQta = 0
        ' One aggregate pass gives totals over all warehouses plus the same sums restricted by IF
        ' to CodiceMagazzino. Open orders subtract TotaleEvasi only on rows that order something,
        ' e.g. ordered 10 with 4 delivered and ordered 5 with null delivered gives 15 - 4 = 11.
        cn = "Select SUM(Carica) as TotaleCarico, SUM(Scarica) as TotaleScarico, SUM(Impegna) as TotaleImpegnati," & _
            "SUM(IF(CodiceMagazzino = @CodiceMagazzino, Carica, 0)) as TotaleCaricoMagazzino, " & _
            "SUM(IF(CodiceMagazzino = @CodiceMagazzino, Scarica, 0)) as TotaleScaricoMagazzino, " & _
            "SUM(IF(CodiceMagazzino = @CodiceMagazzino, Impegna, 0)) as TotaleImpegnatiMagazzino, " & _
            "SUM(IF(OrdinaPerCliente IS NULL,0,OrdinaPerCliente)) - SUM(IF(OrdinaPerCliente > 0, IF(TotaleEvasi IS NULL,0,TotaleEvasi), 0)) as TotaleOrdinatiPerCliente, " & _
            "SUM(IF(OrdinaAFornitore IS NULL,0,OrdinaAFornitore)) - SUM(IF(OrdinaAFornitore > 0, IF(TotaleEvasi IS NULL,0,TotaleEvasi), 0)) as TotaleOrdinatiAFornitore " & _
            "From TabellaMovimentiArticoli " & _
            "where Codice = @Codice " & _
             ""
        MyComando.CommandText = cn
        MyComando.Connection = ConnessioneDB
        ' The parameters stay attached to MyComando and @Codice is reused by the UPDATE's WHERE
        ' clause below, so the same command object has to serve both statements.
        MyComando.Parameters.AddWithValue("@CodiceMagazzino", CodiceMagazzinoTMP)
        MyComando.Parameters.AddWithValue("@Codice", CodiceArticoloTMP)

        RDR = MyComando.ExecuteReader()
        ' An aggregate without GROUP BY returns one row even when the article has no movements;
        ' its sums are then NULL, which the IsDBNull checks turn into 0.
        If RDR.HasRows Then

            RDR.Read()

            If Not IsDBNull(RDR("TotaleCarico")) Then
                TotaleCarico = RDR("TotaleCarico")
            Else
                TotaleCarico = 0
            End If

            If Not IsDBNull(RDR("TotaleScarico")) Then
                TotaleScarico = RDR("TotaleScarico")
            Else
                TotaleScarico = 0
            End If

            If Not IsDBNull(RDR("TotaleCaricoMagazzino")) Then
                TotaleCaricoMagazzino = RDR("TotaleCaricoMagazzino")
            Else
                TotaleCaricoMagazzino = 0
            End If

            If Not IsDBNull(RDR("TotaleScaricoMagazzino")) Then
                TotaleScaricoMagazzino = RDR("TotaleScaricoMagazzino")
            Else
                TotaleScaricoMagazzino = 0
            End If

            If Not IsDBNull(RDR("TotaleOrdinatiPerCliente")) Then
                TotaleOrdinatiPerCliente = RDR("TotaleOrdinatiPerCliente")
            Else
                TotaleOrdinatiPerCliente = 0
            End If

            If Not IsDBNull(RDR("TotaleOrdinatiAFornitore")) Then
                TotaleOrdinatiAFornitore = RDR("TotaleOrdinatiAFornitore")
            Else
                TotaleOrdinatiAFornitore = 0
            End If

            ' Committed quantities are read only when g_GestioneImpegnato is on; otherwise they
            ' stay 0 and do not reduce the balance.
            If g_GestioneImpegnato Then

                If Not IsDBNull(RDR("TotaleImpegnati")) Then
                    TotaleImpegnati = RDR("TotaleImpegnati")
                Else
                    TotaleImpegnati = 0
                End If

                If Not IsDBNull(RDR("TotaleImpegnatiMagazzino")) Then
                    TotaleImpegnatiMagazzino = RDR("TotaleImpegnatiMagazzino")
                Else
                    TotaleImpegnatiMagazzino = 0
                End If
            End If

        End If


        ' The reader must be closed before ExecuteNonQuery runs on the same ConnessioneDB, since
        ' the connector allows one open reader per connection.
        RDR.Close()


        ' Example: carico 10, scarico 3, impegnati 2 gives 5 with commitment tracking and 7
        ' without; FormatNumber rounds to g_DecimaliQta decimals before the value is stored back
        ' into a Double.
        If g_GestioneImpegnato Then
            SaldoQta = FormatNumber(TotaleCarico - TotaleScarico - TotaleImpegnati, g_DecimaliQta)
            SaldoQtaMagazzino = FormatNumber(TotaleCaricoMagazzino - TotaleScaricoMagazzino - TotaleImpegnatiMagazzino, g_DecimaliQta)
        Else
            SaldoQta = FormatNumber(TotaleCarico - TotaleScarico, g_DecimaliQta)
            SaldoQtaMagazzino = FormatNumber(TotaleCaricoMagazzino - TotaleScaricoMagazzino, g_DecimaliQta)
        End If

        cn = "UPDATE TabellaArticoli SET "

        ' A zero result is written as NULL rather than 0, and the same rule holds for all four
        ' columns.
        If SaldoQta <> 0 Then
            ' Str always uses a period as decimal separator, whatever the regional settings, so
            ' the number reads correctly inside the SQL text.
            cn = cn & "Qta = " & Str(SaldoQta) & ", "
        Else
            cn = cn & "Qta = Null, "
        End If


        If SaldoQtaMagazzino <> 0 Then
            ' The per-warehouse column name is QtaMagazzino followed by the warehouse code, so a
            ' column with exactly that name must exist in TabellaArticoli; doubling backticks
            ' keeps the code inside the quoted identifier.
            cn = cn & "`QtaMagazzino" & Replace(CodiceMagazzinoTMP, "`", "``") & "` = " & Str(SaldoQtaMagazzino) & ", "
        Else
            cn = cn & "`QtaMagazzino" & Replace(CodiceMagazzinoTMP, "`", "``") & "` = Null, "
        End If

        If TotaleOrdinatiPerCliente <> 0 Then
            cn = cn & "OrdinatiPerCliente = " & Str(TotaleOrdinatiPerCliente) & ", "
        Else
            cn = cn & "OrdinatiPerCliente = Null, "
        End If

        If TotaleOrdinatiAFornitore <> 0 Then
            ' The last assignment has no trailing comma because the WHERE clause follows.
            cn = cn & "OrdinatiAFornitore = " & Str(TotaleOrdinatiAFornitore) & " "
        Else
            cn = cn & "OrdinatiAFornitore = Null "
        End If

        cn = cn & " WHERE Codice = @Codice; "


        MyComando.CommandText = cn
        MyComando.Connection = ConnessioneDB
        MyComando.ExecuteNonQuery()
        MyComando.Dispose()

        ' Only the warehouse balance is published, not the overall SaldoQta.
        g_SaldoArticoloDopoRiallineamento = SaldoQtaMagazzino

    End Sub

    ''' <summary>
    ''' Returns True for the characters Windows forbids in file names, given the character's ASCII
    ''' code; e.g. 58 for ":" returns True, while 65 for "A" falls to Case Else.
    ''' </summary>
    Public Function CarattereNonAmmessoDaWindows(ByVal CodiceKeyascii As Integer) As Boolean
        CarattereNonAmmessoDaWindows = False

        'non e' ammesso il carattere "/"
        'non e' ammesso il carattere "\"
        'non e' ammesso il carattere ">"
        'non e' ammesso il carattere "<"
        'non e' ammesso il carattere "|"
        'non e' ammesso il carattere "?"
        'non e' ammesso il carattere """"
        'non e' ammesso il carattere "*"
        'non e' ammesso il carattere ":"


        Select Case CodiceKeyascii
            Case 47
                'carattere "/"
                CarattereNonAmmessoDaWindows = True
            Case 92
                'carattere "\"
                CarattereNonAmmessoDaWindows = True
            Case 62
                'carattere ">"
                CarattereNonAmmessoDaWindows = True
            Case 60
                'carattere "<"
                CarattereNonAmmessoDaWindows = True
            Case 124
                'carattere "|"
                CarattereNonAmmessoDaWindows = True
            Case 63
                'carattere "?"
                CarattereNonAmmessoDaWindows = True
            Case 34
                'carattere """"
                CarattereNonAmmessoDaWindows = True
            Case 42
                'carattere "*"
                CarattereNonAmmessoDaWindows = True
            Case 58
                'carattere ":"
                CarattereNonAmmessoDaWindows = True
            Case Else
                CarattereNonAmmessoDaWindows = False
        End Select


    End Function

    ''' <summary>
    ''' True only when a network interface is up and a fixed public host name resolves through DNS.
    ''' </summary>
    Public Function EsistenzaConnessioneInternet() As Boolean
        If System.Net.NetworkInformation.NetworkInterface.GetIsNetworkAvailable() Then

            Try
                Dim myIPHost As System.Net.IPHostEntry = System.Net.Dns.GetHostEntry("www.google.com")
                EsistenzaConnessioneInternet = True
            Catch ex As Net.Sockets.SocketException
                EsistenzaConnessioneInternet = False
            End Try

        Else
            EsistenzaConnessioneInternet = False
        End If

    End Function

    ''' <summary>
    ''' Returns StringaIn without line feeds, carriage returns and tabs, keeping spaces and all
    ''' other characters; e.g. "AB" + CR + LF + "C" becomes "ABC".
    ''' </summary>
    Public Function PulisciStringaAttivazione(ByVal StringaIn As String) As String
        Dim CarattereTMP As String
        PulisciStringaAttivazione = ""

        ' Mid is 1-based, hence the loop runs from 1 to Length.
        For I As Integer = 1 To StringaIn.Length
            CarattereTMP = Mid(StringaIn, I, 1)

            If CarattereTMP <> vbLf And CarattereTMP <> vbCr And CarattereTMP <> vbTab Then
                PulisciStringaAttivazione = PulisciStringaAttivazione & CarattereTMP
            End If

        Next

    End Function

    ''' <summary>
    ''' True when TabellaDocumenti has at least one row with a positive Indice; the reader is only
    ''' tested with HasRows and no row is read.
    ''' </summary>
    Public Function CreatiDocumenti() As Boolean
        Dim MyComando As New MySqlCommand
        Dim RDR As MySqlDataReader

        CreatiDocumenti = False

        ' g_Comando is shared module state, and after this call it holds this query text.
        g_Comando = "Select Indice FROM TabellaDocumenti WHERE " & _
                    "indice > 0 " & _
                    ""
        MyComando.CommandText = g_Comando
        MyComando.Connection = ConnessioneDB

        RDR = MyComando.ExecuteReader()
        If RDR.HasRows Then
            CreatiDocumenti = True
        End If

        RDR.Close()

    End Function

    ''' <summary>
    ''' True when any document has a non-zero TotaleRitenuta.
    ''' </summary>
    Public Function CreatiDocumentiConRitenuta() As Boolean
        Dim MyComando As New MySqlCommand
        Dim RDR As MySqlDataReader

        CreatiDocumentiConRitenuta = False

        g_Comando = "Select Indice FROM TabellaDocumenti WHERE " & _
                    "TotaleRitenuta <> 0 " & _
             ""
        MyComando.CommandText = g_Comando
        MyComando.Connection = ConnessioneDB

        RDR = MyComando.ExecuteReader()
        If RDR.HasRows Then
            CreatiDocumentiConRitenuta = True
        End If

        RDR.Close()

    End Function

    ''' <summary>
    ''' Checks the in-memory TabellaArticoli rather than the database, so the answer reflects the
    ''' last load of DataSetGenericoDiAppoggio.
    ''' </summary>
    Public Function CreatiArticoli() As Boolean
        Dim RigheTMP As DataRow()

        CreatiArticoli = False
        RigheTMP = DataSetGenericoDiAppoggio.Tables("TabellaArticoli").Select("Indice > 0")

        If RigheTMP.Count > 0 Then
            CreatiArticoli = True
        End If

    End Function

    ''' <summary>
    ''' True when at least one article has a non-empty UM.
    ''' </summary>
    Public Function CreatiArticoliConUnitaDiMisuraValorizzata() As Boolean
        Dim RigheTMP As DataRow()

        CreatiArticoliConUnitaDiMisuraValorizzata = False
        RigheTMP = DataSetGenericoDiAppoggio.Tables("TabellaArticoli").Select("UM <> ''")

        If RigheTMP.Count > 0 Then
            CreatiArticoliConUnitaDiMisuraValorizzata = True
        End If

    End Function

    ''' <summary>
    ''' True when at least one article has a UM different from UMTMP; it does not look for articles
    ''' that use UMTMP.
    ''' </summary>
    Public Function CreatiArticoliConUnitaDiMisura(ByVal UMTMP As String) As Boolean
        Dim RigheTMP As DataRow()

        CreatiArticoliConUnitaDiMisura = False
        RigheTMP = DataSetGenericoDiAppoggio.Tables("TabellaArticoli").Select("UM <> '" & ConvertiInStringa(UMTMP) & "'")

        If RigheTMP.Count > 0 Then
            CreatiArticoliConUnitaDiMisura = True
        End If

    End Function

    ''' <summary>
    ''' Works in two steps: the UM text is fetched from TabellaUM by its Indice, then TabellaRighe
    ''' is searched for rows using that text; an unknown index or an empty UM returns False without
    ''' running the second query.
    ''' </summary>
    Public Function CreatiDocumentiConUM(ByVal IndiceUM As Long) As Boolean
        Dim MyComando As New MySqlCommand
        Dim RDR As MySqlDataReader
        Dim Um As String

        CreatiDocumentiConUM = False

        Um = ""

        g_Comando = "Select UM FROM TabellaUM WHERE " & _
             "indice = " & Val(IndiceUM) & " " & _
             ""

        MyComando.CommandText = g_Comando
        MyComando.Connection = ConnessioneDB

        RDR = MyComando.ExecuteReader()
        If RDR.HasRows Then
            RDR.Read()
            Um = RDR("UM")
        End If

        ' The first reader is closed before MyComando is reused for the second query on the same
        ' connection.
        RDR.Close()

        If Um = "" Then
            Exit Function
        End If

        g_Comando = "Select Indice FROM TabellaRighe WHERE " & _
             "UM = '" & ConvertiInStringa(Um) & "' " & _
             ""

        MyComando.CommandText = g_Comando
        MyComando.Connection = ConnessioneDB

        RDR = MyComando.ExecuteReader()
        If RDR.HasRows Then
            CreatiDocumentiConUM = True
        End If

        RDR.Close()

    End Function

    ''' <summary>
    ''' True when any document's IndiceCommessa equals the given index.
    ''' </summary>
    Public Function CreatiDocumentiConCommessa(ByVal IndiceCommessa As Long) As Boolean
        Dim MyComando As New MySqlCommand
        Dim RDR As MySqlDataReader

        CreatiDocumentiConCommessa = False

        g_Comando = "Select Indice FROM TabellaDocumenti WHERE " & _
                    "IndiceCommessa = " & Val(IndiceCommessa) & " " & _
             ""
        MyComando.CommandText = g_Comando
        MyComando.Connection = ConnessioneDB

        RDR = MyComando.ExecuteReader()
        If RDR.HasRows Then
            CreatiDocumentiConCommessa = True
        End If

        RDR.Close()

    End Function

    ''' <summary>
    ''' Checks three tables in turn: document rows, transfer rows with the code as either departure
    ''' or arrival warehouse, then stock movements. It returns True at the first table that
    ''' references the warehouse code and skips the remaining queries.
    ''' </summary>
    Public Function CreatiDocumentiConCodiceMagazzino(ByVal CodiceMagazzinoTMP As String) As Boolean
        Dim MyComando As New MySqlCommand
        Dim RDR As MySqlDataReader
        Dim Comando As String

        CreatiDocumentiConCodiceMagazzino = False

        g_Comando = "Select Indice FROM TabellaRighe WHERE " & _
             "CodiceMagazzino = '" & ConvertiInStringa(CodiceMagazzinoTMP) & "' " & _
             ""
        MyComando.CommandText = g_Comando
        MyComando.Connection = ConnessioneDB

        RDR = MyComando.ExecuteReader()
        If RDR.HasRows Then
            CreatiDocumentiConCodiceMagazzino = True
        End If

        RDR.Close()

        If CreatiDocumentiConCodiceMagazzino = True Then
            Exit Function
        End If


        Comando = "Select Indice FROM TabellaRigheSpostamentoArticoli WHERE " & _
             "CodiceMagazzinoPartenza = '" & ConvertiInStringa(CodiceMagazzinoTMP) & "' or CodiceMagazzinoArrivo = '" & ConvertiInStringa(CodiceMagazzinoTMP) & "' " & _
             ""
        ' Comando only builds the text; g_Comando again ends up holding the last query run.
        g_Comando = Comando
        MyComando.CommandText = g_Comando
        MyComando.Connection = ConnessioneDB

        RDR = MyComando.ExecuteReader()
        If RDR.HasRows Then
            CreatiDocumentiConCodiceMagazzino = True
        End If

        RDR.Close()

        If CreatiDocumentiConCodiceMagazzino = True Then
            Exit Function
        End If


        g_Comando = "Select Indice FROM TabellaMovimentiArticoli WHERE " & _
             "CodiceMagazzino = '" & ConvertiInStringa(CodiceMagazzinoTMP) & "'"
        MyComando.CommandText = g_Comando
        MyComando.Connection = ConnessioneDB

        RDR = MyComando.ExecuteReader()
        If RDR.HasRows Then
            CreatiDocumentiConCodiceMagazzino = True
        End If

        RDR.Close()


    End Function

    ''' <summary>
    ''' Translates the IVA index into its Codice by scanning the in-memory TabellaIVA, then searches
    ''' TabellaRighe for rows with that code; an index that is not found returns False.
    ''' </summary>
    Public Function CreatiDocumentiConIVA(ByVal IndiceIVA As Long) As Boolean
        Dim MyComando As New MySqlCommand
        Dim RDR As MySqlDataReader
        Dim CodiceTMP As String

        'non esiste la gestione della multialiquotaIva.
        'Posso associare un solo codice iva alla testata del documento.
        CreatiDocumentiConIVA = False

        CodiceTMP = ""
        For i As Integer = 0 To DataSetGenericoDiAppoggio.Tables("TabellaIVA").Rows.Count - 1
            ' Val makes the comparison numeric whatever type the Indice column holds.
            If Val(DataSetGenericoDiAppoggio.Tables("TabellaIVA").Rows(i).Item("Indice")) = IndiceIVA Then
                CodiceTMP = DataSetGenericoDiAppoggio.Tables("TabellaIVA").Rows(i).Item("Codice")
                Exit For
            End If
        Next
        If CodiceTMP = "" Then
            Exit Function
        End If

        g_Comando = "Select Indice FROM TabellaRighe WHERE " & _
             "CodiceIva = '" & ConvertiInStringa(CodiceTMP) & "' " & _
             ""
        MyComando.CommandText = g_Comando
        MyComando.Connection = ConnessioneDB

        RDR = MyComando.ExecuteReader()
        If RDR.HasRows Then
            CreatiDocumentiConIVA = True
        End If

        RDR.Close()

    End Function

    ''' <summary>
    ''' True when the IVA code is used by any TabellaAnagrafiche record or, failing that, by any
    ''' article, so both tables are checked despite the name.
    ''' </summary>
    Public Function IvaAssociataAdAnagrafica(ByVal Codice As String) As Boolean
        Dim RigheTMP As DataRow()

        IvaAssociataAdAnagrafica = False
        RigheTMP = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("CodiceIva = '" & ConvertiInStringa(Codice) & "'")
        If RigheTMP.Count > 0 Then
            IvaAssociataAdAnagrafica = True
        Else
            'vedo se ci sono articoli con questa iva. se ci sono allora segnalo che e' associata e non posso procedere
            RigheTMP = DataSetGenericoDiAppoggio.Tables("TabellaArticoli").Select("CodiceIva = '" & ConvertiInStringa(Codice) & "'")
            If RigheTMP.Count > 0 Then
                IvaAssociataAdAnagrafica = True
            End If
        End If

    End Function

    ''' <summary>
    ''' The search is case-insensitive, since both sides go through UCase.
    ''' </summary>
    Public Function EsistenzaCodiceIva(ByVal CodiceTMP As String) As Boolean
        EsistenzaCodiceIva = False

        For I As Integer = 0 To DataSetGenericoDiAppoggio.Tables("TabellaIVA").Rows.Count - 1

            If UCase(DataSetGenericoDiAppoggio.Tables("TabellaIVA").Rows(I).Item("Codice")) = UCase(CodiceTMP) Then
                EsistenzaCodiceIva = True
                Exit For
            End If

        Next

    End Function

    ''' <summary>
    ''' Unlike EsistenzaCodiceIva, no UCase is applied here, so the UM must match as stored.
    ''' </summary>
    Public Function EsistenzaUM(ByVal UMTMP As String) As Boolean
        EsistenzaUM = False

        For I As Integer = 0 To DataSetGenericoDiAppoggio.Tables("TabellaUM").Rows.Count - 1

            If DataSetGenericoDiAppoggio.Tables("TabellaUM").Rows(I).Item("UM") = UMTMP Then
                EsistenzaUM = True
                Exit For
            End If

        Next

    End Function

    ''' <summary>
    ''' Only the argument is upper-cased; the stored Codice is compared as it stands.
    ''' </summary>
    Public Function EsistenzaCodiceDocumento(ByVal CodiceTMP As String) As Boolean
        EsistenzaCodiceDocumento = False

        For I As Integer = 0 To DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows.Count - 1

            If DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(I).Item("Codice") = UCase(ConvertiInStringa(CodiceTMP)) Then
                EsistenzaCodiceDocumento = True
                Exit For
            End If

        Next

    End Function

End Module
