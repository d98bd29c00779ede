' Helper functions that query the MySQL database through the shared ConnessioneDB connection, or
' read the cached tables in DataSetGenericoDiAppoggio, to answer lookups about documents,
' articles, agents and open forms. The main path is agent commission maturation.
' AggiornaSituazioneProvvigioniMaturateAgente reads a document's agent movement and asks
' ControllaStatoPagamentoDocumento for the payment state. For a partial payment it also calls
' CalcolaPercentualePagataDocumento, which relies on TrovaCodiceDocumentoDaIndice,
' DocumentoCreaDebitoCredito and TrovaDatiDocumentoDaIndice. Each database function closes its
' reader before returning, and callers close their own reader before calling another, because a
' MySqlConnection allows only one open reader at a time.
Imports MySql.Data.MySqlClient

Partial Module FunzioniGenerali

    ''' <summary>
    ''' Returns the DataDocumento of the first row when sorted descending, skipping rows whose
    ''' Indice is not above zero. It returns an empty string when the table has no such row.
    ''' </summary>
    Function TrovaDataUltimoDocumento() As String
        ' Errors from the query or the read are not raised to the caller; execution simply moves
        ' on and the function returns whatever DataPiuGrande holds at that point.
        On Error Resume Next

        Dim ComandoSQL As New MySqlCommand
        Dim rowLetto As MySqlDataReader
        Dim Comando As String
        Dim CampoDaCercare As String
        Dim DataPiuGrande As String

        Comando = "Select DataDocumento from TabellaDocumenti " _
                  & "WHERE Indice > 0 " _
                  & "Order By DataDocumento DESC "

        ComandoSQL.CommandText = Comando
        ComandoSQL.Connection = ConnessioneDB
        rowLetto = ComandoSQL.ExecuteReader()
        DataPiuGrande = ""
        If rowLetto.HasRows = True Then
            rowLetto.Read()
            CampoDaCercare = rowLetto.Item("DataDocumento")
            DataPiuGrande = CampoDaCercare
        End If

        ' The reader must be closed here, or the next command on ConnessioneDB would fail while
        ' this reader is still open.
        rowLetto.Close()

        On Error GoTo 0
        Return DataPiuGrande

    End Function

    ''' <summary>
    ''' Only the first row of the descending sort on Scarica is used. For example, Codice "A1",
    ''' Descrizione "Vite" and Scarica 40 give "A1 Vite (Quantità venduta: 40)". An empty table
    ''' gives "".
    ''' </summary>
    Function ArticoloPiuVenduto() As String
        Dim ComandoSQL As New MySqlCommand
        Dim rowLetto As MySqlDataReader
        Dim Comando As String
        Dim DescrizioneTMP As String

        DescrizioneTMP = ""

        Comando = "Select Codice, Descrizione, Scarica from TabellaMovimentiArticoli " _
                  & "ORDER BY Scarica Desc "

        ComandoSQL.CommandText = Comando
        ComandoSQL.Connection = ConnessioneDB
        rowLetto = ComandoSQL.ExecuteReader()
        If rowLetto.HasRows = True Then
            rowLetto.Read()
            DescrizioneTMP = rowLetto.Item("Codice") & " " & rowLetto.Item("Descrizione") & " (Quantità venduta: " & rowLetto.Item("Scarica") & ")"
        End If
        rowLetto.Close()
        Return DescrizioneTMP
    End Function

    ''' <summary>
    ''' Scans the forms the application currently has open and compares the given text with each
    ''' form's Name property, not its caption. It stops at the first match.
    ''' </summary>
    Function VerificaFormAperto(nomeForm As String) As Boolean
        For Each Form As Form In Application.OpenForms
            If Form.Name = nomeForm Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Reads both commission fields of an agent from the in-memory TabellaAgenti, without querying
    ''' the database. If no row matches, PercentualeProvvigione stays 0 and TipoProvvigione stays
    ''' "".
    ''' </summary>
    Function TrovaParametriAgente(ByVal CodiceAgenteTMP As String) As DichiarazioniGenerali.ParametriAgente

        Dim DatiAgente As DichiarazioniGenerali.ParametriAgente
        DatiAgente.PercentualeProvvigione = 0
        DatiAgente.TipoProvvigione = ""

        ' The code is embedded in the DataTable.Select filter text between single quotes, after
        ' passing through ConvertiInStringa.
        Dim rowsClientiOFornitori() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaAgenti").Select("Codice = '" & ConvertiInStringa(CodiceAgenteTMP) & "'")

        If rowsClientiOFornitori.Count > 0 Then
            ' The loop exits after its first pass, so only the first matching row counts even if
            ' the code appears more than once.
            For Each rigadt In rowsClientiOFornitori
                DatiAgente.PercentualeProvvigione = ConvertiInNumero(rigadt("PercentualeProvvigione"))
                DatiAgente.TipoProvvigione = rigadt("TipoProvvigione").ToString
                Exit For
            Next
        End If

        Return DatiAgente

    End Function

    ''' <summary>
    ''' Same lookup as TrovaParametriAgente, but it returns only the percentage, with 0 when the
    ''' agent is not in the cached table.
    ''' </summary>
    Function TrovaPercentualeAgente(ByVal CodiceAgenteTMP As String) As Double

        Dim PercentualeProvvigioneAgente As Double = 0


        Dim rowsClientiOFornitori() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaAgenti").Select("Codice = '" & ConvertiInStringa(CodiceAgenteTMP) & "'")

        If rowsClientiOFornitori.Count > 0 Then
            For Each rigadt In rowsClientiOFornitori
                PercentualeProvvigioneAgente = ConvertiInNumero(rigadt("PercentualeProvvigione"))
                Exit For
            Next
        End If

        Return PercentualeProvvigioneAgente

    End Function

    ''' <summary>
    ''' Same lookup, returning only TipoProvvigione, or "" when the agent is not found.
    ''' AggiornaSituazioneProvvigioniMaturateAgente compares this value with the literal "Al saldo
    ''' del documento".
    ''' </summary>
    Function TrovaTipoPercentualeAgente(ByVal CodiceAgenteTMP As String) As String

        Dim TipoProvvigioneAgente As String = ""

        Dim rowsClientiOFornitori() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaAgenti").Select("Codice = '" & ConvertiInStringa(CodiceAgenteTMP) & "'")

        If rowsClientiOFornitori.Count > 0 Then
            For Each rigadt In rowsClientiOFornitori
                TipoProvvigioneAgente = rigadt("TipoProvvigione").ToString
                Exit For
            Next
        End If

        Return TipoProvvigioneAgente
    End Function

    ''' <summary>
    ''' Tells whether the agent has at least one row in TabellaGruppiProvvigioniAgenti, which means
    ''' per-group percentages exist for that agent. The agent code is passed as a query parameter
    ''' rather than concatenated.
    ''' </summary>
    Function ControllaEsistenzaProvvigioniPerGruppo(CodiceAgenteTMP As String) As Boolean

        Dim ComandoSQL As New MySqlCommand
        Dim TrovatoGruppoProvvigione As Boolean = False
        Dim Comando As String
        Dim rowLetto As MySqlDataReader

        Comando = "Select CodiceAgente FROM TabellaGruppiProvvigioniAgenti where CodiceAgente = @CodiceAgente"
        ComandoSQL.CommandText = Comando
        ComandoSQL.Parameters.AddWithValue("@CodiceAgente", CodiceAgenteTMP)
        ComandoSQL.Connection = ConnessioneDB
        rowLetto = ComandoSQL.ExecuteReader()

        If rowLetto.HasRows = True Then
            TrovatoGruppoProvvigione = True
        End If

        rowLetto.Close()
        Return TrovatoGruppoProvvigione

    End Function

    ''' <summary>
    ''' Links the article to the agent's commission group by matching the article's Campo5 against
    ''' GruppoProvvigione, and returns that group's percentage. It returns 0 when the article has no
    ''' matching group for this agent.
    ''' </summary>
    Function TrovaPercentualeAgenteGruppo(CodiceAgenteTMP As String, CodiceArticoloTMP As String) As Double

        Dim ComandoSQL As New MySqlCommand
        Dim PercentualeProvvigioneGruppo As Double = 0
        Dim Comando As String
        Dim rowLetto As MySqlDataReader

        Comando = "Select PercentualeProvvigione FROM TabellaGruppiProvvigioniAgenti" _
                  & " INNER JOIN TabellaArticoli" _
                  & " ON TabellaArticoli.Campo5 = TabellaGruppiProvvigioniAgenti.GruppoProvvigione" _
                  & " where CodiceAgente = @CodiceAgente" _
                  & " and TabellaArticoli.Codice = @CodiceArticolo"

        ComandoSQL.CommandText = Comando
        ComandoSQL.Parameters.AddWithValue("@CodiceAgente", CodiceAgenteTMP)
        ComandoSQL.Parameters.AddWithValue("@CodiceArticolo", CodiceArticoloTMP)
        ComandoSQL.Connection = ConnessioneDB
        rowLetto = ComandoSQL.ExecuteReader()

        ' If several rows match, only the first one the server returns is read; the query has no
        ' ORDER BY.
        If rowLetto.HasRows Then
            rowLetto.Read()
            PercentualeProvvigioneGruppo = rowLetto.Item("PercentualeProvvigione")
        End If

        rowLetto.Close()
        Return PercentualeProvvigioneGruppo

    End Function

    ''' <summary>
    ''' The update is applied only when three conditions hold: a movement exists for the document,
    ''' no movement for it is already marked paid, and the agent's commission type is "Al saldo del
    ''' documento". In every other case the method ends without writing anything.
    ''' </summary>
    Sub AggiornaSituazioneProvvigioniMaturateAgente(IndiceDocumentoSituazioneDaAggiornare As Long)

        'Questa funzione crea o aggiorna la situazione del maturato provvigionale dell'agente,
        'a seconda della "Situazione note" del documento
        'se il documento è saldato ed esisteva un movimento con i medesimi parametri allora ne aggiorna la pagata
        'altrimenti se il documento è solo parzialmente pagato, allora controlla la percentuale pagata e aggiorna solo la quota parte di provvigione pagata
        'riportata nella percentuale pagata

        Dim ComandoSQL As New MySqlCommand
        Dim rowLetto As MySqlDataReader
        Dim ProvvigioneGeneraleAgente As Double = 0
        Dim percentualePagata As Double = 0
        Dim Comando As String
        Dim AggiornamentoMovimento As String = ""
        Dim StatoPagato As String = ""
        Dim CodiceAgente As String = ""

        ' Only the first movement row is read, to get the agent and the full commission, but the
        ' UPDATE built below targets every row with this IndiceDocumento.
        Comando = "Select * FROM TabellaMovimentiAgenti where IndiceDocumento = " & IndiceDocumentoSituazioneDaAggiornare
        ComandoSQL.CommandText = Comando
        ComandoSQL.Connection = ConnessioneDB
        rowLetto = ComandoSQL.ExecuteReader()

        If rowLetto.HasRows = True Then
            rowLetto.Read()
            CodiceAgente = (rowLetto.Item("CodiceAgente"))
            ProvvigioneGeneraleAgente = rowLetto.Item("Provvigione")
            ' The reader is closed before the helper calls below, because they open their own
            ' readers on the same connection.
            rowLetto.Close()

            If Not MovimentoProvvigioneAgenteEsistenteEPagato(Val(IndiceDocumentoSituazioneDaAggiornare)) Then
                If TrovaTipoPercentualeAgente(CodiceAgente) = "Al saldo del documento" Then
                    ' ControllaStatoPagamentoDocumento always returns one of the three strings
                    ' tested below, so exactly one UPDATE is prepared on this path.
                    StatoPagato = ControllaStatoPagamentoDocumento(IndiceDocumentoSituazioneDaAggiornare)
                    If StatoPagato = "Pagata" Then
                        AggiornamentoMovimento = "UPDATE TabellaMovimentiAgenti SET "
                        ' Str is used because it always writes a period as the decimal separator,
                        ' which the SQL literal requires regardless of the regional settings.
                        AggiornamentoMovimento = AggiornamentoMovimento + "ProvvigioneMaturata = " & Str(ProvvigioneGeneraleAgente) & " "
                        AggiornamentoMovimento = AggiornamentoMovimento + "WHERE IndiceDocumento = " & Val(IndiceDocumentoSituazioneDaAggiornare) & " "
                    End If
                    If StatoPagato = "Pagata Parzialmente" Then
                        percentualePagata = CalcolaPercentualePagataDocumento(IndiceDocumentoSituazioneDaAggiornare)
                        AggiornamentoMovimento = "UPDATE TabellaMovimentiAgenti SET "
                        ' The matured share is the full commission scaled by the paid percentage
                        ' and rounded to two decimals. For example, a commission of 120 with 25
                        ' percent paid gives 120 / 100 * 25 = 30. The share is recalculated on
                        ' each call, so a later, larger payment raises it.
                        AggiornamentoMovimento = AggiornamentoMovimento + "ProvvigioneMaturata = " & Str(ConvertiInNumero(FormatNumber(ProvvigioneGeneraleAgente / 100 * percentualePagata, 2))) & ", "
                        AggiornamentoMovimento = AggiornamentoMovimento & "ProvvigionePagata = 0 "
                        AggiornamentoMovimento = AggiornamentoMovimento + "WHERE IndiceDocumento = " & Val(IndiceDocumentoSituazioneDaAggiornare) & " "
                    End If
                    If StatoPagato = "Non Pagata" Then
                        'se il documento non è pagato, svuoto solo la provvigione maturata, in modo da togliere il movimento di situazione
                        AggiornamentoMovimento = "UPDATE TabellaMovimentiAgenti SET "
                        AggiornamentoMovimento = AggiornamentoMovimento & "ProvvigioneMaturata = null "
                        AggiornamentoMovimento = AggiornamentoMovimento + "WHERE IndiceDocumento = " & Val(IndiceDocumentoSituazioneDaAggiornare) & " "
                    End If
                End If
            End If

        End If
        ' Second close of the same reader; the reader was already closed inside the branch above
        ' when rows existed.
        rowLetto.Close()

        ' An empty statement means none of the branches applied, so no command is sent.
        If Not AggiornamentoMovimento = "" Then
            ComandoSQL.CommandText = AggiornamentoMovimento
            ComandoSQL.Connection = ConnessioneDB
            ComandoSQL.ExecuteNonQuery()
            ComandoSQL.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Returns True when any agent movement of the document has ProvvigionePagata = 1. The caller
    ''' uses this to leave commissions that are already settled untouched.
    ''' </summary>
    Function MovimentoProvvigioneAgenteEsistenteEPagato(IndiceDocumentoTMP As Long) As Boolean

        Dim ComandoSQL As New MySqlCommand
        Dim MovimentoEsistente As Boolean = False
        Dim Comando As String
        Dim rowLetto As MySqlDataReader

        Comando = "Select Indice FROM TabellaMovimentiAgenti where IndiceDocumento = " & IndiceDocumentoTMP & " and ProvvigionePagata = 1 "
        ComandoSQL.CommandText = Comando
        ComandoSQL.Connection = ConnessioneDB
        rowLetto = ComandoSQL.ExecuteReader()

        If rowLetto.HasRows = True Then
            rowLetto.Read()
            MovimentoEsistente = True
        End If

        rowLetto.Close()
        Return MovimentoEsistente

    End Function

    ''' <summary>
    ''' Sums what has been collected across the document's due dates, then expresses it as a
    ''' percentage of the document's net total, or of the gross total when no net amount is set.
    ''' </summary>
    Function CalcolaPercentualePagataDocumento(IndiceDocumentoTMP As Long) As Double

        Dim ComandoSQL As New MySqlCommand
        Dim rowLetto As MySqlDataReader
        Dim percentualePagata As Double = 0
        Dim Comando As String
        Dim TipoDocumento As String
        Dim ImportoSaldatoDocumento As Double = 0
        Dim TotaleScadenzeDocumento As Double = 0

        ' This yields "Credito", "Debito", "DebitoCredito" or "". Only the first two add anything
        ' to the collected sum, so the other values leave it at 0.
        TipoDocumento = DocumentoCreaDebitoCredito(TrovaCodiceDocumentoDaIndice(IndiceDocumentoTMP))

        Comando = "Select Saldata, Avere, Dare, ResiduoDaPagare FROM TabellaScadenze where IndiceDocumentoAssociato = " & IndiceDocumentoTMP
        ComandoSQL.CommandText = Comando
        ComandoSQL.Connection = ConnessioneDB
        rowLetto = ComandoSQL.ExecuteReader()

        If rowLetto.HasRows Then
            While rowLetto.Read

                If TipoDocumento = "Credito" Then
                    ' A settled due date counts in full. An open one counts only the part already
                    ' collected, that is its amount minus ResiduoDaPagare. For example, Avere 600
                    ' with a residual of 450 adds 150.
                    If rowLetto.Item("Saldata") = 1 Then
                        ImportoSaldatoDocumento += rowLetto.Item("Avere")
                    Else
                        ImportoSaldatoDocumento += rowLetto.Item("Avere") - ConvertiInNumero(rowLetto.Item("ResiduoDaPagare").ToString)
                    End If

                End If

                If TipoDocumento = "Debito" Then
                    If rowLetto.Item("Saldata") = 1 Then
                        ImportoSaldatoDocumento += rowLetto.Item("Dare")
                    Else
                        ImportoSaldatoDocumento += rowLetto.Item("Dare") - ConvertiInNumero(rowLetto.Item("ResiduoDaPagare").ToString)
                    End If

                End If
            End While
        End If
        rowLetto.Close()
        ' Despite its name, this holds the amount still owed, rounded to g_DecimaliValuta
        ' decimals. With a total of 1000, one settled instalment of 400 and an open one of 600
        ' with 450 residual, the collected sum is 550 and the amount still owed is 450.
        TotaleScadenzeDocumento = FormatNumber(ConvertiInNumero(TrovaDatiDocumentoDaIndice(IndiceDocumentoTMP, "TotaleONetto")) - ImportoSaldatoDocumento, g_DecimaliValuta)

        'se l'importo residuo è zero imposto il valore della percentuale pagata a 100
        If TotaleScadenzeDocumento = 0 Then
            ' A zero residual, including the case where both the total and the collected sum are
            ' 0, is reported as fully paid. This also avoids dividing by a zero total in that
            ' case.
            percentualePagata = 100
        Else
            ' The total is fetched again through a separate query. In the example above, 550 /
            ' 1000 * 100 gives 55.
            percentualePagata = ImportoSaldatoDocumento / ConvertiInNumero(TrovaDatiDocumentoDaIndice(IndiceDocumentoTMP, "TotaleONetto")) * 100

        End If

        Return percentualePagata

    End Function

    ''' <summary>
    ''' Returns "Pagata", "Pagata Parzialmente" or "Non Pagata" from the document's due dates. The
    ''' query text is stored in the shared g_Comando, so this call overwrites whatever that global
    ''' held.
    ''' </summary>
    Function ControllaStatoPagamentoDocumento(IndiceDocumentoTMP As Long) As String

        Dim ComandoSQL As New MySqlCommand
        Dim rowLetto As MySqlDataReader
        Dim Pagata As Boolean = False
        Dim PagataParziale As Boolean = False
        Dim StatoScadenza As String = ""

        ' The descending sort on Saldata puts the settled rows first. The loop below relies on
        ' this: an unsettled row that follows a settled one marks the document as partially paid.
        g_Comando = "Select Saldata from TabellaScadenze where IndiceDocumentoAssociato = " & Val(IndiceDocumentoTMP) & " ORDER BY Saldata DESC"
        ComandoSQL.CommandText = g_Comando
        ComandoSQL.Connection = ConnessioneDB
        rowLetto = ComandoSQL.ExecuteReader()

        If rowLetto.HasRows Then
            While rowLetto.Read

                ' Trace of Saldata values 1, 1, 0: Pagata becomes True, stays True, then the 0
                ' sets PagataParziale and resets Pagata. The result is "Pagata Parzialmente". All
                ' 1s give "Pagata", and all 0s or no rows give "Non Pagata".
                If rowLetto.Item("Saldata") = 1 Then
                    Pagata = True
                Else
                    If Pagata = True Then
                        PagataParziale = True
                    End If
                    Pagata = False
                End If
            End While
        End If

        If Pagata = True Then
            StatoScadenza = "Pagata"
        End If

        If Pagata = False Then
            StatoScadenza = "Non Pagata"
        End If

        ' Checked last, so a partial payment overrides the "Non Pagata" set just above.
        If PagataParziale = True Then
            StatoScadenza = "Pagata Parzialmente"
        End If

        rowLetto.Close()

        ' When no due date is fully settled, the document still counts as partially paid if
        ' EsistenzaMovimentiAssociatiScadenze reports associated movements for its due dates.
        If Not Pagata Then
            If EsistenzaMovimentiAssociatiScadenze(IndiceDocumentoTMP) Then
                StatoScadenza = "Pagata Parzialmente"
            End If
        End If

        Return StatoScadenza

    End Function

    ''' <summary>
    ''' Looks up DocumentoDaTerzi for the given document type code in the cached
    ''' TabellaTipologieDocumenti. It returns False when the code is not found.
    ''' </summary>
    Function ControllaSeDocumentoDaTerzi(ByVal CodiceDocumento As String) As Boolean

        'Questa funzione serve per controllare che dopo aver cambiato la scelta in tipologie documenti via web
        'non ci siano stati problemi di disallineamento dei campi Cloud rispetto a quelli desktop

        Dim trovato As Boolean = False
        Dim index As Integer

        For index = 0 To DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows.Count - 1

            'ricavo il campo DocumentoDaTerzi dalla riga che contiene il codice documento indicato
            'sono obbligato a fare questo controllo perché la funzione viene chiamata anche all'interno
            'di loop concatenati, quindi non controllo solo una riga, lo faccio su tutte
            If DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows.Item(index).Item("Codice") = CodiceDocumento Then
                'per renderla compatibile con i dati digitali che ho creato, devo convertire i valori "1" e "0" in "True" e "False"
                trovato = Converti10(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows.Item(index).Item("DocumentoDaTerzi"))
                ' The first matching row decides the result.
                Exit For
            End If
        Next

        Return trovato

    End Function

#Region "FunzioniGenerali"

    ''' <summary>
    ''' Returns the CodiceDocumento of the document with this Indice, or "" when no document has it.
    ''' </summary>
    Function TrovaCodiceDocumentoDaIndice(Indice As Long) As String

        Dim ComandoSQL As New MySqlCommand
        Dim rowLetto As MySqlDataReader
        Dim Comando As String
        Dim CosaDaTrovare As String = ""

        Comando = "Select CodiceDocumento FROM TabellaDocumenti where Indice = " & Val(Indice) & " "
        ComandoSQL.CommandText = Comando
        ComandoSQL.Connection = ConnessioneDB
        rowLetto = ComandoSQL.ExecuteReader()

        If rowLetto.HasRows = True Then
            rowLetto.Read()
            CosaDaTrovare = rowLetto.Item("CodiceDocumento")
        End If

        rowLetto.Close()
        Return CosaDaTrovare

    End Function

    ''' <summary>
    ''' Loads the whole document row and returns the single column selected by the key in CosaTMP.
    ''' The key "Totale" maps to the column TotaleDocumento. Any unrecognised key, or a missing
    ''' document, returns "".
    ''' </summary>
    Function TrovaDatiDocumentoDaIndice(Indice As Long, CosaTMP As String) As String

        Dim ComandoSQL As New MySqlCommand
        Dim rowLetto As MySqlDataReader
        Dim Comando As String
        Dim CosaDaTrovare As String = ""

        Comando = "Select * FROM TabellaDocumenti where Indice = " & Val(Indice) & " "
        ComandoSQL.CommandText = Comando
        ComandoSQL.Connection = ConnessioneDB
        rowLetto = ComandoSQL.ExecuteReader()

        If rowLetto.HasRows = True Then
            rowLetto.Read()

            If CosaTMP = "CodiceDocumento" Then
                CosaDaTrovare = rowLetto.Item("CodiceDocumento")
            End If
            If CosaTMP = "TipoDocumento" Then
                CosaDaTrovare = rowLetto.Item("TipoDocumento")
            End If
            If CosaTMP = "NumeroDocumento" Then
                CosaDaTrovare = rowLetto.Item("NumeroDocumento")
            End If
            If CosaTMP = "SerieDocumento" Then
                CosaDaTrovare = rowLetto.Item("SerieDocumento")
            End If
            If CosaTMP = "DataDocumento" Then
                CosaDaTrovare = rowLetto.Item("DataDocumento")
            End If
            If CosaTMP = "RagioneSociale" Then
                CosaDaTrovare = rowLetto.Item("RagioneSociale")
            End If
            If CosaTMP = "Totale" Then
                CosaDaTrovare = rowLetto.Item("TotaleDocumento")
            End If
            If CosaTMP = "TotaleIva" Then
                CosaDaTrovare = rowLetto.Item("TotaleIva")
            End If
            If CosaTMP = "Riferimento" Then
                CosaDaTrovare = rowLetto.Item("Riferimento")
            End If
            If CosaTMP = "NumeroRiferimento" Then
                CosaDaTrovare = rowLetto.Item("NumeroRiferimento")
            End If
            If CosaTMP = "DataRiferimento" Then
                CosaDaTrovare = rowLetto.Item("DataRiferimento")
            End If
            If CosaTMP = "ModelloX" Then
                CosaDaTrovare = rowLetto.Item("ModelloX")
            End If
            If CosaTMP = "EsigibilitaIva" Then
                CosaDaTrovare = rowLetto.Item("EsigibilitaIva")
            End If

            ' For "TotaleONetto", NettoDaPagare is used when it is neither null nor zero;
            ' otherwise TotaleDocumento is used. For example, NettoDaPagare 0 with TotaleDocumento
            ' 1220 returns "1220".
            If CosaTMP = "TotaleONetto" Then
                If Not IsDBNull(rowLetto.Item("NettoDaPagare")) Then
                    If rowLetto.Item("NettoDaPagare") <> 0 Then
                        CosaDaTrovare = rowLetto.Item("NettoDaPagare")
                    Else
                        CosaDaTrovare = rowLetto.Item("TotaleDocumento")
                    End If
                Else
                    CosaDaTrovare = rowLetto.Item("TotaleDocumento")
                End If
            End If

            If CosaTMP = "CodiceMagazzino" Then
                CosaDaTrovare = rowLetto.Item("CodiceMagazzino")
            End If
            If CosaTMP = "DataLiquidazioneIva" Then
                CosaDaTrovare = rowLetto.Item("DataLiquidazioneIva")
            End If

        End If

        rowLetto.Close()
        Return CosaDaTrovare

    End Function

    ''' <summary>
    ''' Classifies a document type from its CreaDebito and CreaCredito flags, read with Val. The
    ''' combinations map as follows: 1 and 0 give "Debito", 0 and 1 give "Credito", 1 and 1 give
    ''' "DebitoCredito". Any other combination, or an unknown code, gives "".
    ''' </summary>
    Function DocumentoCreaDebitoCredito(ByVal CodiceDocumento As String) As String

        Dim CreaDebitoCreditoTMP As String = ""

        For index = 0 To DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows.Count - 1
            If DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows.Item(index).Item("Codice") = CodiceDocumento Then
                If Val(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows.Item(index).Item("CreaDebito")) = 1 And Val(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows.Item(index).Item("CreaCredito")) = 0 Then
                    CreaDebitoCreditoTMP = "Debito"
                End If
                If Val(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows.Item(index).Item("CreaCredito")) = 1 And Val(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows.Item(index).Item("CreaDebito")) = 0 Then
                    CreaDebitoCreditoTMP = "Credito"
                End If
                If Val(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows.Item(index).Item("CreaCredito")) = 1 And Val(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows.Item(index).Item("CreaDebito")) = 1 Then
                    CreaDebitoCreditoTMP = "DebitoCredito"
                End If
                ' Only the first row with the matching code is examined.
                Exit For
            End If
        Next

        Return CreaDebitoCreditoTMP

    End Function

#End Region

End Module
