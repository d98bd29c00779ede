' Creates payment-due rows (scadenze) in TabellaScadenze through the shared ConnessioneDB
' connection and answers lookup questions about VAT codes, warehouses and articles. Every database
' method rebuilds the shared global string g_Comando before executing it, so its value is only
' meaningful inside the call that just set it. For a scadenza created as "Saldata",
' CreaNuovaScadenza runs three more steps in order. It reads back the new row's Indice, writes an
' automatic payment row against it, and then replaces the prima nota movement for that Indice. The
' VAT and article lookups do not touch the database: they filter the in-memory
' DataSetGenericoDiAppoggio tables or the VMagazzini array.
Imports MySql.Data.MySqlClient

Partial Module FunzioniGenerali

    ''' <summary>
    ''' Inserts one scadenza, then completes it for the "Saldata" state. Text values travel as MySQL
    ''' parameters, while numbers and the date are written straight into the SQL text. Stato is
    ''' compared against exactly "Aperta", "Saldata" and "Insoluta" to choose the state flags and
    ''' the follow-up steps.
    ''' </summary>
    Public Sub CreaNuovaScadenza(IndiceDocumento As Long, CodiceDocumento As String, NumeroDocumento As Long, Data As Date, IndiceAnagrafica As Long, Anagrafica As String, Descrizione As String, Riferimento As String, RiferimentoDocumentoInterno As String, RiferimentoDocumentoFornitore As String, CodicePagamento As String, Pagamento As String, CodiceBanca As String, Banca As String, Dare As Double, Avere As Double, Residuo As Double, Stato As String, CodiceAgenteTMP As String, AgenteTMP As String, EsigibilitaIvaTMP As String, RegistroIvaTMP As String, IndiceCommessaTMP As Long, CodiceCommessaTMP As String, RiBaPagamentoManuale As Integer, BonificoPagamentoManuale As Integer, BancaFornitoreTMP As String, IBANFornitoreTMP As String)

        Dim Comando As New MySqlCommand
        Dim Server As MySqlDataReader
        Dim IdentificativoScadenza As Long
        Dim DifferenziazioneVoce As String
        Dim Importo As Double

        ' Values are appended below in exactly this column order, so a new column needs its value
        ' added at the matching position in the string.
        g_Comando = "INSERT INTO TabellaScadenze (IndiceDocumentoAssociato, CodiceDocumentoAssociato, NumeroDocumentoAssociato, Data, IndiceAnagrafica, Anagrafica, Descrizione255, Riferimento, CodicePagamento, Pagamento, CodiceBanca, Banca, Dare, Avere, ResiduoDaPagare, TotaleImportoPagato, Aperta, Saldata, Insoluta, Visibile, Nascosta, RiferimentoDocumentoInterno, RiferimentoDocumentoFornitore, CodiceAgente, Agente, EsigibilitaIva, RegistroIva, IndiceCommessa, CodiceCommessa, RiBaPagamentoManuale, BonificoPagamentoManuale, BancaFornitore, IBANFornitore)"
        g_Comando = g_Comando & "VALUES ("
        g_Comando = g_Comando & "" & Val(IndiceDocumento) & ", "
        g_Comando = g_Comando & "@CodiceDocumento, "
        g_Comando = g_Comando & "" & Val(NumeroDocumento) & ", "
        g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(Data)) & "', "
        g_Comando = g_Comando & "" & Val(IndiceAnagrafica) & ", "
        g_Comando = g_Comando & "@Anagrafica, "
        g_Comando = g_Comando & "@Descrizione, "
        g_Comando = g_Comando & "@Riferimento, "
        g_Comando = g_Comando & "@CodicePagamento, "
        g_Comando = g_Comando & "@Pagamento, "
        g_Comando = g_Comando & "@CodiceBanca, "
        g_Comando = g_Comando & "@Banca, "
        ' A zero amount is stored as NULL rather than 0. Str is used because it always writes a
        ' dot as the decimal separator whatever the locale: Str(120.5) gives " 120.5", which MySQL
        ' accepts as a number despite the leading space.
        If ConvertiInNumero(Dare) = 0 Then
            g_Comando = g_Comando & "null, "
        Else
            g_Comando = g_Comando & "" & Str(ConvertiInNumero(Dare)) & ", "
        End If
        If ConvertiInNumero(Avere) = 0 Then
            g_Comando = g_Comando & "null, "
        Else
            g_Comando = g_Comando & "" & Str(ConvertiInNumero(Avere)) & ", "
        End If
        If ConvertiInNumero(Residuo) = 0 Then
            g_Comando = g_Comando & "null, "
        Else
            g_Comando = g_Comando & "" & Str(ConvertiInNumero(Residuo)) & ", "
        End If
        ' Fills TotaleImportoPagato. When nothing is left to pay, it copies the non-zero of Avere
        ' or Dare: Dare 120.5, Avere 0, Residuo 0 stores 120.5. If both are zero, or Residuo is
        ' not zero, it stores NULL.
        If ConvertiInNumero(Residuo) = 0 Then
            If ConvertiInNumero(Avere) <> 0 Then
                g_Comando = g_Comando & "" & Str(ConvertiInNumero(Avere)) & ", "
            End If
            If ConvertiInNumero(Dare) <> 0 Then
                g_Comando = g_Comando & "" & Str(ConvertiInNumero(Dare)) & ", "
            End If
            If ConvertiInNumero(Dare) = 0 And ConvertiInNumero(Avere) = 0 Then
                g_Comando = g_Comando & "null, "
            End If
        Else
            g_Comando = g_Comando & "null, "
        End If

        ' Fills the Aperta, Saldata and Insoluta columns in that order, with exactly one of them
        ' set to 1 for each of the three recognised states.
        If Stato = "Aperta" Then
            g_Comando = g_Comando & "" & 1 & ", "
            g_Comando = g_Comando & "" & 0 & ", "
            g_Comando = g_Comando & "" & 0 & ", "
        End If
        If Stato = "Saldata" Then
            g_Comando = g_Comando & "" & 0 & ", "
            g_Comando = g_Comando & "" & 1 & ", "
            g_Comando = g_Comando & "" & 0 & ", "
        End If
        If Stato = "Insoluta" Then
            g_Comando = g_Comando & "" & 0 & ", "
            g_Comando = g_Comando & "" & 0 & ", "
            g_Comando = g_Comando & "" & 1 & ", "
        End If
        ' Every new scadenza is inserted with Visibile = 1 and Nascosta = 0.
        g_Comando = g_Comando & "" & 1 & ", "
        g_Comando = g_Comando & "" & 0 & ", "
        g_Comando = g_Comando & "@RiferimentoDocumentoInterno, "
        g_Comando = g_Comando & "@RiferimentoDocumentoFornitore, "
        g_Comando = g_Comando & "@CodiceAgente, "
        g_Comando = g_Comando & "@Agente, "
        g_Comando = g_Comando & "@EsigibilitaIva, "
        g_Comando = g_Comando & "@RegistroIva, "
        ' A commessa is linked only when its index is positive. Otherwise IndiceCommessa becomes
        ' NULL and CodiceCommessa an empty literal, so CodiceCommessaTMP is ignored even though
        ' its parameter is still added.
        If Val(IndiceCommessaTMP) > 0 Then
            g_Comando = g_Comando & "" & Val(IndiceCommessaTMP) & ", "
            g_Comando = g_Comando & "@CodiceCommessa, "
        Else
            g_Comando = g_Comando & "" & "Null" & ", "
            g_Comando = g_Comando & "'" & "" & "', "
        End If
        ' The two manual-payment integers are written into the SQL exactly as passed in.
        g_Comando = g_Comando & "" & RiBaPagamentoManuale & ", "
        g_Comando = g_Comando & "" & BonificoPagamentoManuale & ", "
        g_Comando = g_Comando & "@BancaFornitore, "
        g_Comando = g_Comando & "@IBANFornitore "
        g_Comando = g_Comando & ")"
        ' If(x, "") turns a Nothing argument into an empty string, so every placeholder in the
        ' INSERT gets a value.
        Comando.Parameters.AddWithValue("@CodiceDocumento", If(CodiceDocumento, ""))
        Comando.Parameters.AddWithValue("@Anagrafica", If(Anagrafica, ""))
        Comando.Parameters.AddWithValue("@Descrizione", If(Descrizione, ""))
        Comando.Parameters.AddWithValue("@Riferimento", If(Riferimento, ""))
        Comando.Parameters.AddWithValue("@CodicePagamento", If(CodicePagamento, ""))
        Comando.Parameters.AddWithValue("@Pagamento", If(Pagamento, ""))
        Comando.Parameters.AddWithValue("@CodiceBanca", If(CodiceBanca, ""))
        Comando.Parameters.AddWithValue("@Banca", If(Banca, ""))
        Comando.Parameters.AddWithValue("@RiferimentoDocumentoInterno", If(RiferimentoDocumentoInterno, ""))
        Comando.Parameters.AddWithValue("@RiferimentoDocumentoFornitore", If(RiferimentoDocumentoFornitore, ""))
        Comando.Parameters.AddWithValue("@CodiceAgente", If(CodiceAgenteTMP, ""))
        Comando.Parameters.AddWithValue("@Agente", If(AgenteTMP, ""))
        Comando.Parameters.AddWithValue("@EsigibilitaIva", If(EsigibilitaIvaTMP, ""))
        Comando.Parameters.AddWithValue("@RegistroIva", If(RegistroIvaTMP, ""))
        Comando.Parameters.AddWithValue("@CodiceCommessa", If(CodiceCommessaTMP, ""))
        Comando.Parameters.AddWithValue("@BancaFornitore", If(BancaFornitoreTMP, ""))
        Comando.Parameters.AddWithValue("@IBANFornitore", If(IBANFornitoreTMP, ""))
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()
        Comando.Dispose()

        ' Takes the greatest Indice in the table as the identifier of the row just inserted; it
        ' stays 0 if the reader returns no row. The same Comando is reused, so the parameters
        ' added for the insert remain attached to it.
        g_Comando = "Select Indice from TabellaScadenze where indice > 0 order by indice desc"
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Server = Comando.ExecuteReader()
        If Server.HasRows = True Then
            Server.Read()
            IdentificativoScadenza = Server.Item("Indice")
        End If
        Server.Close()

        ' A settled scadenza gets one payment row dated on the scadenza date for the full Dare or
        ' Avere amount, or 0 if both are zero. It is marked 'Automatico', so
        ' EsistenzaMovimentiAssociatiScadenze, which only looks for 'Manuale' rows, does not count
        ' it.
        If Stato = "Saldata" Then
            g_Comando = "INSERT INTO TabellaPagamentiScadenza (IndiceAssociatoScadenza, DataPagamento, DescrizionePagamento, ImportoPagamento, RecordTemporaneo, RecordDaCancellare, TipoRecord, EsigibilitaIva)"
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "" & IdentificativoScadenza & ", " 'Indice
            g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(Data)) & "', " 'DataPagamento
            g_Comando = g_Comando & "'" & "Pagamento Automatico" & "', " 'DescrizionePagamento
            If ConvertiInNumero(Dare) <> 0 Then
                g_Comando = g_Comando & "" & Str(ConvertiInNumero(Dare)) & "," 'ImportoPagamento
            End If
            If ConvertiInNumero(Avere) <> 0 Then
                g_Comando = g_Comando & "" & Str(ConvertiInNumero(Avere)) & "," 'ImportoPagamento
            End If
            If ConvertiInNumero(Dare) = 0 And ConvertiInNumero(Avere) = 0 Then
                g_Comando = g_Comando & "" & Str(0) & "," 'ImportoPagamento
            End If
            g_Comando = g_Comando & "" & 0 & "," 'RecordTemporaneo
            g_Comando = g_Comando & "" & 0 & "," 'RecordDaCancellare
            g_Comando = g_Comando & "'" & "Automatico" & "'," 'TipoRecord
            ' @EsigibilitaIva is not added again here; the placeholder is resolved by the
            ' parameter added for the first INSERT, which is still in Comando.Parameters.
            g_Comando = g_Comando & "@EsigibilitaIva " 'EsigibilitaIva

            g_Comando = g_Comando & ")"
            Comando.CommandText = g_Comando
            Comando.Connection = ConnessioneDB
            Comando.ExecuteNonQuery()
            Comando.Dispose()
        End If

        ' CancellaMovimentiInPrimaNota is called with the new scadenza's identifier before
        ' InserisciMovimentoInPrimaNota is called with that same identifier.
        If Stato = "Saldata" Then
            CancellaMovimentiInPrimaNota(IdentificativoScadenza, 0)
            ' A positive Dare makes the movement "Uscite" for the Dare amount; any other case
            ' becomes "Entrate" for Avere. For example, Dare 0 and Avere 80 gives Entrate 80, and
            ' a negative Dare also falls to Entrate with Avere.
            If ConvertiInNumero(Dare) > 0 Then
                DifferenziazioneVoce = "Uscite"
                Importo = Dare
            Else
                DifferenziazioneVoce = "Entrate"
                Importo = Avere
            End If
            ' The account comes from the own bank's "Conto" value; when that is empty, it falls
            ' back to the "Conto" configured on the payment code.
            Dim CodiceContoBanca As String = TrovaDatiBancaPropriaDaCodice(CodiceBanca, "Conto")
            If CodiceContoBanca = "" Then
                CodiceContoBanca = TrovaDatiPagamentoDaCodice(CodicePagamento, "Conto")
            End If
            ' When g_UtilizzaDescrizioneScadenzaInPrimaNota is False, the payment code is passed
            ' in two argument slots, together with the payment description looked up from that
            ' code. When it is True, both code slots are empty and the Pagamento text is passed as
            ' given. Both calls also pass NumeroRateDocumento for the document and the integer
            ' part of Descrizione read as a number.
            If Not g_UtilizzaDescrizioneScadenzaInPrimaNota Then
                InserisciMovimentoInPrimaNota(0, Val(IdentificativoScadenza), DateValue(Data), CodiceContoBanca, Riferimento, CodicePagamento, Anagrafica, ConvertiInNumero(Importo), DifferenziazioneVoce, NumeroRateDocumento(IndiceDocumento), Int(ConvertiInNumero(Descrizione)), CodicePagamento, TrovaDatiPagamentoDaCodice(CodicePagamento, "Descrizione"))
            Else
                InserisciMovimentoInPrimaNota(0, Val(IdentificativoScadenza), DateValue(Data), CodiceContoBanca, Riferimento, "", Anagrafica, ConvertiInNumero(Importo), DifferenziazioneVoce, NumeroRateDocumento(IndiceDocumento), Int(ConvertiInNumero(Descrizione)), "", Pagamento)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns True as soon as the join yields any row, meaning at least one payment of type
    ''' 'Manuale' is linked to any scadenza of the document. Automatic payments created by
    ''' CreaNuovaScadenza never make it True.
    ''' </summary>
    Public Function EsistenzaMovimentiAssociatiScadenze(IndiceDocumento As Long) As Boolean
        Dim Server As MySqlDataReader
        Dim Comando As New MySqlCommand
        Dim Risultato As Boolean = False
        g_Comando = "Select TabellaScadenze.Indice from TabellaScadenze INNER JOIN TabellaPagamentiScadenza ON TabellaPagamentiScadenza.IndiceAssociatoScadenza = TabellaScadenze.Indice  " &
            " where TabellaScadenze.IndiceDocumentoAssociato = " & Val(IndiceDocumento) & " and TabellaPagamentiScadenza.TipoRecord = 'Manuale' "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Server = Comando.ExecuteReader()
        If Server.HasRows = True Then
            Risultato = True
        End If
        Server.Close()
        Return Risultato
    End Function
    ''' <summary>
    ''' A Nothing serial is searched as an empty string. The result is True if any row in
    ''' TabellaRighe carries that Seriale, whichever document it belongs to.
    ''' </summary>
    Public Function EsistenzaSerialeInDocumenti(SerialeTMP As String) As Boolean
        Dim Server As MySqlDataReader
        Dim Comando As New MySqlCommand
        Dim Risultato As Boolean = False
        g_Comando = "Select Indice from TabellaRighe where Seriale = @Seriale"
        Comando.Parameters.AddWithValue("@Seriale", If(SerialeTMP, ""))
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Server = Comando.ExecuteReader()
        If Server.HasRows = True Then
            Risultato = True
        End If
        Server.Close()
        Return Risultato
    End Function
    ''' <summary>
    ''' Reads the in-memory TabellaIVA rather than the database, with the code placed inside single
    ''' quotes in the DataTable.Select filter. Only the first matching row is used, and an unknown
    ''' code returns 0.
    ''' </summary>
    Public Function TrovaValoreCodiceIva(Codice As String) As Double
        Dim vRighe() As DataRow
        Dim myRiga As DataRow
        Dim Risultato As Double = 0
        vRighe = DataSetGenericoDiAppoggio.Tables("TabellaIVA").Select("Codice = '" & ConvertiInStringa(Codice) & "'")
        If vRighe.Count > 0 Then
            For Each myRiga In vRighe
                Risultato = ConvertiInNumero(myRiga("Valore").ToString)
                Exit For
            Next
        End If
        Return Risultato
    End Function
    ''' <summary>
    ''' Uses the same in-memory lookup as TrovaValoreCodiceIva but reads Detraibilita, so an unknown
    ''' code gives 0.
    ''' </summary>
    Public Function TrovaPercentualeDetrazioneCodiceIva(Codice As String) As Double
        Dim vRighe() As DataRow
        Dim myRiga As DataRow
        Dim Risultato As Double = 0
        vRighe = DataSetGenericoDiAppoggio.Tables("TabellaIVA").Select("Codice = '" & ConvertiInStringa(Codice) & "'")
        If vRighe.Count > 0 Then
            For Each myRiga In vRighe
                Risultato = ConvertiInNumero(myRiga("Detraibilita").ToString)
                Exit For
            Next
        End If
        Return Risultato
    End Function
    ''' <summary>
    ''' Returns the DicituraInStampa text of the first matching VAT row, or an empty string for an
    ''' unknown code.
    ''' </summary>
    Public Function TrovaDicituraInStampaCodiceIva(Codice As String) As String
        Dim vRighe() As DataRow
        Dim myRiga As DataRow
        Dim Risultato As String = ""
        vRighe = DataSetGenericoDiAppoggio.Tables("TabellaIVA").Select("Codice = '" & ConvertiInStringa(Codice) & "'")
        If vRighe.Count > 0 Then
            For Each myRiga In vRighe
                Risultato = myRiga("DicituraInStampa").ToString
                Exit For
            Next
        End If
        Return Risultato
    End Function
    ''' <summary>
    ''' Returns the Classe of the first matching VAT row, or an empty string when the code is not in
    ''' TabellaIVA.
    ''' </summary>
    Public Function TrovaClasseCodiceIva(Codice As String) As String
        Dim vRighe() As DataRow
        Dim myRiga As DataRow
        Dim Risultato As String = ""
        vRighe = DataSetGenericoDiAppoggio.Tables("TabellaIVA").Select("Codice = '" & ConvertiInStringa(Codice) & "'")
        If vRighe.Count > 0 Then
            For Each myRiga In vRighe
                Risultato = myRiga("Classe").ToString
                Exit For
            Next
        End If
        Return Risultato
    End Function
    ''' <summary>
    ''' Performs the reverse lookup from class to code. When several codes share a class, only the
    ''' first row returned by Select is used.
    ''' </summary>
    Public Function TrovaCodiceIvaDaClasse(ClasseTMP As String) As String
        Dim vRighe() As DataRow
        Dim myRiga As DataRow
        Dim Risultato As String = ""
        vRighe = DataSetGenericoDiAppoggio.Tables("TabellaIVA").Select("Classe = '" & ConvertiInStringa(ClasseTMP) & "'")
        If vRighe.Count > 0 Then
            For Each myRiga In vRighe
                Risultato = myRiga("Codice").ToString
                Exit For
            Next
        End If
        Return Risultato
    End Function
    ''' <summary>
    ''' Scans the fixed slots 1 to 20 of VMagazzini, comparing column 1 with the code
    ''' case-insensitively, and returns column 2 of the first match. It returns an empty string when
    ''' nothing matches.
    ''' </summary>
    Public Function TrovaDescrizioneCodiceMagazzino(Codice As String) As String
        Dim I As Integer
        Dim Risultato As String = ""
        For I = 1 To 20
            If UCase(VMagazzini(I, 1)) = UCase(Codice) Then
                Risultato = VMagazzini(I, 2)
                Exit For
            End If
        Next
        Return Risultato
    End Function
    ''' <summary>
    ''' Builds the quantity column name from the warehouse code, so "2" reads QtaMagazzino2; DataRow
    ''' raises an error if that column does not exist. An article code that is not found returns 0.
    ''' </summary>
    Public Function TrovaGiacenzaArticoloMagazzino(Codice As String, CodiceMagazzino As String) As Double
        Dim vRighe() As DataRow
        Dim myRiga As DataRow
        Dim Risultato As Double = 0
        vRighe = DataSetGenericoDiAppoggio.Tables("TabellaArticoli").Select("Codice = '" & ConvertiInStringa(Codice) & "'")
        If vRighe.Count > 0 Then
            For Each myRiga In vRighe
                Risultato = ConvertiInNumero(myRiga("QtaMagazzino" & CodiceMagazzino).ToString)
                Exit For
            Next
        End If
        Return Risultato
    End Function
    ''' <summary>
    ''' CosaTrovare selects which column of the first matching article is returned, converted to
    ''' String. An unknown selector or article code returns an empty string.
    ''' </summary>
    Public Function TrovaDatiArticolo(Codice As String, CosaTrovare As String) As String
        Dim vRighe() As DataRow
        Dim myRiga As DataRow
        Dim Risultato As String = ""
        vRighe = DataSetGenericoDiAppoggio.Tables("TabellaArticoli").Select("Codice = '" & ConvertiInStringa(Codice) & "'")
        If vRighe.Count > 0 Then
            For Each myRiga In vRighe
                If CosaTrovare = "Indice" Then
                    Risultato = myRiga("Indice")
                End If
                If CosaTrovare = "Codice" Then
                    Risultato = myRiga("Codice")
                End If
                If CosaTrovare = "Descrizione" Then
                    Risultato = myRiga("Descrizione")
                End If
                If CosaTrovare = "Descrizione255" Then
                    Risultato = myRiga("Descrizione255")
                End If
                If CosaTrovare = "UM" Then
                    Risultato = myRiga("UM")
                End If
                If CosaTrovare = "CodiceIva" Then
                    Risultato = myRiga("CodiceIva")
                End If
                ' For fields checked with IsDBNull, a database NULL leaves the result as an empty
                ' string.
                If CosaTrovare = "Sconto1Acquisto" Then
                    If Not IsDBNull(myRiga("Sconto1Acquisto")) Then
                        Risultato = myRiga("Sconto1Acquisto")
                    End If
                End If
                If CosaTrovare = "Sconto2Acquisto" Then
                    If Not IsDBNull(myRiga("Sconto2Acquisto")) Then
                        Risultato = myRiga("Sconto2Acquisto")
                    End If
                End If
                If CosaTrovare = "PrezzoAcquisto" Then
                    If Not IsDBNull(myRiga("PrezzoAcquisto")) Then
                        Risultato = myRiga("PrezzoAcquisto")
                    End If
                End If
                If CosaTrovare = "PrezzoVendita1" Then
                    If Not IsDBNull(myRiga("PrezzoVendita1")) Then
                        Risultato = myRiga("PrezzoVendita1")
                    End If
                End If
                If CosaTrovare = "PrezzoVendita2" Then
                    If Not IsDBNull(myRiga("PrezzoVendita2")) Then
                        Risultato = myRiga("PrezzoVendita2")
                    End If
                End If
                If CosaTrovare = "PrezzoVendita3" Then
                    If Not IsDBNull(myRiga("PrezzoVendita3")) Then
                        Risultato = myRiga("PrezzoVendita3")
                    End If
                End If
                If CosaTrovare = "PrezzoVendita4" Then
                    If Not IsDBNull(myRiga("PrezzoVendita4")) Then
                        Risultato = myRiga("PrezzoVendita4")
                    End If
                End If
                If CosaTrovare = "PrezzoVendita5" Then
                    If Not IsDBNull(myRiga("PrezzoVendita5")) Then
                        Risultato = myRiga("PrezzoVendita5")
                    End If
                End If
                If CosaTrovare = "Tipologia" Then
                    Risultato = myRiga("Tipologia").ToString
                End If
                ' "Giacenza" reads the overall Qta column, not the per-warehouse QtaMagazzino
                ' columns read by TrovaGiacenzaArticoloMagazzino.
                If CosaTrovare = "Giacenza" Then
                    If Not IsDBNull(myRiga("Qta")) Then
                        Risultato = myRiga("Qta")
                    End If
                End If
                If CosaTrovare = "TipologiaPrezziDistinta" Then
                    If Not IsDBNull(myRiga("TipologiaPrezziDistinta")) Then
                        Risultato = myRiga("TipologiaPrezziDistinta")
                    End If
                End If
                If CosaTrovare = "ListinoDaAggiornareDaDistinta" Then
                    If Not IsDBNull(myRiga("ListinoDaAggiornareDaDistinta")) Then
                        Risultato = myRiga("ListinoDaAggiornareDaDistinta")
                    End If
                End If
                If CosaTrovare = "AggiornaSoloPrezzoFornitore" Then
                    If Not IsDBNull(myRiga("AggiornaSoloPrezzoFornitore")) Then
                        Risultato = myRiga("AggiornaSoloPrezzoFornitore")
                    End If
                End If
                ' Only the first article row matching the code is considered.
                Exit For
            Next
        End If
        Return Risultato
    End Function
End Module
