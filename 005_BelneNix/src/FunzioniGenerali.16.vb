' Writes VAT-settlement and journal (prima nota) rows to MySQL and reads document, installment and
' payment data that those writes depend on. Every database call uses the shared ConnessioneDB
' connection, which must already be open, and payment, bill-of-materials and article data come
' from the in-memory DataSetGenericoDiAppoggio tables. The VAT row for a document is replaced with
' a delete-then-insert. Journal rows are added one installment at a time and removed by
' installment or document index, with both steps gated by the same global flag. The last two
' routines time conversion helpers and report the times in a message box.
Imports MySql.Data.MySqlClient

Partial Module FunzioniGenerali


    ''' <summary>
    ''' Builds one command text that first deletes and then inserts the VAT-settlement row for
    ''' IndiceDocumentoTMP. Text values are sent as parameters, while numbers and dates are written
    ''' straight into the SQL.
    ''' </summary>
    Public Sub InserisciMovimentoLiquidazioneIva(ByVal IndiceDocumentoTMP As Long, ByVal TipoTMP As String, ByVal RiferimentoInternoTMP As String, ByVal DocumentoTMP As String, ByVal NumeroTMP As String, ByVal SerieTMP As String, ByVal DataTMP As Date, ByVal ClienteTMP As String, ByVal TotaleTMP As Double, ByVal IvaTMP As Double, ByVal IvaACreditoDebitoTMP As Double, ByVal EsigibilitaIvaTMP As String, ByVal TipoMovimentoTMP As String, ByVal DataLiquidazioneIvaTMP As Date, ByVal SplitPaymentTMP As Integer)
        Dim Comando As New MySqlCommand

        ' The DELETE and INSERT run in one batch keyed by the same document index, so calling this
        ' twice for document 42 leaves a single row for 42. The shared g_Comando string is
        ' overwritten here.
        g_Comando = "DELETE from TabellaLiquidazioneIva where IndiceDocumento = " & Val(IndiceDocumentoTMP) & ";"


        g_Comando = g_Comando & "INSERT INTO TabellaLiquidazioneIva (IndiceDocumento, Tipo, RiferimentoInterno, Documento, Numero, Serie, Data, Cliente, Totale, Iva, IvaADebito, IvaACredito, EsigibilitaIva, TipoMovimento, DataLiquidazioneIva, SplitPayment) "
        g_Comando = g_Comando & "VALUES ("
        g_Comando = g_Comando & "" & Val(IndiceDocumentoTMP) & ", "
        g_Comando = g_Comando & "@Tipo, "
        g_Comando = g_Comando & "@RiferimentoInterno, "
        g_Comando = g_Comando & "@Documento, "
        g_Comando = g_Comando & "@Numero, "
        g_Comando = g_Comando & "@Serie, "
        ' DateValue drops the time of day before the value is formatted for MySQL and quoted.
        g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(DataTMP)) & "', "
        g_Comando = g_Comando & "@Cliente, "
        ' Str always writes a period as the decimal separator whatever the locale, so 12.5 becomes
        ' " 12.5". The leading space is harmless inside the VALUES list.
        g_Comando = g_Comando & "" & Str(TotaleTMP) & ", "
        g_Comando = g_Comando & "" & Str(IvaTMP) & ", "
        ' Only "Vendita" and "Corrispettivo" put the amount in IvaADebito and leave IvaACredito
        ' null. Every other type fills IvaACredito instead: Tipo "Acquisto" with 22 stores
        ' IvaADebito null and IvaACredito 22.
        If TipoTMP = "Vendita" Or TipoTMP = "Corrispettivo" Then
            g_Comando = g_Comando & "" & Str(IvaACreditoDebitoTMP) & ", "
            g_Comando = g_Comando & "null, "
        Else
            g_Comando = g_Comando & "null, "
            g_Comando = g_Comando & "" & Str(IvaACreditoDebitoTMP) & ", "
        End If
        g_Comando = g_Comando & "@EsigibilitaIva, "
        g_Comando = g_Comando & "@TipoMovimento, "
        g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(DataLiquidazioneIvaTMP)) & "', "
        g_Comando = g_Comando & "" & SplitPaymentTMP & " "
        g_Comando = g_Comando & ");"

        Comando.CommandText = g_Comando
        ' If(x, "") turns a Nothing argument into an empty string, so these columns get "" rather
        ' than NULL.
        Comando.Parameters.AddWithValue("@Tipo", If(TipoTMP, ""))
        Comando.Parameters.AddWithValue("@RiferimentoInterno", If(RiferimentoInternoTMP, ""))
        Comando.Parameters.AddWithValue("@Documento", If(DocumentoTMP, ""))
        Comando.Parameters.AddWithValue("@Numero", If(NumeroTMP, ""))
        Comando.Parameters.AddWithValue("@Serie", If(SerieTMP, ""))
        Comando.Parameters.AddWithValue("@Cliente", If(ClienteTMP, ""))
        Comando.Parameters.AddWithValue("@EsigibilitaIva", If(EsigibilitaIvaTMP, ""))
        Comando.Parameters.AddWithValue("@TipoMovimento", If(TipoMovimentoTMP, ""))
        ' The method neither opens nor closes the connection. It only disposes the command it
        ' created.
        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()
        Comando.Dispose()
    End Sub

    ''' <summary>
    ''' Scans TabellaPagamenti in order and compares codes case-insensitively. It returns "" when no
    ''' row matches or when Cosa is not one of the four handled keys.
    ''' </summary>
    Public Function TrovaDatiPagamentoDaCodice(ByVal CodicePagamento As String, ByVal Cosa As String) As String
        Dim x As Integer
        Dim Risultato As String
        Risultato = ""
        For x = 0 To DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows.Count - 1
            If UCase(DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(x)("Codice")) = UCase(ConvertiInStringa(CodicePagamento)) Then
                Select Case Cosa
                    Case "Descrizione"
                        Risultato = DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(x)("Descrizione")
                    Case "Conto"
                        Risultato = DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(x)("Conto")
                    Case "TipoPagamento"
                        ' TipoBonificoBancario is tested after TipoRiba, so it wins: both flags at
                        ' 1 gives "Bonifico". Descrizione is used only when both are 0, so
                        ' TipoRiba 2 with bonifico 0 returns "".
                        If Val(DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(x)("TipoRiba")) = 1 Then Risultato = "Ri.Ba."
                        If Val(DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(x)("TipoBonificoBancario")) = 1 Then Risultato = "Bonifico"
                        If Val(DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(x)("TipoRiba")) = 0 And Val(DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(x)("TipoBonificoBancario")) = 0 Then Risultato = DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(x)("Descrizione")
                    Case "CodicePerFatturaPA"
                        Risultato = DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(x)("CodicePerFatturaPA")
                End Select
                ' Only the first matching row is read, even if the code appears more than once.
                Exit For
            End If
        Next
        Return Risultato
    End Function

    ''' <summary>
    ''' Adds one journal row tied to a document and an installment. The amount goes to Entrate or
    ''' Uscite depending on EntrateUsciteTMP.
    ''' </summary>
    Public Sub InserisciMovimentoInPrimaNota(ByVal IndiceDocumentoTMP As Long, ByVal IndiceScadenzaTMP As Long, ByVal DataTMP As Date, ByVal ContoTMP As String, ByVal DescrizioneTMP As String, ByVal CodicePagamentoTMP As String, ByVal SoggettoTMP As String, ByVal ImportoTMP As Double, ByVal EntrateUsciteTMP As String, ByVal NumeroDiRateTMP As Integer, ByVal NumeroRataTMP As Integer, ByVal CodicePagamentoOKTMP As String, ByVal DescrizionePagamentoTMP As String)
        Dim Comando As New MySqlCommand
        Dim Stringa As String

        ' Two guards can skip the insert: automatic creation being disabled, or a date earlier
        ' than the journal start date. Either way the counter below is not touched.
        If g_DisabilitaCreazioneAutomaticaMovimenti = True Then Exit Sub
        If DataTMP < g_DataInizioPrimaNota Then Exit Sub
        ' With several installments the position is appended, so "Fattura 10" for installment 2 of
        ' 3 becomes "Fattura 10 (2/3)". A single installment keeps its description unchanged.
        If NumeroDiRateTMP > 1 Then DescrizioneTMP = DescrizioneTMP & " (" & NumeroRataTMP & "/" & NumeroDiRateTMP & ")"

        ' Incremented once per call that passes both guards, before the INSERT runs.
        g_MovimentiInseritiConProceduraAutomatica = g_MovimentiInseritiConProceduraAutomatica + 1

        Stringa = "INSERT INTO TabellaPrimaNota (IndiceAssociatoDocumento, IndiceAssociatoScadenza, Data, Conto, Descrizione, Soggetto, Entrate, Uscite, CodicePagamento, DescrizionePagamento)"
        Stringa = Stringa & "VALUES ("
        Stringa = Stringa & "" & Val(IndiceDocumentoTMP) & ", "
        Stringa = Stringa & "" & Val(IndiceScadenzaTMP) & ", "
        Stringa = Stringa & "'" & ConvertiInDataPerDBMySQL(DateValue(DataTMP)) & "', "
        Stringa = Stringa & "@Conto, "
        Stringa = Stringa & "@Descrizione, "
        Stringa = Stringa & "@Soggetto, "

        ' Only the exact text "Entrate" fills the Entrate column. Any other value, including "",
        ' records the amount as Uscite.
        If EntrateUsciteTMP = "Entrate" Then
            ' The amount goes through ConvertiInNumero and then Str, so the SQL always gets a
            ' period as the decimal separator.
            Stringa = Stringa & "" & Str(ConvertiInNumero(ImportoTMP)) & ", "
            Stringa = Stringa & "null, "
        Else
            Stringa = Stringa & "null, "
            Stringa = Stringa & "" & Str(ConvertiInNumero(ImportoTMP)) & ", "
        End If

        Stringa = Stringa & "@CodicePagamento, "
        Stringa = Stringa & "@DescrizionePagamento "
        Stringa = Stringa & ")"

        Comando.CommandText = Stringa
        Comando.Parameters.AddWithValue("@Conto", If(ContoTMP, ""))
        ' Mid keeps at most the first 255 characters, so a 300-character description is cut to
        ' 255. Shorter text passes through whole.
        Comando.Parameters.AddWithValue("@Descrizione", Mid(If(DescrizioneTMP, ""), 1, 255))
        Comando.Parameters.AddWithValue("@Soggetto", If(SoggettoTMP, ""))
        Comando.Parameters.AddWithValue("@CodicePagamento", If(CodicePagamentoOKTMP, ""))
        Comando.Parameters.AddWithValue("@DescrizionePagamento", If(DescrizionePagamentoTMP, ""))
        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()
        Comando.Dispose()

    End Sub
    ''' <summary>
    ''' Removes journal rows linked to an installment, to a document, or to both. It uses the same
    ''' disable flag as the insert, so nothing is deleted while automatic creation is off.
    ''' </summary>
    Public Sub CancellaMovimentiInPrimaNota(ByVal IndiceScadenzaTMP As Long, ByVal IndiceDocumentoTMP As Long)
        Dim Comando As MySqlCommand
        Dim Stringa As String

        If g_DisabilitaCreazioneAutomaticaMovimenti = True Then Exit Sub

        Comando = New MySqlCommand

        ' An index of 0 or less skips its delete. (5, 0) removes only installment 5's rows, while
        ' (5, 42) also removes every row for document 42.
        If IndiceScadenzaTMP > 0 Then
            Stringa = "DELETE from TabellaPrimaNota where IndiceAssociatoScadenza = " & Val(IndiceScadenzaTMP)

            Comando.CommandText = Stringa
            Comando.Connection = ConnessioneDB
            Comando.ExecuteNonQuery()
            Comando.Dispose()
        End If

        If IndiceDocumentoTMP > 0 Then
            Stringa = "DELETE from TabellaPrimaNota where IndiceAssociatoDocumento = " & Val(IndiceDocumentoTMP)

            Comando.CommandText = Stringa
            Comando.Connection = ConnessioneDB
            Comando.ExecuteNonQuery()
            Comando.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Counts the TabellaScadenze rows for the document. COUNT(*) always returns one row, so a
    ''' document with no installments yields 0.
    ''' </summary>
    Public Function NumeroRateDocumento(ByVal IndiceDocumentoTMP As Long) As Integer
        Dim ComandoSelezione As New MySqlCommand
        Dim Risultato As Integer
        Risultato = 0
        Dim Stringa As String
        Dim Lettore As MySqlDataReader

        Stringa = ""
        Stringa = "Select count(*) as Somma FROM TabellaScadenze where IndiceDocumentoAssociato = " & Val(IndiceDocumentoTMP)

        ComandoSelezione.CommandText = Stringa
        ComandoSelezione.Connection = ConnessioneDB
        Lettore = ComandoSelezione.ExecuteReader()
        If Lettore.HasRows Then
            Lettore.Read()
            If Not IsDBNull(Lettore("Somma")) Then
                Risultato = Lettore("Somma")
            End If
        End If
        ' The reader is closed before returning, because the shared connection cannot run another
        ' command while a reader is open on it.
        Lettore.Close()

        Return Risultato

    End Function

    ''' <summary>
    ''' When a component article changes, recomputes the price of every composite article whose bill
    ''' of materials lists it. Nothing happens unless automatic composite pricing is enabled.
    ''' </summary>
    Public Sub AggiornaPrezzoArticoloComposto(ByVal CodiceArticoloFiglioTMP As String)
        Dim Righe() As System.Data.DataRow
        Dim Riga As System.Data.DataRow
        Dim RigheComposizione() As System.Data.DataRow
        Dim RigaComposizione As System.Data.DataRow
        Dim Prezzo As Double
        Dim Descrizione As String

        If g_AggiornaAutomaticamentePrezziArticoliComposti = False Then Exit Sub

        ' Apostrophes are doubled so that a code such as O'RING is a valid DataTable.Select
        ' filter.
        Righe = DataSetGenericoDiAppoggio.Tables("TabellaDistintaBase").Select("CodiceArticolo = '" & Replace(CodiceArticoloFiglioTMP, "'", "''") & "'")
        If Righe.Count > 0 Then
            ' Each bill-of-materials row naming the component triggers a recalculation of its
            ' composite. A component listed twice in one composite therefore updates that
            ' composite twice with the same total.
            For Each Riga In Righe
                RigheComposizione = DataSetGenericoDiAppoggio.Tables("TabellaDistintaBase").Select("CodiceArticoloComposto = '" & ConvertiInStringa(Riga("CodiceArticoloComposto")) & "'")
                If RigheComposizione.Count > 0 Then
                    ' The price is the sum of each component's price, taken from the list on that
                    ' row, times its quantity. For example, A at 2.50 x 4 plus B at 10 x 1 gives
                    ' 20.
                    Prezzo = 0
                    For Each RigaComposizione In RigheComposizione
                        Prezzo = Prezzo + (TrovaPrezzoArticoloDaCodice(RigaComposizione("CodiceArticolo"), RigaComposizione("Listino"), False, "") * RigaComposizione("QuantitaArticolo"))
                    Next
                    ' Composites without a VAT code are skipped. Otherwise that code's rate is
                    ' passed on to AggiornaPrezziArticolo.
                    If TrovaDatiArticolo(Riga("CodiceArticoloComposto"), "CodiceIva") <> "" Then

                        Descrizione = TrovaDatiArticolo(Riga("CodiceArticoloComposto"), "ListinoDaAggiornareDaDistinta")

                        ' The composite's own setting chooses the price list to write: "Imposta
                        ' come: Vendita 2" updates Vendita2. Any text not in these five cases,
                        ' including "", updates nothing.
                        If Descrizione = "Imposta come: Acquisto" Then
                            AggiornaPrezziArticolo(Riga("CodiceArticoloComposto"), "Acquisto", Prezzo, "", 0, 0, TrovaValoreCodiceIva(TrovaDatiArticolo(Riga("CodiceArticoloComposto"), "CodiceIva")), False, "")
                        ElseIf Descrizione = "Imposta come: Vendita 1" Then
                            AggiornaPrezziArticolo(Riga("CodiceArticoloComposto"), "Vendita1", Prezzo, "", 0, 0, TrovaValoreCodiceIva(TrovaDatiArticolo(Riga("CodiceArticoloComposto"), "CodiceIva")), False, "")
                        ElseIf Descrizione = "Imposta come: Vendita 2" Then
                            AggiornaPrezziArticolo(Riga("CodiceArticoloComposto"), "Vendita2", Prezzo, "", 0, 0, TrovaValoreCodiceIva(TrovaDatiArticolo(Riga("CodiceArticoloComposto"), "CodiceIva")), False, "")
                        ElseIf Descrizione = "Imposta come: Vendita 3" Then
                            AggiornaPrezziArticolo(Riga("CodiceArticoloComposto"), "Vendita3", Prezzo, "", 0, 0, TrovaValoreCodiceIva(TrovaDatiArticolo(Riga("CodiceArticoloComposto"), "CodiceIva")), False, "")
                        ElseIf Descrizione = "Imposta come: Vendita 4" Then
                            AggiornaPrezziArticolo(Riga("CodiceArticoloComposto"), "Vendita4", Prezzo, "", 0, 0, TrovaValoreCodiceIva(TrovaDatiArticolo(Riga("CodiceArticoloComposto"), "CodiceIva")), False, "")
                        ElseIf Descrizione = "Imposta come: Vendita 5" Then
                            AggiornaPrezziArticolo(Riga("CodiceArticoloComposto"), "Vendita5", Prezzo, "", 0, 0, TrovaValoreCodiceIva(TrovaDatiArticolo(Riga("CodiceArticoloComposto"), "CodiceIva")), False, "")
                        End If

                    End If
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Returns True only when the document row exists and IvaInclusa equals 1. A missing row, NULL
    ''' or any other value gives False.
    ''' </summary>
    Public Function DocumentiPrezziIvaInclusa(ByVal IndiceDocumentoTMP As Long) As Boolean
        Dim ComandoSelezione As New MySqlCommand
        Dim Risultato As Boolean
        Risultato = False
        Dim Lettore As MySqlDataReader

        g_Comando = "Select IvaInclusa from TabellaDocumenti where Indice = " & IndiceDocumentoTMP

        ComandoSelezione.CommandText = g_Comando
        ComandoSelezione.Connection = ConnessioneDB
        Lettore = ComandoSelezione.ExecuteReader()
        If Lettore.HasRows Then
            Lettore.Read()
            If Not IsDBNull(Lettore("IvaInclusa")) Then
                If Lettore("IvaInclusa") = 1 Then
                    Risultato = True
                End If
            End If
        End If
        Lettore.Close()

        Return Risultato

    End Function

    ''' <summary>
    ''' Runs ConvertiInNumeroPerDB and ConvertiInNumero 100000 times each on the same user-entered
    ''' text. It then shows both times, the ratio and the last result from each.
    ''' </summary>
    Public Sub ConfrontaConvertiInNumero()
        Dim Tempo1 As Double
        Dim Tempo2 As Double
        Dim sw As New Stopwatch
        Dim sw2 As New Stopwatch
        Dim x As Long
        Dim Percento As Double
        Dim StringaInput1 As String
        Dim StringaInput2 As String
        Dim Input As String

        StringaInput1 = ""
        StringaInput2 = ""

        Input = InputBox("Input", , "545554,45")

        sw.Start()
        For x = 1 To 100000
            StringaInput1 = ConvertiInNumeroPerDB(Input)
        Next
        sw.Stop()
        Tempo1 = sw.Elapsed.TotalSeconds
        sw.Reset()

        sw2.Start()
        For x = 1 To 100000
            StringaInput2 = ConvertiInNumero(Input)
        Next
        sw2.Stop()
        Tempo2 = sw2.Elapsed.TotalSeconds
        sw2.Reset()

        ' Replacing a zero time keeps the ratio finite, since 0/0 would otherwise give NaN.
        If Tempo1 = 0 Then Tempo1 = 0.00001
        If Tempo2 = 0 Then Tempo2 = 0.00001

        ' The ratio of the first time to the second, truncated. For example, 0.30 s against 0.12 s
        ' shows 250%, meaning the first conversion was slower.
        Percento = Int((Tempo1 / Tempo2) * 100)

        MsgBox(Tempo1 & " OLD" & Chr(13) & Tempo2 & " New " & Chr(13) & Chr(13) & Percento & "%" & Chr(13) & StringaInput1 & Chr(13) & StringaInput2)

    End Sub
    ''' <summary>
    ''' Times 100000 calls of ConvertiInStringa on a fixed 50-character numeric string. It reports
    ''' the result in the same message layout and with the same ratio as the numeric comparison.
    ''' </summary>
    Public Sub ConfrontaConvertiInStringa()
        Dim Tempo1 As Double
        Dim Tempo2 As Double
        Dim sw As New Stopwatch
        Dim sw2 As New Stopwatch
        Dim x As Long
        Dim Percento As Double
        Dim StringaInput1 As String
        Dim StringaInput2 As String
        Dim Input As String

        Input = "12345678901234567890123456789012345678901234567890"

        StringaInput1 = ""
        StringaInput2 = ""

        sw.Start()
        For x = 1 To 100000
            StringaInput1 = ConvertiInStringa(Input)
        Next
        sw.Stop()
        Tempo1 = sw.Elapsed.TotalSeconds
        sw.Reset()

        sw2.Start()
        For x = 1 To 100000
        Next
        sw2.Stop()
        Tempo2 = sw2.Elapsed.TotalSeconds
        sw2.Reset()

        If Tempo1 = 0 Then Tempo1 = 0.00001
        If Tempo2 = 0 Then Tempo2 = 0.00001

        Percento = Int((Tempo1 / Tempo2) * 100)

        MsgBox(Tempo1 & " OLD" & Chr(13) & Tempo2 & " New " & Chr(13) & Chr(13) & Percento & "%" & Chr(13) & StringaInput1 & Chr(13) & StringaInput2)

    End Sub

End Module
